Public Class RateResumesTests
    Private Function ResumeFolder() As String
        Dim folder As String = Path.Combine(Path.GetTempPath(), "rr-" & Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(Path.Combine(folder, "sub"))
        File.WriteAllText(Path.Combine(folder, "all.txt"), "Ann" & vbCrLf & " ann@mail.com SQL, Oracle, PL/SQL, indexing, backup")
        File.WriteAllText(Path.Combine(folder, "some.html"), "<p>Bob bob@corp.com</p><p>SQL and ORACLE</p>")
        File.WriteAllText(Path.Combine(folder, "sub", "deep.rtf"), "Cy cy@deep.com backup")
        File.WriteAllText(Path.Combine(folder, "empty.txt"), "")
        File.WriteAllText(Path.Combine(folder, "skip.pdf"), "SQL")
        Return folder
    End Function

    ''' <summary>Choose IT, the DATABASE skill, OPEN and FOLDER, as a user does.</summary>
    Public Shared Function RateFolder(ByVal folder As String) As RESUMERATER.readResumes
        Dim form = Shown(New RESUMERATER.readResumes)
        form.rdbit.Checked = True
        form.lstIT.SelectedIndex = form.lstIT.FindStringExact("DATABASE")
        Run(form, "btnOpen_Click")
        Run(form, "btnfolder_Click", chosenPath:=folder)
        Return form
    End Function

    <Fact>
    Public Sub FolderIsRatedRankedAndCounted()
        FreshDatabase()
        Dim form = RateFolder(ResumeFolder())
        Dim view As DataView = form.DataGrid1.DataSource
        Assert.Equal(3, view.Count)
        ' DATABASE weighs 13: SQL 4, ORACLE 3, PL/SQL 3, INDEXING 2, BACKUP 1.
        Assert.Equal({100, 54, 8}, Enumerable.Range(0, 3).Select(Function(r) CInt(form.DataGrid1(r, 2))).ToArray)
        Assert.Equal({1, 2, 3}, Enumerable.Range(0, 3).Select(Function(r) CInt(form.DataGrid1(r, 1))).ToArray)
        Assert.EndsWith("deep.rtf", CStr(form.DataGrid1(2, 3)))
        Assert.Equal("bob@corp.com", form.DataGrid1(1, 4))
        Assert.Equal("3", form.txtCounter.Text)
        Assert.Equal(1, New RESUMERATER.DBFUNCTIONS().SEARCHDATA_SELECT_ALL().Tables(0).Rows.Count)
        form.Close()
    End Sub
End Class
