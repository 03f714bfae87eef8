' Builds the day-book window and all of its controls. The window has a period picker, an amount
' and voucher-type search panel, and a read-only transactions grid fed through a BindingSource
' from the TransData table of a typed dataset, which a table adapter fills. Below the grid sit a
' balance strip, chart buttons and a picture box. A print-preview group with Print, Save and Close
' buttons starts hidden over the whole client area. InitializeComponent creates every control
' first and only then sets properties and parents them.
Imports DevExpress.XtraEditors
Imports System.ComponentModel
Imports Microsoft.Office

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class DayBookView
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' With AutoGenerateColumns off, the grid shows only these declared columns, each bound to a
    ''' TransData column through its DataPropertyName.
    ''' </summary>
    Friend WithEvents NarrationCol As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' TransIDCol, VoucherNameCol, EntryDirectlyCol and LedgerIDCol are hidden, so their values
    ''' travel with each row without being shown.
    ''' </summary>
    Friend WithEvents TransIDCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents EntryRefNoCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents VoucherTypeCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents VoucherNameCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents EntryDirectlyCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LedgerIDCol As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' Sits below the three chart buttons at the bottom of the form.
    ''' </summary>
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' Holds the Balance caption and two amount labels that start at 0.00.
    ''' </summary>
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents SimpleButton6 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton7 As DevExpress.XtraEditors.SimpleButton
    ''' <summary>
    ''' Menu entry labelled Show/Hide Chart, beside the Hide Chart button.
    ''' </summary>
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SimpleButton8 As DevExpress.XtraEditors.SimpleButton
    ''' <summary>
    ''' DoWork handlers run on a thread-pool thread and must not touch the grid or other controls
    ''' directly. ProgressChanged and RunWorkerCompleted are raised back on the thread that started
    ''' the worker.
    ''' </summary>
    Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker
    ''' <summary>
    ''' These two menu items carry the same captions as the Print Day Book and Export Excel toolbar
    ''' buttons.
    ''' </summary>
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripMenuItem

    ''' <summary>
    ''' These initializers run during construction, after the base Form constructor and before
    ''' InitializeComponent. Each new DayBookView therefore starts with DataLoad True, the counters
    ''' at 0 and the strings empty.
    ''' </summary>
    Dim DataLoad As Boolean = True
    Dim RowNumber As Integer = 0
    Dim CashLedgerID As Integer = 0
    Dim CashLedgerName As String = ""
    Dim CashOpBal As Decimal = 0
    Dim CashOpDrCr As String = ""

    ''' <summary>
    ''' InitializeComponent must stay the first statement, because it creates every WithEvents
    ''' control declared above. Code placed before it would find those fields still Nothing.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The disposing flag is False on the finalizer path, where managed components must not be
        ' touched. The Nothing check covers a container that InitializeComponent never assigned.
        If disposing AndAlso components IsNot Nothing Then
            ' The ErrorProvider, ToolTip, Timer, DefaultLookAndFeel and BindingSource were created
            ' with this container, so this call disposes them.
            components.Dispose()
        End If
        ' This base call runs on both paths and comes last, so the Form releases its own handle
        ' and child controls after the component container.
        MyBase.Dispose(disposing)
    End Sub
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl
        Me.DateEdit2 = New DevExpress.XtraEditors.DateEdit
        Me.DateEdit1 = New DevExpress.XtraEditors.DateEdit
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.DefaultLookAndFeel1 = New DevExpress.LookAndFeel.DefaultLookAndFeel(Me.components)
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ReloadToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PrintToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TransDataQueryDataGridView = New System.Windows.Forms.DataGridView
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.GroupControl2 = New DevExpress.XtraEditors.GroupControl
        Me.SimpleButton2 = New DevExpress.XtraEditors.SimpleButton
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.SimpleButton1 = New DevExpress.XtraEditors.SimpleButton
        Me.SimpleButton3 = New DevExpress.XtraEditors.SimpleButton
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.ToolStripButton4 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton5 = New System.Windows.Forms.ToolStripButton
        Me.GroupControl3 = New DevExpress.XtraEditors.GroupControl
        Me.RadioGroup1 = New DevExpress.XtraEditors.RadioGroup
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl
        Me.TextEdit2 = New DevExpress.XtraEditors.TextEdit
        Me.TextEdit1 = New DevExpress.XtraEditors.TextEdit
        Me.SimpleButton4 = New DevExpress.XtraEditors.SimpleButton
        Me.ComboBoxEdit1 = New DevExpress.XtraEditors.ComboBoxEdit
        Me.RadioGroup2 = New DevExpress.XtraEditors.RadioGroup
        Me.Label3 = New System.Windows.Forms.Label
        Me.ProgressBarControl1 = New DevExpress.XtraEditors.ProgressBarControl
        Me.SimpleButton5 = New DevExpress.XtraEditors.SimpleButton
        Me.TransDataBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.EasyaccountDataSet1 = New easyaccount.easyaccountDataSet1
        Me.TATransData = New easyaccount.easyaccountDataSet1TableAdapters.TransDataTableAdapter
        Me.DateCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.LedgerNameCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DebitCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CreditCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.NarrationCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TransIDCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.EntryRefNoCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.VoucherTypeCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.VoucherNameCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.EntryDirectlyCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.LedgerIDCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.SimpleButton6 = New DevExpress.XtraEditors.SimpleButton
        Me.SimpleButton7 = New DevExpress.XtraEditors.SimpleButton
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.SimpleButton8 = New DevExpress.XtraEditors.SimpleButton
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem
        Me.SuspendLayout()
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1})
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton1, Me.ToolStripButton2, Me.ToolStripButton5, Me.ToolStripButton4, Me.ToolStripSeparator1, Me.ToolStripButton3})
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem})
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Location = New System.Drawing.Point(8, 52)
        Me.GroupControl1.Size = New System.Drawing.Size(500, 56)
        Me.GroupControl1.Text = "Period"
        Me.DateEdit2.Name = "DateEdit2"
        Me.DateEdit2.Location = New System.Drawing.Point(276, 24)
        Me.DateEdit2.Size = New System.Drawing.Size(110, 20)
        Me.DateEdit1.Name = "DateEdit1"
        Me.DateEdit1.Location = New System.Drawing.Point(84, 24)
        Me.DateEdit1.Size = New System.Drawing.Size(110, 20)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Location = New System.Drawing.Point(200, 24)
        Me.LabelControl2.Size = New System.Drawing.Size(70, 20)
        Me.LabelControl2.Text = "To"
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Location = New System.Drawing.Point(8, 24)
        Me.LabelControl1.Size = New System.Drawing.Size(70, 20)
        Me.LabelControl1.Text = "From"
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Text = "Refresh"
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Text = "Print"
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripButton3.Name = "ToolStripButton3"
        Me.ToolStripButton3.Text = "Exit"
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ReloadToolStripMenuItem, Me.PrintToolStripMenuItem, Me.ToolStripMenuItem3, Me.ToolStripMenuItem4, Me.ToolStripMenuItem2, Me.ToolStripMenuItem1, Me.ExitToolStripMenuItem})
        Me.FileToolStripMenuItem.Text = "&File"
        Me.ReloadToolStripMenuItem.Name = "ReloadToolStripMenuItem"
        Me.ReloadToolStripMenuItem.Text = "&Reload"
        Me.PrintToolStripMenuItem.Name = "PrintToolStripMenuItem"
        Me.PrintToolStripMenuItem.Text = "&Print"
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Text = "E&xit"
        Me.TransDataQueryDataGridView.Name = "TransDataQueryDataGridView"
        Me.TransDataQueryDataGridView.Location = New System.Drawing.Point(8, 204)
        Me.TransDataQueryDataGridView.Size = New System.Drawing.Size(768, 178)
        Me.TransDataQueryDataGridView.AllowUserToAddRows = False
        Me.TransDataQueryDataGridView.ReadOnly = True
        Me.TransDataQueryDataGridView.AutoGenerateColumns = False
        Me.TransDataQueryDataGridView.DataSource = Me.TransDataBindingSource
        Me.TransDataQueryDataGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DateCol, Me.LedgerNameCol, Me.DebitCol, Me.CreditCol, Me.NarrationCol, Me.TransIDCol, Me.EntryRefNoCol, Me.VoucherTypeCol, Me.VoucherNameCol, Me.EntryDirectlyCol, Me.LedgerIDCol})
        Me.Label2.Name = "Label2"
        Me.Label2.Location = New System.Drawing.Point(600, 2)
        Me.Label2.Size = New System.Drawing.Size(160, 20)
        Me.Label2.Text = "0.00"
        Me.Label1.Name = "Label1"
        Me.Label1.Location = New System.Drawing.Point(420, 2)
        Me.Label1.Size = New System.Drawing.Size(160, 20)
        Me.Label1.Text = "0.00"
        Me.GroupControl2.Name = "GroupControl2"
        Me.GroupControl2.Location = New System.Drawing.Point(0, 49)
        Me.GroupControl2.Size = New System.Drawing.Size(784, 560)
        Me.GroupControl2.Text = "Print Preview"
        Me.GroupControl2.Visible = False
        Me.SimpleButton2.Name = "SimpleButton2"
        Me.SimpleButton2.Location = New System.Drawing.Point(200, 24)
        Me.SimpleButton2.Size = New System.Drawing.Size(90, 26)
        Me.SimpleButton2.Text = "&Close"
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Location = New System.Drawing.Point(8, 56)
        Me.TextBox1.Size = New System.Drawing.Size(768, 490)
        Me.TextBox1.Multiline = True
        Me.TextBox1.ScrollBars = System.Windows.Forms.ScrollBars.Both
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
        Me.ToolStripButton5.Name = "ToolStripButton5"
        Me.ToolStripButton5.Text = "Print Day Book"
        Me.GroupControl3.Name = "GroupControl3"
        Me.GroupControl3.Location = New System.Drawing.Point(8, 112)
        Me.GroupControl3.Size = New System.Drawing.Size(768, 88)
        Me.GroupControl3.Text = "Search Amount"
        Me.RadioGroup1.Name = "RadioGroup1"
        Me.RadioGroup1.Location = New System.Drawing.Point(8, 24)
        Me.RadioGroup1.Size = New System.Drawing.Size(160, 30)
        Me.RadioGroup1.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(0, "Credit"), New DevExpress.XtraEditors.Controls.RadioGroupItem(1, "Debit")})
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Location = New System.Drawing.Point(346, 24)
        Me.LabelControl5.Size = New System.Drawing.Size(70, 20)
        Me.LabelControl5.Text = "To"
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Location = New System.Drawing.Point(174, 24)
        Me.LabelControl4.Size = New System.Drawing.Size(70, 20)
        Me.LabelControl4.Text = "From"
        Me.TextEdit2.Name = "TextEdit2"
        Me.TextEdit2.Location = New System.Drawing.Point(422, 24)
        Me.TextEdit2.Size = New System.Drawing.Size(90, 20)
        Me.TextEdit1.Name = "TextEdit1"
        Me.TextEdit1.Location = New System.Drawing.Point(250, 24)
        Me.TextEdit1.Size = New System.Drawing.Size(90, 20)
        Me.SimpleButton4.Name = "SimpleButton4"
        Me.SimpleButton4.Location = New System.Drawing.Point(154, 60)
        Me.SimpleButton4.Size = New System.Drawing.Size(90, 26)
        Me.SimpleButton4.Text = "Searc&h"
        Me.ComboBoxEdit1.Name = "ComboBoxEdit1"
        Me.ComboBoxEdit1.Location = New System.Drawing.Point(8, 60)
        Me.ComboBoxEdit1.Size = New System.Drawing.Size(140, 20)
        Me.ComboBoxEdit1.Properties.Items.AddRange(New Object() {"Journal", "Payment", "Receipt", "Contra", "Sales", "Purchase", "Sales Return", "Purchase Return", "Credit Note", "Debit Note", "Cash Payment", "Cash Receipt", "Jobwork"})
        Me.RadioGroup2.Name = "RadioGroup2"
        Me.RadioGroup2.Location = New System.Drawing.Point(518, 24)
        Me.RadioGroup2.Size = New System.Drawing.Size(210, 30)
        Me.RadioGroup2.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(0, "All Vouchers"), New DevExpress.XtraEditors.Controls.RadioGroupItem(1, "Voucher Type")})
        Me.Label3.Name = "Label3"
        Me.Label3.Location = New System.Drawing.Point(300, 2)
        Me.Label3.Size = New System.Drawing.Size(100, 20)
        Me.Label3.Text = "Balance :"
        Me.ProgressBarControl1.Name = "ProgressBarControl1"
        Me.ProgressBarControl1.Location = New System.Drawing.Point(300, 416)
        Me.ProgressBarControl1.Size = New System.Drawing.Size(200, 18)
        Me.ProgressBarControl1.Visible = False
        Me.SimpleButton5.Name = "SimpleButton5"
        Me.SimpleButton5.Location = New System.Drawing.Point(396, 21)
        Me.SimpleButton5.Size = New System.Drawing.Size(90, 26)
        Me.SimpleButton5.Text = "&Show"
        Me.TransDataBindingSource.DataMember = "TransData"
        Me.TransDataBindingSource.DataSource = Me.EasyaccountDataSet1
        Me.DateCol.Name = "DateCol"
        Me.DateCol.HeaderText = "Date"
        Me.DateCol.DataPropertyName = "Date"
        Me.LedgerNameCol.Name = "LedgerNameCol"
        Me.LedgerNameCol.HeaderText = "Particulars"
        Me.LedgerNameCol.DataPropertyName = "LedgerName"
        Me.DebitCol.Name = "DebitCol"
        Me.DebitCol.HeaderText = "Debit"
        Me.DebitCol.DataPropertyName = "Debit"
        Me.CreditCol.Name = "CreditCol"
        Me.CreditCol.HeaderText = "Credit"
        Me.CreditCol.DataPropertyName = "Credit"
        Me.NarrationCol.Name = "NarrationCol"
        Me.NarrationCol.HeaderText = "Narration"
        Me.NarrationCol.DataPropertyName = "Narration"
        Me.TransIDCol.Name = "TransIDCol"
        Me.TransIDCol.Visible = False
        Me.TransIDCol.DataPropertyName = "TransID"
        Me.EntryRefNoCol.Name = "EntryRefNoCol"
        Me.EntryRefNoCol.HeaderText = "No"
        Me.EntryRefNoCol.DataPropertyName = "EntryRefno"
        Me.VoucherTypeCol.Name = "VoucherTypeCol"
        Me.VoucherTypeCol.HeaderText = "Voucher"
        Me.VoucherTypeCol.DataPropertyName = "VoucherType"
        Me.VoucherNameCol.Name = "VoucherNameCol"
        Me.VoucherNameCol.Visible = False
        Me.VoucherNameCol.DataPropertyName = "VoucherName"
        Me.EntryDirectlyCol.Name = "EntryDirectlyCol"
        Me.EntryDirectlyCol.Visible = False
        Me.EntryDirectlyCol.DataPropertyName = "EntryDirectly"
        Me.LedgerIDCol.Name = "LedgerIDCol"
        Me.LedgerIDCol.Visible = False
        Me.LedgerIDCol.DataPropertyName = "LedgerID"
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Location = New System.Drawing.Point(8, 440)
        Me.PictureBox1.Size = New System.Drawing.Size(768, 180)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Location = New System.Drawing.Point(8, 386)
        Me.Panel1.Size = New System.Drawing.Size(768, 24)
        Me.SimpleButton6.Name = "SimpleButton6"
        Me.SimpleButton6.Location = New System.Drawing.Point(8, 413)
        Me.SimpleButton6.Size = New System.Drawing.Size(90, 24)
        Me.SimpleButton6.Text = "Hide Chart"
        Me.SimpleButton7.Name = "SimpleButton7"
        Me.SimpleButton7.Location = New System.Drawing.Point(104, 413)
        Me.SimpleButton7.Size = New System.Drawing.Size(90, 24)
        Me.SimpleButton7.Text = "Chart 3"
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Text = "Show/Hide &Chart"
        Me.SimpleButton8.Name = "SimpleButton8"
        Me.SimpleButton8.Location = New System.Drawing.Point(200, 413)
        Me.SimpleButton8.Size = New System.Drawing.Size(90, 24)
        Me.SimpleButton8.Text = "Chart 2"
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Text = "Print &Day Book"
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Text = "Export &Excel"
        Me.Controls.Add(Me.GroupControl2)
        Me.Controls.Add(Me.ProgressBarControl1)
        Me.Controls.Add(Me.GroupControl1)
        Me.Controls.Add(Me.GroupControl3)
        Me.Controls.Add(Me.TransDataQueryDataGridView)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.SimpleButton6)
        Me.Controls.Add(Me.SimpleButton7)
        Me.Controls.Add(Me.SimpleButton8)
        Me.Controls.Add(Me.PictureBox1)
        Me.GroupControl1.Controls.Add(Me.LabelControl1)
        Me.GroupControl1.Controls.Add(Me.DateEdit1)
        Me.GroupControl1.Controls.Add(Me.LabelControl2)
        Me.GroupControl1.Controls.Add(Me.DateEdit2)
        Me.GroupControl1.Controls.Add(Me.SimpleButton5)
        Me.GroupControl3.Controls.Add(Me.RadioGroup1)
        Me.GroupControl3.Controls.Add(Me.LabelControl4)
        Me.GroupControl3.Controls.Add(Me.TextEdit1)
        Me.GroupControl3.Controls.Add(Me.LabelControl5)
        Me.GroupControl3.Controls.Add(Me.TextEdit2)
        Me.GroupControl3.Controls.Add(Me.RadioGroup2)
        Me.GroupControl3.Controls.Add(Me.ComboBoxEdit1)
        Me.GroupControl3.Controls.Add(Me.SimpleButton4)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.GroupControl2.Controls.Add(Me.SimpleButton1)
        Me.GroupControl2.Controls.Add(Me.SimpleButton3)
        Me.GroupControl2.Controls.Add(Me.SimpleButton2)
        Me.GroupControl2.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.ClientSize = New System.Drawing.Size(784, 650)
        Me.Name = "DayBookView"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
End Class
