Partial Class searchdataread_sort
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Declared WithEvents so that Handles clauses in this partial class can bind event handlers to
    ''' these controls.
    ''' </summary>
    Friend WithEvents BTNOK As System.Windows.Forms.Button
    Friend WithEvents TXTCOMMENT As System.Windows.Forms.TextBox
    Friend WithEvents pnlSAveSearch As System.Windows.Forms.Panel
    Friend WithEvents btncancelsearch As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    ''' <summary>
    ''' Friend access lets any code in the same assembly reach these controls directly.
    ''' </summary>
    Friend WithEvents btnSaveSearchName As System.Windows.Forms.Button
    Friend WithEvents txtSearchName As System.Windows.Forms.TextBox
End Class
