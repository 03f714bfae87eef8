Partial Class LedgerMast
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle23 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle24 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle25 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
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
        Me.ComboBoxEdit10.EditValue = "None"
        Me.ComboBoxEdit10.Location = New System.Drawing.Point(308, 274)
        Me.ComboBoxEdit10.Name = "ComboBoxEdit10"
        Me.ComboBoxEdit10.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.ComboBoxEdit10.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ComboBoxEdit10.Properties.Appearance.Options.UseFont = True
        Me.ComboBoxEdit10.Properties.Appearance.Options.UseForeColor = True
        Me.ComboBoxEdit10.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit10.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.ComboBoxEdit10.Size = New System.Drawing.Size(140, 20)
        Me.ComboBoxEdit10.TabIndex = 18
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label16.Location = New System.Drawing.Point(265, 130)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(44, 13)
        Me.Label16.TabIndex = 11
        Me.Label16.Text = "Mobile"
        '
        'TextEdit15
        '
        Me.TextEdit15.EditValue = "0.00"
        Me.TextEdit15.Location = New System.Drawing.Point(328, 232)
        Me.TextEdit15.Name = "TextEdit15"
        Me.TextEdit15.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextEdit15.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextEdit15.Properties.Appearance.Options.UseFont = True
        Me.TextEdit15.Properties.Appearance.Options.UseForeColor = True
        Me.TextEdit15.Properties.Appearance.Options.UseTextOptions = True
        Me.TextEdit15.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.TextEdit15.Properties.Mask.BeepOnError = True
        Me.TextEdit15.Properties.Mask.EditMask = "f2"
        Me.TextEdit15.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit15.Size = New System.Drawing.Size(120, 20)
        Me.TextEdit15.TabIndex = 17
        '
        'TextEdit28
        '
        Me.TextEdit28.Location = New System.Drawing.Point(109, 22)
        Me.TextEdit28.Name = "TextEdit28"
        Me.TextEdit28.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextEdit28.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextEdit28.Properties.Appearance.Options.UseFont = True
        Me.TextEdit28.Properties.Appearance.Options.UseForeColor = True
        Me.TextEdit28.Size = New System.Drawing.Size(121, 20)
        Me.TextEdit28.TabIndex = 0
        '
        'Label31
        '
        Me.Label31.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label31.Location = New System.Drawing.Point(233, 277)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(74, 13)
        Me.Label31.TabIndex = 152
        Me.Label31.Text = "Price Group"
        '
        'TextEdit16
        '
        Me.TextEdit16.Location = New System.Drawing.Point(109, 148)
        Me.TextEdit16.Name = "TextEdit16"
        Me.TextEdit16.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextEdit16.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextEdit16.Properties.Appearance.Options.UseFont = True
        Me.TextEdit16.Properties.Appearance.Options.UseForeColor = True
        Me.TextEdit16.Size = New System.Drawing.Size(155, 20)
        Me.TextEdit16.TabIndex = 10
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label14.Location = New System.Drawing.Point(57, 214)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(48, 13)
        Me.Label14.TabIndex = 1
        Me.Label14.Text = "TIN No"
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label47.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label47.Location = New System.Drawing.Point(235, 25)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(68, 13)
        Me.Label47.TabIndex = 14
        Me.Label47.Text = "Party Type"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label18.Location = New System.Drawing.Point(78, 151)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(27, 13)
        Me.Label18.TabIndex = 10
        Me.Label18.Text = "Fax"
        '
        'ComboBoxEdit5
        '
        Me.ComboBoxEdit5.Location = New System.Drawing.Point(308, 22)
        Me.ComboBoxEdit5.Name = "ComboBoxEdit5"
        Me.ComboBoxEdit5.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.ComboBoxEdit5.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ComboBoxEdit5.Properties.Appearance.Options.UseFont = True
        Me.ComboBoxEdit5.Properties.Appearance.Options.UseForeColor = True
        Me.ComboBoxEdit5.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.DropDown)})
        Me.ComboBoxEdit5.Properties.Sorted = True
        Me.ComboBoxEdit5.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.ComboBoxEdit5.Size = New System.Drawing.Size(140, 20)
        Me.ComboBoxEdit5.TabIndex = 1
        '
        'TextEdit17
        '
        Me.TextEdit17.Location = New System.Drawing.Point(314, 148)
        Me.TextEdit17.Name = "TextEdit17"
        Me.TextEdit17.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextEdit17.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextEdit17.Properties.Appearance.Options.UseFont = True
        Me.TextEdit17.Properties.Appearance.Options.UseForeColor = True
        Me.TextEdit17.Properties.Mask.BeepOnError = True
        Me.TextEdit17.Size = New System.Drawing.Size(134, 20)
        Me.TextEdit17.TabIndex = 11
        '
        'TextEdit21
        '
        Me.TextEdit21.Location = New System.Drawing.Point(109, 64)
        Me.TextEdit21.Name = "TextEdit21"
        Me.TextEdit21.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextEdit21.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextEdit21.Properties.Appearance.Options.UseFont = True
        Me.TextEdit21.Properties.Appearance.Options.UseForeColor = True
        Me.TextEdit21.Size = New System.Drawing.Size(339, 20)
        Me.TextEdit21.TabIndex = 2
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label19.Location = New System.Drawing.Point(72, 173)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(33, 13)
        Me.Label19.TabIndex = 9
        Me.Label19.Text = "Web"
        '
        'TextEdit22
        '
        Me.TextEdit22.Location = New System.Drawing.Point(109, 85)
        Me.TextEdit22.Name = "TextEdit22"
        Me.TextEdit22.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextEdit22.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextEdit22.Properties.Appearance.Options.UseFont = True
        Me.TextEdit22.Properties.Appearance.Options.UseForeColor = True
        Me.TextEdit22.Size = New System.Drawing.Size(128, 20)
        Me.TextEdit22.TabIndex = 3
        '
        'TextEdit18
        '
        Me.TextEdit18.Location = New System.Drawing.Point(110, 169)
        Me.TextEdit18.Name = "TextEdit18"
        Me.TextEdit18.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextEdit18.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextEdit18.Properties.Appearance.Options.UseFont = True
        Me.TextEdit18.Properties.Appearance.Options.UseForeColor = True
        Me.TextEdit18.Size = New System.Drawing.Size(338, 20)
        Me.TextEdit18.TabIndex = 12
        '
        'TextEdit26
        '
        Me.TextEdit26.Location = New System.Drawing.Point(109, 106)
        Me.TextEdit26.Name = "TextEdit26"
        Me.TextEdit26.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextEdit26.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextEdit26.Properties.Appearance.Options.UseFont = True
        Me.TextEdit26.Properties.Appearance.Options.UseForeColor = True
        Me.TextEdit26.Size = New System.Drawing.Size(200, 20)
        Me.TextEdit26.TabIndex = 4
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label21.Location = New System.Drawing.Point(62, 130)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(43, 13)
        Me.Label21.TabIndex = 4
        Me.Label21.Text = "Phone"
        '
        'TextEdit27
        '
        Me.TextEdit27.Location = New System.Drawing.Point(360, 106)
        Me.TextEdit27.Name = "TextEdit27"
        Me.TextEdit27.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextEdit27.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextEdit27.Properties.Appearance.Options.UseFont = True
        Me.TextEdit27.Properties.Appearance.Options.UseForeColor = True
        Me.TextEdit27.Size = New System.Drawing.Size(88, 20)
        Me.TextEdit27.TabIndex = 5
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label22.Location = New System.Drawing.Point(270, 151)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(37, 13)
        Me.Label22.TabIndex = 3
        Me.Label22.Text = "Email"
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label43.Location = New System.Drawing.Point(310, 109)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(53, 13)
        Me.Label43.TabIndex = 12
        Me.Label43.Text = "Pincode"
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label44.Location = New System.Drawing.Point(42, 67)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(63, 13)
        Me.Label44.TabIndex = 7
        Me.Label44.Text = "Address 1"
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label45.Location = New System.Drawing.Point(42, 88)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(63, 13)
        Me.Label45.TabIndex = 6
        Me.Label45.Text = "Address 2"
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label46.Location = New System.Drawing.Point(66, 109)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(39, 13)
        Me.Label46.TabIndex = 5
        Me.Label46.Text = "Place"
        '
        'FBTCatQueryDataGridView
        '
        Me.FBTCatQueryDataGridView.AllowUserToAddRows = False
        Me.FBTCatQueryDataGridView.AllowUserToDeleteRows = False
        Me.FBTCatQueryDataGridView.AllowUserToResizeRows = False
        DataGridViewCellStyle21.BackColor = System.Drawing.Color.LightSkyBlue
        Me.FBTCatQueryDataGridView.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle21
        Me.FBTCatQueryDataGridView.AutoGenerateColumns = False
        Me.FBTCatQueryDataGridView.BackgroundColor = System.Drawing.Color.LightSkyBlue
        Me.FBTCatQueryDataGridView.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle22.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle22.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle22.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle22.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle22.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle22.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.FBTCatQueryDataGridView.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle22
        Me.FBTCatQueryDataGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.FBTIDCol, Me.FBTCatCol, Me.FBTSectionCodeCol})
        Me.FBTCatQueryDataGridView.DataSource = Me.FBTCatQueryBindingSource
        DataGridViewCellStyle23.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle23.BackColor = System.Drawing.Color.PowderBlue
        DataGridViewCellStyle23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle23.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle23.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle23.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle23.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.FBTCatQueryDataGridView.DefaultCellStyle = DataGridViewCellStyle23
        Me.FBTCatQueryDataGridView.GridColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.FBTCatQueryDataGridView.Location = New System.Drawing.Point(612, 25)
        Me.FBTCatQueryDataGridView.Name = "FBTCatQueryDataGridView"
        Me.FBTCatQueryDataGridView.ReadOnly = True
        Me.FBTCatQueryDataGridView.RowHeadersVisible = False
        Me.FBTCatQueryDataGridView.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.FBTCatQueryDataGridView.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.FBTCatQueryDataGridView.Size = New System.Drawing.Size(305, 62)
        Me.FBTCatQueryDataGridView.TabIndex = 152
        Me.FBTCatQueryDataGridView.Visible = False
        '
        'FBTIDCol
        '
        Me.FBTIDCol.DataPropertyName = "FBTID"
        Me.FBTIDCol.HeaderText = "FBTID"
        Me.FBTIDCol.Name = "FBTIDCol"
        Me.FBTIDCol.ReadOnly = True
        Me.FBTIDCol.Visible = False
        '
        'FBTCatCol
        '
        Me.FBTCatCol.DataPropertyName = "FBTCat"
        Me.FBTCatCol.FillWeight = 132.4503!
        Me.FBTCatCol.HeaderText = "FBT Category"
        Me.FBTCatCol.Name = "FBTCatCol"
        Me.FBTCatCol.ReadOnly = True
        Me.FBTCatCol.Width = 200
        '
        'FBTSectionCodeCol
        '
        Me.FBTSectionCodeCol.DataPropertyName = "SectionCode"
        Me.FBTSectionCodeCol.FillWeight = 67.54967!
        Me.FBTSectionCodeCol.HeaderText = "Section Code"
        Me.FBTSectionCodeCol.Name = "FBTSectionCodeCol"
        Me.FBTSectionCodeCol.ReadOnly = True
        Me.FBTSectionCodeCol.Width = 102
        '
        'FBTCatQueryBindingSource
        '
        Me.FBTCatQueryBindingSource.DataMember = "FBTCatQuery"
        Me.FBTCatQueryBindingSource.DataSource = Me.EasyaccountDataSet
        '
        'EasyaccountDataSet
        '
        Me.EasyaccountDataSet.DataSetName = "easyaccountDataSet"
        Me.EasyaccountDataSet.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'ExciseMastQueryDataGridView
        '
        Me.ExciseMastQueryDataGridView.AllowUserToAddRows = False
        Me.ExciseMastQueryDataGridView.AllowUserToDeleteRows = False
        Me.ExciseMastQueryDataGridView.AllowUserToResizeRows = False
        DataGridViewCellStyle24.BackColor = System.Drawing.Color.LightSkyBlue
        Me.ExciseMastQueryDataGridView.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle24
        Me.ExciseMastQueryDataGridView.AutoGenerateColumns = False
        Me.ExciseMastQueryDataGridView.BackgroundColor = System.Drawing.Color.LightSkyBlue
        Me.ExciseMastQueryDataGridView.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle25.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle25.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle25.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle25.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle25.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle25.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ExciseMastQueryDataGridView.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle25
        Me.ExciseMastQueryDataGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.CalcMethodCol, Me.ExciseIDCol, Me.ExciseDutyCol, Me.ExTaxCol})
        Me.ExciseMastQueryDataGridView.DataSource = Me.ExciseMastQueryBindingSource
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.PowderBlue
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.ExciseMastQueryDataGridView.DefaultCellStyle = DataGridViewCellStyle1
        Me.ExciseMastQueryDataGridView.GridColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ExciseMastQueryDataGridView.Location = New System.Drawing.Point(612, 25)
        Me.ExciseMastQueryDataGridView.Name = "ExciseMastQueryDataGridView"
        Me.ExciseMastQueryDataGridView.ReadOnly = True
        Me.ExciseMastQueryDataGridView.RowHeadersVisible = False
        Me.ExciseMastQueryDataGridView.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.ExciseMastQueryDataGridView.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.ExciseMastQueryDataGridView.Size = New System.Drawing.Size(305, 62)
        Me.ExciseMastQueryDataGridView.TabIndex = 152
        Me.ExciseMastQueryDataGridView.Visible = False
        '
        'CalcMethodCol
        '
        Me.CalcMethodCol.DataPropertyName = "CalcMethod"
        Me.CalcMethodCol.FillWeight = 38.33994!
        Me.CalcMethodCol.HeaderText = "CalcMethod"
        Me.CalcMethodCol.Name = "CalcMethodCol"
        Me.CalcMethodCol.ReadOnly = True
        Me.CalcMethodCol.Width = 39
        '
        'ExciseIDCol
        '
        Me.ExciseIDCol.DataPropertyName = "ExciseID"
        Me.ExciseIDCol.HeaderText = "ExciseID"
        Me.ExciseIDCol.Name = "ExciseIDCol"
        Me.ExciseIDCol.ReadOnly = True
        Me.ExciseIDCol.Visible = False
        '
        'ExciseDutyCol
        '
        Me.ExciseDutyCol.DataPropertyName = "ExciseDuty"
        Me.ExciseDutyCol.FillWeight = 223.5099!
        Me.ExciseDutyCol.HeaderText = "Excise Duty"
        Me.ExciseDutyCol.Name = "ExciseDutyCol"
        Me.ExciseDutyCol.ReadOnly = True
        Me.ExciseDutyCol.Width = 225
        '
        'ExTaxCol
        '
        Me.ExTaxCol.DataPropertyName = "Tax"
        Me.ExTaxCol.FillWeight = 38.15013!
        Me.ExTaxCol.HeaderText = "Tax"
        Me.ExTaxCol.Name = "ExTaxCol"
        Me.ExTaxCol.ReadOnly = True
        Me.ExTaxCol.Width = 38
        '
        'ExciseMastQueryBindingSource
        '
        Me.ExciseMastQueryBindingSource.DataMember = "ExciseMastQuery"
        Me.ExciseMastQueryBindingSource.DataSource = Me.EasyaccountDataSet
        '
        'STMastQueryDataGridView
        '
        Me.STMastQueryDataGridView.AllowUserToAddRows = False
        Me.STMastQueryDataGridView.AllowUserToDeleteRows = False
        Me.STMastQueryDataGridView.AllowUserToResizeRows = False
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.LightSkyBlue
        Me.STMastQueryDataGridView.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle2
        Me.STMastQueryDataGridView.AutoGenerateColumns = False
        Me.STMastQueryDataGridView.BackgroundColor = System.Drawing.Color.LightSkyBlue
        Me.STMastQueryDataGridView.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.STMastQueryDataGridView.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.STMastQueryDataGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.STNameCol, Me.STIDCol})
        Me.STMastQueryDataGridView.DataSource = Me.STMastQueryBindingSource
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.PowderBlue
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.STMastQueryDataGridView.DefaultCellStyle = DataGridViewCellStyle4
        Me.STMastQueryDataGridView.GridColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.STMastQueryDataGridView.Location = New System.Drawing.Point(612, 25)
        Me.STMastQueryDataGridView.Name = "STMastQueryDataGridView"
        Me.STMastQueryDataGridView.ReadOnly = True
        Me.STMastQueryDataGridView.RowHeadersVisible = False
        Me.STMastQueryDataGridView.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.STMastQueryDataGridView.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.STMastQueryDataGridView.Size = New System.Drawing.Size(305, 62)
        Me.STMastQueryDataGridView.TabIndex = 152
        Me.STMastQueryDataGridView.Visible = False
        '
        'STNameCol
        '
        Me.STNameCol.DataPropertyName = "STName"
        Me.STNameCol.HeaderText = "Service Tax Name"
        Me.STNameCol.Name = "STNameCol"
        Me.STNameCol.ReadOnly = True
        Me.STNameCol.Width = 302
        '
        'STIDCol
        '
        Me.STIDCol.DataPropertyName = "STID"
        Me.STIDCol.HeaderText = "STID"
        Me.STIDCol.Name = "STIDCol"
        Me.STIDCol.ReadOnly = True
        Me.STIDCol.Visible = False
        '
        'STMastQueryBindingSource
        '
        Me.STMastQueryBindingSource.DataMember = "STMastQuery"
        Me.STMastQueryBindingSource.DataSource = Me.EasyaccountDataSet
        '
        'VATMastQueryDataGridView
        '
        Me.VATMastQueryDataGridView.AllowUserToAddRows = False
        Me.VATMastQueryDataGridView.AllowUserToDeleteRows = False
        Me.VATMastQueryDataGridView.AllowUserToResizeRows = False
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.LightSkyBlue
        Me.VATMastQueryDataGridView.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle5
        Me.VATMastQueryDataGridView.AutoGenerateColumns = False
        Me.VATMastQueryDataGridView.BackgroundColor = System.Drawing.Color.LightSkyBlue
        Me.VATMastQueryDataGridView.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.VATMastQueryDataGridView.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.VATMastQueryDataGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.IsSalesCol, Me.VATDescCol, Me.VATPerCol, Me.VATIDCol})
        Me.VATMastQueryDataGridView.DataSource = Me.VATMastQueryBindingSource
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.PowderBlue
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.VATMastQueryDataGridView.DefaultCellStyle = DataGridViewCellStyle7
        Me.VATMastQueryDataGridView.GridColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.VATMastQueryDataGridView.Location = New System.Drawing.Point(611, 25)
        Me.VATMastQueryDataGridView.MultiSelect = False
        Me.VATMastQueryDataGridView.Name = "VATMastQueryDataGridView"
        Me.VATMastQueryDataGridView.ReadOnly = True
        Me.VATMastQueryDataGridView.RowHeadersVisible = False
        Me.VATMastQueryDataGridView.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.VATMastQueryDataGridView.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.VATMastQueryDataGridView.Size = New System.Drawing.Size(305, 62)
        Me.VATMastQueryDataGridView.TabIndex = 152
        Me.VATMastQueryDataGridView.Visible = False
        '
        'IsSalesCol
        '
        Me.IsSalesCol.DataPropertyName = "IsSales"
        Me.IsSalesCol.FillWeight = 3.311265!
        Me.IsSalesCol.HeaderText = "IsSales"
        Me.IsSalesCol.Name = "IsSalesCol"
        Me.IsSalesCol.ReadOnly = True
        Me.IsSalesCol.Width = 5
        '
        'VATDescCol
        '
        Me.VATDescCol.DataPropertyName = "VATDesc"
        Me.VATDescCol.FillWeight = 196.6887!
        Me.VATDescCol.HeaderText = "VAT Class"
        Me.VATDescCol.Name = "VATDescCol"
        Me.VATDescCol.ReadOnly = True
        Me.VATDescCol.Width = 297
        '
        'VATPerCol
        '
        Me.VATPerCol.DataPropertyName = "VATPer"
        Me.VATPerCol.HeaderText = "VATPer"
        Me.VATPerCol.Name = "VATPerCol"
        Me.VATPerCol.ReadOnly = True
        Me.VATPerCol.Visible = False
        '
        'VATIDCol
        '
        Me.VATIDCol.DataPropertyName = "VATID"
        Me.VATIDCol.HeaderText = "VATID"
        Me.VATIDCol.Name = "VATIDCol"
        Me.VATIDCol.ReadOnly = True
        Me.VATIDCol.Visible = False
        '
        'VATMastQueryBindingSource
        '
        Me.VATMastQueryBindingSource.DataMember = "VATMastQuery"
        Me.VATMastQueryBindingSource.DataSource = Me.EasyaccountDataSet
        '
        'TCSCatQueryDataGridView
        '
        Me.TCSCatQueryDataGridView.AllowUserToAddRows = False
        Me.TCSCatQueryDataGridView.AllowUserToDeleteRows = False
        Me.TCSCatQueryDataGridView.AllowUserToResizeRows = False
        DataGridViewCellStyle8.BackColor = System.Drawing.Color.LightSkyBlue
        Me.TCSCatQueryDataGridView.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle8
        Me.TCSCatQueryDataGridView.AutoGenerateColumns = False
        Me.TCSCatQueryDataGridView.BackgroundColor = System.Drawing.Color.LightSkyBlue
        Me.TCSCatQueryDataGridView.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle9.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.TCSCatQueryDataGridView.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle9
        Me.TCSCatQueryDataGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.TCSCatCol, Me.TCSSectCodeCol, Me.TCSIDCol})
        Me.TCSCatQueryDataGridView.DataSource = Me.TCSCatQueryBindingSource
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle10.BackColor = System.Drawing.Color.PowderBlue
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle10.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.TCSCatQueryDataGridView.DefaultCellStyle = DataGridViewCellStyle10
        Me.TCSCatQueryDataGridView.GridColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TCSCatQueryDataGridView.Location = New System.Drawing.Point(611, 25)
        Me.TCSCatQueryDataGridView.Name = "TCSCatQueryDataGridView"
        Me.TCSCatQueryDataGridView.ReadOnly = True
        Me.TCSCatQueryDataGridView.RowHeadersVisible = False
        Me.TCSCatQueryDataGridView.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TCSCatQueryDataGridView.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.TCSCatQueryDataGridView.Size = New System.Drawing.Size(305, 62)
        Me.TCSCatQueryDataGridView.TabIndex = 152
        Me.TCSCatQueryDataGridView.Visible = False
        '
        'TCSCatCol
        '
        Me.TCSCatCol.DataPropertyName = "TCSCat"
        Me.TCSCatCol.FillWeight = 149.0066!
        Me.TCSCatCol.HeaderText = "TCS Category"
        Me.TCSCatCol.Name = "TCSCatCol"
        Me.TCSCatCol.ReadOnly = True
        Me.TCSCatCol.Width = 225
        '
        'TCSSectCodeCol
        '
        Me.TCSSectCodeCol.DataPropertyName = "SectionCode"
        Me.TCSSectCodeCol.FillWeight = 50.99339!
        Me.TCSSectCodeCol.HeaderText = "Section Code"
        Me.TCSSectCodeCol.Name = "TCSSectCodeCol"
        Me.TCSSectCodeCol.ReadOnly = True
        Me.TCSSectCodeCol.Width = 77
        '
        'TCSIDCol
        '
        Me.TCSIDCol.DataPropertyName = "TCSID"
        Me.TCSIDCol.HeaderText = "TCSID"
        Me.TCSIDCol.Name = "TCSIDCol"
        Me.TCSIDCol.ReadOnly = True
        Me.TCSIDCol.Visible = False
        '
        'TCSCatQueryBindingSource
        '
        Me.TCSCatQueryBindingSource.DataMember = "TCSCatQuery"
        Me.TCSCatQueryBindingSource.DataSource = Me.EasyaccountDataSet
        '
        'TDSCatQueryDataGridView
        '
        Me.TDSCatQueryDataGridView.AllowUserToAddRows = False
        Me.TDSCatQueryDataGridView.AllowUserToDeleteRows = False
        Me.TDSCatQueryDataGridView.AllowUserToResizeRows = False
        DataGridViewCellStyle11.BackColor = System.Drawing.Color.LightSkyBlue
        Me.TDSCatQueryDataGridView.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle11
        Me.TDSCatQueryDataGridView.AutoGenerateColumns = False
        Me.TDSCatQueryDataGridView.BackgroundColor = System.Drawing.Color.LightSkyBlue
        Me.TDSCatQueryDataGridView.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle12.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle12.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle12.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle12.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.TDSCatQueryDataGridView.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle12
        Me.TDSCatQueryDataGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.TDSCatCol, Me.SectionCodeCol, Me.TDSIDCol})
        Me.TDSCatQueryDataGridView.DataSource = Me.TDSCatQueryBindingSource
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle13.BackColor = System.Drawing.Color.PowderBlue
        DataGridViewCellStyle13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle13.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle13.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle13.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle13.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.TDSCatQueryDataGridView.DefaultCellStyle = DataGridViewCellStyle13
        Me.TDSCatQueryDataGridView.GridColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TDSCatQueryDataGridView.Location = New System.Drawing.Point(612, 25)
        Me.TDSCatQueryDataGridView.Name = "TDSCatQueryDataGridView"
        Me.TDSCatQueryDataGridView.ReadOnly = True
        Me.TDSCatQueryDataGridView.RowHeadersVisible = False
        Me.TDSCatQueryDataGridView.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TDSCatQueryDataGridView.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.TDSCatQueryDataGridView.Size = New System.Drawing.Size(305, 62)
        Me.TDSCatQueryDataGridView.TabIndex = 152
        Me.TDSCatQueryDataGridView.Visible = False
        '
        'TDSCatCol
        '
        Me.TDSCatCol.DataPropertyName = "TDSCat"
        Me.TDSCatCol.FillWeight = 223.5099!
        Me.TDSCatCol.HeaderText = "TDS Category"
        Me.TDSCatCol.Name = "TDSCatCol"
        Me.TDSCatCol.ReadOnly = True
        Me.TDSCatCol.Width = 225
        '
        'SectionCodeCol
        '
        Me.SectionCodeCol.DataPropertyName = "SectionCode"
        Me.SectionCodeCol.FillWeight = 38.15013!
        Me.SectionCodeCol.HeaderText = "Section Code"
        Me.SectionCodeCol.Name = "SectionCodeCol"
        Me.SectionCodeCol.ReadOnly = True
        Me.SectionCodeCol.Width = 38
        '
        'TDSIDCol
        '
        Me.TDSIDCol.DataPropertyName = "TDSID"
        Me.TDSIDCol.FillWeight = 38.33994!
        Me.TDSIDCol.HeaderText = "TDSID"
        Me.TDSIDCol.Name = "TDSIDCol"
        Me.TDSIDCol.ReadOnly = True
        Me.TDSIDCol.Width = 39
        '
        'TDSCatQueryBindingSource
        '
        Me.TDSCatQueryBindingSource.DataMember = "TDSCatQuery"
        Me.TDSCatQueryBindingSource.DataSource = Me.EasyaccountDataSet
        '
        'EmpPanel
        '
        Me.EmpPanel.AppearanceCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.EmpPanel.AppearanceCaption.Options.UseFont = True
        Me.EmpPanel.Controls.Add(Me.XtraTabControl1)
        Me.EmpPanel.Location = New System.Drawing.Point(15, 179)
        Me.EmpPanel.Name = "EmpPanel"
        Me.EmpPanel.Size = New System.Drawing.Size(587, 335)
        Me.EmpPanel.TabIndex = 157
        Me.EmpPanel.Text = "Employee Details"
        Me.EmpPanel.Visible = False
        '
        'XtraTabControl1
        '
        Me.XtraTabControl1.AppearancePage.HeaderActive.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.XtraTabControl1.AppearancePage.HeaderActive.Options.UseFont = True
        Me.XtraTabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraTabControl1.HeaderLocation = DevExpress.XtraTab.TabHeaderLocation.Top
        Me.XtraTabControl1.Location = New System.Drawing.Point(2, 22)
        Me.XtraTabControl1.Name = "XtraTabControl1"
        Me.XtraTabControl1.SelectedTabPage = Me.XtraTabPage1
        Me.XtraTabControl1.Size = New System.Drawing.Size(583, 311)
        Me.XtraTabControl1.TabIndex = 1
        Me.XtraTabControl1.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.XtraTabPage1, Me.XtraTabPage2})
        '
        'XtraTabPage1
        '
        Me.XtraTabPage1.Controls.Add(Me.PictureBox1)
        Me.XtraTabPage1.Controls.Add(Me.ComboBoxEdit15)
        Me.XtraTabPage1.Controls.Add(Me.LabelControl18)
        Me.XtraTabPage1.Controls.Add(Me.TextEdit43)
        Me.XtraTabPage1.Controls.Add(Me.LabelControl17)
        Me.XtraTabPage1.Controls.Add(Me.ComboBoxEdit16)
        Me.XtraTabPage1.Controls.Add(Me.LabelControl16)
        Me.XtraTabPage1.Controls.Add(Me.SimpleButton3)
        Me.XtraTabPage1.Controls.Add(Me.DateEdit2)
        Me.XtraTabPage1.Controls.Add(Me.LabelControl12)
        Me.XtraTabPage1.Controls.Add(Me.ComboBoxEdit18)
        Me.XtraTabPage1.Controls.Add(Me.TextEdit44)
        Me.XtraTabPage1.Controls.Add(Me.LabelControl4)
        Me.XtraTabPage1.Controls.Add(Me.LabelControl9)
        Me.XtraTabPage1.Controls.Add(Me.LabelControl11)
        Me.XtraTabPage1.Controls.Add(Me.DateEdit1)
        Me.XtraTabPage1.Controls.Add(Me.LabelControl5)
        Me.XtraTabPage1.Controls.Add(Me.TextEdit46)
        Me.XtraTabPage1.Controls.Add(Me.LabelControl6)
        Me.XtraTabPage1.Controls.Add(Me.TextEdit48)
        Me.XtraTabPage1.Name = "XtraTabPage1"
        Me.XtraTabPage1.Size = New System.Drawing.Size(558, 307)
        Me.XtraTabPage1.Text = "Basic Data"
        '
        'PictureBox1
        '
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBox1.Image = My.Resources.Resources.user256
        Me.PictureBox1.Location = New System.Drawing.Point(353, 10)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(134, 160)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 34
        Me.PictureBox1.TabStop = False
        '
        'ComboBoxEdit15
        '
        Me.ComboBoxEdit15.EditValue = "Bill Amount"
        Me.ComboBoxEdit15.Location = New System.Drawing.Point(237, 190)
        Me.ComboBoxEdit15.Name = "ComboBoxEdit15"
        Me.ComboBoxEdit15.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.ComboBoxEdit15.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ComboBoxEdit15.Properties.Appearance.Options.UseFont = True
        Me.ComboBoxEdit15.Properties.Appearance.Options.UseForeColor = True
        Me.ComboBoxEdit15.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit15.Properties.Items.AddRange(New Object() {"Per Feet", "Bill Amount"})
        Me.ComboBoxEdit15.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.ComboBoxEdit15.Size = New System.Drawing.Size(85, 20)
        Me.ComboBoxEdit15.TabIndex = 9
        '
        'LabelControl18
        '
        Me.LabelControl18.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl18.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LabelControl18.Appearance.Options.UseFont = True
        Me.LabelControl18.Appearance.Options.UseForeColor = True
        Me.LabelControl18.Location = New System.Drawing.Point(215, 193)
        Me.LabelControl18.Name = "LabelControl18"
        Me.LabelControl18.Size = New System.Drawing.Size(16, 13)
        Me.LabelControl18.TabIndex = 33
        Me.LabelControl18.Text = "for"
        '
        'TextEdit43
        '
        Me.TextEdit43.EditValue = "0.00"
        Me.TextEdit43.Location = New System.Drawing.Point(130, 190)
        Me.TextEdit43.Name = "TextEdit43"
        Me.TextEdit43.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.TextEdit43.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextEdit43.Properties.Appearance.Options.UseFont = True
        Me.TextEdit43.Properties.Appearance.Options.UseForeColor = True
        Me.TextEdit43.Properties.Appearance.Options.UseTextOptions = True
        Me.TextEdit43.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.TextEdit43.Properties.Mask.BeepOnError = True
        Me.TextEdit43.Properties.Mask.EditMask = "f2"
        Me.TextEdit43.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit43.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.TextEdit43.Size = New System.Drawing.Size(79, 20)
        Me.TextEdit43.TabIndex = 8
        '
        'LabelControl17
        '
        Me.LabelControl17.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl17.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LabelControl17.Appearance.Options.UseFont = True
        Me.LabelControl17.Appearance.Options.UseForeColor = True
        Me.LabelControl17.Location = New System.Drawing.Point(54, 193)
        Me.LabelControl17.Name = "LabelControl17"
        Me.LabelControl17.Size = New System.Drawing.Size(70, 13)
        Me.LabelControl17.TabIndex = 32
        Me.LabelControl17.Text = "Incentive %"
        '
        'ComboBoxEdit16
        '
        Me.ComboBoxEdit16.EditValue = "Monthly"
        Me.ComboBoxEdit16.Location = New System.Drawing.Point(130, 140)
        Me.ComboBoxEdit16.Name = "ComboBoxEdit16"
        Me.ComboBoxEdit16.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.ComboBoxEdit16.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ComboBoxEdit16.Properties.Appearance.Options.UseFont = True
        Me.ComboBoxEdit16.Properties.Appearance.Options.UseForeColor = True
        Me.ComboBoxEdit16.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
    End Sub

End Class
