' Re-scores loaded resumes against a chosen keyword list and handles the form's keyword lists,
' tooltip wrapping, email edits, interview mail-outs and usage counter. ListBox1 holds spare
' keywords and ListBox2 the chosen ones. Button4_Click and Button5_Click move items between them
' by rebinding each box to a fresh sorted ArrayList. btnReIndex_Click reads ListBox2's list,
' copies DataGrid1's rows into a new table, reads each resume file, scores it with
' ReindexAsPerKeywords and binds a sorted view back to the grid. The grid's filter is kept in
' viewflag so btnEmailEditSave_Click can rebuild the same view after an edit, and the grid's
' column positions 0 to 6 are relied on throughout.
Imports System.IO
Imports System.Text.RegularExpressions

Partial Public Class readResumes
    Inherits System.Windows.Forms.Form

    Private Sub btnReIndex_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReIndex.Click
        ' The cast yields Nothing until a keyword button has bound an ArrayList to ListBox2. An
        ' empty list still passes this test; it is caught later by the item count check.
        Dim ARRLISTKEYWORDS As ArrayList = ListBox2.DataSource
        If ARRLISTKEYWORDS Is Nothing = False Then

            grpresumedtail.Text = "List of rated resumes( The resumes selected by you have been rated as follows as per " + Chr(34) + "CUSTOMIZED KEYWORD LIST" + Chr(34) + ")"
            ' The grid is read only after this handler has run, so the copied rows are whatever it
            ' leaves bound.
            btnAll_Click(Me, e)

            Dim ROWCOUNT As Integer
            Dim dsReSort As Data.DataSet
            Dim dvCustom As Data.DataView
            Dim ctr As Integer
            Dim dtCustom As Data.DataTable
            Dim dsCustom As New Data.DataSet

            dtCustom = getresumeDatatable()
            dsReSort = New Data.DataSet
            Dim drCustom As DataRow

            ' Copies the first DATASETCOUNTER grid rows by column position, so the grid must have
            ' at least that many rows in this column order. A cell that cannot convert makes the
            ' conversion throw.
            For ctr = 0 To DATASETCOUNTER - 1
                drCustom = dtCustom.NewRow
                drCustom("OPEN") = CBool(DataGrid1.Item(ctr, 0))
                drCustom("SNO") = CInt(DataGrid1.Item(ctr, 1))
                drCustom("RAWSCORE") = CInt(DataGrid1.Item(ctr, 2))
                drCustom("FILENAME") = CStr(DataGrid1.Item(ctr, 3))
                drCustom("EMAIL") = CStr(DataGrid1.Item(ctr, 4))
                drCustom("MARK") = CBool(DataGrid1.Item(ctr, 5))
                drCustom("COMMENT") = CStr(DataGrid1.Item(ctr, 6))
                dtCustom.Rows.Add(drCustom)
                drCustom = Nothing
            Next
            dsCustom.Tables.Add(dtCustom)

            dsReSort = dsCustom

            ROWCOUNT = dtCustom.Rows.Count
            ' RAWSCORE is opened for writing only while new scores are stored, and is locked again
            ' afterwards so grid edits cannot change it.
            dtCustom.Columns("RAWSCORE").ReadOnly = False

            Dim temp, filename, email As String
            For ctr = 0 To dtCustom.Rows.Count - 1
                filename = dtCustom.Rows(ctr)("FILENAME")
                Dim reader As System.IO.StreamReader
                Dim ex As Exception
                Dim readtext As String
                readtext = ""
                temp = ""

                ' Files whose attributes are exactly Hidden plus Archive are not read. They, and
                ' files that are gone or fail to open, are scored on empty text, so they get 0.
                If File.Exists(filename) AndAlso (File.GetAttributes(filename) = (FileAttributes.Hidden Or FileAttributes.Archive)) = False Then

                    If System.IO.File.Exists(filename) = True Then
                        ' Any read error is swallowed, so readtext stays empty and the resume is
                        ' scored as if it had no text.
                        Try
                            reader = System.IO.File.OpenText(filename)


                            readtext = reader.ReadToEnd()
                            reader.Close()

                        Catch ex
                        End Try
                    End If
                End If
                ' Replaces each tag, even one spanning lines, with a space, so "<b>Java</b>"
                ' becomes " Java " and the keyword is still whole.
                temp = Regex.Replace(readtext, "<(.|\n)*?>", " ")
                ' Turns line breaks and tabs into spaces, so words on either side stay apart, and
                ' drops asterisks and opening parentheses before keyword matching.
                temp = Regex.Replace(Regex.Replace(temp, "\n|\t|\r", " "), "\b|" & Chr(21) & "|\*|[(]|", "")
                Dim ReIndexed As Decimal
                ' Every resume scores 0 when the chosen list has no items.
                If ListBox2.Items.Count <> 0 Then
                    ReIndexed = ReindexAsPerKeywords(temp, ARRLISTKEYWORDS)
                Else
                    ReIndexed = 0
                End If

                dtCustom.Rows(ctr)("RAWSCORE") = ReIndexed

            Next
            dtCustom.Columns("RAWSCORE").ReadOnly = True

            dvCustom = New Data.DataView()
            dvCustom.Table = dtCustom
            ' Highest score first. The filter is stored in viewflag so later rebinds reuse it.
            dvCustom.Sort = ("RAWSCORE DESC")
            viewflag = "RAWSCORE >=0"
            dvCustom.RowFilter = viewflag
            DataGrid1.DataSource = dvCustom

            SizeColumnsToContent(DataGrid1, -1)
            ' Records that the grid now holds keyword-based scores rather than the earlier ones.
            CUSTOMISE = True
        Else
            MessageBox.Show("Please select keywords on which you want to RE-INDEX Resumes", "NO KEYWORDS FOR RE-INDEXING", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If

    End Sub

    ''' <summary>
    ''' Returns the share of keywords found at least once, as a percentage; how often a keyword
    ''' occurs does not matter. For example, 3 of 4 keywords present gives 75.
    ''' </summary>
    Private Function ReindexAsPerKeywords(ByVal readtext As String, ByVal arrkeywords As ArrayList) As Decimal
        Dim ctr As Integer
        Dim ctrmatch As Integer = 0
        Dim rating As Decimal
        If arrkeywords.Count <> 0 Then
            For ctr = 0 To arrkeywords.Count - 1
                ' Regex.Escape makes keywords such as "C#" or "VB.NET" match literally. No letter,
                ' digit or underscore may stand right before or after the keyword, which keeps
                ' "Java" from matching inside "JavaScript", and the match ignores case.
                If Regex.IsMatch(readtext, "(?<!\w)(" & Regex.Escape(arrkeywords(ctr).ToString.Trim) & ")(?!\w)", RegexOptions.IgnoreCase) = True Then
                    ctrmatch += 1
                End If
            Next
            ' VB's / divides as floating point, so 1 of 3 gives 33.33 and not 0. An empty keyword
            ' list goes to the Else branch, which avoids dividing by zero.
            rating = ((ctrmatch / arrkeywords.Count)) * 100
        Else

            rating = 0
        End If

        ReindexAsPerKeywords = rating
    End Function

    ''' <summary>
    ''' Removes the selected items from the chosen keyword list. Items are compared after Trim, and
    ''' ArrayList.Remove drops only the first equal entry for each selected item.
    ''' </summary>
    Private Sub btnDelExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim noselected As Integer = ListBox2.SelectedItems.Count()
        Dim ctr As Integer
        If noselected = 0 Then
            MessageBox.Show("PLEASE SELECT SOME KEYWORDS TO DELETE", "ERROR", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        Dim arrSAVE, xarr, SELECTEDTEMP, ARR As New ArrayList
        ' Initial filling arraylist with all entries in listbox2
        For ctr = 0 To ListBox2.Items.Count - 1
            arrSAVE.Add(ListBox2.Items(ctr).ToString.Trim)
        Next
        'Filling a temp array with all selected items in listbox2
        For ctr = 0 To ListBox2.SelectedItems.Count - 1
            SELECTEDTEMP.Add(ListBox2.SelectedItems(ctr).ToString.Trim)
        Next
        'REMOVING Selected items from listbox2 (initial) arraylist
        For ctr = 0 To SELECTEDTEMP.Count - 1
            arrSAVE.Remove(SELECTEDTEMP(ctr).ToString.Trim)
        Next
        ' The new list becomes what btnReIndex_Click reads as the keyword list, and the current
        ' selection is lost.
        ListBox2.DataSource = Nothing
        ListBox2.DataSource = arrSAVE


    End Sub

    ''' <summary>
    ''' Moves the selected spare keywords from ListBox1 into the chosen list in ListBox2.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Dim noselected As Integer = ListBox1.SelectedItems.Count()
        Dim ctr As Integer
        If noselected = 0 Then
            MessageBox.Show("PLEASE SELECT SOME KEYWORDS TO TRANSFER TO RIGHT", "ERROR", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        Dim SavedPairs, arrSAVE, xarr, SELECTEDTEMP, SavedPairs1 As New ArrayList
        ' Initial filling arraylist with all entries in listbox1
        For ctr = 0 To ListBox1.Items.Count - 1
            arrSAVE.Add(ListBox1.Items(ctr).ToString.Trim)
        Next
        'Initial filling arraylist with all entries in listbox2

        For ctr = 0 To ListBox2.Items.Count - 1
            SavedPairs1.Add(ListBox2.Items(ctr).ToString.Trim)
        Next
        'Filling a temp array with all selected items in listbox1
        For ctr = 0 To ListBox1.SelectedItems.Count - 1
            SELECTEDTEMP.Add(ListBox1.SelectedItems(ctr).ToString.Trim)
        Next
        'REMOVING Selected items from listbox1 (initial) arraylist
        'also removing and adding back to listbox 2 arraylist
        For ctr = 0 To SELECTEDTEMP.Count - 1

            arrSAVE.Remove(SELECTEDTEMP(ctr).ToString.Trim)
            ' Removing one copy before adding means a keyword already on the right is not listed
            ' twice.
            SavedPairs1.Remove(SELECTEDTEMP(ctr).ToString.Trim)
            SavedPairs1.Add(SELECTEDTEMP(ctr).ToString.Trim)
        Next
        'sorting arraylist of both listboxes
        ListBox1.DataSource = Nothing
        ListBox2.DataSource = Nothing
        arrSAVE.Sort()

        SavedPairs1.Sort()
        ListBox1.DataSource = arrSAVE
        ListBox2.DataSource = SavedPairs1

    End Sub

    ''' <summary>
    ''' The reverse of Button4_Click: selected chosen keywords go back to ListBox1, removed first
    ''' there so they appear only once.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Dim noselected As Integer = ListBox2.SelectedItems.Count()
        Dim ctr As Integer
        If noselected = 0 Then
            MessageBox.Show("PLEASE SELECT SOME KEYWORDS TO TRANSFER TO RIGHT", "ERROR", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        Dim SavedPairs, arrSAVE, xarr, SELECTEDTEMP, SavedPairs1 As New ArrayList
        ' Initial filling arraylist with all entries in listbox1
        For ctr = 0 To ListBox1.Items.Count - 1
            arrSAVE.Add(ListBox1.Items(ctr).ToString.Trim)
        Next
        'Initial filling arraylist with all entries in listbox2

        For ctr = 0 To ListBox2.Items.Count - 1
            SavedPairs1.Add(ListBox2.Items(ctr).ToString.Trim)
        Next
        'Filling a temp array with all selected items in listbox2
        For ctr = 0 To ListBox2.SelectedItems.Count - 1
            SELECTEDTEMP.Add(ListBox2.SelectedItems(ctr).ToString.Trim)
        Next
        'REMOVING Selected items from listbox1 (initial) arraylist and adding the slected items back
        'also removing from listbox 2 arraylist
        For ctr = 0 To SELECTEDTEMP.Count - 1
            arrSAVE.Remove(SELECTEDTEMP(ctr).ToString.Trim)
            arrSAVE.Add(SELECTEDTEMP(ctr).ToString.Trim)
            SavedPairs1.Remove(SELECTEDTEMP(ctr).ToString.Trim)
        Next
        'sorting arraylist of both listboxes
        ListBox1.DataSource = Nothing
        ListBox2.DataSource = Nothing
        arrSAVE.Sort()

        SavedPairs1.Sort()
        ListBox1.DataSource = arrSAVE
        ListBox2.DataSource = SavedPairs1

    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        Try

            ' An empty ListBox1 throws here, and the Catch ends the handler without a message.
            ListBox1.SelectedIndex = 0
            Dim ctr As Integer
            For ctr = 0 To ListBox1.Items.Count - 1
                ' The index set at step ctr is the running sum 0+1+...+ctr. With 5 items it sets
                ' 0, 1, 3 and then 6, which is out of range and throws, and the Catch ends the
                ' loop.
                ListBox1.SelectedIndex = ListBox1.SelectedIndex + ctr
            Next
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Orders trimmed strings longest first by repeatedly taking the longest remaining one; ties
    ''' keep their original order because only a strictly longer string replaces the pick. For
    ''' example, {"VB","Java","C"} becomes {"Java","VB","C"}.
    ''' </summary>
    Private Function TEMPSORTER(ByVal ARR As String()) As String()
        Dim STR As String
        Dim ctr As Integer
        Dim SELECTEDTEMP As New ArrayList
        'filling arraylist withe keywords adding arraylist
        For ctr = 0 To ARR.Length - 1
            SELECTEDTEMP.Add(ARR(ctr).ToString.Trim)
        Next
        Dim XARR As New ArrayList
        Dim MAXINDEX, MAXLEN As Integer
        MAXLEN = 0
        Try
            ' The body runs at least once, so an empty input array fails on SELECTEDTEMP(0) and
            ' the function returns Nothing.
            Do

                For ctr = 0 To SELECTEDTEMP.Count - 1
                    STR = SELECTEDTEMP(ctr).ToString.Trim
                    ' When every remaining string is empty, MAXLEN stays 0 and MAXINDEX stays 0,
                    ' so the first one is taken.
                    If Len(STR) > MAXLEN Then
                        MAXLEN = Len(STR)
                        MAXINDEX = ctr
                    End If
                Next
                XARR.Add(SELECTEDTEMP(MAXINDEX))
                SELECTEDTEMP.RemoveAt(MAXINDEX)
                MAXINDEX = 0
                MAXLEN = 0
            Loop Until SELECTEDTEMP.Count = 0


            Dim SORTEDARR(XARR.Count - 1) As String
            For ctr = 0 To XARR.Count - 1
                SORTEDARR.SetValue(XARR(ctr).ToString.Trim, ctr)
            Next
            TEMPSORTER = SORTEDARR
        Catch ex As Exception
            TEMPSORTER = Nothing
        End Try

    End Function

    Private Sub BTNCUSTOM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTNCUSTOM.Click
        ' Swaps the info panel for the re-index panel before the keyword list is loaded.
        grpreindexinfo.Visible = False
        grpReindex.Visible = True
        GETARRKEYWORDS()
    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        ' Process.Start opens the web address with the system's default handler.
        System.Diagnostics.Process.Start("http://www.jobsportal.example/")
    End Sub

    ''' <summary>
    ''' Tooltip text wrapped by SplitToolTip at width 25.
    ''' </summary>
    Private Function createTooltipImportExcel() As String
        Dim endofline As String = Chr(13) & Chr(10)
        Dim TIP As String
        TIP = "If you have already created earlier, a " + Chr(34) + "Customised Keyword List" + Chr(34) + " why re-invent the wheel? simply re-call it from the folder where you had stored it earlier. Then click Re-index"
        TIP = SplitToolTip(TIP, 25)
        createTooltipImportExcel = TIP
    End Function

    Private Function createTooltipExportExcel() As String
        Dim endofline As String = Chr(13) & Chr(10)
        Dim TIP As String
        TIP = "You have spent time/effort to create a " + Chr(34) + "Customised Keyword List" + Chr(34) + ", so that you can use this list again &&& again in future. If so, save it by clicking here. Save it in a folder and remember the folder-name. Great!"
        TIP = SplitToolTip(TIP, 25)
        createTooltipExportExcel = TIP
    End Function

    ''' <summary>
    ''' Builds each line word by word and breaks only after the line grows past width, so lines end
    ''' up longer than width. At width 25, "If you have already created earlier," breaks after
    ''' "created ", a 28-character line.
    ''' </summary>
    Friend Function SplitToolTip(ByVal strOrig As String, ByVal width As Integer) As String
        'SPLITS TOOLTIP STRING INTO MORE LINE ,,WITH EACH LENGTH LIMITED TO width CHARS
        Dim SPACEDELIM As String = " "
        Dim endofline As String = Chr(13) & Chr(10)

        Dim myStr As String = strOrig
        ' Splits on single spaces only, so runs of spaces give empty words that each add one more
        ' space.
        Dim words() As String = myStr.Split(SPACEDELIM.ToCharArray)
        Dim strNew As String
        Dim NewStr As String
        Dim word As String

        For Each word In words
            strNew = strNew + word + SPACEDELIM
            ' Len counts the trailing space that was just added.
            If Len(strNew) > width Then
                NewStr = NewStr + strNew + endofline
                strNew = ""
            End If
        Next


        ' A tail under 8 characters is joined to the previous line by cutting the last CRLF. If no
        ' line was ever broken, NewStr is still Nothing here, so a short text with a tail under 8
        ' characters throws.
        If Len(strNew) < 8 Then
            NewStr = NewStr.Substring(0, NewStr.Length - 2)
        End If
        ' VB concatenation treats a Nothing NewStr as an empty string.
        SplitToolTip = NewStr + strNew
    End Function

    Private Function createTooltipSaveSearch() As String
        Dim endofline As String = Chr(13) & Chr(10)
        Dim TIP As String
        TIP = "If you think you may need to refer to this search-results in future, do save. Then you can find these results, using " + Chr(34) + "Search My Searchs" + Chr(34) + " feature"
        ' Wider width of 80, so this tooltip wraps into fewer lines.
        TIP = SplitToolTip(TIP, 80)
        createTooltipSaveSearch = TIP
    End Function

    Private Function createTooltipgetIntoExcel() As String
        Dim endofline As String = Chr(13) & Chr(10)
        Dim TIP As String
        TIP = "This helps you to send the Excel sheet to anyone (maybe a collegue?)- especially if you have added any comments"
        TIP = SplitToolTip(TIP, 80)
        createTooltipgetIntoExcel = TIP
    End Function

    Private Sub btnEmailEditSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEmailEditSave.Click
        Dim newEmailId As String = txtEmailEditText.Text.Trim
        ' Accepts the input only when the whole of it is one address.
        If _
               Regex.IsMatch(newEmailId, "^\w+([-+.]\w+)*@\w+([-.]\w+)*\.\w+([-.]\w+)*$") _
               Then
            pnlEmailIdEdit.Visible = False
            DataGrid1.Enabled = True
            ' ROWNO and COLNO are form-level values set before the edit panel opens; rows at or
            ' past DATASETCOUNTER are ignored.
            If ROWNO < DATASETCOUNTER Then
                Dim dsModified As DataSet
                Dim dvSorted As DataView

                ' The grid must already be bound to a DataView, as btnReIndex_Click and this
                ' handler leave it; any other source fails the cast.
                dvSorted = DataGrid1.DataSource

                Dim ctr, SNO As Integer
                dsModified = New DataSet
                Dim dt As DataTable = dvSorted.Table
                ' The edit goes into a copy of the table, which then replaces the grid's source.
                dsModified.Tables.Add(dt.Copy)
                'GETTING THE SERIAL NO OF ROW FROM WHERE BUTTON WAS PRESSED
                SNO = DataGrid1.Item(ROWNO, 1)
                'REFERRING TO SNO VALUE AND UPDATING ITS RELATED EMAIL ID
                For ctr = 0 To dsModified.Tables(0).Rows.Count - 1


                    If (dsModified.Tables(0).Rows(ctr).Item("SNO") = SNO) Then
                        dsModified.Tables(0).Rows(ctr).Item(COLNO) = newEmailId
                    End If
                Next
                'populating data grid
                dvSorted = New DataView
                dvSorted.Table = dsModified.Tables(0)
                ' Reapplies the sort and the stored viewflag filter so the rows keep the order
                ' btnReIndex_Click gave them.
                dvSorted.Sort = ("RAWSCORE DESC")
                dvSorted.RowFilter = viewflag
                DataGrid1.DataSource = dvSorted
                SizeColumnsToContent(DataGrid1, -1)
                txtEmailEditText.Text = ""
            End If
        Else
            MessageBox.Show("Please enter Valid Email", "Incorrect Email-Id", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If
    End Sub

    Private Sub btnEmailEditCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEmailEditCancel.Click
        pnlEmailIdEdit.Visible = False
        txtEmailEditText.Text = ""
        DataGrid1.Enabled = True
        ' Restores the grid that was disabled while the edit panel was open.
        SizeColumnsToContent(DataGrid1, -1)
    End Sub

    Private Sub btnInterview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInterview.Click
        ' This local ROWNO hides the form-level ROWNO used by btnEmailEditSave_Click; ROWCOUNT is
        ' the form-level value, not the local in btnReIndex_Click.
        Dim ROWS, ROWNO As Integer
        Dim EMAILIDS As String
        Dim CTR As Integer = 0
        For ROWNO = 0 To ROWCOUNT - 1
            ' Column 5 is the MARK tick and column 4 the address; only ticked rows with an address
            ' are collected.
            If DataGrid1.Item(ROWNO, 5) = True AndAlso CStr(DataGrid1.Item(ROWNO, 4)) <> "" Then
                If EMAILIDS Is Nothing Then
                    ' Concatenating onto Nothing gives ",a@x", so the list always starts with a
                    ' comma.
                    EMAILIDS = EMAILIDS & "," & DataGrid1.Item(ROWNO, 4)
                ElseIf _
                      Regex.IsMatch(EMAILIDS, ",(" & Regex.Escape(DataGrid1.Item(ROWNO, 4)) & ")(,|$)", _
                                    RegexOptions.IgnoreCase) = False Then
                    ' Appends an address only when the list does not already hold it as a whole
                    ' entry, compared case-insensitively. A candidate tagged twice is mailed once.
                    EMAILIDS = EMAILIDS & "," & DataGrid1.Item(ROWNO, 4)
                End If
            End If
        Next
        If EMAILIDS Is Nothing Then
            MessageBox.Show("First Tag few to whom you want to send interview call", "NOT TAGGED", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        Else
            ' The test is true for any non-empty value, so this simply drops the leading comma:
            ' ",a@x,b@y" becomes "a@x,b@y".
            If EMAILIDS <> "," = True Or _
               EMAILIDS <> "" = True Then
                EMAILIDS = EMAILIDS.Substring(1, EMAILIDS.Length() - 1)
            Else
                EMAILIDS = ""
            End If
        End If
        If EMAILIDS <> "" Then
            Dim arr() As String
            Dim toid, bccid As String

            ' The first address goes in To and the rest in Bcc. "a@x,b@y,c@z" gives toid "a@x" and
            ' a remainder ",b@y,c@z", which is trimmed to "b@y,c@z". A single address leaves Bcc
            ' empty.
            arr = EMAILIDS.Split(",")
            toid = arr(0)
            bccid = EMAILIDS.Substring(toid.Length)
            If bccid <> "" Then
                bccid = bccid.Substring(1, bccid.Length() - 1)
            End If
            ' The mailto text is passed to the default mail client as built, without encoding.
            System.Diagnostics.Process.Start("mailto:" + toid + "?Bcc=" + bccid)
        Else
            MessageBox.Show("unable to get email ids", "transfer emails", MessageBoxButtons.OK, MessageBoxIcon.Warning)

        End If
    End Sub

    ''' <summary>
    ''' Opens a new message in the default mail client.
    ''' </summary>
    Private Sub btnopinion_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        System.Diagnostics.Process.Start("mailto:reply@talentdesk.example")
    End Sub

    Private Sub btnEmailtofriend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Opens a blank message whose body carries a page address.
        System.Diagnostics.Process.Start("mailto:?body=http://www.jobsportal.example/wfrmResumeRater.aspx")
    End Sub

    ''' <summary>
    ''' getorset True shows the stored counter; False stores DATASETCOUNTER as the new counter and
    ''' shows the result. Every call in this file passes True.
    ''' </summary>
    Private Sub setnewctr(ByVal ctr As Integer, ByVal getorset As Boolean)
        Dim ctrObj As New setResumeCounter
        If getorset = True Then
            txtCounter.Text = ctrObj.getCounter.ToString.Trim
        Else
            txtCounter.Text = ctrObj.setNewCounter(DATASETCOUNTER).ToString.Trim
        End If

    End Sub

    Private Sub btnReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReset.Click

        ImgReset.Visible = True
        ' Lets the busy image paint before the blocking reset call runs.
        Application.DoEvents()
        Dim validate As New validateUSE_STRING()
        ' The counter display is refreshed only when the reset call reports success.
        Dim CNT As Boolean = validate.resetByUser
        If CNT = True Then
            setnewctr(0, True)
        Else
            MessageBox.Show("Please connect to the internet to update counter", "Please Connect", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If
        ImgReset.Visible = False
    End Sub


    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        ImgValidate.Visible = True
        Application.DoEvents()
        ' Only a passing check clears the loaded data, refreshes the counter and hides the counter
        ' panel; otherwise the user is asked to connect.
        If validateUSE.checkvalid Then

            CLEARALLDATA()
            setnewctr(0, True)
            Me.pnlResumeProcessedConter.Visible = False
        Else
            MessageBox.Show("Please connect to the internet to update counter", "Please Connect", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If
        ImgValidate.Visible = False
    End Sub

End Class
