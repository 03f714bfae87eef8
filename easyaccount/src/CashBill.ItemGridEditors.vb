' Edits the rows of the CashBill item grid by laying separate editor controls over its cells, and
' fills an item lookup list while the user types. When a cell is entered, a TextEdit or
' ComboBoxEdit that matches the column takes the cell's value, is sized to the cell and gets
' focus. When the cell is left, the editor's text is written back and the editor is hidden. The
' two item editors refill EasyaccountDataSet.ItemMaster through TAItemMaster queries and show
' ItemMasterDataGridView. The form fields DataLoad, SalesBillID, CSInvUseDealerOpt and
' CSUseItemFilter, set elsewhere on the form, decide which branch each handler takes.
Imports DevExpress.XtraEditors
Imports easyaccount.BasicFormBillingFunctions
Imports easyaccount.SalesBillFunctions

Partial Public Class CashBill
    Inherits System.Windows.Forms.Form

#Region "DATA GRID ROUTINES"

    ''' <summary>
    ''' Places one overlay editor per column index 1 to 9. Each editor follows the same steps: copy
    ''' the cell value, set its bounds, make it visible, then focus it. Focusing TextEdit18 or
    ''' TextEdit19 in turn runs their GotFocus handlers, which load the item lookup list.
    ''' </summary>
    Private Sub DataGridView1_CellEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEnter
        ' While DataLoad is True, entering cells does nothing at all. This keeps grid fills done
        ' from code from popping up and focusing editors on each cell they pass through.
        If DataLoad = True Then Exit Sub
        With DataGridView1
            ' Only cells with a row index of zero or more get an editor. The Item and
            ' GetCellDisplayRectangle calls below need a real row index.
            If e.RowIndex >= 0 Then
                ' This branch is deliberately empty. In a row whose unittypecol reads "Single",
                ' columns 4 and 7 get no editor and the cell is left as the grid shows it. Every
                ' other column of such a row still falls through to the Else part.
                If ((.Item("unittypecol", e.RowIndex).Value = "Single") AndAlso (e.ColumnIndex = 4 Or e.ColumnIndex = 7)) Then

                Else

                    If e.ColumnIndex = 1 Then
                        ' The assignment comes before Focus, so TextChanged fires first (when the
                        ' text actually differs) and queries ItemMaster with the cell's current
                        ' code.
                        TextEdit18.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                        ' GetCellDisplayRectangle gives coordinates inside the grid, so adding the
                        ' grid's Left and Top places the editor in the grid's parent. For example,
                        ' a cell at X=150 in a grid with Left=12 puts the editor at X=162. The
                        ' width and height come from CurrentCell rather than from e.
                        TextEdit18.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, _
                                            .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, _
                                            .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                        TextEdit18.Visible = True
                        TextEdit18.Focus()
                    End If

                    If e.ColumnIndex = 2 Then
                        TextEdit19.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                        TextEdit19.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, _
                                            .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, _
                                            .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                        TextEdit19.Visible = True
                        TextEdit19.Focus()
                    End If

                    If e.ColumnIndex = 3 Then
                        TextEdit20.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                        TextEdit20.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, _
                                            .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, _
                                            .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                        TextEdit20.Visible = True
                        TextEdit20.Focus()
                    End If

                    If e.ColumnIndex = 4 Then
                        ' The combo lists two choices, the row's mainunitcol and innerunitcol
                        ' values. A new bill (SalesBillID = 0) presets the text from Salespercol,
                        ' while a saved bill (greater than 0) presets it from qtyunitcol. A
                        ' negative ID leaves the items from the previous use of the combo. All of
                        ' these reads use CurrentRow.Index, not e.RowIndex.
                        If SalesBillID = 0 Then
                            With ComboBoxEdit4
                                .Properties.Items.Clear()
                                .Properties.Items.Add(DataGridView1.Item("mainunitcol", DataGridView1.CurrentRow.Index).Value)
                                .Properties.Items.Add(DataGridView1.Item("innerunitcol", DataGridView1.CurrentRow.Index).Value)
                                .Text = DataGridView1.Item("Salespercol", DataGridView1.CurrentRow.Index).Value
                            End With
                        ElseIf SalesBillID > 0 Then
                            With ComboBoxEdit4
                                .Properties.Items.Clear()
                                .Properties.Items.Add(DataGridView1.Item("mainunitcol", DataGridView1.CurrentRow.Index).Value)
                                .Properties.Items.Add(DataGridView1.Item("innerunitcol", DataGridView1.CurrentRow.Index).Value)
                                .Text = DataGridView1.Item("qtyunitcol", DataGridView1.CurrentRow.Index).Value
                            End With
                        End If
                        ' This runs after the branch above, so the text the combo finally shows is
                        ' the cell's own value. The preset made just above holds only until this
                        ' assignment.
                        ComboBoxEdit4.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                        ComboBoxEdit4.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, _
                                                    .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, _
                                                    .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                        ComboBoxEdit4.Visible = True
                        ComboBoxEdit4.Focus()
                    End If

                    If e.ColumnIndex = 5 Then
                        TextEdit21.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                        TextEdit21.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, _
                                            .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, _
                                            .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                        TextEdit21.Visible = True
                        TextEdit21.Focus()
                    End If

                    If e.ColumnIndex = 6 Then
                        TextEdit22.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                        TextEdit22.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, _
                                            .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, _
                                            .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                        TextEdit22.Visible = True
                        TextEdit22.Focus()
                    End If

                    ' This is the same two-unit list as column 4, built for the price unit. A
                    ' saved bill presets the text from priceunitcol instead of qtyunitcol.
                    If e.ColumnIndex = 7 Then
                        If SalesBillID = 0 Then
                            With ComboBoxEdit5
                                .Properties.Items.Clear()
                                .Properties.Items.Add(DataGridView1.Item("mainunitcol", DataGridView1.CurrentRow.Index).Value)
                                .Properties.Items.Add(DataGridView1.Item("innerunitcol", DataGridView1.CurrentRow.Index).Value)
                                .Text = DataGridView1.Item("Salespercol", DataGridView1.CurrentRow.Index).Value
                            End With
                        ElseIf SalesBillID > 0 Then
                            With ComboBoxEdit5
                                .Properties.Items.Clear()
                                .Properties.Items.Add(DataGridView1.Item("mainunitcol", DataGridView1.CurrentRow.Index).Value)
                                .Properties.Items.Add(DataGridView1.Item("innerunitcol", DataGridView1.CurrentRow.Index).Value)
                                .Text = DataGridView1.Item("priceunitcol", DataGridView1.CurrentRow.Index).Value
                            End With
                        End If


                        ' As with column 4, the cell's own value replaces the preset text chosen
                        ' just above.
                        ComboBoxEdit5.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                        ComboBoxEdit5.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, _
                                                        .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, _
                                                        .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                        ComboBoxEdit5.Visible = True
                        ComboBoxEdit5.Focus()
                    End If

                    If e.ColumnIndex = 8 Then
                        TextEdit23.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                        TextEdit23.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, _
                                            .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, _
                                            .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                        TextEdit23.Visible = True
                        TextEdit23.Focus()
                    End If

                    If e.ColumnIndex = 9 Then
                        TextEdit14.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                        TextEdit14.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, _
                                            .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, _
                                            .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                        TextEdit14.Visible = True
                        TextEdit14.Focus()
                    End If


                End If
            End If
        End With

    End Sub

    ''' <summary>
    ''' Commits an overlay editor back into the cell being left, then hides that editor.
    ''' </summary>
    Private Sub DataGridView1_CellLeave(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellLeave

        With DataGridView1
            If e.ColumnIndex = 1 Then
                ' The write-back happens only while the editor is visible. An editor that
                ' CellEnter skipped, such as the unit combos on a "Single" row, therefore cannot
                ' copy stale text into the cell. The editor is hidden in either case.
                If TextEdit18.Visible = True Then .Item(e.ColumnIndex, e.RowIndex).Value = TextEdit18.Text
                TextEdit18.Visible = False
            End If

            If e.ColumnIndex = 2 Then
                If TextEdit19.Visible = True Then .Item(e.ColumnIndex, e.RowIndex).Value = TextEdit19.Text
                TextEdit19.Visible = False
            End If

            If e.ColumnIndex = 3 Then
                If TextEdit20.Visible = True Then .Item(e.ColumnIndex, e.RowIndex).Value = TextEdit20.Text
                TextEdit20.Visible = False
            End If

            If e.ColumnIndex = 4 Then
                ' The value stored is ComboBoxEdit4's Text, not an item index. Whatever is typed
                ' or picked becomes the cell's value.
                If ComboBoxEdit4.Visible = True Then .Item(e.ColumnIndex, e.RowIndex).Value = ComboBoxEdit4.Text
                ComboBoxEdit4.Visible = False
            End If

            If e.ColumnIndex = 5 Then
                If TextEdit21.Visible = True Then .Item(e.ColumnIndex, e.RowIndex).Value = TextEdit21.Text
                TextEdit21.Visible = False
            End If

            If e.ColumnIndex = 6 Then
                If TextEdit22.Visible = True Then .Item(e.ColumnIndex, e.RowIndex).Value = TextEdit22.Text
                TextEdit22.Visible = False
            End If

            If e.ColumnIndex = 7 Then
                If ComboBoxEdit5.Visible = True Then .Item(e.ColumnIndex, e.RowIndex).Value = ComboBoxEdit5.Text
                ComboBoxEdit5.Visible = False
            End If

            If e.ColumnIndex = 8 Then
                If TextEdit23.Visible = True Then .Item(e.ColumnIndex, e.RowIndex).Value = TextEdit23.Text
                TextEdit23.Visible = False
            End If

            If e.ColumnIndex = 9 Then
                ' Column 9 works like the others. TextEdit14's text goes back into the cell only
                ' if it was visible, and the editor is then hidden.
                If TextEdit14.Visible = True Then .Item(e.ColumnIndex, e.RowIndex).Value = TextEdit14.Text
                TextEdit14.Visible = False
            End If

        End With
    End Sub

    ''' <summary>
    ''' Sets grid column widths and the visibility of the free and scheme-discount columns. It
    ''' always returns Nothing, so callers use it only for these side effects.
    ''' </summary>
    Private Function LoadSalesGridColsType() As Object
        ' With the dealer option on, freecol and schemediscol are shown and the other columns are
        ' narrowed to make room. The dealer widths add up to 845 pixels,
        ' 100+190+75+60+60+70+60+65+70+95. The plain layout adds up to 855 pixels,
        ' 110+220+90+75+80+75+85+120. The row keeps about the same total width either way.
        If CSInvUseDealerOpt = True Then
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
                ' The hidden columns keep whatever width they had before. Only visibility changes
                ' in this branch.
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

#End Region



#Region "Routine to load Items in Autocomplete Item NAMES when user types"

    ''' <summary>
    ''' Re-queries ItemMaster on every keystroke in the item-code editor. Blank or whitespace-only
    ''' text loads the full list for the company and CurAcYear, and any other text runs the matching
    ''' "Like" query with the raw, untrimmed text.
    ''' </summary>
    Private Sub TextEdit18_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit18.TextChanged
        If CSUseItemFilter = False Then
            If Trim(TextEdit18.Text) = "" Then
                Try
                    ' If a query fails, the exception message is shown and the ItemMaster table
                    ' keeps whatever rows it had before. Typing can go on after that.
                    Me.TAItemMaster.FillByItemCode(Me.EasyaccountDataSet.ItemMaster, GeneralSetting.MyCompanyID, CurAcYear)
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            Else
                Try
                    Me.TAItemMaster.FillByItemCodeLike(Me.EasyaccountDataSet.ItemMaster, GeneralSetting.MyCompanyID, CurAcYear, TextEdit18.Text)
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            End If
        Else
            ' With the item filter on, the F-prefixed queries are used. They also pass
            ' ComboBoxEdit11's text and the fixed value "Sales", so the list reflects that combo's
            ' current selection at each keystroke.
            If Trim(TextEdit18.Text) = "" Then
                Try
                    Me.TAItemMaster.FillByFItemCode(Me.EasyaccountDataSet.ItemMaster, GeneralSetting.MyCompanyID, CurAcYear, ComboBoxEdit11.Text, "Sales")
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            Else
                Try
                    Me.TAItemMaster.FillByFItemCodeLike(Me.EasyaccountDataSet.ItemMaster, GeneralSetting.MyCompanyID, CurAcYear, TextEdit18.Text, ComboBoxEdit11.Text, "Sales")
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            End If
        End If
    End Sub

    ''' <summary>
    ''' Shows the lookup grid and runs the same four-way query choice as TextChanged. A code already
    ''' in the cell is then matched as soon as the editor is focused, even when setting the text
    ''' raised no TextChanged.
    ''' </summary>
    Private Sub TextEdit18_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit18.GotFocus
        ' ItemMasterDataGridView is only made visible in this file; no shown code hides it again.
        ItemMasterDataGridView.Visible = True
        If CSUseItemFilter = False Then
            If Trim(TextEdit18.Text) = "" Then
                Try
                    Me.TAItemMaster.FillByItemCode(Me.EasyaccountDataSet.ItemMaster, GeneralSetting.MyCompanyID, CurAcYear)
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            Else
                Try
                    Me.TAItemMaster.FillByItemCodeLike(Me.EasyaccountDataSet.ItemMaster, GeneralSetting.MyCompanyID, CurAcYear, TextEdit18.Text)
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            End If
        Else
            If Trim(TextEdit18.Text) = "" Then
                Try
                    Me.TAItemMaster.FillByFItemCode(Me.EasyaccountDataSet.ItemMaster, GeneralSetting.MyCompanyID, CurAcYear, ComboBoxEdit11.Text, "Sales")
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            Else
                Try
                    Me.TAItemMaster.FillByFItemCodeLike(Me.EasyaccountDataSet.ItemMaster, GeneralSetting.MyCompanyID, CurAcYear, TextEdit18.Text, ComboBoxEdit11.Text, "Sales")
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            End If
        End If
    End Sub
    ''' <summary>
    ''' Shows the lookup grid and picks one of eight ItemMaster queries. The choice depends on three
    ''' things: whether the item filter is on, whether the row's itemcodecol is blank, and whether
    ''' TextEdit19 is blank.
    ''' </summary>
    Private Sub TextEdit19_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit19.GotFocus
        ItemMasterDataGridView.Visible = True
        With DataGridView1
            If CSUseItemFilter = False Then
                ' A row that already has an item code narrows the name list to that code. For
                ' example, code "A12" with "sa" typed, and no filter, calls
                ' FillByItemCodeNameLike(..., "A12", CurAcYear, "sa").
                If Trim(.Item("itemcodecol", .CurrentRow.Index).Value) = "" Then

                    If Trim(TextEdit19.Text) = "" Then
                        Try
                            Me.TAItemMaster.FillByItemName(Me.EasyaccountDataSet.ItemMaster, GeneralSetting.MyCompanyID, CurAcYear)
                        Catch ex As Exception
                            MessageBox.Show(ex.Message)
                        End Try
                    Else
                        Try
                            Me.TAItemMaster.FillByItemNameLike(Me.EasyaccountDataSet.ItemMaster, GeneralSetting.MyCompanyID, CurAcYear, TextEdit19.Text)
                        Catch ex As Exception
                            MessageBox.Show(ex.Message)
                        End Try
                    End If

                Else

                    If Trim(TextEdit19.Text) = "" Then
                        Try
                            ' In the unfiltered code-and-name queries, the item code comes before
                            ' CurAcYear. In the filtered ones it comes after CurAcYear. The
                            ' argument order has to match each query's signature.
                            Me.TAItemMaster.FillByItemCodeName(Me.EasyaccountDataSet.ItemMaster, GeneralSetting.MyCompanyID, .Item("Itemcodecol", .CurrentRow.Index).Value, CurAcYear)
                        Catch ex As Exception
                            MessageBox.Show(ex.Message)
                        End Try
                    Else
                        Try
                            Me.TAItemMaster.FillByItemCodeNameLike(Me.EasyaccountDataSet.ItemMaster, GeneralSetting.MyCompanyID, .Item("itemcodecol", .CurrentRow.Index).Value, CurAcYear, TextEdit19.Text)
                        Catch ex As Exception
                            MessageBox.Show(ex.Message)
                        End Try
                    End If

                End If
            Else

                ' In the filtered branch the rule is the same: a blank code cell searches by name
                ' only, and a filled one restricts to that code. Each query also gets
                ' ComboBoxEdit11's text and "Sales".
                If Trim(.Item("itemcodecol", .CurrentRow.Index).Value) = "" Then

                    If Trim(TextEdit19.Text) = "" Then
                        Try
                            Me.TAItemMaster.FillByFItemName(Me.EasyaccountDataSet.ItemMaster, GeneralSetting.MyCompanyID, CurAcYear, ComboBoxEdit11.Text, "Sales")
                        Catch ex As Exception
                            MessageBox.Show(ex.Message)
                        End Try
                    Else
                        Try
                            Me.TAItemMaster.FillByFItemNameLike(Me.EasyaccountDataSet.ItemMaster, GeneralSetting.MyCompanyID, CurAcYear, TextEdit19.Text, ComboBoxEdit11.Text, "Sales")
                        Catch ex As Exception
                            MessageBox.Show(ex.Message)
                        End Try
                    End If

                Else
                    If Trim(TextEdit19.Text) = "" Then
                        Try
                            ' The code value is passed straight from the cell. If it is not blank,
                            ' it becomes the exact code that FillByFItemCodeItemName matches along
                            ' with the filter values.
                            Me.TAItemMaster.FillByFItemCodeItemName(Me.EasyaccountDataSet.ItemMaster, GeneralSetting.MyCompanyID, CurAcYear, .Item("Itemcodecol", .CurrentRow.Index).Value, ComboBoxEdit11.Text, "Sales")
                        Catch ex As Exception
                            MessageBox.Show(ex.Message)
                        End Try
                    Else
                        Try
                            ' FillByFItemCodeItemNameLike takes the code first, then the typed
                            ' name, then the filter text and "Sales". All of these come after the
                            ' company ID and CurAcYear.
                            Me.TAItemMaster.FillByFItemCodeItemNameLike(Me.EasyaccountDataSet.ItemMaster, GeneralSetting.MyCompanyID, CurAcYear, .Item("itemcodecol", .CurrentRow.Index).Value, TextEdit19.Text, ComboBoxEdit11.Text, "Sales")
                        Catch ex As Exception
                            MessageBox.Show(ex.Message)
                        End Try
                    End If

                End If
            End If
        End With
    End Sub
#End Region


End Class
