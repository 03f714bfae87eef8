Partial Class Kit
    Inherits System.Windows.Forms.Form

    Friend WithEvents ItemMasterBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents EasyaccountDataSet As easyaccount.easyaccountDataSet
    Friend WithEvents TAItemMaster As easyaccount.easyaccountDataSetTableAdapters.ItemMasterTableAdapter
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ComboBoxEdit3 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents ItemCodeCol1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ItemNameCol1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ItemIDCol1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DataGridView2 As System.Windows.Forms.DataGridView
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents DeleteCurrentRowToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents ToolStripButton5 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents GroupControl7 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents GroupControl8 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents SimpleButton3 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents DataGridView4 As System.Windows.Forms.DataGridView
    Friend WithEvents ToolStrip2 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButton6 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton7 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton12 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton9 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton8 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ICCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents INCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents UCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DTCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DTPerCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ManuCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IIDCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ToolStripButton10 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents ItemCodeCol2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IsKitCol As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents ItemNameCol2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ItemIDCol2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DecimalCol2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents UnitCol2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SlNoCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ItemCodeCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ItemNameCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents QtyCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents QtyUnitCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PriceCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PriceUnitCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AmountCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ItemIDCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MainUnitCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents InnerUnitCol As System.Windows.Forms.DataGridViewTextBoxColumn

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.ItemMasterBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.EasyaccountDataSet = New easyaccount.easyaccountDataSet
        Me.TAItemMaster = New easyaccount.easyaccountDataSetTableAdapters.ItemMasterTableAdapter
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.ComboBoxEdit3 = New DevExpress.XtraEditors.ComboBoxEdit
        Me.ItemCodeCol1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ItemNameCol1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ItemIDCol1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.DataGridView2 = New System.Windows.Forms.DataGridView
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.DeleteCurrentRowToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.ToolStripButton5 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.GroupControl7 = New DevExpress.XtraEditors.GroupControl
        Me.GroupControl8 = New DevExpress.XtraEditors.GroupControl
        Me.SimpleButton3 = New DevExpress.XtraEditors.SimpleButton
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.DataGridView4 = New System.Windows.Forms.DataGridView
        Me.ToolStrip2 = New System.Windows.Forms.ToolStrip
        Me.ToolStripButton6 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton7 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton12 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton9 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton8 = New System.Windows.Forms.ToolStripButton
        Me.ICCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.INCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.UCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DTCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DTPerCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ManuCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.IIDCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ToolStripButton10 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.ItemCodeCol2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.IsKitCol = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.ItemNameCol2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ItemIDCol2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DecimalCol2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.UnitCol2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem
        Me.SlNoCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ItemCodeCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ItemNameCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.QtyCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.QtyUnitCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PriceCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PriceUnitCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.AmountCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ItemIDCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.MainUnitCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.InnerUnitCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.NewKitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DeleteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip
        Me.VATDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ExpDateDataGridViewCheckBoxColumn = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.EmptyDataGridViewCheckBoxColumn = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.UserNameDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.UserIDDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TaxIDDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TaxDescDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TaxDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.FreightDataGridViewCheckBoxColumn = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl
        Me.TextEdit2 = New DevExpress.XtraEditors.TextEdit
        Me.TextEdit1 = New DevExpress.XtraEditors.TextEdit
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.TextEdit3 = New DevExpress.XtraEditors.TextEdit
        Me.Label3 = New System.Windows.Forms.Label
        Me.DataGridView1 = New System.Windows.Forms.DataGridView
        Me.DefaultLookAndFeel1 = New DevExpress.LookAndFeel.DefaultLookAndFeel(Me.components)
        Me.Label6 = New System.Windows.Forms.Label
        Me.GroupControl5 = New DevExpress.XtraEditors.GroupControl
        Me.SimpleButton2 = New DevExpress.XtraEditors.SimpleButton
        Me.SimpleButton1 = New DevExpress.XtraEditors.SimpleButton
        Me.ComboBoxEdit2 = New DevExpress.XtraEditors.ComboBoxEdit
        Me.TextEdit8 = New DevExpress.XtraEditors.TextEdit
        Me.ComboBoxEdit1 = New DevExpress.XtraEditors.ComboBoxEdit
        Me.TextEdit7 = New DevExpress.XtraEditors.TextEdit
        Me.TextEdit6 = New DevExpress.XtraEditors.TextEdit
        Me.TextEdit5 = New DevExpress.XtraEditors.TextEdit
        Me.ItemMasterDataGridView = New System.Windows.Forms.DataGridView
        Me.UnitNosCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.UnitTypeCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DecimalCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PurPerCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.OldItemIDCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.SuspendLayout()
        Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton6, Me.ToolStripSeparator5, Me.ToolStripButton7, Me.ToolStripSeparator8, Me.ToolStripButton12, Me.ToolStripSeparator6, Me.ToolStripButton9, Me.ToolStripSeparator9, Me.ToolStripButton8})
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLabel1, Me.ToolStripSeparator2, Me.ToolStripButton5, Me.ToolStripSeparator3, Me.ToolStripButton10, Me.ToolStripSeparator4, Me.ToolStripButton1, Me.ToolStripButton2, Me.ToolStripButton3, Me.ToolStripSeparator1})
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1})
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem})
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DeleteCurrentRowToolStripMenuItem})
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem2, Me.ToolStripMenuItem3, Me.NewKitToolStripMenuItem, Me.DeleteToolStripMenuItem, Me.ToolStripMenuItem1, Me.ExitToolStripMenuItem})
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Text = "Kit"
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Text = "Find Kit"
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.DeleteCurrentRowToolStripMenuItem.Name = "DeleteCurrentRowToolStripMenuItem"
        Me.DeleteCurrentRowToolStripMenuItem.Text = "Delete Current Row"
        Me.ToolStripButton5.Name = "ToolStripButton5"
        Me.ToolStripButton5.Text = "Export Excel"
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStrip2.Name = "ToolStrip2"
        Me.ToolStripButton6.Name = "ToolStripButton6"
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripButton7.Name = "ToolStripButton7"
        Me.ToolStripButton7.Text = "Print"
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripButton12.Name = "ToolStripButton12"
        Me.ToolStripButton12.Text = "Export Excel"
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripButton9.Name = "ToolStripButton9"
        Me.ToolStripButton9.Text = "Save Text"
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripButton8.Name = "ToolStripButton8"
        Me.ToolStripButton8.Text = "Close"
        Me.ToolStripButton10.Name = "ToolStripButton10"
        Me.ToolStripButton10.Text = "Kit List"
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Text = "File"
        Me.NewKitToolStripMenuItem.Name = "NewKitToolStripMenuItem"
        Me.NewKitToolStripMenuItem.Text = "New Kit"
        Me.DeleteToolStripMenuItem.Name = "DeleteToolStripMenuItem"
        Me.DeleteToolStripMenuItem.Text = "Delete"
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Text = "Exit"
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Text = "New Kit"
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Text = "Delete"
        Me.ToolStripButton3.Name = "ToolStripButton3"
        Me.ToolStripButton3.Text = "Exit"
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.DataGridView2.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ItemCodeCol2, Me.IsKitCol, Me.ItemNameCol2, Me.ItemIDCol2, Me.DecimalCol2, Me.UnitCol2})
        Me.DataGridView2.AllowUserToAddRows = False
        Me.DataGridView2.AllowUserToDeleteRows = False
        Me.DataGridView2.AutoGenerateColumns = False
        Me.DataGridView2.DataSource = Me.ItemMasterBindingSource
        Me.DataGridView4.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ICCol, Me.INCol, Me.UCol, Me.DTCol, Me.DTPerCol, Me.ManuCol, Me.IIDCol})
        Me.DataGridView4.AllowUserToAddRows = False
        Me.DataGridView4.AllowUserToDeleteRows = False
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.SlNoCol, Me.ItemCodeCol, Me.ItemNameCol, Me.QtyCol, Me.QtyUnitCol, Me.PriceCol, Me.PriceUnitCol, Me.AmountCol, Me.ItemIDCol, Me.MainUnitCol, Me.InnerUnitCol, Me.UnitNosCol, Me.UnitTypeCol, Me.DecimalCol, Me.PurPerCol, Me.OldItemIDCol})
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.ItemMasterDataGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ItemCodeCol1, Me.ItemNameCol1, Me.ItemIDCol1, Me.VATDataGridViewTextBoxColumn, Me.ExpDateDataGridViewCheckBoxColumn, Me.EmptyDataGridViewCheckBoxColumn, Me.UserNameDataGridViewTextBoxColumn, Me.UserIDDataGridViewTextBoxColumn, Me.TaxIDDataGridViewTextBoxColumn, Me.TaxDescDataGridViewTextBoxColumn, Me.TaxDataGridViewTextBoxColumn, Me.FreightDataGridViewCheckBoxColumn})
        Me.ItemMasterDataGridView.AllowUserToAddRows = False
        Me.ItemMasterDataGridView.AllowUserToDeleteRows = False
        Me.ItemMasterDataGridView.AutoGenerateColumns = False
        Me.ItemMasterDataGridView.DataSource = Me.ItemMasterBindingSource
        Me.ItemMasterBindingSource.DataMember = "ItemMaster"
        Me.ItemMasterBindingSource.DataSource = Me.EasyaccountDataSet
        Me.ItemCodeCol1.Name = "ItemCodeCol1"
        Me.ItemCodeCol1.HeaderText = "Item Code"
        Me.ItemCodeCol1.DataPropertyName = "ItemCode"
        Me.ItemNameCol1.Name = "ItemNameCol1"
        Me.ItemNameCol1.HeaderText = "Item Name"
        Me.ItemNameCol1.DataPropertyName = "ItemName"
        Me.ItemIDCol1.Name = "ItemIDCol1"
        Me.ItemIDCol1.HeaderText = "ItemID"
        Me.ItemIDCol1.DataPropertyName = "ItemID"
        Me.ICCol.Name = "ICCol"
        Me.ICCol.HeaderText = "IC"
        Me.INCol.Name = "INCol"
        Me.INCol.HeaderText = "In Time"
        Me.UCol.Name = "UCol"
        Me.UCol.HeaderText = "U"
        Me.DTCol.Name = "DTCol"
        Me.DTCol.HeaderText = "DT"
        Me.DTPerCol.Name = "DTPerCol"
        Me.DTPerCol.HeaderText = "DT Per"
        Me.ManuCol.Name = "ManuCol"
        Me.ManuCol.HeaderText = "Manu"
        Me.IIDCol.Name = "IIDCol"
        Me.IIDCol.HeaderText = "IID"
        Me.ItemCodeCol2.Name = "ItemCodeCol2"
        Me.ItemCodeCol2.HeaderText = "Item Code"
        Me.ItemCodeCol2.DataPropertyName = "ItemCode"
        Me.IsKitCol.Name = "IsKitCol"
        Me.IsKitCol.HeaderText = "Is Kit"
        Me.ItemNameCol2.Name = "ItemNameCol2"
        Me.ItemNameCol2.HeaderText = "Item Name"
        Me.ItemNameCol2.DataPropertyName = "ItemName"
        Me.ItemIDCol2.Name = "ItemIDCol2"
        Me.ItemIDCol2.HeaderText = "ItemID"
        Me.ItemIDCol2.DataPropertyName = "ItemID"
        Me.DecimalCol2.Name = "DecimalCol2"
        Me.DecimalCol2.HeaderText = "Decimal"
        Me.UnitCol2.Name = "UnitCol2"
        Me.UnitCol2.HeaderText = "Unit"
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
        Me.PriceCol.Name = "PriceCol"
        Me.PriceCol.HeaderText = "Price"
        Me.PriceUnitCol.Name = "PriceUnitCol"
        Me.PriceUnitCol.HeaderText = "Per Unit"
        Me.AmountCol.Name = "AmountCol"
        Me.AmountCol.HeaderText = "Amount"
        Me.ItemIDCol.Name = "ItemIDCol"
        Me.ItemIDCol.HeaderText = "ItemID"
        Me.MainUnitCol.Name = "MainUnitCol"
        Me.MainUnitCol.HeaderText = "mainunit"
        Me.InnerUnitCol.Name = "InnerUnitCol"
        Me.InnerUnitCol.HeaderText = "innerunit"
        Me.VATDataGridViewTextBoxColumn.Name = "VATDataGridViewTextBoxColumn"
        Me.VATDataGridViewTextBoxColumn.HeaderText = "VAT Data Grid View Text Box"
        Me.ExpDateDataGridViewCheckBoxColumn.Name = "ExpDateDataGridViewCheckBoxColumn"
        Me.ExpDateDataGridViewCheckBoxColumn.HeaderText = "Exp Date Data Grid View Check Box"
        Me.EmptyDataGridViewCheckBoxColumn.Name = "EmptyDataGridViewCheckBoxColumn"
        Me.EmptyDataGridViewCheckBoxColumn.HeaderText = "Empty Data Grid View Check Box"
        Me.UserNameDataGridViewTextBoxColumn.Name = "UserNameDataGridViewTextBoxColumn"
        Me.UserNameDataGridViewTextBoxColumn.HeaderText = "User Name Data Grid View Text Box"
        Me.UserIDDataGridViewTextBoxColumn.Name = "UserIDDataGridViewTextBoxColumn"
        Me.UserIDDataGridViewTextBoxColumn.HeaderText = "User ID Data Grid View Text Box"
        Me.TaxIDDataGridViewTextBoxColumn.Name = "TaxIDDataGridViewTextBoxColumn"
        Me.TaxIDDataGridViewTextBoxColumn.HeaderText = "Tax ID Data Grid View Text Box"
        Me.TaxDescDataGridViewTextBoxColumn.Name = "TaxDescDataGridViewTextBoxColumn"
        Me.TaxDescDataGridViewTextBoxColumn.HeaderText = "Tax Desc Data Grid View Text Box"
        Me.TaxDataGridViewTextBoxColumn.Name = "TaxDataGridViewTextBoxColumn"
        Me.TaxDataGridViewTextBoxColumn.HeaderText = "Tax Data Grid View Text Box"
        Me.FreightDataGridViewCheckBoxColumn.Name = "FreightDataGridViewCheckBoxColumn"
        Me.FreightDataGridViewCheckBoxColumn.HeaderText = "Freight Data Grid View Check Box"
        Me.UnitNosCol.Name = "UnitNosCol"
        Me.UnitNosCol.HeaderText = "unitnos"
        Me.UnitTypeCol.Name = "UnitTypeCol"
        Me.UnitTypeCol.HeaderText = "UnitType"
        Me.DecimalCol.Name = "DecimalCol"
        Me.DecimalCol.HeaderText = "Decimal"
        Me.PurPerCol.Name = "PurPerCol"
        Me.PurPerCol.HeaderText = "PurPer"
        Me.OldItemIDCol.Name = "OldItemIDCol"
        Me.OldItemIDCol.HeaderText = "OldItemID"
        Me.TextBox1.Multiline = True
        Me.TextBox1.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.DataGridView1.ContextMenuStrip = Me.ContextMenuStrip1
        Me.VATDataGridViewTextBoxColumn.Visible = False
        Me.ExpDateDataGridViewCheckBoxColumn.Visible = False
        Me.EmptyDataGridViewCheckBoxColumn.Visible = False
        Me.UserNameDataGridViewTextBoxColumn.Visible = False
        Me.UserIDDataGridViewTextBoxColumn.Visible = False
        Me.TaxIDDataGridViewTextBoxColumn.Visible = False
        Me.TaxDescDataGridViewTextBoxColumn.Visible = False
        Me.TaxDataGridViewTextBoxColumn.Visible = False
        Me.FreightDataGridViewCheckBoxColumn.Visible = False
        Me.ComboBoxEdit3.Name = "ComboBoxEdit3"
        Me.ComboBoxEdit3.Location = New System.Drawing.Point(220, 55)
        Me.ComboBoxEdit3.Size = New System.Drawing.Size(200, 20)
        Me.DataGridView2.Name = "DataGridView2"
        Me.DataGridView2.Location = New System.Drawing.Point(430, 55)
        Me.DataGridView2.Size = New System.Drawing.Size(410, 200)
        Me.DataGridView2.Visible = False
        Me.Label5.Name = "Label5"
        Me.Label5.Location = New System.Drawing.Point(640, 84)
        Me.Label5.Size = New System.Drawing.Size(200, 20)
        Me.Label7.Name = "Label7"
        Me.Label7.Location = New System.Drawing.Point(430, 110)
        Me.Label7.Size = New System.Drawing.Size(200, 20)
        Me.GroupControl7.Name = "GroupControl7"
        Me.GroupControl7.Location = New System.Drawing.Point(10, 55)
        Me.GroupControl7.Size = New System.Drawing.Size(840, 231)
        Me.GroupControl7.Visible = False
        Me.GroupControl8.Name = "GroupControl8"
        Me.GroupControl8.Location = New System.Drawing.Point(10, 55)
        Me.GroupControl8.Size = New System.Drawing.Size(840, 55)
        Me.GroupControl8.Visible = False
        Me.SimpleButton3.Name = "SimpleButton3"
        Me.SimpleButton3.Location = New System.Drawing.Point(10, 25)
        Me.SimpleButton3.Size = New System.Drawing.Size(200, 23)
        Me.SimpleButton3.Text = "Close"
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Location = New System.Drawing.Point(220, 25)
        Me.TextBox1.Size = New System.Drawing.Size(200, 20)
        Me.DataGridView4.Name = "DataGridView4"
        Me.DataGridView4.Location = New System.Drawing.Point(10, 25)
        Me.DataGridView4.Size = New System.Drawing.Size(820, 200)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Location = New System.Drawing.Point(10, 343)
        Me.GroupControl1.Size = New System.Drawing.Size(840, 40)
        Me.TextEdit2.Name = "TextEdit2"
        Me.TextEdit2.Location = New System.Drawing.Point(640, 55)
        Me.TextEdit2.Size = New System.Drawing.Size(200, 20)
        Me.TextEdit1.Name = "TextEdit1"
        Me.TextEdit1.Location = New System.Drawing.Point(220, 81)
        Me.TextEdit1.Size = New System.Drawing.Size(200, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Location = New System.Drawing.Point(10, 58)
        Me.Label1.Size = New System.Drawing.Size(200, 20)
        Me.Label1.Text = "Kit"
        Me.Label2.Name = "Label2"
        Me.Label2.Location = New System.Drawing.Point(430, 58)
        Me.Label2.Size = New System.Drawing.Size(200, 20)
        Me.Label2.Text = "Kit Code"
        Me.TextEdit3.Name = "TextEdit3"
        Me.TextEdit3.Location = New System.Drawing.Point(220, 107)
        Me.TextEdit3.Size = New System.Drawing.Size(200, 20)
        Me.Label3.Name = "Label3"
        Me.Label3.Location = New System.Drawing.Point(10, 84)
        Me.Label3.Size = New System.Drawing.Size(200, 20)
        Me.Label3.Text = "Kit Name"
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.Location = New System.Drawing.Point(10, 137)
        Me.DataGridView1.Size = New System.Drawing.Size(840, 200)
        Me.Label6.Name = "Label6"
        Me.Label6.Location = New System.Drawing.Point(10, 110)
        Me.Label6.Size = New System.Drawing.Size(200, 20)
        Me.Label6.Text = "Cost Qty"
        Me.GroupControl5.Name = "GroupControl5"
        Me.GroupControl5.Location = New System.Drawing.Point(10, 55)
        Me.GroupControl5.Size = New System.Drawing.Size(840, 55)
        Me.GroupControl5.Visible = False
        Me.SimpleButton2.Name = "SimpleButton2"
        Me.SimpleButton2.Location = New System.Drawing.Point(10, 25)
        Me.SimpleButton2.Size = New System.Drawing.Size(200, 23)
        Me.SimpleButton2.Text = "Cancel"
        Me.SimpleButton1.Name = "SimpleButton1"
        Me.SimpleButton1.Location = New System.Drawing.Point(220, 25)
        Me.SimpleButton1.Size = New System.Drawing.Size(200, 23)
        Me.SimpleButton1.Text = "Save"
        Me.ComboBoxEdit2.Name = "ComboBoxEdit2"
        Me.ComboBoxEdit2.Location = New System.Drawing.Point(10, 55)
        Me.ComboBoxEdit2.Size = New System.Drawing.Size(200, 20)
        Me.ComboBoxEdit2.Visible = False
        Me.TextEdit8.Name = "TextEdit8"
        Me.TextEdit8.Location = New System.Drawing.Point(220, 55)
        Me.TextEdit8.Size = New System.Drawing.Size(200, 20)
        Me.TextEdit8.Visible = False
        Me.ComboBoxEdit1.Name = "ComboBoxEdit1"
        Me.ComboBoxEdit1.Location = New System.Drawing.Point(430, 55)
        Me.ComboBoxEdit1.Size = New System.Drawing.Size(200, 20)
        Me.ComboBoxEdit1.Visible = False
        Me.TextEdit7.Name = "TextEdit7"
        Me.TextEdit7.Location = New System.Drawing.Point(640, 55)
        Me.TextEdit7.Size = New System.Drawing.Size(200, 20)
        Me.TextEdit7.Visible = False
        Me.TextEdit6.Name = "TextEdit6"
        Me.TextEdit6.Location = New System.Drawing.Point(10, 81)
        Me.TextEdit6.Size = New System.Drawing.Size(200, 20)
        Me.TextEdit6.Visible = False
        Me.TextEdit5.Name = "TextEdit5"
        Me.TextEdit5.Location = New System.Drawing.Point(220, 81)
        Me.TextEdit5.Size = New System.Drawing.Size(200, 20)
        Me.TextEdit5.Visible = False
        Me.ItemMasterDataGridView.Name = "ItemMasterDataGridView"
        Me.ItemMasterDataGridView.Location = New System.Drawing.Point(430, 55)
        Me.ItemMasterDataGridView.Size = New System.Drawing.Size(410, 200)
        Me.ItemMasterDataGridView.Visible = False
        Me.Controls.Add(Me.DataGridView2)
        Me.Controls.Add(Me.GroupControl7)
        Me.Controls.Add(Me.GroupControl8)
        Me.Controls.Add(Me.GroupControl5)
        Me.Controls.Add(Me.ComboBoxEdit2)
        Me.Controls.Add(Me.TextEdit8)
        Me.Controls.Add(Me.ComboBoxEdit1)
        Me.Controls.Add(Me.TextEdit7)
        Me.Controls.Add(Me.TextEdit6)
        Me.Controls.Add(Me.TextEdit5)
        Me.Controls.Add(Me.ItemMasterDataGridView)
        Me.Controls.Add(Me.ComboBoxEdit3)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.GroupControl1)
        Me.Controls.Add(Me.TextEdit2)
        Me.Controls.Add(Me.TextEdit1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.TextEdit3)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.GroupControl7.Controls.Add(Me.DataGridView4)
        Me.GroupControl7.Controls.Add(Me.ToolStrip2)
        Me.GroupControl8.Controls.Add(Me.SimpleButton3)
        Me.GroupControl8.Controls.Add(Me.TextBox1)
        Me.GroupControl5.Controls.Add(Me.SimpleButton2)
        Me.GroupControl5.Controls.Add(Me.SimpleButton1)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.ClientSize = New System.Drawing.Size(880, 419)
        Me.Name = "Kit"
        Me.Text = "Kit Master"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
End Class
