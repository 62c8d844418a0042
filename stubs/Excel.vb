' Stand-in for Microsoft Excel (a host program these machines lack), reached through
' CreateObject("Excel.Application"). Only the members the program calls; the sheet's values are
' written to a real .xls by NPOI, and formatting is accepted and not kept.
Imports NPOI.HSSF.UserModel

Namespace Global.Microsoft.Office.Interop.Excel

    Public Enum XlVAlign
        xlVAlignCenter = -4108
    End Enum

    <System.Runtime.InteropServices.ProgId("Excel.Application")>
    Public Class Application
        Public DisplayAlerts As Boolean
        Public Visible As Boolean
        Public ReadOnly Workbooks As New Workbooks
        Public ReadOnly Property Application() As Application
            Get
                Return Me
            End Get
        End Property
        Public ReadOnly Property Sheets() As Sheets
            Get
                Return Workbooks.Active.Sheets
            End Get
        End Property
        Public ReadOnly Property Worksheets() As Sheets
            Get
                Return Workbooks.Active.Sheets
            End Get
        End Property
    End Class

    Public Class Workbooks
        Public Active As Workbook
        Public Function Add() As Workbook
            Active = New Workbook
            Return Active
        End Function
    End Class

    Public Class Workbook
        Public ReadOnly Sheets As New Sheets

        Public Sub New()
            Sheets.List.Add(New Worksheet(Sheets, "Sheet1"))
        End Sub

        Public Sub SaveAs(ByVal fileName As String)
            Dim book As New HSSFWorkbook
            For Each sheet As Worksheet In Sheets.List
                Dim target = book.CreateSheet(sheet.Name)
                For Each cell As KeyValuePair(Of String, Object) In sheet.Values
                    Dim col As Integer = 0, pos As Integer = 0
                    While Char.IsLetter(cell.Key(pos))
                        col = col * 26 + AscW(cell.Key(pos)) - 64
                        pos += 1
                    End While
                    Dim rowIndex As Integer = CInt(cell.Key.Substring(pos)) - 1
                    Dim row = If(target.GetRow(rowIndex), target.CreateRow(rowIndex))
                    Dim newCell = row.CreateCell(col - 1)
                    If TypeOf cell.Value Is String OrElse Not IsNumeric(cell.Value) Then
                        newCell.SetCellValue(CStr(cell.Value))
                    Else
                        newCell.SetCellValue(CDbl(cell.Value))
                    End If
                Next
            Next
            Using out As New System.IO.FileStream(fileName, System.IO.FileMode.Create)
                book.Write(out)
            End Using
        End Sub
    End Class

    Public Class Sheets
        Friend ReadOnly List As New List(Of Worksheet)
        Public ReadOnly Property Count() As Integer
            Get
                Return List.Count
            End Get
        End Property
        Default Public ReadOnly Property Item(ByVal index As Integer) As Worksheet
            Get
                Return List(index - 1)
            End Get
        End Property
    End Class

    Public Class Worksheet
        Public Name As String
        Friend ReadOnly Values As New Dictionary(Of String, Object)
        Private ReadOnly owner As Sheets

        Friend Sub New(ByVal owner As Sheets, ByVal name As String)
            Me.owner = owner
            Me.Name = name
        End Sub

        Public Function Range(ByVal address As String) As Range
            Return New Range(Me, address.ToUpper)
        End Function

        Public Sub Delete()
            owner.List.Remove(Me)
        End Sub
    End Class

    Public Class Range
        Private ReadOnly sheet As Worksheet
        Private ReadOnly address As String
        Public ReadOnly Font As New FormatSettings
        Public ReadOnly Interior As New FormatSettings
        Public ColumnWidth As Double
        Public WrapText As Boolean
        Public VerticalAlignment As Object
        Public HorizontalAlignment As Object

        Friend Sub New(ByVal sheet As Worksheet, ByVal address As String)
            Me.sheet = sheet
            Me.address = address
        End Sub

        ''' <summary>
        ''' The value of the range's first cell; setting it sets that cell.
        ''' </summary>
        Public Property Value() As Object
            Get
                Dim found As Object = Nothing
                sheet.Values.TryGetValue(address.Split(":"c)(0), found)
                Return found
            End Get
            Set(ByVal newValue As Object)
                sheet.Values(address.Split(":"c)(0)) = newValue
            End Set
        End Property

        Public ReadOnly Property EntireColumn() As Range
            Get
                Return Me
            End Get
        End Property

        Public Sub Merge()
        End Sub

        Public Sub AutoFit()
        End Sub

        Public Sub BorderAround()
        End Sub
    End Class

    Public Class FormatSettings
        Public Size As Double
        Public Bold As Boolean
        Public Color As Object
        Public ColorIndex As Integer
    End Class
End Namespace
