' Holds the SalesQuote form's constructor, its disposal and the per-instance fields its other
' partial code reads, all starting at zero, False or empty text.
Imports Microsoft.Office.Interop
Imports Microsoft.VisualBasic.CallType
Imports System.Data.OleDb

Partial Public Class SalesQuote
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    Dim SalesExID As Integer = 0
    Dim AgentLedgerID As Integer = 0
    Dim AgentComLedgerID As Integer = 0 'AC Commission A/c
    Dim BankID As Integer = 0
    Dim DataLoadDGV2 As Boolean = False
    Dim CustDisPer As Decimal = 0
    Dim LoadFrom As Boolean = False
    Dim SalesPrintFormat As String = ""
    Dim PStr As String = ""
    Dim UseSalesDescFrPurchase As Boolean = False
    ''' <summary>
    ''' Starts as "LESS" until other code changes it.
    ''' </summary>
    Dim DisType As String = "LESS"

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Managed components are released only on an explicit Dispose, not during finalization.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Runs whether or not components existed.
        MyBase.Dispose(disposing)
    End Sub
End Class
