''' <summary>
''' Tests rating a folder of resumes in readResumes: the scores, ranks, band filters, re-indexing by
''' a custom keyword list, edits to email and comments, and the counter limit. ResumeFolder writes a
''' new folder of five files, and RateFolder chooses the skill and rates the folder the way a user
''' would; other test classes reuse both. A score is the weight found as a percentage of the skill's
''' total, so the scores depend on the fresh database's weights.
''' </summary>
Public Class RateResumesTests
    Public Shared Function ResumeFolder() As String
        ' Each call makes a new folder, so tests never share files.
        Dim folder As String = Path.Combine(Path.GetTempPath(), "rr-" & Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(Path.Combine(folder, "sub"))
        ' Unix line ends, with ORACLE ending a line.
        File.WriteAllText(Path.Combine(folder, "all.txt"), "Ann" & vbLf & "ann@mail.com" & vbLf & "MySQL, SQL, Oracle" & vbLf & "PL/SQL, indexing, backup")
        File.WriteAllText(Path.Combine(folder, "some.html"), "<p>Bob bob@corp.com</p><p>SQL and ORACLE</p>")
        File.WriteAllText(Path.Combine(folder, "sub", "deep.rtf"), "{\rtf1\ansi Cy cy@deep.com\par backups, backup\par}")
        ' empty.txt and skip.pdf get no row, so the grid holds three resumes.
        File.WriteAllText(Path.Combine(folder, "empty.txt"), "")
        File.WriteAllText(Path.Combine(folder, "skip.pdf"), "SQL")
        Return folder
    End Function

    ''' <summary>Choose IT, the skill (DATABASE unless given), OPEN and FOLDER, as a user does.</summary>
    Public Shared Function RateFolder(ByVal folder As String, Optional ByVal skill As String = "DATABASE") As RESUMERATER.readResumes
        Dim form = Shown(New RESUMERATER.readResumes)
        form.rdbit.Checked = True
        form.lstIT.SelectedIndex = form.lstIT.FindStringExact(skill)
        Run(form, "btnOpen_Click")
        Run(form, "btnfolder_Click", chosenPath:=folder)
        Return form
    End Function

    <Fact>
    Public Sub FolderIsRatedRankedAndCounted()
        FreshDatabase()
        Dim form = RateFolder(ResumeFolder())
        Dim view As DataView = form.DataGrid1.DataSource
        ' Each score is the weight found over 13, rounded. all.txt has all five keywords for 100,
        ' some.html has SQL and ORACLE for 7/13 ≈ 54, and deep.rtf has BACKUP for 1/13 ≈ 8. MySQL
        ' counts for nothing.
        Assert.Equal(3, view.Count)
        ' DATABASE weighs 13: SQL 4, ORACLE 3, PL/SQL 3, INDEXING 2, BACKUP 1.
        Assert.Equal({100, 54, 8}, Enumerable.Range(0, 3).Select(Function(r) CInt(form.DataGrid1(r, 2))).ToArray)
        Assert.Equal({1, 2, 3}, Enumerable.Range(0, 3).Select(Function(r) CInt(form.DataGrid1(r, 1))).ToArray)
        Assert.EndsWith("deep.rtf", CStr(form.DataGrid1(2, 3)))
        Assert.Equal("bob@corp.com", form.DataGrid1(1, 4))
        ' The counter shows the three resumes rated, and one search record has been saved without
        ' the user asking.
        Assert.Equal("3", form.txtCounter.Text)
        Assert.Equal(1, New RESUMERATER.DBFUNCTIONS().SEARCHDATA_SELECT_ALL().Tables(0).Rows.Count)
        form.Close()
    End Sub

    <Fact>
    Public Sub KeywordsEndingInASignMatchButNotInsideLongerWords()
        FreshDatabase()
        Dim folder As String = Path.Combine(Path.GetTempPath(), "rr-" & Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(folder)
        File.WriteAllText(Path.Combine(folder, "all.txt"), "C#, VB.NET" & vbLf & "ASP.NET (ADO.NET), SQL Server")
        ' inside.txt scores only C#, 4 of 15 ≈ 27: SQL Server inside MySQL Server and ASP.NET
        ' inside ASP.NETCore do not count.
        File.WriteAllText(Path.Combine(folder, "inside.txt"), "MySQL Server, ASP.NETCore, C#")
        Dim form = RateFolder(folder, "DOTNET")
        ' DOTNET weighs 15: VB.NET 4, C# 4, ASP.NET 3, ADO.NET 2, SQL SERVER 2.
        Assert.Equal({100, 27}, Enumerable.Range(0, 2).Select(Function(r) CInt(form.DataGrid1(r, 2))).ToArray)
        form.Close()
    End Sub

    <Fact>
    Public Sub BandButtonsFilterByScore()
        FreshDatabase()
        Dim form = RateFolder(ResumeFolder())
        Dim counts As New List(Of Integer)
        For Each band As String In {"btnExcellent_Click", "btnGood_Click", "btnAverage_Click", "btnPoor_Click", "btnAll_Click"}
            Run(form, band)
            counts.Add(CType(form.DataGrid1.DataSource, DataView).Count)
        Next
        ' For the scores 100, 54 and 8 there is one excellent, no good, one average and one poor
        ' resume, and All shows all three.
        Assert.Equal({1, 0, 1, 1, 3}, counts.ToArray)
        form.Close()
    End Sub

    <Fact>
    Public Sub ReIndexScoresTheShareOfListedKeywordsFound()
        FreshDatabase()
        Dim folder As String = ResumeFolder()
        Dim form = RateFolder(folder)
        Run(form, "BTNCUSTOM_Click")
        form.ListBox2.DataSource = New ArrayList From {"BACKUP", "ORACLE", "PERL"}
        ' Scores become the share of listed keywords found. all.txt has BACKUP and ORACLE for 2/3
        ' ≈ 67, some.html has ORACLE and deep.rtf has BACKUP for 1/3 ≈ 33 each, and no file has
        ' PERL.
        Run(form, "btnReIndex_Click")
        Assert.Equal({67, 33, 33}, Enumerable.Range(0, 3).Select(Function(r) CInt(form.DataGrid1(r, 2))).ToArray)
        ' A resume gone since the rating scores 0.
        File.Delete(Path.Combine(folder, "some.html"))
        Run(form, "btnReIndex_Click")
        ' The deleted some.html now scores 0, and the rows read 67, 33, 0.
        Assert.Equal({67, 33, 0}, Enumerable.Range(0, 3).Select(Function(r) CInt(form.DataGrid1(r, 2))).ToArray)
        form.Close()
    End Sub

    <Fact>
    Public Sub EmailAndCommentEditsAreCheckedAndKeptOnTheirRow()
        FreshDatabase()
        Dim form = RateFolder(ResumeFolder())
        ' The edit is aimed at row 1, column 4, which is some.html's email, through the form's
        ' private fields.
        SetField(form, "ROWNO", 1)
        SetField(form, "COLNO", 4)
        form.txtEmailEditText.Text = "no address"
        Run(form, "btnEmailEditSave_Click")
        Assert.Contains("Please enter Valid Email", Messages.Single)
        form.txtEmailEditText.Text = "robert@corp.com"
        Run(form, "btnEmailEditSave_Click")
        Assert.Equal({"ann@mail.com", "robert@corp.com", "cy@deep.com"}, Enumerable.Range(0, 3).Select(Function(r) CStr(form.DataGrid1(r, 4))).ToArray)
        ' Column 6 is the comments column, where 500 characters are refused.
        SetField(form, "COLNO", 6)
        form.TextBox1.Text = New String("x"c, 500)
        Run(form, "Button3_Click")
        Assert.Contains("500 characters", Messages.Single)
        form.TextBox1.Text = "call on Monday"
        Run(form, "Button3_Click")
        Assert.Equal("call on Monday", form.DataGrid1(1, 6))
        ' With no resume tagged, the interview button asks for tags first.
        Run(form, "btnInterview_Click")
        Assert.Contains("First Tag few", Messages.Single)
        form.Close()
    End Sub

    <Fact>
    Public Sub CounterAtTenThousandStopsNewRatings()
        FreshDatabase()
        ' At 10000, the open step hides both ways of choosing resumes and shows the counter
        ' instead.
        Call New RESUMERATER.DBFUNCTIONS().UPDATE_RESUME_COUNTER(10000)
        Dim form = Shown(New RESUMERATER.readResumes)
        form.rdbnonit.Checked = True
        Run(form, "btnOpen_Click")
        Assert.False(form.btnFiles.Visible Or form.btnfolder.Visible)
        Assert.True(form.pnlResumeProcessedConter.Visible)
        Assert.Equal("10000", form.txtResumeProcessedCounter.Text)
        form.Close()
    End Sub
End Class
