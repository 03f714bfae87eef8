' Declares the controls and form-level state of a DevExpress XtraForm that shows two grids of
' rows. The first grid's columns hold names, places, streets, areas, pincodes, party and ledger
' IDs and price groups. The second grid's columns hold cheque or DD payment rows: bank or cash
' ledger, cheque number and date, a hold flag, amount, narration and the linked IDs. Every control
' field is declared WithEvents, so any handler bound to a field through a Handles clause follows
' whatever instance is assigned to it. The private fields at the end carry IDs and loading flags;
' all of them start at zero or False when the form is constructed.
Imports System.Data.SqlClient

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class SubPayment
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' This container disposes every component added to it when it is itself disposed, so
    ''' non-visual components placed in it are released along with the form; the field is Nothing
    ''' until something assigns it.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    ''' <summary>
    ''' DefaultLookAndFeel sets the skin and paint style for DevExpress controls that use the
    ''' default look and feel, so changing it can restyle more than this form.
    ''' </summary>
    Friend WithEvents DefaultLookAndFeel1 As DevExpress.LookAndFeel.DefaultLookAndFeel
    Friend WithEvents GroupControl2 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents GroupControl3 As DevExpress.XtraEditors.GroupControl
    ''' <summary>
    ''' A standard WinForms grid mixed into a DevExpress form; its cells are plain DataGridView
    ''' cells, not DevExpress editors.
    ''' </summary>
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents GroupControl5 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents SimpleButton2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton3 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TextEdit6 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl7 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TextEdit5 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TextEdit4 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TextEdit3 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    ''' <summary>
    ''' DateEdit.EditValue can be Nothing when the editor is cleared, so code that reads it as a
    ''' date has to allow for that case.
    ''' </summary>
    Friend WithEvents DateEdit1 As DevExpress.XtraEditors.DateEdit
    Friend WithEvents TextEdit2 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl8 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl9 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl10 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents LabelControl11 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents ComboBoxEdit8 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents TextEdit7 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TextEdit1 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NewReceiptToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintReceiptToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeleteReceiptToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' The name suggests a menu item, but the declared type is a separator, so it draws a divider
    ''' and has no click behaviour of its own.
    ''' </summary>
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton4 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ComboBoxEdit1 As DevExpress.XtraEditors.ComboBoxEdit
    ''' <summary>
    ''' A PopupContainerControl is a panel meant to open as the drop-down of a popup container
    ''' editor rather than sit on the form as an ordinary visible control.
    ''' </summary>
    Friend WithEvents PopupContainerControl1 As DevExpress.XtraEditors.PopupContainerControl
    Friend WithEvents SimpleButton1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl12 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl13 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents ComboBoxEdit4 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents DateEdit6 As DevExpress.XtraEditors.DateEdit
    ''' <summary>
    ''' This second WinForms grid is separate from DataGridView1; neither grid's field ties it to
    ''' any particular column set.
    ''' </summary>
    Friend WithEvents DataGridView4 As System.Windows.Forms.DataGridView
    Friend WithEvents ToolStrip3 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButton14 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator12 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton13 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator11 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton16 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator14 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton18 As System.Windows.Forms.ToolStripButton
    Friend WithEvents CustomerNameCol3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PlaceCol3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PartyIDCol3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LedgerIDCol3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CustomerNameCol4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BankCashLedgerNameCol4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ChqDDNoCol4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ChqDDDateCol4 As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' The only checkbox column among these fields, so its cells hold check values rather than
    ''' text, unlike the text-box columns around it.
    ''' </summary>
    Friend WithEvents HoldChqCol4 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents AmountCol4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents EntryRefNoCol4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NarrationCol4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CustLedgerIDCol4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BankCashLedgerIDCol4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ReceiptRefNoCol4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CustomerIDCol4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ReceiptIDCol4 As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' Unlike HoldChqCol4, this is a text-box column, so whatever it stores is read as cell text
    ''' and not as a check state.
    ''' </summary>
    Friend WithEvents ExHoldChqCol4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NameCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PlaceCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents StreetCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AreaCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PincodeCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PartyIDCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LedgerIDCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PriceGroupCol As System.Windows.Forms.DataGridViewTextBoxColumn

    ''' <summary>
    ''' Class-level Dim is Private, so this field can be reached only from inside SubPayment. Int32
    ''' and Integer are the same type, so this field and the Integer fields below hold the same
    ''' range of values.
    ''' </summary>
    Dim ContractorID As Int32
    ''' <summary>
    ''' Like the other numeric fields here, it starts at 0 until code assigns it, so a 0 can mean
    ''' either a real ID of 0 or that no ID has been set yet.
    ''' </summary>
    Dim LedgerID As Int32

    ''' <summary>
    ''' Starts as False when the form is constructed.
    ''' </summary>
    Dim IsDataLoading As Boolean
    ''' <summary>
    ''' Starts at 0; the same ambiguity as LedgerID applies, because an unset value and an ID of 0
    ''' look the same.
    ''' </summary>
    Dim BankCashLedgerID As Integer
    Dim HSupplierID As Integer
    ''' <summary>
    ''' Starts at 0 until assigned, so code cannot tell an unset ID from an ID of 0 without another
    ''' flag.
    ''' </summary>
    Dim PaymentID As Integer
    Dim TransRefNumber As Integer
    ''' <summary>
    ''' DataLoad and IsDataLoading are two separate Boolean fields; setting one does not change the
    ''' other.
    ''' </summary>
    Dim DataLoad As Boolean
    ''' <summary>
    ''' A Boolean can hold only two values, so this field can tell apart at most two cases.
    ''' </summary>
    Dim LoadFrom As Boolean

End Class
