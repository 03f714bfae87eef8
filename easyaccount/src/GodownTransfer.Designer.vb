Partial Class GodownTransfer
    Inherits DevExpress.XtraEditors.XtraForm

    Friend WithEvents ToolStripLabel3 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripButton11 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton7 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton12 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton9 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton8 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton4 As System.Windows.Forms.ToolStripButton
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NewTransferToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents DeleteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ViewTransferToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ItemMasterToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GodownMasterToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ItemMasterBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents EasyaccountDataSet As easyaccount.easyaccountDataSet
    Friend WithEvents DGVItemMaster As System.Windows.Forms.DataGridView
    Friend WithEvents ItemCodeCol1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ItemNameCol1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ItemIDCol1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TAItemMaster As easyaccount.easyaccountDataSetTableAdapters.ItemMasterTableAdapter
    Friend WithEvents EasyaccountDataSet1 As easyaccount.easyaccountDataSet1
    Friend WithEvents GodownMastBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents TAGodownMast As easyaccount.easyaccountDataSet1TableAdapters.GodownMastTableAdapter
    Friend WithEvents DGVGodownMast As System.Windows.Forms.DataGridView
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents GodownNameCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PlaceCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents StreetCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AreaCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PincodeCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GodownIDCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LabelControl29 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl30 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl12 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl13 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
    Friend WithEvents SlNoCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ItemCodeCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ItemNameCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents QtyCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents QtyUnitCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MainUnitCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents InnerUnitCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents UnitNosCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DecPlaceCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents UnitTypeCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ItemIDCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GroupControl6 As DevExpress.XtraEditors.GroupControl

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.ToolStripLabel3 = New System.Windows.Forms.ToolStripLabel
        Me.ToolStripButton11 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton7 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton12 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton9 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton8 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton4 = New System.Windows.Forms.ToolStripButton
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.NewTransferToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator
        Me.DeleteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator
        Me.ViewTransferToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ItemMasterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.GodownMasterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripSeparator
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ItemMasterBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.EasyaccountDataSet = New easyaccount.easyaccountDataSet
        Me.DGVItemMaster = New System.Windows.Forms.DataGridView
        Me.ItemCodeCol1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ItemNameCol1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ItemIDCol1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TAItemMaster = New easyaccount.easyaccountDataSetTableAdapters.ItemMasterTableAdapter
        Me.EasyaccountDataSet1 = New easyaccount.easyaccountDataSet1
        Me.GodownMastBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.TAGodownMast = New easyaccount.easyaccountDataSet1TableAdapters.GodownMastTableAdapter
        Me.DGVGodownMast = New System.Windows.Forms.DataGridView
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel
        Me.GodownNameCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PlaceCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.StreetCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.AreaCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PincodeCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.GodownIDCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.LabelControl29 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl30 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl12 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl13 = New DevExpress.XtraEditors.LabelControl
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.SlNoCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ItemCodeCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ItemNameCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.QtyCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.QtyUnitCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.MainUnitCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.InnerUnitCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.UnitNosCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DecPlaceCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.UnitTypeCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ItemIDCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.GroupControl6 = New DevExpress.XtraEditors.GroupControl
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl
        Me.DefaultLookAndFeel1 = New DevExpress.LookAndFeel.DefaultLookAndFeel(Me.components)
        Me.GroupControl3 = New DevExpress.XtraEditors.GroupControl
        Me.GroupControl2 = New DevExpress.XtraEditors.GroupControl
        Me.DataGridView1 = New System.Windows.Forms.DataGridView
        Me.GroupControl5 = New DevExpress.XtraEditors.GroupControl
        Me.SimpleButton2 = New DevExpress.XtraEditors.SimpleButton
        Me.SimpleButton1 = New DevExpress.XtraEditors.SimpleButton
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.TextEdit4 = New DevExpress.XtraEditors.TextEdit
        Me.TextEdit3 = New DevExpress.XtraEditors.TextEdit
        Me.TextEdit2 = New DevExpress.XtraEditors.TextEdit
        Me.TextEdit1 = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl
        Me.TextEdit5 = New DevExpress.XtraEditors.TextEdit
        Me.TextEdit6 = New DevExpress.XtraEditors.TextEdit
        Me.TextEdit7 = New DevExpress.XtraEditors.TextEdit
        Me.TextEdit8 = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl9 = New DevExpress.XtraEditors.LabelControl
        Me.TextEdit9 = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl11 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl10 = New DevExpress.XtraEditors.LabelControl
        Me.DateEdit1 = New DevExpress.XtraEditors.DateEdit
        Me.TextEdit10 = New DevExpress.XtraEditors.TextEdit
        Me.ComboBoxEdit1 = New DevExpress.XtraEditors.ComboBoxEdit
        Me.TextEdit13 = New DevExpress.XtraEditors.TextEdit
        Me.TextEdit12 = New DevExpress.XtraEditors.TextEdit
        Me.TextEdit11 = New DevExpress.XtraEditors.TextEdit
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.GroupControl7 = New DevExpress.XtraEditors.GroupControl
        Me.DateEdit4 = New DevExpress.XtraEditors.DateEdit
        Me.DateEdit3 = New DevExpress.XtraEditors.DateEdit
        Me.DataGridView3 = New System.Windows.Forms.DataGridView
        Me.ToolStrip2 = New System.Windows.Forms.ToolStrip
        Me.ToolStripButton6 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripLabel2 = New System.Windows.Forms.ToolStripLabel
        Me.SimpleButton3 = New DevExpress.XtraEditors.SimpleButton
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.DateCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TransNoCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.FrGodCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ToGodCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ItemCodeCol2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ItemNameCol2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.QtyCol2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.QtyUnitCol2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.RemarksCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TransIDCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.SuspendLayout()
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton2, Me.ToolStripSeparator2, Me.ToolStripButton3, Me.ToolStripButton4, Me.ToolStripButton1, Me.ToolStripSeparator1})
        Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLabel2, Me.ToolStripLabel3, Me.ToolStripButton11, Me.ToolStripSeparator7, Me.ToolStripButton7, Me.ToolStripSeparator8, Me.ToolStripButton12, Me.ToolStripSeparator6, Me.ToolStripButton9, Me.ToolStripSeparator10, Me.ToolStripButton8, Me.ToolStripButton6, Me.ToolStripSeparator5})
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1})
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem})
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewTransferToolStripMenuItem, Me.ToolStripMenuItem1, Me.DeleteToolStripMenuItem, Me.ToolStripMenuItem2, Me.ViewTransferToolStripMenuItem, Me.ItemMasterToolStripMenuItem, Me.GodownMasterToolStripMenuItem, Me.ToolStripMenuItem3, Me.ExitToolStripMenuItem})
        Me.ToolStripLabel3.Name = "ToolStripLabel3"
        Me.ToolStripLabel3.Text = "To"
        Me.ToolStripLabel3.Margin = New System.Windows.Forms.Padding(90, 1, 0, 2)
        Me.ToolStripButton11.Name = "ToolStripButton11"
        Me.ToolStripButton11.Text = "Refresh"
        Me.ToolStripButton11.Margin = New System.Windows.Forms.Padding(90, 1, 0, 2)
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripButton7.Name = "ToolStripButton7"
        Me.ToolStripButton7.Text = "Print"
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripButton12.Name = "ToolStripButton12"
        Me.ToolStripButton12.Text = "Export Excel"
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripButton9.Name = "ToolStripButton9"
        Me.ToolStripButton9.Text = "Save Text"
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripButton8.Name = "ToolStripButton8"
        Me.ToolStripButton8.Text = "Close"
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Text = "Delete"
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripButton3.Name = "ToolStripButton3"
        Me.ToolStripButton3.Text = "Exit"
        Me.ToolStripButton4.Name = "ToolStripButton4"
        Me.ToolStripButton4.Text = "View Transfer"
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Text = "File"
        Me.NewTransferToolStripMenuItem.Name = "NewTransferToolStripMenuItem"
        Me.NewTransferToolStripMenuItem.Text = "New Transfer"
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.DeleteToolStripMenuItem.Name = "DeleteToolStripMenuItem"
        Me.DeleteToolStripMenuItem.Text = "Delete"
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ViewTransferToolStripMenuItem.Name = "ViewTransferToolStripMenuItem"
        Me.ViewTransferToolStripMenuItem.Text = "View Transfer"
        Me.ItemMasterToolStripMenuItem.Name = "ItemMasterToolStripMenuItem"
        Me.ItemMasterToolStripMenuItem.Text = "Item Master"
        Me.GodownMasterToolStripMenuItem.Name = "GodownMasterToolStripMenuItem"
        Me.GodownMasterToolStripMenuItem.Text = "Godown Master"
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Text = "Exit"
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Text = "New Transfer"
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStrip2.Name = "ToolStrip2"
        Me.ToolStripButton6.Name = "ToolStripButton6"
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripLabel2.Name = "ToolStripLabel2"
        Me.ToolStripLabel2.Text = "From"
        Me.DGVItemMaster.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ItemCodeCol1, Me.ItemNameCol1, Me.ItemIDCol1})
        Me.DGVItemMaster.AllowUserToAddRows = False
        Me.DGVItemMaster.AllowUserToDeleteRows = False
        Me.DGVItemMaster.AutoGenerateColumns = False
        Me.DGVItemMaster.DataSource = Me.ItemMasterBindingSource
        Me.DGVGodownMast.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.GodownNameCol, Me.PlaceCol, Me.StreetCol, Me.AreaCol, Me.PincodeCol, Me.GodownIDCol})
        Me.DGVGodownMast.AllowUserToAddRows = False
        Me.DGVGodownMast.AllowUserToDeleteRows = False
        Me.DGVGodownMast.AutoGenerateColumns = False
        Me.DGVGodownMast.DataSource = Me.GodownMastBindingSource
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.SlNoCol, Me.ItemCodeCol, Me.ItemNameCol, Me.QtyCol, Me.QtyUnitCol, Me.MainUnitCol, Me.InnerUnitCol, Me.UnitNosCol, Me.DecPlaceCol, Me.UnitTypeCol, Me.ItemIDCol})
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView3.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DateCol, Me.TransNoCol, Me.FrGodCol, Me.ToGodCol, Me.ItemCodeCol2, Me.ItemNameCol2, Me.QtyCol2, Me.QtyUnitCol2, Me.RemarksCol, Me.TransIDCol})
        Me.DataGridView3.AllowUserToAddRows = False
        Me.DataGridView3.AllowUserToDeleteRows = False
        Me.ItemMasterBindingSource.DataMember = "ItemMaster"
        Me.ItemMasterBindingSource.DataSource = Me.EasyaccountDataSet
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
        Me.GodownNameCol.Name = "GodownNameCol"
        Me.GodownNameCol.HeaderText = "Godown Name"
        Me.GodownNameCol.DataPropertyName = "GodownName"
        Me.PlaceCol.Name = "PlaceCol"
        Me.PlaceCol.HeaderText = "Place"
        Me.PlaceCol.DataPropertyName = "Place"
        Me.StreetCol.Name = "StreetCol"
        Me.StreetCol.HeaderText = "Street"
        Me.StreetCol.DataPropertyName = "Street"
        Me.AreaCol.Name = "AreaCol"
        Me.AreaCol.HeaderText = "Area"
        Me.AreaCol.DataPropertyName = "Area"
        Me.PincodeCol.Name = "PincodeCol"
        Me.PincodeCol.HeaderText = "Pincode"
        Me.PincodeCol.DataPropertyName = "Pincode"
        Me.GodownIDCol.Name = "GodownIDCol"
        Me.GodownIDCol.HeaderText = "GodownID"
        Me.GodownIDCol.DataPropertyName = "GodownID"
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
        Me.MainUnitCol.Name = "MainUnitCol"
        Me.MainUnitCol.HeaderText = "mainunit"
        Me.InnerUnitCol.Name = "InnerUnitCol"
        Me.InnerUnitCol.HeaderText = "innerunit"
        Me.UnitNosCol.Name = "UnitNosCol"
        Me.UnitNosCol.HeaderText = "unitnos"
        Me.DecPlaceCol.Name = "DecPlaceCol"
        Me.DecPlaceCol.HeaderText = "DecPlace"
        Me.UnitTypeCol.Name = "UnitTypeCol"
        Me.UnitTypeCol.HeaderText = "UnitType"
        Me.ItemIDCol.Name = "ItemIDCol"
        Me.ItemIDCol.HeaderText = "ItemID"
        Me.DateCol.Name = "DateCol"
        Me.DateCol.HeaderText = "Date"
        Me.TransNoCol.Name = "TransNoCol"
        Me.TransNoCol.HeaderText = "Trans No"
        Me.FrGodCol.Name = "FrGodCol"
        Me.FrGodCol.HeaderText = "Fr God"
        Me.ToGodCol.Name = "ToGodCol"
        Me.ToGodCol.HeaderText = "To God"
        Me.ItemCodeCol2.Name = "ItemCodeCol2"
        Me.ItemCodeCol2.HeaderText = "Item Code"
        Me.ItemNameCol2.Name = "ItemNameCol2"
        Me.ItemNameCol2.HeaderText = "Item Name"
        Me.QtyCol2.Name = "QtyCol2"
        Me.QtyCol2.HeaderText = "Qty"
        Me.QtyUnitCol2.Name = "QtyUnitCol2"
        Me.QtyUnitCol2.HeaderText = "Qty Unit"
        Me.RemarksCol.Name = "RemarksCol"
        Me.RemarksCol.HeaderText = "Remarks"
        Me.TransIDCol.Name = "TransIDCol"
        Me.TransIDCol.HeaderText = "TransID"
        Me.TextBox1.Multiline = True
        Me.TextBox1.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.DGVItemMaster.Name = "DGVItemMaster"
        Me.DGVItemMaster.Location = New System.Drawing.Point(430, 55)
        Me.DGVItemMaster.Size = New System.Drawing.Size(410, 200)
        Me.DGVItemMaster.Visible = False
        Me.DGVGodownMast.Name = "DGVGodownMast"
        Me.DGVGodownMast.Location = New System.Drawing.Point(430, 55)
        Me.DGVGodownMast.Size = New System.Drawing.Size(410, 200)
        Me.DGVGodownMast.Visible = False
        Me.LabelControl29.Name = "LabelControl29"
        Me.LabelControl29.Location = New System.Drawing.Point(640, 188)
        Me.LabelControl29.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl30.Name = "LabelControl30"
        Me.LabelControl30.Location = New System.Drawing.Point(430, 188)
        Me.LabelControl30.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl30.Text = "Current Stock :"
        Me.LabelControl12.Name = "LabelControl12"
        Me.LabelControl13.Name = "LabelControl13"
        Me.GroupControl6.Name = "GroupControl6"
        Me.GroupControl6.Location = New System.Drawing.Point(10, 55)
        Me.GroupControl6.Size = New System.Drawing.Size(840, 55)
        Me.GroupControl6.Visible = False
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Location = New System.Drawing.Point(10, 447)
        Me.GroupControl1.Size = New System.Drawing.Size(840, 40)
        Me.GroupControl3.Name = "GroupControl3"
        Me.GroupControl3.Location = New System.Drawing.Point(10, 493)
        Me.GroupControl3.Size = New System.Drawing.Size(840, 40)
        Me.GroupControl2.Name = "GroupControl2"
        Me.GroupControl2.Location = New System.Drawing.Point(10, 539)
        Me.GroupControl2.Size = New System.Drawing.Size(840, 40)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.Location = New System.Drawing.Point(10, 241)
        Me.DataGridView1.Size = New System.Drawing.Size(840, 200)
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
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Location = New System.Drawing.Point(10, 84)
        Me.LabelControl1.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl1.Text = "From Godown"
        Me.TextEdit4.Name = "TextEdit4"
        Me.TextEdit4.Location = New System.Drawing.Point(220, 107)
        Me.TextEdit4.Size = New System.Drawing.Size(200, 20)
        Me.TextEdit3.Name = "TextEdit3"
        Me.TextEdit3.Location = New System.Drawing.Point(220, 133)
        Me.TextEdit3.Size = New System.Drawing.Size(200, 20)
        Me.TextEdit2.Name = "TextEdit2"
        Me.TextEdit2.Location = New System.Drawing.Point(220, 159)
        Me.TextEdit2.Size = New System.Drawing.Size(200, 20)
        Me.TextEdit1.Name = "TextEdit1"
        Me.TextEdit1.Location = New System.Drawing.Point(220, 81)
        Me.TextEdit1.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Location = New System.Drawing.Point(430, 136)
        Me.LabelControl5.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl5.Text = "Area"
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Location = New System.Drawing.Point(10, 136)
        Me.LabelControl4.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl4.Text = "Area"
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Location = New System.Drawing.Point(430, 110)
        Me.LabelControl3.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl3.Text = "Place"
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Location = New System.Drawing.Point(10, 162)
        Me.LabelControl6.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl6.Text = "Street"
        Me.TextEdit5.Name = "TextEdit5"
        Me.TextEdit5.Location = New System.Drawing.Point(640, 107)
        Me.TextEdit5.Size = New System.Drawing.Size(200, 20)
        Me.TextEdit6.Name = "TextEdit6"
        Me.TextEdit6.Location = New System.Drawing.Point(640, 133)
        Me.TextEdit6.Size = New System.Drawing.Size(200, 20)
        Me.TextEdit7.Name = "TextEdit7"
        Me.TextEdit7.Location = New System.Drawing.Point(640, 159)
        Me.TextEdit7.Size = New System.Drawing.Size(200, 20)
        Me.TextEdit8.Name = "TextEdit8"
        Me.TextEdit8.Location = New System.Drawing.Point(640, 81)
        Me.TextEdit8.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Location = New System.Drawing.Point(10, 110)
        Me.LabelControl2.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl2.Text = "Place"
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Location = New System.Drawing.Point(430, 162)
        Me.LabelControl7.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl7.Text = "Street"
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Location = New System.Drawing.Point(10, 188)
        Me.LabelControl8.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl8.Text = "Remarks"
        Me.LabelControl9.Name = "LabelControl9"
        Me.LabelControl9.Location = New System.Drawing.Point(430, 84)
        Me.LabelControl9.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl9.Text = "To Godown"
        Me.TextEdit9.Name = "TextEdit9"
        Me.TextEdit9.Location = New System.Drawing.Point(220, 185)
        Me.TextEdit9.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl11.Name = "LabelControl11"
        Me.LabelControl11.Location = New System.Drawing.Point(430, 58)
        Me.LabelControl11.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl11.Text = "Transfer No"
        Me.LabelControl10.Name = "LabelControl10"
        Me.LabelControl10.Location = New System.Drawing.Point(10, 58)
        Me.LabelControl10.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl10.Text = "Date"
        Me.DateEdit1.Name = "DateEdit1"
        Me.DateEdit1.Location = New System.Drawing.Point(220, 55)
        Me.DateEdit1.Size = New System.Drawing.Size(200, 20)
        Me.TextEdit10.Name = "TextEdit10"
        Me.TextEdit10.Location = New System.Drawing.Point(640, 55)
        Me.TextEdit10.Size = New System.Drawing.Size(200, 20)
        Me.ComboBoxEdit1.Name = "ComboBoxEdit1"
        Me.ComboBoxEdit1.Location = New System.Drawing.Point(10, 55)
        Me.ComboBoxEdit1.Size = New System.Drawing.Size(200, 20)
        Me.ComboBoxEdit1.Visible = False
        Me.TextEdit13.Name = "TextEdit13"
        Me.TextEdit13.Location = New System.Drawing.Point(220, 55)
        Me.TextEdit13.Size = New System.Drawing.Size(200, 20)
        Me.TextEdit13.Visible = False
        Me.TextEdit12.Name = "TextEdit12"
        Me.TextEdit12.Location = New System.Drawing.Point(430, 55)
        Me.TextEdit12.Size = New System.Drawing.Size(200, 20)
        Me.TextEdit12.Visible = False
        Me.TextEdit11.Name = "TextEdit11"
        Me.TextEdit11.Location = New System.Drawing.Point(640, 55)
        Me.TextEdit11.Size = New System.Drawing.Size(200, 20)
        Me.TextEdit11.Visible = False
        Me.GroupControl7.Name = "GroupControl7"
        Me.GroupControl7.Location = New System.Drawing.Point(10, 55)
        Me.GroupControl7.Size = New System.Drawing.Size(840, 261)
        Me.GroupControl7.Visible = False
        Me.DateEdit4.Name = "DateEdit4"
        Me.DateEdit4.Location = New System.Drawing.Point(169, 18)
        Me.DateEdit4.Size = New System.Drawing.Size(86, 20)
        Me.DateEdit3.Name = "DateEdit3"
        Me.DateEdit3.Location = New System.Drawing.Point(54, 18)
        Me.DateEdit3.Size = New System.Drawing.Size(86, 20)
        Me.DataGridView3.Name = "DataGridView3"
        Me.DataGridView3.Location = New System.Drawing.Point(10, 55)
        Me.DataGridView3.Size = New System.Drawing.Size(820, 200)
        Me.SimpleButton3.Name = "SimpleButton3"
        Me.SimpleButton3.Location = New System.Drawing.Point(10, 25)
        Me.SimpleButton3.Size = New System.Drawing.Size(200, 23)
        Me.SimpleButton3.Text = "Close"
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Location = New System.Drawing.Point(220, 25)
        Me.TextBox1.Size = New System.Drawing.Size(200, 20)
        Me.Controls.Add(Me.DGVItemMaster)
        Me.Controls.Add(Me.DGVGodownMast)
        Me.Controls.Add(Me.GroupControl6)
        Me.Controls.Add(Me.GroupControl5)
        Me.Controls.Add(Me.ComboBoxEdit1)
        Me.Controls.Add(Me.TextEdit13)
        Me.Controls.Add(Me.TextEdit12)
        Me.Controls.Add(Me.TextEdit11)
        Me.Controls.Add(Me.GroupControl7)
        Me.Controls.Add(Me.LabelControl29)
        Me.Controls.Add(Me.LabelControl30)
        Me.Controls.Add(Me.GroupControl1)
        Me.Controls.Add(Me.GroupControl3)
        Me.Controls.Add(Me.GroupControl2)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.LabelControl1)
        Me.Controls.Add(Me.TextEdit4)
        Me.Controls.Add(Me.TextEdit3)
        Me.Controls.Add(Me.TextEdit2)
        Me.Controls.Add(Me.TextEdit1)
        Me.Controls.Add(Me.LabelControl5)
        Me.Controls.Add(Me.LabelControl4)
        Me.Controls.Add(Me.LabelControl3)
        Me.Controls.Add(Me.LabelControl6)
        Me.Controls.Add(Me.TextEdit5)
        Me.Controls.Add(Me.TextEdit6)
        Me.Controls.Add(Me.TextEdit7)
        Me.Controls.Add(Me.TextEdit8)
        Me.Controls.Add(Me.LabelControl2)
        Me.Controls.Add(Me.LabelControl7)
        Me.Controls.Add(Me.LabelControl8)
        Me.Controls.Add(Me.LabelControl9)
        Me.Controls.Add(Me.TextEdit9)
        Me.Controls.Add(Me.LabelControl11)
        Me.Controls.Add(Me.LabelControl10)
        Me.Controls.Add(Me.DateEdit1)
        Me.Controls.Add(Me.TextEdit10)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.GroupControl6.Controls.Add(Me.SimpleButton3)
        Me.GroupControl6.Controls.Add(Me.TextBox1)
        Me.GroupControl5.Controls.Add(Me.SimpleButton2)
        Me.GroupControl5.Controls.Add(Me.SimpleButton1)
        Me.GroupControl7.Controls.Add(Me.DateEdit4)
        Me.GroupControl7.Controls.Add(Me.DateEdit3)
        Me.GroupControl7.Controls.Add(Me.DataGridView3)
        Me.GroupControl7.Controls.Add(Me.ToolStrip2)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.ClientSize = New System.Drawing.Size(880, 615)
        Me.Name = "GodownTransfer"
        Me.Text = "Godown Stock Transfer"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
End Class
