''' <summary>
''' Hard Drive Class
''' </summary>
Public Class harddrive
#Region " variables "
    Private model, type, serialNo As String

#End Region
   
#Region "initializer"
    ''' <summary>
    ''' Class Initializer
    ''' </summary>
    Sub New()
        ' Start from empty strings so a blank record's getters return "" rather than Nothing until
        ' a value is set.
        model = ""
        type = ""
        serialNo = ""
    End Sub
    ''' <summary>
    ''' Class Initializer 2
    ''' </summary>
    ''' <param name="MName">Hard Drive Model</param>
    ''' <param name="Mtype">Hard Drive Type</param>
    ''' <param name="MSerialNo">Hard Drive Serial No</param>
    Public Sub New(ByVal MName As String, ByVal Mtype As String, ByVal MSerialNo As String)
        ' Arguments are stored as passed, with no trimming or checks, so Nothing or empty values
        ' are kept as given.
        Me.model = MName
        Me.type = Mtype
        Me.serialNo = MSerialNo
    End Sub
#End Region

#Region "properties"
    ''' <summary>
    ''' Hard Drive Model
    ''' </summary>
    ''' <value>Hard Drive Model</value>
    ''' <returns>Hard Drive Model</returns>
    Public Property mname() As String
        Get
            Return Me.model
        End Get
        Set(ByVal value As String)
            ' Any value, including Nothing, replaces the stored one; the other two setters do the
            ' same.
            Me.model = value
        End Set
    End Property
    ''' <summary>
    ''' Hard Drive Type
    ''' </summary>
    ''' <value>Hard Drive Type</value>
    ''' <returns>Hard Drive Type</returns>
    Public Property mtype() As String
        Get
            Return Me.type
        End Get
        Set(ByVal value As String)
            Me.type = value
        End Set
    End Property
    ''' <summary>
    ''' Hard Drive Serial No
    ''' </summary>
    ''' <value>Hard Drive Serial No</value>
    ''' <returns>Hard Drive Serial No</returns>
    Public Property mserialno() As String
        Get
            Return Me.serialNo
        End Get
        Set(ByVal value As String)
            Me.serialNo = value
        End Set
    End Property
#End Region

End Class
