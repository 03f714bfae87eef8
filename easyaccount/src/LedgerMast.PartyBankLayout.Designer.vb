Partial Class LedgerMast
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()

        Label37.TabIndex = 131
        Label37.Text = "Dr"
        Label37.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Label36.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Label36.AutoSize = True
        Label36.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label36.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Label36.Location = New System.Drawing.Point(149, 26)
        Label36.Name = "Label36"
        Label36.Size = New System.Drawing.Size(20, 13)
        Label36.TabIndex = 130
        Label36.Text = "Dr"
        Label36.TextAlign = System.Drawing.ContentAlignment.TopRight
        Label35.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Label35.AutoSize = True
        Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label35.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Label35.Location = New System.Drawing.Point(150, 49)
        Label35.MaximumSize = New System.Drawing.Size(100, 0)
        Label35.Name = "Label35"
        Label35.Size = New System.Drawing.Size(19, 13)
        Label35.TabIndex = 129
        Label35.Text = "Cr"
        Label35.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Label12.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Label12.AutoSize = True
        Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Label12.Location = New System.Drawing.Point(5, 64)
        Label12.Name = "Label12"
        Label12.Size = New System.Drawing.Size(66, 13)
        Label12.TabIndex = 128
        Label12.Text = "Difference"
        Label50.AutoSize = True
        Label50.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label50.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Label50.Location = New System.Drawing.Point(155, 106)
        Label50.Name = "Label50"
        Label50.Size = New System.Drawing.Size(19, 13)
        Label50.TabIndex = 153
        Label50.Text = "---"
        RadioGroup1.Enabled = False
        RadioGroup1.Location = New System.Drawing.Point(157, 65)
        RadioGroup1.Name = "RadioGroup1"
        RadioGroup1.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        RadioGroup1.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        RadioGroup1.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        RadioGroup1.Properties.Appearance.Options.UseBackColor = True
        RadioGroup1.Properties.Appearance.Options.UseFont = True
        RadioGroup1.Properties.Appearance.Options.UseForeColor = True
        RadioGroup1.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        RadioGroup1.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Balance Sheet"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Profit && Loss Account")})
        RadioGroup1.Properties.LookAndFeel.SkinName = "Money Twins"
        RadioGroup1.Size = New System.Drawing.Size(149, 41)
        RadioGroup1.TabIndex = 10000
        RadioGroup1.TabStop = False
        Label49.AutoSize = True
        Label49.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label49.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Label49.Location = New System.Drawing.Point(67, 71)
        Label49.Name = "Label49"
        Label49.Size = New System.Drawing.Size(86, 13)
        Label49.TabIndex = 152
        Label49.Text = "Primary Group"
        Label6.AutoSize = True
        Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Label6.Location = New System.Drawing.Point(76, 48)
        Label6.Name = "Label6"
        Label6.Size = New System.Drawing.Size(77, 13)
        Label6.TabIndex = 23
        Label6.Text = "Group Name"
        Label4.AutoSize = True
        Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Label4.Location = New System.Drawing.Point(41, 126)
        Label4.Name = "Label4"
        Label4.Size = New System.Drawing.Size(111, 13)
        Label4.TabIndex = 21
        Label4.Text = "Group Head Name"
        Label2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Label2.AutoSize = True
        Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Label2.Location = New System.Drawing.Point(71, 26)
        Label2.Name = "Label2"
        Label2.Size = New System.Drawing.Size(82, 13)
        Label2.TabIndex = 2
        Label2.Text = "Ledger Name"
        Label3.AutoSize = True
        Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Label3.Location = New System.Drawing.Point(41, 104)
        Label3.Name = "Label3"
        Label3.Size = New System.Drawing.Size(112, 13)
        Label3.TabIndex = 20
        Label3.Text = "Sub Primary Group"
        Label7.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Label7.AutoSize = True
        Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Label7.Location = New System.Drawing.Point(80, 520)
        Label7.Name = "Label7"
        Label7.Size = New System.Drawing.Size(91, 13)
        Label7.TabIndex = 112
        Label7.Text = "Op Bal Amount"
        Timer1.Interval = 500
        GroupControl3.Controls.Add(Me.GroupControl5)
        GroupControl3.Controls.Add(Me.GroupControl7)
        GroupControl3.Controls.Add(Me.DGVLedMastQuery)
        GroupControl3.Controls.Add(Me.GroupControl6)
        GroupControl3.Controls.Add(Me.TextEdit2)
        GroupControl3.Controls.Add(Me.CheckEdit1)
        GroupControl3.Controls.Add(Me.ComboBoxEdit4)
        GroupControl3.Controls.Add(Me.GroupControl1)
        GroupControl3.Controls.Add(Label7)
        GroupControl3.Controls.Add(Me.FBTCatQueryDataGridView)
        GroupControl3.Controls.Add(Me.ExciseMastQueryDataGridView)
        GroupControl3.Controls.Add(Me.STMastQueryDataGridView)
        GroupControl3.Controls.Add(Me.VATMastQueryDataGridView)
        GroupControl3.Controls.Add(Me.TCSCatQueryDataGridView)
        GroupControl3.Controls.Add(Me.TDSCatQueryDataGridView)
        GroupControl3.Controls.Add(Me.EmpPanel)
        GroupControl3.Controls.Add(Me.GroupControl2)
        GroupControl3.Dock = System.Windows.Forms.DockStyle.Fill
        GroupControl3.Location = New System.Drawing.Point(0, 49)
        GroupControl3.Name = "GroupControl3"
        GroupControl3.Size = New System.Drawing.Size(928, 580)
        GroupControl3.TabIndex = 0
        GroupControl7.AppearanceCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        GroupControl7.AppearanceCaption.Options.UseFont = True
        GroupControl7.Controls.Add(Me.TextEdit40)
        GroupControl7.Controls.Add(Me.Label62)
        GroupControl7.Controls.Add(Me.Label61)
        GroupControl7.Controls.Add(Me.TextEdit39)
        GroupControl7.Controls.Add(Me.TextEdit37)
        GroupControl7.Controls.Add(Me.TextEdit36)
        GroupControl7.Controls.Add(Me.TextEdit35)
        GroupControl7.Controls.Add(Me.TextEdit34)
        GroupControl7.Controls.Add(Me.Label59)
        GroupControl7.Controls.Add(Me.Label58)
        GroupControl7.Controls.Add(Me.Label57)
        GroupControl7.Controls.Add(Me.Label56)
        GroupControl7.Location = New System.Drawing.Point(616, 181)
        GroupControl7.Name = "GroupControl7"
        GroupControl7.Size = New System.Drawing.Size(298, 169)
        GroupControl7.TabIndex = 154
        GroupControl7.Text = "Bank Details"
        GroupControl7.Visible = False
        TextEdit40.Location = New System.Drawing.Point(94, 139)
        TextEdit40.Name = "TextEdit40"
        TextEdit40.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        TextEdit40.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        TextEdit40.Properties.Appearance.Options.UseFont = True
        TextEdit40.Properties.Appearance.Options.UseForeColor = True
        TextEdit40.Size = New System.Drawing.Size(195, 20)
        TextEdit40.TabIndex = 10008
        Label62.AutoSize = True
        Label62.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label62.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Label62.Location = New System.Drawing.Point(24, 141)
        Label62.Name = "Label62"
        Label62.Size = New System.Drawing.Size(67, 13)
        Label62.TabIndex = 10007
        Label62.Text = "IFSC Code"
        Label61.AutoSize = True
        Label61.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label61.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Label61.Location = New System.Drawing.Point(44, 58)
        Label61.Name = "Label61"
        Label61.Size = New System.Drawing.Size(47, 13)
        Label61.TabIndex = 10006
        Label61.Text = "Branch"
        TextEdit39.Location = New System.Drawing.Point(94, 55)
        TextEdit39.Name = "TextEdit39"
        TextEdit39.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        TextEdit39.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        TextEdit39.Properties.Appearance.Options.UseFont = True
        TextEdit39.Properties.Appearance.Options.UseForeColor = True
        TextEdit39.Size = New System.Drawing.Size(195, 20)
        TextEdit39.TabIndex = 10005
        TextEdit37.Location = New System.Drawing.Point(94, 118)
        TextEdit37.Name = "TextEdit37"
        TextEdit37.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        TextEdit37.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        TextEdit37.Properties.Appearance.Options.UseFont = True
        TextEdit37.Properties.Appearance.Options.UseForeColor = True
        TextEdit37.Size = New System.Drawing.Size(195, 20)
        TextEdit37.TabIndex = 3
        TextEdit36.Location = New System.Drawing.Point(94, 97)
        TextEdit36.Name = "TextEdit36"
        TextEdit36.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        TextEdit36.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        TextEdit36.Properties.Appearance.Options.UseFont = True
        TextEdit36.Properties.Appearance.Options.UseForeColor = True
        TextEdit36.Size = New System.Drawing.Size(195, 20)
        TextEdit36.TabIndex = 2
        TextEdit35.Location = New System.Drawing.Point(94, 76)
        TextEdit35.Name = "TextEdit35"
        TextEdit35.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        TextEdit35.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        TextEdit35.Properties.Appearance.Options.UseFont = True
        TextEdit35.Properties.Appearance.Options.UseForeColor = True
        TextEdit35.Size = New System.Drawing.Size(195, 20)
        TextEdit35.TabIndex = 1
        TextEdit34.Location = New System.Drawing.Point(94, 34)
        TextEdit34.Name = "TextEdit34"
        TextEdit34.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        TextEdit34.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        TextEdit34.Properties.Appearance.Options.UseFont = True
        TextEdit34.Properties.Appearance.Options.UseForeColor = True
        TextEdit34.Size = New System.Drawing.Size(195, 20)
        TextEdit34.TabIndex = 0
        Label59.AutoSize = True
        Label59.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label59.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Label59.Location = New System.Drawing.Point(53, 122)
        Label59.Name = "Label59"
        Label59.Size = New System.Drawing.Size(38, 13)
        Label59.TabIndex = 10004
        Label59.Text = "MICR"
        Label58.AutoSize = True
        Label58.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label58.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Label58.Location = New System.Drawing.Point(12, 100)
        Label58.Name = "Label58"
        Label58.Size = New System.Drawing.Size(79, 13)
        Label58.TabIndex = 10003
        Label58.Text = "NEFT/RTGS"
        Label57.AutoSize = True
        Label57.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label57.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Label57.Location = New System.Drawing.Point(17, 79)
        Label57.Name = "Label57"
        Label57.Size = New System.Drawing.Size(74, 13)
        Label57.TabIndex = 10002
        Label57.Text = "Account No"
        Label56.AutoSize = True
        Label56.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label56.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Label56.Location = New System.Drawing.Point(19, 37)
        Label56.Name = "Label56"
        Label56.Size = New System.Drawing.Size(72, 13)
        Label56.TabIndex = 10001
        Label56.Text = "Bank Name"
        DGVLedMastQuery.AllowUserToAddRows = False
        DGVLedMastQuery.AllowUserToDeleteRows = False
        DGVLedMastQuery.AllowUserToResizeRows = False
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.LightSkyBlue
        DGVLedMastQuery.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle4
        DGVLedMastQuery.AutoGenerateColumns = False
        DGVLedMastQuery.BackgroundColor = System.Drawing.Color.LightSkyBlue
        DGVLedMastQuery.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DGVLedMastQuery.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle5
        DGVLedMastQuery.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.QLedgerName, Me.QSubGroup, Me.QLedgerID})
        DGVLedMastQuery.DataSource = Me.LedgerMastLedgerBindingSource
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.PowderBlue
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        DGVLedMastQuery.DefaultCellStyle = DataGridViewCellStyle6
        DGVLedMastQuery.GridColor = System.Drawing.Color.SteelBlue
        DGVLedMastQuery.Location = New System.Drawing.Point(611, 25)
        DGVLedMastQuery.MultiSelect = False
        DGVLedMastQuery.Name = "DGVLedMastQuery"
        DGVLedMastQuery.ReadOnly = True
        DGVLedMastQuery.RowHeadersVisible = False
        DGVLedMastQuery.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        DGVLedMastQuery.Size = New System.Drawing.Size(306, 550)
        DGVLedMastQuery.TabIndex = 153
        QLedgerName.DataPropertyName = "LedgerName"
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        QLedgerName.DefaultCellStyle = DataGridViewCellStyle7
        QLedgerName.HeaderText = "Ledger Name"
        QLedgerName.Name = "QLedgerName"
        QLedgerName.ReadOnly = True
        QLedgerName.Width = 350
        QSubGroup.DataPropertyName = "SubGroup"
        QSubGroup.HeaderText = "SubGroup"
        QSubGroup.Name = "QSubGroup"
        QSubGroup.ReadOnly = True
        QSubGroup.Visible = False
        QLedgerID.DataPropertyName = "LedgerID"
        QLedgerID.HeaderText = "LedgerID"
        QLedgerID.Name = "QLedgerID"
        QLedgerID.ReadOnly = True
        QLedgerID.Visible = False
        LedgerMastLedgerBindingSource.DataMember = "LedgerMastLedger"
        LedgerMastLedgerBindingSource.DataSource = EasyaccountDataSet1
        EasyaccountDataSet1.DataSetName = "easyaccountDataSet"
        EasyaccountDataSet1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        GroupControl6.AppearanceCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        GroupControl6.AppearanceCaption.Options.UseFont = True
        GroupControl6.Controls.Add(Me.GroupControl9)
        GroupControl6.Location = New System.Drawing.Point(355, 530)
        GroupControl6.Name = "GroupControl6"
        GroupControl6.Size = New System.Drawing.Size(586, 332)
        GroupControl6.TabIndex = 1
        GroupControl6.Text = "Party Details"
        GroupControl6.Visible = False
        GroupControl9.AppearanceCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        GroupControl9.AppearanceCaption.Options.UseFont = True
        GroupControl9.Controls.Add(Me.ComboBoxEdit14)
        GroupControl9.Controls.Add(Label66)
        GroupControl9.Controls.Add(Me.ComboBoxEdit9)
        GroupControl9.Controls.Add(Me.TextEdit38)
        GroupControl9.Controls.Add(Me.TextEdit33)
        GroupControl9.Controls.Add(Label55)
        GroupControl9.Controls.Add(Label60)
        GroupControl9.Controls.Add(Me.TextEdit32)
        GroupControl9.Controls.Add(Label54)
        GroupControl9.Controls.Add(Me.TextEdit31)
        GroupControl9.Controls.Add(Label53)
        GroupControl9.Controls.Add(Me.TextEdit29)
        GroupControl9.Controls.Add(Label38)
        GroupControl9.Controls.Add(Me.TextEdit4)
        GroupControl9.Controls.Add(Label41)
        GroupControl9.Controls.Add(Me.ComboBoxEdit13)
        GroupControl9.Controls.Add(Me.TextEdit5)
        GroupControl9.Controls.Add(Me.ComboBoxEdit1)
        GroupControl9.Controls.Add(Label13)
        GroupControl9.Controls.Add(Label52)
        GroupControl9.Controls.Add(Me.TextEdit14)
        GroupControl9.Controls.Add(Label15)
        GroupControl9.Controls.Add(Label48)
        GroupControl9.Controls.Add(Me.TextEdit13)
        GroupControl9.Controls.Add(Me.ComboBoxEdit10)
        GroupControl9.Controls.Add(Label16)
        GroupControl9.Controls.Add(Me.TextEdit15)
        GroupControl9.Controls.Add(Me.TextEdit28)
        GroupControl9.Controls.Add(Label31)
        GroupControl9.Controls.Add(Me.TextEdit16)
        GroupControl9.Controls.Add(Label14)
        GroupControl9.Controls.Add(Label47)
        GroupControl9.Controls.Add(Label18)
        GroupControl9.Controls.Add(Me.ComboBoxEdit5)
        GroupControl9.Controls.Add(Me.TextEdit17)
        GroupControl9.Controls.Add(Me.TextEdit21)
        GroupControl9.Controls.Add(Label19)
        GroupControl9.Controls.Add(Me.TextEdit22)
        GroupControl9.Controls.Add(Me.TextEdit18)
        GroupControl9.Controls.Add(Me.TextEdit26)
        GroupControl9.Controls.Add(Label21)
        GroupControl9.Controls.Add(Me.TextEdit27)
        GroupControl9.Controls.Add(Label22)
        GroupControl9.Controls.Add(Label43)
        GroupControl9.Controls.Add(Label44)
        GroupControl9.Controls.Add(Label45)
        GroupControl9.Controls.Add(Label46)
        GroupControl9.Location = New System.Drawing.Point(55, 23)
        GroupControl9.Name = "GroupControl9"
        GroupControl9.Size = New System.Drawing.Size(461, 304)
        GroupControl9.TabIndex = 0
        GroupControl9.Text = "Party Address"
        ComboBoxEdit14.EditValue = "Purchase Price"
        ComboBoxEdit14.Location = New System.Drawing.Point(109, 274)
        ComboBoxEdit14.Name = "ComboBoxEdit14"
        ComboBoxEdit14.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        ComboBoxEdit14.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        ComboBoxEdit14.Properties.Appearance.Options.UseFont = True
        ComboBoxEdit14.Properties.Appearance.Options.UseForeColor = True
        ComboBoxEdit14.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph)})
        ComboBoxEdit14.Properties.Items.AddRange(New Object() {"Purchase Price", "Sales Price", "MRP Price"})
        ComboBoxEdit14.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        ComboBoxEdit14.Size = New System.Drawing.Size(118, 20)
        ComboBoxEdit14.TabIndex = 165
        Label66.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Label66.AutoSize = True
        Label66.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label66.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Label66.Location = New System.Drawing.Point(35, 277)
        Label66.Name = "Label66"
        Label66.Size = New System.Drawing.Size(68, 13)
        Label66.TabIndex = 166
        Label66.Text = "Price Type"
        ComboBoxEdit9.EditValue = "LESS"
        ComboBoxEdit9.Location = New System.Drawing.Point(177, 253)
        ComboBoxEdit9.Name = "ComboBoxEdit9"
        ComboBoxEdit9.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        ComboBoxEdit9.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        ComboBoxEdit9.Properties.Appearance.Options.UseFont = True
        ComboBoxEdit9.Properties.Appearance.Options.UseForeColor = True
        ComboBoxEdit9.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        ComboBoxEdit9.Properties.Items.AddRange(New Object() {"ADD", "LESS"})
        ComboBoxEdit9.Properties.Sorted = True
        ComboBoxEdit9.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        ComboBoxEdit9.Size = New System.Drawing.Size(50, 20)
        ComboBoxEdit9.TabIndex = 164
        TextEdit38.EditValue = "0"
        TextEdit38.Location = New System.Drawing.Point(372, 253)
        TextEdit38.Name = "TextEdit38"
        TextEdit38.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        TextEdit38.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        TextEdit38.Properties.Appearance.Options.UseFont = True
        TextEdit38.Properties.Appearance.Options.UseForeColor = True
        TextEdit38.Properties.Mask.BeepOnError = True
        TextEdit38.Properties.Mask.EditMask = "d"
        TextEdit38.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        TextEdit38.Size = New System.Drawing.Size(76, 20)
        TextEdit38.TabIndex = 163
        TextEdit33.Location = New System.Drawing.Point(308, 85)
        TextEdit33.Name = "TextEdit33"
        TextEdit33.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextEdit33.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        TextEdit33.Properties.Appearance.Options.UseFont = True
        TextEdit33.Properties.Appearance.Options.UseForeColor = True
        TextEdit33.Size = New System.Drawing.Size(140, 20)
        TextEdit33.TabIndex = 161
        Label55.AutoSize = True
        Label55.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label55.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Label55.Location = New System.Drawing.Point(242, 88)
        Label55.Name = "Label55"
        Label55.Size = New System.Drawing.Size(63, 13)
        Label55.TabIndex = 160
        Label55.Text = "Address 3"
        Label60.AutoSize = True
        Label60.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label60.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Label60.Location = New System.Drawing.Point(304, 256)
        Label60.Name = "Label60"
        Label60.Size = New System.Drawing.Size(62, 13)
        Label60.TabIndex = 162
        Label60.Text = "Due Days"
        TextEdit32.Location = New System.Drawing.Point(109, 43)
        TextEdit32.Name = "TextEdit32"
        TextEdit32.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextEdit32.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        TextEdit32.Properties.Appearance.Options.UseFont = True
        TextEdit32.Properties.Appearance.Options.UseForeColor = True
        TextEdit32.Size = New System.Drawing.Size(339, 20)
        TextEdit32.TabIndex = 159
        Label54.AutoSize = True
        Label54.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label54.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Label54.Location = New System.Drawing.Point(36, 46)
        Label54.Name = "Label54"
        Label54.Size = New System.Drawing.Size(69, 13)
        Label54.TabIndex = 158
        Label54.Text = "Print Name"
        TextEdit31.EditValue = "0.00"
        TextEdit31.Location = New System.Drawing.Point(109, 253)
        TextEdit31.Name = "TextEdit31"
        TextEdit31.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextEdit31.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        TextEdit31.Properties.Appearance.Options.UseFont = True
        TextEdit31.Properties.Appearance.Options.UseForeColor = True
        TextEdit31.Properties.Appearance.Options.UseTextOptions = True
        TextEdit31.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        TextEdit31.Properties.Mask.BeepOnError = True
        TextEdit31.Properties.Mask.EditMask = "f2"
        TextEdit31.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        TextEdit31.Size = New System.Drawing.Size(66, 20)
        TextEdit31.TabIndex = 16
        Label53.AutoSize = True
        Label53.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label53.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Label53.Location = New System.Drawing.Point(2, 256)
        Label53.Name = "Label53"
        Label53.Size = New System.Drawing.Size(103, 13)
        Label53.TabIndex = 157
        Label53.Text = "Party Discount %"
        TextEdit29.Location = New System.Drawing.Point(109, 232)
        TextEdit29.Name = "TextEdit29"
        TextEdit29.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextEdit29.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        TextEdit29.Properties.Appearance.Options.UseFont = True
        TextEdit29.Properties.Appearance.Options.UseForeColor = True
        TextEdit29.Properties.Mask.BeepOnError = True
        TextEdit29.Properties.Mask.EditMask = "d"
        TextEdit29.Properties.MaxLength = 10
        TextEdit29.Size = New System.Drawing.Size(149, 20)
        TextEdit29.TabIndex = 15
        Label38.AutoSize = True
        Label38.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label38.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Label38.Location = New System.Drawing.Point(52, 235)
        Label38.Name = "Label38"
        Label38.Size = New System.Drawing.Size(52, 13)
        Label38.TabIndex = 154
        Label38.Text = "PAN No"
        TextEdit4.Location = New System.Drawing.Point(109, 211)
        TextEdit4.Name = "TextEdit4"
        TextEdit4.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextEdit4.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        TextEdit4.Properties.Appearance.Options.UseFont = True
        TextEdit4.Properties.Appearance.Options.UseForeColor = True
        TextEdit4.Properties.Mask.BeepOnError = True
        TextEdit4.Properties.Mask.EditMask = "d"
        TextEdit4.Size = New System.Drawing.Size(149, 20)
        TextEdit4.TabIndex = 13
        Label41.AutoSize = True
        Label41.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label41.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Label41.Location = New System.Drawing.Point(38, 194)
        Label41.Name = "Label41"
        Label41.Size = New System.Drawing.Size(67, 13)
        Label41.TabIndex = 19
        Label41.Text = "Line Name"
        ComboBoxEdit13.Location = New System.Drawing.Point(109, 190)
        ComboBoxEdit13.Name = "ComboBoxEdit13"
        ComboBoxEdit13.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        ComboBoxEdit13.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        ComboBoxEdit13.Properties.Appearance.Options.UseFont = True
        ComboBoxEdit13.Properties.Appearance.Options.UseForeColor = True
        ComboBoxEdit13.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        ComboBoxEdit13.Properties.Sorted = True
        ComboBoxEdit13.Size = New System.Drawing.Size(149, 20)
        ComboBoxEdit13.TabIndex = 6
        TextEdit5.Location = New System.Drawing.Point(109, 127)
        TextEdit5.Name = "TextEdit5"
        TextEdit5.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextEdit5.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        TextEdit5.Properties.Appearance.Options.UseFont = True
        TextEdit5.Properties.Appearance.Options.UseForeColor = True
        TextEdit5.Size = New System.Drawing.Size(155, 20)
        TextEdit5.TabIndex = 8
        ComboBoxEdit1.Location = New System.Drawing.Point(328, 190)
        ComboBoxEdit1.Name = "ComboBoxEdit1"
        ComboBoxEdit1.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        ComboBoxEdit1.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        ComboBoxEdit1.Properties.Appearance.Options.UseFont = True
        ComboBoxEdit1.Properties.Appearance.Options.UseForeColor = True
        ComboBoxEdit1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        ComboBoxEdit1.Properties.Sorted = True
        ComboBoxEdit1.Size = New System.Drawing.Size(120, 20)
        ComboBoxEdit1.TabIndex = 7
        Label13.AutoSize = True
        Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Label13.Location = New System.Drawing.Point(257, 235)
        Label13.Name = "Label13"
        Label13.Size = New System.Drawing.Size(70, 13)
        Label13.TabIndex = 16
        Label13.Text = "Credit Limit"
        Label52.AutoSize = True
        Label52.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label52.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Label52.Location = New System.Drawing.Point(261, 193)
        Label52.Name = "Label52"
        Label52.Size = New System.Drawing.Size(61, 13)
        Label52.TabIndex = 155
        Label52.Text = "Transport"
        TextEdit14.Location = New System.Drawing.Point(314, 127)
        TextEdit14.Name = "TextEdit14"
        TextEdit14.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextEdit14.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        TextEdit14.Properties.Appearance.Options.UseFont = True
        TextEdit14.Properties.Appearance.Options.UseForeColor = True
        TextEdit14.Size = New System.Drawing.Size(134, 20)
        TextEdit14.TabIndex = 9
        Label15.AutoSize = True
        Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label15.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Label15.Location = New System.Drawing.Point(272, 214)
        Label15.Name = "Label15"
        Label15.Size = New System.Drawing.Size(51, 13)
        Label15.TabIndex = 14
        Label15.Text = "CST No"
        Label48.AutoSize = True
        Label48.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label48.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Label48.Location = New System.Drawing.Point(49, 25)
        Label48.Name = "Label48"
        Label48.Size = New System.Drawing.Size(56, 13)
        Label48.TabIndex = 17
        Label48.Text = "Party No"
        TextEdit13.Location = New System.Drawing.Point(329, 211)
        TextEdit13.Name = "TextEdit13"
        TextEdit13.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextEdit13.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        TextEdit13.Properties.Appearance.Options.UseFont = True
        TextEdit13.Properties.Appearance.Options.UseForeColor = True
        TextEdit13.Size = New System.Drawing.Size(119, 20)
        TextEdit13.TabIndex = 14
    End Sub
End Class
