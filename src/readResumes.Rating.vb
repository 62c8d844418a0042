' Rates a batch of resume files against the weighted keyword list of one chosen function and shows
' them ranked in a grid. The user picks a non-IT or IT function, and btnFiles_Click loads that
' function's keywords and total weight into form-level fields. It then asks for files and hands
' the paths to SETDATASETOFRESUMES, which reads and cleans each file, scores it through
' ExtractKeywords and pulls an email through ExtractEmailAddressesFromString. The ranked table is
' saved as a search, its emails are stored, and Button2_Click later exports the grid. Those fields
' must be set before any file is scored.
Imports microsoft.office.core
Imports vb = Microsoft.visualbasic
Imports SHDocVw
Imports System.Text
Imports System.Text.RegularExpressions


Partial Public Class readResumes
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Resets the processed counter through setnewctr(0, True) and fills the function lists before
    ''' the tooltips are set. The shared ToolTip stays up for 25 seconds and appears with no delay.
    ''' </summary>
    Private Sub readResumes_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        setnewctr(0, True)
        LOADPRIMARYDATA()
        Dim toolTipLabel1 As New System.Windows.Forms.ToolTip
        toolTipLabel1.AutoPopDelay = 25000
        toolTipLabel1.InitialDelay = 0
        Dim TTLABEL1 As String = createTooltipImportExcel()
        toolTipLabel1.SetToolTip(btnImportListToExcel, TTLABEL1)
        TTLABEL1 = createTooltipExportExcel()
        toolTipLabel1.SetToolTip(btnExportListToExcel, TTLABEL1)
        TTLABEL1 = createTooltipgetIntoExcel()
        toolTipLabel1.SetToolTip(Button2, TTLABEL1)
        TTLABEL1 = createTooltipSaveSearch()
        toolTipLabel1.SetToolTip(BTNUPDATESEARCH, TTLABEL1)
    End Sub

    ''' <summary>
    ''' Splits the functions between the two lists by ID: for example, ID 42 goes to lstNONIT and ID
    ''' 100 goes to lstIT. Both lists stay hidden until a category radio button is checked, and the
    ''' file buttons stay hidden until btnOpen_Click shows them.
    ''' </summary>
    Private Sub LOADPRIMARYDATA()
        pnlSAveSearch.Visible = False
        pnlComments.Visible = False
        pnlEmailIdEdit.Visible = False
        Dim ds As DataSet = objdbfunctions.GETFUNCTIONLIST
        Dim j As Integer
        For j = 0 To ds.Tables(0).Rows.Count - 1
            If (CInt(ds.Tables(0).Rows(j)("FUNCTIONID")) < 100) Then
                lstNONIT.Items.Add(New MyList(CStr(ds.Tables(0).Rows(j)("FUNCTIONNM")), CInt(ds.Tables(0).Rows(j)("FUNCTIONID"))))
            Else
                lstIT.Items.Add(New MyList(CStr(ds.Tables(0).Rows(j)("FUNCTIONNM")), CInt(ds.Tables(0).Rows(j)("FUNCTIONID"))))
            End If
        Next
        ' The first entry is preselected, so btnFiles_Click finds a selected item once a list is
        ' shown.
        lstNONIT.SelectedIndex = 0
        lstIT.SelectedIndex = 0
        lstNONIT.Visible = False
        lstIT.Visible = False
        btnFiles.Visible = False
        btnfolder.Visible = False
        grpCategory.Focus()
    End Sub

    ''' <summary>
    ''' Picking files is allowed only while the stored resume counter is below 10000. At 10000 or
    ''' above, the file buttons stay hidden and the counter is shown instead.
    ''' </summary>
    Private Sub btnOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOpen.Click
        Dim resumeCounter As Integer = objdbfunctions.GET_RESUME_COUNTER()
        If (resumeCounter < 10000) Then
            CLEARALLDATA()
            setnewctr(0, True)
            pnlResumeProcessedConter.Visible = False
        Else
            CLEARALLDATA()
            btnFiles.Visible = False
            btnfolder.Visible = False
            pnlResumeProcessedConter.Visible = True
            txtResumeProcessedCounter.Text = CStr(resumeCounter)
        End If

    End Sub

    ''' <summary>
    ''' Returns the form to its pre-rating state. It shows the file buttons again and unbinds the
    ''' grid and the keyword lists, so results from the last batch do not stay on screen.
    ''' </summary>
    Public Function CLEARALLDATA()
        btnFiles.Visible = True
        btnfolder.Visible = True
        grpresumedtail.Visible = False
        grpreindexinfo.Visible = False
        DataGrid1.DataSource = Nothing
        grpReindex.Visible = False
        ListBox1.DataSource = Nothing
        ListBox2.DataSource = Nothing
        lstmasterlist.DataSource = Nothing
    End Function

    ''' <summary>
    ''' Builds the seven-column layout shared by every resume table: OPEN, SNO, RAWSCORE, FILENAME,
    ''' EMAIL, MARK, COMMENT. SETDATASETOFRESUMES and Button2_Click read grid cells by position 0 to
    ''' 6, so the column order must match these reads.
    ''' </summary>
    Private Function getresumeDatatable() As DataTable
        Dim table1 As New DataTable
        table1.TableName = "TABLE1"
        Dim TABLE1_OPEN As DataColumn = New DataColumn
        TABLE1_OPEN.DataType = System.Type.GetType("System.Boolean")
        TABLE1_OPEN.ColumnName = "OPEN"
        TABLE1_OPEN.Caption = "OPEN"
        TABLE1_OPEN.ReadOnly = False
        TABLE1_OPEN.Unique = False
        TABLE1_OPEN.AllowDBNull = True
        table1.Columns.Add(TABLE1_OPEN)

        Dim TABLE1_COL1 As DataColumn = New DataColumn
        TABLE1_COL1.DataType = System.Type.GetType("System.Int32")
        TABLE1_COL1.ColumnName = "SNO"
        TABLE1_COL1.Caption = "ID"
        TABLE1_COL1.Unique = False
        TABLE1_COL1.AllowDBNull = False
        table1.Columns.Add(TABLE1_COL1)

        Dim TABLE1_SCORE As DataColumn = New DataColumn
        TABLE1_SCORE.DataType = System.Type.GetType("System.Int32")
        ' RAWSCORE is an Int32 column. A fractional percentage assigned to it is stored as a whole
        ' number.
        TABLE1_SCORE.ColumnName = "RAWSCORE"
        TABLE1_SCORE.Caption = "SCORE"
        TABLE1_SCORE.ReadOnly = True
        TABLE1_SCORE.Unique = False
        TABLE1_SCORE.AllowDBNull = False
        table1.Columns.Add(TABLE1_SCORE)


        Dim TABLE1_FILENAME As DataColumn = New DataColumn
        TABLE1_FILENAME.DataType = System.Type.GetType("System.String")
        TABLE1_FILENAME.ColumnName = "FILENAME"
        TABLE1_FILENAME.Caption = "FILENAME"
        TABLE1_FILENAME.ReadOnly = True
        TABLE1_FILENAME.Unique = False
        TABLE1_FILENAME.AllowDBNull = False
        table1.Columns.Add(TABLE1_FILENAME)


        Dim TABLE1_EMAIL As DataColumn = New DataColumn
        TABLE1_EMAIL.DataType = System.Type.GetType("System.String")
        TABLE1_EMAIL.ColumnName = "EMAIL"
        TABLE1_EMAIL.Caption = "EMAIL (Click to Add/Edit)"
        TABLE1_EMAIL.Unique = False
        TABLE1_EMAIL.ReadOnly = False
        TABLE1_EMAIL.AllowDBNull = True
        table1.Columns.Add(TABLE1_EMAIL)


        Dim TABLE1_MARK As DataColumn = New DataColumn
        TABLE1_MARK.DataType = System.Type.GetType("System.Boolean")
        TABLE1_MARK.ColumnName = "MARK"
        TABLE1_MARK.Caption = "TAG"
        TABLE1_MARK.Unique = False
        TABLE1_MARK.AllowDBNull = True
        table1.Columns.Add(TABLE1_MARK)

        Dim TABLE1_COMMENT As DataColumn = New DataColumn
        TABLE1_COMMENT.DataType = System.Type.GetType("System.String")
        TABLE1_COMMENT.ColumnName = "COMMENT"
        TABLE1_COMMENT.Caption = "COMMENT (Click to Add comment)"
        TABLE1_COMMENT.Unique = False
        TABLE1_COMMENT.AllowDBNull = True
        table1.Columns.Add(TABLE1_COMMENT)

        getresumeDatatable = table1
    End Function


    ''' <summary>
    ''' Scores each path into a row, ranks the rows by score, then saves the ranked table as a
    ''' search and stores its emails. A file whose text is empty or cannot be read adds no row. The
    ''' ranks written back through the grid leave SNO as the 1-based rank, not the file's position
    ''' in STRPATH.
    ''' </summary>
    Private Function SETDATASETOFRESUMES(ByVal STRPATH() As String)
        Dim J As Integer
        Dim ds As New DataSet
        Dim view1 As DataView
        Dim systemdate As Date
        Dim dateString As String
        Dim R As Integer

        Dim table1 As DataTable = getresumeDatatable()

        ProgressBar1.Maximum = STRPATH.Length
        For R = 0 To STRPATH.Length - 1
            ProgressBar1.Increment(1)
            Dim fullname As String = ""
            Dim filetext As String = ""
            Dim email As String = ""
            fullname = STRPATH(R).ToString.Trim
            ' Skips a file only when its attributes are exactly Hidden plus Archive. A file with
            ' any further attribute set, such as ReadOnly, is still read.
            If (System.IO.File.GetAttributes(fullname) = IO.FileAttributes.Hidden + IO.FileAttributes.Archive) Then
            Else
                If System.IO.File.Exists(fullname) Then
                    ' A read error is swallowed and leaves filetext empty, so the file gets no
                    ' row.
                    Try
                        Dim objStreamReader As System.IO.StreamReader
                        objStreamReader = System.IO.File.OpenText(fullname)
                        filetext = objStreamReader.ReadToEnd()
                        objStreamReader.Close()
                    Catch e As Exception
                    End Try
                End If
                If (filetext <> "") Then
                    ' Replaces each tag from "<" to the nearest ">" with a space, across line
                    ' breaks. For example, "<b>Java</b>" becomes " Java ", so keywords inside HTML
                    ' markup still match.
                    filetext = System.Text.RegularExpressions.Regex.Replace(filetext, "<(.|\n)*?>", " ")
                    ' Only the first address found is kept for each resume. It is taken before line
                    ' breaks and tabs become spaces, so an address does not run into the next line's text.
                    email = ExtractEmailAddressesFromString(filetext)
                    ' Line breaks and tabs become spaces, so words on either side stay apart; the
                    ' other characters of the pattern are removed.
                    filetext = System.Text.RegularExpressions.Regex.Replace(System.Text.RegularExpressions.Regex.Replace(filetext, "\n|\t|\r", " "), "\b|" & ChrW(21) & "|\*|[(]|", "")
                    Dim row As DataRow = table1.NewRow
                    ' This first number is the file's position in the selection. Skipped files
                    ' leave gaps, and the numbers are overwritten with ranks after sorting.
                    row("SNO") = R + 1
                    row("EMAIL") = email
                    row("FILENAME") = fullname
                    Dim arrdata() As String = ExtractKeywords(filetext, DECISION)
                    ' The score is the matched keywords' weight as a percentage of the function's
                    ' total weight. For example, a weight of 35 out of 120 gives 29.17, stored as
                    ' 29.
                    row("RAWSCORE") = (CDec(arrdata(0)) / TOTALFIDWT) * 100
                    row("MARK") = False
                    row("COMMENT") = ""
                    table1.Rows.Add(row)
                    row = Nothing
                End If
            End If
        Next
        ' Returns the progress bar to zero for the next batch.
        ProgressBar1.Increment(-STRPATH.Length)


        ds.Tables.Add(table1)
        view1 = New DataView
        view1.Table = ds.Tables("TABLE1")

        ' OPEN has no value until this point. It is set to False on every row so the grid shows
        ' the boxes unticked and the copy below can read them with CBool.
        For J = 0 To view1.Table.Rows.Count - 1
            view1.Table.Rows(J)("OPEN") = False
        Next
        view1.Sort = "RAWSCORE DESC"

        DataGrid1.DataSource = view1
        For R = 0 To view1.Table.Rows.Count - 1
            ' The grid shows rows in view order, highest score first. Writing R + 1 into column 1
            ' gives the top-scored resume rank 1.
            DataGrid1(R, 1) = R + 1
        Next
        ' Commits the ranks written through the grid, which Mono's DataGrid leaves as pending edits.
        view1.Table.AcceptChanges()
        SizeColumnsToContent(DataGrid1, -1)
        DATASETCOUNTER = ds.Tables(0).Rows.Count
        ROWCOUNT = DATASETCOUNTER
        If (DATASETCOUNTER <> 0) Then
            setnewctr(DATASETCOUNTER, False)
        End If

        ' Copies the grid row by row into a fresh table, so the saved data follows the ranked
        ' display order and not the order the files were read in.
        Dim GOODDATASET As New DataSet
        Dim goodtable1 As DataTable = getresumeDatatable()
        For R = 0 To view1.Table.Rows.Count - 1
            Dim row As DataRow = goodtable1.NewRow
            row("OPEN") = CBool(DataGrid1(R, 0))
            row("SNO") = CInt(DataGrid1(R, 1))
            row("RAWSCORE") = CInt(DataGrid1(R, 2))
            row("FILENAME") = CStr(DataGrid1(R, 3))
            row("EMAIL") = CStr(DataGrid1(R, 4))
            row("MARK") = CBool(DataGrid1(R, 5))
            row("COMMENT") = CStr(DataGrid1(R, 6))
            goodtable1.Rows.Add(row)
            row = Nothing
        Next

        GOODDATASET.Tables.Add(goodtable1)
        ds = GOODDATASET

        systemdate = System.DateTime.Now
        dateString = systemdate.ToString()
        dateString.Replace("#", "")
        dateString.Replace("AM", "")
        dateString.Replace("PM", "")
        Dim SearchData As String = ds.GetXml()
        ' Drops the OPEN elements from the XML before it is saved, so the stored search holds only
        ' the other six fields.
        SearchData = SearchData.Replace("<OPEN>false</OPEN>", "")
        SearchData = SearchData.Replace("<OPEN>true</OPEN>", "")
        Dim NEWSEARCHID As Integer = objdbfunctions.INSERT_INTO_SEARCHDATA(SearchData, dateString, FID)
        ' SEARCHID keeps its previous value when the insert returns 0.
        If (NEWSEARCHID <> 0) Then
            SEARCHID = NEWSEARCHID
        End If

        functionsetemaildata(ds)
    End Function


    Private Sub functionsetemaildata(ByVal ds As DataSet)
        Dim sqlstr As String = ""
        Dim i As Integer
        If (ds.Tables(0).Rows.Count <> 0) Then
            For i = 0 To ds.Tables(0).Rows.Count - 1
                If (Not (IsDBNull(ds.Tables(0).Rows(i)("EMAIL"))) And Not (ds.Tables(0).Rows(i)("EMAIL") = "")) Then
                    sqlstr = sqlstr & "," & ds.Tables(0).Rows(i)("EMAIL")
                End If
            Next
        End If
        If (sqlstr <> "") Then
            sqlstr = sqlstr.Substring(1, sqlstr.Length - 1)
            objdbfunctions.INSERT_INTO_GRSTORE(sqlstr)
        End If

    End Sub


    ''' <summary>
    ''' Returns the first address-like text in the source, or an empty string when there is none or
    ''' any error occurs. The "@" test skips the regex for text that cannot hold an address.
    ''' </summary>
    Private Function ExtractEmailAddressesFromString(ByVal source As String) As String
        Dim i As Integer
        Dim aryEmails As String()
        Dim matchCollection As MatchCollection
        Try
            If source <> "" Then
                If (InStr(source, "@") = 0) Then
                    Return ""
                End If
                Dim oRegEx As New Regex("([a-zA-Z0-9_\-\.]+)@([a-zA-Z0-9_\-\.]+)\.([a-zA-Z]{2,5})")
                matchCollection = oRegEx.Matches(source)
                If matchCollection.Count > 0 Then
                    ReDim aryEmails(matchCollection.Count - 1)
                    For i = 0 To aryEmails.Length - 1
                        aryEmails(i) = matchCollection(i).Value
                    Next
                    ' All matches are copied, but only the first is returned.
                    Return aryEmails(0)
                Else
                    Return ""
                End If
            Else
                Return ""
            End If
        Catch ex As Exception
            Return ""
        End Try
    End Function


    ''' <summary>
    ''' Finds which keywords of the chosen category occur in the text, then asks the database for
    ''' the weight of those keywords under FID. The result holds the weight as text in element 0 and
    ''' the matched keywords, comma-separated, in element 1. Element 2 is left Nothing. Any strtype
    ''' other than "NONIT" or "IT" matches nothing.
    ''' </summary>
    Private Function ExtractKeywords(ByVal strTEXT_PARAM As String, ByVal strtype As String) As String()
        Dim output As String = ""

        Dim strTEXT As String = strTEXT_PARAM
        If strtype = "NONIT" Then
            ' dsnonit is loaded by btnFiles_Click and must be set before any file is scored.
            Dim c As Integer = dsnonit.Tables(0).Rows.Count
            For i As Integer = 0 To c - 1
                Dim strkeywd As String = dsnonit.Tables(0).Rows(i).Item("KEYWORDNM")
                ' Keywords match as whole words, case-insensitively: no letter, digit or underscore
                ' may stand right before or after them. Regex.Escape makes characters in a keyword
                ' match literally, so "C#" matches and "Java" does not match inside "JavaScript".
                Dim match As Boolean = _
                    Regex.IsMatch(strTEXT, "(?<!\w)(" + Regex.Escape(strkeywd) + ")(?!\w)", _
                    RegexOptions.IgnoreCase)
                If match = True Then
                    If (output = "") Then
                        output = strkeywd
                    Else
                        output = output & "," & strkeywd
                    End If
                End If
            Next
        ElseIf strtype = "IT" Then
            ' dsit is loaded by btnFiles_Click, just as dsnonit is for the non-IT branch.
            Dim c As Integer = dsit.Tables(0).Rows.Count
            For i As Integer = 0 To c - 1
                Dim strkeywd As String = dsit.Tables(0).Rows(i).Item("KEYWORDNM")
                Dim match As Boolean = _
                    Regex.IsMatch(strTEXT, "(?<!\w)(" + Regex.Escape(strkeywd) + ")(?!\w)", _
                    RegexOptions.IgnoreCase)
                If match = True Then
                    If (output = "") Then
                        output = strkeywd
                    Else
                        output = output & "," & strkeywd
                    End If
                End If
            Next
        End If
        Dim stroutoutput As String = output
        ' Turns the keyword list into a quoted list for the weight query. For example, "Java,SQL"
        ' becomes "'Java','SQL'", and no matches become "''".
        stroutoutput = stroutoutput.Replace(",", "','")
        stroutoutput = "'" & stroutoutput & "'"
        Dim DSRESUMEDATA As New DataSet
        Dim resumeweight As String
        DSRESUMEDATA = objdbfunctions.GETALLKEYWORDS_WITHWEIGHTS_BYKEYWORDSLIST(FID, stroutoutput)
        ' When no row or a null weight comes back, the weight falls to "0", which gives the resume
        ' a score of 0.
        If (DSRESUMEDATA.Tables(0).Rows.Count <> 0) Then
            If (Not (IsDBNull(DSRESUMEDATA.Tables(0).Rows(0).Item(0)))) Then
                resumeweight = DSRESUMEDATA.Tables(0).Rows(0).Item(0)
            Else
                resumeweight = "0"
            End If
        Else
            resumeweight = "0"
        End If
        Dim keywordResult(2) As String
        keywordResult(0) = resumeweight
        keywordResult(1) = output
        Return (keywordResult)
    End Function


    ''' <summary>
    ''' Shows only the non-IT list and makes the open button and its group visible. btnFiles_Click
    ''' reads rdbnonit.Checked to choose the category.
    ''' </summary>
    Private Sub rdbnonit_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdbnonit.CheckedChanged
        lstNONIT.Visible = True
        lstIT.Visible = False
        btnOpen.Visible = True
        GroupBox1.Visible = True
    End Sub

    Private Sub rdbit_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdbit.CheckedChanged
        lstNONIT.Visible = False
        lstIT.Visible = True
        btnOpen.Visible = True
        GroupBox1.Visible = True
    End Sub

    ''' <summary>
    ''' Rebuilds a table from the first ROWCOUNT grid rows in displayed order and exports it to
    ''' EXCELSHEET.xls in the DACONNECTION.apathfinder folder, titled with FUNCTIONNM. OPEN is not
    ''' copied, so it stays null in the exported rows.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim STRFILENAME As String
        Dim dts As New DataSet
        Dim table1 As DataTable = getresumeDatatable()

        For j = 0 To ROWCOUNT - 1
            Dim row As DataRow = table1.NewRow
            row("SNO") = CDec(DataGrid1(j, 1))
            row("RAWSCORE") = CDec(DataGrid1(j, 2))
            row("FILENAME") = CStr(DataGrid1(j, 3))
            row("EMAIL") = CStr(DataGrid1(j, 4))
            row("MARK") = CBool(DataGrid1(j, 5))
            row("COMMENT") = CStr(DataGrid1(j, 6))
            table1.Rows.Add(row)
            row = Nothing
        Next

        dts.Tables.Add(table1)
        PUBDS = dts


        STRFILENAME = DACONNECTION.apathfinder & "EXCELSHEET.xls"
        Dim excelobj As New GETDATATOEXCEL_PREFERRED
        excelobj.GENERATE_EXCEL(PUBDS, STRFILENAME, FUNCTIONNM)
    End Sub

    ''' <summary>
    ''' Keeps the paths whose text after the last dot is DOC, TXT, HTML, HTM or RTF, in any case.
    ''' For example, "a.doc", "b.pdf" and "c.TXT" give "a.doc" and "c.TXT". The array starts with
    ''' one slot and grows by one only once slot 0 is filled, so no match returns a single Nothing
    ''' entry.
    ''' </summary>
    Private Function getextension(ByVal strpath() As String) As String()
        Dim file As String()
        Dim arrResumeFiles As String() = New String(0) {}
        Dim indexpoint As Integer = 0
        For i = 0 To strpath.Length - 1
            file = Nothing
            file = strpath(i).Split(".")
            Dim index As Integer = file.Length - 1
            Dim ext As String
            ext = file(index).ToUpper.Trim
            If ext = "DOC" Or ext = "TXT" Or ext = "HTML" Or ext = "HTM" Or ext = "RTF" Then
                If (arrResumeFiles(0) <> Nothing) Then
                    ReDim Preserve arrResumeFiles(arrResumeFiles.Length)
                End If
                arrResumeFiles.SetValue((strpath(i).ToString.Trim), arrResumeFiles.Length - 1)


            End If
        Next
        Return arrResumeFiles
    End Function
    ''' <summary>
    ''' Sets DECISION, FID, TOTALFIDWT and the keyword set for the chosen category before asking for
    ''' files. SETDATASETOFRESUMES and ExtractKeywords read these fields, so this order is required.
    ''' An empty list text stops the click with a warning.
    ''' </summary>
    Private Sub btnFiles_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFiles.Click
        Dim strtext As String
        If (rdbnonit.Checked) Then
            DECISION = "NONIT"
            strtext = lstNONIT.Text.Trim
            If (strtext <> "") Then
                ' ITEMDATA holds the function ID stored in the MyList item by LOADPRIMARYDATA.
                FID = lstNONIT.Items(lstNONIT.SelectedIndex).ITEMDATA
                DSFUNCKEYWORD = objdbfunctions.GETALLKEYWORDS_WITHWEIGHTS(FID)
                Dim DSTOTALFIDWT As DataSet = objdbfunctions.GETKEYWORDWEIGHTFORFUNCTION(FID)
                ' The total weight comes from the first cell of the first row. It is the
                ' denominator of every score in this batch.
                TOTALFIDWT = DSTOTALFIDWT.Tables(0).Rows(0).Item(0)
                dsnonit = objdbfunctions.GETALLKEYWORDS_WITHWEIGHTS(FID)
            Else
                MessageBox.Show("PLEASE SELECT A FUNCTION/SKILL", "", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
        Else
            DECISION = "IT"
            strtext = lstIT.Text.Trim
            If (strtext <> "") Then
                FID = lstIT.Items(lstIT.SelectedIndex).ITEMDATA
                DSFUNCKEYWORD = objdbfunctions.GETALLKEYWORDS_WITHWEIGHTS(FID)
                Dim DSTOTALFIDWT As DataSet = objdbfunctions.GETKEYWORDWEIGHTFORFUNCTION(FID)
                TOTALFIDWT = DSTOTALFIDWT.Tables(0).Rows(0).Item(0)
                dsit = objdbfunctions.GETALLKEYWORDS_WITHWEIGHTS(FID)
            Else
                MessageBox.Show("PLEASE SELECT A FUNCTION/SKILL", "", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
        End If
        ' Kept for Button2_Click, which uses it as the title of the Excel export.
        FUNCTIONNM = strtext
        btnFiles.Visible = False
        btnfolder.Visible = False
        Dim strpath As String()
        strpath = getfilesforParsingfiles()
        ' Rating runs only when the dialog returned at least one path. A cancelled dialog leaves
        ' the result Nothing, and the file buttons stay hidden until btnOpen is clicked again.
        If Not (strpath) Is Nothing Then
            If Not (strpath(0)) Is Nothing Then
                grpresumedtail.Text = "List of rated resumes( The resumes selected by you have been rated as follows as per ""MASTER KEYWORD LIST"")"
                pnlProgressbar.Visible = True
                ProgressBar1.Visible = True
                SETDATASETOFRESUMES(strpath)
                pnlProgressbar.Visible = False
                ProgressBar1.Visible = False
                grpresumedtail.Visible = True
                grpreindexinfo.Visible = True
                GETARRKEYWORDS_INFO()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Fills ListBox1 with every keyword name of the current function, empties ListBox2 and clears
    ''' the CUSTOMISE flag.
    ''' </summary>
    Private Sub GETARRKEYWORDS()
        ListBox1.DataSource = Nothing
        ListBox2.DataSource = Nothing
        Dim arrreskeywd As New ArrayList
        Dim dsresumekeywords As DataSet = objdbfunctions.GETALLKEYWORDS_WITHWEIGHTS(FID)
        For j = 0 To dsresumekeywords.Tables(0).Rows.Count - 1
            arrreskeywd.Add(CStr(dsresumekeywords.Tables(0).Rows(j).Item("KEYWORDNM")))
        Next
        ListBox1.DataSource = arrreskeywd
        CUSTOMISE = False
    End Sub
    ''' <summary>
    ''' Shows the current function's full keyword list in lstmasterlist next to the rated resumes.
    ''' </summary>
    Private Sub GETARRKEYWORDS_INFO()
        lstmasterlist.DataSource = Nothing
        Dim arrreskeywd As New ArrayList
        Dim dsresumekeywords As DataSet = objdbfunctions.GETALLKEYWORDS_WITHWEIGHTS(FID)
        For j = 0 To dsresumekeywords.Tables(0).Rows.Count - 1
            arrreskeywd.Add(CStr(dsresumekeywords.Tables(0).Rows(j).Item("KEYWORDNM")))
        Next
        lstmasterlist.DataSource = arrreskeywd
    End Sub
    ''' <summary>
    ''' Returns the chosen paths, or Nothing when the dialog is not confirmed. The filter offers
    ''' only the five resume extensions. Any exception while the dialog runs shows the 200-file
    ''' message and also returns Nothing.
    ''' </summary>
    Private Function getfilesforParsingfiles() As String()
        Try
            Dim Ofile As New OpenFileDialog
            Ofile.Multiselect = True
            Ofile.Filter = "Resumes Only|*.txt;*.doc;*.rtf;*.html;*.htm"
            Dim DRET As DialogResult = Ofile.ShowDialog()
            If (DRET = DialogResult.OK) Then
                Dim path() As String = Ofile.FileNames()
                Dim arrpath() As String = path
                getfilesforParsingfiles = arrpath
            End If
        Catch ex As Exception
            MessageBox.Show("PLEASE SELECT LESS THAN 200 FILES AT A TIME", "SELECT LESS FILES", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
        Exit Function
    End Function

    ''' <summary>
    ''' Works the same way as getextension: it keeps only DOC, TXT, HTML, HTM and RTF paths, and
    ''' returns one Nothing entry when none match.
    ''' </summary>
    Private Function getextensionfiles(ByVal strpath() As String) As String()
        Dim file As String()
        Dim arrResumeFiles As String() = New String(0) {}
        Dim indexpoint As Integer = 0
        For i = 0 To strpath.Length - 1
            file = Nothing
            file = strpath(i).Split(".")
            Dim index As Integer = file.Length - 1
            Dim ext As String
            ext = file(index).ToUpper.Trim
            If ext = "DOC" Or ext = "TXT" Or ext = "HTML" Or ext = "HTM" Or ext = "RTF" Then
                If (arrResumeFiles(0) <> Nothing) Then
                    ReDim Preserve arrResumeFiles(arrResumeFiles.Length)
                End If
                arrResumeFiles.SetValue((strpath(i).ToString.Trim), arrResumeFiles.Length - 1)


            End If
        Next
        Return arrResumeFiles
    End Function
End Class
