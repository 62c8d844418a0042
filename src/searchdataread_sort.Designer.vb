Partial Public Class searchdataread_sort
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(searchdataread_sort))
        Me.grpPeriod = New System.Windows.Forms.GroupBox
        Me.rdball = New System.Windows.Forms.RadioButton
        Me.rdb12mn = New System.Windows.Forms.RadioButton
        Me.rdb6mn = New System.Windows.Forms.RadioButton
        Me.rdb3mn = New System.Windows.Forms.RadioButton
        Me.btnConsultant = New System.Windows.Forms.Button
        Me.grpSuggest = New System.Windows.Forms.GroupBox
        Me.lstIT = New System.Windows.Forms.ComboBox
        Me.lstNonIT = New System.Windows.Forms.ComboBox
        Me.CHKIT = New System.Windows.Forms.CheckBox
        Me.CHKNONIT = New System.Windows.Forms.CheckBox
        Me.GRPSerachdetails = New System.Windows.Forms.GroupBox
        Me.btngetdata = New System.Windows.Forms.Button
        Me.DataGrid1 = New System.Windows.Forms.DataGrid
        Me.grpresumedetails = New System.Windows.Forms.GroupBox
        Me.pnlSAveSearch = New System.Windows.Forms.Panel
        Me.btncancelsearch = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.btnSaveSearchName = New System.Windows.Forms.Button
        Me.txtSearchName = New System.Windows.Forms.TextBox
        Me.PNLCOMMENT = New System.Windows.Forms.Panel
        Me.Label4 = New System.Windows.Forms.Label
        Me.btnCancel = New System.Windows.Forms.Button
        Me.BTNOK = New System.Windows.Forms.Button
        Me.TXTCOMMENT = New System.Windows.Forms.TextBox
        Me.pnlEmailIdEdit = New System.Windows.Forms.Panel
        Me.btnEmailEditCancel = New System.Windows.Forms.Button
        Me.Label3 = New System.Windows.Forms.Label
        Me.btnEmailEditSave = New System.Windows.Forms.Button
        Me.txtEmailEditText = New System.Windows.Forms.TextBox
        Me.btnHighlightd = New System.Windows.Forms.Button
        Me.DataGrid2 = New System.Windows.Forms.DataGrid
        Me.btnInterview = New System.Windows.Forms.Button
        Me.btnopen = New System.Windows.Forms.Button
        Me.btnupdatesearch = New System.Windows.Forms.Button
        Me.btnexcel = New System.Windows.Forms.Button
        Me.btnAll = New System.Windows.Forms.Button
        Me.btnPoor = New System.Windows.Forms.Button
        Me.btnAverage = New System.Windows.Forms.Button
        Me.btnGood = New System.Windows.Forms.Button
        Me.btnExcellent = New System.Windows.Forms.Button
        Me.grpselectparam = New System.Windows.Forms.GroupBox
        Me.GRPSEARCH = New System.Windows.Forms.GroupBox
        Me.RDBALLSEARCH = New System.Windows.Forms.RadioButton
        Me.RDBSAVED = New System.Windows.Forms.RadioButton
        Me.lstSearchname = New System.Windows.Forms.ComboBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel
        Me.grpPeriod.SuspendLayout()
        Me.grpSuggest.SuspendLayout()
        Me.GRPSerachdetails.SuspendLayout()
        CType(Me.DataGrid1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpresumedetails.SuspendLayout()
        Me.pnlSAveSearch.SuspendLayout()
        Me.PNLCOMMENT.SuspendLayout()
        Me.pnlEmailIdEdit.SuspendLayout()
        CType(Me.DataGrid2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpselectparam.SuspendLayout()
        Me.GRPSEARCH.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpPeriod
        '
        Me.grpPeriod.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.grpPeriod.Controls.Add(Me.rdball)
        Me.grpPeriod.Controls.Add(Me.rdb12mn)
        Me.grpPeriod.Controls.Add(Me.rdb6mn)
        Me.grpPeriod.Controls.Add(Me.rdb3mn)
        Me.grpPeriod.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpPeriod.ForeColor = System.Drawing.Color.Black
        Me.grpPeriod.Location = New System.Drawing.Point(5, 24)
        Me.grpPeriod.Name = "grpPeriod"
        Me.grpPeriod.Size = New System.Drawing.Size(267, 72)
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
        Me.rdball.Location = New System.Drawing.Point(137, 40)
        Me.rdball.Name = "rdball"
        Me.rdball.Size = New System.Drawing.Size(119, 22)
        Me.rdball.TabIndex = 3
        Me.rdball.TabStop = True
        Me.rdball.Text = "All"
        '
        'rdb12mn
        '
        Me.rdb12mn.BackColor = System.Drawing.Color.Gray
        Me.rdb12mn.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdb12mn.ForeColor = System.Drawing.Color.White
        Me.rdb12mn.Location = New System.Drawing.Point(16, 40)
        Me.rdb12mn.Name = "rdb12mn"
        Me.rdb12mn.Size = New System.Drawing.Size(120, 22)
        Me.rdb12mn.TabIndex = 2
        Me.rdb12mn.Text = "12 Months"
        '
        'rdb6mn
        '
        Me.rdb6mn.BackColor = System.Drawing.Color.Gray
        Me.rdb6mn.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdb6mn.ForeColor = System.Drawing.Color.White
        Me.rdb6mn.Location = New System.Drawing.Point(137, 16)
        Me.rdb6mn.Name = "rdb6mn"
        Me.rdb6mn.Size = New System.Drawing.Size(119, 22)
        Me.rdb6mn.TabIndex = 1
        Me.rdb6mn.Text = "6 Months"
        '
        'rdb3mn
        '
        Me.rdb3mn.BackColor = System.Drawing.Color.Gray
        Me.rdb3mn.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdb3mn.ForeColor = System.Drawing.Color.White
        Me.rdb3mn.Location = New System.Drawing.Point(16, 16)
        Me.rdb3mn.Name = "rdb3mn"
        Me.rdb3mn.Size = New System.Drawing.Size(120, 22)
        Me.rdb3mn.TabIndex = 0
        Me.rdb3mn.Text = "3 Months"
        '
        'btnConsultant
        '
        Me.btnConsultant.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.btnConsultant.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.btnConsultant.ForeColor = System.Drawing.SystemColors.WindowText
        Me.btnConsultant.Location = New System.Drawing.Point(776, 104)
        Me.btnConsultant.Name = "btnConsultant"
        Me.btnConsultant.Size = New System.Drawing.Size(120, 23)
        Me.btnConsultant.TabIndex = 13
        Me.btnConsultant.Text = "SEARCH"
        '
        'grpSuggest
        '
        Me.grpSuggest.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.grpSuggest.Controls.Add(Me.lstIT)
        Me.grpSuggest.Controls.Add(Me.lstNonIT)
        Me.grpSuggest.Controls.Add(Me.CHKIT)
        Me.grpSuggest.Controls.Add(Me.CHKNONIT)
        Me.grpSuggest.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpSuggest.ForeColor = System.Drawing.Color.Black
        Me.grpSuggest.Location = New System.Drawing.Point(288, 24)
        Me.grpSuggest.Name = "grpSuggest"
        Me.grpSuggest.Size = New System.Drawing.Size(608, 72)
        Me.grpSuggest.TabIndex = 4
        Me.grpSuggest.TabStop = False
        Me.grpSuggest.Text = "SKILL/FUNCTION FOR IT/ NON - IT"
        '
        'lstIT
        '
        Me.lstIT.BackColor = System.Drawing.Color.White
        Me.lstIT.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstIT.Location = New System.Drawing.Point(128, 40)
        Me.lstIT.Name = "lstIT"
        Me.lstIT.Size = New System.Drawing.Size(471, 22)
        Me.lstIT.TabIndex = 11
        '
        'lstNonIT
        '
        Me.lstNonIT.BackColor = System.Drawing.Color.White
        Me.lstNonIT.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstNonIT.Location = New System.Drawing.Point(128, 16)
        Me.lstNonIT.Name = "lstNonIT"
        Me.lstNonIT.Size = New System.Drawing.Size(471, 22)
        Me.lstNonIT.TabIndex = 10
        '
        'CHKIT
        '
        Me.CHKIT.BackColor = System.Drawing.Color.Gray
        Me.CHKIT.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CHKIT.ForeColor = System.Drawing.Color.White
        Me.CHKIT.Location = New System.Drawing.Point(16, 41)
        Me.CHKIT.Name = "CHKIT"
        Me.CHKIT.Size = New System.Drawing.Size(98, 24)
        Me.CHKIT.TabIndex = 15
        Me.CHKIT.Text = "IT"
        '
        'CHKNONIT
        '
        Me.CHKNONIT.BackColor = System.Drawing.Color.Gray
        Me.CHKNONIT.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CHKNONIT.ForeColor = System.Drawing.Color.White
        Me.CHKNONIT.Location = New System.Drawing.Point(16, 16)
        Me.CHKNONIT.Name = "CHKNONIT"
        Me.CHKNONIT.Size = New System.Drawing.Size(98, 24)
        Me.CHKNONIT.TabIndex = 14
        Me.CHKNONIT.Text = "Non-IT"
        '
        'GRPSerachdetails
        '
        Me.GRPSerachdetails.Controls.Add(Me.btngetdata)
        Me.GRPSerachdetails.Controls.Add(Me.DataGrid1)
        Me.GRPSerachdetails.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GRPSerachdetails.ForeColor = System.Drawing.Color.Blue
        Me.GRPSerachdetails.Location = New System.Drawing.Point(8, 144)
        Me.GRPSerachdetails.Name = "GRPSerachdetails"
        Me.GRPSerachdetails.Size = New System.Drawing.Size(904, 172)
        Me.GRPSerachdetails.TabIndex = 2
        Me.GRPSerachdetails.TabStop = False
        Me.GRPSerachdetails.Text = "List of searches made"
        Me.GRPSerachdetails.Visible = False
        '
        'btngetdata
        '
        Me.btngetdata.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btngetdata.ForeColor = System.Drawing.Color.Black
        Me.btngetdata.Location = New System.Drawing.Point(776, 24)
        Me.btngetdata.Name = "btngetdata"
        Me.btngetdata.Size = New System.Drawing.Size(120, 32)
        Me.btngetdata.TabIndex = 1
        Me.btngetdata.Text = "DISPLAY SEARCH DETAILS"
        '
        'DataGrid1
        '
        Me.DataGrid1.AlternatingBackColor = System.Drawing.Color.White
        Me.DataGrid1.BackColor = System.Drawing.Color.White
        Me.DataGrid1.BackgroundColor = System.Drawing.Color.Gray
        Me.DataGrid1.CaptionBackColor = System.Drawing.Color.FromArgb(CType(CType(10, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(106, Byte), Integer))
        Me.DataGrid1.CaptionForeColor = System.Drawing.Color.White
        Me.DataGrid1.DataMember = ""
        Me.DataGrid1.ForeColor = System.Drawing.Color.Black
        Me.DataGrid1.GridLineColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.DataGrid1.HeaderBackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.DataGrid1.HeaderForeColor = System.Drawing.Color.Black
        Me.DataGrid1.Location = New System.Drawing.Point(16, 16)
        Me.DataGrid1.Name = "DataGrid1"
        Me.DataGrid1.ParentRowsBackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.DataGrid1.ParentRowsForeColor = System.Drawing.Color.Black
        Me.DataGrid1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(10, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(106, Byte), Integer))
        Me.DataGrid1.SelectionForeColor = System.Drawing.Color.White
        Me.DataGrid1.Size = New System.Drawing.Size(752, 144)
        Me.DataGrid1.TabIndex = 0
        '
        'grpresumedetails
        '
        Me.grpresumedetails.Controls.Add(Me.pnlSAveSearch)
        Me.grpresumedetails.Controls.Add(Me.PNLCOMMENT)
        Me.grpresumedetails.Controls.Add(Me.pnlEmailIdEdit)
        Me.grpresumedetails.Controls.Add(Me.btnHighlightd)
        Me.grpresumedetails.Controls.Add(Me.DataGrid2)
        Me.grpresumedetails.Controls.Add(Me.btnInterview)
        Me.grpresumedetails.Controls.Add(Me.btnopen)
        Me.grpresumedetails.Controls.Add(Me.btnupdatesearch)
        Me.grpresumedetails.Controls.Add(Me.btnexcel)
        Me.grpresumedetails.Controls.Add(Me.btnAll)
        Me.grpresumedetails.Controls.Add(Me.btnPoor)
        Me.grpresumedetails.Controls.Add(Me.btnAverage)
        Me.grpresumedetails.Controls.Add(Me.btnGood)
        Me.grpresumedetails.Controls.Add(Me.btnExcellent)
        Me.grpresumedetails.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpresumedetails.ForeColor = System.Drawing.Color.Blue
        Me.grpresumedetails.Location = New System.Drawing.Point(8, 320)
        Me.grpresumedetails.Name = "grpresumedetails"
        Me.grpresumedetails.Size = New System.Drawing.Size(904, 336)
        Me.grpresumedetails.TabIndex = 13
        Me.grpresumedetails.TabStop = False
        Me.grpresumedetails.Text = "List of rated resumes in particular search"
        Me.grpresumedetails.Visible = False
        '
        'pnlSAveSearch
        '
        Me.pnlSAveSearch.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlSAveSearch.Controls.Add(Me.btncancelsearch)
        Me.pnlSAveSearch.Controls.Add(Me.Label1)
        Me.pnlSAveSearch.Controls.Add(Me.btnSaveSearchName)
        Me.pnlSAveSearch.Controls.Add(Me.txtSearchName)
        Me.pnlSAveSearch.Location = New System.Drawing.Point(616, 232)
        Me.pnlSAveSearch.Name = "pnlSAveSearch"
        Me.pnlSAveSearch.Size = New System.Drawing.Size(288, 88)
        Me.pnlSAveSearch.TabIndex = 45
        '
        'btncancelsearch
        '
        Me.btncancelsearch.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btncancelsearch.ForeColor = System.Drawing.Color.Black
        Me.btncancelsearch.Location = New System.Drawing.Point(152, 56)
        Me.btncancelsearch.Name = "btncancelsearch"
        Me.btncancelsearch.TabIndex = 4
        Me.btncancelsearch.Text = "CANCEL"
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Blue
        Me.Label1.Location = New System.Drawing.Point(80, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(160, 23)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "ENTER SEARCH NAME "
        '
        'btnSaveSearchName
        '
        Me.btnSaveSearchName.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSaveSearchName.ForeColor = System.Drawing.Color.Black
        Me.btnSaveSearchName.Location = New System.Drawing.Point(64, 56)
        Me.btnSaveSearchName.Name = "btnSaveSearchName"
        Me.btnSaveSearchName.TabIndex = 3
        Me.btnSaveSearchName.Text = "SAVE"
        '
        'txtSearchName
        '
        Me.txtSearchName.BackColor = System.Drawing.Color.White
        Me.txtSearchName.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSearchName.Location = New System.Drawing.Point(8, 32)
        Me.txtSearchName.MaxLength = 255
        Me.txtSearchName.Name = "txtSearchName"
        Me.txtSearchName.Size = New System.Drawing.Size(272, 22)
        Me.txtSearchName.TabIndex = 2
        Me.txtSearchName.Text = ""
        '
        'PNLCOMMENT
        '
        Me.PNLCOMMENT.Controls.Add(Me.Label4)
        Me.PNLCOMMENT.Controls.Add(Me.btnCancel)
        Me.PNLCOMMENT.Controls.Add(Me.BTNOK)
        Me.PNLCOMMENT.Controls.Add(Me.TXTCOMMENT)
        Me.PNLCOMMENT.Location = New System.Drawing.Point(616, 108)
        Me.PNLCOMMENT.Name = "PNLCOMMENT"
        Me.PNLCOMMENT.Size = New System.Drawing.Size(296, 120)
        Me.PNLCOMMENT.TabIndex = 44
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Blue
        Me.Label4.Location = New System.Drawing.Point(88, 8)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(136, 23)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "ENTER COMMENTS"
        '
        'btnCancel
        '
        Me.btnCancel.ForeColor = System.Drawing.Color.Black
        Me.btnCancel.Location = New System.Drawing.Point(160, 96)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.TabIndex = 2
        Me.btnCancel.Text = "CANCEL"
        '
        'BTNOK
        '
        Me.BTNOK.ForeColor = System.Drawing.Color.Black
        Me.BTNOK.Location = New System.Drawing.Point(72, 96)
        Me.BTNOK.Name = "BTNOK"
        Me.BTNOK.TabIndex = 1
        Me.BTNOK.Text = "SAVE"
        '
        'TXTCOMMENT
        '
        Me.TXTCOMMENT.BackColor = System.Drawing.Color.White
        Me.TXTCOMMENT.Location = New System.Drawing.Point(8, 32)
        Me.TXTCOMMENT.Multiline = True
        Me.TXTCOMMENT.Name = "TXTCOMMENT"
        Me.TXTCOMMENT.Size = New System.Drawing.Size(280, 56)
        Me.TXTCOMMENT.TabIndex = 0
        Me.TXTCOMMENT.Text = ""
        '
        'pnlEmailIdEdit
        '
        Me.pnlEmailIdEdit.Controls.Add(Me.btnEmailEditCancel)
        Me.pnlEmailIdEdit.Controls.Add(Me.Label3)
        Me.pnlEmailIdEdit.Controls.Add(Me.btnEmailEditSave)
        Me.pnlEmailIdEdit.Controls.Add(Me.txtEmailEditText)
        Me.pnlEmailIdEdit.Location = New System.Drawing.Point(308, 124)
        Me.pnlEmailIdEdit.Name = "pnlEmailIdEdit"
        Me.pnlEmailIdEdit.Size = New System.Drawing.Size(288, 88)
        Me.pnlEmailIdEdit.TabIndex = 43
        '
        'btnEmailEditCancel
        '
        Me.btnEmailEditCancel.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEmailEditCancel.ForeColor = System.Drawing.Color.Black
        Me.btnEmailEditCancel.Location = New System.Drawing.Point(152, 56)
        Me.btnEmailEditCancel.Name = "btnEmailEditCancel"
        Me.btnEmailEditCancel.TabIndex = 4
        Me.btnEmailEditCancel.Text = "CANCEL"
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Blue
        Me.Label3.Location = New System.Drawing.Point(96, 8)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(120, 23)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "ENTER EMAIL ID"
        '
        'btnEmailEditSave
        '
        Me.btnEmailEditSave.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEmailEditSave.ForeColor = System.Drawing.Color.Black
        Me.btnEmailEditSave.Location = New System.Drawing.Point(64, 56)
        Me.btnEmailEditSave.Name = "btnEmailEditSave"
        Me.btnEmailEditSave.TabIndex = 3
        Me.btnEmailEditSave.Text = "SAVE"
        '
        'txtEmailEditText
        '
        Me.txtEmailEditText.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEmailEditText.Location = New System.Drawing.Point(8, 32)
        Me.txtEmailEditText.MaxLength = 255
        Me.txtEmailEditText.Name = "txtEmailEditText"
        Me.txtEmailEditText.Size = New System.Drawing.Size(272, 22)
        Me.txtEmailEditText.TabIndex = 2
        Me.txtEmailEditText.Text = ""
        '
        'btnHighlightd
        '
        Me.btnHighlightd.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnHighlightd.ForeColor = System.Drawing.Color.Black
        Me.btnHighlightd.Location = New System.Drawing.Point(112, 296)
        Me.btnHighlightd.Name = "btnHighlightd"
        Me.btnHighlightd.Size = New System.Drawing.Size(192, 23)
        Me.btnHighlightd.TabIndex = 42
        Me.btnHighlightd.Text = "HIGHLIGHT MASTER KEYWORDS"
        '
        'DataGrid2
        '
        Me.DataGrid2.AlternatingBackColor = System.Drawing.Color.White
        Me.DataGrid2.BackColor = System.Drawing.Color.White
        Me.DataGrid2.BackgroundColor = System.Drawing.Color.Gray
        Me.DataGrid2.CaptionBackColor = System.Drawing.Color.FromArgb(CType(CType(10, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(106, Byte), Integer))
        Me.DataGrid2.CaptionFont = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DataGrid2.CaptionForeColor = System.Drawing.Color.White
        Me.DataGrid2.DataMember = ""
        Me.DataGrid2.ForeColor = System.Drawing.Color.Black
        Me.DataGrid2.GridLineColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.DataGrid2.HeaderBackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.DataGrid2.HeaderForeColor = System.Drawing.Color.Black
        Me.DataGrid2.Location = New System.Drawing.Point(8, 64)
        Me.DataGrid2.Name = "DataGrid2"
        Me.DataGrid2.ParentRowsBackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.DataGrid2.ParentRowsForeColor = System.Drawing.Color.Black
        Me.DataGrid2.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(10, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(106, Byte), Integer))
        Me.DataGrid2.SelectionForeColor = System.Drawing.Color.White
        Me.DataGrid2.Size = New System.Drawing.Size(888, 224)
        Me.DataGrid2.TabIndex = 8
        '
        'btnInterview
        '
        Me.btnInterview.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnInterview.ForeColor = System.Drawing.Color.Black
        Me.btnInterview.Location = New System.Drawing.Point(656, 296)
        Me.btnInterview.Name = "btnInterview"
        Me.btnInterview.Size = New System.Drawing.Size(232, 23)
        Me.btnInterview.TabIndex = 40
        Me.btnInterview.Text = "INTERVIEW CALL BY THE AFTERNOON"
        '
        'btnopen
        '
        Me.btnopen.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnopen.ForeColor = System.Drawing.Color.Black
        Me.btnopen.Location = New System.Drawing.Point(8, 296)
        Me.btnopen.Name = "btnopen"
        Me.btnopen.Size = New System.Drawing.Size(96, 23)
        Me.btnopen.TabIndex = 10
        Me.btnopen.Text = "READ RESUME"
        '
        'btnupdatesearch
        '
        Me.btnupdatesearch.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnupdatesearch.ForeColor = System.Drawing.Color.Black
        Me.btnupdatesearch.Location = New System.Drawing.Point(528, 296)
        Me.btnupdatesearch.Name = "btnupdatesearch"
        Me.btnupdatesearch.Size = New System.Drawing.Size(120, 23)
        Me.btnupdatesearch.TabIndex = 9
        Me.btnupdatesearch.Text = "UPDATE SEARCH"
        '
        'btnexcel
        '
        Me.btnexcel.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnexcel.ForeColor = System.Drawing.Color.Black
        Me.btnexcel.Location = New System.Drawing.Point(336, 296)
        Me.btnexcel.Name = "btnexcel"
        Me.btnexcel.Size = New System.Drawing.Size(184, 23)
        Me.btnexcel.TabIndex = 11
        Me.btnexcel.Text = "TRANSFER TABLE TO EXCEL"
        '
        'btnAll
        '
        Me.btnAll.BackColor = System.Drawing.Color.Peru
        Me.btnAll.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAll.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAll.ForeColor = System.Drawing.Color.Black
        Me.btnAll.Location = New System.Drawing.Point(624, 24)
        Me.btnAll.Name = "btnAll"
        Me.btnAll.Size = New System.Drawing.Size(140, 32)
        Me.btnAll.TabIndex = 33
        Me.btnAll.Text = "All"
        '
        'btnPoor
        '
        Me.btnPoor.BackColor = System.Drawing.Color.MistyRose
        Me.btnPoor.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPoor.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPoor.ForeColor = System.Drawing.Color.Black
        Me.btnPoor.Location = New System.Drawing.Point(472, 24)
        Me.btnPoor.Name = "btnPoor"
        Me.btnPoor.Size = New System.Drawing.Size(140, 32)
        Me.btnPoor.TabIndex = 32
        Me.btnPoor.Text = "Poor Resumes   (Score < 40)"
        '
        'btnAverage
        '
        Me.btnAverage.BackColor = System.Drawing.Color.LightBlue
        Me.btnAverage.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAverage.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAverage.ForeColor = System.Drawing.Color.Black
        Me.btnAverage.Location = New System.Drawing.Point(312, 24)
        Me.btnAverage.Name = "btnAverage"
        Me.btnAverage.Size = New System.Drawing.Size(140, 32)
        Me.btnAverage.TabIndex = 31
        Me.btnAverage.Text = "Average Resumes (Score >=40 and < 60)"
        '
        'btnGood
        '
        Me.btnGood.BackColor = System.Drawing.Color.LemonChiffon
        Me.btnGood.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnGood.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGood.ForeColor = System.Drawing.Color.Black
        Me.btnGood.Location = New System.Drawing.Point(160, 24)
        Me.btnGood.Name = "btnGood"
        Me.btnGood.Size = New System.Drawing.Size(140, 32)
        Me.btnGood.TabIndex = 30
        Me.btnGood.Text = "Good  Resumes(Score >=60 and < 80)"
        '
        'btnExcellent
        '
        Me.btnExcellent.BackColor = System.Drawing.Color.LightGreen
        Me.btnExcellent.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnExcellent.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExcellent.ForeColor = System.Drawing.Color.Black
        Me.btnExcellent.Location = New System.Drawing.Point(8, 24)
        Me.btnExcellent.Name = "btnExcellent"
        Me.btnExcellent.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnExcellent.Size = New System.Drawing.Size(140, 32)
        Me.btnExcellent.TabIndex = 29
        Me.btnExcellent.Text = "Excellent Resumes( Score >=80)"
        '
        'grpselectparam
        '
        Me.grpselectparam.Controls.Add(Me.GRPSEARCH)
        Me.grpselectparam.Controls.Add(Me.lstSearchname)
        Me.grpselectparam.Controls.Add(Me.grpPeriod)
        Me.grpselectparam.Controls.Add(Me.grpSuggest)
        Me.grpselectparam.Controls.Add(Me.btnConsultant)
        Me.grpselectparam.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpselectparam.ForeColor = System.Drawing.Color.Blue
        Me.grpselectparam.Location = New System.Drawing.Point(8, 0)
        Me.grpselectparam.Name = "grpselectparam"
        Me.grpselectparam.Size = New System.Drawing.Size(904, 136)
        Me.grpselectparam.TabIndex = 2
        Me.grpselectparam.TabStop = False
        Me.grpselectparam.Text = "Select search parameters to display previous searches"
        '
        'GRPSEARCH
        '
        Me.GRPSEARCH.Controls.Add(Me.RDBALLSEARCH)
        Me.GRPSEARCH.Controls.Add(Me.RDBSAVED)
        Me.GRPSEARCH.Location = New System.Drawing.Point(8, 96)
        Me.GRPSEARCH.Name = "GRPSEARCH"
        Me.GRPSEARCH.Size = New System.Drawing.Size(264, 32)
        Me.GRPSEARCH.TabIndex = 17
        Me.GRPSEARCH.TabStop = False
        '
        'RDBALLSEARCH
        '
        Me.RDBALLSEARCH.BackColor = System.Drawing.Color.Gray
        Me.RDBALLSEARCH.Checked = True
        Me.RDBALLSEARCH.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RDBALLSEARCH.ForeColor = System.Drawing.Color.White
        Me.RDBALLSEARCH.Location = New System.Drawing.Point(8, 8)
        Me.RDBALLSEARCH.Name = "RDBALLSEARCH"
        Me.RDBALLSEARCH.Size = New System.Drawing.Size(88, 22)
        Me.RDBALLSEARCH.TabIndex = 5
        Me.RDBALLSEARCH.TabStop = True
        Me.RDBALLSEARCH.Text = "All"
        '
        'RDBSAVED
        '
        Me.RDBSAVED.BackColor = System.Drawing.Color.Gray
        Me.RDBSAVED.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RDBSAVED.ForeColor = System.Drawing.Color.White
        Me.RDBSAVED.Location = New System.Drawing.Point(104, 8)
        Me.RDBSAVED.Name = "RDBSAVED"
        Me.RDBSAVED.Size = New System.Drawing.Size(144, 22)
        Me.RDBSAVED.TabIndex = 4
        Me.RDBSAVED.Text = "SAVED SEARCHES"
        '
        'lstSearchname
        '
        Me.lstSearchname.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstSearchname.Location = New System.Drawing.Point(288, 104)
        Me.lstSearchname.Name = "lstSearchname"
        Me.lstSearchname.Size = New System.Drawing.Size(472, 22)
        Me.lstSearchname.TabIndex = 16
        '
        'PictureBox1
        '
        Me.PictureBox1.Enabled = False
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(72, 320)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(792, 136)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 99
        Me.PictureBox1.TabStop = False
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Times New Roman", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(192, 662)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(432, 24)
        Me.Label2.TabIndex = 100
        Me.Label2.Text = "Profiles: The new currency of Recruitment. Issued by, "
        '
        'LinkLabel1
        '
        Me.LinkLabel1.Font = New System.Drawing.Font("Times New Roman", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel1.Location = New System.Drawing.Point(600, 662)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(200, 24)
        Me.LinkLabel1.TabIndex = 101
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "www.talentsite.example"
        '
        'searchdataread_sort
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1016, 683)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.LinkLabel1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.grpresumedetails)
        Me.Controls.Add(Me.GRPSerachdetails)
        Me.Controls.Add(Me.grpselectparam)
        Me.ForeColor = System.Drawing.Color.Black
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "searchdataread_sort"
        Me.Text = "SEARCH INFORMATION"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.grpPeriod.ResumeLayout(False)
        Me.grpSuggest.ResumeLayout(False)
        Me.GRPSerachdetails.ResumeLayout(False)
        CType(Me.DataGrid1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpresumedetails.ResumeLayout(False)
        Me.pnlSAveSearch.ResumeLayout(False)
        Me.PNLCOMMENT.ResumeLayout(False)
        Me.pnlEmailIdEdit.ResumeLayout(False)
        CType(Me.DataGrid2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpselectparam.ResumeLayout(False)
        Me.GRPSEARCH.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
