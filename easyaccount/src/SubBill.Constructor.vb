Imports System.Data.SqlClient
Partial Public Class SubBill
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    Private CashLedgerID As Integer = 0
    Private CashLedgerName As String = ""
    Private UsePurItemDesc As Boolean = False
    Private UseSalesDescFrPurchase As Boolean = False
    Private DisType As String = "LESS"

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Components may be Nothing when the designer created none.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Runs on both paths so the base form always releases its own resources.
        MyBase.Dispose(disposing)
    End Sub

End Class
