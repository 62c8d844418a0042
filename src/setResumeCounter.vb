''' <summary>
''' Wraps DBFUNCTIONS calls that update and read the resume counter, creating a new data object for
''' each call and returning its integer result unchanged.
''' </summary>
Public Class setResumeCounter

    Public Function setNewCounter(ByVal ttl As Integer) As Integer

        Dim objDBmodule As New DBFUNCTIONS
        Dim intStatus As Integer

        intStatus = objDBmodule.UPDATE_RESUME_COUNTER(ttl)

        Return intStatus

    End Function

    Public Function getCounter() As Integer

        Dim objDBmodule As New DBFUNCTIONS
        Dim intStatus As Integer

        intStatus = objDBmodule.GET_RESUME_COUNTER()

        Return intStatus

    End Function
End Class
