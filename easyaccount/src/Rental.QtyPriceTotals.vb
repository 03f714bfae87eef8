' Drives keyboard entry of the item lines in DataGridView1 through floating editors for quantity,
' quantity unit, free count, price, price unit and discount, each committed with Enter or Tab. A
' committed value is checked, the line amount is rebuilt with CurBalance.AmountCalc into
' amountcol, FindTaxLedger and TotalCalc run, and the current cell moves on to the next field of
' the row. TotalCalc adds every item amount, applies the Add and Less rows of DataGridView2 plus
' TextEdit17, and writes the results to Label2 and Label1. DataGridView2 cells are edited through
' ComboBoxEdit6, TextEdit24 and TextEdit25, laid over the cell on click or entry and copied back
' on leave. The flags DGVLoad and DataLoadDGV2 stop totals and editor placement while the grids
' are being filled.
Imports System.Data.OleDb
Imports System.Drawing.Printing
Imports easyaccount.ModuleReports
Partial Public Class Rental
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Commits the quantity typed in TextEdit20 for the current row, and passes the editor text in
    ''' place of qtycol as the third AmountCalc argument.
    ''' </summary>
    Private Sub TextEdit20_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit20.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' Val gives 0 for blank or non-numeric text, so blank, "0", "-2" and "abc" are all
            ' refused and only a quantity above zero passes.
            If Val(TextEdit20.Text) <= 0 Then
                ToolStripStatusLabel1.Text = "Please Type " & DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value & " QUANTITY..!!"
                ' Timer1 is switched on together with the status message on every refusal in this
                ' file, and switched off again once a value is accepted.
                Timer1.Enabled = True
                MsgBox("Please Type " & DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value & " QUANTITY..!!", MsgBoxStyle.Information, "QUANTITY..?!")
                TextEdit20.Focus()
            Else
                With DataGridView1
                    ' The amount must be written before FindTaxLedger and TotalCalc run, because
                    ' TotalCalc reads amountcol back from every row; reversing the order would
                    ' total the old amount.
                    .Item("amountcol", .CurrentRow.Index).Value = CurBalance.AmountCalc(.Item("qtyunitcol", .CurrentRow.Index).Value, .Item("priceunitcol", .CurrentRow.Index).Value, TextEdit20.Text, .Item("pricecol", .CurrentRow.Index).Value, .Item("mainunitcol", .CurrentRow.Index).Value, .Item("innerunitcol", .CurrentRow.Index).Value, .Item("unitnoscol", .CurrentRow.Index).Value, .Item("unittypecol", .CurrentRow.Index).Value, .Item("discol", .CurrentRow.Index).Value, .Item("schemediscol", .CurrentRow.Index).Value, .Item("decplacecol", .CurrentRow.Index).Value, DisType)
                    .Item("amountcol", .CurrentRow.Index).Style.Format = CurBalance.GridMask(2)
                    FindTaxLedger()
                    TotalCalc()
                    ' With multiple godowns, the godown picker is shown level with the quantity
                    ' editor and takes focus instead of the grid moving on; the row's godown name
                    ' is prefilled only when godidcol is above zero.
                    If CSInvUseMultiGodown Then
                        GroupControl4.Visible = True
                        GroupControl4.Top = TextEdit20.Top
                        If CInt(DataGridView1.Item("godidcol", DataGridView1.CurrentRow.Index).Value) > 0 Then
                            ComboBoxEdit21.Text = DataGridView1.Item("godnamecol", DataGridView1.CurrentRow.Index).Value
                        Else
                            ComboBoxEdit21.Text = ""
                        End If
                        ComboBoxEdit21.Focus()
                    Else
                        ' Chooses the next field by unit type: "Multiple" goes to the quantity
                        ' unit, and "Single" goes to the free count when the dealer option is on,
                        ' otherwise to the price. Any other unit type leaves the current cell
                        ' where it is.
                        If .Item("unittypecol", .CurrentRow.Index).Value = "Multiple" Then
                            .CurrentCell = .Item("qtyunitcol", .CurrentRow.Index)
                        ElseIf .Item("unittypecol", .CurrentRow.Index).Value = "Single" Then
                            If CSInvUseDealerOpt Then
                                .CurrentCell = .Item("freecol", .CurrentRow.Index)
                            Else
                                .CurrentCell = .Item("pricecol", .CurrentRow.Index)
                            End If
                        End If
                    End If
                    ' Reached only after a value is accepted, so a warning raised by an earlier
                    ' refusal is cleared here.
                    Timer1.Enabled = False
                    ToolStripStatusLabel1.Visible = False
                End With
            End If
        End If
    End Sub
    ''' <summary>
    ''' Opening the list on focus lets the user pick a unit with the arrow keys straight away.
    ''' </summary>
    Private Sub ComboBoxEdit4_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit4.GotFocus
        ComboBoxEdit4.ShowPopup()
    End Sub

    ''' <summary>
    ''' Commits the quantity unit chosen in ComboBoxEdit4, which is passed to AmountCalc in place of
    ''' qtyunitcol.
    ''' </summary>
    Private Sub ComboBoxEdit4_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit4.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            With DataGridView1
                ' When the inner unit is chosen, the stored quantity is cut to a whole number
                ' first; for example 2.75 becomes 2, and that whole value is what AmountCalc
                ' receives.
                If ComboBoxEdit4.Text = .Item("innerunitcol", .CurrentRow.Index).Value Then
                    .Item("qtycol", .CurrentRow.Index).Value = Int(.Item("qtycol", .CurrentRow.Index).Value)
                End If
                .Item("amountcol", .CurrentRow.Index).Value = CurBalance.AmountCalc(ComboBoxEdit4.Text, .Item("priceunitcol", .CurrentRow.Index).Value, .Item("qtycol", .CurrentRow.Index).Value, .Item("pricecol", .CurrentRow.Index).Value, .Item("mainunitcol", .CurrentRow.Index).Value, .Item("innerunitcol", .CurrentRow.Index).Value, .Item("unitnoscol", .CurrentRow.Index).Value, .Item("unittypecol", .CurrentRow.Index).Value, .Item("discol", .CurrentRow.Index).Value, .Item("schemediscol", .CurrentRow.Index).Value, .Item("decplacecol", .CurrentRow.Index).Value, DisType)
                .Item("amountcol", .CurrentRow.Index).Style.Format = CurBalance.GridMask(2)
                FindTaxLedger()
                TotalCalc()
                ' The quantity unit step always ends on the free count or the price, depending on
                ' the dealer option.
                If CSInvUseDealerOpt Then
                    .CurrentCell = .Item("freecol", .CurrentRow.Index)
                Else
                    .CurrentCell = .Item("pricecol", .CurrentRow.Index)
                End If
            End With
        End If
    End Sub
    ''' <summary>
    ''' The free count mask follows the current item's decplacecol each time the editor gains focus,
    ''' so precision can differ from row to row.
    ''' </summary>
    Private Sub TextEdit21_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit21.GotFocus
        With DataGridView1
            TextEdit21.Properties.Mask.EditMask = CurBalance.TextMask(.Item("decplacecol", .CurrentRow.Index).Value)
        End With
    End Sub
    ''' <summary>
    ''' The free count allows zero and refuses only negatives. Unlike the other editors it does not
    ''' rebuild the amount or the totals, and only moves on to the price.
    ''' </summary>
    Private Sub TextEdit21_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit21.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
                If Val(TextEdit21.Text) < 0 Then
                    ToolStripStatusLabel1.Text = "Please Type " & DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value & " FREE NOS..!!"
                    Timer1.Enabled = True
                    MsgBox("Please Type " & DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value & " FREE NOS..!!", MsgBoxStyle.Information, "FREE NOS..?!")
                    TextEdit21.Focus()
                Else
                    With DataGridView1
                        .CurrentCell = .Item("pricecol", .CurrentRow.Index)
                        Timer1.Enabled = False
                        ToolStripStatusLabel1.Visible = False
                    End With
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Ctrl+Q is tested before Enter and Tab, so it opens GroupControl12 and moves focus to
    ''' TextEdit30 without committing the price.
    ''' </summary>
    Private Sub TextEdit22_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit22.KeyDown
        If e.Control = True AndAlso e.KeyCode = Keys.Q Then
            GroupControl12.Visible = True
            TextEdit30.Focus()
        ElseIf e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' The price must be above zero, and Val turns blank or non-numeric text into 0, so
            ' such text is refused.
            If Val(TextEdit22.Text) <= 0 Then
                ToolStripStatusLabel1.Text = "Please Type " & DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value & " PRICE..!!"
                Timer1.Enabled = True
                MsgBox("Please Type " & DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value & " PRICE..!!", MsgBoxStyle.Information, "PRICE..?!")
                TextEdit22.Focus()
            Else
                With DataGridView1
                    ' The price mask is reset to two decimals whatever the item's decplacecol
                    ' holds.
                    TextEdit22.Properties.Mask.EditMask = CurBalance.TextMask(2)
                    .Item("amountcol", .CurrentRow.Index).Value = CurBalance.AmountCalc(.Item("qtyunitcol", .CurrentRow.Index).Value, .Item("priceunitcol", .CurrentRow.Index).Value, .Item("qtycol", .CurrentRow.Index).Value, TextEdit22.Text, .Item("mainunitcol", .CurrentRow.Index).Value, .Item("innerunitcol", .CurrentRow.Index).Value, .Item("unitnoscol", .CurrentRow.Index).Value, .Item("unittypecol", .CurrentRow.Index).Value, .Item("discol", .CurrentRow.Index).Value, .Item("schemediscol", .CurrentRow.Index).Value, .Item("decplacecol", .CurrentRow.Index).Value, DisType)
                    .Item("amountcol", .CurrentRow.Index).Style.Format = CurBalance.GridMask(2)
                    FindTaxLedger()
                    TotalCalc()
                    ' "Multiple" items go on to the price unit and "Single" items skip straight to
                    ' the discount.
                    If .Item("unittypecol", .CurrentRow.Index).Value = "Multiple" Then
                        .CurrentCell = .Item("priceunitcol", .CurrentRow.Index)
                    ElseIf .Item("unittypecol", .CurrentRow.Index).Value = "Single" Then
                        .CurrentCell = .Item("discol", .CurrentRow.Index)
                    End If
                    Timer1.Enabled = False
                    ToolStripStatusLabel1.Visible = False
                End With
            End If
        End If
    End Sub
    ''' <summary>
    ''' Opens the price unit list on focus, as the quantity unit editor does.
    ''' </summary>
    Private Sub ComboBoxEdit5_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit5.GotFocus
        ComboBoxEdit5.ShowPopup()
    End Sub

    ''' <summary>
    ''' Commits the price unit in ComboBoxEdit5 by passing it as the second AmountCalc argument,
    ''' then always moves on to the discount.
    ''' </summary>
    Private Sub ComboBoxEdit5_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit5.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            With DataGridView1
                .Item("amountcol", .CurrentRow.Index).Value = CurBalance.AmountCalc(.Item("qtyunitcol", .CurrentRow.Index).Value, ComboBoxEdit5.Text, .Item("qtycol", .CurrentRow.Index).Value, .Item("pricecol", .CurrentRow.Index).Value, .Item("mainunitcol", .CurrentRow.Index).Value, .Item("innerunitcol", .CurrentRow.Index).Value, .Item("unitnoscol", .CurrentRow.Index).Value, .Item("unittypecol", .CurrentRow.Index).Value, .Item("discol", .CurrentRow.Index).Value, .Item("schemediscol", .CurrentRow.Index).Value, .Item("decplacecol", .CurrentRow.Index).Value, DisType)
                .Item("amountcol", .CurrentRow.Index).Style.Format = CurBalance.GridMask(2)
                FindTaxLedger()
                TotalCalc()
                .CurrentCell = .Item("discol", .CurrentRow.Index)
            End With
        End If
    End Sub
    ''' <summary>
    ''' The discount editor always works with two decimals.
    ''' </summary>
    Private Sub TextEdit23_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit23.GotFocus
        TextEdit23.Properties.Mask.EditMask = CurBalance.TextMask(2)
    End Sub
    ''' <summary>
    ''' Commits the discount percent, which is the last field of a row unless the dealer option adds
    ''' a scheme discount after it.
    ''' </summary>
    Private Sub TextEdit23_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit23.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
                ' Zero is allowed here, so a row can carry no discount, while negatives are
                ' refused.
                If Val(TextEdit23.Text) < 0 Then
                    ToolStripStatusLabel1.Text = "Please Type " & DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value & " DISCOUNT %..!!"
                    Timer1.Enabled = True
                    MsgBox("Please Type " & DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value & " DISCOUNT %..!!", MsgBoxStyle.Information, "DISCOUNT %..?!")
                    TextEdit23.Focus()
                Else
                    With DataGridView1
                        ' A blank discount becomes "0.00" before AmountCalc runs, so the
                        ' calculation receives a number string rather than empty text.
                        If Trim(TextEdit23.Text) = "" Then
                            TextEdit23.Text = "0.00"
                        End If
                        TextEdit23.Properties.Mask.EditMask = CurBalance.TextMask(2)
                        .Item("amountcol", .CurrentRow.Index).Value = CurBalance.AmountCalc(.Item("qtyunitcol", .CurrentRow.Index).Value, .Item("priceunitcol", .CurrentRow.Index).Value, .Item("qtycol", .CurrentRow.Index).Value, .Item("pricecol", .CurrentRow.Index).Value, .Item("mainunitcol", .CurrentRow.Index).Value, .Item("innerunitcol", .CurrentRow.Index).Value, .Item("unitnoscol", .CurrentRow.Index).Value, .Item("unittypecol", .CurrentRow.Index).Value, TextEdit23.Text, .Item("schemediscol", .CurrentRow.Index).Value, .Item("decplacecol", .CurrentRow.Index).Value, DisType)
                        .Item("amountcol", .CurrentRow.Index).Style.Format = CurBalance.GridMask(2)
                        FindTaxLedger()
                        TotalCalc()
                        ' With the dealer option the row is not finished yet, and the cursor goes
                        ' on to the scheme discount in the same row.
                        If CSInvUseDealerOpt Then
                            .CurrentCell = .Item("schemediscol", .CurrentRow.Index)
                            Timer1.Enabled = False
                            ToolStripStatusLabel1.Visible = False
                        Else
                            ' Outside "DC Bill", finishing the last row appends a new row whose
                            ' olditemidcol starts at 0, then moves to the new row's item code.
                            If ComboBoxEdit10.Text <> "DC Bill" Then
                                If .CurrentRow.Index = .RowCount - 1 Then
                                    .Rows.Add()
                                    .Item("olditemidcol", .CurrentRow.Index + 1).Value = 0
                                End If
                                .CurrentCell = .Item("itemcodecol", .CurrentRow.Index + 1)
                                ' CurrentCell has already moved, so CurrentRow is now the next row
                                ' and gets its own serial number; for example, leaving row index 2
                                ' moves to index 3, whose slnocol becomes 4.
                                .Item("slnocol", .CurrentRow.Index).Value = .CurrentRow.Index + 1
                            Else
                                ' In "DC Bill" mode no rows are added. The last row hands focus to
                                ' the first Add/Less row of DataGridView2, creating that row if
                                ' the grid is empty and hiding DGVItemMaster; any other row goes
                                ' to the next row's quantity.
                                If .CurrentRow.Index = .RowCount - 1 Then
                                    DataGridView1.CurrentCell = Nothing
                                    If DataGridView2.RowCount = 0 Then
                                        DataGridView2.Rows.Add()
                                    End If
                                    DataGridView2.CurrentCell = DataGridView2.Item("addlesscol", 0)
                                    DGVItemMaster.Visible = False
                                Else
                                    .CurrentCell = .Item("qtycol", .CurrentRow.Index + 1)
                                End If
                            End If
                            Timer1.Enabled = False
                            ToolStripStatusLabel1.Visible = False
                        End If
                    End With
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Rebuilds both totals from the grids and returns Nothing, which every caller here ignores. It
    ''' is skipped while DGVLoad is set, so filling DataGridView1 does not update the labels row by
    ''' row.
    ''' </summary>
    Private Function TotalCalc()
        If Not DGVLoad Then
            Dim i As Integer = 0
            Dim GTotal As Decimal = 0
            Dim OtherCharges As Decimal = 0
            For i = 0 To DataGridView1.RowCount - 1
                ' Every row's amountcol is added, including rows with no item entered yet.
                GTotal += DataGridView1.Item("amountcol", i).Value
            Next
            ' Label2 shows the item subtotal only, formatted by GeneralSetting.GetLabelAlign from
            ' the label's position and width.
            Label2.Text = GeneralSetting.GetLabelAlign(Label2, Label2.Left, Label2.Width, GTotal)
            If DataGridView2.RowCount > 0 Then
                For i = 0 To DataGridView2.RowCount - 1
                    ' Rows marked "Add" raise other charges, rows marked "Less" lower them, and
                    ' rows with any other value are ignored. Column names in a DataGridView are
                    ' matched without regard to case, so "addlessCol" finds the same column as
                    ' "addlesscol".
                    If DataGridView2.Item("addlessCol", i).Value = "Add" Then
                        OtherCharges += CDec(DataGridView2.Item("amountcol1", i).Value)
                    ElseIf DataGridView2.Item("addlesscol", i).Value = "Less" Then
                        OtherCharges -= CDec(DataGridView2.Item("amountcol1", i).Value)
                    End If
                Next
            End If
            ' The grand total is items plus other charges plus TextEdit17; for example, items
            ' 1000, an Add row of 50, a Less row of 20 and TextEdit17 at 5 give Label2 1000 and
            ' Label1 1035.
            Label1.Text = GeneralSetting.GetLabelAlign(Label1, Label1.Left, Label1.Width, GTotal + OtherCharges + CDec(TextEdit17.Text))
        End If
        Return Nothing
    End Function
    ''' <summary>
    ''' CellClick and CellEnter do the same work, so an editor appears whether a cell is reached by
    ''' mouse or by keyboard. Both are skipped while DataLoadDGV2 is set.
    ''' </summary>
    Private Sub DataGridView2_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView2.CellClick
        If DataLoadDGV2 Then Exit Sub
        With DataGridView2
            If e.RowIndex >= 0 Then
                If e.ColumnIndex = 0 Then
                    ComboBoxEdit6.Properties.Items.Clear()
                    ComboBoxEdit6.Properties.Items.Add("Add")
                    ComboBoxEdit6.Properties.Items.Add("Less")
                    ' An existing Add or Less choice is shown only when the row already has an
                    ' amount above zero; otherwise the picker defaults to "Add".
                    If CDec(.Item("amountcol1", e.RowIndex).Value) > 0 Then
                        ComboBoxEdit6.Text = DataGridView2.Item("addlesscol", DataGridView2.CurrentRow.Index).Value
                    Else
                        ComboBoxEdit6.Text = "Add"
                    End If
                    ' The cell rectangle is relative to the grid, so the grid's Left and Top are
                    ' added to place the editor over the cell in the grid's container, sized to
                    ' the current cell.
                    ComboBoxEdit6.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    ComboBoxEdit6.Visible = True
                    ComboBoxEdit6.Focus()
                End If
                ' Columns 1 and 2 are found by position and edited with TextEdit24 and TextEdit25,
                ' each starting from the cell's current value.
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
    ''' Same placement as CellClick, run when a DataGridView2 cell is entered from the keyboard or
    ''' by code.
    ''' </summary>
    Private Sub DataGridView2_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView2.CellEnter
        If DataLoadDGV2 Then Exit Sub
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
    ''' Copies a floating editor's text back into the cell being left. A hidden editor means nothing
    ''' is being edited, so the handler exits early.
    ''' </summary>
    Private Sub DataGridView2_CellLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView2.CellLeave
        With DataGridView2
            If e.ColumnIndex = 0 Then
                If ComboBoxEdit6.Visible = False Then Exit Sub
                .Item(e.ColumnIndex, e.RowIndex).Value = ComboBoxEdit6.Text
                ' The editor is hidden after the copy, so a later leave of the same column does
                ' not write stale text into another row.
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
    ''' <summary>
    ''' Opens the Add/Less list as soon as the picker gains focus.
    ''' </summary>
    Private Sub ComboBoxEdit6_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit6.GotFocus
        ComboBoxEdit6.ShowPopup()
    End Sub
    ''' <summary>
    ''' A blank choice keeps focus in the picker. Otherwise moving to detailscol fires CellLeave,
    ''' which stores the choice, and then CellEnter, which shows the next editor.
    ''' </summary>
    Private Sub ComboBoxEdit6_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit6.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If Trim(ComboBoxEdit6.Text) = "" Then Exit Sub
            With DataGridView2
                .CurrentCell = .Item("detailscol", .CurrentRow.Index)
            End With
        End If
    End Sub

End Class
