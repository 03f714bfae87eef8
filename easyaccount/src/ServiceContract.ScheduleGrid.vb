' Puts one shared dropdown, ComboBoxEdit7, over whichever cell in columns 3 to 14 of DataGridView4
' is clicked or entered, fills it from that cell's value or with its first choice, and gives it
' focus. Its GotFocus handler then opens the list, and CellLeave later copies the dropdown text
' back into the cell and hides the dropdown. Enter or Tab in the dropdown sets CurrentCell, which
' raises CellLeave for the old cell and then CellEnter here for the new one, so the editor hops
' from cell to cell. Both grid handlers do nothing while the DGVLoad flag is True. Resting the
' mouse on the list box shows its selected entry as a tooltip.
Imports DevExpress.XtraEditors.Controls
Partial Public Class ServiceContract
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' MouseHover fires once the pointer rests over the list, and the tooltip then shows the
    ''' selected entry, not the entry under the pointer.
    ''' </summary>
    Private Sub ListBoxControl1_MouseHover(sender As Object, e As System.EventArgs) Handles ListBoxControl1.MouseHover
        With ListBoxControl1
            ' Convert.ToString turns a Nothing selection into an empty string, so with no entry
            ' selected the tooltip text is cleared rather than kept from an earlier hover.
            .ToolTip = Convert.ToString(.SelectedItem)
        End With
    End Sub

    ''' <summary>
    ''' A mouse click into a new cell can raise both CellClick and CellEnter. The two handler bodies
    ''' are identical, so a change made to one must also be made to the other. Otherwise clicking a
    ''' cell and moving into it with the keyboard will place or fill the editor differently.
    ''' </summary>
    Private Sub DataGridView4_CellClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView4.CellClick
        ' DGVLoad is checked before anything else, so while it is True a change of cell leaves the
        ' dropdown's text, position and visibility exactly as they were.
        If DGVLoad Then Exit Sub
        ' Every value read and every position below come from DataGridView4, the same grid whose
        ' CellLeave copies the dropdown text back, so the cell the editor is filled from is the
        ' cell later written.
        With DataGridView4
            ' Clicking a column header reports row -1, which .Item cannot take. This check keeps
            ' header clicks from reading a cell.
            If e.RowIndex >= 0 Then
                ' Each of columns 3 to 14 has its own block with identical steps, and only the
                ' block matching the column runs. A cell outside that range leaves the editor
                ' where and as it was.
                If e.ColumnIndex = 3 Then
                    ' Trim turns a Nothing value into an empty string. An empty cell, a Nothing
                    ' cell and a cell holding only spaces all take the Else branch.
                    If Trim(.Item(e.ColumnIndex, e.RowIndex).Value) <> "" Then
                        ' The raw value is shown, not the trimmed one, so a cell holding " A "
                        ' opens with its spaces kept, and CellLeave writes that same text back if
                        ' no other choice is made.
                        ComboBoxEdit7.Text = (.Item(e.ColumnIndex, e.RowIndex).Value)
                    Else
                        ' A blank cell gets the first choice, so the editor never shows text left
                        ' over from the cell before.
                        ComboBoxEdit7.SelectedIndex = 0
                    End If
                    ' GetCellDisplayRectangle works in the grid's own coordinates. Adding the
                    ' grid's Left and Top moves the rectangle into the coordinates of the grid's
                    ' container, which lines up only while the editor sits in that same container.
                    ' For example, a cell at X 120, Y 44 in a grid at Left 10, Top 200 puts the
                    ' editor at 130, 244. With False the rectangle covers the whole cell, even if
                    ' part of it is scrolled out of view. Width and height come from CurrentCell,
                    ' not from the cell in e, so the editor fits only when those are the same
                    ' cell.
                    ComboBoxEdit7.SetBounds( _
                        .GetCellDisplayRectangle(e.ColumnIndex, _
                        e.RowIndex, False).X + .Left, _
                        .GetCellDisplayRectangle(e.ColumnIndex, _
                        e.RowIndex, False).Y + .Top, _
                        .CurrentCell.Size.Width, _
                        .CurrentCell.Size.Height)
                    ' The editor must be made visible before Focus is called, because a hidden
                    ' control cannot take focus.
                    ComboBoxEdit7.Visible = True
                    ' Moving focus off the grid sends the next keystrokes to the editor instead of
                    ' the cell underneath.
                    ComboBoxEdit7.Focus()
                End If
                ' These are the same steps as for column 3. The duplicate blocks for columns 4 to
                ' 14 must be kept in step with it.
                If e.ColumnIndex = 4 Then
                    ' Under the implicit conversion used here a numeric value such as 12 becomes
                    ' the string "12" for both the test and the display, so it counts as a filled
                    ' cell.
                    If Trim(.Item(e.ColumnIndex, e.RowIndex).Value) <> "" Then
                        ComboBoxEdit7.Text = (.Item(e.ColumnIndex, e.RowIndex).Value)
                    Else
                        ' Setting SelectedIndex also sets the editor's Text, which is what
                        ' CellLeave copies back, so a blank cell gets the first choice written
                        ' into it when the editor is left untouched.
                        ComboBoxEdit7.SelectedIndex = 0
                    End If
                    ' X and Y each come from their own GetCellDisplayRectangle call, but both
                    ' calls use the same column, row and False, so they describe the same
                    ' rectangle.
                    ComboBoxEdit7.SetBounds( _
                        .GetCellDisplayRectangle(e.ColumnIndex, _
                        e.RowIndex, False).X + .Left, _
                        .GetCellDisplayRectangle(e.ColumnIndex, _
                        e.RowIndex, False).Y + .Top, _
                        .CurrentCell.Size.Width, _
                        .CurrentCell.Size.Height)
                    ' The bounds are set before the editor is shown, so it appears straight over
                    ' the new cell instead of first showing at the previous cell's position.
                    ComboBoxEdit7.Visible = True
                    ' Focus raises ComboBoxEdit7_GotFocus, which shows LabelControl9 and opens the
                    ' popup list, so every entry into one of these columns opens the dropdown.
                    ComboBoxEdit7.Focus()
                End If
                ' The column tests are separate If statements rather than ElseIf, but ColumnIndex
                ' holds one value, so at most one of the twelve bodies runs for any event.
                If e.ColumnIndex = 5 Then
                    If Trim(.Item(e.ColumnIndex, e.RowIndex).Value) <> "" Then
                        ComboBoxEdit7.Text = (.Item(e.ColumnIndex, e.RowIndex).Value)
                    Else
                        ComboBoxEdit7.SelectedIndex = 0
                    End If
                    ComboBoxEdit7.SetBounds( _
                        .GetCellDisplayRectangle(e.ColumnIndex, _
                        e.RowIndex, False).X + .Left, _
                        .GetCellDisplayRectangle(e.ColumnIndex, _
                        e.RowIndex, False).Y + .Top, _
                        .CurrentCell.Size.Width, _
                        .CurrentCell.Size.Height)
                    ComboBoxEdit7.Visible = True
                    ComboBoxEdit7.Focus()
                End If
                ' Clicking the cell that is already current raises CellClick but not CellEnter, so
                ' in that case only this handler refills and re-places the editor.
                If e.ColumnIndex = 6 Then
                    If Trim(.Item(e.ColumnIndex, e.RowIndex).Value) <> "" Then
                        ComboBoxEdit7.Text = (.Item(e.ColumnIndex, e.RowIndex).Value)
                    Else
                        ComboBoxEdit7.SelectedIndex = 0
                    End If
                    ComboBoxEdit7.SetBounds( _
                        .GetCellDisplayRectangle(e.ColumnIndex, _
                        e.RowIndex, False).X + .Left, _
                        .GetCellDisplayRectangle(e.ColumnIndex, _
                        e.RowIndex, False).Y + .Top, _
                        .CurrentCell.Size.Width, _
                        .CurrentCell.Size.Height)
                    ComboBoxEdit7.Visible = True
                    ComboBoxEdit7.Focus()
                End If
                ' A click on a row header reports column -1, and a click in columns 0 to 2 matches
                ' none of these blocks either, so in those cases the editor is left untouched.
                If e.ColumnIndex = 7 Then
                    If Trim(.Item(e.ColumnIndex, e.RowIndex).Value) <> "" Then
                        ComboBoxEdit7.Text = (.Item(e.ColumnIndex, e.RowIndex).Value)
                    Else
                        ComboBoxEdit7.SelectedIndex = 0
                    End If
                    ComboBoxEdit7.SetBounds( _
                        .GetCellDisplayRectangle(e.ColumnIndex, _
                        e.RowIndex, False).X + .Left, _
                        .GetCellDisplayRectangle(e.ColumnIndex, _
                        e.RowIndex, False).Y + .Top, _
                        .CurrentCell.Size.Width, _
                        .CurrentCell.Size.Height)
                    ComboBoxEdit7.Visible = True
                    ComboBoxEdit7.Focus()
                End If
                ' When a click moves from a cell in columns 3 to 14 to one outside them, CellLeave
                ' copies the text and hides the editor, and nothing in this handler shows it
                ' again.
                If e.ColumnIndex = 8 Then
                    If Trim(.Item(e.ColumnIndex, e.RowIndex).Value) <> "" Then
                        ComboBoxEdit7.Text = (.Item(e.ColumnIndex, e.RowIndex).Value)
                    Else
                        ComboBoxEdit7.SelectedIndex = 0
                    End If
                    ' A cell that is not displayed at all yields an empty rectangle, which puts
                    ' the editor's corner at the grid's own Left and Top.
                    ComboBoxEdit7.SetBounds( _
                        .GetCellDisplayRectangle(e.ColumnIndex, _
                        e.RowIndex, False).X + .Left, _
                        .GetCellDisplayRectangle(e.ColumnIndex, _
                        e.RowIndex, False).Y + .Top, _
                        .CurrentCell.Size.Width, _
                        .CurrentCell.Size.Height)
                    ComboBoxEdit7.Visible = True
                    ComboBoxEdit7.Focus()
                End If
                If e.ColumnIndex = 9 Then
                    If Trim(.Item(e.ColumnIndex, e.RowIndex).Value) <> "" Then
                        ComboBoxEdit7.Text = (.Item(e.ColumnIndex, e.RowIndex).Value)
                    Else
                        ComboBoxEdit7.SelectedIndex = 0
                    End If
                    ' With False, a cell partly scrolled out of view keeps its full size, so its X
                    ' or Y can lie beyond the visible part of the grid and the editor may hang
                    ' over the grid's edge.
                    ComboBoxEdit7.SetBounds( _
                        .GetCellDisplayRectangle(e.ColumnIndex, _
                        e.RowIndex, False).X + .Left, _
                        .GetCellDisplayRectangle(e.ColumnIndex, _
                        e.RowIndex, False).Y + .Top, _
                        .CurrentCell.Size.Width, _
                        .CurrentCell.Size.Height)
                    ComboBoxEdit7.Visible = True
                    ComboBoxEdit7.Focus()
                End If
                If e.ColumnIndex = 10 Then
                    If Trim(.Item(e.ColumnIndex, e.RowIndex).Value) <> "" Then
                        ComboBoxEdit7.Text = (.Item(e.ColumnIndex, e.RowIndex).Value)
                    Else
                        ComboBoxEdit7.SelectedIndex = 0
                    End If
                    ' For a current cell 80 wide and 22 high the editor is sized 80 by 22 whatever
                    ' its earlier size, so a column the user has resized is followed on the next
                    ' entry.
                    ComboBoxEdit7.SetBounds( _
                        .GetCellDisplayRectangle(e.ColumnIndex, _
                        e.RowIndex, False).X + .Left, _
                        .GetCellDisplayRectangle(e.ColumnIndex, _
                        e.RowIndex, False).Y + .Top, _
                        .CurrentCell.Size.Width, _
                        .CurrentCell.Size.Height)
                    ComboBoxEdit7.Visible = True
                    ComboBoxEdit7.Focus()
                End If
                If e.ColumnIndex = 11 Then
                    If Trim(.Item(e.ColumnIndex, e.RowIndex).Value) <> "" Then
                        ComboBoxEdit7.Text = (.Item(e.ColumnIndex, e.RowIndex).Value)
                    Else
                        ComboBoxEdit7.SelectedIndex = 0
                    End If
                    ComboBoxEdit7.SetBounds( _
                        .GetCellDisplayRectangle(e.ColumnIndex, _
                        e.RowIndex, False).X + .Left, _
                        .GetCellDisplayRectangle(e.ColumnIndex, _
                        e.RowIndex, False).Y + .Top, _
                        .CurrentCell.Size.Width, _
                        .CurrentCell.Size.Height)
                    ComboBoxEdit7.Visible = True
                    ComboBoxEdit7.Focus()
                End If
                If e.ColumnIndex = 12 Then
                    If Trim(.Item(e.ColumnIndex, e.RowIndex).Value) <> "" Then
                        ComboBoxEdit7.Text = (.Item(e.ColumnIndex, e.RowIndex).Value)
                    Else
                        ComboBoxEdit7.SelectedIndex = 0
                    End If
                    ' The grid's Left and Top are read on every event, so if the grid is moved
                    ' within its container the editor follows it on the next entry.
                    ComboBoxEdit7.SetBounds( _
                        .GetCellDisplayRectangle(e.ColumnIndex, _
                        e.RowIndex, False).X + .Left, _
                        .GetCellDisplayRectangle(e.ColumnIndex, _
                        e.RowIndex, False).Y + .Top, _
                        .CurrentCell.Size.Width, _
                        .CurrentCell.Size.Height)
                    ComboBoxEdit7.Visible = True
                    ComboBoxEdit7.Focus()
                End If
                If e.ColumnIndex = 13 Then
                    If Trim(.Item(e.ColumnIndex, e.RowIndex).Value) <> "" Then
                        ComboBoxEdit7.Text = (.Item(e.ColumnIndex, e.RowIndex).Value)
                    Else
                        ComboBoxEdit7.SelectedIndex = 0
                    End If
                    ComboBoxEdit7.SetBounds( _
                        .GetCellDisplayRectangle(e.ColumnIndex, _
                        e.RowIndex, False).X + .Left, _
                        .GetCellDisplayRectangle(e.ColumnIndex, _
                        e.RowIndex, False).Y + .Top, _
                        .CurrentCell.Size.Width, _
                        .CurrentCell.Size.Height)
                    ComboBoxEdit7.Visible = True
                    ComboBoxEdit7.Focus()
                End If
                ' Column 14 is the last column this handler serves; clicking from it into any
                ' later column lets CellLeave copy the text into column 14 and hide the editor for
                ' good.
                If e.ColumnIndex = 14 Then
                    If Trim(.Item(e.ColumnIndex, e.RowIndex).Value) <> "" Then
                        ComboBoxEdit7.Text = (.Item(e.ColumnIndex, e.RowIndex).Value)
                    Else
                        ComboBoxEdit7.SelectedIndex = 0
                    End If
                    ComboBoxEdit7.SetBounds( _
                        .GetCellDisplayRectangle(e.ColumnIndex, _
                        e.RowIndex, False).X + .Left, _
                        .GetCellDisplayRectangle(e.ColumnIndex, _
                        e.RowIndex, False).Y + .Top, _
                        .CurrentCell.Size.Width, _
                        .CurrentCell.Size.Height)
                    ComboBoxEdit7.Visible = True
                    ' Focus is the last step, so the popup that GotFocus opens only appears once
                    ' the text and position above are already in place.
                    ComboBoxEdit7.Focus()
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Tab and the arrow keys raise CellEnter but not CellClick. This handler places the editor
    ''' over cells reached that way.
    ''' </summary>
    Private Sub DataGridView4_CellEnter(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView4.CellEnter
        ' Setting CurrentCell from code, as ComboBoxEdit7_KeyDown does, raises CellEnter too, so
        ' this guard also keeps such moves from showing and focusing the editor while DGVLoad is
        ' True.
        If DGVLoad Then Exit Sub
        With DataGridView4
            ' This is the same row guard as in CellClick, so keep both handlers in step.
            If e.RowIndex >= 0 Then
                ' When ComboBoxEdit7_KeyDown wraps from the last column to column 3 of the next
                ' row, this is the block that brings the editor up again over the new row.
                If e.ColumnIndex = 3 Then
                    ' Trim turns a Nothing value into an empty string, so blank cells fall through
                    ' to the first choice just as they do on a click.
                    If Trim(.Item(e.ColumnIndex, e.RowIndex).Value) <> "" Then
                        ' By the time a keyboard move reaches this line, CellLeave for the
                        ' previous cell has already copied the old text out, so overwriting Text
                        ' here loses nothing.
                        ComboBoxEdit7.Text = (.Item(e.ColumnIndex, e.RowIndex).Value)
                    Else
                        ' The first choice replaces whatever the shared editor showed for the last
                        ' cell.
                        ComboBoxEdit7.SelectedIndex = 0
                    End If
                    ' The placement and sizing are the same as in CellClick. The rectangle is
                    ' offset by the grid's Left and Top, and its size is taken from CurrentCell.
                    ComboBoxEdit7.SetBounds( _
                        .GetCellDisplayRectangle(e.ColumnIndex, _
                        e.RowIndex, False).X + .Left, _
                        .GetCellDisplayRectangle(e.ColumnIndex, _
                        e.RowIndex, False).Y + .Top, _
                        .CurrentCell.Size.Width, _
                        .CurrentCell.Size.Height)
                    ' The editor must be made visible before Focus is called, because a hidden
                    ' control cannot take focus.
                    ComboBoxEdit7.Visible = True
                    ' Focus moves to the editor but the grid's current cell stays e's cell, so
                    ' CellLeave only fires, and the text is only written back, when the current
                    ' cell next changes.
                    ComboBoxEdit7.Focus()
                End If
                ' Tracing Enter from column 3: KeyDown sets CurrentCell to column 4, CellLeave
                ' stores the editor text in column 3 and hides the editor, then this block refills
                ' it and shows it over column 4.
                If e.ColumnIndex = 4 Then
                    If Trim(.Item(e.ColumnIndex, e.RowIndex).Value) <> "" Then
                        ComboBoxEdit7.Text = (.Item(e.ColumnIndex, e.RowIndex).Value)
                    Else
                        ComboBoxEdit7.SelectedIndex = 0
                    End If
                    ComboBoxEdit7.SetBounds( _
                        .GetCellDisplayRectangle(e.ColumnIndex, _
                        e.RowIndex, False).X + .Left, _
                        .GetCellDisplayRectangle(e.ColumnIndex, _
                        e.RowIndex, False).Y + .Top, _
                        .CurrentCell.Size.Width, _
                        .CurrentCell.Size.Height)
                    ComboBoxEdit7.Visible = True
                    ComboBoxEdit7.Focus()
                End If
                If e.ColumnIndex = 5 Then
                    If Trim(.Item(e.ColumnIndex, e.RowIndex).Value) <> "" Then
                        ComboBoxEdit7.Text = (.Item(e.ColumnIndex, e.RowIndex).Value)
                    Else
                        ComboBoxEdit7.SelectedIndex = 0
                    End If
                    ComboBoxEdit7.SetBounds( _
                        .GetCellDisplayRectangle(e.ColumnIndex, _
                        e.RowIndex, False).X + .Left, _
                        .GetCellDisplayRectangle(e.ColumnIndex, _
                        e.RowIndex, False).Y + .Top, _
                        .CurrentCell.Size.Width, _
                        .CurrentCell.Size.Height)
                    ComboBoxEdit7.Visible = True
                    ComboBoxEdit7.Focus()
                End If
                ' Moves made in code with .CurrentCell = .Item(...) reach this handler, not
                ' CellClick, so each served column needs a block here as well as there.
                If e.ColumnIndex = 6 Then
                    If Trim(.Item(e.ColumnIndex, e.RowIndex).Value) <> "" Then
                        ComboBoxEdit7.Text = (.Item(e.ColumnIndex, e.RowIndex).Value)
                    Else
                        ComboBoxEdit7.SelectedIndex = 0
                    End If
                    ComboBoxEdit7.SetBounds( _
                        .GetCellDisplayRectangle(e.ColumnIndex, _
                        e.RowIndex, False).X + .Left, _
                        .GetCellDisplayRectangle(e.ColumnIndex, _
                        e.RowIndex, False).Y + .Top, _
                        .CurrentCell.Size.Width, _
                        .CurrentCell.Size.Height)
                    ComboBoxEdit7.Visible = True
                    ComboBoxEdit7.Focus()
                End If
                If e.ColumnIndex = 7 Then
                    If Trim(.Item(e.ColumnIndex, e.RowIndex).Value) <> "" Then
                        ComboBoxEdit7.Text = (.Item(e.ColumnIndex, e.RowIndex).Value)
                    Else
                        ComboBoxEdit7.SelectedIndex = 0
                    End If
                    ComboBoxEdit7.SetBounds( _
                        .GetCellDisplayRectangle(e.ColumnIndex, _
                        e.RowIndex, False).X + .Left, _
                        .GetCellDisplayRectangle(e.ColumnIndex, _
                        e.RowIndex, False).Y + .Top, _
                        .CurrentCell.Size.Width, _
                        .CurrentCell.Size.Height)
                    ComboBoxEdit7.Visible = True
                    ComboBoxEdit7.Focus()
                End If
                If e.ColumnIndex = 8 Then
                    If Trim(.Item(e.ColumnIndex, e.RowIndex).Value) <> "" Then
                        ComboBoxEdit7.Text = (.Item(e.ColumnIndex, e.RowIndex).Value)
                    Else
                        ComboBoxEdit7.SelectedIndex = 0
                    End If
                    ComboBoxEdit7.SetBounds( _
                        .GetCellDisplayRectangle(e.ColumnIndex, _
                        e.RowIndex, False).X + .Left, _
                        .GetCellDisplayRectangle(e.ColumnIndex, _
                        e.RowIndex, False).Y + .Top, _
                        .CurrentCell.Size.Width, _
                        .CurrentCell.Size.Height)
                    ComboBoxEdit7.Visible = True
                    ComboBoxEdit7.Focus()
                End If
                If e.ColumnIndex = 9 Then
                    If Trim(.Item(e.ColumnIndex, e.RowIndex).Value) <> "" Then
                        ComboBoxEdit7.Text = (.Item(e.ColumnIndex, e.RowIndex).Value)
                    Else
                        ComboBoxEdit7.SelectedIndex = 0
                    End If
                    ComboBoxEdit7.SetBounds( _
                        .GetCellDisplayRectangle(e.ColumnIndex, _
                        e.RowIndex, False).X + .Left, _
                        .GetCellDisplayRectangle(e.ColumnIndex, _
                        e.RowIndex, False).Y + .Top, _
                        .CurrentCell.Size.Width, _
                        .CurrentCell.Size.Height)
                    ComboBoxEdit7.Visible = True
                    ComboBoxEdit7.Focus()
                End If
                ' Reaching a blank column 10 cell this way sets the first choice; pressing Enter
                ' again without picking anything moves on, and CellLeave writes that first choice
                ' into column 10.
                If e.ColumnIndex = 10 Then
                    If Trim(.Item(e.ColumnIndex, e.RowIndex).Value) <> "" Then
                        ComboBoxEdit7.Text = (.Item(e.ColumnIndex, e.RowIndex).Value)
                    Else
                        ComboBoxEdit7.SelectedIndex = 0
                    End If
                    ComboBoxEdit7.SetBounds( _
                        .GetCellDisplayRectangle(e.ColumnIndex, _
                        e.RowIndex, False).X + .Left, _
                        .GetCellDisplayRectangle(e.ColumnIndex, _
                        e.RowIndex, False).Y + .Top, _
                        .CurrentCell.Size.Width, _
                        .CurrentCell.Size.Height)
                    ComboBoxEdit7.Visible = True
                    ComboBoxEdit7.Focus()
                End If
                If e.ColumnIndex = 11 Then
                    If Trim(.Item(e.ColumnIndex, e.RowIndex).Value) <> "" Then
                        ComboBoxEdit7.Text = (.Item(e.ColumnIndex, e.RowIndex).Value)
                    Else
                        ComboBoxEdit7.SelectedIndex = 0
                    End If
                    ComboBoxEdit7.SetBounds( _
                        .GetCellDisplayRectangle(e.ColumnIndex, _
                        e.RowIndex, False).X + .Left, _
                        .GetCellDisplayRectangle(e.ColumnIndex, _
                        e.RowIndex, False).Y + .Top, _
                        .CurrentCell.Size.Width, _
                        .CurrentCell.Size.Height)
                    ComboBoxEdit7.Visible = True
                    ComboBoxEdit7.Focus()
                End If
                If e.ColumnIndex = 12 Then
                    If Trim(.Item(e.ColumnIndex, e.RowIndex).Value) <> "" Then
                        ComboBoxEdit7.Text = (.Item(e.ColumnIndex, e.RowIndex).Value)
                    Else
                        ComboBoxEdit7.SelectedIndex = 0
                    End If
                    ComboBoxEdit7.SetBounds( _
                        .GetCellDisplayRectangle(e.ColumnIndex, _
                        e.RowIndex, False).X + .Left, _
                        .GetCellDisplayRectangle(e.ColumnIndex, _
                        e.RowIndex, False).Y + .Top, _
                        .CurrentCell.Size.Width, _
                        .CurrentCell.Size.Height)
                    ComboBoxEdit7.Visible = True
                    ComboBoxEdit7.Focus()
                End If
                ' Twelve columns share the one editor, so only one cell can be under edit at a
                ' time; entering another served cell moves the editor rather than adding a second
                ' one.
                If e.ColumnIndex = 13 Then
                    If Trim(.Item(e.ColumnIndex, e.RowIndex).Value) <> "" Then
                        ComboBoxEdit7.Text = (.Item(e.ColumnIndex, e.RowIndex).Value)
                    Else
                        ComboBoxEdit7.SelectedIndex = 0
                    End If
                    ComboBoxEdit7.SetBounds( _
                        .GetCellDisplayRectangle(e.ColumnIndex, _
                        e.RowIndex, False).X + .Left, _
                        .GetCellDisplayRectangle(e.ColumnIndex, _
                        e.RowIndex, False).Y + .Top, _
                        .CurrentCell.Size.Width, _
                        .CurrentCell.Size.Height)
                    ComboBoxEdit7.Visible = True
                    ComboBoxEdit7.Focus()
                End If
                ' If column 14 is the grid's last column, Enter or Tab from here goes to column 3
                ' of the next row or, on the last row, clears CurrentCell and sends focus to
                ' DataGridView2.
                If e.ColumnIndex = 14 Then
                    If Trim(.Item(e.ColumnIndex, e.RowIndex).Value) <> "" Then
                        ComboBoxEdit7.Text = (.Item(e.ColumnIndex, e.RowIndex).Value)
                    Else
                        ComboBoxEdit7.SelectedIndex = 0
                    End If
                    ComboBoxEdit7.SetBounds( _
                        .GetCellDisplayRectangle(e.ColumnIndex, _
                        e.RowIndex, False).X + .Left, _
                        .GetCellDisplayRectangle(e.ColumnIndex, _
                        e.RowIndex, False).Y + .Top, _
                        .CurrentCell.Size.Width, _
                        .CurrentCell.Size.Height)
                    ComboBoxEdit7.Visible = True
                    ComboBoxEdit7.Focus()
                End If
            End If
        End With
    End Sub

End Class
