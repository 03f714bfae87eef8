' Declares the controls and fields of a Windows Forms form built on DevExpress editors: two data
' grids, text, date, combo and check editors, tool and menu strips, a timer, and a typed dataset
' with a party-query table adapter exposed through a binding source. A handful of private fields
' hold per-form state such as supplier, ledger and reference numbers. The constructor builds the
' controls through InitializeComponent, and Dispose releases the component container before
' handing off to the base form.
Imports DevExpress.XtraEditors
Imports System.Data.SqlClient
Imports easyaccount.ReportClass
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class WarrentyReceive
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents on each control field lets methods attach to its events with Handles clauses;
    ''' assigning a new object to one of these fields moves those handlers to the new object
    ''' automatically.
    ''' </summary>
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents GroupControl2 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents GroupControl4 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents DefaultLookAndFeel1 As DevExpress.LookAndFeel.DefaultLookAndFeel
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TextEdit5 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TextEdit4 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TextEdit3 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents DateEdit1 As DevExpress.XtraEditors.DateEdit
    Friend WithEvents TextEdit2 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TextEdit6 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl7 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ComboBoxEdit3 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents ComboBoxEdit2 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents NewEntryToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeleteOrderToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FindEntryToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TextEdit19 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TextEdit18 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents ImageList2 As System.Windows.Forms.ImageList
    Friend WithEvents PartyMastQueryBindingSource As System.Windows.Forms.BindingSource
    ''' <summary>
    ''' The typed dataset, its table adapter and the binding source form the usual data chain: the
    ''' adapter fills a table in the dataset and the binding source exposes that table to bound
    ''' controls.
    ''' </summary>
    Friend WithEvents EasyaccountDataSet As easyaccount.easyaccountDataSet
    Friend WithEvents TAPartyMastQuery As easyaccount.easyaccountDataSetTableAdapters.PartyMastQueryTableAdapter
    Friend WithEvents PartyMastQueryDataGridView As System.Windows.Forms.DataGridView
    Friend WithEvents GroupControl5 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents SimpleButton2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents ItemNameCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents QtyCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents QtyUnitCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DescriptionCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ItemIDCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GodIDCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GodNameCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents OldItemIDCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ReturnIDCol As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' These two columns render a check box in each row instead of text, so code reading their
    ''' cells gets check-state values rather than strings.
    ''' </summary>
    Friend WithEvents IsReturnCol As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents IsDeliveryCol As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents DeliveryIDCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ClaimIDCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ClaimRefNoCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CheckEdit1 As DevExpress.XtraEditors.CheckEdit

    ''' <summary>
    ''' Class-level Dim fields are Private to this form, and numeric ones start at 0 even without an
    ''' initializer, so ReceiveID below also begins at 0.
    ''' </summary>
    Dim SupplierID As Integer = 0
    ''' <summary>
    ''' Being a Byte, this index can only hold 0 to 255; assigning a larger number raises an
    ''' OverflowException under the default checked arithmetic.
    ''' </summary>
    Dim ItemMasterGridIDX As Byte
    Dim ReceiveID As Integer

#Region "Variable Declarations"

    ''' <summary>
    ''' Starts as False, since no initializer is given.
    ''' </summary>
    Dim DataLoad As Boolean
    Dim LedgerID As Integer = 0
    Dim LoadFrom As Boolean = False
    Dim ExEntryRefNumber As Integer = 0
    Dim ExReceiptEntryRefNumber As Integer = 0
    ''' <summary>
    ''' Initialised to an empty string rather than left as Nothing, so string operations on it do
    ''' not throw before it is first assigned.
    ''' </summary>
    Dim ExRefNo As String = ""
    Dim ServiceLedgerID As Integer = 0
    Dim BankCashLedgerID As Integer = 0
#End Region

    ''' <summary>
    ''' InitializeComponent must run before any control field is touched; until it does, every
    ''' WithEvents field above is still Nothing.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The components container can be Nothing when no container-owned components exist, hence
        ' the check; when disposing is False the call comes from finalization and managed objects
        ' are left alone.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call always runs, whichever branch was taken above, so the form's window handle
        ' and child controls are still released.
        MyBase.Dispose(disposing)
    End Sub

End Class
