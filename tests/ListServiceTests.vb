''' <summary>Starts the WSEMAILSTORE stand-in at the address of the WSEMAILSTORE setting.</summary>
Public Class ListService
    Implements IDisposable
    Private ReadOnly server As Process

    Public Sub New()
        FreshDatabase()
        ' Authority is the setting's host and port, and the server is started on the root path
        ' there.
        Dim url As New Uri(Configuration.ConfigurationManager.AppSettings("WSEMAILSTORE"))
        Dim exe As String = Path.GetFullPath(Path.Combine(RESUMERATER.DACONNECTION.apathfinder, "../../../../stubs/wsemailstore/bin/WSEMAILSTORE.Service.exe"))
        ' The service runs under mono, with the address as its only argument.
        server = Process.Start(New ProcessStartInfo("mono", """" & exe & """ http://" & url.Authority & "/") With {.UseShellExecute = False})
        ' A TCP connection that succeeds shows that the server is listening. After 50 tries 100 ms
        ' apart, about five seconds, the loop gives up and the tests run anyway.
        For tries As Integer = 1 To 50
            Try
                Using client As New Net.Sockets.TcpClient(url.Host, url.Port)
                    Exit For
                End Using
            Catch ex As Net.Sockets.SocketException
                Threading.Thread.Sleep(100)
            End Try
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If Not server.HasExited Then server.Kill()
        server.WaitForExit()
    End Sub
End Class

''' <summary>
''' As an xUnit class fixture, one ListService starts before this class's first test and is disposed
''' after its last.
''' </summary>
Public Class ListServiceTests
    Implements IClassFixture(Of ListService)

    <Fact>
    Public Sub GetLatestListsBringsTheServiceListsOnceThenSaysTheyAreLatest()
        FreshDatabase()
        Dim form = Shown(New RESUMERATER.updateList)
        Run(form, "btnUpdate_Click")
        Assert.Contains("THE LATEST LISTS HAVE BEEN UPDATED", Messages.Single)
        Dim db As New RESUMERATER.DBFUNCTIONS
        ' The fresh database's version 1 becomes the service's 2, with PYTHON added as 104 and
        ' DATABASE's weights now adding to 15 instead of 13.
        Assert.Equal(2, db.GET_LIST_VERSION())
        Assert.Equal(104, db.GETFUNCTIONID_BYFUNCTIONNM("PYTHON"))
        Assert.Equal(15, CInt(db.GETKEYWORDWEIGHTFORFUNCTION(103).Tables(0).Rows(0)(0)))
        Run(form, "btnUpdate_Click")
        Assert.Contains("YOUR LISTS ARE THE LATEST", Messages.Single)
        form.Close()
    End Sub

    <Fact>
    Public Sub CounterResetIsRefusedAndKeepsTheCounter()
        FreshDatabase()
        Dim db As New RESUMERATER.DBFUNCTIONS
        db.UPDATE_RESUME_COUNTER(7)
        db.INSERT_INTO_GRSTORE("ann@mail.com")
        Dim validate As New RESUMERATER.validateUSE_STRING
        ' The service answers False to the counter reset, so the stored counter of 7 and the
        ' stored address both stay.
        Assert.False(validate.checkvalid())
        Assert.False(validate.resetByUser())
        Assert.Equal(7, db.GET_RESUME_COUNTER())
        Assert.Equal("ann@mail.com", db.GET_GRSTORE())
    End Sub
End Class

''' <summary>
''' This class has no ListService fixture, so it starts nothing to answer at the setting's address.
''' </summary>
Public Class ListServiceDownTests
    <Fact>
    Public Sub GetLatestListsAsksToConnectWhenTheServiceIsDown()
        FreshDatabase()
        Dim form = Shown(New RESUMERATER.updateList)
        Run(form, "btnUpdate_Click")
        Assert.Contains("Please connect to the internet", Messages.Single)
        Assert.Equal(1, New RESUMERATER.DBFUNCTIONS().GET_LIST_VERSION())
        form.Close()
    End Sub
End Class
