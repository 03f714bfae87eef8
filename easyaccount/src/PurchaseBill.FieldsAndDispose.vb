' Holds the purchase bill form's state fields (agent, cash, TDS and discount settings), its
' constructor and its disposal logic. The fields start at zero, False or empty values.
Imports CrystalDecisions
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Partial Public Class PurchaseBill
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    Dim IsUsePurchaseItems As Boolean = False
    Dim AgentLedgerID As Integer = 0
    Dim ExJournalNumber As Integer = 0
    Dim AgentComLedgerID As Integer = 0
    Dim LoadFrom As Boolean = False
    Dim CashLedgerID As Integer = 0, CashLedgerName As String = ""

    Private DataLoadDGV2 As Boolean = False
    Dim UsePurItemDesc As Boolean = False, UseSalesDescFrPurchase As Boolean = False
    Dim IsTDSLedger As Boolean = False, UpdatePrice As Boolean = False
    Dim TDSPercent As Decimal = 0, PartyTDSID As Integer = 0, SupDisPer As Decimal = 0
    Dim TDSLedgerName As String = "", TDSLedgerID As Integer = 0, TDSLedgerType As String = ""
    Dim TDSJournalNo As Integer = 0
    Dim TDSLowerAmount As Decimal = 0
    Dim PreBillAmt As Decimal = 0, PreTDSDedAmount As Decimal = 0
    Dim SeparateCashBillNo As Boolean = False

    Dim DisType As String = "LESS" ' This variable is added to decide discount type

    ''' <summary>
    ''' InitializeComponent must run first so the designer's controls exist before any other code on
    ''' the form touches them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' When disposing is False, the call comes from finalization, so only the base class
        ' cleanup runs and the managed components container is left alone.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs in every case, even when components is Nothing.
        MyBase.Dispose(disposing)
    End Sub

End Class
