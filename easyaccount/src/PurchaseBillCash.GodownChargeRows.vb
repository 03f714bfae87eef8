' Event handlers for a cash purchase bill form. The godown lookup grid is refilled as
' ComboBoxEdit21 is typed in. Enter or Tab in that grid copies the chosen godown into the current
' row of DataGridView1 and moves focus to the next cell for that row's unit type. DataGridView2
' rows can be moved up or down, or a blank row inserted. Enter or Tab on the bill amount validates
' it and chooses the next field to focus.
Partial Public Class PurchaseBillCash
    Inherits System.Windows.Forms.Form

    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        ' The ledger window opens only when HaveRight returns True for its form name and the
        ' "RView" right; otherwise only a message is shown.
        If HaveRight((CashPurLedger.Name), "RView") = True Then
            CashPurLedger.Show()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
        End If
    End Sub

    Private Sub TextEdit12_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit12.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            GroupControl5.Visible = True
            SimpleButton1.Focus()
        End If
    End Sub

    Private Sub TextEdit12_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit12.KeyPress
        ' Each typed character is replaced by whatever CurBalance.TCase returns for that character
        ' and the current text.
        e.KeyChar = CurBalance.TCase(e.KeyChar, TextEdit12.Text)
    End Sub

    Private Sub ComboBoxEdit21_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBoxEdit21.KeyPress
        e.KeyChar = CurBalance.TCase(e.KeyChar, ComboBoxEdit21.Text)
    End Sub

    Private Sub ComboBoxEdit21_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit21.TextChanged
        ' The grid is shown on every text change. Blank or whitespace-only text loads the full
        ' list for MyCompanyID. Any other text is passed untrimmed to the Like query. A load error
        ' is shown in a message box, and the grid stays visible.
        GodownMastDataGridView.Visible = True
        If Trim(ComboBoxEdit21.Text) = "" Then
            Try
                TAGodownMast.FillByGodown(EasyaccountDataSet1.GodownMast, MyCompanyID)
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        Else
            Try
                TAGodownMast.FillByGodownLike(EasyaccountDataSet1.GodownMast, MyCompanyID, ComboBoxEdit21.Text)

            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End If
    End Sub

    Private Sub GodownMastDataGridView_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GodownMastDataGridView.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            With DataGridView1
                ' An empty lookup grid makes the key do nothing, so the DataGridView1 row keeps
                ' its old godown.
                If GodownMastDataGridView.RowCount > 0 Then
                    .Item("godidcol", .CurrentRow.Index).Value = GodownMastDataGridView.Item("godownidcol", GodownMastDataGridView.CurrentRow.Index).Value
                    .Item("godnamecol", .CurrentRow.Index).Value = GodownMastDataGridView.Item("godownnamecol", GodownMastDataGridView.CurrentRow.Index).Value
                    ComboBoxEdit21.Text = .Item("godnamecol", .CurrentRow.Index).Value
                    ' "Multiple" goes to the unit quantity cell. "Single" goes to the free cell
                    ' when CSInvUseDealerOpt is set, else to the price cell. Any other value keeps
                    ' the current cell but still hides the lookup.
                    If .Item("unittypecol", .CurrentRow.Index).Value = "Multiple" Then
                        .CurrentCell = .Item("qtyunitcol", .CurrentRow.Index)
                    ElseIf .Item("unittypecol", .CurrentRow.Index).Value = "Single" Then
                        If CSInvUseDealerOpt Then
                            .CurrentCell = .Item("freecol", .CurrentRow.Index)
                        Else
                            .CurrentCell = .Item("pricecol", .CurrentRow.Index)
                        End If
                    End If
                    GroupControl8.Visible = False
                    GodownMastDataGridView.Visible = False
                End If
            End With
        End If
    End Sub

    Private Sub SimpleButton10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton10.Click
        With DataGridView2
            ' The last row is excluded, so with RowCount 4 the row at index 2 moves to 3, but
            ' index 3 stays put. The same row object is removed and reinserted one place lower.
            If .CurrentRow IsNot Nothing AndAlso .CurrentRow.Index >= 0 AndAlso .CurrentRow.Index < .RowCount - 1 AndAlso .RowCount > 1 Then
                Dim i As Integer
                Dim row As DataGridViewRow
                i = DataGridView2.CurrentCell.RowIndex
                row = DataGridView2.CurrentRow
                DataGridView2.Rows.Remove(row)
                DataGridView2.Rows.Insert((i + 1), row)
            End If
        End With
    End Sub

    Private Sub SimpleButton11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton11.Click
        With DataGridView2

            ' An empty grid just gets one appended row, and the current cell is not moved.
            If .RowCount = 0 Then
                .Rows.Add()
            ElseIf .CurrentRow.Index = 0 Then
                .Rows.Insert(0, 1)
                .CurrentCell = .Item("addlesscol", 0)

            Else
                ' Inserting at the current index pushes the current row down one. Index - 1 relies
                ' on that shift to reach the new blank row: with the current row at 3, the blank
                ' row lands at 3 and focus goes there.
                .Rows.Insert(.CurrentRow.Index, 1)
                .CurrentCell = .Item("addlesscol", .CurrentRow.Index - 1)
            End If
        End With
    End Sub

    Private Sub SimpleButton9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton9.Click
        With DataGridView2
            ' Row 0 cannot move up. Otherwise the row is removed and reinserted one index higher
            ' in the grid, for example from 2 to 1.
            If .CurrentRow IsNot Nothing AndAlso .CurrentRow.Index >= 1 AndAlso .RowCount > 1 Then
                Dim i As Integer
                Dim row As DataGridViewRow
                i = DataGridView2.CurrentCell.RowIndex
                row = DataGridView2.CurrentRow
                DataGridView2.Rows.Remove(row)
                DataGridView2.Rows.Insert((i - 1), row)
            End If
        End With

    End Sub

    Private Sub TextEdit10_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit10.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' A zero or negative amount is reset to "0.00", reported in the status label and a
            ' message box, Timer1 is enabled, and focus stays here.
            If CDec(TextEdit10.Text) <= 0 Then
                TextEdit10.Text = "0.00"
                ToolStripStatusLabel1.Text = "Please Type PURCHASE BILL AMOUNT..!!"
                Timer1.Enabled = True
                MsgBox("Please Type PURCHASE BILL AMOUNT..!!", MsgBoxStyle.Information, "BILL AMOUNT..!?")
                TextEdit10.Focus()
            ElseIf ComboBoxEdit11.Properties.Items.Count > 1 Then
                ComboBoxEdit11.Enabled = True
                ComboBoxEdit11.Focus()
            Else
                ComboBoxEdit8.Focus()
            End If


        End If
    End Sub

    Private Sub TextEdit24_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit24.EditValueChanged

    End Sub


End Class
