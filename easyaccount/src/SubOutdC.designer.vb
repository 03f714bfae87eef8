Partial Class SubOutDC
    Inherits DevExpress.XtraEditors.XtraForm

    Friend WithEvents TextEdit18 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents ComboBoxEdit4 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents TextEdit20 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents PartyMastQueryBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents EasyaccountDataSet As easyaccount.easyaccountDataSet
    Friend WithEvents TAPartyMastQuery As easyaccount.easyaccountDataSetTableAdapters.PartyMastQueryTableAdapter
    Friend WithEvents PartyMastQueryDataGridView As System.Windows.Forms.DataGridView
    Friend WithEvents DGVItemMaster As System.Windows.Forms.DataGridView
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents GroupControl5 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents SimpleButton2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents LabelControl27 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl26 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl25 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl24 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl23 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl22 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl21 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents DateEdit2 As DevExpress.XtraEditors.DateEdit
    Friend WithEvents TextEdit25 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TextEdit24 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents ComboBoxEdit5 As DevExpress.XtraEditors.ComboBoxEdit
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
    Friend WithEvents NameCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PlaceCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents StreetCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AreaCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PincodeCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PartyIDCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LedgerIDCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GroupControl4 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents TextEdit15 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl8 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents GroupControl7 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents PopupContainerEdit2 As DevExpress.XtraEditors.PopupContainerEdit
    Friend WithEvents GroupControl8 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents SimpleButton3 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents DateEdit5 As DevExpress.XtraEditors.DateEdit
    Friend WithEvents DateEdit6 As DevExpress.XtraEditors.DateEdit
    Friend WithEvents DataGridView3 As System.Windows.Forms.DataGridView
    Friend WithEvents ToolStrip2 As System.Windows.Forms.ToolStrip

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.TextEdit18 = New DevExpress.XtraEditors.TextEdit
        Me.ComboBoxEdit4 = New DevExpress.XtraEditors.ComboBoxEdit
        Me.TextEdit20 = New DevExpress.XtraEditors.TextEdit
        Me.PartyMastQueryBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.EasyaccountDataSet = New easyaccount.easyaccountDataSet
        Me.TAPartyMastQuery = New easyaccount.easyaccountDataSetTableAdapters.PartyMastQueryTableAdapter
        Me.PartyMastQueryDataGridView = New System.Windows.Forms.DataGridView
        Me.DGVItemMaster = New System.Windows.Forms.DataGridView
        Me.Label3 = New System.Windows.Forms.Label
        Me.GroupControl5 = New DevExpress.XtraEditors.GroupControl
        Me.SimpleButton2 = New DevExpress.XtraEditors.SimpleButton
        Me.SimpleButton1 = New DevExpress.XtraEditors.SimpleButton
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton
        Me.LabelControl27 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl26 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl25 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl24 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl23 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl22 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl21 = New DevExpress.XtraEditors.LabelControl
        Me.DateEdit2 = New DevExpress.XtraEditors.DateEdit
        Me.TextEdit25 = New DevExpress.XtraEditors.TextEdit
        Me.TextEdit24 = New DevExpress.XtraEditors.TextEdit
        Me.ComboBoxEdit5 = New DevExpress.XtraEditors.ComboBoxEdit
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
        Me.NameCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PlaceCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.StreetCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.AreaCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PincodeCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PartyIDCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.LedgerIDCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.GroupControl4 = New DevExpress.XtraEditors.GroupControl
        Me.TextEdit15 = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl
        Me.GroupControl7 = New DevExpress.XtraEditors.GroupControl
        Me.PopupContainerEdit2 = New DevExpress.XtraEditors.PopupContainerEdit
        Me.GroupControl8 = New DevExpress.XtraEditors.GroupControl
        Me.SimpleButton3 = New DevExpress.XtraEditors.SimpleButton
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.DateEdit5 = New DevExpress.XtraEditors.DateEdit
        Me.DateEdit6 = New DevExpress.XtraEditors.DateEdit
        Me.DataGridView3 = New System.Windows.Forms.DataGridView
        Me.ToolStrip2 = New System.Windows.Forms.ToolStrip
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl
        Me.GroupControl3 = New DevExpress.XtraEditors.GroupControl
        Me.GroupControl2 = New DevExpress.XtraEditors.GroupControl
        Me.DataGridView1 = New System.Windows.Forms.DataGridView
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
        Me.TextEdit9 = New DevExpress.XtraEditors.TextEdit
        Me.TextEdit8 = New DevExpress.XtraEditors.TextEdit
        Me.TextEdit7 = New DevExpress.XtraEditors.TextEdit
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
        Me.NewDCMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ViewDCMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DeleteDCMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.FindDCMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TextEdit19 = New DevExpress.XtraEditors.TextEdit
        Me.GodownMastBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.TAGodownMast = New easyaccount.easyaccountDataSet1TableAdapters.GodownMastTableAdapter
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
        Me.ToolStripLabel4 = New System.Windows.Forms.ToolStripLabel
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton8 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton4 = New System.Windows.Forms.ToolStripButton
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.DCDateCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DCNoCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.SupNameCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.IsDCUsedCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PurBillNoCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PurBillDateCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PurDCIDCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.EasyaccountDataSet1 = New easyaccount.easyaccountDataSet1
        Me.SubOrderFinishItemBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.TASubOrderFinishItem = New easyaccount.easyaccountDataSet1TableAdapters.SubOrderFinishItemTableAdapter
        Me.DGVSubOrderFinishItem = New System.Windows.Forms.DataGridView
        Me.SubOrderSubItemBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.TASubOrderSubItem = New easyaccount.easyaccountDataSet1TableAdapters.SubOrderSubItemTableAdapter
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem
        Me.GroupControl10 = New DevExpress.XtraEditors.GroupControl
        Me.TextEdit29 = New DevExpress.XtraEditors.TextEdit
        Me.DGVPurBillDetailDesc = New System.Windows.Forms.DataGridView
        Me.PurDescCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PurQtyCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PurBillAllDetailBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.TAPurBillAllDetail = New easyaccount.easyaccountDataSet1TableAdapters.PurBillAllDetailTableAdapter
        Me.GroupControl9 = New DevExpress.XtraEditors.GroupControl
        Me.TextEdit16 = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl10 = New DevExpress.XtraEditors.LabelControl
        Me.ComboBoxEdit6 = New DevExpress.XtraEditors.ComboBoxEdit
        Me.ComboBoxEdit9 = New DevExpress.XtraEditors.ComboBoxEdit
        Me.ComboBoxEdit10 = New DevExpress.XtraEditors.ComboBoxEdit
        Me.LabelControl11 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl20 = New DevExpress.XtraEditors.LabelControl
        Me.TextEdit17 = New DevExpress.XtraEditors.TextEdit
        Me.TextEdit21 = New DevExpress.XtraEditors.TextEdit
        Me.TextEdit22 = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl19 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl18 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl14 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl16 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl15 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl28 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl17 = New DevExpress.XtraEditors.LabelControl
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.GroupControl6 = New DevExpress.XtraEditors.GroupControl
        Me.CheckEdit1 = New DevExpress.XtraEditors.CheckEdit
        Me.DGVParty = New System.Windows.Forms.DataGridView
        Me.TextEdit1 = New DevExpress.XtraEditors.TextEdit
        Me.DGVAllItemMaster = New System.Windows.Forms.DataGridView
        Me.ItemMasterBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.TAItemMaster = New easyaccount.easyaccountDataSetTableAdapters.ItemMasterTableAdapter
        Me.ItemNameCol2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ItemCodeCol2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ItemIDCol2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.JobworkItemCol2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.JobWorkItemCodeCol2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.OrderNoCol2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.QtyCol2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.QtyUnitCol2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.OrderIDCol2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.OrderDateCol2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.JobWorkItemIDCol2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ProcessCol2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ComboBoxEdit7 = New DevExpress.XtraEditors.ComboBoxEdit
        Me.SlNoCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ItemCodeCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ItemNameCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.LotNoCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.QtyCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.QtyUnitCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.MainUnitCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.InnerUnitCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.UnitNosCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DecPlaceCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.UnitTypeCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ItemIDCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DescriptionCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.GodIDCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.GodNameCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.OldItemIDCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TextEdit10 = New DevExpress.XtraEditors.TextEdit
        Me.TextEdit12 = New DevExpress.XtraEditors.TextEdit
        Me.PartyNameCol1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ProcessCol1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PcsCol1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.QtyCol1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PartyIDCol1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.LedgerIDCol1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ComboBoxEdit21 = New DevExpress.XtraEditors.TextEdit
        Me.GodownMastDataGridView = New System.Windows.Forms.DataGridView
        Me.GodownNameCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.GodownIDCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.SuspendLayout()
        Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton6, Me.ToolStripSeparator6, Me.ToolStripLabel2, Me.ToolStripLabel3, Me.ToolStripButton11, Me.ToolStripSeparator7, Me.ToolStripButton7, Me.ToolStripSeparator8, Me.ToolStripButton12, Me.ToolStripSeparator9, Me.ToolStripButton9, Me.ToolStripSeparator10, Me.ToolStripLabel4, Me.ToolStripSeparator11, Me.ToolStripButton8})
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton1, Me.ToolStripButton5, Me.ToolStripSeparator5, Me.ToolStripSeparator1, Me.ToolStripLabel1, Me.ToolStripSeparator2, Me.ToolStripButton2, Me.ToolStripSeparator3, Me.ToolStripButton3, Me.ToolStripSeparator4, Me.ToolStripButton4})
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1})
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem})
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem2, Me.NewDCMenuItem, Me.ViewDCMenuItem, Me.DeleteDCMenuItem, Me.FindDCMenuItem, Me.ToolStripMenuItem1, Me.ExitToolStripMenuItem, Me.ToolStripMenuItem3})
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Text = "New DC"
        Me.ToolStripButton5.Name = "ToolStripButton5"
        Me.ToolStripButton5.Text = "Print"
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStrip2.Name = "ToolStrip2"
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
        Me.NewDCMenuItem.Name = "NewDCMenuItem"
        Me.NewDCMenuItem.Text = "New DC"
        Me.ViewDCMenuItem.Name = "ViewDCMenuItem"
        Me.ViewDCMenuItem.Text = "View DC"
        Me.DeleteDCMenuItem.Name = "DeleteDCMenuItem"
        Me.DeleteDCMenuItem.Text = "Delete DC"
        Me.FindDCMenuItem.Name = "FindDCMenuItem"
        Me.FindDCMenuItem.Text = "Find DC"
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Text = "Exit"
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
        Me.ToolStripLabel4.Name = "ToolStripLabel4"
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripButton8.Name = "ToolStripButton8"
        Me.ToolStripButton8.Text = "Close"
        Me.ToolStripButton4.Name = "ToolStripButton4"
        Me.ToolStripButton4.Text = "View DCs"
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Text = "Delete Row"
        Me.PartyMastQueryDataGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.NameCol, Me.PlaceCol, Me.StreetCol, Me.AreaCol, Me.PincodeCol, Me.PartyIDCol, Me.LedgerIDCol})
        Me.PartyMastQueryDataGridView.AllowUserToAddRows = False
        Me.PartyMastQueryDataGridView.AllowUserToDeleteRows = False
        Me.PartyMastQueryDataGridView.AutoGenerateColumns = False
        Me.PartyMastQueryDataGridView.DataSource = Me.PartyMastQueryBindingSource
        Me.DGVItemMaster.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ItemCodeCol1, Me.ItemNameCol1, Me.ItemIDCol1})
        Me.DGVItemMaster.AllowUserToAddRows = False
        Me.DGVItemMaster.AllowUserToDeleteRows = False
        Me.DGVItemMaster.AutoGenerateColumns = False
        Me.DGVItemMaster.DataSource = Me.ItemMasterBindingSource
        Me.DataGridView3.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DCDateCol, Me.DCNoCol, Me.SupNameCol, Me.IsDCUsedCol, Me.PurBillNoCol, Me.PurBillDateCol, Me.PurDCIDCol})
        Me.DataGridView3.AllowUserToAddRows = False
        Me.DataGridView3.AllowUserToDeleteRows = False
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.SlNoCol, Me.ItemCodeCol, Me.ItemNameCol, Me.LotNoCol, Me.QtyCol, Me.QtyUnitCol, Me.MainUnitCol, Me.InnerUnitCol, Me.UnitNosCol, Me.DecPlaceCol, Me.UnitTypeCol, Me.ItemIDCol, Me.DescriptionCol, Me.GodIDCol, Me.GodNameCol, Me.OldItemIDCol})
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DGVSubOrderFinishItem.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.JobworkItemCol2, Me.JobWorkItemCodeCol2, Me.OrderNoCol2, Me.QtyCol2, Me.QtyUnitCol2, Me.OrderIDCol2, Me.OrderDateCol2, Me.JobWorkItemIDCol2, Me.ProcessCol2})
        Me.DGVSubOrderFinishItem.AllowUserToAddRows = False
        Me.DGVSubOrderFinishItem.AllowUserToDeleteRows = False
        Me.DGVSubOrderFinishItem.AutoGenerateColumns = False
        Me.DGVSubOrderFinishItem.DataSource = Me.SubOrderFinishItemBindingSource
        Me.DGVPurBillDetailDesc.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.PurDescCol, Me.PurQtyCol})
        Me.DGVPurBillDetailDesc.AllowUserToAddRows = False
        Me.DGVPurBillDetailDesc.AllowUserToDeleteRows = False
        Me.DGVPurBillDetailDesc.AutoGenerateColumns = False
        Me.DGVPurBillDetailDesc.DataSource = Me.PurBillAllDetailBindingSource
        Me.DGVParty.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.PartyNameCol1, Me.ProcessCol1, Me.PcsCol1, Me.QtyCol1, Me.PartyIDCol1, Me.LedgerIDCol1})
        Me.DGVParty.AllowUserToAddRows = False
        Me.DGVParty.AllowUserToDeleteRows = False
        Me.DGVAllItemMaster.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ItemNameCol2, Me.ItemCodeCol2, Me.ItemIDCol2})
        Me.DGVAllItemMaster.AllowUserToAddRows = False
        Me.DGVAllItemMaster.AllowUserToDeleteRows = False
        Me.DGVAllItemMaster.AutoGenerateColumns = False
        Me.DGVAllItemMaster.DataSource = Me.ItemMasterBindingSource
        Me.GodownMastDataGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.GodownNameCol, Me.GodownIDCol})
        Me.GodownMastDataGridView.AllowUserToAddRows = False
        Me.GodownMastDataGridView.AllowUserToDeleteRows = False
        Me.GodownMastDataGridView.AutoGenerateColumns = False
        Me.GodownMastDataGridView.DataSource = Me.GodownMastBindingSource
        Me.PartyMastQueryBindingSource.DataMember = "PartyMastQuery"
        Me.PartyMastQueryBindingSource.DataSource = Me.EasyaccountDataSet
        Me.GodownMastBindingSource.DataMember = "GodownMast"
        Me.GodownMastBindingSource.DataSource = Me.EasyaccountDataSet1
        Me.SubOrderFinishItemBindingSource.DataMember = "SubOrderFinishItem"
        Me.SubOrderFinishItemBindingSource.DataSource = Me.EasyaccountDataSet1
        Me.SubOrderSubItemBindingSource.DataMember = "SubOrderSubItem"
        Me.SubOrderSubItemBindingSource.DataSource = Me.EasyaccountDataSet1
        Me.PurBillAllDetailBindingSource.DataMember = "PurBillAllDetail"
        Me.PurBillAllDetailBindingSource.DataSource = Me.EasyaccountDataSet1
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
        Me.DCDateCol.Name = "DCDateCol"
        Me.DCDateCol.HeaderText = "DC Date"
        Me.DCNoCol.Name = "DCNoCol"
        Me.DCNoCol.HeaderText = "DC No"
        Me.SupNameCol.Name = "SupNameCol"
        Me.SupNameCol.HeaderText = "Party Name"
        Me.IsDCUsedCol.Name = "IsDCUsedCol"
        Me.IsDCUsedCol.HeaderText = "DC Used"
        Me.PurBillNoCol.Name = "PurBillNoCol"
        Me.PurBillNoCol.HeaderText = "Bill No"
        Me.PurBillDateCol.Name = "PurBillDateCol"
        Me.PurBillDateCol.HeaderText = "Bill Date"
        Me.PurDCIDCol.Name = "PurDCIDCol"
        Me.PurDCIDCol.HeaderText = "DCID"
        Me.PurDescCol.Name = "PurDescCol"
        Me.PurDescCol.HeaderText = "Description"
        Me.PurDescCol.DataPropertyName = "Description"
        Me.PurQtyCol.Name = "PurQtyCol"
        Me.PurQtyCol.HeaderText = "Qty"
        Me.PurQtyCol.DataPropertyName = "Qty"
        Me.ItemNameCol2.Name = "ItemNameCol2"
        Me.ItemNameCol2.HeaderText = "Item Name"
        Me.ItemNameCol2.DataPropertyName = "ItemName"
        Me.ItemCodeCol2.Name = "ItemCodeCol2"
        Me.ItemCodeCol2.HeaderText = "Item Code"
        Me.ItemCodeCol2.DataPropertyName = "ItemCode"
        Me.ItemIDCol2.Name = "ItemIDCol2"
        Me.ItemIDCol2.HeaderText = "ItemID"
        Me.ItemIDCol2.DataPropertyName = "ItemID"
        Me.JobworkItemCol2.Name = "JobworkItemCol2"
        Me.JobworkItemCol2.HeaderText = "Jobwork Item"
        Me.JobworkItemCol2.DataPropertyName = "ItemName"
        Me.JobWorkItemCodeCol2.Name = "JobWorkItemCodeCol2"
        Me.JobWorkItemCodeCol2.HeaderText = "Job Work Item Code"
        Me.JobWorkItemCodeCol2.DataPropertyName = "ItemCode"
        Me.OrderNoCol2.Name = "OrderNoCol2"
        Me.OrderNoCol2.HeaderText = "Order No"
        Me.OrderNoCol2.DataPropertyName = "SubOrderNo"
        Me.QtyCol2.Name = "QtyCol2"
        Me.QtyCol2.HeaderText = "Qty"
        Me.QtyCol2.DataPropertyName = "Qty"
        Me.QtyUnitCol2.Name = "QtyUnitCol2"
        Me.QtyUnitCol2.HeaderText = "Qty Unit"
        Me.QtyUnitCol2.DataPropertyName = "QtyUnit"
        Me.OrderIDCol2.Name = "OrderIDCol2"
        Me.OrderIDCol2.HeaderText = "Order ID"
        Me.OrderIDCol2.DataPropertyName = "SubOrderID"
        Me.OrderDateCol2.Name = "OrderDateCol2"
        Me.OrderDateCol2.HeaderText = "Order Date"
        Me.OrderDateCol2.DataPropertyName = "OrderDate"
        Me.JobWorkItemIDCol2.Name = "JobWorkItemIDCol2"
        Me.JobWorkItemIDCol2.HeaderText = "Job Work Item ID"
        Me.JobWorkItemIDCol2.DataPropertyName = "ItemID"
        Me.ProcessCol2.Name = "ProcessCol2"
        Me.ProcessCol2.HeaderText = "Process"
        Me.ProcessCol2.DataPropertyName = "Process"
        Me.SlNoCol.Name = "SlNoCol"
        Me.SlNoCol.HeaderText = "SlNo"
        Me.ItemCodeCol.Name = "ItemCodeCol"
        Me.ItemCodeCol.HeaderText = "Item Code"
        Me.ItemNameCol.Name = "ItemNameCol"
        Me.ItemNameCol.HeaderText = "Item Name"
        Me.LotNoCol.Name = "LotNoCol"
        Me.LotNoCol.HeaderText = "Lot No"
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
        Me.DescriptionCol.Name = "DescriptionCol"
        Me.DescriptionCol.HeaderText = "Description"
        Me.GodIDCol.Name = "GodIDCol"
        Me.GodIDCol.HeaderText = "GodID"
        Me.GodNameCol.Name = "GodNameCol"
        Me.GodNameCol.HeaderText = "GodName"
        Me.OldItemIDCol.Name = "OldItemIDCol"
        Me.OldItemIDCol.HeaderText = "OldItemID"
        Me.PartyNameCol1.Name = "PartyNameCol1"
        Me.PartyNameCol1.HeaderText = "Party Name"
        Me.ProcessCol1.Name = "ProcessCol1"
        Me.ProcessCol1.HeaderText = "Process"
        Me.PcsCol1.Name = "PcsCol1"
        Me.PcsCol1.HeaderText = "Pcs"
        Me.QtyCol1.Name = "QtyCol1"
        Me.QtyCol1.HeaderText = "Qty"
        Me.PartyIDCol1.Name = "PartyIDCol1"
        Me.PartyIDCol1.HeaderText = "Party ID"
        Me.LedgerIDCol1.Name = "LedgerIDCol1"
        Me.LedgerIDCol1.HeaderText = "LedgerID"
        Me.GodownNameCol.Name = "GodownNameCol"
        Me.GodownNameCol.HeaderText = "Godown Name"
        Me.GodownNameCol.DataPropertyName = "GodownName"
        Me.GodownIDCol.Name = "GodownIDCol"
        Me.GodownIDCol.HeaderText = "GodownID"
        Me.GodownIDCol.DataPropertyName = "GodownID"
        Me.ComboBoxEdit5.Properties.Items.AddRange(New Object() {"Paid", "To Pay", "None"})
        Me.ComboBoxEdit6.Properties.Items.AddRange(New Object() {"Direct DC", "Order DC"})
        Me.TextBox1.Multiline = True
        Me.TextBox1.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.TextEdit18.Name = "TextEdit18"
        Me.TextEdit18.Location = New System.Drawing.Point(10, 55)
        Me.TextEdit18.Size = New System.Drawing.Size(200, 20)
        Me.TextEdit18.Visible = False
        Me.ComboBoxEdit4.Name = "ComboBoxEdit4"
        Me.ComboBoxEdit4.Location = New System.Drawing.Point(220, 55)
        Me.ComboBoxEdit4.Size = New System.Drawing.Size(200, 20)
        Me.ComboBoxEdit4.Visible = False
        Me.TextEdit20.Name = "TextEdit20"
        Me.TextEdit20.Location = New System.Drawing.Point(430, 55)
        Me.TextEdit20.Size = New System.Drawing.Size(200, 20)
        Me.TextEdit20.Visible = False
        Me.PartyMastQueryDataGridView.Name = "PartyMastQueryDataGridView"
        Me.PartyMastQueryDataGridView.Location = New System.Drawing.Point(430, 55)
        Me.PartyMastQueryDataGridView.Size = New System.Drawing.Size(410, 200)
        Me.PartyMastQueryDataGridView.Visible = False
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
        Me.LabelControl27.Name = "LabelControl27"
        Me.LabelControl27.Location = New System.Drawing.Point(430, 188)
        Me.LabelControl27.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl27.Text = "Vehicle No"
        Me.LabelControl26.Name = "LabelControl26"
        Me.LabelControl26.Location = New System.Drawing.Point(430, 396)
        Me.LabelControl26.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl26.Text = "Find by Contractor"
        Me.LabelControl25.Name = "LabelControl25"
        Me.LabelControl25.Location = New System.Drawing.Point(10, 162)
        Me.LabelControl25.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl25.Text = "DC No"
        Me.LabelControl24.Name = "LabelControl24"
        Me.LabelControl24.Location = New System.Drawing.Point(430, 162)
        Me.LabelControl24.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl24.Text = "DC Date"
        Me.LabelControl23.Name = "LabelControl23"
        Me.LabelControl23.Location = New System.Drawing.Point(10, 188)
        Me.LabelControl23.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl23.Text = "Transport/Courier Name"
        Me.LabelControl22.Name = "LabelControl22"
        Me.LabelControl22.Location = New System.Drawing.Point(10, 214)
        Me.LabelControl22.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl22.Text = "Receipt No"
        Me.LabelControl21.Name = "LabelControl21"
        Me.LabelControl21.Location = New System.Drawing.Point(430, 214)
        Me.LabelControl21.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl21.Text = "Freight"
        Me.DateEdit2.Name = "DateEdit2"
        Me.DateEdit2.Location = New System.Drawing.Point(640, 159)
        Me.DateEdit2.Size = New System.Drawing.Size(200, 20)
        Me.TextEdit25.Name = "TextEdit25"
        Me.TextEdit25.Location = New System.Drawing.Point(220, 237)
        Me.TextEdit25.Size = New System.Drawing.Size(200, 20)
        Me.TextEdit24.Name = "TextEdit24"
        Me.TextEdit24.Location = New System.Drawing.Point(220, 211)
        Me.TextEdit24.Size = New System.Drawing.Size(200, 20)
        Me.ComboBoxEdit5.Name = "ComboBoxEdit5"
        Me.ComboBoxEdit5.Location = New System.Drawing.Point(640, 211)
        Me.ComboBoxEdit5.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl29.Name = "LabelControl29"
        Me.LabelControl29.Location = New System.Drawing.Point(640, 266)
        Me.LabelControl29.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl30.Name = "LabelControl30"
        Me.LabelControl30.Location = New System.Drawing.Point(430, 266)
        Me.LabelControl30.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl30.Text = "Current Stock :"
        Me.PopupContainerControl1.Name = "PopupContainerControl1"
        Me.PopupContainerControl1.Location = New System.Drawing.Point(10, 861)
        Me.PopupContainerControl1.Size = New System.Drawing.Size(840, 40)
        Me.LabelControl13.Name = "LabelControl13"
        Me.LabelControl13.Location = New System.Drawing.Point(430, 240)
        Me.LabelControl13.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl13.Text = "DC By"
        Me.LabelControl12.Name = "LabelControl12"
        Me.LabelControl12.Location = New System.Drawing.Point(10, 266)
        Me.LabelControl12.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl12.Text = "Remarks"
        Me.GroupControl4.Name = "GroupControl4"
        Me.GroupControl4.Location = New System.Drawing.Point(10, 55)
        Me.GroupControl4.Size = New System.Drawing.Size(840, 86)
        Me.GroupControl4.Visible = False
        Me.TextEdit15.Name = "TextEdit15"
        Me.TextEdit15.Location = New System.Drawing.Point(220, 263)
        Me.TextEdit15.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Location = New System.Drawing.Point(10, 422)
        Me.LabelControl8.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl8.Text = "DC Ref No"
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
        Me.GroupControl1.Location = New System.Drawing.Point(10, 907)
        Me.GroupControl1.Size = New System.Drawing.Size(840, 40)
        Me.GroupControl3.Name = "GroupControl3"
        Me.GroupControl3.Location = New System.Drawing.Point(10, 953)
        Me.GroupControl3.Size = New System.Drawing.Size(840, 40)
        Me.GroupControl2.Name = "GroupControl2"
        Me.GroupControl2.Location = New System.Drawing.Point(10, 999)
        Me.GroupControl2.Size = New System.Drawing.Size(840, 40)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.Location = New System.Drawing.Point(10, 449)
        Me.DataGridView1.Size = New System.Drawing.Size(840, 200)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Location = New System.Drawing.Point(10, 84)
        Me.LabelControl4.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl4.Text = "Date"
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Location = New System.Drawing.Point(430, 84)
        Me.LabelControl3.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl3.Text = "Contractor Name"
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Location = New System.Drawing.Point(10, 110)
        Me.LabelControl2.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl2.Text = "Place"
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Location = New System.Drawing.Point(10, 58)
        Me.LabelControl1.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl1.Text = "DC Ref No"
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Location = New System.Drawing.Point(430, 110)
        Me.LabelControl6.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl6.Text = "Area"
        Me.TextEdit5.Name = "TextEdit5"
        Me.TextEdit5.Location = New System.Drawing.Point(220, 107)
        Me.TextEdit5.Size = New System.Drawing.Size(200, 20)
        Me.TextEdit4.Name = "TextEdit4"
        Me.TextEdit4.Location = New System.Drawing.Point(640, 107)
        Me.TextEdit4.Size = New System.Drawing.Size(200, 20)
        Me.TextEdit3.Name = "TextEdit3"
        Me.TextEdit3.Location = New System.Drawing.Point(220, 133)
        Me.TextEdit3.Size = New System.Drawing.Size(200, 20)
        Me.DateEdit1.Name = "DateEdit1"
        Me.DateEdit1.Location = New System.Drawing.Point(220, 81)
        Me.DateEdit1.Size = New System.Drawing.Size(200, 20)
        Me.TextEdit2.Name = "TextEdit2"
        Me.TextEdit2.Location = New System.Drawing.Point(640, 81)
        Me.TextEdit2.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Location = New System.Drawing.Point(10, 136)
        Me.LabelControl5.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl5.Text = "Street"
        Me.TextEdit6.Name = "TextEdit6"
        Me.TextEdit6.Location = New System.Drawing.Point(640, 133)
        Me.TextEdit6.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Location = New System.Drawing.Point(430, 136)
        Me.LabelControl7.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl7.Text = "Pincode"
        Me.TextEdit9.Name = "TextEdit9"
        Me.TextEdit9.Location = New System.Drawing.Point(640, 185)
        Me.TextEdit9.Size = New System.Drawing.Size(200, 20)
        Me.TextEdit8.Name = "TextEdit8"
        Me.TextEdit8.Location = New System.Drawing.Point(220, 185)
        Me.TextEdit8.Size = New System.Drawing.Size(200, 20)
        Me.TextEdit7.Name = "TextEdit7"
        Me.TextEdit7.Location = New System.Drawing.Point(220, 159)
        Me.TextEdit7.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl9.Name = "LabelControl9"
        Me.LabelControl9.Location = New System.Drawing.Point(10, 240)
        Me.LabelControl9.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl9.Text = "Packing Details"
        Me.TextEdit11.Name = "TextEdit11"
        Me.TextEdit11.Location = New System.Drawing.Point(640, 237)
        Me.TextEdit11.Size = New System.Drawing.Size(200, 20)
        Me.ComboBoxEdit1.Name = "ComboBoxEdit1"
        Me.ComboBoxEdit1.Location = New System.Drawing.Point(430, 55)
        Me.ComboBoxEdit1.Size = New System.Drawing.Size(200, 20)
        Me.ComboBoxEdit3.Name = "ComboBoxEdit3"
        Me.ComboBoxEdit3.Location = New System.Drawing.Point(220, 419)
        Me.ComboBoxEdit3.Size = New System.Drawing.Size(200, 20)
        Me.ComboBoxEdit2.Name = "ComboBoxEdit2"
        Me.ComboBoxEdit2.Location = New System.Drawing.Point(640, 393)
        Me.ComboBoxEdit2.Size = New System.Drawing.Size(200, 20)
        Me.TextEdit19.Name = "TextEdit19"
        Me.TextEdit19.Location = New System.Drawing.Point(640, 55)
        Me.TextEdit19.Size = New System.Drawing.Size(200, 20)
        Me.TextEdit19.Visible = False
        Me.DGVSubOrderFinishItem.Name = "DGVSubOrderFinishItem"
        Me.DGVSubOrderFinishItem.Location = New System.Drawing.Point(430, 55)
        Me.DGVSubOrderFinishItem.Size = New System.Drawing.Size(410, 200)
        Me.DGVSubOrderFinishItem.Visible = False
        Me.GroupControl10.Name = "GroupControl10"
        Me.GroupControl10.Location = New System.Drawing.Point(10, 55)
        Me.GroupControl10.Size = New System.Drawing.Size(840, 55)
        Me.GroupControl10.Visible = False
        Me.TextEdit29.Name = "TextEdit29"
        Me.TextEdit29.Location = New System.Drawing.Point(10, 25)
        Me.TextEdit29.Size = New System.Drawing.Size(200, 20)
        Me.DGVPurBillDetailDesc.Name = "DGVPurBillDetailDesc"
        Me.DGVPurBillDetailDesc.Location = New System.Drawing.Point(420, 25)
        Me.DGVPurBillDetailDesc.Size = New System.Drawing.Size(400, 200)
        Me.DGVPurBillDetailDesc.Visible = False
        Me.GroupControl9.Name = "GroupControl9"
        Me.GroupControl9.Location = New System.Drawing.Point(10, 55)
        Me.GroupControl9.Size = New System.Drawing.Size(840, 55)
        Me.GroupControl9.Visible = False
        Me.TextEdit16.Name = "TextEdit16"
        Me.TextEdit16.Location = New System.Drawing.Point(10, 81)
        Me.TextEdit16.Size = New System.Drawing.Size(200, 20)
        Me.TextEdit16.Visible = False
        Me.LabelControl10.Name = "LabelControl10"
        Me.LabelControl10.Location = New System.Drawing.Point(10, 292)
        Me.LabelControl10.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl10.Text = "DC Type"
        Me.ComboBoxEdit6.Name = "ComboBoxEdit6"
        Me.ComboBoxEdit6.Location = New System.Drawing.Point(220, 289)
        Me.ComboBoxEdit6.Size = New System.Drawing.Size(200, 20)
        Me.ComboBoxEdit9.Name = "ComboBoxEdit9"
        Me.ComboBoxEdit9.Location = New System.Drawing.Point(430, 367)
        Me.ComboBoxEdit9.Size = New System.Drawing.Size(200, 20)
        Me.ComboBoxEdit10.Name = "ComboBoxEdit10"
        Me.ComboBoxEdit10.Location = New System.Drawing.Point(640, 289)
        Me.ComboBoxEdit10.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl11.Name = "LabelControl11"
        Me.LabelControl11.Location = New System.Drawing.Point(430, 292)
        Me.LabelControl11.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl11.Text = "Process"
        Me.LabelControl20.Name = "LabelControl20"
        Me.LabelControl20.Location = New System.Drawing.Point(10, 370)
        Me.LabelControl20.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl20.Text = "Order Qty"
        Me.TextEdit17.Name = "TextEdit17"
        Me.TextEdit17.Location = New System.Drawing.Point(220, 367)
        Me.TextEdit17.Size = New System.Drawing.Size(200, 20)
        Me.TextEdit21.Name = "TextEdit21"
        Me.TextEdit21.Location = New System.Drawing.Point(220, 341)
        Me.TextEdit21.Size = New System.Drawing.Size(200, 20)
        Me.TextEdit22.Name = "TextEdit22"
        Me.TextEdit22.Location = New System.Drawing.Point(640, 341)
        Me.TextEdit22.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl19.Name = "LabelControl19"
        Me.LabelControl19.Location = New System.Drawing.Point(10, 344)
        Me.LabelControl19.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl19.Text = "Item Code"
        Me.LabelControl18.Name = "LabelControl18"
        Me.LabelControl18.Location = New System.Drawing.Point(430, 344)
        Me.LabelControl18.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl18.Text = "Item Name"
        Me.LabelControl14.Name = "LabelControl14"
        Me.LabelControl14.Location = New System.Drawing.Point(10, 318)
        Me.LabelControl14.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl14.Text = "Order No"
        Me.LabelControl16.Name = "LabelControl16"
        Me.LabelControl16.Location = New System.Drawing.Point(430, 318)
        Me.LabelControl16.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl16.Text = "Order Date"
        Me.LabelControl15.Name = "LabelControl15"
        Me.LabelControl15.Location = New System.Drawing.Point(10, 396)
        Me.LabelControl15.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl15.Text = "Other Party"
        Me.LabelControl28.Name = "LabelControl28"
        Me.LabelControl28.Location = New System.Drawing.Point(640, 318)
        Me.LabelControl28.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl28.Text = "-"
        Me.LabelControl17.Name = "LabelControl17"
        Me.LabelControl17.Location = New System.Drawing.Point(220, 318)
        Me.LabelControl17.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl17.Text = "0"
        Me.Label1.Name = "Label1"
        Me.Label2.Name = "Label2"
        Me.GroupControl6.Name = "GroupControl6"
        Me.GroupControl6.Location = New System.Drawing.Point(10, 1045)
        Me.GroupControl6.Size = New System.Drawing.Size(840, 40)
        Me.CheckEdit1.Name = "CheckEdit1"
        Me.CheckEdit1.Location = New System.Drawing.Point(220, 393)
        Me.CheckEdit1.Size = New System.Drawing.Size(200, 20)
        Me.DGVParty.Name = "DGVParty"
        Me.DGVParty.Location = New System.Drawing.Point(10, 655)
        Me.DGVParty.Size = New System.Drawing.Size(840, 200)
        Me.TextEdit1.Name = "TextEdit1"
        Me.TextEdit1.Location = New System.Drawing.Point(220, 81)
        Me.TextEdit1.Size = New System.Drawing.Size(200, 20)
        Me.TextEdit1.Visible = False
        Me.DGVAllItemMaster.Name = "DGVAllItemMaster"
        Me.DGVAllItemMaster.Location = New System.Drawing.Point(430, 55)
        Me.DGVAllItemMaster.Size = New System.Drawing.Size(410, 200)
        Me.DGVAllItemMaster.Visible = False
        Me.ComboBoxEdit7.Name = "ComboBoxEdit7"
        Me.ComboBoxEdit7.Location = New System.Drawing.Point(430, 81)
        Me.ComboBoxEdit7.Size = New System.Drawing.Size(200, 20)
        Me.ComboBoxEdit7.Visible = False
        Me.TextEdit10.Name = "TextEdit10"
        Me.TextEdit10.Location = New System.Drawing.Point(640, 81)
        Me.TextEdit10.Size = New System.Drawing.Size(200, 20)
        Me.TextEdit10.Visible = False
        Me.TextEdit12.Name = "TextEdit12"
        Me.TextEdit12.Location = New System.Drawing.Point(10, 107)
        Me.TextEdit12.Size = New System.Drawing.Size(200, 20)
        Me.TextEdit12.Visible = False
        Me.ComboBoxEdit21.Name = "ComboBoxEdit21"
        Me.ComboBoxEdit21.Location = New System.Drawing.Point(10, 25)
        Me.ComboBoxEdit21.Size = New System.Drawing.Size(200, 20)
        Me.GodownMastDataGridView.Name = "GodownMastDataGridView"
        Me.GodownMastDataGridView.Location = New System.Drawing.Point(420, 25)
        Me.GodownMastDataGridView.Size = New System.Drawing.Size(400, 200)
        Me.GodownMastDataGridView.Visible = False
        Me.Controls.Add(Me.TextEdit18)
        Me.Controls.Add(Me.ComboBoxEdit4)
        Me.Controls.Add(Me.TextEdit20)
        Me.Controls.Add(Me.PartyMastQueryDataGridView)
        Me.Controls.Add(Me.DGVItemMaster)
        Me.Controls.Add(Me.GroupControl5)
        Me.Controls.Add(Me.GroupControl4)
        Me.Controls.Add(Me.GroupControl7)
        Me.Controls.Add(Me.TextEdit19)
        Me.Controls.Add(Me.DGVSubOrderFinishItem)
        Me.Controls.Add(Me.GroupControl10)
        Me.Controls.Add(Me.GroupControl9)
        Me.Controls.Add(Me.TextEdit16)
        Me.Controls.Add(Me.TextEdit1)
        Me.Controls.Add(Me.DGVAllItemMaster)
        Me.Controls.Add(Me.ComboBoxEdit7)
        Me.Controls.Add(Me.TextEdit10)
        Me.Controls.Add(Me.TextEdit12)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.LabelControl27)
        Me.Controls.Add(Me.LabelControl26)
        Me.Controls.Add(Me.LabelControl25)
        Me.Controls.Add(Me.LabelControl24)
        Me.Controls.Add(Me.LabelControl23)
        Me.Controls.Add(Me.LabelControl22)
        Me.Controls.Add(Me.LabelControl21)
        Me.Controls.Add(Me.DateEdit2)
        Me.Controls.Add(Me.TextEdit25)
        Me.Controls.Add(Me.TextEdit24)
        Me.Controls.Add(Me.ComboBoxEdit5)
        Me.Controls.Add(Me.LabelControl29)
        Me.Controls.Add(Me.LabelControl30)
        Me.Controls.Add(Me.PopupContainerControl1)
        Me.Controls.Add(Me.LabelControl13)
        Me.Controls.Add(Me.LabelControl12)
        Me.Controls.Add(Me.TextEdit15)
        Me.Controls.Add(Me.LabelControl8)
        Me.Controls.Add(Me.PopupContainerEdit2)
        Me.Controls.Add(Me.GroupControl1)
        Me.Controls.Add(Me.GroupControl3)
        Me.Controls.Add(Me.GroupControl2)
        Me.Controls.Add(Me.DataGridView1)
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
        Me.Controls.Add(Me.TextEdit9)
        Me.Controls.Add(Me.TextEdit8)
        Me.Controls.Add(Me.TextEdit7)
        Me.Controls.Add(Me.LabelControl9)
        Me.Controls.Add(Me.TextEdit11)
        Me.Controls.Add(Me.ComboBoxEdit1)
        Me.Controls.Add(Me.ComboBoxEdit3)
        Me.Controls.Add(Me.ComboBoxEdit2)
        Me.Controls.Add(Me.LabelControl10)
        Me.Controls.Add(Me.ComboBoxEdit6)
        Me.Controls.Add(Me.ComboBoxEdit9)
        Me.Controls.Add(Me.ComboBoxEdit10)
        Me.Controls.Add(Me.LabelControl11)
        Me.Controls.Add(Me.LabelControl20)
        Me.Controls.Add(Me.TextEdit17)
        Me.Controls.Add(Me.TextEdit21)
        Me.Controls.Add(Me.TextEdit22)
        Me.Controls.Add(Me.LabelControl19)
        Me.Controls.Add(Me.LabelControl18)
        Me.Controls.Add(Me.LabelControl14)
        Me.Controls.Add(Me.LabelControl16)
        Me.Controls.Add(Me.LabelControl15)
        Me.Controls.Add(Me.LabelControl28)
        Me.Controls.Add(Me.LabelControl17)
        Me.Controls.Add(Me.GroupControl6)
        Me.Controls.Add(Me.CheckEdit1)
        Me.Controls.Add(Me.DGVParty)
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
        Me.GroupControl10.Controls.Add(Me.DGVPurBillDetailDesc)
        Me.GroupControl10.Controls.Add(Me.TextEdit29)
        Me.GroupControl9.Controls.Add(Me.GodownMastDataGridView)
        Me.GroupControl9.Controls.Add(Me.ComboBoxEdit21)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.ClientSize = New System.Drawing.Size(880, 1121)
        Me.Name = "SubOutDC"
        Me.Text = "Item Return"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
End Class
