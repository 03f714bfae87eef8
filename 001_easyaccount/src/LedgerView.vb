<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class LedgerView
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents FromDateCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ToDateCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker
    Friend WithEvents ToolStripButton6 As System.Windows.Forms.ToolStripButton
    Friend WithEvents DateCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DetailsCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DebitCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CreditCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BalanceCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DetailsCol1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TransIDCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LedgerIDCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents EntryRefnoCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents VoucherTypeCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents EntryDirectlyCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BillNoCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents VoucherNameCol As System.Windows.Forms.DataGridViewTextBoxColumn

    ''' <summary>
    ''' A class-level Dim is Private, so each open LedgerView keeps its own copy of these values.
    ''' Two ledger windows open at once do not share row, account or flag state.
    ''' </summary>
    Dim LedgerID As Integer
    ''' <summary>
    ''' The explicit initial values match the type defaults (0 and False), so removing them changes
    ''' nothing.
    ''' </summary>
    Dim RowNumber As Integer = 0
    Dim ReLedgerID As Integer
    Dim IsCashGroup As Boolean = False
    Dim LoadFrom As Boolean = False
    Dim IsPLGroup As Boolean = False

    ''' <summary>
    ''' Control fields are declared without initializers and stay Nothing until assigned. Code added
    ''' to this constructor that touches a control belongs after the InitializeComponent call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' components may be Nothing, and AndAlso skips the call in that case. When disposing is
        ' False the call comes from the finalizer, where other managed objects may already be
        ' finalized, so they are left untouched.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs on both paths, so the form releases its own resources even when
        ' components was Nothing or disposing was False.
        MyBase.Dispose(disposing)
    End Sub

End Class
