' Keyboard handlers on this form drive data entry into two grids. Pieces typed into TextEdit10 and
' a quantity typed into TextEdit12 are written into the current DGVParty row. Confirming a
' quantity moves to the next row's party name. Typing in ComboBoxEdit21 refills the GodownMast
' table shown in GodownMastDataGridView. Enter or Tab in that list copies the picked godown into
' DataGridView1's current row and then moves on according to the row's unit type.
Imports CrystalDecisions.CrystalReports.Engine
Imports DevExpress.XtraEditors
Partial Public Class SubOutDC
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub ComboBoxEdit7_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBoxEdit7.KeyPress
        ' The typed character is replaced with whatever CurBalance.TCase returns for that
        ' character and the box's current text.
        e.KeyChar = CurBalance.TCase(e.KeyChar, ComboBoxEdit7.Text)
    End Sub

    Private Sub TextEdit10_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit10.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' Val turns blank or non-numeric text into 0, so only a negative count is refused
            ' here; "0" or an empty box is written into the row as the piece count.
            If Val(TextEdit10.Text) < 0 Then
                ToolStripStatusLabel1.Text = "Please Type NUMBER OF PCS..!!"
                Timer1.Enabled = True
                XtraMessageBox.Show("Please Type NUMBER OF PCS..!!", "PCS..?!", _
                                MessageBoxButtons.OK, MessageBoxIcon.Information)
                TextEdit10.Focus()
            Else
                With DGVParty
                    .Item("pcscol1", .CurrentRow.Index).Value = TextEdit10.Text

                    .CurrentCell = .Item("qtycol1", .CurrentRow.Index)
                End With
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
            End If
        End If
    End Sub

    Private Sub TextEdit12_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit12.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' Unlike pieces, zero is refused too: "0", blank and "abc" all give Val 0 and keep the
            ' focus in this box.
            If Val(TextEdit12.Text) <= 0 Then
                ToolStripStatusLabel1.Text = "Please Type QUANTITY..!!"
                Timer1.Enabled = True
                XtraMessageBox.Show("Please Type QUANTITY..!!", "QUANTITY..?!", _
                                MessageBoxButtons.OK, MessageBoxIcon.Information)
                TextEdit12.Focus()
            Else
                With DGVParty
                    .Item("qtycol1", .CurrentRow.Index).Value = TextEdit12.Text

                    ' On the last row, CurrentRow.Index + 1 would point past the grid, so a blank
                    ' row is appended first.
                    If .CurrentRow.Index = .RowCount - 1 Then
                        .Rows.Add()
                    End If
                    .CurrentCell = .Item("partynamecol1", .CurrentRow.Index + 1)
                End With
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
            End If
        End If
    End Sub

    Private Sub ComboBoxEdit21_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBoxEdit21.KeyPress
        e.KeyChar = CurBalance.TCase(e.KeyChar, ComboBoxEdit21.Text)
    End Sub

    Private Sub ComboBoxEdit21_TextChanged(sender As Object, e As System.EventArgs) Handles ComboBoxEdit21.TextChanged
        GodownMastDataGridView.Visible = True
        ' A blank box reloads every godown of the current company; otherwise the typed text is
        ' passed to FillByGodownLike. A failure in either call is only shown in a message box.
        If Trim(ComboBoxEdit21.Text) = "" Then
            Try
                Me.TAGodownMast.FillByGodown(Me.EasyaccountDataSet1.GodownMast, GeneralSetting.MyCompanyID)
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        Else

            Try
                Me.TAGodownMast.FillByGodownLike(Me.EasyaccountDataSet1.GodownMast, GeneralSetting.MyCompanyID, ComboBoxEdit21.Text)
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End If
    End Sub


    Private Sub GodownMastDataGridView_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles GodownMastDataGridView.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            With DataGridView1
                ' With an empty list there is no row to copy, so the key does nothing.
                If Me.GodownMastDataGridView.RowCount > 0 Then
                    .Item("godidcol", .CurrentRow.Index).Value = Me.GodownMastDataGridView.Item("godownidcol", GodownMastDataGridView.CurrentRow.Index).Value
                    .Item("godnamecol", .CurrentRow.Index).Value = Me.GodownMastDataGridView.Item("godownnamecol", GodownMastDataGridView.CurrentRow.Index).Value
                    ' Setting this text raises ComboBoxEdit21_TextChanged, which refills the table
                    ' and makes the list visible again, so the hiding below must come after this
                    ' line.
                    ComboBoxEdit21.Text = GodownMastDataGridView.Item("godownnamecol", GodownMastDataGridView.CurrentRow.Index).Value
                    If .Item("unittypecol", .CurrentRow.Index).Value = "Multiple" Then      'IF UNIT TYPE MULTIPLE
                        .CurrentCell = .Item("qtyunitcol", .CurrentRow.Index)               'MOVE TO UNIT
                    ElseIf .Item("unittypecol", .CurrentRow.Index).Value = "Single" Then    'IF UNIT TYPE IS SINGLE
                        ' A row is appended only from the last row, and its olditemidcol is set to
                        ' 0 before the cursor moves there.
                        If .CurrentRow.Index = .RowCount - 1 Then
                            .Rows.Add()
                            .Item("olditemidcol", .CurrentRow.Index + 1).Value = 0 'CREATE NEW ROW
                        End If


                        .CurrentCell = .Item("itemcodecol", .CurrentRow.Index + 1)
                        ' After the CurrentCell change, CurrentRow is the new row, so moving to
                        ' index 3 writes serial number 4 there.
                        .Item("slnocol", .CurrentRow.Index).Value = .CurrentRow.Index + 1
                    End If
                    ' Any other unit type leaves the cell where it is, but both panels are still
                    ' hidden.
                    GroupControl9.Visible = False
                    GodownMastDataGridView.Visible = False
                End If
            End With
        End If
    End Sub


    Private Sub TextEdit20_EditValueChanged(sender As Object, e As System.EventArgs) Handles TextEdit20.EditValueChanged

    End Sub
End Class
