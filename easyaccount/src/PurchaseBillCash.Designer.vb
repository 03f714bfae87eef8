Partial Class PurchaseBillCash
    Inherits System.Windows.Forms.Form

    Friend WithEvents ViewPurchaseBillToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TextEdit19 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TextEdit18 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TextEdit23 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TextEdit22 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents ComboBoxEdit5 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents TextEdit21 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents ComboBoxEdit4 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents TextEdit20 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TextEdit25 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TextEdit24 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents ComboBoxEdit6 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents PartyMastQueryBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents EasyaccountDataSet As easyaccount.easyaccountDataSet
    Friend WithEvents TAPartyMastQuery As easyaccount.easyaccountDataSetTableAdapters.PartyMastQueryTableAdapter
    Friend WithEvents PartyMastQueryDataGridView As System.Windows.Forms.DataGridView
    Friend WithEvents ItemMasterBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents TAItemMaster As easyaccount.easyaccountDataSetTableAdapters.ItemMasterTableAdapter
    Friend WithEvents DGVItemMaster As System.Windows.Forms.DataGridView
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents LedMastQueryBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents TALedMastQuery As easyaccount.easyaccountDataSetTableAdapters.LedMastQueryTableAdapter
    Friend WithEvents LedMastQueryDataGridView As System.Windows.Forms.DataGridView
    Friend WithEvents LedgerNameCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LedgerIDCol2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SubGroupCol As System.Windows.Forms.DataGridViewTextBoxColumn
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.NewPurchaseBillToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.OpenPurchaseBillToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DeleteOrderToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ViewPurchaseBillToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton4 = New System.Windows.Forms.ToolStripButton
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl
        Me.EasyaccountDataSet1 = New easyaccount.easyaccountDataSet1
        Me.GroupControl7 = New DevExpress.XtraEditors.GroupControl
        Me.PopupContainerEdit1 = New DevExpress.XtraEditors.PopupContainerEdit
        Me.PopupContainerControl1 = New DevExpress.XtraEditors.PopupContainerControl
        Me.ComboBoxEdit3 = New DevExpress.XtraEditors.ComboBoxEdit
        Me.LabelControl32 = New DevExpress.XtraEditors.LabelControl
        Me.ComboBoxEdit2 = New DevExpress.XtraEditors.ComboBoxEdit
        Me.LabelControl31 = New DevExpress.XtraEditors.LabelControl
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
        Me.SimpleButton11 = New DevExpress.XtraEditors.SimpleButton
        Me.SimpleButton10 = New DevExpress.XtraEditors.SimpleButton
        Me.SimpleButton9 = New DevExpress.XtraEditors.SimpleButton
        Me.GodownMastDataGridView = New System.Windows.Forms.DataGridView
        Me.GodownNameCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.GodownIDCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.GodownMastBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.GroupControl8 = New DevExpress.XtraEditors.GroupControl
        Me.ComboBoxEdit21 = New DevExpress.XtraEditors.TextEdit
        Me.PartyMastQueryDataGridView = New System.Windows.Forms.DataGridView
        Me.NameCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PlaceCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.StreetCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.AreaCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PincodeCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PartyIDCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.LedgerIDCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PriceGroupCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DiscountCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DisTypeCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PartyMastQueryBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.EasyaccountDataSet = New easyaccount.easyaccountDataSet
        Me.GroupControl10 = New DevExpress.XtraEditors.GroupControl
        Me.ComboBoxEdit18 = New DevExpress.XtraEditors.ComboBoxEdit
        Me.LabelControl29 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl30 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl17 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl26 = New DevExpress.XtraEditors.LabelControl
        Me.LedMastQueryDataGridView = New System.Windows.Forms.DataGridView
        Me.LedgerNameCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.LedgerIDCol2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.SubGroupCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.LedMastQueryBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.GroupControl5 = New DevExpress.XtraEditors.GroupControl
        Me.SimpleButton2 = New DevExpress.XtraEditors.SimpleButton
        Me.SimpleButton1 = New DevExpress.XtraEditors.SimpleButton
        Me.DGVItemMaster = New System.Windows.Forms.DataGridView
        Me.ItemCodeCol1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ItemNameCol1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ItemIDCol1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ItemMasterBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.TextEdit25 = New DevExpress.XtraEditors.TextEdit
        Me.TextEdit24 = New DevExpress.XtraEditors.TextEdit
        Me.ComboBoxEdit6 = New DevExpress.XtraEditors.ComboBoxEdit
        Me.TextEdit23 = New DevExpress.XtraEditors.TextEdit
        Me.TextEdit22 = New DevExpress.XtraEditors.TextEdit
        Me.ComboBoxEdit5 = New DevExpress.XtraEditors.ComboBoxEdit
        Me.TextEdit21 = New DevExpress.XtraEditors.TextEdit
        Me.ComboBoxEdit4 = New DevExpress.XtraEditors.ComboBoxEdit
        Me.TextEdit20 = New DevExpress.XtraEditors.TextEdit
        Me.TextEdit19 = New DevExpress.XtraEditors.TextEdit
        Me.TextEdit18 = New DevExpress.XtraEditors.TextEdit
        Me.TextEdit17 = New DevExpress.XtraEditors.TextEdit
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.LabelControl20 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl19 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl18 = New DevExpress.XtraEditors.LabelControl
        Me.DataGridView2 = New System.Windows.Forms.DataGridView
        Me.AddLessCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DetailsCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.AmountCol1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.LedgerIDCol1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TaxPerCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TaxTypeCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.GroupControl4 = New DevExpress.XtraEditors.GroupControl
        Me.TextEdit12 = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl40 = New DevExpress.XtraEditors.LabelControl
        Me.TextEdit10 = New DevExpress.XtraEditors.TextEdit
        Me.ComboBoxEdit7 = New DevExpress.XtraEditors.ComboBoxEdit
        Me.TextEdit8 = New DevExpress.XtraEditors.TextEdit
        Me.TextEdit1 = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl9 = New DevExpress.XtraEditors.LabelControl
        Me.TextEdit7 = New DevExpress.XtraEditors.TextEdit
        Me.TextEdit9 = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl21 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl27 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl22 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl23 = New DevExpress.XtraEditors.LabelControl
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
        Me.DescriptionCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.VATPerCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DutyTypeCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.GodNameCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.MainUnitCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PurPerCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.InnerUnitCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.UnitNosCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DecPlaceCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.UnitTypeCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ItemIDCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.IsDescSelectedCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PurOrdIDCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.GodIDCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.OldItemIDCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.GroupControl2 = New DevExpress.XtraEditors.GroupControl
        Me.Label3 = New System.Windows.Forms.Label
        Me.TextEdit6 = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl
        Me.TextEdit5 = New DevExpress.XtraEditors.TextEdit
        Me.TextEdit4 = New DevExpress.XtraEditors.TextEdit
        Me.TextEdit3 = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl16 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl
        Me.DateEdit1 = New DevExpress.XtraEditors.DateEdit
        Me.TextEdit2 = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl28 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.GroupControl3 = New DevExpress.XtraEditors.GroupControl
        Me.LabelControl33 = New DevExpress.XtraEditors.LabelControl
        Me.ComboBoxEdit11 = New DevExpress.XtraEditors.ComboBoxEdit
        Me.ComboBoxEdit8 = New DevExpress.XtraEditors.ComboBoxEdit
        Me.LabelControl10 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl
        Me.DateEdit2 = New DevExpress.XtraEditors.DateEdit
        Me.LabelControl25 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl24 = New DevExpress.XtraEditors.LabelControl
        Me.TextEdit26 = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl35 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl34 = New DevExpress.XtraEditors.LabelControl
        Me.DefaultLookAndFeel1 = New DevExpress.LookAndFeel.DefaultLookAndFeel(Me.components)
        Me.ComboBoxEdit1 = New DevExpress.XtraEditors.ComboBoxEdit
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.TAPartyMastQuery = New easyaccount.easyaccountDataSetTableAdapters.PartyMastQueryTableAdapter
        Me.TAItemMaster = New easyaccount.easyaccountDataSetTableAdapters.ItemMasterTableAdapter
        Me.TALedMastQuery = New easyaccount.easyaccountDataSetTableAdapters.LedMastQueryTableAdapter
        Me.TAGodownMast = New easyaccount.easyaccountDataSet1TableAdapters.GodownMastTableAdapter
        Me.ToolStripButton5 = New System.Windows.Forms.ToolStripButton()
        Me.TextEdit28 = New DevExpress.XtraEditors.TextEdit()
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl()
        Me.ErrorProvider1.ContainerControl = Me
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(941, 24)
        Me.MenuStrip1.Text = "MenuStrip1"
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewPurchaseBillToolStripMenuItem, Me.OpenPurchaseBillToolStripMenuItem, Me.DeleteOrderToolStripMenuItem, Me.ViewPurchaseBillToolStripMenuItem, Me.ToolStripMenuItem2, Me.ToolStripMenuItem3, Me.ToolStripMenuItem4, Me.ToolStripMenuItem1, Me.ExitToolStripMenuItem})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Text = "&File"
        Me.NewPurchaseBillToolStripMenuItem.Name = "NewPurchaseBillToolStripMenuItem"
        Me.NewPurchaseBillToolStripMenuItem.Text = "New Purchase Bill"
        Me.OpenPurchaseBillToolStripMenuItem.Name = "OpenPurchaseBillToolStripMenuItem"
        Me.OpenPurchaseBillToolStripMenuItem.Text = "Open Purchase Bill"
        Me.DeleteOrderToolStripMenuItem.Name = "DeleteOrderToolStripMenuItem"
        Me.DeleteOrderToolStripMenuItem.Text = "Delete Bill"
        Me.ViewPurchaseBillToolStripMenuItem.Name = "ViewPurchaseBillToolStripMenuItem"
        Me.ViewPurchaseBillToolStripMenuItem.Text = "View Purchase Bill"
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Text = "Ledger Master"
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Text = "New Item"
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Text = "Delete Item Row"
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Text = "E&xit"
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 661)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(941, 22)
        Me.StatusStrip1.Text = "StatusStrip1"
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Text = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Visible = False
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton1, Me.ToolStripSeparator1, Me.ToolStripLabel1, Me.ToolStripSeparator2, Me.ToolStripButton2, Me.ToolStripSeparator3, Me.ToolStripButton3, Me.ToolStripSeparator4, Me.ToolStripButton4, Me.ToolStripButton5})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 24)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(941, 25)
        Me.ToolStrip1.Text = "ToolStrip1"
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Text = "New Purchase Bill"
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Text = "Open Purchase Bill"
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Margin = New System.Windows.Forms.Padding(94, 0, 0, 0)
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Text = "Delete Bill"
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripButton3.Name = "ToolStripButton3"
        Me.ToolStripButton3.Text = "E&xit"
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripButton4.Name = "ToolStripButton4"
        Me.ToolStripButton4.Text = "View Purchase Bills"
        Me.Timer1.Interval = 500
        Me.GroupControl1.Controls.Add(Me.GroupControl7)
        Me.GroupControl1.Controls.Add(Me.SimpleButton11)
        Me.GroupControl1.Controls.Add(Me.SimpleButton10)
        Me.GroupControl1.Controls.Add(Me.SimpleButton9)
        Me.GroupControl1.Controls.Add(Me.GodownMastDataGridView)
        Me.GroupControl1.Controls.Add(Me.GroupControl8)
        Me.GroupControl1.Controls.Add(Me.PartyMastQueryDataGridView)
        Me.GroupControl1.Controls.Add(Me.GroupControl10)
        Me.GroupControl1.Controls.Add(Me.PopupContainerControl1)
        Me.GroupControl1.Controls.Add(Me.LabelControl29)
        Me.GroupControl1.Controls.Add(Me.LabelControl30)
        Me.GroupControl1.Controls.Add(Me.LabelControl17)
        Me.GroupControl1.Controls.Add(Me.LabelControl26)
        Me.GroupControl1.Controls.Add(Me.LedMastQueryDataGridView)
        Me.GroupControl1.Controls.Add(Me.GroupControl5)
        Me.GroupControl1.Controls.Add(Me.DGVItemMaster)
        Me.GroupControl1.Controls.Add(Me.TextEdit25)
        Me.GroupControl1.Controls.Add(Me.TextEdit24)
        Me.GroupControl1.Controls.Add(Me.ComboBoxEdit6)
        Me.GroupControl1.Controls.Add(Me.TextEdit23)
        Me.GroupControl1.Controls.Add(Me.TextEdit22)
        Me.GroupControl1.Controls.Add(Me.ComboBoxEdit5)
        Me.GroupControl1.Controls.Add(Me.TextEdit21)
        Me.GroupControl1.Controls.Add(Me.ComboBoxEdit4)
        Me.GroupControl1.Controls.Add(Me.TextEdit20)
        Me.GroupControl1.Controls.Add(Me.TextEdit19)
        Me.GroupControl1.Controls.Add(Me.TextEdit18)
        Me.GroupControl1.Controls.Add(Me.TextEdit17)
        Me.GroupControl1.Controls.Add(Me.Label2)
        Me.GroupControl1.Controls.Add(Me.Label1)
        Me.GroupControl1.Controls.Add(Me.LabelControl20)
        Me.GroupControl1.Controls.Add(Me.LabelControl19)
        Me.GroupControl1.Controls.Add(Me.LabelControl18)
        Me.GroupControl1.Controls.Add(Me.DataGridView2)
        Me.GroupControl1.Controls.Add(Me.GroupControl4)
        Me.GroupControl1.Controls.Add(Me.DataGridView1)
        Me.GroupControl1.Controls.Add(Me.GroupControl2)
        Me.GroupControl1.Controls.Add(Me.GroupControl3)
        Me.GroupControl1.Controls.Add(Me.LabelControl35)
        Me.GroupControl1.Controls.Add(Me.LabelControl34)
        Me.GroupControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupControl1.Location = New System.Drawing.Point(0, 49)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(941, 612)
        Me.EasyaccountDataSet1.DataSetName = "easyaccountDataSet1"
        Me.GroupControl7.Controls.Add(Me.GroupControl6)
        Me.GroupControl7.Controls.Add(Me.DataGridView3)
        Me.GroupControl7.Controls.Add(Me.ToolStrip2)
        Me.GroupControl7.Location = New System.Drawing.Point(917, 482)
        Me.GroupControl7.Name = "GroupControl7"
        Me.GroupControl7.Size = New System.Drawing.Size(861, 154)
        Me.GroupControl7.Visible = False
        Me.PopupContainerEdit1.EditValue = "Find Entry..."
        Me.PopupContainerEdit1.Location = New System.Drawing.Point(405, 22)
        Me.PopupContainerEdit1.Name = "PopupContainerEdit1"
        Me.PopupContainerEdit1.Properties.PopupControl = Me.PopupContainerControl1
        Me.PopupContainerEdit1.Size = New System.Drawing.Size(95, 20)
        Me.PopupContainerControl1.Controls.Add(Me.ComboBoxEdit3)
        Me.PopupContainerControl1.Controls.Add(Me.LabelControl32)
        Me.PopupContainerControl1.Controls.Add(Me.ComboBoxEdit2)
        Me.PopupContainerControl1.Controls.Add(Me.LabelControl31)
        Me.PopupContainerControl1.Location = New System.Drawing.Point(515, 290)
        Me.PopupContainerControl1.Name = "PopupContainerControl1"
        Me.PopupContainerControl1.Size = New System.Drawing.Size(348, 68)
        Me.ComboBoxEdit3.Location = New System.Drawing.Point(94, 35)
        Me.ComboBoxEdit3.Name = "ComboBoxEdit3"
        Me.ComboBoxEdit3.Size = New System.Drawing.Size(81, 20)
        Me.LabelControl32.Location = New System.Drawing.Point(55, 38)
        Me.LabelControl32.Name = "LabelControl32"
        Me.LabelControl32.Size = New System.Drawing.Size(33, 13)
        Me.LabelControl32.Text = "Bill No"
        Me.ComboBoxEdit2.Location = New System.Drawing.Point(94, 9)
        Me.ComboBoxEdit2.Name = "ComboBoxEdit2"
        Me.ComboBoxEdit2.Size = New System.Drawing.Size(238, 20)
        Me.LabelControl31.Location = New System.Drawing.Point(7, 12)
        Me.LabelControl31.Name = "LabelControl31"
        Me.LabelControl31.Size = New System.Drawing.Size(81, 13)
        Me.LabelControl31.Text = "Supplier Name"
        Me.GroupControl6.Controls.Add(Me.SimpleButton3)
        Me.GroupControl6.Controls.Add(Me.TextBox1)
        Me.GroupControl6.Location = New System.Drawing.Point(49, 94)
        Me.GroupControl6.Name = "GroupControl6"
        Me.GroupControl6.Size = New System.Drawing.Size(799, 402)
        Me.GroupControl6.Visible = False
        Me.SimpleButton3.Location = New System.Drawing.Point(741, 4)
        Me.SimpleButton3.Name = "SimpleButton3"
        Me.SimpleButton3.Size = New System.Drawing.Size(46, 18)
        Me.SimpleButton3.Text = "Close"
        Me.TextBox1.Location = New System.Drawing.Point(2, 22)
        Me.TextBox1.Multiline = True
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.TextBox1.Size = New System.Drawing.Size(795, 378)
        Me.TextBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DateEdit4.EditValue = New Date(2008, 5, 20, 0, 0, 0, 0)
        Me.DateEdit4.Location = New System.Drawing.Point(177, 23)
        Me.DateEdit4.Name = "DateEdit4"
        Me.DateEdit4.Size = New System.Drawing.Size(110, 20)
        Me.DateEdit3.EditValue = New Date(2008, 5, 20, 0, 0, 0, 0)
        Me.DateEdit3.Location = New System.Drawing.Point(69, 23)
        Me.DateEdit3.Name = "DateEdit3"
        Me.DateEdit3.Size = New System.Drawing.Size(110, 20)
        Me.DataGridView3.AllowUserToAddRows = False
        Me.DataGridView3.AllowUserToDeleteRows = False
        Me.DataGridView3.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DateCol, Me.BillNoCol, Me.BillNameCol, Me.SubTotalCol, Me.BillAmountCol, Me.BillIDCol})
        Me.DataGridView3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridView3.Location = New System.Drawing.Point(2, 47)
        Me.DataGridView3.Name = "DataGridView3"
        Me.DataGridView3.ReadOnly = True
        Me.DataGridView3.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.DataGridView3.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView3.Size = New System.Drawing.Size(857, 105)
        Me.DateCol.HeaderText = "Bill Date"
        Me.DateCol.Name = "DateCol"
        Me.DateCol.ReadOnly = True
        Me.BillNoCol.HeaderText = "Bill No"
        Me.BillNoCol.Name = "BillNoCol"
        Me.BillNoCol.ReadOnly = True
        Me.BillNameCol.HeaderText = "Bill Name"
        Me.BillNameCol.Name = "BillNameCol"
        Me.BillNameCol.ReadOnly = True
        Me.SubTotalCol.HeaderText = "Sub Total"
        Me.SubTotalCol.Name = "SubTotalCol"
        Me.SubTotalCol.ReadOnly = True
        Me.BillAmountCol.HeaderText = "Bill Amount"
        Me.BillAmountCol.Name = "BillAmountCol"
        Me.BillAmountCol.ReadOnly = True
        Me.BillIDCol.HeaderText = "BillID"
        Me.BillIDCol.Name = "BillIDCol"
        Me.BillIDCol.ReadOnly = True
        Me.BillIDCol.Visible = False
        Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton6, Me.ToolStripSeparator5, Me.ToolStripLabel2, New System.Windows.Forms.ToolStripControlHost(Me.DateEdit3), Me.ToolStripLabel3, New System.Windows.Forms.ToolStripControlHost(Me.DateEdit4), Me.ToolStripButton11, Me.ToolStripSeparator7, Me.ToolStripButton7, Me.ToolStripSeparator8, Me.ToolStripButton12, Me.ToolStripSeparator6, Me.ToolStripButton9, Me.ToolStripSeparator9, Me.ToolStripLabel4, New System.Windows.Forms.ToolStripControlHost(Me.PopupContainerEdit1), Me.ToolStripSeparator10, Me.ToolStripButton8})
        Me.ToolStrip2.Location = New System.Drawing.Point(2, 22)
        Me.ToolStrip2.Name = "ToolStrip2"
        Me.ToolStrip2.Size = New System.Drawing.Size(857, 25)
        Me.ToolStrip2.Text = "ToolStrip2"
        Me.ToolStripButton6.Name = "ToolStripButton6"
        Me.ToolStripButton6.Text = "Refresh"
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripLabel2.Name = "ToolStripLabel2"
        Me.ToolStripLabel2.Text = "From"
        Me.ToolStripLabel3.Name = "ToolStripLabel3"
        Me.ToolStripLabel3.Text = "To"
        Me.ToolStripButton11.Name = "ToolStripButton11"
        Me.ToolStripButton11.Text = "View Bills"
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripButton7.Name = "ToolStripButton7"
        Me.ToolStripButton7.Text = "Print"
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
        Me.SimpleButton11.Location = New System.Drawing.Point(403, 461)
        Me.SimpleButton11.Name = "SimpleButton11"
        Me.SimpleButton11.Size = New System.Drawing.Size(18, 19)
        Me.SimpleButton11.Text = "g"
        Me.SimpleButton10.Location = New System.Drawing.Point(403, 431)
        Me.SimpleButton10.Name = "SimpleButton10"
        Me.SimpleButton10.Size = New System.Drawing.Size(18, 19)
        Me.SimpleButton10.Text = "i"
        Me.SimpleButton9.Location = New System.Drawing.Point(403, 491)
        Me.SimpleButton9.Name = "SimpleButton9"
        Me.SimpleButton9.Size = New System.Drawing.Size(18, 19)
        Me.SimpleButton9.Text = "h"
        Me.GodownMastDataGridView.AllowUserToAddRows = False
        Me.GodownMastDataGridView.AllowUserToDeleteRows = False
        Me.GodownMastDataGridView.AutoGenerateColumns = False
        Me.GodownMastDataGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.GodownNameCol, Me.GodownIDCol})
        Me.GodownMastDataGridView.DataSource = Me.GodownMastBindingSource
        Me.GodownMastDataGridView.Location = New System.Drawing.Point(459, 0)
        Me.GodownMastDataGridView.Name = "GodownMastDataGridView"
        Me.GodownMastDataGridView.ReadOnly = True
        Me.GodownMastDataGridView.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.GodownMastDataGridView.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GodownMastDataGridView.Size = New System.Drawing.Size(224, 179)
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
        Me.GroupControl8.Controls.Add(Me.ComboBoxEdit21)
        Me.GroupControl8.Location = New System.Drawing.Point(593, 216)
        Me.GroupControl8.Name = "GroupControl8"
        Me.GroupControl8.Size = New System.Drawing.Size(263, 44)
        Me.GroupControl8.Text = "Godown Name"
        Me.GroupControl8.Visible = False
        Me.ComboBoxEdit21.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ComboBoxEdit21.Location = New System.Drawing.Point(2, 22)
        Me.ComboBoxEdit21.Name = "ComboBoxEdit21"
        Me.ComboBoxEdit21.Size = New System.Drawing.Size(259, 20)
        Me.PartyMastQueryDataGridView.AllowUserToAddRows = False
        Me.PartyMastQueryDataGridView.AllowUserToDeleteRows = False
        Me.PartyMastQueryDataGridView.AutoGenerateColumns = False
        Me.PartyMastQueryDataGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.NameCol, Me.PlaceCol, Me.StreetCol, Me.AreaCol, Me.PincodeCol, Me.PartyIDCol, Me.LedgerIDCol, Me.PriceGroupCol, Me.DiscountCol, Me.DisTypeCol})
        Me.PartyMastQueryDataGridView.DataSource = Me.PartyMastQueryBindingSource
        Me.PartyMastQueryDataGridView.Location = New System.Drawing.Point(45, 117)
        Me.PartyMastQueryDataGridView.Name = "PartyMastQueryDataGridView"
        Me.PartyMastQueryDataGridView.ReadOnly = True
        Me.PartyMastQueryDataGridView.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.PartyMastQueryDataGridView.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.PartyMastQueryDataGridView.Size = New System.Drawing.Size(404, 183)
        Me.PartyMastQueryDataGridView.Visible = False
        Me.NameCol.DataPropertyName = "Name"
        Me.NameCol.HeaderText = "Supplier Name"
        Me.NameCol.Name = "NameCol"
        Me.NameCol.ReadOnly = True
        Me.PlaceCol.DataPropertyName = "Place"
        Me.PlaceCol.HeaderText = "Place"
        Me.PlaceCol.Name = "PlaceCol"
        Me.PlaceCol.ReadOnly = True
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
        Me.PriceGroupCol.DataPropertyName = "PriceGroup"
        Me.PriceGroupCol.HeaderText = "PriceGroup"
        Me.PriceGroupCol.Name = "PriceGroupCol"
        Me.PriceGroupCol.ReadOnly = True
        Me.PriceGroupCol.Visible = False
        Me.DiscountCol.DataPropertyName = "Discount"
        Me.DiscountCol.HeaderText = "Discount"
        Me.DiscountCol.Name = "DiscountCol"
        Me.DiscountCol.ReadOnly = True
        Me.DiscountCol.Visible = False
        Me.DisTypeCol.DataPropertyName = "DisType"
        Me.DisTypeCol.HeaderText = "DisType"
        Me.DisTypeCol.Name = "DisTypeCol"
        Me.DisTypeCol.ReadOnly = True
        Me.DisTypeCol.Visible = False
        Me.PartyMastQueryBindingSource.DataMember = "PartyMastQuery"
        Me.PartyMastQueryBindingSource.DataSource = Me.EasyaccountDataSet
        Me.EasyaccountDataSet.DataSetName = "easyaccountDataSet"
        Me.GroupControl10.Controls.Add(Me.ComboBoxEdit18)
        Me.GroupControl10.Location = New System.Drawing.Point(404, 222)
        Me.GroupControl10.Name = "GroupControl10"
        Me.GroupControl10.Size = New System.Drawing.Size(240, 43)
        Me.GroupControl10.Text = "Item Description"
        Me.GroupControl10.Visible = False
        Me.ComboBoxEdit18.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ComboBoxEdit18.Location = New System.Drawing.Point(2, 22)
        Me.ComboBoxEdit18.Name = "ComboBoxEdit18"
        Me.ComboBoxEdit18.Size = New System.Drawing.Size(236, 20)
        Me.LabelControl29.Location = New System.Drawing.Point(180, 394)
        Me.LabelControl29.Name = "LabelControl29"
        Me.LabelControl29.Size = New System.Drawing.Size(7, 13)
        Me.LabelControl29.Text = "0"
        Me.LabelControl30.Location = New System.Drawing.Point(87, 394)
        Me.LabelControl30.Name = "LabelControl30"
        Me.LabelControl30.Size = New System.Drawing.Size(87, 13)
        Me.LabelControl30.Text = "Current Stock : "
        Me.LabelControl17.Location = New System.Drawing.Point(176, 586)
        Me.LabelControl17.Name = "LabelControl17"
        Me.LabelControl17.Size = New System.Drawing.Size(24, 13)
        Me.LabelControl17.Text = "0.00"
        Me.LabelControl26.Location = New System.Drawing.Point(5, 586)
        Me.LabelControl26.Name = "LabelControl26"
        Me.LabelControl26.Size = New System.Drawing.Size(165, 13)
        Me.LabelControl26.Text = "Total Purchase of the Month :"
        Me.LedMastQueryDataGridView.AllowUserToAddRows = False
        Me.LedMastQueryDataGridView.AllowUserToDeleteRows = False
        Me.LedMastQueryDataGridView.AutoGenerateColumns = False
        Me.LedMastQueryDataGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.LedgerNameCol, Me.LedgerIDCol2, Me.SubGroupCol})
        Me.LedMastQueryDataGridView.DataSource = Me.LedMastQueryBindingSource
        Me.LedMastQueryDataGridView.Location = New System.Drawing.Point(605, 1)
        Me.LedMastQueryDataGridView.Name = "LedMastQueryDataGridView"
        Me.LedMastQueryDataGridView.ReadOnly = True
        Me.LedMastQueryDataGridView.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.LedMastQueryDataGridView.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.LedMastQueryDataGridView.Size = New System.Drawing.Size(331, 371)
        Me.LedMastQueryDataGridView.Visible = False
        Me.LedgerNameCol.DataPropertyName = "LedgerName"
        Me.LedgerNameCol.HeaderText = "Additional Details"
        Me.LedgerNameCol.Name = "LedgerNameCol"
        Me.LedgerNameCol.ReadOnly = True
        Me.LedgerIDCol2.DataPropertyName = "LedgerID"
        Me.LedgerIDCol2.HeaderText = "LedgerID"
        Me.LedgerIDCol2.Name = "LedgerIDCol2"
        Me.LedgerIDCol2.ReadOnly = True
        Me.LedgerIDCol2.Visible = False
        Me.SubGroupCol.DataPropertyName = "SubGroup"
        Me.SubGroupCol.HeaderText = "SubGroup"
        Me.SubGroupCol.Name = "SubGroupCol"
        Me.SubGroupCol.ReadOnly = True
        Me.SubGroupCol.Visible = False
        Me.LedMastQueryBindingSource.DataMember = "LedMastQuery"
        Me.LedMastQueryBindingSource.DataSource = Me.EasyaccountDataSet
        Me.GroupControl5.Controls.Add(Me.SimpleButton2)
        Me.GroupControl5.Controls.Add(Me.SimpleButton1)
        Me.GroupControl5.Location = New System.Drawing.Point(406, 517)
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
        Me.DGVItemMaster.AllowUserToAddRows = False
        Me.DGVItemMaster.AllowUserToDeleteRows = False
        Me.DGVItemMaster.AutoGenerateColumns = False
        Me.DGVItemMaster.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ItemCodeCol1, Me.ItemNameCol1, Me.ItemIDCol1})
        Me.DGVItemMaster.DataSource = Me.ItemMasterBindingSource
        Me.DGVItemMaster.Location = New System.Drawing.Point(527, 1)
        Me.DGVItemMaster.Name = "DGVItemMaster"
        Me.DGVItemMaster.ReadOnly = True
        Me.DGVItemMaster.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.DGVItemMaster.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGVItemMaster.Size = New System.Drawing.Size(409, 178)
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
        Me.TextEdit25.Location = New System.Drawing.Point(693, 452)
        Me.TextEdit25.Name = "TextEdit25"
        Me.TextEdit25.Size = New System.Drawing.Size(41, 20)
        Me.TextEdit25.Visible = False
        Me.TextEdit24.Location = New System.Drawing.Point(522, 452)
        Me.TextEdit24.Name = "TextEdit24"
        Me.TextEdit24.Size = New System.Drawing.Size(51, 20)
        Me.TextEdit24.Visible = False
        Me.ComboBoxEdit6.EditValue = "Add"
        Me.ComboBoxEdit6.Location = New System.Drawing.Point(459, 452)
        Me.ComboBoxEdit6.Name = "ComboBoxEdit6"
        Me.ComboBoxEdit6.Size = New System.Drawing.Size(50, 20)
        Me.ComboBoxEdit6.Visible = False
        Me.TextEdit23.Location = New System.Drawing.Point(460, 219)
        Me.TextEdit23.Name = "TextEdit23"
        Me.TextEdit23.Size = New System.Drawing.Size(66, 20)
        Me.TextEdit23.Visible = False
        Me.TextEdit22.Location = New System.Drawing.Point(371, 221)
        Me.TextEdit22.Name = "TextEdit22"
        Me.TextEdit22.Size = New System.Drawing.Size(27, 20)
        Me.TextEdit22.Visible = False
        Me.ComboBoxEdit5.Location = New System.Drawing.Point(420, 215)
        Me.ComboBoxEdit5.Name = "ComboBoxEdit5"
        Me.ComboBoxEdit5.Size = New System.Drawing.Size(28, 20)
        Me.ComboBoxEdit5.Visible = False
        Me.TextEdit21.Location = New System.Drawing.Point(300, 219)
        Me.TextEdit21.Name = "TextEdit21"
        Me.TextEdit21.Size = New System.Drawing.Size(41, 20)
        Me.TextEdit21.Visible = False
        Me.ComboBoxEdit4.Location = New System.Drawing.Point(224, 219)
        Me.ComboBoxEdit4.Name = "ComboBoxEdit4"
        Me.ComboBoxEdit4.Size = New System.Drawing.Size(57, 20)
        Me.ComboBoxEdit4.Visible = False
        Me.TextEdit20.Location = New System.Drawing.Point(160, 221)
        Me.TextEdit20.Name = "TextEdit20"
        Me.TextEdit20.Size = New System.Drawing.Size(39, 20)
        Me.TextEdit20.Visible = False
        Me.TextEdit19.Location = New System.Drawing.Point(89, 220)
        Me.TextEdit19.Name = "TextEdit19"
        Me.TextEdit19.Size = New System.Drawing.Size(43, 20)
        Me.TextEdit19.Visible = False
        Me.TextEdit18.Location = New System.Drawing.Point(15, 220)
        Me.TextEdit18.Name = "TextEdit18"
        Me.TextEdit18.Size = New System.Drawing.Size(49, 20)
        Me.TextEdit18.Visible = False
        Me.TextEdit17.EditValue = "0.00"
        Me.TextEdit17.Location = New System.Drawing.Point(849, 524)
        Me.TextEdit17.Name = "TextEdit17"
        Me.TextEdit17.Size = New System.Drawing.Size(65, 20)
        Me.Label2.Location = New System.Drawing.Point(878, 393)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(36, 16)
        Me.Label2.Text = "0.00"
        Me.Label1.Location = New System.Drawing.Point(848, 567)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(66, 29)
        Me.Label1.Text = "0.00"
        Me.LabelControl20.Location = New System.Drawing.Point(539, 567)
        Me.LabelControl20.Name = "LabelControl20"
        Me.LabelControl20.Size = New System.Drawing.Size(138, 29)
        Me.LabelControl20.Text = "Bill Amount"
        Me.LabelControl19.Location = New System.Drawing.Point(786, 527)
        Me.LabelControl19.Name = "LabelControl19"
        Me.LabelControl19.Size = New System.Drawing.Size(55, 13)
        Me.LabelControl19.Text = "Round Off"
        Me.LabelControl18.Location = New System.Drawing.Point(642, 393)
        Me.LabelControl18.Name = "LabelControl18"
        Me.LabelControl18.Size = New System.Drawing.Size(60, 16)
        Me.LabelControl18.Text = "Sub Total"
        Me.DataGridView2.AllowUserToAddRows = False
        Me.DataGridView2.AllowUserToDeleteRows = False
        Me.DataGridView2.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.AddLessCol, Me.DetailsCol, Me.AmountCol1, Me.LedgerIDCol1, Me.TaxPerCol, Me.TaxTypeCol})
        Me.DataGridView2.Location = New System.Drawing.Point(428, 410)
        Me.DataGridView2.Name = "DataGridView2"
        Me.DataGridView2.ReadOnly = True
        Me.DataGridView2.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.DataGridView2.Size = New System.Drawing.Size(505, 101)
        Me.AddLessCol.HeaderText = "Add/Less"
        Me.AddLessCol.Name = "AddLessCol"
        Me.AddLessCol.ReadOnly = True
        Me.DetailsCol.HeaderText = "Details"
        Me.DetailsCol.Name = "DetailsCol"
        Me.DetailsCol.ReadOnly = True
        Me.AmountCol1.HeaderText = "Amount"
        Me.AmountCol1.Name = "AmountCol1"
        Me.AmountCol1.ReadOnly = True
        Me.LedgerIDCol1.HeaderText = "LedgerID"
        Me.LedgerIDCol1.Name = "LedgerIDCol1"
        Me.LedgerIDCol1.ReadOnly = True
        Me.LedgerIDCol1.Visible = False
        Me.TaxPerCol.HeaderText = "TaxPer"
        Me.TaxPerCol.Name = "TaxPerCol"
        Me.TaxPerCol.ReadOnly = True
        Me.TaxPerCol.Visible = False
        Me.TaxTypeCol.HeaderText = "taxtype"
        Me.TaxTypeCol.Name = "TaxTypeCol"
        Me.TaxTypeCol.ReadOnly = True
        Me.TaxTypeCol.Visible = False
        Me.GroupControl4.Controls.Add(Me.TextEdit12)
        Me.GroupControl4.Controls.Add(Me.LabelControl40)
        Me.GroupControl3.Controls.Add(Me.TextEdit10)
        Me.GroupControl4.Controls.Add(Me.ComboBoxEdit7)
        Me.GroupControl4.Controls.Add(Me.TextEdit8)
        Me.GroupControl4.Controls.Add(Me.TextEdit1)
        Me.GroupControl4.Controls.Add(Me.LabelControl9)
        Me.GroupControl4.Controls.Add(Me.TextEdit7)
        Me.GroupControl4.Controls.Add(Me.TextEdit9)
        Me.GroupControl4.Controls.Add(Me.LabelControl21)
        Me.GroupControl4.Controls.Add(Me.LabelControl27)
        Me.GroupControl4.Controls.Add(Me.LabelControl22)
        Me.GroupControl4.Controls.Add(Me.LabelControl23)
        Me.GroupControl4.Location = New System.Drawing.Point(5, 410)
        Me.GroupControl4.Name = "GroupControl4"
        Me.GroupControl4.Size = New System.Drawing.Size(393, 174)
        Me.GroupControl4.Text = "Transport && Packing Details"
        Me.TextEdit12.Location = New System.Drawing.Point(150, 112)
        Me.TextEdit12.Name = "TextEdit12"
        Me.TextEdit12.Size = New System.Drawing.Size(238, 20)
        Me.LabelControl40.Location = New System.Drawing.Point(95, 115)
        Me.LabelControl40.Name = "LabelControl40"
        Me.LabelControl40.Size = New System.Drawing.Size(49, 13)
        Me.LabelControl40.Text = "Remarks"
        Me.TextEdit10.EditValue = "0.00"
        Me.TextEdit10.Location = New System.Drawing.Point(107, 91)
        Me.TextEdit10.Name = "TextEdit10"
        Me.TextEdit10.Size = New System.Drawing.Size(110, 20)
        Me.ComboBoxEdit7.EditValue = "None"
        Me.ComboBoxEdit7.Location = New System.Drawing.Point(150, 70)
        Me.ComboBoxEdit7.Name = "ComboBoxEdit7"
        Me.ComboBoxEdit7.Properties.Items.AddRange(New Object() {"Paid", "To Pay", "None"})
        Me.ComboBoxEdit7.Size = New System.Drawing.Size(76, 20)
        Me.TextEdit8.Location = New System.Drawing.Point(150, 28)
        Me.TextEdit8.Name = "TextEdit8"
        Me.TextEdit8.Size = New System.Drawing.Size(238, 20)
        Me.TextEdit1.Location = New System.Drawing.Point(150, 91)
        Me.TextEdit1.Name = "TextEdit1"
        Me.TextEdit1.Size = New System.Drawing.Size(238, 20)
        Me.LabelControl9.Location = New System.Drawing.Point(39, 94)
        Me.LabelControl9.Name = "LabelControl9"
        Me.LabelControl9.Size = New System.Drawing.Size(105, 13)
        Me.LabelControl9.Text = "Packing Details"
        Me.TextEdit7.Location = New System.Drawing.Point(333, 49)
        Me.TextEdit7.Name = "TextEdit7"
        Me.TextEdit7.Size = New System.Drawing.Size(55, 20)
        Me.TextEdit9.Location = New System.Drawing.Point(150, 49)
        Me.TextEdit9.Name = "TextEdit9"
        Me.TextEdit9.Size = New System.Drawing.Size(95, 20)
        Me.LabelControl21.Location = New System.Drawing.Point(95, 73)
        Me.LabelControl21.Name = "LabelControl21"
        Me.LabelControl21.Size = New System.Drawing.Size(49, 13)
        Me.LabelControl21.Text = "Freight"
        Me.LabelControl27.Location = New System.Drawing.Point(74, 52)
        Me.LabelControl27.Name = "LabelControl27"
        Me.LabelControl27.Size = New System.Drawing.Size(70, 13)
        Me.LabelControl27.Text = "Vehicle No"
        Me.LabelControl22.Location = New System.Drawing.Point(257, 52)
        Me.LabelControl22.Name = "LabelControl22"
        Me.LabelControl22.Size = New System.Drawing.Size(70, 13)
        Me.LabelControl22.Text = "Receipt No"
        Me.LabelControl23.Location = New System.Drawing.Point(8, 31)
        Me.LabelControl23.Name = "LabelControl23"
        Me.LabelControl23.Size = New System.Drawing.Size(136, 13)
        Me.LabelControl23.Text = "Transport/Courier Name"
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.SlNoCol, Me.ItemCodeCol, Me.ItemNameCol, Me.QtyCol, Me.QtyUnitCol, Me.FreeCol, Me.PriceCol, Me.PriceUnitCol, Me.DisCol, Me.AmountCol, Me.DescriptionCol, Me.VATPerCol, Me.DutyTypeCol, Me.GodNameCol, Me.MainUnitCol, Me.PurPerCol, Me.InnerUnitCol, Me.UnitNosCol, Me.DecPlaceCol, Me.UnitTypeCol, Me.ItemIDCol, Me.IsDescSelectedCol, Me.PurOrdIDCol, Me.GodIDCol, Me.OldItemIDCol})
        Me.DataGridView1.Location = New System.Drawing.Point(5, 188)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.ReadOnly = True
        Me.DataGridView1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.DataGridView1.Size = New System.Drawing.Size(931, 184)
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
        Me.DisCol.HeaderText = "Discount %"
        Me.DisCol.Name = "DisCol"
        Me.DisCol.ReadOnly = True
        Me.AmountCol.HeaderText = "Amount"
        Me.AmountCol.Name = "AmountCol"
        Me.AmountCol.ReadOnly = True
        Me.DescriptionCol.HeaderText = "Description"
        Me.DescriptionCol.Name = "DescriptionCol"
        Me.DescriptionCol.ReadOnly = True
        Me.DescriptionCol.Visible = False
        Me.VATPerCol.HeaderText = "VATPerCol"
        Me.VATPerCol.Name = "VATPerCol"
        Me.VATPerCol.ReadOnly = True
        Me.VATPerCol.Visible = False
        Me.DutyTypeCol.HeaderText = "dutytype"
        Me.DutyTypeCol.Name = "DutyTypeCol"
        Me.DutyTypeCol.ReadOnly = True
        Me.DutyTypeCol.Visible = False
        Me.GodNameCol.HeaderText = "GodName"
        Me.GodNameCol.Name = "GodNameCol"
        Me.GodNameCol.ReadOnly = True
        Me.GodNameCol.Visible = False
        Me.MainUnitCol.HeaderText = "mainunit"
        Me.MainUnitCol.Name = "MainUnitCol"
        Me.MainUnitCol.ReadOnly = True
        Me.MainUnitCol.Visible = False
        Me.PurPerCol.HeaderText = "PurPer"
        Me.PurPerCol.Name = "PurPerCol"
        Me.PurPerCol.ReadOnly = True
        Me.PurPerCol.Visible = False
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
        Me.ItemIDCol.HeaderText = "ItemID"
        Me.ItemIDCol.Name = "ItemIDCol"
        Me.ItemIDCol.ReadOnly = True
        Me.ItemIDCol.Visible = False
        Me.IsDescSelectedCol.HeaderText = "IsDescSelected"
        Me.IsDescSelectedCol.Name = "IsDescSelectedCol"
        Me.IsDescSelectedCol.ReadOnly = True
        Me.IsDescSelectedCol.Visible = False
        Me.PurOrdIDCol.HeaderText = "PurOrdID"
        Me.PurOrdIDCol.Name = "PurOrdIDCol"
        Me.PurOrdIDCol.ReadOnly = True
        Me.PurOrdIDCol.Visible = False
        Me.GodIDCol.HeaderText = "GodID"
        Me.GodIDCol.Name = "GodIDCol"
        Me.GodIDCol.ReadOnly = True
        Me.GodIDCol.Visible = False
        Me.OldItemIDCol.HeaderText = "OldItemID"
        Me.OldItemIDCol.Name = "OldItemIDCol"
        Me.OldItemIDCol.ReadOnly = True
        Me.OldItemIDCol.Visible = False
        Me.GroupControl2.Controls.Add(Me.Label3)
        Me.GroupControl2.Controls.Add(Me.TextEdit6)
        Me.GroupControl2.Controls.Add(Me.LabelControl7)
        Me.GroupControl2.Controls.Add(Me.TextEdit5)
        Me.GroupControl2.Controls.Add(Me.TextEdit4)
        Me.GroupControl2.Controls.Add(Me.TextEdit3)
        Me.GroupControl2.Controls.Add(Me.LabelControl16)
        Me.GroupControl2.Controls.Add(Me.LabelControl6)
        Me.GroupControl2.Controls.Add(Me.DateEdit1)
        Me.GroupControl2.Controls.Add(Me.TextEdit2)
        Me.GroupControl2.Controls.Add(Me.LabelControl28)
        Me.GroupControl2.Controls.Add(Me.LabelControl5)
        Me.GroupControl2.Controls.Add(Me.LabelControl2)
        Me.GroupControl2.Controls.Add(Me.LabelControl4)
        Me.GroupControl2.Controls.Add(Me.LabelControl3)
        Me.GroupControl2.Controls.Add(Me.LabelControl1)
        Me.GroupControl2.Location = New System.Drawing.Point(5, 23)
        Me.GroupControl2.Name = "GroupControl2"
        Me.GroupControl2.Size = New System.Drawing.Size(449, 159)
        Me.GroupControl2.Text = "Supplier Details"
        Me.Label3.Location = New System.Drawing.Point(117, 31)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(17, 17)
        Me.Label3.Text = "0"
        Me.TextEdit6.EditValue = ""
        Me.TextEdit6.Location = New System.Drawing.Point(366, 114)
        Me.TextEdit6.Name = "TextEdit6"
        Me.TextEdit6.Size = New System.Drawing.Size(66, 20)
        Me.LabelControl7.Location = New System.Drawing.Point(316, 117)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(44, 13)
        Me.LabelControl7.Text = "Pincode"
        Me.TextEdit5.Location = New System.Drawing.Point(120, 114)
        Me.TextEdit5.Name = "TextEdit5"
        Me.TextEdit5.Size = New System.Drawing.Size(190, 20)
        Me.TextEdit4.Location = New System.Drawing.Point(120, 93)
        Me.TextEdit4.Name = "TextEdit4"
        Me.TextEdit4.Size = New System.Drawing.Size(273, 20)
        Me.TextEdit3.Location = New System.Drawing.Point(120, 72)
        Me.TextEdit3.Name = "TextEdit3"
        Me.TextEdit3.Size = New System.Drawing.Size(273, 20)
        Me.LabelControl16.Location = New System.Drawing.Point(158, 140)
        Me.LabelControl16.Name = "LabelControl16"
        Me.LabelControl16.Size = New System.Drawing.Size(24, 13)
        Me.LabelControl16.Text = "0.00"
        Me.LabelControl6.Location = New System.Drawing.Point(87, 96)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(27, 13)
        Me.LabelControl6.Text = "Area"
        Me.DateEdit1.EditValue = New Date(2008, 5, 20, 0, 0, 0, 0)
        Me.DateEdit1.Location = New System.Drawing.Point(301, 30)
        Me.DateEdit1.Name = "DateEdit1"
        Me.DateEdit1.Size = New System.Drawing.Size(92, 20)
        Me.TextEdit2.Location = New System.Drawing.Point(120, 51)
        Me.TextEdit2.Name = "TextEdit2"
        Me.TextEdit2.Size = New System.Drawing.Size(312, 20)
        Me.LabelControl28.Location = New System.Drawing.Point(7, 140)
        Me.LabelControl28.Name = "LabelControl28"
        Me.LabelControl28.Size = New System.Drawing.Size(145, 13)
        Me.LabelControl28.Text = "Supplier Current Balance :"
        Me.LabelControl5.Location = New System.Drawing.Point(78, 75)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(36, 13)
        Me.LabelControl5.Text = "Street"
        Me.LabelControl2.Location = New System.Drawing.Point(84, 117)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(30, 13)
        Me.LabelControl2.Text = "Place"
        Me.LabelControl4.Location = New System.Drawing.Point(213, 33)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(82, 13)
        Me.LabelControl4.Text = "Purchase Date"
        Me.LabelControl3.Location = New System.Drawing.Point(33, 54)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(81, 13)
        Me.LabelControl3.Text = "Supplier Name"
        Me.LabelControl1.Location = New System.Drawing.Point(23, 33)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(91, 13)
        Me.LabelControl1.Text = "Purchase Ref No"
        Me.GroupControl3.Controls.Add(Me.LabelControl33)
        Me.GroupControl3.Controls.Add(Me.ComboBoxEdit11)
        Me.GroupControl3.Controls.Add(Me.ComboBoxEdit8)
        Me.GroupControl3.Controls.Add(Me.LabelControl10)
        Me.GroupControl3.Controls.Add(Me.LabelControl8)
        Me.GroupControl3.Controls.Add(Me.DateEdit2)
        Me.GroupControl3.Controls.Add(Me.LabelControl25)
        Me.GroupControl3.Controls.Add(Me.LabelControl24)
        Me.GroupControl3.Controls.Add(Me.TextEdit26)
        Me.GroupControl3.Location = New System.Drawing.Point(460, 23)
        Me.GroupControl3.Name = "GroupControl3"
        Me.GroupControl3.Size = New System.Drawing.Size(476, 159)
        Me.GroupControl3.Text = "Bill Details"
        Me.LabelControl33.Location = New System.Drawing.Point(198, 52)
        Me.LabelControl33.Name = "LabelControl33"
        Me.LabelControl33.Size = New System.Drawing.Size(81, 13)
        Me.LabelControl33.Text = "Voucher Name"
        Me.ComboBoxEdit11.EditValue = ""
        Me.ComboBoxEdit11.Location = New System.Drawing.Point(284, 49)
        Me.ComboBoxEdit11.Name = "ComboBoxEdit11"
        Me.ComboBoxEdit11.Size = New System.Drawing.Size(185, 20)
        Me.ComboBoxEdit8.Location = New System.Drawing.Point(107, 70)
        Me.ComboBoxEdit8.Name = "ComboBoxEdit8"
        Me.ComboBoxEdit8.Size = New System.Drawing.Size(299, 20)
        Me.LabelControl10.Location = New System.Drawing.Point(6, 73)
        Me.LabelControl10.Name = "LabelControl10"
        Me.LabelControl10.Size = New System.Drawing.Size(94, 13)
        Me.LabelControl10.Text = "Purchase Ledger"
        Me.LabelControl8.Location = New System.Drawing.Point(23, 94)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Size = New System.Drawing.Size(77, 13)
        Me.LabelControl8.Text = "Bill Amount"
        Me.DateEdit2.EditValue = New Date(2008, 5, 20, 0, 0, 0, 0)
        Me.DateEdit2.Location = New System.Drawing.Point(284, 28)
        Me.DateEdit2.Name = "DateEdit2"
        Me.DateEdit2.Size = New System.Drawing.Size(97, 20)
        Me.LabelControl25.Location = New System.Drawing.Point(18, 31)
        Me.LabelControl25.Name = "LabelControl25"
        Me.LabelControl25.Size = New System.Drawing.Size(82, 13)
        Me.LabelControl25.Text = "Supplier Bill No"
        Me.LabelControl24.Location = New System.Drawing.Point(233, 31)
        Me.LabelControl24.Name = "LabelControl24"
        Me.LabelControl24.Size = New System.Drawing.Size(46, 13)
        Me.LabelControl24.Text = "Bill Date"
        Me.TextEdit26.Location = New System.Drawing.Point(107, 28)
        Me.TextEdit26.Name = "TextEdit26"
        Me.TextEdit26.Size = New System.Drawing.Size(110, 20)
        Me.LabelControl35.Location = New System.Drawing.Point(180, 376)
        Me.LabelControl35.Name = "LabelControl35"
        Me.LabelControl35.Size = New System.Drawing.Size(7, 13)
        Me.LabelControl35.Text = "0"
        Me.LabelControl34.Location = New System.Drawing.Point(9, 376)
        Me.LabelControl34.Name = "LabelControl34"
        Me.LabelControl34.Size = New System.Drawing.Size(165, 13)
        Me.LabelControl34.Text = "Last Supplier Purchase Price :"
        Me.ComboBoxEdit1.Name = "ComboBoxEdit1"
        Me.ComboBoxEdit1.Size = New System.Drawing.Size(90, 20)
        Me.ComboBoxEdit1.Location = New System.Drawing.Point(306, 27)
        Me.Timer2.Enabled = True
        Me.Timer2.Interval = 500
        Me.TAPartyMastQuery.ClearBeforeFill = True
        Me.TAItemMaster.ClearBeforeFill = True
        Me.TALedMastQuery.ClearBeforeFill = True
        Me.TAGodownMast.ClearBeforeFill = True
        Me.ToolStripButton5.Name = "ToolStripButton5"
        Me.ToolStripButton5.Text = "Cash Purchase Ledger"
        Me.TextEdit28.Name = "TextEdit28"
        Me.TextEdit28.Location = New System.Drawing.Point(Me.TextEdit17.Left + 0, Me.TextEdit17.Top + 0)
        Me.TextEdit28.Size = Me.TextEdit17.Size
        Me.TextEdit28.Visible = False
        Me.PanelControl1.Location = New System.Drawing.Point(428, 520)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(47, 37)
        Me.GroupControl1.Controls.Add(Me.TextEdit28)
        Me.Controls.Add(Me.ComboBoxEdit1)
        Me.Controls.Add(Me.GroupControl1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.GroupControl1.Controls.Add(Me.PanelControl1)
        Me.ClientSize = New System.Drawing.Size(941, 683)
        Me.Name = "PurchaseBillCash"
        Me.Text = "Cash Purchase Bill"
    End Sub
End Class
