' Lays out a form for cash adjustment entries with these parts: an entry number, a From/To date
' pair, a Cash Receipt or Cash Payment choice with minimum and maximum amounts, a repeat pattern,
' and a read-only grid of debit and credit lines. Two hidden grids are bound through binding
' sources to the LedMastQuery and Narration tables of one dataset instance, so filling those
' tables feeds both lists. A Save/Cancel group starts hidden.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class AcAdjustment
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' When disposing is False the call comes from the finalizer, and other managed objects
        ' such as the components container must not be touched then.
        If disposing AndAlso components IsNot Nothing Then
            ' Disposing the container releases the components registered in it, which are not
            ' child controls and so are not reached by the base call.
            components.Dispose()
        End If
        ' Must run on both paths so the form's child controls and window handle are released.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Sits beside the Cash Balance caption and starts as 0.00.
    ''' </summary>
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    ''' <summary>
    ''' Paired with DateEdit1 as the From and To dates; neither gets a value here.
    ''' </summary>
    Friend WithEvents DateEdit4 As DevExpress.XtraEditors.DateEdit
    Friend WithEvents Label12 As System.Windows.Forms.Label
    ''' <summary>
    ''' Item values are the integers 0 (Cash Receipt) and 1 (Cash Payment), so EditValue gives one
    ''' of these rather than the caption text.
    ''' </summary>
    Friend WithEvents RadioGroup1 As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    ''' <summary>
    ''' Positioned beside the Maximum caption, while TextEdit5 sits beside Minimum.
    ''' </summary>
    Friend WithEvents TextEdit6 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TextEdit5 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents CheckEdit1 As DevExpress.XtraEditors.CheckEdit
    ''' <summary>
    ''' Item values run from 0 to 3 in the order Monthly on Date, Monthly on Day, Weekly, Daily, so
    ''' reordering the items changes what each value means.
    ''' </summary>
    Friend WithEvents RadioGroup2 As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents SpinEdit1 As DevExpress.XtraEditors.SpinEdit
    ''' <summary>
    ''' The ordinals 1st to Last map to indices 0 to 4, so index 4 means Last rather than a fifth
    ''' occurrence.
    ''' </summary>
    Friend WithEvents ComboBoxEdit1 As DevExpress.XtraEditors.ComboBoxEdit
    ''' <summary>
    ''' Days start at Sunday, so a selected index matches the System.DayOfWeek numbering, from
    ''' Sunday as 0 to Saturday as 6.
    ''' </summary>
    Friend WithEvents ComboBoxEdit5 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents ComboBoxEdit6 As DevExpress.XtraEditors.ComboBoxEdit
    ''' <summary>
    ''' Grid positions follow the AddRange order: DrCr 0, Details 1, Debit 2, Credit 3, then hidden
    ''' columns LedgerIDCol 4 through TaxPerCol 8. The grid is read-only with no new row, so rows
    ''' come only from code.
    ''' </summary>
    Friend WithEvents DrCrCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DetailsCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DebitCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CreditCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LedgerIDCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CurAmt As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CurDrCr As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TaxTypeCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TaxPerCol As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' Holds New, Delete and Exit first, then New Entry, Delete Entry and Close.
    ''' </summary>
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    ''' <summary>
    ''' File comes before Entry, and this strip is set as MainMenuStrip.
    ''' </summary>
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents ToolStripButton3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NewCashAdjustmentToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripLabel2 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton4 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton5 As System.Windows.Forms.ToolStripButton
    Friend WithEvents OpenCashAdjustmentToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem6 As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Typed as a separator despite its name, it splits Open and Ledger Master from Delete in the
    ''' File menu.
    ''' </summary>
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents DeleteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ExitToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem

    ''' <summary>
    ''' Class-level Dim fields are Private to this form. They keep their values for the life of the
    ''' instance, so a value set for one entry remains until the code resets it.
    ''' </summary>
    Dim JournalEntryRefNo As Integer = 0
    ''' <summary>
    ''' Without an initializer this starts as False, just as CashLedgerID starts at 0.
    ''' </summary>
    Dim DirectEntry As Boolean
    Dim SelLedID As Integer = 0
    Dim DataLoad As Boolean = False
    ''' <summary>
    ''' Starts as Nothing rather than "", unlike VType and VName. Comparing with = treats Nothing
    ''' and "" alike, but calling a member on it before it is assigned throws.
    ''' </summary>
    Dim CashLedgerName As String
    Dim CashLedgerID As Integer
    Dim PreCashTotal As Decimal = 0
    Dim LoadFrom As Boolean = False
    Dim VType As String = ""
    Dim VName As String = ""
    ''' <summary>
    ''' A Guid is a structure, so this holds Guid.Empty until assigned and can never be Nothing.
    ''' </summary>
    Dim ExRowGUID As System.Guid

    ''' <summary>
    ''' InitializeComponent must run before any code reaches the controls above, which stay Nothing
    ''' until it does.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip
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
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.TALedMastQuery = New easyaccount.easyaccountDataSetTableAdapters.LedMastQueryTableAdapter
        Me.LedMastQueryDataGridView = New System.Windows.Forms.DataGridView
        Me.EasyaccountDataSet1 = New easyaccount.easyaccountDataSet
        Me.NarrationBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.TANarration = New easyaccount.easyaccountDataSetTableAdapters.NarrationTableAdapter
        Me.NarrationDataGridView = New System.Windows.Forms.DataGridView
        Me.ColNarration = New System.Windows.Forms.DataGridViewTextBoxColumn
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
        Me.ToolStripSplitButton1 = New System.Windows.Forms.ToolStripButton
        Me.ComboBoxEdit2 = New DevExpress.XtraEditors.ComboBoxEdit
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripMenuItem
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.DateEdit4 = New DevExpress.XtraEditors.DateEdit
        Me.Label12 = New System.Windows.Forms.Label
        Me.RadioGroup1 = New DevExpress.XtraEditors.RadioGroup
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.TextEdit6 = New DevExpress.XtraEditors.TextEdit
        Me.TextEdit5 = New DevExpress.XtraEditors.TextEdit
        Me.CheckEdit1 = New DevExpress.XtraEditors.CheckEdit
        Me.RadioGroup2 = New DevExpress.XtraEditors.RadioGroup
        Me.SpinEdit1 = New DevExpress.XtraEditors.SpinEdit
        Me.ComboBoxEdit1 = New DevExpress.XtraEditors.ComboBoxEdit
        Me.ComboBoxEdit5 = New DevExpress.XtraEditors.ComboBoxEdit
        Me.ComboBoxEdit6 = New DevExpress.XtraEditors.ComboBoxEdit
        Me.DrCrCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DetailsCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DebitCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CreditCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.LedgerIDCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CurAmt = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CurDrCr = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TaxTypeCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TaxPerCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.NewCashAdjustmentToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripLabel2 = New System.Windows.Forms.ToolStripLabel
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton4 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton5 = New System.Windows.Forms.ToolStripButton
        Me.OpenCashAdjustmentToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripSeparator
        Me.DeleteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripSeparator
        Me.ExitToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.SuspendLayout()
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1})
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.FilToolStripMenuItem.Name = "FilToolStripMenuItem"
        Me.FilToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewEntryToolStripMenuItem, Me.ToolStripMenuItem2, Me.ToolStripMenuItem5, Me.DeleteEntryToolStripMenuItem, Me.ToolStripMenuItem1, Me.ExitToolStripMenuItem})
        Me.FilToolStripMenuItem.Text = "&Entry"
        Me.NewEntryToolStripMenuItem.Name = "NewEntryToolStripMenuItem"
        Me.NewEntryToolStripMenuItem.Text = "New Entry"
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.Location = New System.Drawing.Point(8, 210)
        Me.DataGridView1.Size = New System.Drawing.Size(768, 120)
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.ReadOnly = True
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DrCrCol, Me.DetailsCol, Me.DebitCol, Me.CreditCol, Me.LedgerIDCol, Me.CurAmt, Me.CurDrCr, Me.TaxTypeCol, Me.TaxPerCol})
        Me.Label1.Name = "Label1"
        Me.Label1.Location = New System.Drawing.Point(8, 56)
        Me.Label1.Size = New System.Drawing.Size(70, 20)
        Me.Label1.Text = "Entry No :"
        Me.Label2.Name = "Label2"
        Me.Label2.Location = New System.Drawing.Point(160, 56)
        Me.Label2.Size = New System.Drawing.Size(70, 20)
        Me.Label2.Text = "From :"
        Me.Label3.Name = "Label3"
        Me.Label3.Location = New System.Drawing.Point(84, 56)
        Me.Label3.Size = New System.Drawing.Size(70, 20)
        Me.Label3.Text = "0"
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.DeleteEntryToolStripMenuItem.Name = "DeleteEntryToolStripMenuItem"
        Me.DeleteEntryToolStripMenuItem.Text = "Delete Entry"
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Text = "Exit"
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Text = "Delete Entry"
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Text = "Close"
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Text = "Recall Entry"
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.LedMastQueryDataGridView.Name = "LedMastQueryDataGridView"
        Me.LedMastQueryDataGridView.Location = New System.Drawing.Point(300, 250)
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
        Me.TextEdit1.Name = "TextEdit1"
        Me.TextEdit1.Location = New System.Drawing.Point(8, 180)
        Me.TextEdit1.Size = New System.Drawing.Size(140, 20)
        Me.TextEdit1.Visible = False
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Location = New System.Drawing.Point(8, 340)
        Me.GroupControl1.Size = New System.Drawing.Size(500, 150)
        Me.GroupControl1.Text = "Narration"
        Me.TextEdit4.Name = "TextEdit4"
        Me.TextEdit4.Location = New System.Drawing.Point(8, 24)
        Me.TextEdit4.Size = New System.Drawing.Size(480, 20)
        Me.QYear.Name = "QYear"
        Me.QActive.Name = "QActive"
        Me.QCompID.Name = "QCompID"
        Me.QCompName.Name = "QCompName"
        Me.GroupControl2.Name = "GroupControl2"
        Me.GroupControl2.Location = New System.Drawing.Point(520, 410)
        Me.GroupControl2.Size = New System.Drawing.Size(210, 60)
        Me.GroupControl2.Text = "Recall"
        Me.DateEdit1.Name = "DateEdit1"
        Me.DateEdit1.Location = New System.Drawing.Point(236, 56)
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
        Me.GroupControl5.Location = New System.Drawing.Point(520, 340)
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
        Me.ToolStripSplitButton1.Name = "ToolStripSplitButton1"
        Me.ToolStripSplitButton1.Text = "New Entry"
        Me.ComboBoxEdit2.Name = "ComboBoxEdit2"
        Me.ComboBoxEdit2.Location = New System.Drawing.Point(8, 24)
        Me.ComboBoxEdit2.Size = New System.Drawing.Size(140, 20)
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Text = "Ledger List"
        Me.Label6.Name = "Label6"
        Me.Label6.Location = New System.Drawing.Point(8, 500)
        Me.Label6.Size = New System.Drawing.Size(90, 20)
        Me.Label6.Text = "Cash Balance :"
        Me.Label8.Name = "Label8"
        Me.Label8.Location = New System.Drawing.Point(100, 500)
        Me.Label8.Size = New System.Drawing.Size(150, 20)
        Me.Label8.Text = "0.00"
        Me.Label11.Name = "Label11"
        Me.Label11.Location = New System.Drawing.Point(352, 56)
        Me.Label11.Size = New System.Drawing.Size(70, 20)
        Me.Label10.Name = "Label10"
        Me.Label10.Location = New System.Drawing.Point(620, 56)
        Me.Label10.Size = New System.Drawing.Size(70, 20)
        Me.DateEdit4.Name = "DateEdit4"
        Me.DateEdit4.Location = New System.Drawing.Point(504, 56)
        Me.DateEdit4.Size = New System.Drawing.Size(110, 20)
        Me.Label12.Name = "Label12"
        Me.Label12.Location = New System.Drawing.Point(428, 56)
        Me.Label12.Size = New System.Drawing.Size(70, 20)
        Me.Label12.Text = "To :"
        Me.RadioGroup1.Name = "RadioGroup1"
        Me.RadioGroup1.Location = New System.Drawing.Point(8, 82)
        Me.RadioGroup1.Size = New System.Drawing.Size(260, 30)
        Me.RadioGroup1.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(0, "Cash Receipt"), New DevExpress.XtraEditors.Controls.RadioGroupItem(1, "Cash Payment")})
        Me.Label15.Name = "Label15"
        Me.Label15.Location = New System.Drawing.Point(496, 82)
        Me.Label15.Size = New System.Drawing.Size(70, 20)
        Me.Label15.Text = "Maximum :"
        Me.Label14.Name = "Label14"
        Me.Label14.Location = New System.Drawing.Point(274, 82)
        Me.Label14.Size = New System.Drawing.Size(70, 20)
        Me.Label14.Text = "Minimum :"
        Me.TextEdit6.Name = "TextEdit6"
        Me.TextEdit6.Location = New System.Drawing.Point(572, 82)
        Me.TextEdit6.Size = New System.Drawing.Size(140, 20)
        Me.TextEdit5.Name = "TextEdit5"
        Me.TextEdit5.Location = New System.Drawing.Point(350, 82)
        Me.TextEdit5.Size = New System.Drawing.Size(140, 20)
        Me.CheckEdit1.Name = "CheckEdit1"
        Me.CheckEdit1.Location = New System.Drawing.Point(300, 154)
        Me.CheckEdit1.Size = New System.Drawing.Size(140, 20)
        Me.CheckEdit1.Text = "Include Sunday"
        Me.RadioGroup2.Name = "RadioGroup2"
        Me.RadioGroup2.Location = New System.Drawing.Point(8, 118)
        Me.RadioGroup2.Size = New System.Drawing.Size(420, 30)
        Me.RadioGroup2.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(0, "Monthly on Date"), New DevExpress.XtraEditors.Controls.RadioGroupItem(1, "Monthly on Day"), New DevExpress.XtraEditors.Controls.RadioGroupItem(2, "Weekly"), New DevExpress.XtraEditors.Controls.RadioGroupItem(3, "Daily")})
        Me.SpinEdit1.Name = "SpinEdit1"
        Me.SpinEdit1.Location = New System.Drawing.Point(434, 118)
        Me.SpinEdit1.Size = New System.Drawing.Size(100, 20)
        Me.ComboBoxEdit1.Name = "ComboBoxEdit1"
        Me.ComboBoxEdit1.Location = New System.Drawing.Point(540, 118)
        Me.ComboBoxEdit1.Size = New System.Drawing.Size(140, 20)
        Me.ComboBoxEdit1.Properties.Items.AddRange(New Object() {"1st", "2nd", "3rd", "4th", "Last"})
        Me.ComboBoxEdit5.Name = "ComboBoxEdit5"
        Me.ComboBoxEdit5.Location = New System.Drawing.Point(8, 154)
        Me.ComboBoxEdit5.Size = New System.Drawing.Size(140, 20)
        Me.ComboBoxEdit5.Properties.Items.AddRange(New Object() {"Sunday", "Monday", "Tuesday", "Wednesday", "Thursday", "Friday", "Saturday"})
        Me.ComboBoxEdit6.Name = "ComboBoxEdit6"
        Me.ComboBoxEdit6.Location = New System.Drawing.Point(154, 154)
        Me.ComboBoxEdit6.Size = New System.Drawing.Size(140, 20)
        Me.ComboBoxEdit6.Properties.Items.AddRange(New Object() {"Sunday", "Monday", "Tuesday", "Wednesday", "Thursday", "Friday", "Saturday"})
        Me.DrCrCol.Name = "DrCrCol"
        Me.DetailsCol.Name = "DetailsCol"
        Me.DetailsCol.HeaderText = "Particulars"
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
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton3, Me.ToolStripSeparator2, Me.ToolStripButton4, Me.ToolStripSeparator5, Me.ToolStripButton5, Me.ToolStripSeparator6, Me.ToolStripLabel2, Me.ToolStripSeparator1, Me.ToolStripSplitButton1, Me.ToolStripButton1, Me.ToolStripSeparator3, Me.ToolStripButton2, Me.ToolStripSeparator4, Me.ToolStripLabel1})
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.FilToolStripMenuItem})
        Me.ToolStripButton3.Name = "ToolStripButton3"
        Me.ToolStripButton3.Text = "&New"
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewCashAdjustmentToolStripMenuItem, Me.OpenCashAdjustmentToolStripMenuItem, Me.ToolStripMenuItem6, Me.ToolStripMenuItem3, Me.DeleteToolStripMenuItem, Me.ToolStripMenuItem4, Me.ExitToolStripMenuItem1})
        Me.FileToolStripMenuItem.Text = "&File"
        Me.NewCashAdjustmentToolStripMenuItem.Name = "NewCashAdjustmentToolStripMenuItem"
        Me.NewCashAdjustmentToolStripMenuItem.Text = "&New Adjustment"
        Me.ToolStripLabel2.Name = "ToolStripLabel2"
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripButton4.Name = "ToolStripButton4"
        Me.ToolStripButton4.Text = "&Delete"
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripButton5.Name = "ToolStripButton5"
        Me.ToolStripButton5.Text = "E&xit"
        Me.OpenCashAdjustmentToolStripMenuItem.Name = "OpenCashAdjustmentToolStripMenuItem"
        Me.OpenCashAdjustmentToolStripMenuItem.Text = "&Open Adjustment"
        Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        Me.ToolStripMenuItem6.Text = "Ledger Master"
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.DeleteToolStripMenuItem.Name = "DeleteToolStripMenuItem"
        Me.DeleteToolStripMenuItem.Text = "&Delete"
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ExitToolStripMenuItem1.Name = "ExitToolStripMenuItem1"
        Me.ExitToolStripMenuItem1.Text = "E&xit"
        Me.Controls.Add(Me.TextEdit1)
        Me.Controls.Add(Me.LedMastQueryDataGridView)
        Me.Controls.Add(Me.GroupControl1)
        Me.Controls.Add(Me.GroupControl5)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.DateEdit1)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.DateEdit4)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.RadioGroup1)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.TextEdit5)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.TextEdit6)
        Me.Controls.Add(Me.RadioGroup2)
        Me.Controls.Add(Me.SpinEdit1)
        Me.Controls.Add(Me.ComboBoxEdit1)
        Me.Controls.Add(Me.ComboBoxEdit5)
        Me.Controls.Add(Me.ComboBoxEdit6)
        Me.Controls.Add(Me.CheckEdit1)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.GroupControl2)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label8)
        Me.GroupControl1.Controls.Add(Me.NarrationDataGridView)
        Me.GroupControl1.Controls.Add(Me.TextEdit4)
        Me.GroupControl5.Controls.Add(Me.SimpleButton1)
        Me.GroupControl5.Controls.Add(Me.SimpleButton2)
        Me.GroupControl2.Controls.Add(Me.ComboBoxEdit2)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.ClientSize = New System.Drawing.Size(784, 560)
        Me.Name = "AcAdjustment"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
End Class
