' Return lines are edited in DataGridView1 through floating editor controls rather than in the
' grid itself. Entering a cell places the editor for that column over the cell, and leaving the
' cell copies the editor's text back and hides it. The dealer option decides column widths and
' whether the free-quantity and scheme-discount columns show. The item-code editor also drives a
' lookup list: on focus and on every text change it refills either the item master list or the
' customer's sales bill detail list. Which list it fills depends on whether any bills are listed
' and whether all items may be returned.
Imports System.Windows.Forms
Imports System.Drawing.Color

Partial Public Class SalesReturn
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each column has its own editor: 1, 2 and 3 use TextEdit18, TextEdit19 and TextEdit20, 4 uses
    ''' ComboBoxEdit4, 5 and 6 use TextEdit21 and TextEdit22, 7 uses ComboBoxEdit5, 8 uses
    ''' TextEdit23 and 9 uses TextEdit14. Columns 0 and any past 9 get no editor. CellLeave only
    ''' writes a value back when that column's editor is visible, so a cell changes only if this
    ''' handler showed its editor.
    ''' </summary>
    Private Sub DataGridView1_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEnter
        ' While DataLoad is set, rows are being filled by code, so no editor is shown and no item
        ' lookup is triggered.
        If DataLoad Then
            Exit Sub
        End If
        With DataGridView1
            If e.RowIndex >= 0 Then
                ' On rows whose unit type is "Single", the two unit columns get no editor. When
                ' such a cell is left, CellLeave finds the combo hidden and leaves the stored unit
                ' untouched.
                If .Item("unittypecol", e.RowIndex).Value = "Single" AndAlso (e.ColumnIndex = 4 Or e.ColumnIndex = 7) Then
                    Exit Sub
                End If
                If e.ColumnIndex = 1 Then
                    ' Setting TextEdit18.Text here raises TextEdit18_TextChanged, so the item
                    ' lookup list is refilled before the editor even takes focus. Focus then
                    ' raises GotFocus, which runs the same query again.
                    TextEdit18.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    ' The cell rectangle is relative to the grid, so the grid's Left and Top are
                    ' added to place the editor in the grid's parent coordinates. For example, a
                    ' cell at X 250 in a grid with Left 12 puts the editor at X 262. Width and
                    ' height are taken from the current cell's size.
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
                    ' The unit choices are the row's main unit and inner unit. The preset text
                    ' comes from Salespercol when modkey is 1 and from qtyunitcol when modkey is
                    ' 2. Any other modkey leaves the item list as it was.
                    If modkey = 1 Then
                        With ComboBoxEdit4
                            .Properties.Items.Clear()
                            .Properties.Items.Add(DataGridView1.Item("mainunitcol", DataGridView1.CurrentRow.Index).Value)
                            .Properties.Items.Add(DataGridView1.Item("innerunitcol", DataGridView1.CurrentRow.Index).Value)
                            .Text = DataGridView1.Item("Salespercol", DataGridView1.CurrentRow.Index).Value
                        End With
                    ElseIf modkey = 2 Then
                        With ComboBoxEdit4
                            .Properties.Items.Clear()
                            .Properties.Items.Add(DataGridView1.Item("mainunitcol", DataGridView1.CurrentRow.Index).Value)
                            .Properties.Items.Add(DataGridView1.Item("innerunitcol", DataGridView1.CurrentRow.Index).Value)
                            .Text = DataGridView1.Item("qtyunitcol", DataGridView1.CurrentRow.Index).Value
                        End With
                    End If
                    ' This assignment overwrites the preset text chosen above, so the combo opens
                    ' showing the cell's own current value.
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
                    If modkey = 1 Then
                        With ComboBoxEdit5
                            .Properties.Items.Clear()
                            .Properties.Items.Add(DataGridView1.Item("mainunitcol", DataGridView1.CurrentRow.Index).Value)
                            .Properties.Items.Add(DataGridView1.Item("innerunitcol", DataGridView1.CurrentRow.Index).Value)
                            .Text = DataGridView1.Item("Salespercol", DataGridView1.CurrentRow.Index).Value
                        End With
                    ElseIf modkey = 2 Then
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
                    TextEdit14.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit14.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit14.Visible = True
                    TextEdit14.Focus()
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Every branch matches one column index, so the Exit Sub in each Else only ends a handler that
    ''' had nothing else to do. Hiding the editor after the copy means the next CellEnter must show
    ''' it again. Unlike CellEnter, this handler has no DataLoad guard.
    ''' </summary>
    Private Sub DataGridView1_CellLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellLeave
        With DataGridView1
            If e.ColumnIndex = 1 Then
                If TextEdit18.Visible = True Then
                    ' The editor's text is stored as the cell value exactly as typed, with no
                    ' trimming or numeric conversion here.
                    .Item(e.ColumnIndex, e.RowIndex).Value = TextEdit18.Text
                    TextEdit18.Visible = False
                Else
                    Exit Sub
                End If
            End If
            If e.ColumnIndex = 2 Then
                If TextEdit19.Visible = True Then
                    .Item(e.ColumnIndex, e.RowIndex).Value = TextEdit19.Text
                    TextEdit19.Visible = False
                Else
                    Exit Sub
                End If
            End If
            If e.ColumnIndex = 3 Then
                If TextEdit20.Visible = True Then
                    .Item(e.ColumnIndex, e.RowIndex).Value = TextEdit20.Text
                    TextEdit20.Visible = False
                Else
                    Exit Sub
                End If
            End If
            If e.ColumnIndex = 4 Then
                If ComboBoxEdit4.Visible = True Then
                    ' For unit columns, whatever text the combo holds is written back, even if it
                    ' is not one of the two unit choices added on entry.
                    .Item(e.ColumnIndex, e.RowIndex).Value = ComboBoxEdit4.Text
                    ComboBoxEdit4.Visible = False
                Else
                    Exit Sub
                End If
            End If
            If e.ColumnIndex = 5 Then
                If TextEdit21.Visible = True Then
                    .Item(e.ColumnIndex, e.RowIndex).Value = TextEdit21.Text
                    TextEdit21.Visible = False
                Else
                    Exit Sub
                End If
            End If
            If e.ColumnIndex = 6 Then
                If TextEdit22.Visible = True Then
                    .Item(e.ColumnIndex, e.RowIndex).Value = TextEdit22.Text
                    TextEdit22.Visible = False
                Else
                    Exit Sub
                End If
            End If
            If e.ColumnIndex = 7 Then
                If ComboBoxEdit5.Visible = True Then
                    .Item(e.ColumnIndex, e.RowIndex).Value = ComboBoxEdit5.Text
                    ComboBoxEdit5.Visible = False
                Else
                    Exit Sub
                End If
            End If

            ' Column 8 follows the same visible-then-copy rule as the others.
            If e.ColumnIndex = 8 Then
                If TextEdit23.Visible = True Then
                    .Item(e.ColumnIndex, e.RowIndex).Value = TextEdit23.Text
                    TextEdit23.Visible = False
                Else
                    Exit Sub
                End If
            End If

            ' Column 9 is the last one with an editor. Leaving it commits TextEdit14, and leaving
            ' column 0 or any later column changes nothing.
            If e.ColumnIndex = 9 Then
                If TextEdit14.Visible = True Then
                    .Item(e.ColumnIndex, e.RowIndex).Value = TextEdit14.Text
                    TextEdit14.Visible = False
                Else
                    Exit Sub
                End If
            End If
        End With
    End Sub
    ''' <summary>
    ''' Declared as a Function but returns nothing; it only resizes and shows or hides columns. With
    ''' the dealer option on, total width across the ten visible columns is
    ''' 100+190+75+60+60+70+60+65+70+95 = 845. With it off, the eight visible columns total
    ''' 110+220+90+75+80+75+85+120 = 855. The other columns are narrowed to make room for the free
    ''' and scheme-discount columns.
    ''' </summary>
    Private Function LoadSalesGridColsType()
        If CSInvUseDealerOpt = True Then
            With DataGridView1
                .Columns.Item("itemcodecol").Width = 100
                .Columns.Item("itemnamecol").Width = 190
                .Columns.Item("qtycol").Width = 75
                .Columns.Item("qtyunitcol").Width = 60
                .Columns.Item("freecol").Visible = True
                .Columns.Item("freecol").Width = 60
                .Columns.Item("pricecol").Width = 70
                .Columns.Item("priceunitcol").Width = 60
                .Columns.Item("discol").Width = 65
                .Columns.Item("schemediscol").Visible = True
                .Columns.Item("schemediscol").Width = 70
                .Columns.Item("amountcol").Width = 95
            End With
        Else
            With DataGridView1
                .Columns.Item("itemcodecol").Width = 110
                .Columns.Item("itemnamecol").Width = 220
                .Columns.Item("qtycol").Width = 90
                .Columns.Item("qtyunitcol").Width = 75
                ' A hidden column keeps whatever width it had before, because only its visibility
                ' is set in this branch.
                .Columns.Item("freecol").Visible = False
                .Columns.Item("pricecol").Width = 80
                .Columns.Item("priceunitcol").Width = 75
                .Columns.Item("discol").Width = 85
                .Columns.Item("schemediscol").Visible = False
                .Columns.Item("amountcol").Width = 120
            End With
        End If
    End Function
    ''' <summary>
    ''' There are three cases. If DGVBills has no rows, the item master list is shown, optionally
    ''' filtered. If bills exist and ISSalesReturnAllItems is False, the customer's sales bill lines
    ''' are shown. Otherwise, the unfiltered item master list is shown. If a fill throws, its
    ''' message is shown and the list keeps its previous rows. TextEdit18_TextChanged repeats this
    ''' logic, so any change here must be made in both handlers.
    ''' </summary>
    Private Sub TextEdit18_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit18.GotFocus
        If DGVBills.RowCount <= 0 Then
            DGVItemMaster.Visible = True
            ' When CSUseItemFilter is on, the filtered queries also receive ComboBoxEdit11's text
            ' and the fixed context string "Sales Return".
            If CSUseItemFilter = False Then
                ' Only the emptiness test uses Trim. Text of only spaces loads the full list, but
                ' non-blank text is passed to the Like query untrimmed, leading spaces included.
                If Trim(TextEdit18.Text) = "" Then
                    Try
                        Me.TAItemMaster.FillByItemCode(EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear)
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try
                Else
                    Try
                        Me.TAItemMaster.FillByItemCodeLike(EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, TextEdit18.Text)
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try
                End If
            Else
                If Trim(TextEdit18.Text) = "" Then
                    Try
                        Me.TAItemMaster.FillByFItemCode(EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, ComboBoxEdit11.Text, "Sales Return")
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try
                Else
                    Try
                        Me.TAItemMaster.FillByFItemCodeLike(EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, TextEdit18.Text, ComboBoxEdit11.Text, "Sales Return")
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try
                End If

            End If
        ElseIf ISSalesReturnAllItems = False Then
            ' With bills present, lookups are limited to lines already sold to CustomerID in the
            ' current company and account year, rather than the whole item master.
            DGVSalesBillDetail.Visible = True
            If Trim(TextEdit18.Text) = "" Then
                Try
                    Me.TASalesBillDetail.FillByItemCode(EasyaccountDataSet1.SalesBillDetail, CustomerID, MyCompanyID, CurAcYear)
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            Else
                Try
                    Me.TASalesBillDetail.FillByItemCodeLike(EasyaccountDataSet1.SalesBillDetail, CustomerID, MyCompanyID, CurAcYear, TextEdit18.Text)
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            End If
        Else
            ' The all-items case always uses the unfiltered item master queries, whatever
            ' CSUseItemFilter is set to.
            DGVItemMaster.Visible = True
            If Trim(TextEdit18.Text) = "" Then
                Try
                    Me.TAItemMaster.FillByItemCode(EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear)
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            Else
                Try
                    Me.TAItemMaster.FillByItemCodeLike(EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, TextEdit18.Text)
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            End If
        End If

    End Sub
    ''' <summary>
    ''' Runs the same three-way lookup as GotFocus on every text change, including changes made by
    ''' code in CellEnter. Each keystroke therefore issues a fresh database query, and the visible
    ''' list narrows as the code is typed.
    ''' </summary>
    Private Sub TextEdit18_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit18.TextChanged
        ' An empty DGVBills means no bill is listed to return against, so any master item can be
        ' looked up.
        If DGVBills.RowCount <= 0 Then
            DGVItemMaster.Visible = True
            If CSUseItemFilter = False Then
                If Trim(TextEdit18.Text) = "" Then
                    Try
                        Me.TAItemMaster.FillByItemCode(EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear)
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try
                Else
                    Try
                        Me.TAItemMaster.FillByItemCodeLike(EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, TextEdit18.Text)
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try
                End If

            Else
                ' The filtered variant with empty text passes only the ComboBoxEdit11 value and
                ' "Sales Return", with no code pattern.
                If Trim(TextEdit18.Text) = "" Then
                    Try
                        Me.TAItemMaster.FillByFItemCode(EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, ComboBoxEdit11.Text, "Sales Return")
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try
                Else
                    Try
                        Me.TAItemMaster.FillByFItemCodeLike(EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, TextEdit18.Text, ComboBoxEdit11.Text, "Sales Return")
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try
                End If

            End If
        ElseIf ISSalesReturnAllItems = False Then
            ' DGVSalesBillDetail is made visible, but DGVItemMaster is not hidden here, so
            ' whatever visibility it had is kept.
            DGVSalesBillDetail.Visible = True
            If Trim(TextEdit18.Text) = "" Then
                Try
                    Me.TASalesBillDetail.FillByItemCode(EasyaccountDataSet1.SalesBillDetail, CustomerID, MyCompanyID, CurAcYear)
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            Else
                Try
                    ' CustomerID comes before the company and year in this query's arguments,
                    ' unlike the item master calls.
                    Me.TASalesBillDetail.FillByItemCodeLike(EasyaccountDataSet1.SalesBillDetail, CustomerID, MyCompanyID, CurAcYear, TextEdit18.Text)
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            End If
        Else
            ' This fallback branch matches the unfiltered half of the first branch, but it is
            ' reached only when bills exist and ISSalesReturnAllItems is True.
            DGVItemMaster.Visible = True
            If Trim(TextEdit18.Text) = "" Then
                Try
                    Me.TAItemMaster.FillByItemCode(EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear)
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            Else
                Try
                    Me.TAItemMaster.FillByItemCodeLike(EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, TextEdit18.Text)
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            End If
        End If

    End Sub
End Class
