' Lets the user pick a godown for the current row of DataGridView1 by typing in ComboBoxEdit21.
' The typing refills the GodownMast table for the current company with either every godown or only
' those matching the typed text, and shows the result in GodownMastDataGridView. Enter or Tab,
' pressed in either the editor or that lookup grid, copies the selected godown's id and name into
' the row, hides the lookup, and moves the current cell to a column chosen by the row's unit type.
' Validating keeps focus in the editor while the lookup is empty. Three buttons move rows of
' DataGridView2 up or down, or insert a blank row above the current one.
Partial Public Class Rental
    Inherits System.Windows.Forms.Form

    Friend WithEvents GroupControl4 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents GodownMastDataGridView As System.Windows.Forms.DataGridView
    Friend WithEvents TAGodownMast As easyaccount.easyaccountDataSet1TableAdapters.GodownMastTableAdapter

    ''' <summary>
    ''' Focus shows the lookup and loads it the same way TextChanged does, so it lists godowns
    ''' before anything is typed. Blank or whitespace-only text loads every godown of the company. A
    ''' fill error is only shown in a message box, and the table keeps whatever rows it already
    ''' held.
    ''' </summary>
    Private Sub ComboBoxEdit21_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit21.GotFocus

        GodownMastDataGridView.Visible = True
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

    Private Sub ComboBoxEdit21_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit21.KeyDown

        ' Arrow keys pass focus to the lookup only when it has rows, so the grid's own arrow
        ' handling then changes which godown is selected.
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Up Then
            If GodownMastDataGridView.RowCount > 0 Then
                GodownMastDataGridView.Focus()
            Else
                ComboBoxEdit21.Focus()
            End If
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            With DataGridView1
                If GodownMastDataGridView.RowCount > 0 Then
                    ' Assigning Text raises TextChanged, which refills GodownMast filtered by this
                    ' name, so the lookup's current row is read before the text is set; keep that
                    ' refill in mind when reordering these steps.
                    .Item("godidcol", .CurrentRow.Index).Value = GodownMastDataGridView.Item("godownidcol", GodownMastDataGridView.CurrentRow.Index).Value
                    .Item("godnamecol", .CurrentRow.Index).Value = GodownMastDataGridView.Item("godownnamecol", GodownMastDataGridView.CurrentRow.Index).Value
                    ComboBoxEdit21.Text = .Item("godnamecol", .CurrentRow.Index).Value

                    ' Unit type is matched as the exact strings "Multiple" and "Single". Any other
                    ' value, including an empty cell, leaves the current cell unchanged, but the
                    ' lookup still closes.
                    If .Item("unittypecol", .CurrentRow.Index).Value = "Multiple" Then
                        .CurrentCell = .Item("qtyunitcol", .CurrentRow.Index)
                    ElseIf .Item("unittypecol", .CurrentRow.Index).Value = "Single" Then
                        If CSInvUseDealerOpt = True Then
                            .CurrentCell = .Item("freecol", .CurrentRow.Index)
                        Else
                            .CurrentCell = .Item("pricecol", .CurrentRow.Index)
                        End If

                    End If
                    GroupControl4.Visible = False
                    GodownMastDataGridView.Visible = False
                Else
                    ' With no godown in the lookup, the row is left unchanged and focus stays in
                    ' the editor until a godown is listed.
                    ToolStripStatusLabel1.Text = "Create GODOWN from Company menu OR Remove MULTI GODOWN OPTION from COMPANY SETTINGS..!!"
                    Timer1.Enabled = True
                    DevExpress.XtraEditors.XtraMessageBox.Show("Create GODOWN from Company menu OR Remove MULTI GODOWN OPTION from COMPANY SETTINGS..!!", "GODOWN..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    ComboBoxEdit21.Focus()
                    Exit Sub
                End If
            End With
        End If

    End Sub

    ''' <summary>
    ''' Cancelling while the lookup has no rows stops focus from leaving the editor. The user cannot
    ''' move on until the current text lists at least one godown.
    ''' </summary>
    Private Sub ComboBoxEdit21_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ComboBoxEdit21.Validating

        If GodownMastDataGridView.RowCount = 0 Then
            e.Cancel = True
            ComboBoxEdit21.Focus()
        End If

    End Sub

    Private Sub ComboBoxEdit21_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBoxEdit21.KeyPress

        e.KeyChar = TCase(e.KeyChar, ComboBoxEdit21.Text)

    End Sub

    ''' <summary>
    ''' Each text change reruns the same fill as GotFocus, so the lookup narrows as the user types
    ''' and shows every godown again once the text is cleared.
    ''' </summary>
    Private Sub ComboBoxEdit21_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit21.TextChanged

        GodownMastDataGridView.Visible = True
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

    Private Sub GodownMastDataGridView_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GodownMastDataGridView.KeyDown

        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            With DataGridView1
                If GodownMastDataGridView.RowCount > 0 Then
                    ' Setting the text here raises TextChanged, which refills the lookup filtered
                    ' by this name. That refill can change the lookup's current row before the
                    ' next two lines read the id and name from it.
                    ComboBoxEdit21.Text = GodownMastDataGridView.Item("godownnamecol", GodownMastDataGridView.CurrentRow.Index).Value
                    .Item("godidcol", .CurrentRow.Index).Value = GodownMastDataGridView.Item("godownidcol", GodownMastDataGridView.CurrentRow.Index).Value
                    .Item("godnamecol", .CurrentRow.Index).Value = GodownMastDataGridView.Item("godownnamecol", GodownMastDataGridView.CurrentRow.Index).Value

                    If .Item("unittypecol", .CurrentRow.Index).Value = "Multiple" Then
                        .CurrentCell = .Item("qtyunitcol", .CurrentRow.Index)
                    ElseIf .Item("unittypecol", .CurrentRow.Index).Value = "Single" Then
                        If CSInvUseDealerOpt = True Then
                            .CurrentCell = .Item("freecol", .CurrentRow.Index)
                        Else
                            .CurrentCell = .Item("pricecol", .CurrentRow.Index)
                        End If

                    End If
                    GroupControl4.Visible = False
                    GodownMastDataGridView.Visible = False
                End If
            End With
        End If

    End Sub

    Private Sub SimpleButton10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton10.Click

        With DataGridView2
            ' The last row is excluded because it has no row below it. Removing the row shifts the
            ' later rows up, so reinserting at a+1 places it after the row that was below it. For
            ' example, with 5 rows and index 2 current, the row is removed and then reinserted at
            ' index 3.
            If .CurrentRow IsNot Nothing AndAlso .CurrentRow.Index >= 0 AndAlso .CurrentRow.Index < .RowCount - 1 AndAlso .RowCount > 1 Then
                Dim a As Integer = DataGridView2.CurrentCell.RowIndex
                Dim r As DataGridViewRow = DataGridView2.CurrentRow
                DataGridView2.Rows.Remove(r)
                DataGridView2.Rows.Insert(a + 1, r)
            End If
        End With


    End Sub

    Private Sub SimpleButton11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton11.Click

        With DataGridView2
            If .RowCount = 0 Then
                .Rows.Add()
            ' With no rows, a single row is added. At index 0, the blank row goes to the top and
            ' its addlesscol cell becomes current.
            ElseIf .CurrentRow.Index = 0 Then
                .Rows.Insert(0, 1)
                .CurrentCell = .Item("addlesscol", 0)
            Else
                ' The blank row is inserted at the current index, which pushes the current row
                ' down one. The new current cell is then taken from the row just above the current
                ' row.
                .Rows.Insert(.CurrentRow.Index, 1)
                .CurrentCell = .Item("addlesscol", .CurrentRow.Index - 1)
            End If
        End With

    End Sub

    Private Sub SimpleButton9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton9.Click

        With DataGridView2
            ' Index 0 is excluded because it has no row above it. For example, with index 2
            ' current, the row is removed and reinserted at index 1, above the row that preceded
            ' it.
            If .CurrentRow IsNot Nothing AndAlso .CurrentRow.Index >= 1 AndAlso .RowCount > 1 Then
                Dim a As Integer = DataGridView2.CurrentCell.RowIndex
                Dim r As DataGridViewRow = DataGridView2.CurrentRow
                DataGridView2.Rows.Remove(r)
                DataGridView2.Rows.Insert(a - 1, r)
            End If
        End With

    End Sub

End Class
