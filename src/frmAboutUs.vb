''' <summary>
''' The help window: the three help menu items navigate its browser to 1.html, 2.html and 3.html.
''' </summary>
Public Class frmAboutUs
    Inherits System.Windows.Forms.Form

    Friend WithEvents AxWebBrowser1 As AxSHDocVw.AxWebBrowser

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        Me.AxWebBrowser1 = New AxSHDocVw.AxWebBrowser
        Me.AxWebBrowser1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ClientSize = New System.Drawing.Size(640, 480)
        Me.Controls.Add(Me.AxWebBrowser1)
        Me.Name = "frmAboutUs"
        Me.Text = "RESUME RATER HELP"
    End Sub
End Class
