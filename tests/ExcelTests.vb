Imports NPOI.HSSF.UserModel

Public Class ExcelTests
    Private Shared Function Sheet(ByVal file As String) As NPOI.SS.UserModel.ISheet
        Using input As New FileStream(file, FileMode.Open, FileAccess.Read)
            Return New HSSFWorkbook(input).GetSheetAt(0)
        End Using
    End Function

    ''' <summary>
    ''' This throws when the row or the cell is absent, so the check for an empty cell goes through
    ''' GetRow and GetCell instead.
    ''' </summary>
    Private Shared Function Cell(ByVal sheet As NPOI.SS.UserModel.ISheet, ByVal row As Integer, ByVal col As Integer) As String
        Return sheet.GetRow(row).GetCell(col).ToString
    End Function

    <Fact>
    Public Sub GridGoesToExcelWithThePreferredColumns()
        FreshDatabase()
        Dim db As New RESUMERATER.DBFUNCTIONS
        ' This preference adds INTERVIEWER as a seventh column after the six fixed headings.
        db.INSERT_INTO_EXCEL_PREFERENCE("INTERVIEWER")
        Dim form = RateResumesTests.RateFolder(RateResumesTests.ResumeFolder())
        ' Grid column 5 is TAG, so ticking it on the top-ranked row gives Y in sheet column 4;
        ' each grid column lands one column to the left.
        form.DataGrid1(0, 5) = True
        Run(form, "Button2_Click")
        Dim sheet = ExcelTests.Sheet(RESUMERATER.DACONNECTION.apathfinder & "EXCELSHEET.xls")
        ' Sheet row 1 holds the skill and row 2 the headings, and resumes follow from row 3 in
        ' rank order, so deep.rtf, ranked third, is on row 5.
        Assert.Equal("DATABASE", Cell(sheet, 1, 0))
        Assert.Equal({"SERIAL NO.", "FILE NAME", "RAWSCORE", "EMAIL", "TAG", "COMMENTS", "INTERVIEWER"}, Enumerable.Range(0, 7).Select(Function(c) Cell(sheet, 2, c)).ToArray)
        Assert.Equal({"1", "100", "ann@mail.com", "Y"}, {Cell(sheet, 3, 0), Cell(sheet, 3, 2), Cell(sheet, 3, 3), Cell(sheet, 3, 4)})
        Assert.EndsWith("deep.rtf", Cell(sheet, 5, 1))
        ' The untagged second resume gets no TAG cell at all, not an empty one.
        Assert.Null(sheet.GetRow(4).GetCell(4))
        form.Close()
    End Sub

    <Fact>
    Public Sub KeywordListExportsAndImportsBackSortedWithoutRepeats()
        FreshDatabase()
        Dim file As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid.ToString("N") & ".xls")
        Dim form = RateResumesTests.RateFolder(RateResumesTests.ResumeFolder())
        Run(form, "BTNCUSTOM_Click")
        form.ListBox2.DataSource = New ArrayList From {"SQL", "PERL", "JAVA"}
        Run(form, "btnExportListToExcel_Click", chosenPath:=file)
        form.ListBox2.DataSource = New ArrayList From {"ORACLE", "SQL"}
        ' With Yes, ORACLE stays first and the file's JAVA, PERL and SQL follow sorted; SQL, which
        ' is in both lists, appears once.
        Run(form, "btnImportListToExcel_Click", DialogResult.Yes, chosenPath:=file)
        Assert.Equal({"ORACLE", "JAVA", "PERL", "SQL"}, form.ListBox2.Items.Cast(Of Object).Select(Function(k) k.ToString).ToArray)
        ' With No, the list becomes the file's keywords alone.
        Run(form, "btnImportListToExcel_Click", DialogResult.No, chosenPath:=file)
        Assert.Equal({"JAVA", "PERL", "SQL"}, form.ListBox2.Items.Cast(Of Object).Select(Function(k) k.ToString).ToArray)
        Dim emptied As New RESUMERATER.GENERATE_EXCEL_KEYWORDS_EXPORT
        ' A sheet written from an empty list is refused on import.
        emptied.GENERATE_EXCEL(New ArrayList, "DATABASE", file)
        Run(form, "btnImportListToExcel_Click", DialogResult.No, chosenPath:=file)
        Assert.Contains("EXCEL FILE/WORKSHEET NOT VALID", Messages.Last)
        form.Close()
    End Sub

    <Fact>
    Public Sub ExcelColumnsFormAddsAndDeletesWithinItsRules()
        FreshDatabase()
        Dim form = Shown(New RESUMERATER.SETEXCELPREF)
        Dim answers As New List(Of String)
        ' The nine inputs are one containing "=", one 50 characters long, INTERVIEWER twice in
        ' different case, then b to f, the last of which would be a sixth column.
        For Each heading As String In {"a=b", New String("x"c, 50), "interviewer", "Interviewer", "b", "c", "d", "e", "f"}
            form.txtParameter.Text = heading
            Run(form, "btnAdd_Click")
            answers.Add(Messages.Last)
        Next
        Assert.Contains("""=""", answers(0))
        Assert.Contains("RESTRICT LENGTH TO 50", answers(1))
        Assert.Contains("NON EXISTENT", answers(3))
        Assert.Contains("MAXIMUM COLUMNS ARE RESTRICTED TO 5", answers(8))
        ' Entries are stored upper-cased, and the refused ones are not in the list.
        Assert.Equal({"INTERVIEWER", "B", "C", "D", "E"}, form.ListBox1.Items.Cast(Of Object).Select(Function(k) k.ToString).ToArray)
        form.ListBox1.SelectedIndex = 0
        Run(form, "btnDelete_Click")
        Assert.Equal({"B", "C", "D", "E"}, form.ListBox1.Items.Cast(Of Object).Select(Function(k) k.ToString).ToArray)
        form.Close()
    End Sub
End Class
