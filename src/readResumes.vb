' Declares a Windows Forms window together with the state it keeps while it is open. The
' constructor runs the base Form constructor and then InitializeComponent, which builds the
' controls declared below. Alongside those controls sit data holders: a DBFUNCTIONS instance,
' several DataSets, counters, flags and drawing objects, all shared by every method of the class.
' Dispose releases the component container and two brushes, then always passes control to the base
' Form so its own resources are released too.
Partial Public Class readResumes
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    Public Sub New()
        ' The base Form must be constructed before InitializeComponent runs, so the controls have
        ' a finished window to be added to; field initializers such as the DataSets and
        ' DBFUNCTIONS below also run at this point, before InitializeComponent.
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' disposing is True when Dispose is called from code and False when it is called from a
        ' finalizer; managed objects such as the container and brushes are touched only in the
        ' first case.
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
                ' Brushes wrap native GDI+ handles, so they are disposed explicitly here rather
                ' than being left to the garbage collector.
                disabledBackBrush.Dispose()
                disabledTextBrush.Dispose()

            End If
        End If
        ' This call runs whatever the value of disposing, so the base Form always gets to free its
        ' window handle and child controls.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets event handlers attach to these controls through Handles clauses; Friend
    ''' makes them reachable from any code in the same assembly.
    ''' </summary>
    Friend WithEvents grpCategory As System.Windows.Forms.GroupBox
    Friend WithEvents rdbit As System.Windows.Forms.RadioButton
    Friend WithEvents rdbnonit As System.Windows.Forms.RadioButton
    Friend WithEvents btnOpen As System.Windows.Forms.Button
    Friend WithEvents btnfolder As System.Windows.Forms.Button
    Friend WithEvents btnFiles As System.Windows.Forms.Button
    Friend WithEvents lstNONIT As System.Windows.Forms.ComboBox
    Friend WithEvents lstIT As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents btnHighlightd As System.Windows.Forms.Button
    Friend WithEvents DataGrid1 As System.Windows.Forms.DataGrid
    Friend WithEvents BTNUPDATESEARCH As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents grpresumedtail As System.Windows.Forms.GroupBox
    Friend WithEvents pnlSAveSearch As System.Windows.Forms.Panel
    Friend WithEvents txtSearchName As System.Windows.Forms.TextBox
    Friend WithEvents btnSaveSearchName As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents pnlComments As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents btnExcellent As System.Windows.Forms.Button
    Friend WithEvents btnGood As System.Windows.Forms.Button
    Friend WithEvents btnAverage As System.Windows.Forms.Button
    Friend WithEvents btnPoor As System.Windows.Forms.Button
    Friend WithEvents btnAll As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btncancelsearch As System.Windows.Forms.Button
    Friend WithEvents btnReIndex As System.Windows.Forms.Button
    Friend WithEvents btnAddToList As System.Windows.Forms.Button
#End Region
    ''' <summary>
    ''' Each form instance gets its own DBFUNCTIONS object, created when the form is constructed and
    ''' kept for the form's lifetime.
    ''' </summary>
    Private objdbfunctions As New DBFUNCTIONS
    ''' <summary>
    ''' These two DataSets are Public and start empty, so code outside the form can read or fill
    ''' them once an instance exists.
    ''' </summary>
    Public dsnonit As New DataSet
    Public dsit As New DataSet
    ''' <summary>
    ''' The fields from here down are private by default; Integers start at 0, Strings at Nothing
    ''' and Booleans at False unless given a value.
    ''' </summary>
    Dim DECISION As String
    Dim FID As Integer
    Dim FUNCTIONNM As String
    Dim DSFUNCKEYWORD As New DataSet
    ''' <summary>
    ''' Decimal holds base-ten fractions exactly, so sums such as 0.1 + 0.2 give exactly 0.3 rather
    ''' than a binary approximation.
    ''' </summary>
    Dim TOTALFIDWT As Decimal
    Dim PUBDS As New DataSet
    Dim DATASETCOUNTER As Integer
    Dim SEARCHID As Integer
    Dim ROWNO As Integer
    Dim COLNO As Integer
    Dim ROWCOUNT As Integer
    Dim viewflag As String
    ''' <summary>
    ''' The explicit False is the same as the Boolean default, so a new form starts with this flag
    ''' off either way.
    ''' </summary>
    Dim CUSTOMISE As Boolean = False
    Dim SEARCHFLAG As Integer
    ''' <summary>
    ''' Brush and Font fields start as Nothing; the two disabled brushes are the ones Dispose
    ''' releases.
    ''' </summary>
    Dim disabledBackBrush As Brush
    Dim disabledTextBrush As Brush
    Dim currentRowFont As Font
    Dim currentRowBackBrush As Brush
    Dim validateUSE As New validateUSE_STRING
    ''' <summary>
    ''' Controls declared from here on also use WithEvents, so handlers bind to them the same way as
    ''' to those declared earlier.
    ''' </summary>
    Friend WithEvents btnExportListToExcel As System.Windows.Forms.Button
    Friend WithEvents btnEmailEditSave As System.Windows.Forms.Button
    Friend WithEvents TXTKEYWORDMONSTER As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents btnEmailEditCancel As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents pnlEmailIdEdit As System.Windows.Forms.Panel
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents BTNCUSTOM As System.Windows.Forms.Button
    Friend WithEvents lblinfo As System.Windows.Forms.Label
    Friend WithEvents lstmasterlist As System.Windows.Forms.ListBox
    Friend WithEvents btnImportListToExcel As System.Windows.Forms.Button
    Friend WithEvents ListBox2 As System.Windows.Forms.ListBox
    Friend WithEvents grpReindex As System.Windows.Forms.GroupBox
    Friend WithEvents grpreindexinfo As System.Windows.Forms.GroupBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents pnlProgressbar As System.Windows.Forms.Panel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtResumeProcessedCounter As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents ImgValidate As System.Windows.Forms.PictureBox
    Friend WithEvents ImgReset As System.Windows.Forms.PictureBox
    Friend WithEvents txtCounter As System.Windows.Forms.TextBox
    Friend WithEvents pnlResumeProcessedConter As System.Windows.Forms.Panel
    Friend WithEvents btnReset As System.Windows.Forms.Button
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents btnInterview As System.Windows.Forms.Button
    Friend WithEvents txtEmailEditText As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label

End Class
