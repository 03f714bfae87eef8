Imports CrystalDecisions.CrystalReports.Engine
Imports DevExpress.Utils
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class PLAc
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Handles clauses bind to whatever object is assigned to a WithEvents field. Putting a new
    ''' control in one of these fields moves its handlers to the new control; a control added any
    ''' other way gets none.
    ''' </summary>
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents DGVExpense As System.Windows.Forms.DataGridView
    Friend WithEvents DGVIncome As System.Windows.Forms.DataGridView
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents DateEdit1 As DevExpress.XtraEditors.DateEdit
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripLabel2 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents DateEdit2 As DevExpress.XtraEditors.DateEdit
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton4 As System.Windows.Forms.ToolStripButton
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RefreshToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents PrintToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GroupControl2 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents SimpleButton3 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents SimpleButton1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents ToolStripButton5 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GroupControl4 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents GroupControl3 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents ToolTipController1 As DevExpress.Utils.ToolTipController
    Friend WithEvents SimpleButton4 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents ExAccountCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ExAmountCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ExNetAmountCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ExGroupIDCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ExLedgerIDCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ExGrpTypeCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents InAccountCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents InAmountCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents InNetAmountCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents InGroupIDCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents InLedgerIDCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents InGrpTypeCol As System.Windows.Forms.DataGridViewTextBoxColumn

    ''' <summary>
    ''' Class-level Dim makes these fields private to the form. Each new PLAc starts with False,
    ''' False and zero. Decimal keeps money amounts free of binary rounding.
    ''' </summary>
    Dim Flag As Boolean = False, IsProfit As Boolean = False
    Dim PLAmount As Decimal = 0


    ''' <summary>
    ''' Every WithEvents control field stays Nothing until InitializeComponent assigns it, so setup
    ''' code belongs after that call, not before.
    ''' </summary>
    Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Only an explicit Dispose call passes disposing as True; a finalizer call skips the
        ' container, since managed objects may already be finalized by then. The Nothing check
        ' covers a form whose container was never created.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base form releases its own window and controls on both paths, so this call must stay
        ' outside the If.
        MyBase.Dispose(disposing)
    End Sub

End Class
