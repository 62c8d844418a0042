' Stand-in for JRO.JetEngine, the Jet engine's compaction (a host these machines lack). Compacts
' the SQLite database named by the source's Data Source into the destination's (VACUUM INTO).
Imports Mono.Data.Sqlite

<System.Runtime.InteropServices.ProgId("JRO.JetEngine")>
Public Class JetEngine
    Public Sub CompactDatabase(ByVal source As String, ByVal destination As String)
        Using conn As New SqliteConnection("Data Source=" & DataSourceOf(source) & ";Version=3")
            conn.Open()
            Using cmd As New SqliteCommand("VACUUM INTO @p0", conn)
                cmd.Parameters.AddWithValue("@p0", DataSourceOf(destination))
                cmd.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    Private Shared Function DataSourceOf(ByVal connectionString As String) As String
        For Each part As String In connectionString.Split(";"c)
            Dim pair() As String = part.Split(New Char() {"="c}, 2)
            If pair(0).Trim.ToLower = "data source" Then Return pair(1).Trim.Replace("\"c, IO.Path.DirectorySeparatorChar)
        Next
        Return ""
    End Function
End Class
