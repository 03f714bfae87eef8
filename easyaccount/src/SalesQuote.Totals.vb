' Turns typed price, price-unit and discount values into a line amount for the current row of
' DataGridView1, and keeps the quote totals up to date. Each Enter or Tab handler passes the row's
' cells and the edited value to CurBalance.AmountCalc, writes the result into amountcol, then
' calls FindTaxLedger and TotalCalc before moving the current cell on. TotalCalc sums the item
' amounts and the Add/Less rows of DataGridView2 into two labels. For DataGridView2, editor
' controls are laid over a cell when it is clicked or entered, and their text is copied back into
' the cell when it is left.
Partial Public Class SalesQuote
    Inherits System.Windows.Forms.Form

    Private Sub TextEdit22_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit22.KeyDown
        ' Ctrl+Q in the price box opens GroupControl12 and moves focus to TextEdit30 instead of
        ' committing the price.
        If e.Control = True AndAlso e.KeyCode = Keys.Q Then
            GroupControl12.Visible = True
            TextEdit30.Focus()
        ElseIf e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' Val returns 0 for blank or non-numeric text, so an empty price box is rejected along
            ' with zero and negative prices. The status label, Timer1 and a message box name the
            ' item from the current row, and focus stays in the price box.
            If Val(TextEdit22.Text) <= 0 Then
                    ToolStripStatusLabel1.Text = "Please Type " & DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value & " PRICE..!!"
                    Timer1.Enabled = True
                    MsgBox("Please Type " & DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value & " PRICE..!!", MsgBoxStyle.Information, "PRICE..?!")
                    TextEdit22.Focus()
                Exit Sub
            End If
            With DataGridView1
                TextEdit22.Properties.Mask.EditMask = CurBalance.TextMask(2)
                ' The typed price goes in the fourth argument, where the other handlers pass the
                ' row's stored pricecol value. Every other argument comes from the current row's
                ' cells, with DisType last.
                .Item("amountcol", .CurrentRow.Index).Value = CurBalance.AmountCalc(.Item("qtyunitcol", .CurrentRow.Index).Value, .Item("priceunitcol", .CurrentRow.Index).Value, .Item("qtycol", .CurrentRow.Index).Value, TextEdit22.Text, .Item("mainunitcol", .CurrentRow.Index).Value, .Item("innerunitcol", .CurrentRow.Index).Value, .Item("unitnoscol", .CurrentRow.Index).Value, .Item("unittypecol", .CurrentRow.Index).Value, .Item("discol", .CurrentRow.Index).Value, .Item("schemediscol", .CurrentRow.Index).Value, .Item("decplacecol", .CurrentRow.Index).Value, DisType)
                .Item("amountcol", .CurrentRow.Index).Style.Format = CurBalance.GridMask(2)
                ' Tax ledger lookup and totals run after amountcol is written, so they see the new
                ' line amount.
                FindTaxLedger()
                TotalCalc()
                ' Multiple-unit items move next to priceunitcol so the price unit can be chosen.
                ' Single-unit items skip straight to the discount column. Any other unittype value
                ' leaves the current cell where it is.
                If .Item("unittypecol", .CurrentRow.Index).Value = "Multiple" Then
                    .CurrentCell = .Item("priceunitcol", .CurrentRow.Index)
                ElseIf .Item("unittypecol", .CurrentRow.Index).Value = "Single" Then
                    .CurrentCell = .Item("discol", .CurrentRow.Index)
                End If
                ' On success, the timer started by an earlier rejected entry is stopped and the
                ' status message is hidden.
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
            End With
        End If
    End Sub

    Private Sub ComboBoxEdit5_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit5.GotFocus
        ' Opens the drop-down as soon as the box gets focus, so the list appears without a click.
        ComboBoxEdit5.ShowPopup()
    End Sub
    Private Sub ComboBoxEdit5_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit5.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            With DataGridView1
                ' ComboBoxEdit5's text goes in the second argument, the slot the price handler
                ' fills from priceunitcol. The chosen price unit is therefore used directly rather
                ' than the cell's value.
                .Item("amountcol", .CurrentRow.Index).Value = CurBalance.AmountCalc(.Item("qtyunitcol", .CurrentRow.Index).Value, ComboBoxEdit5.Text, .Item("qtycol", .CurrentRow.Index).Value, .Item("pricecol", .CurrentRow.Index).Value, .Item("mainunitcol", .CurrentRow.Index).Value, .Item("innerunitcol", .CurrentRow.Index).Value, .Item("unitnoscol", .CurrentRow.Index).Value, .Item("unittypecol", .CurrentRow.Index).Value, .Item("discol", .CurrentRow.Index).Value, .Item("schemediscol", .CurrentRow.Index).Value, .Item("decplacecol", .CurrentRow.Index).Value, DisType)
                .Item("amountcol", .CurrentRow.Index).Style.Format = CurBalance.GridMask(2)
                FindTaxLedger()
                TotalCalc()
                .CurrentCell = .Item("discol", .CurrentRow.Index)
            End With
        End If
    End Sub
    Private Sub TextEdit23_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit23.GotFocus
        ' The two-place text mask is applied on focus and again after the discount is accepted.
        TextEdit23.Properties.Mask.EditMask = CurBalance.TextMask(2)
    End Sub
    Private Sub TextEdit23_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit23.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' Only negative discounts are rejected. Val gives 0 for blank text, so a blank box
            ' passes this check and is filled in just below.
            If Val(TextEdit23.Text) < 0 Then
                    ToolStripStatusLabel1.Text = "Please Type " & DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value & " DISCOUNT %..!!"
                    Timer1.Enabled = True
                    MsgBox("Please Type " & DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value & " DISCOUNT %..!!", MsgBoxStyle.Information, "DISCOUNT %..?!")
                    TextEdit23.Focus()
                Exit Sub
            End If
            With DataGridView1
                ' Blank text is replaced by "0.00" so AmountCalc receives a numeric string rather
                ' than an empty one.
                If Trim(TextEdit23.Text) = "" Then
                    TextEdit23.Text = "0.00"
                End If
                TextEdit23.Properties.Mask.EditMask = CurBalance.TextMask(2)
                ' The discount text goes in the ninth argument, the slot the other handlers fill
                ' from discol.
                .Item("amountcol", .CurrentRow.Index).Value = CurBalance.AmountCalc(.Item("qtyunitcol", .CurrentRow.Index).Value, .Item("priceunitcol", .CurrentRow.Index).Value, .Item("qtycol", .CurrentRow.Index).Value, .Item("pricecol", .CurrentRow.Index).Value, .Item("mainunitcol", .CurrentRow.Index).Value, .Item("innerunitcol", .CurrentRow.Index).Value, .Item("unitnoscol", .CurrentRow.Index).Value, .Item("unittypecol", .CurrentRow.Index).Value, TextEdit23.Text, .Item("schemediscol", .CurrentRow.Index).Value, .Item("decplacecol", .CurrentRow.Index).Value, DisType)
                .Item("amountcol", .CurrentRow.Index).Style.Format = CurBalance.GridMask(2)
                FindTaxLedger()
                TotalCalc()
                ' When CSInvUseDealerOpt is set, entry continues in the scheme discount column.
                ' Otherwise the row is finished and entry moves to the next row's item code.
                If CSInvUseDealerOpt = True Then
                    .CurrentCell = .Item("schemediscol", .CurrentRow.Index)
                Else
                    ' At the last row a new row is appended first, with olditemidcol set to 0, so
                    ' there is always a next row to move to.
                    If .CurrentRow.Index = .RowCount - 1 Then
                        .Rows.Add()
                        .Item("olditemidcol", .CurrentRow.Index + 1).Value = 0
                    End If
                    .CurrentCell = .Item("itemcodecol", .CurrentRow.Index + 1)
                    ' After the move, CurrentRow is the next row, so this writes that row's
                    ' 1-based serial number. For example, leaving row index 2 as the last row adds
                    ' row 3, moves there and sets its slnocol to 4.
                    .Item("slnocol", .CurrentRow.Index).Value = .CurrentRow.Index + 1
                End If
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
            End With
        End If
    End Sub
    ''' <summary>
    ''' Does nothing while DGVLoad is True. Label2 gets the sum of amountcol over every row of
    ''' DataGridView1. Label1 gets that sum plus the Add rows, minus the Less rows of DataGridView2,
    ''' plus TextEdit17. For example, item amounts of 100 and 50, an Add row of 20, a Less row of 5
    ''' and TextEdit17 at 2.5 give 150 in Label2 and 167.5 in Label1. Both values are formatted
    ''' through GetLabelAlign.
    ''' </summary>
    Private Function TotalCalc()
        If DGVLoad = False Then
            Dim I As Integer
            Dim NetTotal, TotalSum As Decimal
            NetTotal = 0.0 : TotalSum = 0.0

            For I = 0 To DataGridView1.RowCount - 1
                NetTotal = NetTotal + DataGridView1.Item("amountcol", I).Value
            Next
            Label2.Text = GetLabelAlign(Label2, Label2.Left, Label2.Width, NetTotal)

            If DataGridView2.RowCount > 0 Then
                For I = 0 To DataGridView2.RowCount - 1
                    ' Rows whose type is neither "Add" nor "Less" add nothing to the adjustment
                    ' total.
                    If DataGridView2.Item("addlessCol", I).Value = "Add" Then
                        TotalSum = TotalSum + CDec(DataGridView2.Item("amountcol1", I).Value)
                    ElseIf DataGridView2.Item("addlesscol", I).Value = "Less" Then
                        TotalSum = TotalSum - CDec(DataGridView2.Item("amountcol1", I).Value)
                    End If
                Next
            End If

            Label1.Text = GetLabelAlign(Label1, Label1.Left, Label1.Width, NetTotal + TotalSum + CDec(TextEdit17.Text))
        End If
    End Function

    Private Sub DataGridView2_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView2.CellClick
        ' CellClick and CellEnter share the same body. Both are skipped while DataLoadDGV2 is
        ' True, so filling the grid does not pop up editors.
        If DataLoadDGV2 = True Then Exit Sub
        With DataGridView2
            If e.RowIndex >= 0 Then
                ' Column 0 gets the Add/Less combo. Its list is rebuilt on each entry so it holds
                ' exactly those two choices.
                If e.ColumnIndex = 0 Then
                    ComboBoxEdit6.Properties.Items.Clear()
                    ComboBoxEdit6.Properties.Items.Add("Add")
                    ComboBoxEdit6.Properties.Items.Add("Less")
                    ' A row with a positive amount keeps its stored Add or Less choice. Rows with
                    ' a zero or negative amount start at "Add".
                    If CDec(.Item("amountcol1", e.RowIndex).Value) > 0 Then
                        ComboBoxEdit6.Text = DataGridView2.Item("addlesscol", DataGridView2.CurrentRow.Index).Value
                    Else
                        ComboBoxEdit6.Text = "Add"
                    End If
                    ' GetCellDisplayRectangle is relative to the grid, so adding the grid's Left
                    ' and Top places the editor over the cell within the grid's container. Width
                    ' and height match the current cell.
                    ComboBoxEdit6.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    ComboBoxEdit6.Visible = True
                    ComboBoxEdit6.Focus()
                End If
                ' Columns 1 and 2 use TextEdit24 and TextEdit25, each seeded with the cell's
                ' current value.
                If e.ColumnIndex = 1 Then
                    TextEdit24.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit24.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit24.Visible = True
                    TextEdit24.Focus()
                End If
                If e.ColumnIndex = 2 Then
                    TextEdit25.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit25.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit25.Visible = True
                    TextEdit25.Focus()
                End If
            End If
        End With
    End Sub
    Private Sub DataGridView2_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView2.CellEnter
        ' Repeats the CellClick logic so that moving into a cell with the keyboard shows the same
        ' editor as a click does.
        If DataLoadDGV2 = True Then Exit Sub
        With DataGridView2
            If e.RowIndex >= 0 Then
                If e.ColumnIndex = 0 Then
                    ComboBoxEdit6.Properties.Items.Clear()
                    ComboBoxEdit6.Properties.Items.Add("Add")
                    ComboBoxEdit6.Properties.Items.Add("Less")
                    If CDec(.Item("amountcol1", e.RowIndex).Value) > 0 Then
                        ComboBoxEdit6.Text = DataGridView2.Item("addlesscol", DataGridView2.CurrentRow.Index).Value
                    Else
                        ComboBoxEdit6.Text = "Add"
                    End If
                    ComboBoxEdit6.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    ComboBoxEdit6.Visible = True
                    ComboBoxEdit6.Focus()
                End If
                If e.ColumnIndex = 1 Then
                    TextEdit24.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit24.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit24.Visible = True
                    TextEdit24.Focus()
                End If
                If e.ColumnIndex = 2 Then
                    TextEdit25.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit25.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit25.Visible = True
                    TextEdit25.Focus()
                End If
            End If
        End With
    End Sub
    ''' <summary>
    ''' Copies the overlay editor's text back into the cell being left and hides the editor. The
    ''' visibility check stops a hidden editor, whose text may be left over from another cell, from
    ''' overwriting the value.
    ''' </summary>
    Private Sub DataGridView2_CellLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView2.CellLeave
        With DataGridView2
            If e.ColumnIndex = 0 Then
                If ComboBoxEdit6.Visible = False Then Exit Sub
                .Item(e.ColumnIndex, e.RowIndex).Value = ComboBoxEdit6.Text
                ComboBoxEdit6.Visible = False

            End If
            If e.ColumnIndex = 1 Then
                If TextEdit24.Visible = False Then Exit Sub
                .Item(e.ColumnIndex, e.RowIndex).Value = TextEdit24.Text
                TextEdit24.Visible = False
            End If
            If e.ColumnIndex = 2 Then
                If TextEdit25.Visible = False Then Exit Sub
                .Item(e.ColumnIndex, e.RowIndex).Value = TextEdit25.Text
                TextEdit25.Visible = False
            End If
        End With
    End Sub
    Private Sub ComboBoxEdit6_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit6.GotFocus
        ' Opens the Add/Less list as soon as the combo gets focus.
        ComboBoxEdit6.ShowPopup()
    End Sub
    Private Sub ComboBoxEdit6_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit6.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' A blank choice keeps focus in the combo and changes nothing.
            If Trim(ComboBoxEdit6.Text) = "" Then
                Exit Sub
            End If
            With DataGridView2
                ' Moving CurrentCell raises CellLeave for the Add/Less column, which stores the
                ' combo's text in the row and hides the combo.
                .CurrentCell = .Item("detailscol", .CurrentRow.Index)
            End With
        End If
    End Sub


End Class
