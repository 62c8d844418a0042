Imports System.Data.SqlClient
Imports dotnetconfig = System.Configuration.ConfigurationSettings
Partial Public Class readResumes
    Inherits System.Windows.Forms.Form

    'FUNCTION NAME : btnfolder_Click
    'PURPOSE :EVENT FOR FOLDER SELECTION BROWSER BUTTON 
    Private Sub btnfolder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnfolder.Click
        ' Earlier results are cleared before a new function is chosen, even if the user then
        ' cancels.
        CLEARALLDATA()
        Dim arrfile As String()
        Dim strfunction As String

        If rdbnonit.Checked = True Then
            DECISION = "NONIT"
            strfunction = lstNONIT.Text.Trim()

            If strfunction <> "" Then
                ' ITEMDATA on the selected entry supplies the function id. The keyword lists and
                ' the total weight all come from it.
                FID = lstNONIT.Items(lstNONIT.SelectedIndex).ITEMDATA
                DSFUNCKEYWORD = objdbfunctions.GETALLKEYWORDS_WITHWEIGHTS(FID)
                Dim dsfunctkeywt As DataSet = objdbfunctions.GETKEYWORDWEIGHTFORFUNCTION(FID)
                ' The total keyword weight for the function is read from the first column of the
                ' first row, so this query must return at least one row.
                TOTALFIDWT = dsfunctkeywt.Tables(0).Rows(0).Item(0)
                dsnonit = objdbfunctions.GETALLKEYWORDS_WITHWEIGHTS(FID)
            Else
                MessageBox.Show("PLEASE SELECT A FUNCTION/SKILL")
                Exit Sub
            End If
        Else
            DECISION = "IT"
            strfunction = lstIT.Text.Trim()
            If strfunction <> "" Then
                FID = lstIT.Items(lstIT.SelectedIndex).ITEMDATA
                DSFUNCKEYWORD = objdbfunctions.GETALLKEYWORDS_WITHWEIGHTS(FID)
                Dim dsfunctkeywt As DataSet = objdbfunctions.GETKEYWORDWEIGHTFORFUNCTION(FID)
                TOTALFIDWT = dsfunctkeywt.Tables(0).Rows(0).Item(0)
                dsit = objdbfunctions.GETALLKEYWORDS_WITHWEIGHTS(FID)
            Else
                MessageBox.Show("PLEASE SELECT A FUNCTION/SKILL")
                Exit Sub
            End If

        End If
        FUNCTIONNM = strfunction
        ' Both buttons are hidden before the folder dialog opens. They stay hidden if the dialog
        ' is cancelled or the folder has no files.
        btnFiles.Visible = False
        btnfolder.Visible = False
        arrfile = getfilesforParsing()
        If arrfile IsNot Nothing Then
            If arrfile(0) IsNot Nothing Then
                grpresumedtail.Visible = True
                grpresumedtail.Text = "List of rated resumes( The resumes selected by you have been rated as follows as per " + """" + "MASTER KEYWORD LIST" + """" + ")"
                pnlProgressbar.Visible = True
                ProgressBar1.Visible = True
                SETDATASETOFRESUMES(arrfile)
                pnlProgressbar.Visible = False
                ProgressBar1.Visible = False
                grpreindexinfo.Visible = True
                ' This runs only after SETDATASETOFRESUMES has finished with the file list.
                GETARRKEYWORDS_INFO()
            End If
        End If
    End Sub

    'FUNCTION NAME :getfilesforParsing
    'CREATION DATE : 01-FEB-2006
    'PURPOSE : GETTING BROWSED FOLDER FROM USER
    Private Function getfilesforParsing() As String()
        Dim objfolder As FolderBrowserDialog = New FolderBrowserDialog
        objfolder.ShowDialog()
        Dim strfolder As String
        strfolder = objfolder.SelectedPath
        If strfolder <> "" Then
            Dim arryfiles As String()
            arryfiles = getallfiles(strfolder)
            Dim arrext As String()
            arrext = getextension(arryfiles)
            ' When the dialog is closed without a folder the function returns Nothing, and
            ' btnfolder_Click then stops without rating anything.
            getfilesforParsing = arrext
        End If
    End Function

    'FUNCTION NAME :getallfiles
    'CREATION DATE : 01-FEB-2006
    'PURPOSE : GETTING ALL FILES CONTAINED BY FOLDER AND SUB-FOLDERS
    Private Function getallfiles(ByVal setpathoffolder As String) As String()
        Dim arrfoldernames() As String
        ReDim Preserve arrfoldernames(0)
        arrfoldernames.SetValue(setpathoffolder, 0)
        Dim i, j As Integer
