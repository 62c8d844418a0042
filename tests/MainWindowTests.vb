''' <summary>
''' Shows the main window and checks that it becomes an MDI container whose one child after loading
''' is frmAboutQuasadex.
''' </summary>
Public Class MainWindowTests
    <Fact>
    Public Sub MainWindowHoldsTheAboutBoxAfterLoad()
        Using main As New RESUMERATER.MAIN_TOOL
            Shown(main)
            Assert.True(main.IsMdiContainer)
            Assert.IsType(Of RESUMERATER.frmAboutQuasadex)(main.MdiChildren.Single)
        End Using
    End Sub
End Class
