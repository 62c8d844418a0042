' The form lists saved search records in a grid with an added tick column, lets the user narrow
' them by function list, period, saved name or cut-off date, deletes the ticked rows and then
' compacts the Access database file. On load, the two function lists are filled and every record
' is shown. DECIDEINT records which view was built last, so loadgrid can rebuild the same view
' after a delete. DATASETCOUNTER holds the row count of the last query and limits every loop over
' grid cells. Option Strict Off allows the late-bound calls used throughout, such as MeasureString
' on an Object, ITEMDATA and the COM engine.
Option Strict Off
Option Explicit On 
Imports System
Imports System.Drawing
Imports System.Collections
Imports System.ComponentModel
Imports System.Data
Imports System.Data.SqlClient
Imports System.Diagnostics
Imports System.Windows.Forms
Imports System.IO
Imports System.Drawing.Color
Imports System.Reflection

Public Class compact_database

    ''' <summary>
    ''' Every query and delete goes through this one DBFUNCTIONS instance.
    ''' </summary>
    Private objdbfunctions As New DBFUNCTIONS
    ''' <summary>
    ''' Row count of the most recent query result. Button2, Button4 and Button5 treat it as the
    ''' number of grid rows, so it is reset each time a query runs.
    ''' </summary>
    Private DATASETCOUNTER As Integer
    ''' <summary>
    ''' Set to "DELETE" just before the refresh that follows a delete, so an empty result then
    ''' clears the flag quietly instead of showing NO DATA. Any refresh that finds rows also clears
    ''' it.
    ''' </summary>
    Private STRDELETEDECISION As String
    ''' <summary>
    ''' Selects the view: 0 shows all records, 1 is the filter from btnConsultant and 2 is the date
    ''' filter from Button3. It is declared without a type, so it is an Object, and the comparisons
    ''' with numbers still work under Option Strict Off.
    ''' </summary>
    Private DECIDEINT = 0

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' The lists are filled before the grid. DECIDEINT is still 0 at that point, so loadgrid shows
    ''' every record.
    ''' </summary>
    Private Sub compact_database_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load


        LOADPRIMARYDATA()
        loadgrid(Me, e)


    End Sub

    Private Sub LOADPRIMARYDATA()


        'HIDE 
        lstSearchname.Visible = False


        'COMBO LOAD
        Dim DSCOMBO As DataSet = objdbfunctions.GETFUNCTIONLIST()
        ' Each list starts with a "[SELECT ONE]" entry at index 0 with value 0. btnConsultant
        ' rejects that entry, and the tick-box handlers select it when they show a list.
        lstNonIT.Items.Add(New MyList("[SELECT ONE]", 0))
        lstIT.Items.Add(New MyList("[SELECT ONE]", 0))


        For tcnt As Integer = 0 To DSCOMBO.Tables(0).Rows.Count - 1

            ' IDs below 100 go to the non-IT list and 100 or more to the IT list. For example, 42
            ' goes to lstNonIT and 100 goes to lstIT.
            If CInt(DSCOMBO.Tables(0).Rows(tcnt).Item("FUNCTIONID")) < 100 Then

                lstNonIT.Items.Add(New MyList(DSCOMBO.Tables(0).Rows(tcnt).Item("FUNCTIONNM"), CInt(DSCOMBO.Tables(0).Rows(tcnt).Item("FUNCTIONID"))))

            Else

                lstIT.Items.Add(New MyList(DSCOMBO.Tables(0).Rows(tcnt).Item("FUNCTIONNM"), CInt(DSCOMBO.Tables(0).Rows(tcnt).Item("FUNCTIONID"))))

            End If

        Next


        ' Both lists stay hidden until CHKNONIT or CHKIT is ticked. btnConsultant ignores a hidden
        ' list, so with both hidden functiontype stays 0.
        lstNonIT.Visible = False
        lstIT.Visible = False
    End Sub

    ''' <summary>
    ''' Rebuilds whichever view DECIDEINT names, so a refresh after a delete keeps the user's
    ''' current filter.
    ''' </summary>
    Private Sub loadgrid(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If DECIDEINT = 0 Then

            Dim DS As DataSet = objdbfunctions.SEARCHDATA_SELECT_ALL()

            ' The CHECK column is appended after the query's own columns. The code reaches it by
            ' index 3, which holds only when the query returns three columns, with the ID that
            ' Button2 collects at index 0.
            Dim workCol As DataColumn
            workCol = New DataColumn
            workCol.DataType = System.Type.GetType("System.Boolean")
            workCol.ColumnName = "CHECK"
            workCol.Caption = "CHECK"
            workCol.ReadOnly = False
            workCol.Unique = False
            workCol.AllowDBNull = False
            DS.Tables(0).Columns.Add(workCol)

            ' Every row is given False so no tick cell starts empty.
            For tcnt = 0 To DS.Tables(0).Rows.Count - 1
                DS.Tables(0).Rows(tcnt).Item(3) = False
            Next
            DATASETCOUNTER = DS.Tables(0).Rows.Count()

            DataGrid1.DataSource = DS.Tables(0)
            ' Passing -1 makes the sizing routine measure every row.
            SizeColumnsToContent(DataGrid1, -1)

        End If

        If DECIDEINT = 1 Then
            ' Calling the handler directly reruns the filter with the current control values, just
            ' as a click would.
            btnConsultant_Click(Me, e)
        End If

        If DECIDEINT = 2 Then
            Button3_Click(Me, e)
        End If


    End Sub

    'CONTROL IS PASIING FILE NAME AS PARAMETER FOR ENSURE COMPACT IS DONE HOMEEEE
    Public Shared Sub Compact(ByVal fileName As String)
        ' The database is compacted into a copy whose name is the file name plus ".tmp". The
        ' original is then deleted and the copy renamed to take its place. The destination string
        ' is the source string with ".tmp" and "Jet OLEDB:Engine Type=5" appended, so the copy
        ' goes to the same folder under the same password.
        Dim connectionString As String = "Provider=Microsoft.Jet.OLEDB.4.0;" & _
            "Jet OLEDB:Database Password=YOUR_DB_PASSWORD;Data Source=" & fileName
        ' This is late-bound through the JRO ProgID: CreateObject makes the registered COM class, or the
        ' program's own class marked with that ProgID, and throws if there is neither.
        Dim jetEngine As Object = CreateObject("JRO.JetEngine")
        ' InvokeMember is needed because the engine is only known as an Object. If CompactDatabase
        ' throws, the delete and move below never run and the original file stays in place.
        jetEngine.GetType.InvokeMember("CompactDatabase", _
            Reflection.BindingFlags.InvokeMethod, Nothing, jetEngine, _
            New Object() {connectionString, connectionString + ".tmp ;" & _
            "Jet OLEDB:Engine Type=5"})
        ' The delete must come before the move, because File.Move throws when the target name
        ' already exists.
        System.IO.File.Delete(fileName)
        System.IO.File.Move(fileName + ".tmp", fileName)
        ' Releasing the COM object frees the engine now rather than whenever the garbage collector
        ' runs.
        If System.Runtime.InteropServices.Marshal.IsComObject(jetEngine) Then System.Runtime.InteropServices.Marshal.ReleaseComObject(jetEngine)
        jetEngine = Nothing
    End Sub

    ''' <summary>
    ''' Builds one table style: column 3 as a check box and the other columns as text boxes. Each
    ''' text column gets the width of the wider of its header and its widest scanned cell, measured
    ''' in the grid's font, plus 4 pixels. nRowsToScan of -1 means all rows; any other value is
    ''' capped at the row count, so 5 with 3 rows scans 3.
    ''' </summary>
    Public Sub SizeColumnsToContent(ByVal dataGrid As DataGrid, ByVal nRowsToScan As Integer)

        Dim dataGridGraphics As Object
        Dim dataGridTableStyle As DataGridTableStyle
        Dim dataGridTextColumn As DataGridTextBoxColumn
        Dim dataGridBoolColn As DataGridBoolColumn
        Dim dataGridTextColumn2 As DataGridTextBoxColumn

        Dim dataTable As DataTable
        Dim headerWidth As Integer
        Dim columnWidth As Integer
        Dim rowNdx As Integer, colNdx As Integer
        Dim dataRow As DataRow
        Dim dataColumn As DataColumn
        ' This Graphics object is used only for measuring text and is disposed in Finally whatever
        ' happens.
        dataGridGraphics = dataGrid.CreateGraphics
        dataGridTableStyle = New DataGridTableStyle

        Try
            ' The DataSource must be a DataTable. Any other source fails this conversion, and the
            ' Catch block shows the error.
            dataTable = dataGrid.DataSource

            If -1 = nRowsToScan Then
                nRowsToScan = dataTable.Rows.Count
            Else
                nRowsToScan = Math.Min(nRowsToScan, dataTable.Rows.Count)
            End If

            ' Old styles are cleared so that only the new style maps this table. The grid applies
            ' a style only when its MappingName equals the table name.
            dataGrid.TableStyles.Clear()
            dataGridTableStyle.MappingName = dataTable.TableName

            'For text style New Added
            dataGridTextColumn = New DataGridTextBoxColumn

            dataGridTextColumn2 = New DataGridTextBoxColumn

            dataGridBoolColn = New DataGridBoolColumn

            For colNdx = 0 To dataTable.Columns.Count - 1


                dataColumn = New DataColumn
                If colNdx = 3 Then
                    dataColumn = dataTable.Columns(colNdx)
                    ' The CHECK column is sized from its header text alone, since its cells are
                    ' boxes rather than text.
                    dataGridBoolColn = New FormattableCheckBoxColumn
                    dataGridBoolColn.HeaderText = dataColumn.ColumnName
                    dataGridBoolColn.MappingName = dataColumn.ColumnName
                    dataGridBoolColn.ReadOnly = False
                    dataGridBoolColn.NullValue = True
                    ' With AllowNull off, the box toggles only between ticked and unticked, with
                    ' no third state.
                    dataGridBoolColn.AllowNull = False

                    headerWidth = dataGridGraphics.MeasureString(dataGridBoolColn.HeaderText, dataGrid.Font).Width

                    dataGridBoolColn.Width = headerWidth + 4

                    dataGridTableStyle.GridColumnStyles.Add(dataGridBoolColn)


                ElseIf colNdx = 1 Or colNdx = 2 Then
                    dataColumn = dataTable.Columns(colNdx)
                    dataGridTextColumn2 = New DataGridTextBoxColumn

                    dataGridTextColumn2.TextBox.Enabled = True

                    dataGridTextColumn2.HeaderText = dataColumn.ColumnName
                    dataGridTextColumn2.MappingName = dataColumn.ColumnName

                    headerWidth = dataGridGraphics.MeasureString(dataGridTextColumn2.HeaderText, dataGrid.Font).Width


                    For rowNdx = 0 To nRowsToScan - 1
                        dataRow = dataTable.Rows(rowNdx)
                        ' Comparing a string with Nothing in VB treats Nothing as an empty string,
                        ' so empty cells are skipped. A DBNull cell's ToString is also empty, so
                        ' null cells are skipped too.
                        If dataRow(dataColumn.ColumnName).ToString <> Nothing Then
                            columnWidth = dataGridGraphics.MeasureString(dataRow.ItemArray(colNdx).ToString, dataGrid.Font).Width
                            headerWidth = Math.Max(headerWidth, columnWidth)
                        End If
                    Next

                    dataGridTextColumn2.Width = headerWidth + 4

                    dataGridTableStyle.GridColumnStyles.Add(dataGridTextColumn2)

                Else
                    dataColumn = dataTable.Columns(colNdx)
                    dataGridTextColumn = New DataGridTextBoxColumn

                    dataGridTextColumn.TextBox.Enabled = True

                    dataGridTextColumn.HeaderText = dataColumn.ColumnName
                    dataGridTextColumn.MappingName = dataColumn.ColumnName

                    ' Columns other than 1 to 3 measure every scanned cell without the empty
                    ' check; an empty cell measures near zero, so it never widens the column.
                    headerWidth = dataGridGraphics.MeasureString(dataGridTextColumn.HeaderText, dataGrid.Font).Width

                    For rowNdx = 0 To nRowsToScan - 1
                        dataRow = dataTable.Rows(rowNdx)
                        columnWidth = dataGridGraphics.MeasureString(dataRow.ItemArray(colNdx).ToString, dataGrid.Font).Width
                        headerWidth = Math.Max(headerWidth, columnWidth)
                    Next
                    dataGridTextColumn.Width = headerWidth + 4
                    dataGridTableStyle.GridColumnStyles.Add(dataGridTextColumn)


                End If

            Next

            ' Row headers are hidden and grid lines drawn in black before the style is attached.
            dataGridTableStyle.RowHeadersVisible = False

            dataGridTableStyle.GridLineColor = Color.Black

            dataGrid.TableStyles.Add(dataGridTableStyle)

        Catch ex As Exception
            ' The old styles were already cleared, so after an error the grid falls back to its
            ' default column layout.
            MessageBox.Show(ex.Message)
        Finally
            dataGridGraphics.dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Same sizing as above, but every column is styled as a text box. There is no check-box column
    ''' and no grid line colour.
    ''' </summary>
    Public Sub SizeColumnsToContentsimple(ByVal dataGrid As DataGrid, ByVal nRowsToScan As Integer)
        Dim dataGridGraphics As Object
        Dim dataGridTableStyle As DataGridTableStyle
        Dim dataGridTextColumn As DataGridTextBoxColumn
        Dim dataGridBoolColn As DataGridBoolColumn

        Dim dataTable As DataTable
        Dim headerWidth As Integer
        Dim columnWidth As Integer
        Dim rowNdx As Integer, colNdx As Integer
        Dim dataRow As DataRow
        Dim dataColumn As DataColumn
        dataGridGraphics = dataGrid.CreateGraphics
        dataGridTableStyle = New DataGridTableStyle

        Try
            dataTable = dataGrid.DataSource

            If -1 = nRowsToScan Then
                nRowsToScan = dataTable.Rows.Count
            Else
                nRowsToScan = Math.Min(nRowsToScan, dataTable.Rows.Count)
            End If

            dataGrid.TableStyles.Clear()
            dataGridTableStyle.MappingName = dataTable.TableName

            'For text style New Added
            dataGridTextColumn = New DataGridTextBoxColumn

            dataGridBoolColn = New DataGridBoolColumn

            For colNdx = 0 To dataTable.Columns.Count - 1



                dataColumn = dataTable.Columns(colNdx)
                dataGridTextColumn = New DataGridTextBoxColumn

                dataGridTextColumn.TextBox.Enabled = True

                dataGridTextColumn.HeaderText = dataColumn.ColumnName
                dataGridTextColumn.MappingName = dataColumn.ColumnName

                headerWidth = dataGridGraphics.MeasureString(dataGridTextColumn.HeaderText, dataGrid.Font).Width


                For rowNdx = 0 To nRowsToScan - 1
                    dataRow = dataTable.Rows(rowNdx)
                    columnWidth = dataGridGraphics.MeasureString(dataRow.ItemArray(colNdx).ToString, dataGrid.Font).Width
                    headerWidth = Math.Max(headerWidth, columnWidth)
                Next

                dataGridTextColumn.Width = headerWidth + 4

                dataGridTableStyle.GridColumnStyles.Add(dataGridTextColumn)

            Next
            dataGridTableStyle.RowHeadersVisible = False
            dataGrid.TableStyles.Add(dataGridTableStyle)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            dataGridGraphics.dispose()
        End Try

    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' The database file is GRlist.mdb inside the folder given by DACONNECTION.apathfinder.
        Dim MSACCESSFILE As String = DACONNECTION.apathfinder
        Compact(MSACCESSFILE & "\GRlist.mdb")
    End Sub

    ''' <summary>
    ''' The ticked rows are found in two passes: the first counts them, and the second joins their
    ''' column 0 IDs with commas. DELID starts as Nothing, and Nothing &amp; "," gives ",", so IDs 7
    ''' and 12 build ",7,12". The Substring call drops the leading comma to give "7,12".
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim DELID As String
        Dim checkcount As Integer = 0
        For i = 0 To DATASETCOUNTER - 1
            ' The tick cells are read from the grid, row by row, up to DATASETCOUNTER.
            If DataGrid1.Item(i, 3) = True Then
                checkcount = checkcount + 1
            End If
        Next
        If checkcount > 0 Then
            For i = 0 To DATASETCOUNTER - 1
                If DataGrid1.Item(i, 3) = True Then
                    DELID = DELID & "," & DataGrid1.Item(i, 0)
                End If
            Next
            DELID = DELID.Substring(1, DELID.Length - 1)
            Dim result As DialogResult = MessageBox.Show("Are you sure, you want to delete selected searches?", "CONFIRMATION", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If result = DialogResult.Yes Then
                ' The flag must be set before the reload below, so an empty result after the
                ' delete shows no NO DATA message.
                STRDELETEDECISION = "DELETE"
                Dim deleted As Integer = objdbfunctions.DELETE_SEARCHDATA_BY_PARAMETERS(DELID)
                ' The file is compacted straight after the delete, then the current view is
                ' rebuilt.
                Button1_Click(Me, e)
                loadgrid(Me, e)
                MessageBox.Show("SELECTED SEARCHES DELETED SUCCESSFULLY.", "DELETE COMPLETE", MessageBoxButtons.OK, MessageBoxIcon.Information)

            End If
        Else
            ' Shown only when no row is ticked; any number of ticked rows above zero is accepted.
            MessageBox.Show("PLEASE SELECT ONLY/ANY ONE")
        End If


    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' DECIDEINT is set first so that a later loadgrid repeats this date view.
        DECIDEINT = 2
        Dim dtsearchfrom As DateTime
        dtsearchfrom = DateTimePicker1.Value

        ' Builds a Jet date literal in month/day/year order, whatever the machine's culture, with
        ' the time set to the last second of the day. A picker value on day 5 of month 3 gives
        ' "#3/5/<year> 23:59:59#".
        Dim searchtodate As String = "#" & dtsearchfrom.Month & "/" & dtsearchfrom.Day & "/" & dtsearchfrom.Year & " " & "23:59:59" & "#"

        Dim days As Integer = 0

        Dim dtduration As String = "NO"

        Dim DS As DataSet = objdbfunctions.SEARCHDATA_SELECT_PARAMETER_LESSTHANDATE(searchtodate)
        ' The counter is updated even when no rows come back. It is then 0, so the tick buttons
        ' and the delete touch no rows while the grid still shows the older table.
        DATASETCOUNTER = DS.Tables(0).Rows.Count()


        Dim workCol As DataColumn
        workCol = New DataColumn
        workCol.DataType = System.Type.GetType("System.Boolean")
        workCol.ColumnName = "CHECK"
        workCol.Caption = "CHECK"
        workCol.ReadOnly = False
        workCol.Unique = False
        workCol.AllowDBNull = False
        DS.Tables(0).Columns.Add(workCol)


        ' The grid is rebound only when rows were found; otherwise only the details panel is
        ' hidden.
        If DS.Tables(0).Rows.Count > 0 Then
            For tcnt2 = 0 To DS.Tables(0).Rows.Count - 1
                DS.Tables(0).Rows(tcnt2).Item(3) = False
            Next
            DataGrid1.DataSource = DS.Tables(0)
            SizeColumnsToContent(DataGrid1, -1)
            pnlsearchdetails.Visible = True
            STRDELETEDECISION = ""
        Else
            pnlsearchdetails.Visible = False
            ' An empty result right after a delete is expected, so the flag is cleared without a
            ' message.
            If STRDELETEDECISION = "DELETE" Then
                STRDELETEDECISION = ""
            Else
                MessageBox.Show("NO DATA FOUND", "NO DATA", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If

        End If


    End Sub

    Private Sub btnConsultant_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConsultant.Click

        ' DECIDEINT is set first so that loadgrid repeats this filter after a delete.
        DECIDEINT = 1

        Dim functiontype As Integer = 0
        Dim dtduration As String = "NO"


        Dim days As Integer
        Dim searchname As String = ""


        If lstNonIT.Visible = True Then

            ' A blank list text skips the check, so functiontype stays 0. Choosing the placeholder
            ' stops the search and hides the panel.
            If lstNonIT.Text.Trim <> "" Then

                If Not lstNonIT.Text.Trim = "[SELECT ONE]" Then
                    ' ITEMDATA is read late-bound from the selected MyList item.
                    functiontype = lstNonIT.Items(lstNonIT.SelectedIndex).ITEMDATA
                Else
                    MessageBox.Show("Please select function")

                    pnlsearchdetails.Visible = False


                    Exit Sub
                End If
            End If
        End If

        ' This check runs after the non-IT one, so if both lists were visible the IT choice would
        ' win. The tick-box handlers keep at most one of them ticked.
        If lstIT.Visible = True Then
            If lstIT.Text.Trim <> "" Then
                If Not lstIT.Text.Trim = "[SELECT ONE]" Then
                    functiontype = lstIT.Items(lstIT.SelectedIndex).ITEMDATA

                Else
                    MessageBox.Show("Please select Skill")
                    pnlsearchdetails.Visible = False


                    Exit Sub
                End If
            End If
        End If

        ' "YES" tells the query to look at saved searches.
        If RDBSAVED.Checked = True Then 'by default querry search in search master table 
            dtduration = "YES"  'if querry searches in master table then query for search parmaeters

        End If

        ' The period buttons map to 900, 90, 180 and 365 days. The checks run in order, so a later
        ' checked button would win; with none checked, days stays 0.
        If rdball.Checked = True Then
            days = 900
        End If

        If rdb3mn.Checked = True Then
            days = 90
        End If
        If rdb6mn.Checked = True Then
            days = 180
        End If
        If rdb12mn.Checked = True Then
            days = 365
        End If


        ' A search name is passed only in saved mode, and only when the list text is not blank.
        If RDBSAVED.Checked = True Then
            If Not lstSearchname.Text = "" Then
                searchname = lstSearchname.Text.Trim
            End If
        End If


        ' The result of this query replaces the previous view in the same way as the date filter,
        ' including the zero-row case.
        Dim DS As DataSet = objdbfunctions.SEARCHDATA_SELECT_PARAMETER(days, functiontype, dtduration, searchname)

        DATASETCOUNTER = DS.Tables(0).Rows.Count()


        Dim workCol As DataColumn
        workCol = New DataColumn
        workCol.DataType = System.Type.GetType("System.Boolean")
        workCol.ColumnName = "CHECK"
        workCol.Caption = "CHECK"
        workCol.ReadOnly = False
        workCol.Unique = False
        workCol.AllowDBNull = False
        DS.Tables(0).Columns.Add(workCol)


        If DS.Tables(0).Rows.Count > 0 Then
            For tcnt2 = 0 To DS.Tables(0).Rows.Count - 1
                DS.Tables(0).Rows(tcnt2).Item(3) = False
            Next
            DataGrid1.DataSource = DS.Tables(0)
            SizeColumnsToContent(DataGrid1, -1)
            pnlsearchdetails.Visible = True
            STRDELETEDECISION = ""
        Else
            pnlsearchdetails.Visible = False
            If STRDELETEDECISION = "DELETE" Then
                STRDELETEDECISION = ""
            Else
                MessageBox.Show("NO DATA FOUND", "NO DATA", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If

        End If

    End Sub

    ''' <summary>
    ''' Ticks every row by writing True into column 3 of rows 0 to DATASETCOUNTER - 1.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        For tcnt = 0 To DATASETCOUNTER - 1
            DataGrid1.Item(tcnt, 3) = True
        Next
    End Sub

    ''' <summary>
    ''' Clears every tick over the same row range.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        For tcnt = 0 To DATASETCOUNTER - 1
            DataGrid1.Item(tcnt, 3) = False
        Next
    End Sub

    ''' <summary>
    ''' On key-up, selects the first item whose text starts with the typed text and highlights the
    ''' untyped remainder. If nothing matches, the last character is dropped and the search retried,
    ''' until a match is found or one character is left; then item 0 is selected and its whole text
    ''' highlighted. For example, with items "[SELECT ONE]", "Finance", "Fitness", typing "Fiz" is
    ''' cut to "Fi" and selects "Finance", highlighting from position 2.
    ''' </summary>
    Public Sub AutoComplete(ByVal cbo As ComboBox, ByVal e As KeyEventArgs)
        Dim lFindCounter As Integer
        Dim lFound As Boolean

        If cbo.Text <> "" Then

            ' Handles backspace on selected text.
            If e.KeyCode = Keys.Back Then
                ' Backspace first deletes the highlighted remainder, so one more character is
                ' removed here to drop the last typed one.
                cbo.Text = Mid(cbo.Text, 1, Len(cbo.Text) - 1)
            End If

            ' Checks if enter left, right, up, down, page up, page down, home, end keys.
            If e.KeyCode = Keys.Left Or e.KeyCode = Keys.Right Or e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down Or e.KeyCode = Keys.PageUp Or e.KeyCode = Keys.PageDown Or e.KeyCode = Keys.Home Or e.KeyCode = Keys.End Then
            Else

                ' The loop ends because each pass either sets lFound or shortens the text by one
                ' character.
                Do While lFound = False
                    Dim lEnterText As String = cbo.Text
                    lFindCounter = cbo.FindString(lEnterText)

                    ' For finding a match.
                    If lFindCounter > -1 Then
                        Dim lFoundText As String
                        lFoundText = cbo.Items(lFindCounter).ToString

                        ' If match is found then set the index.
                        cbo.SelectedIndex = lFindCounter

                        'If match is found then set the highlight property such that
                        'only characters entered are not selected
                        cbo.SelectionStart = lEnterText.Length
                        ' A length past the end of the text is clamped by the text box, so the
                        ' rest of the item text is highlighted.
                        cbo.SelectionLength = lFoundText.Length


                        lFound = True
                    ElseIf lEnterText.Length = 1 Or lEnterText.Length = 0 Then
                        ' Clears the text box if match is not found in the combo box.
                        cbo.SelectedIndex = 0
                        cbo.SelectionStart = 0

                        ' Highlights the whole placeholder so the next keystroke replaces it.
                        cbo.SelectionLength = Len(cbo.Text)

                        lFound = True
                    Else
                        cbo.SelectionStart = lEnterText.Length - 1
                        cbo.SelectionLength = lEnterText.Length - 1
                        ' The selection is set here, but this assignment replaces the text, and
                        ' the next pass searches again with the shorter text.
                        cbo.Text = Mid(cbo.Text, 1, Len(cbo.Text) - 1)
                    End If
                Loop
            End If
        End If
    End Sub

    Private Sub lstIT_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lstIT.KeyUp
        ' The sender is passed on as the ComboBox, a late-bound conversion that relies on Option
        ' Strict Off.
        AutoComplete(sender, e)
    End Sub

    Private Sub lstNonIT_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lstNonIT.KeyUp
        AutoComplete(sender, e)
    End Sub

    ''' <summary>
    ''' Shows the IT list and hides the non-IT list.
    ''' </summary>
    Private Sub rdbit_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        lstIT.Visible = True
        lstNonIT.Visible = False
    End Sub

    ''' <summary>
    ''' Shows the non-IT list and hides the IT list.
    ''' </summary>
    Private Sub rdbnonit_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        lstIT.Visible = False
        lstNonIT.Visible = True
    End Sub

    Private Sub RDBSAVED_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RDBSAVED.CheckedChanged


        If RDBSAVED.Checked = True Then

            ' The list gets a blank first entry followed by the distinct saved names. Leaving it
            ' blank means no name filter in btnConsultant.
            Dim DS As DataSet = objdbfunctions.SELECT_SEARCHNAMES_DISTINCT()
            Dim al_names_list As New ArrayList()
            al_names_list.Add("")

            For tcnt = 0 To DS.Tables(0).Rows.Count - 1
                al_names_list.Add(CStr(DS.Tables(0).Rows(tcnt).Item("SEARCHNAME")))
            Next

            Me.lstSearchname.DataSource = al_names_list

            Me.lstSearchname.Visible = True
        Else

            ' Unbinding empties the list before it is hidden.
            Me.lstSearchname.DataSource = Nothing
            Me.lstSearchname.Visible = False
        End If

    End Sub


    Private Sub CHKNONIT_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CHKNONIT.CheckedChanged
        ' Only a tick clears the other box, so the other box's handler, raised by that, leaves
        ' this one ticked.
        If CHKIT.Checked And CHKNONIT.Checked Then
            CHKIT.Checked = False
        End If
        If CHKNONIT.Checked Then
            lstNonIT.Visible = True
            ' The placeholder is selected so that an earlier choice is not reused when the list
            ' reappears.
            lstNonIT.SelectedIndex = 0

        Else
            lstNonIT.Visible = False
        End If

    End Sub

    Private Sub CHKIT_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CHKIT.CheckedChanged
        ' Ticking IT unticks non-IT, so at most one function list is visible at a time.
        If CHKNONIT.Checked And CHKIT.Checked Then
            CHKNONIT.Checked = False
        End If
        If CHKIT.Checked Then
            lstIT.Visible = True
            ' The placeholder is selected so that an earlier choice is not reused when the list
            ' reappears.
            lstIT.SelectedIndex = 0

        Else
            lstIT.Visible = False

        End If
    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        ' Process.Start with a web address hands it to the shell, which opens it in the default
        ' browser.
        Process.Start("http://www.profilehub.example/")
    End Sub
End Class
