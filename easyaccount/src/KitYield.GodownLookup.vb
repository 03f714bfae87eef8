' Godown lookup for this form. Typing in ComboBoxEdit21 shows GodownMastDataGridView and refills
' the company's godown table. Pressing Return or Tab in that grid writes the chosen godown into
' the current row of DataGridView1, moves the cursor on and hides the lookup.
Partial Public Class KitYield
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub ComboBoxEdit21_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit21.TextChanged
        GodownMastDataGridView.Visible = True
        ' Blank or whitespace-only text loads every godown for MyCompanyID; other text is passed
        ' to FillByGodownLike. A load failure only shows a message box, and the grid stays
        ' visible.
        If Trim(ComboBoxEdit21.Text) = "" Then
            Try
                TAGodownMast.FillByGodown(EasyaccountDataSet11.GodownMast, MyCompanyID)
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        Else
            Try
                TAGodownMast.FillByGodownLike(EasyaccountDataSet11.GodownMast, MyCompanyID, ComboBoxEdit21.Text)
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End If
    End Sub

    Private Sub ComboBoxEdit21_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBoxEdit21.KeyPress
        ' Each typed character is replaced by whatever TCase returns for it and the current text.
        e.KeyChar = TCase(e.KeyChar, ComboBoxEdit21.Text)
    End Sub

    Private Sub GodownMastDataGridView_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GodownMastDataGridView.KeyDown
        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.Tab Then
            With Me.DataGridView1
                ' An empty lookup grid copies nothing and leaves the lookup open.
                If GodownMastDataGridView.RowCount > 0 Then

                    ' Setting this text raises TextChanged, which reloads the godown table and
                    ' sets the grid visible again before the lookup is hidden below.
                    ComboBoxEdit21.Text = GodownMastDataGridView.Item("godownnamecol", GodownMastDataGridView.CurrentRow.Index).Value
                    .Item("godidcol", .CurrentRow.Index).Value = GodownMastDataGridView.Item("godownidcol", GodownMastDataGridView.CurrentRow.Index).Value
                    .Item("godnamecol", .CurrentRow.Index).Value = GodownMastDataGridView.Item("godownnamecol", GodownMastDataGridView.CurrentRow.Index).Value

                    ' For "Multiple" unit rows the cursor stays on the row at qtyunitcol. For any
                    ' other row it goes to namecol of the next row.
                    If .Item("unittypecol", .CurrentRow.Index).Value = "Multiple" Then
                        .CurrentCell = .Item("qtyunitcol", .CurrentRow.Index)
                    Else
                        ' On the last row a new row is appended first, with olditemidcol set to 0.
                        If .CurrentRow.Index = (.RowCount - 1) Then
                            .Rows.Add()
                            .Item("olditemidcol", .CurrentRow.Index + 1).Value = 0
                        End If
                        .CurrentCell = .Item("namecol", .CurrentRow.Index + 1)
                        ' CurrentRow is now the next row, so the serial number is one-based:
                        ' moving to index 3 stores 4.
                        .Item("slnocol", .CurrentRow.Index).Value = .CurrentRow.Index + 1
                    End If

                    GroupControl9.Visible = False
                    GodownMastDataGridView.Visible = False
                End If
            End With

        End If
    End Sub

    Private Sub TextEdit3_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit3.EditValueChanged

    End Sub

    Private Sub DataGridView1_CellContentClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick

    End Sub

    Private Sub TextEdit4_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit4.EditValueChanged

    End Sub
End Class
