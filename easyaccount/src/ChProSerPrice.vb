' Declares the controls of a price-change window and builds them in InitializeComponent. The
' window has a top menu and toolbar, a bottom status strip, and one filling group panel holding
' filter radios, percentage and price editors, and two item grids. DGVItemMaster is the visible,
' read-only, unbound grid, with price, unit and discount columns shown and the old-value,
' identifier and unit-detail columns hidden beside them. ItemMasterDataGridView starts hidden and
' reads the ItemMaster table of EasyaccountDataSet1 through ItemMasterBindingSource. Three panels
' start hidden above the grid: a Yes/No save prompt, a print preview with its own toolbar, and a
' price formula box.
Imports DevExpress.Data.Filtering
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.ViewInfo
Imports easyaccount.easydll32

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class ChProSerPrice
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses bind to these fields. Assigning a different control to one
    ''' of them moves its handlers to the new control and detaches them from the old one.
    ''' </summary>
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    ''' <summary>
    ''' Holds only the File menu, whose dropdown runs Refresh, Save, Print, Export, a separator and
    ''' Exit in that order.
    ''' </summary>
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    ''' <summary>
    ''' Placed at (5,145), 790 by 380, inside GroupControl1. With AllowUserToAddRows False no blank
    ''' new row trails the data, and ReadOnly blocks cell typing, so any new price reaches its cells
    ''' only from code. Full-row selection makes a click pick the whole item.
    ''' </summary>
    Friend WithEvents DGVItemMaster As System.Windows.Forms.DataGridView
    ''' <summary>
    ''' This column and the check box and text columns through DataGridViewCheckBoxColumn7 belong to
    ''' ItemMasterDataGridView, not DGVItemMaster, and all start hidden. None sets a
    ''' DataPropertyName, so they read no field of the bound table.
    ''' </summary>
    Friend WithEvents DataGridViewTextBoxColumn10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewCheckBoxColumn2 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents DataGridViewCheckBoxColumn3 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents DataGridViewCheckBoxColumn4 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents DataGridViewCheckBoxColumn6 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn18 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn19 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn26 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn27 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn28 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewCheckBoxColumn7 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Docked at the bottom; its only item, ToolStripStatusLabel1, starts hidden.
    ''' </summary>
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    ''' <summary>
    ''' Fills the client area and parents every editor and both grids, with an empty caption. It is
    ''' added to the form before the strips, so docking places MenuStrip1, StatusStrip1 and
    ''' ToolStrip1 first and this panel takes only what is left. Its first-added children,
    ''' GroupControl3, GroupControl2 and GroupControl4, sit on top in z-order, so they cover the
    ''' grids when shown.
    ''' </summary>
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents DefaultLookAndFeel1 As DevExpress.LookAndFeel.DefaultLookAndFeel
    ''' <summary>
    ''' Hidden confirmation panel at (280,250) holding Yes (SimpleButton1) and No (SimpleButton2).
    ''' </summary>
    Friend WithEvents GroupControl2 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents SimpleButton2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents RefreshToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' ToolStrip1 orders its items Refresh, separator, Save (ToolStripButton8), separator, Print,
    ''' Export to Excel, Exit.
    ''' </summary>
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton3 As System.Windows.Forms.ToolStripButton
    ''' <summary>
    ''' TextEdit1, TextEdit2, TextEdit5, TextEdit7 and ComboBoxEdit1 to ComboBoxEdit3 all sit at
    ''' (0,0), 100 by 20, and start hidden, so the user never sees or types in them unless code
    ''' shows them.
    ''' </summary>
    Friend WithEvents TextEdit2 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TextEdit1 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents ComboBoxEdit2 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents ComboBoxEdit1 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents ToolStripButton4 As System.Windows.Forms.ToolStripButton
    ''' <summary>
    ''' Hidden 800 by 560 print preview panel that covers the whole group when shown. Its ToolStrip2
    ''' offers Save, Print and Close above the multiline TextBox1, which scrolls both ways.
    ''' </summary>
    Friend WithEvents GroupControl3 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents ToolStrip2 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButton5 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton6 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton7 As System.Windows.Forms.ToolStripButton
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    ''' <summary>
    ''' Seven choices at SelectedIndex 0 to 6: Purchase Price +%, Sales Price +%, MRP +%, Sales on
    ''' Purchase +%, MRP on Sales +%, Sales on MRP -%, Fixed Price. Every item's value is Nothing,
    ''' so code must read SelectedIndex, not EditValue, to tell them apart.
    ''' </summary>
    Friend WithEvents RadioGroup1 As DevExpress.XtraEditors.RadioGroup
    ''' <summary>
    ''' Percentage box beside the Price % label. On the same row, TextEdit6, TextEdit8 and
    ''' TextEdit13 take the Sales on Pur, MRP on Sales and Sales on MRP percentages.
    ''' </summary>
    Friend WithEvents TextEdit3 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents SimpleButton3 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents ToolStripButton8 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    ''' <summary>
    ''' Search box at (345,30); the hidden ItemMasterDataGridView lies directly below it at
    ''' (345,52).
    ''' </summary>
    Friend WithEvents TextEdit4 As DevExpress.XtraEditors.TextEdit
    ''' <summary>
    ''' AutoGenerateColumns is set False before DataSource, so binding adds no columns of its own.
    ''' Only ItemCodeCol1 reads a field, ItemCode.
    ''' </summary>
    Friend WithEvents ItemMasterDataGridView As System.Windows.Forms.DataGridView
    Friend WithEvents ItemMasterBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents EasyaccountDataSet1 As easyaccount.easyaccountDataSet1
    ''' <summary>
    ''' InitializeComponent only creates this adapter and never fills the table, so the bound grid
    ''' holds no rows until something loads EasyaccountDataSet1.
    ''' </summary>
    Friend WithEvents TAItemMaster As easyaccount.easyaccountDataSet1TableAdapters.ItemMasterTableAdapter
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    ''' <summary>
    ''' A Windows Forms timer raises Tick on the UI thread, so its handler can touch the grid and
    ''' editors directly. A long handler blocks the screen while it runs.
    ''' </summary>
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    ''' <summary>
    ''' Filter choices All Items, Item Code and Description at SelectedIndex 0 to 2, again with
    ''' Nothing as every value.
    ''' </summary>
    Friend WithEvents RadioGroup2 As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TextEdit5 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents ItemCodeCol1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TextEdit6 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents ComboBoxEdit3 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents TextEdit7 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TextEdit20 As DevExpress.XtraEditors.TextEdit
    ''' <summary>
    ''' ItemCodeCol through decimalcol go into DGVItemMaster with no DataPropertyName, so only code
    ''' fills their cells. Column indexes follow the AddRange order, where OldItemDisCol comes
    ''' before mainunitcol, not the declaration order.
    ''' </summary>
    Friend WithEvents ItemCodeCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ItemNameCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PurPriceCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PurUnitCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SalesPriceCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SalesUnitCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MRPPriceCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MRPUnitCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ItemDisCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ItemIDCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents OldPurPriceCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents OldSalesPriceCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents OldMRPPriceCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents mainunitcol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents OldItemDisCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents innerunitcol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents unitnoscol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents unittypecol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents decimalcol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TextEdit8 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    ''' <summary>
    ''' The labels on the row at y 117 caption TextEdit9 (Purchase Price), TextEdit10 (Sales Price)
    ''' and TextEdit11 (MRP).
    ''' </summary>
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TextEdit11 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TextEdit10 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TextEdit9 As DevExpress.XtraEditors.TextEdit
    ''' <summary>
    ''' This is declared as ComboBoxEdit despite its name. ComboBoxEdit still derives from TextEdit,
    ''' so TextEdit members work on it, but its list members are extra.
    ''' </summary>
    Friend WithEvents TextEdit12 As DevExpress.XtraEditors.ComboBoxEdit
    ''' <summary>
    ''' Hidden Price Formula panel holding TextEdit20 and a 1 by 1 invisible ScriptControl1.
    ''' </summary>
    Friend WithEvents GroupControl4 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TextEdit13 As DevExpress.XtraEditors.TextEdit

    ''' <summary>
    ''' A Boolean field starts as False until code sets it.
    ''' </summary>
    Private DGVDataLoad As Boolean
    ''' <summary>
    ''' Byte holds only 0 to 255. Visual Basic checks integer overflow by default, so assigning a
    ''' value outside that range throws an OverflowException instead of wrapping. It starts at 0
    ''' until something sets it.
    ''' </summary>
    Private FormulaCalcFrom As Byte = 0

    ''' <summary>
    ''' InitializeComponent must run before any control field is used, because every control
    ''' declared above is Nothing until it creates them.
    ''' </summary>
    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The disposing flag is True only for an explicit Dispose call. Managed components are
        ' released only then, never from the finalizer. components stays Nothing when the designer
        ' added no component that needs it, hence the check.
        If disposing AndAlso components IsNot Nothing Then
            ' ItemMasterBindingSource and Timer1 were created with this container, so disposing it
            ' disposes them too.
            components.Dispose()
        End If
        ' This runs whether disposing is True or False, so the base form always releases its own
        ' resources.
        MyBase.Dispose(disposing)
    End Sub

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ScriptControl1 = New AxMSScriptControl.AxScriptControl()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.DGVItemMaster = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewCheckBoxColumn2 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.DataGridViewCheckBoxColumn3 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.DataGridViewCheckBoxColumn4 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.DataGridViewCheckBoxColumn6 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.DataGridViewTextBoxColumn18 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn19 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn26 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn27 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn28 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewCheckBoxColumn7 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl()
        Me.DefaultLookAndFeel1 = New DevExpress.LookAndFeel.DefaultLookAndFeel()
        Me.GroupControl2 = New DevExpress.XtraEditors.GroupControl()
        Me.SimpleButton2 = New DevExpress.XtraEditors.SimpleButton()
        Me.SimpleButton1 = New DevExpress.XtraEditors.SimpleButton()
        Me.RefreshToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrintToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton()
        Me.TextEdit2 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit1 = New DevExpress.XtraEditors.TextEdit()
        Me.ComboBoxEdit2 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.ComboBoxEdit1 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.ToolStripButton4 = New System.Windows.Forms.ToolStripButton()
        Me.GroupControl3 = New DevExpress.XtraEditors.GroupControl()
        Me.ToolStrip2 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButton5 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton6 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton7 = New System.Windows.Forms.ToolStripButton()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.RadioGroup1 = New DevExpress.XtraEditors.RadioGroup()
        Me.TextEdit3 = New DevExpress.XtraEditors.TextEdit()
        Me.SimpleButton3 = New DevExpress.XtraEditors.SimpleButton()
        Me.ToolStripButton8 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.TextEdit4 = New DevExpress.XtraEditors.TextEdit()
        Me.ItemMasterDataGridView = New System.Windows.Forms.DataGridView()
        Me.ItemMasterBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.EasyaccountDataSet1 = New easyaccount.easyaccountDataSet1()
        Me.TAItemMaster = New easyaccount.easyaccountDataSet1TableAdapters.ItemMasterTableAdapter()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.RadioGroup2 = New DevExpress.XtraEditors.RadioGroup()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TextEdit5 = New DevExpress.XtraEditors.TextEdit()
        Me.ItemCodeCol1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TextEdit6 = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.ComboBoxEdit3 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.TextEdit7 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit20 = New DevExpress.XtraEditors.TextEdit()
        Me.ItemCodeCol = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ItemNameCol = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PurPriceCol = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PurUnitCol = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SalesPriceCol = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SalesUnitCol = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MRPPriceCol = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MRPUnitCol = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ItemDisCol = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ItemIDCol = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.OldPurPriceCol = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.OldSalesPriceCol = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.OldMRPPriceCol = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.mainunitcol = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.OldItemDisCol = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.innerunitcol = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.unitnoscol = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.unittypecol = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.decimalcol = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TextEdit8 = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TextEdit11 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit10 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit9 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit12 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.GroupControl4 = New DevExpress.XtraEditors.GroupControl()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.TextEdit13 = New DevExpress.XtraEditors.TextEdit()
        Me.ScriptControl1.Location = New System.Drawing.Point(0, 0)
        Me.ScriptControl1.Size = New System.Drawing.Size(1, 1)
        Me.ScriptControl1.Visible = False
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Dock = System.Windows.Forms.DockStyle.Top
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton1, Me.ToolStripSeparator1, Me.ToolStripButton8, Me.ToolStripSeparator4, Me.ToolStripButton2, Me.ToolStripButton4, Me.ToolStripButton3})
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Dock = System.Windows.Forms.DockStyle.Top
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem})
        Me.DGVItemMaster.Name = "DGVItemMaster"
        Me.DGVItemMaster.Location = New System.Drawing.Point(5, 145)
        Me.DGVItemMaster.Size = New System.Drawing.Size(790, 380)
        Me.DGVItemMaster.AllowUserToAddRows = False
        Me.DGVItemMaster.ReadOnly = True
        Me.DGVItemMaster.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGVItemMaster.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ItemCodeCol, Me.ItemNameCol, Me.PurPriceCol, Me.PurUnitCol, Me.SalesPriceCol, Me.SalesUnitCol, Me.MRPPriceCol, Me.MRPUnitCol, Me.ItemDisCol, Me.ItemIDCol, Me.OldPurPriceCol, Me.OldSalesPriceCol, Me.OldMRPPriceCol, Me.OldItemDisCol, Me.mainunitcol, Me.innerunitcol, Me.unitnoscol, Me.unittypecol, Me.decimalcol})
        Me.DataGridViewTextBoxColumn10.Name = "DataGridViewTextBoxColumn10"
        Me.DataGridViewTextBoxColumn10.Visible = False
        Me.DataGridViewCheckBoxColumn2.Name = "DataGridViewCheckBoxColumn2"
        Me.DataGridViewCheckBoxColumn2.Visible = False
        Me.DataGridViewCheckBoxColumn3.Name = "DataGridViewCheckBoxColumn3"
        Me.DataGridViewCheckBoxColumn3.Visible = False
        Me.DataGridViewCheckBoxColumn4.Name = "DataGridViewCheckBoxColumn4"
        Me.DataGridViewCheckBoxColumn4.Visible = False
        Me.DataGridViewCheckBoxColumn6.Name = "DataGridViewCheckBoxColumn6"
        Me.DataGridViewCheckBoxColumn6.Visible = False
        Me.DataGridViewTextBoxColumn18.Name = "DataGridViewTextBoxColumn18"
        Me.DataGridViewTextBoxColumn18.Visible = False
        Me.DataGridViewTextBoxColumn19.Name = "DataGridViewTextBoxColumn19"
        Me.DataGridViewTextBoxColumn19.Visible = False
        Me.DataGridViewTextBoxColumn26.Name = "DataGridViewTextBoxColumn26"
        Me.DataGridViewTextBoxColumn26.Visible = False
        Me.DataGridViewTextBoxColumn27.Name = "DataGridViewTextBoxColumn27"
        Me.DataGridViewTextBoxColumn27.Visible = False
        Me.DataGridViewTextBoxColumn28.Name = "DataGridViewTextBoxColumn28"
        Me.DataGridViewTextBoxColumn28.Visible = False
        Me.DataGridViewCheckBoxColumn7.Name = "DataGridViewCheckBoxColumn7"
        Me.DataGridViewCheckBoxColumn7.Visible = False
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Text = "&File"
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RefreshToolStripMenuItem, Me.ToolStripMenuItem3, Me.PrintToolStripMenuItem, Me.ToolStripMenuItem2, Me.ToolStripMenuItem1, Me.ExitToolStripMenuItem})
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1})
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Text = ""
        Me.GroupControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupControl1.Controls.Add(Me.GroupControl3)
        Me.GroupControl1.Controls.Add(Me.GroupControl2)
        Me.GroupControl1.Controls.Add(Me.GroupControl4)
        Me.GroupControl1.Controls.Add(Me.ItemMasterDataGridView)
        Me.GroupControl1.Controls.Add(Me.TextEdit1)
        Me.GroupControl1.Controls.Add(Me.ComboBoxEdit1)
        Me.GroupControl1.Controls.Add(Me.TextEdit2)
        Me.GroupControl1.Controls.Add(Me.ComboBoxEdit2)
        Me.GroupControl1.Controls.Add(Me.TextEdit7)
        Me.GroupControl1.Controls.Add(Me.ComboBoxEdit3)
        Me.GroupControl1.Controls.Add(Me.TextEdit5)
        Me.GroupControl1.Controls.Add(Me.DGVItemMaster)
        Me.GroupControl1.Controls.Add(Me.LabelControl1)
        Me.GroupControl1.Controls.Add(Me.RadioGroup1)
        Me.GroupControl1.Controls.Add(Me.TextEdit3)
        Me.GroupControl1.Controls.Add(Me.SimpleButton3)
        Me.GroupControl1.Controls.Add(Me.TextEdit4)
        Me.GroupControl1.Controls.Add(Me.RadioGroup2)
        Me.GroupControl1.Controls.Add(Me.TextEdit6)
        Me.GroupControl1.Controls.Add(Me.LabelControl2)
        Me.GroupControl1.Controls.Add(Me.TextEdit8)
        Me.GroupControl1.Controls.Add(Me.LabelControl3)
        Me.GroupControl1.Controls.Add(Me.Label3)
        Me.GroupControl1.Controls.Add(Me.Label2)
        Me.GroupControl1.Controls.Add(Me.Label1)
        Me.GroupControl1.Controls.Add(Me.TextEdit11)
        Me.GroupControl1.Controls.Add(Me.TextEdit10)
        Me.GroupControl1.Controls.Add(Me.TextEdit9)
        Me.GroupControl1.Controls.Add(Me.TextEdit12)
        Me.GroupControl1.Controls.Add(Me.LabelControl4)
        Me.GroupControl1.Controls.Add(Me.TextEdit13)
        Me.GroupControl2.Name = "GroupControl2"
        Me.GroupControl2.Text = "Are You Sure to Save...??"
        Me.GroupControl2.Location = New System.Drawing.Point(280, 250)
        Me.GroupControl2.Size = New System.Drawing.Size(250, 60)
        Me.GroupControl2.Visible = False
        Me.GroupControl2.Controls.Add(Me.SimpleButton2)
        Me.GroupControl2.Controls.Add(Me.SimpleButton1)
        Me.SimpleButton2.Name = "SimpleButton2"
        Me.SimpleButton2.Text = "No"
        Me.SimpleButton2.Location = New System.Drawing.Point(140, 28)
        Me.SimpleButton2.Size = New System.Drawing.Size(80, 22)
        Me.SimpleButton1.Name = "SimpleButton1"
        Me.SimpleButton1.Text = "Yes"
        Me.SimpleButton1.Location = New System.Drawing.Point(30, 28)
        Me.SimpleButton1.Size = New System.Drawing.Size(80, 22)
        Me.RefreshToolStripMenuItem.Name = "RefreshToolStripMenuItem"
        Me.RefreshToolStripMenuItem.Text = "Refresh"
        Me.PrintToolStripMenuItem.Name = "PrintToolStripMenuItem"
        Me.PrintToolStripMenuItem.Text = "Print"
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Text = "E&xit"
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Text = "Refresh"
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Text = "Print"
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripButton3.Name = "ToolStripButton3"
        Me.ToolStripButton3.Text = "Exit"
        Me.TextEdit2.Name = "TextEdit2"
        Me.TextEdit2.Location = New System.Drawing.Point(0, 0)
        Me.TextEdit2.Size = New System.Drawing.Size(100, 20)
        Me.TextEdit2.Visible = False
        Me.TextEdit1.Name = "TextEdit1"
        Me.TextEdit1.Location = New System.Drawing.Point(0, 0)
        Me.TextEdit1.Size = New System.Drawing.Size(100, 20)
        Me.TextEdit1.Visible = False
        Me.ComboBoxEdit2.Name = "ComboBoxEdit2"
        Me.ComboBoxEdit2.Location = New System.Drawing.Point(0, 0)
        Me.ComboBoxEdit2.Size = New System.Drawing.Size(100, 20)
        Me.ComboBoxEdit2.Visible = False
        Me.ComboBoxEdit1.Name = "ComboBoxEdit1"
        Me.ComboBoxEdit1.Location = New System.Drawing.Point(0, 0)
        Me.ComboBoxEdit1.Size = New System.Drawing.Size(100, 20)
        Me.ComboBoxEdit1.Visible = False
        Me.ToolStripButton4.Name = "ToolStripButton4"
        Me.ToolStripButton4.Text = "Export to Excel"
        Me.GroupControl3.Name = "GroupControl3"
        Me.GroupControl3.Text = "Print Preview"
        Me.GroupControl3.Location = New System.Drawing.Point(0, 0)
        Me.GroupControl3.Size = New System.Drawing.Size(800, 560)
        Me.GroupControl3.Visible = False
        Me.GroupControl3.Controls.Add(Me.ToolStrip2)
        Me.GroupControl3.Controls.Add(Me.TextBox1)
        Me.ToolStrip2.Name = "ToolStrip2"
        Me.ToolStrip2.Dock = System.Windows.Forms.DockStyle.Top
        Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton5, Me.ToolStripSeparator2, Me.ToolStripButton6, Me.ToolStripSeparator3, Me.ToolStripButton7})
        Me.ToolStripButton5.Name = "ToolStripButton5"
        Me.ToolStripButton5.Text = "Save"
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripButton6.Name = "ToolStripButton6"
        Me.ToolStripButton6.Text = "Print"
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripButton7.Name = "ToolStripButton7"
        Me.ToolStripButton7.Text = "Close"
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Location = New System.Drawing.Point(2, 50)
        Me.TextBox1.Size = New System.Drawing.Size(796, 500)
        Me.TextBox1.Multiline = True
        Me.TextBox1.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Text = "Export"
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Text = "Price %"
        Me.LabelControl1.Location = New System.Drawing.Point(8, 91)
        Me.LabelControl1.Size = New System.Drawing.Size(95, 13)
        Me.RadioGroup1.Name = "RadioGroup1"
        Me.RadioGroup1.Location = New System.Drawing.Point(8, 58)
        Me.RadioGroup1.Size = New System.Drawing.Size(785, 25)
        Me.RadioGroup1.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Purchase Price +%"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Sales Price +%"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "MRP +%"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Sales on Purchase +%"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "MRP on Sales +%"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Sales on MRP -%"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Fixed Price")})
        Me.TextEdit3.Name = "TextEdit3"
        Me.TextEdit3.Location = New System.Drawing.Point(108, 88)
        Me.TextEdit3.Size = New System.Drawing.Size(60, 20)
        Me.SimpleButton3.Name = "SimpleButton3"
        Me.SimpleButton3.Text = "Show"
        Me.SimpleButton3.Location = New System.Drawing.Point(690, 29)
        Me.SimpleButton3.Size = New System.Drawing.Size(80, 22)
        Me.ToolStripButton8.Name = "ToolStripButton8"
        Me.ToolStripButton8.Text = "Save"
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.TextEdit4.Name = "TextEdit4"
        Me.TextEdit4.Location = New System.Drawing.Point(345, 30)
        Me.TextEdit4.Size = New System.Drawing.Size(130, 20)
        Me.ItemMasterDataGridView.Name = "ItemMasterDataGridView"
        Me.ItemMasterDataGridView.Location = New System.Drawing.Point(345, 52)
        Me.ItemMasterDataGridView.Size = New System.Drawing.Size(250, 150)
        Me.ItemMasterDataGridView.Visible = False
        Me.ItemMasterDataGridView.AllowUserToAddRows = False
        Me.ItemMasterDataGridView.ReadOnly = True
        Me.ItemMasterDataGridView.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.ItemMasterDataGridView.AutoGenerateColumns = False
        Me.ItemMasterDataGridView.DataSource = Me.ItemMasterBindingSource
        Me.ItemMasterDataGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ItemCodeCol1, Me.DataGridViewTextBoxColumn10, Me.DataGridViewCheckBoxColumn2, Me.DataGridViewCheckBoxColumn3, Me.DataGridViewCheckBoxColumn4, Me.DataGridViewCheckBoxColumn6, Me.DataGridViewTextBoxColumn18, Me.DataGridViewTextBoxColumn19, Me.DataGridViewTextBoxColumn26, Me.DataGridViewTextBoxColumn27, Me.DataGridViewTextBoxColumn28, Me.DataGridViewCheckBoxColumn7})
        Me.ItemMasterBindingSource.DataMember = "ItemMaster"
        Me.ItemMasterBindingSource.DataSource = Me.EasyaccountDataSet1
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Visible = False
        Me.RadioGroup2.Name = "RadioGroup2"
        Me.RadioGroup2.Location = New System.Drawing.Point(8, 28)
        Me.RadioGroup2.Size = New System.Drawing.Size(330, 25)
        Me.RadioGroup2.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "All Items"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Item Code"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Description")})
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Text = "Save"
        Me.TextEdit5.Name = "TextEdit5"
        Me.TextEdit5.Location = New System.Drawing.Point(0, 0)
        Me.TextEdit5.Size = New System.Drawing.Size(100, 20)
        Me.TextEdit5.Visible = False
        Me.ItemCodeCol1.Name = "ItemCodeCol1"
        Me.ItemCodeCol1.HeaderText = "Item Code"
        Me.ItemCodeCol1.DataPropertyName = "ItemCode"
        Me.TextEdit6.Name = "TextEdit6"
        Me.TextEdit6.Location = New System.Drawing.Point(303, 88)
        Me.TextEdit6.Size = New System.Drawing.Size(60, 20)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Text = "Sales on Pur %"
        Me.LabelControl2.Location = New System.Drawing.Point(203, 91)
        Me.LabelControl2.Size = New System.Drawing.Size(95, 13)
        Me.ComboBoxEdit3.Name = "ComboBoxEdit3"
        Me.ComboBoxEdit3.Location = New System.Drawing.Point(0, 0)
        Me.ComboBoxEdit3.Size = New System.Drawing.Size(100, 20)
        Me.ComboBoxEdit3.Visible = False
        Me.TextEdit7.Name = "TextEdit7"
        Me.TextEdit7.Location = New System.Drawing.Point(0, 0)
        Me.TextEdit7.Size = New System.Drawing.Size(100, 20)
        Me.TextEdit7.Visible = False
        Me.TextEdit20.Name = "TextEdit20"
        Me.TextEdit20.Location = New System.Drawing.Point(10, 28)
        Me.TextEdit20.Size = New System.Drawing.Size(380, 20)
        Me.ItemCodeCol.Name = "ItemCodeCol"
        Me.ItemCodeCol.HeaderText = "Item Code"
        Me.ItemNameCol.Name = "ItemNameCol"
        Me.ItemNameCol.HeaderText = "Item Name"
        Me.PurPriceCol.Name = "PurPriceCol"
        Me.PurPriceCol.HeaderText = "Purchase Price"
        Me.PurUnitCol.Name = "PurUnitCol"
        Me.PurUnitCol.HeaderText = "Per"
        Me.SalesPriceCol.Name = "SalesPriceCol"
        Me.SalesPriceCol.HeaderText = "Sales Price"
        Me.SalesUnitCol.Name = "SalesUnitCol"
        Me.SalesUnitCol.HeaderText = "Per"
        Me.MRPPriceCol.Name = "MRPPriceCol"
        Me.MRPPriceCol.HeaderText = "MRP"
        Me.MRPUnitCol.Name = "MRPUnitCol"
        Me.MRPUnitCol.HeaderText = "Per"
        Me.ItemDisCol.Name = "ItemDisCol"
        Me.ItemDisCol.HeaderText = "Discount %"
        Me.ItemIDCol.Name = "ItemIDCol"
        Me.ItemIDCol.HeaderText = "ItemID"
        Me.ItemIDCol.Visible = False
        Me.OldPurPriceCol.Name = "OldPurPriceCol"
        Me.OldPurPriceCol.HeaderText = "OldPurPrice"
        Me.OldPurPriceCol.Visible = False
        Me.OldSalesPriceCol.Name = "OldSalesPriceCol"
        Me.OldSalesPriceCol.HeaderText = "OldSalesPrice"
        Me.OldSalesPriceCol.Visible = False
        Me.OldMRPPriceCol.Name = "OldMRPPriceCol"
        Me.OldMRPPriceCol.HeaderText = "OldMRPPrice"
        Me.OldMRPPriceCol.Visible = False
        Me.mainunitcol.Name = "mainunitcol"
        Me.mainunitcol.HeaderText = "mainunit"
        Me.mainunitcol.Visible = False
        Me.OldItemDisCol.Name = "OldItemDisCol"
        Me.OldItemDisCol.HeaderText = "OldItemDis"
        Me.OldItemDisCol.Visible = False
        Me.innerunitcol.Name = "innerunitcol"
        Me.innerunitcol.HeaderText = "innerunit"
        Me.innerunitcol.Visible = False
        Me.unitnoscol.Name = "unitnoscol"
        Me.unitnoscol.HeaderText = "unitnos"
        Me.unitnoscol.Visible = False
        Me.unittypecol.Name = "unittypecol"
        Me.unittypecol.HeaderText = "unittype"
        Me.unittypecol.Visible = False
        Me.decimalcol.Name = "decimalcol"
        Me.decimalcol.HeaderText = "decimal"
        Me.decimalcol.Visible = False
        Me.TextEdit8.Name = "TextEdit8"
        Me.TextEdit8.Location = New System.Drawing.Point(498, 88)
        Me.TextEdit8.Size = New System.Drawing.Size(60, 20)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Text = "MRP on Sales %"
        Me.LabelControl3.Location = New System.Drawing.Point(398, 91)
        Me.LabelControl3.Size = New System.Drawing.Size(95, 13)
        Me.Label3.Name = "Label3"
        Me.Label3.Text = "MRP"
        Me.Label3.Location = New System.Drawing.Point(398, 117)
        Me.Label3.Size = New System.Drawing.Size(95, 13)
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "Sales Price"
        Me.Label2.Location = New System.Drawing.Point(203, 117)
        Me.Label2.Size = New System.Drawing.Size(95, 13)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "Purchase Price"
        Me.Label1.Location = New System.Drawing.Point(8, 117)
        Me.Label1.Size = New System.Drawing.Size(95, 13)
        Me.TextEdit11.Name = "TextEdit11"
        Me.TextEdit11.Location = New System.Drawing.Point(498, 114)
        Me.TextEdit11.Size = New System.Drawing.Size(80, 20)
        Me.TextEdit10.Name = "TextEdit10"
        Me.TextEdit10.Location = New System.Drawing.Point(303, 114)
        Me.TextEdit10.Size = New System.Drawing.Size(80, 20)
        Me.TextEdit9.Name = "TextEdit9"
        Me.TextEdit9.Location = New System.Drawing.Point(108, 114)
        Me.TextEdit9.Size = New System.Drawing.Size(80, 20)
        Me.TextEdit12.Name = "TextEdit12"
        Me.TextEdit12.Location = New System.Drawing.Point(480, 30)
        Me.TextEdit12.Size = New System.Drawing.Size(200, 20)
        Me.GroupControl4.Name = "GroupControl4"
        Me.GroupControl4.Text = "Price Formula"
        Me.GroupControl4.Location = New System.Drawing.Point(200, 200)
        Me.GroupControl4.Size = New System.Drawing.Size(400, 60)
        Me.GroupControl4.Visible = False
        Me.GroupControl4.Controls.Add(Me.ScriptControl1)
        Me.GroupControl4.Controls.Add(Me.TextEdit20)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Text = "Sales on MRP %"
        Me.LabelControl4.Location = New System.Drawing.Point(593, 91)
        Me.LabelControl4.Size = New System.Drawing.Size(95, 13)
        Me.TextEdit13.Name = "TextEdit13"
        Me.TextEdit13.Location = New System.Drawing.Point(693, 88)
        Me.TextEdit13.Size = New System.Drawing.Size(60, 20)
        Me.ClientSize = New System.Drawing.Size(800, 600)
        Me.Controls.Add(Me.GroupControl1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Name = "ChProSerPrice"
        Me.Text = "Change Item/Service Price"
    End Sub
End Class
