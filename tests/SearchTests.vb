''' <summary>
''' Tests saving a rating as a named search and reading it back in searchdataread_sort, the refusal
''' of empty and repeated names, the linked function boxes, and compact_database's deleting,
''' compacting and tick drawing. SavedSearch rates the usual folder, tags the best resume and saves
''' the search under a name, then leaves the form open for the caller to go on with or close;
''' HighlightTests reuses it.
''' </summary>
Public Class SearchTests
    ''' <summary>Rates a folder, tags its best resume and saves the search under a name.</summary>
    Public Shared Function SavedSearch(ByVal name As String) As RESUMERATER.readResumes
        Dim form = RateResumesTests.RateFolder(RateResumesTests.ResumeFolder())
        ' Column 5 is TAG, so row 0 comes back tagged when the search is read.
        form.DataGrid1(0, 5) = True
        Run(form, "BTNUPDATESEARCH_Click")
        form.txtSearchName.Text = name
        Run(form, "btnSaveSearchName_Click")
        Return form
    End Function

    <Fact>
    Public Sub SavedSearchIsListedAndItsResumesComeBackRanked()
        FreshDatabase()
        SavedSearch("shortlist").Close()
        Assert.Contains("SEARCH SAVED SUCCESSFULLY", Messages.Single)
        Dim search = Shown(New RESUMERATER.searchdataread_sort)
        Assert.Equal(1, CType(search.DataGrid1.DataSource, DataTable).Rows.Count)
        Run(search, "btngetdata_Click")
        Assert.Contains("PLEASE SELECT A SEARCH", Messages.Single)
        ' Column 3 of a row in the list of searches is its tick.
        search.DataGrid1(0, 3) = True
        Run(search, "btngetdata_Click")
        Assert.Empty(Messages)
        ' The resumes come back in the saved order with the same scores: 100, 54 and 8.
        Assert.Equal({100, 54, 8}, Enumerable.Range(0, 3).Select(Function(r) CInt(search.DataGrid2(r, 2))).ToArray)
        Assert.Equal({True, False, False}, Enumerable.Range(0, 3).Select(Function(r) CBool(search.DataGrid2(r, 5))).ToArray)
        Assert.Equal("ann@mail.com", search.DataGrid2(0, 4))
        search.Close()
    End Sub

    ''' <summary>Saves the search under the name typed, twice, as a user who tries again does.</summary>
    Private Shared Sub NameInUseIsRefusedTwice(ByVal form As Form)
        ' Clicking twice checks that the refusal repeats rather than passing the second time.
        For click As Integer = 1 To 2
            Run(form, "btnSaveSearchName_Click")
            Assert.Contains("YOU ALREADY HAVE ASSIGNED THIS SEARCHNAME", Messages.Single)
        Next
    End Sub

    <Fact>
    Public Sub SearchNameMustBeGivenAndNew()
        FreshDatabase()
        SavedSearch("shortlist").Close()
        ' An empty name is refused, which leaves this second rating saved but unnamed, under the
        ' id kept in SEARCHID.
        Dim form = SavedSearch("")
        Assert.Contains("PLEASE ENTER SEARCH NAME", Messages.Single)
        Run(form, "BTNUPDATESEARCH_Click")
        ' This name differs from shortlist only in case and surrounding spaces, and it is refused
        ' all the same.
        form.txtSearchName.Text = " Shortlist "
        NameInUseIsRefusedTwice(form)
        Dim unnamed As Integer = Field(form, "SEARCHID")
        form.Close()
        ' Search My Searches refuses the name for the search left unnamed, each time too.
        Dim search = Shown(New RESUMERATER.searchdataread_sort)
        ' Two searches are listed, and the row whose id in column 0 matches the unnamed one is
        ' ticked.
        search.DataGrid1(Enumerable.Range(0, 2).First(Function(r) CInt(search.DataGrid1(r, 0)) = unnamed), 3) = True
        Run(search, "btngetdata_Click")
        Run(search, "btnupdatesearch_Click")
        search.txtSearchName.Text = "shortlist"
        NameInUseIsRefusedTwice(search)
        search.Close()
    End Sub

    <Fact>
    Public Sub TickingOneFunctionBoxUnticksTheOther()
        FreshDatabase()
        ' Both forms get the same check, with the boxes found anywhere among their nested
        ' controls.
        For Each form As Form In {New RESUMERATER.compact_database, New RESUMERATER.searchdataread_sort}
            Dim nonIT, IT As CheckBox
            nonIT = Shown(form).Controls.Find("CHKNONIT", True).Single
            IT = form.Controls.Find("CHKIT", True).Single
            nonIT.Checked = True
            IT.Checked = True
            Assert.Equal({False, True}, {nonIT.Checked, IT.Checked})
            form.Close()
        Next
    End Sub

    <Fact>
    Public Sub DeletingTickedSearchesCompactsTheDatabase()
        FreshDatabase()
        Dim db As New RESUMERATER.DBFUNCTIONS
        ' Twenty records of about 20,000 characters each enlarge the file so that the compaction
        ' can be measured.
        For i As Integer = 1 To 20
            db.INSERT_INTO_SEARCHDATA("<NewDataSet>" & New String("x"c, 20000) & "</NewDataSet>", Now.ToString, 1)
        Next
        Dim file As String = RESUMERATER.DACONNECTION.apathfinder & "GRlist.mdb"
        Dim sizeBefore As Long = New FileInfo(file).Length
        Dim admin = Shown(New RESUMERATER.compact_database)
        ' With nothing ticked, Button2 refuses; Button4 then ticks every row, and Button2 deletes
        ' them all.
        Run(admin, "Button2_Click")
        Assert.Contains("PLEASE SELECT ONLY/ANY ONE", Messages.Single)
        Run(admin, "Button4_Click")
        Run(admin, "Button2_Click")
        Assert.Contains("SELECTED SEARCHES DELETED SUCCESSFULLY.", Messages.Last)
        Assert.Equal(0, db.SEARCHDATA_SELECT_ALL().Tables(0).Rows.Count)
        Assert.Equal(0, CType(admin.DataGrid1.DataSource, DataTable).Rows.Count)
        ' Compaction must bring the file below a tenth of its size before the deletion.
        Assert.True(New FileInfo(file).Length < sizeBefore / 10)
        admin.Close()
    End Sub

    ''' <summary>The dark pixels, such as a tick's, in the first two rows' tick cells as the grid draws them.</summary>
    Private Shared Function DrawnTicks(ByVal grid As DataGrid) As Integer()
        Using picture As New Drawing.Bitmap(grid.Width, grid.Height)
            grid.DrawToBitmap(picture, New Drawing.Rectangle(Drawing.Point.Empty, grid.Size))
            Return Enumerable.Range(0, 2).Select(Function(r)
                                                     Dim cell = grid.GetCellBounds(r, 3)
                                                     ' Pixels are walked row by row over the cell: in a
                                                     ' cell 40 wide, p = 85 is x offset 5 and y offset 2.
                                                     ' A pixel with brightness under 0.2 counts as dark.
                                                     Return Enumerable.Range(0, cell.Width * cell.Height).Count(Function(p) picture.GetPixel(cell.X + p Mod cell.Width, cell.Y + p \ cell.Width).GetBrightness < 0.2)
                                                 End Function).ToArray
        End Using
    End Function

    <Fact>
    Public Sub SelectAllAndDeselectAllDrawEveryTick()
        FreshDatabase()
        Dim db As New RESUMERATER.DBFUNCTIONS
        db.INSERT_INTO_SEARCHDATA("<NewDataSet />", Now.ToString, 1)
        db.INSERT_INTO_SEARCHDATA("<NewDataSet />", Now.ToString, 1)
        Dim admin = Shown(New RESUMERATER.compact_database)
        Run(admin, "btnConsultant_Click")
        Dim cleared = DrawnTicks(admin.DataGrid1)
        Run(admin, "Button4_Click")
        Dim ticked = DrawnTicks(admin.DataGrid1)
        ' A tick adds dark pixels to each cell, and Button5 must bring both counts back exactly.
        Assert.True(ticked(0) > cleared(0) AndAlso ticked(1) > cleared(1))
        Run(admin, "Button5_Click")
        Assert.Equal(cleared, DrawnTicks(admin.DataGrid1))
        admin.Close()
    End Sub
End Class
