Partial Class KitYield
    Inherits DevExpress.XtraEditors.XtraForm

    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents DefaultLookAndFeel1 As DevExpress.LookAndFeel.DefaultLookAndFeel
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents GroupControl3 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents SimpleButton2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DateEdit1 As DevExpress.XtraEditors.DateEdit
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton4 As System.Windows.Forms.ToolStripButton
    Friend WithEvents RefreshToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintProductionToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeleteProductionToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ComboBoxEdit1 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents TextEdit3 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TextEdit2 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TextEdit1 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents ToolStripButton5 As System.Windows.Forms.ToolStripButton
    Friend WithEvents EasyaccountDataSet As easyaccount.easyaccountDataSet
    Friend WithEvents ItemMasterQueryBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents TAItemMasterQuery As easyaccount.easyaccountDataSetTableAdapters.ItemMasterQueryTableAdapter
    Friend WithEvents ItemMasterQueryDataGridView As System.Windows.Forms.DataGridView
    Friend WithEvents ItemCodeCol1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ItemNameCol1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ItemIDCol1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton6 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents GroupControl2 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents SimpleButton3 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton5 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents SimpleButton6 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents LabelControl29 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl30 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl
        Me.DefaultLookAndFeel1 = New DevExpress.LookAndFeel.DefaultLookAndFeel(Me.components)
        Me.DataGridView1 = New System.Windows.Forms.DataGridView
        Me.GroupControl3 = New DevExpress.XtraEditors.GroupControl
        Me.SimpleButton2 = New DevExpress.XtraEditors.SimpleButton
        Me.SimpleButton1 = New DevExpress.XtraEditors.SimpleButton
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DateEdit1 = New DevExpress.XtraEditors.DateEdit
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton4 = New System.Windows.Forms.ToolStripButton
        Me.RefreshToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PrintProductionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DeleteProductionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel
        Me.ComboBoxEdit1 = New DevExpress.XtraEditors.ComboBoxEdit
        Me.TextEdit3 = New DevExpress.XtraEditors.TextEdit
        Me.TextEdit2 = New DevExpress.XtraEditors.TextEdit
        Me.TextEdit1 = New DevExpress.XtraEditors.TextEdit
        Me.ToolStripButton5 = New System.Windows.Forms.ToolStripButton
        Me.EasyaccountDataSet = New easyaccount.easyaccountDataSet
        Me.ItemMasterQueryBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.TAItemMasterQuery = New easyaccount.easyaccountDataSetTableAdapters.ItemMasterQueryTableAdapter
        Me.ItemMasterQueryDataGridView = New System.Windows.Forms.DataGridView
        Me.ItemCodeCol1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ItemNameCol1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ItemIDCol1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton6 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.GroupControl2 = New DevExpress.XtraEditors.GroupControl
        Me.SimpleButton3 = New DevExpress.XtraEditors.SimpleButton
        Me.SimpleButton5 = New DevExpress.XtraEditors.SimpleButton
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.SimpleButton6 = New DevExpress.XtraEditors.SimpleButton
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.LabelControl29 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl30 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl
        Me.ComboBoxEdit4 = New DevExpress.XtraEditors.ComboBoxEdit
        Me.TextEdit6 = New DevExpress.XtraEditors.TextEdit
        Me.CheckEdit1 = New DevExpress.XtraEditors.CheckEdit
        Me.GroupControl4 = New DevExpress.XtraEditors.GroupControl
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl11 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl10 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl9 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl
        Me.TextEdit4 = New DevExpress.XtraEditors.TextEdit
        Me.DGVEmployee = New System.Windows.Forms.DataGridView
        Me.EmpMasterBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.EasyaccountDataSet1 = New easyaccount.easyaccountDataSet
        Me.TAEmpMaster = New easyaccount.easyaccountDataSetTableAdapters.EmpMasterTableAdapter
        Me.EmpNameCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.EmpIDCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DGVSubInDCMain = New System.Windows.Forms.DataGridView
        Me.SubInDCMainBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.EasyaccountDataSet11 = New easyaccount.easyaccountDataSet1
        Me.TASubInDCMain = New easyaccount.easyaccountDataSet1TableAdapters.SubInDCMainTableAdapter
        Me.DCRefNoCol2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ContractorNamecol2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ItemCodeCol2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ItemNameCol2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.QtyCol2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.QtyUnitCol2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.SubDCIDCol2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.GroupControl9 = New DevExpress.XtraEditors.GroupControl
        Me.SlNoCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.NameCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ItemCodeCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ItemNameCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.QtyCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.QtyUnitCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.MainUnitCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.InnerUnitCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.UnitNosCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.UnitTypeCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DecPlaceCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ItemIDCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.EmployeeIDCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.GodIDCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.GodNameCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.OldItemIDCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ComboBoxEdit21 = New DevExpress.XtraEditors.TextEdit
        Me.GodownMastDataGridView = New System.Windows.Forms.DataGridView
        Me.GodownNameCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.GodownIDCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.GodownMastBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.TAGodownMast = New easyaccount.easyaccountDataSet1TableAdapters.GodownMastTableAdapter
        Me.SuspendLayout()
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton2, Me.ToolStripButton3, Me.ToolStripSeparator2, Me.ToolStripButton4, Me.ToolStripButton5, Me.ToolStripSeparator3, Me.ToolStripButton6, Me.ToolStripSeparator4})
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1})
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem})
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RefreshToolStripMenuItem, Me.PrintProductionToolStripMenuItem, Me.DeleteProductionToolStripMenuItem, Me.ToolStripMenuItem1, Me.ExitToolStripMenuItem})
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Text = "File"
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Text = "Print"
        Me.ToolStripButton3.Name = "ToolStripButton3"
        Me.ToolStripButton3.Text = "Delete"
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripButton4.Name = "ToolStripButton4"
        Me.ToolStripButton4.Text = "Exit"
        Me.RefreshToolStripMenuItem.Name = "RefreshToolStripMenuItem"
        Me.RefreshToolStripMenuItem.Text = "Refresh"
        Me.PrintProductionToolStripMenuItem.Name = "PrintProductionToolStripMenuItem"
        Me.PrintProductionToolStripMenuItem.Text = "Print Production"
        Me.DeleteProductionToolStripMenuItem.Name = "DeleteProductionToolStripMenuItem"
        Me.DeleteProductionToolStripMenuItem.Text = "Delete Production"
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Text = "Exit"
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripButton5.Name = "ToolStripButton5"
        Me.ToolStripButton5.Text = "Refresh"
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripButton6.Name = "ToolStripButton6"
        Me.ToolStripButton6.Text = "Export Excel"
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.SlNoCol, Me.NameCol, Me.ItemCodeCol, Me.ItemNameCol, Me.QtyCol, Me.QtyUnitCol, Me.MainUnitCol, Me.InnerUnitCol, Me.UnitNosCol, Me.UnitTypeCol, Me.DecPlaceCol, Me.ItemIDCol, Me.EmployeeIDCol, Me.GodIDCol, Me.GodNameCol, Me.OldItemIDCol})
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.ItemMasterQueryDataGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ItemCodeCol1, Me.ItemNameCol1, Me.ItemIDCol1})
        Me.ItemMasterQueryDataGridView.AllowUserToAddRows = False
        Me.ItemMasterQueryDataGridView.AllowUserToDeleteRows = False
        Me.ItemMasterQueryDataGridView.AutoGenerateColumns = False
        Me.ItemMasterQueryDataGridView.DataSource = Me.ItemMasterQueryBindingSource
        Me.DGVEmployee.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.EmpNameCol, Me.EmpIDCol})
        Me.DGVEmployee.AllowUserToAddRows = False
        Me.DGVEmployee.AllowUserToDeleteRows = False
        Me.DGVEmployee.AutoGenerateColumns = False
        Me.DGVEmployee.DataSource = Me.EmpMasterBindingSource
        Me.DGVSubInDCMain.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DCRefNoCol2, Me.ContractorNamecol2, Me.ItemCodeCol2, Me.ItemNameCol2, Me.QtyCol2, Me.QtyUnitCol2, Me.SubDCIDCol2})
        Me.DGVSubInDCMain.AllowUserToAddRows = False
        Me.DGVSubInDCMain.AllowUserToDeleteRows = False
        Me.DGVSubInDCMain.AutoGenerateColumns = False
        Me.DGVSubInDCMain.DataSource = Me.SubInDCMainBindingSource
        Me.GodownMastDataGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.GodownNameCol, Me.GodownIDCol})
        Me.GodownMastDataGridView.AllowUserToAddRows = False
        Me.GodownMastDataGridView.AllowUserToDeleteRows = False
        Me.GodownMastDataGridView.AutoGenerateColumns = False
        Me.GodownMastDataGridView.DataSource = Me.GodownMastBindingSource
        Me.ItemMasterQueryBindingSource.DataMember = "ItemMasterQuery"
        Me.ItemMasterQueryBindingSource.DataSource = Me.EasyaccountDataSet
        Me.EmpMasterBindingSource.DataMember = "EmpMaster"
        Me.EmpMasterBindingSource.DataSource = Me.EasyaccountDataSet1
        Me.SubInDCMainBindingSource.DataMember = "SubInDCMain"
        Me.SubInDCMainBindingSource.DataSource = Me.EasyaccountDataSet11
        Me.GodownMastBindingSource.DataMember = "GodownMast"
        Me.GodownMastBindingSource.DataSource = Me.EasyaccountDataSet11
        Me.ItemCodeCol1.Name = "ItemCodeCol1"
        Me.ItemCodeCol1.HeaderText = "Item Code"
        Me.ItemCodeCol1.DataPropertyName = "ItemCode"
        Me.ItemNameCol1.Name = "ItemNameCol1"
        Me.ItemNameCol1.HeaderText = "Item Name"
        Me.ItemNameCol1.DataPropertyName = "ItemName"
        Me.ItemIDCol1.Name = "ItemIDCol1"
        Me.ItemIDCol1.HeaderText = "ItemID"
        Me.ItemIDCol1.DataPropertyName = "ItemID"
        Me.EmpNameCol.Name = "EmpNameCol"
        Me.EmpNameCol.HeaderText = "Employee Name"
        Me.EmpNameCol.DataPropertyName = "EmpName"
        Me.EmpIDCol.Name = "EmpIDCol"
        Me.EmpIDCol.HeaderText = "EmpID"
        Me.EmpIDCol.DataPropertyName = "EmpID"
        Me.DCRefNoCol2.Name = "DCRefNoCol2"
        Me.DCRefNoCol2.HeaderText = "DC Ref No"
        Me.DCRefNoCol2.DataPropertyName = "DCRefNo"
        Me.ContractorNamecol2.Name = "ContractorNamecol2"
        Me.ContractorNamecol2.HeaderText = "Contractor Name"
        Me.ContractorNamecol2.DataPropertyName = "ContractorName"
        Me.ItemCodeCol2.Name = "ItemCodeCol2"
        Me.ItemCodeCol2.HeaderText = "Item Code"
        Me.ItemCodeCol2.DataPropertyName = "ItemCode"
        Me.ItemNameCol2.Name = "ItemNameCol2"
        Me.ItemNameCol2.HeaderText = "Item Name"
        Me.ItemNameCol2.DataPropertyName = "ItemName"
        Me.QtyCol2.Name = "QtyCol2"
        Me.QtyCol2.HeaderText = "Qty"
        Me.QtyCol2.DataPropertyName = "Qty"
        Me.QtyUnitCol2.Name = "QtyUnitCol2"
        Me.QtyUnitCol2.HeaderText = "Qty Unit"
        Me.QtyUnitCol2.DataPropertyName = "QtyUnit"
        Me.SubDCIDCol2.Name = "SubDCIDCol2"
        Me.SubDCIDCol2.HeaderText = "Sub DCID"
        Me.SubDCIDCol2.DataPropertyName = "SubDCID"
        Me.SlNoCol.Name = "SlNoCol"
        Me.SlNoCol.HeaderText = "SlNo"
        Me.NameCol.Name = "NameCol"
        Me.NameCol.HeaderText = "Customer Name"
        Me.ItemCodeCol.Name = "ItemCodeCol"
        Me.ItemCodeCol.HeaderText = "Item Code"
        Me.ItemNameCol.Name = "ItemNameCol"
        Me.ItemNameCol.HeaderText = "Item Name"
        Me.QtyCol.Name = "QtyCol"
        Me.QtyCol.HeaderText = "Quantity"
        Me.QtyUnitCol.Name = "QtyUnitCol"
        Me.QtyUnitCol.HeaderText = "Unit"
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
        Me.EmployeeIDCol.Name = "EmployeeIDCol"
        Me.EmployeeIDCol.HeaderText = "Employee ID"
        Me.GodIDCol.Name = "GodIDCol"
        Me.GodIDCol.HeaderText = "GodID"
        Me.GodNameCol.Name = "GodNameCol"
        Me.GodNameCol.HeaderText = "GodName"
        Me.OldItemIDCol.Name = "OldItemIDCol"
        Me.OldItemIDCol.HeaderText = "OldItemID"
        Me.GodownNameCol.Name = "GodownNameCol"
        Me.GodownNameCol.HeaderText = "Godown Name"
        Me.GodownNameCol.DataPropertyName = "GodownName"
        Me.GodownIDCol.Name = "GodownIDCol"
        Me.GodownIDCol.HeaderText = "GodownID"
        Me.GodownIDCol.DataPropertyName = "GodownID"
        Me.ComboBoxEdit4.Properties.Items.AddRange(New Object() {"Direct", "Input DC"})
        Me.TextBox1.Multiline = True
        Me.TextBox1.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Location = New System.Drawing.Point(10, 343)
        Me.GroupControl1.Size = New System.Drawing.Size(840, 40)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.Location = New System.Drawing.Point(10, 137)
        Me.DataGridView1.Size = New System.Drawing.Size(840, 200)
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
        Me.DateEdit1.Name = "DateEdit1"
        Me.DateEdit1.Location = New System.Drawing.Point(220, 55)
        Me.DateEdit1.Size = New System.Drawing.Size(200, 20)
        Me.ComboBoxEdit1.Name = "ComboBoxEdit1"
        Me.ComboBoxEdit1.Location = New System.Drawing.Point(10, 55)
        Me.ComboBoxEdit1.Size = New System.Drawing.Size(200, 20)
        Me.ComboBoxEdit1.Visible = False
        Me.TextEdit3.Name = "TextEdit3"
        Me.TextEdit3.Location = New System.Drawing.Point(220, 55)
        Me.TextEdit3.Size = New System.Drawing.Size(200, 20)
        Me.TextEdit3.Visible = False
        Me.TextEdit2.Name = "TextEdit2"
        Me.TextEdit2.Location = New System.Drawing.Point(430, 55)
        Me.TextEdit2.Size = New System.Drawing.Size(200, 20)
        Me.TextEdit2.Visible = False
        Me.TextEdit1.Name = "TextEdit1"
        Me.TextEdit1.Location = New System.Drawing.Point(640, 55)
        Me.TextEdit1.Size = New System.Drawing.Size(200, 20)
        Me.TextEdit1.Visible = False
        Me.ItemMasterQueryDataGridView.Name = "ItemMasterQueryDataGridView"
        Me.ItemMasterQueryDataGridView.Location = New System.Drawing.Point(430, 55)
        Me.ItemMasterQueryDataGridView.Size = New System.Drawing.Size(410, 200)
        Me.ItemMasterQueryDataGridView.Visible = False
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
        Me.LabelControl29.Name = "LabelControl29"
        Me.LabelControl29.Location = New System.Drawing.Point(640, 58)
        Me.LabelControl29.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl30.Name = "LabelControl30"
        Me.LabelControl30.Location = New System.Drawing.Point(430, 58)
        Me.LabelControl30.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl30.Text = "Current Stock :"
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Location = New System.Drawing.Point(10, 58)
        Me.LabelControl1.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl1.Text = "Date"
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Location = New System.Drawing.Point(10, 84)
        Me.LabelControl2.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl2.Text = "Production Type"
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Location = New System.Drawing.Point(430, 84)
        Me.LabelControl5.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl5.Text = "DC Ref No"
        Me.ComboBoxEdit4.Name = "ComboBoxEdit4"
        Me.ComboBoxEdit4.Location = New System.Drawing.Point(220, 81)
        Me.ComboBoxEdit4.Size = New System.Drawing.Size(200, 20)
        Me.TextEdit6.Name = "TextEdit6"
        Me.TextEdit6.Location = New System.Drawing.Point(640, 81)
        Me.TextEdit6.Size = New System.Drawing.Size(200, 20)
        Me.CheckEdit1.Name = "CheckEdit1"
        Me.CheckEdit1.Location = New System.Drawing.Point(10, 107)
        Me.CheckEdit1.Size = New System.Drawing.Size(200, 20)
        Me.CheckEdit1.Properties.Caption = "DC Complete"
        Me.GroupControl4.Name = "GroupControl4"
        Me.GroupControl4.Location = New System.Drawing.Point(10, 389)
        Me.GroupControl4.Size = New System.Drawing.Size(840, 107)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Location = New System.Drawing.Point(10, 28)
        Me.LabelControl7.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl7.Text = "Contractor Name"
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Location = New System.Drawing.Point(430, 28)
        Me.LabelControl6.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl6.Text = "Item Code"
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Location = New System.Drawing.Point(10, 54)
        Me.LabelControl4.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl4.Text = "Item Name"
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Location = New System.Drawing.Point(430, 54)
        Me.LabelControl3.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl3.Text = "Quantity"
        Me.LabelControl11.Name = "LabelControl11"
        Me.LabelControl11.Location = New System.Drawing.Point(640, 54)
        Me.LabelControl11.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl10.Name = "LabelControl10"
        Me.LabelControl10.Location = New System.Drawing.Point(220, 54)
        Me.LabelControl10.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl9.Name = "LabelControl9"
        Me.LabelControl9.Location = New System.Drawing.Point(640, 28)
        Me.LabelControl9.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Location = New System.Drawing.Point(220, 28)
        Me.LabelControl8.Size = New System.Drawing.Size(200, 20)
        Me.TextEdit4.Name = "TextEdit4"
        Me.TextEdit4.Location = New System.Drawing.Point(10, 81)
        Me.TextEdit4.Size = New System.Drawing.Size(200, 20)
        Me.TextEdit4.Visible = False
        Me.DGVEmployee.Name = "DGVEmployee"
        Me.DGVEmployee.Location = New System.Drawing.Point(430, 55)
        Me.DGVEmployee.Size = New System.Drawing.Size(410, 200)
        Me.DGVEmployee.Visible = False
        Me.DGVSubInDCMain.Name = "DGVSubInDCMain"
        Me.DGVSubInDCMain.Location = New System.Drawing.Point(430, 55)
        Me.DGVSubInDCMain.Size = New System.Drawing.Size(410, 200)
        Me.DGVSubInDCMain.Visible = False
        Me.GroupControl9.Name = "GroupControl9"
        Me.GroupControl9.Location = New System.Drawing.Point(10, 55)
        Me.GroupControl9.Size = New System.Drawing.Size(840, 55)
        Me.GroupControl9.Visible = False
        Me.ComboBoxEdit21.Name = "ComboBoxEdit21"
        Me.ComboBoxEdit21.Location = New System.Drawing.Point(10, 25)
        Me.ComboBoxEdit21.Size = New System.Drawing.Size(200, 20)
        Me.GodownMastDataGridView.Name = "GodownMastDataGridView"
        Me.GodownMastDataGridView.Location = New System.Drawing.Point(420, 25)
        Me.GodownMastDataGridView.Size = New System.Drawing.Size(400, 200)
        Me.GodownMastDataGridView.Visible = False
        Me.Controls.Add(Me.GroupControl3)
        Me.Controls.Add(Me.ComboBoxEdit1)
        Me.Controls.Add(Me.TextEdit3)
        Me.Controls.Add(Me.TextEdit2)
        Me.Controls.Add(Me.TextEdit1)
        Me.Controls.Add(Me.ItemMasterQueryDataGridView)
        Me.Controls.Add(Me.GroupControl2)
        Me.Controls.Add(Me.TextEdit4)
        Me.Controls.Add(Me.DGVEmployee)
        Me.Controls.Add(Me.DGVSubInDCMain)
        Me.Controls.Add(Me.GroupControl9)
        Me.Controls.Add(Me.GroupControl1)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.DateEdit1)
        Me.Controls.Add(Me.LabelControl29)
        Me.Controls.Add(Me.LabelControl30)
        Me.Controls.Add(Me.LabelControl1)
        Me.Controls.Add(Me.LabelControl2)
        Me.Controls.Add(Me.LabelControl5)
        Me.Controls.Add(Me.ComboBoxEdit4)
        Me.Controls.Add(Me.TextEdit6)
        Me.Controls.Add(Me.CheckEdit1)
        Me.Controls.Add(Me.GroupControl4)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.GroupControl3.Controls.Add(Me.SimpleButton2)
        Me.GroupControl3.Controls.Add(Me.SimpleButton1)
        Me.GroupControl2.Controls.Add(Me.SimpleButton3)
        Me.GroupControl2.Controls.Add(Me.SimpleButton5)
        Me.GroupControl2.Controls.Add(Me.TextBox1)
        Me.GroupControl2.Controls.Add(Me.SimpleButton6)
        Me.GroupControl4.Controls.Add(Me.LabelControl7)
        Me.GroupControl4.Controls.Add(Me.LabelControl6)
        Me.GroupControl4.Controls.Add(Me.LabelControl4)
        Me.GroupControl4.Controls.Add(Me.LabelControl3)
        Me.GroupControl4.Controls.Add(Me.LabelControl11)
        Me.GroupControl4.Controls.Add(Me.LabelControl10)
        Me.GroupControl4.Controls.Add(Me.LabelControl9)
        Me.GroupControl4.Controls.Add(Me.LabelControl8)
        Me.GroupControl9.Controls.Add(Me.GodownMastDataGridView)
        Me.GroupControl9.Controls.Add(Me.ComboBoxEdit21)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.ClientSize = New System.Drawing.Size(880, 532)
        Me.Name = "KitYield"
        Me.Text = "Kit Yield"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
End Class
