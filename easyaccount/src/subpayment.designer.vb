Partial Class SubPayment
    Inherits DevExpress.XtraEditors.XtraForm

    Friend WithEvents ComboBoxEdit3 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents DateEdit2 As DevExpress.XtraEditors.DateEdit
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents LabelControl25 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents PartyMastQueryDataGridView As System.Windows.Forms.DataGridView
    Friend WithEvents PartyMastQueryBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents EasyaccountDataSet As easyaccount.easyaccountDataSet
    Friend WithEvents TAPartyMastQuery As easyaccount.easyaccountDataSetTableAdapters.PartyMastQueryTableAdapter
    Friend WithEvents ComboBoxEdit2 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl15 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents CheckEdit1 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents LabelControl16 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents GroupControl7 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents PopupContainerEdit2 As DevExpress.XtraEditors.PopupContainerEdit
    Friend WithEvents GroupControl6 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents SimpleButton5 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents DateEdit4 As DevExpress.XtraEditors.DateEdit
    Friend WithEvents DateEdit3 As DevExpress.XtraEditors.DateEdit
    Friend WithEvents DataGridView3 As System.Windows.Forms.DataGridView
    Friend WithEvents ToolStrip2 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButton6 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripLabel3 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripLabel4 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripButton11 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton7 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton12 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton9 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripLabel5 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton8 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton5 As System.Windows.Forms.ToolStripButton
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents LedMastQueryDataGridView As System.Windows.Forms.DataGridView
    Friend WithEvents LedMastQueryBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents TextEdit25 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TextEdit24 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents ComboBoxEdit6 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents DataGridView2 As System.Windows.Forms.DataGridView
    Friend WithEvents TALedMastQuery As easyaccount.easyaccountDataSetTableAdapters.LedMastQueryTableAdapter

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.ComboBoxEdit3 = New DevExpress.XtraEditors.ComboBoxEdit
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel
        Me.DateEdit2 = New DevExpress.XtraEditors.DateEdit
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Label4 = New System.Windows.Forms.Label
        Me.LabelControl25 = New DevExpress.XtraEditors.LabelControl
        Me.PartyMastQueryDataGridView = New System.Windows.Forms.DataGridView
        Me.PartyMastQueryBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.EasyaccountDataSet = New easyaccount.easyaccountDataSet
        Me.TAPartyMastQuery = New easyaccount.easyaccountDataSetTableAdapters.PartyMastQueryTableAdapter
        Me.ComboBoxEdit2 = New DevExpress.XtraEditors.ComboBoxEdit
        Me.LabelControl15 = New DevExpress.XtraEditors.LabelControl
        Me.CheckEdit1 = New DevExpress.XtraEditors.CheckEdit
        Me.Label3 = New System.Windows.Forms.Label
        Me.LabelControl16 = New DevExpress.XtraEditors.LabelControl
        Me.GroupControl7 = New DevExpress.XtraEditors.GroupControl
        Me.PopupContainerEdit2 = New DevExpress.XtraEditors.PopupContainerEdit
        Me.GroupControl6 = New DevExpress.XtraEditors.GroupControl
        Me.SimpleButton5 = New DevExpress.XtraEditors.SimpleButton
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.DateEdit4 = New DevExpress.XtraEditors.DateEdit
        Me.DateEdit3 = New DevExpress.XtraEditors.DateEdit
        Me.DataGridView3 = New System.Windows.Forms.DataGridView
        Me.ToolStrip2 = New System.Windows.Forms.ToolStrip
        Me.ToolStripButton6 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripLabel3 = New System.Windows.Forms.ToolStripLabel
        Me.ToolStripLabel4 = New System.Windows.Forms.ToolStripLabel
        Me.ToolStripButton11 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton7 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton12 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton9 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripLabel5 = New System.Windows.Forms.ToolStripLabel
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton8 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton5 = New System.Windows.Forms.ToolStripButton
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.LedMastQueryDataGridView = New System.Windows.Forms.DataGridView
        Me.LedMastQueryBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.TextEdit25 = New DevExpress.XtraEditors.TextEdit
        Me.TextEdit24 = New DevExpress.XtraEditors.TextEdit
        Me.ComboBoxEdit6 = New DevExpress.XtraEditors.ComboBoxEdit
        Me.DataGridView2 = New System.Windows.Forms.DataGridView
        Me.TALedMastQuery = New easyaccount.easyaccountDataSetTableAdapters.LedMastQueryTableAdapter
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl
        Me.DefaultLookAndFeel1 = New DevExpress.LookAndFeel.DefaultLookAndFeel(Me.components)
        Me.GroupControl2 = New DevExpress.XtraEditors.GroupControl
        Me.GroupControl3 = New DevExpress.XtraEditors.GroupControl
        Me.DataGridView1 = New System.Windows.Forms.DataGridView
        Me.GroupControl5 = New DevExpress.XtraEditors.GroupControl
        Me.SimpleButton2 = New DevExpress.XtraEditors.SimpleButton
        Me.SimpleButton3 = New DevExpress.XtraEditors.SimpleButton
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.TextEdit6 = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl
        Me.TextEdit5 = New DevExpress.XtraEditors.TextEdit
        Me.TextEdit4 = New DevExpress.XtraEditors.TextEdit
        Me.TextEdit3 = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl
        Me.DateEdit1 = New DevExpress.XtraEditors.DateEdit
        Me.TextEdit2 = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl9 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl10 = New DevExpress.XtraEditors.LabelControl
        Me.Label1 = New System.Windows.Forms.Label
        Me.LabelControl11 = New DevExpress.XtraEditors.LabelControl
        Me.ComboBoxEdit8 = New DevExpress.XtraEditors.ComboBoxEdit
        Me.TextEdit7 = New DevExpress.XtraEditors.TextEdit
        Me.TextEdit1 = New DevExpress.XtraEditors.TextEdit
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.NewReceiptToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PrintReceiptToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DeleteReceiptToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton4 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel
        Me.ComboBoxEdit1 = New DevExpress.XtraEditors.ComboBoxEdit
        Me.PopupContainerControl1 = New DevExpress.XtraEditors.PopupContainerControl
        Me.SimpleButton1 = New DevExpress.XtraEditors.SimpleButton
        Me.LabelControl12 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl13 = New DevExpress.XtraEditors.LabelControl
        Me.ComboBoxEdit4 = New DevExpress.XtraEditors.ComboBoxEdit
        Me.DateEdit6 = New DevExpress.XtraEditors.DateEdit
        Me.DataGridView4 = New System.Windows.Forms.DataGridView
        Me.ToolStrip3 = New System.Windows.Forms.ToolStrip
        Me.ToolStripButton14 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton13 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton16 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator14 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton18 = New System.Windows.Forms.ToolStripButton
        Me.CustomerNameCol3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PlaceCol3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PartyIDCol3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.LedgerIDCol3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CustomerNameCol4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.BankCashLedgerNameCol4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ChqDDNoCol4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ChqDDDateCol4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.HoldChqCol4 = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.AmountCol4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.EntryRefNoCol4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.NarrationCol4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CustLedgerIDCol4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.BankCashLedgerIDCol4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ReceiptRefNoCol4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CustomerIDCol4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ReceiptIDCol4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ExHoldChqCol4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.NameCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PlaceCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.StreetCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.AreaCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PincodeCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PartyIDCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.LedgerIDCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PriceGroupCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.LedgerNameCol2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.LedgerIDCol2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.SubGroupCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.GroupControl4 = New DevExpress.XtraEditors.GroupControl
        Me.TextEdit8 = New DevExpress.XtraEditors.TextEdit
        Me.NarrationDataGridView = New System.Windows.Forms.DataGridView
        Me.ColNarration = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.NarrationBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.EasyaccountDataSet1 = New easyaccount.easyaccountDataSet
        Me.TANarration = New easyaccount.easyaccountDataSetTableAdapters.NarrationTableAdapter
        Me.LessCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DetailsCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.AmountCol1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.LedgerIDCol1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TextEdit9 = New DevExpress.XtraEditors.TextEdit
        Me.Label2 = New System.Windows.Forms.Label
        Me.LabelControl14 = New DevExpress.XtraEditors.LabelControl
        Me.DateCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CustomerNameCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.AmountCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.BankNameCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ChqNoCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ChqDateCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ReceiptIDCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.LabelControl17 = New DevExpress.XtraEditors.LabelControl
        Me.Label5 = New System.Windows.Forms.Label
        Me.SalesBillRefNoCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.AccountYearCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.SalesDateCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.BillAmountCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PartAmtCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.BalAmtCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CurAmountCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.IsPaymentRecdCol = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.SalesBillIDCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.IsDirectCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.VTypeCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CheckEdit2 = New DevExpress.XtraEditors.CheckEdit
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton10 = New System.Windows.Forms.ToolStripButton
        Me.GroupControl8 = New DevExpress.XtraEditors.GroupControl
        Me.GroupControl9 = New DevExpress.XtraEditors.GroupControl
        Me.SimpleButton6 = New DevExpress.XtraEditors.SimpleButton
        Me.SimpleButton7 = New DevExpress.XtraEditors.SimpleButton
        Me.DateEdit7 = New DevExpress.XtraEditors.DateEdit
        Me.LabelControl22 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl21 = New DevExpress.XtraEditors.LabelControl
        Me.DataGridView5 = New System.Windows.Forms.DataGridView
        Me.TextEdit10 = New DevExpress.XtraEditors.TextEdit
        Me.SimpleButton4 = New DevExpress.XtraEditors.SimpleButton
        Me.RadioGroup1 = New DevExpress.XtraEditors.RadioGroup
        Me.LabelControl20 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl19 = New DevExpress.XtraEditors.LabelControl
        Me.CheckEdit3 = New DevExpress.XtraEditors.CheckEdit
        Me.DateEdit5 = New DevExpress.XtraEditors.DateEdit
        Me.SuspendLayout()
        Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton6, Me.ToolStripSeparator5, Me.ToolStripLabel3, Me.ToolStripLabel4, Me.ToolStripButton11, Me.ToolStripSeparator7, Me.ToolStripButton7, Me.ToolStripSeparator8, Me.ToolStripButton12, Me.ToolStripSeparator6, Me.ToolStripButton9, Me.ToolStripSeparator9, Me.ToolStripLabel5, Me.ToolStripSeparator10, Me.ToolStripButton8})
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton5, Me.ToolStripSeparator3, Me.ToolStripButton1, Me.ToolStripButton2, Me.ToolStripSeparator1, Me.ToolStripButton3, Me.ToolStripButton4, Me.ToolStripSeparator2, Me.ToolStripLabel1, Me.ToolStripSeparator4, Me.ToolStripButton10})
        Me.ToolStrip3.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton14, Me.ToolStripSeparator12, Me.ToolStripButton13, Me.ToolStripSeparator11, Me.ToolStripButton16, Me.ToolStripSeparator14, Me.ToolStripButton18})
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1})
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem})
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem2, Me.ToolStripMenuItem3, Me.NewReceiptToolStripMenuItem, Me.PrintReceiptToolStripMenuItem, Me.DeleteReceiptToolStripMenuItem, Me.ToolStripMenuItem1, Me.ExitToolStripMenuItem})
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStrip2.Name = "ToolStrip2"
        Me.ToolStripButton6.Name = "ToolStripButton6"
        Me.ToolStripButton6.Text = "Show"
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripLabel3.Name = "ToolStripLabel3"
        Me.ToolStripLabel3.Text = "From"
        Me.ToolStripLabel4.Name = "ToolStripLabel4"
        Me.ToolStripLabel4.Text = "To"
        Me.ToolStripLabel4.Margin = New System.Windows.Forms.Padding(90, 1, 0, 2)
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
        Me.ToolStripLabel5.Name = "ToolStripLabel5"
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripButton8.Name = "ToolStripButton8"
        Me.ToolStripButton8.Text = "Close"
        Me.ToolStripButton5.Name = "ToolStripButton5"
        Me.ToolStripButton5.Text = "View Payments"
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Text = "Find Payment"
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Text = "View Payments"
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Text = "New"
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Text = "File"
        Me.NewReceiptToolStripMenuItem.Name = "NewReceiptToolStripMenuItem"
        Me.NewReceiptToolStripMenuItem.Text = "New Payment"
        Me.PrintReceiptToolStripMenuItem.Name = "PrintReceiptToolStripMenuItem"
        Me.PrintReceiptToolStripMenuItem.Text = "Print Payment"
        Me.DeleteReceiptToolStripMenuItem.Name = "DeleteReceiptToolStripMenuItem"
        Me.DeleteReceiptToolStripMenuItem.Text = "Delete Payment"
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Text = "Exit"
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Text = "Print"
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripButton3.Name = "ToolStripButton3"
        Me.ToolStripButton3.Text = "Delete"
        Me.ToolStripButton4.Name = "ToolStripButton4"
        Me.ToolStripButton4.Text = "Exit"
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Text = "Find"
        Me.ToolStrip3.Name = "ToolStrip3"
        Me.ToolStripButton14.Name = "ToolStripButton14"
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        Me.ToolStripButton13.Name = "ToolStripButton13"
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripButton16.Name = "ToolStripButton16"
        Me.ToolStripSeparator14.Name = "ToolStripSeparator14"
        Me.ToolStripButton18.Name = "ToolStripButton18"
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripButton10.Name = "ToolStripButton10"
        Me.ToolStripButton10.Text = "Held Cheques"
        Me.PartyMastQueryDataGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.NameCol, Me.PlaceCol, Me.StreetCol, Me.AreaCol, Me.PincodeCol, Me.PartyIDCol, Me.LedgerIDCol, Me.PriceGroupCol})
        Me.PartyMastQueryDataGridView.AllowUserToAddRows = False
        Me.PartyMastQueryDataGridView.AllowUserToDeleteRows = False
        Me.PartyMastQueryDataGridView.AutoGenerateColumns = False
        Me.PartyMastQueryDataGridView.DataSource = Me.PartyMastQueryBindingSource
        Me.DataGridView3.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DateCol, Me.CustomerNameCol, Me.AmountCol, Me.BankNameCol, Me.ChqNoCol, Me.ChqDateCol, Me.ReceiptIDCol})
        Me.DataGridView3.AllowUserToAddRows = False
        Me.DataGridView3.AllowUserToDeleteRows = False
        Me.LedMastQueryDataGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.LedgerNameCol2, Me.LedgerIDCol2, Me.SubGroupCol})
        Me.LedMastQueryDataGridView.AllowUserToAddRows = False
        Me.LedMastQueryDataGridView.AllowUserToDeleteRows = False
        Me.LedMastQueryDataGridView.AutoGenerateColumns = False
        Me.LedMastQueryDataGridView.DataSource = Me.LedMastQueryBindingSource
        Me.DataGridView2.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.LessCol, Me.DetailsCol, Me.AmountCol1, Me.LedgerIDCol1})
        Me.DataGridView2.AllowUserToAddRows = False
        Me.DataGridView2.AllowUserToDeleteRows = False
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.SalesBillRefNoCol, Me.AccountYearCol, Me.SalesDateCol, Me.BillAmountCol, Me.PartAmtCol, Me.BalAmtCol, Me.CurAmountCol, Me.IsPaymentRecdCol, Me.SalesBillIDCol, Me.IsDirectCol, Me.VTypeCol})
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView4.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.CustomerNameCol4, Me.BankCashLedgerNameCol4, Me.ChqDDNoCol4, Me.ChqDDDateCol4, Me.HoldChqCol4, Me.AmountCol4, Me.EntryRefNoCol4, Me.NarrationCol4, Me.CustLedgerIDCol4, Me.BankCashLedgerIDCol4, Me.ReceiptRefNoCol4, Me.CustomerIDCol4, Me.ReceiptIDCol4, Me.ExHoldChqCol4})
        Me.DataGridView4.AllowUserToAddRows = False
        Me.DataGridView4.AllowUserToDeleteRows = False
        Me.NarrationDataGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ColNarration})
        Me.NarrationDataGridView.AllowUserToAddRows = False
        Me.NarrationDataGridView.AllowUserToDeleteRows = False
        Me.NarrationDataGridView.AutoGenerateColumns = False
        Me.NarrationDataGridView.DataSource = Me.NarrationBindingSource
        Me.DataGridView5.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.CustomerNameCol3, Me.PlaceCol3, Me.PartyIDCol3, Me.LedgerIDCol3})
        Me.DataGridView5.AllowUserToAddRows = False
        Me.DataGridView5.AllowUserToDeleteRows = False
        Me.PartyMastQueryBindingSource.DataMember = "PartyMastQuery"
        Me.PartyMastQueryBindingSource.DataSource = Me.EasyaccountDataSet
        Me.LedMastQueryBindingSource.DataMember = "LedMastQuery"
        Me.LedMastQueryBindingSource.DataSource = Me.EasyaccountDataSet
        Me.NarrationBindingSource.DataMember = "Narration"
        Me.NarrationBindingSource.DataSource = Me.EasyaccountDataSet1
        Me.CustomerNameCol3.Name = "CustomerNameCol3"
        Me.CustomerNameCol3.HeaderText = "Name"
        Me.PlaceCol3.Name = "PlaceCol3"
        Me.PlaceCol3.HeaderText = "Place"
        Me.PartyIDCol3.Name = "PartyIDCol3"
        Me.PartyIDCol3.HeaderText = "PartyID"
        Me.LedgerIDCol3.Name = "LedgerIDCol3"
        Me.LedgerIDCol3.HeaderText = "LedgerID"
        Me.CustomerNameCol4.Name = "CustomerNameCol4"
        Me.CustomerNameCol4.HeaderText = "CustomerName"
        Me.BankCashLedgerNameCol4.Name = "BankCashLedgerNameCol4"
        Me.BankCashLedgerNameCol4.HeaderText = "BankCashLedgerName"
        Me.ChqDDNoCol4.Name = "ChqDDNoCol4"
        Me.ChqDDNoCol4.HeaderText = "ChqDDNo"
        Me.ChqDDDateCol4.Name = "ChqDDDateCol4"
        Me.ChqDDDateCol4.HeaderText = "ChqDDDate"
        Me.HoldChqCol4.Name = "HoldChqCol4"
        Me.HoldChqCol4.HeaderText = "HoldChq"
        Me.AmountCol4.Name = "AmountCol4"
        Me.AmountCol4.HeaderText = "Amount"
        Me.EntryRefNoCol4.Name = "EntryRefNoCol4"
        Me.EntryRefNoCol4.HeaderText = "EntryRefNo"
        Me.NarrationCol4.Name = "NarrationCol4"
        Me.NarrationCol4.HeaderText = "Narration"
        Me.CustLedgerIDCol4.Name = "CustLedgerIDCol4"
        Me.CustLedgerIDCol4.HeaderText = "CustLedgerID"
        Me.BankCashLedgerIDCol4.Name = "BankCashLedgerIDCol4"
        Me.BankCashLedgerIDCol4.HeaderText = "BankCashLedgerID"
        Me.ReceiptRefNoCol4.Name = "ReceiptRefNoCol4"
        Me.ReceiptRefNoCol4.HeaderText = "ReceiptRefNo"
        Me.CustomerIDCol4.Name = "CustomerIDCol4"
        Me.CustomerIDCol4.HeaderText = "CustomerID"
        Me.ReceiptIDCol4.Name = "ReceiptIDCol4"
        Me.ReceiptIDCol4.HeaderText = "ReceiptID"
        Me.ExHoldChqCol4.Name = "ExHoldChqCol4"
        Me.ExHoldChqCol4.HeaderText = "ExHoldChq"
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
        Me.LedgerNameCol2.Name = "LedgerNameCol2"
        Me.LedgerNameCol2.HeaderText = "Ledger Name"
        Me.LedgerNameCol2.DataPropertyName = "LedgerName"
        Me.LedgerIDCol2.Name = "LedgerIDCol2"
        Me.LedgerIDCol2.HeaderText = "LedgerID"
        Me.LedgerIDCol2.DataPropertyName = "LedgerID"
        Me.SubGroupCol.Name = "SubGroupCol"
        Me.SubGroupCol.HeaderText = "SubGroup"
        Me.SubGroupCol.DataPropertyName = "SubGroup"
        Me.ColNarration.Name = "ColNarration"
        Me.ColNarration.HeaderText = "Narration"
        Me.ColNarration.DataPropertyName = "Narrate"
        Me.LessCol.Name = "LessCol"
        Me.LessCol.HeaderText = "Less"
        Me.DetailsCol.Name = "DetailsCol"
        Me.DetailsCol.HeaderText = "Details"
        Me.AmountCol1.Name = "AmountCol1"
        Me.AmountCol1.HeaderText = "Amount"
        Me.LedgerIDCol1.Name = "LedgerIDCol1"
        Me.LedgerIDCol1.HeaderText = "LedgerID"
        Me.DateCol.Name = "DateCol"
        Me.DateCol.HeaderText = "Date"
        Me.CustomerNameCol.Name = "CustomerNameCol"
        Me.CustomerNameCol.HeaderText = "CustomerName"
        Me.AmountCol.Name = "AmountCol"
        Me.AmountCol.HeaderText = "Amount"
        Me.BankNameCol.Name = "BankNameCol"
        Me.BankNameCol.HeaderText = "BankName"
        Me.ChqNoCol.Name = "ChqNoCol"
        Me.ChqNoCol.HeaderText = "ChqNo"
        Me.ChqDateCol.Name = "ChqDateCol"
        Me.ChqDateCol.HeaderText = "ChqDate"
        Me.ReceiptIDCol.Name = "ReceiptIDCol"
        Me.ReceiptIDCol.HeaderText = "ReceiptID"
        Me.SalesBillRefNoCol.Name = "SalesBillRefNoCol"
        Me.SalesBillRefNoCol.HeaderText = "SalesBillRefNo"
        Me.AccountYearCol.Name = "AccountYearCol"
        Me.AccountYearCol.HeaderText = "AccountYear"
        Me.SalesDateCol.Name = "SalesDateCol"
        Me.SalesDateCol.HeaderText = "SalesDate"
        Me.BillAmountCol.Name = "BillAmountCol"
        Me.BillAmountCol.HeaderText = "Bill Amount"
        Me.PartAmtCol.Name = "PartAmtCol"
        Me.PartAmtCol.HeaderText = "PartAmt"
        Me.BalAmtCol.Name = "BalAmtCol"
        Me.BalAmtCol.HeaderText = "BalAmt"
        Me.CurAmountCol.Name = "CurAmountCol"
        Me.CurAmountCol.HeaderText = "CurAmount"
        Me.IsPaymentRecdCol.Name = "IsPaymentRecdCol"
        Me.IsPaymentRecdCol.HeaderText = "IsPaymentRecd"
        Me.SalesBillIDCol.Name = "SalesBillIDCol"
        Me.SalesBillIDCol.HeaderText = "SalesBillID"
        Me.IsDirectCol.Name = "IsDirectCol"
        Me.IsDirectCol.HeaderText = "IsDirect"
        Me.VTypeCol.Name = "VTypeCol"
        Me.VTypeCol.HeaderText = "Vtype"
        Me.ComboBoxEdit2.Properties.Items.AddRange(New Object() {"Billwise", "By Total"})
        Me.RadioGroup1.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "All Held Cheques"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Datewise"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Contractorwise")})
        Me.TextBox1.Multiline = True
        Me.TextBox1.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.ComboBoxEdit3.Name = "ComboBoxEdit3"
        Me.ComboBoxEdit3.Location = New System.Drawing.Point(10, 10)
        Me.ComboBoxEdit3.Size = New System.Drawing.Size(200, 20)
        Me.DateEdit2.Name = "DateEdit2"
        Me.DateEdit2.Location = New System.Drawing.Point(220, 211)
        Me.DateEdit2.Size = New System.Drawing.Size(200, 20)
        Me.Label4.Name = "Label4"
        Me.Label4.Location = New System.Drawing.Point(640, 240)
        Me.Label4.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl25.Name = "LabelControl25"
        Me.LabelControl25.Location = New System.Drawing.Point(10, 214)
        Me.LabelControl25.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl25.Text = "Chq/DD Date"
        Me.PartyMastQueryDataGridView.Name = "PartyMastQueryDataGridView"
        Me.PartyMastQueryDataGridView.Location = New System.Drawing.Point(430, 103)
        Me.PartyMastQueryDataGridView.Size = New System.Drawing.Size(410, 200)
        Me.PartyMastQueryDataGridView.Visible = False
        Me.ComboBoxEdit2.Name = "ComboBoxEdit2"
        Me.ComboBoxEdit2.Location = New System.Drawing.Point(640, 159)
        Me.ComboBoxEdit2.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl15.Name = "LabelControl15"
        Me.LabelControl15.Location = New System.Drawing.Point(10, 240)
        Me.LabelControl15.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl15.Text = "Balance"
        Me.CheckEdit1.Name = "CheckEdit1"
        Me.CheckEdit1.Location = New System.Drawing.Point(10, 55)
        Me.CheckEdit1.Size = New System.Drawing.Size(200, 20)
        Me.CheckEdit1.Visible = False
        Me.Label3.Name = "Label3"
        Me.Label3.Location = New System.Drawing.Point(220, 162)
        Me.Label3.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl16.Name = "LabelControl16"
        Me.LabelControl16.Location = New System.Drawing.Point(430, 240)
        Me.LabelControl16.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl16.Text = "Payment Amount"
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
        Me.SimpleButton5.Name = "SimpleButton5"
        Me.SimpleButton5.Location = New System.Drawing.Point(10, 25)
        Me.SimpleButton5.Size = New System.Drawing.Size(200, 23)
        Me.SimpleButton5.Text = "Close"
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
        Me.LedMastQueryDataGridView.Name = "LedMastQueryDataGridView"
        Me.LedMastQueryDataGridView.Location = New System.Drawing.Point(430, 55)
        Me.LedMastQueryDataGridView.Size = New System.Drawing.Size(410, 200)
        Me.LedMastQueryDataGridView.Visible = False
        Me.TextEdit25.Name = "TextEdit25"
        Me.TextEdit25.Location = New System.Drawing.Point(220, 55)
        Me.TextEdit25.Size = New System.Drawing.Size(200, 20)
        Me.TextEdit25.Visible = False
        Me.TextEdit24.Name = "TextEdit24"
        Me.TextEdit24.Location = New System.Drawing.Point(430, 55)
        Me.TextEdit24.Size = New System.Drawing.Size(200, 20)
        Me.TextEdit24.Visible = False
        Me.ComboBoxEdit6.Name = "ComboBoxEdit6"
        Me.ComboBoxEdit6.Location = New System.Drawing.Point(640, 55)
        Me.ComboBoxEdit6.Size = New System.Drawing.Size(200, 20)
        Me.ComboBoxEdit6.Visible = False
        Me.DataGridView2.Name = "DataGridView2"
        Me.DataGridView2.Location = New System.Drawing.Point(10, 371)
        Me.DataGridView2.Size = New System.Drawing.Size(840, 200)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Location = New System.Drawing.Point(10, 783)
        Me.GroupControl1.Size = New System.Drawing.Size(840, 40)
        Me.GroupControl2.Name = "GroupControl2"
        Me.GroupControl2.Location = New System.Drawing.Point(10, 829)
        Me.GroupControl2.Size = New System.Drawing.Size(840, 40)
        Me.GroupControl3.Name = "GroupControl3"
        Me.GroupControl3.Location = New System.Drawing.Point(10, 875)
        Me.GroupControl3.Size = New System.Drawing.Size(840, 40)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.Location = New System.Drawing.Point(10, 577)
        Me.DataGridView1.Size = New System.Drawing.Size(840, 200)
        Me.GroupControl5.Name = "GroupControl5"
        Me.GroupControl5.Location = New System.Drawing.Point(10, 55)
        Me.GroupControl5.Size = New System.Drawing.Size(840, 55)
        Me.GroupControl5.Visible = False
        Me.SimpleButton2.Name = "SimpleButton2"
        Me.SimpleButton2.Location = New System.Drawing.Point(10, 25)
        Me.SimpleButton2.Size = New System.Drawing.Size(200, 23)
        Me.SimpleButton2.Text = "Cancel"
        Me.SimpleButton3.Name = "SimpleButton3"
        Me.SimpleButton3.Location = New System.Drawing.Point(220, 25)
        Me.SimpleButton3.Size = New System.Drawing.Size(200, 23)
        Me.SimpleButton3.Text = "Save"
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Location = New System.Drawing.Point(430, 110)
        Me.LabelControl5.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl5.Text = "Area"
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Location = New System.Drawing.Point(10, 110)
        Me.LabelControl4.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl4.Text = "Place"
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Location = New System.Drawing.Point(430, 84)
        Me.LabelControl3.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl3.Text = "Contractor Name"
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Location = New System.Drawing.Point(10, 84)
        Me.LabelControl2.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl2.Text = "Date"
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Location = New System.Drawing.Point(10, 58)
        Me.LabelControl1.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl1.Text = "Payment No"
        Me.TextEdit6.Name = "TextEdit6"
        Me.TextEdit6.Location = New System.Drawing.Point(640, 133)
        Me.TextEdit6.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Location = New System.Drawing.Point(430, 136)
        Me.LabelControl7.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl7.Text = "Pincode"
        Me.TextEdit5.Name = "TextEdit5"
        Me.TextEdit5.Location = New System.Drawing.Point(220, 107)
        Me.TextEdit5.Size = New System.Drawing.Size(200, 20)
        Me.TextEdit4.Name = "TextEdit4"
        Me.TextEdit4.Location = New System.Drawing.Point(640, 107)
        Me.TextEdit4.Size = New System.Drawing.Size(200, 20)
        Me.TextEdit3.Name = "TextEdit3"
        Me.TextEdit3.Location = New System.Drawing.Point(220, 133)
        Me.TextEdit3.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Location = New System.Drawing.Point(10, 136)
        Me.LabelControl6.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl6.Text = "Street"
        Me.DateEdit1.Name = "DateEdit1"
        Me.DateEdit1.Location = New System.Drawing.Point(220, 81)
        Me.DateEdit1.Size = New System.Drawing.Size(200, 20)
        Me.TextEdit2.Name = "TextEdit2"
        Me.TextEdit2.Location = New System.Drawing.Point(640, 81)
        Me.TextEdit2.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Location = New System.Drawing.Point(10, 162)
        Me.LabelControl8.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl8.Text = "Contractor Balance :"
        Me.LabelControl9.Name = "LabelControl9"
        Me.LabelControl9.Location = New System.Drawing.Point(430, 162)
        Me.LabelControl9.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl9.Text = "Pay Type"
        Me.LabelControl10.Name = "LabelControl10"
        Me.LabelControl10.Location = New System.Drawing.Point(10, 188)
        Me.LabelControl10.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl10.Text = "Bank/Cash Ledger"
        Me.Label1.Name = "Label1"
        Me.Label1.Location = New System.Drawing.Point(220, 58)
        Me.Label1.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl11.Name = "LabelControl11"
        Me.LabelControl11.Location = New System.Drawing.Point(430, 188)
        Me.LabelControl11.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl11.Text = "Chq/DD No"
        Me.ComboBoxEdit8.Name = "ComboBoxEdit8"
        Me.ComboBoxEdit8.Location = New System.Drawing.Point(220, 185)
        Me.ComboBoxEdit8.Size = New System.Drawing.Size(200, 20)
        Me.TextEdit7.Name = "TextEdit7"
        Me.TextEdit7.Location = New System.Drawing.Point(640, 211)
        Me.TextEdit7.Size = New System.Drawing.Size(200, 20)
        Me.TextEdit1.Name = "TextEdit1"
        Me.TextEdit1.Location = New System.Drawing.Point(640, 185)
        Me.TextEdit1.Size = New System.Drawing.Size(200, 20)
        Me.ComboBoxEdit1.Name = "ComboBoxEdit1"
        Me.ComboBoxEdit1.Location = New System.Drawing.Point(430, 55)
        Me.ComboBoxEdit1.Size = New System.Drawing.Size(200, 20)
        Me.PopupContainerControl1.Name = "PopupContainerControl1"
        Me.PopupContainerControl1.Location = New System.Drawing.Point(10, 921)
        Me.PopupContainerControl1.Size = New System.Drawing.Size(840, 40)
        Me.SimpleButton1.Name = "SimpleButton1"
        Me.SimpleButton1.Location = New System.Drawing.Point(430, 289)
        Me.SimpleButton1.Size = New System.Drawing.Size(200, 23)
        Me.SimpleButton1.Text = "Load"
        Me.LabelControl12.Name = "LabelControl12"
        Me.LabelControl12.Location = New System.Drawing.Point(10, 292)
        Me.LabelControl12.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl12.Text = "Find Payment No"
        Me.LabelControl13.Name = "LabelControl13"
        Me.LabelControl13.Location = New System.Drawing.Point(430, 266)
        Me.LabelControl13.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl13.Text = "Narration"
        Me.ComboBoxEdit4.Name = "ComboBoxEdit4"
        Me.ComboBoxEdit4.Location = New System.Drawing.Point(220, 289)
        Me.ComboBoxEdit4.Size = New System.Drawing.Size(200, 20)
        Me.DateEdit6.Name = "DateEdit6"
        Me.DateEdit6.Location = New System.Drawing.Point(640, 25)
        Me.DateEdit6.Size = New System.Drawing.Size(200, 20)
        Me.DataGridView4.Name = "DataGridView4"
        Me.DataGridView4.Location = New System.Drawing.Point(10, 107)
        Me.DataGridView4.Size = New System.Drawing.Size(820, 200)
        Me.GroupControl4.Name = "GroupControl4"
        Me.GroupControl4.Location = New System.Drawing.Point(10, 967)
        Me.GroupControl4.Size = New System.Drawing.Size(840, 40)
        Me.TextEdit8.Name = "TextEdit8"
        Me.TextEdit8.Location = New System.Drawing.Point(640, 263)
        Me.TextEdit8.Size = New System.Drawing.Size(200, 20)
        Me.NarrationDataGridView.Name = "NarrationDataGridView"
        Me.NarrationDataGridView.Location = New System.Drawing.Point(430, 55)
        Me.NarrationDataGridView.Size = New System.Drawing.Size(410, 200)
        Me.NarrationDataGridView.Visible = False
        Me.TextEdit9.Name = "TextEdit9"
        Me.TextEdit9.Location = New System.Drawing.Point(10, 81)
        Me.TextEdit9.Size = New System.Drawing.Size(200, 20)
        Me.TextEdit9.Visible = False
        Me.Label2.Name = "Label2"
        Me.Label2.Location = New System.Drawing.Point(220, 266)
        Me.Label2.Size = New System.Drawing.Size(200, 20)
        Me.Label2.Text = "0.00"
        Me.LabelControl14.Name = "LabelControl14"
        Me.LabelControl14.Location = New System.Drawing.Point(430, 214)
        Me.LabelControl14.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl14.Text = "Amount"
        Me.LabelControl17.Name = "LabelControl17"
        Me.LabelControl17.Location = New System.Drawing.Point(10, 266)
        Me.LabelControl17.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl17.Text = "Total Balance"
        Me.Label5.Name = "Label5"
        Me.Label5.Location = New System.Drawing.Point(220, 240)
        Me.Label5.Size = New System.Drawing.Size(200, 20)
        Me.CheckEdit2.Name = "CheckEdit2"
        Me.CheckEdit2.Location = New System.Drawing.Point(640, 289)
        Me.CheckEdit2.Size = New System.Drawing.Size(200, 20)
        Me.CheckEdit2.Properties.Caption = "Hold Cheque"
        Me.GroupControl8.Name = "GroupControl8"
        Me.GroupControl8.Location = New System.Drawing.Point(10, 55)
        Me.GroupControl8.Size = New System.Drawing.Size(840, 313)
        Me.GroupControl8.Visible = False
        Me.GroupControl9.Name = "GroupControl9"
        Me.GroupControl9.Location = New System.Drawing.Point(10, 55)
        Me.GroupControl9.Size = New System.Drawing.Size(840, 55)
        Me.GroupControl9.Visible = False
        Me.SimpleButton6.Name = "SimpleButton6"
        Me.SimpleButton6.Location = New System.Drawing.Point(10, 25)
        Me.SimpleButton6.Size = New System.Drawing.Size(200, 23)
        Me.SimpleButton6.Text = "Cancel"
        Me.SimpleButton7.Name = "SimpleButton7"
        Me.SimpleButton7.Location = New System.Drawing.Point(220, 25)
        Me.SimpleButton7.Size = New System.Drawing.Size(200, 23)
        Me.SimpleButton7.Text = "Save"
        Me.DateEdit7.Name = "DateEdit7"
        Me.DateEdit7.Location = New System.Drawing.Point(10, 25)
        Me.DateEdit7.Size = New System.Drawing.Size(200, 20)
        Me.DateEdit7.Visible = False
        Me.LabelControl22.Name = "LabelControl22"
        Me.LabelControl22.Location = New System.Drawing.Point(10, 80)
        Me.LabelControl22.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl22.Text = "Cheques"
        Me.LabelControl21.Name = "LabelControl21"
        Me.LabelControl21.Location = New System.Drawing.Point(10, 54)
        Me.LabelControl21.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl21.Text = "Contractor Name"
        Me.DataGridView5.Name = "DataGridView5"
        Me.DataGridView5.Location = New System.Drawing.Point(420, 25)
        Me.DataGridView5.Size = New System.Drawing.Size(400, 200)
        Me.DataGridView5.Visible = False
        Me.TextEdit10.Name = "TextEdit10"
        Me.TextEdit10.Location = New System.Drawing.Point(220, 51)
        Me.TextEdit10.Size = New System.Drawing.Size(200, 20)
        Me.SimpleButton4.Name = "SimpleButton4"
        Me.SimpleButton4.Location = New System.Drawing.Point(430, 51)
        Me.SimpleButton4.Size = New System.Drawing.Size(200, 23)
        Me.SimpleButton4.Text = "Show"
        Me.RadioGroup1.Name = "RadioGroup1"
        Me.RadioGroup1.Location = New System.Drawing.Point(220, 77)
        Me.RadioGroup1.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl20.Name = "LabelControl20"
        Me.LabelControl20.Location = New System.Drawing.Point(430, 28)
        Me.LabelControl20.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl20.Text = "To Date"
        Me.LabelControl19.Name = "LabelControl19"
        Me.LabelControl19.Location = New System.Drawing.Point(10, 28)
        Me.LabelControl19.Size = New System.Drawing.Size(200, 20)
        Me.LabelControl19.Text = "From Date"
        Me.CheckEdit3.Name = "CheckEdit3"
        Me.CheckEdit3.Location = New System.Drawing.Point(220, 25)
        Me.CheckEdit3.Size = New System.Drawing.Size(200, 20)
        Me.CheckEdit3.Visible = False
        Me.DateEdit5.Name = "DateEdit5"
        Me.DateEdit5.Location = New System.Drawing.Point(220, 25)
        Me.DateEdit5.Size = New System.Drawing.Size(200, 20)
        Me.Controls.Add(Me.PartyMastQueryDataGridView)
        Me.Controls.Add(Me.CheckEdit1)
        Me.Controls.Add(Me.GroupControl7)
        Me.Controls.Add(Me.GroupControl6)
        Me.Controls.Add(Me.LedMastQueryDataGridView)
        Me.Controls.Add(Me.TextEdit25)
        Me.Controls.Add(Me.TextEdit24)
        Me.Controls.Add(Me.ComboBoxEdit6)
        Me.Controls.Add(Me.GroupControl5)
        Me.Controls.Add(Me.NarrationDataGridView)
        Me.Controls.Add(Me.TextEdit9)
        Me.Controls.Add(Me.GroupControl8)
        Me.Controls.Add(Me.GroupControl9)
        Me.PopupContainerControl1.Controls.Add(Me.ComboBoxEdit3)
        Me.Controls.Add(Me.DateEdit2)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.LabelControl25)
        Me.Controls.Add(Me.ComboBoxEdit2)
        Me.Controls.Add(Me.LabelControl15)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.LabelControl16)
        Me.Controls.Add(Me.PopupContainerEdit2)
        Me.Controls.Add(Me.DataGridView2)
        Me.Controls.Add(Me.GroupControl1)
        Me.Controls.Add(Me.GroupControl2)
        Me.Controls.Add(Me.GroupControl3)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.LabelControl5)
        Me.Controls.Add(Me.LabelControl4)
        Me.Controls.Add(Me.LabelControl3)
        Me.Controls.Add(Me.LabelControl2)
        Me.Controls.Add(Me.LabelControl1)
        Me.Controls.Add(Me.TextEdit6)
        Me.Controls.Add(Me.LabelControl7)
        Me.Controls.Add(Me.TextEdit5)
        Me.Controls.Add(Me.TextEdit4)
        Me.Controls.Add(Me.TextEdit3)
        Me.Controls.Add(Me.LabelControl6)
        Me.Controls.Add(Me.DateEdit1)
        Me.Controls.Add(Me.TextEdit2)
        Me.Controls.Add(Me.LabelControl8)
        Me.Controls.Add(Me.LabelControl9)
        Me.Controls.Add(Me.LabelControl10)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.LabelControl11)
        Me.Controls.Add(Me.ComboBoxEdit8)
        Me.Controls.Add(Me.TextEdit7)
        Me.Controls.Add(Me.TextEdit1)
        Me.Controls.Add(Me.ComboBoxEdit1)
        Me.Controls.Add(Me.PopupContainerControl1)
        Me.Controls.Add(Me.SimpleButton1)
        Me.Controls.Add(Me.LabelControl12)
        Me.Controls.Add(Me.LabelControl13)
        Me.Controls.Add(Me.ComboBoxEdit4)
        Me.Controls.Add(Me.GroupControl4)
        Me.Controls.Add(Me.TextEdit8)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.LabelControl14)
        Me.Controls.Add(Me.LabelControl17)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.CheckEdit2)
        Me.GroupControl8.Controls.Add(Me.LabelControl22)
        Me.GroupControl8.Controls.Add(Me.LabelControl21)
        Me.GroupControl8.Controls.Add(Me.LabelControl20)
        Me.GroupControl8.Controls.Add(Me.LabelControl19)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.GroupControl7.Controls.Add(Me.DateEdit4)
        Me.GroupControl7.Controls.Add(Me.DateEdit3)
        Me.GroupControl7.Controls.Add(Me.DataGridView3)
        Me.GroupControl7.Controls.Add(Me.ToolStrip2)
        Me.GroupControl6.Controls.Add(Me.SimpleButton5)
        Me.GroupControl6.Controls.Add(Me.TextBox1)
        Me.GroupControl5.Controls.Add(Me.SimpleButton2)
        Me.GroupControl5.Controls.Add(Me.SimpleButton3)
        Me.GroupControl8.Controls.Add(Me.DateEdit7)
        Me.GroupControl8.Controls.Add(Me.DataGridView5)
        Me.GroupControl8.Controls.Add(Me.CheckEdit3)
        Me.GroupControl8.Controls.Add(Me.DateEdit6)
        Me.GroupControl8.Controls.Add(Me.DataGridView4)
        Me.GroupControl8.Controls.Add(Me.TextEdit10)
        Me.GroupControl8.Controls.Add(Me.SimpleButton4)
        Me.GroupControl8.Controls.Add(Me.RadioGroup1)
        Me.GroupControl8.Controls.Add(Me.DateEdit5)
        Me.GroupControl8.Controls.Add(Me.ToolStrip3)
        Me.GroupControl9.Controls.Add(Me.SimpleButton6)
        Me.GroupControl9.Controls.Add(Me.SimpleButton7)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.ClientSize = New System.Drawing.Size(880, 1043)
        Me.Name = "SubPayment"
        Me.Text = "Sub Order Payment"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
End Class
