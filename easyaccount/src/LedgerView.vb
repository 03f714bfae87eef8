' Creates and lays out the ledger form's controls when the constructor calls InitializeComponent.
' GroupControl1 holds the From and To date editors and the ledger text box, above
' TransDataDataGridView and the total labels. Three controls start hidden: PanelControl1 with the
' monthly grid and chart buttons, the GroupControl2 print preview with TextBox1 and its Print,
' Save and Close buttons, and LedMastQueryDataGridView. That grid is bound through
' LedMastQueryBindingSource1 to the dataset's LedMastQuery table. GroupControl2 is added to
' Controls first, so it sits in front and covers the rest when shown.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class LedgerView
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' FromDateCol and ToDateCol are hidden columns of the monthly grid DataGridView1, after its
    ''' five visible columns.
    ''' </summary>
    Friend WithEvents FromDateCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ToDateCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker
    Friend WithEvents ToolStripButton6 As System.Windows.Forms.ToolStripButton
    ''' <summary>
    ''' Each column's place in the TransDataDataGridView AddRange call sets its index. The print
    ''' code reads date at 0, details at 1, debit at 2, credit at 3 and narration at 5, so
    ''' reordering these columns changes the printed report.
    ''' </summary>
    Friend WithEvents DateCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DetailsCol As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' Besides index 2, the print code also looks this column up by name.
    ''' </summary>
    Friend WithEvents DebitCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CreditCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BalanceCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DetailsCol1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TransIDCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LedgerIDCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents EntryRefnoCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents VoucherTypeCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents EntryDirectlyCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BillNoCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents VoucherNameCol As System.Windows.Forms.DataGridViewTextBoxColumn

    ''' <summary>
    ''' A class-level Dim is Private, so each open LedgerView keeps its own copy of these values.
    ''' Two ledger windows open at once do not share row, account or flag state.
    ''' </summary>
    Dim LedgerID As Integer
    ''' <summary>
    ''' The explicit initial values match the type defaults (0 and False), so removing them changes
    ''' nothing.
    ''' </summary>
    Dim RowNumber As Integer = 0
    Dim ReLedgerID As Integer
    Dim IsCashGroup As Boolean = False
    Dim LoadFrom As Boolean = False
    Dim IsPLGroup As Boolean = False

    ''' <summary>
    ''' Control fields are declared without initializers and stay Nothing until assigned. Code added
    ''' to this constructor that touches a control belongs after the InitializeComponent call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' components may be Nothing, and AndAlso skips the call in that case. When disposing is
        ' False the call comes from the finalizer, where other managed objects may already be
        ' finalized, so they are left untouched.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs on both paths, so the form releases its own resources even when
        ' components was Nothing or disposing was False.
        MyBase.Dispose(disposing)
    End Sub

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl
        Me.DefaultLookAndFeel1 = New DevExpress.LookAndFeel.DefaultLookAndFeel(Me.components)
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl
        Me.DateEdit2 = New DevExpress.XtraEditors.DateEdit
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.DateEdit1 = New DevExpress.XtraEditors.DateEdit
        Me.TransDataDataGridView = New System.Windows.Forms.DataGridView
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ReloadToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PrintToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.GroupControl2 = New DevExpress.XtraEditors.GroupControl
        Me.SimpleButton2 = New DevExpress.XtraEditors.SimpleButton
        Me.SimpleButton1 = New DevExpress.XtraEditors.SimpleButton
        Me.SimpleButton3 = New DevExpress.XtraEditors.SimpleButton
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.ToolStripButton4 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripButton5 = New System.Windows.Forms.ToolStripButton
        Me.TextEdit1 = New DevExpress.XtraEditors.TextEdit
        Me.LedMastQueryDataGridView = New System.Windows.Forms.DataGridView
        Me.LedMastQueryBindingSource1 = New System.Windows.Forms.BindingSource(Me.components)
        Me.EasyaccountDataSet1 = New easyaccount.easyaccountDataSet
        Me.TALedMastQuery = New easyaccount.easyaccountDataSetTableAdapters.LedMastQueryTableAdapter
        Me.QLedgerName = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.QLedgerID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl
        Me.DataGridView1 = New System.Windows.Forms.DataGridView
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.SimpleButton8 = New DevExpress.XtraEditors.SimpleButton
        Me.SimpleButton7 = New DevExpress.XtraEditors.SimpleButton
        Me.MonthCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.MDetailsCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.MDebitCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.MCreditCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.MBalanceCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.FromDateCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ToDateCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker
        Me.ToolStripButton6 = New System.Windows.Forms.ToolStripButton
        Me.DateCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DetailsCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DebitCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CreditCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.BalanceCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DetailsCol1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TransIDCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.LedgerIDCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.EntryRefnoCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.VoucherTypeCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.EntryDirectlyCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.BillNoCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.VoucherNameCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.SuspendLayout()
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1})
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem})
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Location = New System.Drawing.Point(8, 52)
        Me.GroupControl1.Size = New System.Drawing.Size(768, 50)
        Me.GroupControl1.Text = "Ledger"
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Location = New System.Drawing.Point(200, 24)
        Me.LabelControl2.Size = New System.Drawing.Size(70, 20)
        Me.LabelControl2.Text = "To"
        Me.DateEdit2.Name = "DateEdit2"
        Me.DateEdit2.Location = New System.Drawing.Point(276, 24)
        Me.DateEdit2.Size = New System.Drawing.Size(110, 20)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Location = New System.Drawing.Point(8, 24)
        Me.LabelControl1.Size = New System.Drawing.Size(70, 20)
        Me.LabelControl1.Text = "From"
        Me.DateEdit1.Name = "DateEdit1"
        Me.DateEdit1.Location = New System.Drawing.Point(84, 24)
        Me.DateEdit1.Size = New System.Drawing.Size(110, 20)
        Me.TransDataDataGridView.Name = "TransDataDataGridView"
        Me.TransDataDataGridView.Location = New System.Drawing.Point(8, 106)
        Me.TransDataDataGridView.Size = New System.Drawing.Size(768, 370)
        Me.TransDataDataGridView.AllowUserToAddRows = False
        Me.TransDataDataGridView.ReadOnly = True
        Me.TransDataDataGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DateCol, Me.DetailsCol, Me.DebitCol, Me.CreditCol, Me.BalanceCol, Me.DetailsCol1, Me.TransIDCol, Me.LedgerIDCol, Me.EntryRefnoCol, Me.VoucherTypeCol, Me.EntryDirectlyCol, Me.BillNoCol, Me.VoucherNameCol})
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Location = New System.Drawing.Point(392, 24)
        Me.LabelControl3.Size = New System.Drawing.Size(70, 20)
        Me.LabelControl3.Text = "Ledger"
        Me.Label2.Name = "Label2"
        Me.Label2.Location = New System.Drawing.Point(600, 482)
        Me.Label2.Size = New System.Drawing.Size(160, 20)
        Me.Label2.Text = "0.00"
        Me.Label1.Name = "Label1"
        Me.Label1.Location = New System.Drawing.Point(420, 482)
        Me.Label1.Size = New System.Drawing.Size(160, 20)
        Me.Label1.Text = "0.00"
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton1, Me.ToolStripButton2, Me.ToolStripButton5, Me.ToolStripButton6, Me.ToolStripButton4, Me.ToolStripSeparator1, Me.ToolStripButton3})
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Text = "Refresh"
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Text = "Print"
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripButton3.Name = "ToolStripButton3"
        Me.ToolStripButton3.Text = "Exit"
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ReloadToolStripMenuItem, Me.PrintToolStripMenuItem, Me.ToolStripMenuItem2, Me.ToolStripMenuItem1, Me.ExitToolStripMenuItem})
        Me.FileToolStripMenuItem.Text = "&File"
        Me.ReloadToolStripMenuItem.Name = "ReloadToolStripMenuItem"
        Me.ReloadToolStripMenuItem.Text = "&Reload"
        Me.PrintToolStripMenuItem.Name = "PrintToolStripMenuItem"
        Me.PrintToolStripMenuItem.Text = "&Print"
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Text = "E&xit"
        Me.Label4.Name = "Label4"
        Me.Label4.Location = New System.Drawing.Point(600, 506)
        Me.Label4.Size = New System.Drawing.Size(160, 20)
        Me.Label4.Text = "0.00"
        Me.Label3.Name = "Label3"
        Me.Label3.Location = New System.Drawing.Point(420, 506)
        Me.Label3.Size = New System.Drawing.Size(160, 20)
        Me.Label3.Text = "0.00"
        Me.Label5.Name = "Label5"
        Me.Label5.Location = New System.Drawing.Point(300, 482)
        Me.Label5.Size = New System.Drawing.Size(100, 20)
        Me.Label5.Text = "Total :"
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Location = New System.Drawing.Point(8, 56)
        Me.TextBox1.Size = New System.Drawing.Size(768, 490)
        Me.TextBox1.Multiline = True
        Me.TextBox1.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.GroupControl2.Name = "GroupControl2"
        Me.GroupControl2.Location = New System.Drawing.Point(0, 0)
        Me.GroupControl2.Size = New System.Drawing.Size(784, 556)
        Me.GroupControl2.Text = "Print Preview"
        Me.GroupControl2.Visible = False
        Me.SimpleButton2.Name = "SimpleButton2"
        Me.SimpleButton2.Location = New System.Drawing.Point(200, 24)
        Me.SimpleButton2.Size = New System.Drawing.Size(90, 26)
        Me.SimpleButton2.Text = "&Close"
        Me.SimpleButton1.Name = "SimpleButton1"
        Me.SimpleButton1.Location = New System.Drawing.Point(8, 24)
        Me.SimpleButton1.Size = New System.Drawing.Size(90, 26)
        Me.SimpleButton1.Text = "&Print"
        Me.SimpleButton3.Name = "SimpleButton3"
        Me.SimpleButton3.Location = New System.Drawing.Point(104, 24)
        Me.SimpleButton3.Size = New System.Drawing.Size(90, 26)
        Me.SimpleButton3.Text = "&Save"
        Me.ToolStripButton4.Name = "ToolStripButton4"
        Me.ToolStripButton4.Text = "Export Excel"
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Text = "Export &Excel"
        Me.ToolStripButton5.Name = "ToolStripButton5"
        Me.ToolStripButton5.Text = "Print Bills"
        Me.TextEdit1.Name = "TextEdit1"
        Me.TextEdit1.Location = New System.Drawing.Point(468, 24)
        Me.TextEdit1.Size = New System.Drawing.Size(260, 20)
        Me.LedMastQueryDataGridView.Name = "LedMastQueryDataGridView"
        Me.LedMastQueryDataGridView.Location = New System.Drawing.Point(460, 100)
        Me.LedMastQueryDataGridView.Size = New System.Drawing.Size(300, 200)
        Me.LedMastQueryDataGridView.AllowUserToAddRows = False
        Me.LedMastQueryDataGridView.ReadOnly = True
        Me.LedMastQueryDataGridView.AutoGenerateColumns = False
        Me.LedMastQueryDataGridView.DataSource = Me.LedMastQueryBindingSource1
        Me.LedMastQueryDataGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.QLedgerName, Me.QLedgerID})
        Me.LedMastQueryDataGridView.Visible = False
        Me.LedMastQueryBindingSource1.DataMember = "LedMastQuery"
        Me.LedMastQueryBindingSource1.DataSource = Me.EasyaccountDataSet1
        Me.QLedgerName.Name = "QLedgerName"
        Me.QLedgerName.HeaderText = "Ledger"
        Me.QLedgerName.DataPropertyName = "LedgerName"
        Me.QLedgerID.Name = "QLedgerID"
        Me.QLedgerID.Visible = False
        Me.QLedgerID.DataPropertyName = "LedgerID"
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Location = New System.Drawing.Point(8, 106)
        Me.PanelControl1.Size = New System.Drawing.Size(768, 370)
        Me.PanelControl1.Visible = False
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.Location = New System.Drawing.Point(0, 0)
        Me.DataGridView1.Size = New System.Drawing.Size(768, 200)
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.ReadOnly = True
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.MonthCol, Me.MDetailsCol, Me.MDebitCol, Me.MCreditCol, Me.MBalanceCol, Me.FromDateCol, Me.ToDateCol})
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Location = New System.Drawing.Point(0, 236)
        Me.PictureBox1.Size = New System.Drawing.Size(768, 134)
        Me.SimpleButton8.Name = "SimpleButton8"
        Me.SimpleButton8.Location = New System.Drawing.Point(104, 206)
        Me.SimpleButton8.Size = New System.Drawing.Size(90, 24)
        Me.SimpleButton8.Text = "Chart 2"
        Me.SimpleButton7.Name = "SimpleButton7"
        Me.SimpleButton7.Location = New System.Drawing.Point(8, 206)
        Me.SimpleButton7.Size = New System.Drawing.Size(90, 24)
        Me.SimpleButton7.Text = "Chart 1"
        Me.MonthCol.Name = "MonthCol"
        Me.MonthCol.HeaderText = "Month"
        Me.MDetailsCol.Name = "MDetailsCol"
        Me.MDetailsCol.HeaderText = "Particulars"
        Me.MDebitCol.Name = "MDebitCol"
        Me.MDebitCol.HeaderText = "Debit"
        Me.MCreditCol.Name = "MCreditCol"
        Me.MCreditCol.HeaderText = "Credit"
        Me.MBalanceCol.Name = "MBalanceCol"
        Me.MBalanceCol.HeaderText = "Balance"
        Me.FromDateCol.Name = "FromDateCol"
        Me.FromDateCol.Visible = False
        Me.ToDateCol.Name = "ToDateCol"
        Me.ToDateCol.Visible = False
        Me.ToolStripButton6.Name = "ToolStripButton6"
        Me.ToolStripButton6.Text = "Print Report"
        Me.DateCol.Name = "DateCol"
        Me.DateCol.HeaderText = "Date"
        Me.DetailsCol.Name = "DetailsCol"
        Me.DetailsCol.HeaderText = "Particulars"
        Me.DebitCol.Name = "DebitCol"
        Me.DebitCol.HeaderText = "Debit"
        Me.CreditCol.Name = "CreditCol"
        Me.CreditCol.HeaderText = "Credit"
        Me.BalanceCol.Name = "BalanceCol"
        Me.BalanceCol.HeaderText = "Balance"
        Me.DetailsCol1.Name = "DetailsCol1"
        Me.DetailsCol1.HeaderText = "Narration"
        Me.TransIDCol.Name = "TransIDCol"
        Me.TransIDCol.Visible = False
        Me.LedgerIDCol.Name = "LedgerIDCol"
        Me.LedgerIDCol.Visible = False
        Me.EntryRefnoCol.Name = "EntryRefnoCol"
        Me.EntryRefnoCol.HeaderText = "No"
        Me.VoucherTypeCol.Name = "VoucherTypeCol"
        Me.VoucherTypeCol.HeaderText = "Voucher"
        Me.EntryDirectlyCol.Name = "EntryDirectlyCol"
        Me.EntryDirectlyCol.Visible = False
        Me.BillNoCol.Name = "BillNoCol"
        Me.BillNoCol.Visible = False
        Me.VoucherNameCol.Name = "VoucherNameCol"
        Me.VoucherNameCol.Visible = False
        Me.Controls.Add(Me.GroupControl2)
        Me.Controls.Add(Me.LedMastQueryDataGridView)
        Me.Controls.Add(Me.PanelControl1)
        Me.Controls.Add(Me.GroupControl1)
        Me.Controls.Add(Me.TransDataDataGridView)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label4)
        Me.GroupControl1.Controls.Add(Me.LabelControl1)
        Me.GroupControl1.Controls.Add(Me.DateEdit1)
        Me.GroupControl1.Controls.Add(Me.LabelControl2)
        Me.GroupControl1.Controls.Add(Me.DateEdit2)
        Me.GroupControl1.Controls.Add(Me.LabelControl3)
        Me.GroupControl1.Controls.Add(Me.TextEdit1)
        Me.PanelControl1.Controls.Add(Me.DataGridView1)
        Me.PanelControl1.Controls.Add(Me.SimpleButton7)
        Me.PanelControl1.Controls.Add(Me.SimpleButton8)
        Me.PanelControl1.Controls.Add(Me.PictureBox1)
        Me.GroupControl2.Controls.Add(Me.SimpleButton1)
        Me.GroupControl2.Controls.Add(Me.SimpleButton3)
        Me.GroupControl2.Controls.Add(Me.SimpleButton2)
        Me.GroupControl2.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.ClientSize = New System.Drawing.Size(784, 580)
        Me.Name = "LedgerView"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
End Class
