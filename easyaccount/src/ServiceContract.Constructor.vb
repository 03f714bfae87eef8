' Sets up the form's state fields with starting values, a constructor that builds its designer
' controls, and a Dispose that frees designer components before the base form cleans up.
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraEditors.Controls

Partial Public Class ServiceContract
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fields start at zero, empty or False, so any member of the form reads defined values before
    ''' they are set.
    ''' </summary>
    Dim ContractExID As Integer = 0
    Dim CashLedgerId As Integer = 0
    Dim CashLedgerName As String = ""
    Dim DataLoadDGV2 As Boolean = False
    Dim LoadFrom As Boolean = False
    Dim SalesPrintFormat As String = ""
    Dim PStr As String = ""
    Dim BankID As Integer = 0
    Dim DisType As String = "LESS"

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Components are released only on an explicit dispose and only if the designer created
        ' them.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

End Class
