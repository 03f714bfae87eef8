<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AttendSummery
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso Not components Is Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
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
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AttendSummery))
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.RefreshToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator
        Me.PrintToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl
        Me.ComboBoxEdit2 = New DevExpress.XtraEditors.ComboBoxEdit
        Me.RadioGroup1 = New DevExpress.XtraEditors.RadioGroup
        Me.DateEdit1 = New DevExpress.XtraEditors.DateEdit
        Me.SimpleButton3 = New DevExpress.XtraEditors.SimpleButton
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl
        Me.XtraTabControl1 = New DevExpress.XtraTab.XtraTabControl
        Me.TabSummery = New DevExpress.XtraTab.XtraTabPage
        Me.GroupControl3 = New DevExpress.XtraEditors.GroupControl
        Me.DGVDayAttendance = New System.Windows.Forms.DataGridView
        Me.CompCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.EmpNameCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.EmpCodeCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DesignCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PDCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ALCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.LDCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ADCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.WHCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.HOCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PaidSundayCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.WDCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TotSalDaysCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.SlNoCol = New System.Windows.Forms.DataGridViewTextBoxColumn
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
        Me.DefaultLookAndFeel1 = New DevExpress.LookAndFeel.DefaultLookAndFeel(Me.components)
        Me.ProgressBarControl1 = New DevExpress.XtraEditors.ProgressBarControl
        Me.ToolStrip1.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.ComboBoxEdit2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadioGroup1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DateEdit1.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DateEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabControl1.SuspendLayout()
        Me.TabSummery.SuspendLayout()
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl3.SuspendLayout()
        CType(Me.DGVDayAttendance, System.ComponentModel.ISupportInitialize).BeginInit()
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
        CType(Me.ProgressBarControl1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Timer1
        '
        Me.Timer1.Interval = 500
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton1, Me.ToolStripSeparator1, Me.ToolStripButton2, Me.ToolStripSeparator2, Me.ToolStripButton3})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 24)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(974, 25)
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
        'ToolStripButton2
        '
        Me.ToolStripButton2.Image = Global.easyaccount.My.Resources.Resources._004_spreadsheet_document
        Me.ToolStripButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Size = New System.Drawing.Size(49, 22)
        Me.ToolStripButton2.Text = "Print"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButton3
        '
        Me.ToolStripButton3.Image = Global.easyaccount.My.Resources.Resources._exit
        Me.ToolStripButton3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton3.Name = "ToolStripButton3"
        Me.ToolStripButton3.Size = New System.Drawing.Size(45, 22)
        Me.ToolStripButton3.Text = "E&xit"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 606)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Padding = New System.Windows.Forms.Padding(1, 0, 16, 0)
        Me.StatusStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.ManagerRenderMode
        Me.StatusStrip1.Size = New System.Drawing.Size(974, 22)
        Me.StatusStrip1.TabIndex = 1
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Padding = New System.Windows.Forms.Padding(7, 2, 0, 2)
        Me.MenuStrip1.Size = New System.Drawing.Size(974, 24)
        Me.MenuStrip1.TabIndex = 2
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RefreshToolStripMenuItem, Me.ToolStripMenuItem1, Me.PrintToolStripMenuItem, Me.ToolStripMenuItem2, Me.ExitToolStripMenuItem})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(35, 20)
        Me.FileToolStripMenuItem.Text = "&File"
        '
        'RefreshToolStripMenuItem
        '
        Me.RefreshToolStripMenuItem.Image = Global.easyaccount.My.Resources.Resources.Refresh
        Me.RefreshToolStripMenuItem.Name = "RefreshToolStripMenuItem"
        Me.RefreshToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        Me.RefreshToolStripMenuItem.Size = New System.Drawing.Size(151, 22)
        Me.RefreshToolStripMenuItem.Text = "Refresh"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(148, 6)
        '
        'PrintToolStripMenuItem
        '
        Me.PrintToolStripMenuItem.Image = Global.easyaccount.My.Resources.Resources._004_spreadsheet_document
        Me.PrintToolStripMenuItem.Name = "PrintToolStripMenuItem"
        Me.PrintToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.P), System.Windows.Forms.Keys)
        Me.PrintToolStripMenuItem.Size = New System.Drawing.Size(151, 22)
        Me.PrintToolStripMenuItem.Text = "Print"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(148, 6)
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Image = Global.easyaccount.My.Resources.Resources._exit
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.X), System.Windows.Forms.Keys)
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(151, 22)
        Me.ExitToolStripMenuItem.Text = "E&xit"
        '
        'GroupControl1
        '
        Me.GroupControl1.Controls.Add(Me.ComboBoxEdit2)
        Me.GroupControl1.Controls.Add(Me.RadioGroup1)
        Me.GroupControl1.Controls.Add(Me.DateEdit1)
        Me.GroupControl1.Controls.Add(Me.SimpleButton3)
        Me.GroupControl1.Controls.Add(Me.LabelControl7)
        Me.GroupControl1.Controls.Add(Me.XtraTabControl1)
        Me.GroupControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupControl1.Location = New System.Drawing.Point(0, 49)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(974, 557)
        Me.GroupControl1.TabIndex = 0
        '
        'ComboBoxEdit2
        '
        Me.ComboBoxEdit2.EditValue = ""
        Me.ComboBoxEdit2.Location = New System.Drawing.Point(520, 51)
        Me.ComboBoxEdit2.Name = "ComboBoxEdit2"
        Me.ComboBoxEdit2.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.ComboBoxEdit2.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ComboBoxEdit2.Properties.Appearance.Options.UseFont = True
        Me.ComboBoxEdit2.Properties.Appearance.Options.UseForeColor = True
        Me.ComboBoxEdit2.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit2.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.ComboBoxEdit2.Size = New System.Drawing.Size(184, 20)
        Me.ComboBoxEdit2.TabIndex = 2
        '
        'RadioGroup1
        '
        Me.RadioGroup1.Location = New System.Drawing.Point(344, 24)
        Me.RadioGroup1.Name = "RadioGroup1"
        Me.RadioGroup1.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.RadioGroup1.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.RadioGroup1.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.RadioGroup1.Properties.Appearance.Options.UseBackColor = True
        Me.RadioGroup1.Properties.Appearance.Options.UseFont = True
        Me.RadioGroup1.Properties.Appearance.Options.UseForeColor = True
        Me.RadioGroup1.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.RadioGroup1.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "All Designations"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Particular Designation Only")})
        Me.RadioGroup1.Size = New System.Drawing.Size(253, 50)
        Me.RadioGroup1.TabIndex = 1
        '
        'DateEdit1
        '
        Me.DateEdit1.EditValue = New Date(2008, 11, 22, 0, 0, 0, 0)
        Me.DateEdit1.Location = New System.Drawing.Point(210, 26)
        Me.DateEdit1.Name = "DateEdit1"
        CType(Me.DateEdit1.Properties, DevExpress.XtraEditors.Repository.RepositoryItemTextEdit).AllowNullInput = DevExpress.Utils.DefaultBoolean.[False]
        Me.DateEdit1.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.DateEdit1.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.DateEdit1.Properties.Appearance.Options.UseFont = True
        Me.DateEdit1.Properties.Appearance.Options.UseForeColor = True
        Me.DateEdit1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.DateEdit1.Properties.DisplayFormat.FormatString = "y"
        Me.DateEdit1.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        CType(Me.DateEdit1.Properties, DevExpress.XtraEditors.Repository.RepositoryItemTextEdit).Mask.BeepOnError = True
        CType(Me.DateEdit1.Properties, DevExpress.XtraEditors.Repository.RepositoryItemTextEdit).Mask.EditMask = "y"
        CType(Me.DateEdit1.Properties, DevExpress.XtraEditors.Repository.RepositoryItemTextEdit).Mask.UseMaskAsDisplayFormat = True
        CType(Me.DateEdit1.Properties, DevExpress.XtraEditors.Repository.RepositoryItemTextEdit).ValidateOnEnterKey = True
        CType(Me.DateEdit1.Properties.VistaTimeProperties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.DateEdit1.Size = New System.Drawing.Size(128, 20)
        Me.DateEdit1.TabIndex = 0
        '
        'SimpleButton3
        '
        Me.SimpleButton3.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.SimpleButton3.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.SimpleButton3.Appearance.Options.UseFont = True
        Me.SimpleButton3.Appearance.Options.UseForeColor = True
        Me.SimpleButton3.Image = Global.easyaccount.My.Resources.Resources.open
        Me.SimpleButton3.Location = New System.Drawing.Point(710, 43)
        Me.SimpleButton3.Name = "SimpleButton3"
        Me.SimpleButton3.Size = New System.Drawing.Size(79, 28)
        Me.SimpleButton3.TabIndex = 3
        Me.SimpleButton3.Text = "Show"
        '
        'LabelControl7
        '
        Me.LabelControl7.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl7.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LabelControl7.Appearance.Options.UseFont = True
        Me.LabelControl7.Appearance.Options.UseForeColor = True
        Me.LabelControl7.Location = New System.Drawing.Point(168, 29)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(36, 13)
        Me.LabelControl7.TabIndex = 175
        Me.LabelControl7.Text = "Month"
        '
        'XtraTabControl1
        '
        Me.XtraTabControl1.AppearancePage.HeaderActive.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.XtraTabControl1.AppearancePage.HeaderActive.Options.UseFont = True
        Me.XtraTabControl1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.XtraTabControl1.Location = New System.Drawing.Point(2, 56)
        Me.XtraTabControl1.Name = "XtraTabControl1"
        Me.XtraTabControl1.SelectedTabPage = Me.TabSummery
        Me.XtraTabControl1.Size = New System.Drawing.Size(970, 499)
        Me.XtraTabControl1.TabIndex = 178
        Me.XtraTabControl1.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.TabSummery, Me.TabLeave})
        '
        'TabSummery
        '
        Me.TabSummery.Controls.Add(Me.GroupControl3)
        Me.TabSummery.Name = "TabSummery"
        Me.TabSummery.Size = New System.Drawing.Size(966, 474)
        Me.TabSummery.Text = "Attendance Summery"
        '
        'GroupControl3
        '
        Me.GroupControl3.AppearanceCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.GroupControl3.AppearanceCaption.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.GroupControl3.AppearanceCaption.Options.UseFont = True
        Me.GroupControl3.AppearanceCaption.Options.UseForeColor = True
        Me.GroupControl3.Controls.Add(Me.DGVDayAttendance)
        Me.GroupControl3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupControl3.Location = New System.Drawing.Point(0, 0)
        Me.GroupControl3.Name = "GroupControl3"
        Me.GroupControl3.Size = New System.Drawing.Size(966, 474)
        Me.GroupControl3.TabIndex = 177
        Me.GroupControl3.Text = "Attendance Summery For"
        '
        'DGVDayAttendance
        '
        Me.DGVDayAttendance.AllowUserToAddRows = False
        Me.DGVDayAttendance.AllowUserToDeleteRows = False
        Me.DGVDayAttendance.AllowUserToResizeColumns = False
        Me.DGVDayAttendance.AllowUserToResizeRows = False
        DataGridViewCellStyle8.BackColor = System.Drawing.Color.LightSkyBlue
        Me.DGVDayAttendance.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle8
        Me.DGVDayAttendance.BackgroundColor = System.Drawing.Color.LightSkyBlue
        Me.DGVDayAttendance.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGVDayAttendance.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DGVDayAttendance.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVDayAttendance.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.CompCol, Me.EmpNameCol, Me.EmpCodeCol, Me.DesignCol, Me.PDCol, Me.ALCol, Me.LDCol, Me.ADCol, Me.WHCol, Me.HOCol, Me.PaidSundayCol, Me.WDCol, Me.TotSalDaysCol, Me.SlNoCol})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.PowderBlue
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGVDayAttendance.DefaultCellStyle = DataGridViewCellStyle2
        Me.DGVDayAttendance.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGVDayAttendance.GridColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.DGVDayAttendance.Location = New System.Drawing.Point(2, 22)
        Me.DGVDayAttendance.Name = "DGVDayAttendance"
        Me.DGVDayAttendance.ReadOnly = True
        Me.DGVDayAttendance.RowHeadersVisible = False
        Me.DGVDayAttendance.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGVDayAttendance.Size = New System.Drawing.Size(962, 450)
        Me.DGVDayAttendance.TabIndex = 1
        '
        'CompCol
        '
        Me.CompCol.FillWeight = 127.907!
        Me.CompCol.HeaderText = "Company"
        Me.CompCol.Name = "CompCol"
        Me.CompCol.ReadOnly = True
        Me.CompCol.ToolTipText = "Company"
        '
        'EmpNameCol
        '
        Me.EmpNameCol.FillWeight = 167.4455!
        Me.EmpNameCol.HeaderText = "Emp.Name"
        Me.EmpNameCol.Name = "EmpNameCol"
        Me.EmpNameCol.ReadOnly = True
        Me.EmpNameCol.ToolTipText = "Employee Name"
        Me.EmpNameCol.Width = 131
        '
        'EmpCodeCol
        '
        Me.EmpCodeCol.HeaderText = "Emp Code"
        Me.EmpCodeCol.Name = "EmpCodeCol"
        Me.EmpCodeCol.ReadOnly = True
        '
        'DesignCol
        '
        Me.DesignCol.FillWeight = 125.1039!
        Me.DesignCol.HeaderText = "Designation"
        Me.DesignCol.Name = "DesignCol"
        Me.DesignCol.ReadOnly = True
        Me.DesignCol.ToolTipText = "Designation"
        Me.DesignCol.Width = 85
        '
        'PDCol
        '
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.PDCol.DefaultCellStyle = DataGridViewCellStyle3
        Me.PDCol.FillWeight = 63.16354!
        Me.PDCol.HeaderText = "Pr.Days"
        Me.PDCol.Name = "PDCol"
        Me.PDCol.ReadOnly = True
        Me.PDCol.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.PDCol.ToolTipText = "Total Present Days"
        Me.PDCol.Width = 60
        '
        'ALCol
        '
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.ALCol.DefaultCellStyle = DataGridViewCellStyle4
        Me.ALCol.FillWeight = 67.37631!
        Me.ALCol.HeaderText = "Rsr.Lvs"
        Me.ALCol.Name = "ALCol"
        Me.ALCol.ReadOnly = True
        Me.ALCol.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ALCol.ToolTipText = "Reserve Leave Days"
        Me.ALCol.Width = 53
        '
        'LDCol
        '
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.LDCol.DefaultCellStyle = DataGridViewCellStyle7
        Me.LDCol.FillWeight = 89.10204!
        Me.LDCol.HeaderText = "Lv.Days"
        Me.LDCol.Name = "LDCol"
        Me.LDCol.ReadOnly = True
        Me.LDCol.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.LDCol.ToolTipText = "Taken Leave Days"
        Me.LDCol.Width = 69
        '
        'ADCol
        '
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.ADCol.DefaultCellStyle = DataGridViewCellStyle5
        Me.ADCol.FillWeight = 85.61297!
        Me.ADCol.HeaderText = "Ab.Days"
        Me.ADCol.Name = "ADCol"
        Me.ADCol.ReadOnly = True
        Me.ADCol.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ADCol.ToolTipText = "Total Absent Days"
        Me.ADCol.Width = 67
        '
        'WHCol
        '
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.WHCol.DefaultCellStyle = DataGridViewCellStyle6
        Me.WHCol.FillWeight = 76.95643!
        Me.WHCol.HeaderText = "Paid.HoD"
        Me.WHCol.Name = "WHCol"
        Me.WHCol.ReadOnly = True
        Me.WHCol.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.WHCol.ToolTipText = "Total Paid Holidays"
        Me.WHCol.Width = 61
        '
        'HOCol
        '
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.HOCol.DefaultCellStyle = DataGridViewCellStyle9
        Me.HOCol.FillWeight = 96.44071!
        Me.HOCol.HeaderText = "NonPaidHDays"
        Me.HOCol.Name = "HOCol"
        Me.HOCol.ReadOnly = True
        Me.HOCol.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.HOCol.ToolTipText = "Total Non-Paid Holidays"
        Me.HOCol.Width = 90
        '
        'PaidSundayCol
        '
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.PaidSundayCol.DefaultCellStyle = DataGridViewCellStyle16
        Me.PaidSundayCol.HeaderText = "Paid.SunD"
        Me.PaidSundayCol.Name = "PaidSundayCol"
        Me.PaidSundayCol.ReadOnly = True
        Me.PaidSundayCol.Width = 65
        '
        'WDCol
        '
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.WDCol.DefaultCellStyle = DataGridViewCellStyle10
        Me.WDCol.FillWeight = 99.17436!
        Me.WDCol.HeaderText = "Tot.WrDays"
        Me.WDCol.Name = "WDCol"
        Me.WDCol.ReadOnly = True
        Me.WDCol.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.WDCol.ToolTipText = "Total Working Days"
        Me.WDCol.Width = 77
        '
        'TotSalDaysCol
        '
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.TotSalDaysCol.DefaultCellStyle = DataGridViewCellStyle11
        Me.TotSalDaysCol.FillWeight = 101.7173!
        Me.TotSalDaysCol.HeaderText = "Tot.Sal.Days"
        Me.TotSalDaysCol.Name = "TotSalDaysCol"
        Me.TotSalDaysCol.ReadOnly = True
        Me.TotSalDaysCol.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.TotSalDaysCol.ToolTipText = "Total Salary Paid Days"
        Me.TotSalDaysCol.Width = 83
        '
        'SlNoCol
        '
        Me.SlNoCol.HeaderText = "SlNo"
        Me.SlNoCol.Name = "SlNoCol"
        Me.SlNoCol.ReadOnly = True
        Me.SlNoCol.Visible = False
        '
        'TabLeave
        '
        Me.TabLeave.Controls.Add(Me.GroupControl5)
        Me.TabLeave.Controls.Add(Me.GroupControl2)
        Me.TabLeave.Controls.Add(Me.GroupControl4)
        Me.TabLeave.Name = "TabLeave"
        Me.TabLeave.Size = New System.Drawing.Size(966, 474)
        Me.TabLeave.Text = "Working Days Summery"
        '
        'GroupControl5
        '
        Me.GroupControl5.AppearanceCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.GroupControl5.AppearanceCaption.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.GroupControl5.AppearanceCaption.Options.UseFont = True
        Me.GroupControl5.AppearanceCaption.Options.UseForeColor = True
        Me.GroupControl5.Controls.Add(Me.DGVNonAttendace)
        Me.GroupControl5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupControl5.Location = New System.Drawing.Point(503, 0)
        Me.GroupControl5.Name = "GroupControl5"
        Me.GroupControl5.Size = New System.Drawing.Size(463, 240)
        Me.GroupControl5.TabIndex = 4
        Me.GroupControl5.Text = "Attendance Entry Not FOUND..!! (Except Sunday)"
        '
        'DGVNonAttendace
        '
        Me.DGVNonAttendace.AllowUserToAddRows = False
        Me.DGVNonAttendace.AllowUserToDeleteRows = False
        Me.DGVNonAttendace.AllowUserToResizeColumns = False
        Me.DGVNonAttendace.AllowUserToResizeRows = False
        DataGridViewCellStyle12.BackColor = System.Drawing.Color.LightSkyBlue
        Me.DGVNonAttendace.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle12
        Me.DGVNonAttendace.BackgroundColor = System.Drawing.Color.LightSkyBlue
        Me.DGVNonAttendace.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle13.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle13.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle13.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle13.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle13.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle13.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGVNonAttendace.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle13
        Me.DGVNonAttendace.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVNonAttendace.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DateCol2, Me.DayCol2})
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle14.BackColor = System.Drawing.Color.PowderBlue
        DataGridViewCellStyle14.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle14.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle14.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle14.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle14.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGVNonAttendace.DefaultCellStyle = DataGridViewCellStyle14
        Me.DGVNonAttendace.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGVNonAttendace.GridColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.DGVNonAttendace.Location = New System.Drawing.Point(2, 22)
        Me.DGVNonAttendace.Name = "DGVNonAttendace"
        Me.DGVNonAttendace.ReadOnly = True
        Me.DGVNonAttendace.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.DGVNonAttendace.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGVNonAttendace.Size = New System.Drawing.Size(459, 216)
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
        Me.GroupControl2.Size = New System.Drawing.Size(503, 240)
        Me.GroupControl2.TabIndex = 0
        Me.GroupControl2.Text = "Working Days Summery For"
        '
        'DGVWorkDays
        '
        Me.DGVWorkDays.AllowUserToAddRows = False
        Me.DGVWorkDays.AllowUserToDeleteRows = False
        Me.DGVWorkDays.AllowUserToResizeColumns = False
        Me.DGVWorkDays.AllowUserToResizeRows = False
        DataGridViewCellStyle15.BackColor = System.Drawing.Color.LightSkyBlue
        Me.DGVWorkDays.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle15
        Me.DGVWorkDays.BackgroundColor = System.Drawing.Color.LightSkyBlue
        Me.DGVWorkDays.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle17.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle17.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle17.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle17.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle17.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle17.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGVWorkDays.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle17
        Me.DGVWorkDays.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVWorkDays.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DateCol1, Me.DayCol1, Me.FullDayCol})
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle18.BackColor = System.Drawing.Color.PowderBlue
        DataGridViewCellStyle18.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle18.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle18.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle18.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle18.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGVWorkDays.DefaultCellStyle = DataGridViewCellStyle18
        Me.DGVWorkDays.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGVWorkDays.GridColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.DGVWorkDays.Location = New System.Drawing.Point(2, 22)
        Me.DGVWorkDays.Name = "DGVWorkDays"
        Me.DGVWorkDays.ReadOnly = True
        Me.DGVWorkDays.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.DGVWorkDays.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGVWorkDays.Size = New System.Drawing.Size(499, 216)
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
        Me.GroupControl4.Location = New System.Drawing.Point(0, 240)
        Me.GroupControl4.Name = "GroupControl4"
        Me.GroupControl4.Size = New System.Drawing.Size(966, 234)
        Me.GroupControl4.TabIndex = 1
        Me.GroupControl4.Text = "Non-Working Days Summery For"
        '
        'DGVNonWorkDays
        '
        Me.DGVNonWorkDays.AllowUserToAddRows = False
        Me.DGVNonWorkDays.AllowUserToDeleteRows = False
        Me.DGVNonWorkDays.AllowUserToResizeColumns = False
        Me.DGVNonWorkDays.AllowUserToResizeRows = False
        DataGridViewCellStyle19.BackColor = System.Drawing.Color.LightSkyBlue
        Me.DGVNonWorkDays.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle19
        Me.DGVNonWorkDays.BackgroundColor = System.Drawing.Color.LightSkyBlue
        Me.DGVNonWorkDays.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle20.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle20.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle20.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle20.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle20.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle20.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGVNonWorkDays.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle20
        Me.DGVNonWorkDays.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVNonWorkDays.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DateCol, Me.DayCol, Me.HolidayNameCol, Me.IsPaidCol, Me.HoliTypeCol, Me.ReasonCol})
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle21.BackColor = System.Drawing.Color.PowderBlue
        DataGridViewCellStyle21.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle21.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle21.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle21.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle21.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGVNonWorkDays.DefaultCellStyle = DataGridViewCellStyle21
        Me.DGVNonWorkDays.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGVNonWorkDays.GridColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.DGVNonWorkDays.Location = New System.Drawing.Point(2, 22)
        Me.DGVNonWorkDays.Name = "DGVNonWorkDays"
        Me.DGVNonWorkDays.ReadOnly = True
        Me.DGVNonWorkDays.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.DGVNonWorkDays.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGVNonWorkDays.Size = New System.Drawing.Size(962, 210)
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
        'DefaultLookAndFeel1
        '
        Me.DefaultLookAndFeel1.LookAndFeel.SkinName = "Money Twins"
        '
        'ProgressBarControl1
        '
        Me.ProgressBarControl1.Location = New System.Drawing.Point(2, 610)
        Me.ProgressBarControl1.Name = "ProgressBarControl1"
        Me.ProgressBarControl1.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ProgressBarControl1.Properties.ShowTitle = True
        Me.ProgressBarControl1.Size = New System.Drawing.Size(361, 15)
        Me.ProgressBarControl1.TabIndex = 2
        Me.ProgressBarControl1.Visible = False
        '
        'AttendSummery
        '
        Me.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(974, 628)
        Me.Controls.Add(Me.ProgressBarControl1)
        Me.Controls.Add(Me.GroupControl1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HelpButton = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MaximizeBox = False
        Me.Name = "AttendSummery"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Attendance Summery"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        Me.GroupControl1.PerformLayout()
        CType(Me.ComboBoxEdit2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadioGroup1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DateEdit1.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DateEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabControl1.ResumeLayout(False)
        Me.TabSummery.ResumeLayout(False)
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl3.ResumeLayout(False)
        CType(Me.DGVDayAttendance, System.ComponentModel.ISupportInitialize).EndInit()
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
        CType(Me.ProgressBarControl1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents SimpleButton3 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl7 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents DateEdit1 As DevExpress.XtraEditors.DateEdit
    Friend WithEvents ComboBoxEdit2 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RefreshToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents PrintToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RadioGroup1 As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents GroupControl3 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents DGVDayAttendance As System.Windows.Forms.DataGridView
    Friend WithEvents DefaultLookAndFeel1 As DevExpress.LookAndFeel.DefaultLookAndFeel
    Friend WithEvents XtraTabControl1 As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents TabSummery As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents TabLeave As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents GroupControl2 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents DGVNonWorkDays As System.Windows.Forms.DataGridView
    Friend WithEvents GroupControl4 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents DGVWorkDays As System.Windows.Forms.DataGridView
    Friend WithEvents DateCol1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DayCol1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FullDayCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GroupControl5 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents DGVNonAttendace As System.Windows.Forms.DataGridView
    Friend WithEvents DateCol2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DayCol2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DateCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DayCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HolidayNameCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IsPaidCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HoliTypeCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ReasonCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CompCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents EmpNameCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents EmpCodeCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DesignCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PDCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ALCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LDCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ADCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents WHCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HOCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PaidSundayCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents WDCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TotSalDaysCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SlNoCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ProgressBarControl1 As DevExpress.XtraEditors.ProgressBarControl
End Class
