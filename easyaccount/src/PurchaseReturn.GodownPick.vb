' Lets the user pick a godown for the current item line of the purchase-return grid from a
' filtered list, and reorders or inserts rows in a second grid. Typing in the godown box refills
' the list from the company's godowns, matching on the typed text, and Up/Down hands focus to the
' list. Enter or Tab in either the box or the list writes the chosen godown's id and name into the
' item line, moves on to the quantity-unit, free or price cell, and hides the picker. The box
' refuses to lose focus while the list is empty. Three buttons move the second grid's current row
' down or up by one, or insert a blank row above it.
Partial Public Class PurchaseReturn
    Inherits System.Windows.Forms.Form

    Private Sub ComboBoxEdit21_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit21.KeyDown
        ' Arrow keys hand focus to the list only when it has rows; with an empty list, focus stays
        ' in the box.
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Up Then
            If Me.GodownMastDataGridView.RowCount > 0 Then
                Me.GodownMastDataGridView.Focus()
            Else
                Me.ComboBoxEdit21.Focus()
            End If
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            With Me.DataGridView1
                If Me.GodownMastDataGridView.RowCount > 0 Then
                    ' Copy the picked godown's id and name into the current item line, then its
                    ' name into the box; setting the box refills the list and moves its current row.
                    .Item("godidcol", .CurrentRow.Index).Value = Me.GodownMastDataGridView.Item("godownidcol", Me.GodownMastDataGridView.CurrentRow.Index).Value
                    .Item("godnamecol", .CurrentRow.Index).Value = Me.GodownMastDataGridView.Item("godownnamecol", Me.GodownMastDataGridView.CurrentRow.Index).Value
                    Me.ComboBoxEdit21.Text = .Item("godnamecol", .CurrentRow.Index).Value
                    ' The next cell depends on the line's unit type: "Multiple" goes to the
                    ' quantity-unit cell, and "Single" goes to the free cell when
                    ' CSInvUseDealerOpt is set or else to the price cell. Any other value leaves
                    ' the current cell where it is.
                    If .Item("unittypecol", .CurrentRow.Index).Value = "Multiple" Then
                        .CurrentCell = .Item("qtyunitcol", .CurrentRow.Index)
                    ElseIf .Item("unittypecol", .CurrentRow.Index).Value = "Single" Then
                        If CSInvUseDealerOpt = True Then
                            .CurrentCell = .Item("freecol", .CurrentRow.Index)
                        Else
                            .CurrentCell = .Item("pricecol", .CurrentRow.Index)
                        End If
                    End If
                    ' Hiding comes after the text is set, because the TextChanged handler makes
                    ' the list visible again.
                    Me.GroupControl8.Visible = False
                    Me.GodownMastDataGridView.Visible = False
                Else
                    ' With no godowns to pick, the user is told on the status bar and in a message
                    ' box, Timer1 is started, and focus returns to the box, so the line is left
                    ' without a godown.
                    ToolStripStatusLabel1.Text = "Create GODOWN from Company menu OR Remove MULTI GODOWN OPTION from COMPANY SETTINGS..!!"
                    Timer1.Enabled = True
                    DevExpress.XtraEditors.XtraMessageBox.Show("Create GODOWN from Company menu OR Remove MULTI GODOWN OPTION from COMPANY SETTINGS..!!", "GODOWN..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Me.ComboBoxEdit21.Focus()
                    Exit Sub
                End If
            End With
        End If
    End Sub

    Private Sub ComboBoxEdit21_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ComboBoxEdit21.Validating
        ' Keeps focus in the box while the list has no rows, so the picker can't be left with
        ' nothing picked.
        If Me.GodownMastDataGridView.RowCount = 0 Then
            e.Cancel = True
            Me.ComboBoxEdit21.Focus()
        End If
    End Sub

    Private Sub ComboBoxEdit21_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBoxEdit21.KeyPress
        ' Each typed character is replaced by whatever TCase returns for it, given the box's
        ' current text.
        e.KeyChar = TCase(e.KeyChar, Me.ComboBoxEdit21.Text)
    End Sub

    Private Sub ComboBoxEdit21_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit21.TextChanged
        ' Any text change, including the one made when a godown is picked, shows the list again.
        Me.GodownMastDataGridView.Visible = True
        If Trim(Me.ComboBoxEdit21.Text) = "" Then
            Try
                ' Blank or whitespace-only text loads all godowns for MyCompanyID; otherwise the
                ' untrimmed text goes to the LIKE query. A failed fill is reported in a message
                ' box, and the list keeps whatever it held.
                Me.TAGodownMast.FillByGodown(Me.EasyaccountDataSet1.GodownMast, MyCompanyID)
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        Else
            Try
                Me.TAGodownMast.FillByGodownLike(Me.EasyaccountDataSet1.GodownMast, MyCompanyID, Me.ComboBoxEdit21.Text)
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End If
    End Sub

    Private Sub GodownMastDataGridView_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GodownMastDataGridView.KeyDown
        ' Same pick as Enter or Tab in the box, but an empty list does nothing here and no message
        ' is shown.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            With Me.DataGridView1
                If Me.GodownMastDataGridView.RowCount > 0 Then
                    .Item("godidcol", .CurrentRow.Index).Value = Me.GodownMastDataGridView.Item("godownidcol", Me.GodownMastDataGridView.CurrentRow.Index).Value
                    .Item("godnamecol", .CurrentRow.Index).Value = Me.GodownMastDataGridView.Item("godownnamecol", Me.GodownMastDataGridView.CurrentRow.Index).Value
                    Me.ComboBoxEdit21.Text = .Item("godnamecol", .CurrentRow.Index).Value
                    If .Item("unittypecol", .CurrentRow.Index).Value = "Multiple" Then
                        .CurrentCell = .Item("qtyunitcol", .CurrentRow.Index)
                    ElseIf .Item("unittypecol", .CurrentRow.Index).Value = "Single" Then
                        If CSInvUseDealerOpt = True Then
                            .CurrentCell = .Item("freecol", .CurrentRow.Index)
                        Else
                            .CurrentCell = .Item("pricecol", .CurrentRow.Index)
                        End If
                    End If
                    Me.GroupControl8.Visible = False
                    Me.GodownMastDataGridView.Visible = False
                End If
            End With
        End If
    End Sub


    Private Sub SimpleButton10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton10.Click
        With Me.DataGridView2
            ' The last row can't move down. Example: rows A, B, C with A current; removing A gives
            ' B, C, and inserting at 0 + 1 gives B, A, C.
            If .CurrentRow IsNot Nothing AndAlso .CurrentRow.Index >= 0 AndAlso .CurrentRow.Index < .RowCount - 1 AndAlso .RowCount > 1 Then
                Dim sI As Int32 = Me.DataGridView2.CurrentCell.RowIndex
                Dim rw As DataGridViewRow = Me.DataGridView2.CurrentRow
                Me.DataGridView2.Rows.Remove(rw)
                Me.DataGridView2.Rows.Insert(sI + 1, rw)
            End If
        End With
    End Sub

    Private Sub SimpleButton11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton11.Click
        With Me.DataGridView2
            ' An empty grid just gets one row added.
            If .RowCount = 0 Then
                .Rows.Add()
            ElseIf .CurrentRow IsNot Nothing Then
                If .CurrentRow.Index = 0 Then
                    .Rows.Insert(0, 1)
                    .CurrentCell = .Item("addlesscol", 0)
                Else
                    ' The new row takes the current index and pushes the current row down one, so
                    ' Index - 1 points at the new row.
                    .Rows.Insert(.CurrentRow.Index, 1)
                    .CurrentCell = .Item("addlesscol", .CurrentRow.Index - 1)
                End If
            End If
        End With
    End Sub

    Private Sub SimpleButton9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton9.Click
        With Me.DataGridView2
            ' The first row can't move up. Example: rows A, B, C with B current at index 1;
            ' removing B gives A, C, and inserting at 0 gives B, A, C.
            If .CurrentRow IsNot Nothing AndAlso .CurrentRow.Index >= 1 AndAlso .RowCount > 1 Then
                Dim sI As Int32 = Me.DataGridView2.CurrentCell.RowIndex
                Dim rw As DataGridViewRow = Me.DataGridView2.CurrentRow
                Me.DataGridView2.Rows.Remove(rw)
                Me.DataGridView2.Rows.Insert(sI - 1, rw)
            End If
        End With
    End Sub

    Private Sub DGVPurBillDetail_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVPurBillDetail.CellContentClick

    End Sub
End Class
