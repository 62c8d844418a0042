' Stand-in for the Jet OLE DB provider's Excel reading (System.Data.OleDb), which Mono does not
' implement. Declared in the program's namespace, so the program's OleDbConnection and
' OleDbDataAdapter mean these. Reads "select * from [SheetName$]" of an .xls through NPOI, the first
' row giving the column names.
Imports NPOI.HSSF.UserModel

Public Class OleDbConnection
    Friend ReadOnly DataSource As String

    Public Sub New()
    End Sub

    Public Sub New(ByVal connectionString As String)
        For Each part As String In connectionString.Split(";"c)
            Dim pair() As String = part.Split(New Char() {"="c}, 2)
            If pair(0).Trim.ToLower = "data source" Then DataSource = pair(1).Trim.Trim("'"c).Trim
        Next
    End Sub

    Public Sub Close()
    End Sub
End Class

Public Class OleDbDataAdapter
    Private ReadOnly sheetName As String
    Private ReadOnly connection As OleDbConnection

    Public Sub New(ByVal selectCommand As String, ByVal connection As OleDbConnection)
        Dim start As Integer = selectCommand.IndexOf("[") + 1
        sheetName = selectCommand.Substring(start, selectCommand.IndexOf("$]") - start)
        Me.connection = connection
    End Sub

    Public Function Fill(ByVal target As DataSet) As Integer
        Dim sheet As NPOI.SS.UserModel.ISheet
        Using input As New IO.FileStream(connection.DataSource, IO.FileMode.Open, IO.FileAccess.Read)
            sheet = New HSSFWorkbook(input).GetSheet(sheetName)
        End Using
        If sheet Is Nothing Then Throw New ArgumentException("'" & sheetName & "$' is not a valid name.")
        Dim table As New DataTable(sheetName & "$")
        Dim heading = sheet.GetRow(sheet.FirstRowNum)
        For col As Integer = 0 To heading.LastCellNum - 1
            ' Every column is added as a String column holding the cells' text, whereas the Jet
            ' provider picks each column's type from the sheet's values.
            table.Columns.Add(If(heading.GetCell(col) Is Nothing, "F" & (col + 1), heading.GetCell(col).ToString))
        Next
        For r As Integer = sheet.FirstRowNum + 1 To sheet.LastRowNum
            Dim row As DataRow = table.NewRow
            Dim source = sheet.GetRow(r)
            For col As Integer = 0 To table.Columns.Count - 1
                If source IsNot Nothing AndAlso source.GetCell(col) IsNot Nothing AndAlso source.GetCell(col).ToString <> "" Then
                    row(col) = source.GetCell(col).ToString
                End If
            Next
            table.Rows.Add(row)
        Next
        target.Tables.Add(table)
        Return table.Rows.Count
    End Function
End Class
