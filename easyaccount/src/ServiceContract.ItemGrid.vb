' Edits a service-contract item grid by floating a separate editor control over whichever cell is
' entered and writing its text back when the cell is left. CellEnter copies the cell value into
' the editor for that column, which is a text box or, for columns 4 and 7, a unit combo, then
' places it over the cell and focuses it. CellLeave copies the editor text back and hides it,
' using the editor's visibility as the sign that an edit is open. Focusing or typing in the code
' and name editors refills the ItemMaster table for MyCompanyID and CurAcYear and shows the
' DGVItemMaster lookup grid. A separate routine sets the column layout depending on
' CSInvUseDealerOpt.
Imports DevExpress.XtraEditors.Controls

Partial Public Class ServiceContract
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs for every cell the grid enters; each column index from 1 to 9 maps to exactly one
    ''' overlay editor, while column 0 and the header row (RowIndex -1) open none.
    ''' </summary>
    Private Sub DataGridView1_CellEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEnter
        ' While DGVLoad is True no editor opens, and because CellLeave only copies back from a
        ' visible editor, moving between cells in that state changes nothing.
        If DGVLoad = True Then Exit Sub
        With DataGridView1
            If e.RowIndex >= 0 Then
                ' Rows whose unit type is "Single" get no unit combo in columns 4 and 7, so those
                ' cells cannot be changed through the overlay; the row's other columns still open
                ' normally.
                If .Item("unittypecol", e.RowIndex).Value = "Single" AndAlso (e.ColumnIndex = 4 Or e.ColumnIndex = 7) Then
                    Exit Sub
                End If
                ' Columns 1, 2, 3, 5, 6, 8 and 9 follow one pattern: load the cell value into the
                ' editor, place it over the cell, show it and give it focus.
                If e.ColumnIndex = 1 Then
                    ' Text is assigned before Focus, so TextEdit18's TextChanged lookup runs
                    ' before its GotFocus lookup, and both issue the same query for the same text.
                    TextEdit18.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    ' The cell rectangle is relative to the grid, so adding the grid's Left and
                    ' Top gives a position in the grid's parent, which lines up only if the editor
                    ' shares that parent; for example, a cell at X=120, Y=44 in a grid at Left=10,
                    ' Top=200 puts the editor at (130, 244), sized like the current cell.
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
                    ' The unit list is rebuilt on each entry from the current row's main and inner
                    ' unit columns, so it offers just those two units for that row; if
                    ' ServiceBillID is negative, neither branch runs and the list from the
                    ' previous entry remains.
                    If ServiceBillID = 0 Then
                        With ComboBoxEdit4
                            .Properties.Items.Clear()
                            .Properties.Items.Add(DataGridView1.Item("mainunitcol", DataGridView1.CurrentRow.Index).Value)
                            .Properties.Items.Add(DataGridView1.Item("innerunitcol", DataGridView1.CurrentRow.Index).Value)
                            .Text = DataGridView1.Item("Salespercol", DataGridView1.CurrentRow.Index).Value
                        End With
                    ElseIf ServiceBillID > 0 Then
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

                If e.ColumnIndex = 7 Then
                    ' Same rebuild as for column 4, applied to the price-unit combo; for a saved
                    ' bill the branch reads priceunitcol instead of qtyunitcol.
                    If ServiceBillID = 0 Then
                        With ComboBoxEdit5
                            .Properties.Items.Clear()
                            .Properties.Items.Add(DataGridView1.Item("mainunitcol", DataGridView1.CurrentRow.Index).Value)
                            .Properties.Items.Add(DataGridView1.Item("innerunitcol", DataGridView1.CurrentRow.Index).Value)
                            .Text = DataGridView1.Item("Salespercol", DataGridView1.CurrentRow.Index).Value
                        End With
                    ElseIf ServiceBillID > 0 Then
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

                If e.ColumnIndex = 8 Then
                    TextEdit23.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit23.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit23.Visible = True
                    TextEdit23.Focus()
                End If
                If e.ColumnIndex = 9 Then
                    ' Column 9 uses TextEdit14, outside the TextEdit18 to TextEdit23 run used by
                    ' the other text columns.
                    TextEdit14.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit14.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit14.Visible = True
                    TextEdit14.Focus()
                End If

            End If
        End With

    End Sub

    ''' <summary>
    ''' Mirrors CellEnter: the editor for the column being left is copied back only if it is
    ''' visible, which separates an edit opened by CellEnter from a cell skipped by DGVLoad or the
    ''' Single-unit rule; since at most one column matches, Exit Sub has the same effect as skipping
    ''' that block.
    ''' </summary>
    Private Sub DataGridView1_CellLeave(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellLeave
        With DataGridView1
            If e.ColumnIndex = 1 Then
                If Not TextEdit18.Visible Then Exit Sub
                ' Hiding the editor right after copying closes the edit, so a second CellLeave for
                ' the same cell writes nothing.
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
                If Not ComboBoxEdit5.Visible Then Exit Sub
                .Item(e.ColumnIndex, e.RowIndex).Value = ComboBoxEdit5.Text
                ComboBoxEdit5.Visible = False
            End If

            If e.ColumnIndex = 8 Then
                If Not TextEdit23.Visible Then Exit Sub
                .Item(e.ColumnIndex, e.RowIndex).Value = TextEdit23.Text
                TextEdit23.Visible = False
            End If
            If e.ColumnIndex = 9 Then
                If Not TextEdit14.Visible Then Exit Sub
                .Item(e.ColumnIndex, e.RowIndex).Value = TextEdit14.Text
                TextEdit14.Visible = False
            End If

        End With
    End Sub
    ''' <summary>
    ''' Declared as a Function with no return type and always returns Nothing, so callers use it
    ''' only for its effect on the column layout.
    ''' </summary>
    Private Function LoadSalesGridColsType()
        ' Dealer mode shows the free-quantity and scheme-discount columns and narrows the rest to
        ' make room: visible widths sum to 845 (100+190+75+60+60+70+60+65+70+95), compared with
        ' 855 (110+220+90+75+80+75+85+120) in the other mode, so the overall grid width stays
        ' nearly the same.
        If CSInvUseDealerOpt Then
            With DataGridView1
                .Columns("itemcodecol").Width = 100
                .Columns("itemnamecol").Width = 190
                .Columns("qtycol").Width = 75
                .Columns("qtyunitcol").Width = 60
                .Columns("freecol").Visible = True
                .Columns("freecol").Width = 60
                .Columns("pricecol").Width = 70
                .Columns("priceunitcol").Width = 60
                .Columns("discol").Width = 65
                .Columns("schemediscol").Visible = True
                .Columns("schemediscol").Width = 70
                .Columns("amountcol").Width = 95
            End With
        Else
            With DataGridView1
                .Columns("itemcodecol").Width = 110
                .Columns("itemnamecol").Width = 220
                .Columns("qtycol").Width = 90
                .Columns("qtyunitcol").Width = 75
                ' A hidden column keeps its last width, which is why dealer mode sets the width
                ' again each time it shows the column.
                .Columns("freecol").Visible = False
                .Columns("pricecol").Width = 80
                .Columns("priceunitcol").Width = 75
                .Columns("discol").Width = 85
                .Columns("schemediscol").Visible = False
                .Columns("amountcol").Width = 120
            End With
        End If
        Return Nothing
    End Function

    ''' <summary>
    ''' Opening the item-code editor shows the lookup grid and refills ItemMaster for the current
    ''' company and accounting year; blank or whitespace-only text loads every code, and any other
    ''' text runs the LIKE query on what was typed.
    ''' </summary>
    Private Sub TextEdit18_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit18.GotFocus
        DGVItemMaster.Visible = True
        ' With the item filter on, the same two queries also take ComboBoxEdit11's text and the
        ' fixed value "Service", so only items matching that selection are listed.
        If Not CSUseItemFilter Then
            If Trim(TextEdit18.Text) = "" Then
                Try
                    Me.TAItemMaster.FillByItemCode(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear)
                Catch ex As Exception
                    ' Query errors are shown in a message box and not rethrown, so the editor
                    ' stays open and the user can keep typing.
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
                    Me.TAItemMaster.FillByFItemCode(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, ComboBoxEdit11.Text, "Service")
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            Else
                Try
                    Me.TAItemMaster.FillByFItemCodeLike(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, TextEdit18.Text, ComboBoxEdit11.Text, "Service")
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same logic as GotFocus, run again on every text change so the lookup narrows while the code
    ''' is typed; this includes the change made when CellEnter loads the cell value.
    ''' </summary>
    Private Sub TextEdit18_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit18.TextChanged
        DGVItemMaster.Visible = True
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
                    Me.TAItemMaster.FillByFItemCode(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, ComboBoxEdit11.Text, "Service")
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            Else
                Try
                    Me.TAItemMaster.FillByFItemCodeLike(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, TextEdit18.Text, ComboBoxEdit11.Text, "Service")
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            End If
        End If
    End Sub

    ''' <summary>
    ''' Name lookup: when the row already has an item code, the queries also take that code, so only
    ''' names for it are listed; when the code is blank, the search runs over names alone.
    ''' </summary>
    Private Sub TextEdit19_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit19.GotFocus

        DGVItemMaster.Visible = True
        With DataGridView1
            If Not CSUseItemFilter Then
                ' Trim makes a whitespace-only code count as blank, which selects the name-only
                ' queries.
                If Trim(.Item("itemcodecol", .CurrentRow.Index).Value) = "" Then
                    If Trim(TextEdit19.Text) = "" Then
                        Try
                            Me.TAItemMaster.FillByItemName(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear)
                        Catch ex As Exception
                            MessageBox.Show(ex.Message)
                        End Try
                    Else
                        Try
                            Me.TAItemMaster.FillByItemNameLike(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, TextEdit19.Text)
                        Catch ex As Exception
                            MessageBox.Show(ex.Message)
                        End Try
                    End If
                Else
                    If Trim(TextEdit19.Text) = "" Then
                        Try
                            ' This query takes the item code before CurAcYear, while the filtered
                            ' variants below take the year first, so argument order differs
                            ' between the two families.
                            Me.TAItemMaster.FillByItemCodeName(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, .Item("Itemcodecol", .CurrentRow.Index).Value, CurAcYear)
                        Catch ex As Exception
                            MessageBox.Show(ex.Message)
                        End Try
                    Else
                        Try
                            Me.TAItemMaster.FillByItemCodeNameLike(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, .Item("itemcodecol", .CurrentRow.Index).Value, CurAcYear, TextEdit19.Text)
                        Catch ex As Exception
                            MessageBox.Show(ex.Message)
                        End Try
                    End If
                End If
            Else
                ' Filtered mode repeats the same four cases, each also passing ComboBoxEdit11's
                ' text and "Service".
                If Trim(.Item("itemcodecol", .CurrentRow.Index).Value) = "" Then
                    If Trim(TextEdit19.Text) = "" Then
                        Try
                            Me.TAItemMaster.FillByFItemName(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, ComboBoxEdit11.Text, "Service")
                        Catch ex As Exception
                            MessageBox.Show(ex.Message)
                        End Try
                    Else
                        Try
                            Me.TAItemMaster.FillByFItemNameLike(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, TextEdit19.Text, ComboBoxEdit11.Text, "Service")
                        Catch ex As Exception
                            MessageBox.Show(ex.Message)
                        End Try
                    End If
                Else
                    If Trim(TextEdit19.Text) = "" Then
                        Try
                            Me.TAItemMaster.FillByFItemCodeItemName(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, .Item("Itemcodecol", .CurrentRow.Index).Value, ComboBoxEdit11.Text, "Service")
                        Catch ex As Exception
                            MessageBox.Show(ex.Message)
                        End Try
                    Else
                        Try
                            Me.TAItemMaster.FillByFItemCodeItemNameLike(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, .Item("Itemcodecol", .CurrentRow.Index).Value, TextEdit19.Text, ComboBoxEdit11.Text, "Service")
                        Catch ex As Exception
                            MessageBox.Show(ex.Message)
                        End Try
                    End If
                End If
            End If
        End With
    End Sub


End Class
