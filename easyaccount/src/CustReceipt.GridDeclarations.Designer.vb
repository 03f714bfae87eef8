Partial Class CustReceipt
    Inherits DevExpress.XtraEditors.XtraForm

  Friend WithEvents TextEdit24 As DevExpress.XtraEditors.TextEdit
  Friend WithEvents ComboBoxEdit6 As DevExpress.XtraEditors.ComboBoxEdit
  Friend WithEvents DataGridView2 As System.Windows.Forms.DataGridView
  Friend WithEvents TALedMastQuery As easyaccount.easyaccountDataSetTableAdapters.LedMastQueryTableAdapter
  Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
  Friend WithEvents LedgerNameCol2 As System.Windows.Forms.DataGridViewTextBoxColumn
  Friend WithEvents LedgerIDCol2 As System.Windows.Forms.DataGridViewTextBoxColumn
  Friend WithEvents SubGroupCol As System.Windows.Forms.DataGridViewTextBoxColumn
  Friend WithEvents GroupControl4 As DevExpress.XtraEditors.GroupControl
  Friend WithEvents TextEdit8 As DevExpress.XtraEditors.TextEdit
  Friend WithEvents NarrationDataGridView As System.Windows.Forms.DataGridView
  Friend WithEvents ColNarration As System.Windows.Forms.DataGridViewTextBoxColumn
  Friend WithEvents NarrationBindingSource As System.Windows.Forms.BindingSource
  Friend WithEvents EasyaccountDataSet1 As easyaccount.easyaccountDataSet
  Friend WithEvents TANarration As easyaccount.easyaccountDataSetTableAdapters.NarrationTableAdapter
  Friend WithEvents LessCol As System.Windows.Forms.DataGridViewTextBoxColumn
  Friend WithEvents DetailsCol As System.Windows.Forms.DataGridViewTextBoxColumn
  Friend WithEvents AmountCol1 As System.Windows.Forms.DataGridViewTextBoxColumn
  Friend WithEvents LedgerIDCol1 As System.Windows.Forms.DataGridViewTextBoxColumn
  Friend WithEvents DateCol As System.Windows.Forms.DataGridViewTextBoxColumn
  Friend WithEvents CustomerNameCol As System.Windows.Forms.DataGridViewTextBoxColumn
  Friend WithEvents AmountCol As System.Windows.Forms.DataGridViewTextBoxColumn
  Friend WithEvents BankNameCol As System.Windows.Forms.DataGridViewTextBoxColumn
  Friend WithEvents ChqNoCol As System.Windows.Forms.DataGridViewTextBoxColumn
  Friend WithEvents ChqDateCol As System.Windows.Forms.DataGridViewTextBoxColumn
  Friend WithEvents ReceiptIDCol As System.Windows.Forms.DataGridViewTextBoxColumn
  Friend WithEvents TextEdit9 As DevExpress.XtraEditors.TextEdit
  Friend WithEvents Label2 As System.Windows.Forms.Label
  Friend WithEvents LabelControl14 As DevExpress.XtraEditors.LabelControl
  Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents Label5 As System.Windows.Forms.Label
  Friend WithEvents LabelControl17 As DevExpress.XtraEditors.LabelControl
  Friend WithEvents SalesBillRefNoCol As System.Windows.Forms.DataGridViewTextBoxColumn
  Friend WithEvents AccountYearCol As System.Windows.Forms.DataGridViewTextBoxColumn
  Friend WithEvents SalesDateCol As System.Windows.Forms.DataGridViewTextBoxColumn
  Friend WithEvents BillAmountCol As System.Windows.Forms.DataGridViewTextBoxColumn
  Friend WithEvents PartAmtCol As System.Windows.Forms.DataGridViewTextBoxColumn
  Friend WithEvents BalAmtCol As System.Windows.Forms.DataGridViewTextBoxColumn
  Friend WithEvents CurAmountCol As System.Windows.Forms.DataGridViewTextBoxColumn
  Friend WithEvents IsPaymentRecdCol As System.Windows.Forms.DataGridViewCheckBoxColumn
  Friend WithEvents Salesmannamecol As System.Windows.Forms.DataGridViewTextBoxColumn
  Friend WithEvents SalesBillIDCol As System.Windows.Forms.DataGridViewTextBoxColumn
  Friend WithEvents SalesManIDCol As System.Windows.Forms.DataGridViewTextBoxColumn
  Friend WithEvents IsDirectCol As System.Windows.Forms.DataGridViewTextBoxColumn
  Friend WithEvents VtypeCol As System.Windows.Forms.DataGridViewTextBoxColumn
  Friend WithEvents ComboBoxEdit5 As DevExpress.XtraEditors.ComboBoxEdit
  Friend WithEvents LabelControl18 As DevExpress.XtraEditors.LabelControl
  Friend WithEvents CheckEdit2 As DevExpress.XtraEditors.CheckEdit
  Friend WithEvents ToolStripButton10 As System.Windows.Forms.ToolStripButton
  Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
  Friend WithEvents GroupControl8 As DevExpress.XtraEditors.GroupControl
  Friend WithEvents DateEdit5 As DevExpress.XtraEditors.DateEdit
  Friend WithEvents DateEdit6 As DevExpress.XtraEditors.DateEdit

End Class
