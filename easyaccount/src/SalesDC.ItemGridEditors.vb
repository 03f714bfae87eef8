' Edits the first eight data columns of DataGridView1 through separate editor controls laid over
' the active cell, not in the grid itself. Entering a cell in columns 1 to 8 copies its value into
' the matching TextEdit or ComboBoxEdit, sizes that control to the cell and focuses it. Leaving
' the cell copies the control's text back and hides the control again. The editor's Visible flag
' is the only state linking the two handlers, and it marks that an edit is open. The item-code
' editor for column 1 also refills a lookup grid from the database on focus and on each text
' change, and the column layout changes with the dealer option.
Partial Public Class SalesDC
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns at once while DGVLoad is True, so no editor is shown or focused during that time.
    ''' Any column outside 1 to 8 falls through every test below and opens nothing.
    ''' </summary>
    Private Sub DataGridView1_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEnter
        If DGVLoad Then
            Exit Sub
        End If
        With DataGridView1
            If e.RowIndex >= 0 Then
                ' Rows whose unittypecol holds "Single" stop here for column 9 and above; columns
                ' 1 to 8 still reach their editors below.
                If .Item("unittypecol", e.RowIndex).Value = "Single" Then
                    If e.ColumnIndex >= 9 Then
                        Exit Sub
                    End If
                End If

                ' Each editor is placed from the cell's display rectangle, which is relative to
                ' the grid, plus the grid's Left and Top, which moves it into the coordinates of
                ' the grid's container. For a cell at X=120, Y=44 in a grid at Left=10, Top=80,
                ' the editor lands at (130, 124) and takes the current cell's width and height. If
                ' the cell is not displayed, the rectangle is empty and the editor sits at the
                ' grid's corner.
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
                    ' The unit list for column 4 offers the row's mainunitcol and innerunitcol
                    ' values. A new document (SalesDCID = 0) defaults the text to Salespercol, and
                    ' an existing one (SalesDCID > 0) defaults it to qtyunitcol. A negative
                    ' SalesDCID matches neither branch and keeps the list and text from the
                    ' combo's previous use. These values are read from CurrentRow, not from
                    ' e.RowIndex.
                    If SalesDCID = 0 Then
                        With ComboBoxEdit4
                            ' Clearing first stops units from a previously edited row from piling
                            ' up in the list.
                            .Properties.Items.Clear()
                            .Properties.Items.Add(DataGridView1.Item("mainunitcol", DataGridView1.CurrentRow.Index).Value)
                            .Properties.Items.Add(DataGridView1.Item("innerunitcol", DataGridView1.CurrentRow.Index).Value)
                            .Text = DataGridView1.Item("Salespercol", DataGridView1.CurrentRow.Index).Value
                        End With
                    ElseIf SalesDCID > 0 Then
                        With ComboBoxEdit4
                            .Properties.Items.Clear()
                            .Properties.Items.Add(DataGridView1.Item("mainunitcol", DataGridView1.CurrentRow.Index).Value)
                            .Properties.Items.Add(DataGridView1.Item("innerunitcol", DataGridView1.CurrentRow.Index).Value)
                            .Text = DataGridView1.Item("qtyunitcol", DataGridView1.CurrentRow.Index).Value
                        End With
                    End If
                    ' The cell's own value is applied last, so it replaces the unit set just above
                    ' whenever the cell already holds a unit.
                    If Convert.ToString(.Item(e.ColumnIndex, e.RowIndex).Value) <> "" Then
                        ComboBoxEdit4.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    End If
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
                ' Column 7 repeats the column 4 pattern with ComboBoxEdit7, but an existing
                ' document defaults to priceunitcol instead of qtyunitcol. The same override by
                ' the cell's own value follows.
                If e.ColumnIndex = 7 Then
                    If SalesDCID = 0 Then
                        With ComboBoxEdit7
                            .Properties.Items.Clear()
                            .Properties.Items.Add(DataGridView1.Item("mainunitcol", DataGridView1.CurrentRow.Index).Value)
                            .Properties.Items.Add(DataGridView1.Item("innerunitcol", DataGridView1.CurrentRow.Index).Value)
                            .Text = DataGridView1.Item("Salespercol", DataGridView1.CurrentRow.Index).Value
                        End With
                    ElseIf SalesDCID > 0 Then
                        With ComboBoxEdit7
                            .Properties.Items.Clear()
                            .Properties.Items.Add(DataGridView1.Item("mainunitcol", DataGridView1.CurrentRow.Index).Value)
                            .Properties.Items.Add(DataGridView1.Item("innerunitcol", DataGridView1.CurrentRow.Index).Value)
                            .Text = DataGridView1.Item("priceunitcol", DataGridView1.CurrentRow.Index).Value
                        End With
                    End If
                    If Convert.ToString(.Item(e.ColumnIndex, e.RowIndex).Value) <> "" Then
                        ComboBoxEdit7.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    End If
                    ComboBoxEdit7.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    ComboBoxEdit7.Visible = True
                    ComboBoxEdit7.Focus()
                End If
                If e.ColumnIndex = 8 Then
                    TextEdit23.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit23.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit23.Visible = True
                    TextEdit23.Focus()
                End If

            End If
        End With
    End Sub
    ''' <summary>
    ''' Commits the open editor back to the cell being left. A hidden editor means CellEnter did not
    ''' open it, for example while DGVLoad was set, so the cell is left untouched. The value written
    ''' is the editor's Text, a String, whatever the column's type, and a blank editor writes an
    ''' empty string.
    ''' </summary>
    Private Sub DataGridView1_CellLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellLeave
        With DataGridView1
            If e.ColumnIndex = 1 Then
                ' Each branch exits the whole handler when its editor is hidden. Only one branch
                ' can match a given column, so nothing that follows is skipped by this.
                If TextEdit18.Visible = False Then
                    Exit Sub
                End If
                .Item(e.ColumnIndex, e.RowIndex).Value = TextEdit18.Text
                TextEdit18.Visible = False
            End If
            If e.ColumnIndex = 2 Then
                If TextEdit19.Visible = False Then
                    Exit Sub
                End If
                .Item(e.ColumnIndex, e.RowIndex).Value = TextEdit19.Text
                TextEdit19.Visible = False
            End If
            If e.ColumnIndex = 3 Then
                If TextEdit20.Visible = False Then
                    Exit Sub
                End If
                .Item(e.ColumnIndex, e.RowIndex).Value = TextEdit20.Text
                TextEdit20.Visible = False
            End If
            If e.ColumnIndex = 4 Then
                If ComboBoxEdit4.Visible = False Then
                    Exit Sub
                End If
                .Item(e.ColumnIndex, e.RowIndex).Value = ComboBoxEdit4.Text
                ComboBoxEdit4.Visible = False
            End If
            If e.ColumnIndex = 5 Then
                If TextEdit21.Visible = False Then
                    Exit Sub
                End If
                .Item(e.ColumnIndex, e.RowIndex).Value = TextEdit21.Text
                TextEdit21.Visible = False
            End If
            If e.ColumnIndex = 6 Then
                If TextEdit22.Visible = False Then
                    Exit Sub
                End If
                .Item(e.ColumnIndex, e.RowIndex).Value = TextEdit22.Text
                TextEdit22.Visible = False
            End If
            If e.ColumnIndex = 7 Then
                If ComboBoxEdit7.Visible = False Then
                    Exit Sub
                End If
                .Item(e.ColumnIndex, e.RowIndex).Value = ComboBoxEdit7.Text
                ComboBoxEdit7.Visible = False
            End If
            If e.ColumnIndex = 8 Then
                If TextEdit23.Visible = False Then
                    Exit Sub
                End If
                .Item(e.ColumnIndex, e.RowIndex).Value = TextEdit23.Text
                TextEdit23.Visible = False
            End If
        End With
    End Sub

    ''' <summary>
    ''' Sets column widths for the two layouts. With the dealer option, the free column is shown at
    ''' 70 and the item name narrows from 220 to 150, so both layouts total 710 across these columns
    ''' (100+150+80+80+70+80+80+70 against 100+220+80+80+80+80+70). The function always returns
    ''' Nothing, so callers get no result from it.
    ''' </summary>
    Private Function LoadSalesGridColsType()
        If CSInvUseDealerOpt = True Then
            With DataGridView1
                .Columns("itemcodecol").Width = 100
                .Columns("itemnamecol").Width = 150
                .Columns("qtycol").Width = 80
                .Columns("qtyunitcol").Width = 80
                .Columns("freecol").Visible = True
                .Columns("freecol").Width = 70
                .Columns("pricecol").Width = 80
                .Columns("priceunitcol").Width = 80
                .Columns("discol").Width = 70
            End With
        Else
            With DataGridView1
                .Columns("itemcodecol").Width = 100
                .Columns("itemnamecol").Width = 220
                .Columns("qtycol").Width = 80
                .Columns("qtyunitcol").Width = 80
                .Columns("freecol").Visible = False
                .Columns("pricecol").Width = 80
                .Columns("priceunitcol").Width = 80
                .Columns("discol").Width = 70
            End With
        End If
        Return Nothing
    End Function
    ''' <summary>
    ''' Refills the lookup source for the column 1 editor when it gains focus. In "Direct DC" mode,
    ''' DGVItemMaster is shown and ItemMaster is filled for MyCompanyID and CurAcYear; the filtered
    ''' queries with "Sales DC" are used when CSUseItemFilter is True. In "PO DC" mode,
    ''' DGVSalesItems is shown and SalesOrderSelDetail is filled instead. Any other ComboBoxEdit6
    ''' text does nothing.
    ''' </summary>
    Private Sub TextEdit18_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles TextEdit18.GotFocus
        If ComboBoxEdit6.Text = "Direct DC" Then
            DGVItemMaster.Visible = True
            If CSUseItemFilter = False Then
                ' Only the blank test trims. Text made only of spaces loads the full list, while
                ' any other text goes to the Like query untrimmed, with its leading and trailing
                ' spaces included.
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
                        Me.TAItemMaster.FillByFItemCode(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, "Sales DC", "Sales DC")
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try
                Else
                    Try
                        Me.TAItemMaster.FillByFItemCodeLike(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, TextEdit18.Text, "Sales DC", "Sales DC")
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try
                End If
            End If
        ElseIf ComboBoxEdit6.Text = "PO DC" Then
            ' PO DC lookups are scoped to CustomerID, so the results follow whichever customer is
            ' current when the editor gains focus.
            DGVSalesItems.Visible = True
            If Trim(TextEdit18.Text) = "" Then
                Try
                    Me.TASalesOrderSelDetail.FillByItemCode(Me.EasyaccountDataSet1.SalesOrderSelDetail, MyCompanyID, CurAcYear, CustomerID)
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            Else
                Try
                    Me.TASalesOrderSelDetail.FillByItemCodeLike(Me.EasyaccountDataSet1.SalesOrderSelDetail, MyCompanyID, CurAcYear, CustomerID, TextEdit18.Text)
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            End If
        End If
    End Sub
    ''' <summary>
    ''' Runs the same refill as GotFocus on every change, so the lookup narrows with each keystroke.
    ''' CellEnter sets Text before calling Focus, so entering column 1 with a value different from
    ''' the editor's current text can run the query twice, once here and once on focus. Any change
    ''' to the lookup logic must be made in both handlers to keep them in step.
    ''' </summary>
    Private Sub TextEdit18_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit18.TextChanged
        If ComboBoxEdit6.Text = "Direct DC" Then
            DGVItemMaster.Visible = True
            If CSUseItemFilter = False Then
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
                        Me.TAItemMaster.FillByFItemCode(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, "Sales DC", "Sales DC")
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try
                Else
                    Try
                        Me.TAItemMaster.FillByFItemCodeLike(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, TextEdit18.Text, "Sales DC", "Sales DC")
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try
                End If
            End If
        ElseIf ComboBoxEdit6.Text = "PO DC" Then
            DGVSalesItems.Visible = True
            If Trim(TextEdit18.Text) = "" Then
                Try
                    Me.TASalesOrderSelDetail.FillByItemCode(Me.EasyaccountDataSet1.SalesOrderSelDetail, MyCompanyID, CurAcYear, CustomerID)
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            Else
                Try
                    Me.TASalesOrderSelDetail.FillByItemCodeLike(Me.EasyaccountDataSet1.SalesOrderSelDetail, MyCompanyID, CurAcYear, CustomerID, TextEdit18.Text)
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            End If
        End If
    End Sub
End Class
