' Lays out a budget form: a budget-name combo, a read-only period grid with Groups, Ledgers and
' Cost Centres check columns, and three tabs that each hold a read-only grid plus hidden entry
' editors. Three hidden picker grids share one spot over the tabs. The ledger picker is bound
' through a binding source to EasyaccountDataSet1's LedMastQuery table, and the cost centre picker
' to EasyaccountDataSet11's CostCentMast table. A hidden Save/Cancel panel sits below the tabs,
' and all layout is set between SuspendLayout and ResumeLayout so the form lays out once.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class BudgetMast
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' components is Nothing unless a component needing the container was added, so it is
        ' checked first. It is disposed only when disposing is True; on the finalizer path other
        ' managed objects may already be gone.
        If disposing AndAlso components IsNot Nothing Then
            ' Timer1, DefaultLookAndFeel1 and both binding sources are created with Me.components
            ' as their container, so this one call disposes all of them.
            components.Dispose()
        End If
        ' The base call runs last and on both paths, so the form's own handle and child controls
        ' are still released when disposing is False.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' These five columns belong to DataGridView4, the read-only period grid at the top, which has
    ''' no new-row line.
    ''' </summary>
    Friend WithEvents FromDateCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ToDateCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GroupsCol As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents LedgersCol As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents CostCentresCol As System.Windows.Forms.DataGridViewCheckBoxColumn
    ''' <summary>
    ''' These two hidden editors sit directly on the form at y=56, in the same row as the hidden
    ''' CheckEdit1 to CheckEdit3 at x=300, 446 and 592.
    ''' </summary>
    Friend WithEvents TextEdit11 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TextEdit12 As DevExpress.XtraEditors.TextEdit
    ''' <summary>
    ''' The hidden "Save ?" panel sits at y=506, just under the tab control (200+300=500), and holds
    ''' Save on the left and Cancel on the right.
    ''' </summary>
    Friend WithEvents GroupControl5 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents SimpleButton2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton1 As DevExpress.XtraEditors.SimpleButton
    ''' <summary>
    ''' These are DataGridView1's columns on the Groups tab: four visible headers, then the group
    ''' ID, cost centre ID and line columns kept hidden.
    ''' </summary>
    Friend WithEvents GGroupNameCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GCostCentreCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GBudgetTypeCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GAmountCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GGroupIDCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GCostCentreIDCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GLineCol As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' These are DataGridView2's columns on the Ledgers tab, in the same seven-column order as the
    ''' Groups grid.
    ''' </summary>
    Friend WithEvents LLedgerNameCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LCostCentreCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LBudgetTypeCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LAmountCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LLedgerIDCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LCostCentreIDCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LLineCol As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' DataGridView3 on the Cost Centres tab has six columns, with the cost centre ID and line
    ''' number hidden.
    ''' </summary>
    Friend WithEvents CCostCentreCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CIncomeCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CExpenseCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CClosingBalanceCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CCostCentreIDCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CLineNoCol As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' The three picker grids share location (300,250) and size 460x200. They are added to the form
    ''' before the tab control, so each one draws over the tabs when it is shown.
    ''' </summary>
    Friend WithEvents LedMastQueryDataGridView As System.Windows.Forms.DataGridView
    ''' <summary>
    ''' AutoGenerateColumns is False, so only these three columns appear; they read LedgerName,
    ''' SubGroup and LedgerID, and the ID column stays hidden.
    ''' </summary>
    Friend WithEvents QLedgerName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents QSubGroup As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents QLedgerID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LedMastQueryBindingSource1 As System.Windows.Forms.BindingSource
    ''' <summary>
    ''' This typed dataset belongs to easyaccount.easyaccountDataSet, the class whose table
    ''' TALedMastQuery fills. EasyaccountDataSet11 is a separate easyaccountDataSet1 class, so a
    ''' table from one cannot be passed to the other's adapter.
    ''' </summary>
    Friend WithEvents EasyaccountDataSet1 As easyaccount.easyaccountDataSet
    ''' <summary>
    ''' The ledger query adapter comes from the easyaccountDataSetTableAdapters namespace. Its Fill
    ''' needs a LedMastQuery table from EasyaccountDataSet1, not from EasyaccountDataSet11.
    ''' </summary>
    Friend WithEvents TALedMastQuery As easyaccount.easyaccountDataSetTableAdapters.LedMastQueryTableAdapter
    ''' <summary>
    ''' This grid has no DataSource or DataPropertyName, so its rows come only from code that adds
    ''' them.
    ''' </summary>
    Friend WithEvents DGVGenGrp As System.Windows.Forms.DataGridView
    Friend WithEvents GroupNameCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SubPrimaryCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IsSubGroupCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CostCentMastDataGridView As System.Windows.Forms.DataGridView
    ''' <summary>
    ''' CostIDCol1 is hidden and bound to CostID; CostCentreCol1 shows CostCentre.
    ''' </summary>
    Friend WithEvents CostIDCol1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CostCentreCol1 As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' The cost centre adapter comes from easyaccountDataSet1TableAdapters. It pairs with
    ''' EasyaccountDataSet11 and CostCentMastBindingSource1, not with the ledger dataset above.
    ''' </summary>
    Friend WithEvents TACostCentMast As easyaccount.easyaccountDataSet1TableAdapters.CostCentMastTableAdapter
    ''' <summary>
    ''' Its DataMember is CostCentMast on EasyaccountDataSet11, so the cost centre picker shows
    ''' whatever that table holds.
    ''' </summary>
    Friend WithEvents CostCentMastBindingSource1 As System.Windows.Forms.BindingSource
    Friend WithEvents EasyaccountDataSet11 As easyaccount.easyaccountDataSet1

    ''' <summary>
    ''' Dim at class level is Private, so only this class and its other partial parts can read or
    ''' set BudgetID. Each new form starts at 0.
    ''' </summary>
    Dim BudgetID As Integer = 0
    ''' <summary>
    ''' Each new form starts with DataLoad False. Only this class and its partial parts can change
    ''' it.
    ''' </summary>
    Dim DataLoad As Boolean = False

    ''' <summary>
    ''' InitializeComponent must run before any code touches the controls, because every WithEvents
    ''' field above is Nothing until it runs. Setup that needs the controls belongs after this call.
    ''' </summary>
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel
        Me.DefaultLookAndFeel1 = New DevExpress.LookAndFeel.DefaultLookAndFeel(Me.components)
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.ComboBoxEdit1 = New DevExpress.XtraEditors.ComboBoxEdit
        Me.CheckEdit3 = New DevExpress.XtraEditors.CheckEdit
        Me.CheckEdit2 = New DevExpress.XtraEditors.CheckEdit
        Me.CheckEdit1 = New DevExpress.XtraEditors.CheckEdit
        Me.DataGridView1 = New System.Windows.Forms.DataGridView
        Me.TextEdit2 = New DevExpress.XtraEditors.TextEdit
        Me.TextEdit1 = New DevExpress.XtraEditors.TextEdit
        Me.ComboBoxEdit3 = New DevExpress.XtraEditors.ComboBoxEdit
        Me.TextEdit3 = New DevExpress.XtraEditors.TextEdit
        Me.XtraTabControl1 = New DevExpress.XtraTab.XtraTabControl
        Me.XtraTabPage1 = New DevExpress.XtraTab.XtraTabPage
        Me.XtraTabPage2 = New DevExpress.XtraTab.XtraTabPage
        Me.XtraTabPage3 = New DevExpress.XtraTab.XtraTabPage
        Me.DataGridView2 = New System.Windows.Forms.DataGridView
        Me.DataGridView3 = New System.Windows.Forms.DataGridView
        Me.TextEdit4 = New DevExpress.XtraEditors.TextEdit
        Me.TextEdit5 = New DevExpress.XtraEditors.TextEdit
        Me.TextEdit6 = New DevExpress.XtraEditors.TextEdit
        Me.ComboBoxEdit2 = New DevExpress.XtraEditors.ComboBoxEdit
        Me.TextEdit10 = New DevExpress.XtraEditors.TextEdit
        Me.TextEdit9 = New DevExpress.XtraEditors.TextEdit
        Me.TextEdit8 = New DevExpress.XtraEditors.TextEdit
        Me.TextEdit7 = New DevExpress.XtraEditors.TextEdit
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton4 = New System.Windows.Forms.ToolStripButton
        Me.NewBudgetToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator
        Me.ExportExcelToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DeleteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator
        Me.NewLedgerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.NewGroupToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripSeparator
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DataGridView4 = New System.Windows.Forms.DataGridView
        Me.FromDateCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ToDateCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.GroupsCol = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.LedgersCol = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.CostCentresCol = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.TextEdit11 = New DevExpress.XtraEditors.TextEdit
        Me.TextEdit12 = New DevExpress.XtraEditors.TextEdit
        Me.GroupControl5 = New DevExpress.XtraEditors.GroupControl
        Me.SimpleButton2 = New DevExpress.XtraEditors.SimpleButton
        Me.SimpleButton1 = New DevExpress.XtraEditors.SimpleButton
        Me.GGroupNameCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.GCostCentreCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.GBudgetTypeCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.GAmountCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.GGroupIDCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.GCostCentreIDCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.GLineCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.LLedgerNameCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.LCostCentreCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.LBudgetTypeCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.LAmountCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.LLedgerIDCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.LCostCentreIDCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.LLineCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CCostCentreCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CIncomeCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CExpenseCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CClosingBalanceCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CCostCentreIDCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CLineNoCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.LedMastQueryDataGridView = New System.Windows.Forms.DataGridView
        Me.QLedgerName = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.QSubGroup = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.QLedgerID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.LedMastQueryBindingSource1 = New System.Windows.Forms.BindingSource(Me.components)
        Me.EasyaccountDataSet1 = New easyaccount.easyaccountDataSet
        Me.TALedMastQuery = New easyaccount.easyaccountDataSetTableAdapters.LedMastQueryTableAdapter
        Me.DGVGenGrp = New System.Windows.Forms.DataGridView
        Me.GroupNameCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.SubPrimaryCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.IsSubGroupCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CostCentMastDataGridView = New System.Windows.Forms.DataGridView
        Me.CostIDCol1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CostCentreCol1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TACostCentMast = New easyaccount.easyaccountDataSet1TableAdapters.CostCentMastTableAdapter
        Me.CostCentMastBindingSource1 = New System.Windows.Forms.BindingSource(Me.components)
        Me.EasyaccountDataSet11 = New easyaccount.easyaccountDataSet1
        Me.SuspendLayout()
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton1, Me.ToolStripSeparator1, Me.ToolStripButton2, Me.ToolStripButton3, Me.ToolStripSeparator2, Me.ToolStripButton4})
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem})
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1})
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Location = New System.Drawing.Point(8, 52)
        Me.GroupControl1.Size = New System.Drawing.Size(768, 50)
        Me.GroupControl1.Text = "Budget"
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Location = New System.Drawing.Point(8, 24)
        Me.LabelControl1.Size = New System.Drawing.Size(70, 20)
        Me.LabelControl1.Text = "Budget Name"
        Me.ComboBoxEdit1.Name = "ComboBoxEdit1"
        Me.ComboBoxEdit1.Location = New System.Drawing.Point(84, 24)
        Me.ComboBoxEdit1.Size = New System.Drawing.Size(300, 20)
        Me.CheckEdit3.Name = "CheckEdit3"
        Me.CheckEdit3.Location = New System.Drawing.Point(592, 56)
        Me.CheckEdit3.Size = New System.Drawing.Size(140, 20)
        Me.CheckEdit3.Visible = False
        Me.CheckEdit2.Name = "CheckEdit2"
        Me.CheckEdit2.Location = New System.Drawing.Point(446, 56)
        Me.CheckEdit2.Size = New System.Drawing.Size(140, 20)
        Me.CheckEdit2.Visible = False
        Me.CheckEdit1.Name = "CheckEdit1"
        Me.CheckEdit1.Location = New System.Drawing.Point(300, 56)
        Me.CheckEdit1.Size = New System.Drawing.Size(140, 20)
        Me.CheckEdit1.Visible = False
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.Location = New System.Drawing.Point(0, 0)
        Me.DataGridView1.Size = New System.Drawing.Size(764, 274)
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.ReadOnly = True
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.GGroupNameCol, Me.GCostCentreCol, Me.GBudgetTypeCol, Me.GAmountCol, Me.GGroupIDCol, Me.GCostCentreIDCol, Me.GLineCol})
        Me.TextEdit2.Name = "TextEdit2"
        Me.TextEdit2.Location = New System.Drawing.Point(154, 8)
        Me.TextEdit2.Size = New System.Drawing.Size(140, 20)
        Me.TextEdit2.Visible = False
        Me.TextEdit1.Name = "TextEdit1"
        Me.TextEdit1.Location = New System.Drawing.Point(8, 8)
        Me.TextEdit1.Size = New System.Drawing.Size(140, 20)
        Me.TextEdit1.Visible = False
        Me.ComboBoxEdit3.Name = "ComboBoxEdit3"
        Me.ComboBoxEdit3.Location = New System.Drawing.Point(300, 8)
        Me.ComboBoxEdit3.Size = New System.Drawing.Size(140, 20)
        Me.ComboBoxEdit3.Properties.Items.AddRange(New Object() {"On Net Transactions", "On Closing Balance"})
        Me.ComboBoxEdit3.Visible = False
        Me.TextEdit3.Name = "TextEdit3"
        Me.TextEdit3.Location = New System.Drawing.Point(446, 8)
        Me.TextEdit3.Size = New System.Drawing.Size(140, 20)
        Me.TextEdit3.Visible = False
        Me.XtraTabControl1.Name = "XtraTabControl1"
        Me.XtraTabControl1.Location = New System.Drawing.Point(8, 200)
        Me.XtraTabControl1.Size = New System.Drawing.Size(768, 300)
        Me.XtraTabPage1.Name = "XtraTabPage1"
        Me.XtraTabPage1.Location = New System.Drawing.Point(8, 8)
        Me.XtraTabPage1.Size = New System.Drawing.Size(752, 288)
        Me.XtraTabPage1.Text = "Groups"
        Me.XtraTabPage2.Name = "XtraTabPage2"
        Me.XtraTabPage2.Location = New System.Drawing.Point(8, 302)
        Me.XtraTabPage2.Size = New System.Drawing.Size(752, 288)
        Me.XtraTabPage2.Text = "Ledgers"
        Me.XtraTabPage3.Name = "XtraTabPage3"
        Me.XtraTabPage3.Location = New System.Drawing.Point(8, 596)
        Me.XtraTabPage3.Size = New System.Drawing.Size(752, 288)
        Me.XtraTabPage3.Text = "Cost Centres"
        Me.DataGridView2.Name = "DataGridView2"
        Me.DataGridView2.Location = New System.Drawing.Point(0, 0)
        Me.DataGridView2.Size = New System.Drawing.Size(764, 274)
        Me.DataGridView2.AllowUserToAddRows = False
        Me.DataGridView2.ReadOnly = True
        Me.DataGridView2.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.LLedgerNameCol, Me.LCostCentreCol, Me.LBudgetTypeCol, Me.LAmountCol, Me.LLedgerIDCol, Me.LCostCentreIDCol, Me.LLineCol})
        Me.DataGridView3.Name = "DataGridView3"
        Me.DataGridView3.Location = New System.Drawing.Point(0, 0)
        Me.DataGridView3.Size = New System.Drawing.Size(764, 274)
        Me.DataGridView3.AllowUserToAddRows = False
        Me.DataGridView3.ReadOnly = True
        Me.DataGridView3.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.CCostCentreCol, Me.CIncomeCol, Me.CExpenseCol, Me.CClosingBalanceCol, Me.CCostCentreIDCol, Me.CLineNoCol})
        Me.TextEdit4.Name = "TextEdit4"
        Me.TextEdit4.Location = New System.Drawing.Point(8, 8)
        Me.TextEdit4.Size = New System.Drawing.Size(140, 20)
        Me.TextEdit4.Visible = False
        Me.TextEdit5.Name = "TextEdit5"
        Me.TextEdit5.Location = New System.Drawing.Point(446, 8)
        Me.TextEdit5.Size = New System.Drawing.Size(140, 20)
        Me.TextEdit5.Visible = False
        Me.TextEdit6.Name = "TextEdit6"
        Me.TextEdit6.Location = New System.Drawing.Point(154, 8)
        Me.TextEdit6.Size = New System.Drawing.Size(140, 20)
        Me.TextEdit6.Visible = False
        Me.ComboBoxEdit2.Name = "ComboBoxEdit2"
        Me.ComboBoxEdit2.Location = New System.Drawing.Point(300, 8)
        Me.ComboBoxEdit2.Size = New System.Drawing.Size(140, 20)
        Me.ComboBoxEdit2.Properties.Items.AddRange(New Object() {"On Net Transactions", "On Closing Balance"})
        Me.ComboBoxEdit2.Visible = False
        Me.TextEdit10.Name = "TextEdit10"
        Me.TextEdit10.Location = New System.Drawing.Point(446, 8)
        Me.TextEdit10.Size = New System.Drawing.Size(140, 20)
        Me.TextEdit10.Visible = False
        Me.TextEdit9.Name = "TextEdit9"
        Me.TextEdit9.Location = New System.Drawing.Point(300, 8)
        Me.TextEdit9.Size = New System.Drawing.Size(140, 20)
        Me.TextEdit9.Visible = False
        Me.TextEdit8.Name = "TextEdit8"
        Me.TextEdit8.Location = New System.Drawing.Point(154, 8)
        Me.TextEdit8.Size = New System.Drawing.Size(140, 20)
        Me.TextEdit8.Visible = False
        Me.TextEdit7.Name = "TextEdit7"
        Me.TextEdit7.Location = New System.Drawing.Point(8, 8)
        Me.TextEdit7.Size = New System.Drawing.Size(140, 20)
        Me.TextEdit7.Visible = False
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Text = "New"
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewBudgetToolStripMenuItem, Me.ToolStripMenuItem1, Me.ExportExcelToolStripMenuItem, Me.DeleteToolStripMenuItem, Me.ToolStripMenuItem2, Me.NewLedgerToolStripMenuItem, Me.NewGroupToolStripMenuItem, Me.ToolStripMenuItem3, Me.ExitToolStripMenuItem})
        Me.FileToolStripMenuItem.Text = "&File"
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Text = "Export Excel"
        Me.ToolStripButton3.Name = "ToolStripButton3"
        Me.ToolStripButton3.Text = "Delete"
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripButton4.Name = "ToolStripButton4"
        Me.ToolStripButton4.Text = "Exit"
        Me.NewBudgetToolStripMenuItem.Name = "NewBudgetToolStripMenuItem"
        Me.NewBudgetToolStripMenuItem.Text = "&New Budget"
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ExportExcelToolStripMenuItem.Name = "ExportExcelToolStripMenuItem"
        Me.ExportExcelToolStripMenuItem.Text = "Export &Excel"
        Me.DeleteToolStripMenuItem.Name = "DeleteToolStripMenuItem"
        Me.DeleteToolStripMenuItem.Text = "&Delete"
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.NewLedgerToolStripMenuItem.Name = "NewLedgerToolStripMenuItem"
        Me.NewLedgerToolStripMenuItem.Text = "New &Ledger"
        Me.NewGroupToolStripMenuItem.Name = "NewGroupToolStripMenuItem"
        Me.NewGroupToolStripMenuItem.Text = "New &Group"
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Text = "E&xit"
        Me.DataGridView4.Name = "DataGridView4"
        Me.DataGridView4.Location = New System.Drawing.Point(8, 106)
        Me.DataGridView4.Size = New System.Drawing.Size(768, 90)
        Me.DataGridView4.AllowUserToAddRows = False
        Me.DataGridView4.ReadOnly = True
        Me.DataGridView4.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.FromDateCol, Me.ToDateCol, Me.GroupsCol, Me.LedgersCol, Me.CostCentresCol})
        Me.FromDateCol.Name = "FromDateCol"
        Me.FromDateCol.HeaderText = "From"
        Me.ToDateCol.Name = "ToDateCol"
        Me.ToDateCol.HeaderText = "To"
        Me.GroupsCol.Name = "GroupsCol"
        Me.GroupsCol.HeaderText = "Groups"
        Me.LedgersCol.Name = "LedgersCol"
        Me.LedgersCol.HeaderText = "Ledgers"
        Me.CostCentresCol.Name = "CostCentresCol"
        Me.CostCentresCol.HeaderText = "Cost Centres"
        Me.TextEdit11.Name = "TextEdit11"
        Me.TextEdit11.Location = New System.Drawing.Point(8, 56)
        Me.TextEdit11.Size = New System.Drawing.Size(140, 20)
        Me.TextEdit11.Visible = False
        Me.TextEdit12.Name = "TextEdit12"
        Me.TextEdit12.Location = New System.Drawing.Point(154, 56)
        Me.TextEdit12.Size = New System.Drawing.Size(140, 20)
        Me.TextEdit12.Visible = False
        Me.GroupControl5.Name = "GroupControl5"
        Me.GroupControl5.Location = New System.Drawing.Point(560, 506)
        Me.GroupControl5.Size = New System.Drawing.Size(216, 50)
        Me.GroupControl5.Text = "Save ?"
        Me.GroupControl5.Visible = False
        Me.SimpleButton2.Name = "SimpleButton2"
        Me.SimpleButton2.Location = New System.Drawing.Point(104, 24)
        Me.SimpleButton2.Size = New System.Drawing.Size(90, 26)
        Me.SimpleButton2.Text = "&Cancel"
        Me.SimpleButton1.Name = "SimpleButton1"
        Me.SimpleButton1.Location = New System.Drawing.Point(8, 24)
        Me.SimpleButton1.Size = New System.Drawing.Size(90, 26)
        Me.SimpleButton1.Text = "&Save"
        Me.GGroupNameCol.Name = "GGroupNameCol"
        Me.GGroupNameCol.HeaderText = "Group"
        Me.GCostCentreCol.Name = "GCostCentreCol"
        Me.GCostCentreCol.HeaderText = "Cost Centre"
        Me.GBudgetTypeCol.Name = "GBudgetTypeCol"
        Me.GBudgetTypeCol.HeaderText = "Type"
        Me.GAmountCol.Name = "GAmountCol"
        Me.GAmountCol.HeaderText = "Amount"
        Me.GGroupIDCol.Name = "GGroupIDCol"
        Me.GGroupIDCol.Visible = False
        Me.GCostCentreIDCol.Name = "GCostCentreIDCol"
        Me.GCostCentreIDCol.Visible = False
        Me.GLineCol.Name = "GLineCol"
        Me.GLineCol.Visible = False
        Me.LLedgerNameCol.Name = "LLedgerNameCol"
        Me.LLedgerNameCol.HeaderText = "Ledger"
        Me.LCostCentreCol.Name = "LCostCentreCol"
        Me.LCostCentreCol.HeaderText = "Cost Centre"
        Me.LBudgetTypeCol.Name = "LBudgetTypeCol"
        Me.LBudgetTypeCol.HeaderText = "Type"
        Me.LAmountCol.Name = "LAmountCol"
        Me.LAmountCol.HeaderText = "Amount"
        Me.LLedgerIDCol.Name = "LLedgerIDCol"
        Me.LLedgerIDCol.Visible = False
        Me.LCostCentreIDCol.Name = "LCostCentreIDCol"
        Me.LCostCentreIDCol.Visible = False
        Me.LLineCol.Name = "LLineCol"
        Me.LLineCol.Visible = False
        Me.CCostCentreCol.Name = "CCostCentreCol"
        Me.CCostCentreCol.HeaderText = "Cost Centre"
        Me.CIncomeCol.Name = "CIncomeCol"
        Me.CIncomeCol.HeaderText = "Income"
        Me.CExpenseCol.Name = "CExpenseCol"
        Me.CExpenseCol.HeaderText = "Expense"
        Me.CClosingBalanceCol.Name = "CClosingBalanceCol"
        Me.CClosingBalanceCol.HeaderText = "Closing Balance"
        Me.CCostCentreIDCol.Name = "CCostCentreIDCol"
        Me.CCostCentreIDCol.Visible = False
        Me.CLineNoCol.Name = "CLineNoCol"
        Me.CLineNoCol.Visible = False
        Me.LedMastQueryDataGridView.Name = "LedMastQueryDataGridView"
        Me.LedMastQueryDataGridView.Location = New System.Drawing.Point(300, 250)
        Me.LedMastQueryDataGridView.Size = New System.Drawing.Size(460, 200)
        Me.LedMastQueryDataGridView.AllowUserToAddRows = False
        Me.LedMastQueryDataGridView.ReadOnly = True
        Me.LedMastQueryDataGridView.AutoGenerateColumns = False
        Me.LedMastQueryDataGridView.DataSource = Me.LedMastQueryBindingSource1
        Me.LedMastQueryDataGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.QLedgerName, Me.QSubGroup, Me.QLedgerID})
        Me.LedMastQueryDataGridView.Visible = False
        Me.QLedgerName.Name = "QLedgerName"
        Me.QLedgerName.HeaderText = "Ledger"
        Me.QLedgerName.DataPropertyName = "LedgerName"
        Me.QSubGroup.Name = "QSubGroup"
        Me.QSubGroup.HeaderText = "Group"
        Me.QSubGroup.DataPropertyName = "SubGroup"
        Me.QLedgerID.Name = "QLedgerID"
        Me.QLedgerID.Visible = False
        Me.QLedgerID.DataPropertyName = "LedgerID"
        Me.LedMastQueryBindingSource1.DataMember = "LedMastQuery"
        Me.LedMastQueryBindingSource1.DataSource = Me.EasyaccountDataSet1
        Me.DGVGenGrp.Name = "DGVGenGrp"
        Me.DGVGenGrp.Location = New System.Drawing.Point(300, 250)
        Me.DGVGenGrp.Size = New System.Drawing.Size(460, 200)
        Me.DGVGenGrp.AllowUserToAddRows = False
        Me.DGVGenGrp.ReadOnly = True
        Me.DGVGenGrp.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.GroupNameCol, Me.SubPrimaryCol, Me.IsSubGroupCol})
        Me.DGVGenGrp.Visible = False
        Me.GroupNameCol.Name = "GroupNameCol"
        Me.GroupNameCol.HeaderText = "Group"
        Me.SubPrimaryCol.Name = "SubPrimaryCol"
        Me.SubPrimaryCol.HeaderText = "Primary"
        Me.IsSubGroupCol.Name = "IsSubGroupCol"
        Me.IsSubGroupCol.Visible = False
        Me.CostCentMastDataGridView.Name = "CostCentMastDataGridView"
        Me.CostCentMastDataGridView.Location = New System.Drawing.Point(300, 250)
        Me.CostCentMastDataGridView.Size = New System.Drawing.Size(460, 200)
        Me.CostCentMastDataGridView.AllowUserToAddRows = False
        Me.CostCentMastDataGridView.ReadOnly = True
        Me.CostCentMastDataGridView.AutoGenerateColumns = False
        Me.CostCentMastDataGridView.DataSource = Me.CostCentMastBindingSource1
        Me.CostCentMastDataGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.CostIDCol1, Me.CostCentreCol1})
        Me.CostCentMastDataGridView.Visible = False
        Me.CostIDCol1.Name = "CostIDCol1"
        Me.CostIDCol1.Visible = False
        Me.CostIDCol1.DataPropertyName = "CostID"
        Me.CostCentreCol1.Name = "CostCentreCol1"
        Me.CostCentreCol1.HeaderText = "Cost Centre"
        Me.CostCentreCol1.DataPropertyName = "CostCentre"
        Me.CostCentMastBindingSource1.DataMember = "CostCentMast"
        Me.CostCentMastBindingSource1.DataSource = Me.EasyaccountDataSet11
        Me.Controls.Add(Me.TextEdit11)
        Me.Controls.Add(Me.TextEdit12)
        Me.Controls.Add(Me.CheckEdit1)
        Me.Controls.Add(Me.CheckEdit2)
        Me.Controls.Add(Me.CheckEdit3)
        Me.Controls.Add(Me.GroupControl5)
        Me.Controls.Add(Me.DGVGenGrp)
        Me.Controls.Add(Me.LedMastQueryDataGridView)
        Me.Controls.Add(Me.CostCentMastDataGridView)
        Me.Controls.Add(Me.GroupControl1)
        Me.Controls.Add(Me.DataGridView4)
        Me.Controls.Add(Me.XtraTabControl1)
        Me.GroupControl1.Controls.Add(Me.LabelControl1)
        Me.GroupControl1.Controls.Add(Me.ComboBoxEdit1)
        Me.XtraTabControl1.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.XtraTabPage1, Me.XtraTabPage2, Me.XtraTabPage3})
        Me.XtraTabPage1.Controls.Add(Me.TextEdit1)
        Me.XtraTabPage1.Controls.Add(Me.TextEdit2)
        Me.XtraTabPage1.Controls.Add(Me.ComboBoxEdit3)
        Me.XtraTabPage1.Controls.Add(Me.TextEdit3)
        Me.XtraTabPage1.Controls.Add(Me.DataGridView1)
        Me.XtraTabPage2.Controls.Add(Me.TextEdit4)
        Me.XtraTabPage2.Controls.Add(Me.TextEdit6)
        Me.XtraTabPage2.Controls.Add(Me.ComboBoxEdit2)
        Me.XtraTabPage2.Controls.Add(Me.TextEdit5)
        Me.XtraTabPage2.Controls.Add(Me.DataGridView2)
        Me.XtraTabPage3.Controls.Add(Me.TextEdit7)
        Me.XtraTabPage3.Controls.Add(Me.TextEdit8)
        Me.XtraTabPage3.Controls.Add(Me.TextEdit9)
        Me.XtraTabPage3.Controls.Add(Me.TextEdit10)
        Me.XtraTabPage3.Controls.Add(Me.DataGridView3)
        Me.GroupControl5.Controls.Add(Me.SimpleButton1)
        Me.GroupControl5.Controls.Add(Me.SimpleButton2)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.ClientSize = New System.Drawing.Size(784, 580)
        Me.Name = "BudgetMast"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
End Class
