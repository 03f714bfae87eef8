' Declares the sale bill form's per-instance state fields, mostly with zero, False or empty
' defaults, builds the form's controls in the constructor, and releases the designer's components
' when the form is disposed.
Imports DevExpress.XtraEditors
Imports System.Math
Partial Public Class SaleBill
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    Dim SalesExID As Integer = 0
    Dim UseSubUnit As Boolean = False

    Dim AgentLedgerID As Integer = 0
    Dim ExJournalNumber As Integer = 0
    Dim AgentComLedgerID As Integer = 0 ' COMMISION AGENT
    Dim CashLedgerId As Integer = 0
    Dim CashLedgerName As String = ""
    Dim DataLoadDGV2 As Boolean = False
    Dim LoadFrom As Boolean = False
    Dim SalesPrintFormat As String = ""
    Dim IsSingleNumberSystem As Boolean = False
    Dim PStr As String = ""
    Dim UseSalesDescFrPurchase As Boolean = False
    Dim BankID As Integer = 0
    Dim CustDisPer As Decimal = 0
    Dim SeparateCashBillNo As Boolean = False
    Dim ShowAgentInfo As Boolean = False
    Dim UpdatePrice As Boolean = False
    Dim DisType As String = "LESS"

    ''' <summary>
    ''' The form's controls exist only after InitializeComponent runs, so it must come first in the
    ''' constructor.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' components stays Nothing when the designer added no components, and disposing is False
        ' on finalizer calls, when managed objects must not be touched.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' This runs on every path, so the form's own resources are always released.
        MyBase.Dispose(disposing)
    End Sub
End Class
