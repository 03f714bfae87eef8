Partial Class SalesQuote
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Dim DataGridViewCellStyle152 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle153 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle154 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle155 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle156 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle157 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle158 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle159 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle160 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle161 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle162 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle163 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle

        '
        'DataGridView3
        '
        Me.DataGridView3.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView3.Size = New System.Drawing.Size(557, 111)
        Me.DataGridView3.TabIndex = 0
        '
        'DateCol
        '
        Me.DateCol.HeaderText = "Bill Date"
        Me.DateCol.Name = "DateCol"
        Me.DateCol.ReadOnly = True
        Me.DateCol.Width = 125
        '
        'BillNoCol
        '
        Me.BillNoCol.HeaderText = "Bill No"
        Me.BillNoCol.Name = "BillNoCol"
        Me.BillNoCol.ReadOnly = True
        Me.BillNoCol.Width = 125
        '
        'BillNameCol
        '
        Me.BillNameCol.HeaderText = "Bill Name"
        Me.BillNameCol.Name = "BillNameCol"
        Me.BillNameCol.ReadOnly = True
        Me.BillNameCol.Width = 350
        '
        'SubTotalCol
        '
        DataGridViewCellStyle152.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.SubTotalCol.DefaultCellStyle = DataGridViewCellStyle152
        Me.SubTotalCol.HeaderText = "Sub Total"
        Me.SubTotalCol.Name = "SubTotalCol"
        Me.SubTotalCol.ReadOnly = True
        Me.SubTotalCol.Width = 150
        '
        'BillAmountCol
        '
        DataGridViewCellStyle153.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.BillAmountCol.DefaultCellStyle = DataGridViewCellStyle153
        Me.BillAmountCol.HeaderText = "Bill Amount"
        Me.BillAmountCol.Name = "BillAmountCol"
        Me.BillAmountCol.ReadOnly = True
        Me.BillAmountCol.Width = 140
        '
        'BillIDCol
        '
        Me.BillIDCol.HeaderText = "BillID"
        Me.BillIDCol.Name = "BillIDCol"
        Me.BillIDCol.ReadOnly = True
        Me.BillIDCol.Visible = False
        '
        'ToolStrip2
        '
        Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton6, Me.ToolStripSeparator1, Me.ToolStripLabel2, Me.ToolStripLabel3, Me.ToolStripButton11, Me.ToolStripSeparator7, Me.ToolStripButton7, Me.ToolStripSeparator8, Me.ToolStripButton12, Me.ToolStripSeparator6, Me.ToolStripButton9, Me.ToolStripSeparator9, Me.ToolStripLabel4, Me.ToolStripSeparator10, Me.ToolStripButton8})
        Me.ToolStrip2.Location = New System.Drawing.Point(2, 22)
        Me.ToolStrip2.Name = "ToolStrip2"
        Me.ToolStrip2.Size = New System.Drawing.Size(557, 25)
        Me.ToolStrip2.TabIndex = 1
        Me.ToolStrip2.Text = "ToolStrip2"
        '
        'ToolStripButton6
        '
        Me.ToolStripButton6.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton6.Image = My.Resources.Resources.Refresh
        Me.ToolStripButton6.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton6.Name = "ToolStripButton6"
        Me.ToolStripButton6.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton6.Text = "Refresh"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripLabel2
        '
        Me.ToolStripLabel2.Name = "ToolStripLabel2"
        Me.ToolStripLabel2.Size = New System.Drawing.Size(31, 22)
        Me.ToolStripLabel2.Text = "From"
        '
        'ToolStripLabel3
        '
        Me.ToolStripLabel3.Margin = New System.Windows.Forms.Padding(90, 1, 0, 2)
        Me.ToolStripLabel3.Name = "ToolStripLabel3"
        Me.ToolStripLabel3.Size = New System.Drawing.Size(19, 22)
        Me.ToolStripLabel3.Text = "To"
        '
        'ToolStripButton11
        '
        Me.ToolStripButton11.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton11.Image = My.Resources.Resources.open
        Me.ToolStripButton11.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton11.Margin = New System.Windows.Forms.Padding(90, 1, 0, 2)
        Me.ToolStripButton11.Name = "ToolStripButton11"
        Me.ToolStripButton11.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton11.Text = "View Bills"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButton7
        '
        Me.ToolStripButton7.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton7.Image = My.Resources.Resources._active__print
        Me.ToolStripButton7.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton7.Name = "ToolStripButton7"
        Me.ToolStripButton7.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton7.Text = "Print Selected Sales Bill"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButton12
        '
        Me.ToolStripButton12.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton12.Image = My.Resources.Resources.xls
        Me.ToolStripButton12.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton12.Name = "ToolStripButton12"
        Me.ToolStripButton12.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton12.Text = "ToolStripButton12"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButton9
        '
        Me.ToolStripButton9.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton9.Image = My.Resources.Resources._active__save
        Me.ToolStripButton9.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton9.Name = "ToolStripButton9"
        Me.ToolStripButton9.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton9.Text = "Save"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripLabel4
        '
        Me.ToolStripLabel4.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripLabel4.Image = My.Resources.Resources.find
        Me.ToolStripLabel4.Name = "ToolStripLabel4"
        Me.ToolStripLabel4.Size = New System.Drawing.Size(16, 22)
        Me.ToolStripLabel4.Text = "Find Entry"
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Margin = New System.Windows.Forms.Padding(100, 0, 0, 0)
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButton8
        '
        Me.ToolStripButton8.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton8.Image = My.Resources.Resources._exit
        Me.ToolStripButton8.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton8.Name = "ToolStripButton8"
        Me.ToolStripButton8.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton8.Text = "Close"
        '
        'SimpleButton11
        '
        Me.SimpleButton11.Appearance.Font = New System.Drawing.Font("Wingdings 3", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.SimpleButton11.Appearance.Options.UseFont = True
        Me.SimpleButton11.Location = New System.Drawing.Point(405, 443)
        Me.SimpleButton11.Name = "SimpleButton11"
        Me.SimpleButton11.Size = New System.Drawing.Size(18, 19)
        Me.SimpleButton11.TabIndex = 205
        Me.SimpleButton11.Text = "g"
        Me.SimpleButton11.ToolTip = "Insert Row at Selected Position"
        '
        'SimpleButton10
        '
        Me.SimpleButton10.Appearance.Font = New System.Drawing.Font("Wingdings 3", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.SimpleButton10.Appearance.Options.UseFont = True
        Me.SimpleButton10.Location = New System.Drawing.Point(405, 413)
        Me.SimpleButton10.Name = "SimpleButton10"
        Me.SimpleButton10.Size = New System.Drawing.Size(18, 19)
        Me.SimpleButton10.TabIndex = 204
        Me.SimpleButton10.Text = "i"
        Me.SimpleButton10.ToolTip = "Move Selected Row Downward"
        '
        'SimpleButton9
        '
        Me.SimpleButton9.Appearance.Font = New System.Drawing.Font("Wingdings 3", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.SimpleButton9.Appearance.Options.UseFont = True
        Me.SimpleButton9.Location = New System.Drawing.Point(405, 473)
        Me.SimpleButton9.Name = "SimpleButton9"
        Me.SimpleButton9.Size = New System.Drawing.Size(18, 19)
        Me.SimpleButton9.TabIndex = 203
        Me.SimpleButton9.Text = "h"
        Me.SimpleButton9.ToolTip = "Move Selected Row Upward"
        '
        'GroupControl13
        '
        Me.GroupControl13.AppearanceCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.GroupControl13.AppearanceCaption.Options.UseFont = True
        Me.GroupControl13.Controls.Add(Me.LabelControl8)
        Me.GroupControl13.Controls.Add(Me.ComboBoxEdit11)
        Me.GroupControl13.Location = New System.Drawing.Point(129, 3)
        Me.GroupControl13.Name = "GroupControl13"
        Me.GroupControl13.Size = New System.Drawing.Size(302, 172)
        Me.GroupControl13.TabIndex = 0
        Me.GroupControl13.Text = "Select Sales Voucher Name"
        Me.GroupControl13.Visible = False
        '
        'LabelControl8
        '
        Me.LabelControl8.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl8.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LabelControl8.Appearance.Options.UseFont = True
        Me.LabelControl8.Appearance.Options.UseForeColor = True
        Me.LabelControl8.Location = New System.Drawing.Point(11, 29)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Size = New System.Drawing.Size(87, 13)
        Me.LabelControl8.TabIndex = 26
        Me.LabelControl8.Text = "Voucher Names"
        '
        'ComboBoxEdit11
        '
        Me.ComboBoxEdit11.EditValue = ""
        Me.ComboBoxEdit11.Enabled = False
        Me.ComboBoxEdit11.Location = New System.Drawing.Point(11, 45)
        Me.ComboBoxEdit11.Name = "ComboBoxEdit11"
        Me.ComboBoxEdit11.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxEdit11.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ComboBoxEdit11.Properties.Appearance.Options.UseFont = True
        Me.ComboBoxEdit11.Properties.Appearance.Options.UseForeColor = True
        Me.ComboBoxEdit11.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit11.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.ComboBoxEdit11.Size = New System.Drawing.Size(283, 20)
        Me.ComboBoxEdit11.TabIndex = 0
        '
        'GroupControl8
        '
        Me.GroupControl8.AppearanceCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.GroupControl8.AppearanceCaption.Options.UseFont = True
        Me.GroupControl8.Controls.Add(Me.SimpleButton3)
        Me.GroupControl8.Controls.Add(Me.TextBox1)
        Me.GroupControl8.Location = New System.Drawing.Point(894, 419)
        Me.GroupControl8.Name = "GroupControl8"
        Me.GroupControl8.Size = New System.Drawing.Size(799, 402)
        Me.GroupControl8.TabIndex = 20
        Me.GroupControl8.Visible = False
        '
        'SimpleButton3
        '
        Me.SimpleButton3.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.SimpleButton3.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.SimpleButton3.Appearance.Options.UseFont = True
        Me.SimpleButton3.Appearance.Options.UseForeColor = True
        Me.SimpleButton3.Location = New System.Drawing.Point(748, 1)
        Me.SimpleButton3.Name = "SimpleButton3"
        Me.SimpleButton3.Size = New System.Drawing.Size(46, 18)
        Me.SimpleButton3.TabIndex = 6
        Me.SimpleButton3.Text = "Close"
        '
        'TextBox1
        '
        Me.TextBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextBox1.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.TextBox1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextBox1.Location = New System.Drawing.Point(2, 22)
        Me.TextBox1.Multiline = True
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.TextBox1.Size = New System.Drawing.Size(795, 378)
        Me.TextBox1.TabIndex = 5
        '
        'GroupControl12
        '
        Me.GroupControl12.AppearanceCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.GroupControl12.AppearanceCaption.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.GroupControl12.AppearanceCaption.Options.UseFont = True
        Me.GroupControl12.AppearanceCaption.Options.UseForeColor = True
        Me.GroupControl12.Controls.Add(Me.TextEdit30)
        Me.GroupControl12.Location = New System.Drawing.Point(601, 196)
        Me.GroupControl12.Name = "GroupControl12"
        Me.GroupControl12.Size = New System.Drawing.Size(119, 41)
        Me.GroupControl12.TabIndex = 179
        Me.GroupControl12.Text = "Price Include Tax"
        Me.GroupControl12.Visible = False
        '
        'TextEdit30
        '
        Me.TextEdit30.Dock = System.Windows.Forms.DockStyle.Top
        Me.TextEdit30.EditValue = "0.00"
        Me.TextEdit30.Location = New System.Drawing.Point(2, 22)
        Me.TextEdit30.Name = "TextEdit30"
        Me.TextEdit30.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.TextEdit30.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextEdit30.Properties.Appearance.Options.UseFont = True
        Me.TextEdit30.Properties.Appearance.Options.UseForeColor = True
        Me.TextEdit30.Properties.Appearance.Options.UseTextOptions = True
        Me.TextEdit30.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.TextEdit30.Properties.Mask.BeepOnError = True
        Me.TextEdit30.Properties.Mask.EditMask = "f"
        Me.TextEdit30.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit30.Size = New System.Drawing.Size(115, 20)
        Me.TextEdit30.TabIndex = 2
        '
        'DGVPurBillDetailDesc
        '
        Me.DGVPurBillDetailDesc.AllowUserToAddRows = False
        Me.DGVPurBillDetailDesc.AllowUserToDeleteRows = False
        DataGridViewCellStyle154.BackColor = System.Drawing.Color.LightSkyBlue
        Me.DGVPurBillDetailDesc.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle154
        Me.DGVPurBillDetailDesc.AutoGenerateColumns = False
        Me.DGVPurBillDetailDesc.BackgroundColor = System.Drawing.Color.LightSkyBlue
        Me.DGVPurBillDetailDesc.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle155.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle155.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle155.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle155.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle155.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle155.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle155.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGVPurBillDetailDesc.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle155
        Me.DGVPurBillDetailDesc.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.PurDescCol, Me.PurQtyCol})
        Me.DGVPurBillDetailDesc.DataSource = Me.PurBillAllDetailBindingSource
        DataGridViewCellStyle156.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle156.BackColor = System.Drawing.Color.PowderBlue
        DataGridViewCellStyle156.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle156.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle156.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle156.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle156.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGVPurBillDetailDesc.DefaultCellStyle = DataGridViewCellStyle156
        Me.DGVPurBillDetailDesc.GridColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.DGVPurBillDetailDesc.Location = New System.Drawing.Point(464, 3)
        Me.DGVPurBillDetailDesc.Name = "DGVPurBillDetailDesc"
        Me.DGVPurBillDetailDesc.ReadOnly = True
        Me.DGVPurBillDetailDesc.RowHeadersVisible = False
        Me.DGVPurBillDetailDesc.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.DGVPurBillDetailDesc.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGVPurBillDetailDesc.Size = New System.Drawing.Size(326, 161)
        Me.DGVPurBillDetailDesc.TabIndex = 184
        Me.DGVPurBillDetailDesc.Visible = False
        '
        'PurDescCol
        '
        Me.PurDescCol.DataPropertyName = "Description"
        Me.PurDescCol.HeaderText = "Description"
        Me.PurDescCol.Name = "PurDescCol"
        Me.PurDescCol.ReadOnly = True
        Me.PurDescCol.Width = 200
        '
        'PurQtyCol
        '
        Me.PurQtyCol.DataPropertyName = "Qty"
        DataGridViewCellStyle157.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle157.Format = "N3"
        DataGridViewCellStyle157.NullValue = Nothing
        Me.PurQtyCol.DefaultCellStyle = DataGridViewCellStyle157
        Me.PurQtyCol.HeaderText = "Qty"
        Me.PurQtyCol.Name = "PurQtyCol"
        Me.PurQtyCol.ReadOnly = True
        '
        'PurBillAllDetailBindingSource
        '
        Me.PurBillAllDetailBindingSource.DataMember = "PurBillAllDetail"
        Me.PurBillAllDetailBindingSource.DataSource = Me.EasyaccountDataSet1
        '
        'EasyaccountDataSet1
        '
        Me.EasyaccountDataSet1.DataSetName = "easyaccountDataSet1"
        Me.EasyaccountDataSet1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'GroupControl11
        '
        Me.GroupControl11.Controls.Add(Me.SimpleButton6)
        Me.GroupControl11.Controls.Add(Me.SimpleButton4)
        Me.GroupControl11.Controls.Add(Me.TextBox2)
        Me.GroupControl11.Location = New System.Drawing.Point(882, 440)
        Me.GroupControl11.Name = "GroupControl11"
        Me.GroupControl11.Size = New System.Drawing.Size(618, 323)
        Me.GroupControl11.TabIndex = 184
        Me.GroupControl11.Visible = False
        '
        'SimpleButton6
        '
        Me.SimpleButton6.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.SimpleButton6.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.SimpleButton6.Appearance.Options.UseFont = True
        Me.SimpleButton6.Appearance.Options.UseForeColor = True
        Me.SimpleButton6.Location = New System.Drawing.Point(5, 0)
        Me.SimpleButton6.Name = "SimpleButton6"
        Me.SimpleButton6.Size = New System.Drawing.Size(47, 19)
        Me.SimpleButton6.TabIndex = 8
        Me.SimpleButton6.Text = "Close"
        '
        'SimpleButton4
        '
        Me.SimpleButton4.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.SimpleButton4.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.SimpleButton4.Appearance.Options.UseFont = True
        Me.SimpleButton4.Appearance.Options.UseForeColor = True
        Me.SimpleButton4.Location = New System.Drawing.Point(55, 0)
        Me.SimpleButton4.Name = "SimpleButton4"
        Me.SimpleButton4.Size = New System.Drawing.Size(47, 19)
        Me.SimpleButton4.TabIndex = 185
        Me.SimpleButton4.Text = "Print"
        '
        'TextBox2
        '
        Me.TextBox2.BackColor = System.Drawing.Color.White
        Me.TextBox2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextBox2.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.TextBox2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextBox2.Location = New System.Drawing.Point(2, 22)
        Me.TextBox2.Multiline = True
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.ReadOnly = True
        Me.TextBox2.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.TextBox2.Size = New System.Drawing.Size(614, 299)
        Me.TextBox2.TabIndex = 0
        '
        'PartyMastQueryDataGridView
        '
        Me.PartyMastQueryDataGridView.AllowUserToAddRows = False
        Me.PartyMastQueryDataGridView.AllowUserToDeleteRows = False
        Me.PartyMastQueryDataGridView.AllowUserToResizeColumns = False
        Me.PartyMastQueryDataGridView.AllowUserToResizeRows = False
        DataGridViewCellStyle158.BackColor = System.Drawing.Color.SkyBlue
        Me.PartyMastQueryDataGridView.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle158
        Me.PartyMastQueryDataGridView.AutoGenerateColumns = False
        Me.PartyMastQueryDataGridView.BackgroundColor = System.Drawing.Color.LightSkyBlue
        Me.PartyMastQueryDataGridView.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle159.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle159.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        DataGridViewCellStyle159.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle159.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle159.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle159.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle159.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.PartyMastQueryDataGridView.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle159
        Me.PartyMastQueryDataGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.NameCol, Me.PlaceCol, Me.StreetCol, Me.AreaCol, Me.PincodeCol, Me.PartyIDCol, Me.LedgerIDCol, Me.TransportCol, Me.DueDaysCol, Me.PriceGroupCol, Me.DiscountCol, Me.DisTypeCol})
        Me.PartyMastQueryDataGridView.DataSource = Me.PartyMastQueryBindingSource
        DataGridViewCellStyle160.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle160.BackColor = System.Drawing.Color.LightBlue
        DataGridViewCellStyle160.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle160.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle160.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle160.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle160.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.PartyMastQueryDataGridView.DefaultCellStyle = DataGridViewCellStyle160
        Me.PartyMastQueryDataGridView.GridColor = System.Drawing.Color.SteelBlue
        Me.PartyMastQueryDataGridView.Location = New System.Drawing.Point(27, 116)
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
        'TransportCol
        '
        Me.TransportCol.DataPropertyName = "Transport"
        Me.TransportCol.HeaderText = "Transport"
        Me.TransportCol.Name = "TransportCol"
        Me.TransportCol.ReadOnly = True
        Me.TransportCol.Visible = False
        '
        'DueDaysCol
        '
        Me.DueDaysCol.DataPropertyName = "DueDays"
        Me.DueDaysCol.HeaderText = "DueDays"
        Me.DueDaysCol.Name = "DueDaysCol"
        Me.DueDaysCol.ReadOnly = True
        Me.DueDaysCol.Visible = False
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
        'EasyaccountDataSet
        '
        Me.EasyaccountDataSet.DataSetName = "easyaccountDataSet"
        Me.EasyaccountDataSet.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'GroupControl10
        '
        Me.GroupControl10.AppearanceCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.GroupControl10.AppearanceCaption.Options.UseFont = True
        Me.GroupControl10.Controls.Add(Me.TextEdit29)
        Me.GroupControl10.Location = New System.Drawing.Point(455, 191)
        Me.GroupControl10.Name = "GroupControl10"
        Me.GroupControl10.Size = New System.Drawing.Size(240, 41)
        Me.GroupControl10.TabIndex = 178
        Me.GroupControl10.Text = "Item Description"
        Me.GroupControl10.Visible = False
        '
        'TextEdit29
        '
        Me.TextEdit29.Dock = System.Windows.Forms.DockStyle.Top
        Me.TextEdit29.Location = New System.Drawing.Point(2, 22)
        Me.TextEdit29.Name = "TextEdit29"
        Me.TextEdit29.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.TextEdit29.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextEdit29.Properties.Appearance.Options.UseFont = True
        Me.TextEdit29.Properties.Appearance.Options.UseForeColor = True
        Me.TextEdit29.Size = New System.Drawing.Size(236, 20)
        Me.TextEdit29.TabIndex = 2
        '
        'GroupControl9
        '
        Me.GroupControl9.AppearanceCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.GroupControl9.AppearanceCaption.Options.UseFont = True
        Me.GroupControl9.Controls.Add(Me.SimpleButton5)
        Me.GroupControl9.Controls.Add(Me.ComboBoxEdit16)
        Me.GroupControl9.Controls.Add(Me.ComboBoxEdit15)
        Me.GroupControl9.Controls.Add(Me.ComboBoxEdit14)
        Me.GroupControl9.Controls.Add(Me.ComboBoxEdit13)
        Me.GroupControl9.Controls.Add(Me.LabelControl42)
        Me.GroupControl9.Controls.Add(Me.LabelControl41)
        Me.GroupControl9.Controls.Add(Me.LabelControl40)
        Me.GroupControl9.Controls.Add(Me.LabelControl39)
        Me.GroupControl9.Location = New System.Drawing.Point(752, 240)
        Me.GroupControl9.Name = "GroupControl9"
        Me.GroupControl9.Size = New System.Drawing.Size(413, 124)
        Me.GroupControl9.TabIndex = 170
        Me.GroupControl9.Text = "Print Company Details"
        Me.GroupControl9.Visible = False
        '
        'SimpleButton5
        '
        Me.SimpleButton5.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.SimpleButton5.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.SimpleButton5.Appearance.Options.UseFont = True
        Me.SimpleButton5.Appearance.Options.UseForeColor = True
        Me.SimpleButton5.Location = New System.Drawing.Point(287, 89)
        Me.SimpleButton5.Name = "SimpleButton5"
        Me.SimpleButton5.Size = New System.Drawing.Size(90, 20)
        Me.SimpleButton5.TabIndex = 2
        Me.SimpleButton5.Text = "Clear All Data"
        '
        'ComboBoxEdit16
        '
        Me.ComboBoxEdit16.Location = New System.Drawing.Point(104, 89)
        Me.ComboBoxEdit16.Name = "ComboBoxEdit16"
        Me.ComboBoxEdit16.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.ComboBoxEdit16.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ComboBoxEdit16.Properties.Appearance.Options.UseFont = True
        Me.ComboBoxEdit16.Properties.Appearance.Options.UseForeColor = True
        Me.ComboBoxEdit16.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit16.Size = New System.Drawing.Size(177, 20)
        Me.ComboBoxEdit16.TabIndex = 37
        '
        'ComboBoxEdit15
        '
        Me.ComboBoxEdit15.Location = New System.Drawing.Point(104, 68)
        Me.ComboBoxEdit15.Name = "ComboBoxEdit15"
        Me.ComboBoxEdit15.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.ComboBoxEdit15.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ComboBoxEdit15.Properties.Appearance.Options.UseFont = True
        Me.ComboBoxEdit15.Properties.Appearance.Options.UseForeColor = True
        Me.ComboBoxEdit15.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit15.Size = New System.Drawing.Size(217, 20)
        Me.ComboBoxEdit15.TabIndex = 36
        '
        'ComboBoxEdit14
        '
        Me.ComboBoxEdit14.Location = New System.Drawing.Point(104, 47)
        Me.ComboBoxEdit14.Name = "ComboBoxEdit14"
        Me.ComboBoxEdit14.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.ComboBoxEdit14.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ComboBoxEdit14.Properties.Appearance.Options.UseFont = True
        Me.ComboBoxEdit14.Properties.Appearance.Options.UseForeColor = True
        Me.ComboBoxEdit14.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit14.Size = New System.Drawing.Size(258, 20)
        Me.ComboBoxEdit14.TabIndex = 35
        '
        'ComboBoxEdit13
        '
        Me.ComboBoxEdit13.Location = New System.Drawing.Point(104, 26)
        Me.ComboBoxEdit13.Name = "ComboBoxEdit13"
        Me.ComboBoxEdit13.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.ComboBoxEdit13.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ComboBoxEdit13.Properties.Appearance.Options.UseFont = True
        Me.ComboBoxEdit13.Properties.Appearance.Options.UseForeColor = True
        Me.ComboBoxEdit13.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit13.Size = New System.Drawing.Size(291, 20)
        Me.ComboBoxEdit13.TabIndex = 34
        '
        'LabelControl42
        '
        Me.LabelControl42.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl42.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LabelControl42.Appearance.Options.UseFont = True
        Me.LabelControl42.Appearance.Options.UseForeColor = True
        Me.LabelControl42.Location = New System.Drawing.Point(68, 89)
        Me.LabelControl42.Name = "LabelControl42"
        Me.LabelControl42.Size = New System.Drawing.Size(30, 13)
        Me.LabelControl42.TabIndex = 33
        Me.LabelControl42.Text = "Place"
        '
        'LabelControl41
        '
        Me.LabelControl41.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl41.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LabelControl41.Appearance.Options.UseFont = True
        Me.LabelControl41.Appearance.Options.UseForeColor = True
        Me.LabelControl41.Location = New System.Drawing.Point(71, 69)
        Me.LabelControl41.Name = "LabelControl41"
        Me.LabelControl41.Size = New System.Drawing.Size(27, 13)
        Me.LabelControl41.TabIndex = 32
        Me.LabelControl41.Text = "Area"
        '
        'LabelControl40
        '
        Me.LabelControl40.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl40.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LabelControl40.Appearance.Options.UseFont = True
        Me.LabelControl40.Appearance.Options.UseForeColor = True
        Me.LabelControl40.Location = New System.Drawing.Point(62, 49)
        Me.LabelControl40.Name = "LabelControl40"
        Me.LabelControl40.Size = New System.Drawing.Size(36, 13)
        Me.LabelControl40.TabIndex = 31
        Me.LabelControl40.Text = "Street"
        '
        'LabelControl39
        '
        Me.LabelControl39.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl39.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LabelControl39.Appearance.Options.UseFont = True
        Me.LabelControl39.Appearance.Options.UseForeColor = True
        Me.LabelControl39.Location = New System.Drawing.Point(10, 29)
        Me.LabelControl39.Name = "LabelControl39"
        Me.LabelControl39.Size = New System.Drawing.Size(88, 13)
        Me.LabelControl39.TabIndex = 30
        Me.LabelControl39.Text = "Company Name"
        '
        'ComboBoxEdit6
        '
        Me.ComboBoxEdit6.EditValue = "Add"
        Me.ComboBoxEdit6.Location = New System.Drawing.Point(511, 418)
        Me.ComboBoxEdit6.Name = "ComboBoxEdit6"
        Me.ComboBoxEdit6.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.ComboBoxEdit6.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ComboBoxEdit6.Properties.Appearance.Options.UseFont = True
        Me.ComboBoxEdit6.Properties.Appearance.Options.UseForeColor = True
        Me.ComboBoxEdit6.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit6.Properties.Sorted = True
        Me.ComboBoxEdit6.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.ComboBoxEdit6.Size = New System.Drawing.Size(50, 20)
        Me.ComboBoxEdit6.TabIndex = 11
        Me.ComboBoxEdit6.Visible = False
        '
        'LabelControl29
        '
        Me.LabelControl29.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LabelControl29.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl29.Appearance.ForeColor = System.Drawing.Color.White
        Me.LabelControl29.Appearance.Options.UseBackColor = True
        Me.LabelControl29.Appearance.Options.UseFont = True
        Me.LabelControl29.Appearance.Options.UseForeColor = True
        Me.LabelControl29.Location = New System.Drawing.Point(154, 373)
        Me.LabelControl29.Name = "LabelControl29"
        Me.LabelControl29.Size = New System.Drawing.Size(7, 13)
        Me.LabelControl29.TabIndex = 163
        Me.LabelControl29.Text = "0"
        '
        'LabelControl30
        '
        Me.LabelControl30.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl30.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LabelControl30.Appearance.Options.UseFont = True
        Me.LabelControl30.Appearance.Options.UseForeColor = True
        Me.LabelControl30.Location = New System.Drawing.Point(67, 373)
        Me.LabelControl30.Name = "LabelControl30"
        Me.LabelControl30.Size = New System.Drawing.Size(84, 13)
        Me.LabelControl30.TabIndex = 162
        Me.LabelControl30.Text = "Current Stock :"
        '
        'DGVItemMaster
        '
        Me.DGVItemMaster.AllowUserToAddRows = False
        Me.DGVItemMaster.AllowUserToDeleteRows = False
        Me.DGVItemMaster.AllowUserToResizeRows = False
        DataGridViewCellStyle161.BackColor = System.Drawing.Color.SkyBlue
        Me.DGVItemMaster.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle161
        Me.DGVItemMaster.AutoGenerateColumns = False
        Me.DGVItemMaster.BackgroundColor = System.Drawing.Color.LightSkyBlue
        Me.DGVItemMaster.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle162.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle162.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle162.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle162.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle162.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle162.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle162.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGVItemMaster.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle162
        Me.DGVItemMaster.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ItemCodeCol1, Me.ItemNameCol1, Me.ItemIDCol1})
        Me.DGVItemMaster.DataSource = Me.ItemMasterBindingSource
        DataGridViewCellStyle163.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle163.BackColor = System.Drawing.Color.LightBlue
        DataGridViewCellStyle163.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle163.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle163.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle163.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle163.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGVItemMaster.DefaultCellStyle = DataGridViewCellStyle163
        Me.DGVItemMaster.GridColor = System.Drawing.Color.SteelBlue
        Me.DGVItemMaster.Location = New System.Drawing.Point(464, 4)
        Me.DGVItemMaster.Name = "DGVItemMaster"
        Me.DGVItemMaster.ReadOnly = True
        Me.DGVItemMaster.RowHeadersVisible = False
        Me.DGVItemMaster.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.DGVItemMaster.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGVItemMaster.Size = New System.Drawing.Size(410, 161)
        Me.DGVItemMaster.TabIndex = 126
        Me.DGVItemMaster.Visible = False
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

    End Sub

End Class
