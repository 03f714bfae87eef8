Partial Class ServiceContract
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()

        Dim DataGridViewCellStyle75 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle76 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle77 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle78 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle79 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle80 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle81 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle82 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle83 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle84 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle85 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle86 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle87 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle88 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle89 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ServiceContract))
        ComboBoxEdit23.Location = New System.Drawing.Point(128, 89)
        ComboBoxEdit23.Name = "ComboBoxEdit23"
        ComboBoxEdit23.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ComboBoxEdit23.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        ComboBoxEdit23.Properties.Appearance.Options.UseFont = True
        ComboBoxEdit23.Properties.Appearance.Options.UseForeColor = True
        ComboBoxEdit23.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        ComboBoxEdit23.Properties.Items.AddRange(New Object() {"Warrenty", "Chargable"})
        ComboBoxEdit23.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        ComboBoxEdit23.Size = New System.Drawing.Size(99, 20)
        ComboBoxEdit23.TabIndex = 56
        LabelControl12.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        LabelControl12.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        LabelControl12.Appearance.Options.UseFont = True
        LabelControl12.Appearance.Options.UseForeColor = True
        LabelControl12.Location = New System.Drawing.Point(42, 92)
        LabelControl12.Name = "LabelControl12"
        LabelControl12.Size = New System.Drawing.Size(80, 13)
        LabelControl12.TabIndex = 57
        LabelControl12.Text = "Contract Type"
        LabelControl9.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        LabelControl9.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        LabelControl9.Appearance.Options.UseFont = True
        LabelControl9.Appearance.Options.UseForeColor = True
        LabelControl9.Location = New System.Drawing.Point(5, 124)
        LabelControl9.Name = "LabelControl9"
        LabelControl9.Size = New System.Drawing.Size(297, 13)
        LabelControl9.TabIndex = 55
        LabelControl9.Text = "GC-General Check Up / PM - Preventive Maintenance"
        LabelControl9.Visible = False
        DateEdit8.EditValue = New Date(2008, 5, 20, 0, 0, 0, 0)
        DateEdit8.Location = New System.Drawing.Point(289, 68)
        DateEdit8.Name = "DateEdit8"
        DateEdit8.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[False]
        DateEdit8.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        DateEdit8.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        DateEdit8.Properties.Appearance.Options.UseFont = True
        DateEdit8.Properties.Appearance.Options.UseForeColor = True
        DateEdit8.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        DateEdit8.Properties.Mask.BeepOnError = True
        DateEdit8.Properties.Mask.UseMaskAsDisplayFormat = True
        DateEdit8.Properties.ShowToday = False
        DateEdit8.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        DateEdit8.Size = New System.Drawing.Size(98, 20)
        DateEdit8.TabIndex = 53
        DateEdit8.ToolTip = "Select Bill Date"
        DateEdit7.EditValue = New Date(2008, 5, 20, 0, 0, 0, 0)
        DateEdit7.Location = New System.Drawing.Point(128, 68)
        DateEdit7.Name = "DateEdit7"
        DateEdit7.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[False]
        DateEdit7.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        DateEdit7.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        DateEdit7.Properties.Appearance.Options.UseFont = True
        DateEdit7.Properties.Appearance.Options.UseForeColor = True
        DateEdit7.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        DateEdit7.Properties.Mask.BeepOnError = True
        DateEdit7.Properties.Mask.UseMaskAsDisplayFormat = True
        DateEdit7.Properties.ShowToday = False
        DateEdit7.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        DateEdit7.Size = New System.Drawing.Size(98, 20)
        DateEdit7.TabIndex = 54
        DateEdit7.ToolTip = "Select Bill Date"
        LabelControl52.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        LabelControl52.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        LabelControl52.Appearance.Options.UseFont = True
        LabelControl52.Appearance.Options.UseForeColor = True
        LabelControl52.Location = New System.Drawing.Point(239, 71)
        LabelControl52.Name = "LabelControl52"
        LabelControl52.Size = New System.Drawing.Size(44, 13)
        LabelControl52.TabIndex = 29
        LabelControl52.Text = "To Date"
        DateEdit6.EditValue = New Date(2008, 5, 20, 0, 0, 0, 0)
        DateEdit6.Location = New System.Drawing.Point(289, 89)
        DateEdit6.Name = "DateEdit6"
        DateEdit6.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[False]
        DateEdit6.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        DateEdit6.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        DateEdit6.Properties.Appearance.Options.UseFont = True
        DateEdit6.Properties.Appearance.Options.UseForeColor = True
        DateEdit6.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        DateEdit6.Properties.Mask.BeepOnError = True
        DateEdit6.Properties.Mask.UseMaskAsDisplayFormat = True
        DateEdit6.Properties.ShowToday = False
        DateEdit6.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        DateEdit6.Size = New System.Drawing.Size(98, 20)
        DateEdit6.TabIndex = 48
        DateEdit6.ToolTip = "Select Bill Date"
        LabelControl50.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        LabelControl50.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        LabelControl50.Appearance.Options.UseFont = True
        LabelControl50.Appearance.Options.UseForeColor = True
        LabelControl50.Location = New System.Drawing.Point(231, 92)
        LabelControl50.Name = "LabelControl50"
        LabelControl50.Size = New System.Drawing.Size(52, 13)
        LabelControl50.TabIndex = 47
        LabelControl50.Text = "Due Date"
        ComboBoxEdit9.EditValue = "Credit Bill"
        ComboBoxEdit9.Location = New System.Drawing.Point(128, 47)
        ComboBoxEdit9.Name = "ComboBoxEdit9"
        ComboBoxEdit9.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ComboBoxEdit9.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        ComboBoxEdit9.Properties.Appearance.Options.UseFont = True
        ComboBoxEdit9.Properties.Appearance.Options.UseForeColor = True
        ComboBoxEdit9.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        ComboBoxEdit9.Properties.Items.AddRange(New Object() {"Cash Bill", "Credit Bill"})
        ComboBoxEdit9.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        ComboBoxEdit9.Size = New System.Drawing.Size(99, 20)
        ComboBoxEdit9.TabIndex = 2
        ComboBoxEdit8.Location = New System.Drawing.Point(128, 26)
        ComboBoxEdit8.Name = "ComboBoxEdit8"
        ComboBoxEdit8.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ComboBoxEdit8.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        ComboBoxEdit8.Properties.Appearance.Options.UseFont = True
        ComboBoxEdit8.Properties.Appearance.Options.UseForeColor = True
        ComboBoxEdit8.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        ComboBoxEdit8.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        ComboBoxEdit8.Size = New System.Drawing.Size(291, 20)
        ComboBoxEdit8.TabIndex = 1
        LabelControl53.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        LabelControl53.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        LabelControl53.Appearance.Options.UseFont = True
        LabelControl53.Appearance.Options.UseForeColor = True
        LabelControl53.Location = New System.Drawing.Point(11, 71)
        LabelControl53.Name = "LabelControl53"
        LabelControl53.Size = New System.Drawing.Size(111, 13)
        LabelControl53.TabIndex = 28
        LabelControl53.Text = "Contract From Date"
        LabelControl10.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        LabelControl10.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        LabelControl10.Appearance.Options.UseFont = True
        LabelControl10.Appearance.Options.UseForeColor = True
        LabelControl10.Location = New System.Drawing.Point(38, 29)
        LabelControl10.Name = "LabelControl10"
        LabelControl10.Size = New System.Drawing.Size(84, 13)
        LabelControl10.TabIndex = 12
        LabelControl10.Text = "Service Ledger"
        LabelControl8.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        LabelControl8.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        LabelControl8.Appearance.Options.UseFont = True
        LabelControl8.Appearance.Options.UseForeColor = True
        LabelControl8.Location = New System.Drawing.Point(55, 50)
        LabelControl8.Name = "LabelControl8"
        LabelControl8.Size = New System.Drawing.Size(67, 13)
        LabelControl8.TabIndex = 11
        LabelControl8.Text = "Credit/Cash"
        LabelControl43.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        LabelControl43.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        LabelControl43.Appearance.ForeColor = System.Drawing.Color.White
        LabelControl43.Appearance.Options.UseBackColor = True
        LabelControl43.Appearance.Options.UseFont = True
        LabelControl43.Appearance.Options.UseForeColor = True
        LabelControl43.Location = New System.Drawing.Point(175, 357)
        LabelControl43.Name = "LabelControl43"
        LabelControl43.Size = New System.Drawing.Size(7, 13)
        LabelControl43.TabIndex = 177
        LabelControl43.Text = "0"
        LabelControl44.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        LabelControl44.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        LabelControl44.Appearance.Options.UseFont = True
        LabelControl44.Appearance.Options.UseForeColor = True
        LabelControl44.Location = New System.Drawing.Point(5, 357)
        LabelControl44.Name = "LabelControl44"
        LabelControl44.Size = New System.Drawing.Size(164, 13)
        LabelControl44.TabIndex = 176
        LabelControl44.Text = "Last Customer Service Price :"
        DataGridView4.AllowUserToAddRows = False
        DataGridView4.AllowUserToDeleteRows = False
        DataGridView4.AllowUserToResizeColumns = False
        DataGridView4.AllowUserToResizeRows = False
        DataGridViewCellStyle75.BackColor = System.Drawing.Color.LightSkyBlue
        DataGridView4.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle75
        DataGridView4.BackgroundColor = System.Drawing.Color.LightSkyBlue
        DataGridView4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridView4.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Raised
        DataGridViewCellStyle76.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle76.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle76.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle76.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle76.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle76.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle76.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        DataGridView4.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle76
        DataGridView4.ColumnHeadersHeight = 20
        DataGridView4.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridView4.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {SlNoCol11, ItemNameCol11, ItemIDCol11, _1, _2, _3, _4, _5, _6, _7, _8, _9, _10, _11, _12})
        DataGridViewCellStyle77.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle77.BackColor = System.Drawing.Color.PowderBlue
        DataGridViewCellStyle77.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle77.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle77.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle77.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle77.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        DataGridView4.DefaultCellStyle = DataGridViewCellStyle77
        DataGridView4.GridColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridView4.Location = New System.Drawing.Point(762, 274)
        DataGridView4.Name = "DataGridView4"
        DataGridView4.ReadOnly = True
        DataGridView4.RowHeadersVisible = False
        DataGridView4.Size = New System.Drawing.Size(904, 189)
        DataGridView4.TabIndex = 187
        DataGridView4.Visible = False
        DataGridViewCellStyle78.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        SlNoCol11.DefaultCellStyle = DataGridViewCellStyle78
        SlNoCol11.HeaderText = "SlNo"
        SlNoCol11.Name = "SlNoCol11"
        SlNoCol11.ReadOnly = True
        SlNoCol11.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        SlNoCol11.Width = 40
        ItemNameCol11.HeaderText = "Item Name"
        ItemNameCol11.Name = "ItemNameCol11"
        ItemNameCol11.ReadOnly = True
        ItemNameCol11.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        ItemNameCol11.Width = 180
        ItemIDCol11.HeaderText = "ItemID"
        ItemIDCol11.Name = "ItemIDCol11"
        ItemIDCol11.ReadOnly = True
        ItemIDCol11.Visible = False
        _1.HeaderText = "12/2010"
        _1.Name = "_1"
        _1.ReadOnly = True
        _1.Width = 55
        _2.HeaderText = "2"
        _2.Name = "_2"
        _2.ReadOnly = True
        _2.Width = 55
        _3.HeaderText = "3"
        _3.Name = "_3"
        _3.ReadOnly = True
        _3.Width = 55
        _4.HeaderText = "4"
        _4.Name = "_4"
        _4.ReadOnly = True
        _4.Width = 55
        _5.HeaderText = "5"
        _5.Name = "_5"
        _5.ReadOnly = True
        _5.Width = 55
        _6.HeaderText = "6"
        _6.Name = "_6"
        _6.ReadOnly = True
        _6.Width = 55
        _7.HeaderText = "7"
        _7.Name = "_7"
        _7.ReadOnly = True
        _7.Width = 55
        _8.HeaderText = "8"
        _8.Name = "_8"
        _8.ReadOnly = True
        _8.Width = 55
        _9.HeaderText = "9"
        _9.Name = "_9"
        _9.ReadOnly = True
        _9.Width = 55
        _10.HeaderText = "10"
        _10.Name = "_10"
        _10.ReadOnly = True
        _10.Width = 55
        _11.HeaderText = "11"
        _11.Name = "_11"
        _11.ReadOnly = True
        _11.Width = 55
        _12.HeaderText = "12"
        _12.Name = "_12"
        _12.ReadOnly = True
        _12.Width = 55
        DataGridView1.AllowUserToAddRows = False
        DataGridView1.AllowUserToDeleteRows = False
        DataGridView1.AllowUserToResizeColumns = False
        DataGridView1.AllowUserToResizeRows = False
        DataGridViewCellStyle79.BackColor = System.Drawing.Color.LightSkyBlue
        DataGridView1.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle79
        DataGridView1.BackgroundColor = System.Drawing.Color.LightSkyBlue
        DataGridView1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridView1.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Raised
        DataGridViewCellStyle80.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle80.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle80.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle80.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle80.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle80.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle80.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        DataGridView1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle80
        DataGridView1.ColumnHeadersHeight = 20
        DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {SlNoCol, ItemCodeCol, ItemNameCol, QtyCol, QtyUnitCol, FreeCol, PriceCol, PriceUnitCol, DisCol, SchemeDisCol, AmountCol, MainUnitCol, InnerUnitCol, UnitNosCol, DecPlaceCol, UnitTypeCol, SalesPerCol, ItemIDCol, VATPerCol, DutyTypeCol, DescriptionCol, PurPriceCol, SalesOrdIDCol, OldItemIDCol})
        DataGridViewCellStyle81.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle81.BackColor = System.Drawing.Color.PowderBlue
        DataGridViewCellStyle81.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle81.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle81.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle81.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle81.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        DataGridView1.DefaultCellStyle = DataGridViewCellStyle81
        DataGridView1.GridColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridView1.Location = New System.Drawing.Point(5, 167)
        DataGridView1.Name = "DataGridView1"
        DataGridView1.ReadOnly = True
        DataGridView1.RowHeadersVisible = False
        DataGridView1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        DataGridView1.Size = New System.Drawing.Size(904, 189)
        DataGridView1.TabIndex = 2
        DataGridViewCellStyle82.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        SlNoCol.DefaultCellStyle = DataGridViewCellStyle82
        SlNoCol.HeaderText = "SlNo"
        SlNoCol.Name = "SlNoCol"
        SlNoCol.ReadOnly = True
        SlNoCol.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        SlNoCol.Width = 40
        ItemCodeCol.HeaderText = "Item Code"
        ItemCodeCol.Name = "ItemCodeCol"
        ItemCodeCol.ReadOnly = True
        ItemCodeCol.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        ItemNameCol.HeaderText = "Item Name"
        ItemNameCol.Name = "ItemNameCol"
        ItemNameCol.ReadOnly = True
        ItemNameCol.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        ItemNameCol.Width = 190
        DataGridViewCellStyle83.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        QtyCol.DefaultCellStyle = DataGridViewCellStyle83
        QtyCol.HeaderText = "Quantity"
        QtyCol.Name = "QtyCol"
        QtyCol.ReadOnly = True
        QtyCol.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        QtyCol.Width = 75
        QtyUnitCol.HeaderText = "Unit"
        QtyUnitCol.Name = "QtyUnitCol"
        QtyUnitCol.ReadOnly = True
        QtyUnitCol.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        QtyUnitCol.Width = 60
        DataGridViewCellStyle84.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        FreeCol.DefaultCellStyle = DataGridViewCellStyle84
        FreeCol.HeaderText = "Free Nos"
        FreeCol.Name = "FreeCol"
        FreeCol.ReadOnly = True
        FreeCol.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        FreeCol.Width = 60
        DataGridViewCellStyle85.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        PriceCol.DefaultCellStyle = DataGridViewCellStyle85
        PriceCol.HeaderText = "Price"
        PriceCol.Name = "PriceCol"
        PriceCol.ReadOnly = True
        PriceCol.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        PriceCol.Width = 70
        PriceUnitCol.HeaderText = "Per Unit"
        PriceUnitCol.Name = "PriceUnitCol"
        PriceUnitCol.ReadOnly = True
        PriceUnitCol.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        PriceUnitCol.Width = 60
        DataGridViewCellStyle86.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DisCol.DefaultCellStyle = DataGridViewCellStyle86
        DisCol.HeaderText = "Pr Dis %"
        DisCol.Name = "DisCol"
        DisCol.ReadOnly = True
        DisCol.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        DisCol.Width = 65
        SchemeDisCol.HeaderText = "Sch.Dis %"
        SchemeDisCol.Name = "SchemeDisCol"
        SchemeDisCol.ReadOnly = True
        SchemeDisCol.Width = 70
        DataGridViewCellStyle87.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        AmountCol.DefaultCellStyle = DataGridViewCellStyle87
        AmountCol.HeaderText = "Amount"
        AmountCol.Name = "AmountCol"
        AmountCol.ReadOnly = True
        AmountCol.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        AmountCol.Width = 95
        MainUnitCol.HeaderText = "mainunit"
        MainUnitCol.Name = "MainUnitCol"
        MainUnitCol.ReadOnly = True
        MainUnitCol.Visible = False
        InnerUnitCol.HeaderText = "innerunit"
        InnerUnitCol.Name = "InnerUnitCol"
        InnerUnitCol.ReadOnly = True
        InnerUnitCol.Visible = False
        DataGridViewCellStyle88.Format = "N2"
        DataGridViewCellStyle88.NullValue = Nothing
        UnitNosCol.DefaultCellStyle = DataGridViewCellStyle88
        UnitNosCol.HeaderText = "unitnos"
        UnitNosCol.Name = "UnitNosCol"
        UnitNosCol.ReadOnly = True
        UnitNosCol.Visible = False
        DataGridViewCellStyle89.Format = "N2"
        DataGridViewCellStyle89.NullValue = Nothing
        DecPlaceCol.DefaultCellStyle = DataGridViewCellStyle89
        DecPlaceCol.HeaderText = "DecPlace"
        DecPlaceCol.Name = "DecPlaceCol"
        DecPlaceCol.ReadOnly = True
        DecPlaceCol.Visible = False
        UnitTypeCol.HeaderText = "UnitType"
        UnitTypeCol.Name = "UnitTypeCol"
        UnitTypeCol.ReadOnly = True
        UnitTypeCol.Visible = False
        SalesPerCol.HeaderText = "SalesPer"
        SalesPerCol.Name = "SalesPerCol"
        SalesPerCol.ReadOnly = True
        SalesPerCol.Visible = False
        ItemIDCol.HeaderText = "ItemID"
        ItemIDCol.Name = "ItemIDCol"
        ItemIDCol.ReadOnly = True
        ItemIDCol.Visible = False
        VATPerCol.HeaderText = "VATPerCol"
        VATPerCol.Name = "VATPerCol"
        VATPerCol.ReadOnly = True
        VATPerCol.Visible = False
        DutyTypeCol.HeaderText = "dutytype"
        DutyTypeCol.Name = "DutyTypeCol"
        DutyTypeCol.ReadOnly = True
        DutyTypeCol.Visible = False
        DescriptionCol.HeaderText = "Description"
        DescriptionCol.Name = "DescriptionCol"
        DescriptionCol.ReadOnly = True
        DescriptionCol.Visible = False
        PurPriceCol.HeaderText = "PurPrice"
        PurPriceCol.Name = "PurPriceCol"
        PurPriceCol.ReadOnly = True
        PurPriceCol.Visible = False
        SalesOrdIDCol.HeaderText = "SalesOrdID"
        SalesOrdIDCol.Name = "SalesOrdIDCol"
        SalesOrdIDCol.ReadOnly = True
        SalesOrdIDCol.Visible = False
        OldItemIDCol.HeaderText = "OldItemID"
        OldItemIDCol.Name = "OldItemIDCol"
        OldItemIDCol.ReadOnly = True
        OldItemIDCol.Visible = False
        DefaultLookAndFeel1.LookAndFeel.SkinName = "Money Twins"
        Timer2.Enabled = True
        Timer2.Interval = 500
        TAPartyMastQuery.ClearBeforeFill = True
        TAItemMaster.ClearBeforeFill = True
        TALedMastQuery.ClearBeforeFill = True
        Timer3.Interval = 500
        OpenFileDialog1.FileName = "OpenFileDialog1"
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(915, 667)
        Me.Controls.Add(GroupControl1)
        Me.Controls.Add(ToolStrip1)
        Me.Controls.Add(StatusStrip1)
        Me.Controls.Add(MenuStrip1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HelpButton = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = MenuStrip1
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ServiceContract"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Service Contract"
        CType(ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        MenuStrip1.ResumeLayout(False)
        MenuStrip1.PerformLayout()
        StatusStrip1.ResumeLayout(False)
        StatusStrip1.PerformLayout()
        ToolStrip1.ResumeLayout(False)
        ToolStrip1.PerformLayout()
        CType(GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        GroupControl1.ResumeLayout(False)
        GroupControl1.PerformLayout()
        CType(GroupControl7, System.ComponentModel.ISupportInitialize).EndInit()
        GroupControl7.ResumeLayout(False)
        GroupControl7.PerformLayout()
        CType(PopupContainerEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(PopupContainerControl1, System.ComponentModel.ISupportInitialize).EndInit()
        PopupContainerControl1.ResumeLayout(False)
        PopupContainerControl1.PerformLayout()
        CType(ComboBoxEdit3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(ComboBoxEdit2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(DateEdit4.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(DateEdit4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(DateEdit5.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(DateEdit5.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(DataGridView3, System.ComponentModel.ISupportInitialize).EndInit()
        ToolStrip2.ResumeLayout(False)
        ToolStrip2.PerformLayout()
        CType(PartyMastQueryDataGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(PartyMastQueryBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(EasyaccountDataSet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(ComboBoxEdit7.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(GroupControl11, System.ComponentModel.ISupportInitialize).EndInit()
        GroupControl11.ResumeLayout(False)
        GroupControl11.PerformLayout()
        CType(XtraTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        XtraTabControl1.ResumeLayout(False)
        XtraTabPage2.ResumeLayout(False)
        XtraTabPage2.PerformLayout()
        CType(TextEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(ListBoxControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(TextEdit28.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(ComboBoxEdit18.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(ComboBoxEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(GroupControl13, System.ComponentModel.ISupportInitialize).EndInit()
        GroupControl13.ResumeLayout(False)
        GroupControl13.PerformLayout()
        CType(ComboBoxEdit11.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(GroupControl12, System.ComponentModel.ISupportInitialize).EndInit()
        GroupControl12.ResumeLayout(False)
        CType(TextEdit30.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(GroupControl8, System.ComponentModel.ISupportInitialize).EndInit()
        GroupControl8.ResumeLayout(False)
        GroupControl8.PerformLayout()
        CType(GroupControl10, System.ComponentModel.ISupportInitialize).EndInit()
        GroupControl10.ResumeLayout(False)
        CType(TextEdit29.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(ComboBoxEdit6.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(DGVItemMaster, System.ComponentModel.ISupportInitialize).EndInit()
        CType(ItemMasterBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(TextEdit14.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(LedMastQueryDataGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(LedMastQueryBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(GroupControl5, System.ComponentModel.ISupportInitialize).EndInit()
        GroupControl5.ResumeLayout(False)
        CType(TextEdit25.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(TextEdit24.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(TextEdit23.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(TextEdit22.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(ComboBoxEdit5.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(TextEdit21.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(ComboBoxEdit4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(TextEdit20.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(TextEdit19.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(TextEdit18.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(TextEdit17.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(DataGridView2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(GroupControl2, System.ComponentModel.ISupportInitialize).EndInit()
        GroupControl2.ResumeLayout(False)
        GroupControl2.PerformLayout()
        CType(TextEdit6.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(TextEdit5.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(TextEdit4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(TextEdit3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(DateEdit1.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(DateEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(TextEdit2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(TextEdit26.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(GroupControl3, System.ComponentModel.ISupportInitialize).EndInit()
        GroupControl3.ResumeLayout(False)
        GroupControl3.PerformLayout()
        CType(ComboBoxEdit23.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(DateEdit8.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(DateEdit8.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(DateEdit7.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(DateEdit7.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(DateEdit6.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(DateEdit6.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(ComboBoxEdit9.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(ComboBoxEdit8.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(DataGridView4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
