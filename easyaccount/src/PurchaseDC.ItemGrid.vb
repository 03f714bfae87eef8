' Runs an overlay editing scheme for the purchase DC item grid: when a cell in columns 1 to 7 is
' clicked or entered, a matching editor is loaded with the cell value, laid over the cell and
' focused. Columns 4 and 7 use ComboBoxEdit4 and ComboBoxEdit7, and the other columns use
' TextEdit18 to TextEdit22. When the cell is left, the editor's text is copied back into the cell
' and the editor is hidden, so each editor's visibility is the shared state that marks an open
' edit. Focusing or typing in the column 1 editor refills an item lookup grid from the database,
' choosing the query by the DC mode in ComboBoxEdit6 and by the item filter setting. A separate
' routine sets column widths and the free column's visibility from the dealer option.
Partial Public Class PurchaseDC
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Opens the overlay editor for the clicked cell, and mirrors CellEnter line for line, so a
    ''' change to one must be repeated in the other. CellEnter covers moving into a cell by keyboard
    ''' or by clicking, and CellClick also covers clicking the cell that is already current, where
    ''' CellEnter does not fire.
    ''' </summary>
    Private Sub DataGridView1_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        ' DGVLoad suppresses the editors while the grid is being filled in code, so moving the
        ' current cell from code does not pop up editors or run lookups.
        If DGVLoad Then Exit Sub
        With DataGridView1
            ' A negative row index means a header cell was clicked, which has no row to edit;
            ' looking up a named column with it would fail.
            If Not e.RowIndex < 0 Then
                ' Rows whose unit type is Single get no editor in column 4, so that cell keeps its
                ' value. Column 7 is not skipped and still offers the combo on such rows.
                If .Item("unittypecol", e.RowIndex).Value = "Single" Then
                    If e.ColumnIndex = 4 Then Exit Sub
                End If
                If e.ColumnIndex = 1 Then
                    ' Assigning the text fires TextEdit18's TextChanged handler when the value
                    ' differs, so the item lookup can be refilled for this cell's code before the
                    ' editor gets focus.
                    TextEdit18.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    ' GetCellDisplayRectangle is relative to the grid's client area, so the grid's
                    ' Left and Top are added to place the editor in the grid's container. For
                    ' example, a cell at (120, 44) in a grid at (10, 80) puts the editor at (130,
                    ' 124). This lines up only when the editor sits in the same container as the
                    ' grid.
                    TextEdit18.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit18.Visible = True
                    ' Focusing raises GotFocus, which runs the lookup query again and shows the
                    ' lookup grid.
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
                    ' The unit list is the row's main unit and inner unit. A PurDCID of 0 seeds
                    ' the text from purpercol, and a positive PurDCID seeds it from qtyunitcol. A
                    ' negative PurDCID refreshes nothing, so the list keeps the units added on an
                    ' earlier visit.
                    If PurDCID = 0 Then
                        With ComboBoxEdit4
                            .Properties.Items.Clear()
                            ' Units are read from CurrentRow, not from e.RowIndex, so they follow
                            ' whichever row the grid treats as current.
                            .Properties.Items.Add(DataGridView1.Item("mainunitcol", DataGridView1.CurrentRow.Index).Value)
                            .Properties.Items.Add(DataGridView1.Item("innerunitcol", DataGridView1.CurrentRow.Index).Value)
                            .Text = DataGridView1.Item("purpercol", DataGridView1.CurrentRow.Index).Value
                        End With
                    ElseIf PurDCID > 0 Then
                        With ComboBoxEdit4
                            .Properties.Items.Clear()
                            .Properties.Items.Add(DataGridView1.Item("mainunitcol", DataGridView1.CurrentRow.Index).Value)
                            .Properties.Items.Add(DataGridView1.Item("innerunitcol", DataGridView1.CurrentRow.Index).Value)
                            .Text = DataGridView1.Item("qtyunitcol", DataGridView1.CurrentRow.Index).Value
                        End With
                    End If
                    ' Whatever text the branch above set, the combo ends up showing the clicked
                    ' cell's own value, and CellLeave later copies that text back.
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
                    ' This follows the same pattern as column 4, but a positive PurDCID seeds the
                    ' text from priceunitcol instead of qtyunitcol.
                    If PurDCID = 0 Then
                        With ComboBoxEdit7
                            .Properties.Items.Clear()
                            .Properties.Items.Add(DataGridView1.Item("mainunitcol", DataGridView1.CurrentRow.Index).Value)
                            .Properties.Items.Add(DataGridView1.Item("innerunitcol", DataGridView1.CurrentRow.Index).Value)
                            .Text = DataGridView1.Item("purpercol", DataGridView1.CurrentRow.Index).Value
                        End With
                    ElseIf PurDCID > 0 Then
                        With ComboBoxEdit7
                            .Properties.Items.Clear()
                            .Properties.Items.Add(DataGridView1.Item("mainunitcol", DataGridView1.CurrentRow.Index).Value)
                            .Properties.Items.Add(DataGridView1.Item("innerunitcol", DataGridView1.CurrentRow.Index).Value)
                            .Text = DataGridView1.Item("priceunitcol", DataGridView1.CurrentRow.Index).Value
                        End With
                    End If
                    ComboBoxEdit7.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    ComboBoxEdit7.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    ComboBoxEdit7.Visible = True
                    ComboBoxEdit7.Focus()
                End If
            End If
        End With
    End Sub


    ''' <summary>
    ''' Same logic as CellClick; see there for the guards and the placement. A click into a new cell
    ''' fires both handlers, so the editor is filled and placed twice with the same values, and the
    ''' column 1 lookup may run more than once.
    ''' </summary>
    Private Sub DataGridView1_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEnter
        If DGVLoad Then Exit Sub
        With DataGridView1
            If Not e.RowIndex < 0 Then
                If .Item("unittypecol", e.RowIndex).Value = "Single" Then
                    If e.ColumnIndex = 4 Then Exit Sub
                End If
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
                ' The unit list is rebuilt on every entry, so it always holds the units of the row
                ' that is now current.
                If e.ColumnIndex = 4 Then
                    If PurDCID = 0 Then
                        With ComboBoxEdit4
                            .Properties.Items.Clear()
                            .Properties.Items.Add(DataGridView1.Item("mainunitcol", DataGridView1.CurrentRow.Index).Value)
                            .Properties.Items.Add(DataGridView1.Item("innerunitcol", DataGridView1.CurrentRow.Index).Value)
                            .Text = DataGridView1.Item("purpercol", DataGridView1.CurrentRow.Index).Value
                        End With
                    ElseIf PurDCID > 0 Then
                        With ComboBoxEdit4
                            .Properties.Items.Clear()
                            .Properties.Items.Add(DataGridView1.Item("mainunitcol", DataGridView1.CurrentRow.Index).Value)
                            .Properties.Items.Add(DataGridView1.Item("innerunitcol", DataGridView1.CurrentRow.Index).Value)
                            .Text = DataGridView1.Item("qtyunitcol", DataGridView1.CurrentRow.Index).Value
                        End With
                    End If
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
                ' The price unit combo is rebuilt the same way on every entry into column 7.
                If e.ColumnIndex = 7 Then
                    If PurDCID = 0 Then
                        With ComboBoxEdit7
                            .Properties.Items.Clear()
                            .Properties.Items.Add(DataGridView1.Item("mainunitcol", DataGridView1.CurrentRow.Index).Value)
                            .Properties.Items.Add(DataGridView1.Item("innerunitcol", DataGridView1.CurrentRow.Index).Value)
                            .Text = DataGridView1.Item("purpercol", DataGridView1.CurrentRow.Index).Value
                        End With
                    ElseIf PurDCID > 0 Then
                        With ComboBoxEdit7
                            .Properties.Items.Clear()
                            .Properties.Items.Add(DataGridView1.Item("mainunitcol", DataGridView1.CurrentRow.Index).Value)
                            .Properties.Items.Add(DataGridView1.Item("innerunitcol", DataGridView1.CurrentRow.Index).Value)
                            .Text = DataGridView1.Item("priceunitcol", DataGridView1.CurrentRow.Index).Value
                        End With
                    End If
                    ComboBoxEdit7.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    ComboBoxEdit7.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    ComboBoxEdit7.Visible = True
                    ComboBoxEdit7.Focus()
                End If
            End If
        End With
    End Sub
    ''' <summary>
    ''' Commits an open overlay editor back into the cell being left. There is no DGVLoad or row
    ''' guard here, so the handler relies only on editor visibility, which only the click and enter
    ''' handlers set to true.
    ''' </summary>
    Private Sub DataGridView1_CellLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellLeave
        With DataGridView1
            If e.ColumnIndex = 1 Then
                ' Exit Sub is enough because only one column test can match. A hidden editor means
                ' nothing was opened for this cell (for example column 4 on a Single row), so the
                ' cell keeps its value and takes no stale text.
                If Not TextEdit18.Visible Then Exit Sub
                ' The editor's text string is written as is, with no conversion or validation at
                ' this point.
                .Item(e.ColumnIndex, e.RowIndex).Value = TextEdit18.Text
                TextEdit18.Visible = False
            End If
            If e.ColumnIndex = 2 Then
                If Not TextEdit19.Visible Then Exit Sub
                .Item(e.ColumnIndex, e.RowIndex).Value = TextEdit19.Text
                TextEdit19.Visible = False
            End If
            If e.ColumnIndex = 3 Then
                If Not TextEdit20.Visible Then Exit Sub
                .Item(e.ColumnIndex, e.RowIndex).Value = TextEdit20.Text
                TextEdit20.Visible = False
            End If
            If e.ColumnIndex = 4 Then
                If Not ComboBoxEdit4.Visible Then Exit Sub
                ' For the unit columns the combo's text is stored, not a selected index.
                .Item(e.ColumnIndex, e.RowIndex).Value = ComboBoxEdit4.Text
                ComboBoxEdit4.Visible = False
            End If
            If e.ColumnIndex = 5 Then
                If Not TextEdit21.Visible Then Exit Sub
                .Item(e.ColumnIndex, e.RowIndex).Value = TextEdit21.Text
                TextEdit21.Visible = False
            End If
            If e.ColumnIndex = 6 Then
                If Not TextEdit22.Visible Then Exit Sub
                .Item(e.ColumnIndex, e.RowIndex).Value = TextEdit22.Text
                TextEdit22.Visible = False
            End If
            If e.ColumnIndex = 7 Then
                If Not ComboBoxEdit7.Visible Then Exit Sub
                .Item(e.ColumnIndex, e.RowIndex).Value = ComboBoxEdit7.Text
                ComboBoxEdit7.Visible = False
            End If
        End With
    End Sub

    ''' <summary>
    ''' Sets the column layout from CSInvUseDealerOpt. With the option on, freecol is shown at 105
    ''' and code, name, quantity and unit narrow to a total of 586, which gives 691 pixels in all.
    ''' With the option off, freecol is hidden and those four columns total 725. The function always
    ''' returns Nothing, so callers use it only for its effect on the grid.
    ''' </summary>
    Private Function LoadPurGridColsType()
        If CSInvUseDealerOpt = True Then
            With DataGridView1
                ' Columns are looked up by name, so each of these names must exist in the grid or
                ' the lookup throws.
                .Columns.Item("itemcodecol").Width = 150
                .Columns.Item("itemnamecol").Width = 250
                .Columns.Item("qtycol").Width = 88
                .Columns.Item("qtyunitcol").Width = 98
                .Columns.Item("freecol").Visible = True
                .Columns.Item("freecol").Width = 105
            End With
        Else
            With DataGridView1
                .Columns.Item("itemcodecol").Width = 225
                .Columns.Item("itemnamecol").Width = 300
                .Columns.Item("qtycol").Width = 100
                .Columns.Item("qtyunitcol").Width = 100
                .Columns.Item("freecol").Visible = False
            End With
        End If
        Return Nothing
    End Function

    ''' <summary>
    ''' Fills the item lookup when the code editor gains focus, with the same logic as TextChanged,
    ''' so both must change together. Only the two mode texts tested in ComboBoxEdit6 do anything;
    ''' any other text leaves both lookup grids untouched.
    ''' </summary>
    Private Sub TextEdit18_GotFocus(sender As Object, e As System.EventArgs) Handles TextEdit18.GotFocus
        ' Direct DC mode shows the item master lookup, filtered by MyCompanyID and CurAcYear.
        If ComboBoxEdit6.Text = "Direct DC" Then
            DGVItemMaster.Visible = True
            ' With CSUseItemFilter off, the plain item code queries run. With it on, the FItemCode
            ' queries run and also receive "Purchase DC" twice.
            If Not CSUseItemFilter Then
                ' Blank or whitespace-only text loads the full list. Otherwise the untrimmed text
                ' goes to the Like query, so any leading spaces become part of the search.
                If Trim(TextEdit18.Text) = "" Then
                    Try
                        Me.TAItemMaster.FillByItemCode(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear)
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try
                Else
                    Try
                        Me.TAItemMaster.FillByItemCodeLike(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, TextEdit18.Text)
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try
                End If
            Else
                If Trim(TextEdit18.Text) = "" Then
                    Try
                        Me.TAItemMaster.FillByFItemCode(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, "Purchase DC", "Purchase DC")
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try
                Else
                    Try
                        Me.TAItemMaster.FillByFItemCodeLike(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, TextEdit18.Text, "Purchase DC", "Purchase DC")
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try
                End If
            End If
        ElseIf ComboBoxEdit6.Text = "DC for POs" Then
            DGVPOItems.Visible = True
            If Trim(TextEdit18.Text) = "" Then
                Try
                    ' The parameter order differs between the two PO queries: FillItemCode takes
                    ' the supplier before the year, and FillByItemCodeLike puts the search text
                    ' between the supplier and the year.
                    Me.TAPurOrderSelDetail.FillItemCode(Me.EasyaccountDataSet1.PurOrderSelDetail, MyCompanyID, SupplierID, CurAcYear)
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            Else
                Try
                    Me.TAPurOrderSelDetail.FillByItemCodeLike(Me.EasyaccountDataSet1.PurOrderSelDetail, MyCompanyID, SupplierID, TextEdit18.Text, CurAcYear)
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            End If
        End If
    End Sub

    ''' <summary>
    ''' Re-runs the lookup on every text change, so each keystroke issues one database query. The
    ''' handler also fires when CellClick or CellEnter load a different value into the editor.
    ''' </summary>
    Private Sub TextEdit18_TextChanged(sender As Object, e As System.EventArgs) Handles TextEdit18.TextChanged
        If ComboBoxEdit6.Text = "Direct DC" Then
            DGVItemMaster.Visible = True
            ' The filter choice follows the same rules as in GotFocus, with "Purchase DC" passed
            ' twice to the filtered queries.
            If Not CSUseItemFilter Then
                If Trim(TextEdit18.Text) = "" Then
                    Try
                        Me.TAItemMaster.FillByItemCode(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear)
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try
                Else
                    Try
                        Me.TAItemMaster.FillByItemCodeLike(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, TextEdit18.Text)
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try
                End If
            Else
                If Trim(TextEdit18.Text) = "" Then
                    Try
                        Me.TAItemMaster.FillByFItemCode(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, "Purchase DC", "Purchase DC")
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try
                Else
                    Try
                        Me.TAItemMaster.FillByFItemCodeLike(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, TextEdit18.Text, "Purchase DC", "Purchase DC")
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try
                End If
            End If
        ElseIf ComboBoxEdit6.Text = "DC for POs" Then
            ' The PO lookup is shown even when the query below fails.
            DGVPOItems.Visible = True
            If Trim(TextEdit18.Text) = "" Then
                Try
                    Me.TAPurOrderSelDetail.FillItemCode(Me.EasyaccountDataSet1.PurOrderSelDetail, MyCompanyID, SupplierID, CurAcYear)
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            Else
                Try
                    Me.TAPurOrderSelDetail.FillByItemCodeLike(Me.EasyaccountDataSet1.PurOrderSelDetail, MyCompanyID, SupplierID, TextEdit18.Text, CurAcYear)
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            End If
        End If
    End Sub
End Class
