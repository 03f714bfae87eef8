Imports DevExpress
Imports DevExpress.XtraEditors
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class AcCashReceipt
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Only dispose the container when called from Dispose(); during finalization (disposing
        ' False) the contained components may already be finalized and must not be touched. The
        ' container stays Nothing when the form holds no components that need one, so the Nothing
        ' check is required.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call has to run in both cases, or the window handle and child controls would
        ' not be released.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents SubTotalCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BillAmountCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BillIDCol As System.Windows.Forms.DataGridViewTextBoxColumn

    ''' <summary>
    ''' Zero is the starting value before any reference number is assigned.
    ''' </summary>
    Private JournalEntryRefNo As Integer = 0
    ''' <summary>
    ''' DirectEntry and DataLoad have no initializer, so they start as False, the same as the flags
    ''' that set it explicitly.
    ''' </summary>
    Private DirectEntry As Boolean
    Private SelLedID As Integer = 0
    Private DataLoad As Boolean
    ''' <summary>
    ''' This starts as Nothing, not an empty string, until a value is assigned, so string calls on
    ''' it need a Nothing check first.
    ''' </summary>
    Private CashLedgerName As String
    ''' <summary>
    ''' This starts at 0 until the cash ledger's ID is assigned.
    ''' </summary>
    Private CashLedgerID As Integer
    ''' <summary>
    ''' Decimal holds currency amounts exactly, so repeated addition does not pick up binary
    ''' rounding error. For example, 0.1D + 0.2D equals 0.3D, while the same sum in Double does not.
    ''' </summary>
    Private PreCashTotal As Decimal = 0
    Private LoadFrom As Boolean = False
    Private IsFromBulkEntry As Boolean = False
    Private modkey As Boolean = False

    ''' <summary>
    ''' InitializeComponent creates every control field below, and they are Nothing until it runs,
    ''' so any code added here that touches a control must come after this call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
