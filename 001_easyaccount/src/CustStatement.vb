<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class CustStatement
    Inherits DevExpress.XtraEditors.XtraForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents SimpleButton2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents SimpleButton4 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents DGVPendBills As System.Windows.Forms.DataGridView
    Friend WithEvents RadioGroup4 As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents ToolStripButton3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents BillNoCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BillDateCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CustomerNameCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BillAmtCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents RecdAmtCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BalAmtCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DueDaysCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AgentCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LineCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BillIDCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AgentIDCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BillNoCol1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BillDateCol1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BillAmtCol1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents RecdAmtCol1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BalAmtCol1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DueDaysCol1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ToolStripButton4 As System.Windows.Forms.ToolStripButton
    Friend WithEvents CheckEdit1 As DevExpress.XtraEditors.CheckEdit

    ''' <summary>
    ''' Dim at class level makes these fields Private to the form. Each new instance starts them at
    ''' 0.
    ''' </summary>
    Dim LedgerID As Integer = 0
    Dim AgentID As Integer = 0

    ''' <summary>
    ''' InitializeComponent must run first, because every WithEvents control field stays Nothing
    ''' until it does. Code added to this constructor that touches a control belongs after that
    ''' call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' When disposing is False the call comes from the finalizer, and other managed objects
        ' must not be touched then. The Nothing check covers a form whose components container was
        ' never created.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs on both paths, so the window handle and child controls are released
        ' even when components is Nothing.
        MyBase.Dispose(disposing)
    End Sub
End Class
