' Declares the controls and private state of a DevExpress XtraForm for data entry: a menu, tool
' and status strips, grouped DevExpress editors for text, dates and choices, a popup container,
' and two grids whose columns are held as typed fields. The DesignerGenerated attribute marks the
' class for the Windows Forms designer to manage. Each control raises its events through its
' WithEvents field. The Integer IDs and Boolean flags at the end keep form state between those
' events.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class PurPayment
    Inherits DevExpress.XtraEditors.XtraForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Every control here is declared Friend WithEvents, so methods in this class can attach to
    ''' their events with Handles clauses. Assigning a new instance to one of these fields moves
    ''' those handlers onto the new object, and renaming a field breaks every Handles clause that
    ''' names it. Friend also lets other code in the same assembly read and change these controls
    ''' directly.
    ''' </summary>
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents DefaultLookAndFeel1 As DevExpress.LookAndFeel.DefaultLookAndFeel
    Friend WithEvents GroupControl2 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents GroupControl3 As DevExpress.XtraEditors.GroupControl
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
    ''' <summary>
    ''' Each ToolStripButton and each ToolStripMenuItem is a separate object with its own Click
    ''' event, so a command offered in both the menu and the toolbar needs a handler that names both
    ''' fields.
    ''' </summary>
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NewReceiptToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintReceiptToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeleteReceiptToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton4 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    ''' <summary>
    ''' A ComboBoxEdit reports SelectedIndex as -1 when no item is chosen, so code that indexes its
    ''' Properties.Items by SelectedIndex must check for that first.
    ''' </summary>
    Friend WithEvents ComboBoxEdit1 As DevExpress.XtraEditors.ComboBoxEdit
    ''' <summary>
    ''' A PopupContainerControl shows its child controls only while an editor has opened it as its
    ''' popup; on its own it stays hidden.
    ''' </summary>
    Friend WithEvents PopupContainerControl1 As DevExpress.XtraEditors.PopupContainerControl
    Friend WithEvents SimpleButton1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl12 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl13 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents ComboBoxEdit4 As DevExpress.XtraEditors.ComboBoxEdit
    ''' <summary>
    ''' The RadioGroup's EditValue is the Value of the selected item rather than its caption, and
    ''' SelectedIndex is -1 when no item is selected.
    ''' </summary>
    Friend WithEvents RadioGroup1 As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents LabelControl20 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl19 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents CheckEdit3 As DevExpress.XtraEditors.CheckEdit
    ''' <summary>
    ''' Nothing in these declarations links DateEdit5 to DateEdit6, so the code that reads them as a
    ''' range must check which date comes first.
    ''' </summary>
    Friend WithEvents DateEdit5 As DevExpress.XtraEditors.DateEdit
    Friend WithEvents DateEdit6 As DevExpress.XtraEditors.DateEdit
    Friend WithEvents DataGridView4 As System.Windows.Forms.DataGridView
    Friend WithEvents ToolStrip3 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButton14 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator12 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton13 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator11 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton16 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator14 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton18 As System.Windows.Forms.ToolStripButton
    ''' <summary>
    ''' A DataGridViewTextBoxColumn stores each cell Value as Object, so a cell can hold Nothing,
    ''' DBNull or a value of any type. Code must test the value before converting it to a string or
    ''' number.
    ''' </summary>
    Friend WithEvents CustomerNameCol3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PlaceCol3 As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' The ID columns are text columns, so a number stored in them comes back as Object and has to
    ''' be converted before it can be compared with the Integer ID fields below.
    ''' </summary>
    Friend WithEvents PartyIDCol3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LedgerIDCol3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CustomerNameCol4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BankCashLedgerNameCol4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ChqDDNoCol4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ChqDDDateCol4 As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' HoldChqCol4 is a check box column, but ExHoldChqCol4 beside it is a text column. Their cell
    ''' values are of different kinds and cannot be copied or compared directly as if they matched.
    ''' </summary>
    Friend WithEvents HoldChqCol4 As System.Windows.Forms.DataGridViewCheckBoxColumn
    ''' <summary>
    ''' An amount held in a text column has to be parsed before summing. For example, "1,250.50"
    ''' parses to 1250.5 under a culture that uses comma grouping, and a blank cell gives Nothing,
    ''' which must be skipped or treated as 0.
    ''' </summary>
    Friend WithEvents AmountCol4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents EntryRefNoCol4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NarrationCol4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CustLedgerIDCol4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BankCashLedgerIDCol4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ReceiptRefNoCol4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CustomerIDCol4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ReceiptIDCol4 As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' When a check box cell's Value is Nothing, CBool converts it to False in Visual Basic. A
    ''' DBNull value makes CBool throw instead.
    ''' </summary>
    Friend WithEvents ExHoldChqCol4 As System.Windows.Forms.DataGridViewTextBoxColumn

    ''' <summary>
    ''' These fields have no initializers. Until code assigns them, each Integer reads as 0 and each
    ''' Boolean as False, and any code that runs before assignment, such as event handlers fired
    ''' while the form loads, sees those defaults.
    ''' </summary>
    Private SupplierID As Integer
    Private LedgerID As Integer
    ''' <summary>
    ''' IsDataLoading, DataLoad and LoadFrom are three separate flags, and setting one does not
    ''' change the other two.
    ''' </summary>
    Private IsDataLoading As Boolean
    Private BankCashLedgerID As Integer
    Private HSupplierID As Integer
    Private PaymentID As Integer
    ''' <summary>
    ''' Integer arithmetic in Visual Basic is overflow-checked by default, so adding 1 to
    ''' TransRefNumber at 2,147,483,647 throws OverflowException instead of wrapping around.
    ''' </summary>
    Private TransRefNumber As Integer
    Private DataLoad As Boolean
    Private LoadFrom As Boolean
    Private UseCustSupList As Boolean

End Class
