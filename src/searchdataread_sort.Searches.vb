' Lists stored searches in DataGrid1, shows the scored records of one ticked search in DataGrid2,
' and opens the file named by a ticked record. The form load and btnConsultant_Click fill
' DataGrid1 and add a Boolean CHECK column to it. They also set DGOFFLINECOUNT, which bounds the
' row loops in DATAGRID1_MouseUp and btngetdata_Click. btngetdata_Click reads the ticked search's
' XML into DataGrid2 and sets ROWCOUNT, which btnopen_Click then uses to scan DataGrid2.
' SizeColumnsToContent builds the DataGrid1 column layout each time that grid is rebound.
Option Strict Off
Option Explicit On 
Imports VB = Microsoft.VisualBasic
Imports System
Imports System.IO
Imports System.Data
Imports System.Data.SqlClient


Partial Public Class searchdataread_sort
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Fills the two function lists, then binds every stored search to DataGrid1 with an unticked
    ''' CHECK column added to each row.
    ''' </summary>
    Private Sub searchdataread_sort_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim toolTip1 As New System.Windows.Forms.ToolTip

        toolTip1.AutoPopDelay = 25000
        toolTip1.InitialDelay = 0
        'Set up the ToolTip text for the Object.
        Dim buttonXLS As String
        buttonXLS = createTooltipgetIntoExcel()
        toolTip1.SetToolTip(btnexcel, buttonXLS)
        buttonXLS = createTooltipSaveSearch()
        toolTip1.SetToolTip(btnupdatesearch, buttonXLS)

        PNLCOMMENT.Visible = False
        pnlSAveSearch.Visible = False
        pnlEmailIdEdit.Visible = False

        Dim dsitems As DataSet

        Dim MYCNT As Integer
        dsitems = objdbfunctions.GETFUNCTIONLIST()

        ' Each list starts with a placeholder item whose data is 0; btnConsultant_Click rejects
        ' this item by its text, not by its data.
        lstNonIT.Items.Add(New MyList("[SELECT ONE]", 0))
        lstIT.Items.Add(New MyList("[SELECT ONE]", 0))
        For MYCNT = 0 To dsitems.Tables(0).Rows.Count - 1 Step 1

            ' Ids below 100 go to lstNonIT and the rest to lstIT, so an id of 42 lands in lstNonIT
            ' and 150 lands in lstIT.
            If CInt(dsitems.Tables(0).Rows(MYCNT).Item("FUNCTIONID")) < 100 Then
                lstNonIT.Items.Add(New MyList(dsitems.Tables(0).Rows(MYCNT).Item("FUNCTIONNM"), CType(dsitems.Tables(0).Rows(MYCNT).Item("FUNCTIONID"), Integer)))
            Else
                lstIT.Items.Add(New MyList(dsitems.Tables(0).Rows(MYCNT).Item("FUNCTIONNM"), CType(dsitems.Tables(0).Rows(MYCNT).Item("FUNCTIONID"), Integer)))
            End If
        Next MYCNT
        ' Both lists start hidden, and btnConsultant_Click only reads a list while it is visible.
        lstNonIT.Visible = False
        lstIT.Visible = False

        Dim ds As DataSet = SQLFN.SEARCHDATA_SELECT_ALL()

        Dim DC As New DataColumn

        DC.DataType = System.Type.GetType("System.Boolean")
        DC.ColumnName = "CHECK"
        DC.Caption = "CHECK"
        DC.ReadOnly = False
        DC.Unique = False
        DC.AllowDBNull = False
        ds.Tables(0).Columns.Add(DC)

        For MYCNT = 0 To ds.Tables(0).Rows.Count - 1 Step 1
            ds.Tables(0).Rows(MYCNT).Item(3) = False

        Next MYCNT
        DataGrid1.DataSource = ds.Tables(0)
        ' The row loops over DataGrid1 stop at this count, so it must be reset whenever DataGrid1
        ' gets a new source.
        DGOFFLINECOUNT = ds.Tables(0).Rows.Count
        ' Passing -1 makes the width scan cover every row.
        SizeColumnsToContent(DataGrid1, -1)

        lstSearchname.Visible = False

    End Sub

    ''' <summary>
    ''' Replaces the grid's table styles with one style whose widths come from measured text. Column
    ''' 3 becomes a checkbox sized to its header, and column 1 gets a fixed width from a sample
    ''' string. Columns 2 and above 3 are sized to the widest of the header and the scanned cells,
    ''' plus 4 pixels.
    ''' </summary>
    Public Sub SizeColumnsToContent(ByVal dataGrid As DataGrid, ByVal nRowsToScan As Integer)

        ' Gert a Graphics object for measuring strings
        Dim graphics As Object = dataGrid.CreateGraphics
        Dim TableStyle As New DataGridTableStyle

        Try
            Dim numColumns As Integer, nWidth As Integer
            Dim nNewWidth As Integer, nRow As Integer
            Dim PixWidth As Integer

            Dim thisColumn As DataColumn
            Dim thisRow As DataRow

            ' The grid must be bound directly to a DataTable; any other source makes this cast
            ' fail, and the Catch then shows the message.
            Dim dt As DataTable = dataGrid.DataSource

            ' A count of 10 on a 4-row table is clamped to 4, so the row loops never index past
            ' the end.
            If -1 = nRowsToScan Then
                nRowsToScan = dt.Rows.Count
            Else
                nRowsToScan = Math.Min(nRowsToScan, dt.Rows.Count)
            End If

            dataGrid.TableStyles.Clear()
            ' The style applies only when its MappingName equals the bound table's name.
            TableStyle.MappingName = dt.TableName
            Dim TextCol As New DataGridTextBoxColumn
            Dim dbct As New DataGridTextBoxColumn
            Dim dbctt As New DataGridTextBoxColumn
            Dim chkbx As New DataGridBoolColumn
            For numColumns = 0 To dt.Columns.Count - 1 Step 1
                thisColumn = New DataColumn()

                ' Column 3 is the CHECK column added by the callers; its width comes from the
                ' header text alone.
                If numColumns = 3 Then
                    thisColumn = dt.Columns(numColumns)
                    chkbx = New FormattableCheckBoxColumn
                    chkbx.HeaderText = thisColumn.Caption

                    chkbx.MappingName = thisColumn.ColumnName

                    'Set the default value at which the new value of the row will be added
                    'You can set the default value as you wish
                    chkbx.ReadOnly = False
                    chkbx.NullValue = True
                    chkbx.AllowNull = False
                    nWidth = graphics.MeasureString(chkbx.HeaderText, dataGrid.Font).Width
                    chkbx.Width = nWidth + 4
                    TableStyle.GridColumnStyles.Add(chkbx)
                ElseIf numColumns = 2 Then
                    ' Column 2 is sized to the wider of its header and the longest non-empty cell
                    ' text among the scanned rows.
                    thisColumn = dt.Columns(numColumns)
                    'Create a textbox column
                    dbct = New DataGridTextBoxColumn
                    dbct.TextBox.Enabled = True
                    dbct.HeaderText = thisColumn.Caption

                    dbct.MappingName = thisColumn.ColumnName
                    nWidth = graphics.MeasureString(dbct.HeaderText, dataGrid.Font).Width
                    'Increment the count over every row of the datatable. 
                    For nRow = 0 To nRowsToScan - 1 Step 1
                        thisRow = dt.Rows(nRow)
                        If thisRow(thisColumn.ColumnName).ToString <> Nothing Then
                            nNewWidth = graphics.MeasureString(thisRow.ItemArray(numColumns).ToString, dataGrid.Font).Width

                            nWidth = Math.Max(nWidth, nNewWidth)
                        End If

                    Next nRow

                    dbct.Width = nWidth + 4

                    TableStyle.GridColumnStyles.Add(dbct)
                ElseIf numColumns = 1 Then
                    ' Column 1's width is fixed to the measured width of this sample text,
                    ' whatever the rows hold.
                    Dim widestFunctionName As String = "   Hospitality / Tourism / Airline / Travel"
                    thisColumn = dt.Columns(numColumns)

                    dbctt.TextBox.Enabled = True
                    dbctt.HeaderText = thisColumn.Caption

                    dbctt.MappingName = thisColumn.ColumnName
                    nWidth = graphics.MeasureString(dbctt.HeaderText, dataGrid.Font).Width
                    PixWidth = graphics.MeasureString(widestFunctionName, dataGrid.Font).Width

                    dbctt.Width = PixWidth
                    TableStyle.GridColumnStyles.Add(dbctt)

                Else
                    ' Every other column is sized to the wider of its header and the longest text
                    ' among the scanned rows.
                    thisColumn = dt.Columns(numColumns)
                    'Create a textbox column
                    TextCol = New DataGridTextBoxColumn
                    TextCol.TextBox.Enabled = True
                    TextCol.HeaderText = thisColumn.Caption

                    TextCol.MappingName = thisColumn.ColumnName
                    nWidth = graphics.MeasureString(TextCol.HeaderText, dataGrid.Font).Width
                    'Increment the count over every row of the datatable. 
                    For nRow = 0 To nRowsToScan - 1 Step 1
                        thisRow = dt.Rows(nRow)
                        nNewWidth = graphics.MeasureString(thisRow.ItemArray(numColumns).ToString, dataGrid.Font).Width
                        nWidth = Math.Max(nWidth, nNewWidth)
                    Next nRow

                    TextCol.Width = nWidth + 4
                    TableStyle.GridColumnStyles.Add(TextCol)
                End If
            Next numColumns

            TableStyle.RowHeadersVisible = False
            TableStyle.GridLineColor = Drawing.Color.Gray

            dataGrid.TableStyles.Add(TableStyle)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            ' Disposes the Graphics from CreateGraphics on every path, including the error path.
            graphics.dispose()
        End Try
    End Sub

    ''' <summary>
    ''' When the current cell is in the CHECK column, counts the ticked rows and, if there are any,
    ''' unticks the first one in row order. For example, with rows 2 and 5 ticked, row 2 is cleared
    ''' and row 5 stays ticked; with only one row ticked, that row is cleared. Any exception is
    ''' ignored.
    ''' </summary>
    Private Sub DATAGRID1_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DataGrid1.MouseUp
        Try

            Dim I As Integer
            Dim J As Integer
            Dim MYCOL As Integer
            Dim MYROW As Integer
            Dim CHKCOUNTERCHECKED As Integer

            Dim MYOCOUNTER As Short
            MYCOL = DataGrid1.CurrentCell.ColumnNumber
            MYROW = DataGrid1.CurrentCell.RowNumber
            If MYCOL = 3 Then
                CHKCOUNTERCHECKED = 0
                For I = 0 To DGOFFLINECOUNT - 1 Step 1
                    If DataGrid1.Item(I, 3) = True Then
                        CHKCOUNTERCHECKED = CHKCOUNTERCHECKED + 1
                    End If
                Next I
                If CHKCOUNTERCHECKED > 0 Then
                    MYOCOUNTER = 0
                    For J = 0 To DGOFFLINECOUNT - 1 Step 1

                        If DataGrid1.Item(J, 3) = True Then
                            MYOCOUNTER = MYOCOUNTER + 1
                            If MYOCOUNTER = 1 Then
                                DataGrid1.Item(J, 3) = False
                            End If
                        End If

                    Next J
                End If
            End If
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Works only when exactly one search row is ticked. It loads that search's stored XML, copies
    ''' each record into a typed table, and shows the records in DataGrid2 ordered by RAWSCORE from
    ''' high to low.
    ''' </summary>
    Private Sub btngetdata_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btngetdata.Click
        Dim MYCOUNTER As Integer = 0
        Dim I As Integer
        Dim CHKVALUE As Boolean
        Dim CHKVALUE1 As Boolean
        For I = 0 To DGOFFLINECOUNT - 1 Step 1
            CHKVALUE = DataGrid1.Item(I, 3)
            If CHKVALUE = True Then
                MYCOUNTER = MYCOUNTER + 1
            End If
        Next I
        ' With zero or several rows ticked, the details group is hidden and a warning is shown
        ' instead.
        If MYCOUNTER = 1 Then
            For I = 0 To DGOFFLINECOUNT - 1 Step 1
                CHKVALUE1 = DataGrid1.Item(I, 3)
                If CHKVALUE1 = True Then
                    ' Column 1 of the row holds the function name, and column 0 holds the search
                    ' id used to fetch the stored details.
                    FUNCTIONNM = DataGrid1.Item(I, 1)
                    Dim objdbfunctions As New DBFUNCTIONS

                    FIDHIGH = objdbfunctions.GETFUNCTIONID_BYFUNCTIONNM(FUNCTIONNM)

                    Dim dsdetails As New DataSet
                    Dim RESULT As String

                    SEARCHID = DataGrid1.Item(I, 0)
                    dsdetails = objdbfunctions.SEARCHDATA_SELECT_SPECIFIC(SEARCHID)
                    ' The whole result set is stored as XML text in the first cell of the first
                    ' returned row.
                    RESULT = dsdetails.Tables(0).Rows(0).Item(0).ToString().Trim()
                    ' Inserts an OPEN element before each SNO element so every record gains that
                    ' field. For example, "<SNO>1</SNO>" becomes "<OPEN>false</OPEN>", a line
                    ' feed, then "<SNO>1</SNO>".
                    RESULT = RESULT.Replace("<SNO>", "<OPEN>false</OPEN>" & Chr(10) & "<SNO>")
                    Dim SReader As System.IO.StringReader
                    SReader = New System.IO.StringReader(RESULT)
                    Dim myds As New DataSet
                    myds.ReadXml(SReader)
                    Dim SECONDDS As New DataSet
                    Dim kcnt As Integer
                    Dim dt As DataTable
                    ' Each field is converted to the type of the matching column in the table from
                    ' getresumeDatatable. A record whose element is missing or cannot be converted
                    ' makes the conversion throw.
                    dt = getresumeDatatable()

                    Dim dr As DataRow
                    For kcnt = 0 To myds.Tables(0).Rows.Count - 1
                        dr = dt.NewRow()

                        dr("OPEN") = CType(myds.Tables(0).Rows(kcnt).Item("OPEN"), Boolean)
                        dr("SNO") = CType(myds.Tables(0).Rows(kcnt).Item("SNO"), Integer)
                        dr("EMAIL") = CType(myds.Tables(0).Rows(kcnt).Item("EMAIL"), String)
                        dr("FILENAME") = CType(myds.Tables(0).Rows(kcnt).Item("FILENAME"), String)
                        dr("RAWSCORE") = CType(myds.Tables(0).Rows(kcnt).Item("RAWSCORE"), Integer)
                        dr("MARK") = CType(myds.Tables(0).Rows(kcnt).Item("MARK"), Boolean)
                        dr("COMMENT") = CType(myds.Tables(0).Rows(kcnt).Item("COMMENT"), String)

                        'Now add this row to table objdatatable.
                        dt.Rows.Add(dr)
                        dr = Nothing

                    Next kcnt
                    SECONDDS.Tables.Add(dt)
                    DATASETCOUNTER = SECONDDS.Tables(0).Rows.Count
                    ' ROWCOUNT bounds btnopen_Click's scan of DataGrid2, so it must match the rows
                    ' just bound.
                    ROWCOUNT = DATASETCOUNTER
                    ' With no records, DataGrid2 and the details group are left as they were.
                    If DATASETCOUNTER = 0 Then

                    Else
                        ' With raw scores of 40, 75 and 60, the view lists them as 75, 60 and 40.
                        ' Row indexes in DataGrid2 follow this sorted order.
                        Dim dv As DataView = New DataView()
                        dv.Table = SECONDDS.Tables(0)
                        ' Sorts by raw score in descending order
                        dv.Sort = "RAWSCORE DESC"

                        DataGrid2.DataSource = dv
                        SizeColumnsToContentRESUME(DataGrid2, -1)
                        grpresumedetails.Visible = True
                    End If

                End If
            Next I
        Else
            grpresumedetails.Visible = False
            MessageBox.Show("PLEASE SELECT A SEARCH", "NO SEARCH SELECTED", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If
    End Sub


    ''' <summary>
    ''' Builds the filter from the visible list, the saved-search option and the period buttons,
    ''' runs the query, and rebinds DataGrid1 with only the CHECK column editable.
    ''' </summary>
    Private Sub btnConsultant_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConsultant.Click
        grpresumedetails.Visible = False
        Dim MYFID As Integer = 0
        Dim I As Integer
        Dim MYMARK As String = "NO"
        ' If both lists are visible, the lstIT block runs second and its id and name replace
        ' these. A visible list with empty text leaves MYFID at 0.
        If lstNonIT.Visible = True Then
            If lstNonIT.Text.Trim() <> "" Then
                If lstNonIT.Text.Trim() <> "[SELECT ONE]" Then
                    MYFID = lstNonIT.Items(lstNonIT.SelectedIndex).ITEMDATA
                    FUNCTIONNM = lstNonIT.Text.Trim()

                Else
                    MessageBox.Show("Please select function")
                    GRPSerachdetails.Visible = False

                    Exit Sub
                End If
            End If
        End If
        If lstIT.Visible = True Then
            If lstIT.Text.Trim() <> "" Then
                If lstIT.Text.Trim() <> "[SELECT ONE]" Then
                    MYFID = lstIT.Items(lstIT.SelectedIndex).ITEMDATA
                    FUNCTIONNM = lstIT.Text.Trim()
                Else
                    MessageBox.Show("Please select skill")
                    GRPSerachdetails.Visible = False

                    Exit Sub
                End If
            End If
        End If
        If RDBSAVED.Checked = True Then
            MYMARK = "YES"
        End If
        ' The period value is 900 for all, 90, 180 or 365. A later checked button overwrites an
        ' earlier one, and with none checked the value stays 0.
        Dim MYMONTH As Integer

        If rdball.Checked = True Then
            MYMONTH = 900
        End If
        If rdb3mn.Checked = True Then
            MYMONTH = 90
        End If
        If rdb6mn.Checked = True Then

            MYMONTH = 180
        End If
        If rdb12mn.Checked = True Then

            MYMONTH = 365
        End If
        Dim SEARCHNAME As String
        SEARCHNAME = ""

        ' A search name is passed only when saved searches are requested and a name has been
        ' entered.
        If RDBSAVED.Checked = True Then
            If Not lstSearchname.Text = "" Then
                SEARCHNAME = lstSearchname.Text.Trim()
            End If
        End If

        Dim DS As DataSet = objdbfunctions.SEARCHDATA_SELECT_PARAMETER(MYMONTH, MYFID, MYMARK, SEARCHNAME)

        Dim DC As New DataColumn
        Dim DTCOLUMN As DataColumn

        DC.DataType = System.Type.GetType("System.Boolean")
        DC.ColumnName = "CHECK"
        DC.Caption = "CHECK"
        DC.ReadOnly = False
        DC.Unique = False
        DC.AllowDBNull = False
        DS.Tables(0).Columns.Add(DC)
        Dim MYCNT As Integer

        For MYCNT = 0 To DS.Tables(0).Rows.Count - 1 Step 1
            ' Index 3 is the CHECK column only if the query returns three columns, as in the load
            ' handler.
            DS.Tables(0).Rows(MYCNT).Item(3) = False
        Next MYCNT

        ' Marks every column except CHECK read-only, so only the tick box can be edited in the
        ' grid.
        For I = 0 To DS.Tables(0).Columns.Count - 1 Step 1
            If I <> 3 Then
                DTCOLUMN = DS.Tables(0).Columns(I)
                DTCOLUMN.ReadOnly = True
            End If

        Next I

        ' On an empty result, DataGrid1 keeps its previous source, but the count drops to 0, so
        ' the mouse-up and get-data loops then scan no rows.
        DGOFFLINECOUNT = DS.Tables(0).Rows.Count

        If DGOFFLINECOUNT <> 0 Then
            DataGrid1.DataSource = DS.Tables(0)
            SizeColumnsToContent(DataGrid1, -1)
            GRPSerachdetails.Visible = True
        Else
            GRPSerachdetails.Visible = False
            MessageBox.Show("NO RESULTS FOUND", "NO DATA", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If

    End Sub

    ''' <summary>
    ''' Opens the file named by a ticked DataGrid2 record and chooses the program by the file
    ''' extension.
    ''' </summary>
    Private Sub btnopen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnopen.Click
        Dim I As Integer
        Dim J As Integer
        Dim MYCOUNTER As Integer = 0
        ' J ends at the last ticked row, so when several rows are ticked only the lowest one in
        ' the sorted grid is opened.
        For I = 0 To ROWCOUNT - 1 Step 1
            If DataGrid2.Item(I, 0) = True Then
                MYCOUNTER = MYCOUNTER + 1
                J = I
            End If
        Next I
        Dim FILENAME As String
        Dim extension As String
        Dim NAMEARRAY() As String
        Dim MYSIZE As Integer


        If MYCOUNTER > 0 Then
            If DataGrid2.Item(J, 0) = True Then
                ' Column 3 of DataGrid2 is read as a full file path.
                FILENAME = DataGrid2.Item(J, 3)
                If (File.Exists(FILENAME)) Then
                    NAMEARRAY = Nothing

                    ' The extension is the text after the last dot, upper-cased and trimmed, so
                    ' "C:\cv\a.b.doc" gives "DOC". Extensions other than the five handled below
                    ' open nothing and show no message.
                    NAMEARRAY = FILENAME.Split(".")
                    MYSIZE = NAMEARRAY.Length - 1
                    extension = NAMEARRAY(MYSIZE).ToUpper().Trim()
                    If extension = "DOC" Then
                        Try
                            ' A bare path is handed to the shell, which opens it with the program
                            ' registered for its file type.
                            System.Diagnostics.Process.Start(FILENAME)
                        Catch ex As Exception
                            MessageBox.Show("FILE NOT FOUND", "CAN'T OPEN", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        End Try

                    End If
                    If extension = "TXT" Then
                        Try
                            ' The path is wrapped in quotes so that spaces in it reach Notepad as
                            ' a single argument.
                            System.Diagnostics.Process.Start("NOTEPAD.exe", """" & FILENAME & """")
                        Catch ex As Exception
                            MessageBox.Show("FILE NOT FOUND", "CAN'T OPEN", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        End Try

                    End If
                    If extension = "HTML" Then
                        Try
                            System.Diagnostics.Process.Start("IEXPLORE.exe", """" & FILENAME & """")
                        Catch ex As Exception
                            MessageBox.Show("FILE NOT FOUND", "CAN'T OPEN", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        End Try

                    End If
                    If extension = "HTM" Then
                        Try
                            System.Diagnostics.Process.Start("IEXPLORE.exe", """" & FILENAME & """")
                        Catch ex As Exception
                            MessageBox.Show("FILE NOT FOUND", "CAN'T OPEN", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        End Try

                    End If
                    If extension = "RTF" Then
                        Try
                            System.Diagnostics.Process.Start(FILENAME)
                        Catch ex As Exception
                            MessageBox.Show("FILE NOT FOUND", "CAN'T OPEN", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        End Try

                    End If

                Else
                    ' Shown when the path does not exist, before any program is started.
                    MessageBox.Show("FILE NOT FOUND", "CAN'T OPEN", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                End If
            End If
        Else
            MessageBox.Show("PLEASE SELECT ONE RESUME", "RESUME NOT SELECTED", MessageBoxButtons.OK, MessageBoxIcon.Warning)

        End If

    End Sub

End Class
