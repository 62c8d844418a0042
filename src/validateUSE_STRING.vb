''' <summary>
''' Hands the processed-resume counter and the stored e-mails to the website's master counter
''' (WSEMAILSTORE, at the URL of the WSEMAILSTORE setting). Only when the website takes them is the
''' counter set to 0 and the stored e-mails emptied.
''' </summary>
Public Class validateUSE_STRING
    Private objdbfunctions As New DBFUNCTIONS

    Public Function checkvalid() As Boolean
        Try
            Dim service As New WRWSEMAILSTORE.WSEMAILSTORE
            service.Url = Configuration.ConfigurationManager.AppSettings("WSEMAILSTORE")
            If service.insertgrstore_ARRAYLIST(objdbfunctions.GET_GRSTORE(), objdbfunctions.GET_RESUME_COUNTER()) = True Then
                objdbfunctions.RESET_COUNTER_AND_GRSTORE()
                Return True
            End If
        Catch ex As Exception
        End Try
        Return False
    End Function

    Public Function resetByUser() As Boolean
        Return checkvalid()
    End Function
End Class
