' Holds the cash bill form's per-instance settings, each starting at zero, False, an empty string
' or "LESS", and pairs a constructor that builds the designer controls with a Dispose that
' releases them.
Imports System.Data.SqlClient
Imports easyaccount.ClassCommon
Imports easyaccount.ClassTaxReport
Imports easyaccount.ClassSalesBiz
Partial Public Class CashBill
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    Dim SalesExID As Integer = 0
    Dim UpdatePrice As Boolean = False
    Dim ExJournalNumber As Integer = 0
    Dim CustDisPer As Decimal = 0
    Dim SalesPrintFormat As String = ""
    Dim UseSalesDescFrPurchase As Boolean = False
    Dim PStr As String = ""
    Dim IsDummyBill As Boolean = False
    Dim LoadFrom As Boolean = False
    Dim SeparateCashBillNo As Boolean = False
    Dim AgentLedgerID As Integer = 0
    Dim AgentComLedgerID As Integer = 0
    Dim DisType As String = "LESS"
    Dim CashPriceOption As String = ""

    ''' <summary>
    ''' InitializeComponent must run here, or the form's controls never exist.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Managed components are released only on an explicit Dispose call, not during
        ' finalization, and only when a container was created.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Runs in both cases so the base form always frees its own resources.
        MyBase.Dispose(disposing)
    End Sub

End Class
