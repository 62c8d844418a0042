' Drives the score grid and the keyword list on the resume-reading form. SizeColumnsToContent
' replaces the grid's table style with one column style per source column, and every style raises
' FormatGridRow, so each cell is shaded by the score in column 2. The score buttons filter the
' grid's DataView on RAWSCORE bands, store the visible row count in ROWCOUNT and clear column 0.
' The key handler checks that count before it opens the email or comments edit panel. New
' keywords, typed or read from the first column of an Excel sheet, are upper-cased, and SORTER
' orders the list longest first before it becomes the list box's data source; the list can also be
' written out to an Excel file.
Imports System.Data.OleDb

Partial Public Class readResumes
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Attached to the SetCellFormat event of every column style, so all cells in a row get the
    ''' same background, chosen from that row's column 2 value.
    ''' </summary>
    Private Sub FormatGridRow(ByVal sender As Object, ByVal e As DataGridFormatCellEventArgs)
        ' Null scores get no brush. The bands are 80–100 green, 60–79 light yellow, 40–59 blue and
        ' 0–39 rose, so 75 goes to the second band. A value above 100 or below 0 matches no band
        ' and keeps the default background.
        If Not IsDBNull(DataGrid1.Item(e.Row, 2)) Then

            'For percentage match
            If DataGrid1.Item(e.Row, 2) >= 80 And DataGrid1.Item(e.Row, 2) <= 100 Then
                e.BackBrush = Brushes.LightGreen
            ElseIf DataGrid1.Item(e.Row, 2) >= 60 And DataGrid1.Item(e.Row, 2) < 80 Then
                e.BackBrush = Brushes.LemonChiffon
            ElseIf DataGrid1.Item(e.Row, 2) >= 40 And DataGrid1.Item(e.Row, 2) < 60 Then
                e.BackBrush = Brushes.LightBlue
            ElseIf DataGrid1.Item(e.Row, 2) >= 0 And DataGrid1.Item(e.Row, 2) < 40 Then
                e.BackBrush = Brushes.MistyRose
            End If
        End If
    End Sub


    ''' <summary>
    ''' Builds a new table style for the grid's bound table. Columns 0 and 5 become editable check
    ''' boxes, column 4 a disabled email text column, column 6 a comments column sized to its
    ''' content, and every other column a read-only text column. Pass -1 for nRowsToScan to measure
    ''' every row.
    ''' </summary>
    Public Sub SizeColumnsToContent(ByVal dataGrid As DataGrid, ByVal nRowsToScan As Integer)

        Dim graphics As Object = dataGrid.CreateGraphics()
        Dim myTableStyle As New DataGridTableStyle()
        Try

            Try

                Dim ActualHeaderHeight As Integer

                Dim dummystr As String

                Dim currentColumnWidth As Integer
                Dim currentRowWidth As Integer
                Dim currentColumn As DataColumn
                Dim currentRow As Integer
                Dim myrow As DataRow

                Dim myDataTable As New DataTable
                Dim myDataView As DataView
                ' The data source is cast straight to a DataView, so the grid must be bound to a
                ' view, as the filter buttons do, and not directly to a table.
                myDataView = dataGrid.DataSource
                myDataTable = myDataView.Table

                ' Reset to full scan, if necessary.
                If (-1 = nRowsToScan) Then
                    ' -1 is the sentinel for a full scan of all rows in the table.
                    nRowsToScan = myDataTable.Rows.Count
                Else
                    ' Clamps the scan to the rows that exist: asking for 50 rows of a 20-row table
                    ' scans 20.
                    nRowsToScan = Math.Min(nRowsToScan, myDataTable.Rows.Count)
                End If

                ' Clear grid table styles.
                dataGrid.TableStyles.Clear()
                ' Give the table style the name of the source data table so that
                ' it is applied to that table.
                myTableStyle.MappingName = myDataTable.TableName

                ' Each special column has a single style object that is configured once in its
                ' branch of the loop below.
                Dim columnOpen As New FormattableCheckBoxColumn
                Dim columnMark As New FormattableCheckBoxColumn
                Dim myColumnTextbox As New FormattableTextBoxColumn
                Dim columnEmailId As New FormattableTextBoxColumn
                Dim colComments As New FormattableTextBoxColumn

                For i As Integer = 0 To myDataTable.Columns.Count - 1
                    currentColumn = New DataColumn

                    ' Index checks pick the column type by position, so the table's column order
                    ' must match: 0 and 5 are check boxes, 4 is email and 6 is comments.
                    If (i = 0) Then

                        currentColumn = myDataTable.Columns.Item(i)

                        columnOpen.HeaderText = currentColumn.Caption
                        columnOpen.MappingName = currentColumn.ColumnName
                        columnOpen.ReadOnly = False
                        columnOpen.NullValue = True
                        columnOpen.AllowNull = False
                        AddHandler columnOpen.SetCellFormat, AddressOf FormatGridRow

                        'Making Columnwidth
                        currentColumnWidth = graphics.MeasureString(columnOpen.HeaderText, dataGrid.Font).Width
                        ' Check-box columns are only as wide as their header text plus 4 pixels of
                        ' padding.
                        columnOpen.Width = currentColumnWidth + 4

                        myTableStyle.GridColumnStyles.Add(columnOpen)
                    ElseIf (i = 5) Then

                        currentColumn = myDataTable.Columns.Item(i)

                        columnMark.HeaderText = currentColumn.Caption
                        columnMark.MappingName = currentColumn.ColumnName
                        columnMark.ReadOnly = False
                        columnMark.NullValue = True
                        columnMark.AllowNull = False
                        AddHandler columnMark.SetCellFormat, AddressOf FormatGridRow

                        'Making Columnwidth
                        currentColumnWidth = graphics.MeasureString(columnMark.HeaderText, dataGrid.Font).Width
                        columnMark.Width = currentColumnWidth + 4

                        myTableStyle.GridColumnStyles.Add(columnMark)

                    ElseIf (i = 4) Then
                        ' A fixed sample string sets the email column width, so the width does not
                        ' depend on the data or the header.
                        dummystr = "jobseeker.applicant@mail.example"

                        currentColumn = myDataTable.Columns.Item(i)

                        columnEmailId = New FormattableTextBoxColumn()
                        columnEmailId.TextBox.Enabled = False

                        columnEmailId.HeaderText = currentColumn.Caption
                        columnEmailId.MappingName = currentColumn.ColumnName
                        AddHandler columnEmailId.SetCellFormat, AddressOf FormatGridRow

                        currentColumnWidth = graphics.MeasureString(columnEmailId.HeaderText, dataGrid.Font).Width
                        ' Only the sample string's width is applied. The header width measured on
                        ' the line above is not used for this column.
                        ActualHeaderHeight = graphics.MeasureString(dummystr, dataGrid.Font).Width

                        columnEmailId.Width = ActualHeaderHeight
                        myTableStyle.GridColumnStyles.Add(columnEmailId)

                    ElseIf (i = 6) Then

                        currentColumn = myDataTable.Columns.Item(i)
                        colComments.TextBox.Enabled = False
                        colComments.TextBox.Width = 100
                        colComments.TextBox.Multiline = True

                        colComments.HeaderText = currentColumn.Caption
                        colComments.MappingName = currentColumn.ColumnName
                        AddHandler colComments.SetCellFormat, AddressOf FormatGridRow
                        currentColumnWidth = graphics.MeasureString(colComments.HeaderText, dataGrid.Font).Width

                        ' Widens the comments column to the longest text in the scanned rows. For
                        ' example, a 60-pixel header and row texts of 40 and 150 pixels give 150 +
                        ' 4 = 154.
                        For currentRow = 0 To nRowsToScan - 1
                            myrow = myDataTable.Rows.Item(currentRow)

                            ' Rows whose comment text converts to an empty string are skipped, so
                            ' they cannot change the width.
                            If myrow.Item(currentColumn.ColumnName).ToString <> Nothing Then
                                currentRowWidth = graphics.MeasureString(myrow.ItemArray(i).ToString(), dataGrid.Font).Width
                                currentColumnWidth = Math.Max(currentColumnWidth, currentRowWidth)
                            End If
                        Next

                        colComments.Width = currentColumnWidth + 4
                        myTableStyle.GridColumnStyles.Add(colComments)

                    Else
                        ' Each remaining column gets its own new style object, keeps the default
                        ' width and cannot be edited.
                        myColumnTextbox = New FormattableTextBoxColumn()
                        currentColumn = myDataTable.Columns.Item(i)
                        myColumnTextbox.TextBox.Enabled = False

                        myColumnTextbox.ReadOnly = True
                        AddHandler myColumnTextbox.SetCellFormat, AddressOf FormatGridRow

                        myColumnTextbox.HeaderText = currentColumn.Caption
                        myColumnTextbox.MappingName = currentColumn.ColumnName
                        myTableStyle.GridColumnStyles.Add(myColumnTextbox)

                    End If
                Next

                myTableStyle.RowHeadersVisible = False

                myTableStyle.AllowSorting = False
                myTableStyle.GridLineColor = Color.Gray

                ' Adding the style applies it at once, because its MappingName matches the bound
                ' table's name.
                dataGrid.TableStyles.Add(myTableStyle)

            Catch ex As Exception
                ' Any failure while building the style is only shown to the user. The grid keeps
                ' whatever TableStyles state was reached before the error.
                MessageBox.Show(ex.Message)
            End Try
        Finally
            ' Runs after the inner Catch, so the measuring Graphics object is released whether or
            ' not building the style failed.
            graphics.dispose()
        End Try

        ' Sets the line color on DataGrid1 itself, not on the dataGrid parameter, and does so
        ' after the new style is added.
        DataGrid1.GridLineColor = Color.Black
    End Sub

    ''' <summary>
    ''' Shows only rows with RAWSCORE of 80 or more. The thresholds match the colour bands in
    ''' FormatGridRow.
    ''' </summary>
    Private Sub btnExcellent_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnExcellent.Click
        viewflag = "RAWSCORE > =80"

        Dim i As Integer

        Dim FilteringOb As SharedData = New SharedData()
        Dim objdataview As DataView = DataGrid1.DataSource
        FilteringOb.setview(objdataview)
        objdataview = FilteringOb.getdataview
        ' Assigning RowFilter replaces any earlier filter, so the buttons never stack their
        ' filters.
        objdataview.RowFilter = viewflag
        ' ROWCOUNT keeps the filtered row count. DataGrid1_KeyUp compares against it to ignore
        ' rows past the visible data.
        ROWCOUNT = objdataview.Count()
        DataGrid1.DataSource = objdataview

        ' Clears the check box in column 0 for every row the filter leaves visible.
        For i = ROWCOUNT - 1 To 0 Step -1
            DataGrid1.Item(i, 0) = False
        Next

    End Sub

    ''' <summary>
    ''' Filters to the 60–79 band, then follows the same steps as the Excellent button.
    ''' </summary>
    Private Sub btnGood_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnGood.Click
        viewflag = "RAWSCORE > =60 AND RAWSCORE < 80"

        Dim i As Integer


        Dim FilteringOb As SharedData = New SharedData()
        Dim objdataview As DataView = DataGrid1.DataSource
        FilteringOb.setview(objdataview)
        objdataview = FilteringOb.getdataview
        objdataview.RowFilter = viewflag
        ROWCOUNT = objdataview.Count()
        DataGrid1.DataSource = objdataview

        For i = ROWCOUNT - 1 To 0 Step -1
            DataGrid1.Item(i, 0) = False
        Next


    End Sub

    ''' <summary>
    ''' Filters to the 40–59 band, then follows the same steps as the Excellent button.
    ''' </summary>
    Private Sub btnAverage_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAverage.Click
        viewflag = "RAWSCORE > =40 AND RAWSCORE < 60"

        Dim i As Integer

        Dim FilteringOb As SharedData = New SharedData()
        Dim objdataview As DataView = DataGrid1.DataSource
        FilteringOb.setview(objdataview)
        objdataview = FilteringOb.getdataview
        objdataview.RowFilter = viewflag
        ROWCOUNT = objdataview.Count()
        DataGrid1.DataSource = objdataview

        For i = ROWCOUNT - 1 To 0 Step -1
            DataGrid1.Item(i, 0) = False
        Next

    End Sub

    ''' <summary>
    ''' Filters to scores below 40, then follows the same steps as the Excellent button.
    ''' </summary>
    Private Sub btnPoor_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnPoor.Click
        viewflag = "RAWSCORE  < 40"

        Dim i As Integer


        Dim FilteringOb As SharedData = New SharedData()
        Dim objdataview As DataView = DataGrid1.DataSource
        FilteringOb.setview(objdataview)
        objdataview = FilteringOb.getdataview
        objdataview.RowFilter = viewflag
        ROWCOUNT = objdataview.Count()
        DataGrid1.DataSource = objdataview

        For i = ROWCOUNT - 1 To 0 Step -1
            DataGrid1.Item(i, 0) = False
        Next

    End Sub

    ''' <summary>
    ''' The widest filter, which keeps any row with a non-negative RAWSCORE.
    ''' </summary>
    Private Sub btnAll_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAll.Click
        viewflag = "RAWSCORE >=0"

        Dim i As Integer


        Dim FilteringOb As SharedData = New SharedData()
        Dim objdataview As DataView = DataGrid1.DataSource
        FilteringOb.setview(objdataview)
        objdataview = FilteringOb.getdataview
        objdataview.RowFilter = viewflag
        ROWCOUNT = objdataview.Count()
        DataGrid1.DataSource = objdataview

        For i = ROWCOUNT - 1 To 0 Step -1
            DataGrid1.Item(i, 0) = False
        Next

    End Sub

    ''' <summary>
    ''' Opens an edit panel for the current cell after a key press. Columns 0 to 3 and 5 open
    ''' nothing. Column 6 opens the comments panel and column 4 the email panel.
    ''' </summary>
    Private Sub DataGrid1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGrid1.KeyUp
        Try
            COLNO = DataGrid1.CurrentCell.ColumnNumber
            ROWNO = DataGrid1.CurrentCell.RowNumber
            ' Scores and names in columns 1 to 3 are not editable here. Check-box column 0 is
            ' edited in the grid itself.
            If COLNO >= 1 And COLNO <= 3 Then Exit Sub
            If COLNO = 0 Then Exit Sub

            ' The grid is disabled while a panel is open, so focus stays in the panel's text box
            ' until the panel is closed.
            If COLNO = 6 Then
                'MOREINFO
                If ROWNO < ROWCOUNT Then
                    pnlComments.Visible = True
                    DataGrid1.Enabled = False
                    TextBox1.Text = DataGrid1.Item(ROWNO, COLNO).ToString
                    TextBox1.Focus()
                End If


            ElseIf COLNO = 4 Then

                ' Rows at or beyond ROWCOUNT lie past the filtered data, such as the grid's blank
                ' new-row line, and open no panel.
                If ROWNO < ROWCOUNT Then
                    pnlEmailIdEdit.Visible = True
                    DataGrid1.Enabled = False
                    txtEmailEditText.Text = DataGrid1.Item(ROWNO, COLNO).ToString
                    txtEmailEditText.Focus()
                End If
            End If

        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Closes the comments panel and rebuilds the table style with a full scan so the comments
    ''' column width follows the current text.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCancel.Click
        pnlComments.Visible = False
        DataGrid1.Enabled = True
        SizeColumnsToContent(DataGrid1, -1)

    End Sub

    ''' <summary>
    ''' Hides the save-search panel and clears the name typed into it.
    ''' </summary>
    Private Sub btncancelsearch_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btncancelsearch.Click
        pnlSAveSearch.Visible = False
        txtSearchName.Text = ""
    End Sub

    ''' <summary>
    ''' Adds one typed keyword to the list unless it is already there. The duplicate check ignores
    ''' case and surrounding spaces.
    ''' </summary>
    Private Sub btnAddToList_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAddToList.Click

        If TXTKEYWORDMONSTER.Text = "" Then
            MessageBox.Show("PLEASE ENTER A KEYWORD IN THE RIGHT TEXTBOX", "NO KEYWORD TYPED", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        Dim searchstring As String
        Dim i As Integer

        ' The new keyword is stored upper-cased and trimmed. Existing items are copied below with
        ' trimming only.
        searchstring = TXTKEYWORDMONSTER.Text.ToUpper.Trim

        For i = 0 To ListBox2.Items.Count - 1
            If searchstring.ToString.ToUpper.Trim = ListBox2.Items.Item(i).ToString.ToUpper.Trim Then

                MessageBox.Show("KEYWORD IS ALREADY PRESENT IN THE LIST", "KEYWORD ALREADY PRESENT", MessageBoxButtons.OK, MessageBoxIcon.Warning)

                Exit Sub
            End If

        Next

        Dim tempar As ArrayList
        tempar = New ArrayList

        ' The list is rebuilt from its current items plus the new one, because the list box is
        ' bound through DataSource and is not filled item by item.
        For i = 0 To ListBox2.Items.Count - 1

            tempar.Add(ListBox2.Items.Item(i).ToString.Trim)

        Next

        tempar.Add(searchstring)

        'SORT THE ARRAYLIST. SORTER IS A METHOD OF THIS CLASS

        Dim newtemparraylist As ArrayList

        ' SORTER empties tempar while building its result, so only the returned list may be used
        ' afterwards.
        newtemparraylist = SORTER(tempar)
        ListBox2.DataSource = newtemparraylist

        TXTKEYWORDMONSTER.Text = ""

    End Sub

    ''' <summary>
    ''' Orders strings by trimmed length, longest first. Each pass moves the first longest remaining
    ''' item from A to B, so items of equal length keep their input order. A is left empty. For
    ''' example, AB, ABCD, XY comes out as ABCD, AB, XY.
    ''' </summary>
    Public Function SORTER(ByVal A As ArrayList) As ArrayList


        Dim B As New ArrayList
        Dim temp As String
        Dim i As Integer
        Dim j As Integer
        Dim maxlenght As Integer = 0

        Try

' The label and the GoTo at the end form the outer loop. It repeats until every item has been
' moved, so the work is quadratic in the list size.
repeatthissortingrituals:
            For i = 0 To A.Count - 1

                temp = A.Item(i).ToString.Trim

                ' The strict greater-than keeps the first item of a given length. If every
                ' remaining string is empty, j stays 0 and the first item is taken.
                If Len(temp) > maxlenght Then
                    maxlenght = Len(temp)
                    j = i
                End If

            Next

            B.Add(A.Item(j))

            A.RemoveAt(j)

            ' Both values are reset so the next pass scans again from the first remaining item.
            j = 0
            maxlenght = 0

            If A.Count <> 0 Then GoTo repeatthissortingrituals

            SORTER = B


        Catch
            B.Add(A.Item(0))
            SORTER = B
        End Try

    End Function


    ''' <summary>
    ''' Reads every row of the worksheet named Sheet1 in the given .xls file through the OLE DB
    ''' provider. If the file cannot be read, an empty DataSet with no tables is returned, and
    ''' callers treat zero tables as invalid input.
    ''' </summary>
    Function Importexceldataset(ByVal PrmPathExcelFile As String) As DataSet

        Dim connection As OleDbConnection
        Dim objadapter As OleDbDataAdapter
        Dim Datasetobj As New DataSet


        Try
            connection = New OleDbConnection("provider=Microsoft.Jet.OLEDB.4.0; data source='" + PrmPathExcelFile + " '; Extended Properties=Excel 8.0;")

            '3. Create DataAdapter
            objadapter = New OleDbDataAdapter("select * from [Sheet1$]", connection)

            '4. Fill DataSet
            Datasetobj = New DataSet

            ' Fill opens the closed connection by itself for the query and closes it again.
            objadapter.Fill(Datasetobj)
            Importexceldataset = Datasetobj
            connection.Close()
        Catch ex As Exception
            If connection IsNot Nothing Then connection.Close()
            ' On error the DataSet created at the start is returned, usually with no tables,
            ' instead of an exception being thrown.
            Importexceldataset = Datasetobj
        End Try

    End Function

    ''' <summary>
    ''' Imports keywords from the first column of a chosen sheet. The user then decides whether to
    ''' merge them into the current list or replace it.
    ''' </summary>
    Private Sub btnImportListToExcel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnImportListToExcel.Click
        Dim excelpath As String
        Dim dialogexcel As OpenFileDialog
        dialogexcel = New OpenFileDialog()
        dialogexcel.Filter = "Excel files (*.xls)|*.xls"
        dialogexcel.Title = "PLEASE SELECT THE EXCEL FILE FROM WHERE YOU WANT TO IMPORT"
        dialogexcel.ShowDialog()

        ' A cancelled dialog leaves FileName empty, so nothing is imported.
        If dialogexcel.FileName <> "" Then
            excelpath = dialogexcel.FileName


            Dim mydatatset As DataSet = Importexceldataset(excelpath)

            If mydatatset.Tables.Count = 0 Then
                MessageBox.Show("EXCEL FILE/WORKSHEET NOT VALID", "EXCEL FILE", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If

            Dim myarr As New ArrayList
            Dim i As Integer

            ' Null cells are skipped. Every other value is upper-cased and trimmed before use.
            For i = 0 To mydatatset.Tables(0).Rows.Count - 1

                If Not IsDBNull(mydatatset.Tables(0).Rows(i).Item(0)) Then
                    myarr.Add(mydatatset.Tables(0).Rows(i).Item(0).ToString.ToUpper.Trim)
                End If

            Next

            Dim oresult As DialogResult

            oresult = MessageBox.Show("do you want to add to the existing keywords", "Decision", MessageBoxButtons.YesNo, MessageBoxIcon.Question)

            If oresult = DialogResult.Yes Then
                'to add to existing
                Dim newarr As New ArrayList

                For i = 0 To ListBox2.Items.Count - 1
                    newarr.Add(ListBox2.Items.Item(i).ToString.ToUpper.Trim)
                Next


                Dim flag As Integer


                For i = 0 To myarr.Count - 1

                    flag = 0


                    Dim K As Integer

                    ' Skips file keywords already in the list, ignoring case and surrounding
                    ' spaces. Repeats within the file itself are removed later by
                    ' removeDuplicates.
                    For K = 0 To ListBox2.Items.Count - 1
                        If CStr(ListBox2.Items.Item(K)).ToUpper.Trim = myarr.Item(i).ToString.Trim.ToUpper Then

                            flag = 1
                            Exit For
                        End If
                    Next

                    If flag = 0 Then
                        newarr.Add(myarr.Item(i).ToString.Trim.ToUpper)
                    End If


                Next

                'sort the new arraylist and make it the datasource for the listbox

                If newarr.Count = 0 Then
                    MessageBox.Show("EXCEL FILE/WORKSHEET NOT VALID", "EXCEL FILE", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Sub
                End If

                ' Duplicates are removed after merging, then SORTER orders by length.
                ' removeDuplicates sorts alphabetically first, so keywords of equal length stay in
                ' alphabetical order: BB, A, CC becomes BB, CC, A.
                newarr = removeDuplicates(newarr)

                ListBox2.DataSource = SORTER(newarr)


            Else
                'to add to a new list
                If myarr.Count = 0 Then
                    MessageBox.Show("EXCEL FILE/WORKSHEET NOT VALID", "EXCEL FILE", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Sub
                End If

                ' Choosing No replaces the whole list with the de-duplicated keywords from the
                ' file.
                myarr = removeDuplicates(myarr)

                ListBox2.DataSource = SORTER(myarr)

            End If


        End If

    End Sub

    ''' <summary>
    ''' Sorts the list in place and then removes adjacent equal strings, so matching is
    ''' case-sensitive. It walks from the end so each removal cannot shift entries still to be
    ''' checked. For example, B, A, B becomes A, B, B and then A, B.
    ''' </summary>
    Private Function removeDuplicates(ByVal arr As ArrayList) As ArrayList

        Dim Count As Integer
        Dim index As Integer

        arr.Sort()
        Count = arr.Count

        For index = Count - 1 To 1 Step -1

            ' After sorting, equal strings sit next to each other, so comparing neighbours finds
            ' every repeat.
            If arr(index).ToString = arr(index - 1).ToString Then
                arr.RemoveAt(index)
            End If
        Next

        removeDuplicates = arr

    End Function

    ''' <summary>
    ''' Writes the current keyword list, upper-cased and trimmed, to a new Excel file chosen by the
    ''' user.
    ''' </summary>
    Private Sub btnExportListToExcel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnExportListToExcel.Click

        If ListBox2.Items.Count = 0 Then
            MessageBox.Show("PLEASE SELECT SOME KEYWORDS THAT YOU WANT TO TRANSFER TO EXCEL", "NO KEYWORDS", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        Dim bringlist As New ArrayList
        Dim keywordExport As GENERATE_EXCEL_KEYWORDS_EXPORT
        Dim i As Integer

        For i = 0 To ListBox2.Items.Count - 1
            bringlist.Add(ListBox2.Items.Item(i).ToString.ToUpper.Trim)
        Next

        Dim savefile As New SaveFileDialog()
        savefile.Filter = "Excel files (*.xls)|*.xls"
        savefile.Title = "PLEASE ENTER THE EXCEL FILENAME THAT YOU WANT TO CREATE"
        savefile.ShowDialog()

        Dim excelfilename As String
        excelfilename = savefile.FileName

        ' An empty file name means the save dialog was cancelled, so nothing is written.
        If excelfilename <> "" Then
            keywordExport = New GENERATE_EXCEL_KEYWORDS_EXPORT
            keywordExport.GENERATE_EXCEL(bringlist, FUNCTIONNM, excelfilename)
        End If

    End Sub

End Class
