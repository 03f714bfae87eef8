' The purchase order's item grid is edited through floating DevExpress editors rather than the
' grid's own cell editors. When a cell in columns 1 to 8 is entered, the matching text or combo
' editor takes the cell's value, is placed over the cell and gets focus; when the cell is left,
' the editor's text is written back and the editor is hidden. When the item code and item name
' editors get focus, and when the item code editor's text changes, ItemMasterDataGridView is shown
' and the ItemMaster table is refilled for the company and account year, narrowed by the typed
' text. LoadingExData stops editors from opening during loads, and PurchaseOrderID decides which
' unit column seeds the unit combos.
Imports DevExpress.XtraEditors
Imports System.Data.SqlClient

Partial Public Class PurchaseOrder
    Inherits System.Windows.Forms.Form

    '... handle datagrid enter events ...
    Private Sub DataGridView1_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEnter
        '... only proccess if we are selecting rows, not when loading datagrid ...
        If LoadingExData = False Then
            ' Editors open only while the user moves between cells, so filling the grid from
            ' stored data does not pop up editors or run item lookups.
            With DataGridView1
                ' A RowIndex of -1 is a header cell, which never gets an editor.
                If e.RowIndex >= 0 Then
                    '... do not allow edit on certain cells ...
                    If .Item("unittypecol", e.RowIndex).Value = "Single" AndAlso (e.ColumnIndex = 4 Or e.ColumnIndex = 7) Then
                        ' For a row whose unit type is "Single", entering the quantity unit (4) or
                        ' price unit (7) column opens no combo, so that row's unit cannot be
                        ' changed here.
                        Exit Sub
                    End If

                    ' Each of columns 1 to 8 follows the same steps: copy the cell into its own
                    ' editor, move the editor over the cell, show it, then focus it.
                    ' GetCellDisplayRectangle is relative to the grid, so the grid's Left and Top
                    ' are added. For example, a cell at X 105 in a grid with Left 12 puts the
                    ' editor at X 117 in the grid's container.
                    If e.ColumnIndex = 1 Then
                        TextEdit18.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                        TextEdit18.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                        TextEdit18.Visible = True
                        ' Giving focus runs TextEdit18_GotFocus, which shows the item list and
                        ' loads it by item code. Setting Text above may already have run
                        ' TextEdit18_TextChanged, so the list can be filled twice on one cell
                        ' entry.
                        TextEdit18.Focus()
                    End If

                    If e.ColumnIndex = 2 Then
                        TextEdit19.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                        TextEdit19.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                        TextEdit19.Visible = True
                        ' Focusing runs TextEdit19_GotFocus, which filters items by name, and by
                        ' the row's item code when that is filled.
                        TextEdit19.Focus()
                    End If

                    If e.ColumnIndex = 3 Then
                        TextEdit20.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                        TextEdit20.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                        TextEdit20.Visible = True
                        TextEdit20.Focus()
                    End If

                    If e.ColumnIndex = 4 Then
                        ' The unit combo lists the row's main unit and inner unit. For a new order
                        ' (ID 0) the text is seeded from purpercol, and for a saved order (ID
                        ' above 0) from qtyunitcol. A negative ID skips both branches, so the list
                        ' from the last use stays.
                        If PurchaseOrderID = 0 Then
                            '... handles the display of units ...
                            With ComboBoxEdit4
                                .Properties.Items.Clear()
                                .Properties.Items.Add(DataGridView1.Item("mainunitcol", DataGridView1.CurrentRow.Index).Value)
                                .Properties.Items.Add(DataGridView1.Item("innerunitcol", DataGridView1.CurrentRow.Index).Value)
                                .Text = DataGridView1.Item("purpercol", DataGridView1.CurrentRow.Index).Value
                            End With

                        ElseIf PurchaseOrderID > 0 Then

                            '... handles the display of units ...
                            With ComboBoxEdit4
                                .Properties.Items.Clear()
                                .Properties.Items.Add(DataGridView1.Item("mainunitcol", DataGridView1.CurrentRow.Index).Value)
                                .Properties.Items.Add(DataGridView1.Item("innerunitcol", DataGridView1.CurrentRow.Index).Value)
                                .Text = DataGridView1.Item("qtyunitcol", DataGridView1.CurrentRow.Index).Value
                            End With
                        End If

                        ' The text seeded above is replaced here by the value of the column 4
                        ' cell, so the combo opens showing what the cell already holds.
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

                    ' Columns 5, 6 and 8 are plain text editors. Their values go back into the
                    ' cell as text on leave.
                    If e.ColumnIndex = 6 Then
                        TextEdit22.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                        TextEdit22.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                        TextEdit22.Visible = True
                        TextEdit22.Focus()
                    End If

                    If e.ColumnIndex = 7 Then
                        ' This mirrors column 4 for the price unit. A saved order seeds from
                        ' priceunitcol instead of qtyunitcol.
                        If PurchaseOrderID = 0 Then
                            '... handles the display of units ...
                            With ComboBoxEdit5
                                .Properties.Items.Clear()
                                .Properties.Items.Add(DataGridView1.Item("mainunitcol", DataGridView1.CurrentRow.Index).Value)
                                .Properties.Items.Add(DataGridView1.Item("innerunitcol", DataGridView1.CurrentRow.Index).Value)
                                .Text = DataGridView1.Item("purpercol", DataGridView1.CurrentRow.Index).Value
                            End With
                        ElseIf PurchaseOrderID > 0 Then


                            '... handles the display of units ...
                            With ComboBoxEdit5
                                .Properties.Items.Clear()
                                .Properties.Items.Add(DataGridView1.Item("mainunitcol", DataGridView1.CurrentRow.Index).Value)
                                .Properties.Items.Add(DataGridView1.Item("innerunitcol", DataGridView1.CurrentRow.Index).Value)
                                .Text = DataGridView1.Item("priceunitcol", DataGridView1.CurrentRow.Index).Value
                            End With
                        End If
                        ' As with column 4, the cell's own value wins over the seeded text.
                        ComboBoxEdit5.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                        ComboBoxEdit5.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                        ComboBoxEdit5.Visible = True
                        ComboBoxEdit5.Focus()
                    End If

                    If e.ColumnIndex = 8 Then
                        ' Column 0 and any column above 8 get no editor, so they keep the grid's
                        ' normal behaviour.
                        TextEdit23.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                        TextEdit23.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                        TextEdit23.Visible = True
                        TextEdit23.Focus()
                    End If

                End If
            End With
        End If
    End Sub

    '... handle datagrid leave events ...
    Private Sub DataGridView1_CellLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellLeave
        ' An editor writes back only while it is visible. Visible means CellEnter opened it for
        ' this cell, so a cell that was never given an editor is left untouched. Unlike CellEnter,
        ' this handler does not check LoadingExData.
        With DataGridView1
            If e.ColumnIndex = 1 Then
                If TextEdit18.Visible = True Then
                    ' The grid cell receives the editor's Text as a string. Columns that hold
                    ' numbers, such as quantity or price, therefore store whatever text was typed.
                    .Item(e.ColumnIndex, e.RowIndex).Value = TextEdit18.Text
                    TextEdit18.Visible = False
                End If
            End If

            If e.ColumnIndex = 2 Then
                If TextEdit19.Visible = True Then
                    .Item(e.ColumnIndex, e.RowIndex).Value = TextEdit19.Text
                    TextEdit19.Visible = False
                End If
            End If

            If e.ColumnIndex = 3 Then
                If TextEdit20.Visible = True Then
                    .Item(e.ColumnIndex, e.RowIndex).Value = TextEdit20.Text
                    TextEdit20.Visible = False
                End If
            End If

            If e.ColumnIndex = 4 Then
                If ComboBoxEdit4.Visible = True Then
                    ' The unit is written back exactly as the combo's text reads, whether picked
                    ' from the two listed units or typed.
                    .Item(e.ColumnIndex, e.RowIndex).Value = ComboBoxEdit4.Text
                    ComboBoxEdit4.Visible = False
                End If
            End If

            ' Hiding the editor after the copy closes the Enter/Leave pair. The next CellEnter on
            ' any column reopens its own editor.
            If e.ColumnIndex = 5 Then
                If TextEdit21.Visible = True Then
                    .Item(e.ColumnIndex, e.RowIndex).Value = TextEdit21.Text
                    TextEdit21.Visible = False
                End If
            End If

            If e.ColumnIndex = 6 Then
                If TextEdit22.Visible = True Then
                    .Item(e.ColumnIndex, e.RowIndex).Value = TextEdit22.Text
                    TextEdit22.Visible = False
                End If
            End If

            If e.ColumnIndex = 7 Then
                If ComboBoxEdit5.Visible = True Then
                    .Item(e.ColumnIndex, e.RowIndex).Value = ComboBoxEdit5.Text
                    ComboBoxEdit5.Visible = False
                End If
            End If

            ' Column 8 is the last column that has an editor. Leaving other columns does nothing.
            If e.ColumnIndex = 8 Then
                If TextEdit23.Visible = True Then
                    .Item(e.ColumnIndex, e.RowIndex).Value = TextEdit23.Text
                    TextEdit23.Visible = False
                End If
            End If

        End With
    End Sub

    ''' <summary>
    ''' Returns Nothing and is used only for its effect on column layout. Columns are looked up by
    ''' name, so a renamed column raises an error here. With the dealer option, code and name shrink
    ''' by 30 each to make room for the 60-wide free column. Both layouts total 845:
    ''' 100+200+75+80+60+75+80+75+100 with the dealer option, and 130+230+75+80+75+80+75+100 without
    ''' it.
    ''' </summary>
    Private Function LoadPurGridColsType()

        'Adjust the width of cols depending on types of dealer ...
        If CompSetModule.CSInvUseDealerOpt = True Then
            With DataGridView1
                .Columns("itemcodecol").Width = 100
                .Columns("itemnamecol").Width = 200
                .Columns("qtycol").Width = 75
                .Columns("qtyunitcol").Width = 80
                ' The free column is shown and sized only with the dealer option. The other branch
                ' hides it and leaves its width alone.
                .Columns("freecol").Visible = True
                .Columns("freecol").Width = 60
                .Columns("pricecol").Width = 75
                .Columns("priceunitcol").Width = 80
                .Columns("discol").Width = 75
                .Columns("amountcol").Width = 100
            End With

        Else
            With DataGridView1
                .Columns("itemcodecol").Width = 130
                .Columns("itemnamecol").Width = 230
                .Columns("qtycol").Width = 75
                .Columns("qtyunitcol").Width = 80
                .Columns("freecol").Visible = False
                .Columns("pricecol").Width = 75
                .Columns("priceunitcol").Width = 80
                .Columns("discol").Width = 75
                .Columns("amountcol").Width = 100
            End With
        End If

        Return Nothing
    End Function

    ''' <summary>
    ''' Shows the item lookup grid, then refills ItemMaster the same way TextEdit18_TextChanged
    ''' does. Blank or spaces-only text loads the full list for the company and year; any other text
    ''' runs a Like query. When CSUseItemFilter is set, the FItem queries are used, each given
    ''' "Purchase Order" twice.
    ''' </summary>
    Private Sub TextEdit18_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit18.GotFocus
        ItemMasterDataGridView.Visible = True

        'Filter ItemsMaster by Item code ...
        If CompSetModule.CSUseItemFilter = False Then
            If Trim(TextEdit18.Text) = "" Then
                'Clear filter
                Try
                    Me.TAItemMaster.FillByItemCode(Me.EasyaccountDataSet.ItemMaster, GeneralSetting.MyCompanyID, CompSetModule.CurAcYear)
                Catch MsgErr As Exception
                    ' A failed fill only shows the error message. The ItemMaster table keeps
                    ' whatever the failed call left, and the editor stays open.
                    MessageBox.Show(MsgErr.Message)
                End Try
            Else
                'Filter the view
                Try
                    ' Only the emptiness test trims the text. The untrimmed text, spaces included,
                    ' goes to the query, so "  AB" is searched as typed.
                    Me.TAItemMaster.FillByItemCodeLike(Me.EasyaccountDataSet.ItemMaster, GeneralSetting.MyCompanyID, CompSetModule.CurAcYear, TextEdit18.Text)
                Catch MsgErr As Exception
                    MessageBox.Show(MsgErr.Message)
                End Try
            End If

        Else 'Filter by both ITEM CODE and FITEM CODE
            'Clear filter
            If Trim(TextEdit18.Text) = "" Then
                Try
                    ' With the item filter on, the blank-text case still passes the two "Purchase
                    ' Order" values, so both the full and the narrowed lists use the same extra
                    ' arguments.
                    Me.TAItemMaster.FillByFItemCode(Me.EasyaccountDataSet.ItemMaster, GeneralSetting.MyCompanyID, CompSetModule.CurAcYear, "Purchase Order", "Purchase Order")
                Catch MsgErr As Exception
                    MessageBox.Show(MsgErr.Message)
                End Try
            Else
                'Filer the view
                Try
                    Me.TAItemMaster.FillByFItemCodeLike(Me.EasyaccountDataSet.ItemMaster, GeneralSetting.MyCompanyID, CompSetModule.CurAcYear, TextEdit18.Text, "Purchase Order", "Purchase Order")
                Catch MsgErr As Exception
                    MessageBox.Show(MsgErr.Message)
                End Try
            End If
        End If
    End Sub

    ''' <summary>
    ''' Runs on each change to the item code editor, including the change made when CellEnter copies
    ''' a cell value in, so the list follows every keystroke. The branches match TextEdit18_GotFocus
    ''' but do not show the lookup grid.
    ''' </summary>
    Private Sub TextEdit18_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit18.TextChanged
        'Filter ItemsMaster by Item code ...
        If CompSetModule.CSUseItemFilter = False Then
            If Trim(TextEdit18.Text) = "" Then
                'Clear filter
                Try
                    Me.TAItemMaster.FillByItemCode(Me.EasyaccountDataSet.ItemMaster, GeneralSetting.MyCompanyID, CompSetModule.CurAcYear)
                Catch MsgErr As Exception
                    MessageBox.Show(MsgErr.Message)
                End Try
            Else
                'Filter the view
                Try
                    ' Each keystroke runs a new database fill for the text typed so far.
                    Me.TAItemMaster.FillByItemCodeLike(Me.EasyaccountDataSet.ItemMaster, GeneralSetting.MyCompanyID, CompSetModule.CurAcYear, TextEdit18.Text)
                Catch MsgErr As Exception
                    MessageBox.Show(MsgErr.Message)
                End Try
            End If
        Else 'Filter by both ITEM CODE and FITEM CODE
            If Trim(TextEdit18.Text) = "" Then
                'Clear filter
                Try
                    Me.TAItemMaster.FillByFItemCode(Me.EasyaccountDataSet.ItemMaster, GeneralSetting.MyCompanyID, CompSetModule.CurAcYear, "Purchase Order", "Purchase Order")
                Catch MsgErr As Exception
                    MessageBox.Show(MsgErr.Message)
                End Try
            Else
                'Filer the view
                Try
                    Me.TAItemMaster.FillByFItemCodeLike(Me.EasyaccountDataSet.ItemMaster, GeneralSetting.MyCompanyID, CompSetModule.CurAcYear, TextEdit18.Text, "Purchase Order", "Purchase Order")
                Catch MsgErr As Exception
                    MessageBox.Show(MsgErr.Message)
                End Try
            End If
        End If
    End Sub


    ''' <summary>
    ''' Item name lookup depends on whether the current row already has an item code. With no code,
    ''' items are filtered by name alone. With a code, the code is also passed to the query.
    ''' CSUseItemFilter again picks between the plain queries and the FItem queries given "Purchase
    ''' Order" twice.
    ''' </summary>
    Private Sub TextEdit19_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit19.GotFocus
        ItemMasterDataGridView.Visible = True

        'Filter ItemsMaster by Item code ...
        If CompSetModule.CSUseItemFilter = False Then
            'Filer by only Item code or Item name
            With DataGridView1
                ' The row is taken from CurrentRow, not from the event row. It matches because
                ' this runs from the focus call in CellEnter for the row just entered.
                If Trim(.Item("itemcodecol", DataGridView1.CurrentRow.Index).Value) = "" Then
                    'Item NAME ONLY (Item code is blank)
                    If Trim(TextEdit19.Text) = "" Then
                        'Clear filter
                        Try
                            ' With no item code and a blank name, the full name-ordered list for
                            ' the company and year is loaded.
                            Me.TAItemMaster.FillByItemName(Me.EasyaccountDataSet.ItemMaster, GeneralSetting.MyCompanyID, CompSetModule.CurAcYear)
                        Catch MsgErr As Exception
                            MessageBox.Show(MsgErr.Message)
                        End Try
                    Else
                        'Filter the view
                        Try
                            ' Typed name text is passed untrimmed, as with the item code lookup.
                            Me.TAItemMaster.FillByItemNameLike(Me.EasyaccountDataSet.ItemMaster, GeneralSetting.MyCompanyID, CompSetModule.CurAcYear, TextEdit19.Text)
                        Catch MsgErr As Exception
                            MessageBox.Show(MsgErr.Message)
                        End Try
                    End If
                Else
                    'Both Itemcode and name - Filter by item inner join
                    If Trim(TextEdit19.Text) = "" Then
                        'Clear filter
                        Try
                            'Select items by order of Item Code and Item name
                            Me.TAItemMaster.FillByItemCodeName(Me.EasyaccountDataSet.ItemMaster, GeneralSetting.MyCompanyID, .Item("Itemcodecol", DataGridView1.CurrentRow.Index).Value, CompSetModule.CurAcYear)
                        Catch MsgErr As Exception
                            ' As elsewhere in these handlers, a failed query only shows a message
                            ' and leaves the lookup grid visible.
                            MessageBox.Show(MsgErr.Message)
                        End Try
                    Else
                        'Filter the view
                        Try
                            'Select items by order of Item Code and Item name
                            Me.TAItemMaster.FillByItemCodeNameLike(Me.EasyaccountDataSet.ItemMaster, GeneralSetting.MyCompanyID, .Item("itemcodecol", DataGridView1.CurrentRow.Index).Value, CompSetModule.CurAcYear, TextEdit19.Text)
                        Catch MsgErr As Exception
                            MessageBox.Show(MsgErr.Message)
                        End Try
                    End If
                End If
            End With
        Else
            'Filter by FITEMCODE and FITEMNAME (Purchase Only) - for dealer purchase
            With DataGridView1
                ' The dealer branch uses the same test on the row's item code: a blank code
                ' filters by name alone, and a filled code is passed along with the typed name to
                ' the code-and-name queries.
                If Trim(.Item("itemcodecol", DataGridView1.CurrentRow.Index).Value) = "" Then
                    'Filter by FItem Name if Item code is blank
                    If Trim(TextEdit19.Text) = "" Then
                        'Clear filter
                        Try
                            ' With a blank code and a blank name, the full FItem name list is
                            ' loaded.
                            Me.TAItemMaster.FillByFItemName(Me.EasyaccountDataSet.ItemMaster, GeneralSetting.MyCompanyID, CompSetModule.CurAcYear, "Purchase Order", "Purchase Order")
                        Catch MsgErr As Exception
                            MessageBox.Show(MsgErr.Message)
                        End Try
                    Else 'Filter the view
                        Try
                            ' With a blank code, the typed name alone narrows the FItem list.
                            Me.TAItemMaster.FillByFItemNameLike(Me.EasyaccountDataSet.ItemMaster, GeneralSetting.MyCompanyID, CompSetModule.CurAcYear, TextEdit19.Text, "Purchase Order", "Purchase Order")
                        Catch MsgErr As Exception
                            MessageBox.Show(MsgErr.Message)
                        End Try
                    End If
                Else
                    'Filter by itemcodeitemname - FITEMCODEFITEMNAME
                    If Trim(TextEdit19.Text) = "" Then
                        'Clear filter
                        Try
                            'Filer by both Item Code and Item Name (this is for dealer options) 
                            Me.TAItemMaster.FillByFItemCodeItemName(Me.EasyaccountDataSet.ItemMaster, GeneralSetting.MyCompanyID, CompSetModule.CurAcYear, .Item("Itemcodecol", DataGridView1.CurrentRow.Index).Value, "Purchase Order", "Purchase Order")
                        Catch MsgErr As Exception
                            ' With a filled code and a blank name, the query gets the code and no
                            ' name text, and its failures are reported the same way.
                            MessageBox.Show(MsgErr.Message)
                        End Try
                    Else
                        'Filer the view
                        Try
                            'Filer by both Item Code and Item Name (this is for dealer options) 
                            Me.TAItemMaster.FillByFItemCodeItemNameLike(Me.EasyaccountDataSet.ItemMaster, GeneralSetting.MyCompanyID, CompSetModule.CurAcYear, .Item("Itemcodecol", DataGridView1.CurrentRow.Index).Value, TextEdit19.Text, "Purchase Order", "Purchase Order")
                        Catch MsgErr As Exception
                            ' With both a code and typed name text, both are passed to the query.
                            MessageBox.Show(MsgErr.Message)
                        End Try
                    End If
                End If
            End With
        End If

    End Sub

End Class
