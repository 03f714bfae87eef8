' Lets the user pick a supplier for a purchase order from a filtered party list, and opens an
' in-place editor over a clicked cell of the order's item grid. Gaining focus and every text
' change in the name box refill the party list with suppliers, or with customers and suppliers
' when UseCustSupList is True. The list is limited to MyCompanyID and CurAcYear, and to names
' matching the typed text when that text is not blank. Enter or Tab, in the box or in the list,
' copies the current list row into the address boxes and the shared SupplierID, LedgerID,
' PriceGrp, SupDisPer and DisType fields, then hides the list and moves on to TextEdit7.
' Validating keeps focus in the name box until the list has a row and the name is not blank.
Partial Public Class PurchaseOrder
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shows the party list each time the box gains focus and fills it with the same four-way
    ''' choice as TextEdit2_TextChanged, so the list matches the current text even before anything
    ''' is typed.
    ''' </summary>
    Private Sub TextEdit2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit2.GotFocus
        PartyMastQueryDataGridView.Visible = True
        ' UseCustSupList False lists only the Supplier party type; True passes both Customer and
        ' Supplier to the two-type queries.
        If UseCustSupList = False Then
            ' Trim makes a name of only spaces count as empty and load the unfiltered list, while
            ' the Like query receives the untrimmed text.
            If Trim(TextEdit2.Text) = "" Then
                Try
                    Me.TAPartyMastQuery.FillByPartyName(Me.EasyaccountDataSet.PartyMastQuery, MyCompanyID, "Supplier", CurAcYear)
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            Else
                Try
                    Me.TAPartyMastQuery.FillByPartyNameLike(Me.EasyaccountDataSet.PartyMastQuery, MyCompanyID, TextEdit2.Text, "Supplier", CurAcYear)
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            End If
        Else
            If Trim(TextEdit2.Text) = "" Then
                Try
                    Me.TAPartyMastQuery.FillByTwoPartyName(Me.EasyaccountDataSet.PartyMastQuery, MyCompanyID, "Customer", CurAcYear, "Supplier")
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            Else
                Try
                    Me.TAPartyMastQuery.FillByTwoPartyNameLike(Me.EasyaccountDataSet.PartyMastQuery, MyCompanyID, TextEdit2.Text, "Customer", CurAcYear, "Supplier")
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            End If
        End If
    End Sub

    ''' <summary>
    ''' Up or Down hands focus to the list so the user can move its current row, and Enter or Tab
    ''' then takes that row. The two If blocks are independent of each other.
    ''' </summary>
    Private Sub TextEdit2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit2.KeyDown
        On Error GoTo ErrorHandler
        If e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down Then
            ' With no rows there is nothing to move through, so focus stays in the box.
            If PartyMastQueryDataGridView.RowCount > 0 Then
                PartyMastQueryDataGridView.Focus()
            Else : TextEdit2.Focus()
            End If
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' The row copied is whatever row is current in the grid at this moment, so Enter
            ' pressed straight from the box takes that row without the user ever moving into the
            ' list.
            If PartyMastQueryDataGridView.RowCount > 0 Then
                With PartyMastQueryDataGridView
                    ' Assigning TextEdit2.Text raises TextChanged, which re-runs the fill with the
                    ' chosen name and moves CurrentRow. Keep the name assignment last, or the
                    ' later fields are read from a different fill.
                    TextEdit3.Text = "" : TextEdit4.Text = "" : TextEdit5.Text = "" : TextEdit6.Text = ""
                    ' Every target is reset before copying, so a cell skipped by the type-mismatch
                    ' handler leaves a blank or zero rather than the previous supplier's value;
                    ' DisType falls back to LESS.
                    SupplierID = 0 : LedgerID = 0 : PriceGrp = "" : SupDisPer = 0 : DisType = "LESS"
                    TextEdit3.Text = .Item("streetcol", .CurrentRow.Index).Value
                    TextEdit4.Text = .Item("areacol", .CurrentRow.Index).Value
                    TextEdit5.Text = .Item("placecol", .CurrentRow.Index).Value
                    TextEdit6.Text = .Item("pincodecol", .CurrentRow.Index).Value
                    SupplierID = .Item("partyidcol", .CurrentRow.Index).Value
                    LedgerID = .Item("ledgeridcol", .CurrentRow.Index).Value
                    PriceGrp = .Item("pricegroupcol", .CurrentRow.Index).Value
                    SupDisPer = .Item("discountcol", .CurrentRow.Index).Value
                    DisType = .Item("distypecol", .CurrentRow.Index).Value
                    TextEdit2.Text = .Item("namecol", .CurrentRow.Index).Value
                    ' Focus moves on before the list is hidden, and Timer1 and the status label
                    ' raised by the no-rows branch are turned off again.
                    TextEdit7.Focus()
                    PartyMastQueryDataGridView.Visible = False
                    Timer1.Enabled = False
                    ToolStripStatusLabel1.Visible = False
                End With
            Else
                ' Blanking the name raises TextChanged, which reloads the unfiltered list, so the
                ' next attempt starts from the full list.
                TextEdit2.Text = ""
                ToolStripStatusLabel1.Text = "Please Select SUPPLIER NAME..!!"
                ' Timer1 is switched on here and switched off by a successful selection in either
                ' KeyDown handler.
                Timer1.Enabled = True
                MsgBox("Please Select SUPPLIER NAME..!!", MsgBoxStyle.Information, "SUPPLIER NAME..!!")
                TextEdit2.Focus()
            End If
        End If
        Exit Sub
ErrorHandler:
        ' Error 13 is the VB type mismatch, raised here when a list cell holds a value the target
        ' cannot take, such as DBNull into a String or Decimal. Resume Next skips only that
        ' assignment, so the field stays cleared and the rest still run.
        If Err.Number = 13 Then Resume Next
        ' Any other error, such as an empty CurrentRow, shows its number and text and ends the
        ' handler. The fields after the failing line keep their cleared values, and focus does not
        ' move to TextEdit7.
        MsgBox(Err.Number & " - " & Err.Description)
    End Sub

    ''' <summary>
    ''' Each typed character is replaced by what TCase returns for it, given the text already in the
    ''' box, and the box inserts that returned character instead of the one typed.
    ''' </summary>
    Private Sub TextEdit2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit2.KeyPress
        e.KeyChar = TCase(e.KeyChar, TextEdit2.Text)
    End Sub

    ''' <summary>
    ''' Re-queries the party list on every change, including changes made in code such as the name
    ''' set on selection, so it must stay in step with TextEdit2_GotFocus. For example, typing a
    ''' second letter runs the Like query again with both letters.
    ''' </summary>
    Private Sub TextEdit2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit2.TextChanged
        If UseCustSupList = False Then
            If Trim(TextEdit2.Text) = "" Then
                Try
                    Me.TAPartyMastQuery.FillByPartyName(Me.EasyaccountDataSet.PartyMastQuery, MyCompanyID, "Supplier", CurAcYear)
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            Else
                Try
                    Me.TAPartyMastQuery.FillByPartyNameLike(Me.EasyaccountDataSet.PartyMastQuery, MyCompanyID, TextEdit2.Text, "Supplier", CurAcYear)
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            End If
        Else
            If Trim(TextEdit2.Text) = "" Then
                Try
                    Me.TAPartyMastQuery.FillByTwoPartyName(Me.EasyaccountDataSet.PartyMastQuery, MyCompanyID, "Customer", CurAcYear, "Supplier")
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            Else
                Try
                    Me.TAPartyMastQuery.FillByTwoPartyNameLike(Me.EasyaccountDataSet.PartyMastQuery, MyCompanyID, TextEdit2.Text, "Customer", CurAcYear, "Supplier")
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            End If
        End If
    End Sub

    ''' <summary>
    ''' Leaving the box is refused while the list has no rows or the name is blank, which forces a
    ''' choice before other fields. Or evaluates both sides, and either one alone cancels. A
    ''' non-blank name with at least one listed row passes, whether or not Enter or Tab copied a
    ''' row.
    ''' </summary>
    Private Sub TextEdit2_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextEdit2.Validating
        If PartyMastQueryDataGridView.RowCount <= 0 Or Trim(TextEdit2.Text) = "" Then
            e.Cancel = True
            TextEdit2.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Lets the user pick from inside the list after moving there with Up or Down; other keys keep
    ''' the grid's normal behaviour.
    ''' </summary>
    Private Sub PartyMastQueryDataGridView_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles PartyMastQueryDataGridView.KeyDown
        On Error GoTo ErrorHandler
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            With PartyMastQueryDataGridView
                ' Same selection steps as the Enter/Tab branch of TextEdit2_KeyDown; keep the two
                ' in step. The name is set last, since setting it re-runs the fill and moves the
                ' current row.
                TextEdit3.Text = "" : TextEdit4.Text = "" : TextEdit5.Text = "" : TextEdit6.Text = ""
                SupplierID = 0 : LedgerID = 0 : PriceGrp = "" : SupDisPer = 0 : DisType = "LESS"
                TextEdit3.Text = .Item("streetcol", .CurrentRow.Index).Value
                TextEdit4.Text = .Item("areacol", .CurrentRow.Index).Value
                TextEdit5.Text = .Item("placecol", .CurrentRow.Index).Value
                TextEdit6.Text = .Item("pincodecol", .CurrentRow.Index).Value
                SupplierID = .Item("partyidcol", .CurrentRow.Index).Value
                LedgerID = .Item("ledgeridcol", .CurrentRow.Index).Value
                PriceGrp = .Item("pricegroupcol", .CurrentRow.Index).Value
                SupDisPer = .Item("discountcol", .CurrentRow.Index).Value
                DisType = .Item("distypecol", .CurrentRow.Index).Value
                TextEdit2.Text = .Item("namecol", .CurrentRow.Index).Value
                TextEdit7.Focus()
                PartyMastQueryDataGridView.Visible = False
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
            End With
        End If
        Exit Sub
