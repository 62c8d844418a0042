''' <summary>
''' Tests DBFUNCTIONS directly against the database. FreshDatabase runs in the constructor, and
''' xUnit builds a new instance for each test, so every test starts from the same contents. The
''' expected numbers rest on those contents, such as function 103 weighing 13 in all, and on the
''' codes that the insert methods return.
''' </summary>
Public Class DataLayerTests
    Private ReadOnly db As RESUMERATER.DBFUNCTIONS

    Public Sub New()
        FreshDatabase()
        db = New RESUMERATER.DBFUNCTIONS
    End Sub

    <Fact>
    Public Sub ScoresSumTheWeightsOfTheListedKeywords()
        Assert.Equal(13, CInt(db.GETKEYWORDWEIGHTFORFUNCTION(103).Tables(0).Rows(0)(0)))
        ' SQL 4 plus BACKUP 1 gives 5. An empty quoted name matches nothing, so the sum comes back
        ' as DBNull, not 0.
        Assert.Equal(5, CInt(db.GETALLKEYWORDS_WITHWEIGHTS_BYKEYWORDSLIST(103, "'SQL','BACKUP'").Tables(0).Rows(0)(0)))
        Assert.True(IsDBNull(db.GETALLKEYWORDS_WITHWEIGHTS_BYKEYWORDSLIST(103, "''").Tables(0).Rows(0)(0)))
    End Sub

    <Fact>
    Public Sub SearchesFilterByPeriodFunctionSavedAndName()
        Dim recent As Integer = db.INSERT_INTO_SEARCHDATA("<NewDataSet />", Now.ToString, 103)
        Dim old As Integer = db.INSERT_INTO_SEARCHDATA("<NewDataSet />", Now.AddDays(-100).ToString, 101)
        db.UPDATE_SEARCHDATA("<NewDataSet />", old, "OLD ONE", True)
        Dim ids = Function(ds As DataSet) ds.Tables(0).Rows.Cast(Of DataRow).Select(Function(r) CInt(r(0))).ToArray
        ' The first argument is days back: 90 leaves out old, at 100 days, and 900 takes both. 101
        ' keeps only that function, and YES with a name keeps only saved searches of that name.
        Assert.Equal({recent}, ids(db.SEARCHDATA_SELECT_PARAMETER(90, 0, "NO", "")))
        Assert.Equal({recent, old}, ids(db.SEARCHDATA_SELECT_PARAMETER(900, 0, "NO", "")))
        Assert.Equal({old}, ids(db.SEARCHDATA_SELECT_PARAMETER(900, 101, "NO", "")))
        Assert.Equal({old}, ids(db.SEARCHDATA_SELECT_PARAMETER(900, 0, "YES", "OLD ONE")))
        Assert.Empty(ids(db.SEARCHDATA_SELECT_PARAMETER(900, 0, "YES", "OTHER")))
        Dim before As Date = Now.AddDays(-50)
        ' Only old, 100 days back, falls before this cut-off of 50 days ago, and its second column
        ' reads JAVA.
        Dim listed As DataTable = db.SEARCHDATA_SELECT_PARAMETER_LESSTHANDATE("#" & before.Month & "/" & before.Day & "/" & before.Year & " 23:59:59#").Tables(0)
        Assert.Equal(3, listed.Columns.Count)
        Assert.Equal("JAVA", listed.Rows.Cast(Of DataRow).Single()(1))
        Assert.Equal(1, db.SEARCHNAME_SELECT_COUNT("OLD ONE"))
        Assert.Equal(2, db.DELETE_SEARCHDATA_BY_PARAMETERS(recent & "," & old))
    End Sub

    <Fact>
    Public Sub ExcelColumnsRefuseRepeatsAndASixth()
        ' The insert is given the quote doubled and the delete is given it single. An insert
        ' returns 1, a repeat returns 100 and a sixth column returns 200.
        Assert.Equal(1, db.INSERT_INTO_EXCEL_PREFERENCE("O''NEIL"))
        Assert.Equal(100, db.INSERT_INTO_EXCEL_PREFERENCE("O''NEIL"))
        For Each heading As String In {"B", "C", "D", "E"}
            Assert.Equal(1, db.INSERT_INTO_EXCEL_PREFERENCE(heading))
        Next
        Assert.Equal(200, db.INSERT_INTO_EXCEL_PREFERENCE("F"))
        db.DELETE_EXCEL_PREFERENCE("O'NEIL")
        Assert.Equal({"B", "C", "D", "E"}, db.SELECT_EXCEL_PREFERENCE().Tables(0).Rows.Cast(Of DataRow).Select(Function(r) CStr(r(0))).ToArray)
    End Sub

    <Fact>
    Public Sub CounterAddsEachRatingRun()
        ' setNewCounter returns the running total: 3, then 3 + 4 = 7.
        Assert.Equal(3, New RESUMERATER.setResumeCounter().setNewCounter(3))
        Assert.Equal(7, New RESUMERATER.setResumeCounter().setNewCounter(4))
        Assert.Equal(7, db.GET_RESUME_COUNTER())
    End Sub
End Class
