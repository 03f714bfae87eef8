' Lets the user pick a godown for the current row of DataGridView1. Typing in ComboBoxEdit21
' refills GodownMastDataGridView with the godowns of MyCompanyID that match the text. The arrow
' keys move focus into that list. Enter or Tab, in either the box or the list, copies the
' highlighted godown's id and name into the row, hides the lookup, and moves the cursor on
' according to the row's unit type. When the list is empty, the box's Enter/Tab path shows a
' message and validation holds focus in the box.
Partial Public Class SubInDC
    Inherits System.Windows.Forms.Form

    Private Sub ComboBoxEdit21_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit21.KeyDown
        ' Up or Down hands focus to the list so the user can move its current row there; with no
        ' rows, focus stays in the box.
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Up Then
            If Me.GodownMastDataGridView.RowCount > 0 Then
                Me.GodownMastDataGridView.Focus()
            Else
                ComboBoxEdit21.Focus()
            End If
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            With Me.DataGridView1
                If Me.GodownMastDataGridView.RowCount > 0 Then
                    ' The list's current row is read, so whichever row the arrow keys left
                    ' highlighted is the one copied.
                    .Item("godidcol", .CurrentRow.Index).Value = Me.GodownMastDataGridView.Item("godownidcol", Me.GodownMastDataGridView.CurrentRow.Index).Value
                    .Item("godnamecol", .CurrentRow.Index).Value = Me.GodownMastDataGridView.Item("godownnamecol", Me.GodownMastDataGridView.CurrentRow.Index).Value
                    ComboBoxEdit21.Text = CType(Me.GodownMastDataGridView.Item("godownnamecol", Me.GodownMastDataGridView.CurrentRow.Index).Value, String)

                    ' "Multiple" sends the cursor to the unit column. "Single" copies TextEdit20's
                    ' text into qtycol and skips to damageqtycol. Any other value leaves the
                    ' current cell unchanged while the lookup is still hidden.
                    If .Item("unittypecol", .CurrentRow.Index).Value = "Multiple" Then
                        .CurrentCell = .Item("qtyunitcol", .CurrentRow.Index)
                    ElseIf .Item("unittypecol", .CurrentRow.Index).Value = "Single" Then
                        .Item("qtycol", .CurrentRow.Index).Value = Me.TextEdit20.Text
                        .CurrentCell = .Item("damageqtycol", .CurrentRow.Index)
                    End If
                    Me.GroupControl8.Visible = False
                    Me.GodownMastDataGridView.Visible = False
                Else
                    ToolStripStatusLabel1.Text = "Create GODOWN from Company menu OR Remove MULTI GODOWN OPTION from COMPANY SETTINGS..!!"
                    Timer1.Enabled = True
                    DevExpress.XtraEditors.XtraMessageBox.Show("Create GODOWN from Company menu OR Remove MULTI GODOWN OPTION from COMPANY SETTINGS..!!", "GODOWN..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    ComboBoxEdit21.Focus()
                    Exit Sub
                End If
            End With
        End If
    End Sub
    Private Sub ComboBoxEdit21_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ComboBoxEdit21.Validating
        ' Cancelling validation while the list is empty keeps focus in the box; once any match
        ' exists, leaving is allowed even if no godown was chosen.
        If Me.GodownMastDataGridView.RowCount = 0 Then
            e.Cancel = True
            ComboBoxEdit21.Focus()
            Exit Sub
        End If
    End Sub
    Private Sub ComboBoxEdit21_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBoxEdit21.KeyPress
        ' Each typed character is replaced by TCase's result, which is given the text typed so
        ' far.
        e.KeyChar = TCase(e.KeyChar, Me.ComboBoxEdit21.Text)
    End Sub
    Private Sub ComboBoxEdit21_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit21.TextChanged
        ' The list is shown on every edit; the Enter/Tab handlers hide it again.
        Me.GodownMastDataGridView.Visible = True
        ' Blank or whitespace-only text loads every godown of the company; otherwise
        ' FillByGodownLike filters by the untrimmed text. A load error is only shown in a message
        ' box.
        If Trim(ComboBoxEdit21.Text) = "" Then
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

    ''' <summary>
    ''' Repeats the box's copy-and-advance step, but with no rows it does nothing and shows no
    ''' message.
    ''' </summary>
    Private Sub GodownMastDataGridView_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GodownMastDataGridView.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then

            With Me.DataGridView1
                If Me.GodownMastDataGridView.RowCount > 0 Then
                    .Item("godidcol", .CurrentRow.Index).Value = Me.GodownMastDataGridView.Item("godownidcol", Me.GodownMastDataGridView.CurrentRow.Index).Value
                    .Item("godnamecol", .CurrentRow.Index).Value = Me.GodownMastDataGridView.Item("godownnamecol", Me.GodownMastDataGridView.CurrentRow.Index).Value
                    ComboBoxEdit21.Text = CType(Me.GodownMastDataGridView.Item("godownnamecol", Me.GodownMastDataGridView.CurrentRow.Index).Value, String)
                    If .Item("unittypecol", .CurrentRow.Index).Value = "Multiple" Then
                        .CurrentCell = .Item("qtyunitcol", .CurrentRow.Index)
                    ElseIf .Item("unittypecol", .CurrentRow.Index).Value = "Single" Then
                        .Item("qtycol", .CurrentRow.Index).Value = Me.TextEdit20.Text
                        .CurrentCell = .Item("damageqtycol", .CurrentRow.Index)
                    End If
                    Me.GroupControl8.Visible = False
                    Me.GodownMastDataGridView.Visible = False

                End If
            End With
        End If
    End Sub

    Private Sub TextEdit20_EditValueChanged(sender As System.Object, e As System.EventArgs) Handles TextEdit20.EditValueChanged

    End Sub
End Class
