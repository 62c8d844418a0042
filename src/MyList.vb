''' <summary>
''' Pairs a display name with an integer ID for list-style controls. ToString returns only the name,
''' which is the text a control shows for the item, while ItemData holds the ID. The parameterless
''' constructor starts with an empty name and ID 0.
''' </summary>
Public Class MyList
    Private sName As String
    Private iID As Integer
    Public Sub New()
        sName = ""
        iID = 0
    End Sub
    Public Sub New(ByVal Name As String, _
    ByVal ID As Integer)
        sName = Name
        iID = ID
    End Sub
    Public Property Name() As String
        Get
            Return sName
        End Get
        Set(ByVal Value As String)
            sName = Value
        End Set
    End Property
    Public Property ItemData() As Integer
        Get
            Return iID
        End Get
        Set(ByVal Value As Integer)
            iID = Value
        End Set
    End Property
    Overrides Function ToString() As String
        Return sName
    End Function
End Class
