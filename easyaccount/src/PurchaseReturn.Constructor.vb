' Partial form class that builds its controls in the constructor and releases designer-created
' components before base cleanup, with fields holding per-form settings.
Imports System.Convert
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Partial Public Class PurchaseReturn
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    Private ShowPreviousYrBill As Boolean = False
    Private CashLedgerID As Integer = 0
    Private CashLedgerName As String = ""
    Private SupDisPer As Decimal = 0
    Dim LoadFrom As Boolean = False
    Dim UseSalesDescFrPurchase As Boolean = False
    Dim DisType As String = "LESS"

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Components are released only on explicit disposal, and only when the designer created a
        ' container.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Base cleanup runs in every case.
        MyBase.Dispose(disposing)
    End Sub

End Class
