' Handles the results grid of the search form: editing a row's email address or comment in place,
' saving the displayed results under a search name, toggling two category lists, wrapping tooltip
' text, and opening a mail message to tagged rows. DataGrid2_KeyUp stores the clicked cell in
' COLNO and ROWNO, and btnEmailEditSave_Click later reads them to find the row and column to
' change. btnupdatesearch_Click must run before btnSaveSearchName_Click, because it sets
' SEARCHFLAG, which picks the insert or the update path. The email edit rebinds the grid to an
' edited copy of its table, and that copy is what a later save serializes.
Imports System.Drawing.Image
Imports System.Drawing.Color
Imports System.Drawing.Size
Imports System.Drawing.Printing
Imports System.Drawing.Bitmap
Imports System.Drawing.Font
Imports System.Drawing.PointF
Imports System.Drawing.Brush
Imports System.Drawing.SolidBrush
Imports System.Drawing.Rectangle


Partial Public Class searchdataread_sort
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Keyboard navigation picks the cell to edit. The position is kept in COLNO and ROWNO for the
    ''' save handlers, and any error, such as having no current cell, is swallowed.
    ''' </summary>
    Private Sub DataGrid2_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGrid2.KeyUp
        Try
            Dim col, row As Integer
            col = DataGrid2.CurrentCell.ColumnNumber
            row = DataGrid2.CurrentCell.RowNumber

            COLNO = col
            ROWNO = row
            ' Columns 1 to 3 are read-only here; only columns 4 (email) and 6 (comment) open an
            ' editor.
            If COLNO >= 1 And COLNO <= 3 Then
                'DISABLE
            Else
                ' Rows at or past ROWCOUNT are not treated as data rows. Disabling the grid makes
                ' the panel act as a modal editor until it is saved or cancelled.
                If col = 6 AndAlso ROWNO < ROWCOUNT Then '=======FOR COMMENT BOX
                    PNLCOMMENT.Visible = True
                    DataGrid2.Enabled = False
                    TXTCOMMENT.Text = DataGrid2(row, col).ToString
                    TXTCOMMENT.Focus()
                End If

                ' Same pattern for the email column; the current cell value is preloaded so the
                ' user edits rather than retypes.
                If col = 4 AndAlso ROWNO < ROWCOUNT Then
                    pnlEmailIdEdit.Visible = True
                    DataGrid2.Enabled = False
                    txtEmailEditText.Text = DataGrid2(row, col).ToString

                    txtEmailEditText.Focus()
                End If

            End If
        Catch ex As Exception
        End Try
    End Sub


    Private Sub btnupdatesearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnupdatesearch.Click
        ' Reads the stored name for the current SEARCHID. The first row of the first table is read
        ' directly.
        Dim dssearchname As System.Data.DataSet = objdbfunctions.SEARCHDATA_SELECT_SPECIFIC_searchname(SEARCHID)
        ' SEARCHFLAG 1 means the search has no name yet (none or an empty one), so saving checks
        ' the name is unused and passes True. With 0 the name is kept read-only and saving passes
        ' False.
        If IsDBNull(dssearchname.Tables(0).Rows(0).Item("SEARCHNAME")) OrElse dssearchname.Tables(0).Rows(0).Item("SEARCHNAME") = "" Then
            SEARCHFLAG = 1
        Else
            If dssearchname.Tables(0).Rows(0).Item("SEARCHNAME") = "" Then
            Else
                Dim SRC As String = dssearchname.Tables(0).Rows(0).Item("SEARCHNAME")
                txtSearchName.Text = SRC
                txtSearchName.ReadOnly = True
                SEARCHFLAG = 0   'TO DEFINE THAT IT HAS NAME

            End If
        End If

        ' Closes the comment and email editors so only the save panel is open, and re-enables the
        ' grid they may have disabled.
        PNLCOMMENT.Visible = False
        pnlEmailIdEdit.Visible = False
        pnlSAveSearch.Visible = True
        txtSearchName.Focus()
        DataGrid2.Enabled = True
    End Sub

    Private Sub btncancelsearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btncancelsearch.Click
        pnlSAveSearch.Visible = False
        txtSearchName.ReadOnly = False
        txtSearchName.Text = ""
    End Sub

    Private Sub btnSaveSearchName_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveSearchName.Click
        ' The duplicate count and the stored value both use the trimmed, uppercased form, so
        ' "Java" and " JAVA " count as the same name.
        Dim SearchName As String = txtSearchName.Text.Trim.ToUpper
        If SearchName = "" Then
            MessageBox.Show("PLEASE ENTER SEARCH NAME", "SEARCH NAME EMPTY", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Else
            ' Names of up to 254 characters are accepted.
            If SearchName.Length > 254 Then
                MessageBox.Show("SEARCH NAME SHOULD NOT EXCEED 255 CHARACTERS.", "SEARCH NAME TOO LONG", MessageBoxButtons.OK, MessageBoxIcon.Warning)

            Else
                ' A SEARCHID of 0 means no search is loaded, so there is nothing to attach the
                ' name to.
                If SEARCHID <> 0 Then
                    If SEARCHFLAG = 1 Then
                        Dim COUNT1 As Integer = objdbfunctions.SEARCHNAME_SELECT_COUNT(SearchName)
                        If COUNT1 = 0 Then
                            SEARCHFLAG = 0
                            Dim view1 As DataView = CType(DataGrid2.DataSource, DataView) 'SOURCE CAST IS VIEW1
                            Dim ds_copy1 As New DataSet
                            ' DataView.Table is the whole underlying table, so every row is saved
                            ' regardless of the view's sort or RowFilter. Copying it into a new
                            ' DataSet leaves the bound table untouched.
                            Dim dt_copy1 As DataTable = view1.Table     'dt IS THE SOURCE TABLE OF VIEW
                            ds_copy1.Tables.Add(dt_copy1.Copy) 'NEW TABLE IS ADDED AND CREATED AS A COPY OF SOURCE TABLE

                            Dim DATETIME As Date = Date.Now
                            Dim searchdatetime As String = DATETIME.ToString()
                            searchdatetime.Replace("#", "")
                            searchdatetime.Replace("AM", "")
                            searchdatetime.Replace("PM", "")

                            Dim SEARCHXMLSAVE1 As String = ds_copy1.GetXml
                            ' Removing the OPEN elements leaves that column's values out of the
                            ' saved XML.
                            SEARCHXMLSAVE1 = SEARCHXMLSAVE1.Replace("<OPEN>false</OPEN>", "")
                            SEARCHXMLSAVE1 = SEARCHXMLSAVE1.Replace("<OPEN>true</OPEN>", "")

                            Dim objdbfunctions As New DBFUNCTIONS
                            ' True goes with a name that has just passed the uniqueness check; the
                            ' update branch below passes False.
                            objdbfunctions.UPDATE_SEARCHDATA(SEARCHXMLSAVE1, SEARCHID, SearchName, True)

                            MessageBox.Show("SEARCH SAVED SUCCESSFULLY", "SEARCH SAVED", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            pnlSAveSearch.Visible = False
                            txtSearchName.ReadOnly = False
                            txtSearchName.Text = ""
                        Else
                            MessageBox.Show("YOU ALREADY HAVE ASSIGNED THIS SEARCHNAME", "SEARCH NAME EXISTS", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        End If

                    Else
                        ' The search already has a name, shown read-only, so no uniqueness check
                        ' is needed and the existing record is updated.
                        SEARCHFLAG = 0
                        Dim view1 As DataView = CType(DataGrid2.DataSource, DataView) 'SOURCE CAST IS VIEW1
                        Dim ds_copy1 As New DataSet
                        Dim dt_copy1 As DataTable = view1.Table     'dt IS THE SOURCE TABLE OF VIEW
                        ds_copy1.Tables.Add(dt_copy1.Copy) 'NEW TABLE IS ADDED AND CREATED AS A COPY OF SOURCE TABLE

                        Dim DATETIME As Date = Date.Now
                        Dim searchdatetime As String = DATETIME.ToString()
                        searchdatetime.Replace("#", "")
                        searchdatetime.Replace("AM", "")
                        searchdatetime.Replace("PM", "")

                        Dim SEARCHXMLSAVE1 As String = ds_copy1.GetXml
                        SEARCHXMLSAVE1 = SEARCHXMLSAVE1.Replace("<OPEN>false</OPEN>", "")
                        SEARCHXMLSAVE1 = SEARCHXMLSAVE1.Replace("<OPEN>true</OPEN>", "")

                        Dim objdbfunctions As New DBFUNCTIONS
                        objdbfunctions.UPDATE_SEARCHDATA(SEARCHXMLSAVE1, SEARCHID, SearchName, False)

                        MessageBox.Show("SEARCH UPDATED SUCCESSFULLY", "SEARCH UPDATED", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        pnlSAveSearch.Visible = False
                        txtSearchName.ReadOnly = False
                        txtSearchName.Text = ""


                    End If
                Else
                    MessageBox.Show("PLEASE SELECT A SEARCH", "NO SEARCH SELECTED", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                End If


            End If
        End If
    End Sub

    Private Sub CHKNONIT_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CHKNONIT.CheckedChanged
        ' Ticking this box unchecks the other, whose handler hides its list, so at most one
        ' category list is visible.
        If CHKIT.Checked = True And CHKNONIT.Checked = True Then
            CHKIT.Checked = False
        End If
        If CHKNONIT.Checked = True Then
            lstNonIT.Visible = True
            lstNonIT.SelectedIndex = 0
        Else
            lstNonIT.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Mirror of CHKNONIT_CheckedChanged: checking one box unchecks the other and shows only its
    ''' own list, with the first entry selected.
    ''' </summary>
    Private Sub CHKIT_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CHKIT.CheckedChanged
        If CHKNONIT.Checked = True And CHKIT.Checked = True Then
            CHKNONIT.Checked = False
        End If
        If CHKIT.Checked = True Then
            lstIT.Visible = True
            lstIT.SelectedIndex = 0
        Else
            lstIT.Visible = False
        End If
    End Sub


    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        ' Process.Start hands the link to the system's default handler, normally the browser.
        System.Diagnostics.Process.Start("http://www.resume-portal.example/")
    End Sub


    ''' <summary>
    ''' The fixed help text is wrapped to lines of about 80 characters before it is used as a
    ''' tooltip.
    ''' </summary>
    Private Function createTooltipSaveSearch() As String
        Dim newLine As String = ControlChars.NewLine
        Dim strTip As String

        strTip = "If you think you may need to refer to this search-results in future, do save. Then you can find these results, using ""Search My Searchs"" feature"

        strTip = SplitToolTip(strTip, 80)
        Return strTip
    End Function

    Private Function createTooltipgetIntoExcel() As String
        Dim newLine As String = ControlChars.NewLine
        Dim strTip As String
        strTip = "This helps you to send the Excel sheet to anyone (maybe a collegue?)- especially if you have added any comments"

        strTip = SplitToolTip(strTip, 80)
        Return strTip


    End Function
    ''' <summary>
    ''' Accumulates space-separated words; once the pending text is longer than width, it is flushed
    ''' to the result with a line break. The break comes after the word that crosses the limit, so a
    ''' line can run past width.
    ''' </summary>
    Friend Function SplitToolTip(ByVal strOrig As String, ByVal width As Integer) As String
        Dim spacer As String = " "
        Dim newLine As String = ControlChars.NewLine
        Dim word As String
        Dim strNew As String
        Dim strSpace As String = ""
        For Each word In strOrig.Split(spacer)
            strSpace = strSpace & word & spacer
            If Len(strSpace) > width Then
                strNew = strNew & strSpace & newLine
                strSpace = ""
            End If
        Next

        ' A tail under 8 characters is joined to the previous line by cutting off the
        ' two-character CR LF. With width 10, "aaa bbb ccc dd" flushes "aaa bbb ccc " plus a
        ' break, leaves "dd " of length 3, and returns "aaa bbb ccc dd ".
        If Len(strSpace) < 8 Then
            strNew = strNew.Substring(0, strNew.Length - 2)
        End If
        Return strNew & strSpace
    End Function

    Private Sub btnEmailEditCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnEmailEditCancel.Click
        pnlEmailIdEdit.Visible = False
        txtEmailEditText.Text = ""
        DataGrid2.Enabled = True
        ' Cancelling leaves the data as it was; the columns are resized because the grid is shown
        ' again.
        SizeColumnsToContentRESUME(DataGrid2, -1)
    End Sub

    Private Sub btnEmailEditSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnEmailEditSave.Click
        Dim changedEmailId As String = txtEmailEditText.Text.Trim
        ' The pattern is anchored, so the text passes only when the whole of it is one address.
        If System.Text.RegularExpressions.Regex.IsMatch(changedEmailId, "^\w+([-+.]\w+)*@\w+([-.]\w+)*\.\w+([-.]\w+)*$") = True Then
            pnlEmailIdEdit.Visible = False
            DataGrid2.Enabled = True
            ' ROWNO was set by DataGrid2_KeyUp. When it is not below DATASETCOUNTER the panel
            ' closes without any change, and the typed text stays in the box.
            If ROWNO < DATASETCOUNTER Then

                Dim view1 As DataView = CType(DataGrid2.DataSource, DataView) 'SOURCE CAST IS VIEW1
                Dim ds_copy1 As New DataSet
                Dim dt_copy1 As DataTable = view1.Table     'dt IS THE SOURCE TABLE OF VIEW
                ds_copy1.Tables.Add(dt_copy1.Copy) 'NEW TABLE IS ADDED AND CREATED AS A COPY OF SOURCE TABLE



                ' The edited row is found by its SNO (grid column 1) rather than its position,
                ' because the view's sort and filter change positions. Every table row with that
                ' SNO receives the new value.
                Dim sno As Integer = DataGrid2(ROWNO, 1) 'THE CLICKED ROW

                Dim RP As Integer
                For RP = 0 To (ds_copy1.Tables(0).Rows.Count - 1) 'TO GET ROW AT INDEX i IN DATASET TABLE 
                    'if sno in search matches sno  in dataset then
                    If ds_copy1.Tables(0).Rows(RP).Item("SNO") = sno Then  'TO COMPARE CELL VALUE OF THE CLICKED ROW IN SNO COL DATAGRID WITH SNO COL DATASET
                        ' COLNO, the grid column that was clicked, is used as the table column
                        ' index, so grid and table columns are taken to be in the same order.
                        ds_copy1.Tables(0).Rows(RP).Item(COLNO) = changedEmailId  'IF TRUE SET THE NEW EMAIL TO DATASET ITEM
                    Else                                           'ELSE IF FALSE 
                    End If
                Next
                ''============sort part=========================
                Dim myView As DataView = New DataView
                ' The grid is rebound to the edited copy, sorted by RAWSCORE descending and
                ' filtered by viewflag again. A later save reads this copy through view1.Table, so
                ' the edit is kept.
                myView.Table = ds_copy1.Tables(0)
                myView.Sort = "RAWSCORE DESC"
                myView.RowFilter = viewflag
                DataGrid2.DataSource = myView

                SizeColumnsToContentRESUME(DataGrid2, -1)
                txtEmailEditText.Text = ""

            End If
        Else
            MessageBox.Show("Please enter Valid Email", "Incorrect Email-Id", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If
    End Sub

    Private Sub btnInterview_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnInterview.Click
        Dim i As Integer

        Dim count As Integer = 0
        Dim toids As String
        ' Collects the column 4 address of every row whose column 5 tag is set, skipping empty
        ' addresses, each one prefixed with a comma.
        For i = 0 To ROWCOUNT - 1
            If DataGrid2(i, 5) = True Then
                If DataGrid2(i, 4) = "" Then
                Else
                    toids = toids & "," & DataGrid2(i, 4)
                End If

            End If
        Next
        If toids Is Nothing Then
            MessageBox.Show("First Tag few to whom you want to send interview call", "NOT TAGGED", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Else

            If Not toids = "," Or Not toids = "" Then
                ' Removes the leading comma: tagging A and B builds ",A,B", which becomes "A,B".
                toids = toids.Substring(1, toids.Length - 1)
            Else
                toids = ""
            End If

            If toids = "" Then
                MessageBox.Show("unable to get email ids", "transfer emails", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Else
                Dim to1 As String
                Dim toids1 As String

                ' The first address goes in To and the rest in Bcc: "A,B" gives To A and a
                ' remainder ",B", which is trimmed to "B". With a single tag the Bcc part stays
                ' empty.
                to1 = toids.Split(",")(0)
                toids1 = toids.Substring(to1.Length)
                If toids1 = "" Then
                Else
                    toids1 = toids1.Substring(1, (toids1.Length - 1))
                End If

                ' The mailto link opens the default mail client with the recipients filled in;
                ' nothing is sent from here.
                System.Diagnostics.Process.Start("mailto:" & to1 & "?Bcc=" & toids1)
            End If
        End If

    End Sub
End Class
