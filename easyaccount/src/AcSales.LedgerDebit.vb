' Handles the ledger-name and amount editors that sit over the voucher grid DataGridView1. Typing
' in TextEdit1 refills the LedMastQuery table through TALedMastQuery, so the ledger list changes
' with the text. The query it picks depends on whether the current row is Cr/By or Dr/To, on the
' group and subgroup include or exclude rules for "Sales", and on ComboBoxEdit7's text. TextEdit2
' and TextEdit3 prefill an amount from the totals of grid columns 2 (debit) and 3 (credit), or
' from Label10/Label13 on tax rows. Enter or Tab in TextEdit2 writes the debit and updates the
' balance text in the row below. It then moves two rows on and adds rows while the form-level
' totals TotDbAmt and TotCrAmt still differ.
Partial Public Class AcSales
    Inherits System.Windows.Forms.Form

    Private Sub TextEdit1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit1.KeyPress
        ' The typed character is replaced by whatever TCase returns for it, given the text already
        ' in the box.
        e.KeyChar = TCase(e.KeyChar, TextEdit1.Text)
    End Sub

    Private Sub TextEdit1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit1.TextChanged
        LedMastQueryDataGridView.Visible = True
        ' The side of the current row sets these three values. "Cr" or "By" gives False, True,
        ' "Credit", and "Dr" or "To" gives True, False, "Debit". Any other marker leaves False,
        ' False, "" and passes them on unchanged.
        Dim ArClDr As Boolean = False
        Dim ArCol2 As Boolean = False
        Dim ArCol3 As String = ""
        If DataGridView1(0, DataGridView1.CurrentRow.Index).Value = "Cr" _
             Or DataGridView1(0, DataGridView1.CurrentRow.Index).Value = "By" Then
            ArClDr = False
            ArCol2 = True
            ArCol3 = "Credit"
        ElseIf DataGridView1(0, DataGridView1.CurrentRow.Index).Value = "Dr" _
            Or DataGridView1(0, DataGridView1.CurrentRow.Index).Value = "To" Then
            ArClDr = True
            ArCol2 = False
            ArCol3 = "Debit"
        End If
        ' A blank box loads the whole permitted ledger list. Otherwise the matching "Like" query
        ' variants run, filtered by TextEdit1.Text.
        If (Trim(TextEdit1.Text) = "") Then
            Try
                Dim ArGn As Boolean = False
                Dim ArgnEx As Boolean = False
                ArGn = False
                ArgnEx = False
                ' Include rules win: exclude rules are only checked when no include rule exists.
                ' If neither exists, or both sub-lookups return False, no query runs and the table
                ' keeps its previous rows.
                If IsInQueryFound("Sales", ComboBoxEdit7.Text) = True Then
                    ArGn = GetInSubGrpQuery(ArCol3, "Sales", ComboBoxEdit7.Text)
                    ArgnEx = GetInGrpQuery(ArCol3, "Sales", ComboBoxEdit7.Text)
                    If (ArGn = True And ArgnEx = True) Then
                        Me.TALedMastQuery.InGrpSubGrp(Me.EasyaccountDataSet1.LedMastQuery, MyCompanyID, CurAcYear, True, ArClDr, ComboBoxEdit7.Text, "Sales", ArCol2)
                    ElseIf (ArGn = True And ArgnEx = False) Then
                        Me.TALedMastQuery.InSubGrp(Me.EasyaccountDataSet1.LedMastQuery, MyCompanyID, CurAcYear, True, ArClDr, ComboBoxEdit7.Text, "Sales", ArCol2)
                    ElseIf (ArGn = False And ArgnEx = True) Then
                        Me.TALedMastQuery.InGrp(Me.EasyaccountDataSet1.LedMastQuery, MyCompanyID, CurAcYear, True, ArClDr, ComboBoxEdit7.Text, "Sales", ArCol2)
                    End If
                ElseIf IsExQueryFound("Sales", ComboBoxEdit7.Text) = True Then
                    ' The exclude lookups take no ComboBoxEdit7 text, but the fill calls below
                    ' still pass it.
                    ArGn = GetExSubGrpQuery(ArCol3, "Sales")
                    ArgnEx = GetExGrpQuery(ArCol3, "Sales")
                    If (ArGn = True And ArgnEx = True) Then
                        Me.TALedMastQuery.NotGrpSubGrp(Me.EasyaccountDataSet1.LedMastQuery, MyCompanyID, CurAcYear, ArClDr, ComboBoxEdit7.Text, "Sales", ArCol2)
                    ElseIf (ArGn = True And ArgnEx = False) Then
                        Me.TALedMastQuery.NotSubGrp(Me.EasyaccountDataSet1.LedMastQuery, MyCompanyID, CurAcYear, ArClDr, ComboBoxEdit7.Text, "Sales", ArCol2)
                    ElseIf (ArGn = False And ArgnEx = True) Then
                        Me.TALedMastQuery.NotGrp(Me.EasyaccountDataSet1.LedMastQuery, MyCompanyID, CurAcYear, ArClDr, ComboBoxEdit7.Text, "Sales", ArCol2)
                    End If
                End If
            Catch ex As Exception
                ' A failed query only shows its message. The method then ends and leaves the list
                ' as it was.
                MessageBox.Show(ex.Message)
            End Try
        Else
            Try
                Dim ArGn As Boolean = False
                Dim ArgnEx As Boolean = False
                ArGn = False
                ArgnEx = False
                ' Same dispatch as the blank-text branch, but each call also passes the typed text
                ' to the Like variant.
                If IsInQueryFound("Sales", ComboBoxEdit7.Text) = True Then
                    ArGn = GetInSubGrpQuery(ArCol3, "Sales", ComboBoxEdit7.Text)
                    ArgnEx = GetInGrpQuery(ArCol3, "Sales", ComboBoxEdit7.Text)
                    If (ArGn = True And ArgnEx = True) Then
                        Me.TALedMastQuery.InGrpSubGrpLike(Me.EasyaccountDataSet1.LedMastQuery, MyCompanyID, CurAcYear, TextEdit1.Text, True, ArClDr, ComboBoxEdit7.Text, "Sales", ArCol2)
                    ElseIf (ArGn = True And ArgnEx = False) Then
                        Me.TALedMastQuery.InSubGrpLike(Me.EasyaccountDataSet1.LedMastQuery, MyCompanyID, CurAcYear, TextEdit1.Text, True, ArClDr, ComboBoxEdit7.Text, "Sales", ArCol2)
                    ElseIf (ArGn = False And ArgnEx = True) Then
                        Me.TALedMastQuery.InGrpLike(Me.EasyaccountDataSet1.LedMastQuery, MyCompanyID, CurAcYear, TextEdit1.Text, True, ArClDr, ComboBoxEdit7.Text, "Sales", ArCol2)
                    End If
                ElseIf IsExQueryFound("Sales", ComboBoxEdit7.Text) = True Then
                    ArGn = GetExSubGrpQuery(ArCol3, "Sales")
                    ArgnEx = GetExGrpQuery(ArCol3, "Sales")
                    If (ArGn = True And ArgnEx = True) Then
                        Me.TALedMastQuery.NotGrpSubGrpLike(Me.EasyaccountDataSet1.LedMastQuery, MyCompanyID, CurAcYear, TextEdit1.Text, ArClDr, ComboBoxEdit7.Text, "Sales", ArCol2)
                    ElseIf (ArGn = True And ArgnEx = False) Then
                        Me.TALedMastQuery.NotSubGrpLike(Me.EasyaccountDataSet1.LedMastQuery, MyCompanyID, CurAcYear, TextEdit1.Text, ArClDr, ComboBoxEdit7.Text, "Sales", ArCol2)
                    ElseIf (ArGn = False And ArgnEx = True) Then
                        Me.TALedMastQuery.NotGrpLike(Me.EasyaccountDataSet1.LedMastQuery, MyCompanyID, CurAcYear, TextEdit1.Text, ArClDr, ComboBoxEdit7.Text, "Sales", ArCol2)
                    End If
                End If
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        End If

    End Sub
    Private Sub TextEdit1_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextEdit1.Validating
        ' Focus is held in the ledger box while it is blank or the filtered list is empty. The Or
        ' operator here evaluates both tests.
        If LedMastQueryDataGridView.RowCount < 1 Or Trim(TextEdit1.Text) = "" Then
            e.Cancel = True
            TextEdit1.Focus()
        End If
    End Sub

    Private Sub TextEdit2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit2.GotFocus
        ' Blank or non-numeric cells raise errors that are skipped silently, so they add nothing
        ' to the totals.
        On Error Resume Next
        TotDbAmt = 0
        TotCrAmt = 0
        For I As Integer = 0 To DataGridView1.RowCount - 1
            TotDbAmt = TotDbAmt + DataGridView1(2, I).Value
        Next I
        For I As Integer = 0 To DataGridView1.RowCount - 1
            TotCrAmt = TotCrAmt + DataGridView1(3, I).Value
        Next I
        ' The box is prefilled only when credits exceed debits. For example, credits 1500 and
        ' debits 1000 give 500, formatted with CSGenDecNos. Otherwise the existing text stays.
        If TotCrAmt > TotDbAmt Then
            TextEdit2.Text = Format(TotCrAmt - TotDbAmt, CSGenDecNos)
        End If
        ' Tax rows override the computed gap with the amount shown in Label10 (Service Tax) or
        ' Label13 (Excise).
        If DataGridView1("taxtypecol", DataGridView1.CurrentRow.Index).Value = "Service Tax" Then
            TextEdit2.Text = Format(CDec(Label10.Text), CSGenDecNos)
        ElseIf DataGridView1("taxtypecol", DataGridView1.CurrentRow.Index).Value = "Excise" Then
            TextEdit2.Text = Format(CDec(Label13.Text), CSGenDecNos)
        End If
    End Sub

    Private Sub TextEdit2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit2.KeyDown
        On Error Resume Next
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' Val returns 0 for blank or non-numeric text, so those inputs fail here just like
            ' zero or negative amounts.
            If Val(TextEdit2.Text) <= 0 Then
                ToolStripStatusLabel1.Text = "Please Type DEBIT AMOUNT for " & Trim(TextEdit1.Text) & "..!!"
                Timer1.Enabled = True
                ErrorProvider1.SetError(TextEdit2, "Please Type DEBIT AMOUNT for " & Trim(TextEdit1.Text) & "..!!")
                MessageBox.Show("Please Type DEBIT AMOUNT for " & Trim(TextEdit1.Text) & "..!!", "DEBIT AMOUNT..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                TextEdit2.Focus()
                Exit Sub
            End If
            TextEdit2.Text = FormatNumber(TextEdit2.Text, 2)
            DataGridView1(2, DataGridView1.CurrentRow.Index).Value = TextEdit2.Text
            TextEdit2.Visible = False

            With DataGridView1
                ' The balance text belongs to the row below the current one. Starting from 800 Cr,
                ' a 500 debit shows "300 Cr" and a 1000 debit shows "200 Dr". An equal amount
                ' shows "0.00 Cr" (the zero formatted with CSGenDecNos).
                If Trim(.Item("curDrCr", .CurrentRow.Index + 1).Value) = "Dr" Then
                    .Item("Detailscol", .CurrentRow.Index + 1).Value = "Cur Bal : " & Format(System.Math.Abs(.Item("Curamt", .CurrentRow.Index + 1).Value + CDec(TextEdit2.Text)), CSGenDecNos) & " " & .Item("curDrCr", .CurrentRow.Index + 1).Value
                ElseIf Trim(.Item("curDrCr", .CurrentRow.Index + 1).Value) = "Cr" Then
                    If .Item("curamt", .CurrentRow.Index + 1).Value > CDec(TextEdit2.Text) Then
                        .Item("Detailscol", .CurrentRow.Index + 1).Value = "Cur Bal : " & Format(System.Math.Abs(.Item("Curamt", .CurrentRow.Index + 1).Value - CDec(TextEdit2.Text)), CSGenDecNos) & " " & .Item("curDrCr", .CurrentRow.Index + 1).Value
                    ElseIf .Item("curamt", .CurrentRow.Index + 1).Value < CDec(TextEdit2.Text) Then
                        .Item("Detailscol", .CurrentRow.Index + 1).Value = "Cur Bal : " & Format(System.Math.Abs(CDec(TextEdit2.Text) - .Item("Curamt", .CurrentRow.Index + 1).Value), CSGenDecNos) & " Dr"
                    Else
                        .Item("Detailscol", .CurrentRow.Index + 1).Value = "Cur Bal : " & Format(System.Math.Abs(.Item("Curamt", .CurrentRow.Index + 1).Value - CDec(TextEdit2.Text)), CSGenDecNos) & " " & .Item("curDrCr", .CurrentRow.Index + 1).Value
                    End If

                End If
            End With

            ' The totals are recomputed with TextEdit2's text standing in for the current row's
            ' debit cell.
            TotDbAmt = 0
            TotCrAmt = 0
            For I As Integer = 0 To DataGridView1.RowCount - 1
                If DataGridView1(2, I).RowIndex = DataGridView1.CurrentRow.Index Then
                    TotDbAmt = TotDbAmt + TextEdit2.Text
                Else
                    TotDbAmt = TotDbAmt + DataGridView1(2, I).Value
                End If
            Next I
            For I As Integer = 0 To DataGridView1.RowCount - 1
                TotCrAmt = TotCrAmt + DataGridView1(3, I).Value
            Next I

            With DataGridView1
                ' Each entry takes two grid rows, the entry and its balance row, so navigation
                ' steps by two. When the voucher balances on the last entry pair, GroupControl1 is
                ' shown and the grid selection is cleared.
                If TotCrAmt = TotDbAmt Then
                    If .CurrentRow.Index = .RowCount - 2 Then
                        GroupControl1.Visible = True
                        TextEdit4.Focus()
                        .CurrentCell = Nothing
                    Else
                        .CurrentCell = DataGridView1(1, .CurrentRow.Index + 2)
                    End If
                ElseIf TotCrAmt > TotDbAmt Then
                    If .CurrentRow.Index = .RowCount - 2 Then
                        ' Two fresh rows are added for the next entry, and their side marker is
                        ' chosen to cover the gap (DrTo when credits lead).
                        .Rows.Add(2)
                        DataGridView1(0, .CurrentRow.Index + 2).Value = DrTo
                    End If
                    .CurrentCell = DataGridView1(1, .CurrentRow.Index + 2)
                ElseIf TotCrAmt < TotDbAmt Then
                    If .CurrentRow.Index = .RowCount - 2 Then
                        .Rows.Add(2)
                        ' When debits lead, the new entry is seeded with CrBy instead.
                        DataGridView1(0, .CurrentRow.Index + 2).Value = CrBy
                    End If
                    .CurrentCell = DataGridView1(1, .CurrentRow.Index + 2)
                End If
            End With
            ' A successful entry clears the warnings raised by the empty-amount check.
            Timer1.Enabled = False
            ErrorProvider1.Clear()
            ToolStripStatusLabel1.Visible = False
        End If
    End Sub

    Private Sub TextEdit2_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextEdit2.Validating
        ' Leaving the box is blocked unless it holds a positive number.
        If Not IsNumeric(TextEdit2.Text) Or Val(TextEdit2.Text) <= 0 Then
            e.Cancel = True
            TextEdit2.Focus()
        End If
    End Sub

    Private Sub TextEdit3_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit3.GotFocus
        ' Same totals as TextEdit2_GotFocus, computed here to prefill the credit amount.
        On Error Resume Next
        TotDbAmt = 0
        TotCrAmt = 0
        For I As Integer = 0 To DataGridView1.RowCount - 1
            TotDbAmt = TotDbAmt + DataGridView1(2, I).Value
        Next I
        For I As Integer = 0 To DataGridView1.RowCount - 1
            TotCrAmt = TotCrAmt + DataGridView1(3, I).Value
        Next I
        TotCrAmt = TotCrAmt
        ' The current row's own credit was counted in TotCrAmt, so it is added back. For example,
        ' debits 2000 and credits 1200 (including this row's 200) give 2000 - 1200 + 200 = 1000,
        ' the amount that balances the voucher.
        If TotCrAmt < TotDbAmt Then
            TextEdit3.Text = Format(TotDbAmt - TotCrAmt + DataGridView1(3, DataGridView1.CurrentRow.Index).Value, CSGenDecNos)
        End If
        ' As with the debit box, tax rows take their amount from Label10 or Label13 instead.
        If DataGridView1("taxtypecol", DataGridView1.CurrentRow.Index).Value = "Service Tax" Then
            TextEdit3.Text = Format(CDec(Label10.Text), CSGenDecNos)
        ElseIf DataGridView1("taxtypecol", DataGridView1.CurrentRow.Index).Value = "Excise" Then
            TextEdit3.Text = Format(CDec(Label13.Text), CSGenDecNos)
        End If
    End Sub

End Class
