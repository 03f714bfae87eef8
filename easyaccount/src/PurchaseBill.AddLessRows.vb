' Event handlers for the purchase bill form. They move the current row of the add/less grid
' (DataGridView2) up or down by removing it and reinserting the same row object at the
' neighbouring index, and they insert blank rows there. They also check the bill amount when Enter
' is pressed and hide the last-prices grid when TextEdit22 loses focus. The row handlers depend
' only on the grid's current row, and several handlers have no body.
Partial Public Class PurchaseBill
    Inherits System.Windows.Forms.Form

    Private Sub HideColumnsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HideColumnsToolStripMenuItem.Click
    End Sub
    Private Sub SimpleButton10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton10.Click
        With DataGridView2
            ' The last row is excluded, so a row can't move past the end; the index is read before
            ' Remove, so inserting at i + 1 puts the row below its old lower neighbour, e.g. row 2
            ' of 5 ends at 3.
            If .CurrentRow IsNot Nothing AndAlso .CurrentRow.Index >= 0 AndAlso .CurrentRow.Index < .RowCount - 1 AndAlso .RowCount > 1 Then
                Dim i As Integer = DataGridView2.CurrentCell.RowIndex
                Dim dr As DataGridViewRow = DataGridView2.CurrentRow
                DataGridView2.Rows.Remove(dr)
                DataGridView2.Rows.Insert(i + 1, dr)
            End If
        End With
    End Sub

    Private Sub SimpleButton9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton9.Click
        With DataGridView2
            ' Row 0 can't move up; a row at index 3 is removed and reinserted at 2, above its old
            ' upper neighbour.
            If .CurrentRow IsNot Nothing AndAlso .CurrentRow.Index >= 1 AndAlso .RowCount > 1 Then
                Dim i As Integer = DataGridView2.CurrentCell.RowIndex
                Dim dr As DataGridViewRow = DataGridView2.CurrentRow
                DataGridView2.Rows.Remove(dr)
                DataGridView2.Rows.Insert(i - 1, dr)
            End If
        End With
    End Sub
    Private Sub SimpleButton11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton11.Click
        With DataGridView2
            If .RowCount = 0 Then
                .Rows.Add()
            ElseIf .CurrentRow.Index = 0 Then
                .Rows.Insert(0, 1)
                .CurrentCell = .Item("addlesscol", 0)
            Else
                ' Inserting at the current index pushes the current row down one, so Index - 1
                ' selects the new blank row's addlesscol cell.
                .Rows.Insert(.CurrentRow.Index, 1)
                .CurrentCell = .Item("addlesscol", .CurrentRow.Index - 1)
            End If
        End With
    End Sub


    Private Sub TextEdit22_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit22.LostFocus
        PurBillItemLastPricesDataGridView.Visible = False
    End Sub

#Region "first key down events"
    Private Sub TextEdit14_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit14.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' An empty, non-numeric, zero or negative amount is reset to "0.00" and focus stays here.
            If Not IsNumeric(TextEdit14.Text) OrElse CDec(TextEdit14.Text) <= 0 Then
                TextEdit14.Text = "0.00"
                ToolStripStatusLabel1.Text = "Please Type PURCHASE BILL AMOUNT..!!"
                Timer1.Enabled = True
                MsgBox("Please Type PURCHASE BILL AMOUNT..!!", MsgBoxStyle.Information, "BILL AMOUNT..!?")
                TextEdit14.Focus()
                Exit Sub
            End If
            ' ComboBoxEdit11 is enabled and focused only when it has two or more items; otherwise
            ' focus skips to ComboBoxEdit8.
            If ComboBoxEdit11.Properties.Items.Count > 1 Then
                ComboBoxEdit11.Enabled = True
                ComboBoxEdit11.Focus()
            Else
                ComboBoxEdit8.Focus()
            End If
        End If
    End Sub
#End Region


    Private Sub TextEdit2_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit2.EditValueChanged

    End Sub

    Private Sub TextEdit24_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit24.EditValueChanged

    End Sub

    Private Sub LedMastQueryDataGridView_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles LedMastQueryDataGridView.CellContentClick

    End Sub
End Class