ErrorHandler:
        ' Error 13 (type mismatch, e.g. DBNull) skips just the failing assignment, which leaves
        ' that field cleared. Any other error, including no current row, ends
        ' the selection after a message.
        If Err.Number = 13 Then Resume Next
        MsgBox(Err.Number & " - " & Err.Description)
    End Sub

    ''' <summary>
    ''' Enter or Tab from TextEdit9 moves focus to ComboBoxEdit7; any other key is left to the box.
    ''' </summary>
    Private Sub TextEdit9_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit9.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ComboBoxEdit7.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Opens one overlay editor over the clicked cell of the item grid, chosen by column index 1 to
    ''' 8; a click in column 0 or past column 8 opens nothing. Each editor receives the cell value,
    ''' is placed over the cell and takes focus.
    ''' </summary>
    Private Sub DataGridView1_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        ' Clicks are ignored while LoadingExData is True.
        If LoadingExData = True Then Exit Sub
        With DataGridView1
            Dim Cell As Rectangle
            ' A header click gives RowIndex -1, and this exit must come before the unit type test,
            ' which would otherwise index row -1.
            If e.RowIndex < 0 Then Exit Sub
            ' For a row whose unit type is Single, the quantity-unit and rate-unit columns 4 and 7
            ' stay closed to editing.
            If .Item("unittypecol", e.RowIndex).Value = "Single" AndAlso (e.ColumnIndex = 4 Or e.ColumnIndex = 7) Then Exit Sub 'if single unit selected then exit
            If e.ColumnIndex = 1 Then 'product column
                TextEdit18.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                ' GetCellDisplayRectangle is relative to the grid's client area, so the grid's
                ' Left and Top are added to place the editor in the grid's parent. A cell at X
                ' 120, Y 44 in a grid at Left 10, Top 200 puts the editor at 130, 244. Width and
                ' height are taken from CurrentCell.
                Cell = .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False)
                TextEdit18.SetBounds(Cell.X + .Left, Cell.Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                TextEdit18.Visible = True
                TextEdit18.Focus()
            End If
            If e.ColumnIndex = 2 Then 'Pack column
                TextEdit19.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                Cell = .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False)
                TextEdit19.SetBounds(Cell.X + .Left, Cell.Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                TextEdit19.Visible = True
                TextEdit19.Focus()
            End If
            If e.ColumnIndex = 3 Then ' QTY column
                TextEdit20.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                Cell = .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False)
                TextEdit20.SetBounds(Cell.X + .Left, Cell.Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                TextEdit20.Visible = True
                TextEdit20.Focus()
            End If
            If e.ColumnIndex = 4 Then 'QTY Unit column
                ' Both unit lists hold the row's main and inner unit. A new order (PurchaseOrderID
                ' 0) preselects purpercol, and an existing one preselects the saved qtyunitcol. A
                ' negative ID leaves the list as it was.
                If PurchaseOrderID = 0 Then
                    With ComboBoxEdit4
                        .Properties.Items.Clear()
                        .Properties.Items.Add(DataGridView1.Item("mainunitcol", DataGridView1.CurrentRow.Index).Value)
                        .Properties.Items.Add(DataGridView1.Item("innerunitcol", DataGridView1.CurrentRow.Index).Value)
                        .Text = DataGridView1.Item("purpercol", DataGridView1.CurrentRow.Index).Value
                    End With
                ElseIf PurchaseOrderID > 0 Then
                    With ComboBoxEdit4
                        .Properties.Items.Clear()
                        .Properties.Items.Add(DataGridView1.Item("mainunitcol", DataGridView1.CurrentRow.Index).Value)
                        .Properties.Items.Add(DataGridView1.Item("innerunitcol", DataGridView1.CurrentRow.Index).Value)
                        .Text = DataGridView1.Item("qtyunitcol", DataGridView1.CurrentRow.Index).Value
                    End With
                End If
                ' The clicked cell's own value then overwrites the preselected text, so the box
                ' opens showing what the cell holds while the list still offers both units.
                ComboBoxEdit4.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                Cell = .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False)
                ComboBoxEdit4.SetBounds(Cell.X + .Left, Cell.Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                ComboBoxEdit4.Visible = True
                ComboBoxEdit4.Focus()
            End If
            If e.ColumnIndex = 5 Then 'Free QTY column
                TextEdit21.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                Cell = .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False)
                TextEdit21.SetBounds(Cell.X + .Left, Cell.Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                TextEdit21.Visible = True
                TextEdit21.Focus()
            End If
            If e.ColumnIndex = 6 Then 'Rate column
                TextEdit22.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                Cell = .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False)
                TextEdit22.SetBounds(Cell.X + .Left, Cell.Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                TextEdit22.Visible = True
                TextEdit22.Focus()
            End If
            If e.ColumnIndex = 7 Then 'Rate Unit column
                ' Same as column 4, except that an existing order preselects priceunitcol.
                If PurchaseOrderID = 0 Then
                    With ComboBoxEdit5
                        .Properties.Items.Clear()
                        .Properties.Items.Add(DataGridView1.Item("mainunitcol", DataGridView1.CurrentRow.Index).Value)
                        .Properties.Items.Add(DataGridView1.Item("innerunitcol", DataGridView1.CurrentRow.Index).Value)
                        .Text = DataGridView1.Item("purpercol", DataGridView1.CurrentRow.Index).Value
                    End With
                ElseIf PurchaseOrderID > 0 Then
                    With ComboBoxEdit5
                        .Properties.Items.Clear()
                        .Properties.Items.Add(DataGridView1.Item("mainunitcol", DataGridView1.CurrentRow.Index).Value)
                        .Properties.Items.Add(DataGridView1.Item("innerunitcol", DataGridView1.CurrentRow.Index).Value)
                        .Text = DataGridView1.Item("priceunitcol", DataGridView1.CurrentRow.Index).Value
                    End With
                End If
                ' As in column 4, the cell's own value replaces the preselected unit text.
                ComboBoxEdit5.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                Cell = .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False)
                ComboBoxEdit5.SetBounds(Cell.X + .Left, Cell.Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                ComboBoxEdit5.Visible = True
                ComboBoxEdit5.Focus()
            End If
            If e.ColumnIndex = 8 Then 'amount column
                TextEdit23.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                Cell = .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False)
                TextEdit23.SetBounds(Cell.X + .Left, Cell.Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                TextEdit23.Visible = True
                TextEdit23.Focus()
            End If
        End With
    End Sub

End Class
