' Handles field-level events on the ledger master form: Enter/Tab navigation, non-negative checks
' on the depreciation and TDS rate boxes, the duty/tax sub-panel that is laid out per tax type, a
' TDS category lookup grid, and closing of the sub-panels. It also computes the company's
' opening-balance totals for the current year. Error feedback shares one pattern: set
' ToolStripStatusLabel1 text, enable Timer1, set an icon on DxErrorProvider1 and show a message
' box. Success reverses this by clearing all provider errors, stopping the timer and hiding the
' status label. CheckEdit3's handler checks the ReLoad flag so that programmatic checking during a
' load does nothing.
Imports System.ComponentModel
Imports DevExpress.XtraEditors.DXErrorProvider
Imports System.Configuration
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors

Partial Public Class LedgerMast
    Inherits Form


    ''' <summary>
    ''' On Enter or Tab, a negative first-half rate is reported through the status strip, an error
    ''' icon and a message box, and focus stays on the box. Any other rate moves on to the
    ''' second-half rate. Val turns non-numeric or blank text into 0, so "abc" passes as 0 while
    ''' "-5" is rejected. ClearErrors removes every error on the provider, not just this box's.
    ''' </summary>
    Private Sub TextEdit1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit1.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If Val(TextEdit1.Text) < 0 Then
                ToolStripStatusLabel1.Text = "Please Type Rate of DEPRICIATION for Ist Half Year..!!"
                Timer1.Enabled = True
                DxErrorProvider1.SetError(TextEdit1, "Please Type Rate of DEPRICIATION for Ist Half Year..!!", ErrorType.Information)
                MessageBox.Show("Please Type Rate of DEPRICIATION for Ist Half Year..!!", _
                               "Rate of DEPRICIATION..?!", _
                               MessageBoxButtons.OK, MessageBoxIcon.Information)
                TextEdit1.Focus()
            Else
                TextEdit25.Focus()
                DxErrorProvider1.ClearErrors()
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
            End If
        End If

    End Sub
    ''' <summary>
    ''' Cancelling Validating keeps focus here even when the user leaves by mouse, so a negative
    ''' rate can't be left behind silently. Blank text reads as 0 and is allowed.
    ''' </summary>
    Private Sub TextEdit1_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextEdit1.Validating
        If Val(TextEdit1.Text) < 0 Then
            e.Cancel = True
            TextEdit1.Focus()
        End If

    End Sub
    ''' <summary>
    ''' Same rule as the first-half rate. A valid value moves focus to the depreciation panel's
    ''' close button.
    ''' </summary>
    Private Sub TextEdit25_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit25.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If Val(TextEdit25.Text) < 0 Then
                ToolStripStatusLabel1.Text = "Please Type Rate of DEPRICIATION for IInd Half Year..!!"
                Timer1.Enabled = True
                DxErrorProvider1.SetError(TextEdit25, "Please Type Rate of DEPRICIATION for IInd Half Year..!!", ErrorType.Information)
                MessageBox.Show("Please Type Rate of DEPRICIATION for IInd Half Year..!!", _
                               "Rate of DEPRICIATION..?!", _
                               MessageBoxButtons.OK, MessageBoxIcon.Information)
                TextEdit25.Focus()
            Else
                CloseBtnDepri.Focus()
                DxErrorProvider1.ClearErrors()
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
            End If
        End If


    End Sub
    Private Sub TextEdit25_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextEdit25.Validating
        If Val(TextEdit25.Text) < 0 Then
            e.Cancel = True
            TextEdit25.Focus()
        End If

    End Sub
    ''' <summary>
    ''' Opens the dropdown as soon as the combo gets focus, so the keyboard user sees the tax types
    ''' at once.
    ''' </summary>
    Private Sub ComboBoxEdit6_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit6.GotFocus
        ComboBoxEdit6.ShowPopup()
    End Sub
    ''' <summary>
    ''' Shows the duty/tax panel 25 pixels below the combo and centred in GroupControl2. For
    ''' example, a group 600 wide and a panel 400 wide give Left = 100. Captions and lists are not
    ''' changed here; SelectedIndexChanged sets them.
    ''' </summary>
    Private Sub ComboBoxEdit6_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit6.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            PanelDutyTax.Top = ComboBoxEdit6.Top + 25
            PanelDutyTax.Left = (GroupControl2.Width - PanelDutyTax.Width) / 2
            PanelDutyTax.Visible = True
            TextEdit10.Focus()
        End If
    End Sub
    ''' <summary>
    ''' First restores a common layout (both extra labels, TextEdit11 and ComboBoxEdit7 visible,
    ''' TextEdit11 disabled, CheckEdit15 unchecked and hidden), then lets each tax type override it.
    ''' Text that matches none of the listed types keeps this layout with the previous captions.
    ''' </summary>
    Private Sub ComboBoxEdit6_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit6.SelectedIndexChanged
        PanelDutyTax.Top = ComboBoxEdit6.Top + 25
        PanelDutyTax.Left = (GroupControl2.Width - PanelDutyTax.Width) / 2
        PanelDutyTax.Visible = True
        Label33.Visible = True
        Label34.Visible = True
        TextEdit11.Visible = True
        ComboBoxEdit7.Visible = True
        CheckEdit15.Checked = False
        CheckEdit15.Visible = False

        TextEdit11.Enabled = False

        ' VAT offers three calculation methods with "VAT Rate" preselected. TextEdit11 stays
        ' disabled from the reset above.
        If ComboBoxEdit6.Text = "VAT" Then
            Label32.Text = GeneralSetting.GetLabelAlign(Label32, Label32.Left, Label32.Width, "VAT Class")
            Label33.Text = GeneralSetting.GetLabelAlign(Label33, Label33.Left, Label33.Width, "VAT Tax %")
            Label34.Text = GeneralSetting.GetLabelAlign(Label34, Label34.Left, Label34.Width, "Method of Calculation")
            With ComboBoxEdit7
                .Properties.Items.Clear()
                .Properties.Items.Add("VAT Rate")
                .Properties.Items.Add("Sub Total")
                .Properties.Items.Add("Till Previous Row")
                .Text = "VAT Rate"
            End With
        ElseIf ComboBoxEdit6.Text = "CST" Then

            ' CST offers six methods, including the two row-based ones, and preselects "On Total
            ' Sales".
            Label32.Text = GeneralSetting.GetLabelAlign(Label32, Label32.Left, Label32.Width, "CST Class")
            Label33.Text = GeneralSetting.GetLabelAlign(Label33, Label33.Left, Label33.Width, "CST Tax %")
            Label34.Text = GeneralSetting.GetLabelAlign(Label34, Label34.Left, Label34.Width, "Method of Calculation")
            With ComboBoxEdit7
                .Properties.Items.Clear()
                .Properties.Items.Add("Additional Duty")
                .Properties.Items.Add("On Total Sales")
                .Properties.Items.Add("Surcharge On Tax")
                .Properties.Items.Add("Tax Based On Item Rate")
                .Properties.Items.Add("Sub Total")
                .Properties.Items.Add("Till Previous Row")
                .Text = "On Total Sales"
            End With
        ElseIf ComboBoxEdit6.Text = "Service Tax" Then
            ' Service Tax needs only a category, so the rate and method controls are hidden.
            Label32.Text = GeneralSetting.GetLabelAlign(Label32, Label32.Left, Label32.Width, "Category Name")
            Label33.Visible = False
            Label34.Visible = False
            TextEdit11.Visible = False
            ComboBoxEdit7.Visible = False
        ElseIf ComboBoxEdit6.Text = "TDS" Then
            ' TDS shows TextEdit11 but leaves it disabled. It also shows CheckEdit15, which the
            ' reset has just unchecked.
            Label32.Text = GeneralSetting.GetLabelAlign(Label32, Label32.Left, Label32.Width, "Nature of Payment")
            Label33.Visible = False
            Label34.Visible = False
            TextEdit11.Visible = True
            ComboBoxEdit7.Visible = False
            CheckEdit15.Visible = True
        ElseIf ComboBoxEdit6.Text = "TCS" Then
            ' TCS needs only a goods type, so the rate and method controls are hidden.
            Label32.Text = GeneralSetting.GetLabelAlign(Label32, Label32.Left, Label32.Width, "Nature of Goods Type")
            Label33.Visible = False
            Label34.Visible = False
            TextEdit11.Visible = False
            ComboBoxEdit7.Visible = False
        ElseIf ComboBoxEdit6.Text = "Excise" Then
            ' Excise has the CST list minus "Sub Total" and "Till Previous Row", and is one of
            ' only two types that enable TextEdit11 for typing a rate.
            Label32.Text = GeneralSetting.GetLabelAlign(Label32, Label32.Left, Label32.Width, "Excise Class")
            Label33.Text = GeneralSetting.GetLabelAlign(Label33, Label33.Left, Label33.Width, "Tax %")
            Label34.Text = GeneralSetting.GetLabelAlign(Label34, Label34.Left, Label34.Width, "Method of Calculation")
            TextEdit11.Enabled = True
            With ComboBoxEdit7
                .Properties.Items.Clear()
                .Properties.Items.Add("Additional Duty")
                .Properties.Items.Add("On Total Sales")
                .Properties.Items.Add("Surcharge On Tax")
                .Properties.Items.Add("Tax Based On Item Rate")
                .Text = "On Total Sales"
            End With
        ElseIf ComboBoxEdit6.Text = "FBT" Then
            ' FBT uses no duty/tax panel at all, so the panel is hidden again and focus jumps to
            ' TextEdit2.
            PanelDutyTax.Visible = False
            TextEdit2.Focus()
        ElseIf ComboBoxEdit6.Text = "Other Duty" Then
            ' Other Duty is set up exactly like Excise, with TextEdit11 enabled and the same four
            ' methods.
            Label32.Text = GeneralSetting.GetLabelAlign(Label32, Label32.Left, Label32.Width, "Other Duty/Tax Class")
            Label33.Text = GeneralSetting.GetLabelAlign(Label33, Label33.Left, Label33.Width, "Tax %")
            Label34.Text = GeneralSetting.GetLabelAlign(Label34, Label34.Left, Label34.Width, "Method of Calculation")
            TextEdit11.Enabled = True
            With ComboBoxEdit7

                .Properties.Items.Clear()
                .Properties.Items.Add("Additional Duty")
                .Properties.Items.Add("On Total Sales")
                .Properties.Items.Add("Surcharge On Tax")
                .Properties.Items.Add("Tax Based On Item Rate")
                .Text = "On Total Sales"
            End With
        End If


    End Sub
    ''' <summary>
    ''' Unchecking disables the section combo and forces TextEdit12 to a disabled "0.00". Checking
    ''' only enables the combo; whether TextEdit12 opens is left to ComboBoxEdit12's handlers.
    ''' </summary>
    Private Sub CheckEdit5_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckEdit5.CheckedChanged
        If CheckEdit5.Checked = True Then
            ComboBoxEdit12.Enabled = True
        Else
            ComboBoxEdit12.Enabled = False
            TextEdit12.Text = "0.00"
            TextEdit12.Enabled = False
            Exit Sub
        End If

    End Sub
    ''' <summary>
    ''' Opens the section list as soon as the combo gets focus.
    ''' </summary>
    Private Sub ComboBoxEdit12_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit12.GotFocus
        ComboBoxEdit12.ShowPopup()

    End Sub
    ''' <summary>
    ''' Only section "197" enables TextEdit12 and moves into it. Any other section skips to
    ''' CheckEdit17 and resets the box to a disabled "0.00", so a stale value can't remain.
    ''' </summary>
    Private Sub ComboBoxEdit12_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit12.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If ComboBoxEdit12.Text = "197" Then
                TextEdit12.Enabled = True
                TextEdit12.Focus()
            Else
                CheckEdit17.Focus()
                TextEdit12.Enabled = False
                TextEdit12.Text = "0.00"
            End If
        End If
    End Sub
    ''' <summary>
    ''' Applies the same "197" rule when the selection changes without a key press, such as a mouse
    ''' pick, but does not move focus.
    ''' </summary>
    Private Sub ComboBoxEdit12_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit12.SelectedIndexChanged
        If ComboBoxEdit12.Text = "197" Then
            TextEdit12.Enabled = True

        Else
            TextEdit12.Enabled = False
            TextEdit12.Text = "0.00"

        End If
    End Sub
    ''' <summary>
    ''' ReLoad is checked first so that setting the box in code does not pop up the VAT panel.
    ''' </summary>
    Private Sub CheckEdit3_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckEdit3.CheckedChanged
        If ReLoad Then
            Exit Sub
        End If



        ' Brings the VAT panel in front of overlapping controls, 25 pixels below the checkbox and
        ' centred in GroupControl2, then focuses its first field.
        If CheckEdit3.Checked = True Then
            PanelVAT.Visible = True
            PanelVAT.BringToFront()
            PanelVAT.Top = CheckEdit3.Top + 25
            PanelVAT.Left = (GroupControl2.Width - PanelVAT.Width) / 2
            TextEdit6.Focus()
        Else
            PanelVAT.Visible = False

            Exit Sub
        End If

    End Sub
    ''' <summary>
    ''' The panel closes only once ServiceTaxID holds a value above 0, converted implicitly from its
    ''' text. Otherwise focus returns to TextEdit9 to pick a category. SelectNextControl with
    ''' forward=True, tabStopOnly=False, nested=True and wrap=False moves to the control after
    ''' CheckEdit7.
    ''' </summary>
    Private Sub STCloseButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CloseBtnST.Click
        If ServiceTaxID.Text > 0 Then
            PanelST.Visible = False
            Me.SelectNextControl(CheckEdit7, True, False, True, False)

            STMastQueryDataGridView.Visible = False
        Else

            TextEdit9.Focus()
        End If

    End Sub
    ''' <summary>
    ''' Same close rule as the Service Tax panel, keyed on VATID, then continues after CheckEdit3.
    ''' </summary>
    Private Sub VATCloseButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CloseBtnVAT.Click
        If VATID.Text > 0 Then
            PanelVAT.Visible = False
            Me.SelectNextControl(CheckEdit3, True, False, True, False)

            VATMastQueryDataGridView.Visible = False
        Else
            TextEdit6.Focus()
        End If

    End Sub
    ''' <summary>
    ''' Refills the TDS category table each time the combo gets focus. Blank or all-space text loads
    ''' every category; other text goes to FillByTDSCatLike. The list therefore reflects the text at
    ''' focus time, not later typing. A load error is shown and the handler ends.
    ''' </summary>
    Private Sub ComboBoxEdit11_GotFocus1(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit11.GotFocus

        TDSCatQueryDataGridView.Visible = True

        If Trim(ComboBoxEdit11.Text) = "" Then
            Try
                TATDSCatQuery.FillByTDSCat(EasyaccountDataSet.TDSCatQuery)
            Catch ex As Exception
                MessageBox.Show(ex.Message)
                Exit Sub
            End Try

        Else
            Try
                TATDSCatQuery.FillByTDSCatLike(EasyaccountDataSet.TDSCatQuery, ComboBoxEdit11.Text)
            Catch ex As Exception
                MessageBox.Show(ex.Message)
                Exit Sub
            End Try
        End If


    End Sub
    ''' <summary>
    ''' Up or Down moves into the lookup grid only when it has rows, so arrow keys can browse the
    ''' matches.
    ''' </summary>
    Private Sub ComboBoxEdit11_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit11.KeyDown
        If e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down Then
            If TDSCatQueryDataGridView.RowCount > 0 Then
                TDSCatQueryDataGridView.Focus()
            Else
                ComboBoxEdit11.Focus()
            End If

        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then

            ' Enter or Tab copies the grid's current row: category name into this combo, section
            ' code into ComboBoxEdit12, and the id into both LabelControl1 and DutyTaxID. It also
            ' resets TextEdit11 to "0.00" and hides the grid.
            If TDSCatQueryDataGridView.RowCount > 0 Then
                With TDSCatQueryDataGridView
                    ComboBoxEdit11.Text = .Item("tdscatCol", .CurrentRow.Index).Value
                    ComboBoxEdit12.Text = .Item("sectioncodeCol", .CurrentRow.Index).Value
                    LabelControl1.Text = .Item("tdsidcol", .CurrentRow.Index).Value
                    TextEdit11.Text = "0.00"
                    DutyTaxID.Text = .Item("tdsidcol", .CurrentRow.Index).Value
                    CheckEdit5.Focus()
                    TDSCatQueryDataGridView.Visible = False
                    DxErrorProvider1.ClearErrors()
                    Timer1.Enabled = False
                    ToolStripStatusLabel1.Visible = False
                End With

            Else
                ' With no matches, the text is cleared and the user is prompted. The status strip
                ' says "Class" while the icon and message say "Category". The icon is attached to
                ' TextEdit10, not to this combo.
                ComboBoxEdit11.Text = ""
                ToolStripStatusLabel1.Text = "Please Select " + ComboBoxEdit6.Text + " Class..!!"
                Timer1.Enabled = True
                DxErrorProvider1.SetError(TextEdit10, "Please Select " + ComboBoxEdit6.Text + " Category..!!", ErrorType.Information)
                MessageBox.Show("Please Select " + ComboBoxEdit6.Text + " Category..!!", ComboBoxEdit6.Text + " CATEGORY..?!", _
                               MessageBoxButtons.OK, MessageBoxIcon.Information)
                ComboBoxEdit11.Focus()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Keyboard counterpart of CheckEdit5_CheckedChanged. Checked opens the section combo and moves
    ''' to TextEdit41. Unchecked skips to CheckEdit17 with TextEdit12 zeroed and disabled.
    ''' </summary>
    Private Sub CheckEdit5_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CheckEdit5.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If CheckEdit5.Checked = True Then
                ComboBoxEdit12.Enabled = True
                TextEdit41.Focus()
            Else
                CheckEdit17.Focus()
                ComboBoxEdit12.Enabled = False
                TextEdit12.Text = "0.00"
                TextEdit12.Enabled = False
                Exit Sub
            End If
        End If
    End Sub
    ''' <summary>
    ''' A negative value is silently reset to "0.00" and focus stays, with no message. Otherwise the
    ''' text is reformatted to two decimals after focus moves on: "12.5" becomes "12.50", and
    ''' non-numeric text such as "abc" becomes "0.00".
    ''' </summary>
    Private Sub TextEdit12_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit12.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If Val(TextEdit12.Text) < 0 Then
                TextEdit12.Text = "0.00"
                TextEdit12.Focus()
            Else
                CheckEdit17.Focus()
                TextEdit12.Text = FormatNumber(If(IsNumeric(TextEdit12.Text), TextEdit12.Text, "0"), 2)
            End If
        End If

    End Sub
    ''' <summary>
    ''' Cancelling Validating blocks leaving the box by any route while it holds a negative value.
    ''' </summary>
    Private Sub TextEdit12_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextEdit12.Validating
        If Val(TextEdit12.Text) < 0 Then
            e.Cancel = True
            TextEdit12.Focus()
        End If
    End Sub
    ''' <summary>
    ''' The panel always closes. For Sundry Debtors, Sundry Creditors or the Agents type, focus goes
    ''' to TextEdit2. Otherwise it continues after CheckEdit8 when that box is visible, without
    ''' entering nested containers, or after CheckEdit9 when it is not.
    ''' </summary>
    Private Sub CloseBtnTCSTDS_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CloseBtnTCSTDS.Click
        PanelTDSTCS.Visible = False

        If Label51.Text = "Sundry Debtors" Or Label51.Text = "Sundry Creditors" Or ComboBoxEdit3.Text = "Agents" Then
            TextEdit2.Focus()
        Else
            If CheckEdit8.Visible Then
                Me.SelectNextControl(CheckEdit8, True, False, False, False)
            Else
                Me.SelectNextControl(CheckEdit9, True, False, True, False)
            End If

        End If

    End Sub
    ''' <summary>
    ''' Opens the list as soon as the combo gets focus.
    ''' </summary>
    Private Sub ComboBoxEdit8_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit8.GotFocus
        ComboBoxEdit8.ShowPopup()

    End Sub
    ''' <summary>
    ''' Any change of selection moves focus past CheckEdit10, so picking a value also advances the
    ''' form.
    ''' </summary>
    Private Sub ComboBoxEdit8_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit8.SelectedIndexChanged

        Me.SelectNextControl(CheckEdit10, True, False, True, False)


    End Sub
    ''' <summary>
    ''' Same close rule as the Service Tax panel, keyed on FBTID and falling back to TextEdit19.
    ''' </summary>
    Private Sub CloseBtnFBT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CloseBtnFBT.Click
        If FBTID.Text > 0 Then
            PanelFBT.Visible = False

            Me.SelectNextControl(CheckEdit11, True, False, True, False)
            FBTCatQueryDataGridView.Visible = False
        Else
            TextEdit19.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Closes unconditionally, because the two rate boxes enforce their own rules.
    ''' </summary>
    Private Sub CloseBtnDepri_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CloseBtnDepri.Click
        PanelDepri.Visible = False
        Me.SelectNextControl(CheckEdit13, True, False, True, False)

    End Sub
    ''' <summary>
    ''' Sums the credit opening balances into Label9 and the debit ones into Label8, then puts the
    ''' net amount in Label1 and its side in Label37. Any value passed through GetLabelAlign is
    ''' formatted to two decimals.
    ''' </summary>
    Private Function GetOpBalance()
        '--get o/p balance----
        On Error Resume Next
        ' With On Error Resume Next in force, a failure here or in any later step skips to the
        ' following statement. The labels then keep whatever they held before, and the net
        ' comparison still runs on those values.
        Dim dbConnectionString As String = ConfigurationManager.AppSettings("MyConnectionString")
        Dim dbConnection As New System.Data.SqlClient.SqlConnection(dbConnectionString)

        Using dbConnection
            dbConnection.Open()
            ' Filters on the company id and the current year. A Nothing year is sent as an empty
            ' string.
            Using dbCommand As SqlCommand = New SqlCommand("SELECT Sum(OpBalance) OpenBalance FROM ledgermastyear where drcr='Cr' and compid=" & Val(MyCompanyID) & " and year=@year", dbConnection)
                dbCommand.Parameters.AddWithValue("@year", If(CurAcYear, ""))
                Using OpDataReader As SqlDataReader = dbCommand.ExecuteReader()
                    If OpDataReader.HasRows = True Then
                        OpDataReader.Read()
                        ' SUM always returns one row, so HasRows is true even when no ledger
                        ' matches. The sum is then NULL, which is shown as 0.00.
                        Label9.Text = FormatNumber(GeneralSetting.GetLabelAlign(Label9, Label9.Left, Label9.Width, CStr(If(IsDBNull(OpDataReader("openbalance")), 0, OpDataReader("openbalance")))), 2)
                    End If
                End Using
                ' The first reader's Using block has already closed it, so this second reader can
                ' open on the same connection.
                Using dbCommand1 As SqlCommand = New SqlCommand("SELECT Sum(OpBalance) OpenBalance FROM ledgermastyear where drcr='Dr' and compid=" & Val(MyCompanyID) & " and year=@year", dbConnection)
                    dbCommand1.Parameters.AddWithValue("@year", If(CurAcYear, ""))
                    Using OpDataReader1 As SqlDataReader = dbCommand1.ExecuteReader()
                        If OpDataReader1.HasRows = True Then
                            OpDataReader1.Read()
                            Label8.Text = FormatNumber(GeneralSetting.GetLabelAlign(Label8, Label8.Left, Label8.Width, CStr(If(IsDBNull(OpDataReader1("openbalance")), 0, OpDataReader1("openbalance")))), 2)
                        End If
                    End Using
                End Using
            End Using
        End Using
        ' Net = larger total minus smaller, on the larger side. For example, Dr 1500 and Cr 1000
        ' give "500.00" Dr. Equal totals take this first branch and show 0.00 Dr; the ElseIf is
        ' reached only when credits are larger.
        If CDec(Label8.Text) >= CDec(Label9.Text) Then
            Label1.Text = FormatNumber(GeneralSetting.GetLabelAlign(Label1, Label1.Left, Label1.Width, CStr(CDec(Label8.Text) - CDec(Label9.Text))), 2)
            Label37.Text = "Dr"
        ElseIf CDec(Label8.Text) <= CDec(Label9.Text) Then

            Label1.Text = FormatNumber(GeneralSetting.GetLabelAlign(Label1, Label1.Left, Label1.Width, CStr(CDec(Label9.Text) - CDec(Label8.Text))), 2)
            Label37.Text = "Cr"
        End If

    End Function

End Class
