' Stand-in for the maker's list and counter web service (WSEMAILSTORE.asmx), a server these machines
' lack: a small SOAP server on this machine, at the address given as its argument (the program's
' WSEMAILSTORE setting points there). It answers the proxy's four operations. checkVersion and
' getLatestLists serve the version and the lists from lists.xml beside it. The counter reset is the
' program's usage limit, so insertgrstore and insertgrstore_ARRAYLIST always answer False.

Module WSEMAILSTORE
    Private Const SERVICENAMESPACE As String = "http://192.168.2.2/GRWEBSERVICE"

    Sub Main(ByVal args() As String)
        Dim listener As New HttpListener
        listener.Prefixes.Add(args(0))
        listener.Start()
        Console.WriteLine("WSEMAILSTORE stand-in listening at " & args(0))
        Do
            Dim context As HttpListenerContext = listener.GetContext()
            Dim action As String = context.Request.Headers("SOAPAction").Trim(""""c)
            Dim operation As String = action.Substring(action.LastIndexOf("/"c) + 1)
            Dim result As String
            Select Case operation
                Case "checkVersion"
                    result = "<checkVersionResult>" & CInt(Lists().Tables("VERSION").Rows(0)("NUMBER")) & "</checkVersionResult>"
                Case "getLatestLists"
                    Dim ds As DataSet = Lists()
                    ds.Tables.Remove("VERSION")
                    Dim text As New StringWriter
                    Dim serializer As New XmlSerializer(GetType(DataSet), New XmlRootAttribute("getLatestListsResult") With {.Namespace = SERVICENAMESPACE})
                    Using writer As XmlWriter = XmlWriter.Create(text, New XmlWriterSettings With {.OmitXmlDeclaration = True})
                        serializer.Serialize(writer, ds)
                    End Using
                    result = text.ToString
                Case Else
                    result = "<" & operation & "Result>false</" & operation & "Result>"
            End Select
            Dim reply() As Byte = Text.Encoding.UTF8.GetBytes("<?xml version=""1.0"" encoding=""utf-8""?><soap:Envelope xmlns:soap=""http://schemas.xmlsoap.org/soap/envelope/""><soap:Body><" & operation & "Response xmlns=""" & SERVICENAMESPACE & """>" & result & "</" & operation & "Response></soap:Body></soap:Envelope>")
            context.Response.ContentType = "text/xml; charset=utf-8"
            context.Response.OutputStream.Write(reply, 0, reply.Length)
            context.Response.Close()
        Loop
    End Sub

    Private Function Lists() As DataSet
        Dim ds As New DataSet
        ds.ReadXml(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "lists.xml"))
        Return ds
    End Function
End Module
