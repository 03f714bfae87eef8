' Designer-held declarations for a Windows Forms window: toolbar, menu, status bar, timer, tab
' pages, DevExpress editors and labels, and several DataGridView controls with their columns,
' along with binding sources and table adapters from the typed dataset easyaccountDataSet1. Each
' control field is declared Friend WithEvents, so handlers in the class can attach through Handles
' clauses, and VB moves those handlers to the new object whenever a field is reassigned. The
' private fields in the region at the end hold form-level state: record IDs, ledger details, a
' price group string and load flags. Every member of the class can read and change them.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class CashBill
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' An ErrorProvider shows an icon beside whichever control is passed to SetError, and clears it
    ''' when SetError gets an empty message, so one instance can flag any editor on the form.
    ''' </summary>
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    ''' <summary>
    ''' A Windows Forms Timer raises Tick on the UI thread, so its handlers can touch these controls
    ''' directly without Invoke; it fires only while Enabled is True.
    ''' </summary>
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents GroupControl2 As DevExpress.XtraEditors.GroupControl
    ''' <summary>
    ''' Both DataGridView fields and the grids below are standard WinForms grids; a row's cells are
    ''' read by column index or name, so the column fields declared later give stable references
    ''' that survive column reordering.
    ''' </summary>
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents DefaultLookAndFeel1 As DevExpress.LookAndFeel.DefaultLookAndFeel
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TextEdit5 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TextEdit4 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TextEdit3 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents DateEdit1 As DevExpress.XtraEditors.DateEdit
    Friend WithEvents TextEdit2 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TextEdit6 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl7 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents DataGridView2 As System.Windows.Forms.DataGridView
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents LabelControl20 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl19 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl18 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TextEdit17 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ComboBoxEdit3 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents ComboBoxEdit2 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents NewCashBillToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeleteOrderToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ViewSalesBillToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TextEdit19 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents SimpleButton6 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton5 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents DGVPurBillDetailDesc As System.Windows.Forms.DataGridView
    Friend WithEvents PurDescCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PurQtyCol As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' A BindingSource tracks a current position over its data source, and bound grids follow that
    ''' position; calling Filter or Sort on it changes what the grid shows without touching the
    ''' underlying table.
    ''' </summary>
    Friend WithEvents PurBillAllDetailBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents EasyaccountDataSet1 As easyaccount.easyaccountDataSet1
    ''' <summary>
    ''' A typed TableAdapter runs the queries generated for one table of easyaccountDataSet1; Fill
    ''' replaces or merges rows in that DataTable, and Update sends added, changed and deleted rows
    ''' back to the database.
    ''' </summary>
    Friend WithEvents TAPurBillAllDetail As easyaccount.easyaccountDataSet1TableAdapters.PurBillAllDetailTableAdapter
    Friend WithEvents GroupControl6 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents ToolStripButton4 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripMenuItem6 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents ToolStripButton13 As System.Windows.Forms.ToolStripButton
    Friend WithEvents LabelControl8 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl9 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TextEdit28 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl47 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl43 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl44 As DevExpress.XtraEditors.LabelControl
    ''' <summary>
    ''' Despite its name this field is typed as a TextEdit, so it offers free text entry and has no
    ''' drop-down Items collection like the ComboBoxEdit fields.
    ''' </summary>
    Friend WithEvents ComboBoxEdit21 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents GodownMastBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents TAGodownMast As easyaccount.easyaccountDataSet1TableAdapters.GodownMastTableAdapter
    Friend WithEvents GodownMastDataGridView As System.Windows.Forms.DataGridView
    Friend WithEvents GodownNameCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GodownIDCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents XtraTabControl1 As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents XtraTabPage2 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents ComboBoxEdit12 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents TextEdit16 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl38 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl37 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl45 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TextEdit15 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl46 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents ComboBoxEdit17 As DevExpress.XtraEditors.ComboBoxEdit
    ''' <summary>
    ''' These DataGridViewTextBoxColumn fields take an Index only once they are added to a grid;
    ''' before that Index is -1, so code that reads cells by these columns must run after the grid
    ''' is built.
    ''' </summary>
    Friend WithEvents SlNoCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ItemCodeCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ItemNameCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents QtyCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents QtyUnitCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FreeCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PriceCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PriceUnitCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DisCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SchemeDisCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AmountCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MainUnitCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents InnerUnitCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents UnitNosCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DecPlaceCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents UnitTypeCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SalesPerCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ItemIDCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents VATPerCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DutyTypeCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DescriptionCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PurPriceCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GodIDCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GodNameCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents OldItemIDCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents XtraTabPage1 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents SimpleButton11 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton10 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton9 As DevExpress.XtraEditors.SimpleButton
    ''' <summary>
    ''' A second set of text columns; like the item columns above, each can be hidden through its
    ''' Visible property while its cell values stay readable in code.
    ''' </summary>
    Friend WithEvents NameCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PlaceCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents StreetCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AreaCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PincodeCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PartyIDCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LedgerIDCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PriceGroupCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DiscountCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DisTypeCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ToolStripMenuItem7 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AddLessCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DetailsCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AmountCol1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LedgerIDCol1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TaxPerCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TaxTypeCol As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' This grid has its own binding source and table adapter below, so refilling that adapter's
    ''' table changes only this grid's rows.
    ''' </summary>
    Friend WithEvents SalesBillItemLastPricesDataGridView As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SalesBillItemLastPricesBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents TASalesBillItemLastPrices As easyaccount.easyaccountDataSet1TableAdapters.SalesBillItemLastPricesTableAdapter

#Region "Property & Variable"
    ''' <summary>
    ''' Integer fields start at 0 and Booleans at False when the form is constructed, so an ID of 0
    ''' is what any code sees before a value is assigned.
    ''' </summary>
    Private CustomerID As Integer
    Private IsPaid As Boolean
    ''' <summary>
    ''' Byte holds 0 to 255 only; assigning 256, or any negative number, raises an OverflowException
    ''' instead of wrapping.
    ''' </summary>
    Private ItemMasterGridIDX As Byte
    ''' <summary>
    ''' Starts as Nothing, so calling a String method such as Trim or Length on it before assignment
    ''' throws NullReferenceException, while VB's = operator compares it as if it were an empty
    ''' string.
    ''' </summary>
    Private PriceGrp As String
    Private SalesBillID As Integer
    Private SalesLedgerID As Integer
    Private TransID As Integer 'For Payment Receipt
    ''' <summary>
    ''' Integer range is -2,147,483,648 to 2,147,483,647; a reference number beyond that raises
    ''' OverflowException on assignment from a Long or Decimal.
    ''' </summary>
    Private ExTransRefNumber As Integer ''For Payment Receipt
    Private ExRefNo As String ''For Payment Receipt
    ''' <summary>
    ''' Both load flags begin as False; a Boolean flag like this is commonly set around bulk loading
    ''' so that change handlers can return early while controls are filled.
    ''' </summary>
    Private DataLoad As Boolean
    Private CashLedgerName As String
    ''' <summary>
    ''' Pairs with CashLedgerName above; both stay at 0 and Nothing until assigned, so they must be
    ''' set before any code relies on them.
    ''' </summary>
    Private CashLedgerID As Integer
    Private DataLoadDGV2 As Boolean
    ''' <summary>
    ''' Defaults to False like the other Boolean fields, so whatever depends on it stays off unless
    ''' the class sets it True.
    ''' </summary>
    Private UseCustSupList As Boolean


#End Region

End Class
