Partial Class SubBill
    Inherits System.Windows.Forms.Form

    Friend WithEvents TextEdit22 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents ComboBoxEdit5 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents ComboBoxEdit4 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents TextEdit20 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TextEdit25 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TextEdit24 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents ComboBoxEdit6 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents PartyMastQueryBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents EasyaccountDataSet As easyaccount.easyaccountDataSet
    Friend WithEvents TAPartyMastQuery As easyaccount.easyaccountDataSetTableAdapters.PartyMastQueryTableAdapter
    Friend WithEvents PartyMastQueryDataGridView As System.Windows.Forms.DataGridView
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents LedMastQueryDataGridView As System.Windows.Forms.DataGridView
    Friend WithEvents GroupControl5 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents SimpleButton2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents GroupControl3 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents ComboBoxEdit7 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents TextEdit1 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TextEdit7 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents DateEdit2 As DevExpress.XtraEditors.DateEdit
    Friend WithEvents LabelControl27 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl25 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl24 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl23 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl22 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl21 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TextEdit9 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TextEdit8 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TextEdit26 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl9 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl10 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl8 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents ComboBoxEdit9 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents ComboBoxEdit8 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl11 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents ComboBoxEdit10 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents TextEdit13 As DevExpress.XtraEditors.TextEdit

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.TextEdit22 = New DevExpress.XtraEditors.TextEdit
        Me.ComboBoxEdit5 = New DevExpress.XtraEditors.ComboBoxEdit
        Me.ComboBoxEdit4 = New DevExpress.XtraEditors.ComboBoxEdit
        Me.TextEdit20 = New DevExpress.XtraEditors.TextEdit
        Me.TextEdit25 = New DevExpress.XtraEditors.TextEdit
        Me.TextEdit24 = New DevExpress.XtraEditors.TextEdit
        Me.ComboBoxEdit6 = New DevExpress.XtraEditors.ComboBoxEdit
        Me.PartyMastQueryBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.EasyaccountDataSet = New easyaccount.easyaccountDataSet
        Me.TAPartyMastQuery = New easyaccount.easyaccountDataSetTableAdapters.PartyMastQueryTableAdapter
        Me.PartyMastQueryDataGridView = New System.Windows.Forms.DataGridView
        Me.Label3 = New System.Windows.Forms.Label
        Me.LedMastQueryDataGridView = New System.Windows.Forms.DataGridView
        Me.GroupControl5 = New DevExpress.XtraEditors.GroupControl
        Me.SimpleButton2 = New DevExpress.XtraEditors.SimpleButton
        Me.SimpleButton1 = New DevExpress.XtraEditors.SimpleButton
        Me.GroupControl3 = New DevExpress.XtraEditors.GroupControl
        Me.ComboBoxEdit7 = New DevExpress.XtraEditors.ComboBoxEdit
        Me.TextEdit1 = New DevExpress.XtraEditors.TextEdit
        Me.TextEdit7 = New DevExpress.XtraEditors.TextEdit
        Me.DateEdit2 = New DevExpress.XtraEditors.DateEdit
        Me.LabelControl27 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl25 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl24 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl23 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl22 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl21 = New DevExpress.XtraEditors.LabelControl
        Me.TextEdit9 = New DevExpress.XtraEditors.TextEdit
        Me.TextEdit8 = New DevExpress.XtraEditors.TextEdit
        Me.TextEdit26 = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl9 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl10 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl
        Me.ComboBoxEdit9 = New DevExpress.XtraEditors.ComboBoxEdit
        Me.ComboBoxEdit8 = New DevExpress.XtraEditors.ComboBoxEdit
        Me.LabelControl11 = New DevExpress.XtraEditors.LabelControl
        Me.ComboBoxEdit10 = New DevExpress.XtraEditors.ComboBoxEdit
        Me.TextEdit13 = New DevExpress.XtraEditors.TextEdit
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl
        Me.GroupControl2 = New DevExpress.XtraEditors.GroupControl
        Me.GroupControl4 = New DevExpress.XtraEditors.GroupControl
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
        Me.DataGridView2 = New System.Windows.Forms.DataGridView
        Me.Label1 = New System.Windows.Forms.Label
        Me.LabelControl20 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl19 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl18 = New DevExpress.XtraEditors.LabelControl
        Me.TextEdit17 = New DevExpress.XtraEditors.TextEdit
        Me.Label2 = New System.Windows.Forms.Label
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
        Me.NewBillToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ViewBillToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DeleteOrderToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.FindBillToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DGVItemMaster = New System.Windows.Forms.DataGridView
        Me.ItemCodeCol1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ItemNameCol1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ItemIDCol1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ItemMasterBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.TAItemMaster = New easyaccount.easyaccountDataSetTableAdapters.ItemMasterTableAdapter
        Me.LabelControl43 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl44 = New DevExpress.XtraEditors.LabelControl
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem
        Me.GroupControl10 = New DevExpress.XtraEditors.GroupControl
        Me.ComboBoxEdit18 = New DevExpress.XtraEditors.ComboBoxEdit
        Me.GroupControl8 = New DevExpress.XtraEditors.GroupControl
        Me.SlNoCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ItemCodeCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ItemNameCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.QtyCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.QtyUnitCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PriceCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PriceUnitCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.AmountCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.MainUnitCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.InnerUnitCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.UnitNosCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DecPlaceCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.UnitTypeCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PurPerCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ItemIDCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.VATPerCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DutyTypeCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DescriptionCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.IsDescSelectedCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.GodIDCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.GodNameCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.OldItemIDCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.GodownMastDataGridView = New System.Windows.Forms.DataGridView
        Me.GodownNameCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.GodownIDCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.GodownMastBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.EasyaccountDataSet1 = New easyaccount.easyaccountDataSet1
        Me.TAGodownMast = New easyaccount.easyaccountDataSet1TableAdapters.GodownMastTableAdapter
        Me.ComboBoxEdit21 = New DevExpress.XtraEditors.TextEdit
        Me.AddLessCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DetailsCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.AmountCol1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.LedgerIDCol1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TaxPerCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TaxTypeCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.SimpleButton11 = New DevExpress.XtraEditors.SimpleButton
        Me.SimpleButton10 = New DevExpress.XtraEditors.SimpleButton
        Me.SimpleButton9 = New DevExpress.XtraEditors.SimpleButton
        Me.NameCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PlaceCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.StreetCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.AreaCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PincodeCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PartyIDCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.LedgerIDCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PriceGroupCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DisTypeCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.LabelControl15 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl14 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl16 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl17 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl26 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl28 = New DevExpress.XtraEditors.LabelControl
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.CheckedComboBoxEdit2 = New DevExpress.XtraEditors.CheckedComboBoxEdit
        Me.LabelControl29 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl30 = New DevExpress.XtraEditors.LabelControl
        Me.PopupContainerControl1 = New DevExpress.XtraEditors.PopupContainerControl
        Me.LabelControl32 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl31 = New DevExpress.XtraEditors.LabelControl
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.LabelControl33 = New DevExpress.XtraEditors.LabelControl
        Me.ComboBoxEdit11 = New DevExpress.XtraEditors.ComboBoxEdit
        Me.GroupControl7 = New DevExpress.XtraEditors.GroupControl
        Me.PopupContainerEdit2 = New DevExpress.XtraEditors.PopupContainerEdit
        Me.GroupControl6 = New DevExpress.XtraEditors.GroupControl
        Me.SimpleButton3 = New DevExpress.XtraEditors.SimpleButton
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.DateEdit4 = New DevExpress.XtraEditors.DateEdit
        Me.DateEdit3 = New DevExpress.XtraEditors.DateEdit
        Me.DataGridView3 = New System.Windows.Forms.DataGridView
        Me.DateCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.BillNoCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.BillNameCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.SubTotalCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.BillAmountCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.BillIDCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ToolStrip2 = New System.Windows.Forms.ToolStrip
        Me.ToolStripButton6 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripLabel2 = New System.Windows.Forms.ToolStripLabel
        Me.ToolStripLabel3 = New System.Windows.Forms.ToolStripLabel
        Me.ToolStripButton11 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton7 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton12 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton9 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripLabel4 = New System.Windows.Forms.ToolStripLabel
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton8 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton4 = New System.Windows.Forms.ToolStripButton
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.LedgerNameCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.LedgerIDCol2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.SubGroupCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TALedMastQuery = New easyaccount.easyaccountDataSetTableAdapters.LedMastQueryTableAdapter
        Me.LedMastQueryBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.TextEdit19 = New DevExpress.XtraEditors.TextEdit
        Me.TextEdit18 = New DevExpress.XtraEditors.TextEdit
        Me.SuspendLayout()
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripSeparator1, Me.ToolStripLabel1, Me.ToolStripSeparator2, Me.ToolStripButton2, Me.ToolStripSeparator3, Me.ToolStripButton3, Me.ToolStripSeparator4, Me.ToolStripButton1, Me.ToolStripButton4})
        Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton6, Me.ToolStripSeparator5, Me.ToolStripLabel2, Me.ToolStripLabel3, Me.ToolStripButton11, Me.ToolStripSeparator7, Me.ToolStripButton7, Me.ToolStripSeparator8, Me.ToolStripButton12, Me.ToolStripSeparator6, Me.ToolStripButton9, Me.ToolStripSeparator9, Me.ToolStripLabel4, Me.ToolStripSeparator10, Me.ToolStripButton8})
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1})
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem})
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewBillToolStripMenuItem, Me.ViewBillToolStripMenuItem, Me.DeleteOrderToolStripMenuItem, Me.FindBillToolStripMenuItem, Me.ToolStripMenuItem1, Me.ExitToolStripMenuItem, Me.ToolStripMenuItem3, Me.ToolStripMenuItem4, Me.ToolStripMenuItem2})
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
        Me.NewBillToolStripMenuItem.Name = "NewBillToolStripMenuItem"
        Me.NewBillToolStripMenuItem.Text = "New Bill"
        Me.ViewBillToolStripMenuItem.Name = "ViewBillToolStripMenuItem"
        Me.ViewBillToolStripMenuItem.Text = "View Bill"
        Me.DeleteOrderToolStripMenuItem.Name = "DeleteOrderToolStripMenuItem"
        Me.DeleteOrderToolStripMenuItem.Text = "Delete Bill"
        Me.FindBillToolStripMenuItem.Name = "FindBillToolStripMenuItem"
        Me.FindBillToolStripMenuItem.Text = "Find Bill"
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Text = "Exit"
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Text = "Item Master"
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Text = "Delete Row"
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Text = "New Bill"
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Text = "Ledger Master"
        Me.ToolStrip2.Name = "ToolStrip2"
        Me.ToolStripButton6.Name = "ToolStripButton6"
        Me.ToolStripButton6.Text = "Show"
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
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
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripButton9.Name = "ToolStripButton9"
        Me.ToolStripButton9.Text = "Save Text"
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripLabel4.Name = "ToolStripLabel4"
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripButton8.Name = "ToolStripButton8"
        Me.ToolStripButton8.Text = "Close"
        Me.ToolStripButton4.Name = "ToolStripButton4"
        Me.ToolStripButton4.Text = "View Bills"
        Me.PartyMastQueryDataGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.NameCol, Me.PlaceCol, Me.StreetCol, Me.AreaCol, Me.PincodeCol, Me.PartyIDCol, Me.LedgerIDCol, Me.PriceGroupCol, Me.DisTypeCol})
        Me.PartyMastQueryDataGridView.AllowUserToAddRows = False
        Me.PartyMastQueryDataGridView.AllowUserToDeleteRows = False
        Me.PartyMastQueryDataGridView.AutoGenerateColumns = False
        Me.PartyMastQueryDataGridView.DataSource = Me.PartyMastQueryBindingSource
        Me.LedMastQueryDataGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.LedgerNameCol, Me.LedgerIDCol2, Me.SubGroupCol})
        Me.LedMastQueryDataGridView.AllowUserToAddRows = False
        Me.LedMastQueryDataGridView.AllowUserToDeleteRows = False
        Me.LedMastQueryDataGridView.AutoGenerateColumns = False
        Me.LedMastQueryDataGridView.DataSource = Me.LedMastQueryBindingSource
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.SlNoCol, Me.ItemCodeCol, Me.ItemNameCol, Me.QtyCol, Me.QtyUnitCol, Me.PriceCol, Me.PriceUnitCol, Me.AmountCol, Me.MainUnitCol, Me.InnerUnitCol, Me.UnitNosCol, Me.DecPlaceCol, Me.UnitTypeCol, Me.PurPerCol, Me.ItemIDCol, Me.VATPerCol, Me.DutyTypeCol, Me.DescriptionCol, Me.IsDescSelectedCol, Me.GodIDCol, Me.GodNameCol, Me.OldItemIDCol})
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView2.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.AddLessCol, Me.DetailsCol, Me.AmountCol1, Me.LedgerIDCol1, Me.TaxPerCol, Me.TaxTypeCol})
        Me.DataGridView2.AllowUserToAddRows = False
        Me.DataGridView2.AllowUserToDeleteRows = False
        Me.DGVItemMaster.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ItemCodeCol1, Me.ItemNameCol1, Me.ItemIDCol1})
        Me.DGVItemMaster.AllowUserToAddRows = False
        Me.DGVItemMaster.AllowUserToDeleteRows = False
        Me.DGVItemMaster.AutoGenerateColumns = False
        Me.DGVItemMaster.DataSource = Me.ItemMasterBindingSource
        Me.GodownMastDataGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.GodownNameCol, Me.GodownIDCol})
        Me.GodownMastDataGridView.AllowUserToAddRows = False
        Me.GodownMastDataGridView.AllowUserToDeleteRows = False
        Me.GodownMastDataGridView.AutoGenerateColumns = False
        Me.GodownMastDataGridView.DataSource = Me.GodownMastBindingSource
        Me.DataGridView3.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DateCol, Me.BillNoCol, Me.BillNameCol, Me.SubTotalCol, Me.BillAmountCol, Me.BillIDCol})
        Me.DataGridView3.AllowUserToAddRows = False
        Me.DataGridView3.AllowUserToDeleteRows = False
        Me.PartyMastQueryBindingSource.DataMember = "PartyMastQuery"
        Me.PartyMastQueryBindingSource.DataSource = Me.EasyaccountDataSet
        Me.ItemMasterBindingSource.DataMember = "ItemMaster"
        Me.ItemMasterBindingSource.DataSource = Me.EasyaccountDataSet
        Me.GodownMastBindingSource.DataMember = "GodownMast"
        Me.GodownMastBindingSource.DataSource = Me.EasyaccountDataSet1
        Me.LedMastQueryBindingSource.DataMember = "LedMastQuery"
        Me.LedMastQueryBindingSource.DataSource = Me.EasyaccountDataSet
        Me.ItemCodeCol1.Name = "ItemCodeCol1"
        Me.ItemCodeCol1.HeaderText = "Item Code"
        Me.ItemCodeCol1.DataPropertyName = "ItemCode"
        Me.ItemNameCol1.Name = "ItemNameCol1"
        Me.ItemNameCol1.HeaderText = "Item Name"
        Me.ItemNameCol1.DataPropertyName = "ItemName"
        Me.ItemIDCol1.Name = "ItemIDCol1"
        Me.ItemIDCol1.HeaderText = "ItemID"
        Me.ItemIDCol1.DataPropertyName = "ItemID"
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
        Me.PurPerCol.Name = "PurPerCol"
        Me.PurPerCol.HeaderText = "PurPer"
        Me.ItemIDCol.Name = "ItemIDCol"
        Me.ItemIDCol.HeaderText = "ItemID"
        Me.VATPerCol.Name = "VATPerCol"
        Me.VATPerCol.HeaderText = "VATPerCol"
        Me.DutyTypeCol.Name = "DutyTypeCol"
        Me.DutyTypeCol.HeaderText = "dutytype"
        Me.DescriptionCol.Name = "DescriptionCol"
        Me.DescriptionCol.HeaderText = "Description"
        Me.IsDescSelectedCol.Name = "IsDescSelectedCol"
        Me.IsDescSelectedCol.HeaderText = "IsDescSelected"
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
        Me.AddLessCol.Name = "AddLessCol"
        Me.AddLessCol.HeaderText = "Add/Less"
        Me.DetailsCol.Name = "DetailsCol"
        Me.DetailsCol.HeaderText = "Details"
        Me.AmountCol1.Name = "AmountCol1"
        Me.AmountCol1.HeaderText = "Amount"
        Me.LedgerIDCol1.Name = "LedgerIDCol1"
        Me.LedgerIDCol1.HeaderText = "LedgerID"
        Me.TaxPerCol.Name = "TaxPerCol"
        Me.TaxPerCol.HeaderText = "TaxPer"
        Me.TaxTypeCol.Name = "TaxTypeCol"
        Me.TaxTypeCol.HeaderText = "taxtype"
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
        Me.PriceGroupCol.Name = "PriceGroupCol"
        Me.PriceGroupCol.HeaderText = "PriceGroup"
        Me.PriceGroupCol.DataPropertyName = "PriceGroup"
        Me.DisTypeCol.Name = "DisTypeCol"
        Me.DisTypeCol.HeaderText = "DisType"
        Me.DisTypeCol.DataPropertyName = "DisType"
        Me.DateCol.Name = "DateCol"
        Me.DateCol.HeaderText = "Date"
        Me.BillNoCol.Name = "BillNoCol"
        Me.BillNoCol.HeaderText = "Bill No"
        Me.BillNameCol.Name = "BillNameCol"
        Me.BillNameCol.HeaderText = "Bill Name"
        Me.SubTotalCol.Name = "SubTotalCol"
        Me.SubTotalCol.HeaderText = "Sub Total"
        Me.BillAmountCol.Name = "BillAmountCol"
        Me.BillAmountCol.HeaderText = "Bill Amount"
        Me.BillIDCol.Name = "BillIDCol"
        Me.BillIDCol.HeaderText = "BillID"
        Me.LedgerNameCol.Name = "LedgerNameCol"
        Me.LedgerNameCol.HeaderText = "Additional Details"
        Me.LedgerNameCol.DataPropertyName = "LedgerName"
        Me.LedgerIDCol2.Name = "LedgerIDCol2"
        Me.LedgerIDCol2.HeaderText = "LedgerID"
        Me.LedgerIDCol2.DataPropertyName = "LedgerID"
        Me.SubGroupCol.Name = "SubGroupCol"
        Me.SubGroupCol.HeaderText = "SubGroup"
        Me.SubGroupCol.DataPropertyName = "SubGroup"
        Me.ComboBoxEdit7.Properties.Items.AddRange(New Object() {"Paid", "To Pay", "None"})
        Me.ComboBoxEdit9.Properties.Items.AddRange(New Object() {"Cash Bill", "Credit Bill"})
        Me.ComboBoxEdit10.Properties.Items.AddRange(New Object() {"Direct Bill", "DC Bill"})
        Me.TextBox1.Multiline = True
        Me.TextBox1.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.TextEdit22.Name = "TextEdit22"
        Me.TextEdit22.Location = New System.Drawing.Point(10, 55)
        Me.TextEdit22.Size = New System.Drawing.Size(200, 20)
        Me.TextEdit22.Visible = False
        Me.ComboBoxEdit5.Name = "ComboBoxEdit5"
        Me.ComboBoxEdit5.Location = New System.Drawing.Point(220, 55)
        Me.ComboBoxEdit5.Size = New System.Drawing.Size(200, 20)
        Me.ComboBoxEdit5.Visible = False
        Me.ComboBoxEdit4.Name = "ComboBoxEdit4"
        Me.ComboBoxEdit4.Location = New System.Drawing.Point(430, 55)
        Me.ComboBoxEdit4.Size = New System.Drawing.Size(200, 20)
        Me.ComboBoxEdit4.Visible = False
        Me.TextEdit20.Name = "TextEdit20"
        Me.TextEdit20.Location = New System.Drawing.Point(640, 55)
        Me.TextEdit20.Size = New System.Drawing.Size(200, 20)
        Me.TextEdit20.Visible = False
        Me.TextEdit25.Name = "TextEdit25"
        Me.TextEdit25.Location = New System.Drawing.Point(10, 81)
        Me.TextEdit25.Size = New System.Drawing.Size(200, 20)
        Me.TextEdit25.Visible = False
        Me.TextEdit24.Name = "TextEdit24"
        Me.TextEdit24.Location = New System.Drawing.Point(220, 81)
        Me.TextEdit24.Size = New System.Drawing.Size(200, 20)
        Me.TextEdit24.Visible = False
        Me.ComboBoxEdit6.Name = "ComboBoxEdit6"
        Me.ComboBoxEdit6.Location = New System.Drawing.Point(430, 81)
        Me.ComboBoxEdit6.Size = New System.Drawing.Size(200, 20)
        Me.ComboBoxEdit6.Visible = False
        Me.PartyMastQueryDataGridView.Name = "PartyMastQueryDataGridView"
        Me.PartyMastQueryDataGridView.Location = New System.Drawing.Point(430, 55)
        Me.PartyMastQueryDataGridView.Size = New System.Drawing.Size(410, 200)
        Me.PartyMastQueryDataGridView.Visible = False
        Me.Label3.Name = "Label3"
        Me.Label3.Location = New System.Drawing.Point(220, 58)
        Me.Label3.Size = New System.Drawing.Size(200, 20)
        Me.LedMastQueryDataGridView.Name = "LedMastQueryDataGridView"
        Me.LedMastQueryDataGridView.Location = New System.Drawing.Point(430, 55)
        Me.LedMastQueryDataGridView.Size = New System.Drawing.Size(410, 200)
        Me.LedMastQueryDataGridView.Visible = False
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
        Me.GroupControl3.Name = "GroupControl3"
        Me.GroupControl3.Location = New System.Drawing.Point(10, 655)
        Me.GroupControl3.Size = New System.Drawing.Size(840, 40)
        Me.ComboBoxEdit7.Name = "ComboBoxEdit7"
        Me.ComboBoxEdit7.Location = New System.Drawing.Point(220, 289)
        Me.ComboBoxEdit7.Size = New System.Drawing.Size(200, 20)
        Me.TextEdit1.Name = "TextEdit1"
        Me.TextEdit1.Location = New System.Drawing.Point(220, 315)
        Me.TextEdit1.Size = New System.Drawing.Size(200, 20)
        Me.TextEdit7.Name = "TextEdit7"
        Me.TextEdit7.Location = New System.Drawing.Point(640, 263)
        Me.TextEdit7.Size = New System.Drawing.Size(200, 20)
        Me.DateEdit2.Name = "DateEdit2"
        Me.DateEdit2.Location = New System.Drawing.Point(640, 107)
        Me.DateEdit2.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl27.Name = "LabelControl27"
        Me.LabelControl27.Location = New System.Drawing.Point(430, 292)
        Me.LabelControl27.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl27.Text = "Vehicle No"
        Me.LabelControl25.Name = "LabelControl25"
        Me.LabelControl25.Location = New System.Drawing.Point(10, 110)
        Me.LabelControl25.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl25.Text = "Contractor Bill No"
        Me.LabelControl24.Name = "LabelControl24"
        Me.LabelControl24.Location = New System.Drawing.Point(430, 110)
        Me.LabelControl24.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl24.Text = "Bill Date"
        Me.LabelControl23.Name = "LabelControl23"
        Me.LabelControl23.Location = New System.Drawing.Point(10, 266)
        Me.LabelControl23.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl23.Text = "Transport/Courier Name"
        Me.LabelControl22.Name = "LabelControl22"
        Me.LabelControl22.Location = New System.Drawing.Point(430, 266)
        Me.LabelControl22.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl22.Text = "Receipt No"
        Me.LabelControl21.Name = "LabelControl21"
        Me.LabelControl21.Location = New System.Drawing.Point(10, 292)
        Me.LabelControl21.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl21.Text = "Freight"
        Me.TextEdit9.Name = "TextEdit9"
        Me.TextEdit9.Location = New System.Drawing.Point(640, 289)
        Me.TextEdit9.Size = New System.Drawing.Size(200, 20)
        Me.TextEdit8.Name = "TextEdit8"
        Me.TextEdit8.Location = New System.Drawing.Point(220, 263)
        Me.TextEdit8.Size = New System.Drawing.Size(200, 20)
        Me.TextEdit26.Name = "TextEdit26"
        Me.TextEdit26.Location = New System.Drawing.Point(220, 107)
        Me.TextEdit26.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl9.Name = "LabelControl9"
        Me.LabelControl9.Location = New System.Drawing.Point(10, 318)
        Me.LabelControl9.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl9.Text = "Packing Details"
        Me.LabelControl10.Name = "LabelControl10"
        Me.LabelControl10.Location = New System.Drawing.Point(10, 214)
        Me.LabelControl10.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl10.Text = "Job Work Ledger"
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Location = New System.Drawing.Point(430, 188)
        Me.LabelControl8.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl8.Text = "Credit/Cash"
        Me.ComboBoxEdit9.Name = "ComboBoxEdit9"
        Me.ComboBoxEdit9.Location = New System.Drawing.Point(640, 185)
        Me.ComboBoxEdit9.Size = New System.Drawing.Size(200, 20)
        Me.ComboBoxEdit8.Name = "ComboBoxEdit8"
        Me.ComboBoxEdit8.Location = New System.Drawing.Point(220, 211)
        Me.ComboBoxEdit8.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl11.Name = "LabelControl11"
        Me.LabelControl11.Location = New System.Drawing.Point(430, 214)
        Me.LabelControl11.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl11.Text = "Bill Type"
        Me.ComboBoxEdit10.Name = "ComboBoxEdit10"
        Me.ComboBoxEdit10.Location = New System.Drawing.Point(640, 211)
        Me.ComboBoxEdit10.Size = New System.Drawing.Size(200, 20)
        Me.TextEdit13.Name = "TextEdit13"
        Me.TextEdit13.Location = New System.Drawing.Point(640, 237)
        Me.TextEdit13.Size = New System.Drawing.Size(200, 20)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Location = New System.Drawing.Point(10, 701)
        Me.GroupControl1.Size = New System.Drawing.Size(840, 40)
        Me.GroupControl2.Name = "GroupControl2"
        Me.GroupControl2.Location = New System.Drawing.Point(10, 747)
        Me.GroupControl2.Size = New System.Drawing.Size(840, 40)
        Me.GroupControl4.Name = "GroupControl4"
        Me.GroupControl4.Location = New System.Drawing.Point(10, 793)
        Me.GroupControl4.Size = New System.Drawing.Size(840, 261)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.Location = New System.Drawing.Point(10, 449)
        Me.DataGridView1.Size = New System.Drawing.Size(840, 200)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Location = New System.Drawing.Point(10, 84)
        Me.LabelControl4.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl4.Text = "Date"
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Location = New System.Drawing.Point(10, 136)
        Me.LabelControl3.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl3.Text = "Contractor Name"
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Location = New System.Drawing.Point(430, 136)
        Me.LabelControl2.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl2.Text = "Place"
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Location = New System.Drawing.Point(10, 58)
        Me.LabelControl1.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl1.Text = "Ref No"
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Location = New System.Drawing.Point(10, 162)
        Me.LabelControl6.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl6.Text = "Area"
        Me.TextEdit5.Name = "TextEdit5"
        Me.TextEdit5.Location = New System.Drawing.Point(640, 133)
        Me.TextEdit5.Size = New System.Drawing.Size(200, 20)
        Me.TextEdit4.Name = "TextEdit4"
        Me.TextEdit4.Location = New System.Drawing.Point(220, 159)
        Me.TextEdit4.Size = New System.Drawing.Size(200, 20)
        Me.TextEdit3.Name = "TextEdit3"
        Me.TextEdit3.Location = New System.Drawing.Point(640, 159)
        Me.TextEdit3.Size = New System.Drawing.Size(200, 20)
        Me.DateEdit1.Name = "DateEdit1"
        Me.DateEdit1.Location = New System.Drawing.Point(220, 81)
        Me.DateEdit1.Size = New System.Drawing.Size(200, 20)
        Me.TextEdit2.Name = "TextEdit2"
        Me.TextEdit2.Location = New System.Drawing.Point(220, 133)
        Me.TextEdit2.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Location = New System.Drawing.Point(430, 162)
        Me.LabelControl5.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl5.Text = "Street"
        Me.TextEdit6.Name = "TextEdit6"
        Me.TextEdit6.Location = New System.Drawing.Point(220, 185)
        Me.TextEdit6.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Location = New System.Drawing.Point(10, 188)
        Me.LabelControl7.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl7.Text = "Pincode"
        Me.DataGridView2.Name = "DataGridView2"
        Me.DataGridView2.Location = New System.Drawing.Point(10, 55)
        Me.DataGridView2.Size = New System.Drawing.Size(820, 200)
        Me.Label1.Name = "Label1"
        Me.Label1.Location = New System.Drawing.Point(640, 396)
        Me.Label1.Size = New System.Drawing.Size(200, 20)
        Me.Label1.Text = "0.00"
        Me.LabelControl20.Name = "LabelControl20"
        Me.LabelControl20.Location = New System.Drawing.Point(430, 396)
        Me.LabelControl20.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl20.Text = "Bill Amount"
        Me.LabelControl19.Name = "LabelControl19"
        Me.LabelControl19.Location = New System.Drawing.Point(10, 396)
        Me.LabelControl19.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl19.Text = "Round Off"
        Me.LabelControl18.Name = "LabelControl18"
        Me.LabelControl18.Location = New System.Drawing.Point(430, 370)
        Me.LabelControl18.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl18.Text = "Sub Total"
        Me.TextEdit17.Name = "TextEdit17"
        Me.TextEdit17.Location = New System.Drawing.Point(220, 393)
        Me.TextEdit17.Size = New System.Drawing.Size(200, 20)
        Me.TextEdit17.Text = "0.00"
        Me.Label2.Name = "Label2"
        Me.Label2.Location = New System.Drawing.Point(640, 370)
        Me.Label2.Size = New System.Drawing.Size(200, 20)
        Me.Label2.Text = "0.00"
        Me.ComboBoxEdit1.Name = "ComboBoxEdit1"
        Me.ComboBoxEdit1.Location = New System.Drawing.Point(430, 55)
        Me.ComboBoxEdit1.Size = New System.Drawing.Size(200, 20)
        Me.ComboBoxEdit3.Name = "ComboBoxEdit3"
        Me.ComboBoxEdit3.Location = New System.Drawing.Point(640, 419)
        Me.ComboBoxEdit3.Size = New System.Drawing.Size(200, 20)
        Me.ComboBoxEdit2.Name = "ComboBoxEdit2"
        Me.ComboBoxEdit2.Location = New System.Drawing.Point(220, 419)
        Me.ComboBoxEdit2.Size = New System.Drawing.Size(200, 20)
        Me.DGVItemMaster.Name = "DGVItemMaster"
        Me.DGVItemMaster.Location = New System.Drawing.Point(430, 55)
        Me.DGVItemMaster.Size = New System.Drawing.Size(410, 200)
        Me.DGVItemMaster.Visible = False
        Me.LabelControl43.Name = "LabelControl43"
        Me.LabelControl43.Location = New System.Drawing.Point(220, 370)
        Me.LabelControl43.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl44.Name = "LabelControl44"
        Me.LabelControl44.Location = New System.Drawing.Point(10, 370)
        Me.LabelControl44.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl44.Text = "Last Contractor Price :"
        Me.GroupControl10.Name = "GroupControl10"
        Me.GroupControl10.Location = New System.Drawing.Point(10, 55)
        Me.GroupControl10.Size = New System.Drawing.Size(840, 55)
        Me.GroupControl10.Visible = False
        Me.ComboBoxEdit18.Name = "ComboBoxEdit18"
        Me.ComboBoxEdit18.Location = New System.Drawing.Point(10, 25)
        Me.ComboBoxEdit18.Size = New System.Drawing.Size(200, 20)
        Me.GroupControl8.Name = "GroupControl8"
        Me.GroupControl8.Location = New System.Drawing.Point(10, 55)
        Me.GroupControl8.Size = New System.Drawing.Size(840, 55)
        Me.GroupControl8.Visible = False
        Me.GodownMastDataGridView.Name = "GodownMastDataGridView"
        Me.GodownMastDataGridView.Location = New System.Drawing.Point(420, 25)
        Me.GodownMastDataGridView.Size = New System.Drawing.Size(400, 200)
        Me.GodownMastDataGridView.Visible = False
        Me.ComboBoxEdit21.Name = "ComboBoxEdit21"
        Me.ComboBoxEdit21.Location = New System.Drawing.Point(10, 25)
        Me.ComboBoxEdit21.Size = New System.Drawing.Size(200, 20)
        Me.SimpleButton11.Name = "SimpleButton11"
        Me.SimpleButton11.Location = New System.Drawing.Point(10, 25)
        Me.SimpleButton11.Size = New System.Drawing.Size(200, 23)
        Me.SimpleButton11.Text = "Insert"
        Me.SimpleButton10.Name = "SimpleButton10"
        Me.SimpleButton10.Location = New System.Drawing.Point(220, 25)
        Me.SimpleButton10.Size = New System.Drawing.Size(200, 23)
        Me.SimpleButton10.Text = "Down"
        Me.SimpleButton9.Name = "SimpleButton9"
        Me.SimpleButton9.Location = New System.Drawing.Point(430, 25)
        Me.SimpleButton9.Size = New System.Drawing.Size(200, 23)
        Me.SimpleButton9.Text = "Up"
        Me.LabelControl15.Name = "LabelControl15"
        Me.LabelControl15.Location = New System.Drawing.Point(430, 240)
        Me.LabelControl15.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl15.Text = "DC Date"
        Me.LabelControl14.Name = "LabelControl14"
        Me.LabelControl14.Location = New System.Drawing.Point(10, 240)
        Me.LabelControl14.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl14.Text = "DC Nos"
        Me.LabelControl16.Name = "LabelControl16"
        Me.LabelControl16.Location = New System.Drawing.Point(220, 344)
        Me.LabelControl16.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl16.Visible = False
        Me.LabelControl17.Name = "LabelControl17"
        Me.LabelControl17.Location = New System.Drawing.Point(640, 344)
        Me.LabelControl17.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl17.Visible = False
        Me.LabelControl26.Name = "LabelControl26"
        Me.LabelControl26.Location = New System.Drawing.Point(430, 344)
        Me.LabelControl26.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl26.Text = "Total Job Work of the Month :"
        Me.LabelControl28.Name = "LabelControl28"
        Me.LabelControl28.Location = New System.Drawing.Point(10, 344)
        Me.LabelControl28.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl28.Text = "Contractor Current Balance :"
        Me.CheckedComboBoxEdit2.Name = "CheckedComboBoxEdit2"
        Me.CheckedComboBoxEdit2.Location = New System.Drawing.Point(220, 237)
        Me.CheckedComboBoxEdit2.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl29.Name = "LabelControl29"
        Me.LabelControl29.Location = New System.Drawing.Point(640, 318)
        Me.LabelControl29.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl30.Name = "LabelControl30"
        Me.LabelControl30.Location = New System.Drawing.Point(430, 318)
        Me.LabelControl30.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl30.Text = "Current Stock :"
        Me.PopupContainerControl1.Name = "PopupContainerControl1"
        Me.PopupContainerControl1.Location = New System.Drawing.Point(10, 1060)
        Me.PopupContainerControl1.Size = New System.Drawing.Size(840, 40)
        Me.LabelControl32.Name = "LabelControl32"
        Me.LabelControl32.Location = New System.Drawing.Point(430, 422)
        Me.LabelControl32.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl32.Text = "Bill No"
        Me.LabelControl31.Name = "LabelControl31"
        Me.LabelControl31.Location = New System.Drawing.Point(10, 422)
        Me.LabelControl31.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl31.Text = "Find by Contractor"
        Me.LabelControl33.Name = "LabelControl33"
        Me.LabelControl33.Location = New System.Drawing.Point(430, 84)
        Me.LabelControl33.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl33.Text = "Voucher Name"
        Me.ComboBoxEdit11.Name = "ComboBoxEdit11"
        Me.ComboBoxEdit11.Location = New System.Drawing.Point(640, 81)
        Me.ComboBoxEdit11.Size = New System.Drawing.Size(200, 20)
        Me.GroupControl7.Name = "GroupControl7"
        Me.GroupControl7.Location = New System.Drawing.Point(10, 55)
        Me.GroupControl7.Size = New System.Drawing.Size(840, 261)
        Me.GroupControl7.Visible = False
        Me.PopupContainerEdit2.Name = "PopupContainerEdit2"
        Me.PopupContainerEdit2.Location = New System.Drawing.Point(640, 55)
        Me.PopupContainerEdit2.Size = New System.Drawing.Size(200, 20)
        Me.GroupControl6.Name = "GroupControl6"
        Me.GroupControl6.Location = New System.Drawing.Point(10, 55)
        Me.GroupControl6.Size = New System.Drawing.Size(840, 55)
        Me.GroupControl6.Visible = False
        Me.SimpleButton3.Name = "SimpleButton3"
        Me.SimpleButton3.Location = New System.Drawing.Point(10, 25)
        Me.SimpleButton3.Size = New System.Drawing.Size(200, 23)
        Me.SimpleButton3.Text = "Close"
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Location = New System.Drawing.Point(220, 25)
        Me.TextBox1.Size = New System.Drawing.Size(200, 20)
        Me.DateEdit4.Name = "DateEdit4"
        Me.DateEdit4.Location = New System.Drawing.Point(227, 18)
        Me.DateEdit4.Size = New System.Drawing.Size(86, 20)
        Me.DateEdit3.Name = "DateEdit3"
        Me.DateEdit3.Location = New System.Drawing.Point(112, 18)
        Me.DateEdit3.Size = New System.Drawing.Size(86, 20)
        Me.DataGridView3.Name = "DataGridView3"
        Me.DataGridView3.Location = New System.Drawing.Point(10, 55)
        Me.DataGridView3.Size = New System.Drawing.Size(820, 200)
        Me.TextEdit19.Name = "TextEdit19"
        Me.TextEdit19.Location = New System.Drawing.Point(220, 107)
        Me.TextEdit19.Size = New System.Drawing.Size(200, 20)
        Me.TextEdit19.Visible = False
        Me.TextEdit18.Name = "TextEdit18"
        Me.TextEdit18.Location = New System.Drawing.Point(430, 107)
        Me.TextEdit18.Size = New System.Drawing.Size(200, 20)
        Me.TextEdit18.Visible = False
        Me.Controls.Add(Me.TextEdit22)
        Me.Controls.Add(Me.ComboBoxEdit5)
        Me.Controls.Add(Me.ComboBoxEdit4)
        Me.Controls.Add(Me.TextEdit20)
        Me.GroupControl4.Controls.Add(Me.TextEdit25)
        Me.GroupControl4.Controls.Add(Me.TextEdit24)
        Me.GroupControl4.Controls.Add(Me.ComboBoxEdit6)
        Me.Controls.Add(Me.PartyMastQueryDataGridView)
        Me.Controls.Add(Me.LedMastQueryDataGridView)
        Me.Controls.Add(Me.GroupControl5)
        Me.Controls.Add(Me.DGVItemMaster)
        Me.Controls.Add(Me.GroupControl10)
        Me.Controls.Add(Me.GroupControl8)
        Me.Controls.Add(Me.LabelControl16)
        Me.Controls.Add(Me.LabelControl17)
        Me.Controls.Add(Me.GroupControl7)
        Me.Controls.Add(Me.GroupControl6)
        Me.Controls.Add(Me.TextEdit19)
        Me.Controls.Add(Me.TextEdit18)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.GroupControl3)
        Me.Controls.Add(Me.ComboBoxEdit7)
        Me.Controls.Add(Me.TextEdit1)
        Me.Controls.Add(Me.TextEdit7)
        Me.Controls.Add(Me.DateEdit2)
        Me.Controls.Add(Me.LabelControl27)
        Me.Controls.Add(Me.LabelControl25)
        Me.Controls.Add(Me.LabelControl24)
        Me.Controls.Add(Me.LabelControl23)
        Me.Controls.Add(Me.LabelControl22)
        Me.Controls.Add(Me.LabelControl21)
        Me.Controls.Add(Me.TextEdit9)
        Me.Controls.Add(Me.TextEdit8)
        Me.Controls.Add(Me.TextEdit26)
        Me.Controls.Add(Me.LabelControl9)
        Me.Controls.Add(Me.LabelControl10)
        Me.Controls.Add(Me.LabelControl8)
        Me.Controls.Add(Me.ComboBoxEdit9)
        Me.Controls.Add(Me.ComboBoxEdit8)
        Me.Controls.Add(Me.LabelControl11)
        Me.Controls.Add(Me.ComboBoxEdit10)
        Me.Controls.Add(Me.TextEdit13)
        Me.Controls.Add(Me.GroupControl1)
        Me.Controls.Add(Me.GroupControl2)
        Me.Controls.Add(Me.GroupControl4)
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
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.LabelControl20)
        Me.Controls.Add(Me.LabelControl19)
        Me.Controls.Add(Me.LabelControl18)
        Me.Controls.Add(Me.TextEdit17)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.ComboBoxEdit1)
        Me.Controls.Add(Me.ComboBoxEdit3)
        Me.Controls.Add(Me.ComboBoxEdit2)
        Me.Controls.Add(Me.LabelControl43)
        Me.Controls.Add(Me.LabelControl44)
        Me.Controls.Add(Me.LabelControl15)
        Me.Controls.Add(Me.LabelControl14)
        Me.Controls.Add(Me.LabelControl26)
        Me.Controls.Add(Me.LabelControl28)
        Me.Controls.Add(Me.CheckedComboBoxEdit2)
        Me.Controls.Add(Me.LabelControl29)
        Me.Controls.Add(Me.LabelControl30)
        Me.Controls.Add(Me.PopupContainerControl1)
        Me.Controls.Add(Me.LabelControl32)
        Me.Controls.Add(Me.LabelControl31)
        Me.Controls.Add(Me.LabelControl33)
        Me.Controls.Add(Me.ComboBoxEdit11)
        Me.Controls.Add(Me.PopupContainerEdit2)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.GroupControl5.Controls.Add(Me.SimpleButton2)
        Me.GroupControl5.Controls.Add(Me.SimpleButton1)
        Me.GroupControl4.Controls.Add(Me.DataGridView2)
        Me.GroupControl4.Controls.Add(Me.SimpleButton11)
        Me.GroupControl4.Controls.Add(Me.SimpleButton10)
        Me.GroupControl4.Controls.Add(Me.SimpleButton9)
        Me.GroupControl10.Controls.Add(Me.ComboBoxEdit18)
        Me.GroupControl8.Controls.Add(Me.GodownMastDataGridView)
        Me.GroupControl8.Controls.Add(Me.ComboBoxEdit21)
        Me.GroupControl7.Controls.Add(Me.DateEdit4)
        Me.GroupControl7.Controls.Add(Me.DateEdit3)
        Me.GroupControl7.Controls.Add(Me.DataGridView3)
        Me.GroupControl7.Controls.Add(Me.ToolStrip2)
        Me.GroupControl6.Controls.Add(Me.SimpleButton3)
        Me.GroupControl6.Controls.Add(Me.TextBox1)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.ClientSize = New System.Drawing.Size(880, 1136)
        Me.Name = "SubBill"
        Me.Text = "Sub Order Bill"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
End Class
