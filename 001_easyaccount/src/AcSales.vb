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
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    ''' <summary>
    ''' A Windows Forms Timer raises Tick on the UI thread, so its handlers may update controls
    ''' directly. A long handler will freeze the form while it runs.
    ''' </summary>
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents FilToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NewEntryToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents DeleteEntryToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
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
    Friend WithEvents LedMastQueryDataGridView As System.Windows.Forms.DataGridView
    Friend WithEvents EasyaccountDataSet1 As easyaccount.easyaccountDataSet
    Friend WithEvents NarrationBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents TANarration As easyaccount.easyaccountDataSetTableAdapters.NarrationTableAdapter
    Friend WithEvents NarrationDataGridView As System.Windows.Forms.DataGridView
    Friend WithEvents ColNarration As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ComboBoxEdit1 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents TextEdit3 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TextEdit2 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TextEdit1 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents TextEdit4 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents QYear As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents QActive As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents QCompID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents QCompName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DefaultLookAndFeel1 As DevExpress.LookAndFeel.DefaultLookAndFeel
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
    Friend WithEvents ComboBoxEdit7 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents DrCrCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DetailsCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DebitCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CreditCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LedgerIDCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CurAmt As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CurDrCr As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TaxTypeCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TaxPerCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ToolStripButton3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents GroupControl7 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents PopupContainerEdit2 As DevExpress.XtraEditors.PopupContainerEdit
    Friend WithEvents GroupControl6 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents SimpleButton3 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents DateEdit3 As DevExpress.XtraEditors.DateEdit
    Friend WithEvents DateEdit2 As DevExpress.XtraEditors.DateEdit
    Friend WithEvents DataGridView3 As System.Windows.Forms.DataGridView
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
    Friend WithEvents TextEdit14 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl20 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents DateCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BillNoCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents RefNoCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BillNameCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SubTotalCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BillAmountCol As System.Windows.Forms.DataGridViewTextBoxColumn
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
End Class
