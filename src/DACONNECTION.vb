''' <summary>
''' Where the program keeps its files: GRlist.mdb, the help pages, EXCELSHEET.xls and HIGHLIGHTEDRESUME.
''' </summary>
Public Class DACONNECTION
    ''' <summary>
    ''' The program's folder, ending in a directory separator, so callers append file names to it.
    ''' </summary>
    Public Shared ReadOnly Property apathfinder() As String
        Get
            Dim folder As String = AppDomain.CurrentDomain.BaseDirectory
            If Not folder.EndsWith(IO.Path.DirectorySeparatorChar) Then folder &= IO.Path.DirectorySeparatorChar
            Return folder
        End Get
    End Property
End Class
