Partial Class JobCard
    Inherits DevExpress.XtraEditors.XtraForm

    Friend WithEvents TAPartyMastQuery As easyaccountDataSetTableAdapters.PartyMastQueryTableAdapter
    Friend WithEvents DGVPartyMastQuery As System.Windows.Forms.DataGridView
    Friend WithEvents ItemMasterBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents TAItemMaster As easyaccount.easyaccountDataSetTableAdapters.ItemMasterTableAdapter
    Friend WithEvents DGVItemMaster As System.Windows.Forms.DataGridView
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents GroupControl5 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents SimpleButton2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents LabelControl26 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TextEdit25 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents GodownMastBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents TAGodownMast As easyaccount.easyaccountDataSetTableAdapters.GodownMastTableAdapter
    Friend WithEvents ToolStripButton5 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ItemCodeCol1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ItemNameCol1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ItemIDCol1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LabelControl29 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl30 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents PopupContainerControl1 As DevExpress.XtraEditors.PopupContainerControl
    Friend WithEvents LabelControl13 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl12 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents GroupControl4 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents TextEdit16 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TextEdit15 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TextEdit17 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TextEdit21 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl16 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl8 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl14 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl17 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents GroupControl7 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents PopupContainerEdit2 As DevExpress.XtraEditors.PopupContainerEdit
    Friend WithEvents GroupControl8 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents SimpleButton3 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents DateEdit5 As DevExpress.XtraEditors.DateEdit
    Friend WithEvents DateEdit6 As DevExpress.XtraEditors.DateEdit
    Friend WithEvents DataGridView3 As System.Windows.Forms.DataGridView
    Friend WithEvents ToolStrip2 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButton6 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripLabel2 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripLabel3 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripButton11 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton7 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton12 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton9 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator10 As System.Windows.Forms.ToolStripSeparator

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.TAPartyMastQuery = New easyaccountDataSetTableAdapters.PartyMastQueryTableAdapter
        Me.DGVPartyMastQuery = New System.Windows.Forms.DataGridView
        Me.ItemMasterBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.TAItemMaster = New easyaccount.easyaccountDataSetTableAdapters.ItemMasterTableAdapter
        Me.DGVItemMaster = New System.Windows.Forms.DataGridView
        Me.Label3 = New System.Windows.Forms.Label
        Me.GroupControl5 = New DevExpress.XtraEditors.GroupControl
        Me.SimpleButton2 = New DevExpress.XtraEditors.SimpleButton
        Me.SimpleButton1 = New DevExpress.XtraEditors.SimpleButton
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton
        Me.LabelControl26 = New DevExpress.XtraEditors.LabelControl
        Me.TextEdit25 = New DevExpress.XtraEditors.TextEdit
        Me.GodownMastBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.TAGodownMast = New easyaccount.easyaccountDataSetTableAdapters.GodownMastTableAdapter
        Me.ToolStripButton5 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.ItemCodeCol1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ItemNameCol1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ItemIDCol1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.LabelControl29 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl30 = New DevExpress.XtraEditors.LabelControl
        Me.PopupContainerControl1 = New DevExpress.XtraEditors.PopupContainerControl
        Me.LabelControl13 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl12 = New DevExpress.XtraEditors.LabelControl
        Me.GroupControl4 = New DevExpress.XtraEditors.GroupControl
        Me.TextEdit16 = New DevExpress.XtraEditors.TextEdit
        Me.TextEdit15 = New DevExpress.XtraEditors.TextEdit
        Me.TextEdit17 = New DevExpress.XtraEditors.TextEdit
        Me.TextEdit21 = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl16 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl14 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl17 = New DevExpress.XtraEditors.LabelControl
        Me.GroupControl7 = New DevExpress.XtraEditors.GroupControl
        Me.PopupContainerEdit2 = New DevExpress.XtraEditors.PopupContainerEdit
        Me.GroupControl8 = New DevExpress.XtraEditors.GroupControl
        Me.SimpleButton3 = New DevExpress.XtraEditors.SimpleButton
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.DateEdit5 = New DevExpress.XtraEditors.DateEdit
        Me.DateEdit6 = New DevExpress.XtraEditors.DateEdit
        Me.DataGridView3 = New System.Windows.Forms.DataGridView
        Me.ToolStrip2 = New System.Windows.Forms.ToolStrip
        Me.ToolStripButton6 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripLabel2 = New System.Windows.Forms.ToolStripLabel
        Me.ToolStripLabel3 = New System.Windows.Forms.ToolStripLabel
        Me.ToolStripButton11 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton7 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton12 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton9 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl
        Me.GroupControl2 = New DevExpress.XtraEditors.GroupControl
        Me.DefaultLookAndFeel1 = New DevExpress.LookAndFeel.DefaultLookAndFeel(Me.components)
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl
        Me.TextEdit5 = New DevExpress.XtraEditors.TextEdit
        Me.TextEdit4 = New DevExpress.XtraEditors.TextEdit
        Me.TextEdit3 = New DevExpress.XtraEditors.TextEdit
        Me.DateEdit1 = New DevExpress.XtraEditors.DateEdit
        Me.TextEdit2 = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl
        Me.TextEdit6 = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl9 = New DevExpress.XtraEditors.LabelControl
        Me.TextEdit11 = New DevExpress.XtraEditors.TextEdit
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel
        Me.ComboBoxEdit1 = New DevExpress.XtraEditors.ComboBoxEdit
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.ComboBoxEdit3 = New DevExpress.XtraEditors.ComboBoxEdit
        Me.ComboBoxEdit2 = New DevExpress.XtraEditors.ComboBoxEdit
        Me.NewJobCardMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ViewJobCardMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DeleteDCMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.FindJobCardMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TextEdit19 = New DevExpress.XtraEditors.TextEdit
        Me.TextEdit18 = New DevExpress.XtraEditors.TextEdit
        Me.ComboBoxEdit4 = New DevExpress.XtraEditors.ComboBoxEdit
        Me.TextEdit20 = New DevExpress.XtraEditors.TextEdit
        Me.PartyMastQueryBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.EasyaccountDataSet = New easyaccount.easyaccountDataSet
        Me.ItemIDCol2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.OldItemIDCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ToolStripLabel4 = New System.Windows.Forms.ToolStripLabel
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton8 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton4 = New System.Windows.Forms.ToolStripButton
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.DGVRaw = New System.Windows.Forms.DataGridView
        Me.ComboBoxEdit6 = New DevExpress.XtraEditors.ComboBoxEdit
        Me.TextEdit10 = New DevExpress.XtraEditors.TextEdit
        Me.TextEdit22 = New DevExpress.XtraEditors.TextEdit
        Me.TextEdit23 = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl10 = New DevExpress.XtraEditors.LabelControl
        Me.ComboBoxEdit5 = New DevExpress.XtraEditors.ComboBoxEdit
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem
        Me.GroupControl6 = New DevExpress.XtraEditors.GroupControl
        Me.LabelControl20 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl19 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl18 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl11 = New DevExpress.XtraEditors.LabelControl
        Me.DGVSubOrder = New System.Windows.Forms.DataGridView
        Me.LabelControl21 = New DevExpress.XtraEditors.LabelControl
        Me.NameCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PlaceCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.StreetCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.AreaCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PincodeCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PartyIDCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.LedgerIDCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Label1 = New System.Windows.Forms.Label
        Me.LabelControl15 = New DevExpress.XtraEditors.LabelControl
        Me.OrderNoCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.OrderDateCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CustomerNameCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.RawItemCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.FinishItemCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.QtyCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.QtyUnitCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.JobCardIDCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TextEdit1 = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl22 = New DevExpress.XtraEditors.LabelControl
        Me.TextEdit7 = New DevExpress.XtraEditors.TextEdit
        Me.SlNoCol2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ItemCodeCol2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ItemNameCol2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.LotCol2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.QtyCol2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.QtyUnitCol2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.MainUnitCol2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.InnerUnitCol2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.UnitNosCol2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DecPlaceCol2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.UnitTypeCol2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.SuspendLayout()
        Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton6, Me.ToolStripSeparator6, Me.ToolStripLabel2, Me.ToolStripLabel3, Me.ToolStripButton11, Me.ToolStripSeparator7, Me.ToolStripButton7, Me.ToolStripSeparator8, Me.ToolStripButton12, Me.ToolStripSeparator9, Me.ToolStripButton9, Me.ToolStripSeparator10, Me.ToolStripLabel4, Me.ToolStripSeparator11, Me.ToolStripButton8})
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton1, Me.ToolStripButton5, Me.ToolStripSeparator5, Me.ToolStripSeparator1, Me.ToolStripLabel1, Me.ToolStripSeparator2, Me.ToolStripButton2, Me.ToolStripSeparator3, Me.ToolStripButton3, Me.ToolStripSeparator4, Me.ToolStripButton4})
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1})
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem})
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem2, Me.NewJobCardMenuItem, Me.ViewJobCardMenuItem, Me.DeleteDCMenuItem, Me.FindJobCardMenuItem, Me.ToolStripMenuItem1, Me.ExitToolStripMenuItem, Me.ToolStripMenuItem3})
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Text = "New Job Card"
        Me.ToolStripButton5.Name = "ToolStripButton5"
        Me.ToolStripButton5.Text = "Print"
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStrip2.Name = "ToolStrip2"
        Me.ToolStripButton6.Name = "ToolStripButton6"
        Me.ToolStripButton6.Text = "Show"
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripLabel2.Name = "ToolStripLabel2"
        Me.ToolStripLabel2.Text = "From"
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
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripButton9.Name = "ToolStripButton9"
        Me.ToolStripButton9.Text = "Save Text"
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Text = "File"
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Text = "Find"
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Text = "Delete"
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripButton3.Name = "ToolStripButton3"
        Me.ToolStripButton3.Text = "Exit"
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.NewJobCardMenuItem.Name = "NewJobCardMenuItem"
        Me.NewJobCardMenuItem.Text = "New Job Card"
        Me.ViewJobCardMenuItem.Name = "ViewJobCardMenuItem"
        Me.ViewJobCardMenuItem.Text = "View Job Card"
        Me.DeleteDCMenuItem.Name = "DeleteDCMenuItem"
        Me.DeleteDCMenuItem.Text = "Delete Job Card"
        Me.FindJobCardMenuItem.Name = "FindJobCardMenuItem"
        Me.FindJobCardMenuItem.Text = "Find Job Card"
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Text = "Exit"
        Me.ToolStripLabel4.Name = "ToolStripLabel4"
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripButton8.Name = "ToolStripButton8"
        Me.ToolStripButton8.Text = "Close"
        Me.ToolStripButton4.Name = "ToolStripButton4"
        Me.ToolStripButton4.Text = "View Job Cards"
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Text = "Ledger Master"
        Me.DGVPartyMastQuery.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.NameCol, Me.PlaceCol, Me.StreetCol, Me.AreaCol, Me.PincodeCol, Me.PartyIDCol, Me.LedgerIDCol})
        Me.DGVPartyMastQuery.AllowUserToAddRows = False
        Me.DGVPartyMastQuery.AllowUserToDeleteRows = False
        Me.DGVPartyMastQuery.AutoGenerateColumns = False
        Me.DGVPartyMastQuery.DataSource = Me.PartyMastQueryBindingSource
        Me.DGVItemMaster.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ItemCodeCol1, Me.ItemNameCol1, Me.ItemIDCol1})
        Me.DGVItemMaster.AllowUserToAddRows = False
        Me.DGVItemMaster.AllowUserToDeleteRows = False
        Me.DGVItemMaster.AutoGenerateColumns = False
        Me.DGVItemMaster.DataSource = Me.ItemMasterBindingSource
        Me.DataGridView3.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.OrderNoCol, Me.OrderDateCol, Me.CustomerNameCol, Me.RawItemCol, Me.FinishItemCol, Me.QtyCol, Me.QtyUnitCol, Me.JobCardIDCol})
        Me.DataGridView3.AllowUserToAddRows = False
        Me.DataGridView3.AllowUserToDeleteRows = False
        Me.DGVRaw.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.SlNoCol2, Me.ItemCodeCol2, Me.ItemNameCol2, Me.LotCol2, Me.QtyCol2, Me.QtyUnitCol2, Me.MainUnitCol2, Me.InnerUnitCol2, Me.UnitNosCol2, Me.DecPlaceCol2, Me.UnitTypeCol2, Me.ItemIDCol2, Me.OldItemIDCol})
        Me.DGVRaw.AllowUserToAddRows = False
        Me.DGVRaw.AllowUserToDeleteRows = False
        Me.DGVSubOrder.AllowUserToAddRows = False
        Me.DGVSubOrder.AllowUserToDeleteRows = False
        Me.ItemMasterBindingSource.DataMember = "ItemMaster"
        Me.ItemMasterBindingSource.DataSource = Me.EasyaccountDataSet
        Me.GodownMastBindingSource.DataMember = "GodownMast"
        Me.GodownMastBindingSource.DataSource = Me.EasyaccountDataSet
        Me.PartyMastQueryBindingSource.DataMember = "PartyMastQuery"
        Me.PartyMastQueryBindingSource.DataSource = Me.EasyaccountDataSet
        Me.ItemCodeCol1.Name = "ItemCodeCol1"
        Me.ItemCodeCol1.HeaderText = "Item Code"
        Me.ItemCodeCol1.DataPropertyName = "ItemCode"
        Me.ItemNameCol1.Name = "ItemNameCol1"
        Me.ItemNameCol1.HeaderText = "Item Name"
        Me.ItemNameCol1.DataPropertyName = "ItemName"
        Me.ItemIDCol1.Name = "ItemIDCol1"
        Me.ItemIDCol1.HeaderText = "ItemID"
        Me.ItemIDCol1.DataPropertyName = "ItemID"
        Me.ItemIDCol2.Name = "ItemIDCol2"
        Me.ItemIDCol2.HeaderText = "ItemID"
        Me.OldItemIDCol.Name = "OldItemIDCol"
        Me.OldItemIDCol.HeaderText = "OldItemID"
        Me.NameCol.Name = "NameCol"
        Me.NameCol.HeaderText = "Customer Name"
        Me.NameCol.DataPropertyName = "Name"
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
        Me.PartyIDCol.Name = "PartyIDCol"
        Me.PartyIDCol.HeaderText = "PartyID"
        Me.PartyIDCol.DataPropertyName = "PartyID"
        Me.LedgerIDCol.Name = "LedgerIDCol"
        Me.LedgerIDCol.HeaderText = "LedgerID"
        Me.LedgerIDCol.DataPropertyName = "LedgerID"
        Me.OrderNoCol.Name = "OrderNoCol"
        Me.OrderNoCol.HeaderText = "Order No"
        Me.OrderDateCol.Name = "OrderDateCol"
        Me.OrderDateCol.HeaderText = "Order Date"
        Me.CustomerNameCol.Name = "CustomerNameCol"
        Me.CustomerNameCol.HeaderText = "CustomerName"
        Me.RawItemCol.Name = "RawItemCol"
        Me.RawItemCol.HeaderText = "Raw Item"
        Me.FinishItemCol.Name = "FinishItemCol"
        Me.FinishItemCol.HeaderText = "Finish Item"
        Me.QtyCol.Name = "QtyCol"
        Me.QtyCol.HeaderText = "Quantity"
        Me.QtyUnitCol.Name = "QtyUnitCol"
        Me.QtyUnitCol.HeaderText = "Unit"
        Me.JobCardIDCol.Name = "JobCardIDCol"
        Me.JobCardIDCol.HeaderText = "Job Card ID"
        Me.SlNoCol2.Name = "SlNoCol2"
        Me.SlNoCol2.HeaderText = "Sl No"
        Me.ItemCodeCol2.Name = "ItemCodeCol2"
        Me.ItemCodeCol2.HeaderText = "Item Code"
        Me.ItemNameCol2.Name = "ItemNameCol2"
        Me.ItemNameCol2.HeaderText = "Item Name"
        Me.LotCol2.Name = "LotCol2"
        Me.LotCol2.HeaderText = "Lot"
        Me.QtyCol2.Name = "QtyCol2"
        Me.QtyCol2.HeaderText = "Qty"
        Me.QtyUnitCol2.Name = "QtyUnitCol2"
        Me.QtyUnitCol2.HeaderText = "Qty Unit"
        Me.MainUnitCol2.Name = "MainUnitCol2"
        Me.MainUnitCol2.HeaderText = "Main Unit"
        Me.InnerUnitCol2.Name = "InnerUnitCol2"
        Me.InnerUnitCol2.HeaderText = "Inner Unit"
        Me.UnitNosCol2.Name = "UnitNosCol2"
        Me.UnitNosCol2.HeaderText = "Unit Nos"
        Me.DecPlaceCol2.Name = "DecPlaceCol2"
        Me.DecPlaceCol2.HeaderText = "Dec Place"
        Me.UnitTypeCol2.Name = "UnitTypeCol2"
        Me.UnitTypeCol2.HeaderText = "Unit Type"
        Me.TextBox1.Multiline = True
        Me.TextBox1.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.DGVPartyMastQuery.Name = "DGVPartyMastQuery"
        Me.DGVPartyMastQuery.Location = New System.Drawing.Point(430, 55)
        Me.DGVPartyMastQuery.Size = New System.Drawing.Size(410, 200)
        Me.DGVPartyMastQuery.Visible = False
        Me.DGVItemMaster.Name = "DGVItemMaster"
        Me.DGVItemMaster.Location = New System.Drawing.Point(430, 55)
        Me.DGVItemMaster.Size = New System.Drawing.Size(410, 200)
        Me.DGVItemMaster.Visible = False
        Me.Label3.Name = "Label3"
        Me.Label3.Location = New System.Drawing.Point(220, 58)
        Me.Label3.Size = New System.Drawing.Size(200, 20)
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
        Me.LabelControl26.Name = "LabelControl26"
        Me.TextEdit25.Name = "TextEdit25"
        Me.TextEdit25.Location = New System.Drawing.Point(220, 237)
        Me.TextEdit25.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl29.Name = "LabelControl29"
        Me.LabelControl29.Location = New System.Drawing.Point(220, 318)
        Me.LabelControl29.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl30.Name = "LabelControl30"
        Me.LabelControl30.Location = New System.Drawing.Point(10, 318)
        Me.LabelControl30.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl30.Text = "Current Stock :"
        Me.PopupContainerControl1.Name = "PopupContainerControl1"
        Me.PopupContainerControl1.Location = New System.Drawing.Point(10, 809)
        Me.PopupContainerControl1.Size = New System.Drawing.Size(840, 40)
        Me.LabelControl13.Name = "LabelControl13"
        Me.LabelControl13.Location = New System.Drawing.Point(430, 318)
        Me.LabelControl13.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl13.Text = "Find by Customer"
        Me.LabelControl12.Name = "LabelControl12"
        Me.LabelControl12.Location = New System.Drawing.Point(10, 344)
        Me.LabelControl12.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl12.Text = "Job Card No"
        Me.GroupControl4.Name = "GroupControl4"
        Me.GroupControl4.Location = New System.Drawing.Point(10, 55)
        Me.GroupControl4.Size = New System.Drawing.Size(840, 86)
        Me.GroupControl4.Visible = False
        Me.TextEdit16.Name = "TextEdit16"
        Me.TextEdit16.Location = New System.Drawing.Point(640, 237)
        Me.TextEdit16.Size = New System.Drawing.Size(200, 20)
        Me.TextEdit15.Name = "TextEdit15"
        Me.TextEdit15.Location = New System.Drawing.Point(220, 263)
        Me.TextEdit15.Size = New System.Drawing.Size(200, 20)
        Me.TextEdit17.Name = "TextEdit17"
        Me.TextEdit17.Location = New System.Drawing.Point(640, 263)
        Me.TextEdit17.Size = New System.Drawing.Size(200, 20)
        Me.TextEdit21.Name = "TextEdit21"
        Me.TextEdit21.Location = New System.Drawing.Point(220, 289)
        Me.TextEdit21.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl16.Name = "LabelControl16"
        Me.LabelControl16.Location = New System.Drawing.Point(430, 266)
        Me.LabelControl16.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl16.Text = "Pay Terms"
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Location = New System.Drawing.Point(430, 240)
        Me.LabelControl8.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl8.Text = "Destination"
        Me.LabelControl14.Name = "LabelControl14"
        Me.LabelControl14.Location = New System.Drawing.Point(430, 292)
        Me.LabelControl14.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl14.Text = "Prepared By"
        Me.LabelControl17.Name = "LabelControl17"
        Me.LabelControl17.Location = New System.Drawing.Point(10, 292)
        Me.LabelControl17.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl17.Text = "Delivery"
        Me.GroupControl7.Name = "GroupControl7"
        Me.GroupControl7.Location = New System.Drawing.Point(10, 55)
        Me.GroupControl7.Size = New System.Drawing.Size(840, 261)
        Me.GroupControl7.Visible = False
        Me.PopupContainerEdit2.Name = "PopupContainerEdit2"
        Me.PopupContainerEdit2.Location = New System.Drawing.Point(640, 55)
        Me.PopupContainerEdit2.Size = New System.Drawing.Size(200, 20)
        Me.GroupControl8.Name = "GroupControl8"
        Me.GroupControl8.Location = New System.Drawing.Point(10, 25)
        Me.GroupControl8.Size = New System.Drawing.Size(820, 55)
        Me.SimpleButton3.Name = "SimpleButton3"
        Me.SimpleButton3.Location = New System.Drawing.Point(10, 25)
        Me.SimpleButton3.Size = New System.Drawing.Size(200, 23)
        Me.SimpleButton3.Text = "Close"
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Location = New System.Drawing.Point(220, 25)
        Me.TextBox1.Size = New System.Drawing.Size(200, 20)
        Me.DateEdit5.Name = "DateEdit5"
        Me.DateEdit5.Location = New System.Drawing.Point(112, 18)
        Me.DateEdit5.Size = New System.Drawing.Size(86, 20)
        Me.DateEdit6.Name = "DateEdit6"
        Me.DateEdit6.Location = New System.Drawing.Point(227, 18)
        Me.DateEdit6.Size = New System.Drawing.Size(86, 20)
        Me.DataGridView3.Name = "DataGridView3"
        Me.DataGridView3.Location = New System.Drawing.Point(10, 55)
        Me.DataGridView3.Size = New System.Drawing.Size(820, 200)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Location = New System.Drawing.Point(10, 855)
        Me.GroupControl1.Size = New System.Drawing.Size(840, 40)
        Me.GroupControl2.Name = "GroupControl2"
        Me.GroupControl2.Location = New System.Drawing.Point(10, 901)
        Me.GroupControl2.Size = New System.Drawing.Size(840, 40)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Location = New System.Drawing.Point(10, 84)
        Me.LabelControl4.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl4.Text = "Date"
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Location = New System.Drawing.Point(10, 110)
        Me.LabelControl3.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl3.Text = "Customer Name"
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Location = New System.Drawing.Point(430, 110)
        Me.LabelControl2.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl2.Text = "Place"
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Location = New System.Drawing.Point(10, 58)
        Me.LabelControl1.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl1.Text = "Job Card No"
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Location = New System.Drawing.Point(10, 136)
        Me.LabelControl6.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl6.Text = "Area"
        Me.TextEdit5.Name = "TextEdit5"
        Me.TextEdit5.Location = New System.Drawing.Point(640, 107)
        Me.TextEdit5.Size = New System.Drawing.Size(200, 20)
        Me.TextEdit4.Name = "TextEdit4"
        Me.TextEdit4.Location = New System.Drawing.Point(220, 133)
        Me.TextEdit4.Size = New System.Drawing.Size(200, 20)
        Me.TextEdit3.Name = "TextEdit3"
        Me.TextEdit3.Location = New System.Drawing.Point(640, 133)
        Me.TextEdit3.Size = New System.Drawing.Size(200, 20)
        Me.DateEdit1.Name = "DateEdit1"
        Me.DateEdit1.Location = New System.Drawing.Point(220, 81)
        Me.DateEdit1.Size = New System.Drawing.Size(200, 20)
        Me.TextEdit2.Name = "TextEdit2"
        Me.TextEdit2.Location = New System.Drawing.Point(220, 107)
        Me.TextEdit2.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Location = New System.Drawing.Point(430, 136)
        Me.LabelControl5.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl5.Text = "Street"
        Me.TextEdit6.Name = "TextEdit6"
        Me.TextEdit6.Location = New System.Drawing.Point(220, 159)
        Me.TextEdit6.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Location = New System.Drawing.Point(10, 162)
        Me.LabelControl7.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl7.Text = "Pincode"
        Me.LabelControl9.Name = "LabelControl9"
        Me.LabelControl9.Location = New System.Drawing.Point(10, 240)
        Me.LabelControl9.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl9.Text = "Packing Details"
        Me.TextEdit11.Name = "TextEdit11"
        Me.TextEdit11.Location = New System.Drawing.Point(640, 289)
        Me.TextEdit11.Size = New System.Drawing.Size(200, 20)
        Me.ComboBoxEdit1.Name = "ComboBoxEdit1"
        Me.ComboBoxEdit1.Location = New System.Drawing.Point(430, 55)
        Me.ComboBoxEdit1.Size = New System.Drawing.Size(200, 20)
        Me.ComboBoxEdit3.Name = "ComboBoxEdit3"
        Me.ComboBoxEdit3.Location = New System.Drawing.Point(220, 341)
        Me.ComboBoxEdit3.Size = New System.Drawing.Size(200, 20)
        Me.ComboBoxEdit2.Name = "ComboBoxEdit2"
        Me.ComboBoxEdit2.Location = New System.Drawing.Point(640, 315)
        Me.ComboBoxEdit2.Size = New System.Drawing.Size(200, 20)
        Me.TextEdit19.Name = "TextEdit19"
        Me.TextEdit19.Location = New System.Drawing.Point(220, 185)
        Me.TextEdit19.Size = New System.Drawing.Size(200, 20)
        Me.TextEdit18.Name = "TextEdit18"
        Me.TextEdit18.Location = New System.Drawing.Point(640, 185)
        Me.TextEdit18.Size = New System.Drawing.Size(200, 20)
        Me.ComboBoxEdit4.Name = "ComboBoxEdit4"
        Me.ComboBoxEdit4.Location = New System.Drawing.Point(430, 211)
        Me.ComboBoxEdit4.Size = New System.Drawing.Size(200, 20)
        Me.TextEdit20.Name = "TextEdit20"
        Me.TextEdit20.Location = New System.Drawing.Point(220, 211)
        Me.TextEdit20.Size = New System.Drawing.Size(200, 20)
        Me.DGVRaw.Name = "DGVRaw"
        Me.DGVRaw.Location = New System.Drawing.Point(10, 397)
        Me.DGVRaw.Size = New System.Drawing.Size(840, 200)
        Me.ComboBoxEdit6.Name = "ComboBoxEdit6"
        Me.ComboBoxEdit6.Location = New System.Drawing.Point(10, 55)
        Me.ComboBoxEdit6.Size = New System.Drawing.Size(200, 20)
        Me.ComboBoxEdit6.Visible = False
        Me.TextEdit10.Name = "TextEdit10"
        Me.TextEdit10.Location = New System.Drawing.Point(220, 55)
        Me.TextEdit10.Size = New System.Drawing.Size(200, 20)
        Me.TextEdit10.Visible = False
        Me.TextEdit22.Name = "TextEdit22"
        Me.TextEdit22.Location = New System.Drawing.Point(430, 55)
        Me.TextEdit22.Size = New System.Drawing.Size(200, 20)
        Me.TextEdit22.Visible = False
        Me.TextEdit23.Name = "TextEdit23"
        Me.TextEdit23.Location = New System.Drawing.Point(640, 55)
        Me.TextEdit23.Size = New System.Drawing.Size(200, 20)
        Me.TextEdit23.Visible = False
        Me.LabelControl10.Name = "LabelControl10"
        Me.LabelControl10.Location = New System.Drawing.Point(430, 162)
        Me.LabelControl10.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl10.Text = "Process"
        Me.ComboBoxEdit5.Name = "ComboBoxEdit5"
        Me.ComboBoxEdit5.Location = New System.Drawing.Point(640, 159)
        Me.ComboBoxEdit5.Size = New System.Drawing.Size(200, 20)
        Me.GroupControl6.Name = "GroupControl6"
        Me.GroupControl6.Location = New System.Drawing.Point(10, 947)
        Me.GroupControl6.Size = New System.Drawing.Size(840, 40)
        Me.LabelControl20.Name = "LabelControl20"
        Me.LabelControl20.Location = New System.Drawing.Point(10, 188)
        Me.LabelControl20.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl20.Text = "Item Name"
        Me.LabelControl19.Name = "LabelControl19"
        Me.LabelControl19.Location = New System.Drawing.Point(430, 188)
        Me.LabelControl19.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl19.Text = "Item Code"
        Me.LabelControl18.Name = "LabelControl18"
        Me.LabelControl18.Location = New System.Drawing.Point(10, 214)
        Me.LabelControl18.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl18.Text = "Quantity"
        Me.LabelControl11.Name = "LabelControl11"
        Me.LabelControl11.Location = New System.Drawing.Point(430, 84)
        Me.LabelControl11.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl11.Text = "Party Ref No"
        Me.DGVSubOrder.Name = "DGVSubOrder"
        Me.DGVSubOrder.Location = New System.Drawing.Point(10, 603)
        Me.DGVSubOrder.Size = New System.Drawing.Size(840, 200)
        Me.LabelControl21.Name = "LabelControl21"
        Me.Label1.Name = "Label1"
        Me.LabelControl15.Name = "LabelControl15"
        Me.LabelControl15.Location = New System.Drawing.Point(10, 266)
        Me.LabelControl15.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl15.Text = "Remarks"
        Me.TextEdit1.Name = "TextEdit1"
        Me.TextEdit1.Location = New System.Drawing.Point(640, 81)
        Me.TextEdit1.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl22.Name = "LabelControl22"
        Me.TextEdit7.Name = "TextEdit7"
        Me.TextEdit7.Location = New System.Drawing.Point(10, 81)
        Me.TextEdit7.Size = New System.Drawing.Size(200, 20)
        Me.TextEdit7.Visible = False
        Me.Controls.Add(Me.DGVPartyMastQuery)
        Me.Controls.Add(Me.DGVItemMaster)
        Me.Controls.Add(Me.GroupControl5)
        Me.Controls.Add(Me.GroupControl4)
        Me.Controls.Add(Me.GroupControl7)
        Me.Controls.Add(Me.ComboBoxEdit6)
        Me.Controls.Add(Me.TextEdit10)
        Me.Controls.Add(Me.TextEdit22)
        Me.Controls.Add(Me.TextEdit23)
        Me.Controls.Add(Me.TextEdit7)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.TextEdit25)
        Me.Controls.Add(Me.LabelControl29)
        Me.Controls.Add(Me.LabelControl30)
        Me.Controls.Add(Me.PopupContainerControl1)
        Me.Controls.Add(Me.LabelControl13)
        Me.Controls.Add(Me.LabelControl12)
        Me.Controls.Add(Me.TextEdit16)
        Me.Controls.Add(Me.TextEdit15)
        Me.Controls.Add(Me.TextEdit17)
        Me.Controls.Add(Me.TextEdit21)
        Me.Controls.Add(Me.LabelControl16)
        Me.Controls.Add(Me.LabelControl8)
        Me.Controls.Add(Me.LabelControl14)
        Me.Controls.Add(Me.LabelControl17)
        Me.Controls.Add(Me.PopupContainerEdit2)
        Me.Controls.Add(Me.GroupControl1)
        Me.Controls.Add(Me.GroupControl2)
        Me.Controls.Add(Me.LabelControl4)
        Me.Controls.Add(Me.LabelControl3)
        Me.Controls.Add(Me.LabelControl2)
        Me.Controls.Add(Me.LabelControl1)
        Me.Controls.Add(Me.LabelControl6)
        Me.Controls.Add(Me.TextEdit5)
        Me.Controls.Add(Me.TextEdit4)
        Me.Controls.Add(Me.TextEdit3)
        Me.Controls.Add(Me.DateEdit1)
        Me.Controls.Add(Me.TextEdit2)
        Me.Controls.Add(Me.LabelControl5)
        Me.Controls.Add(Me.TextEdit6)
        Me.Controls.Add(Me.LabelControl7)
        Me.Controls.Add(Me.LabelControl9)
        Me.Controls.Add(Me.TextEdit11)
        Me.Controls.Add(Me.ComboBoxEdit1)
        Me.Controls.Add(Me.ComboBoxEdit3)
        Me.Controls.Add(Me.ComboBoxEdit2)
        Me.Controls.Add(Me.TextEdit19)
        Me.Controls.Add(Me.TextEdit18)
        Me.Controls.Add(Me.ComboBoxEdit4)
        Me.Controls.Add(Me.TextEdit20)
        Me.Controls.Add(Me.DGVRaw)
        Me.Controls.Add(Me.LabelControl10)
        Me.Controls.Add(Me.ComboBoxEdit5)
        Me.Controls.Add(Me.GroupControl6)
        Me.Controls.Add(Me.LabelControl20)
        Me.Controls.Add(Me.LabelControl19)
        Me.Controls.Add(Me.LabelControl18)
        Me.Controls.Add(Me.LabelControl11)
        Me.Controls.Add(Me.DGVSubOrder)
        Me.Controls.Add(Me.LabelControl15)
        Me.Controls.Add(Me.TextEdit1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.GroupControl5.Controls.Add(Me.SimpleButton2)
        Me.GroupControl5.Controls.Add(Me.SimpleButton1)
        Me.GroupControl4.Controls.Add(Me.GroupControl8)
        Me.GroupControl7.Controls.Add(Me.DateEdit5)
        Me.GroupControl7.Controls.Add(Me.DateEdit6)
        Me.GroupControl7.Controls.Add(Me.DataGridView3)
        Me.GroupControl7.Controls.Add(Me.ToolStrip2)
        Me.GroupControl8.Controls.Add(Me.SimpleButton3)
        Me.GroupControl8.Controls.Add(Me.TextBox1)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.ClientSize = New System.Drawing.Size(880, 1023)
        Me.Name = "JobCard"
        Me.Text = "Job Card"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
End Class
