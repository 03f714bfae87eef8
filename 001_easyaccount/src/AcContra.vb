Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports DevExpress.XtraEditors

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class AcContra
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents fields re-attach Handles-clause handlers whenever they are assigned. Replacing
    ''' one of these controls at run time moves its event handlers to the new instance.
    ''' </summary>
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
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
    ''' <summary>
    ''' This typed table adapter fills tables of EasyaccountDataSet1. Rows it loads land in that
    ''' dataset instance, not in a new one.
    ''' </summary>
    Friend WithEvents TALedMastQuery As easyaccount.easyaccountDataSetTableAdapters.LedMastQueryTableAdapter
    Friend WithEvents LedMastQueryDataGridView As System.Windows.Forms.DataGridView
    Friend WithEvents EasyaccountDataSet1 As easyaccount.easyaccountDataSet
    ''' <summary>
    ''' A BindingSource shows its underlying list through its own current position and filter. Grids
    ''' bound through it follow that position, not the table's.
    ''' </summary>
    Friend WithEvents LedMastQueryBindingSource1 As System.Windows.Forms.BindingSource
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
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GroupControl3 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents SubTotalCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BillAmountCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BillIDCol As System.Windows.Forms.DataGridViewTextBoxColumn

    ''' <summary>
    ''' Class-level Dim fields are Private to AcContra, so only this class can read or change this
    ''' state. Each new form instance starts with zero reference number and zero totals.
    ''' </summary>
    Dim ContraEntryRefNo As Integer = 0
    ''' <summary>
    ''' Running totals are Decimal, so summed amounts stay exact in base ten. For example 0.1 + 0.2
    ''' gives exactly 0.3, where Double gives 0.30000000000000004. Equal debit and credit totals
    ''' therefore compare equal without rounding drift.
    ''' </summary>
    Dim TotCrAmt As Decimal = 0
    Dim TotDbAmt As Decimal = 0

    ''' <summary>
    ''' DirectEntry is the only flag here that starts True. The other three flags start False on
    ''' every new instance.
    ''' </summary>
    Dim DirectEntry As Boolean = True
    ''' <summary>
    ''' SearchLedID starts at 0 on each new form.
    ''' </summary>
    Dim SearchLedID As Integer = 0
    Dim DataLoad As Boolean = False
    Dim LoadFrom As Boolean = False
    Dim modkey As Boolean = False

    ''' <summary>
    ''' InitializeComponent must run first. Until it does, every WithEvents field above is Nothing
    ''' and none of their Handles clauses is attached.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' components is Nothing when the designer placed no container-owned component on the form.
        ' The check skips disposal in that case, and MyBase.Dispose still runs either way.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' This runs after the container is disposed so the base form always releases its handle
        ' and child controls, even when components was Nothing.
        MyBase.Dispose(disposing)
    End Sub
End Class
