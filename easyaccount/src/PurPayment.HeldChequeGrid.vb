' Lets the user edit cheque rows in DataGridView4 in place by laying DateEdit7 over the date
' column (index 3) and CheckEdit3 over the flag column (index 4). CellEnter shows the matching
' editor over the cell, and CellLeave copies its value back and hides it. Key handlers move focus
' on Enter or Tab through the grid and through DateEdit5, DateEdit6 and RadioGroup1. The DataLoad
' flag stops editors from appearing while the grid is being filled.
Partial Public Class PurPayment
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub DataGridView4_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView4.CellEnter
        If Me.DataLoad = True Then Exit Sub
        With Me.DataGridView4
            ' Only columns 3 and 4 get an overlay editor. For example, entering column 2 of row 0
            ' returns here.
            If e.RowIndex >= 0 AndAlso (e.ColumnIndex < 3 Or e.ColumnIndex > 4) Then Exit Sub
            If e.ColumnIndex = 3 Then
                ' The cell text must be in dd/MM/yyyy form, or ParseExact throws. CellLeave writes
                ' it back in the same form, so the value round-trips.
                Me.DateEdit7.DateTime = DateTime.ParseExact(CStr(Me.DataGridView4.Item(e.ColumnIndex, e.RowIndex).Value), "dd/MM/yyyy", System.Globalization.CultureInfo.CurrentCulture)
                ' GetCellDisplayRectangle is relative to the grid, so the grid's Left and Top are
                ' added to place the editor in the grid's parent coordinates.
                Me.DateEdit7.SetBounds(Me.DataGridView4.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + Me.DataGridView4.Left, Me.DataGridView4.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + Me.DataGridView4.Top, Me.DataGridView4.CurrentCell.Size.Width, Me.DataGridView4.CurrentCell.Size.Height)
                Me.DateEdit7.Visible = True
                Me.DateEdit7.Focus()
            End If
            If e.ColumnIndex = 4 Then
                ' The cell value is converted to Boolean implicitly.
                Me.CheckEdit3.Checked = Me.DataGridView4.Item(e.ColumnIndex, e.RowIndex).Value
                Me.CheckEdit3.SetBounds(Me.DataGridView4.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + Me.DataGridView4.Left, Me.DataGridView4.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + Me.DataGridView4.Top, Me.DataGridView4.CurrentCell.Size.Width, Me.DataGridView4.CurrentCell.Size.Height)
                Me.CheckEdit3.Visible = True
                Me.CheckEdit3.Focus()
            End If
        End With
    End Sub
    Private Sub DataGridView4_CellLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView4.CellLeave
        With Me.DataGridView4
            If e.ColumnIndex = 3 Then
                ' The value is copied only if the editor was actually shown. This stops a stale
                ' editor value from overwriting the cell when CellEnter skipped it, for example
                ' during DataLoad.
                If Not Me.DateEdit7.Visible Then Exit Sub
                Me.DataGridView4.Item(e.ColumnIndex, e.RowIndex).Value = Format(Me.DateEdit7.DateTime, "dd/MM/yyyy")
                Me.DateEdit7.Visible = False
            End If
            If e.ColumnIndex = 4 Then
                If Not Me.CheckEdit3.Visible Then Exit Sub
                Me.DataGridView4.Item(e.ColumnIndex, e.RowIndex).Value = Me.CheckEdit3.Checked
                Me.CheckEdit3.Visible = False
            End If
        End With
    End Sub

    Private Sub DateEdit7_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DateEdit7.KeyDown
        ' When the whole text is selected, the selection is cleared so the key does not replace
        ' the entire date.
        If Me.DateEdit7.SelectionLength = Me.DateEdit7.Text.Length Then
            Me.DateEdit7.SelectionLength = 0
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            With Me.DataGridView4
                ' Moving the current cell raises CellLeave for the date cell, which saves
                ' DateEdit7's value into it.
                .CurrentCell = .Item("holdchqcol4", .CurrentRow.Index)
            End With
        End If
    End Sub

    Private Sub CheckEdit3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CheckEdit3.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            With Me.DataGridView4
                ' The flag is written here directly because on the last row the current cell does
                ' not move, so no CellLeave saves it.
                .Item("holdchqcol4", .CurrentRow.Index).Value = Me.CheckEdit3.Checked
                ' On the last row, editing ends by showing GroupControl9 and focusing
                ' SimpleButton7. Otherwise the date cell of the next row is entered.
                If .RowCount - 1 = .CurrentRow.Index Then
                    Me.GroupControl9.Visible = True
                    Me.SimpleButton7.Focus()
                    Me.CheckEdit3.Visible = False
                Else
                    .CurrentCell = .Item("chqdddatecol4", .CurrentRow.Index + 1)
                End If
            End With
        End If
    End Sub

    Private Sub DateEdit5_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DateEdit5.KeyDown
        ' The same selection clearing is used here as in DateEdit7.
        If Me.DateEdit5.SelectionLength = Me.DateEdit5.Text.Length Then
            Me.DateEdit5.SelectionLength = 0
        End If
        ' Enter or Tab moves focus from DateEdit5 to DateEdit6, and from there to RadioGroup1.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            Me.DateEdit6.Focus()
        End If
    End Sub
    Private Sub DateEdit6_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DateEdit6.KeyDown
        If Me.DateEdit6.SelectionLength = Me.DateEdit6.Text.Length Then
            Me.DateEdit6.SelectionLength = 0
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            Me.RadioGroup1.Focus()
        End If
    End Sub

    Private Sub RadioGroup1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles RadioGroup1.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' Choices 0 and 1 go to SimpleButton4. Any other choice goes to TextEdit10.
            If Me.RadioGroup1.SelectedIndex = 0 Or Me.RadioGroup1.SelectedIndex = 1 Then
                Me.SimpleButton4.Focus()
            Else
                Me.TextEdit10.Focus()
            End If
        End If
    End Sub

    Private Sub TextEdit24_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit24.EditValueChanged

    End Sub

End Class
