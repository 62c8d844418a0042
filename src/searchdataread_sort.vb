' Declares the state and controls of a Windows Forms window: two DBFUNCTIONS helpers, integer
' counters and flags, a DataSet, and brushes and a font kept as fields. The constructor builds the
' window's controls, and Dispose releases the components container and the two disabled-state
' brushes before the base form is disposed. The controls are grouped boxes of radio buttons, combo
' boxes, check boxes, two DataGrids, action buttons, and panels holding email-edit fields.
Imports System.Drawing.Printing
Imports System.Data.SqlClient
Partial Public Class searchdataread_sort
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' SQLFN and objdbfunctions are separate DBFUNCTIONS instances, each created as the form is
    ''' constructed, so they share no state.
    ''' </summary>
    Dim SQLFN As New DBFUNCTIONS
    ''' <summary>
    ''' These integer fields start at zero and keep their values for the life of the form.
    ''' </summary>
    Dim DGOFFLINECOUNT As Integer
    Dim objdbfunctions As New DBFUNCTIONS
    Dim SEARCHID As Integer
    Dim DATASETCOUNTER As Integer
    ''' <summary>
    ''' PUBDS is created empty with the form and exists before any method runs.
    ''' </summary>
    Dim PUBDS As New DataSet
    Dim FUNCTIONNM As String
    Dim COLNO As Integer
    Dim ROWNO As Integer
    ''' <summary>
    ''' Both brushes belong to the form and are released in Dispose.
    ''' </summary>
    Dim disabledBackBrush, disabledTextBrush As Brush
    Dim currentRowFont As Font
    Dim currentRowBackBrush As Brush
    Dim viewflag As String
    Dim SEARCHFLAG As Integer
    Dim FIDHIGH As Integer
    Dim ROWCOUNT As Integer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' The controls declared below are built here, before the form can be shown.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' A False value means the call came from finalization, where managed objects such as
        ' brushes must not be touched.
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
                ' The brushes are released only when the components container exists, since this
                ' step sits inside that check.
                Me.disabledBackBrush.Dispose()
                Me.disabledTextBrush.Dispose()
            End If
        End If
        ' Base disposal runs whether or not disposing is True, after this form's own resources, so
        ' the child controls are released last.
        MyBase.Dispose(disposing)
    End Sub
#Region " Windows Form Designer generated code "
    ''' <summary>
    ''' With WithEvents, handler methods can attach to these controls through Handles clauses. Each
    ''' field stays Nothing until it is assigned.
    ''' </summary>
    Friend WithEvents grpPeriod As System.Windows.Forms.GroupBox
    Friend WithEvents rdball As System.Windows.Forms.RadioButton
    Friend WithEvents rdb12mn As System.Windows.Forms.RadioButton
    Friend WithEvents rdb6mn As System.Windows.Forms.RadioButton
    Friend WithEvents rdb3mn As System.Windows.Forms.RadioButton
    Friend WithEvents grpSuggest As System.Windows.Forms.GroupBox
    Friend WithEvents btnConsultant As System.Windows.Forms.Button
    Friend WithEvents lstIT As System.Windows.Forms.ComboBox
    Friend WithEvents lstNonIT As System.Windows.Forms.ComboBox
    Friend WithEvents btngetdata As System.Windows.Forms.Button
    Friend WithEvents DataGrid1 As System.Windows.Forms.DataGrid
    Friend WithEvents GRPSerachdetails As System.Windows.Forms.GroupBox
    Friend WithEvents DataGrid2 As System.Windows.Forms.DataGrid
    Friend WithEvents btnopen As System.Windows.Forms.Button
    Friend WithEvents btnupdatesearch As System.Windows.Forms.Button
    Friend WithEvents btnexcel As System.Windows.Forms.Button
    Friend WithEvents grpresumedetails As System.Windows.Forms.GroupBox
    Friend WithEvents grpselectparam As System.Windows.Forms.GroupBox
    Friend WithEvents lstSearchname As System.Windows.Forms.ComboBox
    Friend WithEvents btnAll As System.Windows.Forms.Button
    Friend WithEvents btnPoor As System.Windows.Forms.Button
    Friend WithEvents btnAverage As System.Windows.Forms.Button
    Friend WithEvents btnGood As System.Windows.Forms.Button
    Friend WithEvents btnExcellent As System.Windows.Forms.Button
    Friend WithEvents CHKNONIT As System.Windows.Forms.CheckBox
    Friend WithEvents CHKIT As System.Windows.Forms.CheckBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents btnInterview As System.Windows.Forms.Button
    Friend WithEvents RDBALLSEARCH As System.Windows.Forms.RadioButton
    Friend WithEvents RDBSAVED As System.Windows.Forms.RadioButton
    Friend WithEvents GRPSEARCH As System.Windows.Forms.GroupBox
    Friend WithEvents btnHighlightd As System.Windows.Forms.Button
    Friend WithEvents pnlEmailIdEdit As System.Windows.Forms.Panel
    Friend WithEvents btnEmailEditCancel As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents btnEmailEditSave As System.Windows.Forms.Button
    Friend WithEvents txtEmailEditText As System.Windows.Forms.TextBox
    Friend WithEvents PNLCOMMENT As System.Windows.Forms.Panel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents btnCancel As System.Windows.Forms.Button
#End Region
End Class
