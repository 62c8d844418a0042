' Stand-in for the ActiveX web browser (AxSHDocVw.AxWebBrowser), a renderer these machines lack.
' Navigate shows the page's text, its tags taken out.
Namespace AxSHDocVw
    Public Class AxWebBrowser
        Inherits System.Windows.Forms.TextBox
        Public LocationURL As String

        Public Sub New()
            Multiline = True
            [ReadOnly] = True
            ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        End Sub

        Public Sub Navigate(ByVal url As String)
            LocationURL = url
            Dim page As String = System.Text.RegularExpressions.Regex.Replace(IO.File.ReadAllText(url), "<[^>]*>", "")
            Text = System.Net.WebUtility.HtmlDecode(page).Trim.Replace(vbLf, vbCrLf)
        End Sub
    End Class
End Namespace
