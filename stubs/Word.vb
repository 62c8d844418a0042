' Stand-in for Microsoft Word (a host program these machines lack). Only the members the program
' calls: Documents.Open reads the file (an .rtf as its text, anything else as plain text),
' Content.Select selects it, and Selection.Range.Copy puts it on the clipboard in the clipboard's
' HTML format: a header, then <html>...</html>.
Namespace Global.Microsoft.Office.Interop.Word

    Public Class Application
        Public ReadOnly Documents As New Documents(Me)
        Public ActiveDocument As Document
        Public Selection As Selection

        Public Sub Quit()
            ActiveDocument = Nothing
        End Sub
    End Class

    Public Class ApplicationClass
        Inherits Application
    End Class

    Public Class Documents
        Private ReadOnly app As Application

        Friend Sub New(ByVal app As Application)
            Me.app = app
        End Sub

        Public Function Open(ByVal fileName As String) As Document
            Dim text As String = System.IO.File.ReadAllText(fileName)
            If fileName.ToUpper.EndsWith(".RTF") Then
                Using reader As New System.Windows.Forms.RichTextBox
                    reader.Rtf = text
                    text = reader.Text
                End Using
            End If
            app.ActiveDocument = New Document With {.Content = New Range(app, text)}
            Return app.ActiveDocument
        End Function
    End Class

    Public Class Document
        Public Content As Range

        ''' <summary>
        ''' Close does nothing in this stub, unlike Word, which closes the document.
        ''' </summary>
        Public Sub Close()
        End Sub
    End Class

    Public Class DocumentClass
        Inherits Document
    End Class

    Public Class Selection
        Public Range As Range
    End Class

    Public Class Range
        Private ReadOnly app As Application
        Private ReadOnly text As String

        Friend Sub New(ByVal app As Application, ByVal text As String)
            Me.app = app
            Me.text = text
        End Sub

        Public Sub [Select]()
            app.Selection = New Selection With {.Range = Me}
        End Sub

        Public Sub Copy()
            ' Only the plain text is copied, HTML-encoded with <br> at line feeds, whereas Word
            ' copies the document's own formatting.
            Dim body As String = System.Net.WebUtility.HtmlEncode(text).Replace(vbLf, "<br>" & vbLf)
            Dim html As String = "<html><body>" & body & "</body></html>"
            Dim header As String = "Version:0.9" & vbCrLf & "StartHTML:{0:D10}" & vbCrLf & "EndHTML:{1:D10}" & vbCrLf
            Dim start As Integer = String.Format(header, 0, 0).Length
            Dim data As New System.Windows.Forms.DataObject
            data.SetData(System.Windows.Forms.DataFormats.Html, String.Format(header, start, start + html.Length) & html)
            data.SetData(System.Windows.Forms.DataFormats.Text, text)
            System.Windows.Forms.Clipboard.SetDataObject(data, True)
        End Sub
    End Class
End Namespace
