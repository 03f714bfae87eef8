' Handles the credit side and the tax panels of a sales voucher entry form. A credit typed into
' TextEdit3 is written into the grid, a running balance is shown on the row below it, and the
' debit and credit totals decide whether a new row pair is added or the narration group opens. The
' narration box refills the Narration table as text is typed, and Enter moves on to GroupControl5.
' The service tax panel keeps its working numbers as label text, and GetSTCalculation reads them
' back with CDec, so each label must be written before the next one reads it. The duty combo boxes
' put default rates into TextEdit13 and TextEdit12, which GetExciseCalculation reads.
Partial Public Class AcSales
    Inherits System.Windows.Forms.Form

    Private Sub TextEdit3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit3.KeyDown
        ' On Error GoTo CreditError ends this handler at the first failure and shows the error. A
        ' missing row below the current one, or an amount that cannot be read, stops the rest.
        On Error GoTo CreditError
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' Val reads only a leading number, so text with no leading digits counts as 0 and is
            ' refused here; text that passes Val but not FormatNumber goes to CreditError instead.
            If Val(TextEdit3.Text) <= 0 Then
                ToolStripStatusLabel1.Text = "Please Type CREDIT AMOUNT for " & Trim(TextEdit1.Text) & "..!!"
                Timer1.Enabled = True
                ErrorProvider1.SetError(TextEdit3, "Please Type CREDIT AMOUNT for " & Trim(TextEdit1.Text) & "..!!")
                MessageBox.Show("Please Type CREDIT AMOUNT for " & Trim(TextEdit1.Text) & "..!!", "CREDIT AMOUNT..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                TextEdit3.Focus()
                Return
            Else
                ' The amount is rewritten with two decimals before it is copied, so the cell and
                ' the later sums see the same text.
                TextEdit3.Text = FormatNumber(TextEdit3.Text, 2)
                With DataGridView1
                    ' Column 3 holds credits and column 2 debits; the totals below read these same
                    ' two columns.
                    .Item(3, DataGridView1.CurrentRow.Index).Value = TextEdit3.Text
                    TextEdit3.Visible = False
                    With DataGridView1
                        ' The balance text goes on the row under the amount row, read from that
                        ' row's Curamt and curDrCr. The Dr/Cr suffix is copied from curDrCr, except
                        ' that a credit larger than a Dr balance leaves a Cr balance.
                        If Trim(CStr(.Item("curDrCr", .CurrentRow.Index + 1).Value)) = "Cr" Then
                            .Item("Detailscol", DataGridView1.CurrentRow.Index + 1).Value = _
                                            "Cur Bal : " & Format(Math.Abs(.Item("Curamt", .CurrentRow.Index + 1).Value + CDec(TextEdit3.Text)), CSGenDecNos) & " " & .Item("curDrCr", .CurrentRow.Index + 1).Value
                        ElseIf Trim(CStr(.Item("curDrCr", .CurrentRow.Index + 1).Value)) = "Dr" Then
                            If .Item("curamt", .CurrentRow.Index + 1).Value > CDec(TextEdit3.Text) Then
                                .Item("Detailscol", DataGridView1.CurrentRow.Index + 1).Value = _
                                                         "Cur Bal : " & Format(Math.Abs(.Item("Curamt", .CurrentRow.Index + 1).Value - CDec(TextEdit3.Text)), CSGenDecNos) & " " & .Item("curDrCr", .CurrentRow.Index + 1).Value
                            ' Example: Curamt 500 Dr with a credit of 800 gives "Cur Bal : 300
                            ' Cr".
                            ElseIf .Item("curamt", .CurrentRow.Index + 1).Value < CDec(TextEdit3.Text) Then
                                .Item("Detailscol", DataGridView1.CurrentRow.Index + 1).Value = _
                                                         "Cur Bal : " & Format(Math.Abs(CDec(TextEdit3.Text) - .Item("Curamt", .CurrentRow.Index + 1).Value), CSGenDecNos) & " " & "Cr"
                            Else
                                .Item("Detailscol", DataGridView1.CurrentRow.Index + 1).Value = _
                                                         "Cur Bal : " & Format(Math.Abs(.Item("Curamt", .CurrentRow.Index + 1).Value - CDec(TextEdit3.Text)), CSGenDecNos) & " " & .Item("curDrCr", .CurrentRow.Index + 1).Value
                            End If
                        End If
                    End With
                    ' Both totals are rebuilt from every row on each entry, so an edited earlier
                    ' row is picked up.
                    TotDbAmt = CDec("0")
                    TotCrAmt = CDec("0")
                    Dim I As Integer
                    ' An amount cell blanked when its row changed side counts as nothing.
                    For I = 0 To DataGridView1.RowCount - 1
                        If Trim(CStr(DataGridView1.Item(2, I).Value)) <> "" Then TotDbAmt = TotDbAmt + DataGridView1.Item(2, I).Value
                    Next I
                    For I = 0 To DataGridView1.RowCount - 1
                        ' The cell's RowIndex is I, so this picks the current row and counts it
                        ' from TextEdit3, the same text written into its cell above.
                        If DataGridView1.Item(3, I).RowIndex = DataGridView1.CurrentRow.Index Then
                            TotCrAmt = TotCrAmt + TextEdit3.Text
                        Else
                            If Trim(CStr(DataGridView1.Item(3, I).Value)) <> "" Then TotCrAmt = TotCrAmt + DataGridView1.Item(3, I).Value
                        End If
                    Next I
                    With DataGridView1
                        ' Each entry takes two rows, an amount row and the detail row under it, so
                        ' RowCount - 2 means the current row is the last pair's amount row.
                        If TotCrAmt = TotDbAmt Then
                            If .CurrentRow.Index = .RowCount - 2 Then
                                ' Debits equal credits on the last pair: the voucher is complete,
                                ' so the narration group opens and no grid cell stays selected.
                                GroupControl1.Visible = True
                                TextEdit4.Focus()
                                .CurrentCell = Nothing
                            Else
                                ' Balanced but not on the last pair: move to the account column of
                                ' the next pair without adding rows.
                                .CurrentCell = .Item(1, .CurrentRow.Index + 2)
                            End If
                        ElseIf TotCrAmt > TotDbAmt Then
                            If .CurrentRow.Index = .RowCount - 2 Then
                                ' Credits exceed debits on the last pair: a new pair is added and
                                ' its amount row is marked DrTo, so the next entry goes on the
                                ' debit side.
                                .Rows.Add(2)
                                DataGridView1.Item(0, DataGridView1.CurrentRow.Index + 2).Value = DrTo
                            End If
                            .CurrentCell = .Item(1, .CurrentRow.Index + 2)
                        ElseIf TotCrAmt < TotDbAmt Then
                            If .CurrentRow.Index = .RowCount - 2 Then
                                .Rows.Add(2)
                                ' Debits exceed credits: the new pair is marked CrBy, so the next
                                ' entry goes on the credit side.
                                DataGridView1.Item(0, DataGridView1.CurrentRow.Index + 2).Value = CrBy
                            End If
                            .CurrentCell = .Item(1, .CurrentRow.Index + 2)
                        End If
                    End With
                    ' Reached only after a good entry, so the warnings set by an earlier refused
                    ' entry are cleared.
                    Timer1.Enabled = False
                    ErrorProvider1.Clear()
                    ToolStripStatusLabel1.Visible = False
                End With
            End If
        End If
        Exit Sub
CreditError:
        ' Any runtime error above lands here; the grid keeps whatever was written before the
        ' failing step.
        MessageBox.Show(Err.Description, "CREDIT AMOUNT..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    Private Sub TextEdit3_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextEdit3.Validating
        ' Unlike the KeyDown check, IsNumeric also refuses text with a leading number and trailing
        ' letters; zero and negatives keep focus in the box.
        If Not IsNumeric(TextEdit3.Text) Or Val(TextEdit3.Text) <= 0 Then
            e.Cancel = True
            TextEdit3.Focus()
        End If
    End Sub

    Private Sub TextEdit4_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit4.GotFocus
        ' The list is shown on entry and filled with every narration when the box is blank, or
        ' from FillByNarrate with the typed text otherwise.
        NarrationDataGridView.Visible = True
        If Trim(TextEdit4.Text) = "" Then
            Try
                Me.TANarration.Fill(Me.EasyaccountDataSet1.Narration)
            Catch ex As System.Exception
                ' Load errors are shown but not rethrown, so focus still reaches the box with
                ' whatever rows the table already had.
                System.Windows.Forms.MessageBox.Show(ex.Message)
            End Try
        Else
            Try
                Me.TANarration.FillByNarrate(Me.EasyaccountDataSet1.Narration, TextEdit4.Text)
            Catch ex As System.Exception
                System.Windows.Forms.MessageBox.Show(ex.Message)
            End Try
        End If

    End Sub

    Private Sub TextEdit4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit4.KeyDown
        ' Up or Down hands focus to the narration list only when it has rows to pick from.
        If e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down Then
            If NarrationDataGridView.RowCount > 0 Then
                NarrationDataGridView.Focus()
            Else
                TextEdit4.Focus()
            End If
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' Enter or Tab closes the narration step: the list is hidden and focus moves to
            ' SimpleButton1 inside GroupControl5.
            GroupControl5.Visible = True
            SimpleButton1.Focus()
            NarrationDataGridView.Visible = False
        End If
    End Sub

    Private Sub TextEdit4_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit4.TextChanged
        ' Runs on every keystroke with the same fill as GotFocus, so the list follows the text as
        ' it is typed.
        If Trim(TextEdit4.Text) = "" Then
            Try
                Me.TANarration.Fill(Me.EasyaccountDataSet1.Narration)
            Catch ex As System.Exception
                System.Windows.Forms.MessageBox.Show(ex.Message)
            End Try
        Else
            Try
                Me.TANarration.FillByNarrate(Me.EasyaccountDataSet1.Narration, TextEdit4.Text)
            Catch ex As System.Exception
                System.Windows.Forms.MessageBox.Show(ex.Message)
            End Try
        End If

    End Sub

    Private Sub AcSales_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Settings are loaded only when LoadFrom is False.
        If LoadFrom = False Then
            LoadSettings()
        End If
    End Sub
    ''' <summary>
    ''' Seeds the service tax panel: the ledger name goes to LabelControl11, and the amount goes to
    ''' Label4 (the base) and Label6 (the taxable value) before the chain is recalculated. It always
    ''' returns Nothing.
    ''' </summary>
    Private Function GetSTDetails(ByVal SerLed As String, ByVal SerAmt As Decimal)
        LabelControl11.Text = SerLed
        Label4.Text = GetLabelAlign(Label4, Label4.Left, Label4.Width, SerAmt)
        Label6.Text = GetLabelAlign(Label6, Label6.Left, Label6.Width, SerAmt)
        GetSTCalculation()
        Return Nothing
    End Function

    Private Sub TextEdit5_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit5.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If Not IsNumeric(TextEdit5.Text) Then
                ToolStripStatusLabel1.Text = "Please Type ABATEMENT PERCENTAGE..!!"
                Timer1.Enabled = True
                ErrorProvider1.SetError(TextEdit5, "Please Type ABATEMENT PERCENTAGE..!!")
                MessageBox.Show("Please Type ABATEMENT PERCENTAGE..!!", "ABATEMENT PERCENTAGE..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                TextEdit5.Focus()
                Return
            Else
                ' IsNumeric has already passed, so only a negative percentage is refused here;
                ' zero is allowed.
                If Val(TextEdit5.Text) < 0 Then
                    ToolStripStatusLabel1.Text = "Please Type ABATEMENT PERCENTAGE..!!"
                    Timer1.Enabled = True
                    ErrorProvider1.SetError(TextEdit5, "Please Type ABATEMENT PERCENTAGE..!!")
                    MessageBox.Show("Please Type ABATEMENT PERCENTAGE..!!", "ABATEMENT PERCENTAGE..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    TextEdit5.Focus()
                    Return
                Else
                    TextEdit5.Text = FormatNumber(TextEdit5.Text, 2)
                    ' Recalculated with the new abatement before focus moves on to the expense
                    ' box.
                    GetSTCalculation()
                    TextEdit6.Focus()
                    Timer1.Enabled = True
                    ErrorProvider1.Clear()
                    ToolStripStatusLabel1.Visible = False
                End If
            End If
      
        End If
    End Sub
    Private Function GetSTCalculation()
        ' Each line reads label text written by the line before it, and CDec throws on text it
        ' cannot read, so every box used here must hold a number. Example: base 10000 and
        ' abatement 10 give Label5 = 1000; expense 500 gives Label6 = 8500; rates 12, 2 and 1 in
        ' TextEdit7 to TextEdit9 give 1020, 170 and 85; Label10 = 1275.
        Label5.Text = GetLabelAlign(Label5, Label5.Left, Label5.Width, CDec(Label4.Text) / 100 * CDec(TextEdit5.Text))
        Label6.Text = GetLabelAlign(Label6, Label6.Left, Label6.Width, (CDec(Label4.Text) - CDec(Label5.Text)) - CDec(TextEdit6.Text))
        Label7.Text = GetLabelAlign(Label7, Label7.Left, Label7.Width, CDec(Label6.Text) / 100 * CDec(TextEdit7.Text))
        Label8.Text = GetLabelAlign(Label8, Label8.Left, Label8.Width, CDec(Label6.Text) / 100 * CDec(TextEdit8.Text))
        Label9.Text = GetLabelAlign(Label9, Label9.Left, Label9.Width, CDec(Label6.Text) / 100 * CDec(TextEdit9.Text))
        Label10.Text = GetLabelAlign(Label10, Label10.Left, Label10.Width, CDec(Label7.Text) + CDec(Label8.Text) + CDec(Label9.Text))
        Return Nothing
    End Function
    Private Function GetExciseCalculation()
        ' Each duty is a percentage of the same Label14 base, not of a previous duty. Example:
        ' base 1000 with rates 16, 16, 4 and 25 gives 160, 160, 40 and 250, so Label13 = 610.
        Label15.Text = GetLabelAlign(Label15, Label15.Left, Label15.Width, CDec(Label14.Text) / 100 * CDec(TextEdit13.Text))
        Label16.Text = GetLabelAlign(Label16, Label16.Left, Label16.Width, CDec(Label14.Text) / 100 * CDec(TextEdit12.Text))
        Label17.Text = GetLabelAlign(Label17, Label17.Left, Label17.Width, CDec(Label14.Text) / 100 * CDec(TextEdit11.Text))
        Label18.Text = GetLabelAlign(Label18, Label18.Left, Label18.Width, CDec(Label14.Text) / 100 * CDec(TextEdit10.Text))
        Label13.Text = GetLabelAlign(Label13, Label13.Left, Label13.Width, CDec(Label15.Text) + CDec(Label16.Text) + CDec(Label17.Text) + CDec(Label18.Text))
        Return Nothing
    End Function
    Private Sub TextEdit5_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextEdit5.Validating
        ' Same rule as the KeyDown check: a number of zero or more, so the box cannot be left
        ' while it is blank.
        If Not IsNumeric(TextEdit5.Text) Or Val(TextEdit5.Text) < 0 Then
            e.Cancel = True
            TextEdit5.Focus()
        End If
    End Sub

    Private Sub TextEdit6_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit6.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If Not IsNumeric(TextEdit6.Text) Then
                ToolStripStatusLabel1.Text = "Please Type EXPENSE AMOUNT..!!"
                Timer1.Enabled = True
                ErrorProvider1.SetError(TextEdit6, "Please Type EXPENSE AMOUNT..!!")
                MessageBox.Show("Please Type EXPENSE AMOUNT..!!", "EXPENSE AMOUNT..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                TextEdit6.Focus()
                Return
            Else
                If Val(TextEdit6.Text) < 0 Then
                    ToolStripStatusLabel1.Text = "Please Type EXPENSE AMOUNT..!!"
                    Timer1.Enabled = True
                    ErrorProvider1.SetError(TextEdit6, "Please Type EXPENSE AMOUNT..!!")
                    MessageBox.Show("Please Type EXPENSE AMOUNT..!!", "EXPENSE AMOUNT..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    TextEdit6.Focus()
                    Return
                Else
                    TextEdit6.Text = FormatNumber(TextEdit6.Text, 2)
                    GetSTCalculation()
                    ' The total tax from Label10 is written into creditcol of grid row index 4,
                    ' that cell becomes current, and the tax panel is hidden.
                    DataGridView1.Item("creditcol", 4).Value = Format(Label10.Text, 2)
                    DataGridView1.CurrentCell = DataGridView1.Item("creditcol", 4)
                    GroupControl3.Visible = False
                    Timer1.Enabled = True
                    ErrorProvider1.Clear()
                    ToolStripStatusLabel1.Visible = False
                End If
            End If
         
        End If

    End Sub

    Private Sub TextEdit6_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextEdit6.Validating
        ' Zero expense is allowed; blank or negative text keeps focus in the box.
        If Not IsNumeric(TextEdit6.Text) Or Val(TextEdit6.Text) < 0 Then
            e.Cancel = True
            TextEdit6.Focus()
        End If
    End Sub

    Private Sub ComboBoxEdit2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit2.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' Enter or Tab moves on to TextEdit13, the rate box for the duty just chosen.
            TextEdit13.Focus()
        End If

    End Sub

    Private Sub ComboBoxEdit2_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit2.SelectedIndexChanged
        ' Any other text, such as one not in this list, leaves the rate box unchanged.
        If ComboBoxEdit2.Text = "Basic Excise Duty" Then
            TextEdit13.Text = Format(16, CSGenDecNos)
        ElseIf ComboBoxEdit2.Text = "Additional Excise Duty" Then
            TextEdit13.Text = Format(16, CSGenDecNos)
        ElseIf ComboBoxEdit2.Text = "Special Excise Duty" Then
            TextEdit13.Text = Format(4, CSGenDecNos)
        ElseIf ComboBoxEdit2.Text = "Basic Customs Duty" Then
            TextEdit13.Text = Format(25, CSGenDecNos)
        End If
    End Sub

    Private Sub ComboBoxEdit3_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit3.GotFocus
        With ComboBoxEdit3
            ' The list is rebuilt and reset to "None" each time the box gets focus, so a choice
            ' made earlier is replaced whenever the box is re-entered.
            .Properties.Items.Clear()
            .Properties.Items.Add("Basic Excise Duty")
            .Properties.Items.Add("Additional Excise Duty")
            .Properties.Items.Add("Special Excise Duty")
            .Properties.Items.Add("Basic Customs Duty")
            .Properties.Items.Add("None")
            .Text = "None"
        End With
        ' The duty already chosen in ComboBoxEdit2 is removed, so the same duty cannot fill both
        ' rate boxes.
        ComboBoxEdit3.Properties.Items.Remove(ComboBoxEdit2.Text)
    End Sub

    Private Sub ComboBoxEdit3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit3.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' Enter or Tab moves on to TextEdit12, the rate box for the second duty.
            TextEdit12.Focus()
        End If

    End Sub

    Private Sub ComboBoxEdit3_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit3.SelectedIndexChanged
        ' The first duty is removed again here because the list is refilled on every focus.
        ComboBoxEdit3.Properties.Items.Remove(ComboBoxEdit2.Text)
        If ComboBoxEdit3.Text = "Basic Excise Duty" Then
            TextEdit12.Text = Format(16, CSGenDecNos)
        ElseIf ComboBoxEdit3.Text = "Additional Excise Duty" Then
            TextEdit12.Text = Format(16, CSGenDecNos)
        ElseIf ComboBoxEdit3.Text = "Special Excise Duty" Then
            TextEdit12.Text = Format(4, CSGenDecNos)
        ElseIf ComboBoxEdit3.Text = "Basic Customs Duty" Then
            TextEdit12.Text = Format(25, CSGenDecNos)
        End If
    End Sub

End Class
