' This partial form fills two lookup fields on the current row of DataGridView1: a cost-centre
' text box and a godown combo box, each with its own pop-up lookup grid. Focusing or typing in a
' field reloads that grid's table through its table adapter, with the company's full list when the
' text is blank and a Like-filtered list otherwise. Up or Down moves focus into the lookup grid,
' and Enter or Tab, from the field or from the grid, copies the chosen id and name into
' DataGridView1 and moves its current cell on. A godown choice leads to the quantity-unit or
' cost-centre cell, and a cost-centre choice leads to the item code of the next row, adding that
' row when needed. A context-menu command deletes rows and renumbers the serial column.
Partial Public Class DailyUsage
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Shows the lookup grid and fills CostCentMast with all of the company's cost centres when the
    ''' box is blank or only spaces, or else with those matched by the typed text. Load errors
    ''' appear in a message box instead of being raised.
    ''' </summary>
    Private Sub TextEdit4_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit4.GotFocus
        CostCentMastDataGridView.Visible = True

        If Trim(TextEdit4.Text) = "" Then
            Try
                TACostCentMast.FillByCostCentre(EasyaccountDataSet1.CostCentMast, GeneralSetting.MyCompanyID)
            Catch ex As System.Exception
                MsgBox(ex.Message)
            End Try
        Else
            Try
                TACostCentMast.FillByCostCentreLike(EasyaccountDataSet1.CostCentMast, TextEdit4.Text, GeneralSetting.MyCompanyID)
            Catch ex As System.Exception
                MsgBox(ex.Message)
            End Try

        End If
    End Sub

    Private Sub TextEdit4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit4.KeyDown
        ' Up or Down gives focus to the lookup grid so the user can move through the matches; with
        ' no matches, focus stays in the text box.
        If e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down Then
            If CostCentMastDataGridView.RowCount > 0 Then
                CostCentMastDataGridView.Focus()
            Else
                TextEdit4.Focus()
            End If
        End If
        ' Enter or Tab commits the lookup grid's current row. An empty grid stops the commit,
        ' clears the text and keeps focus here, so no cost-centre id is written into the item row.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If CostCentMastDataGridView.RowCount <= 0 Then
                ToolStripStatusLabel1.Text = "Please Select COST CENTRE..!!"
                Timer1.Enabled = True
                DevExpress.XtraEditors.XtraMessageBox.Show("Please Select COST CENTRE..!!", "COST CENTRE..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                TextEdit4.Text = ""
                TextEdit4.Focus()
                Exit Sub
            End If
            ' This block repeats CostCentMastDataGridView_KeyDown, so a change to one should also
            ' be made in the other.
            TextEdit4.Text = CostCentMastDataGridView.Item("costcentrecol1", CostCentMastDataGridView.CurrentRow.Index).Value
            With DataGridView1
                .Item("costcentreidcol", .CurrentRow.Index).Value = CostCentMastDataGridView.Item("costcentreidcol1", CostCentMastDataGridView.CurrentRow.Index).Value
                CostCentMastDataGridView.Visible = False
                ' When the current row is the last row, a row is appended and its olditemidcol is
                ' set to 0, so CurrentRow.Index + 1 always exists. For example, with rows 0 to 2
                ' and row 2 current, row 3 is added.
                If .RowCount - 1 = .CurrentRow.Index Then
                    .Rows.Add()
                    .Item("olditemidcol", .CurrentRow.Index + 1).Value = 0
                End If
                ' Setting CurrentCell moves CurrentRow to the next row, so the slnocol line that
                ' follows numbers that row. In the example above, row 3 gets serial 4.
                .CurrentCell = .Item("itemcodecol", .CurrentRow.Index + 1)
                .Item("slnocol", .CurrentRow.Index).Value = .CurrentRow.Index + 1
            End With
        End If
    End Sub

    Private Sub TextEdit4_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit4.KeyPress
        ' Each typed character is replaced by what TCase returns for it and the current text.
        e.KeyChar = TCase(e.KeyChar, TextEdit4.Text)
    End Sub

    ''' <summary>
    ''' Refills the list after every edit, using the same blank-or-filtered rule as on focus.
    ''' Setting the text during a commit also fires this handler.
    ''' </summary>
    Private Sub TextEdit4_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit4.TextChanged
        If Trim(TextEdit4.Text) = "" Then
            Try
                TACostCentMast.FillByCostCentre(EasyaccountDataSet1.CostCentMast, GeneralSetting.MyCompanyID)
            Catch ex As System.Exception
                MsgBox(ex.Message)
            End Try
        Else
            Try
                TACostCentMast.FillByCostCentreLike(EasyaccountDataSet1.CostCentMast, TextEdit4.Text, GeneralSetting.MyCompanyID)
            Catch ex As System.Exception
                MsgBox(ex.Message)
            End Try

        End If
    End Sub

    ''' <summary>
    ''' Performs the same commit as Enter or Tab in the text box, reached after Up or Down has moved
    ''' the user into the grid.
    ''' </summary>
    Private Sub CostCentMastDataGridView_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CostCentMastDataGridView.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            With DataGridView1
                TextEdit4.Text = CostCentMastDataGridView.Item("costcentrecol1", CostCentMastDataGridView.CurrentRow.Index).Value
                .Item("costcentreidcol", .CurrentRow.Index).Value = CostCentMastDataGridView.Item("costcentreidcol1", CostCentMastDataGridView.CurrentRow.Index).Value
                CostCentMastDataGridView.Visible = False
                If .RowCount - 1 = .CurrentRow.Index Then
                    .Rows.Add()
                    .Item("olditemidcol", .CurrentRow.Index + 1).Value = 0
                End If
                .CurrentCell = .Item("itemcodecol", .CurrentRow.Index + 1)
                .Item("slnocol", .CurrentRow.Index).Value = .CurrentRow.Index + 1
            End With
        End If
    End Sub

    ''' <summary>
    ''' Works like the cost-centre focus handler, but FillByGodownLike takes the company id before
    ''' the text, the reverse of FillByCostCentreLike.
    ''' </summary>
    Private Sub ComboBoxEdit21_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit21.GotFocus
        GodownMastDataGridView.Visible = True
        If Trim(ComboBoxEdit21.Text) = "" Then
            Try
                TAGodownMast.FillByGodown(EasyaccountDataSet1.GodownMast, GeneralSetting.MyCompanyID)
            Catch ex As System.Exception
                MsgBox(ex.Message)
            End Try
        Else
            Try
                TAGodownMast.FillByGodownLike(EasyaccountDataSet1.GodownMast, GeneralSetting.MyCompanyID, ComboBoxEdit21.Text)
            Catch ex As System.Exception
                MsgBox(ex.Message)
            End Try

        End If
    End Sub

    Private Sub ComboBoxEdit21_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit21.KeyDown
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Up Then
            If GodownMastDataGridView.RowCount > 0 Then
                GodownMastDataGridView.Focus()
            Else
                ComboBoxEdit21.Focus()
            End If
        End If
        ' An empty godown list stops the commit, shows a message naming the two ways out (create a
        ' godown or turn off multi-godown), and keeps focus on the combo.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            With DataGridView1
                If GodownMastDataGridView.RowCount <= 0 Then
                    ToolStripStatusLabel1.Text = "Create GODOWN from Company menu OR Remove MULTI GODOWN OPTION from COMPANY SETTINGS..!!"
                    Timer1.Enabled = True
                    DevExpress.XtraEditors.XtraMessageBox.Show("Create GODOWN from Company menu OR Remove MULTI GODOWN OPTION from COMPANY SETTINGS..!!", "GODOWN..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    ComboBoxEdit21.Focus()
                    Exit Sub
                End If
                ComboBoxEdit21.Text = GodownMastDataGridView.Item("godownnamecol", GodownMastDataGridView.CurrentRow.Index).Value
                .Item("godidcol", .CurrentRow.Index).Value = GodownMastDataGridView.Item("godownidcol", GodownMastDataGridView.CurrentRow.Index).Value
                .Item("godnamecol", .CurrentRow.Index).Value = GodownMastDataGridView.Item("godownnamecol", GodownMastDataGridView.CurrentRow.Index).Value
                ' Rows whose unittypecol is "Multiple" go next to qtyunitcol so a unit can be
                ' chosen; all other rows skip straight to costcentrecol.
                If .Item("unittypecol", .CurrentRow.Index).Value = "Multiple" Then
                    .CurrentCell = .Item("qtyunitcol", .CurrentRow.Index)
                Else
                    .CurrentCell = .Item("costcentrecol", .CurrentRow.Index)
                End If
                GroupControl5.Visible = False
                GodownMastDataGridView.Visible = False
            End With
        End If
    End Sub

    ''' <summary>
    ''' Cancelling validation while the godown list is empty keeps focus in the combo. Text that
    ''' matches no godown therefore holds the user here until it is changed.
    ''' </summary>
    Private Sub ComboBoxEdit21_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ComboBoxEdit21.Validating
        If GodownMastDataGridView.RowCount = 0 Then
            e.Cancel = True
            ComboBoxEdit21.Focus()
            Exit Sub
        End If
    End Sub

#Region "DEL ROW"
    ''' <summary>
    ''' Rewrites slnocol as 1 to RowCount in grid order. For example, after the middle row of
    ''' serials 1, 2, 3 is deleted, the serials read 1, 3 and become 1, 2.
    ''' </summary>
    Private Sub ArrangeGridSlNo()
        Dim I As Integer
        With DataGridView1
            For I = 0 To .RowCount - 1
                .Item("slnocol", I).Value = I + 1
            Next
        End With
    End Sub
    ''' <summary>
    ''' Deletes the current row only when more than one row exists, so the grid never ends up empty.
    ''' Errors are caught by the On Error handler, which shows their number and description.
    ''' </summary>
    Private Sub ToolStripMenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem5.Click
        On Error GoTo err1
        With DataGridView1
            If .RowCount > 1 AndAlso .CurrentRow.Index >= 0 Then
                .Rows.RemoveAt(.CurrentRow.Index)
                ArrangeGridSlNo()
            End If
        End With
        Exit Sub
err1:
        MsgBox(Err.Number & " - " & Err.Description)
    End Sub
#End Region

    Private Sub ComboBoxEdit21_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBoxEdit21.KeyPress
        e.KeyChar = TCase(e.KeyChar, ComboBoxEdit21.Text)
    End Sub

    ''' <summary>
    ''' Unlike the cost-centre TextChanged handler, this one also shows the lookup grid, so typing
    ''' reopens the list after a commit has hidden it. The commit handlers set the combo text before
    ''' hiding the grid, so their Visible = False comes last.
    ''' </summary>
    Private Sub ComboBoxEdit21_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit21.TextChanged
        GodownMastDataGridView.Visible = True
        If Trim(ComboBoxEdit21.Text) = "" Then
            Try
                TAGodownMast.FillByGodown(EasyaccountDataSet1.GodownMast, GeneralSetting.MyCompanyID)
            Catch ex As System.Exception
                MsgBox(ex.Message)
            End Try
        Else
            Try
                TAGodownMast.FillByGodownLike(EasyaccountDataSet1.GodownMast, GeneralSetting.MyCompanyID, ComboBoxEdit21.Text)
            Catch ex As System.Exception
                MsgBox(ex.Message)
            End Try

        End If

    End Sub

    ''' <summary>
    ''' Commits from inside the godown grid after Up or Down. An empty grid just returns, with no
    ''' message.
    ''' </summary>
    Private Sub GodownMastDataGridView_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GodownMastDataGridView.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            With DataGridView1
                If GodownMastDataGridView.RowCount <= 0 Then
                    Exit Sub
                End If
                ComboBoxEdit21.Text = GodownMastDataGridView.Item("godownnamecol", GodownMastDataGridView.CurrentRow.Index).Value
                .Item("godidcol", .CurrentRow.Index).Value = GodownMastDataGridView.Item("godownidcol", GodownMastDataGridView.CurrentRow.Index).Value
                .Item("godnamecol", .CurrentRow.Index).Value = GodownMastDataGridView.Item("godownnamecol", GodownMastDataGridView.CurrentRow.Index).Value
                If .Item("unittypecol", .CurrentRow.Index).Value = "Multiple" Then
                    .CurrentCell = .Item("qtyunitcol", .CurrentRow.Index)
                Else
                    .CurrentCell = .Item("costcentrecol", .CurrentRow.Index)
                End If
                GroupControl5.Visible = False
                GodownMastDataGridView.Visible = False
            End With
        End If
    End Sub

    Private Sub TextEdit3_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit3.EditValueChanged

    End Sub
End Class
