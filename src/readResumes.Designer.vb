Partial Public Class readResumes
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(readResumes))
        Me.btnOpen = New System.Windows.Forms.Button()
        Me.grpCategory = New System.Windows.Forms.GroupBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.lstIT = New System.Windows.Forms.ComboBox()
        Me.lstNONIT = New System.Windows.Forms.ComboBox()
        Me.rdbit = New System.Windows.Forms.RadioButton()
        Me.rdbnonit = New System.Windows.Forms.RadioButton()
        Me.btnReset = New System.Windows.Forms.Button()
        Me.btnfolder = New System.Windows.Forms.Button()
        Me.btnFiles = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.grpresumedtail = New System.Windows.Forms.GroupBox()
        Me.btnInterview = New System.Windows.Forms.Button()
        Me.pnlEmailIdEdit = New System.Windows.Forms.Panel()
        Me.btnEmailEditCancel = New System.Windows.Forms.Button()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.btnEmailEditSave = New System.Windows.Forms.Button()
        Me.txtEmailEditText = New System.Windows.Forms.TextBox()
        Me.btnAll = New System.Windows.Forms.Button()
        Me.btnPoor = New System.Windows.Forms.Button()
        Me.btnAverage = New System.Windows.Forms.Button()
        Me.btnGood = New System.Windows.Forms.Button()
        Me.btnExcellent = New System.Windows.Forms.Button()
        Me.pnlComments = New System.Windows.Forms.Panel()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.btnHighlightd = New System.Windows.Forms.Button()
        Me.DataGrid1 = New System.Windows.Forms.DataGrid()
        Me.BTNUPDATESEARCH = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.pnlSAveSearch = New System.Windows.Forms.Panel()
        Me.btncancelsearch = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnSaveSearchName = New System.Windows.Forms.Button()
        Me.txtSearchName = New System.Windows.Forms.TextBox()
        Me.btnReIndex = New System.Windows.Forms.Button()
        Me.btnAddToList = New System.Windows.Forms.Button()
        Me.btnImportListToExcel = New System.Windows.Forms.Button()
        Me.ListBox2 = New System.Windows.Forms.ListBox()
        Me.btnExportListToExcel = New System.Windows.Forms.Button()
        Me.TXTKEYWORDMONSTER = New System.Windows.Forms.TextBox()
        Me.grpReindex = New System.Windows.Forms.GroupBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.grpreindexinfo = New System.Windows.Forms.GroupBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.BTNCUSTOM = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lstmasterlist = New System.Windows.Forms.ListBox()
        Me.lblinfo = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.pnlProgressbar = New System.Windows.Forms.Panel()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.pnlResumeProcessedConter = New System.Windows.Forms.Panel()
        Me.ImgValidate = New System.Windows.Forms.PictureBox()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtResumeProcessedCounter = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.ImgReset = New System.Windows.Forms.PictureBox()
        Me.txtCounter = New System.Windows.Forms.TextBox()
        Me.grpCategory.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.grpresumedtail.SuspendLayout()
        Me.pnlEmailIdEdit.SuspendLayout()
        Me.pnlComments.SuspendLayout()
        CType(Me.DataGrid1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlSAveSearch.SuspendLayout()
        Me.grpReindex.SuspendLayout()
        Me.grpreindexinfo.SuspendLayout()
        Me.pnlProgressbar.SuspendLayout()
        Me.pnlResumeProcessedConter.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnOpen
        '
        Me.btnOpen.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOpen.ForeColor = System.Drawing.Color.Black
        Me.btnOpen.Location = New System.Drawing.Point(40, 32)
        Me.btnOpen.Name = "btnOpen"
        Me.btnOpen.Size = New System.Drawing.Size(88, 32)
        Me.btnOpen.TabIndex = 0
        Me.btnOpen.Text = "OPEN...."
        Me.btnOpen.Visible = False
        '
        'grpCategory
        '
        Me.grpCategory.Controls.Add(Me.Label10)
        Me.grpCategory.Controls.Add(Me.lstIT)
        Me.grpCategory.Controls.Add(Me.lstNONIT)
        Me.grpCategory.Controls.Add(Me.rdbit)
        Me.grpCategory.Controls.Add(Me.rdbnonit)
        Me.grpCategory.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpCategory.ForeColor = System.Drawing.Color.Blue
        Me.grpCategory.Location = New System.Drawing.Point(8, 32)
        Me.grpCategory.Name = "grpCategory"
        Me.grpCategory.Size = New System.Drawing.Size(448, 125)
        Me.grpCategory.TabIndex = 0
        Me.grpCategory.TabStop = False
        Me.grpCategory.Text = "What kind of resumes do you want to ""Rate"" right now?"
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(8, 16)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(120, 16)
        Me.Label10.TabIndex = 5
        Me.Label10.Text = "Accordingly select,"
        '
        'lstIT
        '
        Me.lstIT.BackColor = System.Drawing.Color.White
        Me.lstIT.ForeColor = System.Drawing.Color.Black
        Me.lstIT.Location = New System.Drawing.Point(72, 88)
        Me.lstIT.Name = "lstIT"
        Me.lstIT.Size = New System.Drawing.Size(376, 23)
        Me.lstIT.TabIndex = 4
        '
        'lstNONIT
        '
        Me.lstNONIT.BackColor = System.Drawing.Color.White
        Me.lstNONIT.ForeColor = System.Drawing.Color.Black
        Me.lstNONIT.Location = New System.Drawing.Point(72, 48)
        Me.lstNONIT.Name = "lstNONIT"
        Me.lstNONIT.Size = New System.Drawing.Size(376, 23)
        Me.lstNONIT.TabIndex = 2
        '
        'rdbit
        '
        Me.rdbit.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdbit.ForeColor = System.Drawing.Color.Black
        Me.rdbit.Location = New System.Drawing.Point(8, 88)
        Me.rdbit.Name = "rdbit"
        Me.rdbit.Size = New System.Drawing.Size(32, 24)
        Me.rdbit.TabIndex = 3
        Me.rdbit.Text = "IT"
        '
        'rdbnonit
        '
        Me.rdbnonit.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdbnonit.ForeColor = System.Drawing.Color.Black
        Me.rdbnonit.Location = New System.Drawing.Point(8, 48)
        Me.rdbnonit.Name = "rdbnonit"
        Me.rdbnonit.Size = New System.Drawing.Size(64, 24)
        Me.rdbnonit.TabIndex = 1
        Me.rdbnonit.Text = "Non-IT"
        '
        'btnReset
        '
        Me.btnReset.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnReset.ForeColor = System.Drawing.Color.Black
        Me.btnReset.Location = New System.Drawing.Point(528, 8)
        Me.btnReset.Name = "btnReset"
        Me.btnReset.Size = New System.Drawing.Size(80, 24)
        Me.btnReset.TabIndex = 3
        Me.btnReset.Text = "RESET"
        '
        'btnfolder
        '
        Me.btnfolder.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnfolder.ForeColor = System.Drawing.Color.Black
        Me.btnfolder.Location = New System.Drawing.Point(248, 32)
        Me.btnfolder.Name = "btnfolder"
        Me.btnfolder.Size = New System.Drawing.Size(88, 32)
        Me.btnfolder.TabIndex = 2
        Me.btnfolder.Text = "FOLDER"
        Me.btnfolder.Visible = False
        '
        'btnFiles
        '
        Me.btnFiles.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFiles.ForeColor = System.Drawing.Color.Black
        Me.btnFiles.Location = New System.Drawing.Point(144, 32)
        Me.btnFiles.Name = "btnFiles"
        Me.btnFiles.Size = New System.Drawing.Size(88, 32)
        Me.btnFiles.TabIndex = 1
        Me.btnFiles.Text = "FILES"
        Me.btnFiles.Visible = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.btnOpen)
        Me.GroupBox1.Controls.Add(Me.btnFiles)
        Me.GroupBox1.Controls.Add(Me.btnfolder)
        Me.GroupBox1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox1.Location = New System.Drawing.Point(8, 168)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(448, 72)
        Me.GroupBox1.TabIndex = 5
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Now select the files or folders where these resumes are lying"
        Me.GroupBox1.Visible = False
        '
        'grpresumedtail
        '
        Me.grpresumedtail.Controls.Add(Me.btnInterview)
        Me.grpresumedtail.Controls.Add(Me.pnlEmailIdEdit)
        Me.grpresumedtail.Controls.Add(Me.btnAll)
        Me.grpresumedtail.Controls.Add(Me.btnPoor)
        Me.grpresumedtail.Controls.Add(Me.btnAverage)
        Me.grpresumedtail.Controls.Add(Me.btnGood)
        Me.grpresumedtail.Controls.Add(Me.btnExcellent)
        Me.grpresumedtail.Controls.Add(Me.pnlComments)
        Me.grpresumedtail.Controls.Add(Me.Button1)
        Me.grpresumedtail.Controls.Add(Me.btnHighlightd)
        Me.grpresumedtail.Controls.Add(Me.DataGrid1)
        Me.grpresumedtail.Controls.Add(Me.BTNUPDATESEARCH)
        Me.grpresumedtail.Controls.Add(Me.Button2)
        Me.grpresumedtail.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpresumedtail.ForeColor = System.Drawing.Color.Blue
        Me.grpresumedtail.Location = New System.Drawing.Point(8, 248)
        Me.grpresumedtail.Name = "grpresumedtail"
        Me.grpresumedtail.Size = New System.Drawing.Size(1000, 408)
        Me.grpresumedtail.TabIndex = 3
        Me.grpresumedtail.TabStop = False
        Me.grpresumedtail.Text = "List of rated resumes( The resumes selected by you have been rated as follows as p" & _
        "er ""MASTER KEYWORD LIST"")"
        Me.grpresumedtail.Visible = False
        '
        'btnInterview
        '
        Me.btnInterview.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnInterview.ForeColor = System.Drawing.Color.Black
        Me.btnInterview.Location = New System.Drawing.Point(536, 376)
        Me.btnInterview.Name = "btnInterview"
        Me.btnInterview.Size = New System.Drawing.Size(232, 23)
        Me.btnInterview.TabIndex = 10
        Me.btnInterview.Text = "INTERVIEW CALL BY THE AFTERNOON"
        '
        'pnlEmailIdEdit
        '
        Me.pnlEmailIdEdit.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlEmailIdEdit.Controls.Add(Me.btnEmailEditCancel)
        Me.pnlEmailIdEdit.Controls.Add(Me.Label7)
        Me.pnlEmailIdEdit.Controls.Add(Me.btnEmailEditSave)
        Me.pnlEmailIdEdit.Controls.Add(Me.txtEmailEditText)
        Me.pnlEmailIdEdit.Location = New System.Drawing.Point(368, 176)
        Me.pnlEmailIdEdit.Name = "pnlEmailIdEdit"
        Me.pnlEmailIdEdit.Size = New System.Drawing.Size(288, 88)
        Me.pnlEmailIdEdit.TabIndex = 38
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
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Blue
        Me.Label7.Location = New System.Drawing.Point(88, 8)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(128, 23)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "ENTER EMAIL ID"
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
        'btnAll
        '
        Me.btnAll.BackColor = System.Drawing.Color.Peru
        Me.btnAll.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAll.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAll.ForeColor = System.Drawing.Color.Black
        Me.btnAll.Location = New System.Drawing.Point(608, 21)
        Me.btnAll.Name = "btnAll"
        Me.btnAll.Size = New System.Drawing.Size(140, 32)
        Me.btnAll.TabIndex = 4
        Me.btnAll.Text = "All"
        '
        'btnPoor
        '
        Me.btnPoor.BackColor = System.Drawing.Color.MistyRose
        Me.btnPoor.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPoor.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPoor.ForeColor = System.Drawing.Color.Black
        Me.btnPoor.Location = New System.Drawing.Point(458, 21)
        Me.btnPoor.Name = "btnPoor"
        Me.btnPoor.Size = New System.Drawing.Size(140, 32)
        Me.btnPoor.TabIndex = 3
        Me.btnPoor.Text = "Poor Resumes   (Score < 40)"
        '
        'btnAverage
        '
        Me.btnAverage.BackColor = System.Drawing.Color.LightBlue
        Me.btnAverage.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAverage.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAverage.ForeColor = System.Drawing.Color.Black
        Me.btnAverage.Location = New System.Drawing.Point(308, 21)
        Me.btnAverage.Name = "btnAverage"
        Me.btnAverage.Size = New System.Drawing.Size(140, 32)
        Me.btnAverage.TabIndex = 2
        Me.btnAverage.Text = "Average Resumes (Score >=40 and < 60)"
        '
        'btnGood
        '
        Me.btnGood.BackColor = System.Drawing.Color.LemonChiffon
        Me.btnGood.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnGood.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGood.ForeColor = System.Drawing.Color.Black
        Me.btnGood.Location = New System.Drawing.Point(160, 21)
        Me.btnGood.Name = "btnGood"
        Me.btnGood.Size = New System.Drawing.Size(140, 32)
        Me.btnGood.TabIndex = 1
        Me.btnGood.Text = "Good  Resumes(Score >=60 and < 80)"
        '
        'btnExcellent
        '
        Me.btnExcellent.BackColor = System.Drawing.Color.LightGreen
        Me.btnExcellent.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnExcellent.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExcellent.ForeColor = System.Drawing.Color.Black
        Me.btnExcellent.Location = New System.Drawing.Point(8, 21)
        Me.btnExcellent.Name = "btnExcellent"
        Me.btnExcellent.Size = New System.Drawing.Size(140, 32)
        Me.btnExcellent.TabIndex = 0
        Me.btnExcellent.Text = "Excellent Resumes( Score >=80)"
        '
        'pnlComments
        '
        Me.pnlComments.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlComments.Controls.Add(Me.btnCancel)
        Me.pnlComments.Controls.Add(Me.Label2)
        Me.pnlComments.Controls.Add(Me.Button3)
        Me.pnlComments.Controls.Add(Me.TextBox1)
        Me.pnlComments.ForeColor = System.Drawing.Color.Black
        Me.pnlComments.Location = New System.Drawing.Point(656, 192)
        Me.pnlComments.Name = "pnlComments"
        Me.pnlComments.Size = New System.Drawing.Size(288, 144)
        Me.pnlComments.TabIndex = 5
        '
        'btnCancel
        '
        Me.btnCancel.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel.ForeColor = System.Drawing.Color.Black
        Me.btnCancel.Location = New System.Drawing.Point(152, 112)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.TabIndex = 4
        Me.btnCancel.Text = "CANCEL"
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Blue
        Me.Label2.Location = New System.Drawing.Point(80, 8)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(136, 23)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "ENTER COMMENTS"
        '
        'Button3
        '
        Me.Button3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.ForeColor = System.Drawing.Color.Black
        Me.Button3.Location = New System.Drawing.Point(64, 112)
        Me.Button3.Name = "Button3"
        Me.Button3.TabIndex = 3
        Me.Button3.Text = "SAVE"
        '
        'TextBox1
        '
        Me.TextBox1.BackColor = System.Drawing.Color.White
        Me.TextBox1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox1.Location = New System.Drawing.Point(16, 32)
        Me.TextBox1.Multiline = True
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(248, 72)
        Me.TextBox1.TabIndex = 2
        Me.TextBox1.Text = ""
        '
        'Button1
        '
        Me.Button1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Button1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ForeColor = System.Drawing.Color.Black
        Me.Button1.Location = New System.Drawing.Point(8, 376)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(104, 23)
        Me.Button1.TabIndex = 6
        Me.Button1.Text = "OPEN RESUME"
        '
        'btnHighlightd
        '
        Me.btnHighlightd.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnHighlightd.ForeColor = System.Drawing.Color.Black
        Me.btnHighlightd.Location = New System.Drawing.Point(112, 376)
        Me.btnHighlightd.Name = "btnHighlightd"
        Me.btnHighlightd.Size = New System.Drawing.Size(128, 23)
        Me.btnHighlightd.TabIndex = 7
        Me.btnHighlightd.Text = "READ HIGHLIGHTED"
        '
        'DataGrid1
        '
        Me.DataGrid1.AllowSorting = False
        Me.DataGrid1.AlternatingBackColor = System.Drawing.Color.White
        Me.DataGrid1.BackColor = System.Drawing.Color.White
        Me.DataGrid1.BackgroundColor = System.Drawing.Color.Gray
        Me.DataGrid1.CaptionBackColor = System.Drawing.Color.FromArgb(CType(CType(10, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(106, Byte), Integer))
        Me.DataGrid1.CaptionForeColor = System.Drawing.Color.White
        Me.DataGrid1.DataMember = ""
        Me.DataGrid1.ForeColor = System.Drawing.Color.Black
        Me.DataGrid1.GridLineColor = System.Drawing.Color.Black
        Me.DataGrid1.HeaderBackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.DataGrid1.HeaderForeColor = System.Drawing.Color.Black
        Me.DataGrid1.Location = New System.Drawing.Point(8, 54)
        Me.DataGrid1.Name = "DataGrid1"
        Me.DataGrid1.ParentRowsBackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.DataGrid1.ParentRowsForeColor = System.Drawing.Color.Black
        Me.DataGrid1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(10, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(106, Byte), Integer))
        Me.DataGrid1.SelectionForeColor = System.Drawing.Color.White
        Me.DataGrid1.Size = New System.Drawing.Size(984, 314)
        Me.DataGrid1.TabIndex = 5
        '
        'BTNUPDATESEARCH
        '
        Me.BTNUPDATESEARCH.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BTNUPDATESEARCH.ForeColor = System.Drawing.Color.Black
        Me.BTNUPDATESEARCH.Location = New System.Drawing.Point(432, 376)
        Me.BTNUPDATESEARCH.Name = "BTNUPDATESEARCH"
        Me.BTNUPDATESEARCH.Size = New System.Drawing.Size(96, 23)
        Me.BTNUPDATESEARCH.TabIndex = 9
        Me.BTNUPDATESEARCH.Text = "SAVE SEARCH"
        '
        'Button2
        '
        Me.Button2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.ForeColor = System.Drawing.Color.Black
        Me.Button2.Location = New System.Drawing.Point(248, 376)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(176, 23)
        Me.Button2.TabIndex = 8
        Me.Button2.Text = "TRANSFER TABLE TO EXCEL"
        '
        'pnlSAveSearch
        '
        Me.pnlSAveSearch.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlSAveSearch.Controls.Add(Me.btncancelsearch)
        Me.pnlSAveSearch.Controls.Add(Me.Label1)
        Me.pnlSAveSearch.Controls.Add(Me.btnSaveSearchName)
        Me.pnlSAveSearch.Controls.Add(Me.txtSearchName)
        Me.pnlSAveSearch.Location = New System.Drawing.Point(664, 352)
        Me.pnlSAveSearch.Name = "pnlSAveSearch"
        Me.pnlSAveSearch.Size = New System.Drawing.Size(288, 88)
        Me.pnlSAveSearch.TabIndex = 2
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
        Me.Label1.Location = New System.Drawing.Point(72, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(160, 23)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "ENTER SEARCH NAME "
        '
        'btnSaveSearchName
        '
        Me.btnSaveSearchName.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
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
        'btnReIndex
        '
        Me.btnReIndex.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnReIndex.ForeColor = System.Drawing.Color.Black
        Me.btnReIndex.Location = New System.Drawing.Point(464, 137)
        Me.btnReIndex.Name = "btnReIndex"
        Me.btnReIndex.Size = New System.Drawing.Size(70, 31)
        Me.btnReIndex.TabIndex = 93
        Me.btnReIndex.Text = "RE-INDEX"
        '
        'btnAddToList
        '
        Me.btnAddToList.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAddToList.ForeColor = System.Drawing.Color.Black
        Me.btnAddToList.Location = New System.Drawing.Point(256, 176)
        Me.btnAddToList.Name = "btnAddToList"
        Me.btnAddToList.Size = New System.Drawing.Size(48, 23)
        Me.btnAddToList.TabIndex = 92
        Me.btnAddToList.Text = "ADD"
        '
        'btnImportListToExcel
        '
        Me.btnImportListToExcel.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnImportListToExcel.ForeColor = System.Drawing.Color.Black
        Me.btnImportListToExcel.Location = New System.Drawing.Point(464, 40)
        Me.btnImportListToExcel.Name = "btnImportListToExcel"
        Me.btnImportListToExcel.Size = New System.Drawing.Size(70, 48)
        Me.btnImportListToExcel.TabIndex = 91
        Me.btnImportListToExcel.Text = "IMPORT FROM EXCEL"
        '
        'ListBox2
        '
        Me.ListBox2.BackColor = System.Drawing.Color.White
        Me.ListBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListBox2.ItemHeight = 16
        Me.ListBox2.Location = New System.Drawing.Point(258, 40)
        Me.ListBox2.Name = "ListBox2"
        Me.ListBox2.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.ListBox2.Size = New System.Drawing.Size(200, 132)
        Me.ListBox2.TabIndex = 90
        '
        'btnExportListToExcel
        '
        Me.btnExportListToExcel.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExportListToExcel.ForeColor = System.Drawing.Color.Black
        Me.btnExportListToExcel.Location = New System.Drawing.Point(464, 92)
        Me.btnExportListToExcel.Name = "btnExportListToExcel"
        Me.btnExportListToExcel.Size = New System.Drawing.Size(70, 40)
        Me.btnExportListToExcel.TabIndex = 88
        Me.btnExportListToExcel.Text = "EXPORT TO EXCEL"
        '
        'TXTKEYWORDMONSTER
        '
        Me.TXTKEYWORDMONSTER.BackColor = System.Drawing.Color.White
        Me.TXTKEYWORDMONSTER.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TXTKEYWORDMONSTER.Location = New System.Drawing.Point(312, 176)
        Me.TXTKEYWORDMONSTER.MaxLength = 255
        Me.TXTKEYWORDMONSTER.Name = "TXTKEYWORDMONSTER"
        Me.TXTKEYWORDMONSTER.Size = New System.Drawing.Size(224, 22)
        Me.TXTKEYWORDMONSTER.TabIndex = 89
        Me.TXTKEYWORDMONSTER.Text = ""
        '
        'grpReindex
        '
        Me.grpReindex.Controls.Add(Me.Label9)
        Me.grpReindex.Controls.Add(Me.Label8)
        Me.grpReindex.Controls.Add(Me.Label4)
        Me.grpReindex.Controls.Add(Me.Label3)
        Me.grpReindex.Controls.Add(Me.Button6)
        Me.grpReindex.Controls.Add(Me.Button5)
        Me.grpReindex.Controls.Add(Me.Button4)
        Me.grpReindex.Controls.Add(Me.ListBox1)
        Me.grpReindex.Controls.Add(Me.ListBox2)
        Me.grpReindex.Controls.Add(Me.btnImportListToExcel)
        Me.grpReindex.Controls.Add(Me.btnExportListToExcel)
        Me.grpReindex.Controls.Add(Me.btnReIndex)
        Me.grpReindex.Controls.Add(Me.TXTKEYWORDMONSTER)
        Me.grpReindex.Controls.Add(Me.btnAddToList)
        Me.grpReindex.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpReindex.ForeColor = System.Drawing.Color.Blue
        Me.grpReindex.Location = New System.Drawing.Point(464, 32)
        Me.grpReindex.Name = "grpReindex"
        Me.grpReindex.Size = New System.Drawing.Size(544, 208)
        Me.grpReindex.TabIndex = 95
        Me.grpReindex.TabStop = False
        Me.grpReindex.Text = "CUSTOMISED RE-INDEXING"
        Me.grpReindex.Visible = False
        '
        'Label9
        '
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(209, 158)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(48, 23)
        Me.Label9.TabIndex = 102
        Me.Label9.Text = "MOVE LEFT"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label8
        '
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(209, 40)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(48, 40)
        Me.Label8.TabIndex = 101
        Me.Label8.Text = "MOVE RIGHT"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label4
        '
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(256, 17)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(192, 23)
        Me.Label4.TabIndex = 100
        Me.Label4.Text = "Customised Keyword List"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(8, 17)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(136, 23)
        Me.Label3.TabIndex = 99
        Me.Label3.Text = " Master Keyword List"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Button6
        '
        Me.Button6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button6.ForeColor = System.Drawing.Color.Black
        Me.Button6.Location = New System.Drawing.Point(8, 176)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(88, 23)
        Me.Button6.TabIndex = 98
        Me.Button6.Text = "SELECT ALL"
        '
        'Button5
        '
        Me.Button5.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button5.ForeColor = System.Drawing.Color.Black
        Me.Button5.Location = New System.Drawing.Point(210, 128)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(48, 23)
        Me.Button5.TabIndex = 97
        Me.Button5.Text = "<<"
        '
        'Button4
        '
        Me.Button4.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button4.ForeColor = System.Drawing.Color.Black
        Me.Button4.Location = New System.Drawing.Point(210, 80)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(48, 23)
        Me.Button4.TabIndex = 96
        Me.Button4.Text = ">>"
        '
        'ListBox1
        '
        Me.ListBox1.BackColor = System.Drawing.Color.LavenderBlush
        Me.ListBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListBox1.ItemHeight = 16
        Me.ListBox1.Location = New System.Drawing.Point(8, 40)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.ListBox1.Size = New System.Drawing.Size(200, 132)
        Me.ListBox1.TabIndex = 95
        '
        'grpreindexinfo
        '
        Me.grpreindexinfo.Controls.Add(Me.Label11)
        Me.grpreindexinfo.Controls.Add(Me.BTNCUSTOM)
        Me.grpreindexinfo.Controls.Add(Me.Label5)
        Me.grpreindexinfo.Controls.Add(Me.lstmasterlist)
        Me.grpreindexinfo.Controls.Add(Me.lblinfo)
        Me.grpreindexinfo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpreindexinfo.ForeColor = System.Drawing.Color.Blue
        Me.grpreindexinfo.Location = New System.Drawing.Point(464, 32)
        Me.grpreindexinfo.Name = "grpreindexinfo"
        Me.grpreindexinfo.Size = New System.Drawing.Size(544, 208)
        Me.grpreindexinfo.TabIndex = 97
        Me.grpreindexinfo.TabStop = False
        Me.grpreindexinfo.Visible = False
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.Bisque
        Me.Label11.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Firebrick
        Me.Label11.Location = New System.Drawing.Point(216, 128)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(320, 56)
        Me.Label11.TabIndex = 101
        Me.Label11.Text = "First time Resume Rating of any selected set of resumes,is always carried out as p" & _
        "er ""MASTER KEYWORD LIST""."
        '
        'BTNCUSTOM
        '
        Me.BTNCUSTOM.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.BTNCUSTOM.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BTNCUSTOM.ForeColor = System.Drawing.Color.Black
        Me.BTNCUSTOM.Location = New System.Drawing.Point(272, 104)
        Me.BTNCUSTOM.Name = "BTNCUSTOM"
        Me.BTNCUSTOM.Size = New System.Drawing.Size(192, 24)
        Me.BTNCUSTOM.TabIndex = 100
        Me.BTNCUSTOM.Text = "CUSTOMIZED KEYWORDLIST"
        '
        'Label5
        '
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(8, 17)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(136, 23)
        Me.Label5.TabIndex = 99
        Me.Label5.Text = " Master Keyword List"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lstmasterlist
        '
        Me.lstmasterlist.BackColor = System.Drawing.Color.LavenderBlush
        Me.lstmasterlist.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstmasterlist.ForeColor = System.Drawing.Color.Black
        Me.lstmasterlist.ItemHeight = 16
        Me.lstmasterlist.Location = New System.Drawing.Point(8, 40)
        Me.lstmasterlist.Name = "lstmasterlist"
        Me.lstmasterlist.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.lstmasterlist.Size = New System.Drawing.Size(200, 132)
        Me.lstmasterlist.TabIndex = 95
        '
        'lblinfo
        '
        Me.lblinfo.BackColor = System.Drawing.Color.Bisque
        Me.lblinfo.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblinfo.ForeColor = System.Drawing.Color.Firebrick
        Me.lblinfo.Location = New System.Drawing.Point(216, 40)
        Me.lblinfo.Name = "lblinfo"
        Me.lblinfo.Size = New System.Drawing.Size(320, 88)
        Me.lblinfo.TabIndex = 94
        Me.lblinfo.Text = "For the function/skill selected, this is the ""Master Keyword List"". The scores th" & _
        "at you see below, are based on this. But you may wish to ReIndex these resumes, " & _
        "based on"
        '
        'PictureBox1
        '
        Me.PictureBox1.Enabled = False
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(40, 232)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(960, 224)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 98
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
        Me.LinkLabel1.Text = "www.ratingportal.example"
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Times New Roman", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(192, 662)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(432, 24)
        Me.Label6.TabIndex = 102
        Me.Label6.Text = "Profiles: The new currency of Recruitment. Issued by, "
        '
        'pnlProgressbar
        '
        Me.pnlProgressbar.Controls.Add(Me.ProgressBar1)
        Me.pnlProgressbar.Location = New System.Drawing.Point(8, 448)
        Me.pnlProgressbar.Name = "pnlProgressbar"
        Me.pnlProgressbar.Size = New System.Drawing.Size(744, 40)
        Me.pnlProgressbar.TabIndex = 104
        Me.pnlProgressbar.Visible = False
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(8, 8)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(728, 24)
        Me.ProgressBar1.TabIndex = 7
        Me.ProgressBar1.Visible = False
        '
        'pnlResumeProcessedConter
        '
        Me.pnlResumeProcessedConter.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlResumeProcessedConter.Controls.Add(Me.ImgValidate)
        Me.pnlResumeProcessedConter.Controls.Add(Me.Button7)
        Me.pnlResumeProcessedConter.Controls.Add(Me.Label12)
        Me.pnlResumeProcessedConter.Controls.Add(Me.txtResumeProcessedCounter)
        Me.pnlResumeProcessedConter.Controls.Add(Me.Label13)
        Me.pnlResumeProcessedConter.Controls.Add(Me.Label14)
        Me.pnlResumeProcessedConter.Controls.Add(Me.Label15)
        Me.pnlResumeProcessedConter.Location = New System.Drawing.Point(240, 261)
        Me.pnlResumeProcessedConter.Name = "pnlResumeProcessedConter"
        Me.pnlResumeProcessedConter.Size = New System.Drawing.Size(536, 179)
        Me.pnlResumeProcessedConter.TabIndex = 105
        Me.pnlResumeProcessedConter.Visible = False
        '
        'ImgValidate
        '
        Me.ImgValidate.Image = CType(resources.GetObject("ImgValidate.Image"), System.Drawing.Image)
        Me.ImgValidate.Location = New System.Drawing.Point(8, 88)
        Me.ImgValidate.Name = "ImgValidate"
        Me.ImgValidate.Size = New System.Drawing.Size(512, 24)
        Me.ImgValidate.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.ImgValidate.TabIndex = 7
        Me.ImgValidate.TabStop = False
        Me.ImgValidate.Visible = False
        '
        'Button7
        '
        Me.Button7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button7.Location = New System.Drawing.Point(360, 136)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(128, 24)
        Me.Button7.TabIndex = 5
        Me.Button7.Text = "RESET COUNTER"
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(16, 144)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(152, 24)
        Me.Label12.TabIndex = 4
        Me.Label12.Text = "No. of Resume Processed"
        '
        'txtResumeProcessedCounter
        '
        Me.txtResumeProcessedCounter.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtResumeProcessedCounter.Location = New System.Drawing.Point(176, 141)
        Me.txtResumeProcessedCounter.Name = "txtResumeProcessedCounter"
        Me.txtResumeProcessedCounter.ReadOnly = True
        Me.txtResumeProcessedCounter.Size = New System.Drawing.Size(176, 20)
        Me.txtResumeProcessedCounter.TabIndex = 3
        Me.txtResumeProcessedCounter.Text = ""
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(16, 96)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(504, 32)
        Me.Label13.TabIndex = 2
        Me.Label13.Text = "-- The number in your counter will get added to the  MASTER AGGREGATE COUNTER on " & _
        "our website."
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(12, 64)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(504, 16)
        Me.Label14.TabIndex = 1
        Me.Label14.Text = "-- However, for best rating, reset the counter frequently."
        '
        'Label15
        '
        Me.Label15.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(9, 16)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(528, 40)
        Me.Label15.TabIndex = 0
        Me.Label15.Text = "-- Resume Rater will stop working as soon as the Number in the counter exceeds 10" & _
        ",000. You can reset the counter to ZERO, by connecting to ratingportal.example onli" & _
        "ne. This will happen automatically when you click ""RESET COUNTER""."
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label16.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.SaddleBrown
        Me.Label16.Location = New System.Drawing.Point(616, 8)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(232, 24)
        Me.Label16.TabIndex = 106
        Me.Label16.Text = "No. of Resume Processed till date"
        '
        'ImgReset
        '
        Me.ImgReset.Image = CType(resources.GetObject("ImgReset.Image"), System.Drawing.Image)
        Me.ImgReset.Location = New System.Drawing.Point(8, 8)
        Me.ImgReset.Name = "ImgReset"
        Me.ImgReset.Size = New System.Drawing.Size(512, 24)
        Me.ImgReset.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.ImgReset.TabIndex = 108
        Me.ImgReset.TabStop = False
        Me.ImgReset.Visible = False
        '
        'txtCounter
        '
        Me.txtCounter.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCounter.Location = New System.Drawing.Point(856, 8)
        Me.txtCounter.Name = "txtCounter"
        Me.txtCounter.ReadOnly = True
        Me.txtCounter.Size = New System.Drawing.Size(152, 20)
        Me.txtCounter.TabIndex = 109
        Me.txtCounter.Text = ""
        '
        'readResumes
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1016, 683)
        Me.Controls.Add(Me.txtCounter)
        Me.Controls.Add(Me.ImgReset)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.pnlResumeProcessedConter)
        Me.Controls.Add(Me.pnlProgressbar)
        Me.Controls.Add(Me.LinkLabel1)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.pnlSAveSearch)
        Me.Controls.Add(Me.grpreindexinfo)
        Me.Controls.Add(Me.grpReindex)
        Me.Controls.Add(Me.grpresumedtail)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.grpCategory)
        Me.Controls.Add(Me.btnReset)
        Me.Controls.Add(Me.PictureBox1)
        Me.ForeColor = System.Drawing.Color.Black
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "readResumes"
        Me.Text = "Resumes according to Raw Score"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.grpCategory.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.grpresumedtail.ResumeLayout(False)
        Me.pnlEmailIdEdit.ResumeLayout(False)
        Me.pnlComments.ResumeLayout(False)
        CType(Me.DataGrid1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlSAveSearch.ResumeLayout(False)
        Me.grpReindex.ResumeLayout(False)
        Me.grpreindexinfo.ResumeLayout(False)
        Me.pnlProgressbar.ResumeLayout(False)
        Me.pnlResumeProcessedConter.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
