Partial Class CashBill
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Dim DataGridViewCellStyle46 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle47 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle48 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle49 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle50 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle51 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle52 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle53 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle54 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle55 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle56 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        DataGridViewCellStyle46.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle46.BackColor = System.Drawing.Color.PowderBlue
        DataGridViewCellStyle46.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle46.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle46.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle46.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle46.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.ItemMasterDataGridView.DefaultCellStyle = DataGridViewCellStyle46
        Me.ItemMasterDataGridView.GridColor = System.Drawing.Color.SteelBlue
        Me.ItemMasterDataGridView.Location = New System.Drawing.Point(465, 5)
        Me.ItemMasterDataGridView.Name = "ItemMasterDataGridView"
        Me.ItemMasterDataGridView.ReadOnly = True
        Me.ItemMasterDataGridView.RowHeadersVisible = False
        Me.ItemMasterDataGridView.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.ItemMasterDataGridView.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.ItemMasterDataGridView.Size = New System.Drawing.Size(410, 161)
        Me.ItemMasterDataGridView.TabIndex = 126
        Me.ItemMasterDataGridView.Visible = False
        '
        'ItemCodeCol1
        '
        Me.ItemCodeCol1.DataPropertyName = "ItemCode"
        Me.ItemCodeCol1.FillWeight = 73.71008!
        Me.ItemCodeCol1.HeaderText = "Item Code"
        Me.ItemCodeCol1.Name = "ItemCodeCol1"
        Me.ItemCodeCol1.ReadOnly = True
        Me.ItemCodeCol1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ItemCodeCol1.Width = 150
        '
        'ItemNameCol1
        '
        Me.ItemNameCol1.DataPropertyName = "ItemName"
        Me.ItemNameCol1.FillWeight = 126.2899!
        Me.ItemNameCol1.HeaderText = "Item Name"
        Me.ItemNameCol1.Name = "ItemNameCol1"
        Me.ItemNameCol1.ReadOnly = True
        Me.ItemNameCol1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ItemNameCol1.Width = 257
        '
        'ItemIDCol1
        '
        Me.ItemIDCol1.DataPropertyName = "ItemID"
        Me.ItemIDCol1.HeaderText = "ItemID"
        Me.ItemIDCol1.Name = "ItemIDCol1"
        Me.ItemIDCol1.ReadOnly = True
        Me.ItemIDCol1.Visible = False
        '
        'ItemMasterBindingSource
        '
        Me.ItemMasterBindingSource.DataMember = "ItemMaster"
        Me.ItemMasterBindingSource.DataSource = Me.EasyaccountDataSet
        '
        'EasyaccountDataSet
        '
        Me.EasyaccountDataSet.DataSetName = "easyaccountDataSet"
        Me.EasyaccountDataSet.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'PartyMastQueryDataGridView
        '
        Me.PartyMastQueryDataGridView.AllowUserToAddRows = False
        Me.PartyMastQueryDataGridView.AllowUserToDeleteRows = False
        Me.PartyMastQueryDataGridView.AllowUserToResizeColumns = False
        Me.PartyMastQueryDataGridView.AllowUserToResizeRows = False
        DataGridViewCellStyle47.BackColor = System.Drawing.Color.LightSkyBlue
        Me.PartyMastQueryDataGridView.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle47
        Me.PartyMastQueryDataGridView.AutoGenerateColumns = False
        Me.PartyMastQueryDataGridView.BackgroundColor = System.Drawing.Color.LightSkyBlue
        Me.PartyMastQueryDataGridView.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle48.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle48.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        DataGridViewCellStyle48.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle48.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle48.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle48.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle48.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.PartyMastQueryDataGridView.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle48
        Me.PartyMastQueryDataGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.NameCol, Me.PlaceCol, Me.StreetCol, Me.AreaCol, Me.PincodeCol, Me.PartyIDCol, Me.LedgerIDCol, Me.PriceGroupCol, Me.DiscountCol, Me.DisTypeCol})
        Me.PartyMastQueryDataGridView.DataSource = Me.PartyMastQueryBindingSource
        DataGridViewCellStyle49.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle49.BackColor = System.Drawing.Color.LightBlue
        DataGridViewCellStyle49.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle49.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle49.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle49.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle49.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.PartyMastQueryDataGridView.DefaultCellStyle = DataGridViewCellStyle49
        Me.PartyMastQueryDataGridView.GridColor = System.Drawing.Color.SteelBlue
        Me.PartyMastQueryDataGridView.Location = New System.Drawing.Point(62, 121)
        Me.PartyMastQueryDataGridView.Name = "PartyMastQueryDataGridView"
        Me.PartyMastQueryDataGridView.ReadOnly = True
        Me.PartyMastQueryDataGridView.RowHeadersVisible = False
        Me.PartyMastQueryDataGridView.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.PartyMastQueryDataGridView.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.PartyMastQueryDataGridView.Size = New System.Drawing.Size(404, 195)
        Me.PartyMastQueryDataGridView.TabIndex = 126
        Me.PartyMastQueryDataGridView.Visible = False
        '
        'NameCol
        '
        Me.NameCol.DataPropertyName = "Name"
        Me.NameCol.HeaderText = "Customer Name"
        Me.NameCol.Name = "NameCol"
        Me.NameCol.ReadOnly = True
        Me.NameCol.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.NameCol.Width = 250
        '
        'PlaceCol
        '
        Me.PlaceCol.DataPropertyName = "Place"
        Me.PlaceCol.HeaderText = "Place"
        Me.PlaceCol.Name = "PlaceCol"
        Me.PlaceCol.ReadOnly = True
        Me.PlaceCol.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.PlaceCol.Width = 150
        '
        'StreetCol
        '
        Me.StreetCol.DataPropertyName = "Street"
        Me.StreetCol.HeaderText = "Street"
        Me.StreetCol.Name = "StreetCol"
        Me.StreetCol.ReadOnly = True
        Me.StreetCol.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.StreetCol.Visible = False
        '
        'AreaCol
        '
        Me.AreaCol.DataPropertyName = "Area"
        Me.AreaCol.HeaderText = "Area"
        Me.AreaCol.Name = "AreaCol"
        Me.AreaCol.ReadOnly = True
        Me.AreaCol.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.AreaCol.Visible = False
        '
        'PincodeCol
        '
        Me.PincodeCol.DataPropertyName = "Pincode"
        Me.PincodeCol.HeaderText = "Pincode"
        Me.PincodeCol.Name = "PincodeCol"
        Me.PincodeCol.ReadOnly = True
        Me.PincodeCol.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.PincodeCol.Visible = False
        '
        'PartyIDCol
        '
        Me.PartyIDCol.DataPropertyName = "PartyID"
        Me.PartyIDCol.HeaderText = "PartyID"
        Me.PartyIDCol.Name = "PartyIDCol"
        Me.PartyIDCol.ReadOnly = True
        Me.PartyIDCol.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.PartyIDCol.Visible = False
        '
        'LedgerIDCol
        '
        Me.LedgerIDCol.DataPropertyName = "LedgerID"
        Me.LedgerIDCol.HeaderText = "LedgerID"
        Me.LedgerIDCol.Name = "LedgerIDCol"
        Me.LedgerIDCol.ReadOnly = True
        Me.LedgerIDCol.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.LedgerIDCol.Visible = False
        '
        'PriceGroupCol
        '
        Me.PriceGroupCol.DataPropertyName = "PriceGroup"
        Me.PriceGroupCol.HeaderText = "PriceGroup"
        Me.PriceGroupCol.Name = "PriceGroupCol"
        Me.PriceGroupCol.ReadOnly = True
        Me.PriceGroupCol.Visible = False
        '
        'DiscountCol
        '
        Me.DiscountCol.DataPropertyName = "Discount"
        Me.DiscountCol.HeaderText = "Discount"
        Me.DiscountCol.Name = "DiscountCol"
        Me.DiscountCol.ReadOnly = True
        Me.DiscountCol.Visible = False
        '
        'DisTypeCol
        '
        Me.DisTypeCol.DataPropertyName = "DisType"
        Me.DisTypeCol.HeaderText = "DisType"
        Me.DisTypeCol.Name = "DisTypeCol"
        Me.DisTypeCol.ReadOnly = True
        Me.DisTypeCol.Visible = False
        '
        'PartyMastQueryBindingSource
        '
        Me.PartyMastQueryBindingSource.DataMember = "PartyMastQuery"
        Me.PartyMastQueryBindingSource.DataSource = Me.EasyaccountDataSet
        '
        'TextEdit14
        '
        Me.TextEdit14.Location = New System.Drawing.Point(487, 195)
        Me.TextEdit14.Name = "TextEdit14"
        Me.TextEdit14.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.TextEdit14.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextEdit14.Properties.Appearance.Options.UseFont = True
        Me.TextEdit14.Properties.Appearance.Options.UseForeColor = True
        Me.TextEdit14.Properties.Appearance.Options.UseTextOptions = True
        Me.TextEdit14.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.TextEdit14.Properties.Mask.BeepOnError = True
        Me.TextEdit14.Properties.Mask.EditMask = "f"
        Me.TextEdit14.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit14.Size = New System.Drawing.Size(66, 20)
        Me.TextEdit14.TabIndex = 8
        Me.TextEdit14.Visible = False
        '
        'LabelControl25
        '
        Me.LabelControl25.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl25.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LabelControl25.Appearance.Options.UseFont = True
        Me.LabelControl25.Appearance.Options.UseForeColor = True
        Me.LabelControl25.Location = New System.Drawing.Point(156, 462)
        Me.LabelControl25.Name = "LabelControl25"
        Me.LabelControl25.Size = New System.Drawing.Size(24, 13)
        Me.LabelControl25.TabIndex = 155
        Me.LabelControl25.Text = "0.00"
        '
        'LedMastQueryDataGridView
        '
        Me.LedMastQueryDataGridView.AllowUserToAddRows = False
        Me.LedMastQueryDataGridView.AllowUserToDeleteRows = False
        Me.LedMastQueryDataGridView.AllowUserToResizeRows = False
        DataGridViewCellStyle50.BackColor = System.Drawing.Color.LightSkyBlue
        Me.LedMastQueryDataGridView.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle50
        Me.LedMastQueryDataGridView.AutoGenerateColumns = False
        Me.LedMastQueryDataGridView.BackgroundColor = System.Drawing.Color.LightSkyBlue
        Me.LedMastQueryDataGridView.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle51.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle51.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle51.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle51.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle51.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle51.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle51.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.LedMastQueryDataGridView.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle51
        Me.LedMastQueryDataGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.LedgerNameCol, Me.LedgerIDCol2, Me.SubGroupCol})
        Me.LedMastQueryDataGridView.DataSource = Me.LedMastQueryBindingSource
        DataGridViewCellStyle52.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle52.BackColor = System.Drawing.Color.LightBlue
        DataGridViewCellStyle52.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle52.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle52.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle52.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle52.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.LedMastQueryDataGridView.DefaultCellStyle = DataGridViewCellStyle52
        Me.LedMastQueryDataGridView.GridColor = System.Drawing.Color.SteelBlue
        Me.LedMastQueryDataGridView.Location = New System.Drawing.Point(575, 2)
        Me.LedMastQueryDataGridView.Name = "LedMastQueryDataGridView"
        Me.LedMastQueryDataGridView.ReadOnly = True
        Me.LedMastQueryDataGridView.RowHeadersVisible = False
        Me.LedMastQueryDataGridView.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.LedMastQueryDataGridView.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.LedMastQueryDataGridView.Size = New System.Drawing.Size(331, 378)
        Me.LedMastQueryDataGridView.TabIndex = 126
        Me.LedMastQueryDataGridView.Visible = False
        '
        'LedgerNameCol
        '
        Me.LedgerNameCol.DataPropertyName = "LedgerName"
        Me.LedgerNameCol.HeaderText = "Additional Details"
        Me.LedgerNameCol.Name = "LedgerNameCol"
        Me.LedgerNameCol.ReadOnly = True
        Me.LedgerNameCol.Width = 325
        '
        'LedgerIDCol2
        '
        Me.LedgerIDCol2.DataPropertyName = "LedgerID"
        Me.LedgerIDCol2.HeaderText = "LedgerID"
        Me.LedgerIDCol2.Name = "LedgerIDCol2"
        Me.LedgerIDCol2.ReadOnly = True
        Me.LedgerIDCol2.Visible = False
        '
        'SubGroupCol
        '
        Me.SubGroupCol.DataPropertyName = "SubGroup"
        Me.SubGroupCol.HeaderText = "SubGroup"
        Me.SubGroupCol.Name = "SubGroupCol"
        Me.SubGroupCol.ReadOnly = True
        Me.SubGroupCol.Visible = False
        '
        'LedMastQueryBindingSource
        '
        Me.LedMastQueryBindingSource.DataMember = "LedMastQuery"
        Me.LedMastQueryBindingSource.DataSource = Me.EasyaccountDataSet
        '
        'LabelControl24
        '
        Me.LabelControl24.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl24.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LabelControl24.Appearance.Options.UseFont = True
        Me.LabelControl24.Appearance.Options.UseForeColor = True
        Me.LabelControl24.Location = New System.Drawing.Point(156, 446)
        Me.LabelControl24.Name = "LabelControl24"
        Me.LabelControl24.Size = New System.Drawing.Size(24, 13)
        Me.LabelControl24.TabIndex = 154
        Me.LabelControl24.Text = "0.00"
        '
        'LabelControl17
        '
        Me.LabelControl17.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl17.Appearance.ForeColor = System.Drawing.Color.MidnightBlue
        Me.LabelControl17.Appearance.Options.UseFont = True
        Me.LabelControl17.Appearance.Options.UseForeColor = True
        Me.LabelControl17.Location = New System.Drawing.Point(8, 460)
        Me.LabelControl17.Name = "LabelControl17"
        Me.LabelControl17.Size = New System.Drawing.Size(143, 13)
        Me.LabelControl17.TabIndex = 153
        Me.LabelControl17.Text = "Total Sales of the Month :"
        '
        'LabelControl16
        '
        Me.LabelControl16.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl16.Appearance.ForeColor = System.Drawing.Color.MidnightBlue
        Me.LabelControl16.Appearance.Options.UseFont = True
        Me.LabelControl16.Appearance.Options.UseForeColor = True
        Me.LabelControl16.Location = New System.Drawing.Point(25, 442)
        Me.LabelControl16.Name = "LabelControl16"
        Me.LabelControl16.Size = New System.Drawing.Size(126, 13)
        Me.LabelControl16.TabIndex = 152
        Me.LabelControl16.Text = "Cash Current Balance :"
        '
        'TextEdit25
        '
        Me.TextEdit25.Location = New System.Drawing.Point(666, 441)
        Me.TextEdit25.Name = "TextEdit25"
        Me.TextEdit25.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.TextEdit25.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextEdit25.Properties.Appearance.Options.UseFont = True
        Me.TextEdit25.Properties.Appearance.Options.UseForeColor = True
        Me.TextEdit25.Properties.Appearance.Options.UseTextOptions = True
        Me.TextEdit25.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.TextEdit25.Properties.Mask.BeepOnError = True
        Me.TextEdit25.Properties.Mask.EditMask = "f"
        Me.TextEdit25.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit25.Size = New System.Drawing.Size(41, 20)
        Me.TextEdit25.TabIndex = 11
        Me.TextEdit25.Visible = False
        '
        'TextEdit24
        '
        Me.TextEdit24.Location = New System.Drawing.Point(556, 441)
        Me.TextEdit24.Name = "TextEdit24"
        Me.TextEdit24.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.TextEdit24.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextEdit24.Properties.Appearance.Options.UseFont = True
        Me.TextEdit24.Properties.Appearance.Options.UseForeColor = True
        Me.TextEdit24.Size = New System.Drawing.Size(51, 20)
        Me.TextEdit24.TabIndex = 10
        Me.TextEdit24.Visible = False
        '
        'ComboBoxEdit6
        '
        Me.ComboBoxEdit6.EditValue = "Add"
        Me.ComboBoxEdit6.Location = New System.Drawing.Point(484, 441)
        Me.ComboBoxEdit6.Name = "ComboBoxEdit6"
        Me.ComboBoxEdit6.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.ComboBoxEdit6.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ComboBoxEdit6.Properties.Appearance.Options.UseFont = True
        Me.ComboBoxEdit6.Properties.Appearance.Options.UseForeColor = True
        Me.ComboBoxEdit6.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit6.Properties.Sorted = True
        Me.ComboBoxEdit6.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.ComboBoxEdit6.Size = New System.Drawing.Size(50, 20)
        Me.ComboBoxEdit6.TabIndex = 9
        Me.ComboBoxEdit6.Visible = False
        '
        'TextEdit23
        '
        Me.TextEdit23.Location = New System.Drawing.Point(460, 199)
        Me.TextEdit23.Name = "TextEdit23"
        Me.TextEdit23.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.TextEdit23.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextEdit23.Properties.Appearance.Options.UseFont = True
        Me.TextEdit23.Properties.Appearance.Options.UseForeColor = True
        Me.TextEdit23.Properties.Appearance.Options.UseTextOptions = True
        Me.TextEdit23.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.TextEdit23.Properties.Mask.BeepOnError = True
        Me.TextEdit23.Properties.Mask.EditMask = "f"
        Me.TextEdit23.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit23.Size = New System.Drawing.Size(66, 20)
        Me.TextEdit23.TabIndex = 7
        Me.TextEdit23.Visible = False
        '
        'TextEdit22
        '
        Me.TextEdit22.Location = New System.Drawing.Point(371, 201)
        Me.TextEdit22.Name = "TextEdit22"
        Me.TextEdit22.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.TextEdit22.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextEdit22.Properties.Appearance.Options.UseFont = True
        Me.TextEdit22.Properties.Appearance.Options.UseForeColor = True
        Me.TextEdit22.Properties.Appearance.Options.UseTextOptions = True
        Me.TextEdit22.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.TextEdit22.Properties.Mask.BeepOnError = True
        Me.TextEdit22.Properties.Mask.EditMask = "f"
        Me.TextEdit22.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit22.Size = New System.Drawing.Size(27, 20)
        Me.TextEdit22.TabIndex = 5
        Me.TextEdit22.Visible = False
        '
        'ComboBoxEdit5
        '
        Me.ComboBoxEdit5.Location = New System.Drawing.Point(420, 195)
        Me.ComboBoxEdit5.Name = "ComboBoxEdit5"
        Me.ComboBoxEdit5.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.ComboBoxEdit5.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ComboBoxEdit5.Properties.Appearance.Options.UseFont = True
        Me.ComboBoxEdit5.Properties.Appearance.Options.UseForeColor = True
        Me.ComboBoxEdit5.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit5.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.ComboBoxEdit5.Size = New System.Drawing.Size(28, 20)
        Me.ComboBoxEdit5.TabIndex = 6
        Me.ComboBoxEdit5.Visible = False
        '
        'TextEdit21
        '
        Me.TextEdit21.Location = New System.Drawing.Point(300, 199)
        Me.TextEdit21.Name = "TextEdit21"
        Me.TextEdit21.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.TextEdit21.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextEdit21.Properties.Appearance.Options.UseFont = True
        Me.TextEdit21.Properties.Appearance.Options.UseForeColor = True
        Me.TextEdit21.Properties.Appearance.Options.UseTextOptions = True
        Me.TextEdit21.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.TextEdit21.Properties.Mask.BeepOnError = True
        Me.TextEdit21.Properties.Mask.EditMask = "d"
        Me.TextEdit21.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit21.Size = New System.Drawing.Size(41, 20)
        Me.TextEdit21.TabIndex = 4
        Me.TextEdit21.Visible = False
        '
        'ComboBoxEdit4
        '
        Me.ComboBoxEdit4.Location = New System.Drawing.Point(224, 199)
        Me.ComboBoxEdit4.Name = "ComboBoxEdit4"
        Me.ComboBoxEdit4.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.ComboBoxEdit4.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ComboBoxEdit4.Properties.Appearance.Options.UseFont = True
        Me.ComboBoxEdit4.Properties.Appearance.Options.UseForeColor = True
        Me.ComboBoxEdit4.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit4.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.ComboBoxEdit4.Size = New System.Drawing.Size(57, 20)
        Me.ComboBoxEdit4.TabIndex = 3
        Me.ComboBoxEdit4.Visible = False
        '
        'TextEdit20
        '
        Me.TextEdit20.Location = New System.Drawing.Point(160, 201)
        Me.TextEdit20.Name = "TextEdit20"
        Me.TextEdit20.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.TextEdit20.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextEdit20.Properties.Appearance.Options.UseFont = True
        Me.TextEdit20.Properties.Appearance.Options.UseForeColor = True
        Me.TextEdit20.Properties.Appearance.Options.UseTextOptions = True
        Me.TextEdit20.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.TextEdit20.Properties.LookAndFeel.SkinName = "Money Twins"
        Me.TextEdit20.Properties.Mask.BeepOnError = True
        Me.TextEdit20.Properties.Mask.EditMask = "d"
        Me.TextEdit20.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit20.Size = New System.Drawing.Size(39, 20)
        Me.TextEdit20.TabIndex = 2
        Me.TextEdit20.Visible = False
        '
        'TextEdit19
        '
        Me.TextEdit19.Location = New System.Drawing.Point(89, 200)
        Me.TextEdit19.Name = "TextEdit19"
        Me.TextEdit19.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.TextEdit19.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextEdit19.Properties.Appearance.Options.UseFont = True
        Me.TextEdit19.Properties.Appearance.Options.UseForeColor = True
        Me.TextEdit19.Size = New System.Drawing.Size(43, 20)
        Me.TextEdit19.TabIndex = 1
        Me.TextEdit19.Visible = False
        '
        'TextEdit18
        '
        Me.TextEdit18.Location = New System.Drawing.Point(15, 200)
        Me.TextEdit18.Name = "TextEdit18"
        Me.TextEdit18.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.TextEdit18.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextEdit18.Properties.Appearance.Options.UseFont = True
        Me.TextEdit18.Properties.Appearance.Options.UseForeColor = True
        Me.TextEdit18.Size = New System.Drawing.Size(49, 20)
        Me.TextEdit18.TabIndex = 0
        Me.TextEdit18.Visible = False
        '
        'TextEdit17
        '
        Me.TextEdit17.EditValue = "0.00"
        Me.TextEdit17.Location = New System.Drawing.Point(823, 502)
        Me.TextEdit17.Name = "TextEdit17"
        Me.TextEdit17.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextEdit17.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextEdit17.Properties.Appearance.Options.UseFont = True
        Me.TextEdit17.Properties.Appearance.Options.UseForeColor = True
        Me.TextEdit17.Properties.Appearance.Options.UseTextOptions = True
        Me.TextEdit17.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.TextEdit17.Properties.Mask.BeepOnError = True
        Me.TextEdit17.Properties.Mask.EditMask = "f2"
        Me.TextEdit17.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit17.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.TextEdit17.Size = New System.Drawing.Size(65, 20)
        Me.TextEdit17.TabIndex = 12
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(852, 386)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(36, 16)
        Me.Label2.TabIndex = 9
        Me.Label2.Text = "0.00"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(826, 577)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(66, 29)
        Me.Label1.TabIndex = 8
        Me.Label1.Text = "0.00"
        '
        'LabelControl20
        '
        Me.LabelControl20.Appearance.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl20.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LabelControl20.Appearance.Options.UseFont = True
        Me.LabelControl20.Appearance.Options.UseForeColor = True
        Me.LabelControl20.Location = New System.Drawing.Point(515, 580)
        Me.LabelControl20.Name = "LabelControl20"
        Me.LabelControl20.Size = New System.Drawing.Size(120, 25)
        Me.LabelControl20.TabIndex = 7
        Me.LabelControl20.Text = "Bill Amount"
        '
        'LabelControl19
        '
        Me.LabelControl19.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl19.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LabelControl19.Appearance.Options.UseFont = True
        Me.LabelControl19.Appearance.Options.UseForeColor = True
        Me.LabelControl19.Location = New System.Drawing.Point(762, 505)
        Me.LabelControl19.Name = "LabelControl19"
        Me.LabelControl19.Size = New System.Drawing.Size(55, 13)
        Me.LabelControl19.TabIndex = 6
        Me.LabelControl19.Text = "Round Off"
        '
        'LabelControl18
        '
        Me.LabelControl18.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl18.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LabelControl18.Appearance.Options.UseFont = True
        Me.LabelControl18.Appearance.Options.UseForeColor = True
        Me.LabelControl18.Location = New System.Drawing.Point(635, 386)
        Me.LabelControl18.Name = "LabelControl18"
        Me.LabelControl18.Size = New System.Drawing.Size(60, 16)
        Me.LabelControl18.TabIndex = 5
        Me.LabelControl18.Text = "Sub Total"
        '
        'DataGridView2
        '
        Me.DataGridView2.AllowUserToAddRows = False
        Me.DataGridView2.AllowUserToDeleteRows = False
        Me.DataGridView2.AllowUserToResizeRows = False
        DataGridViewCellStyle53.BackColor = System.Drawing.Color.LightSkyBlue
        Me.DataGridView2.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle53
        Me.DataGridView2.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(227, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.DataGridView2.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle54.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle54.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle54.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle54.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle54.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle54.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle54.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView2.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle54
        Me.DataGridView2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView2.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.AddLessCol, Me.DetailsCol, Me.AmountCol1, Me.LedgerIDCol1, Me.TaxPerCol, Me.TaxTypeCol})
        DataGridViewCellStyle55.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle55.BackColor = System.Drawing.Color.PowderBlue
        DataGridViewCellStyle55.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle55.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle55.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle55.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle55.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView2.DefaultCellStyle = DataGridViewCellStyle55
        Me.DataGridView2.GridColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.DataGridView2.Location = New System.Drawing.Point(405, 408)
        Me.DataGridView2.Name = "DataGridView2"
        Me.DataGridView2.ReadOnly = True
        Me.DataGridView2.RowHeadersVisible = False
        Me.DataGridView2.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.DataGridView2.Size = New System.Drawing.Size(505, 88)
        Me.DataGridView2.TabIndex = 4
        '
        'AddLessCol
        '
        Me.AddLessCol.HeaderText = "Add/Less"
        Me.AddLessCol.Name = "AddLessCol"
        Me.AddLessCol.ReadOnly = True
        Me.AddLessCol.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.AddLessCol.Width = 75
        '
        'DetailsCol
        '
        Me.DetailsCol.HeaderText = "Details"
        Me.DetailsCol.Name = "DetailsCol"
        Me.DetailsCol.ReadOnly = True
        Me.DetailsCol.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DetailsCol.Width = 310
        '
        'AmountCol1
        '
        DataGridViewCellStyle56.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle56.Format = "N2"
        DataGridViewCellStyle56.NullValue = Nothing
        Me.AmountCol1.DefaultCellStyle = DataGridViewCellStyle56
        Me.AmountCol1.HeaderText = "Amount"
        Me.AmountCol1.Name = "AmountCol1"
        Me.AmountCol1.ReadOnly = True
        Me.AmountCol1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'LedgerIDCol1
        '
        Me.LedgerIDCol1.HeaderText = "LedgerID"
        Me.LedgerIDCol1.Name = "LedgerIDCol1"
        Me.LedgerIDCol1.ReadOnly = True
        Me.LedgerIDCol1.Visible = False
        '
        'TaxPerCol
        '
        Me.TaxPerCol.HeaderText = "TaxPer"
        Me.TaxPerCol.Name = "TaxPerCol"
        Me.TaxPerCol.ReadOnly = True
        Me.TaxPerCol.Visible = False
        '
        'TaxTypeCol
        '
        Me.TaxTypeCol.HeaderText = "taxtype"
        Me.TaxTypeCol.Name = "TaxTypeCol"
        Me.TaxTypeCol.ReadOnly = True
        Me.TaxTypeCol.Visible = False
        '
        'GroupControl2
        '
        Me.GroupControl2.AppearanceCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.GroupControl2.AppearanceCaption.Options.UseFont = True
        Me.GroupControl2.Controls.Add(Me.TextEdit6)
        Me.GroupControl2.Controls.Add(Me.LabelControl7)
        Me.GroupControl2.Controls.Add(Me.TextEdit5)
        Me.GroupControl2.Controls.Add(Me.TextEdit4)
        Me.GroupControl2.Controls.Add(Me.TextEdit3)
        Me.GroupControl2.Controls.Add(Me.LabelControl6)
        Me.GroupControl2.Controls.Add(Me.DateEdit1)
        Me.GroupControl2.Controls.Add(Me.TextEdit2)
        Me.GroupControl2.Controls.Add(Me.LabelControl5)
        Me.GroupControl2.Controls.Add(Me.LabelControl2)
        Me.GroupControl2.Controls.Add(Me.LabelControl4)
        Me.GroupControl2.Controls.Add(Me.LabelControl3)
        Me.GroupControl2.Controls.Add(Me.LabelControl1)
        Me.GroupControl2.Controls.Add(Me.TextEdit26)
        Me.GroupControl2.Location = New System.Drawing.Point(5, 23)
        Me.GroupControl2.Name = "GroupControl2"
        Me.GroupControl2.Size = New System.Drawing.Size(449, 142)
        Me.GroupControl2.TabIndex = 0
        Me.GroupControl2.Text = "Customer Details"
        '
        'TextEdit6
        '
        Me.TextEdit6.Location = New System.Drawing.Point(327, 114)
        Me.TextEdit6.Name = "TextEdit6"
        Me.TextEdit6.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.TextEdit6.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextEdit6.Properties.Appearance.Options.UseFont = True
        Me.TextEdit6.Properties.Appearance.Options.UseForeColor = True
        Me.TextEdit6.Properties.ReadOnly = True
        Me.TextEdit6.Size = New System.Drawing.Size(105, 20)
        Me.TextEdit6.TabIndex = 6
        '
        'LabelControl7
        '
        Me.LabelControl7.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl7.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LabelControl7.Appearance.Options.UseFont = True
        Me.LabelControl7.Appearance.Options.UseForeColor = True
        Me.LabelControl7.Location = New System.Drawing.Point(277, 117)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(44, 13)
        Me.LabelControl7.TabIndex = 12
        Me.LabelControl7.Text = "Pincode"
        '
        'TextEdit5
        '
        Me.TextEdit5.Location = New System.Drawing.Point(120, 114)
        Me.TextEdit5.Name = "TextEdit5"
        Me.TextEdit5.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.TextEdit5.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextEdit5.Properties.Appearance.Options.UseFont = True
        Me.TextEdit5.Properties.Appearance.Options.UseForeColor = True
        Me.TextEdit5.Properties.ReadOnly = True
        Me.TextEdit5.Size = New System.Drawing.Size(151, 20)
        Me.TextEdit5.TabIndex = 5
        '
        'TextEdit4
        '
        Me.TextEdit4.Location = New System.Drawing.Point(120, 93)
        Me.TextEdit4.Name = "TextEdit4"
        Me.TextEdit4.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextEdit4.Properties.Appearance.Options.UseForeColor = True
        Me.TextEdit4.Properties.ReadOnly = True
        Me.TextEdit4.Size = New System.Drawing.Size(273, 20)
        Me.TextEdit4.TabIndex = 4
        '
        'TextEdit3
        '
        Me.TextEdit3.Location = New System.Drawing.Point(120, 72)
        Me.TextEdit3.Name = "TextEdit3"
        Me.TextEdit3.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextEdit3.Properties.Appearance.Options.UseForeColor = True
        Me.TextEdit3.Properties.ReadOnly = True
        Me.TextEdit3.Size = New System.Drawing.Size(273, 20)
        Me.TextEdit3.TabIndex = 3
        '
        'LabelControl6
        '
        Me.LabelControl6.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl6.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LabelControl6.Appearance.Options.UseFont = True
        Me.LabelControl6.Appearance.Options.UseForeColor = True
        Me.LabelControl6.Location = New System.Drawing.Point(87, 96)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(27, 13)
        Me.LabelControl6.TabIndex = 8
        Me.LabelControl6.Text = "Area"
        '
        'DateEdit1
        '
        Me.DateEdit1.EditValue = New Date(2008, 5, 20, 0, 0, 0, 0)
        Me.DateEdit1.Location = New System.Drawing.Point(295, 30)
        Me.DateEdit1.Name = "DateEdit1"
        Me.DateEdit1.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[False]
        Me.DateEdit1.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.DateEdit1.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.DateEdit1.Properties.Appearance.Options.UseFont = True
        Me.DateEdit1.Properties.Appearance.Options.UseForeColor = True
        Me.DateEdit1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.DateEdit1.Properties.Mask.BeepOnError = True
        Me.DateEdit1.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.DateEdit1.Properties.ShowToday = False
        Me.DateEdit1.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.DateEdit1.Size = New System.Drawing.Size(89, 20)
        Me.DateEdit1.TabIndex = 1
        '
        'TextEdit2
        '
        Me.TextEdit2.Location = New System.Drawing.Point(120, 51)
        Me.TextEdit2.Name = "TextEdit2"
        Me.TextEdit2.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.TextEdit2.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextEdit2.Properties.Appearance.Options.UseFont = True
        Me.TextEdit2.Properties.Appearance.Options.UseForeColor = True
        Me.TextEdit2.Size = New System.Drawing.Size(312, 20)
        Me.TextEdit2.TabIndex = 2
        '
        'LabelControl5
        '
        Me.LabelControl5.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl5.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LabelControl5.Appearance.Options.UseFont = True
        Me.LabelControl5.Appearance.Options.UseForeColor = True
        Me.LabelControl5.Location = New System.Drawing.Point(78, 75)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(36, 13)
        Me.LabelControl5.TabIndex = 7
        Me.LabelControl5.Text = "Street"
        '
        'LabelControl2
        '
        Me.LabelControl2.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl2.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LabelControl2.Appearance.Options.UseFont = True

    End Sub

End Class
