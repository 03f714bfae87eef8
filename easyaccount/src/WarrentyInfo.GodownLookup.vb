' Lets the user pick a godown for the current row of DataGridView1. Typing in ComboBoxEdit21
' refills GodownMastDataGridView through TAGodownMast, and Up or Down moves focus into that list.
' Enter or Tab, pressed in either the combo or the list, copies the selected godown's id and name
' into the current row. It then moves to the next cell that row needs and hides the lookup panel.
' Both commit paths read the list's current row, so the list must already be filled by a text
' change before either runs.
Partial Public Class WarrentyInfo
    Inherits System.Windows.Forms.Form

    Private Sub ComboBoxEdit21_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit21.KeyDown
        ' Focus goes into the list only when it has rows; otherwise it stays on the combo.
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Up Then
            If (Me.GodownMastDataGridView.RowCount > 0) Then
                Me.GodownMastDataGridView.Focus()
            Else
                Me.ComboBoxEdit21.Focus()
            End If
        End If
        'code for multiple godown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            With DataGridView1
                If Me.GodownMastDataGridView.RowCount > 0 Then
                    ' Both grids need a current row here, because each cell is addressed through
                    ' CurrentRow.Index.
                    .Item("godidcol", .CurrentRow.Index).Value = GodownMastDataGridView.Item("godownidcol", GodownMastDataGridView.CurrentRow.Index).Value
                    .Item("godnamecol", .CurrentRow.Index).Value = GodownMastDataGridView.Item("godownnamecol", GodownMastDataGridView.CurrentRow.Index).Value
                    Me.ComboBoxEdit21.Text = .Item("godnamecol", .CurrentRow.Index).Value
                    ' A unit type of "Multiple" moves to qtyunitcol and "Single" moves to
                    ' descriptioncol; any other value leaves the current cell where it is.
                    If .Item("unittypecol", .CurrentRow.Index).Value = "Multiple" Then
                        .CurrentCell = .Item("qtyunitcol", .CurrentRow.Index)
                    ElseIf .Item("unittypecol", .CurrentRow.Index).Value = "Single" Then
                        .CurrentCell = .Item("descriptioncol", .CurrentRow.Index)
                    End If
                    Me.GroupControl6.Visible = False
                    Me.GodownMastDataGridView.Visible = False
                Else
                    ' With no godowns to choose from, the hint appears in the status bar and a
                    ' message box, Timer1 is enabled, and focus returns to the combo.
                    Me.ToolStripStatusLabel1.Text = "Create GODOWN from Company menu OR Remove MULTI GODOWN OPTION from COMPANY SETTINGS..!!"
                    Me.Timer1.Enabled = True
                    DevExpress.XtraEditors.XtraMessageBox.Show("Create GODOWN from Company menu OR Remove MULTI GODOWN OPTION from COMPANY SETTINGS..!!", "GODOWN..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Me.ComboBoxEdit21.Focus()
                    Exit Sub
                End If
            End With
        End If
    End Sub

    ''' <summary>
    ''' Leaving the combo is refused while the list is empty. Typed text that matches no godown also
    ''' empties the list, so focus stays until the text changes.
    ''' </summary>
    Private Sub ComboBoxEdit21_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ComboBoxEdit21.Validating
        If Me.GodownMastDataGridView.RowCount = 0 Then
            e.Cancel = True
            Me.ComboBoxEdit21.Focus()
        End If
    End Sub
    Private Sub ComboBoxEdit21_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBoxEdit21.KeyPress
        ' Each typed character is replaced by what CurBalance.TCase returns for it and the current
        ' text.
        e.KeyChar = CurBalance.TCase(e.KeyChar, Me.ComboBoxEdit21.Text)
    End Sub
    Private Sub ComboBoxEdit21_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit21.TextChanged
        ' Every edit shows the list again. Blank or whitespace-only text loads all godowns for
        ' MyCompanyID; otherwise the untrimmed text is passed to FillByGodownLike. On failure the
        ' error is shown and the table keeps its earlier rows.
        Me.GodownMastDataGridView.Visible = True
        If Trim(Me.ComboBoxEdit21.Text) = "" Then
            Try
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
    Private Sub GodownMastDataGridView_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GodownMastDataGridView.KeyDown
        ' This is the same commit as the combo's Enter or Tab, but an empty list does nothing and
        ' shows no message.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            With DataGridView1
                If Me.GodownMastDataGridView.RowCount > 0 Then
                    .Item("godidcol", .CurrentRow.Index).Value = GodownMastDataGridView.Item("godownidcol", GodownMastDataGridView.CurrentRow.Index).Value
                    .Item("godnamecol", .CurrentRow.Index).Value = GodownMastDataGridView.Item("godownnamecol", GodownMastDataGridView.CurrentRow.Index).Value
                    Me.ComboBoxEdit21.Text = .Item("godnamecol", .CurrentRow.Index).Value
                    If .Item("unittypecol", .CurrentRow.Index).Value = "Multiple" Then
                        .CurrentCell = .Item("qtyunitcol", .CurrentRow.Index)
                    ElseIf .Item("unittypecol", .CurrentRow.Index).Value = "Single" Then
                        .CurrentCell = .Item("descriptioncol", .CurrentRow.Index)
                    End If
                    Me.GroupControl6.Visible = False
                    Me.GodownMastDataGridView.Visible = False
                End If
            End With
        End If
    End Sub
    Private Sub TextEdit10_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit10.KeyDown
        ' Enter or Tab reveals GroupControl5 and moves focus to SimpleButton1.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            Me.GroupControl5.Visible = True
            Me.SimpleButton1.Focus()
        End If
    End Sub
    Private Sub TextEdit10_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit10.KeyPress
        e.KeyChar = CurBalance.TCase(e.KeyChar, Me.TextEdit10.Text)
    End Sub

    Private Sub ComboBoxEdit18_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit18.SelectedIndexChanged
    End Sub
End Class
