' Builds the Daily Usage form's controls. InitializeComponent creates every control and component,
' sets names, text, positions and visibility, then adds each one to the form or to its group
' panel. An unbound entry grid with eighteen columns sits below a date editor. Three lookup grids
' read items, cost centres and godowns through binding sources over two typed datasets. Several
' editors, panels and lookup grids share positions and start hidden, so which one appears depends
' on Visible being changed at run time.
Imports DevExpress.LookAndFeel
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class DailyUsage
    Inherits DevExpress.XtraEditors.XtraForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' With WithEvents, assigning a new object to one of these fields detaches the Handles-clause
    ''' handlers from the old object and attaches them to the new one. Replacing a control at run
    ''' time keeps its handlers only through the field.
    ''' </summary>
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    ''' <summary>
    ''' Holds seven buttons and four separators in this order: Refresh, button 2, Print, Export
    ''' Excel, Delete, Exit, button 7. Buttons 2 and 7 get a name but no text.
    ''' </summary>
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    ''' <summary>
    ''' Set as the form's MainMenuStrip. Its single File menu repeats the toolbar's Refresh, Print,
    ''' Export Excel, Delete and Exit, and adds Load Usage and Delete Row. The separators
    ''' ToolStripMenuItem1 to 4 sit between the groups.
    ''' </summary>
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    ''' <summary>
    ''' Placed at y 291, just under DataGridView1, which spans y 85 to 285. The panel and the grid
    ''' are both 840 wide and share the left edge of 10.
    ''' </summary>
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    ''' <summary>
    ''' DateEdit1, TextEdit1, GroupControl3, GroupControl2 and GroupControl5 all sit at (10, 55),
    ''' and only DateEdit1 starts visible. Controls added earlier to Me.Controls sit higher in the
    ''' z-order, so any of the other four covers DateEdit1 once it is made visible.
    ''' </summary>
    Friend WithEvents DateEdit1 As DevExpress.XtraEditors.DateEdit
    Friend WithEvents ToolStripButton3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton4 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton5 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton6 As System.Windows.Forms.ToolStripButton
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RefreshToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    ''' <summary>
    ''' Unbound, with no DataSource and no DataPropertyName, and users cannot add or delete rows, so
    ''' rows exist only when code adds them. Columns are added in a fixed order, from SlNo at index
    ''' 0 to OldItemID at 17; for example, ItemID is at 11 and GodID at 16. Code that reads cells by
    ''' index breaks if this order changes.
    ''' </summary>
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents LoadUsageToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents PrintToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExportExcelToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents DeleteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' TextEdit1, ComboBoxEdit1, TextEdit3 and TextEdit2 form a hidden row at x 10, 220, 430 and
    ''' 640, y 55, lying over DateEdit1 and the two labels.
    ''' </summary>
    Friend WithEvents TextEdit1 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents ComboBoxEdit1 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents TextEdit3 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TextEdit2 As DevExpress.XtraEditors.TextEdit
    ''' <summary>
    ''' Hidden panel holding Cancel on the left and Save to its right. Its children's positions are
    ''' relative to the panel.
    ''' </summary>
    Friend WithEvents GroupControl3 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents SimpleButton2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton1 As DevExpress.XtraEditors.SimpleButton
    ''' <summary>
    ''' Hidden panel, 81 high, holding Save Text, Close and the multiline TextBox1 with both scroll
    ''' bars, with Print on a second row at y 51.
    ''' </summary>
    Friend WithEvents GroupControl2 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents SimpleButton3 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton5 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents SimpleButton6 As DevExpress.XtraEditors.SimpleButton
    ''' <summary>
    ''' Bound through ItemMasterBindingSource to the ItemMaster table. With AutoGenerateColumns off,
    ''' it shows only the three columns whose DataPropertyName is ItemCode, ItemName or ItemID. A
    ''' column whose DataPropertyName matches no table column stays empty.
    ''' </summary>
    Friend WithEvents DGVItemMaster As System.Windows.Forms.DataGridView
    Friend WithEvents ItemMasterBindingSource As System.Windows.Forms.BindingSource
    ''' <summary>
    ''' Items come from easyaccountDataSet, while cost centres and godowns come from
    ''' easyaccountDataSet1. Filling or clearing one dataset leaves the other's tables unchanged.
    ''' </summary>
    Friend WithEvents EasyaccountDataSet As easyaccount.easyaccountDataSet
    ''' <summary>
    ''' InitializeComponent never calls this adapter, so the ItemMaster table and DGVItemMaster stay
    ''' empty until a Fill on EasyaccountDataSet.ItemMaster runs.
    ''' </summary>
    Friend WithEvents TAItemMaster As easyaccount.easyaccountDataSetTableAdapters.ItemMasterTableAdapter
    Friend WithEvents ItemCodeCol1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ItemNameCol1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ItemIDCol1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DefaultLookAndFeel1 As DevExpress.LookAndFeel.DefaultLookAndFeel
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    ''' <summary>
    ''' Visible from the start at (220, 55) and (430, 55), the same places as the hidden
    ''' ComboBoxEdit1 and TextEdit3. LabelControl30 also shares its corner with DGVItemMaster and
    ''' CostCentMastDataGridView.
    ''' </summary>
    Friend WithEvents LabelControl29 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl30 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents ToolStripButton7 As System.Windows.Forms.ToolStripButton
    Friend WithEvents TextEdit4 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents EasyaccountDataSet1 As easyaccount.easyaccountDataSet1
    Friend WithEvents CostCentMastBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents TACostCentMast As easyaccount.easyaccountDataSet1TableAdapters.CostCentMastTableAdapter
    ''' <summary>
    ''' Bound through CostCentMastBindingSource. Its ID column is headed Cost Centre ID but reads
    ''' the CostID field.
    ''' </summary>
    Friend WithEvents CostCentMastDataGridView As System.Windows.Forms.DataGridView
    Friend WithEvents GroupControl5 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents CostCentreCol1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CostCentreIDCol1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SlNoCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ItemCodeCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ItemNameCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents QtyCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents QtyUnitCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CostCentreCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MainUnitCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents InnerUnitCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents UnitNosCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents UnitTypeCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DecPlaceCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ItemIDCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PriceCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PriceUnitCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CostCentreIDCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GodNameCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GodIDCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents OldItemIDCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ToolStripMenuItem5 As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' A child of GroupControl5, so (420, 25) is relative to that panel. It shows only when both it
    ''' and the panel are visible.
    ''' </summary>
    Friend WithEvents GodownMastDataGridView As System.Windows.Forms.DataGridView
    Friend WithEvents GodownNameCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GodownIDCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GodownMastBindingSource As System.Windows.Forms.BindingSource
    ''' <summary>
    ''' Fills GodownMast in EasyaccountDataSet1, the table behind GodownMastBindingSource. Like the
    ''' other adapters, it is not called anywhere in InitializeComponent.
    ''' </summary>
    Friend WithEvents TAGodownMast As easyaccount.easyaccountDataSet1TableAdapters.GodownMastTableAdapter
    ''' <summary>
    ''' This is declared as a TextEdit, so it has no drop-down list of its own despite the name.
    ''' </summary>
    Friend WithEvents ComboBoxEdit21 As DevExpress.XtraEditors.TextEdit

    Dim DGVLoad As Boolean = False
    ''' <summary>
    ''' As a Byte, modkey can hold only 0 to 255, and it starts at 1.
    ''' </summary>
    Dim modkey As Byte = 1
    ''' <summary>
    ''' As a Byte, DGVIndex can hold only 0 to 255, which also caps any row index kept in it at 255.
    ''' </summary>
    Dim DGVIndex As Byte = 0

    ''' <summary>
    ''' The WithEvents fields have no initializers, so they stay Nothing until InitializeComponent
    ''' assigns them. Any code placed before that call that touches a control throws
    ''' NullReferenceException.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Managed components are released only when disposing is True; a finalizer call passes
        ' False and must not touch other objects. The components container stays Nothing if no
        ' designer component was added, hence the check.
        If disposing AndAlso components IsNot Nothing Then
            ' Timer1, DefaultLookAndFeel1 and the three binding sources were created with this
            ' container, so this call disposes them. SaveFileDialog1, the datasets and the table
            ' adapters were not added to it.
            components.Dispose()
        End If
        ' The base call runs on both paths, because it releases the window handle and the child
        ' controls.
        MyBase.Dispose(disposing)
    End Sub

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.DateEdit1 = New DevExpress.XtraEditors.DateEdit
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton4 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton5 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton6 = New System.Windows.Forms.ToolStripButton
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.RefreshToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator
        Me.DataGridView1 = New System.Windows.Forms.DataGridView
        Me.LoadUsageToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator
        Me.PrintToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ExportExcelToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripSeparator
        Me.DeleteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripSeparator
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TextEdit1 = New DevExpress.XtraEditors.TextEdit
        Me.ComboBoxEdit1 = New DevExpress.XtraEditors.ComboBoxEdit
        Me.TextEdit3 = New DevExpress.XtraEditors.TextEdit
        Me.TextEdit2 = New DevExpress.XtraEditors.TextEdit
        Me.GroupControl3 = New DevExpress.XtraEditors.GroupControl
        Me.SimpleButton2 = New DevExpress.XtraEditors.SimpleButton
        Me.SimpleButton1 = New DevExpress.XtraEditors.SimpleButton
        Me.GroupControl2 = New DevExpress.XtraEditors.GroupControl
        Me.SimpleButton3 = New DevExpress.XtraEditors.SimpleButton
        Me.SimpleButton5 = New DevExpress.XtraEditors.SimpleButton
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.SimpleButton6 = New DevExpress.XtraEditors.SimpleButton
        Me.DGVItemMaster = New System.Windows.Forms.DataGridView
        Me.ItemMasterBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.EasyaccountDataSet = New easyaccount.easyaccountDataSet
        Me.TAItemMaster = New easyaccount.easyaccountDataSetTableAdapters.ItemMasterTableAdapter
        Me.ItemCodeCol1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ItemNameCol1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ItemIDCol1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DefaultLookAndFeel1 = New DevExpress.LookAndFeel.DefaultLookAndFeel(Me.components)
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel
        Me.LabelControl29 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl30 = New DevExpress.XtraEditors.LabelControl
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.ToolStripButton7 = New System.Windows.Forms.ToolStripButton
        Me.TextEdit4 = New DevExpress.XtraEditors.TextEdit
        Me.EasyaccountDataSet1 = New easyaccount.easyaccountDataSet1
        Me.CostCentMastBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.TACostCentMast = New easyaccount.easyaccountDataSet1TableAdapters.CostCentMastTableAdapter
        Me.CostCentMastDataGridView = New System.Windows.Forms.DataGridView
        Me.GroupControl5 = New DevExpress.XtraEditors.GroupControl
        Me.CostCentreCol1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CostCentreIDCol1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.SlNoCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ItemCodeCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ItemNameCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.QtyCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.QtyUnitCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CostCentreCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.MainUnitCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.InnerUnitCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.UnitNosCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.UnitTypeCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DecPlaceCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ItemIDCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PriceCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PriceUnitCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CostCentreIDCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.GodNameCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.GodIDCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.OldItemIDCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripMenuItem
        Me.GodownMastDataGridView = New System.Windows.Forms.DataGridView
        Me.GodownNameCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.GodownIDCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.GodownMastBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.TAGodownMast = New easyaccount.easyaccountDataSet1TableAdapters.GodownMastTableAdapter
        Me.ComboBoxEdit21 = New DevExpress.XtraEditors.TextEdit
        Me.SuspendLayout()
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton1, Me.ToolStripSeparator1, Me.ToolStripButton2, Me.ToolStripSeparator2, Me.ToolStripButton3, Me.ToolStripButton4, Me.ToolStripSeparator3, Me.ToolStripButton5, Me.ToolStripSeparator4, Me.ToolStripButton6, Me.ToolStripButton7})
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1})
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem})
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RefreshToolStripMenuItem, Me.ToolStripMenuItem1, Me.LoadUsageToolStripMenuItem, Me.ToolStripMenuItem2, Me.PrintToolStripMenuItem, Me.ExportExcelToolStripMenuItem, Me.ToolStripMenuItem3, Me.DeleteToolStripMenuItem, Me.ToolStripMenuItem4, Me.ExitToolStripMenuItem, Me.ToolStripMenuItem5})
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Text = "Refresh"
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripButton3.Name = "ToolStripButton3"
        Me.ToolStripButton3.Text = "Print"
        Me.ToolStripButton4.Name = "ToolStripButton4"
        Me.ToolStripButton4.Text = "Export Excel"
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripButton5.Name = "ToolStripButton5"
        Me.ToolStripButton5.Text = "Delete"
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripButton6.Name = "ToolStripButton6"
        Me.ToolStripButton6.Text = "Exit"
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Text = "File"
        Me.RefreshToolStripMenuItem.Name = "RefreshToolStripMenuItem"
        Me.RefreshToolStripMenuItem.Text = "Refresh"
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.LoadUsageToolStripMenuItem.Name = "LoadUsageToolStripMenuItem"
        Me.LoadUsageToolStripMenuItem.Text = "Load Usage"
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.PrintToolStripMenuItem.Name = "PrintToolStripMenuItem"
        Me.PrintToolStripMenuItem.Text = "Print"
        Me.ExportExcelToolStripMenuItem.Name = "ExportExcelToolStripMenuItem"
        Me.ExportExcelToolStripMenuItem.Text = "Export Excel"
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.DeleteToolStripMenuItem.Name = "DeleteToolStripMenuItem"
        Me.DeleteToolStripMenuItem.Text = "Delete"
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Text = "Exit"
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripButton7.Name = "ToolStripButton7"
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Text = "Delete Row"
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.SlNoCol, Me.ItemCodeCol, Me.ItemNameCol, Me.QtyCol, Me.QtyUnitCol, Me.CostCentreCol, Me.MainUnitCol, Me.InnerUnitCol, Me.UnitNosCol, Me.UnitTypeCol, Me.DecPlaceCol, Me.ItemIDCol, Me.PriceCol, Me.PriceUnitCol, Me.CostCentreIDCol, Me.GodNameCol, Me.GodIDCol, Me.OldItemIDCol})
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DGVItemMaster.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ItemCodeCol1, Me.ItemNameCol1, Me.ItemIDCol1})
        Me.DGVItemMaster.AllowUserToAddRows = False
        Me.DGVItemMaster.AllowUserToDeleteRows = False
        Me.DGVItemMaster.AutoGenerateColumns = False
        Me.DGVItemMaster.DataSource = Me.ItemMasterBindingSource
        Me.CostCentMastDataGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.CostCentreCol1, Me.CostCentreIDCol1})
        Me.CostCentMastDataGridView.AllowUserToAddRows = False
        Me.CostCentMastDataGridView.AllowUserToDeleteRows = False
        Me.CostCentMastDataGridView.AutoGenerateColumns = False
        Me.CostCentMastDataGridView.DataSource = Me.CostCentMastBindingSource
        Me.GodownMastDataGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.GodownNameCol, Me.GodownIDCol})
        Me.GodownMastDataGridView.AllowUserToAddRows = False
        Me.GodownMastDataGridView.AllowUserToDeleteRows = False
        Me.GodownMastDataGridView.AutoGenerateColumns = False
        Me.GodownMastDataGridView.DataSource = Me.GodownMastBindingSource
        Me.ItemMasterBindingSource.DataMember = "ItemMaster"
        Me.ItemMasterBindingSource.DataSource = Me.EasyaccountDataSet
        Me.CostCentMastBindingSource.DataMember = "CostCentMast"
        Me.CostCentMastBindingSource.DataSource = Me.EasyaccountDataSet1
        Me.GodownMastBindingSource.DataMember = "GodownMast"
        Me.GodownMastBindingSource.DataSource = Me.EasyaccountDataSet1
        Me.ItemCodeCol1.Name = "ItemCodeCol1"
        Me.ItemCodeCol1.HeaderText = "Item Code"
        Me.ItemCodeCol1.DataPropertyName = "ItemCode"
        Me.ItemNameCol1.Name = "ItemNameCol1"
        Me.ItemNameCol1.HeaderText = "Item Name"
        Me.ItemNameCol1.DataPropertyName = "ItemName"
        Me.ItemIDCol1.Name = "ItemIDCol1"
        Me.ItemIDCol1.HeaderText = "ItemID"
        Me.ItemIDCol1.DataPropertyName = "ItemID"
        Me.CostCentreCol1.Name = "CostCentreCol1"
        Me.CostCentreCol1.HeaderText = "Cost Centre"
        Me.CostCentreCol1.DataPropertyName = "CostCentre"
        Me.CostCentreIDCol1.Name = "CostCentreIDCol1"
        Me.CostCentreIDCol1.HeaderText = "Cost Centre ID"
        Me.CostCentreIDCol1.DataPropertyName = "CostID"
        Me.SlNoCol.Name = "SlNoCol"
        Me.SlNoCol.HeaderText = "SlNo"
        Me.ItemCodeCol.Name = "ItemCodeCol"
        Me.ItemCodeCol.HeaderText = "Item Code"
        Me.ItemNameCol.Name = "ItemNameCol"
        Me.ItemNameCol.HeaderText = "Item Name"
        Me.QtyCol.Name = "QtyCol"
        Me.QtyCol.HeaderText = "Quantity"
        Me.QtyUnitCol.Name = "QtyUnitCol"
        Me.QtyUnitCol.HeaderText = "Unit"
        Me.CostCentreCol.Name = "CostCentreCol"
        Me.CostCentreCol.HeaderText = "Cost Centre"
        Me.MainUnitCol.Name = "MainUnitCol"
        Me.MainUnitCol.HeaderText = "mainunit"
        Me.InnerUnitCol.Name = "InnerUnitCol"
        Me.InnerUnitCol.HeaderText = "innerunit"
        Me.UnitNosCol.Name = "UnitNosCol"
        Me.UnitNosCol.HeaderText = "unitnos"
        Me.UnitTypeCol.Name = "UnitTypeCol"
        Me.UnitTypeCol.HeaderText = "UnitType"
        Me.DecPlaceCol.Name = "DecPlaceCol"
        Me.DecPlaceCol.HeaderText = "DecPlace"
        Me.ItemIDCol.Name = "ItemIDCol"
        Me.ItemIDCol.HeaderText = "ItemID"
        Me.PriceCol.Name = "PriceCol"
        Me.PriceCol.HeaderText = "Price"
        Me.PriceUnitCol.Name = "PriceUnitCol"
        Me.PriceUnitCol.HeaderText = "Per Unit"
        Me.CostCentreIDCol.Name = "CostCentreIDCol"
        Me.CostCentreIDCol.HeaderText = "Cost Centre ID"
        Me.GodNameCol.Name = "GodNameCol"
        Me.GodNameCol.HeaderText = "GodName"
        Me.GodIDCol.Name = "GodIDCol"
        Me.GodIDCol.HeaderText = "GodID"
        Me.OldItemIDCol.Name = "OldItemIDCol"
        Me.OldItemIDCol.HeaderText = "OldItemID"
        Me.GodownNameCol.Name = "GodownNameCol"
        Me.GodownNameCol.HeaderText = "Godown Name"
        Me.GodownNameCol.DataPropertyName = "GodownName"
        Me.GodownIDCol.Name = "GodownIDCol"
        Me.GodownIDCol.HeaderText = "GodownID"
        Me.GodownIDCol.DataPropertyName = "GodownID"
        Me.TextBox1.Multiline = True
        Me.TextBox1.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Location = New System.Drawing.Point(10, 291)
        Me.GroupControl1.Size = New System.Drawing.Size(840, 40)
        Me.DateEdit1.Name = "DateEdit1"
        Me.DateEdit1.Location = New System.Drawing.Point(10, 55)
        Me.DateEdit1.Size = New System.Drawing.Size(200, 20)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.Location = New System.Drawing.Point(10, 85)
        Me.DataGridView1.Size = New System.Drawing.Size(840, 200)
        Me.TextEdit1.Name = "TextEdit1"
        Me.TextEdit1.Location = New System.Drawing.Point(10, 55)
        Me.TextEdit1.Size = New System.Drawing.Size(200, 20)
        Me.TextEdit1.Visible = False
        Me.ComboBoxEdit1.Name = "ComboBoxEdit1"
        Me.ComboBoxEdit1.Location = New System.Drawing.Point(220, 55)
        Me.ComboBoxEdit1.Size = New System.Drawing.Size(200, 20)
        Me.ComboBoxEdit1.Visible = False
        Me.TextEdit3.Name = "TextEdit3"
        Me.TextEdit3.Location = New System.Drawing.Point(430, 55)
        Me.TextEdit3.Size = New System.Drawing.Size(200, 20)
        Me.TextEdit3.Visible = False
        Me.TextEdit2.Name = "TextEdit2"
        Me.TextEdit2.Location = New System.Drawing.Point(640, 55)
        Me.TextEdit2.Size = New System.Drawing.Size(200, 20)
        Me.TextEdit2.Visible = False
        Me.GroupControl3.Name = "GroupControl3"
        Me.GroupControl3.Location = New System.Drawing.Point(10, 55)
        Me.GroupControl3.Size = New System.Drawing.Size(840, 55)
        Me.GroupControl3.Visible = False
        Me.SimpleButton2.Name = "SimpleButton2"
        Me.SimpleButton2.Location = New System.Drawing.Point(10, 25)
        Me.SimpleButton2.Size = New System.Drawing.Size(200, 23)
        Me.SimpleButton2.Text = "Cancel"
        Me.SimpleButton1.Name = "SimpleButton1"
        Me.SimpleButton1.Location = New System.Drawing.Point(220, 25)
        Me.SimpleButton1.Size = New System.Drawing.Size(200, 23)
        Me.SimpleButton1.Text = "Save"
        Me.GroupControl2.Name = "GroupControl2"
        Me.GroupControl2.Location = New System.Drawing.Point(10, 55)
        Me.GroupControl2.Size = New System.Drawing.Size(840, 81)
        Me.GroupControl2.Visible = False
        Me.SimpleButton3.Name = "SimpleButton3"
        Me.SimpleButton3.Location = New System.Drawing.Point(10, 25)
        Me.SimpleButton3.Size = New System.Drawing.Size(200, 23)
        Me.SimpleButton3.Text = "Save Text"
        Me.SimpleButton5.Name = "SimpleButton5"
        Me.SimpleButton5.Location = New System.Drawing.Point(220, 25)
        Me.SimpleButton5.Size = New System.Drawing.Size(200, 23)
        Me.SimpleButton5.Text = "Close"
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Location = New System.Drawing.Point(430, 25)
        Me.TextBox1.Size = New System.Drawing.Size(200, 20)
        Me.SimpleButton6.Name = "SimpleButton6"
        Me.SimpleButton6.Location = New System.Drawing.Point(10, 51)
        Me.SimpleButton6.Size = New System.Drawing.Size(200, 23)
        Me.SimpleButton6.Text = "Print"
        Me.DGVItemMaster.Name = "DGVItemMaster"
        Me.DGVItemMaster.Location = New System.Drawing.Point(430, 55)
        Me.DGVItemMaster.Size = New System.Drawing.Size(410, 200)
        Me.DGVItemMaster.Visible = False
        Me.LabelControl29.Name = "LabelControl29"
        Me.LabelControl29.Location = New System.Drawing.Point(220, 55)
        Me.LabelControl29.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl30.Name = "LabelControl30"
        Me.LabelControl30.Location = New System.Drawing.Point(430, 55)
        Me.LabelControl30.Size = New System.Drawing.Size(200, 20)
        Me.TextEdit4.Name = "TextEdit4"
        Me.TextEdit4.Location = New System.Drawing.Point(10, 81)
        Me.TextEdit4.Size = New System.Drawing.Size(200, 20)
        Me.TextEdit4.Visible = False
        Me.CostCentMastDataGridView.Name = "CostCentMastDataGridView"
        Me.CostCentMastDataGridView.Location = New System.Drawing.Point(430, 55)
        Me.CostCentMastDataGridView.Size = New System.Drawing.Size(410, 200)
        Me.CostCentMastDataGridView.Visible = False
        Me.GroupControl5.Name = "GroupControl5"
        Me.GroupControl5.Location = New System.Drawing.Point(10, 55)
        Me.GroupControl5.Size = New System.Drawing.Size(840, 55)
        Me.GroupControl5.Visible = False
        Me.GodownMastDataGridView.Name = "GodownMastDataGridView"
        Me.GodownMastDataGridView.Location = New System.Drawing.Point(420, 25)
        Me.GodownMastDataGridView.Size = New System.Drawing.Size(400, 200)
        Me.GodownMastDataGridView.Visible = False
        Me.ComboBoxEdit21.Name = "ComboBoxEdit21"
        Me.ComboBoxEdit21.Location = New System.Drawing.Point(10, 25)
        Me.ComboBoxEdit21.Size = New System.Drawing.Size(200, 20)
        Me.Controls.Add(Me.TextEdit1)
        Me.Controls.Add(Me.ComboBoxEdit1)
        Me.Controls.Add(Me.TextEdit3)
        Me.Controls.Add(Me.TextEdit2)
        Me.Controls.Add(Me.GroupControl3)
        Me.Controls.Add(Me.GroupControl2)
        Me.Controls.Add(Me.DGVItemMaster)
        Me.Controls.Add(Me.TextEdit4)
        Me.Controls.Add(Me.CostCentMastDataGridView)
        Me.Controls.Add(Me.GroupControl5)
        Me.Controls.Add(Me.GroupControl1)
        Me.Controls.Add(Me.DateEdit1)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.LabelControl29)
        Me.Controls.Add(Me.LabelControl30)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.GroupControl3.Controls.Add(Me.SimpleButton2)
        Me.GroupControl3.Controls.Add(Me.SimpleButton1)
        Me.GroupControl2.Controls.Add(Me.SimpleButton3)
        Me.GroupControl2.Controls.Add(Me.SimpleButton5)
        Me.GroupControl2.Controls.Add(Me.TextBox1)
        Me.GroupControl2.Controls.Add(Me.SimpleButton6)
        Me.GroupControl5.Controls.Add(Me.GodownMastDataGridView)
        Me.GroupControl5.Controls.Add(Me.ComboBoxEdit21)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.ClientSize = New System.Drawing.Size(880, 367)
        Me.Name = "DailyUsage"
        Me.Text = "Daily Usage"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
End Class
