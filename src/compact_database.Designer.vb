Partial Public Class compact_database
    Inherits System.Windows.Forms.Form

    'please don;t add any procedure ,method and variables in this file as its content is associated with the designer

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents DataGrid1 As System.Windows.Forms.DataGrid
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents DateTimePicker1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents grpPeriod As System.Windows.Forms.GroupBox
    Friend WithEvents rdball As System.Windows.Forms.RadioButton
    Friend WithEvents rdb12mn As System.Windows.Forms.RadioButton
    Friend WithEvents rdb6mn As System.Windows.Forms.RadioButton
    Friend WithEvents rdb3mn As System.Windows.Forms.RadioButton
    Friend WithEvents btnConsultant As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents grpSuggest As System.Windows.Forms.GroupBox
    Friend WithEvents lstIT As System.Windows.Forms.ComboBox
    Friend WithEvents lstNonIT As System.Windows.Forms.ComboBox
    Friend WithEvents pnlshowme As System.Windows.Forms.Panel
    Friend WithEvents pnlsearchdetails As System.Windows.Forms.Panel
    Friend WithEvents lblsearchdate As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lstSearchname As System.Windows.Forms.ComboBox
    Friend WithEvents CHKIT As System.Windows.Forms.CheckBox
    Friend WithEvents CHKNONIT As System.Windows.Forms.CheckBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents GRPSEARCH As System.Windows.Forms.GroupBox
    Friend WithEvents RDBALLSEARCH As System.Windows.Forms.RadioButton
    Friend WithEvents RDBSAVED As System.Windows.Forms.RadioButton

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(compact_database))
        Me.DataGrid1 = New System.Windows.Forms.DataGrid
        Me.Button1 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.DateTimePicker1 = New System.Windows.Forms.DateTimePicker
        Me.Button3 = New System.Windows.Forms.Button
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.GRPSEARCH = New System.Windows.Forms.GroupBox
        Me.RDBALLSEARCH = New System.Windows.Forms.RadioButton
        Me.RDBSAVED = New System.Windows.Forms.RadioButton
        Me.lstSearchname = New System.Windows.Forms.ComboBox
        Me.grpSuggest = New System.Windows.Forms.GroupBox
        Me.lstIT = New System.Windows.Forms.ComboBox
        Me.lstNonIT = New System.Windows.Forms.ComboBox
        Me.grpPeriod = New System.Windows.Forms.GroupBox
        Me.rdball = New System.Windows.Forms.RadioButton
        Me.rdb12mn = New System.Windows.Forms.RadioButton
        Me.rdb6mn = New System.Windows.Forms.RadioButton
        Me.rdb3mn = New System.Windows.Forms.RadioButton
        Me.btnConsultant = New System.Windows.Forms.Button
        Me.pnlshowme = New System.Windows.Forms.Panel
        Me.Button4 = New System.Windows.Forms.Button
        Me.Button5 = New System.Windows.Forms.Button
        Me.pnlsearchdetails = New System.Windows.Forms.Panel
        Me.lblsearchdate = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.CHKIT = New System.Windows.Forms.CheckBox
        Me.CHKNONIT = New System.Windows.Forms.CheckBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel
        Me.Label2 = New System.Windows.Forms.Label
        CType(Me.DataGrid1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.GRPSEARCH.SuspendLayout()
        Me.grpSuggest.SuspendLayout()
        Me.grpPeriod.SuspendLayout()
        Me.pnlshowme.SuspendLayout()
        Me.pnlsearchdetails.SuspendLayout()
        Me.SuspendLayout()
        '
        'DataGrid1
        '
        Me.DataGrid1.AlternatingBackColor = System.Drawing.Color.White
        Me.DataGrid1.BackColor = System.Drawing.Color.White
        Me.DataGrid1.BackgroundColor = System.Drawing.Color.Gray
        Me.DataGrid1.CaptionBackColor = System.Drawing.Color.FromArgb(CType(10, Byte), CType(36, Byte), CType(106, Byte))
        Me.DataGrid1.CaptionForeColor = System.Drawing.Color.White
        Me.DataGrid1.DataMember = ""
        Me.DataGrid1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DataGrid1.ForeColor = System.Drawing.Color.Black
        Me.DataGrid1.GridLineColor = System.Drawing.Color.FromArgb(CType(212, Byte), CType(208, Byte), CType(200, Byte))
        Me.DataGrid1.HeaderBackColor = System.Drawing.Color.FromArgb(CType(212, Byte), CType(208, Byte), CType(200, Byte))
        Me.DataGrid1.HeaderForeColor = System.Drawing.Color.Black
        Me.DataGrid1.Location = New System.Drawing.Point(8, 34)
        Me.DataGrid1.Name = "DataGrid1"
        Me.DataGrid1.ParentRowsBackColor = System.Drawing.Color.FromArgb(CType(212, Byte), CType(208, Byte), CType(200, Byte))
        Me.DataGrid1.ParentRowsForeColor = System.Drawing.Color.Black
        Me.DataGrid1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(10, Byte), CType(36, Byte), CType(106, Byte))
        Me.DataGrid1.SelectionForeColor = System.Drawing.Color.White
        Me.DataGrid1.Size = New System.Drawing.Size(752, 334)
        Me.DataGrid1.TabIndex = 1
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Location = New System.Drawing.Point(648, 6)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(112, 23)
        Me.Button1.TabIndex = 2
        Me.Button1.Text = "COMPACT DB"
        Me.Button1.Visible = False
        '
        'Button2
        '
        Me.Button2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.Location = New System.Drawing.Point(8, 376)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(104, 23)
        Me.Button2.TabIndex = 3
        Me.Button2.Text = "DELETE"
        '
        'DateTimePicker1
        '
        Me.DateTimePicker1.CalendarForeColor = System.Drawing.Color.Black
        Me.DateTimePicker1.CalendarMonthBackground = System.Drawing.Color.White
        Me.DateTimePicker1.CalendarTitleBackColor = System.Drawing.Color.FromArgb(CType(10, Byte), CType(36, Byte), CType(106, Byte))
        Me.DateTimePicker1.CalendarTitleForeColor = System.Drawing.Color.White
        Me.DateTimePicker1.CalendarTrailingForeColor = System.Drawing.Color.Gray
        Me.DateTimePicker1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DateTimePicker1.Location = New System.Drawing.Point(16, 8)
        Me.DateTimePicker1.Name = "DateTimePicker1"
        Me.DateTimePicker1.Size = New System.Drawing.Size(248, 22)
        Me.DateTimePicker1.TabIndex = 3
        '
        'Button3
        '
        Me.Button3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.Location = New System.Drawing.Point(280, 8)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(160, 23)
        Me.Button3.TabIndex = 4
        Me.Button3.Text = "SHOW ME MY SEARCHES"
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel2.Controls.Add(Me.GRPSEARCH)
        Me.Panel2.Controls.Add(Me.lstSearchname)
        Me.Panel2.Controls.Add(Me.grpSuggest)
        Me.Panel2.Controls.Add(Me.grpPeriod)
        Me.Panel2.Controls.Add(Me.btnConsultant)
        Me.Panel2.Location = New System.Drawing.Point(8, 32)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(776, 128)
        Me.Panel2.TabIndex = 5
        '
        'GRPSEARCH
        '
        Me.GRPSEARCH.Controls.Add(Me.RDBALLSEARCH)
        Me.GRPSEARCH.Controls.Add(Me.RDBSAVED)
        Me.GRPSEARCH.Location = New System.Drawing.Point(8, 80)
        Me.GRPSEARCH.Name = "GRPSEARCH"
        Me.GRPSEARCH.Size = New System.Drawing.Size(240, 32)
        Me.GRPSEARCH.TabIndex = 18
        Me.GRPSEARCH.TabStop = False
        '
        'RDBALLSEARCH
        '
        Me.RDBALLSEARCH.BackColor = System.Drawing.Color.Gray
        Me.RDBALLSEARCH.Checked = True
        Me.RDBALLSEARCH.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RDBALLSEARCH.ForeColor = System.Drawing.Color.White
        Me.RDBALLSEARCH.Location = New System.Drawing.Point(160, 9)
        Me.RDBALLSEARCH.Name = "RDBALLSEARCH"
        Me.RDBALLSEARCH.Size = New System.Drawing.Size(64, 22)
        Me.RDBALLSEARCH.TabIndex = 5
        Me.RDBALLSEARCH.TabStop = True
        Me.RDBALLSEARCH.Text = "All"
        '
        'RDBSAVED
        '
        Me.RDBSAVED.BackColor = System.Drawing.Color.Gray
        Me.RDBSAVED.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RDBSAVED.ForeColor = System.Drawing.Color.White
        Me.RDBSAVED.Location = New System.Drawing.Point(15, 9)
        Me.RDBSAVED.Name = "RDBSAVED"
        Me.RDBSAVED.Size = New System.Drawing.Size(144, 22)
        Me.RDBSAVED.TabIndex = 4
        Me.RDBSAVED.Text = "SAVED SEARCHES"
        '
        'lstSearchname
        '
        Me.lstSearchname.BackColor = System.Drawing.Color.White
        Me.lstSearchname.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstSearchname.ForeColor = System.Drawing.Color.Black
        Me.lstSearchname.Location = New System.Drawing.Point(264, 88)
        Me.lstSearchname.Name = "lstSearchname"
        Me.lstSearchname.Size = New System.Drawing.Size(320, 22)
        Me.lstSearchname.TabIndex = 17
        '
        'grpSuggest
        '
        Me.grpSuggest.BackColor = System.Drawing.Color.FromArgb(CType(212, Byte), CType(208, Byte), CType(200, Byte))
        Me.grpSuggest.Controls.Add(Me.lstIT)
        Me.grpSuggest.Controls.Add(Me.lstNonIT)
        Me.grpSuggest.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpSuggest.Location = New System.Drawing.Point(264, 8)
        Me.grpSuggest.Name = "grpSuggest"
        Me.grpSuggest.Size = New System.Drawing.Size(488, 72)
        Me.grpSuggest.TabIndex = 16
        Me.grpSuggest.TabStop = False
        Me.grpSuggest.Text = "SKILL/FUNCTION FOR IT/ NON - IT"
        '
        'lstIT
        '
        Me.lstIT.BackColor = System.Drawing.Color.White
        Me.lstIT.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstIT.Location = New System.Drawing.Point(88, 40)
        Me.lstIT.Name = "lstIT"
        Me.lstIT.Size = New System.Drawing.Size(384, 22)
        Me.lstIT.TabIndex = 13
        '
        'lstNonIT
        '
        Me.lstNonIT.BackColor = System.Drawing.Color.White
        Me.lstNonIT.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstNonIT.Location = New System.Drawing.Point(88, 16)
        Me.lstNonIT.Name = "lstNonIT"
        Me.lstNonIT.Size = New System.Drawing.Size(384, 22)
        Me.lstNonIT.TabIndex = 12
        '
        'grpPeriod
        '
        Me.grpPeriod.BackColor = System.Drawing.Color.FromArgb(CType(212, Byte), CType(208, Byte), CType(200, Byte))
        Me.grpPeriod.Controls.Add(Me.rdball)
        Me.grpPeriod.Controls.Add(Me.rdb12mn)
        Me.grpPeriod.Controls.Add(Me.rdb6mn)
        Me.grpPeriod.Controls.Add(Me.rdb3mn)
        Me.grpPeriod.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpPeriod.Location = New System.Drawing.Point(8, 8)
        Me.grpPeriod.Name = "grpPeriod"
        Me.grpPeriod.Size = New System.Drawing.Size(240, 72)
        Me.grpPeriod.TabIndex = 3
        Me.grpPeriod.TabStop = False
        Me.grpPeriod.Text = "DURATION"
        '
        'rdball
        '
        Me.rdball.BackColor = System.Drawing.Color.Gray
        Me.rdball.Checked = True
        Me.rdball.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdball.ForeColor = System.Drawing.Color.White
        Me.rdball.Location = New System.Drawing.Point(120, 41)
        Me.rdball.Name = "rdball"
        Me.rdball.Size = New System.Drawing.Size(95, 24)
        Me.rdball.TabIndex = 3
        Me.rdball.TabStop = True
        Me.rdball.Text = " All"
        '
        'rdb12mn
        '
        Me.rdb12mn.BackColor = System.Drawing.Color.Gray
        Me.rdb12mn.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdb12mn.ForeColor = System.Drawing.Color.White
        Me.rdb12mn.Location = New System.Drawing.Point(24, 41)
        Me.rdb12mn.Name = "rdb12mn"
        Me.rdb12mn.Size = New System.Drawing.Size(95, 24)
        Me.rdb12mn.TabIndex = 2
        Me.rdb12mn.Text = "12 Months"
        '
        'rdb6mn
        '
        Me.rdb6mn.BackColor = System.Drawing.Color.Gray
        Me.rdb6mn.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdb6mn.ForeColor = System.Drawing.Color.White
        Me.rdb6mn.Location = New System.Drawing.Point(120, 16)
        Me.rdb6mn.Name = "rdb6mn"
        Me.rdb6mn.Size = New System.Drawing.Size(95, 24)
        Me.rdb6mn.TabIndex = 1
        Me.rdb6mn.Text = "6 Months"
        '
        'rdb3mn
        '
        Me.rdb3mn.BackColor = System.Drawing.Color.Gray
        Me.rdb3mn.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdb3mn.ForeColor = System.Drawing.Color.White
        Me.rdb3mn.Location = New System.Drawing.Point(24, 16)
        Me.rdb3mn.Name = "rdb3mn"
        Me.rdb3mn.Size = New System.Drawing.Size(95, 24)
        Me.rdb3mn.TabIndex = 0
        Me.rdb3mn.Text = "3 Months"
        '
        'btnConsultant
        '
        Me.btnConsultant.BackColor = System.Drawing.SystemColors.ControlLight
        Me.btnConsultant.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnConsultant.ForeColor = System.Drawing.Color.Black
        Me.btnConsultant.Location = New System.Drawing.Point(648, 88)
        Me.btnConsultant.Name = "btnConsultant"
        Me.btnConsultant.Size = New System.Drawing.Size(104, 23)
        Me.btnConsultant.TabIndex = 13
        Me.btnConsultant.Text = "SEARCH"
        '
        'pnlshowme
        '
        Me.pnlshowme.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlshowme.Controls.Add(Me.DateTimePicker1)
        Me.pnlshowme.Controls.Add(Me.Button3)
        Me.pnlshowme.Location = New System.Drawing.Point(8, 192)
        Me.pnlshowme.Name = "pnlshowme"
        Me.pnlshowme.Size = New System.Drawing.Size(776, 40)
        Me.pnlshowme.TabIndex = 6
        '
        'Button4
        '
        Me.Button4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button4.Location = New System.Drawing.Point(8, 7)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(88, 23)
        Me.Button4.TabIndex = 7
        Me.Button4.Text = "SELECT ALL"
        '
        'Button5
        '
        Me.Button5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button5.Location = New System.Drawing.Point(102, 7)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(104, 23)
        Me.Button5.TabIndex = 8
        Me.Button5.Text = "DESELECT ALL"
        '
        'pnlsearchdetails
        '
        Me.pnlsearchdetails.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlsearchdetails.Controls.Add(Me.Button2)
        Me.pnlsearchdetails.Controls.Add(Me.Button1)
        Me.pnlsearchdetails.Controls.Add(Me.Button5)
        Me.pnlsearchdetails.Controls.Add(Me.Button4)
        Me.pnlsearchdetails.Controls.Add(Me.DataGrid1)
        Me.pnlsearchdetails.Location = New System.Drawing.Point(8, 248)
        Me.pnlsearchdetails.Name = "pnlsearchdetails"
        Me.pnlsearchdetails.Size = New System.Drawing.Size(776, 408)
        Me.pnlsearchdetails.TabIndex = 9
        Me.pnlsearchdetails.Visible = False
        '
        'lblsearchdate
        '
        Me.lblsearchdate.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblsearchdate.ForeColor = System.Drawing.Color.Blue
        Me.lblsearchdate.Location = New System.Drawing.Point(8, 168)
        Me.lblsearchdate.Name = "lblsearchdate"
        Me.lblsearchdate.Size = New System.Drawing.Size(312, 23)
        Me.lblsearchdate.TabIndex = 10
        Me.lblsearchdate.Text = "Show all searches made before specified date"
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Blue
        Me.Label1.Location = New System.Drawing.Point(8, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(440, 23)
        Me.Label1.TabIndex = 11
        Me.Label1.Text = "Select search parameters to display previous searches"
        '
        'CHKIT
        '
        Me.CHKIT.BackColor = System.Drawing.Color.Gray
        Me.CHKIT.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CHKIT.ForeColor = System.Drawing.Color.White
        Me.CHKIT.Location = New System.Drawing.Point(280, 83)
        Me.CHKIT.Name = "CHKIT"
        Me.CHKIT.Size = New System.Drawing.Size(80, 21)
        Me.CHKIT.TabIndex = 17
        Me.CHKIT.Text = "IT"
        '
        'CHKNONIT
        '
        Me.CHKNONIT.BackColor = System.Drawing.Color.Gray
        Me.CHKNONIT.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CHKNONIT.ForeColor = System.Drawing.Color.White
        Me.CHKNONIT.Location = New System.Drawing.Point(280, 58)
        Me.CHKNONIT.Name = "CHKNONIT"
        Me.CHKNONIT.Size = New System.Drawing.Size(80, 24)
        Me.CHKNONIT.TabIndex = 16
        Me.CHKNONIT.Text = "Non-IT"
        '
        'PictureBox1
        '
        Me.PictureBox1.Enabled = False
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(304, 320)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(384, 136)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 99
        Me.PictureBox1.TabStop = False
        '
        'LinkLabel1
        '
        Me.LinkLabel1.Font = New System.Drawing.Font("Times New Roman", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel1.Location = New System.Drawing.Point(600, 662)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(200, 24)
        Me.LinkLabel1.TabIndex = 103
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "www.ProfileHub.example"
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Times New Roman", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(192, 662)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(432, 24)
        Me.Label2.TabIndex = 102
        Me.Label2.Text = "Profiles: The new currency of Recruitment. Issued by, "
        '
        'compact_database
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.FromArgb(CType(212, Byte), CType(208, Byte), CType(200, Byte))
        Me.ClientSize = New System.Drawing.Size(1016, 683)
        Me.Controls.Add(Me.LinkLabel1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.CHKIT)
        Me.Controls.Add(Me.CHKNONIT)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblsearchdate)
        Me.Controls.Add(Me.pnlsearchdetails)
        Me.Controls.Add(Me.pnlshowme)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.PictureBox1)
        Me.ForeColor = System.Drawing.Color.Black
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "compact_database"
        Me.Text = "ADMIN FOR SEARCHES"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.DataGrid1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.GRPSEARCH.ResumeLayout(False)
        Me.grpSuggest.ResumeLayout(False)
        Me.grpPeriod.ResumeLayout(False)
        Me.pnlshowme.ResumeLayout(False)
        Me.pnlsearchdetails.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
