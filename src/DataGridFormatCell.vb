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

    ''' <summary>
    ''' Stores the tick as given and at once, so that the grid's table holds it, and redraws the column
    ''' from the table. Mono's DataGridBoolColumn would store a value equal to NullValue as DBNull (the
    ''' files set NullValue to True), its grid leaves the current row's edit pending, and it paints the
    ''' row it edits (row 0 before any edit) from the tick it read when that edit began: that edit is
    ''' dropped here, and begins again from the stored tick when the row holds the grid's current cell.
    ''' </summary>
    Protected Overrides Sub SetColumnValueAtRow(ByVal source As CurrencyManager, ByVal rowNum As Integer, ByVal value As Object)
        PropertyDescriptor.SetValue(source.List(rowNum), value)
        If rowNum = source.Position Then source.EndCurrentEdit()
        Abort(rowNum)
        Dim current As DataGridCell = DataGridTableStyle.DataGrid.CurrentCell
        If current.RowNumber = rowNum AndAlso current.ColumnNumber = DataGridTableStyle.GridColumnStyles.IndexOf(Me) Then Edit(source, rowNum, Rectangle.Empty, False)
        Invalidate()
    End Sub

    Protected Overloads Overrides Sub Paint(ByVal g As Graphics, ByVal bounds As Rectangle, ByVal source As CurrencyManager, ByVal rowNum As Integer, ByVal backBrush As Brush, ByVal foreBrush As Brush, ByVal alignToRight As Boolean)
        Dim e As New DataGridFormatCellEventArgs(rowNum, backBrush)
        RaiseEvent SetCellFormat(Me, e)
        MyBase.Paint(g, bounds, source, rowNum, e.BackBrush, foreBrush, alignToRight)
    End Sub
End Class
