' Gives the sales order item grid in-place editing: entering or clicking a cell in columns 1 to 8
' places a matching text or combo editor exactly over that cell, and leaving the cell copies the
' editor's text back and hides it. The grid handlers own this round trip, and it works only while
' each editor stays visible between entry and leave, because leave writes back only from a visible
' editor. TextEdit18, the item code editor, also drives the item lookup by refilling the
' ItemMaster table on focus and on each text change. Column widths switch between two layouts
' depending on the dealer option.
Partial Public Class SalesOrder
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sets up the overlay editor for a clicked cell. A click on a cell that is already current
    ''' raises only this event, so the editor can be reopened after it was hidden. A click into a
    ''' new cell raises CellEnter first as well, so the same editor is filled and placed twice with
    ''' the same values.
    ''' </summary>
    Private Sub DataGridView1_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        ' While LoadingExData is set, no editor is opened, so filling the grid from stored data
        ' does not pop editors up over cells.
        If Not LoadingExData Then
            With DataGridView1
                ' Header clicks come with RowIndex -1 and are ignored, so the row-indexed lookups
                ' below never see a header row.
                If e.RowIndex >= 0 Then

                    ' Rows whose unittypecol value is "Single" get no editor for column 4 or 7.
                    ' Because no editor is shown, CellLeave leaves those cells unchanged. Every
                    ' other column still gets its editor on such rows.
                    If Not (.Item("unittypecol", e.RowIndex).Value = "Single" AndAlso (e.ColumnIndex = 4 Or e.ColumnIndex = 7)) Then
                        If e.ColumnIndex = 1 Then
                            TextEdit18.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                            ' The cell rectangle is relative to the grid, so adding the grid's
                            ' Left and Top converts it to the grid container's coordinates. Width
                            ' and height come from CurrentCell, not from e, so the editor's size
                            ' matches the cell that is current.
                            TextEdit18.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                            TextEdit18.Visible = True
                            TextEdit18.Focus()
                        End If

                        If e.ColumnIndex = 2 Then
                            TextEdit19.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                            TextEdit19.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                            TextEdit19.Visible = True
                            TextEdit19.Focus()
                        End If

                        If e.ColumnIndex = 3 Then
                            TextEdit20.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                            TextEdit20.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                            TextEdit20.Visible = True
                            TextEdit20.Focus()
                        End If

                        ' Column 4 uses a combo whose two choices are rebuilt on every entry, so
                        ' switching rows never leaves another item's units in the list.
                        If e.ColumnIndex = 4 Then
                            ' If SalesOrderID is negative, neither branch runs and the combo keeps
                            ' whatever items it last had. The text shown is still set from the
                            ' cell on the next step.
                            If SalesOrderID = 0 Then
                                With ComboBoxEdit4
                                    .Properties.Items.Clear()
                                    ' The choices come from the mainunitcol and innerunitcol
                                    ' values of the grid's current row. For example, with "Box"
                                    ' and "Piece", the list is exactly those two, in that order.
                                    .Properties.Items.Add(DataGridView1.Item("mainunitcol", DataGridView1.CurrentRow.Index).Value)
                                    .Properties.Items.Add(DataGridView1.Item("innerunitcol", DataGridView1.CurrentRow.Index).Value)
                                    .Text = DataGridView1.Item("Salespercol", DataGridView1.CurrentRow.Index).Value
                                End With
                            ElseIf SalesOrderID > 0 Then
                                With ComboBoxEdit4
                                    .Properties.Items.Clear()
                                    .Properties.Items.Add(DataGridView1.Item("mainunitcol", DataGridView1.CurrentRow.Index).Value)
                                    .Properties.Items.Add(DataGridView1.Item("innerunitcol", DataGridView1.CurrentRow.Index).Value)
                                    .Text = DataGridView1.Item("qtyunitcol", DataGridView1.CurrentRow.Index).Value
                                End With
                            End If
                            ' This sets the combo's text from the clicked cell. It comes after the
                            ' branch above, so the cell's value is what the editor shows.
                            ComboBoxEdit4.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                            ' The combo is placed over the cell in the same way as the text
                            ' editors, so it covers column 4 exactly.
                            ComboBoxEdit4.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                            ComboBoxEdit4.Visible = True
                            ComboBoxEdit4.Focus()
                        End If

                        If e.ColumnIndex = 5 Then
                            TextEdit21.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                            TextEdit21.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                            TextEdit21.Visible = True
                            TextEdit21.Focus()
                        End If

                        If e.ColumnIndex = 6 Then
                            TextEdit22.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                            TextEdit22.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                            TextEdit22.Visible = True
                            TextEdit22.Focus()
                        End If

                        ' Column 7 mirrors column 4 with ComboBoxEdit5. For a saved order
                        ' (SalesOrderID > 0), the branch reads priceunitcol instead of qtyunitcol.
                        If e.ColumnIndex = 7 Then
                            ' The same SalesOrderID split applies as for column 4: zero uses
                            ' Salespercol, positive uses priceunitcol, and a negative value leaves
                            ' the list unchanged.
                            If SalesOrderID = 0 Then
                                With ComboBoxEdit5
                                    .Properties.Items.Clear()
                                    .Properties.Items.Add(DataGridView1.Item("mainunitcol", DataGridView1.CurrentRow.Index).Value)
                                    .Properties.Items.Add(DataGridView1.Item("innerunitcol", DataGridView1.CurrentRow.Index).Value)
                                    .Text = DataGridView1.Item("Salespercol", DataGridView1.CurrentRow.Index).Value
                                End With
                            ElseIf SalesOrderID > 0 Then
                                With ComboBoxEdit5
                                    .Properties.Items.Clear()
                                    .Properties.Items.Add(DataGridView1.Item("mainunitcol", DataGridView1.CurrentRow.Index).Value)
                                    .Properties.Items.Add(DataGridView1.Item("innerunitcol", DataGridView1.CurrentRow.Index).Value)
                                    .Text = DataGridView1.Item("priceunitcol", DataGridView1.CurrentRow.Index).Value
                                End With
                            End If
                            ComboBoxEdit5.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                            ComboBoxEdit5.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                            ComboBoxEdit5.Visible = True
                            ComboBoxEdit5.Focus()
                        End If

                        ' Column 8 is the last one with an editor. Columns 0 and above 8 get none,
                        ' so clicks there only move the grid's own selection.
                        If e.ColumnIndex = 8 Then
                            TextEdit23.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                            TextEdit23.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                            TextEdit23.Visible = True
                            TextEdit23.Focus()
                        End If
                    End If

                End If
            End With
        End If
    End Sub

    ''' <summary>
    ''' This runs when a cell becomes current, including by keyboard or by code, and it repeats the
    ''' CellClick logic case for case. Any change to one handler must be made in the other, or
    ''' keyboard and mouse entry will behave differently.
    ''' </summary>
    Private Sub DataGridView1_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEnter
        If Not LoadingExData Then
            With DataGridView1
                If e.RowIndex >= 0 Then
                    ' The same "Single" unit rule as in CellClick applies here, so arrowing into
                    ' column 4 or 7 of such a row opens nothing.
                    If Not (.Item("unittypecol", e.RowIndex).Value = "Single" AndAlso (e.ColumnIndex = 4 Or e.ColumnIndex = 7)) Then
                        If e.ColumnIndex = 1 Then
                            TextEdit18.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                            TextEdit18.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                            TextEdit18.Visible = True
                            TextEdit18.Focus()
                        End If

                        If e.ColumnIndex = 2 Then
                            TextEdit19.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                            TextEdit19.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                            TextEdit19.Visible = True
                            TextEdit19.Focus()
                        End If

                        If e.ColumnIndex = 3 Then
                            TextEdit20.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                            TextEdit20.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                            TextEdit20.Visible = True
                            TextEdit20.Focus()
                        End If

                        If e.ColumnIndex = 4 Then
                            If SalesOrderID = 0 Then
                                With ComboBoxEdit4
                                    .Properties.Items.Clear()
                                    .Properties.Items.Add(DataGridView1.Item("mainunitcol", DataGridView1.CurrentRow.Index).Value)
                                    .Properties.Items.Add(DataGridView1.Item("innerunitcol", DataGridView1.CurrentRow.Index).Value)
                                    .Text = DataGridView1.Item("Salespercol", DataGridView1.CurrentRow.Index).Value
                                End With
                            ElseIf SalesOrderID > 0 Then
                                With ComboBoxEdit4
                                    .Properties.Items.Clear()
                                    .Properties.Items.Add(DataGridView1.Item("mainunitcol", DataGridView1.CurrentRow.Index).Value)
                                    .Properties.Items.Add(DataGridView1.Item("innerunitcol", DataGridView1.CurrentRow.Index).Value)
                                    .Text = DataGridView1.Item("qtyunitcol", DataGridView1.CurrentRow.Index).Value
                                End With
                            End If

                            ' The cell's value again becomes the combo text, after the list is
                            ' rebuilt from the current row's units.
                            ComboBoxEdit4.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                            ComboBoxEdit4.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                            ComboBoxEdit4.Visible = True
                            ComboBoxEdit4.Focus()
                        End If

                        If e.ColumnIndex = 5 Then
                            TextEdit21.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                            TextEdit21.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                            TextEdit21.Visible = True
                            TextEdit21.Focus()
                        End If

                        If e.ColumnIndex = 6 Then
                            TextEdit22.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                            TextEdit22.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                            TextEdit22.Visible = True
                            TextEdit22.Focus()
                        End If

                        If e.ColumnIndex = 7 Then
                            If SalesOrderID = 0 Then
                                With ComboBoxEdit5
                                    .Properties.Items.Clear()
                                    .Properties.Items.Add(DataGridView1.Item("mainunitcol", DataGridView1.CurrentRow.Index).Value)
                                    .Properties.Items.Add(DataGridView1.Item("innerunitcol", DataGridView1.CurrentRow.Index).Value)
                                    .Text = DataGridView1.Item("Salespercol", DataGridView1.CurrentRow.Index).Value
                                End With
                            ElseIf SalesOrderID > 0 Then
                                With ComboBoxEdit5
                                    .Properties.Items.Clear()
                                    .Properties.Items.Add(DataGridView1.Item("mainunitcol", DataGridView1.CurrentRow.Index).Value)
                                    .Properties.Items.Add(DataGridView1.Item("innerunitcol", DataGridView1.CurrentRow.Index).Value)
                                    .Text = DataGridView1.Item("priceunitcol", DataGridView1.CurrentRow.Index).Value
                                End With
                            End If

                            ' ComboBoxEdit5 shows the column 7 cell value, taken after its two
                            ' unit choices are reloaded.
                            ComboBoxEdit5.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                            ComboBoxEdit5.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                            ComboBoxEdit5.Visible = True
                            ComboBoxEdit5.Focus()
                        End If

                        If e.ColumnIndex = 8 Then
                            TextEdit23.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                            TextEdit23.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                            TextEdit23.Visible = True
                            TextEdit23.Focus()
                        End If
                    End If

                End If
            End With
        End If
    End Sub

    ''' <summary>
    ''' This commits the overlay edit for the cell being left. Unlike the entry handlers, it does
    ''' not check LoadingExData, so any editor still visible during a load is written back when its
    ''' cell is left.
    ''' </summary>
    Private Sub DataGridView1_CellLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellLeave
        With DataGridView1
            ' Each column is checked only against its own editor. A column 1 cell therefore never
            ' receives text from the column 2 editor, even if that editor happens to be visible.
            If e.ColumnIndex = 1 Then
                ' Visibility marks an edit in progress. Hiding the editor straight after the copy
                ' makes sure a second leave of the same cell does not write stale text.
                If TextEdit18.Visible Then
                    .Item(e.ColumnIndex, e.RowIndex).Value = TextEdit18.Text
                    TextEdit18.Visible = False
                End If
            End If

            If e.ColumnIndex = 2 Then
                If TextEdit19.Visible Then
                    .Item(e.ColumnIndex, e.RowIndex).Value = TextEdit19.Text
                    TextEdit19.Visible = False
                End If
            End If

            If e.ColumnIndex = 3 Then
                If TextEdit20.Visible Then
                    .Item(e.ColumnIndex, e.RowIndex).Value = TextEdit20.Text
                    TextEdit20.Visible = False
                End If
            End If

            ' The combo's free text is written as typed, so a value that is not one of the two
            ' listed units is still stored in the cell.
            If e.ColumnIndex = 4 Then
                If ComboBoxEdit4.Visible Then
                    .Item(e.ColumnIndex, e.RowIndex).Value = ComboBoxEdit4.Text
                    ComboBoxEdit4.Visible = False
                End If
            End If

            If e.ColumnIndex = 5 Then
                If TextEdit21.Visible Then
                    .Item(e.ColumnIndex, e.RowIndex).Value = TextEdit21.Text
                    TextEdit21.Visible = False
                End If
            End If

            If e.ColumnIndex = 6 Then
                If TextEdit22.Visible Then
                    .Item(e.ColumnIndex, e.RowIndex).Value = TextEdit22.Text
                    TextEdit22.Visible = False
                End If
            End If

            If e.ColumnIndex = 7 Then
                If ComboBoxEdit5.Visible Then
                    .Item(e.ColumnIndex, e.RowIndex).Value = ComboBoxEdit5.Text
                    ComboBoxEdit5.Visible = False
                End If
            End If

            ' The cell receives the editor's Text string. Any number parsing for quantity, price
            ' or amount columns must happen wherever those values are read.
            If e.ColumnIndex = 8 Then
                If TextEdit23.Visible Then
                    .Item(e.ColumnIndex, e.RowIndex).Value = TextEdit23.Text
                    TextEdit23.Visible = False
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Sets column widths and the visibility of freecol for the two grid layouts. It has no
    ''' declared return type and always returns Nothing, so callers can only use it for its side
    ''' effects.
    ''' </summary>
    Private Function LoadSalesGridColsType()
        ' When CSInvUseDealerOpt is off, freecol is hidden and item code and name get the room.
        ' The visible widths add up to 845 (130+230+75+80+75+80+75+100).
        If Not CSInvUseDealerOpt Then
            With DataGridView1
                .Columns.Item("itemcodecol").Width = 130
                .Columns.Item("itemnamecol").Width = 230
                .Columns.Item("qtycol").Width = 75
                .Columns.Item("qtyunitcol").Width = 80
                .Columns.Item("freecol").Visible = False
                .Columns.Item("pricecol").Width = 75
                .Columns.Item("priceunitcol").Width = 80
                .Columns.Item("discol").Width = 75
                .Columns.Item("amountcol").Width = 100
            End With
        Else
            ' The dealer layout takes 30 from item code and 30 from item name to make space for
            ' the 60-wide freecol. The total stays at 845 (100+200+75+80+60+75+80+75+100).
            With DataGridView1
                .Columns.Item("itemcodecol").Width = 100
                .Columns.Item("itemnamecol").Width = 200
                .Columns.Item("qtycol").Width = 75
                .Columns.Item("qtyunitcol").Width = 80
                ' freecol is made visible only here and hidden only in the other branch, so each
                ' call fully decides its visibility.
                .Columns.Item("freecol").Visible = True
                .Columns.Item("freecol").Width = 60
                .Columns.Item("pricecol").Width = 75
                .Columns.Item("priceunitcol").Width = 80
                .Columns.Item("discol").Width = 75
                .Columns.Item("amountcol").Width = 100
            End With
        End If
        ' Nothing is returned on both paths.
        Return Nothing
    End Function

    ''' <summary>
    ''' Opens the item lookup when the item code editor gets focus, which happens whenever CellClick
    ''' or CellEnter calls Focus for column 1. The lookup grid is made visible here and nowhere else
    ''' in this code.
    ''' </summary>
    Private Sub TextEdit18_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit18.GotFocus
        ' The lookup grid is shown before the fill, so it is visible even if the query fails and a
        ' message box appears.
        ItemMasterDataGridView.Visible = True
        ' CSUseItemFilter selects between the plain item code queries and the filtered ones. The
        ' filtered queries take two extra arguments, both passed as "Sales Order".
        If Not CSUseItemFilter Then
            ' Whether the LIKE query runs depends on what has been typed in TextEdit18. The LIKE
            ' pattern is TextEdit18.Text exactly as entered, with no wildcards added here.
            If Trim(TextEdit18.Text) = "" Then
                ' Errors are shown to the user and then swallowed, so focus handling goes on and
                ' the ItemMaster table keeps whatever state the failed fill left.
                Try
                    Me.TAItemMaster.FillByItemCode(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear)
                Catch ex As System.Exception
                    System.Windows.Forms.MessageBox.Show(ex.Message)
                End Try
            Else
                Try
                    Me.TAItemMaster.FillByItemCodeLike(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, TextEdit18.Text)
                Catch ex As System.Exception
                    System.Windows.Forms.MessageBox.Show(ex.Message)
                End Try
            End If
        Else
            ' As in the unfiltered branch, text made only of spaces counts as empty. "   " runs
            ' FillByFItemCode, while "AB" runs FillByFItemCodeLike with "AB".
            If Trim(TextEdit18.Text) = "" Then
                Try
                    ' Company and account year limit every one of the four fills, so the lookup
                    ' never mixes items across companies or years through these calls.
                    Me.TAItemMaster.FillByFItemCode(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, "Sales Order", "Sales Order")
                Catch ex As System.Exception
                    System.Windows.Forms.MessageBox.Show(ex.Message)
                End Try
            Else
                Try
                    ' Untrimmed text is passed to the query, so leading or trailing spaces typed
                    ' around a code are part of the pattern.
                    Me.TAItemMaster.FillByFItemCodeLike(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, TextEdit18.Text, "Sales Order", "Sales Order")
                Catch ex As System.Exception
                    System.Windows.Forms.MessageBox.Show(ex.Message)
                End Try
            End If
        End If
    End Sub

    ''' <summary>
    ''' Refilters the item lookup on every change to the item code editor, including the Text
    ''' assignment made by the grid handlers when it differs from the previous text. A click into
    ''' column 1 can therefore run a query here and another in GotFocus.
    ''' </summary>
    Private Sub TextEdit18_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit18.TextChanged
        ' The four-way choice here matches TextEdit18_GotFocus exactly. If one is changed, the
        ' other must follow, or focusing and typing will show different item lists.
        If Not CSUseItemFilter Then
            If Trim(TextEdit18.Text) = "" Then
                Try
                    Me.TAItemMaster.FillByItemCode(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear)
                Catch ex As System.Exception
                    System.Windows.Forms.MessageBox.Show(ex.Message)
                End Try
            Else
                Try
                    Me.TAItemMaster.FillByItemCodeLike(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, TextEdit18.Text)
                Catch ex As System.Exception
                    System.Windows.Forms.MessageBox.Show(ex.Message)
                End Try
            End If
        Else
            ' Unlike GotFocus, this handler never makes ItemMasterDataGridView visible. Typing
            ' only changes the rows the lookup shows, and it relies on the earlier focus having
            ' shown it.
            If Trim(TextEdit18.Text) = "" Then
                Try
                    Me.TAItemMaster.FillByFItemCode(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, "Sales Order", "Sales Order")
                Catch ex As System.Exception
                    System.Windows.Forms.MessageBox.Show(ex.Message)
                End Try
            Else
                Try
                    Me.TAItemMaster.FillByFItemCodeLike(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, TextEdit18.Text, "Sales Order", "Sales Order")
                Catch ex As System.Exception
                    System.Windows.Forms.MessageBox.Show(ex.Message)
                End Try
            End If
        End If
    End Sub

End Class
