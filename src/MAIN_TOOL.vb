' Runs the application's main MDI window and routes its menu commands. Most menu handlers first
' close every MDI child through CLOSEFORMS and then open one new child form, so only one tool form
' is open inside the window at a time. The help items share a single standalone window held in
' objfrmAboutUs, reuse it while it is open, and point its embedded browser at an HTML page under
' the folder from DACONNECTION.apathfinder. Other items hand documents, web addresses or mailto
' links to the shell.
Option Strict Off
Option Explicit On
Imports stdole
Public Class MAIN_TOOL

    ''' <summary>
    ''' STAThread is needed for Windows Forms and for the ActiveX browser control on the help
    ''' window, and Application.Run blocks until this main window closes.
    ''' </summary>
    <STAThread()> Public Shared Sub Main()
        System.Windows.Forms.Application.Run(New MAIN_TOOL)
    End Sub
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' Holds the one help window reused by MenuItem9, MenuItem12 and MenuItem13; it stays Nothing
    ''' until the first of them runs and is disposed after the user closes the window.
    ''' </summary>
    Private WithEvents objfrmAboutUs As RESUMERATER.frmAboutUs


    Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
        CLOSEFORMS()
        Dim objshowdata As New searchdataread_sort
        objshowdata.MdiParent = Me
        objshowdata.Show()
    End Sub


    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        CLOSEFORMS()
        Dim objreadresumes As New readResumes
        objreadresumes.MdiParent = Me
        objreadresumes.Show()
    End Sub
    ''' <summary>
    ''' MdiChildren returns an array copy, so closing forms inside the loop is fine; it always
    ''' returns True, and the callers ignore the result.
    ''' </summary>
    Private Function CLOSEFORMS() As Boolean
        Dim child As System.Windows.Forms.Form
        For Each child In Me.MdiChildren
            child.Close()
        Next
        Return True

    End Function
    Private Sub CLOSEFORMSHELP()
        Dim child As System.Windows.Forms.Form
        For Each child In Me.MdiChildren
            child.Close()
        Next

    End Sub

    Private Sub MenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem4.Click
        CLOSEFORMS()
        Dim objcompact As New compact_database
        objcompact.MdiParent = Me
        objcompact.Show()
    End Sub

    Private Sub MenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem5.Click
        CLOSEFORMS()
        Dim fsetexcel As New SETEXCELPREF
        fsetexcel.MdiParent = Me
        fsetexcel.Show()
    End Sub

    Private Sub MenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem6.Click
        CLOSEFORMS()
        Dim frmtick As New frmpolleticks
        frmtick.MdiParent = Me
        frmtick.Show()
    End Sub


    Private Sub MenuItem8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem8.Click
        Dim cpath As String
        Dim cfilename As String
        cpath = RESUMERATER.DACONNECTION.apathfinder
        cfilename = "resumerater.pps"
        ' Process.Start opens a document file with the application registered for its type, not as
        ' an executable.
        Process.Start(cpath & "\" & cfilename)
    End Sub


    Private Sub MAIN_TOOL_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.StartPosition = FormStartPosition.Manual
        ' The about form opens as an MDI child on startup, so the next menu command that calls
        ' CLOSEFORMS closes it.
        Dim objAbout As New frmAboutQuasadex
        objAbout.MdiParent = Me
        objAbout.Show()
    End Sub

    Private Sub MenuItem11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem11.Click
        ' This form has no MdiParent, so it opens as a separate centred window that CLOSEFORMS
        ' never closes.
        Dim objAbout As New frmAboutQuasadex
        objAbout.StartPosition = FormStartPosition.CenterScreen
        objAbout.Show()
    End Sub

    Private Sub MenuItem9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem9.Click
        ' There are three cases: never created, so create and show it; created but closed and
        ' therefore disposed, so create a new one; still open, so restore it from minimised and
        ' bring it to the front.
        If Not IsNothing(objfrmAboutUs) Then
            If Not objfrmAboutUs.IsDisposed Then
                objfrmAboutUs.WindowState = FormWindowState.Normal
                objfrmAboutUs.BringToFront()
            Else
                objfrmAboutUs = New frmAboutUs
                objfrmAboutUs.Show()
            End If
        Else
            objfrmAboutUs = New frmAboutUs
            objfrmAboutUs.Show()
        End If

        Dim pr As String
        pr = DACONNECTION.apathfinder
        ' The page name is appended directly to the folder value, so with a folder of C:\App\ the
        ' result is C:\App\1.html.
        pr = pr & "1.html"
        ' Navigation runs in all three cases, so an already open help window switches to this
        ' page.
        objfrmAboutUs.AxWebBrowser1.Navigate(pr)
    End Sub

    Private Sub MenuItem12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem12.Click
        ' Same reuse logic as MenuItem9_Click, with page 2.html.
        If Not IsNothing(objfrmAboutUs) Then
            If Not objfrmAboutUs.IsDisposed Then
                objfrmAboutUs.WindowState = FormWindowState.Normal
                objfrmAboutUs.BringToFront()
            Else
                objfrmAboutUs = New frmAboutUs
                objfrmAboutUs.Show()
            End If
        Else
            objfrmAboutUs = New frmAboutUs
            objfrmAboutUs.Show()
        End If

        Dim pr As String
        pr = DACONNECTION.apathfinder
        pr = pr & "2.html"
        objfrmAboutUs.AxWebBrowser1.Navigate(pr)
    End Sub

    Private Sub MenuItem13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem13.Click
        ' Same reuse logic as MenuItem9_Click, with page 3.html.
        If Not IsNothing(objfrmAboutUs) Then
            If Not objfrmAboutUs.IsDisposed Then
                objfrmAboutUs.WindowState = FormWindowState.Normal
                objfrmAboutUs.BringToFront()
            Else
                objfrmAboutUs = New frmAboutUs
                objfrmAboutUs.Show()
            End If
        Else
            objfrmAboutUs = New frmAboutUs
            objfrmAboutUs.Show()
        End If

        Dim pr As String
        pr = DACONNECTION.apathfinder
        pr = pr & "3.html"
        objfrmAboutUs.AxWebBrowser1.Navigate(pr)
    End Sub


    Private Sub MenuItem10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem10.Click
        CLOSEFORMS()
        Dim frmup As New updateList
        frmup.MdiParent = Me
        frmup.Show()
    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        ' The shell opens this web address in the default browser.
        Process.Start("www.jobportal.example")
    End Sub


    Private Sub MenuItem14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem14.Click
        Process.Start("www.jobportal.example/wfrmEmployerHomePage.aspx")
        ' DoEvents processes pending window messages so the main window can repaint while the
        ' browser starts.
        Application.DoEvents()
    End Sub


    Private Sub MenuItem19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem19.Click
        ' The mailto link opens the default mail client with the recipient and subject already
        ' filled in.
        Process.Start("mailto:reply@jobportal.example?subject=FEEDBACK -")
    End Sub

    Private Sub MenuItem20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem20.Click
        ' No recipient is given, so the user picks one. vbLf puts the download address on its own
        ' line in the message body.
        Process.Start("mailto:?subject=Download ResumeRater&body=Download Resume Rater Tool at " & vbLf & "http://www.jobportal.example/wfrmResumeRater.aspx")
    End Sub
End Class