' Each time a new subfolder is added the scan restarts from the first folder, and it ends only
' after a full pass adds nothing. The root stays at index 0, so the result holds the chosen folder
' and every folder below it.
lab:
        For i = 0 To arrfoldernames.Length - 1
            If IO.Directory.GetDirectories(arrfoldernames(i)).Length <> 0 Then
                Dim arrsubfolders As String()
                arrsubfolders = IO.Directory.GetDirectories(arrfoldernames(i))
                For j = 0 To arrsubfolders.Length - 1
                    ' checkfolder stops a folder from being added twice. Without it the restart
                    ' would keep adding the same subfolder and never end.
                    If checkfolder(arrfoldernames, arrsubfolders(j)) = False Then
                        ReDim Preserve arrfoldernames(arrfoldernames.Length)
                        arrfoldernames.SetValue(arrsubfolders(j), arrfoldernames.Length - 1)
                        GoTo lab
                    End If
                Next
            End If
        Next
        Dim arrfiles As String()
        arrfiles = getallfiles(arrfoldernames)
        getallfiles = arrfiles
    End Function

    'FUNCTION NAME : checkfolder
    'CREATION DATE : 01-FEB-2006
    'PURPOSE :CHECKS WHETHER FOLDER IS EXISTED OR NOT
    Private Function checkfolder(ByVal arrfolder As String(), ByVal strdir As String) As Boolean
        Dim strbool As Boolean = False
        Dim i As Integer
        For i = 0 To arrfolder.Length - 1
            ' The match is exact after trimming and is case-sensitive.
            If arrfolder(i).ToString().Trim() = strdir.ToString().Trim() Then
                strbool = True
                Exit For
            End If
        Next
        checkfolder = strbool
    End Function

    'FUNCTION NAME : getallfiles
    'CREATION DATE : 01-FEB-2006
    'PURPOSE :GET ALL FILES NAMES IN FOLDER AND ITS SUB-FOLDERS
    Private Function getallfiles(ByVal arrfolder As String()) As String()
        ' Slot 0 starts empty and the first file fills it without growing the array. If no folder
        ' holds any file, the result is a one-element array holding Nothing, which is why the
        ' caller tests arrfile(0) as well as the array.
        Dim arrfile(0) As String
        Dim i As Integer
        For i = 0 To arrfolder.Length - 1
            If IO.Directory.GetFiles(arrfolder(i).ToString().Trim()).Length <> 0 Then
                Dim arrfoldername As String()
                arrfoldername = IO.Directory.GetFiles(arrfolder(i).ToString().Trim())
                Dim j As Integer
                For j = 0 To arrfoldername.Length - 1
                    ' The array grows by one only once slot 0 is in use. Three files give a length
                    ' of 3, not 4.
                    If arrfile(0) <> Nothing Then
                        ReDim Preserve arrfile(arrfile.Length)
                    End If
                    arrfile.SetValue(arrfoldername(j).ToString().Trim(), (arrfile.Length - 1))
                Next
            End If
        Next
        getallfiles = arrfile
    End Function

   'Event handles "Display button".
   'OPENS RESUMES WHICH ARE SELECTED BY END USER..
   'This event opens the resumes which are selected by end user checkbox 
   'for visual display.
   'Resumes extentions can be ".doc",".txt",".html",".htm",".rtf".
   'Before opening resume full path of resume captured from datagrid."
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim ROWNUM As Integer
        Dim FLAG As Integer = 0 'Using this variable for counting how many check boxes are checked

        ' ROWCOUNT bounds the loop to the rated rows. After the loop ROWNUM is the last checked
        ' row, so if several are checked, only the lowest one in the grid is opened.
        For i As Integer = 0 To ROWCOUNT - 1
            If DataGrid1.Item(i, 0) = True Then
                FLAG = FLAG + 1
                ROWNUM = i
            End If
        Next

        If FLAG > 0 Then
            If DataGrid1.Item(ROWNUM, 0) = True Then
                ' Column 3 of the grid holds the full path of the resume.
                Dim fullfile As String = CType(DataGrid1.Item(ROWNUM, 3), String)
                If System.IO.File.Exists(fullfile) = True Then

                    'getting the file extention
                    Dim arrfilearr As String()
                    arrfilearr = Nothing
                    ' The extension is the text after the last dot, upper-cased. A path with no
                    ' dot yields the whole path, which matches no case below.
                    arrfilearr = fullfile.Split(".")
                    Dim count As Integer
                    Dim fileExt As String
                    count = arrfilearr.Length - 1
                    fileExt = arrfilearr(count).ToUpper().Trim()

                    'code for word files display
                    If fileExt = "DOC" Then
                        Try
                            ' DOC and RTF open in whatever program Windows associates with the
                            ' extension. TXT always opens in Notepad, and HTML or HTM always opens
                            ' in IEXPLORE.
                            System.Diagnostics.Process.Start(fullfile)
                        Catch ex As Exception
                            MessageBox.Show("File NOT FOUND", "CAN'T OPEN", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        End Try
                    End If
                    'code for text files display
                    If fileExt = "TXT" Then
                        Try
                            System.Diagnostics.Process.Start("NOTEPAD.exe", """" & fullfile & """")
                        Catch ex As Exception
                            MessageBox.Show("File NOT FOUND", "CAN'T OPEN", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        End Try
                    End If
                    'code to display HTML file
                    If fileExt = "HTML" Then
                        Try
                            System.Diagnostics.Process.Start("IEXPLORE.exe", """" & fullfile & """")
                        Catch ex As Exception
                            MessageBox.Show("File NOT FOUND", "CAN'T OPEN", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        End Try
                    End If
                    'code to display HTM file
                    If fileExt = "HTM" Then
                        Try
                            System.Diagnostics.Process.Start("IEXPLORE.exe", """" & fullfile & """")
                        Catch ex As Exception
                            MessageBox.Show("File NOT FOUND", "CAN'T OPEN", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        End Try
                    End If
                    'code for open RTF
                    If fileExt = "RTF" Then
                        Try
                            System.Diagnostics.Process.Start(fullfile)
                        Catch ex As Exception
                            MessageBox.Show("FILE NOT FOUND", "CAN'T OPEN", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        End Try
                    End If
                Else
                    MessageBox.Show("FILE NOT FOUND", "CAN'T OPEN", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                End If
            End If

        Else
            MessageBox.Show("PLEASE SELECT ONE RESUME", "RESUME NOT SELECTED", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If
    End Sub
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    ' PURPOSE         :EVENT HANDLES WHEN MOUSEUP IN COMMENTS AND EMAIL COLUMNS
    ' FUNCTION NAME   : DATAGRID1_MOUSEUP
    ' LOGIC           :EVENT handles when mouse up in comments,email columns so
    ' LOGIC           : when condition satisfied. first label is visible and textbox 
    ' LOGIC           : also visible and data in grid copied to textbox and cusror is 
    ' LOGIC           :placed textbox 
    '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    Private Sub DataGrid1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DataGrid1.MouseUp
LABEL1:
        Try
            Dim COLNUM As Integer
            Dim ROWNUM As Integer
            COLNUM = DataGrid1.CurrentCell.ColumnNumber
            ' The clicked cell is kept in ROWNO and COLNO for use after this handler returns.
            COLNO = COLNUM
            ROWNUM = DataGrid1.CurrentCell.RowNumber
            ROWNO = ROWNUM
            'IF COLUMN IS CHECK BOX THEN CHECK WHETHER ATLEAST ONE ROW
            'CHECKBOX IS CHECKED BY USER,MEANS CHECKED COLUMN TRUE.
            If COLNO >= 1 And COLNO <= 3 Then
                Exit Sub
            End If
            If COLNUM = 0 Then
                Dim checkedrow As Integer = 0
                For gridrow As Integer = 0 To ROWCOUNT - 1
                    If DataGrid1.Item(gridrow, 0) = True Then
                        checkedrow = checkedrow + 1
                    End If
                Next
                If checkedrow > 0 Then
                    Dim FLAG As Int16 = 0
                    ' If any row is already checked, the first checked row in grid order is
                    ' unchecked. With two rows checked, the upper one is cleared and the other
                    ' stays.
                    For gridrow As Integer = 0 To ROWCOUNT - 1
                        If DataGrid1.Item(gridrow, 0) = True Then
                            FLAG = FLAG + 1
                            If FLAG = 1 Then
                                DataGrid1.Item(gridrow, 0) = False
                            End If
                        End If
                    Next

                    Exit Sub
                End If
            End If
            ' Column 6 holds the comments and column 4 holds the e-mail. The test against ROWCOUNT
            ' keeps clicks on rows past the rated ones from opening an editor.
            If COLNUM = 6 Then
                If ROWNO < ROWCOUNT Then
                    pnlComments.Visible = True
                    pnlSAveSearch.Visible = False
                    ' The grid stays disabled while the comment panel is open, so the edited row
                    ' cannot change under the text box.
                    DataGrid1.Enabled = False
                    TextBox1.Text = DataGrid1.Item(ROWNUM, COLNUM).ToString
                    TextBox1.Focus()
                End If
            End If
            If COLNUM = 4 Then
                If ROWNO < ROWCOUNT Then
                    pnlEmailIdEdit.Visible = True
                    ' As with comments, the grid is disabled while the e-mail panel is open.
                    DataGrid1.Enabled = False
                    txtEmailEditText.Text = DataGrid1.Item(ROWNUM, COLNUM).ToString
                    txtEmailEditText.Focus()
                End If
            End If
        Catch EX As Exception
        End Try

    End Sub

    'FUNCTION NAME : BTNUPDATESEARCH_Click
    'CREATION DATE : 03-FEB-2006
    'PURPOSE :SAVE SEARCH METHOD .
    Private Sub BTNUPDATESEARCH_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTNUPDATESEARCH.Click
        ' The query for SEARCHID must return a row, because row 0 is read without a check.
        Dim dssearchname As DataSet = objdbfunctions.SEARCHDATA_SELECT_SPECIFIC_searchname(SEARCHID)
        If IsDBNull(dssearchname.Tables(0).Rows(0).Item("SEARCHNAME")) OrElse CType(dssearchname.Tables(0).Rows(0).Item("SEARCHNAME"), String) = "" Then
            ' SEARCHFLAG 1 means the search has no name yet (none or an empty one) and the user
            ' must type one. SEARCHFLAG 0 means the stored name is shown read-only.
            SEARCHFLAG = 1
            Label1.Text = "ENTER SEACRH NAME"
            txtSearchName.ReadOnly = False
        Else
            If CType(dssearchname.Tables(0).Rows(0).Item("SEARCHNAME"), String) <> "" Then
                Dim strsearch As String
                strsearch = dssearchname.Tables(0).Rows(0).Item("SEARCHNAME")
                txtSearchName.Text = strsearch
                txtSearchName.ReadOnly = True
                Label1.Text = "SEACRH NAME"
                SEARCHFLAG = 0
            End If
        End If

        ' The comment and e-mail panels are hidden so that only the save panel is open, and the
        ' grid is enabled again.
        pnlComments.Visible = False
        pnlEmailIdEdit.Visible = False
        pnlSAveSearch.Visible = True
        txtSearchName.Focus()
        DataGrid1.Enabled = True

    End Sub

End Class
