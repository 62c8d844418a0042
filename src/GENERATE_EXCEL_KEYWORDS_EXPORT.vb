''' <summary>
''' Saves a customised keyword list as an .xls: the function name heads column A of Sheet1 and the
''' keywords follow, one a row, so that the import reads them back from [Sheet1$].
''' </summary>
Public Class GENERATE_EXCEL_KEYWORDS_EXPORT
    Public oexcel As Excel.Application
    Public obook As Excel.Workbook
    Public osheet As Excel.Worksheet

    Sub GENERATE_EXCEL(ByVal KEYWORDS As ArrayList, ByVal ROLE As String, ByVal FILENAME As String)
        Try
            If IO.File.Exists(FILENAME) = True Then
                IO.File.Delete(FILENAME)
            End If
        Catch ex As Exception
            MessageBox.Show("PLEASE CLOSE EXISTING EXCEL FILE", "CLOSE EXCEL FILE", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End Try
        oexcel = CreateObject("Excel.Application")
        obook = oexcel.Workbooks.Add
        osheet = oexcel.Worksheets(1)
        osheet.Name = "Sheet1"
        osheet.Range("A1").Font.Bold = True
        osheet.Range("A1").Value = ROLE
        For i As Integer = 0 To KEYWORDS.Count - 1
            osheet.Range("A" & (i + 2).ToString).Value = KEYWORDS(i).ToString
        Next
        osheet.Range("A1").EntireColumn.AutoFit()
        obook.SaveAs(FILENAME)
        osheet = Nothing
        obook = Nothing
        oexcel = Nothing
    End Sub
End Class
