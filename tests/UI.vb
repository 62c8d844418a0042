<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs the program's forms as the program does, on a fresh GRlist.mdb, answering the message boxes
''' they show and recording what those said.
''' </summary>
Public Module UI
    ''' <summary>
    ''' Holds one entry per message box answered during the latest Run call, in the order the timer
    ''' found them, because Run clears it first.
    ''' </summary>
    Public ReadOnly Messages As New List(Of String)

    ''' <summary>
    ''' Mono's ConfigurationManager reads no settings inside the test host: hand it the program's
    ''' WSEMAILSTORE setting from RESUMERATER.exe.config, once the web services' own configuration
    ''' system (set up by the first proxy) is in place.
    ''' </summary>
    Sub New()
        Dim proxy As New RESUMERATER.WRWSEMAILSTORE.WSEMAILSTORE
        Dim config As New Xml.XmlDocument
        config.Load(RESUMERATER.DACONNECTION.apathfinder & "RESUMERATER.exe.config")
        Dim settings As New ProgramSettings
        ' Copies only the WSEMAILSTORE value from the config file; if that key is absent,
        ' SelectSingleNode gives Nothing and reading Value throws.
        settings.AppSettings("WSEMAILSTORE") = config.SelectSingleNode("//appSettings/add[@key='WSEMAILSTORE']/@value").Value
        ' ChangeConfigurationSystem installs these settings and returns the system it replaced,
        ' which is kept in Machine so GetSection can pass other sections on to it.
        settings.Machine = GetType(Configuration.ConfigurationManager).GetMethod("ChangeConfigurationSystem", BindingFlags.Static Or BindingFlags.NonPublic).Invoke(Nothing, New Object() {settings})
    End Sub

    Private Class ProgramSettings
        Implements Configuration.Internal.IInternalConfigSystem
        Public ReadOnly AppSettings As New Specialized.NameValueCollection
        Public Machine As Configuration.Internal.IInternalConfigSystem

        Public Function GetSection(ByVal configKey As String) As Object Implements Configuration.Internal.IInternalConfigSystem.GetSection
            ' The appSettings section is answered from this object's own collection, and every
            ' other section goes to the replaced system.
            Return If(configKey = "appSettings", AppSettings, Machine.GetSection(configKey))
        End Function

        ''' <summary>
        ''' Does nothing, so a refresh never reloads or drops the values set in Sub New.
        ''' </summary>
        Public Sub RefreshConfig(ByVal sectionName As String) Implements Configuration.Internal.IInternalConfigSystem.RefreshConfig
        End Sub

        Public ReadOnly Property SupportsUserConfig As Boolean Implements Configuration.Internal.IInternalConfigSystem.SupportsUserConfig
            Get
                Return False
            End Get
        End Property
    End Class

    ''' <summary>Deletes the database, so the next DBFUNCTIONS call makes it anew from GRlist.sql.</summary>
    Public Sub FreshDatabase()
        File.Delete(RESUMERATER.DACONNECTION.apathfinder & "GRlist.mdb")
    End Sub

    ''' <summary>Calls a private member of a form, answering each message box with reply.</summary>
    Public Function Run(ByVal target As Object, ByVal member As String, Optional ByVal reply As DialogResult = DialogResult.Yes, Optional ByVal args() As Object = Nothing, Optional ByVal chosenPath As String = Nothing) As Object
        Messages.Clear()
        ' A forms timer ticks on the UI thread, so it still fires inside the modal loop of a
        ' message box or dialog opened by the invoked member and can close it from there.
        Dim answer As New Timer With {.Interval = 50}
        AddHandler answer.Tick, Sub()
                                    For Each box As Form In Application.OpenForms.Cast(Of Form).ToList
                                        If box.GetType.Name = "MessageBoxForm" Then
                                            ' Each box is recorded as its private string fields
                                            ' joined with "|", so tests compare against that
                                            ' joined text.
                                            Dim texts = box.GetType.GetFields(BindingFlags.Instance Or BindingFlags.NonPublic).Where(Function(f) f.FieldType Is GetType(String)).Select(Function(f) CStr(f.GetValue(box)))
                                            Messages.Add(String.Join("|", texts))
                                            box.DialogResult = reply
                                        End If
                                        Dim owner = box.GetType.GetField("owner", BindingFlags.Instance Or BindingFlags.NonPublic)
                                        ' A common dialog's window is found through its private
                                        ' owner field. The chosen path is written into it, and the
                                        ' dialog returns OK, or Cancel when chosenPath is Nothing.
                                        If owner IsNot Nothing AndAlso TypeOf owner.GetValue(box) Is CommonDialog Then
                                            If TypeOf owner.GetValue(box) Is FolderBrowserDialog Then CType(owner.GetValue(box), FolderBrowserDialog).SelectedPath = chosenPath
                                            If TypeOf owner.GetValue(box) Is FileDialog Then CType(owner.GetValue(box), FileDialog).FileName = chosenPath
                                            box.DialogResult = If(chosenPath Is Nothing, DialogResult.Cancel, DialogResult.OK)
                                        End If
                                    Next
                                End Sub
        answer.Start()
        Try
            ' By default the member is called like an event handler, with the form itself as
            ' sender and empty event arguments.
            If args Is Nothing Then args = New Object() {target, EventArgs.Empty}
            Return target.GetType.InvokeMember(member, BindingFlags.InvokeMethod Or BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public, Nothing, target, args)
        Finally
            ' Stopping in Finally keeps the timer from answering boxes after the call returns or
            ' throws.
            answer.Stop()
        End Try
    End Function

    Public Function Field(ByVal target As Object, ByVal name As String) As Object
        ' Reads any instance field, public or not. An unknown name makes GetField return Nothing,
        ' which then throws.
        Return target.GetType.GetField(name, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).GetValue(target)
    End Function

    Public Sub SetField(ByVal target As Object, ByVal name As String, ByVal value As Object)
        target.GetType.GetField(name, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).SetValue(target, value)
    End Sub

    Public Function Shown(Of T As Form)(ByVal form As T) As T
        form.Show()
        ' Handles the messages queued by showing the form before the test goes on to use it.
        Application.DoEvents()
        Return form
    End Function
End Module
