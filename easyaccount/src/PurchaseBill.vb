' Declares the designer-managed fields of a Windows Forms window and a small set of private state
' values. The fields cover a menu strip, a tool strip, a status strip, a timer, an error provider,
' and DevExpress group boxes, labels, text, date and combo editors. They also include three
' DataGridViews with their text columns, and two BindingSource and typed TableAdapter pairs over
' the easyaccountDataSet1 tables GodownMast and PurBillItemLastPrices. Because the class is
' declared Partial, these members merge at compile time with every other Partial Class
' PurchaseBill declaration in the project, and all of them share the same fields. The WithEvents
' fields let any Sub of the class attach to their events with a Handles clause.
Imports System.Data.OleDb
Imports easyaccount.EasyaccountOleDb
Imports DevExpress
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class PurchaseBill
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' An ErrorProvider shows an icon beside a control once SetError is called on it with non-empty
    ''' text; calling SetError again with an empty string removes the icon.
    ''' </summary>
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    ''' <summary>
    ''' A Windows Forms Timer raises Tick on the UI thread and only while Enabled is True, so Tick
    ''' handlers can read and write controls directly; Interval is in milliseconds.
    ''' </summary>
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents GroupControl2 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents GroupControl4 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    ''' <summary>
    ''' DefaultLookAndFeel sets the default skin for DevExpress controls that follow the default
    ''' look and feel; it does not restyle the standard WinForms DataGridView, ToolStrip or
    ''' MenuStrip declared here.
    ''' </summary>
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
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ComboBoxEdit1 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ComboBoxEdit3 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents ComboBoxEdit2 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents NewPurchaseBillToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpenPurchaseBillToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeleteOrderToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ViewPurchaseBillToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Although named like a menu item, this field is typed as a ToolStripSeparator, so it only
    ''' draws a divider in the menu and has no checked state or shortcut.
    ''' </summary>
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GodownIDCol As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' A BindingSource keeps a current Position over its data source, and controls bound through it
    ''' follow that row; it holds rows only after its underlying table is filled.
    ''' </summary>
    Friend WithEvents GodownMastBindingSource As System.Windows.Forms.BindingSource
    ''' <summary>
    ''' A typed TableAdapter moves rows between the database and the matching typed DataTable;
    ''' nothing is loaded until one of its Fill or GetData methods runs.
    ''' </summary>
    Friend WithEvents TAGodownMast As easyaccount.easyaccountDataSet1TableAdapters.GodownMastTableAdapter
    ''' <summary>
    ''' Despite its name this field is typed as a TextEdit, so it has no drop-down item list and
    ''' takes free text only.
    ''' </summary>
    Friend WithEvents ComboBoxEdit21 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents HideColumnsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SimpleButton11 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton10 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton9 As DevExpress.XtraEditors.SimpleButton
    ''' <summary>
    ''' DataGridViewTextBoxColumn cells store their Value as Object, so numeric columns such as
    ''' QtyCol, PriceCol or AmountCol must be converted when read, and the new-row or an empty cell
    ''' can hold Nothing or DBNull rather than a number.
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
    Friend WithEvents AmountCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DescriptionCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents VATPerCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DutyTypeCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GodNameCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents WeightCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents OrgPriceCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents RecdQtyCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MainUnitCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PurPerCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents InnerUnitCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents UnitNosCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DecPlaceCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents UnitTypeCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ItemIDCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IsDescSelectedCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PurOrdIDCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GodIDCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents OldItemIDCol As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' This second BindingSource and TableAdapter pair follows the same pattern as the GodownMast
    ''' pair above, over the PurBillItemLastPrices table.
    ''' </summary>
    Friend WithEvents PurBillItemLastPricesBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents TAPurBillItemLastPrices As easyaccount.easyaccountDataSet1TableAdapters.PurBillItemLastPricesTableAdapter
    Friend WithEvents PurBillItemLastPricesDataGridView As System.Windows.Forms.DataGridView
    ''' <summary>
    ''' These three columns carry generic names.
    ''' </summary>
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TextEdit14 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl41 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents Label4 As System.Windows.Forms.Label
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
    Friend WithEvents TINCol As System.Windows.Forms.DataGridViewTextBoxColumn

    ''' <summary>
    ''' Int32 and Integer are the same type in VB, so PurBillNumber mixes freely with the Integer
    ''' fields below; every numeric field starts at 0 until assigned.
    ''' </summary>
    Private PurBillNumber As Int32
    Private LedgerID As Integer
    Private SupplierID As Integer
    ''' <summary>
    ''' A Byte holds only 0 to 255; with VB's default checked conversions, assigning 256 or -1
    ''' throws an OverflowException rather than wrapping.
    ''' </summary>
    Private ItemMasterGridIDX As Byte
    ''' <summary>
    ''' PriceGrp starts as Nothing; VB's = operator treats Nothing as equal to "", but calling a
    ''' String member such as Length or Trim on it throws a NullReferenceException.
    ''' </summary>
    Private PriceGrp As String
    Private PurchaseBillID As Integer
    Private PurChaseLedgerID As Integer
    Private TransID As Integer
    Private TransRefNumber As Integer
    ''' <summary>
    ''' Both Boolean fields start as False until code sets them.
    ''' </summary>
    Private DGVLoad As Boolean
    Private UseCustSupList As Boolean

End Class
