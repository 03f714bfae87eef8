Partial Public Class AcDBNote
    Private DbNoteEntryRefNo As Int32 = 0
    Private TotCrAmt As Decimal = 0
    Private TotDbAmt As Decimal = 0
    Private DirectEntry As Boolean
    Private SelLedID As Int32 = 0
    Private DataLoad As Boolean
    Private LoadFrom As Boolean = False
    Private modkey As Boolean = False

    ''' <summary>
    ''' InitializeComponent creates every designer control, so code using them must follow it.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub
End Class
