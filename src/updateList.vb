''' <summary>
''' Get Latest Lists: brings the website's function and keyword lists (WSEMAILSTORE, at the URL of
''' the WSEMAILSTORE setting) into the master lists when their version is newer than the stored one.
''' </summary>
Public Class updateList
    Inherits System.Windows.Forms.Form

    Private objdbfunctions As New DBFUNCTIONS
    Friend WithEvents lblinfo As System.Windows.Forms.Label
    Friend WithEvents btnUpdate As System.Windows.Forms.Button

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        Me.lblinfo = New System.Windows.Forms.Label
        Me.btnUpdate = New System.Windows.Forms.Button
        Me.lblinfo.Location = New System.Drawing.Point(16, 16)
        Me.lblinfo.Size = New System.Drawing.Size(320, 40)
        Me.lblinfo.Text = "Get the latest function/skill lists and keywords from the website."
        Me.btnUpdate.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.btnUpdate.Location = New System.Drawing.Point(112, 64)
        Me.btnUpdate.Size = New System.Drawing.Size(120, 32)
        Me.btnUpdate.Text = "GET LATEST LISTS"
        Me.ClientSize = New System.Drawing.Size(352, 112)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblinfo, Me.btnUpdate})
        Me.Name = "updateList"
        Me.Text = "GET LATEST LISTS"
    End Sub

    Private Sub btnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdate.Click
        Dim version As Integer
        Dim lists As DataSet = Nothing
        Try
            Dim service As New WRWSEMAILSTORE.WSEMAILSTORE
            service.Url = Configuration.ConfigurationManager.AppSettings("WSEMAILSTORE")
            version = service.checkVersion()
            If version > objdbfunctions.GET_LIST_VERSION() Then lists = service.getLatestLists()
        Catch ex As Exception
            MessageBox.Show("Please connect to the internet to get the latest lists", "Please Connect", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End Try
        If lists Is Nothing Then
            MessageBox.Show("YOUR LISTS ARE THE LATEST", "LISTS", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            objdbfunctions.REPLACE_MASTER_LISTS(lists, version)
            MessageBox.Show("THE LATEST LISTS HAVE BEEN UPDATED", "LISTS", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub
End Class
