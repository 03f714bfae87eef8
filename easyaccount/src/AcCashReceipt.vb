' Lays out a Windows Forms voucher screen from standard and DevExpress controls. Its entry grid
' shows Dr/Cr, particulars, debit and credit, while hidden columns carry ledger ID, currency and
' tax values. A ledger lookup grid and a narration grid each bind through a BindingSource to a
' table of the shared EasyaccountDataSet1. The list, print preview, narration, save prompt and
' lookup panels all start hidden, so other code has to make them visible.
Imports DevExpress
Imports DevExpress.XtraEditors
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class AcCashReceipt
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Only dispose the container when called from Dispose(); during finalization (disposing
        ' False) the contained components may already be finalized and must not be touched. The
        ' container stays Nothing when the form holds no components that need one, so the Nothing
        ' check is required.
        If disposing AndAlso components IsNot Nothing Then
            ' The ErrorProvider, Timer, ToolTip, both binding sources and the DefaultLookAndFeel
            ' were all built with Me.components, so this one call disposes them too.
            components.Dispose()
        End If
        ' The base call has to run in both cases, or the window handle and child controls would
        ' not be released.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' The list grid shows this column under the header "Debit" and BillAmountCol under "Credit",
    ''' whatever their names suggest.
    ''' </summary>
    Friend WithEvents SubTotalCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BillAmountCol As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' This is the last of the list grid's seven columns, and it is hidden.
    ''' </summary>
    Friend WithEvents BillIDCol As System.Windows.Forms.DataGridViewTextBoxColumn

    ''' <summary>
    ''' Zero is the starting value before any reference number is assigned.
    ''' </summary>
    Private JournalEntryRefNo As Integer = 0
    ''' <summary>
    ''' DirectEntry and DataLoad have no initializer, so they start as False, the same as the flags
    ''' that set it explicitly.
    ''' </summary>
    Private DirectEntry As Boolean
    Private SelLedID As Integer = 0
    Private DataLoad As Boolean
    ''' <summary>
    ''' This starts as Nothing, not an empty string, until a value is assigned, so string calls on
    ''' it need a Nothing check first.
    ''' </summary>
    Private CashLedgerName As String
    ''' <summary>
    ''' This starts at 0 until the cash ledger's ID is assigned.
    ''' </summary>
    Private CashLedgerID As Integer
    ''' <summary>
    ''' Decimal holds currency amounts exactly, so repeated addition does not pick up binary
    ''' rounding error. For example, 0.1D + 0.2D equals 0.3D, while the same sum in Double does not.
    ''' </summary>
    Private PreCashTotal As Decimal = 0
    Private LoadFrom As Boolean = False
    Private IsFromBulkEntry As Boolean = False
    Private modkey As Boolean = False

    ''' <summary>
    ''' InitializeComponent creates every control field below, and they are Nothing until it runs,
    ''' so any code added here that touches a control must come after this call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.ToolStripSplitButton1 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem
        Me.ComboBoxEdit4 = New DevExpress.XtraEditors.ComboBoxEdit
        Me.ComboBoxEdit3 = New DevExpress.XtraEditors.ComboBoxEdit
        Me.ComboBoxEdit2 = New DevExpress.XtraEditors.ComboBoxEdit
        Me.PopupContainerControl1 = New DevExpress.XtraEditors.PopupContainerControl
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton
        Me.GroupControl7 = New DevExpress.XtraEditors.GroupControl
        Me.PopupContainerEdit2 = New DevExpress.XtraEditors.PopupContainerEdit
        Me.GroupControl4 = New DevExpress.XtraEditors.GroupControl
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
        Me.ToolStripLabel2 = New System.Windows.Forms.ToolStripLabel
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton8 = New System.Windows.Forms.ToolStripButton
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.DrCrCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DetailsCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DebitCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CreditCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.LedgerIDCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CurAmt = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CurDrCr = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TaxTypeCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TaxPerCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ComboBoxEdit5 = New DevExpress.XtraEditors.ComboBoxEdit
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.TextEdit3 = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.DateCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.BillNoCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.RefnoCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.BillNameCol = New System.Windows.Forms.DataGridViewTextBoxColumn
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
        Me.QLedgerName = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.QSubGroup = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.QLedgerID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.GroupControl5 = New DevExpress.XtraEditors.GroupControl
        Me.SimpleButton2 = New DevExpress.XtraEditors.SimpleButton
        Me.SimpleButton1 = New DevExpress.XtraEditors.SimpleButton
        Me.SubTotalCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.BillAmountCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.BillIDCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.SuspendLayout()
        Me.ToolStripSplitButton1.Name = "ToolStripSplitButton1"
        Me.ToolStripSplitButton1.Text = "&New"
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Text = "Change Dr/Cr"
        Me.ComboBoxEdit4.Name = "ComboBoxEdit4"
        Me.ComboBoxEdit4.Location = New System.Drawing.Point(8, 76)
        Me.ComboBoxEdit4.Size = New System.Drawing.Size(140, 20)
        Me.ComboBoxEdit3.Name = "ComboBoxEdit3"
        Me.ComboBoxEdit3.Location = New System.Drawing.Point(84, 50)
        Me.ComboBoxEdit3.Size = New System.Drawing.Size(140, 20)
        Me.ComboBoxEdit2.Name = "ComboBoxEdit2"
        Me.ComboBoxEdit2.Location = New System.Drawing.Point(84, 24)
        Me.ComboBoxEdit2.Size = New System.Drawing.Size(140, 20)
        Me.PopupContainerControl1.Name = "PopupContainerControl1"
        Me.PopupContainerControl1.Location = New System.Drawing.Point(8, 134)
        Me.PopupContainerControl1.Size = New System.Drawing.Size(140, 20)
        Me.PopupContainerControl1.Visible = False
        Me.Label5.Name = "Label5"
        Me.Label5.Location = New System.Drawing.Point(8, 50)
        Me.Label5.Size = New System.Drawing.Size(70, 20)
        Me.Label5.Text = "Ledger :"
        Me.Label4.Name = "Label4"
        Me.Label4.Location = New System.Drawing.Point(8, 24)
        Me.Label4.Size = New System.Drawing.Size(70, 20)
        Me.Label4.Text = "Entry No :"
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Text = "Ledger Master"
        Me.ToolStripButton3.Name = "ToolStripButton3"
        Me.ToolStripButton3.Text = "&List"
        Me.GroupControl7.Name = "GroupControl7"
        Me.GroupControl7.Location = New System.Drawing.Point(0, 0)
        Me.GroupControl7.Size = New System.Drawing.Size(784, 483)
        Me.GroupControl7.Text = "Cash Receipt List"
        Me.GroupControl7.Visible = False
        Me.PopupContainerEdit2.Name = "PopupContainerEdit2"
        Me.PopupContainerEdit2.Location = New System.Drawing.Point(8, 102)
        Me.PopupContainerEdit2.Size = New System.Drawing.Size(140, 20)
        Me.GroupControl4.Name = "GroupControl4"
        Me.GroupControl4.Location = New System.Drawing.Point(0, 50)
        Me.GroupControl4.Size = New System.Drawing.Size(784, 450)
        Me.GroupControl4.Text = "Print Preview"
        Me.GroupControl4.Visible = False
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
        Me.DataGridView3.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DateCol, Me.BillNoCol, Me.BillNameCol, Me.SubTotalCol, Me.BillAmountCol, Me.RefnoCol, Me.BillIDCol})
        Me.ToolStrip2.Name = "ToolStrip2"
        Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton6, Me.ToolStripSeparator5, Me.ToolStripLabel3, Me.ToolStripLabel5, Me.ToolStripButton11, Me.ToolStripSeparator7, Me.ToolStripButton7, Me.ToolStripSeparator8, Me.ToolStripButton12, Me.ToolStripSeparator6, Me.ToolStripButton9, Me.ToolStripSeparator9, Me.ToolStripLabel2, Me.ToolStripSeparator10, Me.ToolStripButton8})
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
        Me.ToolStripLabel2.Name = "ToolStripLabel2"
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripButton8.Name = "ToolStripButton8"
        Me.ToolStripButton8.Text = "Close"
        Me.Label7.Name = "Label7"
        Me.Label7.Location = New System.Drawing.Point(8, 85)
        Me.Label7.Size = New System.Drawing.Size(70, 20)
        Me.Label7.Text = "Voucher :"
        Me.Label6.Name = "Label6"
        Me.Label6.Location = New System.Drawing.Point(574, 56)
        Me.Label6.Size = New System.Drawing.Size(70, 20)
        Me.Label9.Name = "Label9"
        Me.Label9.Location = New System.Drawing.Point(352, 505)
        Me.Label9.Size = New System.Drawing.Size(150, 20)
        Me.Label9.Text = "0.00"
        Me.Label8.Name = "Label8"
        Me.Label8.Location = New System.Drawing.Point(100, 505)
        Me.Label8.Size = New System.Drawing.Size(150, 20)
        Me.Label8.Text = "0.00"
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
        Me.ComboBoxEdit5.Name = "ComboBoxEdit5"
        Me.ComboBoxEdit5.Location = New System.Drawing.Point(78, 82)
        Me.ComboBoxEdit5.Size = New System.Drawing.Size(140, 20)
        Me.Label10.Name = "Label10"
        Me.Label10.Location = New System.Drawing.Point(8, 505)
        Me.Label10.Size = New System.Drawing.Size(90, 20)
        Me.Label10.Text = "Cash Balance :"
        Me.Label11.Name = "Label11"
        Me.Label11.Location = New System.Drawing.Point(260, 505)
        Me.Label11.Size = New System.Drawing.Size(90, 20)
        Me.Label11.Text = "Total :"
        Me.TextEdit3.Name = "TextEdit3"
        Me.TextEdit3.Location = New System.Drawing.Point(236, 56)
        Me.TextEdit3.Size = New System.Drawing.Size(140, 20)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Location = New System.Drawing.Point(160, 56)
        Me.LabelControl1.Size = New System.Drawing.Size(70, 20)
        Me.LabelControl1.Text = "Ref No :"
        Me.DateCol.Name = "DateCol"
        Me.DateCol.HeaderText = "Date"
        Me.BillNoCol.Name = "BillNoCol"
        Me.BillNoCol.HeaderText = "No"
        Me.RefnoCol.Name = "RefnoCol"
        Me.RefnoCol.HeaderText = "Ref No"
        Me.BillNameCol.Name = "BillNameCol"
        Me.BillNameCol.HeaderText = "Particulars"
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
        Me.ToolStripMenuItem3.Text = "&List"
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
        Me.TextEdit2.Name = "TextEdit2"
        Me.TextEdit2.Location = New System.Drawing.Point(154, 108)
        Me.TextEdit2.Size = New System.Drawing.Size(140, 20)
        Me.TextEdit2.Visible = False
        Me.TextEdit1.Name = "TextEdit1"
        Me.TextEdit1.Location = New System.Drawing.Point(8, 108)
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
        Me.QLedgerName.Name = "QLedgerName"
        Me.QLedgerName.HeaderText = "Ledger"
        Me.QLedgerName.DataPropertyName = "LedgerName"
        Me.QSubGroup.Name = "QSubGroup"
        Me.QSubGroup.HeaderText = "Group"
        Me.QSubGroup.DataPropertyName = "SubGroup"
        Me.QLedgerID.Name = "QLedgerID"
        Me.QLedgerID.Visible = False
        Me.QLedgerID.DataPropertyName = "LedgerID"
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
        Me.SubTotalCol.Name = "SubTotalCol"
        Me.SubTotalCol.HeaderText = "Debit"
        Me.BillAmountCol.Name = "BillAmountCol"
        Me.BillAmountCol.HeaderText = "Credit"
        Me.BillIDCol.Name = "BillIDCol"
        Me.BillIDCol.Visible = False
        Me.Controls.Add(Me.TextEdit1)
        Me.Controls.Add(Me.TextEdit2)
        Me.Controls.Add(Me.LedMastQueryDataGridView)
        Me.Controls.Add(Me.GroupControl7)
        Me.Controls.Add(Me.GroupControl4)
        Me.Controls.Add(Me.GroupControl1)
        Me.Controls.Add(Me.GroupControl5)
        Me.Controls.Add(Me.PopupContainerControl1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.LabelControl1)
        Me.Controls.Add(Me.TextEdit3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.DateEdit1)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.ComboBoxEdit5)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.GroupControl2)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label9)
        Me.GroupControl1.Controls.Add(Me.NarrationDataGridView)
        Me.GroupControl1.Controls.Add(Me.TextEdit4)
        Me.GroupControl5.Controls.Add(Me.SimpleButton1)
        Me.GroupControl5.Controls.Add(Me.SimpleButton2)
        Me.GroupControl2.Controls.Add(Me.Label4)
        Me.GroupControl2.Controls.Add(Me.ComboBoxEdit2)
        Me.GroupControl2.Controls.Add(Me.Label5)
        Me.GroupControl2.Controls.Add(Me.ComboBoxEdit3)
        Me.GroupControl2.Controls.Add(Me.ComboBoxEdit4)
        Me.GroupControl2.Controls.Add(Me.PopupContainerEdit2)
        Me.GroupControl7.Controls.Add(Me.ToolStrip2)
        Me.GroupControl7.Controls.Add(Me.DateEdit2)
        Me.GroupControl7.Controls.Add(Me.DateEdit3)
        Me.GroupControl7.Controls.Add(Me.DataGridView3)
        Me.GroupControl4.Controls.Add(Me.SimpleButton3)
        Me.GroupControl4.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.ClientSize = New System.Drawing.Size(784, 580)
        Me.Name = "AcCashReceipt"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
End Class
