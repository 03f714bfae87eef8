<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class AcPayment
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The null check covers the case where the component container was never created. Only
        ' managed components are released when disposing is True. A finalizer call must not touch
        ' other managed objects.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' This runs whether or not disposing is True, so the base Form always releases its own
        ' resources and window handle.
        MyBase.Dispose(disposing)
    End Sub
    ''' <summary>
    ''' WithEvents fields let Handles clauses in other parts of this partial class attach to these
    ''' controls. Assigning a new object to such a field detaches the handlers from the old one and
    ''' attaches them to the new one.
    ''' </summary>
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents FilToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NewEntryToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents DeleteEntryToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TALedMastQuery As easyaccount.easyaccountDataSetTableAdapters.LedMastQueryTableAdapter
    Friend WithEvents LedMastQueryDataGridView As System.Windows.Forms.DataGridView
    Friend WithEvents EasyaccountDataSet1 As easyaccount.easyaccountDataSet
    Friend WithEvents NarrationBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents TANarration As easyaccount.easyaccountDataSetTableAdapters.NarrationTableAdapter
    Friend WithEvents NarrationDataGridView As System.Windows.Forms.DataGridView
    Friend WithEvents ColNarration As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ComboBoxEdit1 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents TextEdit3 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TextEdit2 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TextEdit1 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents TextEdit4 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents QYear As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents QActive As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents QCompID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents QCompName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DefaultLookAndFeel1 As DevExpress.LookAndFeel.DefaultLookAndFeel
    Friend WithEvents GroupControl2 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents DateEdit1 As DevExpress.XtraEditors.DateEdit
    Friend WithEvents LedMastQueryBindingSource1 As System.Windows.Forms.BindingSource
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents DateCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BillNoCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents RefNoCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BillNameCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SubTotalCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BillAmountCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BillIDCol As System.Windows.Forms.DataGridViewTextBoxColumn

    ''' <summary>
    ''' Class-level Dim is Private, so this and the fields below belong to each form instance and
    ''' are not shared between open forms. The reference number stays 0 until code assigns it.
    ''' </summary>
    Dim PaymentEntryRefNo As Integer = 0
    ''' <summary>
    ''' Totals are Decimal rather than Double so that money adds up exactly. For example, 0.1 + 0.2
    ''' gives exactly 0.3 as Decimal, but not as Double. The debit and credit totals both start at
    ''' zero and must be reset together for a new entry.
    ''' </summary>
    Dim TotCrAmt As Decimal = 0
    Dim TotDbAmt As Decimal = 0
    ''' <summary>
    ''' Without an initializer this is False until set. DataLoad below starts the same way.
    ''' </summary>
    Dim DirectEntry As Boolean
    ''' <summary>
    ''' The selected ledger ID stays 0 until code assigns it.
    ''' </summary>
    Dim SelLedID As Integer = 0
    Dim DataLoad As Boolean
    Dim LoadFrom As Boolean = False
    Dim modkey As Boolean = False

    ''' <summary>
    ''' InitializeComponent must run before any control is touched. Until it assigns them, every
    ''' WithEvents field above is Nothing and has no handlers attached. Code added to this
    ''' constructor belongs after that call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
