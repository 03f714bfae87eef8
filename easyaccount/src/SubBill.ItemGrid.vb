' Runs in-place editing for the bill's item grid: clicking or entering an editable cell lays a
' matching editor over it, and leaving the cell copies the editor's text back into the cell. The
' layout is text boxes for columns 1, 2, 3 and 5 and unit dropdowns for columns 4 and 6. The click
' and enter handlers hold the same logic, so both must change together. Enter or Tab in the
' quantity editor or the quantity-unit dropdown recalculates the row amount, then the tax ledger
' and totals, and moves the current cell. Moving the cell fires CellLeave, which saves the edit,
' and CellEnter, which opens the next editor. The flags DataLoad and modkey and the row's unit
' columns decide which editors appear and what they offer.
Partial Public Class SubBill
    Inherits System.Windows.Forms.Form

    Private Sub DataGridView1_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        ' While DataLoad is set the grid is being filled by code, so no editor is overlaid on the
        ' cells it touches.
        If DataLoad = True Then Exit Sub
        With DataGridView1
            ' RowIndex is -1 for the column header, which has no value to edit.
            If e.RowIndex >= 0 Then
                ' On a DC Bill columns 1 and 2 stay read-only: no editor is opened, and the cell
                ' keeps its value because CellLeave only writes back from a visible editor.
                If ComboBoxEdit10.Text = "DC Bill" AndAlso (e.ColumnIndex = 1 Or e.ColumnIndex = 2) Then Exit Sub
                ' An item with a Single unit type has no unit to choose, so columns 4 and 6 get no
                ' editor.
                If .Item("unittypecol", e.RowIndex).Value = "Single" AndAlso (e.ColumnIndex = 4 Or e.ColumnIndex = 6) Then Exit Sub
                If e.ColumnIndex = 1 Then
                    TextEdit18.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    ' GetCellDisplayRectangle is relative to the grid, so the grid's Left and Top
                    ' are added to get the container's coordinates. For example, a cell at (120,
                    ' 44) in a grid placed at (10, 200) puts the editor at (130, 244). Width and
                    ' height come from CurrentCell, which on a click is the clicked cell.
                    TextEdit18.SetBounds(DataGridView1.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + _
                                        DataGridView1.Left, _
                                        DataGridView1.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + _
                                        DataGridView1.Top, _
                                        DataGridView1.CurrentCell.Size.Width, _
                                        DataGridView1.CurrentCell.Size.Height)
                    TextEdit18.Visible = True
                    ' Focus moves to the overlay so typing goes to the editor, not the grid. The
                    ' grid cell is updated only later, in CellLeave.
                    TextEdit18.Focus()
                End If
                If e.ColumnIndex = 2 Then
                    TextEdit19.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit19.SetBounds(DataGridView1.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + _
                                        DataGridView1.Left, _
                                        DataGridView1.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + _
                                        DataGridView1.Top, _
                                        DataGridView1.CurrentCell.Size.Width, _
                                        DataGridView1.CurrentCell.Size.Height)
                    TextEdit19.Visible = True
                    TextEdit19.Focus()
                End If
                If e.ColumnIndex = 3 Then
                    TextEdit20.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit20.SetBounds(DataGridView1.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + _
                                        DataGridView1.Left, _
                                        DataGridView1.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + _
                                        DataGridView1.Top, _
                                        DataGridView1.CurrentCell.Size.Width, _
                                        DataGridView1.CurrentCell.Size.Height)
                    TextEdit20.Visible = True
                    TextEdit20.Focus()
                End If
                If e.ColumnIndex = 4 Then
                    ' modkey picks the column whose value is put in the dropdown text: purpercol
                    ' when it is 1, qtyunitcol when it is 2. For any other value the list is not
                    ' cleared and keeps the items from the previous row.
                    If modkey = 1 Then
                        With ComboBoxEdit4
                            .Properties.Items.Clear()
                            ' The list always offers exactly two units, the row's main and inner
                            ' unit. The quantity-unit KeyDown handler compares the chosen text
                            ' with the inner unit.
                            .Properties.Items.Add(DataGridView1.Item("mainunitcol", DataGridView1.CurrentRow.Index).Value)
                            .Properties.Items.Add(DataGridView1.Item("innerunitcol", DataGridView1.CurrentRow.Index).Value)
                            .Text = DataGridView1.Item("purpercol", DataGridView1.CurrentRow.Index).Value
                        End With
                    ElseIf modkey = 2 Then
                        With ComboBoxEdit4
                            .Properties.Items.Clear()
                            .Properties.Items.Add(DataGridView1.Item("mainunitcol", DataGridView1.CurrentRow.Index).Value)
                            .Properties.Items.Add(DataGridView1.Item("innerunitcol", DataGridView1.CurrentRow.Index).Value)
                            .Text = DataGridView1.Item("qtyunitcol", DataGridView1.CurrentRow.Index).Value
                        End With
                    End If
                    ' The text shown is finally the cell's own current value, replacing whatever
                    ' the modkey branch assigned just above.
                    ComboBoxEdit4.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    ComboBoxEdit4.SetBounds(DataGridView1.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + _
                                        DataGridView1.Left, _
                                        DataGridView1.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + _
                                        DataGridView1.Top, _
                                        DataGridView1.CurrentCell.Size.Width, _
                                        DataGridView1.CurrentCell.Size.Height)
                    ComboBoxEdit4.Visible = True
                    ComboBoxEdit4.Focus()
                End If
                If e.ColumnIndex = 5 Then
                    TextEdit22.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit22.SetBounds(DataGridView1.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + _
                                        DataGridView1.Left, _
                                        DataGridView1.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + _
                                        DataGridView1.Top, _
                                        DataGridView1.CurrentCell.Size.Width, _
                                        DataGridView1.CurrentCell.Size.Height)
                    TextEdit22.Visible = True
                    TextEdit22.Focus()
                End If
                If e.ColumnIndex = 6 Then
                    ' Same two-unit list as column 4. When modkey is 2 the starting text comes
                    ' from priceunitcol instead of qtyunitcol.
                    If modkey = 1 Then
                        With ComboBoxEdit5
                            .Properties.Items.Clear()
                            .Properties.Items.Add(DataGridView1.Item("mainunitcol", DataGridView1.CurrentRow.Index).Value)
                            .Properties.Items.Add(DataGridView1.Item("innerunitcol", DataGridView1.CurrentRow.Index).Value)
                            .Text = DataGridView1.Item("purpercol", DataGridView1.CurrentRow.Index).Value
                        End With
                    ElseIf modkey = 2 Then
                        With ComboBoxEdit5
                            .Properties.Items.Clear()
                            .Properties.Items.Add(DataGridView1.Item("mainunitcol", DataGridView1.CurrentRow.Index).Value)
                            .Properties.Items.Add(DataGridView1.Item("innerunitcol", DataGridView1.CurrentRow.Index).Value)
                            .Text = DataGridView1.Item("priceunitcol", DataGridView1.CurrentRow.Index).Value
                        End With
                    End If
                    ' As in column 4, the cell's own value is what the dropdown finally shows.
                    ComboBoxEdit5.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    ComboBoxEdit5.SetBounds(DataGridView1.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + _
                                        DataGridView1.Left, _
                                        DataGridView1.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + _
                                        DataGridView1.Top, _
                                        DataGridView1.CurrentCell.Size.Width, _
                                        DataGridView1.CurrentCell.Size.Height)
                    ComboBoxEdit5.Visible = True
                    ComboBoxEdit5.Focus()
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Repeats the CellClick logic for moves made by keyboard or code, such as the CurrentCell
    ''' assignments in the KeyDown handlers below. This is how focus chains from one editor to the
    ''' next. A mouse click usually raises both events, so the same editor is placed twice.
    ''' </summary>
    Private Sub DataGridView1_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEnter
        If DataLoad = True Then Exit Sub
        With DataGridView1
            If e.RowIndex >= 0 Then
                ' Same DC Bill and Single-unit exclusions as CellClick, so keyboard moves never
                ' open an editor that a click would not.
                If ComboBoxEdit10.Text = "DC Bill" AndAlso (e.ColumnIndex = 1 Or e.ColumnIndex = 2) Then Exit Sub
                If .Item("unittypecol", e.RowIndex).Value = "Single" AndAlso (e.ColumnIndex = 4 Or e.ColumnIndex = 6) Then Exit Sub
                If e.ColumnIndex = 1 Then
                    TextEdit18.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit18.SetBounds(DataGridView1.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + _
                                        DataGridView1.Left, _
                                        DataGridView1.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + _
                                        DataGridView1.Top, _
                                        DataGridView1.CurrentCell.Size.Width, _
                                        DataGridView1.CurrentCell.Size.Height)
                    TextEdit18.Visible = True
                    TextEdit18.Focus()
                End If
                If e.ColumnIndex = 2 Then
                    TextEdit19.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit19.SetBounds(DataGridView1.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + _
                                        DataGridView1.Left, _
                                        DataGridView1.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + _
                                        DataGridView1.Top, _
                                        DataGridView1.CurrentCell.Size.Width, _
                                        DataGridView1.CurrentCell.Size.Height)
                    TextEdit19.Visible = True
                    TextEdit19.Focus()
                End If
                If e.ColumnIndex = 3 Then
                    TextEdit20.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit20.SetBounds(DataGridView1.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + _
                                        DataGridView1.Left, _
                                        DataGridView1.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + _
                                        DataGridView1.Top, _
                                        DataGridView1.CurrentCell.Size.Width, _
                                        DataGridView1.CurrentCell.Size.Height)
                    TextEdit20.Visible = True
                    TextEdit20.Focus()
                End If
                ' Builds the unit list from the current row, which here is the row being entered.
                If e.ColumnIndex = 4 Then
                    If modkey = 1 Then
                        With ComboBoxEdit4
                            .Properties.Items.Clear()
                            .Properties.Items.Add(DataGridView1.Item("mainunitcol", DataGridView1.CurrentRow.Index).Value)
                            .Properties.Items.Add(DataGridView1.Item("innerunitcol", DataGridView1.CurrentRow.Index).Value)
                            .Text = DataGridView1.Item("purpercol", DataGridView1.CurrentRow.Index).Value
                        End With
                    ElseIf modkey = 2 Then
                        With ComboBoxEdit4
                            .Properties.Items.Clear()
                            .Properties.Items.Add(DataGridView1.Item("mainunitcol", DataGridView1.CurrentRow.Index).Value)
                            .Properties.Items.Add(DataGridView1.Item("innerunitcol", DataGridView1.CurrentRow.Index).Value)
                            .Text = DataGridView1.Item("qtyunitcol", DataGridView1.CurrentRow.Index).Value
                        End With
                    End If
                    ComboBoxEdit4.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    ComboBoxEdit4.SetBounds(DataGridView1.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + _
                                        DataGridView1.Left, _
                                        DataGridView1.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + _
                                        DataGridView1.Top, _
                                        DataGridView1.CurrentCell.Size.Width, _
                                        DataGridView1.CurrentCell.Size.Height)
                    ComboBoxEdit4.Visible = True
                    ComboBoxEdit4.Focus()
                End If
                If e.ColumnIndex = 5 Then
                    TextEdit22.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit22.SetBounds(DataGridView1.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + _
                                        DataGridView1.Left, _
                                        DataGridView1.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + _
                                        DataGridView1.Top, _
                                        DataGridView1.CurrentCell.Size.Width, _
                                        DataGridView1.CurrentCell.Size.Height)
                    TextEdit22.Visible = True
                    TextEdit22.Focus()
                End If
                ' Price-unit dropdown for the entered row. The same modkey rules apply as in the
                ' click handler.
                If e.ColumnIndex = 6 Then
                    If modkey = 1 Then
                        With ComboBoxEdit5
                            .Properties.Items.Clear()
                            .Properties.Items.Add(DataGridView1.Item("mainunitcol", DataGridView1.CurrentRow.Index).Value)
                            .Properties.Items.Add(DataGridView1.Item("innerunitcol", DataGridView1.CurrentRow.Index).Value)
                            .Text = DataGridView1.Item("purpercol", DataGridView1.CurrentRow.Index).Value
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
                    ComboBoxEdit5.SetBounds(DataGridView1.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + _
                                        DataGridView1.Left, _
                                        DataGridView1.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + _
                                        DataGridView1.Top, _
                                        DataGridView1.CurrentCell.Size.Width, _
                                        DataGridView1.CurrentCell.Size.Height)
                    ComboBoxEdit5.Visible = True
                    ComboBoxEdit5.Focus()
                End If
            End If
        End With
    End Sub
    ''' <summary>
    ''' There is no DataLoad guard here. A hidden editor means no edit is open for that column, and
    ''' Exit Sub then leaves the cell's value untouched rather than writing stale text from an
    ''' earlier row.
    ''' </summary>
    Private Sub DataGridView1_CellLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellLeave
        With DataGridView1
            If e.ColumnIndex = 1 Then
                If TextEdit18.Visible = False Then Exit Sub
                ' The editor's text is stored as is. Any numeric meaning is applied later by
                ' AmountCalc and the grid's formats.
                .Item(e.ColumnIndex, e.RowIndex).Value = TextEdit18.Text
                TextEdit18.Visible = False
            End If

            If e.ColumnIndex = 2 Then
                If TextEdit19.Visible = False Then Exit Sub
                .Item(e.ColumnIndex, e.RowIndex).Value = TextEdit19.Text
                TextEdit19.Visible = False
            End If

            If e.ColumnIndex = 3 Then
                If TextEdit20.Visible = False Then Exit Sub
                .Item(e.ColumnIndex, e.RowIndex).Value = TextEdit20.Text
                TextEdit20.Visible = False
            End If

            '----for qtyunitcol cell 
                If e.ColumnIndex = 4 Then
                    If ComboBoxEdit4.Visible = False Then Exit Sub
                    ' The chosen unit name becomes the cell value. It is read back as qtyunitcol
                    ' in later amount calculations.
                    .Item(e.ColumnIndex, e.RowIndex).Value = ComboBoxEdit4.Text
                    ComboBoxEdit4.Visible = False
                End If

            '---- for purch amount cell 
            If e.ColumnIndex = 5 Then
                If TextEdit22.Visible = False Then Exit Sub
                ' Stores the typed price. The quantity and unit handlers later read it back from
                ' pricecol for AmountCalc.
                .Item(e.ColumnIndex, e.RowIndex).Value = TextEdit22.Text
                TextEdit22.Visible = False
            End If

            '----for priceunitcol cell 
                If e.ColumnIndex = 6 Then
                    If ComboBoxEdit5.Visible = False Then Exit Sub
                    ' Stores the chosen price unit. AmountCalc reads it from priceunitcol on the
                    ' next recalculation.
                    .Item(e.ColumnIndex, e.RowIndex).Value = ComboBoxEdit5.Text
                    ComboBoxEdit5.Visible = False
                End If


        End With
    End Sub

    ''' <summary>
    ''' The quantity mask follows the row's decplacecol value through TextMask, so an item allowing
    ''' no decimals cannot take fractional input here.
    ''' </summary>
    Private Sub TextEdit20_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit20.GotFocus
        With DataGridView1
            TextEdit20.Properties.Mask.EditMask = TextMask(.Item("decplacecol", .CurrentRow.Index).Value)
        End With
    End Sub

    Private Sub TextEdit20_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit20.KeyDown
        'To make entry as datagrid entry
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' Val returns 0 for blank or non-numeric text and reads only the leading number, so ""
            ' and "abc" are rejected while "5kg" is taken as 5. Zero and negative quantities are
            ' rejected too.
            If Val(TextEdit20.Text) <= 0 Then
                ToolStripStatusLabel1.Text = "Please Type " & DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value & " QUANTITY..!!"
                ' Timer1 is started together with the status-bar message and stopped, and the
                ' label hidden, once a valid quantity is accepted further down.
                Timer1.Enabled = True
                MsgBox("Please Type " & DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value & " QUANTITY..!!", MsgBoxStyle.Information, "QUANTITY..?!")
                ' Focus stays on the quantity editor and the current cell does not change, so the
                ' entry stays open until a positive quantity is typed.
                TextEdit20.Focus()
            Else
                With DataGridView1
                    ' The typed text is passed in place of qtycol because the cell is not updated
                    ' until CellLeave runs when the current cell moves. The two zero arguments are
                    ' fixed, and the rest come from the row's unit, price and decimal columns and
                    ' from DisType.
                    .Item("amountcol", .CurrentRow.Index).Value = AmountCalc(.Item("qtyunitcol", .CurrentRow.Index).Value, .Item("priceunitcol", .CurrentRow.Index).Value, TextEdit20.Text, .Item("pricecol", .CurrentRow.Index).Value, .Item("mainunitcol", .CurrentRow.Index).Value, .Item("innerunitcol", .CurrentRow.Index).Value, .Item("unitnoscol", .CurrentRow.Index).Value, .Item("unittypecol", .CurrentRow.Index).Value, 0, 0, .Item("decplacecol", .CurrentRow.Index).Value, DisType)
                    ' The amount cell always shows two decimal places, whatever decplacecol says
                    ' for the item.
                    .Item("amountcol", .CurrentRow.Index).Style.Format = GridMask(2)
                    ' The tax lookup and the total run after the row amount is written, so both
                    ' see the new value. TotalCalc comes last.
                    FindTaxLedger()
                    TotalCalc()
                    ' With multiple godowns, the godown panel takes the next step instead of the
                    ' unit or price cell. The panel is aligned to the editor's top and its
                    ' dropdown is prefilled with the row's godown name only when godidcol is above
                    ' zero.
                    If CSInvUseMultiGodown Then
                        GroupControl8.Visible = True
                        GroupControl8.Top = TextEdit20.Top
                        If CInt(DataGridView1.Item("godidcol", DataGridView1.CurrentRow.Index).Value) > 0 Then
                            ComboBoxEdit21.Text = DataGridView1.Item("godnamecol", DataGridView1.CurrentRow.Index).Value
                        Else
                            ComboBoxEdit21.Text = ""
                        End If
                        ' Focus leaves the editor without the current cell changing, so CellLeave
                        ' has not yet copied the typed quantity into the grid.
                        ComboBoxEdit21.Focus()
                    ElseIf .Item("unittypecol", .CurrentRow.Index).Value = "Multiple" Then 'Go QTY Unit Cell 
                        ' Changing CurrentCell fires CellLeave for the quantity cell, saving
                        ' TextEdit20's text, and then CellEnter for the unit cell, which opens
                        ' ComboBoxEdit4.
                        .CurrentCell = .Item("qtyunitcol", .CurrentRow.Index)
                    ElseIf .Item("unittypecol", .CurrentRow.Index).Value = "Single" Then  'Go to Purch Amount Cell
                        ' Single-unit items have no unit to choose, so entry jumps to the price
                        ' cell, whose CellEnter opens its text editor.
                        .CurrentCell = .Item("pricecol", .CurrentRow.Index)
                    End If
                    ' Reached after every accepted quantity, whichever branch ran above.
                    Timer1.Enabled = False
                    ToolStripStatusLabel1.Visible = False
                End With
            End If
        End If
    End Sub

    Private Sub ComboBoxEdit4_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit4.GotFocus
        ' The list pops open as soon as the dropdown gets focus, so the user can pick a unit
        ' without clicking the arrow.
        ComboBoxEdit4.ShowPopup()
    End Sub

    Private Sub ComboBoxEdit4_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit4.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            With DataGridView1
                ' Choosing the inner unit truncates the stored quantity with Int. For example,
                ' 2.75 becomes 2. Quantities reaching here were checked to be positive, so Int's
                ' rounding toward negative infinity acts as a plain truncation.
                If ComboBoxEdit4.Text = .Item("innerunitcol", .CurrentRow.Index).Value Then
                    .Item("qtycol", .CurrentRow.Index).Value = Int(.Item("qtycol", .CurrentRow.Index).Value)
                End If
                ' The dropdown's text is used as the quantity unit because qtyunitcol is written
                ' only when CellLeave fires on the move below. The quantity comes from qtycol,
                ' which may have just been truncated.
                .Item("amountcol", .CurrentRow.Index).Value = AmountCalc(ComboBoxEdit4.Text, .Item("priceunitcol", .CurrentRow.Index).Value, .Item("qtycol", .CurrentRow.Index).Value, .Item("pricecol", .CurrentRow.Index).Value, .Item("mainunitcol", .CurrentRow.Index).Value, .Item("innerunitcol", .CurrentRow.Index).Value, .Item("unitnoscol", .CurrentRow.Index).Value, .Item("unittypecol", .CurrentRow.Index).Value, 0, 0, .Item("decplacecol", .CurrentRow.Index).Value, DisType)
                .Item("amountcol", .CurrentRow.Index).Style.Format = GridMask(2)
                FindTaxLedger()
                TotalCalc()
                ' Moving to the price cell fires CellLeave for the unit column, which saves the
                ' choice and hides the dropdown, and then opens the price editor through
                ' CellEnter.
                .CurrentCell = .Item("pricecol", .CurrentRow.Index)
            End With
        End If
    End Sub

    Private Sub TextEdit22_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit22.GotFocus
        ' Prices are always entered with a fixed two-decimal mask, unlike quantities, whose mask
        ' follows the row's decplacecol.
        TextEdit22.Properties.Mask.EditMask = TextMask(2)
    End Sub

End Class
