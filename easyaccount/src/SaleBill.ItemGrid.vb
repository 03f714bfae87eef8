' Fills a sale bill's customer details from a lookup grid and runs in-place editing of the bill's
' item grid. Pressing Enter or Tab on the lookup grid first resets the customer fields. It then
' copies the chosen row into the bill header, works out the due date and shows the ledger balance
' before hiding the lookup. On the item grid, entering or clicking a cell lays a matching editor
' control over it, loaded with the cell's value; leaving the cell writes the editor's text back
' and hides it. The editor's Visible flag is the only link between the opening and closing
' handlers, and no editor opens while DGVLoad is True.
Imports System.Data.SqlClient
Partial Public Class SaleBill
    Inherits System.Windows.Forms.Form

    Private Sub PartyMastQueryDataGridView_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles PartyMastQueryDataGridView.KeyDown
        ' Error 13 is also raised when a cell holding DBNull is assigned to a String or Integer.
        ' For any field other than the customer ID or ledger ID, Resume Next then skips only that
        ' field and carries on, so a customer with such a blank column still gets the other fields
        ' filled and the lookup closed. A skipped field is left as a new bill has it, not as the
        ' previously chosen customer left it.
        Dim KeyField As Boolean = False
        On Error GoTo ErrHandler
        ' Only Enter and Tab take the highlighted row; any other key leaves the bill untouched.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' Clearing must run before the first copy, so that a field skipped by Resume Next
            ' shows the new-bill value and not the last customer's.
            ClearCustomerFields()
            With PartyMastQueryDataGridView

                ' Columns are read by name from the row that is current when the key is pressed. A
                ' missing column name raises an error that is not 13, so the handler reports it in
                ' a message box and the sub stops there.
                TextEdit3.Text = .Item("streetcol", .CurrentRow.Index).Value
                TextEdit4.Text = .Item("areacol", .CurrentRow.Index).Value
                TextEdit5.Text = .Item("placecol", .CurrentRow.Index).Value
                TextEdit6.Text = .Item("pincodecol", .CurrentRow.Index).Value
                ' KeyField is True only across the two ID assignments, so a mismatch on either one
                ' is reported instead of skipped. When that happens, the fields above already hold
                ' the new customer's values, while the failing ID and everything after it keep
                ' what ClearCustomerFields set.
                KeyField = True
                CustomerID = .Item("partyidcol", .CurrentRow.Index).Value
                LedgerID = .Item("ledgeridcol", .CurrentRow.Index).Value
                ' Reset right after the IDs, so a mismatch on any later field is skipped again.
                KeyField = False
                PriceGrp = .Item("pricegroupcol", .CurrentRow.Index).Value
                DisType = .Item("distypecol", .CurrentRow.Index).Value
                TextEdit8.Text = .Item("transportcol", .CurrentRow.Index).Value
                ' Counts the customer's due days forward from the bill date in DateEdit1; for
                ' example, a bill dated 1 March with 15 due days gets 16 March. A blank due-days
                ' cell makes CInt fail with error 13, so this line is skipped and the due date
                ' stays equal to the bill date.
                DateEdit6.DateTime = DateAdd(DateInterval.Day, CInt(.Item("duedayscol", .CurrentRow.Index).Value), DateEdit1.DateTime)
                CustDisPer = .Item("pdiscountcol", .CurrentRow.Index).Value
                TextEdit2.Text = .Item("namecol", .CurrentRow.Index).Value
                ' Focus moves on to ComboBoxEdit8 before the balance is looked up, so it has
                ' already moved if that lookup raises a reported error.
                ComboBoxEdit8.Focus()
                ' ShowBalOnEntryDate picks the date the balance is worked out for: the bill's date
                ' when True, CSToDate otherwise. Both cases use the LedgerID just copied and
                ' CurAcYear.
                If ShowBalOnEntryDate Then
                    ' Each returned pair overwrites the label, so when there are several, the last
                    ' one enumerated is what remains; when there are none, the label keeps the
                    ' previous customer's text. The amount is formatted with CSGenDecNos and
                    ' followed by the pair's string.
                    For Each kvp As KeyValuePair(Of Decimal, String) In CurBalance.CurLedBalance(LedgerID, DateEdit1.DateTime, CurAcYear)
                        LabelControl24.Text = Format(kvp.Key, CSGenDecNos) & " " & kvp.Value
                    Next
                Else
                    For Each kvp As KeyValuePair(Of Decimal, String) In CurBalance.CurLedBalance(LedgerID, CSToDate, CurAcYear)
                        LabelControl24.Text = Format(kvp.Key, CSGenDecNos) & " " & kvp.Value
                    Next
                End If
                ' These three steps close the lookup once every field has been tried, including
                ' any that were skipped through Resume Next.
                PartyMastQueryDataGridView.Visible = False
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
            End With
        End If

        ' Keeps the normal path from running on into the error handler.
        Exit Sub
