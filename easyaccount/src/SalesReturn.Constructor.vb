Imports easydll32.clsFun
Imports easydll32.clsDocFun
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors
Imports easyGen.clsEasyGen

Imports easydll32.clsCostCentreFun
Imports easydll32.clsEasyTransferData
Imports easydll32.clsPrintLayout

Partial Public Class SalesReturn
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    Dim LedgerID As Integer = 0 ' ID of purchase party
    Dim CustomerID As Integer = 0 ' ID of party
    Dim CashLedgerID As Integer = 0
    Dim CashLedgerName As String = ""
    Dim CustDisPer As Decimal = 0
    Dim DGVBillLoad As Boolean = False
    Dim LoadFrom As Boolean = False ' If bill is loaded from formclosingevent
    Dim ShowPreviousYrBill As Boolean = False ' If it is false, then show only current year bills
    Dim UsePurItemDesc As Boolean = False
    Dim UseSalesDescFrPurchase As Boolean = False
    Dim DisType As String = "LESS" ' PLUS/LESS
    Dim SalesPrintFormat As String = ""

    Dim PStr As String = "" ' for password

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' components stays Nothing when the designer adds none. When disposing is False (finalizer
        ' path), other managed objects must not be touched.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Runs whether or not components was disposed, so the form's own resources are always
        ' released.
        MyBase.Dispose(disposing)
    End Sub
End Class
