' Holds a Windows form's flags, cash and TDS ledger fields and amounts, all starting at False,
' zero or empty except DisType, builds its controls in the constructor and releases designer
' components on disposal.
Partial Public Class PurchaseBillCash
    Inherits System.Windows.Forms.Form

    Private IsUsePurchaseItems As Boolean = False
    Private LoadFrom As Boolean = False

    Private CashLedgerID As Integer = 0
    Private CashLedgerName As String = ""
    Private DataLoadDGV2 As Boolean = False
    Private UsePurItemDesc As Boolean = False
    Private UseSalesDescFrPurchase As Boolean = False
    Private IsTDSLedger As Boolean = False
    Private IsDummyBill As Boolean = False
    Private TDSPercent As Decimal = 0
    Private PartyTDSID As Integer = 0
    Private UpdatePrice As Boolean = False

    Private TDSLedgerName As String = ""
    Private TDSLedgerID As Integer = 0
    Private SupDisPer As Decimal = 0
    Private TDSLedgerType As String = ""
    Private TDSJournalNo As Integer = 0
    Private TDSLowerAmount As Decimal = 0
    Private PreBillAmt As Decimal = 0
    Private PreTDSDedAmount As Decimal = 0
    Private SeparateCashBillNo As Boolean = False
    ''' <summary>
    ''' Unlike the other string fields, this one starts non-empty, at LESS.
    ''' </summary>
    Private DisType As String = "LESS"

    ''' <summary>
    ''' InitializeComponent runs first so the designer-built controls exist before the form is used.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Components are released only on an explicit Dispose, and the container is checked
        ' because it can be Nothing.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Base form cleanup runs whether or not disposing is True.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer

End Class
