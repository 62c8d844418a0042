''' <summary>
''' Raised by the formattable column styles before each cell is painted. A handler may set BackBrush
''' to colour the cell of row Row.
''' </summary>
Public Class DataGridFormatCellEventArgs
    Inherits EventArgs
    Public Row As Integer
    Public BackBrush As Brush

    Public Sub New(ByVal row As Integer, ByVal backBrush As Brush)
        Me.Row = row
        Me.BackBrush = backBrush
    End Sub
End Class

Public Delegate Sub FormatCellEventHandler(ByVal sender As Object, ByVal e As DataGridFormatCellEventArgs)

''' <summary>
''' A text column of the DataGrid that lets SetCellFormat choose each cell's back brush.
''' </summary>
Public Class FormattableTextBoxColumn
    Inherits DataGridTextBoxColumn
    Public Event SetCellFormat As FormatCellEventHandler

    Protected Overloads Overrides Sub Paint(ByVal g As Graphics, ByVal bounds As Rectangle, ByVal source As CurrencyManager, ByVal rowNum As Integer, ByVal backBrush As Brush, ByVal foreBrush As Brush, ByVal alignToRight As Boolean)
        Dim e As New DataGridFormatCellEventArgs(rowNum, backBrush)
        RaiseEvent SetCellFormat(Me, e)
        MyBase.Paint(g, bounds, source, rowNum, e.BackBrush, foreBrush, alignToRight)
    End Sub
End Class

''' <summary>
''' A check box column of the DataGrid that lets SetCellFormat choose each cell's back brush.
''' </summary>
Public Class FormattableCheckBoxColumn
    Inherits DataGridBoolColumn
    Public Event SetCellFormat As FormatCellEventHandler

    Protected Overloads Overrides Sub Paint(ByVal g As Graphics, ByVal bounds As Rectangle, ByVal source As CurrencyManager, ByVal rowNum As Integer, ByVal backBrush As Brush, ByVal foreBrush As Brush, ByVal alignToRight As Boolean)
        Dim e As New DataGridFormatCellEventArgs(rowNum, backBrush)
        RaiseEvent SetCellFormat(Me, e)
        MyBase.Paint(g, bounds, source, rowNum, e.BackBrush, foreBrush, alignToRight)
    End Sub
End Class
