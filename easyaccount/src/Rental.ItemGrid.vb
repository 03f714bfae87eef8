' Overlays a separate editor control on each editable cell of the rental item grid, and feeds the
' item-code editor from item or sales-order lookups. Entering a cell in columns 1 to 9 copies the
' cell value into that column's editor, moves the editor over the cell and focuses it. Leaving the
' cell writes the editor text back into the same cell and hides the editor, so each editor's
' Visible flag marks whether an edit is open. Columns 4 and 7 use drop-downs whose choices come
' from the row's main and inner unit columns. The column layout switches on the dealer option, and
' typing in the item-code editor reloads a lookup grid that depends on the bill type.
Partial Public Class Rental
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Maps each column index to its own editor: 1, 2, 3, 5, 6, 8 and 9 get text editors, and 4 and
    ''' 7 get the unit drop-downs; other columns open nothing.
    ''' </summary>
    Private Sub DataGridView1_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEnter

        ' While the DGVLoad flag is set, entering cells opens no editors, so filling the grid from
        ' code does not pop editors over it.
        If DGVLoad = True Then Exit Sub

        With DataGridView1
            ' A RowIndex of -1 is the column header row, which has no cell value to edit.
            If e.RowIndex >= 0 Then
                ' Rows whose unit type is "Single" open no unit editor in column 4 or 7, so their
                ' unit cells stay as loaded.
                If .Item("unittypecol", e.RowIndex).Value = "Single" AndAlso (e.ColumnIndex = 4 Or e.ColumnIndex = 7) Then
                    Exit Sub
                End If

                If e.ColumnIndex = 1 Then
                    ' Assigning Text raises TextEdit18.TextChanged when the value differs, and the
                    ' Focus call below raises GotFocus, so entering this column can run the item
                    ' lookup twice.
                    Me.TextEdit18.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    ' The cell rectangle is relative to the grid's client area, so adding the
                    ' grid's Left and Top converts it to the coordinates of the grid's container;
                    ' for example, a cell at (30, 44) in a grid placed at (12, 100) puts the
                    ' editor at (42, 144). The editor lines up only if it sits in the same
                    ' container as the grid.
                    Me.TextEdit18.SetBounds(((.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X) + .Left), _
                        ((.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y) + .Top), .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    Me.TextEdit18.Visible = True
                    Me.TextEdit18.Focus()
                End If
                If e.ColumnIndex = 2 Then
                    Me.TextEdit19.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    Me.TextEdit19.SetBounds(((.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X) + .Left), _
                        ((.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y) + .Top), .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    Me.TextEdit19.Visible = True
                    Me.TextEdit19.Focus()
                End If
                If e.ColumnIndex = 3 Then
                    Me.TextEdit20.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    Me.TextEdit20.SetBounds(((.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X) + .Left), _
                        ((.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y) + .Top), .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    Me.TextEdit20.Visible = True
                    Me.TextEdit20.Focus()
                End If

                If e.ColumnIndex = 4 Then
                    ' A RowIndex of 0 takes the first branch and a positive value takes the
                    ' second; a negative value matches neither, so the drop-down keeps the choices
                    ' from the last row it was opened on.
                    If RentalBillID = 0 Then
                        With Me.ComboBoxEdit4
                            ' The choices are rebuilt on every entry because each row can carry
                            ' different main and inner units.
                            .Properties.Items.Clear()
                            .Properties.Items.Add(Me.DataGridView1.Item("mainunitcol", Me.DataGridView1.CurrentRow.Index).Value)
                            .Properties.Items.Add(Me.DataGridView1.Item("innerunitcol", Me.DataGridView1.CurrentRow.Index).Value)
                            ' With RentalBillID 0, the Salespercol value is used as the starting
                            ' text; with a positive ID, the next branch uses the row's qtyunitcol
                            ' instead.
                            .Text = Me.DataGridView1.Item("Salespercol", Me.DataGridView1.CurrentRow.Index).Value
                        End With
                    ElseIf RentalBillID > 0 Then
                        With Me.ComboBoxEdit4
                            .Properties.Items.Clear()
                            .Properties.Items.Add(Me.DataGridView1.Item("mainunitcol", Me.DataGridView1.CurrentRow.Index).Value)
                            .Properties.Items.Add(Me.DataGridView1.Item("innerunitcol", Me.DataGridView1.CurrentRow.Index).Value)
                            .Text = Me.DataGridView1.Item("qtyunitcol", Me.DataGridView1.CurrentRow.Index).Value
                        End With
                    End If
                    ' The cell's own value is assigned after the branch above, so this is the text
                    ' the drop-down shows once it appears.
                    Me.ComboBoxEdit4.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    Me.ComboBoxEdit4.SetBounds(((.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X) + .Left), _
                        ((.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y) + .Top), .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    Me.ComboBoxEdit4.Visible = True
                    Me.ComboBoxEdit4.Focus()
                End If
                If e.ColumnIndex = 5 Then
                    Me.TextEdit21.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    Me.TextEdit21.SetBounds(((.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X) + .Left), _
                        ((.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y) + .Top), .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    Me.TextEdit21.Visible = True
                    Me.TextEdit21.Focus()
                End If
                If e.ColumnIndex = 6 Then
                    Me.TextEdit22.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    Me.TextEdit22.SetBounds(((.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X) + .Left), _
                        ((.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y) + .Top), .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    Me.TextEdit22.Visible = True
                    Me.TextEdit22.Focus()
                End If

                If e.ColumnIndex = 7 Then
                    ' Same scheme as column 4, except that a positive RentalBillID takes the
                    ' starting text from priceunitcol instead of qtyunitcol.
                    If RentalBillID = 0 Then
                        With Me.ComboBoxEdit5
                            .Properties.Items.Clear()
                            .Properties.Items.Add(Me.DataGridView1.Item("mainunitcol", Me.DataGridView1.CurrentRow.Index).Value)
                            .Properties.Items.Add(Me.DataGridView1.Item("innerunitcol", Me.DataGridView1.CurrentRow.Index).Value)
                            .Text = Me.DataGridView1.Item("Salespercol", Me.DataGridView1.CurrentRow.Index).Value
                        End With
                    ElseIf RentalBillID > 0 Then
                        With Me.ComboBoxEdit5
                            .Properties.Items.Clear()
                            .Properties.Items.Add(Me.DataGridView1.Item("mainunitcol", Me.DataGridView1.CurrentRow.Index).Value)
                            .Properties.Items.Add(Me.DataGridView1.Item("innerunitcol", Me.DataGridView1.CurrentRow.Index).Value)
                            .Text = Me.DataGridView1.Item("priceunitcol", Me.DataGridView1.CurrentRow.Index).Value
                        End With
                    End If
                    Me.ComboBoxEdit5.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    Me.ComboBoxEdit5.SetBounds(((.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X) + .Left), _
                        ((.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y) + .Top), .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    Me.ComboBoxEdit5.Visible = True
                    Me.ComboBoxEdit5.Focus()
                End If
                If e.ColumnIndex = 8 Then
                    Me.TextEdit23.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    Me.TextEdit23.SetBounds(((.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X) + .Left), _
                        ((.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y) + .Top), .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    Me.TextEdit23.Visible = True
                    Me.TextEdit23.Focus()
                End If
                If e.ColumnIndex = 9 Then
                    Me.TextEdit14.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    Me.TextEdit14.SetBounds(((.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X) + .Left), _
                        ((.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y) + .Top), .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    Me.TextEdit14.Visible = True
                    Me.TextEdit14.Focus()
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Each branch writes back only while its editor is visible, because a hidden editor means no
    ''' edit was opened for this cell, for example on a "Single" unit row or while DGVLoad was set.
    ''' </summary>
    Private Sub DataGridView1_CellLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellLeave
        With DataGridView1
            If e.ColumnIndex = 1 Then
                ' Exit Sub leaves the whole handler, which is harmless because at most one column
                ' branch can match a given ColumnIndex.
                If Me.TextEdit18.Visible = False Then Exit Sub
                ' The editor text is stored as a string in the cell, whatever the column's value
                ' type.
                .Item(e.ColumnIndex, e.RowIndex).Value = Me.TextEdit18.Text
                Me.TextEdit18.Visible = False
            End If
            If e.ColumnIndex = 2 Then
                If Me.TextEdit19.Visible = False Then Exit Sub
                .Item(e.ColumnIndex, e.RowIndex).Value = Me.TextEdit19.Text
                Me.TextEdit19.Visible = False
            End If
            If e.ColumnIndex = 3 Then
                If Me.TextEdit20.Visible = False Then Exit Sub
                .Item(e.ColumnIndex, e.RowIndex).Value = Me.TextEdit20.Text
                Me.TextEdit20.Visible = False
            End If
            If e.ColumnIndex = 4 Then
                If Me.ComboBoxEdit4.Visible = False Then Exit Sub
                .Item(e.ColumnIndex, e.RowIndex).Value = Me.ComboBoxEdit4.Text
                Me.ComboBoxEdit4.Visible = False
            End If
            If e.ColumnIndex = 5 Then
                If Me.TextEdit21.Visible = False Then Exit Sub
                .Item(e.ColumnIndex, e.RowIndex).Value = Me.TextEdit21.Text
                Me.TextEdit21.Visible = False
            End If

            If e.ColumnIndex = 6 Then
                If Me.TextEdit22.Visible = False Then Exit Sub
                .Item(e.ColumnIndex, e.RowIndex).Value = Me.TextEdit22.Text
                Me.TextEdit22.Visible = False
            End If
            If e.ColumnIndex = 7 Then
                If Me.ComboBoxEdit5.Visible = False Then Exit Sub
                .Item(e.ColumnIndex, e.RowIndex).Value = Me.ComboBoxEdit5.Text
                Me.ComboBoxEdit5.Visible = False
            End If
            If e.ColumnIndex = 8 Then
                If Me.TextEdit23.Visible = False Then Exit Sub
                .Item(e.ColumnIndex, e.RowIndex).Value = Me.TextEdit23.Text
                Me.TextEdit23.Visible = False
            End If
            If e.ColumnIndex = 9 Then
                If Me.TextEdit14.Visible = False Then Exit Sub
                .Item(e.ColumnIndex, e.RowIndex).Value = Me.TextEdit14.Text
                Me.TextEdit14.Visible = False
            End If
        End With
    End Sub

    ''' <summary>
    ''' Sets column widths and shows or hides the free-quantity and scheme-discount columns by the
    ''' dealer option. The dealer layout sums to 845 pixels over ten columns, and the plain layout
    ''' to 855 over eight. It is called only for these effects, since it always returns Nothing.
    ''' </summary>
    Private Function LoadSalesGridColsType()
        If CSInvUseDealerOpt = True Then
            With DataGridView1
                .Columns("itemcodecol").Width = 100
                .Columns("itemnamecol").Width = 190
                .Columns("qtycol").Width = 75
                .Columns("qtyunitcol").Width = 60
                ' Widths of the hidden columns are left unchanged in the plain layout, so
                ' switching back to dealer mode sets them again here.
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
    ''' Runs the same lookup as TextEdit18_TextChanged, so focusing the item-code editor fills the
    ''' list before anything is typed. Bill type "Direct Bill" fills the item master lookup grid,
    ''' and "PO Bill" fills the sales-order item grid for the current CustomerID. Any other bill
    ''' type shows neither grid and loads nothing.
    ''' </summary>
    Private Sub TextEdit18_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit18.GotFocus
        If Me.ComboBoxEdit10.Text = "Direct Bill" Then
            Me.DGVItemMaster.Visible = True
            ' With the item filter off, the query takes only the company and accounting year. With
            ' it on, it also takes the filter text from ComboBoxEdit11 and the fixed value
            ' "Rental".
            If CSUseItemFilter = False Then
                ' Text that is empty or only whitespace calls the fill with no code argument. Any
                ' other text is passed untrimmed to the Like variant, so leading or trailing
                ' spaces reach the query.
                If Trim(Me.TextEdit18.Text) = "" Then
                    Try
                        Me.TAItemMaster.FillByItemCode(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear)
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try
                Else
                    Try
                        Me.TAItemMaster.FillByItemCodeLike(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, Me.TextEdit18.Text)
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try
                End If
            Else
                If Trim(Me.TextEdit18.Text) = "" Then
                    Try
                        Me.TAItemMaster.FillByFItemCode(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, Me.ComboBoxEdit11.Text, "Rental")
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try
                Else
                    Try
                        Me.TAItemMaster.FillByFItemCodeLike(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, Me.TextEdit18.Text, Me.ComboBoxEdit11.Text, "Rental")
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try
                End If
            End If
        ElseIf Me.ComboBoxEdit10.Text = "PO Bill" Then
            ' PO lookups ignore CSUseItemFilter and are scoped to the current CustomerID.
            Me.DGVPOItems.Visible = True
            If Trim(Me.TextEdit18.Text) = "" Then
                Try
                    Me.TASalesOrderSelDetail.FillByItemCode(Me.EasyaccountDataSet1.SalesOrderSelDetail, MyCompanyID, CurAcYear, CustomerID)
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            Else
                Try
                    Me.TASalesOrderSelDetail.FillByItemCodeLike(Me.EasyaccountDataSet1.SalesOrderSelDetail, MyCompanyID, CurAcYear, CustomerID, Me.TextEdit18.Text)

                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            End If
        End If

    End Sub

    ''' <summary>
    ''' Reruns the lookup on every text change, including the change made when CellEnter copies the
    ''' cell value into this editor, so the list follows each keystroke. The branches and arguments
    ''' match TextEdit18_GotFocus exactly, so a change to one needs the same change in the other.
    ''' </summary>
    Private Sub TextEdit18_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit18.TextChanged
        If Me.ComboBoxEdit10.Text = "Direct Bill" Then
            ' The lookup grid is made visible on each change. Nothing in these handlers hides it
            ' again.
            Me.DGVItemMaster.Visible = True
            If CSUseItemFilter = False Then
                If Trim(Me.TextEdit18.Text) = "" Then
                    Try
                        Me.TAItemMaster.FillByItemCode(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear)
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try
                Else
                    Try
                        Me.TAItemMaster.FillByItemCodeLike(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, Me.TextEdit18.Text)
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try
                End If
            Else
                If Trim(Me.TextEdit18.Text) = "" Then
                    Try
                        Me.TAItemMaster.FillByFItemCode(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, Me.ComboBoxEdit11.Text, "Rental")
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try
                Else
                    Try
                        Me.TAItemMaster.FillByFItemCodeLike(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, Me.TextEdit18.Text, Me.ComboBoxEdit11.Text, "Rental")
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try
                End If
            End If
        ElseIf Me.ComboBoxEdit10.Text = "PO Bill" Then
            Me.DGVPOItems.Visible = True
            ' Whitespace-only text again counts as empty and loads every PO item for the customer.
            If Trim(Me.TextEdit18.Text) = "" Then
                Try
                    Me.TASalesOrderSelDetail.FillByItemCode(Me.EasyaccountDataSet1.SalesOrderSelDetail, MyCompanyID, CurAcYear, CustomerID)
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            Else
                Try
                    Me.TASalesOrderSelDetail.FillByItemCodeLike(Me.EasyaccountDataSet1.SalesOrderSelDetail, MyCompanyID, CurAcYear, CustomerID, Me.TextEdit18.Text)

                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            End If
        End If
    End Sub

End Class
