Partial Class PurPayment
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.TALedMastQuery = New easyaccount.easyaccountDataSetTableAdapters.LedMastQueryTableAdapter()
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.LedgerNameCol2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LedgerIDCol2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SubGroupCol = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GroupControl4 = New DevExpress.XtraEditors.GroupControl()
        Me.TextEdit8 = New DevExpress.XtraEditors.TextEdit()
        Me.NarrationDataGridView = New System.Windows.Forms.DataGridView()
        Me.ColNarration = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NarrationBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.EasyaccountDataSet1 = New easyaccount.easyaccountDataSet()
        Me.TANarration = New easyaccount.easyaccountDataSetTableAdapters.NarrationTableAdapter()
        Me.LessCol = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DetailsCol = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AmountCol1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LedgerIDCol1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TextEdit9 = New DevExpress.XtraEditors.TextEdit()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.LabelControl14 = New DevExpress.XtraEditors.LabelControl()
        Me.NameCol = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PlaceCol = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.StreetCol = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AreaCol = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PincodeCol = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PartyIDCol = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LedgerIDCol = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PriceGroupCol = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DateCol = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CustomerNameCol = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AmountCol = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BankNameCol = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ChqNoCol = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ChqDateCol = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ReceiptIDCol = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LabelControl17 = New DevExpress.XtraEditors.LabelControl()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.SalesBillRefNoCol = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AccountYearCol = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SalesDateCol = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BillAmountCol = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PartAmtCol = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BalAmtCol = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CurAmountCol = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IsPaymentRecdCol = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.SalesBillIDCol = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IsDirectCol = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.VTypeCol = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CheckEdit2 = New DevExpress.XtraEditors.CheckEdit()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton10 = New System.Windows.Forms.ToolStripButton()
        Me.GroupControl8 = New DevExpress.XtraEditors.GroupControl()
        Me.GroupControl9 = New DevExpress.XtraEditors.GroupControl()
        Me.SimpleButton6 = New DevExpress.XtraEditors.SimpleButton()
        Me.SimpleButton7 = New DevExpress.XtraEditors.SimpleButton()
        Me.DateEdit7 = New DevExpress.XtraEditors.DateEdit()
        Me.LabelControl22 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl21 = New DevExpress.XtraEditors.LabelControl()
        Me.DataGridView5 = New System.Windows.Forms.DataGridView()
        Me.TextEdit10 = New DevExpress.XtraEditors.TextEdit()
        Me.SimpleButton4 = New DevExpress.XtraEditors.SimpleButton()
        Me.ComboBoxEdit3 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.DateEdit2 = New DevExpress.XtraEditors.DateEdit()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Label4 = New System.Windows.Forms.Label()
        Me.LabelControl25 = New DevExpress.XtraEditors.LabelControl()
        Me.PartyMastQueryDataGridView = New System.Windows.Forms.DataGridView()
        Me.PartyMastQueryBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.EasyaccountDataSet = New easyaccount.easyaccountDataSet()
        Me.TAPartyMastQuery = New easyaccount.easyaccountDataSetTableAdapters.PartyMastQueryTableAdapter()
        Me.ComboBoxEdit2 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LabelControl15 = New DevExpress.XtraEditors.LabelControl()
        Me.CheckEdit1 = New DevExpress.XtraEditors.CheckEdit()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.LabelControl16 = New DevExpress.XtraEditors.LabelControl()
        Me.GroupControl7 = New DevExpress.XtraEditors.GroupControl()
        Me.PopupContainerEdit2 = New DevExpress.XtraEditors.PopupContainerEdit()
        Me.GroupControl6 = New DevExpress.XtraEditors.GroupControl()
        Me.SimpleButton5 = New DevExpress.XtraEditors.SimpleButton()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.DateEdit4 = New DevExpress.XtraEditors.DateEdit()
        Me.DateEdit3 = New DevExpress.XtraEditors.DateEdit()
        Me.DataGridView3 = New System.Windows.Forms.DataGridView()
        Me.ToolStrip2 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButton6 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel3 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripLabel4 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripButton11 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton7 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton12 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton9 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel5 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton8 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton5 = New System.Windows.Forms.ToolStripButton()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.LedMastQueryDataGridView = New System.Windows.Forms.DataGridView()
        Me.LedMastQueryBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.TextEdit25 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit24 = New DevExpress.XtraEditors.TextEdit()
        Me.ComboBoxEdit6 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.DataGridView2 = New System.Windows.Forms.DataGridView()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl()
        Me.DefaultLookAndFeel1 = New DevExpress.LookAndFeel.DefaultLookAndFeel()
        Me.GroupControl2 = New DevExpress.XtraEditors.GroupControl()
        Me.GroupControl3 = New DevExpress.XtraEditors.GroupControl()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.GroupControl5 = New DevExpress.XtraEditors.GroupControl()
        Me.SimpleButton2 = New DevExpress.XtraEditors.SimpleButton()
        Me.SimpleButton3 = New DevExpress.XtraEditors.SimpleButton()
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.TextEdit6 = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl()
        Me.TextEdit5 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit4 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit3 = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl()
        Me.DateEdit1 = New DevExpress.XtraEditors.DateEdit()
        Me.TextEdit2 = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl9 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl10 = New DevExpress.XtraEditors.LabelControl()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.LabelControl11 = New DevExpress.XtraEditors.LabelControl()
        Me.ComboBoxEdit8 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.TextEdit7 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit1 = New DevExpress.XtraEditors.TextEdit()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NewReceiptToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrintReceiptToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeleteReceiptToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton4 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.ComboBoxEdit1 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.PopupContainerControl1 = New DevExpress.XtraEditors.PopupContainerControl()
        Me.SimpleButton1 = New DevExpress.XtraEditors.SimpleButton()
        Me.LabelControl12 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl13 = New DevExpress.XtraEditors.LabelControl()
        Me.ComboBoxEdit4 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.RadioGroup1 = New DevExpress.XtraEditors.RadioGroup()
        Me.LabelControl20 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl19 = New DevExpress.XtraEditors.LabelControl()
        Me.CheckEdit3 = New DevExpress.XtraEditors.CheckEdit()
        Me.DateEdit5 = New DevExpress.XtraEditors.DateEdit()
        Me.DateEdit6 = New DevExpress.XtraEditors.DateEdit()
        Me.DataGridView4 = New System.Windows.Forms.DataGridView()
        Me.ToolStrip3 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButton14 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton13 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton16 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator14 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton18 = New System.Windows.Forms.ToolStripButton()
        Me.CustomerNameCol3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PlaceCol3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PartyIDCol3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LedgerIDCol3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CustomerNameCol4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BankCashLedgerNameCol4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ChqDDNoCol4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ChqDDDateCol4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HoldChqCol4 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.AmountCol4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EntryRefNoCol4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NarrationCol4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CustLedgerIDCol4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BankCashLedgerIDCol4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ReceiptRefNoCol4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CustomerIDCol4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ReceiptIDCol4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ExHoldChqCol4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LedgerNameCol2.Name = "LedgerNameCol2"
        Me.LedgerNameCol2.HeaderText = "Ledger Name"
        Me.LedgerNameCol2.DataPropertyName = "LedgerName"
        Me.LedgerIDCol2.Name = "LedgerIDCol2"
        Me.LedgerIDCol2.HeaderText = "LedgerID"
        Me.LedgerIDCol2.DataPropertyName = "LedgerID"
        Me.LedgerIDCol2.Visible = False
        Me.SubGroupCol.Name = "SubGroupCol"
        Me.SubGroupCol.HeaderText = "SubGroup"
        Me.SubGroupCol.DataPropertyName = "SubGroup"
        Me.GroupControl4.Name = "GroupControl4"
        Me.GroupControl4.Location = New System.Drawing.Point(0, 0)
        Me.GroupControl4.Size = New System.Drawing.Size(10, 10)
        Me.GroupControl4.Visible = False
        Me.GroupControl4.Controls.Add(Me.LabelControl22)
        Me.GroupControl4.Controls.Add(Me.LabelControl8)
        Me.TextEdit8.Name = "TextEdit8"
        Me.TextEdit8.Location = New System.Drawing.Point(103, 513)
        Me.TextEdit8.Size = New System.Drawing.Size(400, 20)
        Me.NarrationDataGridView.Name = "NarrationDataGridView"
        Me.NarrationDataGridView.Location = New System.Drawing.Point(120, 300)
        Me.NarrationDataGridView.Size = New System.Drawing.Size(400, 150)
        Me.NarrationDataGridView.Visible = False
        Me.NarrationDataGridView.AllowUserToAddRows = False
        Me.NarrationDataGridView.ReadOnly = True
        Me.NarrationDataGridView.AutoGenerateColumns = False
        Me.NarrationDataGridView.DataSource = Me.NarrationBindingSource
        Me.NarrationDataGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ColNarration})
        Me.ColNarration.Name = "ColNarration"
        Me.ColNarration.HeaderText = "Narration"
        Me.ColNarration.DataPropertyName = "Narrate"
        Me.NarrationBindingSource.DataMember = "Narration"
        Me.NarrationBindingSource.DataSource = Me.EasyaccountDataSet1
        Me.LessCol.Name = "LessCol"
        Me.LessCol.HeaderText = "Less"
        Me.DetailsCol.Name = "DetailsCol"
        Me.DetailsCol.HeaderText = "Details"
        Me.AmountCol1.Name = "AmountCol1"
        Me.AmountCol1.HeaderText = "Amount"
        Me.LedgerIDCol1.Name = "LedgerIDCol1"
        Me.LedgerIDCol1.HeaderText = "LedgerID"
        Me.LedgerIDCol1.Visible = False
        Me.TextEdit9.Name = "TextEdit9"
        Me.TextEdit9.Location = New System.Drawing.Point(0, 0)
        Me.TextEdit9.Size = New System.Drawing.Size(100, 20)
        Me.TextEdit9.Visible = False
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "0.00"
        Me.Label2.Location = New System.Drawing.Point(103, 383)
        Me.Label2.Size = New System.Drawing.Size(120, 20)
        Me.LabelControl14.Name = "LabelControl14"
        Me.LabelControl14.Text = "Type"
        Me.LabelControl14.Location = New System.Drawing.Point(268, 57)
        Me.LabelControl14.Size = New System.Drawing.Size(90, 13)
        Me.NameCol.Name = "NameCol"
        Me.NameCol.HeaderText = "Name"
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
        Me.PartyIDCol.Visible = False
        Me.LedgerIDCol.Name = "LedgerIDCol"
        Me.LedgerIDCol.HeaderText = "LedgerID"
        Me.LedgerIDCol.DataPropertyName = "LedgerID"
        Me.LedgerIDCol.Visible = False
        Me.PriceGroupCol.Name = "PriceGroupCol"
        Me.PriceGroupCol.HeaderText = "PriceGroup"
        Me.PriceGroupCol.DataPropertyName = "PriceGroup"
        Me.PriceGroupCol.Visible = False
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
        Me.ReceiptIDCol.Visible = False
        Me.LabelControl17.Name = "LabelControl17"
        Me.LabelControl17.Text = "Balance"
        Me.LabelControl17.Location = New System.Drawing.Point(528, 386)
        Me.LabelControl17.Size = New System.Drawing.Size(90, 13)
        Me.Label5.Name = "Label5"
        Me.Label5.Text = "0.00"
        Me.Label5.Location = New System.Drawing.Point(623, 383)
        Me.Label5.Size = New System.Drawing.Size(120, 20)
        Me.SalesBillRefNoCol.Name = "SalesBillRefNoCol"
        Me.SalesBillRefNoCol.HeaderText = "SalesBillRefNo"
        Me.AccountYearCol.Name = "AccountYearCol"
        Me.AccountYearCol.HeaderText = "AccountYear"
        Me.SalesDateCol.Name = "SalesDateCol"
        Me.SalesDateCol.HeaderText = "SalesDate"
        Me.BillAmountCol.Name = "BillAmountCol"
        Me.BillAmountCol.HeaderText = "BillAmount"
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
        Me.VTypeCol.HeaderText = "VType"
        Me.CheckEdit2.Name = "CheckEdit2"
        Me.CheckEdit2.Location = New System.Drawing.Point(623, 54)
        Me.CheckEdit2.Size = New System.Drawing.Size(150, 20)
        Me.CheckEdit2.Properties.Caption = "Hold Cheque"
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripButton10.Name = "ToolStripButton10"
        Me.ToolStripButton10.Text = "Held Cheques"
        Me.GroupControl8.Name = "GroupControl8"
        Me.GroupControl8.Text = "Held Cheques"
        Me.GroupControl8.Location = New System.Drawing.Point(0, 0)
        Me.GroupControl8.Size = New System.Drawing.Size(797, 562)
        Me.GroupControl8.Visible = False
        Me.GroupControl8.Controls.Add(Me.GroupControl9)
        Me.GroupControl8.Controls.Add(Me.DataGridView5)
        Me.GroupControl8.Controls.Add(Me.DateEdit7)
        Me.GroupControl8.Controls.Add(Me.CheckEdit3)
        Me.GroupControl8.Controls.Add(Me.LabelControl21)
        Me.GroupControl8.Controls.Add(Me.TextEdit10)
        Me.GroupControl8.Controls.Add(Me.SimpleButton4)
        Me.GroupControl8.Controls.Add(Me.RadioGroup1)
        Me.GroupControl8.Controls.Add(Me.LabelControl20)
        Me.GroupControl8.Controls.Add(Me.LabelControl19)
        Me.GroupControl8.Controls.Add(Me.DateEdit5)
        Me.GroupControl8.Controls.Add(Me.DateEdit6)
        Me.GroupControl8.Controls.Add(Me.DataGridView4)
        Me.GroupControl8.Controls.Add(Me.ToolStrip3)
        Me.GroupControl9.Name = "GroupControl9"
        Me.GroupControl9.Text = "Are You Sure to Save...??"
        Me.GroupControl9.Location = New System.Drawing.Point(280, 250)
        Me.GroupControl9.Size = New System.Drawing.Size(250, 60)
        Me.GroupControl9.Visible = False
        Me.GroupControl9.Controls.Add(Me.SimpleButton6)
        Me.GroupControl9.Controls.Add(Me.SimpleButton7)
        Me.SimpleButton6.Name = "SimpleButton6"
        Me.SimpleButton6.Text = "No"
        Me.SimpleButton6.Location = New System.Drawing.Point(140, 28)
        Me.SimpleButton6.Size = New System.Drawing.Size(80, 22)
        Me.SimpleButton7.Name = "SimpleButton7"
        Me.SimpleButton7.Text = "Yes"
        Me.SimpleButton7.Location = New System.Drawing.Point(30, 28)
        Me.SimpleButton7.Size = New System.Drawing.Size(80, 22)
        Me.DateEdit7.Name = "DateEdit7"
        Me.DateEdit7.Location = New System.Drawing.Point(0, 0)
        Me.DateEdit7.Size = New System.Drawing.Size(100, 20)
        Me.DateEdit7.Visible = False
        Me.LabelControl22.Name = "LabelControl22"
        Me.LabelControl22.Location = New System.Drawing.Point(0, 0)
        Me.LabelControl22.Size = New System.Drawing.Size(10, 10)
        Me.LabelControl21.Name = "LabelControl21"
        Me.LabelControl21.Text = "Supplier"
        Me.LabelControl21.Location = New System.Drawing.Point(528, 53)
        Me.LabelControl21.Size = New System.Drawing.Size(90, 13)
        Me.DataGridView5.Name = "DataGridView5"
        Me.DataGridView5.Location = New System.Drawing.Point(620, 70)
        Me.DataGridView5.Size = New System.Drawing.Size(300, 200)
        Me.DataGridView5.Visible = False
        Me.DataGridView5.AllowUserToAddRows = False
        Me.DataGridView5.ReadOnly = True
        Me.DataGridView5.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView5.AutoGenerateColumns = False
        Me.DataGridView5.DataSource = Me.PartyMastQueryBindingSource
        Me.DataGridView5.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.CustomerNameCol3, Me.PlaceCol3, Me.PartyIDCol3, Me.LedgerIDCol3})
        Me.TextEdit10.Name = "TextEdit10"
        Me.TextEdit10.Location = New System.Drawing.Point(623, 50)
        Me.TextEdit10.Size = New System.Drawing.Size(160, 20)
        Me.SimpleButton4.Name = "SimpleButton4"
        Me.SimpleButton4.Text = "Show"
        Me.SimpleButton4.Location = New System.Drawing.Point(520, 77)
        Me.SimpleButton4.Size = New System.Drawing.Size(80, 22)
        Me.ComboBoxEdit3.Name = "ComboBoxEdit3"
        Me.ComboBoxEdit3.Location = New System.Drawing.Point(10, 36)
        Me.ComboBoxEdit3.Size = New System.Drawing.Size(120, 20)
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Visible = False
        Me.DateEdit2.Name = "DateEdit2"
        Me.DateEdit2.Location = New System.Drawing.Point(623, 28)
        Me.DateEdit2.Size = New System.Drawing.Size(150, 20)
        Me.Label4.Name = "Label4"
        Me.Label4.Text = "0.00"
        Me.Label4.Location = New System.Drawing.Point(363, 383)
        Me.Label4.Size = New System.Drawing.Size(120, 20)
        Me.LabelControl25.Name = "LabelControl25"
        Me.LabelControl25.Text = "Narration"
        Me.LabelControl25.Location = New System.Drawing.Point(8, 516)
        Me.LabelControl25.Size = New System.Drawing.Size(90, 13)
        Me.PartyMastQueryDataGridView.Name = "PartyMastQueryDataGridView"
        Me.PartyMastQueryDataGridView.Location = New System.Drawing.Point(120, 100)
        Me.PartyMastQueryDataGridView.Size = New System.Drawing.Size(600, 200)
        Me.PartyMastQueryDataGridView.Visible = False
        Me.PartyMastQueryDataGridView.AllowUserToAddRows = False
        Me.PartyMastQueryDataGridView.ReadOnly = True
        Me.PartyMastQueryDataGridView.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.PartyMastQueryDataGridView.AutoGenerateColumns = False
        Me.PartyMastQueryDataGridView.DataSource = Me.PartyMastQueryBindingSource
        Me.PartyMastQueryDataGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.NameCol, Me.StreetCol, Me.AreaCol, Me.PlaceCol, Me.PincodeCol, Me.PartyIDCol, Me.LedgerIDCol, Me.PriceGroupCol})
        Me.PartyMastQueryBindingSource.DataMember = "PartyMastQuery"
        Me.PartyMastQueryBindingSource.DataSource = Me.EasyaccountDataSet
        Me.ComboBoxEdit2.Name = "ComboBoxEdit2"
        Me.ComboBoxEdit2.Location = New System.Drawing.Point(363, 54)
        Me.ComboBoxEdit2.Size = New System.Drawing.Size(150, 20)
        Me.ComboBoxEdit2.Properties.Items.AddRange(New Object() {"Billwise", "By Total"})
        Me.LabelControl15.Name = "LabelControl15"
        Me.LabelControl15.Text = "Total Balance"
        Me.LabelControl15.Location = New System.Drawing.Point(8, 386)
        Me.LabelControl15.Size = New System.Drawing.Size(90, 13)
        Me.CheckEdit1.Name = "CheckEdit1"
        Me.CheckEdit1.Location = New System.Drawing.Point(0, 0)
        Me.CheckEdit1.Size = New System.Drawing.Size(100, 20)
        Me.CheckEdit1.Visible = False
        Me.Label3.Name = "Label3"
        Me.Label3.Location = New System.Drawing.Point(623, 28)
        Me.Label3.Size = New System.Drawing.Size(150, 20)
        Me.LabelControl16.Name = "LabelControl16"
        Me.LabelControl16.Text = "Received"
        Me.LabelControl16.Location = New System.Drawing.Point(268, 386)
        Me.LabelControl16.Size = New System.Drawing.Size(90, 13)
        Me.GroupControl7.Name = "GroupControl7"
        Me.GroupControl7.Text = "Entries List"
        Me.GroupControl7.Location = New System.Drawing.Point(0, 0)
        Me.GroupControl7.Size = New System.Drawing.Size(797, 562)
        Me.GroupControl7.Visible = False
        Me.GroupControl7.Controls.Add(Me.GroupControl6)
        Me.GroupControl7.Controls.Add(Me.PopupContainerControl1)
        Me.GroupControl7.Controls.Add(Me.PopupContainerEdit2)
        Me.GroupControl7.Controls.Add(Me.DateEdit4)
        Me.GroupControl7.Controls.Add(Me.DateEdit3)
        Me.GroupControl7.Controls.Add(Me.DataGridView3)
        Me.GroupControl7.Controls.Add(Me.ToolStrip2)
        Me.PopupContainerEdit2.Name = "PopupContainerEdit2"
        Me.PopupContainerEdit2.Location = New System.Drawing.Point(450, 50)
        Me.PopupContainerEdit2.Size = New System.Drawing.Size(120, 20)
        Me.PopupContainerEdit2.Properties.PopupControl = Me.PopupContainerControl1
        Me.GroupControl6.Name = "GroupControl6"
        Me.GroupControl6.Text = "Print Preview"
        Me.GroupControl6.Location = New System.Drawing.Point(50, 80)
        Me.GroupControl6.Size = New System.Drawing.Size(700, 450)
        Me.GroupControl6.Visible = False
        Me.GroupControl6.Controls.Add(Me.SimpleButton5)
        Me.GroupControl6.Controls.Add(Me.TextBox1)
        Me.SimpleButton5.Name = "SimpleButton5"
        Me.SimpleButton5.Text = "Close"
        Me.SimpleButton5.Location = New System.Drawing.Point(620, 424)
        Me.SimpleButton5.Size = New System.Drawing.Size(70, 22)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Location = New System.Drawing.Point(2, 22)
        Me.TextBox1.Size = New System.Drawing.Size(696, 400)
        Me.TextBox1.Multiline = True
        Me.TextBox1.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.DateEdit4.Name = "DateEdit4"
        Me.DateEdit4.Location = New System.Drawing.Point(250, 50)
        Me.DateEdit4.Size = New System.Drawing.Size(100, 20)
        Me.DateEdit3.Name = "DateEdit3"
        Me.DateEdit3.Location = New System.Drawing.Point(110, 50)
        Me.DateEdit3.Size = New System.Drawing.Size(100, 20)
        Me.DataGridView3.Name = "DataGridView3"
        Me.DataGridView3.Location = New System.Drawing.Point(2, 75)
        Me.DataGridView3.Size = New System.Drawing.Size(793, 485)
        Me.DataGridView3.AllowUserToAddRows = False
        Me.DataGridView3.ReadOnly = True
        Me.DataGridView3.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView3.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DateCol, Me.CustomerNameCol, Me.AmountCol, Me.BankNameCol, Me.ChqNoCol, Me.ChqDateCol, Me.ReceiptIDCol})
        Me.ToolStrip2.Name = "ToolStrip2"
        Me.ToolStrip2.Dock = System.Windows.Forms.DockStyle.Top
        Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton6, Me.ToolStripSeparator5, Me.ToolStripLabel3, Me.ToolStripLabel4, Me.ToolStripSeparator6, Me.ToolStripButton11, Me.ToolStripSeparator7, Me.ToolStripButton7, Me.ToolStripSeparator8, Me.ToolStripButton12, Me.ToolStripSeparator9, Me.ToolStripButton9, Me.ToolStripSeparator10, Me.ToolStripLabel5, Me.ToolStripButton8})
        Me.ToolStripButton6.Name = "ToolStripButton6"
        Me.ToolStripButton6.Text = "Refresh"
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripLabel3.Name = "ToolStripLabel3"
        Me.ToolStripLabel3.Text = "From"
        Me.ToolStripLabel4.Name = "ToolStripLabel4"
        Me.ToolStripLabel4.Text = "To"
        Me.ToolStripButton11.Name = "ToolStripButton11"
        Me.ToolStripButton11.Text = "View"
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
        Me.ToolStripLabel5.Name = "ToolStripLabel5"
        Me.ToolStripLabel5.Text = "Find Entry"
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripButton8.Name = "ToolStripButton8"
        Me.ToolStripButton8.Text = "Close"
        Me.ToolStripButton5.Name = "ToolStripButton5"
        Me.ToolStripButton5.Text = "View Entries"
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Text = "Open Entry"
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Text = "View Entries"
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.LedMastQueryDataGridView.Name = "LedMastQueryDataGridView"
        Me.LedMastQueryDataGridView.Location = New System.Drawing.Point(120, 255)
        Me.LedMastQueryDataGridView.Size = New System.Drawing.Size(400, 150)
        Me.LedMastQueryDataGridView.Visible = False
        Me.LedMastQueryDataGridView.AllowUserToAddRows = False
        Me.LedMastQueryDataGridView.ReadOnly = True
        Me.LedMastQueryDataGridView.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.LedMastQueryDataGridView.AutoGenerateColumns = False
        Me.LedMastQueryDataGridView.DataSource = Me.LedMastQueryBindingSource
        Me.LedMastQueryDataGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.LedgerNameCol2, Me.LedgerIDCol2, Me.SubGroupCol})
        Me.LedMastQueryBindingSource.DataMember = "LedMastQuery"
        Me.LedMastQueryBindingSource.DataSource = Me.EasyaccountDataSet
        Me.TextEdit25.Name = "TextEdit25"
        Me.TextEdit25.Location = New System.Drawing.Point(0, 0)
        Me.TextEdit25.Size = New System.Drawing.Size(100, 20)
        Me.TextEdit25.Visible = False
        Me.TextEdit24.Name = "TextEdit24"
        Me.TextEdit24.Location = New System.Drawing.Point(0, 0)
        Me.TextEdit24.Size = New System.Drawing.Size(100, 20)
        Me.TextEdit24.Visible = False
        Me.ComboBoxEdit6.Name = "ComboBoxEdit6"
        Me.ComboBoxEdit6.Location = New System.Drawing.Point(0, 0)
        Me.ComboBoxEdit6.Size = New System.Drawing.Size(100, 20)
        Me.ComboBoxEdit6.Visible = False
        Me.DataGridView2.Name = "DataGridView2"
        Me.DataGridView2.Location = New System.Drawing.Point(5, 408)
        Me.DataGridView2.Size = New System.Drawing.Size(500, 100)
        Me.DataGridView2.AllowUserToAddRows = False
        Me.DataGridView2.ReadOnly = True
        Me.DataGridView2.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.LessCol, Me.DetailsCol, Me.AmountCol1, Me.LedgerIDCol1})
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1})
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Dock = System.Windows.Forms.DockStyle.Top
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton1, Me.ToolStripSeparator1, Me.ToolStripLabel1, Me.ToolStripSeparator2, Me.ToolStripButton2, Me.ToolStripSeparator3, Me.ToolStripButton3, Me.ToolStripSeparator4, Me.ToolStripButton5, Me.ToolStripButton10, Me.ToolStripButton4})
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Dock = System.Windows.Forms.DockStyle.Top
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem})
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Text = ""
        Me.GroupControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupControl1.Controls.Add(Me.GroupControl7)
        Me.GroupControl1.Controls.Add(Me.GroupControl8)
        Me.GroupControl1.Controls.Add(Me.GroupControl5)
        Me.GroupControl1.Controls.Add(Me.PartyMastQueryDataGridView)
        Me.GroupControl1.Controls.Add(Me.LedMastQueryDataGridView)
        Me.GroupControl1.Controls.Add(Me.NarrationDataGridView)
        Me.GroupControl1.Controls.Add(Me.TextEdit9)
        Me.GroupControl1.Controls.Add(Me.CheckEdit1)
        Me.GroupControl1.Controls.Add(Me.ComboBoxEdit6)
        Me.GroupControl1.Controls.Add(Me.TextEdit24)
        Me.GroupControl1.Controls.Add(Me.TextEdit25)
        Me.GroupControl1.Controls.Add(Me.GroupControl4)
        Me.GroupControl1.Controls.Add(Me.TextEdit8)
        Me.GroupControl1.Controls.Add(Me.Label2)
        Me.GroupControl1.Controls.Add(Me.LabelControl17)
        Me.GroupControl1.Controls.Add(Me.Label5)
        Me.GroupControl1.Controls.Add(Me.Label4)
        Me.GroupControl1.Controls.Add(Me.LabelControl25)
        Me.GroupControl1.Controls.Add(Me.LabelControl15)
        Me.GroupControl1.Controls.Add(Me.LabelControl16)
        Me.GroupControl1.Controls.Add(Me.DataGridView2)
        Me.GroupControl1.Controls.Add(Me.GroupControl2)
        Me.GroupControl1.Controls.Add(Me.GroupControl3)
        Me.GroupControl1.Controls.Add(Me.DataGridView1)
        Me.GroupControl2.Name = "GroupControl2"
        Me.GroupControl2.Text = "Supplier Details"
        Me.GroupControl2.Location = New System.Drawing.Point(5, 25)
        Me.GroupControl2.Size = New System.Drawing.Size(785, 112)
        Me.GroupControl2.Controls.Add(Me.Label3)
        Me.GroupControl2.Controls.Add(Me.LabelControl5)
        Me.GroupControl2.Controls.Add(Me.LabelControl4)
        Me.GroupControl2.Controls.Add(Me.LabelControl3)
        Me.GroupControl2.Controls.Add(Me.LabelControl2)
        Me.GroupControl2.Controls.Add(Me.LabelControl1)
        Me.GroupControl2.Controls.Add(Me.TextEdit6)
        Me.GroupControl2.Controls.Add(Me.LabelControl7)
        Me.GroupControl2.Controls.Add(Me.TextEdit5)
        Me.GroupControl2.Controls.Add(Me.TextEdit4)
        Me.GroupControl2.Controls.Add(Me.TextEdit3)
        Me.GroupControl2.Controls.Add(Me.LabelControl6)
        Me.GroupControl2.Controls.Add(Me.DateEdit1)
        Me.GroupControl2.Controls.Add(Me.TextEdit2)
        Me.GroupControl2.Controls.Add(Me.LabelControl9)
        Me.GroupControl2.Controls.Add(Me.Label1)
        Me.GroupControl3.Name = "GroupControl3"
        Me.GroupControl3.Text = "Payment Details"
        Me.GroupControl3.Location = New System.Drawing.Point(5, 140)
        Me.GroupControl3.Size = New System.Drawing.Size(785, 85)
        Me.GroupControl3.Controls.Add(Me.LabelControl14)
        Me.GroupControl3.Controls.Add(Me.CheckEdit2)
        Me.GroupControl3.Controls.Add(Me.DateEdit2)
        Me.GroupControl3.Controls.Add(Me.ComboBoxEdit2)
        Me.GroupControl3.Controls.Add(Me.LabelControl10)
        Me.GroupControl3.Controls.Add(Me.LabelControl11)
        Me.GroupControl3.Controls.Add(Me.ComboBoxEdit8)
        Me.GroupControl3.Controls.Add(Me.TextEdit7)
        Me.GroupControl3.Controls.Add(Me.TextEdit1)
        Me.GroupControl3.Controls.Add(Me.LabelControl12)
        Me.GroupControl3.Controls.Add(Me.LabelControl13)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.Location = New System.Drawing.Point(5, 230)
        Me.DataGridView1.Size = New System.Drawing.Size(785, 150)
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.ReadOnly = True
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.SalesBillRefNoCol, Me.AccountYearCol, Me.SalesDateCol, Me.BillAmountCol, Me.PartAmtCol, Me.BalAmtCol, Me.CurAmountCol, Me.IsPaymentRecdCol, Me.SalesBillIDCol, Me.IsDirectCol, Me.VTypeCol})
        Me.GroupControl5.Name = "GroupControl5"
        Me.GroupControl5.Text = "Are You Sure to Save...??"
        Me.GroupControl5.Location = New System.Drawing.Point(280, 250)
        Me.GroupControl5.Size = New System.Drawing.Size(250, 60)
        Me.GroupControl5.Visible = False
        Me.GroupControl5.Controls.Add(Me.SimpleButton2)
        Me.GroupControl5.Controls.Add(Me.SimpleButton3)
        Me.SimpleButton2.Name = "SimpleButton2"
        Me.SimpleButton2.Text = "No"
        Me.SimpleButton2.Location = New System.Drawing.Point(140, 28)
        Me.SimpleButton2.Size = New System.Drawing.Size(80, 22)
        Me.SimpleButton3.Name = "SimpleButton3"
        Me.SimpleButton3.Text = "Yes"
        Me.SimpleButton3.Location = New System.Drawing.Point(30, 28)
        Me.SimpleButton3.Size = New System.Drawing.Size(80, 22)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Text = "Area"
        Me.LabelControl5.Location = New System.Drawing.Point(528, 57)
        Me.LabelControl5.Size = New System.Drawing.Size(90, 13)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Text = "Street"
        Me.LabelControl4.Location = New System.Drawing.Point(268, 57)
        Me.LabelControl4.Size = New System.Drawing.Size(90, 13)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Text = "Supplier Name"
        Me.LabelControl3.Location = New System.Drawing.Point(8, 57)
        Me.LabelControl3.Size = New System.Drawing.Size(90, 13)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Text = "Date"
        Me.LabelControl2.Location = New System.Drawing.Point(268, 31)
        Me.LabelControl2.Size = New System.Drawing.Size(90, 13)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Text = "Entry No"
        Me.LabelControl1.Location = New System.Drawing.Point(8, 31)
        Me.LabelControl1.Size = New System.Drawing.Size(90, 13)
        Me.TextEdit6.Name = "TextEdit6"
        Me.TextEdit6.Location = New System.Drawing.Point(363, 80)
        Me.TextEdit6.Size = New System.Drawing.Size(150, 20)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Text = "Pincode"
        Me.LabelControl7.Location = New System.Drawing.Point(268, 83)
        Me.LabelControl7.Size = New System.Drawing.Size(90, 13)
        Me.TextEdit5.Name = "TextEdit5"
        Me.TextEdit5.Location = New System.Drawing.Point(103, 80)
        Me.TextEdit5.Size = New System.Drawing.Size(150, 20)
        Me.TextEdit4.Name = "TextEdit4"
        Me.TextEdit4.Location = New System.Drawing.Point(623, 54)
        Me.TextEdit4.Size = New System.Drawing.Size(150, 20)
        Me.TextEdit3.Name = "TextEdit3"
        Me.TextEdit3.Location = New System.Drawing.Point(363, 54)
        Me.TextEdit3.Size = New System.Drawing.Size(150, 20)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Text = "Place"
        Me.LabelControl6.Location = New System.Drawing.Point(8, 83)
        Me.LabelControl6.Size = New System.Drawing.Size(90, 13)
        Me.DateEdit1.Name = "DateEdit1"
        Me.DateEdit1.Location = New System.Drawing.Point(363, 28)
        Me.DateEdit1.Size = New System.Drawing.Size(150, 20)
        Me.TextEdit2.Name = "TextEdit2"
        Me.TextEdit2.Location = New System.Drawing.Point(103, 54)
        Me.TextEdit2.Size = New System.Drawing.Size(160, 20)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Location = New System.Drawing.Point(0, 0)
        Me.LabelControl8.Size = New System.Drawing.Size(10, 10)
        Me.LabelControl9.Name = "LabelControl9"
        Me.LabelControl9.Text = "Balance"
        Me.LabelControl9.Location = New System.Drawing.Point(528, 31)
        Me.LabelControl9.Size = New System.Drawing.Size(90, 13)
        Me.LabelControl10.Name = "LabelControl10"
        Me.LabelControl10.Text = "Cash/Bank Ledger"
        Me.LabelControl10.Location = New System.Drawing.Point(8, 31)
        Me.LabelControl10.Size = New System.Drawing.Size(90, 13)
        Me.Label1.Name = "Label1"
        Me.Label1.Location = New System.Drawing.Point(103, 28)
        Me.Label1.Size = New System.Drawing.Size(100, 20)
        Me.LabelControl11.Name = "LabelControl11"
        Me.LabelControl11.Text = "Chq/DD No"
        Me.LabelControl11.Location = New System.Drawing.Point(268, 31)
        Me.LabelControl11.Size = New System.Drawing.Size(90, 13)
        Me.ComboBoxEdit8.Name = "ComboBoxEdit8"
        Me.ComboBoxEdit8.Location = New System.Drawing.Point(115, 28)
        Me.ComboBoxEdit8.Size = New System.Drawing.Size(150, 20)
        Me.TextEdit7.Name = "TextEdit7"
        Me.TextEdit7.Location = New System.Drawing.Point(103, 54)
        Me.TextEdit7.Size = New System.Drawing.Size(150, 20)
        Me.TextEdit1.Name = "TextEdit1"
        Me.TextEdit1.Location = New System.Drawing.Point(363, 28)
        Me.TextEdit1.Size = New System.Drawing.Size(150, 20)
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Text = "New"
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Text = "&File"
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewReceiptToolStripMenuItem, Me.ToolStripMenuItem2, Me.PrintReceiptToolStripMenuItem, Me.DeleteReceiptToolStripMenuItem, Me.ToolStripMenuItem3, Me.ToolStripMenuItem1, Me.ExitToolStripMenuItem})
        Me.NewReceiptToolStripMenuItem.Name = "NewReceiptToolStripMenuItem"
        Me.NewReceiptToolStripMenuItem.Text = "New"
        Me.PrintReceiptToolStripMenuItem.Name = "PrintReceiptToolStripMenuItem"
        Me.PrintReceiptToolStripMenuItem.Text = "Print"
        Me.DeleteReceiptToolStripMenuItem.Name = "DeleteReceiptToolStripMenuItem"
        Me.DeleteReceiptToolStripMenuItem.Text = "Delete"
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Text = "E&xit"
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Text = "Print"
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripButton3.Name = "ToolStripButton3"
        Me.ToolStripButton3.Text = "Delete"
        Me.ToolStripButton4.Name = "ToolStripButton4"
        Me.ToolStripButton4.Text = "Exit"
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Text = "Open Entry"
        Me.ToolStripLabel1.Margin = New System.Windows.Forms.Padding(0, 1, 100, 2)
        Me.ComboBoxEdit1.Name = "ComboBoxEdit1"
        Me.ComboBoxEdit1.Location = New System.Drawing.Point(150, 27)
        Me.ComboBoxEdit1.Size = New System.Drawing.Size(95, 20)
        Me.PopupContainerControl1.Name = "PopupContainerControl1"
        Me.PopupContainerControl1.Location = New System.Drawing.Point(450, 72)
        Me.PopupContainerControl1.Size = New System.Drawing.Size(330, 70)
        Me.PopupContainerControl1.Controls.Add(Me.ComboBoxEdit3)
        Me.PopupContainerControl1.Controls.Add(Me.SimpleButton1)
        Me.PopupContainerControl1.Controls.Add(Me.ComboBoxEdit4)
        Me.SimpleButton1.Name = "SimpleButton1"
        Me.SimpleButton1.Text = "Go"
        Me.SimpleButton1.Location = New System.Drawing.Point(235, 8)
        Me.SimpleButton1.Size = New System.Drawing.Size(60, 20)
        Me.LabelControl12.Name = "LabelControl12"
        Me.LabelControl12.Text = "Chq/DD Date"
        Me.LabelControl12.Location = New System.Drawing.Point(528, 31)
        Me.LabelControl12.Size = New System.Drawing.Size(90, 13)
        Me.LabelControl13.Name = "LabelControl13"
        Me.LabelControl13.Text = "Amount"
        Me.LabelControl13.Location = New System.Drawing.Point(8, 57)
        Me.LabelControl13.Size = New System.Drawing.Size(90, 13)
        Me.ComboBoxEdit4.Name = "ComboBoxEdit4"
        Me.ComboBoxEdit4.Location = New System.Drawing.Point(5, 8)
        Me.ComboBoxEdit4.Size = New System.Drawing.Size(120, 20)
        Me.RadioGroup1.Name = "RadioGroup1"
        Me.RadioGroup1.Location = New System.Drawing.Point(8, 76)
        Me.RadioGroup1.Size = New System.Drawing.Size(500, 25)
        Me.RadioGroup1.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "All Held Cheques"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Datewise"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Supplierwise")})
        Me.LabelControl20.Name = "LabelControl20"
        Me.LabelControl20.Text = "To"
        Me.LabelControl20.Location = New System.Drawing.Point(268, 53)
        Me.LabelControl20.Size = New System.Drawing.Size(90, 13)
        Me.LabelControl19.Name = "LabelControl19"
        Me.LabelControl19.Text = "From"
        Me.LabelControl19.Location = New System.Drawing.Point(8, 53)
        Me.LabelControl19.Size = New System.Drawing.Size(90, 13)
        Me.CheckEdit3.Name = "CheckEdit3"
        Me.CheckEdit3.Location = New System.Drawing.Point(0, 0)
        Me.CheckEdit3.Size = New System.Drawing.Size(100, 20)
        Me.CheckEdit3.Visible = False
        Me.DateEdit5.Name = "DateEdit5"
        Me.DateEdit5.Location = New System.Drawing.Point(103, 50)
        Me.DateEdit5.Size = New System.Drawing.Size(100, 20)
        Me.DateEdit6.Name = "DateEdit6"
        Me.DateEdit6.Location = New System.Drawing.Point(363, 50)
        Me.DateEdit6.Size = New System.Drawing.Size(100, 20)
        Me.DataGridView4.Name = "DataGridView4"
        Me.DataGridView4.Location = New System.Drawing.Point(2, 105)
        Me.DataGridView4.Size = New System.Drawing.Size(793, 450)
        Me.DataGridView4.AllowUserToAddRows = False
        Me.DataGridView4.ReadOnly = True
        Me.DataGridView4.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView4.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.CustomerNameCol4, Me.BankCashLedgerNameCol4, Me.ChqDDNoCol4, Me.ChqDDDateCol4, Me.HoldChqCol4, Me.AmountCol4, Me.NarrationCol4, Me.ExHoldChqCol4, Me.EntryRefNoCol4, Me.CustLedgerIDCol4, Me.BankCashLedgerIDCol4, Me.ReceiptRefNoCol4, Me.CustomerIDCol4, Me.ReceiptIDCol4})
        Me.ToolStrip3.Name = "ToolStrip3"
        Me.ToolStrip3.Dock = System.Windows.Forms.DockStyle.Top
        Me.ToolStrip3.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton13, Me.ToolStripSeparator11, Me.ToolStripButton14, Me.ToolStripSeparator12, Me.ToolStripButton16, Me.ToolStripSeparator14, Me.ToolStripButton18})
        Me.ToolStripButton14.Name = "ToolStripButton14"
        Me.ToolStripButton14.Text = "Refresh"
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        Me.ToolStripButton13.Name = "ToolStripButton13"
        Me.ToolStripButton13.Text = "Cheques"
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripButton16.Name = "ToolStripButton16"
        Me.ToolStripButton16.Text = "Save"
        Me.ToolStripSeparator14.Name = "ToolStripSeparator14"
        Me.ToolStripButton18.Name = "ToolStripButton18"
        Me.ToolStripButton18.Text = "Close"
        Me.CustomerNameCol3.Name = "CustomerNameCol3"
        Me.CustomerNameCol3.HeaderText = "Name"
        Me.CustomerNameCol3.DataPropertyName = "Name"
        Me.PlaceCol3.Name = "PlaceCol3"
        Me.PlaceCol3.HeaderText = "Place"
        Me.PlaceCol3.DataPropertyName = "Place"
        Me.PartyIDCol3.Name = "PartyIDCol3"
        Me.PartyIDCol3.HeaderText = "PartyID"
        Me.PartyIDCol3.DataPropertyName = "PartyID"
        Me.PartyIDCol3.Visible = False
        Me.LedgerIDCol3.Name = "LedgerIDCol3"
        Me.LedgerIDCol3.HeaderText = "LedgerID"
        Me.LedgerIDCol3.DataPropertyName = "LedgerID"
        Me.LedgerIDCol3.Visible = False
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
        Me.EntryRefNoCol4.Visible = False
        Me.NarrationCol4.Name = "NarrationCol4"
        Me.NarrationCol4.HeaderText = "Narration"
        Me.CustLedgerIDCol4.Name = "CustLedgerIDCol4"
        Me.CustLedgerIDCol4.HeaderText = "CustLedgerID"
        Me.CustLedgerIDCol4.Visible = False
        Me.BankCashLedgerIDCol4.Name = "BankCashLedgerIDCol4"
        Me.BankCashLedgerIDCol4.HeaderText = "BankCashLedgerID"
        Me.BankCashLedgerIDCol4.Visible = False
        Me.ReceiptRefNoCol4.Name = "ReceiptRefNoCol4"
        Me.ReceiptRefNoCol4.HeaderText = "ReceiptRefNo"
        Me.ReceiptRefNoCol4.Visible = False
        Me.CustomerIDCol4.Name = "CustomerIDCol4"
        Me.CustomerIDCol4.HeaderText = "CustomerID"
        Me.CustomerIDCol4.Visible = False
        Me.ReceiptIDCol4.Name = "ReceiptIDCol4"
        Me.ReceiptIDCol4.HeaderText = "ReceiptID"
        Me.ReceiptIDCol4.Visible = False
        Me.ExHoldChqCol4.Name = "ExHoldChqCol4"
        Me.ExHoldChqCol4.HeaderText = "ExHoldChq"
        Me.ExHoldChqCol4.Visible = False
        Me.ClientSize = New System.Drawing.Size(800, 600)
        Me.Controls.Add(Me.ComboBoxEdit1)
        Me.Controls.Add(Me.GroupControl1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Name = "PurPayment"
        Me.Text = "Supplier Payment"
    End Sub
End Class
