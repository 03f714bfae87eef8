Partial Class SalesDC
    Inherits System.Windows.Forms.Form

    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TextEdit19 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TextEdit18 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TextEdit21 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents ComboBoxEdit4 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents TextEdit20 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents PartyMastQueryBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents EasyaccountDataSet As easyaccount.easyaccountDataSet
    Friend WithEvents TAPartyMastQuery As easyaccount.easyaccountDataSetTableAdapters.PartyMastQueryTableAdapter
    Friend WithEvents PartyMastQueryDataGridView As System.Windows.Forms.DataGridView
    Friend WithEvents ItemMasterBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents TAItemMaster As easyaccount.easyaccountDataSetTableAdapters.ItemMasterTableAdapter
    Friend WithEvents DGVItemMaster As System.Windows.Forms.DataGridView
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
    Friend WithEvents ComboBoxEdit6 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl8 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl10 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents ToolStripButton5 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CheckedComboBoxEdit1 As DevExpress.XtraEditors.CheckedComboBoxEdit
    Friend WithEvents ItemCodeCol1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ItemNameCol1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ItemIDCol1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LabelControl29 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl30 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents PopupContainerControl1 As DevExpress.XtraEditors.PopupContainerControl
    Friend WithEvents LabelControl13 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl12 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents GroupControl7 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents PopupContainerEdit2 As DevExpress.XtraEditors.PopupContainerEdit
    Friend WithEvents GroupControl4 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents SimpleButton3 As DevExpress.XtraEditors.SimpleButton

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.NewSalesDCMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ViewSalesDCMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DeleteDCMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.FindSalesDCMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton5 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton4 = New System.Windows.Forms.ToolStripButton
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl
        Me.GroupControl11 = New DevExpress.XtraEditors.GroupControl
        Me.SimpleButton6 = New DevExpress.XtraEditors.SimpleButton
        Me.TextBox2 = New System.Windows.Forms.TextBox
        Me.GroupControl7 = New DevExpress.XtraEditors.GroupControl
        Me.PopupContainerEdit2 = New DevExpress.XtraEditors.PopupContainerEdit
        Me.PopupContainerControl1 = New DevExpress.XtraEditors.PopupContainerControl
        Me.ComboBoxEdit3 = New DevExpress.XtraEditors.ComboBoxEdit
        Me.ComboBoxEdit2 = New DevExpress.XtraEditors.ComboBoxEdit
        Me.DateEdit5 = New DevExpress.XtraEditors.DateEdit
        Me.DateEdit6 = New DevExpress.XtraEditors.DateEdit
        Me.DataGridView3 = New System.Windows.Forms.DataGridView
        Me.ToolStrip2 = New System.Windows.Forms.ToolStrip
        Me.ToolStripButton6 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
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
        Me.EasyaccountDataSet1 = New easyaccount.easyaccountDataSet1
        Me.GodownMastDataGridView = New System.Windows.Forms.DataGridView
        Me.GodownNameCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.GodownIDCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.GodownMastBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.PartyMastQueryDataGridView = New System.Windows.Forms.DataGridView
        Me.NameCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PlaceCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DiscountCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.StreetCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.AreaCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PincodeCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PartyIDCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.LedgerIDCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DisTypeCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PartyMastQueryBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.EasyaccountDataSet = New easyaccount.easyaccountDataSet
        Me.GroupControl4 = New DevExpress.XtraEditors.GroupControl
        Me.ComboBoxEdit21 = New DevExpress.XtraEditors.TextEdit
        Me.ComboBoxEdit18 = New DevExpress.XtraEditors.ComboBoxEdit
        Me.ComboBoxEdit1 = New DevExpress.XtraEditors.ComboBoxEdit
        Me.LabelControl26 = New DevExpress.XtraEditors.LabelControl
        Me.TextEdit15 = New DevExpress.XtraEditors.TextEdit
        Me.TextEdit8 = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl22 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl27 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl21 = New DevExpress.XtraEditors.LabelControl
        Me.TextEdit9 = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl9 = New DevExpress.XtraEditors.LabelControl
        Me.TextEdit1 = New DevExpress.XtraEditors.TextEdit
        Me.ComboBoxEdit7 = New DevExpress.XtraEditors.ComboBoxEdit
        Me.LabelControl23 = New DevExpress.XtraEditors.LabelControl
        Me.TextEdit7 = New DevExpress.XtraEditors.TextEdit
        Me.DGVPurBillDetailDesc = New System.Windows.Forms.DataGridView
        Me.PurQtyCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PurDescCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PurBillAllDetailBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.SimpleButton3 = New DevExpress.XtraEditors.SimpleButton
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.GroupControl10 = New DevExpress.XtraEditors.GroupControl
        Me.SimpleButton5 = New DevExpress.XtraEditors.SimpleButton
        Me.DGVSalesItems = New System.Windows.Forms.DataGridView
        Me.ItemCodeCol2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ItemNameCol2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ItemIDCol2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.SalesOrdIDCol2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.SalesOrderSelDetailBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.GroupControl6 = New DevExpress.XtraEditors.GroupControl
        Me.LabelControl29 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl30 = New DevExpress.XtraEditors.LabelControl
        Me.DGVItemMaster = New System.Windows.Forms.DataGridView
        Me.ItemCodeCol1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ItemNameCol1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ItemIDCol1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ItemMasterBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.GroupControl5 = New DevExpress.XtraEditors.GroupControl
        Me.SimpleButton2 = New DevExpress.XtraEditors.SimpleButton
        Me.SimpleButton1 = New DevExpress.XtraEditors.SimpleButton
        Me.TextEdit23 = New DevExpress.XtraEditors.TextEdit
        Me.TextEdit22 = New DevExpress.XtraEditors.TextEdit
        Me.TextEdit21 = New DevExpress.XtraEditors.TextEdit
        Me.ComboBoxEdit4 = New DevExpress.XtraEditors.ComboBoxEdit
        Me.TextEdit20 = New DevExpress.XtraEditors.TextEdit
        Me.TextEdit19 = New DevExpress.XtraEditors.TextEdit
        Me.TextEdit18 = New DevExpress.XtraEditors.TextEdit
        Me.DataGridView1 = New System.Windows.Forms.DataGridView
        Me.SlNoCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ItemCodeCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ItemNameCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.QtyCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.QtyUnitCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.FreeCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PriceCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PriceUnitCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DisCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.AmountCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.MainUnitCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.InnerUnitCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.UnitNosCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DecPlaceCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.UnitTypeCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.SalesPerCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ItemIDCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.VATPerCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DutyTypeCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DescriptionCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.SalesOrdIDCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.GodNameCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.GodIDCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.OldItemIDCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.GroupControl2 = New DevExpress.XtraEditors.GroupControl
        Me.TextEdit6 = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl
        Me.TextEdit5 = New DevExpress.XtraEditors.TextEdit
        Me.TextEdit4 = New DevExpress.XtraEditors.TextEdit
        Me.TextEdit3 = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl
        Me.DateEdit1 = New DevExpress.XtraEditors.DateEdit
        Me.TextEdit2 = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl25 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl24 = New DevExpress.XtraEditors.LabelControl
        Me.GroupControl3 = New DevExpress.XtraEditors.GroupControl
        Me.TextEdit10 = New DevExpress.XtraEditors.TextEdit
        Me.CheckedComboBoxEdit1 = New DevExpress.XtraEditors.CheckedComboBoxEdit
        Me.TextEdit11 = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl15 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl14 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl13 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl12 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl11 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl10 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl
        Me.DefaultLookAndFeel1 = New DevExpress.LookAndFeel.DefaultLookAndFeel(Me.components)
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.TAPartyMastQuery = New easyaccount.easyaccountDataSetTableAdapters.PartyMastQueryTableAdapter
        Me.TAItemMaster = New easyaccount.easyaccountDataSetTableAdapters.ItemMasterTableAdapter
        Me.TASalesOrderSelDetail = New easyaccount.easyaccountDataSet1TableAdapters.SalesOrderSelDetailTableAdapter
        Me.TAPurBillAllDetail = New easyaccount.easyaccountDataSet1TableAdapters.PurBillAllDetailTableAdapter
        Me.TAGodownMast = New easyaccount.easyaccountDataSet1TableAdapters.GodownMastTableAdapter
        Me.DCDateCol = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DCNoCol = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SupNameCol = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IsDCUsedCol = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PurBillNoCol = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PurBillDateCol = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PurDCIDCol = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator()
        Me.DateEdit2 = New DevExpress.XtraEditors.DateEdit()
        Me.TextEdit25 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit24 = New DevExpress.XtraEditors.TextEdit()
        Me.ComboBoxEdit5 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.ComboBoxEdit6 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ErrorProvider1.ContainerControl = Me
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(980, 24)
        Me.MenuStrip1.Text = "MenuStrip1"
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewSalesDCMenuItem, Me.ViewSalesDCMenuItem, Me.DeleteDCMenuItem, Me.FindSalesDCMenuItem, Me.ToolStripMenuItem3, Me.ToolStripMenuItem4, Me.ToolStripMenuItem1, Me.ExitToolStripMenuItem, Me.ToolStripMenuItem2})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Text = "&File"
        Me.NewSalesDCMenuItem.Name = "NewSalesDCMenuItem"
        Me.NewSalesDCMenuItem.Text = "New Sales DC"
        Me.ViewSalesDCMenuItem.Name = "ViewSalesDCMenuItem"
        Me.ViewSalesDCMenuItem.Text = "Open Sales DC"
        Me.DeleteDCMenuItem.Name = "DeleteDCMenuItem"
        Me.DeleteDCMenuItem.Text = "Delete DC"
        Me.FindSalesDCMenuItem.Name = "FindSalesDCMenuItem"
        Me.FindSalesDCMenuItem.Text = "View Sales DCs"
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Text = "Ledger Master"
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Text = "Delete Item Row"
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Text = "E&xit"
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 643)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(980, 22)
        Me.StatusStrip1.Text = "StatusStrip1"
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Text = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Visible = False
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton1, Me.ToolStripButton5, Me.ToolStripSeparator5, Me.ToolStripButton2, Me.ToolStripButton3, Me.ToolStripSeparator4, Me.ToolStripButton4, Me.ToolStripLabel1, Me.ToolStripSeparator2, Me.ToolStripSeparator3})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 24)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(980, 25)
        Me.ToolStrip1.Text = "ToolStrip1"
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Text = "New Sales DC"
        Me.ToolStripButton5.Name = "ToolStripButton5"
        Me.ToolStripButton5.Text = "Print DC"
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Text = "Delete DC"
        Me.ToolStripButton3.Name = "ToolStripButton3"
        Me.ToolStripButton3.Text = "E&xit"
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripButton4.Name = "ToolStripButton4"
        Me.ToolStripButton4.Text = "View Sales DCs"
        Me.Timer1.Interval = 500
        Me.GroupControl1.Controls.Add(Me.GroupControl11)
        Me.GroupControl1.Controls.Add(Me.GroupControl7)
        Me.GroupControl1.Controls.Add(Me.GodownMastDataGridView)
        Me.GroupControl1.Controls.Add(Me.PartyMastQueryDataGridView)
        Me.GroupControl1.Controls.Add(Me.DGVPurBillDetailDesc)
        Me.GroupControl1.Controls.Add(Me.GroupControl10)
        Me.GroupControl1.Controls.Add(Me.DGVSalesItems)
        Me.GroupControl1.Controls.Add(Me.GroupControl6)
        Me.GroupControl1.Controls.Add(Me.PopupContainerControl1)
        Me.GroupControl1.Controls.Add(Me.LabelControl29)
        Me.GroupControl1.Controls.Add(Me.LabelControl30)
        Me.GroupControl1.Controls.Add(Me.DGVItemMaster)
        Me.GroupControl1.Controls.Add(Me.GroupControl5)
        Me.GroupControl1.Controls.Add(Me.TextEdit23)
        Me.GroupControl1.Controls.Add(Me.TextEdit22)
        Me.GroupControl1.Controls.Add(Me.TextEdit21)
        Me.GroupControl1.Controls.Add(Me.ComboBoxEdit4)
        Me.GroupControl1.Controls.Add(Me.TextEdit20)
        Me.GroupControl1.Controls.Add(Me.TextEdit19)
        Me.GroupControl1.Controls.Add(Me.TextEdit18)
        Me.GroupControl1.Controls.Add(Me.ComboBoxEdit7)
        Me.GroupControl1.Controls.Add(Me.DataGridView1)
        Me.GroupControl1.Controls.Add(Me.GroupControl2)
        Me.GroupControl1.Controls.Add(Me.GroupControl3)
        Me.GroupControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupControl1.Location = New System.Drawing.Point(0, 49)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(980, 594)
        Me.GroupControl11.Controls.Add(Me.SimpleButton6)
        Me.GroupControl11.Controls.Add(Me.TextBox2)
        Me.GroupControl11.Location = New System.Drawing.Point(855, 468)
        Me.GroupControl11.Name = "GroupControl11"
        Me.GroupControl11.Size = New System.Drawing.Size(618, 323)
        Me.GroupControl11.Visible = False
        Me.SimpleButton6.Location = New System.Drawing.Point(5, 0)
        Me.SimpleButton6.Name = "SimpleButton6"
        Me.SimpleButton6.Size = New System.Drawing.Size(47, 19)
        Me.SimpleButton6.Text = "Close"
        Me.TextBox2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextBox2.Location = New System.Drawing.Point(2, 22)
        Me.TextBox2.Multiline = True
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.TextBox2.Size = New System.Drawing.Size(614, 299)
        Me.GroupControl7.Controls.Add(Me.GroupControl4)
        Me.GroupControl7.Controls.Add(Me.DataGridView3)
        Me.GroupControl7.Controls.Add(Me.ToolStrip2)
        Me.GroupControl7.Location = New System.Drawing.Point(780, 525)
        Me.GroupControl7.Name = "GroupControl7"
        Me.GroupControl7.Size = New System.Drawing.Size(561, 160)
        Me.GroupControl7.Visible = False
        Me.PopupContainerEdit2.EditValue = "Find Entry..."
        Me.PopupContainerEdit2.Location = New System.Drawing.Point(405, 22)
        Me.PopupContainerEdit2.Name = "PopupContainerEdit2"
        Me.PopupContainerEdit2.Properties.PopupControl = Me.PopupContainerControl1
        Me.PopupContainerEdit2.Size = New System.Drawing.Size(95, 20)
        Me.PopupContainerControl1.Controls.Add(Me.ComboBoxEdit3)
        Me.PopupContainerControl1.Controls.Add(Me.ComboBoxEdit2)
        Me.PopupContainerControl1.Location = New System.Drawing.Point(917, 186)
        Me.PopupContainerControl1.Name = "PopupContainerControl1"
        Me.PopupContainerControl1.Size = New System.Drawing.Size(290, 67)
        Me.ComboBoxEdit3.Location = New System.Drawing.Point(104, 36)
        Me.ComboBoxEdit3.Name = "ComboBoxEdit3"
        Me.ComboBoxEdit3.Size = New System.Drawing.Size(81, 20)
        Me.ComboBoxEdit2.Location = New System.Drawing.Point(104, 10)
        Me.ComboBoxEdit2.Name = "ComboBoxEdit2"
        Me.ComboBoxEdit2.Size = New System.Drawing.Size(171, 20)
        Me.DateEdit5.EditValue = New Date(2008, 5, 20, 0, 0, 0, 0)
        Me.DateEdit5.Location = New System.Drawing.Point(70, 22)
        Me.DateEdit5.Name = "DateEdit5"
        Me.DateEdit5.Size = New System.Drawing.Size(110, 20)
        Me.DateEdit6.EditValue = New Date(2008, 5, 20, 0, 0, 0, 0)
        Me.DateEdit6.Location = New System.Drawing.Point(179, 22)
        Me.DateEdit6.Name = "DateEdit6"
        Me.DateEdit6.Size = New System.Drawing.Size(110, 20)
        Me.DataGridView3.AllowUserToAddRows = False
        Me.DataGridView3.AllowUserToDeleteRows = False
        Me.DataGridView3.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DCDateCol, Me.DCNoCol, Me.SupNameCol, Me.IsDCUsedCol, Me.PurBillNoCol, Me.PurBillDateCol, Me.PurDCIDCol})
        Me.DataGridView3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridView3.Location = New System.Drawing.Point(2, 47)
        Me.DataGridView3.Name = "DataGridView3"
        Me.DataGridView3.ReadOnly = True
        Me.DataGridView3.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.DataGridView3.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView3.Size = New System.Drawing.Size(557, 111)
        Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton6, Me.ToolStripSeparator1, Me.ToolStripLabel2, New System.Windows.Forms.ToolStripControlHost(Me.DateEdit5), Me.ToolStripLabel3, New System.Windows.Forms.ToolStripControlHost(Me.DateEdit6), Me.ToolStripButton11, Me.ToolStripSeparator7, Me.ToolStripButton7, Me.ToolStripSeparator8, Me.ToolStripButton12, Me.ToolStripSeparator6, Me.ToolStripButton9, Me.ToolStripSeparator9, Me.ToolStripLabel4, New System.Windows.Forms.ToolStripControlHost(Me.PopupContainerEdit2), Me.ToolStripSeparator10, Me.ToolStripButton8, Me.ToolStripSeparator11})
        Me.ToolStrip2.Location = New System.Drawing.Point(2, 22)
        Me.ToolStrip2.Name = "ToolStrip2"
        Me.ToolStrip2.Size = New System.Drawing.Size(557, 25)
        Me.ToolStrip2.Text = "ToolStrip2"
        Me.ToolStripButton6.Name = "ToolStripButton6"
        Me.ToolStripButton6.Text = "Refresh"
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripLabel2.Name = "ToolStripLabel2"
        Me.ToolStripLabel2.Text = "From"
        Me.ToolStripLabel3.Name = "ToolStripLabel3"
        Me.ToolStripLabel3.Text = "To"
        Me.ToolStripButton11.Name = "ToolStripButton11"
        Me.ToolStripButton11.Text = "View DCs"
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripButton7.Name = "ToolStripButton7"
        Me.ToolStripButton7.Text = "Print Selected Sales DC"
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripButton12.Name = "ToolStripButton12"
        Me.ToolStripButton12.Text = "Export to Excel"
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripButton9.Name = "ToolStripButton9"
        Me.ToolStripButton9.Text = "Save"
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripLabel4.Name = "ToolStripLabel4"
        Me.ToolStripLabel4.Text = "Find Entry"
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripButton8.Name = "ToolStripButton8"
        Me.ToolStripButton8.Text = "Close"
        Me.EasyaccountDataSet1.DataSetName = "easyaccountDataSet1"
        Me.GodownMastDataGridView.AllowUserToAddRows = False
        Me.GodownMastDataGridView.AllowUserToDeleteRows = False
        Me.GodownMastDataGridView.AutoGenerateColumns = False
        Me.GodownMastDataGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.GodownNameCol, Me.GodownIDCol})
        Me.GodownMastDataGridView.DataSource = Me.GodownMastBindingSource
        Me.GodownMastDataGridView.Location = New System.Drawing.Point(653, 3)
        Me.GodownMastDataGridView.Name = "GodownMastDataGridView"
        Me.GodownMastDataGridView.ReadOnly = True
        Me.GodownMastDataGridView.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.GodownMastDataGridView.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GodownMastDataGridView.Size = New System.Drawing.Size(224, 163)
        Me.GodownMastDataGridView.Visible = False
        Me.GodownNameCol.DataPropertyName = "GodownName"
        Me.GodownNameCol.HeaderText = "Godown Name"
        Me.GodownNameCol.Name = "GodownNameCol"
        Me.GodownNameCol.ReadOnly = True
        Me.GodownIDCol.DataPropertyName = "GodownID"
        Me.GodownIDCol.HeaderText = "GodownID"
        Me.GodownIDCol.Name = "GodownIDCol"
        Me.GodownIDCol.ReadOnly = True
        Me.GodownIDCol.Visible = False
        Me.GodownMastBindingSource.DataMember = "GodownMast"
        Me.GodownMastBindingSource.DataSource = Me.EasyaccountDataSet1
        Me.PartyMastQueryDataGridView.AllowUserToAddRows = False
        Me.PartyMastQueryDataGridView.AllowUserToDeleteRows = False
        Me.PartyMastQueryDataGridView.AutoGenerateColumns = False
        Me.PartyMastQueryDataGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.NameCol, Me.PlaceCol, Me.DiscountCol, Me.StreetCol, Me.AreaCol, Me.PincodeCol, Me.PartyIDCol, Me.LedgerIDCol, Me.DisTypeCol})
        Me.PartyMastQueryDataGridView.DataSource = Me.PartyMastQueryBindingSource
        Me.PartyMastQueryDataGridView.Location = New System.Drawing.Point(60, 132)
        Me.PartyMastQueryDataGridView.Name = "PartyMastQueryDataGridView"
        Me.PartyMastQueryDataGridView.ReadOnly = True
        Me.PartyMastQueryDataGridView.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.PartyMastQueryDataGridView.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.PartyMastQueryDataGridView.Size = New System.Drawing.Size(404, 196)
        Me.PartyMastQueryDataGridView.Visible = False
        Me.NameCol.DataPropertyName = "Name"
        Me.NameCol.HeaderText = "Customer Name"
        Me.NameCol.Name = "NameCol"
        Me.NameCol.ReadOnly = True
        Me.PlaceCol.DataPropertyName = "Place"
        Me.PlaceCol.HeaderText = "Place"
        Me.PlaceCol.Name = "PlaceCol"
        Me.PlaceCol.ReadOnly = True
        Me.DiscountCol.DataPropertyName = "Discount"
        Me.DiscountCol.HeaderText = "Discount"
        Me.DiscountCol.Name = "DiscountCol"
        Me.DiscountCol.ReadOnly = True
        Me.DiscountCol.Visible = False
        Me.StreetCol.DataPropertyName = "Street"
        Me.StreetCol.HeaderText = "Street"
        Me.StreetCol.Name = "StreetCol"
        Me.StreetCol.ReadOnly = True
        Me.StreetCol.Visible = False
        Me.AreaCol.DataPropertyName = "Area"
        Me.AreaCol.HeaderText = "Area"
        Me.AreaCol.Name = "AreaCol"
        Me.AreaCol.ReadOnly = True
        Me.AreaCol.Visible = False
        Me.PincodeCol.DataPropertyName = "Pincode"
        Me.PincodeCol.HeaderText = "Pincode"
        Me.PincodeCol.Name = "PincodeCol"
        Me.PincodeCol.ReadOnly = True
        Me.PincodeCol.Visible = False
        Me.PartyIDCol.DataPropertyName = "PartyID"
        Me.PartyIDCol.HeaderText = "PartyID"
        Me.PartyIDCol.Name = "PartyIDCol"
        Me.PartyIDCol.ReadOnly = True
        Me.PartyIDCol.Visible = False
        Me.LedgerIDCol.DataPropertyName = "LedgerID"
        Me.LedgerIDCol.HeaderText = "LedgerID"
        Me.LedgerIDCol.Name = "LedgerIDCol"
        Me.LedgerIDCol.ReadOnly = True
        Me.LedgerIDCol.Visible = False
        Me.DisTypeCol.DataPropertyName = "DisType"
        Me.DisTypeCol.HeaderText = "DisType"
        Me.DisTypeCol.Name = "DisTypeCol"
        Me.DisTypeCol.ReadOnly = True
        Me.DisTypeCol.Visible = False
        Me.PartyMastQueryBindingSource.DataMember = "PartyMastQuery"
        Me.PartyMastQueryBindingSource.DataSource = Me.EasyaccountDataSet
        Me.EasyaccountDataSet.DataSetName = "easyaccountDataSet"
        Me.GroupControl6.Controls.Add(Me.ComboBoxEdit21)
        Me.GroupControl4.Location = New System.Drawing.Point(2, 47)
        Me.GroupControl4.Name = "GroupControl4"
        Me.GroupControl4.Size = New System.Drawing.Size(791, 446)
        Me.GroupControl4.Visible = False
        Me.ComboBoxEdit21.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ComboBoxEdit21.Location = New System.Drawing.Point(2, 22)
        Me.ComboBoxEdit21.Name = "ComboBoxEdit21"
        Me.ComboBoxEdit21.Size = New System.Drawing.Size(259, 20)
        Me.ComboBoxEdit18.Location = New System.Drawing.Point(2, 22)
        Me.ComboBoxEdit18.Name = "ComboBoxEdit18"
        Me.ComboBoxEdit18.Size = New System.Drawing.Size(236, 20)
        Me.ComboBoxEdit1.Name = "ComboBoxEdit1"
        Me.ComboBoxEdit1.Size = New System.Drawing.Size(90, 20)
        Me.ComboBoxEdit1.Location = New System.Drawing.Point(581, 27)
        Me.LabelControl26.Location = New System.Drawing.Point(22, 31)
        Me.LabelControl26.Name = "LabelControl26"
        Me.LabelControl26.Size = New System.Drawing.Size(81, 13)
        Me.LabelControl26.Text = "Sales Ex Name"
        Me.TextEdit15.Location = New System.Drawing.Point(120, 30)
        Me.TextEdit15.Name = "TextEdit15"
        Me.TextEdit15.Size = New System.Drawing.Size(80, 20)
        Me.TextEdit8.Location = New System.Drawing.Point(166, 395)
        Me.TextEdit8.Name = "TextEdit8"
        Me.TextEdit8.Size = New System.Drawing.Size(250, 20)
        Me.LabelControl22.Location = New System.Drawing.Point(69, 440)
        Me.LabelControl22.Name = "LabelControl22"
        Me.LabelControl22.Size = New System.Drawing.Size(91, 13)
        Me.LabelControl22.Text = "LR/Receipt No"
        Me.LabelControl27.Location = New System.Drawing.Point(90, 419)
        Me.LabelControl27.Name = "LabelControl27"
        Me.LabelControl27.Size = New System.Drawing.Size(70, 13)
        Me.LabelControl27.Text = "Vehicle No"
        Me.LabelControl21.Location = New System.Drawing.Point(111, 461)
        Me.LabelControl21.Name = "LabelControl21"
        Me.LabelControl21.Size = New System.Drawing.Size(49, 13)
        Me.LabelControl21.Text = "Freight"
        Me.TextEdit9.Location = New System.Drawing.Point(166, 416)
        Me.TextEdit9.Name = "TextEdit9"
        Me.TextEdit9.Size = New System.Drawing.Size(120, 20)
        Me.LabelControl9.Location = New System.Drawing.Point(455, 398)
        Me.LabelControl9.Name = "LabelControl9"
        Me.LabelControl9.Size = New System.Drawing.Size(105, 13)
        Me.LabelControl9.Text = "Packing Details"
        Me.TextEdit1.Location = New System.Drawing.Point(106, 70)
        Me.TextEdit1.Name = "TextEdit1"
        Me.TextEdit1.Size = New System.Drawing.Size(350, 20)
        Me.ComboBoxEdit7.EditValue = "None"
        Me.ComboBoxEdit7.Location = New System.Drawing.Point(306, 56)
        Me.ComboBoxEdit7.Name = "ComboBoxEdit7"
        Me.ComboBoxEdit7.Visible = False
        Me.ComboBoxEdit7.Properties.Items.AddRange(New Object() {"Paid", "To Pay", "None"})
        Me.ComboBoxEdit7.Size = New System.Drawing.Size(79, 20)
        Me.LabelControl23.Location = New System.Drawing.Point(6, 398)
        Me.LabelControl23.Name = "LabelControl23"
        Me.LabelControl23.Size = New System.Drawing.Size(154, 13)
        Me.LabelControl23.Text = "Transport/Courier Name"
        Me.TextEdit7.Location = New System.Drawing.Point(106, 28)
        Me.TextEdit7.Name = "TextEdit7"
        Me.TextEdit7.Size = New System.Drawing.Size(120, 20)
        Me.DGVPurBillDetailDesc.AllowUserToAddRows = False
        Me.DGVPurBillDetailDesc.AllowUserToDeleteRows = False
        Me.DGVPurBillDetailDesc.AutoGenerateColumns = False
        Me.DGVPurBillDetailDesc.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.PurQtyCol, Me.PurDescCol})
        Me.DGVPurBillDetailDesc.DataSource = Me.PurBillAllDetailBindingSource
        Me.DGVPurBillDetailDesc.Location = New System.Drawing.Point(501, 3)
        Me.DGVPurBillDetailDesc.Name = "DGVPurBillDetailDesc"
        Me.DGVPurBillDetailDesc.ReadOnly = True
        Me.DGVPurBillDetailDesc.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.DGVPurBillDetailDesc.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGVPurBillDetailDesc.Size = New System.Drawing.Size(326, 161)
        Me.DGVPurBillDetailDesc.Visible = False
        Me.PurQtyCol.DataPropertyName = "Qty"
        Me.PurQtyCol.HeaderText = "Qty"
        Me.PurQtyCol.Name = "PurQtyCol"
        Me.PurQtyCol.ReadOnly = True
        Me.PurDescCol.DataPropertyName = "Description"
        Me.PurDescCol.HeaderText = "Description"
        Me.PurDescCol.Name = "PurDescCol"
        Me.PurDescCol.ReadOnly = True
        Me.PurBillAllDetailBindingSource.DataMember = "PurBillAllDetail"
        Me.PurBillAllDetailBindingSource.DataSource = Me.EasyaccountDataSet1
        Me.SimpleButton3.Location = New System.Drawing.Point(748, 1)
        Me.SimpleButton3.Name = "SimpleButton3"
        Me.SimpleButton3.Size = New System.Drawing.Size(46, 18)
        Me.SimpleButton3.Text = "Close"
        Me.TextBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextBox1.Location = New System.Drawing.Point(2, 22)
        Me.TextBox1.Multiline = True
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.TextBox1.Size = New System.Drawing.Size(795, 378)
        Me.GroupControl10.Location = New System.Drawing.Point(460, 195)
        Me.GroupControl10.Name = "GroupControl10"
        Me.GroupControl10.Size = New System.Drawing.Size(240, 44)
        Me.GroupControl10.Text = "Item Description"
        Me.GroupControl10.Visible = False
        Me.SimpleButton5.Location = New System.Drawing.Point(58, 0)
        Me.SimpleButton5.Name = "SimpleButton5"
        Me.SimpleButton5.Size = New System.Drawing.Size(47, 19)
        Me.SimpleButton5.Text = "Print"
        Me.DGVSalesItems.AllowUserToAddRows = False
        Me.DGVSalesItems.AllowUserToDeleteRows = False
        Me.DGVSalesItems.AutoGenerateColumns = False
        Me.DGVSalesItems.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ItemCodeCol2, Me.ItemNameCol2, Me.ItemIDCol2, Me.SalesOrdIDCol2})
        Me.DGVSalesItems.DataSource = Me.SalesOrderSelDetailBindingSource
        Me.DGVSalesItems.Location = New System.Drawing.Point(501, 3)
        Me.DGVSalesItems.Name = "DGVSalesItems"
        Me.DGVSalesItems.ReadOnly = True
        Me.DGVSalesItems.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.DGVSalesItems.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGVSalesItems.Size = New System.Drawing.Size(410, 161)
        Me.DGVSalesItems.Visible = False
        Me.ItemCodeCol2.DataPropertyName = "ItemCode"
        Me.ItemCodeCol2.HeaderText = "Item Code"
        Me.ItemCodeCol2.Name = "ItemCodeCol2"
        Me.ItemCodeCol2.ReadOnly = True
        Me.ItemNameCol2.DataPropertyName = "ItemName"
        Me.ItemNameCol2.HeaderText = "Item Name"
        Me.ItemNameCol2.Name = "ItemNameCol2"
        Me.ItemNameCol2.ReadOnly = True
        Me.ItemIDCol2.DataPropertyName = "ItemID"
        Me.ItemIDCol2.HeaderText = "ItemID"
        Me.ItemIDCol2.Name = "ItemIDCol2"
        Me.ItemIDCol2.ReadOnly = True
        Me.ItemIDCol2.Visible = False
        Me.SalesOrdIDCol2.DataPropertyName = "SalesOrdID"
        Me.SalesOrdIDCol2.HeaderText = "SalesOrdID"
        Me.SalesOrdIDCol2.Name = "SalesOrdIDCol2"
        Me.SalesOrdIDCol2.ReadOnly = True
        Me.SalesOrdIDCol2.Visible = False
        Me.SalesOrderSelDetailBindingSource.DataMember = "SalesOrderSelDetail"
        Me.SalesOrderSelDetailBindingSource.DataSource = Me.EasyaccountDataSet1
        Me.GroupControl6.Location = New System.Drawing.Point(645, 187)
        Me.GroupControl6.Name = "GroupControl6"
        Me.GroupControl6.Size = New System.Drawing.Size(263, 44)
        Me.GroupControl6.Text = "Godown Name"
        Me.GroupControl6.Visible = False
        Me.LabelControl29.Location = New System.Drawing.Point(154, 374)
        Me.LabelControl29.Name = "LabelControl29"
        Me.LabelControl29.Size = New System.Drawing.Size(7, 13)
        Me.LabelControl29.Text = "0"
        Me.LabelControl30.Location = New System.Drawing.Point(65, 374)
        Me.LabelControl30.Name = "LabelControl30"
        Me.LabelControl30.Size = New System.Drawing.Size(84, 13)
        Me.LabelControl30.Text = "Current Stock :"
        Me.DGVItemMaster.AllowUserToAddRows = False
        Me.DGVItemMaster.AllowUserToDeleteRows = False
        Me.DGVItemMaster.AutoGenerateColumns = False
        Me.DGVItemMaster.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ItemCodeCol1, Me.ItemNameCol1, Me.ItemIDCol1})
        Me.DGVItemMaster.DataSource = Me.ItemMasterBindingSource
        Me.DGVItemMaster.Location = New System.Drawing.Point(502, 4)
        Me.DGVItemMaster.Name = "DGVItemMaster"
        Me.DGVItemMaster.ReadOnly = True
        Me.DGVItemMaster.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.DGVItemMaster.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGVItemMaster.Size = New System.Drawing.Size(410, 161)
        Me.DGVItemMaster.Visible = False
        Me.ItemCodeCol1.DataPropertyName = "ItemCode"
        Me.ItemCodeCol1.HeaderText = "Item Code"
        Me.ItemCodeCol1.Name = "ItemCodeCol1"
        Me.ItemCodeCol1.ReadOnly = True
        Me.ItemNameCol1.DataPropertyName = "ItemName"
        Me.ItemNameCol1.HeaderText = "Item Name"
        Me.ItemNameCol1.Name = "ItemNameCol1"
        Me.ItemNameCol1.ReadOnly = True
        Me.ItemIDCol1.DataPropertyName = "ItemID"
        Me.ItemIDCol1.HeaderText = "ItemID"
        Me.ItemIDCol1.Name = "ItemIDCol1"
        Me.ItemIDCol1.ReadOnly = True
        Me.ItemIDCol1.Visible = False
        Me.ItemMasterBindingSource.DataMember = "ItemMaster"
        Me.ItemMasterBindingSource.DataSource = Me.EasyaccountDataSet
        Me.GroupControl5.Controls.Add(Me.SimpleButton2)
        Me.GroupControl5.Controls.Add(Me.SimpleButton1)
        Me.GroupControl5.Location = New System.Drawing.Point(482, 468)
        Me.GroupControl5.Name = "GroupControl5"
        Me.GroupControl5.Size = New System.Drawing.Size(167, 79)
        Me.GroupControl5.Text = "Are You Sure to Save...??"
        Me.GroupControl5.Visible = False
        Me.SimpleButton2.Location = New System.Drawing.Point(84, 37)
        Me.SimpleButton2.Name = "SimpleButton2"
        Me.SimpleButton2.Size = New System.Drawing.Size(51, 26)
        Me.SimpleButton2.Text = "No"
        Me.SimpleButton1.Location = New System.Drawing.Point(27, 37)
        Me.SimpleButton1.Name = "SimpleButton1"
        Me.SimpleButton1.Size = New System.Drawing.Size(51, 26)
        Me.SimpleButton1.Text = "Yes"
        Me.TextEdit23.Location = New System.Drawing.Point(460, 199)
        Me.TextEdit23.Name = "TextEdit23"
        Me.TextEdit23.Size = New System.Drawing.Size(66, 20)
        Me.TextEdit23.Visible = False
        Me.TextEdit22.Location = New System.Drawing.Point(371, 201)
        Me.TextEdit22.Name = "TextEdit22"
        Me.TextEdit22.Size = New System.Drawing.Size(27, 20)
        Me.TextEdit22.Visible = False
        Me.TextEdit21.Location = New System.Drawing.Point(300, 199)
        Me.TextEdit21.Name = "TextEdit21"
        Me.TextEdit21.Size = New System.Drawing.Size(41, 20)
        Me.TextEdit21.Visible = False
        Me.ComboBoxEdit4.Location = New System.Drawing.Point(239, 199)
        Me.ComboBoxEdit4.Name = "ComboBoxEdit4"
        Me.ComboBoxEdit4.Size = New System.Drawing.Size(57, 20)
        Me.ComboBoxEdit4.Visible = False
        Me.TextEdit20.Location = New System.Drawing.Point(194, 199)
        Me.TextEdit20.Name = "TextEdit20"
        Me.TextEdit20.Size = New System.Drawing.Size(39, 20)
        Me.TextEdit20.Visible = False
        Me.TextEdit19.Location = New System.Drawing.Point(89, 200)
        Me.TextEdit19.Name = "TextEdit19"
        Me.TextEdit19.Size = New System.Drawing.Size(43, 20)
        Me.TextEdit19.Visible = False
        Me.TextEdit18.Location = New System.Drawing.Point(15, 200)
        Me.TextEdit18.Name = "TextEdit18"
        Me.TextEdit18.Size = New System.Drawing.Size(49, 20)
        Me.TextEdit18.Visible = False
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.SlNoCol, Me.ItemCodeCol, Me.ItemNameCol, Me.QtyCol, Me.QtyUnitCol, Me.FreeCol, Me.PriceCol, Me.PriceUnitCol, Me.DisCol, Me.AmountCol, Me.MainUnitCol, Me.InnerUnitCol, Me.UnitNosCol, Me.DecPlaceCol, Me.UnitTypeCol, Me.SalesPerCol, Me.ItemIDCol, Me.VATPerCol, Me.DutyTypeCol, Me.DescriptionCol, Me.SalesOrdIDCol, Me.GodNameCol, Me.GodIDCol, Me.OldItemIDCol})
        Me.DataGridView1.Location = New System.Drawing.Point(5, 167)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.ReadOnly = True
        Me.DataGridView1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.DataGridView1.Size = New System.Drawing.Size(969, 189)
        Me.SlNoCol.HeaderText = "SlNo"
        Me.SlNoCol.Name = "SlNoCol"
        Me.SlNoCol.ReadOnly = True
        Me.ItemCodeCol.HeaderText = "Item Code"
        Me.ItemCodeCol.Name = "ItemCodeCol"
        Me.ItemCodeCol.ReadOnly = True
        Me.ItemNameCol.HeaderText = "Item Name"
        Me.ItemNameCol.Name = "ItemNameCol"
        Me.ItemNameCol.ReadOnly = True
        Me.QtyCol.HeaderText = "Quantity"
        Me.QtyCol.Name = "QtyCol"
        Me.QtyCol.ReadOnly = True
        Me.QtyUnitCol.HeaderText = "Unit"
        Me.QtyUnitCol.Name = "QtyUnitCol"
        Me.QtyUnitCol.ReadOnly = True
        Me.FreeCol.HeaderText = "Free Nos"
        Me.FreeCol.Name = "FreeCol"
        Me.FreeCol.ReadOnly = True
        Me.PriceCol.HeaderText = "Price"
        Me.PriceCol.Name = "PriceCol"
        Me.PriceCol.ReadOnly = True
        Me.PriceUnitCol.HeaderText = "Per Unit"
        Me.PriceUnitCol.Name = "PriceUnitCol"
        Me.PriceUnitCol.ReadOnly = True
        Me.DisCol.HeaderText = "Pr Dis %"
        Me.DisCol.Name = "DisCol"
        Me.DisCol.ReadOnly = True
        Me.AmountCol.HeaderText = "Amount"
        Me.AmountCol.Name = "AmountCol"
        Me.AmountCol.ReadOnly = True
        Me.MainUnitCol.HeaderText = "mainunit"
        Me.MainUnitCol.Name = "MainUnitCol"
        Me.MainUnitCol.ReadOnly = True
        Me.MainUnitCol.Visible = False
        Me.InnerUnitCol.HeaderText = "innerunit"
        Me.InnerUnitCol.Name = "InnerUnitCol"
        Me.InnerUnitCol.ReadOnly = True
        Me.InnerUnitCol.Visible = False
        Me.UnitNosCol.HeaderText = "unitnos"
        Me.UnitNosCol.Name = "UnitNosCol"
        Me.UnitNosCol.ReadOnly = True
        Me.UnitNosCol.Visible = False
        Me.DecPlaceCol.HeaderText = "DecPlace"
        Me.DecPlaceCol.Name = "DecPlaceCol"
        Me.DecPlaceCol.ReadOnly = True
        Me.DecPlaceCol.Visible = False
        Me.UnitTypeCol.HeaderText = "UnitType"
        Me.UnitTypeCol.Name = "UnitTypeCol"
        Me.UnitTypeCol.ReadOnly = True
        Me.UnitTypeCol.Visible = False
        Me.SalesPerCol.HeaderText = "SalesPer"
        Me.SalesPerCol.Name = "SalesPerCol"
        Me.SalesPerCol.ReadOnly = True
        Me.SalesPerCol.Visible = False
        Me.ItemIDCol.HeaderText = "ItemID"
        Me.ItemIDCol.Name = "ItemIDCol"
        Me.ItemIDCol.ReadOnly = True
        Me.ItemIDCol.Visible = False
        Me.VATPerCol.HeaderText = "VATPerCol"
        Me.VATPerCol.Name = "VATPerCol"
        Me.VATPerCol.ReadOnly = True
        Me.VATPerCol.Visible = False
        Me.DutyTypeCol.HeaderText = "dutytype"
        Me.DutyTypeCol.Name = "DutyTypeCol"
        Me.DutyTypeCol.ReadOnly = True
        Me.DutyTypeCol.Visible = False
        Me.DescriptionCol.HeaderText = "Description"
        Me.DescriptionCol.Name = "DescriptionCol"
        Me.DescriptionCol.ReadOnly = True
        Me.DescriptionCol.Visible = False
        Me.SalesOrdIDCol.HeaderText = "SalesOrdID"
        Me.SalesOrdIDCol.Name = "SalesOrdIDCol"
        Me.SalesOrdIDCol.ReadOnly = True
        Me.SalesOrdIDCol.Visible = False
        Me.GodNameCol.HeaderText = "GodName"
        Me.GodNameCol.Name = "GodNameCol"
        Me.GodNameCol.ReadOnly = True
        Me.GodNameCol.Visible = False
        Me.GodIDCol.HeaderText = "GodID"
        Me.GodIDCol.Name = "GodIDCol"
        Me.GodIDCol.ReadOnly = True
        Me.GodIDCol.Visible = False
        Me.OldItemIDCol.HeaderText = "OldItemID"
        Me.OldItemIDCol.Name = "OldItemIDCol"
        Me.OldItemIDCol.ReadOnly = True
        Me.OldItemIDCol.Visible = False
        Me.GroupControl2.Controls.Add(Me.TextEdit6)
        Me.GroupControl2.Controls.Add(Me.LabelControl7)
        Me.GroupControl2.Controls.Add(Me.TextEdit5)
        Me.GroupControl2.Controls.Add(Me.TextEdit4)
        Me.GroupControl2.Controls.Add(Me.TextEdit3)
        Me.GroupControl2.Controls.Add(Me.LabelControl6)
        Me.GroupControl2.Controls.Add(Me.DateEdit1)
        Me.GroupControl2.Controls.Add(Me.TextEdit2)
        Me.GroupControl2.Controls.Add(Me.LabelControl5)
        Me.GroupControl2.Controls.Add(Me.LabelControl2)
        Me.GroupControl1.Controls.Add(Me.LabelControl4)
        Me.GroupControl2.Controls.Add(Me.LabelControl3)
        Me.GroupControl2.Controls.Add(Me.LabelControl1)
        Me.GroupControl2.Controls.Add(Me.LabelControl24)
        Me.GroupControl2.Location = New System.Drawing.Point(5, 23)
        Me.GroupControl2.Name = "GroupControl2"
        Me.GroupControl2.Size = New System.Drawing.Size(487, 142)
        Me.GroupControl2.Text = "Customer Details"
        Me.TextEdit6.Location = New System.Drawing.Point(359, 93)
        Me.TextEdit6.Name = "TextEdit6"
        Me.TextEdit6.Size = New System.Drawing.Size(73, 20)
        Me.LabelControl7.Location = New System.Drawing.Point(314, 95)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(44, 13)
        Me.LabelControl7.Text = "Pincode"
        Me.TextEdit5.Location = New System.Drawing.Point(120, 93)
        Me.TextEdit5.Name = "TextEdit5"
        Me.TextEdit5.Size = New System.Drawing.Size(188, 20)
        Me.TextEdit4.Location = New System.Drawing.Point(294, 72)
        Me.TextEdit4.Name = "TextEdit4"
        Me.TextEdit4.Size = New System.Drawing.Size(138, 20)
        Me.TextEdit3.Location = New System.Drawing.Point(120, 72)
        Me.TextEdit3.Name = "TextEdit3"
        Me.TextEdit3.Size = New System.Drawing.Size(138, 20)
        Me.LabelControl6.Location = New System.Drawing.Point(264, 74)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(27, 13)
        Me.LabelControl6.Text = "Area"
        Me.DateEdit1.EditValue = New Date(2008, 5, 20, 0, 0, 0, 0)
        Me.DateEdit1.Location = New System.Drawing.Point(295, 30)
        Me.DateEdit1.Name = "DateEdit1"
        Me.DateEdit1.Size = New System.Drawing.Size(98, 20)
        Me.TextEdit2.Location = New System.Drawing.Point(120, 51)
        Me.TextEdit2.Name = "TextEdit2"
        Me.TextEdit2.Size = New System.Drawing.Size(312, 20)
        Me.LabelControl5.Location = New System.Drawing.Point(78, 75)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(36, 13)
        Me.LabelControl5.Text = "Street"
        Me.LabelControl2.Location = New System.Drawing.Point(84, 96)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(30, 13)
        Me.LabelControl2.Text = "Place"
        Me.LabelControl4.Location = New System.Drawing.Point(350, 374)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(24, 13)
        Me.LabelControl4.Text = "0.00"
        Me.LabelControl3.Location = New System.Drawing.Point(24, 54)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(90, 13)
        Me.LabelControl3.Text = "Customer Name"
        Me.LabelControl1.Location = New System.Drawing.Point(51, 33)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(63, 13)
        Me.LabelControl1.Text = "DC Ref No"
        Me.LabelControl25.Location = New System.Drawing.Point(352, 121)
        Me.LabelControl25.Name = "LabelControl25"
        Me.LabelControl25.Size = New System.Drawing.Size(24, 13)
        Me.LabelControl25.Text = "0.00"
        Me.LabelControl24.Location = New System.Drawing.Point(263, 33)
        Me.LabelControl24.Name = "LabelControl24"
        Me.LabelControl24.Size = New System.Drawing.Size(28, 13)
        Me.LabelControl24.Text = "Date"
        Me.GroupControl3.Controls.Add(Me.CheckedComboBoxEdit1)
        Me.GroupControl3.Controls.Add(Me.TextEdit11)
        Me.GroupControl1.Controls.Add(Me.LabelControl15)
        Me.GroupControl1.Controls.Add(Me.LabelControl14)
        Me.GroupControl3.Controls.Add(Me.LabelControl13)
        Me.GroupControl3.Controls.Add(Me.LabelControl12)
        Me.GroupControl3.Controls.Add(Me.LabelControl11)
        Me.GroupControl3.Controls.Add(Me.LabelControl10)
        Me.GroupControl3.Controls.Add(Me.LabelControl8)
        Me.GroupControl3.Location = New System.Drawing.Point(498, 23)
        Me.GroupControl3.Name = "GroupControl3"
        Me.GroupControl3.Size = New System.Drawing.Size(476, 142)
        Me.GroupControl3.Text = "DC Details"
        Me.TextEdit10.Location = New System.Drawing.Point(566, 416)
        Me.TextEdit10.Name = "TextEdit10"
        Me.TextEdit10.Size = New System.Drawing.Size(300, 20)
        Me.CheckedComboBoxEdit1.EditValue = ""
        Me.CheckedComboBoxEdit1.Location = New System.Drawing.Point(106, 70)
        Me.CheckedComboBoxEdit1.Name = "CheckedComboBoxEdit1"
        Me.CheckedComboBoxEdit1.Visible = False
        Me.CheckedComboBoxEdit1.Size = New System.Drawing.Size(350, 20)
        Me.TextEdit11.Location = New System.Drawing.Point(106, 91)
        Me.TextEdit11.Name = "TextEdit11"
        Me.TextEdit11.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl15.Location = New System.Drawing.Point(239, 374)
        Me.LabelControl15.Name = "LabelControl15"
        Me.LabelControl15.Size = New System.Drawing.Size(105, 13)
        Me.LabelControl15.Text = "Purchase Rate :"
        Me.LabelControl14.Location = New System.Drawing.Point(511, 419)
        Me.LabelControl14.Name = "LabelControl14"
        Me.LabelControl14.Size = New System.Drawing.Size(49, 13)
        Me.LabelControl14.Text = "Remarks"
        Me.LabelControl13.Location = New System.Drawing.Point(65, 94)
        Me.LabelControl13.Name = "LabelControl13"
        Me.LabelControl13.Size = New System.Drawing.Size(35, 13)
        Me.LabelControl13.Text = "DC By"
        Me.LabelControl12.Location = New System.Drawing.Point(58, 73)
        Me.LabelControl12.Name = "LabelControl12"
        Me.LabelControl12.Size = New System.Drawing.Size(42, 13)
        Me.LabelControl12.Text = "PO Nos"
        Me.LabelControl11.Location = New System.Drawing.Point(51, 52)
        Me.LabelControl11.Name = "LabelControl11"
        Me.LabelControl11.Size = New System.Drawing.Size(49, 13)
        Me.LabelControl11.Text = "DC Type"
        Me.LabelControl10.Location = New System.Drawing.Point(251, 31)
        Me.LabelControl10.Name = "LabelControl10"
        Me.LabelControl10.Size = New System.Drawing.Size(49, 13)
        Me.LabelControl10.Text = "DC Date"
        Me.LabelControl8.Location = New System.Drawing.Point(65, 31)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Size = New System.Drawing.Size(35, 13)
        Me.LabelControl8.Text = "DC No"
        Me.TAPartyMastQuery.ClearBeforeFill = True
        Me.TAItemMaster.ClearBeforeFill = True
        Me.TASalesOrderSelDetail.ClearBeforeFill = True
        Me.TAPurBillAllDetail.ClearBeforeFill = True
        Me.TAGodownMast.ClearBeforeFill = True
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
        Me.PurDCIDCol.Visible = False
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.DateEdit2.Name = "DateEdit2"
        Me.DateEdit2.Location = New System.Drawing.Point(306, 28)
        Me.DateEdit2.Size = New System.Drawing.Size(100, 20)
        Me.TextEdit25.Name = "TextEdit25"
        Me.TextEdit25.Location = New System.Drawing.Point(566, 395)
        Me.TextEdit25.Size = New System.Drawing.Size(300, 20)
        Me.TextEdit24.Name = "TextEdit24"
        Me.TextEdit24.Location = New System.Drawing.Point(166, 437)
        Me.TextEdit24.Size = New System.Drawing.Size(120, 20)
        Me.ComboBoxEdit5.Name = "ComboBoxEdit5"
        Me.ComboBoxEdit5.Location = New System.Drawing.Point(166, 458)
        Me.ComboBoxEdit5.Size = New System.Drawing.Size(100, 20)
        Me.ComboBoxEdit5.Properties.Items.AddRange(New Object() {"Paid", "To Pay", "None"})
        Me.ComboBoxEdit6.Name = "ComboBoxEdit6"
        Me.ComboBoxEdit6.Location = New System.Drawing.Point(106, 49)
        Me.ComboBoxEdit6.Size = New System.Drawing.Size(120, 20)
        Me.ComboBoxEdit6.Properties.Items.AddRange(New Object() {"Direct DC", "PO DC"})
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Text = "Print"
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Text = "Open Sales DC"
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Margin = New System.Windows.Forms.Padding(94, 0, 0, 0)
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.GroupControl3.Controls.Add(Me.DateEdit2)
        Me.GroupControl1.Controls.Add(Me.TextEdit25)
        Me.GroupControl1.Controls.Add(Me.TextEdit24)
        Me.GroupControl1.Controls.Add(Me.ComboBoxEdit5)
        Me.GroupControl3.Controls.Add(Me.ComboBoxEdit6)
        Me.Controls.Add(Me.ComboBoxEdit1)
        Me.Controls.Add(Me.GroupControl1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.GroupControl10.Controls.Add(Me.ComboBoxEdit18)
        Me.GroupControl2.Controls.Add(Me.TextEdit15)
        Me.GroupControl1.Controls.Add(Me.TextEdit8)
        Me.GroupControl1.Controls.Add(Me.LabelControl22)
        Me.GroupControl1.Controls.Add(Me.LabelControl27)
        Me.GroupControl1.Controls.Add(Me.LabelControl21)
        Me.GroupControl1.Controls.Add(Me.TextEdit9)
        Me.GroupControl1.Controls.Add(Me.LabelControl9)
        Me.GroupControl3.Controls.Add(Me.TextEdit1)
        Me.GroupControl1.Controls.Add(Me.LabelControl23)
        Me.GroupControl3.Controls.Add(Me.TextEdit7)
        Me.GroupControl4.Controls.Add(Me.SimpleButton3)
        Me.GroupControl4.Controls.Add(Me.TextBox1)
        Me.GroupControl11.Controls.Add(Me.SimpleButton5)
        Me.GroupControl1.Controls.Add(Me.TextEdit10)
        Me.ClientSize = New System.Drawing.Size(980, 665)
        Me.Name = "SalesDC"
        Me.Text = "Sales DC"
    End Sub
End Class
