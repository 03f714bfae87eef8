' Provides a godown lookup for the warranty form and a key handler for TextEdit10. Typing in
' ComboBoxEdit21 shows GodownMastDataGridView and refills EasyaccountDataSet1.GodownMast for the
' current company. Pressing Enter or Tab in that grid copies the chosen godown into the current
' row of DataGridView1. It then moves to the next cell for that row's unit type and hides the
' lookup. Option Strict Off lets the Object cell values be assigned and compared with strings
' directly.
Option Strict Off
Partial Public Class WarrentySubmit
    Inherits System.Windows.Forms.Form

    Private Sub ComboBoxEdit21_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit21.TextChanged
        GodownMastDataGridView.Visible = True
        ' Text that is blank after trimming loads every godown for the company; any other text is
        ' passed untrimmed as the filter.
        If Trim(ComboBoxEdit21.Text) = "" Then
            Try
                Me.TAGodownMast.FillByGodown(EasyaccountDataSet1.GodownMast, GeneralSetting.MyCompanyID)
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        Else
            Try
                Me.TAGodownMast.FillByGodownLike(EasyaccountDataSet1.GodownMast, GeneralSetting.MyCompanyID, ComboBoxEdit21.Text)
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End If
    End Sub

    Private Sub GodownMastDataGridView_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GodownMastDataGridView.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            With DataGridView1
                ' An empty grid has no CurrentRow, so a selection is only taken when rows exist.
                If GodownMastDataGridView.RowCount > 0 Then
                    ' Setting this text fires the TextChanged handler, which makes the grid
                    ' visible again, so hiding it must come after this line.
                    ComboBoxEdit21.Text = GodownMastDataGridView.Item("godownnamecol", GodownMastDataGridView.CurrentRow.Index).Value
                    .Item("godidcol", .CurrentRow.Index).Value = GodownMastDataGridView.Item("godownidcol", GodownMastDataGridView.CurrentRow.Index).Value
                    .Item("godnamecol", .CurrentRow.Index).Value = GodownMastDataGridView.Item("godownnamecol", GodownMastDataGridView.CurrentRow.Index).Value
                    ' A row whose unit type is neither "Multiple" nor "Single" keeps its current
                    ' cell.
                    If .Item("unittypecol", .CurrentRow.Index).Value = "Multiple" Then
                        .CurrentCell = .Item("qtyunitcol", .CurrentRow.Index)
                    ElseIf .Item("unittypecol", .CurrentRow.Index).Value = "Single" Then
                        .CurrentCell = .Item("descriptioncol", .CurrentRow.Index)
                    End If
                    GroupControl6.Visible = False
                    GodownMastDataGridView.Visible = False
                End If
            End With
        End If
    End Sub

    Private Sub TextEdit10_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit10.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            GroupControl5.Visible = True
            SimpleButton1.Focus()
        End If
    End Sub

    Private Sub TextEdit10_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit10.KeyPress
        ' Each typed character is replaced by whatever CurBalance.TCase returns for it, given the
        ' text entered so far.
        e.KeyChar = CurBalance.TCase(e.KeyChar, TextEdit10.Text)
    End Sub


    Private Sub ComboBoxEdit4_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit4.SelectedIndexChanged

    End Sub


    Private Sub DataGridView1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick

    End Sub

    Private Sub DGVBills_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVBills.CellContentClick

    End Sub
End Class
