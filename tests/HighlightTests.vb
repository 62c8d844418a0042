''' <summary>
''' Checks that highlighting writes a copy of a resume with keyword links and opens it in the
''' browser, and that Button1 opens the resume in the editor. Because xUnit makes a new instance for
''' each test, no test reads another test's log. Recorded polls that log, and Highlighted checks
''' that the browser was given the copy under HIGHLIGHTEDRESUME before reading the copy.
''' </summary>
Public Class HighlightTests
    Private ReadOnly opened As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid.ToString("N") & ".log")

    ''' <summary>Puts the browser and editor stand-ins on PATH, recording into a log of this test's own.</summary>
    Public Sub New()
        Dim programs As String = Path.GetFullPath(Path.Combine(RESUMERATER.DACONNECTION.apathfinder, "../../../../stubs/programs"))
        Environment.SetEnvironmentVariable("PATH", programs & Path.PathSeparator & Environment.GetEnvironmentVariable("PATH"))
        Environment.SetEnvironmentVariable("RESUMERATER_OPENED", opened)
    End Sub

    ''' <summary>Waits for a stand-in to record the expected text, and returns all they recorded.</summary>
    Private Function Recorded(ByVal expected As String) As String
        ' The loop makes up to 50 tries 100 ms apart, about five seconds. On timeout it still
        ' returns what was recorded, so a failing assertion shows the log.
        For tries As Integer = 1 To 50
            If File.Exists(opened) AndAlso File.ReadAllText(opened).Contains(expected) Then Exit For
            Threading.Thread.Sleep(100)
        Next
        Return If(File.Exists(opened), File.ReadAllText(opened), "")
    End Function

    Private Function Highlighted(ByVal name As String) As String
        Dim copy As String = RESUMERATER.DACONNECTION.apathfinder & "HIGHLIGHTEDRESUME" & Path.DirectorySeparatorChar & name
        Assert.Contains("IEXPLORE " & copy, Recorded(copy))
        Return File.ReadAllText(copy)
    End Function

    <Fact>
    Public Sub RatedTextResumeOpensAndIsWrittenWithKeywordLinks()
        FreshDatabase()
        Dim form = RateResumesTests.RateFolder(RateResumesTests.ResumeFolder())
        Run(form, "btnHighlightd_Click")
        Assert.Contains("PLEASE SELECT ONE RESUME", Messages.Single)
        form.DataGrid1(0, 0) = True
        Run(form, "btnHighlightd_Click")
        ' The copy of all.txt is named all.HTML, with an upper-case extension, while the copy of
        ' deep.rtf is named deep.html.
        Dim page As String = Highlighted("all.HTML")
        Assert.Contains("wiki/ORACLE""target =_blank><b><i><font color=red>ORACLE</font>", page)
        Assert.Contains("<font color=red>PL/SQL</font>", page)
        ' A keyword inside a longer word or inside a link is left alone, and the next one is linked.
        Assert.Contains("MySQL, <a href=""http://en.wikipedia.org/wiki/SQL", page)
        ' No link starts right after a slash, so the SQL inside PL/SQL is not linked on its own.
        Assert.DoesNotContain("/<a", page)
        Run(form, "Button1_Click")
        ' Button1 opens the ticked resume's path, taken from grid column 3, in NOTEPAD.
        Assert.Contains("NOTEPAD " & CStr(form.DataGrid1(0, 3)), Recorded("NOTEPAD"))
        form.Close()
    End Sub

    <Fact>
    Public Sub SavedRtfResumeThroughWordAndTextResumeAreHighlighted()
        FreshDatabase()
        SearchTests.SavedSearch("rtf").Close()
        Dim search = Shown(New RESUMERATER.searchdataread_sort)
        search.DataGrid1(0, 3) = True
        Run(search, "btngetdata_Click")
        ' Row 2 of the search's resumes is deep.rtf, ranked third; column 0 is its tick.
        search.DataGrid2(2, 0) = True
        Run(search, "btnHighlightd_Click")
        Dim page As String = Highlighted("deep.html")
        Assert.Contains("backups, <a href=""http://en.wikipedia.org/wiki/BACKUP", page)
        ' The RTF is read through Word, so the page holds its text without RTF control words.
        Assert.DoesNotContain("\rtf", page)
        search.DataGrid2(2, 0) = False
        search.DataGrid2(0, 0) = True
        Run(search, "btnHighlightd_Click")
        page = Highlighted("all.HTML")
        Assert.Contains("MySQL, <a href=""http://en.wikipedia.org/wiki/SQL", page)
        Assert.DoesNotContain("/<a", page)
        search.Close()
    End Sub
End Class
