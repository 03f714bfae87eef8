' Declares the controls of a purchase order form as Friend WithEvents fields: the strips, timer,
' grouping panels, DevExpress labels, text and date editors, two DataGridViews and their text box
' columns. It also declares a few private fields that hold the order's working state. Friend makes
' each control reachable from any code in the same assembly. WithEvents lets handlers written with
' Handles clauses attach to whatever instance each field holds. Every field here is Nothing until
' a control is assigned, so reading a member of one before then throws a NullReferenceException.
Imports DevExpress.XtraEditors
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class PurchaseOrder
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Handlers bound to these WithEvents fields with Handles move to any new instance assigned to
    ''' the field, and the old instance stops raising them; handlers added with AddHandler do not
    ''' move this way.
    ''' </summary>
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
    ''' <summary>
    ''' A ToolStrip raises ItemClicked for its buttons, so each tool button is reached through its
    ''' own item or through this one event.
    ''' </summary>
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    ''' <summary>
    ''' A ToolStripStatusLabel is a ToolStripItem rather than a Control, so it appears on screen
    ''' only inside a strip's Items collection.
    ''' </summary>
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    ''' <summary>
    ''' A Windows Forms Timer raises Tick on the UI thread, so Tick handlers can read and set these
    ''' controls directly without Invoke. Ticks do not overlap while a handler is still running.
    ''' </summary>
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    ''' <summary>
    ''' The four GroupControl panels are numbered 1, 3, 2, 4 here. Field order does not decide
    ''' layout; each control's Location and parent container do.
    ''' </summary>
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents GroupControl3 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents GroupControl2 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents GroupControl4 As DevExpress.XtraEditors.GroupControl
    ''' <summary>
    ''' Both grids use DataGridViewTextBoxColumn columns, whose cells hold Object values.
    ''' Quantities, prices and amounts typed into them must be converted before arithmetic, and an
    ''' empty cell's Value can be Nothing.
    ''' </summary>
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    ''' <summary>
    ''' A DefaultLookAndFeel component sets the skin that DevExpress controls in the application use
    ''' when their own LookAndFeel is left at its default. Changing it restyles every editor and
    ''' group panel here at once.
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
    ''' <summary>
    ''' The DateEdit's DateTime property returns the chosen date as a DateTime rather than the
    ''' Object held in EditValue.
    ''' </summary>
    Friend WithEvents DateEdit1 As DevExpress.XtraEditors.DateEdit
    Friend WithEvents TextEdit2 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TextEdit6 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl7 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TextEdit9 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TextEdit8 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TextEdit7 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl10 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl9 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl8 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TextEdit12 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TextEdit11 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TextEdit10 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl17 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl16 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl15 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl14 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl13 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl12 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl11 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TextEdit16 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TextEdit15 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TextEdit14 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TextEdit13 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents DataGridView2 As System.Windows.Forms.DataGridView
    ''' <summary>
    ''' Label1 is the only plain Windows Forms Label; every other caption is a DevExpress
    ''' LabelControl, so the two kinds follow different styling.
    ''' </summary>
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents LabelControl20 As DevExpress.XtraEditors.LabelControl
    ''' <summary>
    ''' ComboBoxEdit7 is the only combo box. Its selection is read through EditValue or
    ''' SelectedItem, both typed as Object.
    ''' </summary>
    Friend WithEvents ComboBoxEdit7 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents TextEdit1 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TextEdit26 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl26 As DevExpress.XtraEditors.LabelControl
    ''' <summary>
    ''' These column fields keep declaration order, not screen order. A grid shows columns by
    ''' DisplayIndex once they are added to its Columns collection.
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
    ''' <summary>
    ''' The unit, decimal place, item ID and duty type columns sit beside the visible item columns.
    ''' Their Visible property, not their declaration, decides whether users see them.
    ''' </summary>
    Friend WithEvents MainUnitCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents InnerUnitCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents UnitNosCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DecPlaceCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents UnitTypeCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PurPerCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ItemIDCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents VATPerCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DutyTypeCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DescriptionCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents OldItemIDCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AddLessCol As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' AmountCol1 and LedgerIDCol1 carry a 1 because field names must be unique in a class, and
    ''' AmountCol and LedgerIDCol already exist.
    ''' </summary>
    Friend WithEvents DetailsCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AmountCol1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LedgerIDCol1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TaxPerCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TaxTypeCol As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' Button presses arrive through the inherited Click event, which a handler with Handles
    ''' SimpleButton9.Click, for example, receives from this field.
    ''' </summary>
    Friend WithEvents SimpleButton11 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton10 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton9 As DevExpress.XtraEditors.SimpleButton
    ''' <summary>
    ''' PriceGroupCol is a grid column, separate from the private PriceGrp string field below.
    ''' Setting one does not change the other.
    ''' </summary>
    Friend WithEvents PriceGroupCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NameCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PlaceCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents StreetCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AreaCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PincodeCol As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' PartyIDCol and LedgerIDCol hold IDs as cell Objects. Converting them to the Integer
    ''' SupplierID or LedgerID fields fails with an exception on text that is not a whole number.
    ''' </summary>
    Friend WithEvents PartyIDCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LedgerIDCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DiscountCol As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' DiscountCol and DisTypeCol are the last grid columns; the fields after them hold form state
    ''' rather than controls.
    ''' </summary>
    Friend WithEvents DisTypeCol As System.Windows.Forms.DataGridViewTextBoxColumn

    ''' <summary>
    ''' These start at 0 and stay 0 until assigned, so a zero cannot be told apart from a value that
    ''' was never set. Arithmetic past 2,147,483,647 throws an OverflowException under default
    ''' checking.
    ''' </summary>
    Private PurOrderNumber, LedgerID, SupplierID As Integer
    ''' <summary>
    ''' A Byte holds only 0 to 255. With Visual Basic's default overflow checking, assigning a
    ''' negative value or one above 255 throws an OverflowException rather than wrapping.
    ''' </summary>
    Private ItemMasterGridIDX As Byte
    ''' <summary>
    ''' This starts as Nothing, not an empty string. The Visual Basic = operator treats Nothing and
    ''' "" as equal, but calling a member such as Length on Nothing throws a NullReferenceException.
    ''' </summary>
    Private PriceGrp As String
    ''' <summary>
    ''' This starts at 0 until assigned, the same as the other Integer fields.
    ''' </summary>
    Private PurchaseOrderID As Integer
    ''' <summary>
    ''' Both flags start False until assigned.
    ''' </summary>
    Private UseCustSupList As Boolean
End Class
