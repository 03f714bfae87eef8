' Overlays floating editors on the day-attendance grid so that columns 4 to 7 are edited in a
' DevExpress control instead of the grid cell. CellEnter positions the matching editor over the
' cell, fills it from the cell and focuses it. CellLeave copies the editor's text back into the
' same cell and hides the editor. Because CellLeave only writes back while an editor is visible,
' an editor that CellEnter never opened is never written back.
Partial Public Class Attendance
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub DGVDayAttendance_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVDayAttendance.CellEnter
        ' Returns while DataLoad is set, so no editor is opened during that time.
        If DataLoad Then Exit Sub
        With DGVDayAttendance
            If e.RowIndex >= 0 Then
                ' Columns 0 to 3 and rows with a positive leaveappidcol or tournocol value are
                ' read-only.
                If e.ColumnIndex < 4 Then Exit Sub
                If .Item("leaveappidcol", e.RowIndex).Value > 0 Then Exit Sub
                If CInt(.Item("tournocol", e.RowIndex).Value) > 0 Then Exit Sub
                If e.ColumnIndex = 4 Then
                    If .Item(e.ColumnIndex, e.RowIndex).Value <> "" Then
                        ComboBoxEdit1.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    ElseIf (.CurrentRow.Index - 1) Mod 2 = 0 Then
                        ComboBoxEdit1.SelectedIndex = 1
                    Else
                        ComboBoxEdit1.SelectedIndex = 0
                    End If
                    ' The cell rectangle is relative to the grid, so the grid's Left and Top are
                    ' added to place the editor in the grid's parent.
                    Me.ComboBoxEdit1.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    Me.ComboBoxEdit1.Visible = True
                    Me.ComboBoxEdit1.Focus()
                End If

                If e.ColumnIndex = 5 Then
                    Me.TextEdit2.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    Me.TextEdit2.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    Me.TextEdit2.Visible = True
                    Me.TextEdit2.Focus()
                End If
                If e.ColumnIndex = 6 Then
                    Me.TextEdit3.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    Me.TextEdit3.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    Me.TextEdit3.Visible = True
                    Me.TextEdit3.Focus()
                End If
                If e.ColumnIndex = 7 Then
                    Me.TextEdit1.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    Me.TextEdit1.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    Me.TextEdit1.Visible = True
                    Me.TextEdit1.Focus()
                End If
            End If
        End With
    End Sub
    Private Sub DGVDayAttendance_CellLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVDayAttendance.CellLeave
        With DGVDayAttendance
            If e.ColumnIndex = 4 Then
                ' The visibility check stops a cell the editor never opened on from being
                ' overwritten with leftover text.
                If Not ComboBoxEdit1.Visible Then Exit Sub
                .Item(e.ColumnIndex, e.RowIndex).Value = ComboBoxEdit1.Text
                Me.ComboBoxEdit1.Visible = False
            End If

            If e.ColumnIndex = 5 Then
                If Not TextEdit2.Visible Then Exit Sub
                .Item(e.ColumnIndex, e.RowIndex).Value = Me.TextEdit2.Text
                Me.TextEdit2.Visible = False
            End If

            If e.ColumnIndex = 6 Then
                If Not TextEdit3.Visible Then Exit Sub
                .Item(e.ColumnIndex, e.RowIndex).Value = Me.TextEdit3.Text
                Me.TextEdit3.Visible = False
            End If

            If e.ColumnIndex = 7 Then
                If Not TextEdit1.Visible Then Exit Sub
                .Item(e.ColumnIndex, e.RowIndex).Value = Me.TextEdit1.Text
                Me.TextEdit1.Visible = False
            End If
        End With
    End Sub

End Class
