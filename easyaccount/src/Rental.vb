' Holds a Windows Form's working state in fields that start as zero, empty, False or fixed
' defaults, and builds its designer controls on creation and releases them on disposal.
Imports System.Data.SqlClient
Partial Public Class Rental
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Dim RentalExID As Integer = 0
    Dim AgentLedgerID As Integer = 0
    Dim ExJournalNumber As Integer = 0
    Dim AgentComLedgerID As Integer = 0
    Dim CashLedgerId As Integer = 0
    Dim CashLedgerName As String = ""
    Dim DataLoadDGV2 As Boolean = False
    Dim LoadFrom As Boolean = False
    Dim SalesPrintFormat As String = ""
    Dim PStr As String = ""
    Dim BankID As Integer = 0
    Dim DisType As String = "LESS"
    Dim DisPer As Decimal = 0

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The check skips components when it is Nothing, and releases them only on an explicit
        ' Dispose, not from finalization.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base form is disposed in every case.
        MyBase.Dispose(disposing)
    End Sub

End Class
