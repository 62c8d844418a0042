Imports Mono.Data.Sqlite

''' <summary>
''' The program's data layer over GRlist.mdb in the program folder, a SQLite file made from GRlist.sql
''' when it is missing. Search dates are stored as yyyy-MM-dd HH:mm:ss so that they sort as dates.
''' </summary>
Public Class DBFUNCTIONS
    Private Const DATEFORMAT As String = "yyyy-MM-dd HH:mm:ss"

    Private Function OpenConnection() As SqliteConnection
        Dim dbfile As String = DACONNECTION.apathfinder & "GRlist.mdb"
        Dim isNew As Boolean = Not IO.File.Exists(dbfile)
        Dim conn As New SqliteConnection("Data Source=" & dbfile & ";Version=3")
        conn.Open()
        If isNew Then
            Using cmd As New SqliteCommand(IO.File.ReadAllText(DACONNECTION.apathfinder & "GRlist.sql"), conn)
                cmd.ExecuteNonQuery()
            End Using
        End If
        Return conn
    End Function

    Private Function NewCommand(ByVal conn As SqliteConnection, ByVal sql As String, ByVal values() As Object) As SqliteCommand
        Dim cmd As New SqliteCommand(sql, conn)
        For i As Integer = 0 To values.Length - 1
            cmd.Parameters.AddWithValue("@p" & i, values(i))
        Next
        Return cmd
    End Function

    Private Function Query(ByVal sql As String, ByVal ParamArray values() As Object) As DataSet
        Dim ds As New DataSet
        Using conn As SqliteConnection = OpenConnection(), cmd As SqliteCommand = NewCommand(conn, sql, values)
            Dim adapter As New SqliteDataAdapter(cmd)
            adapter.Fill(ds)
        End Using
        Return ds
    End Function

    Private Function Execute(ByVal sql As String, ByVal ParamArray values() As Object) As Integer
        Using conn As SqliteConnection = OpenConnection(), cmd As SqliteCommand = NewCommand(conn, sql, values)
            Return cmd.ExecuteNonQuery()
        End Using
    End Function

    Private Function Scalar(ByVal sql As String, ByVal ParamArray values() As Object) As Integer
        Using conn As SqliteConnection = OpenConnection(), cmd As SqliteCommand = NewCommand(conn, sql, values)
            Dim result As Object = cmd.ExecuteScalar()
            If result Is Nothing OrElse IsDBNull(result) Then Return 0
            Return CInt(result)
        End Using
    End Function

    Public Function GETFUNCTIONLIST() As DataSet
        Return Query("SELECT FUNCTIONID, FUNCTIONNM FROM FUNCTIONMASTER ORDER BY FUNCTIONNM")
    End Function

    Public Function GETFUNCTIONID_BYFUNCTIONNM(ByVal name As String) As Integer
        Return Scalar("SELECT FUNCTIONID FROM FUNCTIONMASTER WHERE FUNCTIONNM = @p0", name)
    End Function

    Public Function GETALLKEYWORDS_WITHWEIGHTS(ByVal fid As Integer) As DataSet
        Return Query("SELECT KEYWORDNM, WEIGHTAGE FROM KEYWORDMASTER WHERE FUNCTIONID = @p0 ORDER BY KEYWORDNM", fid)
    End Function

    Public Function GETKEYWORDWEIGHTFORFUNCTION(ByVal fid As Integer) As DataSet
        Return Query("SELECT SUM(WEIGHTAGE) FROM KEYWORDMASTER WHERE FUNCTIONID = @p0", fid)
    End Function

    ''' <summary>
    ''' keywordlist is a quoted SQL list built by the caller, such as 'JAVA','SQL'.
    ''' </summary>
    Public Function GETALLKEYWORDS_WITHWEIGHTS_BYKEYWORDSLIST(ByVal fid As Integer, ByVal keywordlist As String) As DataSet
        Return Query("SELECT SUM(WEIGHTAGE) FROM KEYWORDMASTER WHERE FUNCTIONID = @p0 AND KEYWORDNM IN (" & keywordlist & ")", fid)
    End Function

    Public Function ADD_KEYWORD_VOTE(ByVal fid As Integer, ByVal keyword As String) As Integer
        Return Execute("UPDATE KEYWORDMASTER SET WEIGHTAGE = WEIGHTAGE + 1 WHERE FUNCTIONID = @p0 AND KEYWORDNM = @p1", fid, keyword)
    End Function

    Public Function INSERT_INTO_SEARCHDATA(ByVal searchxml As String, ByVal searchdate As String, ByVal fid As Integer) As Integer
        Try
            Dim stored As String = DateTime.Parse(searchdate).ToString(DATEFORMAT)
            Return Scalar("INSERT INTO SEARCHDATA (SEARCHDATA, SEARCHDATE, FUNCTIONID) VALUES (@p0, @p1, @p2); SELECT last_insert_rowid()", searchxml, stored, fid)
        Catch ex As Exception
            Return 0
        End Try
    End Function

    Private Const SEARCHLIST As String = "SELECT S.SEARCHID, F.FUNCTIONNM, S.SEARCHDATE FROM SEARCHDATA S INNER JOIN FUNCTIONMASTER F ON S.FUNCTIONID = F.FUNCTIONID "

    Public Function SEARCHDATA_SELECT_ALL() As DataSet
        Return Query(SEARCHLIST & "ORDER BY S.SEARCHDATE DESC")
    End Function

    ''' <summary>
    ''' days: searches made within that many days; fid 0 for all; saved "YES" for named searches only;
    ''' searchname "" for any name.
    ''' </summary>
    Public Function SEARCHDATA_SELECT_PARAMETER(ByVal days As Integer, ByVal fid As Integer, ByVal saved As String, ByVal searchname As String) As DataSet
        Dim since As String = DateTime.Now.AddDays(-days).ToString(DATEFORMAT)
        Return Query(SEARCHLIST & "WHERE S.SEARCHDATE >= @p0 AND (@p1 = 0 OR S.FUNCTIONID = @p1) AND (@p2 <> 'YES' OR S.SEARCHNAME IS NOT NULL) AND (@p3 = '' OR S.SEARCHNAME = @p3) ORDER BY S.SEARCHDATE DESC", since, fid, saved, searchname)
    End Function

    ''' <summary>
    ''' jetdate is a Jet date literal in month/day/year order, such as #3/5/2026 23:59:59#.
    ''' </summary>
    Public Function SEARCHDATA_SELECT_PARAMETER_LESSTHANDATE(ByVal jetdate As String) As DataSet
        Dim upto As DateTime = DateTime.Parse(jetdate.Trim("#"c), Globalization.CultureInfo.InvariantCulture)
        Return Query(SEARCHLIST & "WHERE S.SEARCHDATE <= @p0 ORDER BY S.SEARCHDATE DESC", upto.ToString(DATEFORMAT))
    End Function

    Public Function SEARCHDATA_SELECT_SPECIFIC(ByVal searchid As Integer) As DataSet
        Return Query("SELECT SEARCHDATA FROM SEARCHDATA WHERE SEARCHID = @p0", searchid)
    End Function

    Public Function SEARCHDATA_SELECT_SPECIFIC_searchname(ByVal searchid As Integer) As DataSet
        Return Query("SELECT SEARCHNAME FROM SEARCHDATA WHERE SEARCHID = @p0", searchid)
    End Function

    Public Function SEARCHNAME_SELECT_COUNT(ByVal searchname As String) As Integer
        Return Scalar("SELECT COUNT(*) FROM SEARCHDATA WHERE SEARCHNAME = @p0", searchname)
    End Function

    ''' <summary>
    ''' Stores the edited rows and the name of a search, whether it is named now (isNew) or renamed.
    ''' </summary>
    Public Function UPDATE_SEARCHDATA(ByVal searchxml As String, ByVal searchid As Integer, ByVal searchname As String, ByVal isNew As Boolean) As Integer
        Return Execute("UPDATE SEARCHDATA SET SEARCHDATA = @p0, SEARCHNAME = @p1 WHERE SEARCHID = @p2", searchxml, searchname, searchid)
    End Function

    Public Function SELECT_SEARCHNAMES_DISTINCT() As DataSet
        Return Query("SELECT DISTINCT SEARCHNAME FROM SEARCHDATA WHERE SEARCHNAME IS NOT NULL ORDER BY SEARCHNAME")
    End Function

    ''' <summary>
    ''' searchids is a comma-separated list such as "5,9". Returns the rows deleted.
    ''' </summary>
    Public Function DELETE_SEARCHDATA_BY_PARAMETERS(ByVal searchids As String) As Integer
        Dim deleted As Integer = 0
        For Each id As String In searchids.Split(","c)
            deleted += Execute("DELETE FROM SEARCHDATA WHERE SEARCHID = @p0", CInt(id))
        Next
        Return deleted
    End Function

    Public Function SELECT_EXCEL_PREFERENCE() As DataSet
        Return Query("SELECT COLUMNNAME FROM EXCELPREFERENCE ORDER BY rowid")
    End Function

    ''' <summary>
    ''' heading comes with its single quotes doubled for a SQL literal. Returns 100 when it exists,
    ''' 200 when five are stored, 0 on failure and 1 when added.
    ''' </summary>
    Public Function INSERT_INTO_EXCEL_PREFERENCE(ByVal heading As String) As Integer
        Try
            heading = heading.Replace("''", "'")
            If Scalar("SELECT COUNT(*) FROM EXCELPREFERENCE WHERE COLUMNNAME = @p0", heading) <> 0 Then Return 100
            If Scalar("SELECT COUNT(*) FROM EXCELPREFERENCE") >= 5 Then Return 200
            Return Execute("INSERT INTO EXCELPREFERENCE (COLUMNNAME) VALUES (@p0)", heading)
        Catch ex As Exception
            Return 0
        End Try
    End Function

    Public Function DELETE_EXCEL_PREFERENCE(ByVal heading As String) As Integer
        Return Execute("DELETE FROM EXCELPREFERENCE WHERE COLUMNNAME = @p0", heading)
    End Function

    Public Function INSERT_INTO_GRSTORE(ByVal emails As String) As Integer
        Return Execute("INSERT INTO GRSTORE (EMAILS) VALUES (@p0)", emails)
    End Function

    ''' <summary>
    ''' The stored e-mails of every rating run, comma-separated.
    ''' </summary>
    Public Function GET_GRSTORE() As String
        Dim ds As DataSet = Query("SELECT EMAILS FROM GRSTORE")
        Dim emails As New ArrayList
        For Each row As DataRow In ds.Tables(0).Rows
            emails.Add(row(0).ToString)
        Next
        Return String.Join(",", CType(emails.ToArray(GetType(String)), String()))
    End Function

    ''' <summary>
    ''' Sets the counter to 0 and empties the stored e-mails, once the website has taken them.
    ''' </summary>
    Public Sub RESET_COUNTER_AND_GRSTORE()
        Execute("UPDATE TOOLSTATE SET RESUMECOUNTER = 0; DELETE FROM GRSTORE")
    End Sub

    Public Function GET_RESUME_COUNTER() As Integer
        Return Scalar("SELECT RESUMECOUNTER FROM TOOLSTATE")
    End Function

    ''' <summary>
    ''' Adds the resumes of one rating run to the count and returns the new count.
    ''' </summary>
    Public Function UPDATE_RESUME_COUNTER(ByVal rated As Integer) As Integer
        Execute("UPDATE TOOLSTATE SET RESUMECOUNTER = RESUMECOUNTER + @p0", rated)
        Return GET_RESUME_COUNTER()
    End Function

    Public Function GET_LIST_VERSION() As Integer
        Return Scalar("SELECT LISTVERSION FROM TOOLSTATE")
    End Function

    ''' <summary>
    ''' Replaces the master lists with the tables FUNCTIONMASTER (FUNCTIONID, FUNCTIONNM) and KEYWORDMASTER
    ''' (FUNCTIONID, KEYWORDNM, WEIGHTAGE), and stores their version, in one transaction.
    ''' </summary>
    Public Sub REPLACE_MASTER_LISTS(ByVal lists As DataSet, ByVal version As Integer)
        Using conn As SqliteConnection = OpenConnection(), trans As SqliteTransaction = conn.BeginTransaction()
            NewCommand(conn, "DELETE FROM KEYWORDMASTER; DELETE FROM FUNCTIONMASTER", New Object() {}).ExecuteNonQuery()
            For Each row As DataRow In lists.Tables("FUNCTIONMASTER").Rows
                NewCommand(conn, "INSERT INTO FUNCTIONMASTER VALUES (@p0, @p1)", New Object() {CInt(row("FUNCTIONID")), CStr(row("FUNCTIONNM"))}).ExecuteNonQuery()
            Next
            For Each row As DataRow In lists.Tables("KEYWORDMASTER").Rows
                NewCommand(conn, "INSERT INTO KEYWORDMASTER VALUES (@p0, @p1, @p2)", New Object() {CInt(row("FUNCTIONID")), CStr(row("KEYWORDNM")), CInt(row("WEIGHTAGE"))}).ExecuteNonQuery()
            Next
            NewCommand(conn, "UPDATE TOOLSTATE SET LISTVERSION = @p0", New Object() {version}).ExecuteNonQuery()
            trans.Commit()
        End Using
    End Sub
End Class
