<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TCSCategory
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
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
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        DataGridViewCellStyle13 = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(TCSCategory))
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.NewTCSPayeeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DeleteTCSPayeeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator
        Me.ExiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel
        Me.DxErrorProvider1 = New DevExpress.XtraEditors.DXErrorProvider.DXErrorProvider(Me.components)
        Me.DefaultLookAndFeel1 = New DevExpress.LookAndFeel.DefaultLookAndFeel(Me.components)
        Me.DefaultToolTipController1 = New DevExpress.Utils.DefaultToolTipController(Me.components)
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl
        Me.GroupControl3 = New DevExpress.XtraEditors.GroupControl
        Me.SimpleButton2 = New DevExpress.XtraEditors.SimpleButton
        Me.SimpleButton1 = New DevExpress.XtraEditors.SimpleButton
        Me.TCSCatQueryDataGridView = New System.Windows.Forms.DataGridView
        Me.TCSCatCol1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.SectionCodeCol1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PaymentCodeCol1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TCSIDCol1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TCSCatQueryBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.EasyaccountDataSet = New easyaccount.easyaccountDataSet
        Me.TCSPayeeListQueryDataGridView = New System.Windows.Forms.DataGridView
        Me.PayeeCatCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TCSCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.LimitToCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.SurchargeCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.EduCessCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.SHECessCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PayeeIDCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ThresholdLimitFromCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TCSPayeeQueryBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.GroupControl2 = New DevExpress.XtraEditors.GroupControl
        Me.ComboBoxEdit1 = New DevExpress.XtraEditors.ComboBoxEdit
        Me.TextEdit9 = New DevExpress.XtraEditors.TextEdit
        Me.TextEdit8 = New DevExpress.XtraEditors.TextEdit
        Me.TextEdit7 = New DevExpress.XtraEditors.TextEdit
        Me.TextEdit6 = New DevExpress.XtraEditors.TextEdit
        Me.TextEdit5 = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl9 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl
        Me.TextEdit3 = New DevExpress.XtraEditors.TextEdit
        Me.TextEdit2 = New DevExpress.XtraEditors.TextEdit
        Me.TextEdit1 = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.TATcsCatQuery = New easyaccount.easyaccountDataSetTableAdapters.TCSCatQueryTableAdapter
        Me.TATCSPayeeListQuery = New easyaccount.easyaccountDataSetTableAdapters.TCSPayeeListQueryTableAdapter
        Me.ToolStrip1.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        CType(Me.DxErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl3.SuspendLayout()
        CType(Me.TCSCatQueryDataGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TCSCatQueryBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EasyaccountDataSet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TCSPayeeListQueryDataGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TCSPayeeQueryBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl2.SuspendLayout()
        CType(Me.ComboBoxEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit9.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit8.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit7.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit6.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit5.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.DefaultToolTipController1.SetAllowHtmlText(Me.ToolStrip1, DevExpress.Utils.DefaultBoolean.[Default])
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton1, Me.ToolStripButton2, Me.ToolStripSeparator1, Me.ToolStripButton3})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 24)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(691, 25)
        Me.ToolStrip1.TabIndex = 0
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.ToolStripButton1.ForeColor = System.Drawing.Color.Black
        Me.ToolStripButton1.Image = My.Resources.Resources.newFile
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(103, 22)
        Me.ToolStripButton1.Text = "New TCS Payee"
        '
        'ToolStripButton2
        '
        Me.ToolStripButton2.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.ToolStripButton2.ForeColor = System.Drawing.Color.Black
        Me.ToolStripButton2.Image = My.Resources.Resources.Close
        Me.ToolStripButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Size = New System.Drawing.Size(113, 22)
        Me.ToolStripButton2.Text = "Delete TCS Payee"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButton3
        '
        Me.ToolStripButton3.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.ToolStripButton3.ForeColor = System.Drawing.Color.Black
        Me.ToolStripButton3.Image = My.Resources.Resources._exit
        Me.ToolStripButton3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton3.Name = "ToolStripButton3"
        Me.ToolStripButton3.Size = New System.Drawing.Size(45, 22)
        Me.ToolStripButton3.Text = "E&xit"
        '
        'MenuStrip1
        '
        Me.DefaultToolTipController1.SetAllowHtmlText(Me.MenuStrip1, DevExpress.Utils.DefaultBoolean.[Default])
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Padding = New System.Windows.Forms.Padding(7, 2, 0, 2)
        Me.MenuStrip1.Size = New System.Drawing.Size(691, 24)
        Me.MenuStrip1.TabIndex = 1
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewTCSPayeeToolStripMenuItem, Me.DeleteTCSPayeeToolStripMenuItem, Me.ToolStripMenuItem1, Me.ExiToolStripMenuItem})
        Me.FileToolStripMenuItem.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(35, 20)
        Me.FileToolStripMenuItem.Text = "&File"
        '
        'NewTCSPayeeToolStripMenuItem
        '
        Me.NewTCSPayeeToolStripMenuItem.Image = My.Resources.Resources.newFile
        Me.NewTCSPayeeToolStripMenuItem.Name = "NewTCSPayeeToolStripMenuItem"
        Me.NewTCSPayeeToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        Me.NewTCSPayeeToolStripMenuItem.Size = New System.Drawing.Size(199, 22)
        Me.NewTCSPayeeToolStripMenuItem.Text = "New TCS Payee"
        '
        'DeleteTCSPayeeToolStripMenuItem
        '
        Me.DeleteTCSPayeeToolStripMenuItem.Image = My.Resources.Resources.Close
        Me.DeleteTCSPayeeToolStripMenuItem.Name = "DeleteTCSPayeeToolStripMenuItem"
        Me.DeleteTCSPayeeToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.D), System.Windows.Forms.Keys)
        Me.DeleteTCSPayeeToolStripMenuItem.Size = New System.Drawing.Size(199, 22)
        Me.DeleteTCSPayeeToolStripMenuItem.Text = "Delete TCS Payee"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(196, 6)
        '
        'ExiToolStripMenuItem
        '
        Me.ExiToolStripMenuItem.Image = My.Resources.Resources._exit
        Me.ExiToolStripMenuItem.Name = "ExiToolStripMenuItem"
        Me.ExiToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.X), System.Windows.Forms.Keys)
        Me.ExiToolStripMenuItem.Size = New System.Drawing.Size(199, 22)
        Me.ExiToolStripMenuItem.Text = "E&xit"
        '
        'StatusStrip1
        '
        Me.DefaultToolTipController1.SetAllowHtmlText(Me.StatusStrip1, DevExpress.Utils.DefaultBoolean.[Default])
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 546)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Padding = New System.Windows.Forms.Padding(1, 0, 16, 0)
        Me.StatusStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.ManagerRenderMode
        Me.StatusStrip1.Size = New System.Drawing.Size(691, 22)
        Me.StatusStrip1.TabIndex = 2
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
        'DxErrorProvider1
        '
        Me.DxErrorProvider1.ContainerControl = Me
        '
        'DefaultLookAndFeel1
        '
        Me.DefaultLookAndFeel1.LookAndFeel.SkinName = "Money Twins"
        '
        'DefaultToolTipController1
        '
        Me.DefaultToolTipController1.DefaultController.Rounded = True
        Me.DefaultToolTipController1.DefaultController.ShowBeak = True
        Me.DefaultToolTipController1.DefaultController.ToolTipType = DevExpress.Utils.ToolTipType.SuperTip
        '
        'GroupControl1
        '
        Me.DefaultToolTipController1.SetAllowHtmlText(Me.GroupControl1, DevExpress.Utils.DefaultBoolean.[Default])
        Me.GroupControl1.Controls.Add(Me.GroupControl3)
        Me.GroupControl1.Controls.Add(Me.TCSCatQueryDataGridView)
        Me.GroupControl1.Controls.Add(Me.TCSPayeeListQueryDataGridView)
        Me.GroupControl1.Controls.Add(Me.GroupControl2)
        Me.GroupControl1.Controls.Add(Me.TextEdit3)
        Me.GroupControl1.Controls.Add(Me.TextEdit2)
        Me.GroupControl1.Controls.Add(Me.TextEdit1)
        Me.GroupControl1.Controls.Add(Me.LabelControl3)
        Me.GroupControl1.Controls.Add(Me.LabelControl2)
        Me.GroupControl1.Controls.Add(Me.LabelControl1)
        Me.GroupControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupControl1.Location = New System.Drawing.Point(0, 49)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(691, 497)
        Me.GroupControl1.TabIndex = 3
        '
        'GroupControl3
        '
        Me.DefaultToolTipController1.SetAllowHtmlText(Me.GroupControl3, DevExpress.Utils.DefaultBoolean.[Default])
        Me.GroupControl3.AppearanceCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.GroupControl3.AppearanceCaption.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.GroupControl3.AppearanceCaption.Options.UseFont = True
        Me.GroupControl3.AppearanceCaption.Options.UseForeColor = True
        Me.GroupControl3.Controls.Add(Me.SimpleButton2)
        Me.GroupControl3.Controls.Add(Me.SimpleButton1)
        Me.GroupControl3.Location = New System.Drawing.Point(518, 370)
        Me.GroupControl3.Name = "GroupControl3"
        Me.GroupControl3.Size = New System.Drawing.Size(159, 79)
        Me.GroupControl3.TabIndex = 124
        Me.GroupControl3.Text = "Are You Sure to Save...??"
        Me.GroupControl3.Visible = False
        '
        'SimpleButton2
        '
        Me.SimpleButton2.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.SimpleButton2.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.SimpleButton2.Appearance.Options.UseFont = True
        Me.SimpleButton2.Appearance.Options.UseForeColor = True
        Me.SimpleButton2.Location = New System.Drawing.Point(85, 37)
        Me.SimpleButton2.Name = "SimpleButton2"
        Me.SimpleButton2.Size = New System.Drawing.Size(49, 26)
        Me.SimpleButton2.TabIndex = 9
        Me.SimpleButton2.Text = "No"
        '
        'SimpleButton1
        '
        Me.SimpleButton1.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.SimpleButton1.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.SimpleButton1.Appearance.Options.UseFont = True
        Me.SimpleButton1.Appearance.Options.UseForeColor = True
        Me.SimpleButton1.Location = New System.Drawing.Point(30, 37)
        Me.SimpleButton1.Name = "SimpleButton1"
        Me.SimpleButton1.Size = New System.Drawing.Size(49, 26)
        Me.SimpleButton1.TabIndex = 8
        Me.SimpleButton1.Text = "Yes"
        '
        'TCSCatQueryDataGridView
        '
        Me.DefaultToolTipController1.SetAllowHtmlText(Me.TCSCatQueryDataGridView, DevExpress.Utils.DefaultBoolean.[Default])
        Me.TCSCatQueryDataGridView.AllowUserToAddRows = False
        Me.TCSCatQueryDataGridView.AllowUserToDeleteRows = False
        Me.TCSCatQueryDataGridView.AllowUserToResizeRows = False
        DataGridViewCellStyle9.BackColor = System.Drawing.Color.SkyBlue
        Me.TCSCatQueryDataGridView.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle9
        Me.TCSCatQueryDataGridView.AutoGenerateColumns = False
        Me.TCSCatQueryDataGridView.BackgroundColor = System.Drawing.Color.LightSkyBlue
        Me.TCSCatQueryDataGridView.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.TCSCatQueryDataGridView.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.TCSCatQueryDataGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.TCSCatCol1, Me.SectionCodeCol1, Me.PaymentCodeCol1, Me.TCSIDCol1})
        Me.TCSCatQueryDataGridView.DataSource = Me.TCSCatQueryBindingSource
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle10.BackColor = System.Drawing.Color.LightBlue
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle10.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.TCSCatQueryDataGridView.DefaultCellStyle = DataGridViewCellStyle10
        Me.TCSCatQueryDataGridView.GridColor = System.Drawing.Color.SteelBlue
        Me.TCSCatQueryDataGridView.Location = New System.Drawing.Point(40, 86)
        Me.TCSCatQueryDataGridView.Name = "TCSCatQueryDataGridView"
        Me.TCSCatQueryDataGridView.ReadOnly = True
        Me.TCSCatQueryDataGridView.RowHeadersVisible = False
        Me.TCSCatQueryDataGridView.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TCSCatQueryDataGridView.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.TCSCatQueryDataGridView.Size = New System.Drawing.Size(403, 220)
        Me.TCSCatQueryDataGridView.TabIndex = 124
        '
        'TCSCatCol1
        '
        Me.TCSCatCol1.DataPropertyName = "TCSCat"
        Me.TCSCatCol1.HeaderText = "TCS Category"
        Me.TCSCatCol1.Name = "TCSCatCol1"
        Me.TCSCatCol1.ReadOnly = True
        Me.TCSCatCol1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.TCSCatCol1.Width = 200
        '
        'SectionCodeCol1
        '
        Me.SectionCodeCol1.DataPropertyName = "SectionCode"
        Me.SectionCodeCol1.HeaderText = "Section Code"
        Me.SectionCodeCol1.Name = "SectionCodeCol1"
        Me.SectionCodeCol1.ReadOnly = True
        Me.SectionCodeCol1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'PaymentCodeCol1
        '
        Me.PaymentCodeCol1.DataPropertyName = "PaymentCode"
        Me.PaymentCodeCol1.HeaderText = "Payment Code"
        Me.PaymentCodeCol1.Name = "PaymentCodeCol1"
        Me.PaymentCodeCol1.ReadOnly = True
        Me.PaymentCodeCol1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'TCSIDCol1
        '
        Me.TCSIDCol1.DataPropertyName = "TCSID"
        Me.TCSIDCol1.HeaderText = "TCSID"
        Me.TCSIDCol1.Name = "TCSIDCol1"
        Me.TCSIDCol1.ReadOnly = True
        Me.TCSIDCol1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.TCSIDCol1.Visible = False
        '
        'TCSCatQueryBindingSource
        '
        Me.TCSCatQueryBindingSource.DataMember = "TCSCatQuery"
        Me.TCSCatQueryBindingSource.DataSource = Me.EasyaccountDataSet
        '
        'EasyaccountDataSet
        '
        Me.EasyaccountDataSet.DataSetName = "easyaccountDataSet"
        Me.EasyaccountDataSet.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'TCSPayeeListQueryDataGridView
        '
        Me.DefaultToolTipController1.SetAllowHtmlText(Me.TCSPayeeListQueryDataGridView, DevExpress.Utils.DefaultBoolean.[Default])
        Me.TCSPayeeListQueryDataGridView.AllowUserToAddRows = False
        Me.TCSPayeeListQueryDataGridView.AllowUserToDeleteRows = False
        Me.TCSPayeeListQueryDataGridView.AllowUserToResizeRows = False
        DataGridViewCellStyle11.BackColor = System.Drawing.Color.LightSkyBlue
        Me.TCSPayeeListQueryDataGridView.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle11
        Me.TCSPayeeListQueryDataGridView.AutoGenerateColumns = False
        Me.TCSPayeeListQueryDataGridView.BackgroundColor = System.Drawing.Color.LightSkyBlue
        Me.TCSPayeeListQueryDataGridView.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TCSPayeeListQueryDataGridView.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Raised
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle12.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle12.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle12.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.TCSPayeeListQueryDataGridView.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle12
        Me.TCSPayeeListQueryDataGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.PayeeCatCol, Me.TCSCol, Me.LimitToCol, Me.SurchargeCol, Me.EduCessCol, Me.SHECessCol, Me.PayeeIDCol, Me.ThresholdLimitFromCol})
        Me.TCSPayeeListQueryDataGridView.DataSource = Me.TCSPayeeQueryBindingSource
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle13.BackColor = System.Drawing.Color.PowderBlue
        DataGridViewCellStyle13.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle13.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle13.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle13.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle13.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.TCSPayeeListQueryDataGridView.DefaultCellStyle = DataGridViewCellStyle13
        Me.TCSPayeeListQueryDataGridView.GridColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TCSPayeeListQueryDataGridView.Location = New System.Drawing.Point(14, 192)
        Me.TCSPayeeListQueryDataGridView.Name = "TCSPayeeListQueryDataGridView"
        Me.TCSPayeeListQueryDataGridView.ReadOnly = True
        Me.TCSPayeeListQueryDataGridView.RowHeadersVisible = False
        Me.TCSPayeeListQueryDataGridView.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TCSPayeeListQueryDataGridView.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.TCSPayeeListQueryDataGridView.Size = New System.Drawing.Size(663, 257)
        Me.TCSPayeeListQueryDataGridView.TabIndex = 124
        '
        'PayeeCatCol
        '
        Me.PayeeCatCol.DataPropertyName = "PayeeCat"
        Me.PayeeCatCol.HeaderText = "Collectee Category"
        Me.PayeeCatCol.Name = "PayeeCatCol"
        Me.PayeeCatCol.ReadOnly = True
        Me.PayeeCatCol.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.PayeeCatCol.Width = 200
        '
        'TCSCol
        '
        Me.TCSCol.DataPropertyName = "TCS"
        Me.TCSCol.HeaderText = "TCS %"
        Me.TCSCol.Name = "TCSCol"
        Me.TCSCol.ReadOnly = True
        Me.TCSCol.Width = 75
        '
        'LimitToCol
        '
        Me.LimitToCol.DataPropertyName = "LimitTo"
        Me.LimitToCol.HeaderText = "Expemption Limit"
        Me.LimitToCol.Name = "LimitToCol"
        Me.LimitToCol.ReadOnly = True
        Me.LimitToCol.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'SurchargeCol
        '
        Me.SurchargeCol.DataPropertyName = "Surcharge"
        DataGridViewCellStyle2.Format = "N2"
        DataGridViewCellStyle2.NullValue = Nothing
        Me.SurchargeCol.DefaultCellStyle = DataGridViewCellStyle2
        Me.SurchargeCol.HeaderText = "Surcharge %"
        Me.SurchargeCol.Name = "SurchargeCol"
        Me.SurchargeCol.ReadOnly = True
        Me.SurchargeCol.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.SurchargeCol.Width = 90
        '
        'EduCessCol
        '
        Me.EduCessCol.DataPropertyName = "EduCess"
        DataGridViewCellStyle3.Format = "N2"
        DataGridViewCellStyle3.NullValue = Nothing
        Me.EduCessCol.DefaultCellStyle = DataGridViewCellStyle3
        Me.EduCessCol.HeaderText = "Edu.Cess %"
        Me.EduCessCol.Name = "EduCessCol"
        Me.EduCessCol.ReadOnly = True
        Me.EduCessCol.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.EduCessCol.Width = 90
        '
        'SHECessCol
        '
        Me.SHECessCol.DataPropertyName = "SHECess"
        DataGridViewCellStyle4.Format = "N2"
        DataGridViewCellStyle4.NullValue = Nothing
        Me.SHECessCol.DefaultCellStyle = DataGridViewCellStyle4
        Me.SHECessCol.HeaderText = "SHE Cess %"
        Me.SHECessCol.Name = "SHECessCol"
        Me.SHECessCol.ReadOnly = True
        Me.SHECessCol.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.SHECessCol.Width = 90
        '
        'PayeeIDCol
        '
        Me.PayeeIDCol.DataPropertyName = "PayeeID"
        Me.PayeeIDCol.HeaderText = "PayeeID"
        Me.PayeeIDCol.Name = "PayeeIDCol"
        Me.PayeeIDCol.ReadOnly = True
        Me.PayeeIDCol.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.PayeeIDCol.Visible = False
        '
        'ThresholdLimitFromCol
        '
        Me.ThresholdLimitFromCol.DataPropertyName = "ThresholdLimitFrom"
        DataGridViewCellStyle5.Format = "N2"
        DataGridViewCellStyle5.NullValue = Nothing
        Me.ThresholdLimitFromCol.DefaultCellStyle = DataGridViewCellStyle5
        Me.ThresholdLimitFromCol.HeaderText = "ThresholdLimitFrom"
        Me.ThresholdLimitFromCol.Name = "ThresholdLimitFromCol"
        Me.ThresholdLimitFromCol.ReadOnly = True
        Me.ThresholdLimitFromCol.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ThresholdLimitFromCol.Visible = False
        '
        'TCSPayeeQueryBindingSource
        '
        Me.TCSPayeeQueryBindingSource.DataMember = "TCSPayeeListQuery"
        Me.TCSPayeeQueryBindingSource.DataSource = Me.EasyaccountDataSet
        '
        'GroupControl2
        '
        Me.DefaultToolTipController1.SetAllowHtmlText(Me.GroupControl2, DevExpress.Utils.DefaultBoolean.[Default])
        Me.GroupControl2.AppearanceCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.GroupControl2.AppearanceCaption.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.GroupControl2.AppearanceCaption.Options.UseFont = True
        Me.GroupControl2.AppearanceCaption.Options.UseForeColor = True
        Me.GroupControl2.Controls.Add(Me.ComboBoxEdit1)
        Me.GroupControl2.Controls.Add(Me.TextEdit9)
        Me.GroupControl2.Controls.Add(Me.TextEdit8)
        Me.GroupControl2.Controls.Add(Me.TextEdit7)
        Me.GroupControl2.Controls.Add(Me.TextEdit6)
        Me.GroupControl2.Controls.Add(Me.TextEdit5)
        Me.GroupControl2.Controls.Add(Me.LabelControl6)
        Me.GroupControl2.Controls.Add(Me.LabelControl4)
        Me.GroupControl2.Controls.Add(Me.LabelControl8)
        Me.GroupControl2.Controls.Add(Me.LabelControl7)
        Me.GroupControl2.Controls.Add(Me.LabelControl9)
        Me.GroupControl2.Controls.Add(Me.LabelControl5)
        Me.GroupControl2.Location = New System.Drawing.Point(14, 86)
        Me.GroupControl2.Name = "GroupControl2"
        Me.GroupControl2.Size = New System.Drawing.Size(663, 100)
        Me.GroupControl2.TabIndex = 13
        Me.GroupControl2.Text = "Payee Details"
        '
        'ComboBoxEdit1
        '
        Me.ComboBoxEdit1.Location = New System.Drawing.Point(123, 23)
        Me.ComboBoxEdit1.Name = "ComboBoxEdit1"
        Me.ComboBoxEdit1.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.ComboBoxEdit1.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ComboBoxEdit1.Properties.Appearance.Options.UseFont = True
        Me.ComboBoxEdit1.Properties.Appearance.Options.UseForeColor = True
        Me.ComboBoxEdit1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit1.Properties.Items.AddRange(New Object() {"Artificial Juridical Person", "Association of Persons", "Body of Individuals", "Company - Non Resident", "Company - Resident", "Co-Operative Society", "Individual/HUF - Non Resident", "individual/HUF - Resident", "Local Authority", "Partnership Firm"})
        Me.ComboBoxEdit1.Size = New System.Drawing.Size(235, 20)
        Me.ComboBoxEdit1.TabIndex = 16
        Me.ComboBoxEdit1.ToolTip = "Select Collectee Category"
        '
        'TextEdit9
        '
        Me.TextEdit9.EditValue = "0.00"
        Me.TextEdit9.Location = New System.Drawing.Point(443, 75)
        Me.TextEdit9.Name = "TextEdit9"
        Me.TextEdit9.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.TextEdit9.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextEdit9.Properties.Appearance.Options.UseFont = True
        Me.TextEdit9.Properties.Appearance.Options.UseForeColor = True
        Me.TextEdit9.Properties.Appearance.Options.UseTextOptions = True
        Me.TextEdit9.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.TextEdit9.Properties.LookAndFeel.SkinName = "Money Twins"
        Me.TextEdit9.Properties.Mask.BeepOnError = True
        Me.TextEdit9.Properties.Mask.EditMask = "f2"
        Me.TextEdit9.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit9.Size = New System.Drawing.Size(71, 20)
        Me.TextEdit9.TabIndex = 15
        Me.TextEdit9.ToolTip = "Select SHE Cess %"
        '
        'TextEdit8
        '
        Me.TextEdit8.EditValue = "0.00"
        Me.TextEdit8.Location = New System.Drawing.Point(443, 49)
        Me.TextEdit8.Name = "TextEdit8"
        Me.TextEdit8.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.TextEdit8.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextEdit8.Properties.Appearance.Options.UseFont = True
        Me.TextEdit8.Properties.Appearance.Options.UseForeColor = True
        Me.TextEdit8.Properties.Appearance.Options.UseTextOptions = True
        Me.TextEdit8.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.TextEdit8.Properties.LookAndFeel.SkinName = "Money Twins"
        Me.TextEdit8.Properties.Mask.BeepOnError = True
        Me.TextEdit8.Properties.Mask.EditMask = "f2"
        Me.TextEdit8.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit8.Size = New System.Drawing.Size(71, 20)
        Me.TextEdit8.TabIndex = 14
        Me.TextEdit8.ToolTip = "Select Edu.Cess %"
        '
        'TextEdit7
        '
        Me.TextEdit7.EditValue = "0.00"
        Me.TextEdit7.Location = New System.Drawing.Point(443, 23)
        Me.TextEdit7.Name = "TextEdit7"
        Me.TextEdit7.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.TextEdit7.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextEdit7.Properties.Appearance.Options.UseFont = True
        Me.TextEdit7.Properties.Appearance.Options.UseForeColor = True
        Me.TextEdit7.Properties.Appearance.Options.UseTextOptions = True
        Me.TextEdit7.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.TextEdit7.Properties.LookAndFeel.SkinName = "Money Twins"
        Me.TextEdit7.Properties.Mask.BeepOnError = True
        Me.TextEdit7.Properties.Mask.EditMask = "f2"
        Me.TextEdit7.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit7.Size = New System.Drawing.Size(71, 20)
        Me.TextEdit7.TabIndex = 13
        Me.TextEdit7.ToolTip = "Select Surcharge %"
        '
        'TextEdit6
        '
        Me.TextEdit6.EditValue = "0.00"
        Me.TextEdit6.Location = New System.Drawing.Point(123, 75)
        Me.TextEdit6.Name = "TextEdit6"
        Me.TextEdit6.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.TextEdit6.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextEdit6.Properties.Appearance.Options.UseFont = True
        Me.TextEdit6.Properties.Appearance.Options.UseForeColor = True
        Me.TextEdit6.Properties.Appearance.Options.UseTextOptions = True
        Me.TextEdit6.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.TextEdit6.Properties.LookAndFeel.SkinName = "Money Twins"
        Me.TextEdit6.Properties.Mask.BeepOnError = True
        Me.TextEdit6.Properties.Mask.EditMask = "f2"
        Me.TextEdit6.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit6.Size = New System.Drawing.Size(75, 20)
        Me.TextEdit6.TabIndex = 12
        Me.TextEdit6.ToolTip = "Select TCS %"
        '
        'TextEdit5
        '
        Me.TextEdit5.EditValue = "0.00"
        Me.TextEdit5.Location = New System.Drawing.Point(123, 49)
        Me.TextEdit5.Name = "TextEdit5"
        Me.TextEdit5.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.TextEdit5.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextEdit5.Properties.Appearance.Options.UseFont = True
        Me.TextEdit5.Properties.Appearance.Options.UseForeColor = True
        Me.TextEdit5.Properties.Appearance.Options.UseTextOptions = True
        Me.TextEdit5.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.TextEdit5.Properties.LookAndFeel.SkinName = "Money Twins"
        Me.TextEdit5.Properties.Mask.BeepOnError = True
        Me.TextEdit5.Properties.Mask.EditMask = "f2"
        Me.TextEdit5.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit5.Size = New System.Drawing.Size(107, 20)
        Me.TextEdit5.TabIndex = 11
        Me.TextEdit5.ToolTip = "Select Exemption Limit"
        '
        'LabelControl6
        '
        Me.LabelControl6.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl6.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LabelControl6.Appearance.Options.UseFont = True
        Me.LabelControl6.Appearance.Options.UseForeColor = True
        Me.LabelControl6.Location = New System.Drawing.Point(26, 52)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(91, 13)
        Me.LabelControl6.TabIndex = 6
        Me.LabelControl6.Text = "Exemption Limit"
        '
        'LabelControl4
        '
        Me.LabelControl4.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl4.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LabelControl4.Appearance.Options.UseFont = True
        Me.LabelControl4.Appearance.Options.UseForeColor = True
        Me.LabelControl4.Location = New System.Drawing.Point(10, 26)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(107, 13)
        Me.LabelControl4.TabIndex = 4
        Me.LabelControl4.Text = "Collectee Category"
        '
        'LabelControl8
        '
        Me.LabelControl8.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl8.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LabelControl8.Appearance.Options.UseFont = True
        Me.LabelControl8.Appearance.Options.UseForeColor = True
        Me.LabelControl8.Location = New System.Drawing.Point(80, 78)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Size = New System.Drawing.Size(37, 13)
        Me.LabelControl8.TabIndex = 8
        Me.LabelControl8.Text = "TCS %"
        '
        'LabelControl7
        '
        Me.LabelControl7.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl7.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LabelControl7.Appearance.Options.UseFont = True
        Me.LabelControl7.Appearance.Options.UseForeColor = True
        Me.LabelControl7.Location = New System.Drawing.Point(372, 52)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(65, 13)
        Me.LabelControl7.TabIndex = 7
        Me.LabelControl7.Text = "Edu.Cess %"
        '
        'LabelControl9
        '
        Me.LabelControl9.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl9.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LabelControl9.Appearance.Options.UseFont = True
        Me.LabelControl9.Appearance.Options.UseForeColor = True
        Me.LabelControl9.Location = New System.Drawing.Point(371, 78)
        Me.LabelControl9.Name = "LabelControl9"
        Me.LabelControl9.Size = New System.Drawing.Size(66, 13)
        Me.LabelControl9.TabIndex = 9
        Me.LabelControl9.Text = "SHE Cess %"
        '
        'LabelControl5
        '
        Me.LabelControl5.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl5.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LabelControl5.Appearance.Options.UseFont = True
        Me.LabelControl5.Appearance.Options.UseForeColor = True
        Me.LabelControl5.Location = New System.Drawing.Point(363, 26)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(74, 13)
        Me.LabelControl5.TabIndex = 5
        Me.LabelControl5.Text = "Surcharge %"
        '
        'TextEdit3
        '
        Me.TextEdit3.Location = New System.Drawing.Point(289, 56)
        Me.TextEdit3.Name = "TextEdit3"
        Me.TextEdit3.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.TextEdit3.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextEdit3.Properties.Appearance.Options.UseFont = True
        Me.TextEdit3.Properties.Appearance.Options.UseForeColor = True
        Me.TextEdit3.Size = New System.Drawing.Size(83, 20)
        Me.TextEdit3.TabIndex = 12
        Me.TextEdit3.ToolTip = "Select Payment Code"
        '
        'TextEdit2
        '
        Me.TextEdit2.Location = New System.Drawing.Point(112, 56)
        Me.TextEdit2.Name = "TextEdit2"
        Me.TextEdit2.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.TextEdit2.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextEdit2.Properties.Appearance.Options.UseFont = True
        Me.TextEdit2.Properties.Appearance.Options.UseForeColor = True
        Me.TextEdit2.Size = New System.Drawing.Size(83, 20)
        Me.TextEdit2.TabIndex = 11
        Me.TextEdit2.ToolTip = "Select Section Code"
        '
        'TextEdit1
        '
        Me.TextEdit1.Location = New System.Drawing.Point(112, 30)
        Me.TextEdit1.Name = "TextEdit1"
        Me.TextEdit1.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.TextEdit1.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextEdit1.Properties.Appearance.Options.UseFont = True
        Me.TextEdit1.Properties.Appearance.Options.UseForeColor = True
        Me.TextEdit1.Size = New System.Drawing.Size(236, 20)
        Me.TextEdit1.TabIndex = 10
        Me.TextEdit1.ToolTip = "Select TCS Category"
        '
        'LabelControl3
        '
        Me.LabelControl3.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl3.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LabelControl3.Appearance.Options.UseFont = True
        Me.LabelControl3.Appearance.Options.UseForeColor = True
        Me.LabelControl3.Location = New System.Drawing.Point(201, 59)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(82, 13)
        Me.LabelControl3.TabIndex = 3
        Me.LabelControl3.Text = "Payment Code"
        '
        'LabelControl2
        '
        Me.LabelControl2.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl2.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LabelControl2.Appearance.Options.UseFont = True
        Me.LabelControl2.Appearance.Options.UseForeColor = True
        Me.LabelControl2.Location = New System.Drawing.Point(33, 59)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(73, 13)
        Me.LabelControl2.TabIndex = 2
        Me.LabelControl2.Text = "Section Code"
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl1.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LabelControl1.Appearance.Options.UseFont = True
        Me.LabelControl1.Appearance.Options.UseForeColor = True
        Me.LabelControl1.Location = New System.Drawing.Point(30, 33)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(76, 13)
        Me.LabelControl1.TabIndex = 1
        Me.LabelControl1.Text = "TCS Category"
        '
        'Timer1
        '
        Me.Timer1.Interval = 500
        '
        'TATcsCatQuery
        '
        Me.TATcsCatQuery.ClearBeforeFill = True
        '
        'TATCSPayeeListQuery
        '
        Me.TATCSPayeeListQuery.ClearBeforeFill = True
        '
        'TCSCategory
        '
        Me.DefaultToolTipController1.SetAllowHtmlText(Me, DevExpress.Utils.DefaultBoolean.[Default])
        Me.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(691, 568)
        Me.Controls.Add(Me.GroupControl1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "TCSCategory"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "TCS Payee Master"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        CType(Me.DxErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        Me.GroupControl1.PerformLayout()
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl3.ResumeLayout(False)
        CType(Me.TCSCatQueryDataGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TCSCatQueryBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EasyaccountDataSet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TCSPayeeListQueryDataGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TCSPayeeQueryBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl2.ResumeLayout(False)
        Me.GroupControl2.PerformLayout()
        CType(Me.ComboBoxEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit9.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit8.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit7.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit6.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit5.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents DxErrorProvider1 As DevExpress.XtraEditors.DXErrorProvider.DXErrorProvider
    Friend WithEvents DefaultLookAndFeel1 As DevExpress.LookAndFeel.DefaultLookAndFeel
    Friend WithEvents DefaultToolTipController1 As DevExpress.Utils.DefaultToolTipController
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NewTCSPayeeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeleteTCSPayeeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ExiToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl8 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl7 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl9 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TextEdit3 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TextEdit2 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TextEdit1 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents GroupControl2 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents TextEdit9 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TextEdit8 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TextEdit7 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TextEdit6 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TextEdit5 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents GroupControl3 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents SimpleButton2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents EasyaccountDataSet As easyaccount.easyaccountDataSet
    Friend WithEvents TCSPayeeListQueryDataGridView As System.Windows.Forms.DataGridView
    Friend WithEvents TCSCatQueryDataGridView As System.Windows.Forms.DataGridView
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents TATcsCatQuery As easyaccount.easyaccountDataSetTableAdapters.TCSCatQueryTableAdapter
    Friend WithEvents TCSCatQueryBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents TCSPayeeQueryBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents TATCSPayeeListQuery As easyaccount.easyaccountDataSetTableAdapters.TCSPayeeListQueryTableAdapter
    Friend WithEvents TCSCatCol1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SectionCodeCol1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PaymentCodeCol1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TCSIDCol1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ComboBoxEdit1 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents PayeeCatCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TCSCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LimitToCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SurchargeCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents EduCessCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SHECessCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PayeeIDCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ThresholdLimitFromCol As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
