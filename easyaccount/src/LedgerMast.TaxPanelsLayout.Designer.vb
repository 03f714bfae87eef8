Partial Class LedgerMast
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        '
        'CheckEdit5
        '
        Me.CheckEdit5.Size = New System.Drawing.Size(215, 18)
        Me.CheckEdit5.TabIndex = 1
        '
        'Label40
        '
        Me.Label40.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label40.Location = New System.Drawing.Point(27, 72)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(97, 13)
        Me.Label40.TabIndex = 130
        Me.Label40.Text = "Section Number"
        '
        'ComboBoxEdit11
        '
        Me.ComboBoxEdit11.EditValue = ""
        Me.ComboBoxEdit11.Location = New System.Drawing.Point(127, 6)
        Me.ComboBoxEdit11.Name = "ComboBoxEdit11"
        Me.ComboBoxEdit11.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.ComboBoxEdit11.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ComboBoxEdit11.Properties.Appearance.Options.UseFont = True
        Me.ComboBoxEdit11.Properties.Appearance.Options.UseForeColor = True
        Me.ComboBoxEdit11.Size = New System.Drawing.Size(272, 20)
        Me.ComboBoxEdit11.TabIndex = 0
        '
        'PanelFBT
        '
        Me.PanelFBT.Controls.Add(Me.CloseBtnFBT)
        Me.PanelFBT.Controls.Add(Me.FBTID)
        Me.PanelFBT.Controls.Add(Me.TextEdit19)
        Me.PanelFBT.Controls.Add(Me.TextEdit20)
        Me.PanelFBT.Controls.Add(Me.Label17)
        Me.PanelFBT.Controls.Add(Me.Label20)
        Me.PanelFBT.Location = New System.Drawing.Point(446, 82)
        Me.PanelFBT.Name = "PanelFBT"
        Me.PanelFBT.Size = New System.Drawing.Size(362, 64)
        Me.PanelFBT.TabIndex = 159
        Me.PanelFBT.Visible = False
        '
        'CloseBtnFBT
        '
        Me.CloseBtnFBT.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CloseBtnFBT.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.CloseBtnFBT.Appearance.Options.UseFont = True
        Me.CloseBtnFBT.Appearance.Options.UseForeColor = True
        Me.CloseBtnFBT.Location = New System.Drawing.Point(335, 40)
        Me.CloseBtnFBT.Name = "CloseBtnFBT"
        Me.CloseBtnFBT.Size = New System.Drawing.Size(20, 19)
        Me.CloseBtnFBT.TabIndex = 136
        Me.CloseBtnFBT.Text = "X"
        '
        'FBTID
        '
        Me.FBTID.Location = New System.Drawing.Point(42, 67)
        Me.FBTID.Name = "FBTID"
        Me.FBTID.Size = New System.Drawing.Size(66, 13)
        Me.FBTID.TabIndex = 130
        Me.FBTID.Text = "LabelControl2"
        Me.FBTID.Visible = False
        '
        'TextEdit19
        '
        Me.TextEdit19.Location = New System.Drawing.Point(92, 4)
        Me.TextEdit19.Name = "TextEdit19"
        Me.TextEdit19.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.TextEdit19.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextEdit19.Properties.Appearance.Options.UseFont = True
        Me.TextEdit19.Properties.Appearance.Options.UseForeColor = True
        Me.TextEdit19.Size = New System.Drawing.Size(263, 20)
        Me.TextEdit19.TabIndex = 0
        '
        'TextEdit20
        '
        Me.TextEdit20.Location = New System.Drawing.Point(92, 30)
        Me.TextEdit20.Name = "TextEdit20"
        Me.TextEdit20.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.TextEdit20.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextEdit20.Properties.Appearance.Options.UseFont = True
        Me.TextEdit20.Properties.Appearance.Options.UseForeColor = True
        Me.TextEdit20.Size = New System.Drawing.Size(223, 20)
        Me.TextEdit20.TabIndex = 1
        '
        'Label17
        '
        Me.Label17.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label17.Location = New System.Drawing.Point(6, 37)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(83, 13)
        Me.Label17.TabIndex = 128
        Me.Label17.Text = "Section Code"
        '
        'Label20
        '
        Me.Label20.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label20.Location = New System.Drawing.Point(5, 10)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(84, 13)
        Me.Label20.TabIndex = 129
        Me.Label20.Text = "FBT Category"
        '
        'PanelDutyTax
        '
        Me.PanelDutyTax.Controls.Add(Me.DutyTaxID)
        Me.PanelDutyTax.Controls.Add(Me.ComboBoxEdit7)
        Me.PanelDutyTax.Controls.Add(Me.TextEdit11)
        Me.PanelDutyTax.Controls.Add(Me.TextEdit10)
        Me.PanelDutyTax.Controls.Add(Me.CheckEdit15)
        Me.PanelDutyTax.Controls.Add(Me.Label33)
        Me.PanelDutyTax.Controls.Add(Me.Label34)
        Me.PanelDutyTax.Controls.Add(Me.Label32)
        Me.PanelDutyTax.Location = New System.Drawing.Point(541, 228)
        Me.PanelDutyTax.Name = "PanelDutyTax"
        Me.PanelDutyTax.Size = New System.Drawing.Size(468, 107)
        Me.PanelDutyTax.TabIndex = 153
        Me.PanelDutyTax.Visible = False
        '
        'DutyTaxID
        '
        Me.DutyTaxID.Location = New System.Drawing.Point(398, 56)
        Me.DutyTaxID.Name = "DutyTaxID"
        Me.DutyTaxID.Size = New System.Drawing.Size(66, 13)
        Me.DutyTaxID.TabIndex = 157
        Me.DutyTaxID.Text = "LabelControl1"
        Me.DutyTaxID.Visible = False
        '
        'ComboBoxEdit7
        '
        Me.ComboBoxEdit7.Location = New System.Drawing.Point(149, 55)
        Me.ComboBoxEdit7.Name = "ComboBoxEdit7"
        Me.ComboBoxEdit7.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.ComboBoxEdit7.Properties.Appearance.Options.UseFont = True
        Me.ComboBoxEdit7.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit7.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.ComboBoxEdit7.Size = New System.Drawing.Size(189, 20)
        Me.ComboBoxEdit7.TabIndex = 156
        '
        'TextEdit11
        '
        Me.TextEdit11.EditValue = "0.00"
        Me.TextEdit11.Location = New System.Drawing.Point(149, 29)
        Me.TextEdit11.Name = "TextEdit11"
        Me.TextEdit11.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.TextEdit11.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextEdit11.Properties.Appearance.Options.UseFont = True
        Me.TextEdit11.Properties.Appearance.Options.UseForeColor = True
        Me.TextEdit11.Properties.Appearance.Options.UseTextOptions = True
        Me.TextEdit11.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.TextEdit11.Properties.Mask.BeepOnError = True
        Me.TextEdit11.Properties.Mask.EditMask = "f2"
        Me.TextEdit11.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit11.Size = New System.Drawing.Size(100, 20)
        Me.TextEdit11.TabIndex = 155
        '
        'TextEdit10
        '
        Me.TextEdit10.Location = New System.Drawing.Point(149, 3)
        Me.TextEdit10.Name = "TextEdit10"
        Me.TextEdit10.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.TextEdit10.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextEdit10.Properties.Appearance.Options.UseFont = True
        Me.TextEdit10.Properties.Appearance.Options.UseForeColor = True
        Me.TextEdit10.Size = New System.Drawing.Size(306, 20)
        Me.TextEdit10.TabIndex = 154
        '
        'CheckEdit15
        '
        Me.CheckEdit15.Location = New System.Drawing.Point(147, 81)
        Me.CheckEdit15.Name = "CheckEdit15"
        Me.CheckEdit15.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.CheckEdit15.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.CheckEdit15.Properties.Appearance.Options.UseFont = True
        Me.CheckEdit15.Properties.Appearance.Options.UseForeColor = True
        Me.CheckEdit15.Properties.Caption = "Ignore TDS Exemption Limit"
        Me.CheckEdit15.Size = New System.Drawing.Size(181, 18)
        Me.CheckEdit15.TabIndex = 153
        Me.CheckEdit15.Visible = False
        '
        'Label33
        '
        Me.Label33.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label33.Location = New System.Drawing.Point(73, 32)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(73, 13)
        Me.Label33.TabIndex = 130
        Me.Label33.Text = "Duty/Tax %"
        '
        'Label34
        '
        Me.Label34.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label34.Location = New System.Drawing.Point(16, 59)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(131, 13)
        Me.Label34.TabIndex = 129
        Me.Label34.Text = "Method of Calculation"
        '
        'Label32
        '
        Me.Label32.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label32.Location = New System.Drawing.Point(50, 9)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(96, 13)
        Me.Label32.TabIndex = 131
        Me.Label32.Text = "Duty/Tax Name"
        '
        'PanelDepri
        '
        Me.PanelDepri.Controls.Add(Me.CloseBtnDepri)
        Me.PanelDepri.Controls.Add(Me.TextEdit25)
        Me.PanelDepri.Controls.Add(Me.TextEdit1)
        Me.PanelDepri.Controls.Add(Me.Label28)
        Me.PanelDepri.Controls.Add(Me.Label30)
        Me.PanelDepri.Controls.Add(Me.Label29)
        Me.PanelDepri.Location = New System.Drawing.Point(446, 152)
        Me.PanelDepri.Name = "PanelDepri"
        Me.PanelDepri.Size = New System.Drawing.Size(198, 70)
        Me.PanelDepri.TabIndex = 158
        Me.PanelDepri.Visible = False
        '
        'CloseBtnDepri
        '
        Me.CloseBtnDepri.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CloseBtnDepri.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.CloseBtnDepri.Appearance.Options.UseFont = True
        Me.CloseBtnDepri.Appearance.Options.UseForeColor = True
        Me.CloseBtnDepri.Location = New System.Drawing.Point(172, 46)
        Me.CloseBtnDepri.Name = "CloseBtnDepri"
        Me.CloseBtnDepri.Size = New System.Drawing.Size(20, 19)
        Me.CloseBtnDepri.TabIndex = 2
        Me.CloseBtnDepri.Text = "X"
        '
        'TextEdit25
        '
        Me.TextEdit25.EditValue = "0.00"
        Me.TextEdit25.Location = New System.Drawing.Point(93, 43)
        Me.TextEdit25.Name = "TextEdit25"
        Me.TextEdit25.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.TextEdit25.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextEdit25.Properties.Appearance.Options.UseFont = True
        Me.TextEdit25.Properties.Appearance.Options.UseForeColor = True
        Me.TextEdit25.Properties.Appearance.Options.UseTextOptions = True
        Me.TextEdit25.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.TextEdit25.Size = New System.Drawing.Size(73, 20)
        Me.TextEdit25.TabIndex = 1
        '
        'TextEdit1
        '
        Me.TextEdit1.EditValue = "0.00"
        Me.TextEdit1.Location = New System.Drawing.Point(93, 19)
        Me.TextEdit1.Name = "TextEdit1"
        Me.TextEdit1.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.TextEdit1.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextEdit1.Properties.Appearance.Options.UseFont = True
        Me.TextEdit1.Properties.Appearance.Options.UseForeColor = True
        Me.TextEdit1.Properties.Appearance.Options.UseTextOptions = True
        Me.TextEdit1.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.TextEdit1.Properties.Mask.BeepOnError = True
        Me.TextEdit1.Properties.Mask.EditMask = "f"
        Me.TextEdit1.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TextEdit1.Size = New System.Drawing.Size(73, 20)
        Me.TextEdit1.TabIndex = 0
        '
        'Label28
        '
        Me.Label28.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label28.Location = New System.Drawing.Point(13, 25)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(78, 13)
        Me.Label28.TabIndex = 128
        Me.Label28.Text = "Ist Half Year"
        Me.Label28.Visible = False
        '
        'Label30
        '
        Me.Label30.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label30.Location = New System.Drawing.Point(5, 49)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(86, 13)
        Me.Label30.TabIndex = 130
        Me.Label30.Text = "IInd Half Year"
        Me.Label30.Visible = False
        '
        'Label29
        '
        Me.Label29.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label29.Location = New System.Drawing.Point(48, 7)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(121, 13)
        Me.Label29.TabIndex = 129
        Me.Label29.Text = "Rate of Depriciation"
        Me.Label29.Visible = False
        '
        'PopupContainerControl10
        '
        Me.PopupContainerControl10.Controls.Add(Me.ComboBoxEdit8)
        Me.PopupContainerControl10.Controls.Add(Me.TextEdit8)
        Me.PopupContainerControl10.Controls.Add(Me.TextEdit24)
        Me.PopupContainerControl10.Controls.Add(Me.Label23)
        Me.PopupContainerControl10.Controls.Add(Me.TextEdit23)
        Me.PopupContainerControl10.Controls.Add(Me.Label24)
        Me.PopupContainerControl10.Controls.Add(Me.Label25)
        Me.PopupContainerControl10.Controls.Add(Me.TextEdit3)
        Me.PopupContainerControl10.Controls.Add(Me.Label26)
        Me.PopupContainerControl10.Controls.Add(Me.Label27)
        Me.PopupContainerControl10.Location = New System.Drawing.Point(466, 68)
        Me.PopupContainerControl10.Name = "PopupContainerControl10"
        Me.PopupContainerControl10.Size = New System.Drawing.Size(325, 138)
        Me.PopupContainerControl10.TabIndex = 148
        '
        'ComboBoxEdit8
        '
        Me.ComboBoxEdit8.EditValue = "None"
        Me.ComboBoxEdit8.Location = New System.Drawing.Point(131, 109)
        Me.ComboBoxEdit8.Name = "ComboBoxEdit8"
        Me.ComboBoxEdit8.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.ComboBoxEdit8.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ComboBoxEdit8.Properties.Appearance.Options.UseFont = True
        Me.ComboBoxEdit8.Properties.Appearance.Options.UseForeColor = True
        Me.ComboBoxEdit8.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit8.Properties.Items.AddRange(New Object() {"First Stage Dealer", "Second Stage Dealer", "Manufacturer", "Importer", "None"})
        Me.ComboBoxEdit8.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.ComboBoxEdit8.Size = New System.Drawing.Size(161, 20)
        Me.ComboBoxEdit8.TabIndex = 4
        '
        'TextEdit8
        '
        Me.TextEdit8.EnterMoveNextControl = True
        Me.TextEdit8.Location = New System.Drawing.Point(131, 31)
        Me.TextEdit8.Name = "TextEdit8"
        Me.TextEdit8.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.TextEdit8.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextEdit8.Properties.Appearance.Options.UseFont = True
        Me.TextEdit8.Properties.Appearance.Options.UseForeColor = True
        Me.TextEdit8.Size = New System.Drawing.Size(185, 20)
        Me.TextEdit8.TabIndex = 1
        '
        'TextEdit24
        '
        Me.TextEdit24.EnterMoveNextControl = True
        Me.TextEdit24.Location = New System.Drawing.Point(131, 85)
        Me.TextEdit24.Name = "TextEdit24"
        Me.TextEdit24.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.TextEdit24.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextEdit24.Properties.Appearance.Options.UseFont = True
        Me.TextEdit24.Properties.Appearance.Options.UseForeColor = True
        Me.TextEdit24.Size = New System.Drawing.Size(185, 20)
        Me.TextEdit24.TabIndex = 3
        '
        'Label23
        '
        Me.Label23.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label23.Location = New System.Drawing.Point(73, 61)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(52, 13)
        Me.Label23.TabIndex = 128
        Me.Label23.Text = "Division"
        '
        'TextEdit23
        '
        Me.TextEdit23.EnterMoveNextControl = True
        Me.TextEdit23.Location = New System.Drawing.Point(132, 58)
        Me.TextEdit23.Name = "TextEdit23"
        Me.TextEdit23.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.TextEdit23.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextEdit23.Properties.Appearance.Options.UseFont = True
        Me.TextEdit23.Properties.Appearance.Options.UseForeColor = True
        Me.TextEdit23.Size = New System.Drawing.Size(184, 20)
        Me.TextEdit23.TabIndex = 2
        '
        'Label24
        '
        Me.Label24.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label24.Location = New System.Drawing.Point(81, 34)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(44, 13)
        Me.Label24.TabIndex = 129
        Me.Label24.Text = "Range"
        '
        'Label25
        '
        Me.Label25.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label25.Location = New System.Drawing.Point(27, 9)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(98, 13)
        Me.Label25.TabIndex = 130
        Me.Label25.Text = "Excise Regn No"
        '
        'TextEdit3
        '
        Me.TextEdit3.EnterMoveNextControl = True
        Me.TextEdit3.Location = New System.Drawing.Point(131, 6)
        Me.TextEdit3.Name = "TextEdit3"
        Me.TextEdit3.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.TextEdit3.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextEdit3.Properties.Appearance.Options.UseFont = True
        Me.TextEdit3.Properties.Appearance.Options.UseForeColor = True
        Me.TextEdit3.Size = New System.Drawing.Size(185, 20)
        Me.TextEdit3.TabIndex = 0
        '
        'Label26
        '
        Me.Label26.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label26.Location = New System.Drawing.Point(8, 112)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(117, 13)
        Me.Label26.TabIndex = 131
        Me.Label26.Text = "Nature of Purchase"
        '
        'Label27
        '
        Me.Label27.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label27.Location = New System.Drawing.Point(24, 88)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(101, 13)
        Me.Label27.TabIndex = 132
        Me.Label27.Text = "Commissionerate"
        '
        'PanelST
        '
        Me.PanelST.Controls.Add(Me.CloseBtnST)
        Me.PanelST.Controls.Add(Me.ServiceTaxID)
        Me.PanelST.Controls.Add(Me.TextEdit9)
        Me.PanelST.Controls.Add(Me.LabelControl3)
        Me.PanelST.Location = New System.Drawing.Point(537, 29)
        Me.PanelST.Name = "PanelST"
        Me.PanelST.Size = New System.Drawing.Size(419, 49)
        Me.PanelST.TabIndex = 156
        Me.PanelST.Visible = False
        '
        'CloseBtnST
        '
        Me.CloseBtnST.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CloseBtnST.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.CloseBtnST.Appearance.Options.UseFont = True
        Me.CloseBtnST.Appearance.Options.UseForeColor = True
        Me.CloseBtnST.Location = New System.Drawing.Point(389, 28)
        Me.CloseBtnST.Name = "CloseBtnST"
        Me.CloseBtnST.Size = New System.Drawing.Size(20, 19)
        Me.CloseBtnST.TabIndex = 1
        Me.CloseBtnST.Text = "X"
        '
        'ServiceTaxID
        '
        Me.ServiceTaxID.Location = New System.Drawing.Point(25, 49)
        Me.ServiceTaxID.Name = "ServiceTaxID"
        Me.ServiceTaxID.Size = New System.Drawing.Size(66, 13)
        Me.ServiceTaxID.TabIndex = 15
        Me.ServiceTaxID.Text = "LabelControl2"
        Me.ServiceTaxID.Visible = False
        '
        'TextEdit9
        '
        Me.TextEdit9.Location = New System.Drawing.Point(108, 5)
        Me.TextEdit9.Name = "TextEdit9"
        Me.TextEdit9.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.TextEdit9.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextEdit9.Properties.Appearance.Options.UseFont = True
        Me.TextEdit9.Properties.Appearance.Options.UseForeColor = True
        Me.TextEdit9.Size = New System.Drawing.Size(301, 20)
        Me.TextEdit9.TabIndex = 0
        '
        'LabelControl3
        '
        Me.LabelControl3.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl3.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LabelControl3.Appearance.Options.UseFont = True
        Me.LabelControl3.Appearance.Options.UseForeColor = True
        Me.LabelControl3.Location = New System.Drawing.Point(9, 11)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(101, 13)
        Me.LabelControl3.TabIndex = 7
        Me.LabelControl3.Text = "Service Tax Name"
        '
        'PopupContainerEdit10
        '
        Me.PopupContainerEdit10.EditValue = "Excise Details"
        Me.PopupContainerEdit10.Location = New System.Drawing.Point(272, 138)
        Me.PopupContainerEdit10.Name = "PopupContainerEdit10"
        Me.PopupContainerEdit10.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.PopupContainerEdit10.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.PopupContainerEdit10.Properties.Appearance.Options.UseFont = True
        Me.PopupContainerEdit10.Properties.Appearance.Options.UseForeColor = True
        Me.PopupContainerEdit10.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.PopupContainerEdit10.Properties.PopupSizeable = False
        Me.PopupContainerEdit10.Properties.ShowPopupCloseButton = False
        Me.PopupContainerEdit10.Size = New System.Drawing.Size(101, 20)
        Me.PopupContainerEdit10.TabIndex = 6
        Me.PopupContainerEdit10.Visible = False
        '
        'CheckEdit13
        '
        Me.CheckEdit13.Location = New System.Drawing.Point(156, 182)
        Me.CheckEdit13.Name = "CheckEdit13"
        Me.CheckEdit13.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.CheckEdit13.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.CheckEdit13.Properties.Appearance.Options.UseFont = True
        Me.CheckEdit13.Properties.Appearance.Options.UseForeColor = True
        Me.CheckEdit13.Properties.Caption = "Allow Depriciation"
        Me.CheckEdit13.Size = New System.Drawing.Size(129, 18)
        Me.CheckEdit13.TabIndex = 8
        Me.CheckEdit13.Visible = False
        '
        'CheckEdit11
        '
        Me.CheckEdit11.Location = New System.Drawing.Point(156, 160)
        Me.CheckEdit11.Name = "CheckEdit11"
        Me.CheckEdit11.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.CheckEdit11.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.CheckEdit11.Properties.Appearance.Options.UseFont = True
        Me.CheckEdit11.Properties.Appearance.Options.UseForeColor = True
        Me.CheckEdit11.Properties.Caption = "FBT Applicable"
        Me.CheckEdit11.Size = New System.Drawing.Size(107, 18)
        Me.CheckEdit11.TabIndex = 7
        Me.CheckEdit11.Visible = False
        '
        'PanelVAT
        '
        Me.PanelVAT.Controls.Add(Me.CloseBtnVAT)
        Me.PanelVAT.Controls.Add(Me.VATID)
        Me.PanelVAT.Controls.Add(Me.Label10)
        Me.PanelVAT.Controls.Add(Me.Label11)
        Me.PanelVAT.Controls.Add(Me.TextEdit6)
        Me.PanelVAT.Controls.Add(Me.TextEdit7)
        Me.PanelVAT.Location = New System.Drawing.Point(483, 54)
        Me.PanelVAT.Name = "PanelVAT"
        Me.PanelVAT.Size = New System.Drawing.Size(375, 58)
        Me.PanelVAT.TabIndex = 163
        Me.PanelVAT.Visible = False
        '
        'CloseBtnVAT
        '
        Me.CloseBtnVAT.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CloseBtnVAT.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.CloseBtnVAT.Appearance.Options.UseFont = True
        Me.CloseBtnVAT.Appearance.Options.UseForeColor = True
        Me.CloseBtnVAT.Location = New System.Drawing.Point(344, 34)
        Me.CloseBtnVAT.Name = "CloseBtnVAT"
        Me.CloseBtnVAT.Size = New System.Drawing.Size(20, 19)
        Me.CloseBtnVAT.TabIndex = 133
        Me.CloseBtnVAT.Text = "X"
        '
        'VATID
        '
        Me.VATID.Location = New System.Drawing.Point(161, 54)
        Me.VATID.Name = "VATID"
        Me.VATID.Size = New System.Drawing.Size(66, 13)
        Me.VATID.TabIndex = 132
        Me.VATID.Text = "LabelControl2"
        Me.VATID.Visible = False
        '
        'Label10
        '
        Me.Label10.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label10.Location = New System.Drawing.Point(9, 11)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(65, 13)
        Me.Label10.TabIndex = 128
        Me.Label10.Text = "VAT Class"
        '
        'Label11
        '
        Me.Label11.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label11.Location = New System.Drawing.Point(30, 37)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(44, 13)
        Me.Label11.TabIndex = 130
        Me.Label11.Text = "VAT %"
        '
        'TextEdit6
        '
        Me.TextEdit6.Location = New System.Drawing.Point(74, 5)
        Me.TextEdit6.Name = "TextEdit6"
        Me.TextEdit6.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.TextEdit6.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextEdit6.Properties.Appearance.Options.UseFont = True
        Me.TextEdit6.Properties.Appearance.Options.UseForeColor = True
        Me.TextEdit6.Size = New System.Drawing.Size(290, 20)
        Me.TextEdit6.TabIndex = 0
        '
        'TextEdit7
        '
        Me.TextEdit7.EditValue = "0.00"
        Me.TextEdit7.Enabled = False
        Me.TextEdit7.Location = New System.Drawing.Point(74, 31)
        Me.TextEdit7.Name = "TextEdit7"
        Me.TextEdit7.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.TextEdit7.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextEdit7.Properties.Appearance.Options.UseFont = True
        Me.TextEdit7.Properties.Appearance.Options.UseForeColor = True
        Me.TextEdit7.Properties.Appearance.Options.UseTextOptions = True
        Me.TextEdit7.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.TextEdit7.Size = New System.Drawing.Size(59, 20)
        Me.TextEdit7.TabIndex = 1
        '
        'CheckEdit10
        '
        Me.CheckEdit10.Location = New System.Drawing.Point(156, 138)
        Me.CheckEdit10.Name = "CheckEdit10"
        Me.CheckEdit10.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.CheckEdit10.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.CheckEdit10.Properties.Appearance.Options.UseFont = True
        Me.CheckEdit10.Properties.Appearance.Options.UseForeColor = True
        Me.CheckEdit10.Properties.Caption = "Excise Applicable"
        Me.CheckEdit10.Size = New System.Drawing.Size(116, 18)
        Me.CheckEdit10.TabIndex = 5
        Me.CheckEdit10.Visible = False
        '
        'CheckEdit9
        '
        Me.CheckEdit9.Location = New System.Drawing.Point(156, 116)
        Me.CheckEdit9.Name = "CheckEdit9"
        Me.CheckEdit9.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.CheckEdit9.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.CheckEdit9.Properties.Appearance.Options.UseFont = True
        Me.CheckEdit9.Properties.Appearance.Options.UseForeColor = True
        Me.CheckEdit9.Properties.Caption = "TCS Applicable"
        Me.CheckEdit9.Size = New System.Drawing.Size(107, 18)
        Me.CheckEdit9.TabIndex = 4
        Me.CheckEdit9.Visible = False
        '
        'CheckEdit8
        '
        Me.CheckEdit8.Location = New System.Drawing.Point(156, 94)
        Me.CheckEdit8.Name = "CheckEdit8"
        Me.CheckEdit8.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.CheckEdit8.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.CheckEdit8.Properties.Appearance.Options.UseFont = True
        Me.CheckEdit8.Properties.Appearance.Options.UseForeColor = True
        Me.CheckEdit8.Properties.Caption = "TDS Applicable"
        Me.CheckEdit8.Size = New System.Drawing.Size(107, 18)
        Me.CheckEdit8.TabIndex = 3
        Me.CheckEdit8.Visible = False
        '
        'CheckEdit7
        '
        Me.CheckEdit7.Location = New System.Drawing.Point(156, 72)
        Me.CheckEdit7.Name = "CheckEdit7"
        Me.CheckEdit7.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.CheckEdit7.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.CheckEdit7.Properties.Appearance.Options.UseFont = True
        Me.CheckEdit7.Properties.Appearance.Options.UseForeColor = True
        Me.CheckEdit7.Properties.Caption = "Service Tax Applicable"
        Me.CheckEdit7.Size = New System.Drawing.Size(150, 18)
        Me.CheckEdit7.TabIndex = 2
        Me.CheckEdit7.Visible = False
        '
        'ComboBoxEdit6
        '
        Me.ComboBoxEdit6.EditValue = ""
        Me.ComboBoxEdit6.Location = New System.Drawing.Point(157, 23)
        Me.ComboBoxEdit6.Name = "ComboBoxEdit6"
        Me.ComboBoxEdit6.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.ComboBoxEdit6.Properties.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ComboBoxEdit6.Properties.Appearance.Options.UseFont = True
        Me.ComboBoxEdit6.Properties.Appearance.Options.UseForeColor = True
        Me.ComboBoxEdit6.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit6.Properties.Items.AddRange(New Object() {"CST", "Excise", "FBT", "Other Duty", "Service Tax", "TCS", "TDS", "VAT"})
        Me.ComboBoxEdit6.Properties.Sorted = True

    End Sub

End Class
