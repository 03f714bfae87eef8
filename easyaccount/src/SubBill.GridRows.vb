' Manages rows on the bill form's item grid (DataGridView1) and on DataGridView2, and runs a
' godown lookup that fills in the current item row. The lookup uses ComboBoxEdit21 and
' GodownMastDataGridView together. Focusing or typing in the box refills the GodownMast table, and
' the arrow keys hand focus to the list. Enter or Tab in either control copies the selected
' godown's id and name into the current DataGridView1 row, then moves on to the quantity-unit cell
' or the price cell. Deleting an item row always recalculates totals and then renumbers the serial
' column.
Imports easyaccount.CurBalance
Partial Public Class SubBill
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Removes the current item row only while more than one row exists, then calls TotalCalc and
    ''' ArrangeGridSlNo in that order. Any runtime error jumps to the handler, which shows the error
    ''' number and description.
    ''' </summary>
    Private Sub ToolStripMenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem4.Click
        On Error GoTo err_Renamed
        With DataGridView1
            If .RowCount > 1 AndAlso .CurrentRow.Index >= 0 Then
                .Rows.RemoveAt(.CurrentRow.Index)
                Call TotalCalc()
                Call ArrangeGridSlNo()
            End If
        End With
        Exit Sub
err_Renamed:
        MsgBox(Err.Number & " - " & Err.Description)
    End Sub
    ''' <summary>
    ''' Rewrites slnocol as each row's 1-based position. For example, after the second of four rows
    ''' is deleted, the three remaining rows read 1, 2, 3.
    ''' </summary>
    Private Sub ArrangeGridSlNo()
        With DataGridView1
            Dim i As Integer
            For i = 0 To .RowCount - 1
                .Item("slnocol", i).Value = i + 1
            Next
        End With
    End Sub

    Private Sub ComboBoxEdit18_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit18.KeyDown
        ' Enter or Tab copies the box text into the current row's description cell, moves editing
        ' to qtyCol and hides GroupControl10.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            DataGridView1.Item("descriptioncol", DataGridView1.CurrentRow.Index).Value = ComboBoxEdit18.Text
            DataGridView1.CurrentCell = DataGridView1.Item("qtyCol", DataGridView1.CurrentRow.Index)
            GroupControl10.Visible = False
        End If
    End Sub

    Private Sub ComboBoxEdit21_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit21.GotFocus
        GodownMastDataGridView.Visible = True
        ' Trim makes whitespace-only text count as blank, which loads every godown of MyCompanyID.
        ' Any other text loads only matches from FillByGodownLike. Query errors are shown in a
        ' message box and not rethrown.
        If Trim(ComboBoxEdit21.Text) = "" Then
            Try
                Me.TAGodownMast.FillByGodown(Me.EasyaccountDataSet1.GodownMast, MyCompanyID)
            Catch ex As System.Exception
                MsgBox(ex.Message)
            End Try
        Else
            Try
                Me.TAGodownMast.FillByGodownLike(Me.EasyaccountDataSet1.GodownMast, MyCompanyID, ComboBoxEdit21.Text)
            Catch ex As System.Exception
                MsgBox(ex.Message)
            End Try
        End If
    End Sub

    Private Sub ComboBoxEdit21_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit21.KeyDown
        ' Up or Down moves focus into the godown list only when it has rows, so the list can be
        ' browsed without leaving the keyboard.
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Up Then
            If GodownMastDataGridView.RowCount > 0 Then
                GodownMastDataGridView.Focus()
            Else
                ComboBoxEdit21.Focus()
            End If
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            With DataGridView1
                ' The list's current row is the chosen godown. Its name goes back into the box,
                ' and its id and name go into godidcol and godnamecol of DataGridView1's current
                ' row.
                If GodownMastDataGridView.RowCount > 0 Then
                    ComboBoxEdit21.Text = GodownMastDataGridView.Item("godownnamecol", GodownMastDataGridView.CurrentRow.Index).Value
                    .Item("godidcol", .CurrentRow.Index).Value = GodownMastDataGridView.Item("godownidcol", GodownMastDataGridView.CurrentRow.Index).Value
                    .Item("godnamecol", .CurrentRow.Index).Value = GodownMastDataGridView.Item("godownnamecol", GodownMastDataGridView.CurrentRow.Index).Value
                    ' The row's unit type picks the next cell: "Multiple" goes to qtyunitcol and
                    ' "Single" goes to pricecol. Any other value leaves the current cell where it
                    ' is, but the lookup panels still close.
                    If .Item("unittypecol", .CurrentRow.Index).Value = "Multiple" Then
                        .CurrentCell = .Item("qtyunitcol", .CurrentRow.Index)
                    ElseIf .Item("unittypecol", .CurrentRow.Index).Value = "Single" Then
                        .CurrentCell = .Item("pricecol", .CurrentRow.Index)
                    End If

                    GroupControl8.Visible = False
                    GodownMastDataGridView.Visible = False
                Else
                    ' With no godowns to pick, a status message is set and Timer1 is enabled. A
                    ' message box is shown and focus stays in the box, so the row gets no godown.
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
        ' Cancelling validation while the list is empty keeps focus from leaving the box.
        If GodownMastDataGridView.RowCount = 0 Then
            e.Cancel = True
            ComboBoxEdit21.Focus()
        End If
    End Sub

    Private Sub ComboBoxEdit21_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBoxEdit21.KeyPress
        ' Each typed character is replaced by the result of CurBalance.TCase. The second argument
        ' is the Boolean returned by calling Focus on the box.
        e.KeyChar = CurBalance.TCase(e.KeyChar, ComboBoxEdit21.Focus())
    End Sub

    Private Sub ComboBoxEdit21_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit21.TextChanged
        ' Does the same refill as GotFocus, so the list follows the text on every change.
        GodownMastDataGridView.Visible = True
        If Trim(ComboBoxEdit21.Text) = "" Then
            Try
                Me.TAGodownMast.FillByGodown(Me.EasyaccountDataSet1.GodownMast, MyCompanyID)
            Catch ex As System.Exception
                MsgBox(ex.Message)
            End Try
        Else
            Try
                Me.TAGodownMast.FillByGodownLike(Me.EasyaccountDataSet1.GodownMast, MyCompanyID, ComboBoxEdit21.Text)
            Catch ex As System.Exception
                MsgBox(ex.Message)
            End Try
        End If
    End Sub

    Private Sub GodownMastDataGridView_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GodownMastDataGridView.CellContentClick

    End Sub

    Private Sub GodownMastDataGridView_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GodownMastDataGridView.KeyDown
        ' Commits the godown exactly as the box's Enter/Tab does. When the list is empty nothing
        ' happens, with no warning.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            With DataGridView1
                If GodownMastDataGridView.RowCount > 0 Then
                    ComboBoxEdit21.Text = GodownMastDataGridView.Item("godownnamecol", GodownMastDataGridView.CurrentRow.Index).Value
                    .Item("godidcol", .CurrentRow.Index).Value = GodownMastDataGridView.Item("godownidcol", GodownMastDataGridView.CurrentRow.Index).Value
                    .Item("godnamecol", .CurrentRow.Index).Value = GodownMastDataGridView.Item("godownnamecol", GodownMastDataGridView.CurrentRow.Index).Value
                    If .Item("unittypecol", .CurrentRow.Index).Value = "Multiple" Then
                        .CurrentCell = .Item("qtyunitcol", .CurrentRow.Index)
                    ElseIf .Item("unittypecol", .CurrentRow.Index).Value = "Single" Then
                        .CurrentCell = .Item("pricecol", .CurrentRow.Index)
                    End If

                    GroupControl8.Visible = False
                    GodownMastDataGridView.Visible = False
                End If
            End With
        End If
    End Sub

    Private Sub SimpleButton10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton10.Click
        With DataGridView2
            ' Moves the current row down one place. The last row is excluded because it has no row
            ' below it.
            If .CurrentRow IsNot Nothing AndAlso .CurrentRow.Index >= 0 AndAlso .CurrentRow.Index < .RowCount - 1 AndAlso .RowCount > 1 Then
                Dim index As Integer = DataGridView2.CurrentCell.RowIndex
                Dim selrow As DataGridViewRow = DataGridView2.CurrentRow
                ' Removing the row first shifts the rows below it up by one. Inserting at index +
                ' 1 then puts it just after its old neighbour. For example, row 2 of 5 ends at
                ' index 3.
                DataGridView2.Rows.Remove(selrow)
                DataGridView2.Rows.Insert(index + 1, selrow)
            End If
        End With
    End Sub
    Private Sub SimpleButton11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton11.Click
        With DataGridView2
            ' Inserts one blank row above the current row, or just adds one if the grid is empty.
            ' Editing then starts at addlesscol of the new row.
            If .RowCount = 0 Then
                .Rows.Add()
            ElseIf .CurrentRow.Index = 0 Then
                .Rows.Insert(0, 1)
                .CurrentCell = .Item("addlesscol", 0)
            Else
                ' Inserting at the current index pushes the current row down, so CurrentRow.Index
                ' - 1 points at the new blank row.
                .Rows.Insert(.CurrentRow.Index, 1)
                .CurrentCell = .Item("addlesscol", .CurrentRow.Index - 1)
            End If
        End With
    End Sub
    Private Sub SimpleButton9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton9.Click
        With DataGridView2
            ' Moves the current row up one place, so the first row is excluded. Remove then insert
            ' at index - 1; for example, row 3 moves to index 2 ahead of its former upper
            ' neighbour.
            If .CurrentRow IsNot Nothing AndAlso .CurrentRow.Index >= 1 And .RowCount > 1 Then
                Dim index As Integer = DataGridView2.CurrentCell.RowIndex
                Dim selrow As DataGridViewRow = DataGridView2.CurrentRow
                DataGridView2.Rows.Remove(selrow)
                DataGridView2.Rows.Insert(index - 1, selrow)
            End If
        End With
    End Sub

End Class