ErrHandler:
        ' Any other error, or a mismatch on the customer ID or ledger ID, shows its number
        ' and text and leaves the sub, so the lookup grid, the timer and the status label stay as
        ' they were.
        If Err.Number = 13 And Not KeyField Then 'Type Mismatch
            Resume Next
        Else
            MsgBox(Err.Number & " - " & Err.Description) 'Display any other errors
        End If
    End Sub

    ''' <summary>
    ''' Before a customer is taken from the list, the fields it fills go back to how a new bill
    ''' has them, so a field skipped on a type mismatch never keeps the previous customer's value.
    ''' </summary>
    Private Sub ClearCustomerFields()
        TextEdit3.Text = ""
        TextEdit4.Text = ""
        TextEdit5.Text = ""
        TextEdit6.Text = ""
        TextEdit8.Text = ""
        ' The IDs go back to zero, and zero is the value an ID keeps if copying it from the lookup
        ' row fails.
        CustomerID = 0
        LedgerID = 0
        PriceGrp = ""
        CustDisPer = 0
        DisType = "LESS"
        ' With no due days added the due date equals the bill date, which is what the lookup
        ' leaves when the customer's due-days cell cannot be read.
        DateEdit6.DateTime = DateEdit1.DateTime
    End Sub

    ''' <summary>
    ''' Opens the overlay editor for the clicked cell. CellEnter fires only when a cell becomes
    ''' current, so clicking the cell that is already current raises only this event; this handler
    ''' repeats CellEnter's logic for that case, and any change to the column rules must be made in
    ''' both.
    ''' </summary>
    Private Sub DataGridView1_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        ' While DGVLoad is True no editor opens, and CellLeave then finds every editor hidden and
        ' writes nothing back.
        If DGVLoad = True Then Exit Sub
        With DataGridView1
            ' Clicks on the column header give a RowIndex of -1 and are ignored.
            If e.RowIndex < 0 Then Exit Sub
            ' On a "DC Bill", columns 1 and 2 get no editor.
            If ComboBoxEdit10.Text = "DC Bill" Then
                If e.ColumnIndex = 1 Or e.ColumnIndex = 2 Then Exit Sub
            End If
            ' A row whose unit type is "Single" gets no unit choice in columns 5 and 8.
            If .Item("unittypecol", e.RowIndex).Value = "Single" Then
                If e.ColumnIndex = 5 Or e.ColumnIndex = 8 Then Exit Sub
            End If
            ' Columns 1 to 10 each have their own overlay control; column 0 and any column past 10
            ' get none. CellLeave uses the same column-to-control pairs to copy the text back, so
            ' the pairs must match in all three handlers.
            If e.ColumnIndex = 1 Then
                TextEdit18.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                ' GetCellDisplayRectangle is relative to the grid, so adding the grid's Left and
                ' Top places the editor over the cell in the grid's parent; this works only while
                ' the editor shares that parent. The editor's size is taken from the current cell.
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
                TextEdit34.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                TextEdit34.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                TextEdit34.Visible = True
                TextEdit34.Focus()
            End If
            If e.ColumnIndex = 4 Then
                TextEdit20.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                TextEdit20.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                TextEdit20.Visible = True
                TextEdit20.Focus()
            End If
            ' Column 5 is edited through a drop-down of units instead of free text.
            If e.ColumnIndex = 5 Then
                ' A new bill (SalesBillID 0) presets the text from Salespercol, and a saved bill
                ' presets it from qtyunitcol. The text shown in the end is the cell's own value,
                ' assigned right after this block.
                If SalesBillID = 0 Then
                    With ComboBoxEdit4
                        .Properties.Items.Clear()
                        ' Inside With ComboBoxEdit4 the leading dot refers to the combo box, so
                        ' the grid has to be named in full. The list is rebuilt on every open from
                        ' the current row, so it offers only that row's main and inner unit.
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
                ComboBoxEdit4.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                ComboBoxEdit4.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                ComboBoxEdit4.Visible = True
                ComboBoxEdit4.Focus()
            End If
            If e.ColumnIndex = 6 Then
                TextEdit21.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                TextEdit21.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                TextEdit21.Visible = True
                TextEdit21.Focus()
            End If
            If e.ColumnIndex = 7 Then
                TextEdit22.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                TextEdit22.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                TextEdit22.Visible = True
                TextEdit22.Focus()
            End If
            ' Column 8 works like column 5 but uses ComboBoxEdit5, and a saved bill presets the
            ' text from priceunitcol.
            If e.ColumnIndex = 8 Then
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
                ComboBoxEdit5.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                ComboBoxEdit5.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                ComboBoxEdit5.Visible = True
                ComboBoxEdit5.Focus()
            End If
            If e.ColumnIndex = 9 Then
                TextEdit23.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                TextEdit23.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                TextEdit23.Visible = True
                TextEdit23.Focus()
            End If
            If e.ColumnIndex = 10 Then
                TextEdit14.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                TextEdit14.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                TextEdit14.Visible = True
                TextEdit14.Focus()
            End If
        End With
    End Sub

    ''' <summary>
    ''' Shows the same overlay editors as CellClick whenever keyboard or mouse makes a cell current,
    ''' with the same skips for DGVLoad, header rows, "DC Bill" and "Single" units.
    ''' </summary>
    Private Sub DataGridView1_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEnter
        ' When moving between cells, CellLeave for the old cell runs before this, so the old
        ' editor is written back and hidden before the new one is shown.
        If DGVLoad = True Then Exit Sub
        With DataGridView1
            If e.RowIndex < 0 Then Exit Sub
            If ComboBoxEdit10.Text = "DC Bill" Then
                If e.ColumnIndex = 1 Or e.ColumnIndex = 2 Then Exit Sub
            End If
            If .Item("unittypecol", e.RowIndex).Value = "Single" Then
                If e.ColumnIndex = 5 Or e.ColumnIndex = 8 Then Exit Sub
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
                TextEdit34.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                TextEdit34.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                TextEdit34.Visible = True
                TextEdit34.Focus()
            End If
            If e.ColumnIndex = 4 Then
                TextEdit20.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                TextEdit20.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                TextEdit20.Visible = True
                TextEdit20.Focus()
            End If
            If e.ColumnIndex = 5 Then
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
                ComboBoxEdit4.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                ComboBoxEdit4.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                ComboBoxEdit4.Visible = True
                ComboBoxEdit4.Focus()
            End If
            If e.ColumnIndex = 6 Then
                TextEdit21.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                TextEdit21.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                TextEdit21.Visible = True
                TextEdit21.Focus()
            End If
            If e.ColumnIndex = 7 Then
                TextEdit22.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                TextEdit22.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                TextEdit22.Visible = True
                TextEdit22.Focus()
            End If
            If e.ColumnIndex = 8 Then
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
                ComboBoxEdit5.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                ComboBoxEdit5.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                ComboBoxEdit5.Visible = True
                ComboBoxEdit5.Focus()
            End If
            If e.ColumnIndex = 9 Then
                TextEdit23.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                TextEdit23.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                TextEdit23.Visible = True
                TextEdit23.Focus()
            End If
            If e.ColumnIndex = 10 Then
                TextEdit14.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                TextEdit14.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                TextEdit14.Visible = True
                TextEdit14.Focus()
            End If
        End With
    End Sub

    ''' <summary>
    ''' Writes an open overlay's text back into the cell being left and hides the overlay. The
    ''' column index picks the control, using the same pairs as when the editor was opened.
    ''' </summary>
    Private Sub DataGridView1_CellLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellLeave
        With DataGridView1
            If e.ColumnIndex = 1 Then
                ' A hidden editor means none was opened for this cell, as for a skipped "DC Bill"
                ' or "Single" column or while DGVLoad was set, so the cell keeps its value.
                ' Leaving the whole sub is enough because only one column block can match.
                If TextEdit18.Visible = False Then Exit Sub
                ' The editor's text goes into the cell as it stands, and this handler makes no
                ' checks on it.
                .Item(e.ColumnIndex, e.RowIndex).Value = TextEdit18.Text
                TextEdit18.Visible = False
            End If
            If e.ColumnIndex = 2 Then
                If TextEdit19.Visible = False Then Exit Sub
                .Item(e.ColumnIndex, e.RowIndex).Value = TextEdit19.Text
                TextEdit19.Visible = False
            End If
            If e.ColumnIndex = 3 Then
                If TextEdit34.Visible = False Then Exit Sub
                .Item(e.ColumnIndex, e.RowIndex).Value = TextEdit34.Text
                TextEdit34.Visible = False
            End If
            If e.ColumnIndex = 4 Then
                If TextEdit20.Visible = False Then Exit Sub
                .Item(e.ColumnIndex, e.RowIndex).Value = TextEdit20.Text
                TextEdit20.Visible = False
            End If
            ' For the unit columns, the combo box's current text is what gets stored.
            If e.ColumnIndex = 5 Then
                If ComboBoxEdit4.Visible = False Then Exit Sub
                .Item(e.ColumnIndex, e.RowIndex).Value = ComboBoxEdit4.Text
                ComboBoxEdit4.Visible = False
            End If
            If e.ColumnIndex = 6 Then
                If TextEdit21.Visible = False Then Exit Sub
                .Item(e.ColumnIndex, e.RowIndex).Value = TextEdit21.Text
                TextEdit21.Visible = False
            End If
            If e.ColumnIndex = 7 Then
                If TextEdit22.Visible = False Then Exit Sub
                .Item(e.ColumnIndex, e.RowIndex).Value = TextEdit22.Text
                TextEdit22.Visible = False
            End If
            If e.ColumnIndex = 8 Then
                If ComboBoxEdit5.Visible = False Then Exit Sub
                .Item(e.ColumnIndex, e.RowIndex).Value = ComboBoxEdit5.Text
                ComboBoxEdit5.Visible = False
            End If
            If e.ColumnIndex = 9 Then
                If TextEdit23.Visible = False Then Exit Sub
                .Item(e.ColumnIndex, e.RowIndex).Value = TextEdit23.Text
                TextEdit23.Visible = False
            End If
            ' Column 10 is the last column with an editor; leaving a cell past it has nothing to
            ' write back.
            If e.ColumnIndex = 10 Then
                If TextEdit14.Visible = False Then Exit Sub
                .Item(e.ColumnIndex, e.RowIndex).Value = TextEdit14.Text
                TextEdit14.Visible = False
            End If
        End With
    End Sub
End Class
