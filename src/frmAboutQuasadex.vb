''' <summary>
''' The About / copyright box.
''' </summary>
Public Class frmAboutQuasadex
    Inherits System.Windows.Forms.Form

    Friend WithEvents lblName As System.Windows.Forms.Label
    Friend WithEvents lblCopyright As System.Windows.Forms.Label
    Friend WithEvents btnOK As System.Windows.Forms.Button

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        Me.lblName = New System.Windows.Forms.Label
        Me.lblCopyright = New System.Windows.Forms.Label
        Me.btnOK = New System.Windows.Forms.Button
        Me.lblName.Font = New System.Drawing.Font("Arial", 14.0!, System.Drawing.FontStyle.Bold)
        Me.lblName.ForeColor = System.Drawing.Color.Blue
        Me.lblName.Location = New System.Drawing.Point(16, 16)
        Me.lblName.Size = New System.Drawing.Size(360, 32)
        Me.lblName.Text = "RESUME RATER"
        Me.lblCopyright.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.lblCopyright.Location = New System.Drawing.Point(16, 56)
        Me.lblCopyright.Size = New System.Drawing.Size(360, 40)
        Me.lblCopyright.Text = "Copyright (C) ResumeRater. All rights reserved."
        Me.btnOK.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.btnOK.Location = New System.Drawing.Point(152, 104)
        Me.btnOK.Size = New System.Drawing.Size(88, 32)
        Me.btnOK.Text = "OK"
        Me.ClientSize = New System.Drawing.Size(392, 152)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblName, Me.lblCopyright, Me.btnOK})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.Name = "frmAboutQuasadex"
        Me.Text = "ABOUT RESUME RATER"
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.Close()
    End Sub
End Class
