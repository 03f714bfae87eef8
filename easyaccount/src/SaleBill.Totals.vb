' Handles keyboard entry in the sale bill's overlay editors for free quantity, price, price unit
' and discount on the item grid (DataGridView1), and for the add/less grid (DataGridView2). Each
' item editor checks its value on Enter or Tab, writes the row amount through
' CurBalance.AmountCalc, then calls FindTaxLedger and TotalCalc before moving the current cell to
' the next field. TotalCalc rebuilds the bill totals from both grids and sets a round-off to the
' nearest whole amount. The DataGridView2 handlers place an editor over the clicked or entered
' cell, and CellLeave copies its text back, so moving the current cell is what saves an edit.
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors.Controls
Partial Public Class SaleBill
    Inherits System.Windows.Forms.Form

#Region " Declarations "

#End Region

    ''' <summary>
    ''' Free quantity: blank or zero is allowed, only a negative value is refused; a valid value
    ''' moves entry on to the price cell.
    ''' </summary>
    Private Sub TextEdit21_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit21.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
                ' Val reads blank or non-numeric text as 0, so such text passes this check and
                ' counts as zero free items.
                If Val(TextEdit21.Text) < 0 Then
                    ToolStripStatusLabel1.Text = "Please Type " & DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value & " FREE NOS..!!"
                    Timer1.Enabled = True
                    MsgBox("Please Type " & DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value & " FREE NOS..!!", MsgBoxStyle.Information, "FREE NOS..?!")
                    TextEdit21.Focus()
                    Exit Sub
                End If
                ' Timer1 and the status label run only while a prompt is showing; both are turned
                ' off once a valid value moves entry on.
                With DataGridView1
                    .CurrentCell = .Item("pricecol", .CurrentRow.Index)
                    Timer1.Enabled = False
                    ToolStripStatusLabel1.Visible = False
                End With
            End If
        End If
    End Sub

    ''' <summary>
    ''' The item's earlier prices, filtered by company, the bill's customer and the current row's
    ''' item id, are shown next to the price editor as a reference while the price is typed.
    ''' </summary>
    Private Sub TextEdit22_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit22.GotFocus
        SalesBillItemLastPricesDataGridView.Visible = True
        ' CInt fails if the current row has no item id yet, so an item must be picked before entry
        ' reaches the price.
        Me.TASalesBillItemLastPrices.FillByItemLastPrice(Me.EasyaccountDataSet1.SalesBillItemLastPrices, GeneralSetting.MyCompanyID, CustomerID, CInt(DataGridView1.Item("itemidcol", DataGridView1.CurrentRow.Index).Value))
    End Sub

    ''' <summary>
    ''' Ctrl+Q opens a VAT-inclusive price panel; Enter or Tab commits the typed price to the row.
    ''' </summary>
    Private Sub TextEdit22_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit22.KeyDown
        If e.Control AndAlso e.KeyCode = Keys.Q Then

            GroupControl12.Visible = True

            If Val(TextEdit22.Text) > 0 Then
                ' Adds the row's VAT percent to the typed price, e.g. 200 with vatpercol 5 gives
                ' 200 * 105 / 100 = 210.00 in TextEdit30.
                Me.TextEdit30.Text = FormatNumber(CDec(TextEdit22.Text) * (100 + CDec(DataGridView1.Item("vatpercol", DataGridView1.CurrentRow.Index).Value)) / 100)
            Else
                Me.TextEdit30.Text = "0.00"
            End If

            Me.TextEdit30.Focus()

        Else
            If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
                ' Unlike free quantity and discount, the price must be above zero.
                If Val(TextEdit22.Text) <= 0 Then
                    ToolStripStatusLabel1.Text = "Please Type " & DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value & " PRICE..!!"
                    Timer1.Enabled = True
                    MsgBox("Please Type " & DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value & " PRICE..!!", MsgBoxStyle.Information, "PRICE..?!")
                    TextEdit22.Focus()
                    Exit Sub
                End If
                With DataGridView1
                    TextEdit22.Properties.Mask.EditMask = CurBalance.TextMask(2)
                    ' The typed text goes in the price slot of AmountCalc in place of pricecol;
                    ' every other argument comes from the current row.
                    .Item("amountcol", .CurrentRow.Index).Value = CurBalance.AmountCalc(.Item("qtyunitcol", .CurrentRow.Index).Value, .Item("priceunitcol", .CurrentRow.Index).Value, .Item("qtycol", .CurrentRow.Index).Value, TextEdit22.Text, .Item("mainunitcol", .CurrentRow.Index).Value, .Item("innerunitcol", .CurrentRow.Index).Value, .Item("unitnoscol", .CurrentRow.Index).Value, .Item("unittypecol", .CurrentRow.Index).Value, .Item("discol", .CurrentRow.Index).Value, .Item("schemediscol", .CurrentRow.Index).Value, .Item("decplacecol", .CurrentRow.Index).Value, DisType)
                    .Item("amountcol", .CurrentRow.Index).Style.Format = CurBalance.GridMask(2)
                    ' Tax ledger lookup and totals follow every amount change, in this order, here
                    ' and in the price-unit and discount handlers.
                    FindTaxLedger()
                    Call TotalCalc()
                    ' Multiple-unit items next ask for the price unit, and single-unit items skip
                    ' to discount; any other unittypecol value leaves the current cell unchanged.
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
    ''' Opens the drop-down as soon as focus arrives, so the user can pick a unit with the arrow
    ''' keys right away.
    ''' </summary>
    Private Sub ComboBoxEdit5_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit5.GotFocus
        ComboBoxEdit5.ShowPopup()
    End Sub

    Private Sub ComboBoxEdit5_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit5.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            With DataGridView1
                ' Same amount calculation as the price handler, but with the combo's text as the
                ' price unit; the text is not checked before use.
                .Item("amountcol", .CurrentRow.Index).Value = CurBalance.AmountCalc(.Item("qtyunitcol", .CurrentRow.Index).Value, ComboBoxEdit5.Text, .Item("qtycol", .CurrentRow.Index).Value, .Item("pricecol", .CurrentRow.Index).Value, .Item("mainunitcol", .CurrentRow.Index).Value, .Item("innerunitcol", .CurrentRow.Index).Value, .Item("unitnoscol", .CurrentRow.Index).Value, .Item("unittypecol", .CurrentRow.Index).Value, .Item("discol", .CurrentRow.Index).Value, .Item("schemediscol", .CurrentRow.Index).Value, .Item("decplacecol", .CurrentRow.Index).Value, DisType)
                .Item("amountcol", .CurrentRow.Index).Style.Format = CurBalance.GridMask(2)
                FindTaxLedger()
                Call TotalCalc()
                .CurrentCell = .Item("discol", .CurrentRow.Index)
            End With
        End If
    End Sub

    Private Sub TextEdit23_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit23.GotFocus
        TextEdit23.Properties.Mask.EditMask = CurBalance.TextMask(2)
    End Sub

    ''' <summary>
    ''' Discount: negative values are refused, blank becomes 0.00, and after the amount is
    ''' recalculated, entry moves to the scheme discount, the next row, or the add/less grid.
    ''' </summary>
    Private Sub TextEdit23_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit23.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
                If Val(TextEdit23.Text) < 0 Then
                    ToolStripStatusLabel1.Text = "Please Type " & DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value & " DISCOUNT %..!!"
                    Timer1.Enabled = True
                    MsgBox("Please Type " & DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value & " DISCOUNT %..!!", MsgBoxStyle.Information, "DISCOUNT %..?!")
                    TextEdit23.Focus()
                    Exit Sub
                End If
                With DataGridView1
                    ' Puts an explicit zero in the editor so the discount passed to AmountCalc is
                    ' never an empty string.
                    If Trim(TextEdit23.Text) = "" Then
                        TextEdit23.Text = "0.00"
                    End If
                    TextEdit23.Properties.Mask.EditMask = CurBalance.TextMask(2)
                    .Item("amountcol", .CurrentRow.Index).Value = CurBalance.AmountCalc(.Item("qtyunitcol", .CurrentRow.Index).Value, .Item("priceunitcol", .CurrentRow.Index).Value, .Item("qtycol", .CurrentRow.Index).Value, .Item("pricecol", .CurrentRow.Index).Value, .Item("mainunitcol", .CurrentRow.Index).Value, .Item("innerunitcol", .CurrentRow.Index).Value, .Item("unitnoscol", .CurrentRow.Index).Value, .Item("unittypecol", .CurrentRow.Index).Value, TextEdit23.Text, .Item("schemediscol", .CurrentRow.Index).Value, .Item("decplacecol", .CurrentRow.Index).Value, DisType)
                    .Item("amountcol", .CurrentRow.Index).Style.Format = CurBalance.GridMask(2)
                    FindTaxLedger()
                    Call TotalCalc()
                    ' With the dealer option on, entry goes to the scheme discount. Both branches
                    ' clear the status message.
                    If CSInvUseDealerOpt Then

                        .CurrentCell = .Item("schemediscol", .CurrentRow.Index)
                        Timer1.Enabled = False
                        ToolStripStatusLabel1.Visible = False
                    Else

                        ' Outside a DC Bill, finishing discount on the last row adds a fresh row,
                        ' so item entry can go on without leaving the keyboard.
                        If ComboBoxEdit10.Text <> "DC Bill" Then
                            If .CurrentRow.Index = .RowCount - 1 Then
                                .Rows.Add()
                                ' The new row's olditemidcol and subunitcol start at 0 rather than
                                ' empty.
                                .Item("olditemidcol", .CurrentRow.Index + 1).Value = 0
                                .Item("subunitcol", .CurrentRow.Index + 1).Value = 0
                            End If
                            ' Setting CurrentCell moves CurrentRow to the next row, so the serial
                            ' written on the next line goes into that new row as its 1-based
                            ' number, e.g. leaving index 2 makes index 3 current with slnocol 4.
                            .CurrentCell = .Item("itemcodecol", .CurrentRow.Index + 1)
                            .Item("slnocol", .CurrentRow.Index).Value = .CurrentRow.Index + 1
                        Else
                            ' On a DC Bill no rows are added; after the last row, entry jumps to
                            ' the Add/Less column of the first add/less row, created if the grid
                            ' is empty.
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
    End Sub

    ''' <summary>
    ''' Recomputes the item total (Label2), the net total after add/less rows, and a round-off in
    ''' TextEdit17 that Label1 then includes.
    ''' </summary>
    Private Sub TotalCalc()
        ' Any failing step, such as an empty or non-numeric amount cell, is skipped and the next
        ' line runs, so the totals can come out partial instead of raising an error.
        On Error Resume Next
        ' DGVLoad suppresses the recalculation while grid rows are being filled.
        If DGVLoad = True Then Exit Sub
        Dim o As Integer = 0
        Dim ItemTotalAmount As Decimal = 0
        Dim AddLessAmount As Decimal = 0
        With DataGridView1
            For o = 0 To .RowCount - 1
                ItemTotalAmount = (ItemTotalAmount + .Item("amountcol", o).Value)
            Next
        End With
        Label2.Text = GetLabelAlign(Label2, Label2.Left, Label2.Width, ItemTotalAmount)


        With DataGridView2
            If .RowCount > 0 Then
                For o = 0 To .RowCount - 1
                    ' Rows marked Add raise the total and rows marked Less lower it; a row with
                    ' any other value in addlesscol, such as blank, is ignored.
                    If .Item("addlessCol", o).Value = "Add" Then
                        AddLessAmount = AddLessAmount + .Item("amountcol1", o).Value
                    ElseIf .Item("addlesscol", o).Value = "Less" Then
                        AddLessAmount = AddLessAmount - .Item("amountcol1", o).Value
                    End If
                Next
            End If
        End With

        Label1.Text = GetLabelAlign(Label1, Label1.Left, Label1.Width, ItemTotalAmount + AddLessAmount)

        Dim Roundoffres As Decimal = 0
        Dim RoundoffresLess As Decimal = 0
        ' The fraction below one is taken in hundredths: 1234.56 gives 123456 Mod 100 = 56.
        RoundoffresLess = (ItemTotalAmount + AddLessAmount) * 100
        Roundoffres = RoundoffresLess Mod 100
        ' Up to 50 hundredths rounds down and above 50 rounds up: 56 gives +0.44 (total 1235.00),
        ' 30 gives -0.30, and exactly 50 gives -0.50.
        If Roundoffres <= Val(50) Then
            Me.TextEdit17.Text = FormatNumber((Roundoffres / 100) * (-1), 2)
        ElseIf Roundoffres > Val(50) Then
            Me.TextEdit17.Text = FormatNumber(((100 - Roundoffres) / 100), 2)
        End If

        ' The label is set again so it shows the rounded net total; the earlier assignment is
        ' overwritten here.
        Label1.Text = GetLabelAlign(Label1, Label1.Left, Label1.Width, ItemTotalAmount + AddLessAmount + CDec(TextEdit17.Text))

    End Sub
    ''' <summary>
    ''' Column 0 gets the Add/Less combo, column 1 TextEdit24 and column 2 TextEdit25, each placed
    ''' over the cell; DataLoadDGV2 turns this off while the grid is being filled.
    ''' </summary>
    Private Sub DataGridView2_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView2.CellClick
        If DataLoadDGV2 = True Then Exit Sub
        With DataGridView2
            If e.RowIndex >= 0 Then
                If e.ColumnIndex = 0 Then
                    ComboBoxEdit6.Properties.Items.Clear()
                    ComboBoxEdit6.Properties.Items.Add("Add")
                    ComboBoxEdit6.Properties.Items.Add("Less")
                    ' An existing Add/Less choice is kept only when the row already has a positive
                    ' amount; otherwise the combo defaults to Add.
                    If CDec(.Item("amountcol1", e.RowIndex).Value) > 0 Then
                        ComboBoxEdit6.Text = DataGridView2.Item("addlesscol", DataGridView2.CurrentRow.Index).Value
                    Else
                        ComboBoxEdit6.Text = "Add"
                    End If
                    ' The cell rectangle is relative to the grid, so adding the grid's Left and
                    ' Top places the editor over the cell within the grid's parent.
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
    ''' Repeats the CellClick logic, so moving into a cell by keyboard or code opens the same
    ''' overlay editor as a mouse click.
    ''' </summary>
    Private Sub DataGridView2_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView2.CellEnter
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
    ''' Saves the overlay editor's text into the cell being left and hides the editor; this is the
    ''' only place these editors write back to the grid.
    ''' </summary>
    Private Sub DataGridView2_CellLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView2.CellLeave
        With DataGridView2
            If e.ColumnIndex = 0 Then
                ' A hidden editor means no edit was opened for this cell, so its stale text must
                ' not overwrite the value.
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

    ''' <summary>
    ''' Shows the Add/Less list on focus so a choice can be made from the keyboard.
    ''' </summary>
    Private Sub ComboBoxEdit6_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit6.GotFocus
        ComboBoxEdit6.ShowPopup()
    End Sub

    Private Sub ComboBoxEdit6_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit6.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' A blank choice keeps focus in the combo rather than moving on.
            If Trim(ComboBoxEdit6.Text) = "" Then Exit Sub
            With Me.DataGridView2
                ' Moving the current cell to detailscol fires CellLeave for the Add/Less column,
                ' which stores the chosen value and hides the combo.
                .CurrentCell = .Item("detailscol", .CurrentRow.Index)
            End With
        End If
    End Sub

End Class
