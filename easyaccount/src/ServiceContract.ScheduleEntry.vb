' Event handlers for part of the ServiceContract form: keyboard entry in DataGridView4 through the
' ComboBoxEdit7 editor, Enter/Tab hops between editors, a list of file paths in ListBoxControl1,
' and adding and reordering rows in DataGridView2. ComboBoxEdit7's Visible flag is the shared
' state between handlers. While it is visible, leaving a DataGridView4 cell copies its text into
' that cell and hides it. ComboBoxEdit7_KeyDown moves DataGridView4's current cell, which raises
' CellLeave on the old cell, so the pending text is written back before the next cell becomes
' current.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Partial Public Class ServiceContract
    Inherits System.Windows.Forms.Form

    Private Sub DataGridView4_CellLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView4.CellLeave
        With DataGridView4
            ' Columns 3 through 14 all get the same treatment: if the editor is still showing, its
            ' text is stored in the cell being left and the editor is hidden. Leaving any other
            ' column, or leaving while the editor is hidden, changes nothing.
            If e.ColumnIndex = 3 Then
                If ComboBoxEdit7.Visible = True Then
                    .Item(e.ColumnIndex, e.RowIndex).Value = ComboBoxEdit7.Text
                    ComboBoxEdit7.Visible = False
                End If
            End If
            If e.ColumnIndex = 4 Then
                If ComboBoxEdit7.Visible = True Then
                    .Item(e.ColumnIndex, e.RowIndex).Value = ComboBoxEdit7.Text
                    ComboBoxEdit7.Visible = False
                End If
            End If
            If e.ColumnIndex = 5 Then
                If ComboBoxEdit7.Visible = True Then
                    .Item(e.ColumnIndex, e.RowIndex).Value = ComboBoxEdit7.Text
                    ComboBoxEdit7.Visible = False
                End If
            End If
            If e.ColumnIndex = 6 Then
                If ComboBoxEdit7.Visible = True Then
                    .Item(e.ColumnIndex, e.RowIndex).Value = ComboBoxEdit7.Text
                    ComboBoxEdit7.Visible = False
                End If
            End If
            If e.ColumnIndex = 7 Then
                If ComboBoxEdit7.Visible = True Then
                    .Item(e.ColumnIndex, e.RowIndex).Value = ComboBoxEdit7.Text
                    ComboBoxEdit7.Visible = False
                End If
            End If
            If e.ColumnIndex = 8 Then
                If ComboBoxEdit7.Visible = True Then
                    .Item(e.ColumnIndex, e.RowIndex).Value = ComboBoxEdit7.Text
                    ComboBoxEdit7.Visible = False
                End If
            End If
            If e.ColumnIndex = 9 Then
                If ComboBoxEdit7.Visible = True Then
                    .Item(e.ColumnIndex, e.RowIndex).Value = ComboBoxEdit7.Text
                    ComboBoxEdit7.Visible = False
                End If
            End If
            If e.ColumnIndex = 10 Then
                If ComboBoxEdit7.Visible = True Then
                    .Item(e.ColumnIndex, e.RowIndex).Value = ComboBoxEdit7.Text
                    ComboBoxEdit7.Visible = False
                End If
            End If
            If e.ColumnIndex = 11 Then
                If ComboBoxEdit7.Visible = True Then
                    .Item(e.ColumnIndex, e.RowIndex).Value = ComboBoxEdit7.Text
                    ComboBoxEdit7.Visible = False
                End If
            End If
            If e.ColumnIndex = 12 Then
                If ComboBoxEdit7.Visible = True Then
                    .Item(e.ColumnIndex, e.RowIndex).Value = ComboBoxEdit7.Text
                    ComboBoxEdit7.Visible = False
                End If
            End If
            If e.ColumnIndex = 13 Then
                If ComboBoxEdit7.Visible = True Then
                    .Item(e.ColumnIndex, e.RowIndex).Value = ComboBoxEdit7.Text
                    ComboBoxEdit7.Visible = False
                End If
            End If
            If e.ColumnIndex = 14 Then
                If ComboBoxEdit7.Visible = True Then
                    .Item(e.ColumnIndex, e.RowIndex).Value = ComboBoxEdit7.Text
                    ComboBoxEdit7.Visible = False
                End If
            End If
        End With
    End Sub


    ''' <summary>
    ''' LabelControl9 is shown only while ComboBoxEdit7 has focus, because ComboBoxEdit7_LostFocus
    ''' hides it again. The dropdown opens straight away, so choosing a value needs no extra click.
    ''' </summary>
    Private Sub ComboBoxEdit7_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit7.GotFocus
        LabelControl9.Visible = True
        ComboBoxEdit7.ShowPopup()
    End Sub

    Private Sub ComboBoxEdit7_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit7.KeyDown
        ' Only Enter and Tab move on; every other key reaches the editor unchanged. Setting
        ' CurrentCell fires CellLeave on the old cell, which commits the editor text.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            With DataGridView4
                If .CurrentCell.ColumnIndex = .Columns.Count - 1 Then
                    ' On the last row's last column, clearing DataGridView4's current cell commits
                    ' the edit without selecting another cell. Entry then continues at the
                    ' addlesscol column of DataGridView2's first row, and a row is added first if
                    ' that grid is empty.
                    If .RowCount - 1 = .CurrentRow.Index Then
                        DataGridView4.CurrentCell = Nothing
                        If DataGridView2.RowCount = 0 Then
                            DataGridView2.Rows.Add()
                        End If
                        DataGridView2.CurrentCell = DataGridView2.Item("addlesscol", 0)

                    Else
                        ' A new row starts again at column 3, the first column that CellLeave
                        ' handles.
                        .CurrentCell = .Item(3, .CurrentRow.Index + 1)
                    End If
                Else
                    .CurrentCell = .Item(.CurrentCell.ColumnIndex + 1, .CurrentRow.Index)

                End If
            End With

        End If
    End Sub

    Private Sub ComboBoxEdit23_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit23.GotFocus
        ComboBoxEdit23.ShowPopup()
    End Sub

    ''' <summary>
    ''' Enter or Tab moves focus on to DateEdit6.
    ''' </summary>
    Private Sub ComboBoxEdit23_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit23.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            DateEdit6.Focus()
        End If
    End Sub

    Private Sub TextEdit1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit1.KeyDown
        ' Enter or Tab moves focus on to TextEdit28.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            TextEdit28.Focus()
        End If
    End Sub

    Private Sub SimpleButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton5.Click
        With ListBoxControl1
            ' A selected entry only pre-fills the dialog's file name. Choosing a file always
            ' appends a new entry and never replaces the selected one, so the same path can be
            ' listed twice.
            If .SelectedIndex >= 0 Then
                OpenFileDialog1.FileName = .Items (.SelectedIndex)
            End If

            If OpenFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                .Items.Add(OpenFileDialog1.FileName)
            End If

        End With
    End Sub

    Private Sub SimpleButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton7.Click
        With ListBoxControl1
            ' SelectedIndex is -1 when nothing is selected, so nothing is removed in that case.
            If ListBoxControl1.SelectedIndex >= 0 Then
                .Items.RemoveAt(ListBoxControl1.SelectedIndex)
            End If
        End With
    End Sub
    Private Sub ComboBoxEdit7_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit7.LostFocus
        LabelControl9.Visible = False

    End Sub
    Private Sub SimpleButton10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton10.Click
        With DataGridView2
            ' The current row can move down only if it is not the last row. For example, with rows
            ' A, B, C and A current (index 0), removing A leaves B, C, and inserting at index 1
            ' gives B, A, C.
            If .CurrentRow IsNot Nothing AndAlso .CurrentRow.Index >= 0 AndAlso .CurrentRow.Index < .RowCount - 1 AndAlso .RowCount > 1 Then
                Dim tndex As Integer = DataGridView2.CurrentCell.RowIndex
                Dim tRow As DataGridViewRow = DataGridView2.CurrentRow
                DataGridView2.Rows.Remove(tRow)
                DataGridView2.Rows.Insert(tndex + 1, tRow)
            End If
        End With
    End Sub

    Private Sub SimpleButton11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton11.Click
        With DataGridView2
            ' An empty grid just gets one row. Otherwise a blank row is inserted above the current
            ' row.
            If .RowCount = 0 Then
                .Rows.Add()
            Else
                If .CurrentRow.Index = 0 Then
                    .Rows.Insert(0, 1)
                    .CurrentCell = .Item("addlesscol", 0)
                Else
                    ' Inserting at the current index pushes the current row down by one. For
                    ' example, with row 3 current, the new blank row sits at 3 and the old row
                    ' moves to 4, so Index - 1 selects the new row.
                    .Rows.Insert(.CurrentRow.Index, 1)
                    .CurrentCell = .Item("addlesscol", .CurrentRow.Index - 1)
                End If
            End If
        End With
    End Sub

    Private Sub SimpleButton9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton9.Click
        With DataGridView2
            ' The current row can move up only if it is not row 0. For example, with rows A, B, C
            ' and C current (index 2), removing C leaves A, B, and inserting at index 1 gives A,
            ' C, B.
            If .CurrentRow IsNot Nothing AndAlso .CurrentRow.Index >= 1 AndAlso .RowCount > 1 Then
                Dim tndex As Integer = DataGridView2.CurrentCell.RowIndex
                Dim tRow As DataGridViewRow = DataGridView2.CurrentRow
                DataGridView2.Rows.Remove(tRow)
                DataGridView2.Rows.Insert(tndex - 1, tRow)
            End If
        End With
    End Sub

End Class
