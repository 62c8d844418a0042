' Shows scored result rows in DataGrid2 and lets the user filter, tag, comment on and export them.
' The score-band buttons put a RAWSCORE filter on the grid's DataView through SharedData. They
' store that filter in viewflag and the visible row count in ROWCOUNT, which the export, mouse and
' comment handlers then read. A mouse-up on the grid records the clicked cell in ROWNO and COLNO
' and opens the comment or email panel. BTNOK writes the comment into a copy of the table and
' rebinds a sorted, refiltered view. SizeColumnsToContentRESUME rebuilds the column styles, and
' FormatGridRow colours each row by its score.
Partial Public Class searchdataread_sort
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds an empty seven-column table for export. btnexcel fills it from grid positions 1 to 6,
    ''' so the column order here must match the grid's columns.
    ''' </summary>
    Private Function getresumeDatatable() As DataTable
        '*****************************************************************************************
        '***********************This function sets up the table structure*************************
        '*****************************************************************************************

        Dim DT_RESUMERESULTS As New DataTable

        Dim COLUMN As DataColumn

        DT_RESUMERESULTS.TableName = "TABLE1"


        ' btnexcel never fills OPEN, so every exported row keeps DBNull here; AllowDBNull True
        ' lets Rows.Add accept that.
        COLUMN = New DataColumn()
        COLUMN.DataType = System.Type.GetType("System.Boolean")
        COLUMN.ColumnName = "OPEN"
        COLUMN.Caption = "OPEN"
        COLUMN.ReadOnly = False
        COLUMN.Unique = False
        COLUMN.AllowDBNull = True
        DT_RESUMERESULTS.Columns.Add(COLUMN)

        ' A ReadOnly column still takes a value on a new row before Rows.Add, but not after.
        ' AllowDBNull False makes Rows.Add fail if SNO was never set.
        COLUMN = New DataColumn()
        COLUMN.DataType = System.Type.GetType("System.Int32")
        COLUMN.ColumnName = "SNO"
        COLUMN.Caption = "ID"
        COLUMN.Unique = False
        COLUMN.AllowDBNull = False
        COLUMN.ReadOnly = True
        DT_RESUMERESULTS.Columns.Add(COLUMN)

        COLUMN = New DataColumn()
        COLUMN.DataType = System.Type.GetType("System.Int32")
        COLUMN.ColumnName = "RAWSCORE"
        COLUMN.Caption = "SCORE"
        COLUMN.Unique = False
        COLUMN.AllowDBNull = False
        COLUMN.ReadOnly = True

        DT_RESUMERESULTS.Columns.Add(COLUMN)

        COLUMN = New DataColumn()
        COLUMN.DataType = System.Type.GetType("System.String")
        COLUMN.ColumnName = "FILENAME"
        COLUMN.Caption = "FILENAME"
        COLUMN.Unique = False
        COLUMN.AllowDBNull = False
        COLUMN.ReadOnly = True

        DT_RESUMERESULTS.Columns.Add(COLUMN)

        ' EMAIL is writable and nullable so a DBNull grid cell can be copied straight across.
        COLUMN = New DataColumn()
        COLUMN.DataType = System.Type.GetType("System.String")
        COLUMN.ColumnName = "EMAIL"
        COLUMN.Caption = "EMAIL (Click to Add/Edit)"
        COLUMN.Unique = False
        COLUMN.ReadOnly = False
        COLUMN.AllowDBNull = True

        DT_RESUMERESULTS.Columns.Add(COLUMN)


        ' This is the tag flag, which the grid shows as the checkbox at position 5.
        COLUMN = New DataColumn()
        COLUMN.DataType = System.Type.GetType("System.Boolean")
        COLUMN.ColumnName = "MARK"
        COLUMN.Caption = "TAG"
        COLUMN.ReadOnly = False
        COLUMN.Unique = False
        COLUMN.AllowDBNull = True

        DT_RESUMERESULTS.Columns.Add(COLUMN)

        ' ReadOnly is left at its default of False, so comment text can be stored or changed after
        ' the row is added.
        COLUMN = New DataColumn()
        COLUMN.DataType = System.Type.GetType("System.String")
        COLUMN.ColumnName = "COMMENT"
        COLUMN.Caption = "COMMENT (Click to Add comment)"
        COLUMN.Unique = False
        COLUMN.AllowDBNull = True

        DT_RESUMERESULTS.Columns.Add(COLUMN)


        Return DT_RESUMERESULTS
    End Function


    ''' <summary>
    ''' Copies the first ROWCOUNT grid rows into a fresh table and hands it to GENERATE_EXCEL. The
    ''' grid indexer reads rows in displayed order, so the export follows the current filter and
    ''' sort. ROWCOUNT is the count the band buttons took from the filtered view, so only visible
    ''' rows are exported. Position 0, the OPEN checkbox, is skipped.
    ''' </summary>
    Private Sub btnexcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnexcel.Click
        'Declare the local variables

        Dim DESTINATIONPATH As String
        Dim EXCELFILENAME As String
        Dim GETDATATOEXCEL_SPREADSHEET As GETDATATOEXCEL_PREFERRED
        Dim I As Integer
        Dim NEWROW As DataRow
        Dim DT_RESUMERESULTS As DataTable
        Dim PUB_DS As New DataSet

        DT_RESUMERESULTS = getresumeDatatable()

        For I = 0 To ROWCOUNT - 1
            NEWROW = DT_RESUMERESULTS.NewRow()
            NEWROW.Item("SNO") = CDec(DataGrid2.Item(I, 1))
            NEWROW.Item("RAWSCORE") = CDec(DataGrid2.Item(I, 2))
            NEWROW.Item("FILENAME") = CStr(DataGrid2.Item(I, 3))
            NEWROW.Item("EMAIL") = DataGrid2.Item(I, 4)
            NEWROW.Item("MARK") = DataGrid2.Item(I, 5)
            NEWROW.Item("COMMENT") = DataGrid2.Item(I, 6)
            DT_RESUMERESULTS.Rows.Add(NEWROW)
            NEWROW = Nothing
        Next

        PUB_DS.Tables.Add(DT_RESUMERESULTS)
        ' The shared PUBDS is replaced on every export, and GENERATE_EXCEL is given PUBDS rather
        ' than the local set.
        PUBDS = PUB_DS

        'Spreadsheet name where recos will be exported
        DESTINATIONPATH = DACONNECTION.apathfinder
        ' The folder and file name are joined with no separator, so apathfinder must already end
        ' with one for the file to land inside that folder.
        EXCELFILENAME = DESTINATIONPATH + "EXCELSHEET.xls"

        'Create the instance
        GETDATATOEXCEL_SPREADSHEET = New GETDATATOEXCEL_PREFERRED

        GETDATATOEXCEL_SPREADSHEET.GENERATE_EXCEL(PUBDS, EXCELFILENAME, FUNCTIONNM)

    End Sub

    ''' <summary>
    ''' After either radio handler runs, exactly one of the two lists is visible.
    ''' </summary>
    Private Sub rdbit_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        lstIT.Visible = True
        lstNonIT.Visible = False
    End Sub

    Private Sub rdbnonit_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        lstIT.Visible = False
        lstNonIT.Visible = True
    End Sub

    ''' <summary>
    ''' Autocompletes a combo box on key-up. It selects the first item whose text starts with what
    ''' was typed and highlights the part after the typed prefix. If nothing matches, it drops the
    ''' last character and searches again. For example, with "Jx" typed and no match, the text
    ''' becomes "J" and the next pass looks for items starting with "J".
    ''' </summary>
    Public Sub AutoComplete(ByVal cbo As ComboBox, ByVal e As KeyEventArgs)
        Dim Word As String
        Dim Index As Integer
        Dim vFound As Boolean

        'initialize the string data
        If cbo.Text = "" Then Exit Sub

        ' Remove the space in backspace case so that 
        ' the text doesn't get selected automatically.
        If e.KeyCode = 8 Then
            ' Backspace is key code 8. The empty-text exit above guarantees at least one
            ' character, so Len - 1 is never negative here.
            cbo.Text = Mid(cbo.Text, 1, Len(cbo.Text) - 1)
        End If

        ' Arrow keys, PageUp/PageDown and Home/End return without touching the text, so the user
        ' can move through the list freely.
        If e.KeyCode = 37 Or e.KeyCode = 39 _
            Or e.KeyCode = 38 Or e.KeyCode = 40 _
            Or e.KeyCode = 33 Or e.KeyCode = 34 _
            Or e.KeyCode = 36 Or e.KeyCode = 35 _
                   Then
            Exit Sub
        End If
        ' The loop ends on a match, or once the text is down to one or zero characters. Each miss
        ' removes one character, so the loop runs at most once per typed character.
        Do
            Word = cbo.Text

            ' FindString does a case-insensitive prefix match and returns -1 when no item starts
            ' with Word.
            Index = cbo.FindString(Word)
            If Index > -1 Then

                Dim newWord As String

                'Set the current word to the newly found item
                newWord = cbo.Items(Index).ToString
                cbo.SelectedIndex = Index

                'select the portion of the string that 
                'was automatically filled in
                cbo.SelectionStart = Word.Length
                cbo.SelectionLength = newWord.Length

                ' Indicate the item was found
                vFound = True
            ElseIf Word.Length = 1 Or Word.Length = 0 Then
                ' User backspaces the key to 1st letter
                cbo.SelectedIndex = 0
                ' On this path nothing matched and only one or no character was left. The first
                ' list item has been selected and its whole text is highlighted, so the next
                ' keystroke replaces it.
                cbo.SelectionStart = 0
                cbo.SelectionLength = Len(cbo.Text)

                ' Indicate the item was found
                vFound = True

            Else
                'not found and we've only backspaced one letter
                'Let's keep the first letter if we need to
                ' until the user hits backspace again.
                cbo.SelectionStart = Word.Length - 1
                cbo.SelectionLength = Word.Length - 1
                ' Shortening the text by one character means the next pass searches a shorter
                ' prefix.
                cbo.Text = Mid(cbo.Text, 1, Len(cbo.Text) - 1)
            End If

        Loop Until vFound = True

    End Sub

    ''' <summary>
    ''' sender is passed where a ComboBox is expected and is converted implicitly at the call.
    ''' </summary>
    Private Sub lstIT_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lstIT.KeyUp
        'call the automcomplete procedure with me
        AutoComplete(sender, e)
    End Sub

    Private Sub lstNonIT_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lstNonIT.KeyUp
        'call the automcomplete procedure with me
        AutoComplete(sender, e)
    End Sub
    ''' <summary>
    ''' Records the clicked cell in COLNO and ROWNO, which BTNOK later uses to place the comment.
    ''' Positions 1 to 3 do nothing. Position 0 clears the first checked row. Position 6 opens the
    ''' comment panel and position 4 opens the email panel. Any exception raised here is caught and
    ''' ignored.
    ''' </summary>
    Private Sub DataGrid2_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DataGrid2.MouseUp
        Try
            Dim CNO As Integer
            Dim RNO, I As Integer
            Dim cntr As Short
            Dim j As Integer
            CNO = DataGrid2.CurrentCell.ColumnNumber
            RNO = DataGrid2.CurrentCell.RowNumber
            COLNO = CNO
            ROWNO = RNO


            ' Exit Try skips every check below, so clicks on ID, score and filename change nothing
            ' but the recorded position.
            If COLNO >= 1 And COLNO <= 3 Then
                Exit Try
            End If
            If CNO = 0 Then
                'IF ALL CHECKBOXES ARE UNCHECKED AND ONE IS CHECKED INDICATING THAT
                'IT WAS LOADED AS A TREE FROM THE SAVED SEARCHES, THEN SHOW THAT IN
                'THE TREE VIEW AND DON'T CHECK THE ROW
                Dim count As Integer = 0
                ' Only the first ROWCOUNT rows, the ones in the current filtered view, are
                ' counted.
                For I = 0 To ROWCOUNT - 1
                    If DataGrid2(I, 0) = True Then
                        count = count + 1
                    End If
                Next
                If count > 0 Then
                    ' cntr starts at 0, so only the first checked row gets cleared. For example,
                    ' if rows 2 and 5 are checked, row 2 is unchecked and row 5 stays checked.
                    For j = 0 To ROWCOUNT - 1
                        If DataGrid2(j, 0) = True Then
                            cntr = cntr + 1
                            If cntr = 1 Then
                                DataGrid2(j, 0) = False
                            End If
                        End If
                    Next
                End If
            End If
            If CNO = 6 Then
                ' Clicks at a row index of ROWCOUNT or beyond are ignored, so the panel opens only
                ' for a row inside the filtered data.
                If ROWNO < ROWCOUNT Then
                    PNLCOMMENT.Visible = True
                    ' The grid is disabled while the panel is open so the recorded ROWNO and COLNO
                    ' can't change. BTNOK and btnCancel turn it back on for the comment panel.
                    DataGrid2.Enabled = False
                    ' A DBNull cell gives an empty string from ToString, so a row with no comment
                    ' opens with an empty box.
                    TXTCOMMENT.Text = DataGrid2(RNO, CNO).ToString
                    TXTCOMMENT.Focus()
                End If
            End If
            If CNO = 4 Then
                If ROWNO < ROWCOUNT Then

                    Me.pnlEmailIdEdit.Visible = True
                    DataGrid2.Enabled = False
                    Me.txtEmailEditText.Text = DataGrid2(RNO, CNO).ToString
                    Me.txtEmailEditText.Focus()
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' When checked, fills lstSearchname with a blank first entry followed by each SEARCHNAME from
    ''' the first table of the query result. When unchecked, clears and hides the list.
    ''' </summary>
    Private Sub RDBSAVED_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RDBSAVED.CheckedChanged
        'This groups the resumes that were returned by a search

        If RDBSAVED.Checked Then
            Dim DR As DataSet
            DR = New DataSet
            Dim i As Integer
            DR = objdbfunctions.SELECT_SEARCHNAMES_DISTINCT()
            Dim ARLST As New ArrayList
            ARLST.Add("")
            For i = 0 To DR.Tables(0).Rows.Count - 1
                ARLST.Add(CStr(DR.Tables(0).Rows(i).Item("SEARCHNAME")))
            Next
            ' Binding the ArrayList sets the list items; setting DataSource to Nothing on uncheck
            ' removes them again.
            lstSearchname.DataSource = ARLST
            lstSearchname.Visible = True
        Else
            lstSearchname.DataSource = Nothing
            lstSearchname.Visible = False
        End If


    End Sub

    ''' <summary>
    ''' Saves the panel text into the row chosen on the last mouse-up and rebinds the grid so it
    ''' keeps the same order and band.
    ''' </summary>
    Private Sub BTNOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTNOK.Click
        Dim str As String
        Dim PDS As DataSet
        Dim DV, PDV As DataView

        Dim p As Integer

        Dim matchno As Integer

        str = TXTCOMMENT.Text.Trim()
        ' Text of 500 or more characters after trimming is rejected and the panel stays open, so
        ' at most 499 characters are stored.
        If (str.Length >= 500) Then
            MessageBox.Show("Comnet should not contain more than 500 characters", "", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        PNLCOMMENT.Visible = False
        DataGrid2.Enabled = True

        If ROWNO < DATASETCOUNTER Then
            DV = DataGrid2.DataSource

            PDS = New DataSet


            Dim PDT As DataTable = DV.Table
            ' A DataTable can belong to only one DataSet, so a copy is added. The edit goes into
            ' that copy, and the grid's previous table is left unchanged.
            PDS.Tables.Add(PDT.Copy)


            ' ROWNO is a position in the sorted, filtered view, not an index into the table. The
            ' row's SNO from grid position 1 is read so the loop can find the same row in the
            ' copy. For example, if view row 0 shows SNO 17, the table row with SNO 17 is updated.
            matchno = DataGrid2.Item(ROWNO, 1)

            For p = 0 To PDS.Tables(0).Rows.Count - 1
                If PDS.Tables(0).Rows(p).Item("SNO") = matchno Then
                    ' The value is written at position COLNO. SNO is not unique, so every row
                    ' sharing that SNO gets the text.
                    PDS.Tables(0).Rows(p).Item(COLNO) = str
                End If
            Next

            PDV = New DataView
            PDV.Table = PDS.Tables(0)
            ' Sorting by RAWSCORE descending and reapplying viewflag keeps the grid on the same
            ' band that was showing before the edit.
            PDV.Sort = "RAWSCORE DESC"
            PDV.RowFilter = viewflag
            DataGrid2.DataSource = PDV


            ' The table styles are rebuilt so the comment column widens to fit the new text.
            SizeColumnsToContentRESUME(DataGrid2)
            TXTCOMMENT.Text = ""

        End If
    End Sub

    ''' <summary>
    ''' Replaces the grid's table style with one column style per source column, chosen by position.
    ''' Positions 0 and 5 become checkboxes. Position 4 gets a fixed email width. Position 6 is as
    ''' wide as its header or its longest value among the first nRowsToScan rows. The remaining
    ''' positions are read-only text. Every style raises FormatGridRow.
    ''' </summary>
    Public Sub SizeColumnsToContentRESUME(ByVal dataGrid As DataGrid, Optional ByVal nRowsToScan As Integer = -1)
        ' This subroutine will size the columns of the data grid to 
        ' exactly fit the contents down to the nRowsToScan to save time

        Dim g As Object = dataGrid.CreateGraphics()

        Dim dgTableStyle As New DataGridTableStyle
        Try
            Dim CS As FormattableCheckBoxColumn
            Dim CS1 As FormattableCheckBoxColumn
            Dim CS2 As FormattableTextBoxColumn
            Dim CSEMAIL As FormattableTextBoxColumn
            Dim CSTAG_COMMENTS As FormattableTextBoxColumn
            Dim dt As New DataTable
            Dim dv As DataView
            Dim column As Integer
            ' The grid's DataSource must be a DataView. If it isn't, the failure lands in the
            ' Catch and is shown in a message box.
            dv = dataGrid.DataSource
            dt = dv.Table

            ' define local variables
            Dim row As DataRow
            Dim colWidth As Integer
            Dim nVal As Integer
            Dim col As DataColumn
            Dim nSampleEMAIL As String

            ' validate arguments
            ' if -1 is passed for the last parameter, then
            ' use the entire column
            If -1 = nRowsToScan Then
                ' -1 means scan every row. Any other value is capped at the row count, so 50 with
                ' 20 rows scans 20.
                nRowsToScan = dt.Rows.Count

            Else
                nRowsToScan = Math.Min(nRowsToScan, dt.Rows.Count)

            End If

            'clear out any existing table styles
            dataGrid.TableStyles.Clear()

            'now create a new DataGridTableStyle object
            dgTableStyle.MappingName = dt.TableName

            CS = New FormattableCheckBoxColumn
            CS1 = New FormattableCheckBoxColumn
            CS2 = New FormattableTextBoxColumn
            CSEMAIL = New FormattableTextBoxColumn
            CSTAG_COMMENTS = New FormattableTextBoxColumn
            For column = 0 To dt.Columns.Count - 1
                col = New DataColumn
                'now iterate through each column in the given datatable
                If column = 0 Then

                    col = dt.Columns(column)
                    CS.HeaderText = col.Caption
                    CS.MappingName = col.ColumnName
                    CS.ReadOnly = False
                    ' AllowNull False keeps the checkbox toggling between true and false only.
                    CS.NullValue = True
                    CS.AllowNull = False
                    AddHandler CS.SetCellFormat, AddressOf Me.FormatGridRow

                    ' The width comes from the header text plus 4 pixels of padding. Cell values
                    ' are not measured for this column.
                    colWidth = g.MeasureString(CS.HeaderText, dataGrid.Font).Width

                    CS.Width = colWidth + 4
                    dgTableStyle.GridColumnStyles.Add(CS)

                ElseIf column = 5 Then
                    col = dt.Columns(column)
                    CS1.HeaderText = col.Caption
                    CS1.MappingName = col.ColumnName
                    CS1.ReadOnly = False
                    CS1.NullValue = True
                    CS1.AllowNull = False
                    AddHandler CS1.SetCellFormat, AddressOf Me.FormatGridRow

                    ' get the header width
                    colWidth = g.MeasureString(CS1.HeaderText, dataGrid.Font).Width

                    ' assign the width to our column
                    ' rememeber to add a little padding for the margin 
                    ' between columns
                    CS1.Width = colWidth + 4
                    dgTableStyle.GridColumnStyles.Add(CS1)
                ElseIf column = 4 Then

                    ' The email column's width comes only from measuring this fixed sample string,
                    ' not from the header or the data.
                    nSampleEMAIL = "samplecandidate1@webmail.example"

                    col = dt.Columns(column)
                    CSEMAIL = New FormattableTextBoxColumn()
                    CSEMAIL.TextBox.Enabled = False
                    CSEMAIL.HeaderText = col.Caption
                    CSEMAIL.MappingName = col.ColumnName
                    AddHandler CSEMAIL.SetCellFormat, AddressOf Me.FormatGridRow

                    ' find the psotion of the text string in the column and the 
                    ' length of the column
                    colWidth = g.MeasureString(CSEMAIL.HeaderText, dataGrid.Font).Width

                    nVal = g.MeasureString(nSampleEMAIL, dataGrid.Font).Width


                    CSEMAIL.Width = nVal
                    dgTableStyle.GridColumnStyles.Add(CSEMAIL)

                ElseIf column = 6 Then
                    col = dt.Columns(column)

                    ' The cell text box is disabled, so comments can only be changed through the
                    ' panel opened on mouse-up.
                    CSTAG_COMMENTS.TextBox.Enabled = False
                    CSTAG_COMMENTS.TextBox.Width = 100
                    CSTAG_COMMENTS.TextBox.Multiline = True
                    CSTAG_COMMENTS.HeaderText = col.Caption
                    CSTAG_COMMENTS.MappingName = col.ColumnName
                    AddHandler CSTAG_COMMENTS.SetCellFormat, AddressOf Me.FormatGridRow
                    ' get the header width
                    colWidth = g.MeasureString(CSTAG_COMMENTS.HeaderText, dataGrid.Font).Width

                    Dim r As Integer

                    'Next assign the width of the widest column
                    For r = 0 To nRowsToScan - 1

                        ' Only the first nRowsToScan rows are checked. For example, a 180-pixel
                        ' header with a longest comment of 260 pixels gives a width of 264.
                        row = dt.Rows(r)

                        ' make sure there's an entry
                        If Not (row(col.ColumnName) = Nothing) Then
                            ' convert the value to a string and ask the grid how
                            ' wide, in pixels, the string will appear
                            nVal = g.MeasureString(Row.ItemArray(column).ToString, dataGrid.Font).Width

                            ' find the max width of the column
                            colWidth = System.Math.Max(colWidth, nVal)

                        End If

                    Next r
                    ' assign the max column width to our table
                    ' and add a little so the text doesn't 
                    ' run into the next colum
                    CSTAG_COMMENTS.Width = colWidth + 4
                    dgTableStyle.GridColumnStyles.Add(CSTAG_COMMENTS)

                Else
                    ' Each plain column gets its own style instance, because one instance can't be
                    ' added to the grid's columns more than once. Its width is left at the
                    ' default.
                    CS2 = New FormattableTextBoxColumn
                    col = dt.Columns(column)

                    CS2.TextBox.Enabled = False
                    ' insert the header
                    CS2.ReadOnly = True
                    AddHandler CS2.SetCellFormat, AddressOf Me.FormatGridRow

                    CS2.HeaderText = col.Caption
                    CS2.MappingName = col.ColumnName

                    dgTableStyle.GridColumnStyles.Add(CS2)


                End If
            Next column
            dgTableStyle.RowHeadersVisible = False
            ' With header sorting turned off, the RAWSCORE DESC order set in BTNOK stays in place.
            dgTableStyle.AllowSorting = False
            ' Set grid line color to light gray
            dgTableStyle.GridLineColor = Drawing.Color.Gray

            dataGrid.TableStyles.Add(dgTableStyle)

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            g.dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Colours a cell by the score at grid position 2 of its row: 80 to 100 light green, 60 to 79
    ''' lemon chiffon, 40 to 59 light blue and 0 to 39 misty rose. A score of 65 gets lemon chiffon.
    ''' Scores above 100 or below 0, and DBNull, keep the default brush.
    ''' </summary>
    Private Sub FormatGridRow(ByVal sender As System.Object, ByVal e As DataGridFormatCellEventArgs)
        Dim percent As Integer = 0

        If Not IsDBNull(DataGrid2(e.Row, 2)) Then
            If DataGrid2(e.Row, 2) >= 80 And DataGrid2(e.Row, 2) <= 100 Then
                e.BackBrush = Brushes.LightGreen()
            ElseIf DataGrid2(e.Row, 2) >= 60 And DataGrid2(e.Row, 2) < 80 Then
                e.BackBrush = Brushes.LemonChiffon()
            ElseIf DataGrid2(e.Row, 2) >= 40 And DataGrid2(e.Row, 2) < 60 Then
                e.BackBrush = Brushes.LightBlue()
            ElseIf DataGrid2(e.Row, 2) >= 0 And DataGrid2(e.Row, 2) < 40 Then
                e.BackBrush = Brushes.MistyRose()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Shows scores of 80 and up. viewflag is kept so BTNOK can reapply the same filter after a
    ''' comment edit.
    ''' </summary>
    Private Sub btnExcellent_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExcellent.Click
        Dim I As Integer
        viewflag = "RAWSCORE > =80"
        Dim newview As New SharedData

        Dim dw As DataView = DataGrid2.DataSource

        newview.setview(dw)

        dw = newview.getdataview()
        dw.RowFilter = viewflag

        ' ROWCOUNT must follow the filtered count, because the export, mouse-up and checkbox loops
        ' iterate only that many grid rows.
        ROWCOUNT = dw.Count

        DataGrid2.DataSource = dw


        ' Writing through the grid clears the OPEN checkbox on every visible row, from last to
        ' first.
        For I = ROWCOUNT - 1 To 0 Step -1
            DataGrid2(I, 0) = False


        Next
    End Sub

    ''' <summary>
    ''' Same steps as the excellent band, limited to scores from 60 up to 79.
    ''' </summary>
    Private Sub btnGood_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGood.Click
        Dim I As Integer
        viewflag = "RAWSCORE > =60 AND RAWSCORE < 80"
        Dim newview As New SharedData

        Dim dw As DataView = DataGrid2.DataSource
        newview.setview(dw)
        dw = newview.getdataview()
        dw.RowFilter = viewflag
        ROWCOUNT = dw.Count
        DataGrid2.DataSource = dw

        For I = ROWCOUNT - 1 To 0 Step -1
            DataGrid2(I, 0) = False
        Next
    End Sub

    ''' <summary>
    ''' Same steps, limited to scores from 40 up to 59.
    ''' </summary>
    Private Sub btnAverage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAverage.Click
        Dim I As Integer
        viewflag = "RAWSCORE > =40 AND RAWSCORE < 60"
        Dim newview As New SharedData

        Dim dw As DataView = DataGrid2.DataSource

        newview.setview(dw)

        dw = newview.getdataview()
        dw.RowFilter = viewflag

        ROWCOUNT = dw.Count
        DataGrid2.DataSource = dw


        For I = ROWCOUNT - 1 To 0 Step -1
            DataGrid2(I, 0) = False
        Next
    End Sub

    ''' <summary>
    ''' Same steps, limited to scores below 40, which includes negative scores.
    ''' </summary>
    Private Sub btnPoor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPoor.Click
        Dim I As Integer
        viewflag = "RAWSCORE  < 40"
        Dim newview As New SharedData

        Dim dw As DataView = DataGrid2.DataSource
        newview.setview(dw)
        dw = newview.getdataview()
        dw.RowFilter = viewflag

        ROWCOUNT = dw.Count
        DataGrid2.DataSource = dw

        For I = ROWCOUNT - 1 To 0 Step -1
            DataGrid2(I, 0) = False

        Next


    End Sub

    ''' <summary>
    ''' Filtering on RAWSCORE &gt;= 0 shows every non-negative score, so rows with a negative score
    ''' stay hidden.
    ''' </summary>
    Private Sub btnAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAll.Click
        Dim I As Integer
        viewflag = "RAWSCORE >=0"

        Dim newview As New SharedData

        Dim dw As DataView = DataGrid2.DataSource
        newview.setview(dw)
        dw = newview.getdataview()
        dw.RowFilter = viewflag
        ROWCOUNT = dw.Count
        DataGrid2.DataSource = dw

        For I = ROWCOUNT - 1 To 0 Step -1
            DataGrid2(I, 0) = False
        Next

    End Sub

    ''' <summary>
    ''' Closes the comment panel without saving, so the cell keeps its old value, then re-enables
    ''' the grid and rebuilds its column styles.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        PNLCOMMENT.Visible = False
        TXTCOMMENT.Text = ""
        DataGrid2.Enabled = True
        SizeColumnsToContentRESUME(DataGrid2)
    End Sub

End Class
