<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TDSCategory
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        DataGridViewCellStyle2 = New System.Windows.Forms.DataGridViewCellStyle
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(TDSCategory))
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.NewTDSPayeeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DeleteTDSPayeeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator
        Me.ExiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel
        Me.DxErrorProvider1 = New DevExpress.XtraEditors.DXErrorProvider.DXErrorProvider(Me.components)
        Me.DefaultLookAndFeel1 = New DevExpress.LookAndFeel.DefaultLookAndFeel(Me.components)
        Me.DefaultToolTipController1 = New DevExpress.Utils.DefaultToolTipController(Me.components)
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl
        Me.TDSCatQueryDataGridView = New System.Windows.Forms.DataGridView
        Me.TDSCatCol1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.SectionCodeCol1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PaymentCodeCol1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TDSIDCol1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TDSCatQueryBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.EasyaccountDataSet = New easyaccount.easyaccountDataSet
        Me.GroupControl3 = New DevExpress.XtraEditors.GroupControl
        Me.SimpleButton2 = New DevExpress.XtraEditors.SimpleButton
        Me.SimpleButton1 = New DevExpress.XtraEditors.SimpleButton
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
        Me.TDSPayeeListQueryDataGridView = New System.Windows.Forms.DataGridView
        Me.PayeeCatCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.LimitToCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TDSCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.SurchargeCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.EduCessCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.SHECessCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TDSCatCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PayeeIDCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ThresholdLimitFromCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TDSIDCol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TDSPayeeListQueryBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.TATDSPayeeListQuery = New easyaccount.easyaccountDataSetTableAdapters.TDSPayeeListQueryTableAdapter
        Me.TATDSCatQuery = New easyaccount.easyaccountDataSetTableAdapters.TDSCatQueryTableAdapter
        Me.ToolStrip1.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        CType(Me.DxErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.TDSCatQueryDataGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TDSCatQueryBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EasyaccountDataSet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl3.SuspendLayout()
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
        CType(Me.TDSPayeeListQueryDataGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TDSPayeeListQueryBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        'ToolStrip1
        Me.DefaultToolTipController1.SetAllowHtmlText(Me.ToolStrip1, DevExpress.Utils.DefaultBoolean.[Default])
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton1, Me.ToolStripButton2, Me.ToolStripSeparator1, Me.ToolStripButton3})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 24)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(689, 25)
        Me.ToolStrip1.TabIndex = 0
        Me.ToolStrip1.Text = "ToolStrip1"
        'ToolStripButton1
        Me.ToolStripButton1.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.ToolStripButton1.ForeColor = System.Drawing.Color.Black
        Me.ToolStripButton1.Image = My.Resources.Resources.newFile
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(103, 22)
        Me.ToolStripButton1.Text = "New TDS Payee"
        'ToolStripButton2
        Me.ToolStripButton2.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.ToolStripButton2.ForeColor = System.Drawing.Color.Black
        Me.ToolStripButton2.Image = My.Resources.Resources.Close
        Me.ToolStripButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Size = New System.Drawing.Size(113, 22)
        Me.ToolStripButton2.Text = "Delete TDS Payee"
        'ToolStripSeparator1
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        'ToolStripButton3
        Me.ToolStripButton3.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.ToolStripButton3.ForeColor = System.Drawing.Color.Black
        Me.ToolStripButton3.Image = My.Resources.Resources._exit
        Me.ToolStripButton3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton3.Name = "ToolStripButton3"
        Me.ToolStripButton3.Size = New System.Drawing.Size(45, 22)
        Me.ToolStripButton3.Text = "E&xit"
        'MenuStrip1
        Me.DefaultToolTipController1.SetAllowHtmlText(Me.MenuStrip1, DevExpress.Utils.DefaultBoolean.[Default])
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Padding = New System.Windows.Forms.Padding(7, 2, 0, 2)
        Me.MenuStrip1.Size = New System.Drawing.Size(689, 24)
        Me.MenuStrip1.TabIndex = 1
        Me.MenuStrip1.Text = "MenuStrip1"
        'FileToolStripMenuItem
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewTDSPayeeToolStripMenuItem, Me.DeleteTDSPayeeToolStripMenuItem, Me.ToolStripMenuItem1, Me.ExiToolStripMenuItem})
        Me.FileToolStripMenuItem.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(35, 20)
        Me.FileToolStripMenuItem.Text = "&File"
        'NewTDSPayeeToolStripMenuItem
        Me.NewTDSPayeeToolStripMenuItem.Image = My.Resources.Resources.newFile
        Me.NewTDSPayeeToolStripMenuItem.Name = "NewTDSPayeeToolStripMenuItem"
        Me.NewTDSPayeeToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        Me.NewTDSPayeeToolStripMenuItem.Size = New System.Drawing.Size(199, 22)
        Me.NewTDSPayeeToolStripMenuItem.Text = "New TDS Payee"
        'DeleteTDSPayeeToolStripMenuItem
        Me.DeleteTDSPayeeToolStripMenuItem.Image = My.Resources.Resources.Close
        Me.DeleteTDSPayeeToolStripMenuItem.Name = "DeleteTDSPayeeToolStripMenuItem"
        Me.DeleteTDSPayeeToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.D), System.Windows.Forms.Keys)
        Me.DeleteTDSPayeeToolStripMenuItem.Size = New System.Drawing.Size(199, 22)
        Me.DeleteTDSPayeeToolStripMenuItem.Text = "Delete TDS Payee"
        'ToolStripMenuItem1
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(196, 6)
        'ExiToolStripMenuItem
        Me.ExiToolStripMenuItem.Image = My.Resources.Resources._exit
        Me.ExiToolStripMenuItem.Name = "ExiToolStripMenuItem"
        Me.ExiToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.X), System.Windows.Forms.Keys)
        Me.ExiToolStripMenuItem.Size = New System.Drawing.Size(199, 22)
        Me.ExiToolStripMenuItem.Text = "E&xit"
        'StatusStrip1
        Me.DefaultToolTipController1.SetAllowHtmlText(Me.StatusStrip1, DevExpress.Utils.DefaultBoolean.[Default])
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 546)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Padding = New System.Windows.Forms.Padding(1, 0, 16, 0)
        Me.StatusStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.ManagerRenderMode
        Me.StatusStrip1.Size = New System.Drawing.Size(689, 22)
        Me.StatusStrip1.TabIndex = 2
        Me.StatusStrip1.Text = "StatusStrip1"
        'ToolStripStatusLabel1
        Me.ToolStripStatusLabel1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.ToolStripStatusLabel1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(132, 17)
        Me.ToolStripStatusLabel1.Text = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Visible = False
        'DxErrorProvider1
        Me.DxErrorProvider1.ContainerControl = Me
        'DefaultLookAndFeel1
        Me.DefaultLookAndFeel1.LookAndFeel.SkinName = "Money Twins"
        'DefaultToolTipController1
        Me.DefaultToolTipController1.DefaultController.Rounded = True
        Me.DefaultToolTipController1.DefaultController.ShowBeak = True
        Me.DefaultToolTipController1.DefaultController.ToolTipType = DevExpress.Utils.ToolTipType.SuperTip
        'GroupControl1
        Me.DefaultToolTipController1.SetAllowHtmlText(Me.GroupControl1, DevExpress.Utils.DefaultBoolean.[Default])
        Me.GroupControl1.Controls.Add(Me.TDSCatQueryDataGridView)
        Me.GroupControl1.Controls.Add(Me.GroupControl3)
        Me.GroupControl1.Controls.Add(Me.GroupControl2)
        Me.GroupControl1.Controls.Add(Me.TextEdit3)
        Me.GroupControl1.Controls.Add(Me.TextEdit2)
        Me.GroupControl1.Controls.Add(Me.TextEdit1)
        Me.GroupControl1.Controls.Add(Me.LabelControl3)
        Me.GroupControl1.Controls.Add(Me.LabelControl2)
        Me.GroupControl1.Controls.Add(Me.LabelControl1)
        Me.GroupControl1.Controls.Add(Me.TDSPayeeListQueryDataGridView)
        Me.GroupControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupControl1.Location = New System.Drawing.Point(0, 49)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(689, 497)
        Me.GroupControl1.TabIndex = 3
        'TDSCatQueryDataGridView
        Me.DefaultToolTipController1.SetAllowHtmlText(Me.TDSCatQueryDataGridView, DevExpress.Utils.DefaultBoolean.[Default])
        Me.TDSCatQueryDataGridView.AllowUserToAddRows = False
        Me.TDSCatQueryDataGridView.AllowUserToDeleteRows = False
        Me.TDSCatQueryDataGridView.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.SkyBlue
        Me.TDSCatQueryDataGridView.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.TDSCatQueryDataGridView.AutoGenerateColumns = False
        Me.TDSCatQueryDataGridView.BackgroundColor = System.Drawing.Color.LightSkyBlue
        Me.TDSCatQueryDataGridView.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.TDSCatQueryDataGridView.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.TDSCatQueryDataGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.TDSCatCol1, Me.SectionCodeCol1, Me.PaymentCodeCol1, Me.TDSIDCol1})
        Me.TDSCatQueryDataGridView.DataSource = Me.TDSCatQueryBindingSource
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.LightBlue
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.TDSCatQueryDataGridView.DefaultCellStyle = DataGridViewCellStyle4
        Me.TDSCatQueryDataGridView.GridColor = System.Drawing.Color.SteelBlue
        Me.TDSCatQueryDataGridView.Location = New System.Drawing.Point(29, 82)
        Me.TDSCatQueryDataGridView.Name = "TDSCatQueryDataGridView"
        Me.TDSCatQueryDataGridView.ReadOnly = True
        Me.TDSCatQueryDataGridView.RowHeadersVisible = False
        Me.TDSCatQueryDataGridView.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TDSCatQueryDataGridView.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.TDSCatQueryDataGridView.Size = New System.Drawing.Size(420, 220)
        Me.TDSCatQueryDataGridView.TabIndex = 124
        'TDSCatCol1
        Me.TDSCatCol1.DataPropertyName = "TDSCat"
        Me.TDSCatCol1.HeaderText = "TDS Category"
        Me.TDSCatCol1.Name = "TDSCatCol1"
        Me.TDSCatCol1.ReadOnly = True
        Me.TDSCatCol1.Width = 200
        'SectionCodeCol1
        Me.SectionCodeCol1.DataPropertyName = "SectionCode"
        Me.SectionCodeCol1.HeaderText = "Section Code"
        Me.SectionCodeCol1.Name = "SectionCodeCol1"
        Me.SectionCodeCol1.ReadOnly = True
        'PaymentCodeCol1
        Me.PaymentCodeCol1.DataPropertyName = "PaymentCode"
        Me.PaymentCodeCol1.HeaderText = "Payment Code"
        Me.PaymentCodeCol1.Name = "PaymentCodeCol1"
        Me.PaymentCodeCol1.ReadOnly = True
        'TDSIDCol1
        Me.TDSIDCol1.DataPropertyName = "TDSID"
        Me.TDSIDCol1.HeaderText = "TDSID"
        Me.TDSIDCol1.Name = "TDSIDCol1"
        Me.TDSIDCol1.ReadOnly = True
        Me.TDSIDCol1.Visible = False
        'TDSCatQueryBindingSource
        Me.TDSCatQueryBindingSource.DataMember = "TDSCatQuery"
        Me.TDSCatQueryBindingSource.DataSource = Me.EasyaccountDataSet
        'EasyaccountDataSet
        Me.EasyaccountDataSet.DataSetName = "easyaccountDataSet"
        Me.EasyaccountDataSet.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        'GroupControl3
        Me.DefaultToolTipController1.SetAllowHtmlText(Me.GroupControl3, DevExpress.Utils.DefaultBoolean.[Default])
        Me.GroupControl3.AppearanceCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.GroupControl3.AppearanceCaption.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.GroupControl3.AppearanceCaption.Options.UseFont = True
        Me.GroupControl3.AppearanceCaption.Options.UseForeColor = True
        Me.GroupControl3.Controls.Add(Me.SimpleButton2)
        Me.GroupControl3.Controls.Add(Me.SimpleButton1)
        Me.GroupControl3.Location = New System.Drawing.Point(513, 370)
        Me.GroupControl3.Name = "GroupControl3"
        Me.GroupControl3.Size = New System.Drawing.Size(164, 79)
        Me.GroupControl3.TabIndex = 124
        Me.GroupControl3.Text = "Are You Sure to Save...??"
        Me.GroupControl3.Visible = False
        'SimpleButton2
        Me.SimpleButton2.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.SimpleButton2.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.SimpleButton2.Appearance.Options.UseFont = True
        Me.SimpleButton2.Appearance.Options.UseForeColor = True
        Me.SimpleButton2.Location = New System.Drawing.Point(88, 37)
        Me.SimpleButton2.Name = "SimpleButton2"
        Me.SimpleButton2.Size = New System.Drawing.Size(48, 26)
        Me.SimpleButton2.TabIndex = 9
        Me.SimpleButton2.Text = "No"
        'SimpleButton1
        Me.SimpleButton1.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.SimpleButton1.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.SimpleButton1.Appearance.Options.UseFont = True
        Me.SimpleButton1.Appearance.Options.UseForeColor = True
        Me.SimpleButton1.Location = New System.Drawing.Point(30, 37)
        Me.SimpleButton1.Name = "SimpleButton1"
        Me.SimpleButton1.Size = New System.Drawing.Size(48, 26)
        Me.SimpleButton1.TabIndex = 8
        Me.SimpleButton1.Text = "Yes"
        'GroupControl2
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
        'ComboBoxEdit1
        Me.ComboBoxEdit1.Location = New System.Drawing.Point(126, 23)
        Me.ComboBoxEdit1.Name = "ComboBoxEdit1"
        Me.ComboBoxEdit1.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.ComboBoxEdit1.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ComboBoxEdit1.Properties.Appearance.Options.UseFont = True
        Me.ComboBoxEdit1.Properties.Appearance.Options.UseForeColor = True
        Me.ComboBoxEdit1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit1.Properties.Items.AddRange(New Object() {"Artificial Juridical Person", "Association of Persons", "Body of Individuals", "Company - Non Resident", "Company - Resident", "Co-Operative Society", "Individual/HUF - Non Resident", "individual/HUF - Resident", "Local Authority", "Partnership Firm"})
        Me.ComboBoxEdit1.Size = New System.Drawing.Size(220, 20)
        Me.ComboBoxEdit1.TabIndex = 16
        Me.ComboBoxEdit1.ToolTip = "Select Deductee Category"
        'TextEdit9
        Me.TextEdit9.EditValue = "0.00"
        Me.TextEdit9.Location = New System.Drawing.Point(435, 75)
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
        Me.TextEdit9.Size = New System.Drawing.Size(73, 20)
        Me.TextEdit9.TabIndex = 15
        Me.TextEdit9.ToolTip = "Select SHE Cess %"
        'TextEdit8
        Me.TextEdit8.EditValue = "0.00"
        Me.TextEdit8.Location = New System.Drawing.Point(435, 49)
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
        Me.TextEdit8.Size = New System.Drawing.Size(73, 20)
        Me.TextEdit8.TabIndex = 14
        Me.TextEdit8.ToolTip = "Select Edu.Cess %"
        'TextEdit7
        Me.TextEdit7.EditValue = "0.00"
        Me.TextEdit7.Location = New System.Drawing.Point(435, 23)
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
        Me.TextEdit7.Size = New System.Drawing.Size(73, 20)
        Me.TextEdit7.TabIndex = 13
        Me.TextEdit7.ToolTip = "Select Surcharge %"
        'TextEdit6
        Me.TextEdit6.EditValue = "0.00"
        Me.TextEdit6.Location = New System.Drawing.Point(126, 75)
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
        Me.TextEdit6.Size = New System.Drawing.Size(123, 20)
        Me.TextEdit6.TabIndex = 12
        Me.TextEdit6.ToolTip = "Select TDS %"
        'TextEdit5
        Me.TextEdit5.EditValue = "0.00"
        Me.TextEdit5.Location = New System.Drawing.Point(126, 49)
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
        Me.TextEdit5.Size = New System.Drawing.Size(123, 20)
        Me.TextEdit5.TabIndex = 11
        Me.TextEdit5.ToolTip = "Select Threshold Limit"
        'LabelControl6
        Me.LabelControl6.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl6.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LabelControl6.Appearance.Options.UseFont = True
        Me.LabelControl6.Appearance.Options.UseForeColor = True
        Me.LabelControl6.Location = New System.Drawing.Point(33, 52)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(87, 13)
        Me.LabelControl6.TabIndex = 6
        Me.LabelControl6.Text = "Threshold Limit"
        'LabelControl4
        Me.LabelControl4.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl4.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LabelControl4.Appearance.Options.UseFont = True
        Me.LabelControl4.Appearance.Options.UseForeColor = True
        Me.LabelControl4.Location = New System.Drawing.Point(11, 26)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(109, 13)
        Me.LabelControl4.TabIndex = 4
        Me.LabelControl4.Text = "Deductee Category"
        'LabelControl8
        Me.LabelControl8.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl8.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LabelControl8.Appearance.Options.UseFont = True
        Me.LabelControl8.Appearance.Options.UseForeColor = True
        Me.LabelControl8.Location = New System.Drawing.Point(82, 78)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Size = New System.Drawing.Size(38, 13)
        Me.LabelControl8.TabIndex = 8
        Me.LabelControl8.Text = "TDS %"
        'LabelControl7
        Me.LabelControl7.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl7.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LabelControl7.Appearance.Options.UseFont = True
        Me.LabelControl7.Appearance.Options.UseForeColor = True
        Me.LabelControl7.Location = New System.Drawing.Point(364, 52)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(65, 13)
        Me.LabelControl7.TabIndex = 7
        Me.LabelControl7.Text = "Edu.Cess %"
        'LabelControl9
        Me.LabelControl9.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl9.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LabelControl9.Appearance.Options.UseFont = True
        Me.LabelControl9.Appearance.Options.UseForeColor = True
        Me.LabelControl9.Location = New System.Drawing.Point(363, 78)
        Me.LabelControl9.Name = "LabelControl9"
        Me.LabelControl9.Size = New System.Drawing.Size(66, 13)
        Me.LabelControl9.TabIndex = 9
        Me.LabelControl9.Text = "SHE Cess %"
        'LabelControl5
        Me.LabelControl5.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl5.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LabelControl5.Appearance.Options.UseFont = True
        Me.LabelControl5.Appearance.Options.UseForeColor = True
        Me.LabelControl5.Location = New System.Drawing.Point(355, 26)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(74, 13)
        Me.LabelControl5.TabIndex = 5
        Me.LabelControl5.Text = "Surcharge %"
        'TextEdit3
        Me.TextEdit3.Location = New System.Drawing.Point(283, 56)
        Me.TextEdit3.Name = "TextEdit3"
        Me.TextEdit3.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.TextEdit3.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextEdit3.Properties.Appearance.Options.UseFont = True
        Me.TextEdit3.Properties.Appearance.Options.UseForeColor = True
        Me.TextEdit3.Size = New System.Drawing.Size(77, 20)
        Me.TextEdit3.TabIndex = 12
        Me.TextEdit3.ToolTip = "Select Payment Code"
        'TextEdit2
        Me.TextEdit2.Location = New System.Drawing.Point(112, 56)
        Me.TextEdit2.Name = "TextEdit2"
        Me.TextEdit2.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.TextEdit2.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextEdit2.Properties.Appearance.Options.UseFont = True
        Me.TextEdit2.Properties.Appearance.Options.UseForeColor = True
        Me.TextEdit2.Size = New System.Drawing.Size(77, 20)
        Me.TextEdit2.TabIndex = 11
        Me.TextEdit2.ToolTip = "Select Section Code"
        'TextEdit1
        Me.TextEdit1.Location = New System.Drawing.Point(112, 30)
        Me.TextEdit1.Name = "TextEdit1"
        Me.TextEdit1.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.TextEdit1.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextEdit1.Properties.Appearance.Options.UseFont = True
        Me.TextEdit1.Properties.Appearance.Options.UseForeColor = True
        Me.TextEdit1.Size = New System.Drawing.Size(248, 20)
        Me.TextEdit1.TabIndex = 10
        Me.TextEdit1.ToolTip = "Select TDS Category"
        'LabelControl3
        Me.LabelControl3.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl3.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LabelControl3.Appearance.Options.UseFont = True
        Me.LabelControl3.Appearance.Options.UseForeColor = True
        Me.LabelControl3.Location = New System.Drawing.Point(195, 59)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(82, 13)
        Me.LabelControl3.TabIndex = 3
        Me.LabelControl3.Text = "Payment Code"
        'LabelControl2
        Me.LabelControl2.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl2.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LabelControl2.Appearance.Options.UseFont = True
        Me.LabelControl2.Appearance.Options.UseForeColor = True
        Me.LabelControl2.Location = New System.Drawing.Point(33, 59)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(73, 13)
        Me.LabelControl2.TabIndex = 2
        Me.LabelControl2.Text = "Section Code"
        'LabelControl1
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl1.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LabelControl1.Appearance.Options.UseFont = True
        Me.LabelControl1.Appearance.Options.UseForeColor = True
        Me.LabelControl1.Location = New System.Drawing.Point(29, 33)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(77, 13)
        Me.LabelControl1.TabIndex = 1
        Me.LabelControl1.Text = "TDS Category"
        'TDSPayeeListQueryDataGridView
        Me.DefaultToolTipController1.SetAllowHtmlText(Me.TDSPayeeListQueryDataGridView, DevExpress.Utils.DefaultBoolean.[Default])
        Me.TDSPayeeListQueryDataGridView.AllowUserToAddRows = False
        Me.TDSPayeeListQueryDataGridView.AllowUserToDeleteRows = False
        Me.TDSPayeeListQueryDataGridView.AllowUserToResizeRows = False
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.LightSkyBlue
        Me.TDSPayeeListQueryDataGridView.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle5
        Me.TDSPayeeListQueryDataGridView.AutoGenerateColumns = False
        Me.TDSPayeeListQueryDataGridView.BackgroundColor = System.Drawing.Color.LightSkyBlue
        Me.TDSPayeeListQueryDataGridView.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TDSPayeeListQueryDataGridView.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Raised
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.PowderBlue
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.TDSPayeeListQueryDataGridView.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.TDSPayeeListQueryDataGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.PayeeCatCol, Me.LimitToCol, Me.TDSCol, Me.SurchargeCol, Me.EduCessCol, Me.SHECessCol, Me.TDSCatCol, Me.PayeeIDCol, Me.ThresholdLimitFromCol, Me.TDSIDCol})
        Me.TDSPayeeListQueryDataGridView.DataSource = Me.TDSPayeeListQueryBindingSource
        Me.TDSPayeeListQueryDataGridView.GridColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TDSPayeeListQueryDataGridView.Location = New System.Drawing.Point(14, 192)
        Me.TDSPayeeListQueryDataGridView.Name = "TDSPayeeListQueryDataGridView"
        Me.TDSPayeeListQueryDataGridView.ReadOnly = True
        Me.TDSPayeeListQueryDataGridView.RowHeadersVisible = False
        Me.TDSPayeeListQueryDataGridView.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TDSPayeeListQueryDataGridView.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.TDSPayeeListQueryDataGridView.Size = New System.Drawing.Size(663, 257)
        Me.TDSPayeeListQueryDataGridView.TabIndex = 124
        'PayeeCatCol
        Me.PayeeCatCol.DataPropertyName = "PayeeCat"
        Me.PayeeCatCol.HeaderText = "Deductee Category"
        Me.PayeeCatCol.Name = "PayeeCatCol"
        Me.PayeeCatCol.ReadOnly = True
        Me.PayeeCatCol.Width = 200
        'LimitToCol
        Me.LimitToCol.DataPropertyName = "LimitTo"
        Me.LimitToCol.HeaderText = "Threshold Limit"
        Me.LimitToCol.Name = "LimitToCol"
        Me.LimitToCol.ReadOnly = True
        'TDSCol
        Me.TDSCol.DataPropertyName = "TDS"
        DataGridViewCellStyle7.Format = "N2"
        DataGridViewCellStyle7.NullValue = Nothing
        Me.TDSCol.DefaultCellStyle = DataGridViewCellStyle7
        Me.TDSCol.HeaderText = "TDS %"
        Me.TDSCol.Name = "TDSCol"
        Me.TDSCol.ReadOnly = True
        Me.TDSCol.Width = 75
        'SurchargeCol
        Me.SurchargeCol.DataPropertyName = "Surcharge"
        DataGridViewCellStyle8.Format = "N2"
        DataGridViewCellStyle8.NullValue = Nothing
        Me.SurchargeCol.DefaultCellStyle = DataGridViewCellStyle8
        Me.SurchargeCol.HeaderText = "Surcharge %"
        Me.SurchargeCol.Name = "SurchargeCol"
        Me.SurchargeCol.ReadOnly = True
        Me.SurchargeCol.Width = 90
        'EduCessCol
        Me.EduCessCol.DataPropertyName = "EduCess"
        DataGridViewCellStyle9.Format = "N2"
        DataGridViewCellStyle9.NullValue = Nothing
        Me.EduCessCol.DefaultCellStyle = DataGridViewCellStyle9
        Me.EduCessCol.HeaderText = "Edu.Cess %"
        Me.EduCessCol.Name = "EduCessCol"
        Me.EduCessCol.ReadOnly = True
        Me.EduCessCol.Width = 90
        'SHECessCol
        Me.SHECessCol.DataPropertyName = "SHECess"
        DataGridViewCellStyle10.Format = "N2"
        DataGridViewCellStyle10.NullValue = Nothing
        Me.SHECessCol.DefaultCellStyle = DataGridViewCellStyle10
        Me.SHECessCol.HeaderText = "SHE Cess %"
        Me.SHECessCol.Name = "SHECessCol"
        Me.SHECessCol.ReadOnly = True
        Me.SHECessCol.Width = 90
        'TDSCatCol
        Me.TDSCatCol.DataPropertyName = "TDSCat"
        Me.TDSCatCol.HeaderText = "TDSCat"
        Me.TDSCatCol.Name = "TDSCatCol"
        Me.TDSCatCol.ReadOnly = True
        Me.TDSCatCol.Visible = False
        'PayeeIDCol
        Me.PayeeIDCol.DataPropertyName = "PayeeID"
        Me.PayeeIDCol.HeaderText = "PayeeID"
        Me.PayeeIDCol.Name = "PayeeIDCol"
        Me.PayeeIDCol.ReadOnly = True
        Me.PayeeIDCol.Visible = False
        'ThresholdLimitFromCol
        Me.ThresholdLimitFromCol.DataPropertyName = "ThresholdLimitFrom"
        DataGridViewCellStyle2.Format = "N2"
        DataGridViewCellStyle2.NullValue = Nothing
        Me.ThresholdLimitFromCol.DefaultCellStyle = DataGridViewCellStyle2
        Me.ThresholdLimitFromCol.HeaderText = "ThresholdLimitFrom"
        Me.ThresholdLimitFromCol.Name = "ThresholdLimitFromCol"
        Me.ThresholdLimitFromCol.ReadOnly = True
        Me.ThresholdLimitFromCol.Visible = False
        'TDSIDCol
        Me.TDSIDCol.DataPropertyName = "TDSID"
        Me.TDSIDCol.HeaderText = "TDSID"
        Me.TDSIDCol.Name = "TDSIDCol"
        Me.TDSIDCol.ReadOnly = True
        Me.TDSIDCol.Visible = False
        'TDSPayeeListQueryBindingSource
        Me.TDSPayeeListQueryBindingSource.DataMember = "TDSPayeeListQuery"
        Me.TDSPayeeListQueryBindingSource.DataSource = Me.EasyaccountDataSet
        'Timer1
        Me.Timer1.Interval = 500
        'TATDSPayeeListQuery
        Me.TATDSPayeeListQuery.ClearBeforeFill = True
        'TATDSCatQuery
        Me.TATDSCatQuery.ClearBeforeFill = True
        'TDSCategory
        Me.DefaultToolTipController1.SetAllowHtmlText(Me, DevExpress.Utils.DefaultBoolean.[Default])
        Me.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(689, 568)
        Me.Controls.Add(Me.GroupControl1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "TDSCategory"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "TDS Payee Master"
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
        CType(Me.TDSCatQueryDataGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TDSCatQueryBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EasyaccountDataSet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl3.ResumeLayout(False)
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
        CType(Me.TDSPayeeListQueryDataGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TDSPayeeListQueryBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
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
    Friend WithEvents NewTDSPayeeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeleteTDSPayeeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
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
    Friend WithEvents TDSPayeeListQueryBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents EasyaccountDataSet As easyaccount.easyaccountDataSet
    Friend WithEvents TATDSPayeeListQuery As easyaccount.easyaccountDataSetTableAdapters.TDSPayeeListQueryTableAdapter
    Friend WithEvents TDSPayeeListQueryDataGridView As System.Windows.Forms.DataGridView
    Friend WithEvents TDSCatQueryBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents TATDSCatQuery As easyaccount.easyaccountDataSetTableAdapters.TDSCatQueryTableAdapter
    Friend WithEvents TDSCatQueryDataGridView As System.Windows.Forms.DataGridView
    Friend WithEvents TDSCatCol1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SectionCodeCol1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PaymentCodeCol1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TDSIDCol1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ComboBoxEdit1 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents PayeeCatCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LimitToCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TDSCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SurchargeCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents EduCessCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SHECessCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TDSCatCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PayeeIDCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ThresholdLimitFromCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TDSIDCol As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
