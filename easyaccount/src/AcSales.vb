' Declares and builds the controls of a sales voucher entry form, plus the per-instance totals and
' flags that its handlers share. InitializeComponent creates the controls, sets their names,
' positions and captions, fills the grid column lists and nests controls inside their group
' panels. The constructor runs it first, before any handler can touch a control. DataGridView1
' holds the voucher lines, and values are typed into separate editors placed over it. The
' narration and ledger grids read EasyaccountDataSet1 through binding sources, and table adapters
' fill that dataset. Most panels start hidden, and handlers show them as entry moves on.
Imports System.Data.SqlClient
Imports System.Drawing.Printing


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class AcSales
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Designer components such as the ErrorProvider, ToolTip, HelpProvider and Timer are
        ' released through this container. It stays Nothing when no such component was added,
        ' hence the check.
        If disposing AndAlso components IsNot Nothing Then
            ' This runs only on an explicit Dispose call. On the finalizer path, with disposing
            ' False, managed objects may already be finalized and must not be touched.
            components.Dispose()
        End If
        ' The base call runs on both paths so the form's own window handle is always released. It
        ' comes after the container so components are gone before the form is.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets handlers bind to these fields through Handles clauses. Assigning a new
    ''' object to a field moves those handlers to the new object and detaches them from the old one.
    ''' </summary>
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
    ''' <summary>
    ''' Holds only ToolStripStatusLabel1, where the entry handlers show their prompts.
    ''' </summary>
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    ''' <summary>
    ''' Items appear in the order New, Delete, List and Exit, with a separator between each, and
    ''' ToolStripLabel1 comes last.
    ''' </summary>
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    ''' <summary>
    ''' Set as the form's MainMenuStrip. Its single File item holds the entry, recall, Dr/Cr,
    ''' ledger, delete and exit commands.
    ''' </summary>
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    ''' <summary>
    ''' A Windows Forms Timer raises Tick on the UI thread, so its handlers may update controls
    ''' directly. A long handler will freeze the form while it runs.
    ''' </summary>
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    ''' <summary>
    ''' The handlers write the same prompt here that they show in the message box, and they hide the
    ''' label once an entry is accepted.
    ''' </summary>
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents FilToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NewEntryToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' ReadOnly is set and user-added rows are off, so rows appear only through Rows.Add in code.
    ''' Column order fixes the indexes the handlers use: 0 marker, 1 particulars, 2 debit, 3 credit.
    ''' Reordering the AddRange list would break them.
    ''' </summary>
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents DeleteEntryToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Declared as a separator despite its name. It sits just above Exit in the File menu.
    ''' </summary>
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    ''' <summary>
    ''' The table adapter fills the typed dataset below. Rows read through the binding sources
    ''' reflect only what was last filled, not live database contents.
    ''' </summary>
    Friend WithEvents TALedMastQuery As easyaccount.easyaccountDataSetTableAdapters.LedMastQueryTableAdapter
    ''' <summary>
    ''' AutoGenerateColumns is off, so only QLedgerName, QSubGroup and QLedgerID show, bound by
    ''' DataPropertyName to LedgerName, SubGroup and LedgerID. The ID column is hidden but still
    ''' carries the key.
    ''' </summary>
    Friend WithEvents LedMastQueryDataGridView As System.Windows.Forms.DataGridView
    ''' <summary>
    ''' Both binding sources shown here point at this one dataset instance. What the grids display
    ''' is whatever the adapters last loaded into it.
    ''' </summary>
    Friend WithEvents EasyaccountDataSet1 As easyaccount.easyaccountDataSet
    Friend WithEvents NarrationBindingSource As System.Windows.Forms.BindingSource
    ''' <summary>
    ''' The narration editor's GotFocus and TextChanged handlers call Fill or FillByNarrate on this
    ''' adapter.
    ''' </summary>
    Friend WithEvents TANarration As easyaccount.easyaccountDataSetTableAdapters.NarrationTableAdapter
    ''' <summary>
    ''' Sits inside GroupControl1 under TextEdit4 and starts hidden. TextEdit4 gaining focus shows
    ''' it, and Enter or Tab hides it again. Its one column reads the Narrate field.
    ''' </summary>
    Friend WithEvents NarrationDataGridView As System.Windows.Forms.DataGridView
    Friend WithEvents ColNarration As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' ComboBoxEdit1 and TextEdit1 to TextEdit3 are hidden and sit on the form at x 8, 154, 300 and
    ''' 446, just above the grid's top edge. They are added to Controls before the grid, so they
    ''' draw in front of it.
    ''' </summary>
    Friend WithEvents ComboBoxEdit1 As DevExpress.XtraEditors.ComboBoxEdit
    ''' <summary>
    ''' TextEdit3_KeyDown writes this editor's value into grid column 3, then hides it.
    ''' </summary>
    Friend WithEvents TextEdit3 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TextEdit2 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TextEdit1 As DevExpress.XtraEditors.TextEdit
    ''' <summary>
    ''' The narration panel. TextEdit3_KeyDown shows it when the totals match on the last pair of
    ''' rows.
    ''' </summary>
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents TextEdit4 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents QYear As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents QActive As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents QCompID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents QCompName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DefaultLookAndFeel1 As DevExpress.LookAndFeel.DefaultLookAndFeel
    ''' <summary>
    ''' The Recall panel is the one group control not hidden at start. It holds ComboBoxEdit4 to
    ''' ComboBoxEdit6 and PopupContainerEdit2.
    ''' </summary>
    Friend WithEvents GroupControl2 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents DateEdit1 As DevExpress.XtraEditors.DateEdit
    ''' <summary>
    ''' Two separate binding sources can keep two different current positions over the same data.
    ''' </summary>
    Friend WithEvents LedMastQueryBindingSource1 As System.Windows.Forms.BindingSource
    Friend WithEvents LedMastQueryBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents ComboBoxEdit6 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents ComboBoxEdit5 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents PopupContainerControl1 As DevExpress.XtraEditors.PopupContainerControl
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents ToolStripMenuItem5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSplitButton1 As System.Windows.Forms.ToolStripButton
    ''' <summary>
    ''' Sits beside LabelControl21, whose caption is "Voucher :".
    ''' </summary>
    Friend WithEvents ComboBoxEdit7 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents Label21 As System.Windows.Forms.Label
    ''' <summary>
    ''' Column 0 receives the DrTo or CrBy marker when TextEdit3_KeyDown adds a new pair of rows.
    ''' </summary>
    Friend WithEvents DrCrCol As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' On the lower row of each pair, this cell holds the "Cur Bal :" text built from CurAmt and
    ''' CurDrCr.
    ''' </summary>
    Friend WithEvents DetailsCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DebitCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CreditCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LedgerIDCol As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' Hidden. TextEdit3_KeyDown reads it, and CurDrCr, from the row under the amount row to
    ''' compute the running balance.
    ''' </summary>
    Friend WithEvents CurAmt As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CurDrCr As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TaxTypeCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TaxPerCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ToolStripButton3 As System.Windows.Forms.ToolStripButton
    ''' <summary>
    ''' Sized 784 by 483 at the form's origin, so when shown it covers nearly the whole 784 by 580
    ''' client area, header and grid included.
    ''' </summary>
    Friend WithEvents GroupControl7 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents PopupContainerEdit2 As DevExpress.XtraEditors.PopupContainerEdit
    ''' <summary>
    ''' The print preview panel starts at y 50. Its TextBox1 is multiline with both scroll bars.
    ''' </summary>
    Friend WithEvents GroupControl6 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents SimpleButton3 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents DateEdit3 As DevExpress.XtraEditors.DateEdit
    Friend WithEvents DateEdit2 As DevExpress.XtraEditors.DateEdit
    ''' <summary>
    ''' Columns are added in a different order than they are declared, so RefNoCol shows after the
    ''' Credit column. SubTotalCol and BillAmountCol carry the Debit and Credit headers.
    ''' </summary>
    Friend WithEvents DataGridView3 As System.Windows.Forms.DataGridView
    ''' <summary>
    ''' Items run Refresh, From, To, Show, Print, Export Excel, Save Text, ToolStripLabel4 and
    ''' Close, with separators between them.
    ''' </summary>
    Friend WithEvents ToolStrip2 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButton6 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripLabel3 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripLabel5 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripButton11 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton7 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton12 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton9 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripLabel4 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton8 As System.Windows.Forms.ToolStripButton
    ''' <summary>
    ''' ShowDialog blocks until the user closes the dialog. FileName holds a value only when the
    ''' result is OK.
    ''' </summary>
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents Label22 As System.Windows.Forms.Label
    ''' <summary>
    ''' Sits beside LabelControl20, captioned "Ref No :", in the header row at y 56.
    ''' </summary>
    Friend WithEvents TextEdit14 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl20 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents DateCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BillNoCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents RefNoCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BillNameCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SubTotalCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BillAmountCol As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' BillIDCol and VoucherNameCol are both hidden, so they carry values without showing them.
    ''' </summary>
    Friend WithEvents BillIDCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents VoucherNameCol As System.Windows.Forms.DataGridViewTextBoxColumn

    ''' <summary>
    ''' Dim at class level declares Private instance fields. Each open AcSales form keeps its own
    ''' reference number, totals and flags, and a new instance starts again from these initial
    ''' values.
    ''' </summary>
    Dim SalesEntryRefNo As Integer = 0
    ''' <summary>
    ''' Decimal holds base-10 values exactly, so summing amounts such as 0.10 + 0.20 gives exactly
    ''' 0.30. With Double the result would be 0.30000000000000004.
    ''' </summary>
    Dim TotCrAmt As Decimal = 0
    ''' <summary>
    ''' The credit and debit totals both start at zero for each new form instance, so an entry
    ''' balances while the two are equal.
    ''' </summary>
    Dim TotDbAmt As Decimal = 0
    ''' <summary>
    ''' With no initializer this Boolean starts as False, the same as LoadFrom and modkey. The
    ''' explicit False on those two fields changes nothing.
    ''' </summary>
    Dim DirectEntry As Boolean
    ''' <summary>
    ''' This starts as Nothing, not as a string value. Calling an instance method such as Trim or
    ''' Length on it before the first assignment throws NullReferenceException.
    ''' </summary>
    Dim SalesTax As String
    Dim SelLedID As Integer = 0
    ''' <summary>
    ''' This also starts as False until some code sets it.
    ''' </summary>
    Dim DataLoad As Boolean
    ''' <summary>
    ''' AcSales_Load calls LoadSettings only while this is False. Being private, it can only be set
    ''' to True by code inside AcSales before Load runs.
    ''' </summary>
    Dim LoadFrom As Boolean = False
    Dim modkey As Boolean = False

    ''' <summary>
    ''' Every control field above stays Nothing until InitializeComponent runs. Code added to this
    ''' constructor that touches a control must come after the call, or it throws
    ''' NullReferenceException.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.QLedgerName = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.QSubGroup = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.QLedgerID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.GroupControl3 = New DevExpress.XtraEditors.GroupControl
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl10 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl9 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl
        Me.TextEdit5 = New DevExpress.XtraEditors.TextEdit
        Me.TextEdit9 = New DevExpress.XtraEditors.TextEdit
        Me.TextEdit8 = New DevExpress.XtraEditors.TextEdit
        Me.TextEdit7 = New DevExpress.XtraEditors.TextEdit
        Me.TextEdit6 = New DevExpress.XtraEditors.TextEdit
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.LabelControl11 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl15 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl14 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl13 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl12 = New DevExpress.XtraEditors.LabelControl
        Me.GroupControl4 = New DevExpress.XtraEditors.GroupControl
        Me.LabelControl16 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl17 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl18 = New DevExpress.XtraEditors.LabelControl
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.TextEdit10 = New DevExpress.XtraEditors.TextEdit
        Me.TextEdit11 = New DevExpress.XtraEditors.TextEdit
        Me.TextEdit12 = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl21 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl22 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl23 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl25 = New DevExpress.XtraEditors.LabelControl
        Me.ComboBoxEdit3 = New DevExpress.XtraEditors.ComboBoxEdit
        Me.ComboBoxEdit2 = New DevExpress.XtraEditors.ComboBoxEdit
        Me.LabelControl19 = New DevExpress.XtraEditors.LabelControl
        Me.TextEdit13 = New DevExpress.XtraEditors.TextEdit
        Me.Label18 = New System.Windows.Forms.Label
        Me.GroupControl5 = New DevExpress.XtraEditors.GroupControl
        Me.SimpleButton2 = New DevExpress.XtraEditors.SimpleButton
        Me.SimpleButton1 = New DevExpress.XtraEditors.SimpleButton
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem
        Me.ComboBoxEdit4 = New DevExpress.XtraEditors.ComboBoxEdit
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.FilToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.NewEntryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DataGridView1 = New System.Windows.Forms.DataGridView
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel
        Me.DeleteEntryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.TALedMastQuery = New easyaccount.easyaccountDataSetTableAdapters.LedMastQueryTableAdapter
        Me.LedMastQueryDataGridView = New System.Windows.Forms.DataGridView
        Me.EasyaccountDataSet1 = New easyaccount.easyaccountDataSet
        Me.NarrationBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.TANarration = New easyaccount.easyaccountDataSetTableAdapters.NarrationTableAdapter
        Me.NarrationDataGridView = New System.Windows.Forms.DataGridView
        Me.ColNarration = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ComboBoxEdit1 = New DevExpress.XtraEditors.ComboBoxEdit
        Me.TextEdit3 = New DevExpress.XtraEditors.TextEdit
        Me.TextEdit2 = New DevExpress.XtraEditors.TextEdit
        Me.TextEdit1 = New DevExpress.XtraEditors.TextEdit
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl
        Me.TextEdit4 = New DevExpress.XtraEditors.TextEdit
        Me.QYear = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.QActive = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.QCompID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.QCompName = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DefaultLookAndFeel1 = New DevExpress.LookAndFeel.DefaultLookAndFeel(Me.components)
        Me.GroupControl2 = New DevExpress.XtraEditors.GroupControl
        Me.DateEdit1 = New DevExpress.XtraEditors.DateEdit
        Me.LedMastQueryBindingSource1 = New System.Windows.Forms.BindingSource(Me.components)
        Me.LedMastQueryBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.ComboBoxEdit6 = New DevExpress.XtraEditors.ComboBoxEdit
        Me.ComboBoxEdit5 = New DevExpress.XtraEditors.ComboBoxEdit
        Me.PopupContainerControl1 = New DevExpress.XtraEditors.PopupContainerControl
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSplitButton1 = New System.Windows.Forms.ToolStripButton
        Me.ComboBoxEdit7 = New DevExpress.XtraEditors.ComboBoxEdit
        Me.Label21 = New System.Windows.Forms.Label
        Me.DrCrCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DetailsCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DebitCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CreditCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.LedgerIDCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CurAmt = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CurDrCr = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TaxTypeCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TaxPerCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton
        Me.GroupControl7 = New DevExpress.XtraEditors.GroupControl
        Me.PopupContainerEdit2 = New DevExpress.XtraEditors.PopupContainerEdit
        Me.GroupControl6 = New DevExpress.XtraEditors.GroupControl
        Me.SimpleButton3 = New DevExpress.XtraEditors.SimpleButton
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.DateEdit3 = New DevExpress.XtraEditors.DateEdit
        Me.DateEdit2 = New DevExpress.XtraEditors.DateEdit
        Me.DataGridView3 = New System.Windows.Forms.DataGridView
        Me.ToolStrip2 = New System.Windows.Forms.ToolStrip
        Me.ToolStripButton6 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripLabel3 = New System.Windows.Forms.ToolStripLabel
        Me.ToolStripLabel5 = New System.Windows.Forms.ToolStripLabel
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
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.Label22 = New System.Windows.Forms.Label
        Me.TextEdit14 = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl20 = New DevExpress.XtraEditors.LabelControl
        Me.DateCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.BillNoCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.RefNoCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.BillNameCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.SubTotalCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.BillAmountCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.BillIDCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.VoucherNameCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.SuspendLayout()
        Me.QLedgerName.Name = "QLedgerName"
        Me.QLedgerName.HeaderText = "Ledger"
        Me.QLedgerName.DataPropertyName = "LedgerName"
        Me.QSubGroup.Name = "QSubGroup"
        Me.QSubGroup.HeaderText = "Group"
        Me.QSubGroup.DataPropertyName = "SubGroup"
        Me.QLedgerID.Name = "QLedgerID"
        Me.QLedgerID.Visible = False
        Me.QLedgerID.DataPropertyName = "LedgerID"
        Me.GroupControl3.Name = "GroupControl3"
        Me.GroupControl3.Location = New System.Drawing.Point(141, 81)
        Me.GroupControl3.Size = New System.Drawing.Size(480, 260)
        Me.GroupControl3.Text = "Service Tax"
        Me.GroupControl3.Visible = False
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Location = New System.Drawing.Point(8, 206)
        Me.LabelControl7.Size = New System.Drawing.Size(70, 20)
        Me.LabelControl7.Text = "S.H.E. Cess %"
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Location = New System.Drawing.Point(8, 180)
        Me.LabelControl6.Size = New System.Drawing.Size(70, 20)
        Me.LabelControl6.Text = "Edu. Cess %"
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Location = New System.Drawing.Point(8, 154)
        Me.LabelControl5.Size = New System.Drawing.Size(70, 20)
        Me.LabelControl5.Text = "Service Tax %"
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Location = New System.Drawing.Point(8, 128)
        Me.LabelControl4.Size = New System.Drawing.Size(70, 20)
        Me.LabelControl4.Text = "Taxable Value"
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Location = New System.Drawing.Point(8, 102)
        Me.LabelControl3.Size = New System.Drawing.Size(70, 20)
        Me.LabelControl3.Text = "Expense"
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Location = New System.Drawing.Point(8, 76)
        Me.LabelControl2.Size = New System.Drawing.Size(70, 20)
        Me.LabelControl2.Text = "Abatement %"
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Location = New System.Drawing.Point(8, 50)
        Me.LabelControl1.Size = New System.Drawing.Size(70, 20)
        Me.LabelControl1.Text = "Amount"
        Me.LabelControl10.Name = "LabelControl10"
        Me.LabelControl10.Location = New System.Drawing.Point(464, 8)
        Me.LabelControl10.Size = New System.Drawing.Size(70, 20)
        Me.LabelControl9.Name = "LabelControl9"
        Me.LabelControl9.Location = New System.Drawing.Point(388, 8)
        Me.LabelControl9.Size = New System.Drawing.Size(70, 20)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Location = New System.Drawing.Point(8, 232)
        Me.LabelControl8.Size = New System.Drawing.Size(70, 20)
        Me.LabelControl8.Text = "Total Tax"
        Me.TextEdit5.Name = "TextEdit5"
        Me.TextEdit5.Location = New System.Drawing.Point(84, 76)
        Me.TextEdit5.Size = New System.Drawing.Size(140, 20)
        Me.TextEdit5.Text = "0.00"
        Me.TextEdit9.Name = "TextEdit9"
        Me.TextEdit9.Location = New System.Drawing.Point(84, 206)
        Me.TextEdit9.Size = New System.Drawing.Size(140, 20)
        Me.TextEdit9.Text = "0.00"
        Me.TextEdit8.Name = "TextEdit8"
        Me.TextEdit8.Location = New System.Drawing.Point(84, 180)
        Me.TextEdit8.Size = New System.Drawing.Size(140, 20)
        Me.TextEdit8.Text = "0.00"
        Me.TextEdit7.Name = "TextEdit7"
        Me.TextEdit7.Location = New System.Drawing.Point(84, 154)
        Me.TextEdit7.Size = New System.Drawing.Size(140, 20)
        Me.TextEdit7.Text = "0.00"
        Me.TextEdit6.Name = "TextEdit6"
        Me.TextEdit6.Location = New System.Drawing.Point(84, 102)
        Me.TextEdit6.Size = New System.Drawing.Size(140, 20)
        Me.TextEdit6.Text = "0.00"
        Me.Label4.Name = "Label4"
        Me.Label4.Location = New System.Drawing.Point(84, 50)
        Me.Label4.Size = New System.Drawing.Size(70, 20)
        Me.Label4.Text = "0.00"
        Me.Label11.Name = "Label11"
        Me.Label11.Location = New System.Drawing.Point(8, 8)
        Me.Label11.Size = New System.Drawing.Size(70, 20)
        Me.Label10.Name = "Label10"
        Me.Label10.Location = New System.Drawing.Point(84, 232)
        Me.Label10.Size = New System.Drawing.Size(70, 20)
        Me.Label10.Text = "0.00"
        Me.Label9.Name = "Label9"
        Me.Label9.Location = New System.Drawing.Point(230, 206)
        Me.Label9.Size = New System.Drawing.Size(70, 20)
        Me.Label9.Text = "0.00"
        Me.Label8.Name = "Label8"
        Me.Label8.Location = New System.Drawing.Point(230, 180)
        Me.Label8.Size = New System.Drawing.Size(70, 20)
        Me.Label8.Text = "0.00"
        Me.Label7.Name = "Label7"
        Me.Label7.Location = New System.Drawing.Point(230, 154)
        Me.Label7.Size = New System.Drawing.Size(70, 20)
        Me.Label7.Text = "0.00"
        Me.Label6.Name = "Label6"
        Me.Label6.Location = New System.Drawing.Point(84, 128)
        Me.Label6.Size = New System.Drawing.Size(70, 20)
        Me.Label6.Text = "0.00"
        Me.Label5.Name = "Label5"
        Me.Label5.Location = New System.Drawing.Point(230, 76)
        Me.Label5.Size = New System.Drawing.Size(70, 20)
        Me.Label5.Text = "0.00"
        Me.LabelControl11.Name = "LabelControl11"
        Me.LabelControl11.Location = New System.Drawing.Point(8, 24)
        Me.LabelControl11.Size = New System.Drawing.Size(70, 20)
        Me.LabelControl15.Name = "LabelControl15"
        Me.LabelControl15.Location = New System.Drawing.Point(8, 102)
        Me.LabelControl15.Size = New System.Drawing.Size(70, 20)
        Me.LabelControl15.Text = "Edu. Cess %"
        Me.LabelControl14.Name = "LabelControl14"
        Me.LabelControl14.Location = New System.Drawing.Point(8, 76)
        Me.LabelControl14.Size = New System.Drawing.Size(70, 20)
        Me.LabelControl14.Text = "Duty"
        Me.LabelControl13.Name = "LabelControl13"
        Me.LabelControl13.Location = New System.Drawing.Point(8, 50)
        Me.LabelControl13.Size = New System.Drawing.Size(70, 20)
        Me.LabelControl13.Text = "Duty"
        Me.LabelControl12.Name = "LabelControl12"
        Me.LabelControl12.Location = New System.Drawing.Point(8, 24)
        Me.LabelControl12.Size = New System.Drawing.Size(70, 20)
        Me.LabelControl12.Text = "Assessable Value"
        Me.GroupControl4.Name = "GroupControl4"
        Me.GroupControl4.Location = New System.Drawing.Point(141, 81)
        Me.GroupControl4.Size = New System.Drawing.Size(560, 200)
        Me.GroupControl4.Text = "Excise Duty"
        Me.GroupControl4.Visible = False
        Me.LabelControl16.Name = "LabelControl16"
        Me.LabelControl16.Location = New System.Drawing.Point(8, 128)
        Me.LabelControl16.Size = New System.Drawing.Size(70, 20)
        Me.LabelControl16.Text = "S.H.E. Cess %"
        Me.LabelControl17.Name = "LabelControl17"
        Me.LabelControl17.Location = New System.Drawing.Point(8, 154)
        Me.LabelControl17.Size = New System.Drawing.Size(70, 20)
        Me.LabelControl17.Text = "Total Duty"
        Me.LabelControl18.Name = "LabelControl18"
        Me.LabelControl18.Location = New System.Drawing.Point(8, 24)
        Me.LabelControl18.Size = New System.Drawing.Size(70, 20)
        Me.LabelControl18.Text = "Entry No :"
        Me.Label12.Name = "Label12"
        Me.Label12.Location = New System.Drawing.Point(84, 8)
        Me.Label12.Size = New System.Drawing.Size(70, 20)
        Me.Label13.Name = "Label13"
        Me.Label13.Location = New System.Drawing.Point(84, 154)
        Me.Label13.Size = New System.Drawing.Size(70, 20)
        Me.Label13.Text = "0.00"
        Me.Label14.Name = "Label14"
        Me.Label14.Location = New System.Drawing.Point(84, 24)
        Me.Label14.Size = New System.Drawing.Size(70, 20)
        Me.Label14.Text = "0.00"
        Me.Label15.Name = "Label15"
        Me.Label15.Location = New System.Drawing.Point(376, 50)
        Me.Label15.Size = New System.Drawing.Size(70, 20)
        Me.Label15.Text = "0.00"
        Me.Label16.Name = "Label16"
        Me.Label16.Location = New System.Drawing.Point(376, 76)
        Me.Label16.Size = New System.Drawing.Size(70, 20)
        Me.Label16.Text = "0.00"
        Me.Label17.Name = "Label17"
        Me.Label17.Location = New System.Drawing.Point(230, 102)
        Me.Label17.Size = New System.Drawing.Size(70, 20)
        Me.Label17.Text = "0.00"
        Me.TextEdit10.Name = "TextEdit10"
        Me.TextEdit10.Location = New System.Drawing.Point(84, 128)
        Me.TextEdit10.Size = New System.Drawing.Size(140, 20)
        Me.TextEdit10.Text = "0.00"
        Me.TextEdit11.Name = "TextEdit11"
        Me.TextEdit11.Location = New System.Drawing.Point(84, 102)
        Me.TextEdit11.Size = New System.Drawing.Size(140, 20)
        Me.TextEdit11.Text = "0.00"
        Me.TextEdit12.Name = "TextEdit12"
        Me.TextEdit12.Location = New System.Drawing.Point(230, 76)
        Me.TextEdit12.Size = New System.Drawing.Size(140, 20)
        Me.TextEdit12.Text = "0.00"
        Me.LabelControl21.Name = "LabelControl21"
        Me.LabelControl21.Location = New System.Drawing.Point(8, 85)
        Me.LabelControl21.Size = New System.Drawing.Size(70, 20)
        Me.LabelControl21.Text = "Voucher :"
        Me.LabelControl22.Name = "LabelControl22"
        Me.LabelControl22.Location = New System.Drawing.Point(540, 8)
        Me.LabelControl22.Size = New System.Drawing.Size(70, 20)
        Me.LabelControl23.Name = "LabelControl23"
        Me.LabelControl23.Location = New System.Drawing.Point(616, 8)
        Me.LabelControl23.Size = New System.Drawing.Size(70, 20)
        Me.LabelControl25.Name = "LabelControl25"
        Me.LabelControl25.Location = New System.Drawing.Point(8, 34)
        Me.LabelControl25.Size = New System.Drawing.Size(70, 20)
        Me.ComboBoxEdit3.Name = "ComboBoxEdit3"
        Me.ComboBoxEdit3.Location = New System.Drawing.Point(84, 76)
        Me.ComboBoxEdit3.Size = New System.Drawing.Size(140, 20)
        Me.ComboBoxEdit2.Name = "ComboBoxEdit2"
        Me.ComboBoxEdit2.Location = New System.Drawing.Point(84, 50)
        Me.ComboBoxEdit2.Size = New System.Drawing.Size(140, 20)
        Me.ComboBoxEdit2.Properties.Items.AddRange(New Object() {"Basic Excise Duty", "Additional Excise Duty", "Special Excise Duty", "Basic Customs Duty"})
        Me.LabelControl19.Name = "LabelControl19"
        Me.LabelControl19.Location = New System.Drawing.Point(8, 50)
        Me.LabelControl19.Size = New System.Drawing.Size(70, 20)
        Me.LabelControl19.Text = "Ledger :"
        Me.TextEdit13.Name = "TextEdit13"
        Me.TextEdit13.Location = New System.Drawing.Point(230, 50)
        Me.TextEdit13.Size = New System.Drawing.Size(140, 20)
        Me.TextEdit13.Text = "0.00"
        Me.Label18.Name = "Label18"
        Me.Label18.Location = New System.Drawing.Point(230, 128)
        Me.Label18.Size = New System.Drawing.Size(70, 20)
        Me.Label18.Text = "0.00"
        Me.GroupControl5.Name = "GroupControl5"
        Me.GroupControl5.Location = New System.Drawing.Point(520, 346)
        Me.GroupControl5.Size = New System.Drawing.Size(210, 60)
        Me.GroupControl5.Text = "Save ?"
        Me.GroupControl5.Visible = False
        Me.SimpleButton2.Name = "SimpleButton2"
        Me.SimpleButton2.Location = New System.Drawing.Point(104, 24)
        Me.SimpleButton2.Size = New System.Drawing.Size(90, 26)
        Me.SimpleButton2.Text = "&Cancel"
        Me.SimpleButton1.Name = "SimpleButton1"
        Me.SimpleButton1.Location = New System.Drawing.Point(8, 24)
        Me.SimpleButton1.Size = New System.Drawing.Size(90, 26)
        Me.SimpleButton1.Text = "&Save"
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Text = "Change Dr/Cr"
        Me.ComboBoxEdit4.Name = "ComboBoxEdit4"
        Me.ComboBoxEdit4.Location = New System.Drawing.Point(84, 24)
        Me.ComboBoxEdit4.Size = New System.Drawing.Size(140, 20)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1})
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripSplitButton1, Me.ToolStripSeparator1, Me.ToolStripButton1, Me.ToolStripSeparator2, Me.ToolStripButton3, Me.ToolStripSeparator3, Me.ToolStripButton2, Me.ToolStripSeparator4, Me.ToolStripLabel1})
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FilToolStripMenuItem})
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.FilToolStripMenuItem.Name = "FilToolStripMenuItem"
        Me.FilToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewEntryToolStripMenuItem, Me.ToolStripMenuItem2, Me.ToolStripMenuItem3, Me.ToolStripMenuItem4, Me.ToolStripMenuItem5, Me.DeleteEntryToolStripMenuItem, Me.ToolStripMenuItem1, Me.ExitToolStripMenuItem})
        Me.FilToolStripMenuItem.Text = "&File"
        Me.NewEntryToolStripMenuItem.Name = "NewEntryToolStripMenuItem"
        Me.NewEntryToolStripMenuItem.Text = "&New Entry"
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.Location = New System.Drawing.Point(8, 110)
        Me.DataGridView1.Size = New System.Drawing.Size(768, 230)
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.ReadOnly = True
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DrCrCol, Me.DetailsCol, Me.DebitCol, Me.CreditCol, Me.LedgerIDCol, Me.CurAmt, Me.CurDrCr, Me.TaxTypeCol, Me.TaxPerCol})
        Me.Label1.Name = "Label1"
        Me.Label1.Location = New System.Drawing.Point(8, 56)
        Me.Label1.Size = New System.Drawing.Size(70, 20)
        Me.Label1.Text = "Entry No :"
        Me.Label2.Name = "Label2"
        Me.Label2.Location = New System.Drawing.Point(382, 56)
        Me.Label2.Size = New System.Drawing.Size(70, 20)
        Me.Label2.Text = "Date :"
        Me.Label3.Name = "Label3"
        Me.Label3.Location = New System.Drawing.Point(84, 56)
        Me.Label3.Size = New System.Drawing.Size(70, 20)
        Me.Label3.Text = "0"
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.DeleteEntryToolStripMenuItem.Name = "DeleteEntryToolStripMenuItem"
        Me.DeleteEntryToolStripMenuItem.Text = "&Delete Entry"
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Text = "E&xit"
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Text = "&Delete"
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Text = "E&xit"
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Text = "Recall by Entry No"
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Text = "Recall by Ledger"
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.LedMastQueryDataGridView.Name = "LedMastQueryDataGridView"
        Me.LedMastQueryDataGridView.Location = New System.Drawing.Point(300, 170)
        Me.LedMastQueryDataGridView.Size = New System.Drawing.Size(460, 200)
        Me.LedMastQueryDataGridView.AllowUserToAddRows = False
        Me.LedMastQueryDataGridView.ReadOnly = True
        Me.LedMastQueryDataGridView.AutoGenerateColumns = False
        Me.LedMastQueryDataGridView.DataSource = Me.LedMastQueryBindingSource1
        Me.LedMastQueryDataGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.QLedgerName, Me.QSubGroup, Me.QLedgerID})
        Me.LedMastQueryDataGridView.Visible = False
        Me.NarrationBindingSource.DataMember = "Narration"
        Me.NarrationBindingSource.DataSource = Me.EasyaccountDataSet1
        Me.NarrationDataGridView.Name = "NarrationDataGridView"
        Me.NarrationDataGridView.Location = New System.Drawing.Point(8, 48)
        Me.NarrationDataGridView.Size = New System.Drawing.Size(480, 95)
        Me.NarrationDataGridView.AllowUserToAddRows = False
        Me.NarrationDataGridView.ReadOnly = True
        Me.NarrationDataGridView.AutoGenerateColumns = False
        Me.NarrationDataGridView.DataSource = Me.NarrationBindingSource
        Me.NarrationDataGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ColNarration})
        Me.NarrationDataGridView.Visible = False
        Me.ColNarration.Name = "ColNarration"
        Me.ColNarration.HeaderText = "Narration"
        Me.ColNarration.DataPropertyName = "Narrate"
        Me.ComboBoxEdit1.Name = "ComboBoxEdit1"
        Me.ComboBoxEdit1.Location = New System.Drawing.Point(8, 108)
        Me.ComboBoxEdit1.Size = New System.Drawing.Size(140, 20)
        Me.ComboBoxEdit1.Visible = False
        Me.TextEdit3.Name = "TextEdit3"
        Me.TextEdit3.Location = New System.Drawing.Point(446, 108)
        Me.TextEdit3.Size = New System.Drawing.Size(140, 20)
        Me.TextEdit3.Visible = False
        Me.TextEdit2.Name = "TextEdit2"
        Me.TextEdit2.Location = New System.Drawing.Point(300, 108)
        Me.TextEdit2.Size = New System.Drawing.Size(140, 20)
        Me.TextEdit2.Visible = False
        Me.TextEdit1.Name = "TextEdit1"
        Me.TextEdit1.Location = New System.Drawing.Point(154, 108)
        Me.TextEdit1.Size = New System.Drawing.Size(140, 20)
        Me.TextEdit1.Visible = False
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Location = New System.Drawing.Point(8, 346)
        Me.GroupControl1.Size = New System.Drawing.Size(500, 150)
        Me.GroupControl1.Text = "Narration"
        Me.GroupControl1.Visible = False
        Me.TextEdit4.Name = "TextEdit4"
        Me.TextEdit4.Location = New System.Drawing.Point(8, 24)
        Me.TextEdit4.Size = New System.Drawing.Size(480, 20)
        Me.QYear.Name = "QYear"
        Me.QActive.Name = "QActive"
        Me.QCompID.Name = "QCompID"
        Me.QCompName.Name = "QCompName"
        Me.GroupControl2.Name = "GroupControl2"
        Me.GroupControl2.Location = New System.Drawing.Point(520, 412)
        Me.GroupControl2.Size = New System.Drawing.Size(256, 130)
        Me.GroupControl2.Text = "Recall"
        Me.DateEdit1.Name = "DateEdit1"
        Me.DateEdit1.Location = New System.Drawing.Point(458, 56)
        Me.DateEdit1.Size = New System.Drawing.Size(110, 20)
        Me.LedMastQueryBindingSource1.DataMember = "LedMastQuery"
        Me.LedMastQueryBindingSource1.DataSource = Me.EasyaccountDataSet1
        Me.ComboBoxEdit6.Name = "ComboBoxEdit6"
        Me.ComboBoxEdit6.Location = New System.Drawing.Point(8, 76)
        Me.ComboBoxEdit6.Size = New System.Drawing.Size(140, 20)
        Me.ComboBoxEdit5.Name = "ComboBoxEdit5"
        Me.ComboBoxEdit5.Location = New System.Drawing.Point(84, 50)
        Me.ComboBoxEdit5.Size = New System.Drawing.Size(140, 20)
        Me.PopupContainerControl1.Name = "PopupContainerControl1"
        Me.PopupContainerControl1.Location = New System.Drawing.Point(8, 134)
        Me.PopupContainerControl1.Size = New System.Drawing.Size(768, 62)
        Me.PopupContainerControl1.Visible = False
        Me.Label20.Name = "Label20"
        Me.Label20.Location = New System.Drawing.Point(236, 8)
        Me.Label20.Size = New System.Drawing.Size(70, 20)
        Me.Label19.Name = "Label19"
        Me.Label19.Location = New System.Drawing.Point(160, 8)
        Me.Label19.Size = New System.Drawing.Size(70, 20)
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Text = "Ledger Master"
        Me.ToolStripSplitButton1.Name = "ToolStripSplitButton1"
        Me.ToolStripSplitButton1.Text = "&New"
        Me.ComboBoxEdit7.Name = "ComboBoxEdit7"
        Me.ComboBoxEdit7.Location = New System.Drawing.Point(78, 82)
        Me.ComboBoxEdit7.Size = New System.Drawing.Size(140, 20)
        Me.Label21.Name = "Label21"
        Me.Label21.Location = New System.Drawing.Point(312, 8)
        Me.Label21.Size = New System.Drawing.Size(70, 20)
        Me.DrCrCol.Name = "DrCrCol"
        Me.DetailsCol.Name = "DetailsCol"
        Me.DetailsCol.HeaderText = "Particulars"
        Me.DetailsCol.Width = 200
        Me.DebitCol.Name = "DebitCol"
        Me.DebitCol.HeaderText = "Debit"
        Me.CreditCol.Name = "CreditCol"
        Me.CreditCol.HeaderText = "Credit"
        Me.LedgerIDCol.Name = "LedgerIDCol"
        Me.LedgerIDCol.Visible = False
        Me.CurAmt.Name = "CurAmt"
        Me.CurAmt.Visible = False
        Me.CurDrCr.Name = "CurDrCr"
        Me.CurDrCr.Visible = False
        Me.TaxTypeCol.Name = "TaxTypeCol"
        Me.TaxTypeCol.Visible = False
        Me.TaxPerCol.Name = "TaxPerCol"
        Me.TaxPerCol.Visible = False
        Me.ToolStripButton3.Name = "ToolStripButton3"
        Me.ToolStripButton3.Text = "&List"
        Me.GroupControl7.Name = "GroupControl7"
        Me.GroupControl7.Location = New System.Drawing.Point(0, 0)
        Me.GroupControl7.Size = New System.Drawing.Size(784, 483)
        Me.GroupControl7.Text = "Sales List"
        Me.GroupControl7.Visible = False
        Me.PopupContainerEdit2.Name = "PopupContainerEdit2"
        Me.PopupContainerEdit2.Location = New System.Drawing.Point(8, 102)
        Me.PopupContainerEdit2.Size = New System.Drawing.Size(140, 20)
        Me.GroupControl6.Name = "GroupControl6"
        Me.GroupControl6.Location = New System.Drawing.Point(0, 50)
        Me.GroupControl6.Size = New System.Drawing.Size(784, 450)
        Me.GroupControl6.Text = "Print Preview"
        Me.GroupControl6.Visible = False
        Me.SimpleButton3.Name = "SimpleButton3"
        Me.SimpleButton3.Location = New System.Drawing.Point(8, 24)
        Me.SimpleButton3.Size = New System.Drawing.Size(90, 26)
        Me.SimpleButton3.Text = "&Close"
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Location = New System.Drawing.Point(8, 56)
        Me.TextBox1.Size = New System.Drawing.Size(740, 380)
        Me.TextBox1.Multiline = True
        Me.TextBox1.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.DateEdit3.Name = "DateEdit3"
        Me.DateEdit3.Location = New System.Drawing.Point(124, 55)
        Me.DateEdit3.Size = New System.Drawing.Size(110, 20)
        Me.DateEdit2.Name = "DateEdit2"
        Me.DateEdit2.Location = New System.Drawing.Point(8, 55)
        Me.DateEdit2.Size = New System.Drawing.Size(110, 20)
        Me.DataGridView3.Name = "DataGridView3"
        Me.DataGridView3.Location = New System.Drawing.Point(8, 74)
        Me.DataGridView3.Size = New System.Drawing.Size(750, 300)
        Me.DataGridView3.AllowUserToAddRows = False
        Me.DataGridView3.ReadOnly = True
        Me.DataGridView3.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DateCol, Me.BillNoCol, Me.BillNameCol, Me.SubTotalCol, Me.BillAmountCol, Me.RefNoCol, Me.BillIDCol, Me.VoucherNameCol})
        Me.ToolStrip2.Name = "ToolStrip2"
        Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton6, Me.ToolStripSeparator5, Me.ToolStripLabel3, Me.ToolStripLabel5, Me.ToolStripButton11, Me.ToolStripSeparator7, Me.ToolStripButton7, Me.ToolStripSeparator8, Me.ToolStripButton12, Me.ToolStripSeparator6, Me.ToolStripButton9, Me.ToolStripSeparator9, Me.ToolStripLabel4, Me.ToolStripSeparator10, Me.ToolStripButton8})
        Me.ToolStrip2.Location = New System.Drawing.Point(8, 24)
        Me.ToolStrip2.Size = New System.Drawing.Size(740, 25)
        Me.ToolStripButton6.Name = "ToolStripButton6"
        Me.ToolStripButton6.Text = "Refresh"
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripLabel3.Name = "ToolStripLabel3"
        Me.ToolStripLabel3.Text = "From"
        Me.ToolStripLabel5.Name = "ToolStripLabel5"
        Me.ToolStripLabel5.Text = "To"
        Me.ToolStripButton11.Name = "ToolStripButton11"
        Me.ToolStripButton11.Text = "Show"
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
        Me.ToolStripLabel4.Name = "ToolStripLabel4"
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripButton8.Name = "ToolStripButton8"
        Me.ToolStripButton8.Text = "Close"
        Me.Label22.Name = "Label22"
        Me.Label22.Location = New System.Drawing.Point(574, 56)
        Me.Label22.Size = New System.Drawing.Size(70, 20)
        Me.TextEdit14.Name = "TextEdit14"
        Me.TextEdit14.Location = New System.Drawing.Point(236, 56)
        Me.TextEdit14.Size = New System.Drawing.Size(140, 20)
        Me.LabelControl20.Name = "LabelControl20"
        Me.LabelControl20.Location = New System.Drawing.Point(160, 56)
        Me.LabelControl20.Size = New System.Drawing.Size(70, 20)
        Me.LabelControl20.Text = "Ref No :"
        Me.DateCol.Name = "DateCol"
        Me.DateCol.HeaderText = "Date"
        Me.BillNoCol.Name = "BillNoCol"
        Me.BillNoCol.HeaderText = "No"
        Me.RefNoCol.Name = "RefNoCol"
        Me.RefNoCol.HeaderText = "Ref No"
        Me.BillNameCol.Name = "BillNameCol"
        Me.BillNameCol.HeaderText = "Particulars"
        Me.SubTotalCol.Name = "SubTotalCol"
        Me.SubTotalCol.HeaderText = "Debit"
        Me.BillAmountCol.Name = "BillAmountCol"
        Me.BillAmountCol.HeaderText = "Credit"
        Me.BillIDCol.Name = "BillIDCol"
        Me.BillIDCol.Visible = False
        Me.VoucherNameCol.Name = "VoucherNameCol"
        Me.VoucherNameCol.Visible = False
        Me.Controls.Add(Me.ComboBoxEdit1)
        Me.Controls.Add(Me.TextEdit1)
        Me.Controls.Add(Me.TextEdit2)
        Me.Controls.Add(Me.TextEdit3)
        Me.Controls.Add(Me.LedMastQueryDataGridView)
        Me.Controls.Add(Me.GroupControl7)
        Me.Controls.Add(Me.GroupControl6)
        Me.Controls.Add(Me.GroupControl1)
        Me.Controls.Add(Me.GroupControl5)
        Me.Controls.Add(Me.PopupContainerControl1)
        Me.Controls.Add(Me.GroupControl3)
        Me.Controls.Add(Me.GroupControl4)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.LabelControl20)
        Me.Controls.Add(Me.TextEdit14)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.DateEdit1)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.LabelControl21)
        Me.Controls.Add(Me.ComboBoxEdit7)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.GroupControl2)
        Me.GroupControl1.Controls.Add(Me.NarrationDataGridView)
        Me.GroupControl1.Controls.Add(Me.TextEdit4)
        Me.GroupControl5.Controls.Add(Me.SimpleButton1)
        Me.GroupControl5.Controls.Add(Me.SimpleButton2)
        Me.GroupControl2.Controls.Add(Me.LabelControl18)
        Me.GroupControl2.Controls.Add(Me.ComboBoxEdit4)
        Me.GroupControl2.Controls.Add(Me.LabelControl19)
        Me.GroupControl2.Controls.Add(Me.ComboBoxEdit5)
        Me.GroupControl2.Controls.Add(Me.ComboBoxEdit6)
        Me.GroupControl2.Controls.Add(Me.PopupContainerEdit2)
        Me.GroupControl7.Controls.Add(Me.ToolStrip2)
        Me.GroupControl7.Controls.Add(Me.DateEdit2)
        Me.GroupControl7.Controls.Add(Me.DateEdit3)
        Me.GroupControl7.Controls.Add(Me.DataGridView3)
        Me.GroupControl6.Controls.Add(Me.SimpleButton3)
        Me.GroupControl6.Controls.Add(Me.TextBox1)
        Me.GroupControl3.Controls.Add(Me.LabelControl11)
        Me.GroupControl3.Controls.Add(Me.LabelControl1)
        Me.GroupControl3.Controls.Add(Me.Label4)
        Me.GroupControl3.Controls.Add(Me.LabelControl2)
        Me.GroupControl3.Controls.Add(Me.TextEdit5)
        Me.GroupControl3.Controls.Add(Me.Label5)
        Me.GroupControl3.Controls.Add(Me.LabelControl3)
        Me.GroupControl3.Controls.Add(Me.TextEdit6)
        Me.GroupControl3.Controls.Add(Me.LabelControl4)
        Me.GroupControl3.Controls.Add(Me.Label6)
        Me.GroupControl3.Controls.Add(Me.LabelControl5)
        Me.GroupControl3.Controls.Add(Me.TextEdit7)
        Me.GroupControl3.Controls.Add(Me.Label7)
        Me.GroupControl3.Controls.Add(Me.LabelControl6)
        Me.GroupControl3.Controls.Add(Me.TextEdit8)
        Me.GroupControl3.Controls.Add(Me.Label8)
        Me.GroupControl3.Controls.Add(Me.LabelControl7)
        Me.GroupControl3.Controls.Add(Me.TextEdit9)
        Me.GroupControl3.Controls.Add(Me.Label9)
        Me.GroupControl3.Controls.Add(Me.LabelControl8)
        Me.GroupControl3.Controls.Add(Me.Label10)
        Me.GroupControl4.Controls.Add(Me.LabelControl12)
        Me.GroupControl4.Controls.Add(Me.Label14)
        Me.GroupControl4.Controls.Add(Me.LabelControl13)
        Me.GroupControl4.Controls.Add(Me.ComboBoxEdit2)
        Me.GroupControl4.Controls.Add(Me.TextEdit13)
        Me.GroupControl4.Controls.Add(Me.Label15)
        Me.GroupControl4.Controls.Add(Me.LabelControl14)
        Me.GroupControl4.Controls.Add(Me.ComboBoxEdit3)
        Me.GroupControl4.Controls.Add(Me.TextEdit12)
        Me.GroupControl4.Controls.Add(Me.Label16)
        Me.GroupControl4.Controls.Add(Me.LabelControl15)
        Me.GroupControl4.Controls.Add(Me.TextEdit11)
        Me.GroupControl4.Controls.Add(Me.Label17)
        Me.GroupControl4.Controls.Add(Me.LabelControl16)
        Me.GroupControl4.Controls.Add(Me.TextEdit10)
        Me.GroupControl4.Controls.Add(Me.Label18)
        Me.GroupControl4.Controls.Add(Me.LabelControl17)
        Me.GroupControl4.Controls.Add(Me.Label13)
        Me.PopupContainerControl1.Controls.Add(Me.Label11)
        Me.PopupContainerControl1.Controls.Add(Me.Label12)
        Me.PopupContainerControl1.Controls.Add(Me.Label19)
        Me.PopupContainerControl1.Controls.Add(Me.Label20)
        Me.PopupContainerControl1.Controls.Add(Me.Label21)
        Me.PopupContainerControl1.Controls.Add(Me.LabelControl9)
        Me.PopupContainerControl1.Controls.Add(Me.LabelControl10)
        Me.PopupContainerControl1.Controls.Add(Me.LabelControl22)
        Me.PopupContainerControl1.Controls.Add(Me.LabelControl23)
        Me.PopupContainerControl1.Controls.Add(Me.LabelControl25)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.ClientSize = New System.Drawing.Size(784, 580)
        Me.Name = "AcSales"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
End Class
