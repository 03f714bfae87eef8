Partial Class SalaryStmnt
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SalaryStmnt))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle30 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle23 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle34 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle24 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle25 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle27 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle28 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle29 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripLabel2 = New System.Windows.Forms.ToolStripLabel
        Me.ToolStripButton4 = New System.Windows.Forms.ToolStripButton
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.RefreshToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator
        Me.DeleteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl
        Me.RadioGroup2 = New DevExpress.XtraEditors.RadioGroup
        Me.SimpleButton3 = New DevExpress.XtraEditors.SimpleButton
        Me.XtraTabControl1 = New DevExpress.XtraTab.XtraTabControl
        Me.TabSummery = New DevExpress.XtraTab.XtraTabPage
        Me.GroupControl3 = New DevExpress.XtraEditors.GroupControl
        Me.TxtAll4 = New DevExpress.XtraEditors.TextEdit
        Me.TxtAll3 = New DevExpress.XtraEditors.TextEdit
        Me.TxtAll2 = New DevExpress.XtraEditors.TextEdit
        Me.TxtAll1 = New DevExpress.XtraEditors.TextEdit
        Me.TxtDed4 = New DevExpress.XtraEditors.TextEdit
        Me.TxtDed3 = New DevExpress.XtraEditors.TextEdit
        Me.TxtDed2 = New DevExpress.XtraEditors.TextEdit
        Me.PopupContainerControl1 = New DevExpress.XtraEditors.PopupContainerControl
        Me.SimpleButton5 = New DevExpress.XtraEditors.SimpleButton
        Me.SimpleButton4 = New DevExpress.XtraEditors.SimpleButton
        Me.GroupControl6 = New DevExpress.XtraEditors.GroupControl
        Me.SimpleButton2 = New DevExpress.XtraEditors.SimpleButton
        Me.SimpleButton1 = New DevExpress.XtraEditors.SimpleButton
        Me.TxtDed1 = New DevExpress.XtraEditors.TextEdit
        Me.TxtDeposit = New DevExpress.XtraEditors.TextEdit
        Me.TxtDebit = New DevExpress.XtraEditors.TextEdit
        Me.DGVSalaryStatement = New System.Windows.Forms.DataGridView
        Me.EmpNameCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.EmpCodeCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DesignCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PresentDaysCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.WeekOffCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.LveResCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.LveDaysCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.LOPCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.SalaryDaysCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.BasicCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DACol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.HRACol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TotSalaryCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.LssCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.GrossSalaryCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.LessDebitCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.LessDepositCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.EPFCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ESICol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.OtherDedCol1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.OtherDedCol2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.OtherDedCol3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.OtherDedCol4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.OtherAllCol1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.OtherAllCol2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.OtherAllCol3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.OtherAllCol4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.NettCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.EmpIDCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.SlNoCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.IsClearReserveCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CompCol = New System.Windows.Forms.DataGridViewTextBoxColumn With {.Name = "CompCol", .HeaderText = "Company", .ReadOnly = True}
        Me.CompIDCol = New System.Windows.Forms.DataGridViewTextBoxColumn With {.Name = "CompIDCol", .Visible = False}
        Me.TabLeave = New DevExpress.XtraTab.XtraTabPage
        Me.GroupControl5 = New DevExpress.XtraEditors.GroupControl
        Me.DGVNonAttendace = New System.Windows.Forms.DataGridView
        Me.DateCol2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DayCol2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.GroupControl2 = New DevExpress.XtraEditors.GroupControl
        Me.DGVWorkDays = New System.Windows.Forms.DataGridView
        Me.DateCol1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DayCol1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.FullDayCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.GroupControl4 = New DevExpress.XtraEditors.GroupControl
        Me.DGVNonWorkDays = New System.Windows.Forms.DataGridView
        Me.DateCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DayCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.HolidayNameCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.IsPaidCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.HoliTypeCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ReasonCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ToolTipController1 = New DevExpress.Utils.ToolTipController(Me.components)
        Me.DateEdit1 = New DevExpress.XtraEditors.DateEdit
        Me.DefaultLookAndFeel1 = New DevExpress.LookAndFeel.DefaultLookAndFeel(Me.components)
        Me.PopupContainerEdit1 = New DevExpress.XtraEditors.PopupContainerEdit
        Me.SalStatementTableAdapter1 = New easyaccount.easyaccountDataSetTableAdapters.SalStatement1TableAdapter
        Me.ProgressBarControl1 = New DevExpress.XtraEditors.ProgressBarControl
        Me.ToolStrip1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.RadioGroup2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabControl1.SuspendLayout()
        Me.TabSummery.SuspendLayout()
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl3.SuspendLayout()
        CType(Me.TxtAll4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtAll3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtAll2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtAll1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtDed4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtDed3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtDed2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PopupContainerControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PopupContainerControl1.SuspendLayout()
        CType(Me.GroupControl6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl6.SuspendLayout()
        CType(Me.TxtDed1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtDeposit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtDebit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGVSalaryStatement, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabLeave.SuspendLayout()
        CType(Me.GroupControl5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl5.SuspendLayout()
        CType(Me.DGVNonAttendace, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl2.SuspendLayout()
        CType(Me.DGVWorkDays, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl4.SuspendLayout()
        CType(Me.DGVNonWorkDays, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DateEdit1.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DateEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PopupContainerEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ProgressBarControl1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Timer1
        '
        Me.Timer1.Interval = 500
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton1, Me.ToolStripSeparator1, Me.ToolStripLabel1, Me.ToolStripSeparator2, Me.ToolStripButton2, Me.ToolStripSeparator3, Me.ToolStripButton3, Me.ToolStripSeparator4, Me.ToolStripLabel2, Me.ToolStripButton4})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 24)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(954, 25)
        Me.ToolStrip1.TabIndex = 0
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.Image = Global.easyaccount.My.Resources.Resources.Refresh
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(65, 22)
        Me.ToolStripButton1.Text = "Refresh"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Image = Global.easyaccount.My.Resources.Resources.Calendar
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(53, 22)
        Me.ToolStripLabel1.Text = "Month"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Margin = New System.Windows.Forms.Padding(142, 0, 0, 0)
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButton2
        '
        Me.ToolStripButton2.Image = Global.easyaccount.My.Resources.Resources.Close
        Me.ToolStripButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Size = New System.Drawing.Size(58, 22)
        Me.ToolStripButton2.Text = "Delete"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButton3
        '
        Me.ToolStripButton3.Image = Global.easyaccount.My.Resources.Resources._exit
        Me.ToolStripButton3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton3.Name = "ToolStripButton3"
        Me.ToolStripButton3.Size = New System.Drawing.Size(45, 22)
        Me.ToolStripButton3.Text = "E&xit"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Margin = New System.Windows.Forms.Padding(50, 0, 0, 0)
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripLabel2
        '
        Me.ToolStripLabel2.Image = Global.easyaccount.My.Resources.Resources._active__print
        Me.ToolStripLabel2.Name = "ToolStripLabel2"
        Me.ToolStripLabel2.Size = New System.Drawing.Size(16, 22)
        '
        'ToolStripButton4
        '
        Me.ToolStripButton4.Image = Global.easyaccount.My.Resources.Resources.xls
        Me.ToolStripButton4.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton4.Margin = New System.Windows.Forms.Padding(130, 1, 0, 2)
        Me.ToolStripButton4.Name = "ToolStripButton4"
        Me.ToolStripButton4.Size = New System.Drawing.Size(100, 22)
        Me.ToolStripButton4.Text = "Export to Excel"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.AutoSize = False
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 651)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Padding = New System.Windows.Forms.Padding(1, 0, 16, 0)
        Me.StatusStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.ManagerRenderMode
        Me.StatusStrip1.Size = New System.Drawing.Size(954, 22)
        Me.StatusStrip1.TabIndex = 1
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.ToolStripStatusLabel1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(132, 17)
        Me.ToolStripStatusLabel1.Text = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Visible = False
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Padding = New System.Windows.Forms.Padding(7, 2, 0, 2)
        Me.MenuStrip1.Size = New System.Drawing.Size(954, 24)
        Me.MenuStrip1.TabIndex = 2
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RefreshToolStripMenuItem, Me.ToolStripMenuItem3, Me.ToolStripMenuItem1, Me.DeleteToolStripMenuItem, Me.ToolStripMenuItem2, Me.ExitToolStripMenuItem})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(35, 20)
        Me.FileToolStripMenuItem.Text = "&File"
        '
        'RefreshToolStripMenuItem
        '
        Me.RefreshToolStripMenuItem.Image = Global.easyaccount.My.Resources.Resources.Refresh
        Me.RefreshToolStripMenuItem.Name = "RefreshToolStripMenuItem"
        Me.RefreshToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        Me.RefreshToolStripMenuItem.Size = New System.Drawing.Size(172, 22)
        Me.RefreshToolStripMenuItem.Text = "Refresh"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Image = Global.easyaccount.My.Resources.Resources.xls
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.E), System.Windows.Forms.Keys)
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(172, 22)
        Me.ToolStripMenuItem3.Text = "Export Excel"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(169, 6)
        '
        'DeleteToolStripMenuItem
        '
        Me.DeleteToolStripMenuItem.Image = Global.easyaccount.My.Resources.Resources.Close
        Me.DeleteToolStripMenuItem.Name = "DeleteToolStripMenuItem"
        Me.DeleteToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.D), System.Windows.Forms.Keys)
        Me.DeleteToolStripMenuItem.Size = New System.Drawing.Size(172, 22)
        Me.DeleteToolStripMenuItem.Text = "Delete"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(169, 6)
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Image = Global.easyaccount.My.Resources.Resources._exit
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.X), System.Windows.Forms.Keys)
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(172, 22)
        Me.ExitToolStripMenuItem.Text = "E&xit"
        '
        'GroupControl1
        '
        Me.GroupControl1.Controls.Add(Me.RadioGroup2)
        Me.GroupControl1.Controls.Add(Me.SimpleButton3)
        Me.GroupControl1.Controls.Add(Me.XtraTabControl1)
        Me.GroupControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupControl1.Location = New System.Drawing.Point(0, 49)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(954, 602)
        Me.GroupControl1.TabIndex = 3
        '
        'RadioGroup2
        '
        Me.RadioGroup2.Location = New System.Drawing.Point(271, 23)
        Me.RadioGroup2.Name = "RadioGroup2"
        Me.RadioGroup2.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.RadioGroup2.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.RadioGroup2.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.RadioGroup2.Properties.Appearance.Options.UseBackColor = True
        Me.RadioGroup2.Properties.Appearance.Options.UseFont = True
        Me.RadioGroup2.Properties.Appearance.Options.UseForeColor = True
        Me.RadioGroup2.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.RadioGroup2.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "PF/ESI List"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Non PF/ESI List"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Non Account Temporary Employees"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "All")})
        Me.RadioGroup2.Size = New System.Drawing.Size(226, 80)
        Me.RadioGroup2.TabIndex = 182
        '
        'SimpleButton3
        '
        Me.SimpleButton3.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.SimpleButton3.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.SimpleButton3.Appearance.Options.UseFont = True
        Me.SimpleButton3.Appearance.Options.UseForeColor = True
        Me.SimpleButton3.Image = Global.easyaccount.My.Resources.Resources.open
        Me.SimpleButton3.Location = New System.Drawing.Point(503, 65)
        Me.SimpleButton3.Name = "SimpleButton3"
        Me.SimpleButton3.Size = New System.Drawing.Size(75, 28)
        Me.SimpleButton3.TabIndex = 179
        Me.SimpleButton3.Text = "Show"
        '
        'XtraTabControl1
        '
        Me.XtraTabControl1.AppearancePage.HeaderActive.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.XtraTabControl1.AppearancePage.HeaderActive.Options.UseFont = True
        Me.XtraTabControl1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.XtraTabControl1.Location = New System.Drawing.Point(2, 85)
        Me.XtraTabControl1.Name = "XtraTabControl1"
        Me.XtraTabControl1.PaintStyleName = "Skin"
        Me.XtraTabControl1.SelectedTabPage = Me.TabSummery
        Me.XtraTabControl1.Size = New System.Drawing.Size(950, 515)
        Me.XtraTabControl1.TabIndex = 181
        Me.XtraTabControl1.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.TabSummery, Me.TabLeave})
        Me.XtraTabControl1.ToolTipController = Me.ToolTipController1
        '
        'TabSummery
        '
        Me.TabSummery.Controls.Add(Me.GroupControl3)
        Me.TabSummery.Name = "TabSummery"
        Me.TabSummery.Size = New System.Drawing.Size(946, 490)
        Me.TabSummery.Text = "Salary Statement"
        '
        'GroupControl3
        '
        Me.GroupControl3.AppearanceCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.GroupControl3.AppearanceCaption.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.GroupControl3.AppearanceCaption.Options.UseFont = True
        Me.GroupControl3.AppearanceCaption.Options.UseForeColor = True
        Me.GroupControl3.Controls.Add(Me.TxtAll4)
        Me.GroupControl3.Controls.Add(Me.TxtAll3)
        Me.GroupControl3.Controls.Add(Me.TxtAll2)
        Me.GroupControl3.Controls.Add(Me.TxtAll1)
        Me.GroupControl3.Controls.Add(Me.TxtDed4)
        Me.GroupControl3.Controls.Add(Me.TxtDed3)
        Me.GroupControl3.Controls.Add(Me.TxtDed2)
        Me.GroupControl3.Controls.Add(Me.PopupContainerControl1)
        Me.GroupControl3.Controls.Add(Me.GroupControl6)
        Me.GroupControl3.Controls.Add(Me.TxtDed1)
        Me.GroupControl3.Controls.Add(Me.TxtDeposit)
        Me.GroupControl3.Controls.Add(Me.TxtDebit)
        Me.GroupControl3.Controls.Add(Me.DGVSalaryStatement)
        Me.GroupControl3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupControl3.Location = New System.Drawing.Point(0, 0)
        Me.GroupControl3.Name = "GroupControl3"
        Me.GroupControl3.Size = New System.Drawing.Size(946, 490)
        Me.GroupControl3.TabIndex = 177
        Me.GroupControl3.Text = "Salary Statement For Month of"
        '
        'TxtAll4
        '
        Me.TxtAll4.EditValue = "0.00"
        Me.TxtAll4.Location = New System.Drawing.Point(751, 86)
        Me.TxtAll4.Name = "TxtAll4"
        Me.TxtAll4.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.TxtAll4.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtAll4.Properties.Appearance.Options.UseFont = True
        Me.TxtAll4.Properties.Appearance.Options.UseForeColor = True
        Me.TxtAll4.Properties.Appearance.Options.UseTextOptions = True
        Me.TxtAll4.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.TxtAll4.Properties.Mask.BeepOnError = True
        Me.TxtAll4.Properties.Mask.EditMask = "f2"
        Me.TxtAll4.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TxtAll4.Size = New System.Drawing.Size(74, 20)
        Me.TxtAll4.TabIndex = 191
        Me.TxtAll4.Visible = False
        '
        'TxtAll3
        '
        Me.TxtAll3.EditValue = "0.00"
        Me.TxtAll3.Location = New System.Drawing.Point(671, 86)
        Me.TxtAll3.Name = "TxtAll3"
        Me.TxtAll3.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.TxtAll3.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtAll3.Properties.Appearance.Options.UseFont = True
        Me.TxtAll3.Properties.Appearance.Options.UseForeColor = True
        Me.TxtAll3.Properties.Appearance.Options.UseTextOptions = True
        Me.TxtAll3.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.TxtAll3.Properties.Mask.BeepOnError = True
        Me.TxtAll3.Properties.Mask.EditMask = "f2"
        Me.TxtAll3.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TxtAll3.Size = New System.Drawing.Size(74, 20)
        Me.TxtAll3.TabIndex = 190
        Me.TxtAll3.Visible = False
        '
        'TxtAll2
        '
        Me.TxtAll2.EditValue = "0.00"
        Me.TxtAll2.Location = New System.Drawing.Point(591, 86)
        Me.TxtAll2.Name = "TxtAll2"
        Me.TxtAll2.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.TxtAll2.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtAll2.Properties.Appearance.Options.UseFont = True
        Me.TxtAll2.Properties.Appearance.Options.UseForeColor = True
        Me.TxtAll2.Properties.Appearance.Options.UseTextOptions = True
        Me.TxtAll2.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.TxtAll2.Properties.Mask.BeepOnError = True
        Me.TxtAll2.Properties.Mask.EditMask = "f2"
        Me.TxtAll2.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TxtAll2.Size = New System.Drawing.Size(74, 20)
        Me.TxtAll2.TabIndex = 189
        Me.TxtAll2.Visible = False
        '
        'TxtAll1
        '
        Me.TxtAll1.EditValue = "0.00"
        Me.TxtAll1.Location = New System.Drawing.Point(511, 86)
        Me.TxtAll1.Name = "TxtAll1"
        Me.TxtAll1.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.TxtAll1.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtAll1.Properties.Appearance.Options.UseFont = True
        Me.TxtAll1.Properties.Appearance.Options.UseForeColor = True
        Me.TxtAll1.Properties.Appearance.Options.UseTextOptions = True
        Me.TxtAll1.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.TxtAll1.Properties.Mask.BeepOnError = True
        Me.TxtAll1.Properties.Mask.EditMask = "f2"
        Me.TxtAll1.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TxtAll1.Size = New System.Drawing.Size(74, 20)
        Me.TxtAll1.TabIndex = 188
        Me.TxtAll1.Visible = False
        '
        'TxtDed4
        '
        Me.TxtDed4.EditValue = "0.00"
        Me.TxtDed4.Location = New System.Drawing.Point(431, 86)
        Me.TxtDed4.Name = "TxtDed4"
        Me.TxtDed4.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.TxtDed4.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtDed4.Properties.Appearance.Options.UseFont = True
        Me.TxtDed4.Properties.Appearance.Options.UseForeColor = True
        Me.TxtDed4.Properties.Appearance.Options.UseTextOptions = True
        Me.TxtDed4.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.TxtDed4.Properties.Mask.BeepOnError = True
        Me.TxtDed4.Properties.Mask.EditMask = "f2"
        Me.TxtDed4.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TxtDed4.Size = New System.Drawing.Size(74, 20)
        Me.TxtDed4.TabIndex = 187
        Me.TxtDed4.Visible = False
        '
        'TxtDed3
        '
        Me.TxtDed3.EditValue = "0.00"
        Me.TxtDed3.Location = New System.Drawing.Point(351, 86)
        Me.TxtDed3.Name = "TxtDed3"
        Me.TxtDed3.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.TxtDed3.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtDed3.Properties.Appearance.Options.UseFont = True
        Me.TxtDed3.Properties.Appearance.Options.UseForeColor = True
        Me.TxtDed3.Properties.Appearance.Options.UseTextOptions = True
        Me.TxtDed3.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.TxtDed3.Properties.Mask.BeepOnError = True
        Me.TxtDed3.Properties.Mask.EditMask = "f2"
        Me.TxtDed3.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TxtDed3.Size = New System.Drawing.Size(74, 20)
        Me.TxtDed3.TabIndex = 186
        Me.TxtDed3.Visible = False
        '
        'TxtDed2
        '
        Me.TxtDed2.EditValue = "0.00"
        Me.TxtDed2.Location = New System.Drawing.Point(271, 86)
        Me.TxtDed2.Name = "TxtDed2"
        Me.TxtDed2.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.TxtDed2.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtDed2.Properties.Appearance.Options.UseFont = True
        Me.TxtDed2.Properties.Appearance.Options.UseForeColor = True
        Me.TxtDed2.Properties.Appearance.Options.UseTextOptions = True
        Me.TxtDed2.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.TxtDed2.Properties.Mask.BeepOnError = True
        Me.TxtDed2.Properties.Mask.EditMask = "f2"
        Me.TxtDed2.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TxtDed2.Size = New System.Drawing.Size(74, 20)
        Me.TxtDed2.TabIndex = 185
        Me.TxtDed2.Visible = False
        '
        'PopupContainerControl1
        '
        Me.PopupContainerControl1.Controls.Add(Me.SimpleButton5)
        Me.PopupContainerControl1.Controls.Add(Me.SimpleButton4)
        Me.PopupContainerControl1.Location = New System.Drawing.Point(613, 179)
        Me.PopupContainerControl1.Name = "PopupContainerControl1"
        Me.PopupContainerControl1.Size = New System.Drawing.Size(160, 82)
        Me.PopupContainerControl1.TabIndex = 184
        '
        'SimpleButton5
        '
        Me.SimpleButton5.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.SimpleButton5.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.SimpleButton5.Appearance.Options.UseFont = True
        Me.SimpleButton5.Appearance.Options.UseForeColor = True
        Me.SimpleButton5.Image = Global.easyaccount.My.Resources.Resources._active__print
        Me.SimpleButton5.Location = New System.Drawing.Point(13, 46)
        Me.SimpleButton5.Name = "SimpleButton5"
        Me.SimpleButton5.Size = New System.Drawing.Size(91, 28)
        Me.SimpleButton5.TabIndex = 181
        Me.SimpleButton5.Text = "Bank Slip"
        '
        'SimpleButton4
        '
        Me.SimpleButton4.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.SimpleButton4.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.SimpleButton4.Appearance.Options.UseFont = True
        Me.SimpleButton4.Appearance.Options.UseForeColor = True
        Me.SimpleButton4.Image = Global.easyaccount.My.Resources.Resources._active__print
        Me.SimpleButton4.Location = New System.Drawing.Point(13, 12)
        Me.SimpleButton4.Name = "SimpleButton4"
        Me.SimpleButton4.Size = New System.Drawing.Size(138, 28)
        Me.SimpleButton4.TabIndex = 160
        Me.SimpleButton4.Text = "Salary Statement"
        '
        'GroupControl6
        '
        Me.GroupControl6.AppearanceCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.GroupControl6.AppearanceCaption.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.GroupControl6.AppearanceCaption.Options.UseFont = True
        Me.GroupControl6.AppearanceCaption.Options.UseForeColor = True
        Me.GroupControl6.Controls.Add(Me.SimpleButton2)
        Me.GroupControl6.Controls.Add(Me.SimpleButton1)
        Me.GroupControl6.Location = New System.Drawing.Point(737, 354)
        Me.GroupControl6.Name = "GroupControl6"
        Me.GroupControl6.Size = New System.Drawing.Size(165, 79)
        Me.GroupControl6.TabIndex = 158
        Me.GroupControl6.Text = "Are You Sure to Save...??"
        Me.GroupControl6.Visible = False
        '
        'SimpleButton2
        '
        Me.SimpleButton2.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.SimpleButton2.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.SimpleButton2.Appearance.Options.UseFont = True
        Me.SimpleButton2.Appearance.Options.UseForeColor = True
        Me.SimpleButton2.Location = New System.Drawing.Point(85, 37)
        Me.SimpleButton2.Name = "SimpleButton2"
        Me.SimpleButton2.Size = New System.Drawing.Size(48, 26)
        Me.SimpleButton2.TabIndex = 1
        Me.SimpleButton2.Text = "No"
        '
        'SimpleButton1
        '
        Me.SimpleButton1.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.SimpleButton1.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.SimpleButton1.Appearance.Options.UseFont = True
        Me.SimpleButton1.Appearance.Options.UseForeColor = True
        Me.SimpleButton1.Location = New System.Drawing.Point(31, 37)
        Me.SimpleButton1.Name = "SimpleButton1"
        Me.SimpleButton1.Size = New System.Drawing.Size(48, 26)
        Me.SimpleButton1.TabIndex = 0
        Me.SimpleButton1.Text = "Yes"
        '
        'TxtDed1
        '
        Me.TxtDed1.EditValue = "0.00"
        Me.TxtDed1.Location = New System.Drawing.Point(191, 86)
        Me.TxtDed1.Name = "TxtDed1"
        Me.TxtDed1.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.TxtDed1.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtDed1.Properties.Appearance.Options.UseFont = True
        Me.TxtDed1.Properties.Appearance.Options.UseForeColor = True
        Me.TxtDed1.Properties.Appearance.Options.UseTextOptions = True
        Me.TxtDed1.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.TxtDed1.Properties.Mask.BeepOnError = True
        Me.TxtDed1.Properties.Mask.EditMask = "f2"
        Me.TxtDed1.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TxtDed1.Size = New System.Drawing.Size(74, 20)
        Me.TxtDed1.TabIndex = 4
        Me.TxtDed1.Visible = False
        '
        'TxtDeposit
        '
        Me.TxtDeposit.EditValue = "0.00"
        Me.TxtDeposit.Location = New System.Drawing.Point(111, 86)
        Me.TxtDeposit.Name = "TxtDeposit"
        Me.TxtDeposit.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.TxtDeposit.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtDeposit.Properties.Appearance.Options.UseFont = True
        Me.TxtDeposit.Properties.Appearance.Options.UseForeColor = True
        Me.TxtDeposit.Properties.Appearance.Options.UseTextOptions = True
        Me.TxtDeposit.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.TxtDeposit.Properties.Mask.BeepOnError = True
        Me.TxtDeposit.Properties.Mask.EditMask = "f2"
        Me.TxtDeposit.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TxtDeposit.Size = New System.Drawing.Size(74, 20)
        Me.TxtDeposit.TabIndex = 3
        Me.TxtDeposit.Visible = False
        '
        'TxtDebit
        '
        Me.TxtDebit.EditValue = "0.00"
        Me.TxtDebit.Location = New System.Drawing.Point(31, 86)
        Me.TxtDebit.Name = "TxtDebit"
        Me.TxtDebit.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.TxtDebit.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtDebit.Properties.Appearance.Options.UseFont = True
        Me.TxtDebit.Properties.Appearance.Options.UseForeColor = True
        Me.TxtDebit.Properties.Appearance.Options.UseTextOptions = True
        Me.TxtDebit.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.TxtDebit.Properties.Mask.BeepOnError = True
        Me.TxtDebit.Properties.Mask.EditMask = "f2"
        Me.TxtDebit.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TxtDebit.Size = New System.Drawing.Size(74, 20)
        Me.TxtDebit.TabIndex = 2
        Me.TxtDebit.Visible = False
        '
        'DGVSalaryStatement
        '
        Me.DGVSalaryStatement.AllowUserToAddRows = False
        Me.DGVSalaryStatement.AllowUserToDeleteRows = False
        Me.DGVSalaryStatement.AllowUserToResizeColumns = False
        Me.DGVSalaryStatement.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.LightSkyBlue
        Me.DGVSalaryStatement.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.DGVSalaryStatement.BackgroundColor = System.Drawing.Color.LightSkyBlue
        Me.DGVSalaryStatement.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGVSalaryStatement.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle7
        Me.DGVSalaryStatement.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVSalaryStatement.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.CompCol, Me.EmpNameCol, Me.EmpCodeCol, Me.DesignCol, Me.PresentDaysCol, Me.WeekOffCol, Me.LveResCol, Me.LveDaysCol, Me.LOPCol, Me.SalaryDaysCol, Me.BasicCol, Me.DACol, Me.HRACol, Me.TotSalaryCol, Me.LssCol, Me.GrossSalaryCol, Me.LessDebitCol, Me.LessDepositCol, Me.EPFCol, Me.ESICol, Me.OtherDedCol1, Me.OtherDedCol2, Me.OtherDedCol3, Me.OtherDedCol4, Me.OtherAllCol1, Me.OtherAllCol2, Me.OtherAllCol3, Me.OtherAllCol4, Me.NettCol, Me.EmpIDCol, Me.SlNoCol, Me.IsClearReserveCol, Me.CompIDCol})
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle20.BackColor = System.Drawing.Color.PowderBlue
        DataGridViewCellStyle20.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle20.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle20.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle20.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle20.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGVSalaryStatement.DefaultCellStyle = DataGridViewCellStyle20
        Me.DGVSalaryStatement.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGVSalaryStatement.GridColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.DGVSalaryStatement.Location = New System.Drawing.Point(2, 22)
        Me.DGVSalaryStatement.Name = "DGVSalaryStatement"
        Me.DGVSalaryStatement.ReadOnly = True
        Me.DGVSalaryStatement.Size = New System.Drawing.Size(942, 466)
        Me.DGVSalaryStatement.TabIndex = 1
        '
        'EmpNameCol
        '
        Me.EmpNameCol.FillWeight = 167.4455!
        Me.EmpNameCol.Frozen = True
        Me.EmpNameCol.HeaderText = "Emp.Name"
        Me.EmpNameCol.Name = "EmpNameCol"
        Me.EmpNameCol.ReadOnly = True
        Me.EmpNameCol.ToolTipText = "Employee Name"
        Me.EmpNameCol.Width = 125
        '
        'EmpCodeCol
        '
        Me.EmpCodeCol.Frozen = True
        Me.EmpCodeCol.HeaderText = "Emp.Code"
        Me.EmpCodeCol.Name = "EmpCodeCol"
        Me.EmpCodeCol.ReadOnly = True
        Me.EmpCodeCol.Width = 80
        '
        'DesignCol
        '
        Me.DesignCol.FillWeight = 125.1039!
        Me.DesignCol.Frozen = True
        Me.DesignCol.HeaderText = "Designation"
        Me.DesignCol.Name = "DesignCol"
        Me.DesignCol.ReadOnly = True
        Me.DesignCol.ToolTipText = "Designation"
        Me.DesignCol.Width = 85
        '
        'PresentDaysCol
        '
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.PresentDaysCol.DefaultCellStyle = DataGridViewCellStyle2
        Me.PresentDaysCol.HeaderText = "Present Days"
        Me.PresentDaysCol.Name = "PresentDaysCol"
        Me.PresentDaysCol.ReadOnly = True
        Me.PresentDaysCol.Width = 60
        '
        'WeekOffCol
        '
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.WeekOffCol.DefaultCellStyle = DataGridViewCellStyle4
        Me.WeekOffCol.HeaderText = "Week Offs"
        Me.WeekOffCol.Name = "WeekOffCol"
        Me.WeekOffCol.ReadOnly = True
        Me.WeekOffCol.Width = 60
        '
        'LveResCol
        '
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle5.Format = "N1"
        DataGridViewCellStyle5.NullValue = Nothing
        Me.LveResCol.DefaultCellStyle = DataGridViewCellStyle5
        Me.LveResCol.HeaderText = "Res Lve"
        Me.LveResCol.Name = "LveResCol"
        Me.LveResCol.ReadOnly = True
        Me.LveResCol.Width = 45
        '
        'LveDaysCol
        '
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle3.Format = "N1"
        DataGridViewCellStyle3.NullValue = Nothing
        Me.LveDaysCol.DefaultCellStyle = DataGridViewCellStyle3
        Me.LveDaysCol.HeaderText = "Leave Days"
        Me.LveDaysCol.Name = "LveDaysCol"
        Me.LveDaysCol.ReadOnly = True
        Me.LveDaysCol.Width = 45
        '
        'LOPCol
        '
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.LOPCol.DefaultCellStyle = DataGridViewCellStyle6
        Me.LOPCol.HeaderText = "Loss of Pay"
        Me.LOPCol.Name = "LOPCol"
        Me.LOPCol.ReadOnly = True
        Me.LOPCol.Width = 65
        '
        'SalaryDaysCol
        '
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.SalaryDaysCol.DefaultCellStyle = DataGridViewCellStyle8
        Me.SalaryDaysCol.HeaderText = "Salary Days"
        Me.SalaryDaysCol.Name = "SalaryDaysCol"
        Me.SalaryDaysCol.ReadOnly = True
        Me.SalaryDaysCol.Width = 45
        '
        'BasicCol
        '
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.BasicCol.DefaultCellStyle = DataGridViewCellStyle9
        Me.BasicCol.HeaderText = "Basic"
        Me.BasicCol.Name = "BasicCol"
        Me.BasicCol.ReadOnly = True
        Me.BasicCol.Width = 70
        '
        'DACol
        '
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DACol.DefaultCellStyle = DataGridViewCellStyle10
        Me.DACol.HeaderText = "DA"
        Me.DACol.Name = "DACol"
        Me.DACol.ReadOnly = True
        Me.DACol.Width = 60
        '
        'HRACol
        '
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.HRACol.DefaultCellStyle = DataGridViewCellStyle11
        Me.HRACol.HeaderText = "HRA"
        Me.HRACol.Name = "HRACol"
        Me.HRACol.ReadOnly = True
        Me.HRACol.Width = 60
        '
        'TotSalaryCol
        '
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.TotSalaryCol.DefaultCellStyle = DataGridViewCellStyle12
        Me.TotSalaryCol.HeaderText = "Total Salary"
        Me.TotSalaryCol.Name = "TotSalaryCol"
        Me.TotSalaryCol.ReadOnly = True
        Me.TotSalaryCol.Width = 80
        '
        'LssCol
        '
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.LssCol.DefaultCellStyle = DataGridViewCellStyle13
        Me.LssCol.HeaderText = "LSS"
        Me.LssCol.Name = "LssCol"
        Me.LssCol.ReadOnly = True
        Me.LssCol.Width = 70
        '
        'GrossSalaryCol
        '
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.GrossSalaryCol.DefaultCellStyle = DataGridViewCellStyle14
        Me.GrossSalaryCol.HeaderText = "Gross Salary"
        Me.GrossSalaryCol.Name = "GrossSalaryCol"
        Me.GrossSalaryCol.ReadOnly = True
        Me.GrossSalaryCol.Width = 90
        '
        'LessDebitCol
        '
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.LessDebitCol.DefaultCellStyle = DataGridViewCellStyle15
        Me.LessDebitCol.HeaderText = "Less Debit"
        Me.LessDebitCol.Name = "LessDebitCol"
        Me.LessDebitCol.ReadOnly = True
        Me.LessDebitCol.Width = 70
        '
        'LessDepositCol
        '
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.LessDepositCol.DefaultCellStyle = DataGridViewCellStyle16
        Me.LessDepositCol.HeaderText = "Less Deposit"
        Me.LessDepositCol.Name = "LessDepositCol"
        Me.LessDepositCol.ReadOnly = True
        Me.LessDepositCol.Width = 70
        '
        'EPFCol
        '
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.EPFCol.DefaultCellStyle = DataGridViewCellStyle17
        Me.EPFCol.HeaderText = "EPF"
        Me.EPFCol.Name = "EPFCol"
        Me.EPFCol.ReadOnly = True
        Me.EPFCol.Width = 55
        '
        'ESICol
        '
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.ESICol.DefaultCellStyle = DataGridViewCellStyle18
        Me.ESICol.HeaderText = "ESI"
        Me.ESICol.Name = "ESICol"
        Me.ESICol.ReadOnly = True
        Me.ESICol.Width = 55
        '
        'OtherDedCol1
        '
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.OtherDedCol1.DefaultCellStyle = DataGridViewCellStyle19
        Me.OtherDedCol1.HeaderText = "Other Ded"
        Me.OtherDedCol1.Name = "OtherDedCol"
        Me.OtherDedCol1.ReadOnly = True
        Me.OtherDedCol1.Width = 55
        '
        'OtherDedCol2
        '
        Me.OtherDedCol2.HeaderText = "Other Ded"
        Me.OtherDedCol2.Name = "OtherDedCol2"
        Me.OtherDedCol2.ReadOnly = True
        '
        'OtherDedCol3
        '
        Me.OtherDedCol3.HeaderText = "Other Ded"
        Me.OtherDedCol3.Name = "OtherDedCol3"
        Me.OtherDedCol3.ReadOnly = True
        '
        'OtherDedCol4
        '
        Me.OtherDedCol4.HeaderText = "Other Ded"
        Me.OtherDedCol4.Name = "OtherDedCol4"
        Me.OtherDedCol4.ReadOnly = True
        '
        'OtherAllCol1
        '
        Me.OtherAllCol1.HeaderText = "Other All"
        Me.OtherAllCol1.Name = "OtherAllCol1"
        Me.OtherAllCol1.ReadOnly = True
        '
        'OtherAllCol2
        '
        Me.OtherAllCol2.HeaderText = "Other All"
        Me.OtherAllCol2.Name = "OtherAllCol2"
        Me.OtherAllCol2.ReadOnly = True
        '
        'OtherAllCol3
        '
        Me.OtherAllCol3.HeaderText = "Other All"
        Me.OtherAllCol3.Name = "OtherAllCol3"
        Me.OtherAllCol3.ReadOnly = True
        '
        'OtherAllCol4
        '
        Me.OtherAllCol4.HeaderText = "Other All"
        Me.OtherAllCol4.Name = "OtherAllCol4"
        Me.OtherAllCol4.ReadOnly = True
        '
        'NettCol
        '
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.NettCol.DefaultCellStyle = DataGridViewCellStyle21
        Me.NettCol.HeaderText = "Nett Salary"
        Me.NettCol.Name = "NettCol"
        Me.NettCol.ReadOnly = True
        Me.NettCol.Width = 90
        '
        'EmpIDCol
        '
        Me.EmpIDCol.HeaderText = "EmpID"
        Me.EmpIDCol.Name = "EmpIDCol"
        Me.EmpIDCol.ReadOnly = True
        Me.EmpIDCol.Visible = False
        '
        'SlNoCol
        '
        Me.SlNoCol.HeaderText = "SlNo"
        Me.SlNoCol.Name = "SlNoCol"
        Me.SlNoCol.ReadOnly = True
        Me.SlNoCol.Visible = False
        '
        'IsClearReserveCol
        '
        Me.IsClearReserveCol.HeaderText = "IsClearReserve"
        Me.IsClearReserveCol.Name = "IsClearReserveCol"
        Me.IsClearReserveCol.ReadOnly = True
        Me.IsClearReserveCol.Visible = False
        '
        'TabLeave
        '
        Me.TabLeave.Controls.Add(Me.GroupControl5)
        Me.TabLeave.Controls.Add(Me.GroupControl2)
        Me.TabLeave.Controls.Add(Me.GroupControl4)
        Me.TabLeave.Name = "TabLeave"
        Me.TabLeave.Size = New System.Drawing.Size(946, 490)
        Me.TabLeave.Text = "Working Days Summery"
        Me.TabLeave.Tooltip = "Working Days, Non-Working Days & Attendance Not Found Date List..."
        '
        'GroupControl5
        '
        Me.GroupControl5.AppearanceCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.GroupControl5.AppearanceCaption.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.GroupControl5.AppearanceCaption.Options.UseFont = True
        Me.GroupControl5.AppearanceCaption.Options.UseForeColor = True
        Me.GroupControl5.Controls.Add(Me.DGVNonAttendace)
        Me.GroupControl5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupControl5.Location = New System.Drawing.Point(587, 0)
        Me.GroupControl5.Name = "GroupControl5"
        Me.GroupControl5.Size = New System.Drawing.Size(359, 256)
        Me.GroupControl5.TabIndex = 4
        Me.GroupControl5.Text = "Attendance Entry Not FOUND..!! (Except Sunday)"
        '
        'DGVNonAttendace
        '
        Me.DGVNonAttendace.AllowUserToAddRows = False
        Me.DGVNonAttendace.AllowUserToDeleteRows = False
        Me.DGVNonAttendace.AllowUserToResizeColumns = False
        Me.DGVNonAttendace.AllowUserToResizeRows = False
        DataGridViewCellStyle22.BackColor = System.Drawing.Color.LightSkyBlue
        Me.DGVNonAttendace.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle22
        Me.DGVNonAttendace.BackgroundColor = System.Drawing.Color.LightSkyBlue
        Me.DGVNonAttendace.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle23.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle23.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle23.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle23.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle23.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle23.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle23.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGVNonAttendace.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle23
        Me.DGVNonAttendace.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVNonAttendace.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DateCol2, Me.DayCol2})
        DataGridViewCellStyle34.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle34.BackColor = System.Drawing.Color.PowderBlue
        DataGridViewCellStyle34.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle34.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle34.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle34.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle34.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGVNonAttendace.DefaultCellStyle = DataGridViewCellStyle34
        Me.DGVNonAttendace.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGVNonAttendace.GridColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.DGVNonAttendace.Location = New System.Drawing.Point(2, 22)
        Me.DGVNonAttendace.Name = "DGVNonAttendace"
        Me.DGVNonAttendace.ReadOnly = True
        Me.DGVNonAttendace.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.DGVNonAttendace.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGVNonAttendace.Size = New System.Drawing.Size(355, 232)
        Me.DGVNonAttendace.TabIndex = 4
        '
        'DateCol2
        '
        Me.DateCol2.FillWeight = 88.89217!
        Me.DateCol2.HeaderText = "Date"
        Me.DateCol2.Name = "DateCol2"
        Me.DateCol2.ReadOnly = True
        Me.DateCol2.Width = 109
        '
        'DayCol2
        '
        Me.DayCol2.FillWeight = 95.51727!
        Me.DayCol2.HeaderText = "Day"
        Me.DayCol2.Name = "DayCol2"
        Me.DayCol2.ReadOnly = True
        Me.DayCol2.Width = 118
        '
        'GroupControl2
        '
        Me.GroupControl2.AppearanceCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.GroupControl2.AppearanceCaption.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.GroupControl2.AppearanceCaption.Options.UseFont = True
        Me.GroupControl2.AppearanceCaption.Options.UseForeColor = True
        Me.GroupControl2.Controls.Add(Me.DGVWorkDays)
        Me.GroupControl2.Dock = System.Windows.Forms.DockStyle.Left
        Me.GroupControl2.Location = New System.Drawing.Point(0, 0)
        Me.GroupControl2.Name = "GroupControl2"
        Me.GroupControl2.Size = New System.Drawing.Size(587, 256)
        Me.GroupControl2.TabIndex = 0
        Me.GroupControl2.Text = "Working Days Summery For"
        '
        'DGVWorkDays
        '
        Me.DGVWorkDays.AllowUserToAddRows = False
        Me.DGVWorkDays.AllowUserToDeleteRows = False
        Me.DGVWorkDays.AllowUserToResizeColumns = False
        Me.DGVWorkDays.AllowUserToResizeRows = False
        DataGridViewCellStyle24.BackColor = System.Drawing.Color.LightSkyBlue
        Me.DGVWorkDays.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle24
        Me.DGVWorkDays.BackgroundColor = System.Drawing.Color.LightSkyBlue
        Me.DGVWorkDays.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle25.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle25.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle25.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle25.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle25.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle25.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle25.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGVWorkDays.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle25
        Me.DGVWorkDays.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVWorkDays.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DateCol1, Me.DayCol1, Me.FullDayCol})
        DataGridViewCellStyle27.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle27.BackColor = System.Drawing.Color.PowderBlue
        DataGridViewCellStyle27.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle27.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle27.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle27.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle27.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGVWorkDays.DefaultCellStyle = DataGridViewCellStyle27
        Me.DGVWorkDays.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGVWorkDays.GridColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.DGVWorkDays.Location = New System.Drawing.Point(2, 22)
        Me.DGVWorkDays.Name = "DGVWorkDays"
        Me.DGVWorkDays.ReadOnly = True
        Me.DGVWorkDays.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.DGVWorkDays.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGVWorkDays.Size = New System.Drawing.Size(583, 232)
        Me.DGVWorkDays.TabIndex = 3
        '
        'DateCol1
        '
        Me.DateCol1.FillWeight = 88.89217!
        Me.DateCol1.HeaderText = "Date"
        Me.DateCol1.Name = "DateCol1"
        Me.DateCol1.ReadOnly = True
        Me.DateCol1.Width = 109
        '
        'DayCol1
        '
        Me.DayCol1.FillWeight = 95.51727!
        Me.DayCol1.HeaderText = "Day"
        Me.DayCol1.Name = "DayCol1"
        Me.DayCol1.ReadOnly = True
        Me.DayCol1.Width = 118
        '
        'FullDayCol
        '
        Me.FullDayCol.HeaderText = "Full/Half Day"
        Me.FullDayCol.Name = "FullDayCol"
        Me.FullDayCol.ReadOnly = True
        Me.FullDayCol.Width = 150
        '
        'GroupControl4
        '
        Me.GroupControl4.AppearanceCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.GroupControl4.AppearanceCaption.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.GroupControl4.AppearanceCaption.Options.UseFont = True
        Me.GroupControl4.AppearanceCaption.Options.UseForeColor = True
        Me.GroupControl4.Controls.Add(Me.DGVNonWorkDays)
        Me.GroupControl4.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.GroupControl4.Location = New System.Drawing.Point(0, 256)
        Me.GroupControl4.Name = "GroupControl4"
        Me.GroupControl4.Size = New System.Drawing.Size(946, 234)
        Me.GroupControl4.TabIndex = 1
        Me.GroupControl4.Text = "Non-Working Days Summery For"
        '
        'DGVNonWorkDays
        '
        Me.DGVNonWorkDays.AllowUserToAddRows = False
        Me.DGVNonWorkDays.AllowUserToDeleteRows = False
        Me.DGVNonWorkDays.AllowUserToResizeColumns = False
        Me.DGVNonWorkDays.AllowUserToResizeRows = False
        DataGridViewCellStyle28.BackColor = System.Drawing.Color.LightSkyBlue
        Me.DGVNonWorkDays.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle28
        Me.DGVNonWorkDays.BackgroundColor = System.Drawing.Color.LightSkyBlue
        Me.DGVNonWorkDays.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle29.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle29.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle29.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle29.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle29.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle29.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle29.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGVNonWorkDays.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle29
        Me.DGVNonWorkDays.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVNonWorkDays.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DateCol, Me.DayCol, Me.HolidayNameCol, Me.IsPaidCol, Me.HoliTypeCol, Me.ReasonCol})
        DataGridViewCellStyle30.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle30.BackColor = System.Drawing.Color.PowderBlue
        DataGridViewCellStyle30.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle30.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle30.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle30.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle30.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGVNonWorkDays.DefaultCellStyle = DataGridViewCellStyle30
        Me.DGVNonWorkDays.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGVNonWorkDays.GridColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.DGVNonWorkDays.Location = New System.Drawing.Point(2, 22)
        Me.DGVNonWorkDays.Name = "DGVNonWorkDays"
        Me.DGVNonWorkDays.ReadOnly = True
        Me.DGVNonWorkDays.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.DGVNonWorkDays.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGVNonWorkDays.Size = New System.Drawing.Size(942, 210)
        Me.DGVNonWorkDays.TabIndex = 2
        '
        'DateCol
        '
        Me.DateCol.FillWeight = 88.89217!
        Me.DateCol.HeaderText = "Date"
        Me.DateCol.Name = "DateCol"
        Me.DateCol.ReadOnly = True
        Me.DateCol.Width = 109
        '
        'DayCol
        '
        Me.DayCol.FillWeight = 95.51727!
        Me.DayCol.HeaderText = "Day"
        Me.DayCol.Name = "DayCol"
        Me.DayCol.ReadOnly = True
        Me.DayCol.Width = 118
        '
        'HolidayNameCol
        '
        Me.HolidayNameCol.FillWeight = 101.372!
        Me.HolidayNameCol.HeaderText = "Holiday Name"
        Me.HolidayNameCol.Name = "HolidayNameCol"
        Me.HolidayNameCol.ReadOnly = True
        Me.HolidayNameCol.Width = 124
        '
        'IsPaidCol
        '
        Me.IsPaidCol.FillWeight = 106.546!
        Me.IsPaidCol.HeaderText = "Is Paid"
        Me.IsPaidCol.Name = "IsPaidCol"
        Me.IsPaidCol.ReadOnly = True
        Me.IsPaidCol.Width = 131
        '
        'HoliTypeCol
        '
        Me.HoliTypeCol.FillWeight = 111.1183!
        Me.HoliTypeCol.HeaderText = "Holiday For"
        Me.HoliTypeCol.Name = "HoliTypeCol"
        Me.HoliTypeCol.ReadOnly = True
        Me.HoliTypeCol.Width = 137
        '
        'ReasonCol
        '
        Me.ReasonCol.FillWeight = 115.159!
        Me.ReasonCol.HeaderText = "Reason"
        Me.ReasonCol.Name = "ReasonCol"
        Me.ReasonCol.ReadOnly = True
        Me.ReasonCol.Width = 141
        '
        'ToolTipController1
        '
        Me.ToolTipController1.AppearanceTitle.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ToolTipController1.AppearanceTitle.Options.UseForeColor = True
        Me.ToolTipController1.Rounded = True
        Me.ToolTipController1.ShowBeak = True
        Me.ToolTipController1.ToolTipType = DevExpress.Utils.ToolTipType.SuperTip
        '
        'DateEdit1
        '
        Me.DateEdit1.EditValue = New Date(2008, 11, 22, 0, 0, 0, 0)
        Me.DateEdit1.Location = New System.Drawing.Point(131, 27)
        Me.DateEdit1.Name = "DateEdit1"
        Me.DateEdit1.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[False]
        Me.DateEdit1.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.DateEdit1.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.DateEdit1.Properties.Appearance.Options.UseFont = True
        Me.DateEdit1.Properties.Appearance.Options.UseForeColor = True
        Me.DateEdit1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.DateEdit1.Properties.DisplayFormat.FormatString = "y"
        Me.DateEdit1.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.DateEdit1.Properties.Mask.BeepOnError = True
        Me.DateEdit1.Properties.Mask.EditMask = "y"
        Me.DateEdit1.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.DateEdit1.Properties.ValidateOnEnterKey = True
        Me.DateEdit1.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.DateEdit1.Size = New System.Drawing.Size(143, 20)
        Me.DateEdit1.TabIndex = 176
        '
        'DefaultLookAndFeel1
        '
        Me.DefaultLookAndFeel1.LookAndFeel.SkinName = "Money Twins"
        '
        'PopupContainerEdit1
        '
        Me.PopupContainerEdit1.EditValue = "Print Statement"
        Me.PopupContainerEdit1.Enabled = False
        Me.PopupContainerEdit1.Location = New System.Drawing.Point(467, 27)
        Me.PopupContainerEdit1.Name = "PopupContainerEdit1"
        Me.PopupContainerEdit1.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.PopupContainerEdit1.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.PopupContainerEdit1.Properties.Appearance.Options.UseFont = True
        Me.PopupContainerEdit1.Properties.Appearance.Options.UseForeColor = True
        Me.PopupContainerEdit1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.PopupContainerEdit1.Properties.CloseOnLostFocus = False
        Me.PopupContainerEdit1.Properties.CloseOnOuterMouseClick = False
        Me.PopupContainerEdit1.Properties.PopupControl = Me.PopupContainerControl1
        Me.PopupContainerEdit1.Size = New System.Drawing.Size(113, 20)
        Me.PopupContainerEdit1.TabIndex = 183
        '
        'SalStatementTableAdapter1
        '
        Me.SalStatementTableAdapter1.ClearBeforeFill = True
        '
        'ProgressBarControl1
        '
        Me.ProgressBarControl1.Location = New System.Drawing.Point(2, 655)
        Me.ProgressBarControl1.Name = "ProgressBarControl1"
        Me.ProgressBarControl1.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ProgressBarControl1.Properties.EndColor = System.Drawing.Color.PaleTurquoise
        Me.ProgressBarControl1.Properties.ShowTitle = True
        Me.ProgressBarControl1.Properties.StartColor = System.Drawing.Color.DarkTurquoise
        Me.ProgressBarControl1.Size = New System.Drawing.Size(379, 16)
        Me.ProgressBarControl1.TabIndex = 184
        Me.ProgressBarControl1.Visible = False
        '
        'Appearance
        '
        Me.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Appearance.Options.UseFont = True
        '
        'SalaryStmnt
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(954, 673)
        Me.Controls.Add(Me.ProgressBarControl1)
        Me.Controls.Add(Me.DateEdit1)
        Me.Controls.Add(Me.PopupContainerEdit1)
        Me.Controls.Add(Me.GroupControl1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HelpButton = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MaximizeBox = False
        Me.Name = "SalaryStmnt"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Monthly Salary Statement"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        CType(Me.RadioGroup2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabControl1.ResumeLayout(False)
        Me.TabSummery.ResumeLayout(False)
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl3.ResumeLayout(False)
        CType(Me.TxtAll4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtAll3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtAll2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtAll1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtDed4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtDed3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtDed2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PopupContainerControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PopupContainerControl1.ResumeLayout(False)
        CType(Me.GroupControl6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl6.ResumeLayout(False)
        CType(Me.TxtDed1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtDeposit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtDebit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGVSalaryStatement, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabLeave.ResumeLayout(False)
        CType(Me.GroupControl5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl5.ResumeLayout(False)
        CType(Me.DGVNonAttendace, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl2.ResumeLayout(False)
        CType(Me.DGVWorkDays, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl4.ResumeLayout(False)
        CType(Me.DGVNonWorkDays, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DateEdit1.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DateEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PopupContainerEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ProgressBarControl1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
