''' <summary>
''' Holds one ledger's name and integer ID as a list entry. The parameterless constructor leaves the
''' name empty and the ID at zero, and both can be set later through the properties.
''' </summary>
Public Class LedList
    Private sName As String = ""
    Private iID As Integer = 0
    Public Sub New()
    End Sub
    Public Sub New(ByVal Name As String, ByVal ID As Integer)
        sName = Name
        iID = ID
    End Sub

    Public Property Name() As String
        Get
            Name = sName
        End Get
        Set(ByVal Value As String)
            sName = Value
        End Set

    End Property
    ''' <summary>
    ''' ItemData reads and writes the same ID that the two-argument constructor sets.
    ''' </summary>
    Public Property ItemData() As Integer
        Get
            ItemData = iID
        End Get
        Set(ByVal Value As Integer)
            iID = Value
        End Set

    End Property
    ''' <summary>
    ''' List controls show the ledger name, while ItemData carries the ID.
    ''' </summary>
    Public Overrides Function ToString() As String
        ToString = sName
    End Function
End Class
