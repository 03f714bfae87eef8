' Handles in-grid editing of purchase bill item lines and keeps the bill totals current. Floating
' editors for quantity, quantity unit, free quantity, price, price unit and discount each act on
' Enter or Tab. Each checks its value, and the amount editors write AmountCalc's result into the
' current row's amountcol. They then call FindTaxLedger and TotalCalc and move the grid's current
' cell to the next field. TotalCalc rebuilds the item subtotal and the grand total from every
' row's amountcol, the DataGridView2 add/less rows and TextEdit17. The DGVLoad and DataLoadDGV2
' flags suppress this work while grids are being filled.
Imports DevExpress.XtraEditors
Imports Microsoft.Office.Interop

Partial Public Class PurchaseBill
    Inherits System.Windows.Forms.Form

    '#############################################################################################
    'TextEdit20 - Qtycol
    Private Sub TextEdit20_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit20.KeyDown
        ' On Enter or Tab, checks the typed quantity, stores the recalculated amount, refreshes
        ' totals and then moves to the godown picker or the next field for the row's unit type.
        With Me.DataGridView1
            If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
                ' Val reads blank or non-numeric text as 0, so an empty quantity is rejected along
                ' with zero and negative values.
                If Val(TextEdit20.Text) <= 0 Then
                    ToolStripStatusLabel1.Text = "Please Type " & Me.DataGridView1("itemnamecol", Me.DataGridView1.CurrentRow.Index).Value & " QUANTITY..!!"
                    ' The same message goes to the status bar and a box. Timer1 is started here
                    ' and stopped on the success path at the end of the handler.
                    Timer1.Enabled = True
                    MsgBox("Please Type " & Me.DataGridView1("itemnamecol", Me.DataGridView1.CurrentRow.Index).Value & " QUANTITY..!!", MsgBoxStyle.Information, "QUANTITY..?!")
                    TextEdit20.Focus()
                    Exit Sub
                ' For "Multiple" unit items entered in the main unit, the value DecExtract takes
                ' from the text (with argument 0) must stay below unitnoscol. For example, with
                ' unitnoscol 12, a result of 12 or more resets the text to "0" and keeps focus
                ' here.
                ElseIf .Item("unittypecol", .CurrentRow.Index).Value = "Multiple" Then
                    If .Item("mainunitcol", .CurrentRow.Index).Value = .Item("qtyunitcol", .CurrentRow.Index).Value Then
                        If DecExtract(TextEdit20.Text, 0) >= CInt(.Item("unitnoscol", .CurrentRow.Index).Value) Then
                            TextEdit20.Text = "0"
                            ToolStripStatusLabel1.Text = "Please Type EXACT QUANTITY..!!"
                            Timer1.Enabled = True
                            MsgBox("Please Type EXACT QUANTITY..!!", MsgBoxStyle.Information, "WRONG QUANTITY..!?")
                            TextEdit20.Focus()
                            Exit Sub
                        End If
                    End If
                End If
                ' The editor text is passed as the quantity in place of qtycol, together with the
                ' row's units, price, discount and decimal places; the tenth argument is always 0
                ' from these handlers.
                .Item("amountcol", .CurrentRow.Index).Value = AmountCalc(.Item("qtyunitcol", .CurrentRow.Index).Value, .Item("priceunitcol", .CurrentRow.Index).Value, TextEdit20.Text, .Item("pricecol", .CurrentRow.Index).Value, .Item("mainunitcol", .CurrentRow.Index).Value, .Item("innerunitcol", .CurrentRow.Index).Value, CDec(.Item("unitnoscol", .CurrentRow.Index).Value), .Item("unittypecol", .CurrentRow.Index).Value, .Item("discol", .CurrentRow.Index).Value, 0, CDec(.Item("decplacecol", .CurrentRow.Index).Value), DisType)
                .Item("amountcol", .CurrentRow.Index).Style.Format = GridMask(2)
                ' TotalCalc reads amountcol from every row, so it must run after the new amount is
                ' stored above.
                FindTaxLedger()
                TotalCalc()
                ' With multiple godowns enabled, GroupControl8 is moved level with the quantity
                ' editor. ComboBoxEdit21 is prefilled from the row's godown only when godidcol is
                ' positive; otherwise it is cleared.
                If CSInvUseMultiGodown = True Then
                    Me.GroupControl8.Visible = True
                    Me.GroupControl8.Top = Me.TextEdit20.Top
                    If CInt(Me.DataGridView1("godidcol", Me.DataGridView1.CurrentRow.Index).Value) > 0 Then
                        Me.ComboBoxEdit21.Text = Me.DataGridView1("godnamecol", Me.DataGridView1.CurrentRow.Index).Value
                    Else
                        Me.ComboBoxEdit21.Text = ""
                    End If
                    Me.ComboBoxEdit21.Focus()
                Else
                    ' Without godowns the next field depends on unit type: "Multiple" goes to the
                    ' quantity unit, "Single" goes to free quantity when the dealer option is on,
                    ' else to price. Any other unit type leaves the current cell where it is.
                    If Me.DataGridView1.Item("unittypecol", Me.DataGridView1.CurrentRow.Index).Value = "Multiple" Then
                        Me.DataGridView1.CurrentCell = Me.DataGridView1.Item("qtyunitcol", DataGridView1.CurrentRow.Index)
                    ElseIf Me.DataGridView1.Item("unittypecol", Me.DataGridView1.CurrentRow.Index).Value = "Single" Then
                        If CSInvUseDealerOpt = True Then
                            Me.DataGridView1.CurrentCell = Me.DataGridView1.Item("freecol", DataGridView1.CurrentRow.Index)
                        Else
                            Me.DataGridView1.CurrentCell = Me.DataGridView1.Item("pricecol", DataGridView1.CurrentRow.Index)
                        End If
                    End If
                End If
                ' Reached only after a valid quantity, so the warning from an earlier rejected try
                ' is stopped and hidden.
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
            End If
        End With
    End Sub

    ''' <summary>
    ''' Opens the list as soon as the editor gains focus, so keyboard users can pick a unit without
    ''' an extra keystroke.
    ''' </summary>
    Private Sub ComboBoxEdit4_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit4.GotFocus
        ComboBoxEdit4.ShowPopup()
    End Sub
    '#############################################################################################

    Private Sub ComboBoxEdit4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit4.KeyDown
        ' Applies the chosen quantity unit to the row, recalculates the amount with the new unit
        ' text and moves on to free quantity or price.
        With DataGridView1
            If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
                If ComboBoxEdit4.Text = .Item("innerunitcol", .CurrentRow.Index).Value Then
                    ' Quantities counted in the inner unit are made whole with Int, which drops
                    ' the fraction: 3.75 becomes 3 before the amount is recalculated.
                    .Item("qtycol", .CurrentRow.Index).Value = Int(.Item("qtycol", .CurrentRow.Index).Value)
                End If

                .Item("amountcol", .CurrentRow.Index).Value = AmountCalc(ComboBoxEdit4.Text, .Item("priceunitcol", .CurrentRow.Index).Value, .Item("qtycol", .CurrentRow.Index).Value, .Item("pricecol", .CurrentRow.Index).Value, .Item("mainunitcol", .CurrentRow.Index).Value, .Item("innerunitcol", .CurrentRow.Index).Value, .Item("unitnoscol", .CurrentRow.Index).Value, .Item("unittypecol", .CurrentRow.Index).Value, .Item("discol", .CurrentRow.Index).Value, 0, .Item("decplacecol", .CurrentRow.Index).Value, DisType)
                .Item("amountcol", .CurrentRow.Index).Style.Format = GridMask(2)
                FindTaxLedger()
                TotalCalc()
                ' Same dealer-option branching as the "Single" path of the quantity handler.
                If CSInvUseDealerOpt = True Then
                    .CurrentCell = .Item("freecol", .CurrentRow.Index)
                Else
                    .CurrentCell = .Item("pricecol", .CurrentRow.Index)
                End If
            End If
        End With
    End Sub

    'TextEdit21 -Free Col
    '#############################################################################################

    Private Sub TextEdit21_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit21.GotFocus
        With DataGridView1
            ' The free-quantity mask follows the row's decplacecol, so decimal entry matches the
            ' item's configured places.
            TextEdit21.Properties.Mask.EditMask = TextMask(.Item("decplacecol", .CurrentRow.Index).Value)
        End With
    End Sub

    ''' <summary>
    ''' Free quantity rejects only negatives, so 0 is accepted, unlike quantity and price.
    ''' </summary>
    Private Sub TextEdit21_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit21.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If Val(TextEdit21.Text) < 0 Then
                ToolStripStatusLabel1.Text = "Please Type " & Me.DataGridView1("itemnamecol", Me.DataGridView1.CurrentRow.Index).Value & " FREE NOS..!!"
                Timer1.Enabled = True
                MsgBox("Please Type " & Me.DataGridView1("itemnamecol", Me.DataGridView1.CurrentRow.Index).Value & " FREE NOS..!!", MsgBoxStyle.Information, "FREE NOS..?!")
                TextEdit21.Focus()
                Exit Sub
            Else
                With DataGridView1
                    ' When the quantity unit is the inner unit, the stored free quantity is
                    ' truncated to a whole number. The amount is not recalculated here, and the
                    ' cell moves to price.
                    If .Item("qtyunitcol", .CurrentRow.Index).Value = .Item("innerunitcol", .CurrentRow.Index).Value Then
                        .Item("freecol", .CurrentRow.Index).Value = Int(.Item("freecol", .CurrentRow.Index).Value)
                    End If

                    .CurrentCell = .Item("pricecol", .CurrentRow.Index)
                    Timer1.Enabled = False
                    ToolStripStatusLabel1.Visible = False
                End With
            End If
        End If
    End Sub

    'TextEdit22 - PriceQty
    '#############################################################################################

    Private Sub TextEdit22_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit22.GotFocus
        ' Price entry always uses two decimal places, whatever the row's decplacecol.
        TextEdit22.Properties.Mask.EditMask = TextMask(2)

        ' Fills PurBillItemLastPrices for the current company, the bill's SupplierID and the row's
        ' itemidcol, then shows that grid while the price is typed.
        Me.TAPurBillItemLastPrices.FillByLastItemRate(Me.EasyaccountDataSet1.PurBillItemLastPrices, GeneralSetting.MyCompanyID, SupplierID, Me.DataGridView1("itemidcol", Me.DataGridView1.CurrentRow.Index).Value)
        Me.PurBillItemLastPricesDataGridView.Visible = True
    End Sub

    ''' <summary>
    ''' On Enter or Tab, rejects a blank, zero or negative price, otherwise stores the recalculated
    ''' amount and moves on by unit type.
    ''' </summary>
    Private Sub TextEdit22_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit22.KeyDown
        With Me.DataGridView1
            If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
                If Val(TextEdit22.Text) <= 0 Then
                    ToolStripStatusLabel1.Text = "Please Type " & Me.DataGridView1("itemnamecol", Me.DataGridView1.CurrentRow.Index).Value & " PRICE..!!"
                    Timer1.Enabled = True
                    MsgBox("Please Type " & Me.DataGridView1("itemnamecol", Me.DataGridView1.CurrentRow.Index).Value & " PRICE..!!", MsgBoxStyle.Information, "PRICE..?!")
                    TextEdit22.Focus()
                    Exit Sub
                Else
                    With DataGridView1
                        ' Reapplies the two-decimal mask before the text is used as the price
                        ' argument below.
                        TextEdit22.Properties.Mask.EditMask = TextMask(2)
                        ' The typed text replaces pricecol as the price argument; the other
                        ' arguments come from the row as stored.
                        .Item("amountcol", .CurrentRow.Index).Value = AmountCalc(.Item("qtyunitcol", .CurrentRow.Index).Value, .Item("priceunitcol", .CurrentRow.Index).Value, .Item("qtycol", .CurrentRow.Index).Value, TextEdit22.Text, .Item("mainunitcol", .CurrentRow.Index).Value, .Item("innerunitcol", .CurrentRow.Index).Value, .Item("unitnoscol", .CurrentRow.Index).Value, .Item("unittypecol", .CurrentRow.Index).Value, .Item("discol", .CurrentRow.Index).Value, 0, .Item("decplacecol", .CurrentRow.Index).Value, DisType)
                        .Item("amountcol", .CurrentRow.Index).Style.Format = GridMask(2)
                        FindTaxLedger()
                        TotalCalc()

                        ' "Multiple" items go next to the price unit; "Single" items skip it and
                        ' go to discount.
                        If Me.DataGridView1.Item("unittypecol", Me.DataGridView1.CurrentRow.Index).Value = "Multiple" Then
                            Me.DataGridView1.CurrentCell = Me.DataGridView1.Item("priceunitcol", DataGridView1.CurrentRow.Index)
                        ElseIf Me.DataGridView1.Item("unittypecol", Me.DataGridView1.CurrentRow.Index).Value = "Single" Then
                            Me.DataGridView1.CurrentCell = Me.DataGridView1.Item("discol", DataGridView1.CurrentRow.Index)
                        End If

                        Timer1.Enabled = False
                        ToolStripStatusLabel1.Visible = False
                    End With
                End If
            End If
        End With
    End Sub

    '#############################################################################################

    Private Sub ComboBoxEdit5_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit5.GotFocus
        ' Opens the price-unit list on focus, as the quantity-unit combo does.
        ComboBoxEdit5.ShowPopup()
    End Sub

    ''' <summary>
    ''' Recalculates the amount with the chosen price unit text in place of priceunitcol, then
    ''' always moves to the discount column.
    ''' </summary>
    Private Sub ComboBoxEdit5_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit5.KeyDown
        With DataGridView1
            If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
                .Item("amountcol", .CurrentRow.Index).Value = AmountCalc(.Item("qtyunitcol", .CurrentRow.Index).Value, ComboBoxEdit5.Text, .Item("qtycol", .CurrentRow.Index).Value, .Item("pricecol", .CurrentRow.Index).Value, .Item("mainunitcol", .CurrentRow.Index).Value, .Item("innerunitcol", .CurrentRow.Index).Value, .Item("unitnoscol", .CurrentRow.Index).Value, .Item("unittypecol", .CurrentRow.Index).Value, .Item("discol", .CurrentRow.Index).Value, 0, .Item("decplacecol", .CurrentRow.Index).Value, DisType)
                .Item("amountcol", .CurrentRow.Index).Style.Format = GridMask(2)
                FindTaxLedger()
                TotalCalc()
                .CurrentCell = .Item("discol", .CurrentRow.Index)
            End If
        End With
    End Sub

    'TextEdit23 - DiscountCol
    '#############################################################################################

    Private Sub TextEdit23_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit23.GotFocus
        ' Discount is entered with two decimal places.
        TextEdit23.Properties.Mask.EditMask = TextMask(2)
    End Sub

    ''' <summary>
    ''' Discount is the last field of a line. After recalculating, it either hands control to the
    ''' add/less grid, moves to the next row, or adds a new row.
    ''' </summary>
    Private Sub TextEdit23_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit23.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' Negative discounts are rejected; zero is allowed.
            If Val(TextEdit23.Text) < 0 Then
                ToolStripStatusLabel1.Text = "Please Type " & Me.DataGridView1("itemnamecol", Me.DataGridView1.CurrentRow.Index).Value & " DISCOUNT %..!!"
                Timer1.Enabled = True
                MsgBox("Please Type " & Me.DataGridView1("itemnamecol", Me.DataGridView1.CurrentRow.Index).Value & " DISCOUNT %..!!", MsgBoxStyle.Information, "DISCOUNT %..?!")
                TextEdit23.Focus()
                Exit Sub
            Else
                ' Blank text becomes "0.00" so AmountCalc receives a number. The negative test
                ' cannot match here, because negatives already left the handler above.
                If Trim(TextEdit23.Text) = "" Or Val(TextEdit23.Text) < 0 Then
                    TextEdit23.Text = "0.00"
                End If
                With DataGridView1
                    ' The discount text is passed in place of discol; all other arguments come
                    ' from the row.
                    .Item("amountcol", .CurrentRow.Index).Value = AmountCalc(.Item("qtyunitcol", .CurrentRow.Index).Value, .Item("priceunitcol", .CurrentRow.Index).Value, .Item("qtycol", .CurrentRow.Index).Value, .Item("pricecol", .CurrentRow.Index).Value, .Item("mainunitcol", .CurrentRow.Index).Value, .Item("innerunitcol", .CurrentRow.Index).Value, .Item("unitnoscol", .CurrentRow.Index).Value, .Item("unittypecol", .CurrentRow.Index).Value, TextEdit23.Text, 0, .Item("decplacecol", .CurrentRow.Index).Value, DisType)
                    .Item("amountcol", .CurrentRow.Index).Style.Format = GridMask(2)
                    FindTaxLedger()
                    TotalCalc()
                    ' For a "DC Bill", no rows are added. On the last row the entry moves to the
                    ' add/less grid; on other rows it goes straight to the next row's quantity,
                    ' skipping item code.
                    If ComboBoxEdit10.Text = "DC Bill" Then
                        If .CurrentRow.Index = .RowCount - 1 Then
                            ' FormatNumber fixes two decimals, so "5" is stored as "5.00".
                            .Item("discol", .CurrentRow.Index).Value = FormatNumber(TextEdit23.Text, 2)
                            TextEdit23.Visible = False
                            ' Makes sure DataGridView2 has a row, because the next steps select
                            ' its row 0.
                            If DataGridView2.RowCount = 0 Then
                                Me.DataGridView2.Rows.Add()
                            End If
                            ' Cleared before setting the current cell, so DataGridView2's
                            ' CellEnter handler runs and opens the Add/Less editor on addlesscol.
                            DataLoadDGV2 = False
                            DataGridView2.CurrentCell = DataGridView2.Item("addlesscol", 0)
                            DGVItemMaster.Visible = False
                            ' Clearing DataGridView1's current cell leaves no item cell active
                            ' while the add/less grid is being edited.
                            Me.DataGridView1.CurrentCell = Nothing
                        Else
                            .CurrentCell = .Item("qtycol", .CurrentRow.Index + 1)
                        End If
                    Else
                        ' Otherwise, finishing the last row appends a blank row and marks it with
                        ' olditemidcol 0.
                        If .CurrentRow.Index = .RowCount - 1 Then
                            .Rows.Add()
                            .Item("olditemidcol", .CurrentRow.Index + 1).Value = 0
                        End If
                        ' The target index is worked out before the move. Once CurrentCell
                        ' changes, CurrentRow is the next row, so the lines below set that row's
                        ' defaults, not the row just edited.
                        .CurrentCell = .Item("itemcodecol", .CurrentRow.Index + 1)
                        .Item("discol", .CurrentRow.Index).Value = 0
                        ' Serial number is the 1-based row position. For example, after editing
                        ' row 0 the new row 1 gets slnocol 2. If the next row already existed, its
                        ' discount and godown are reset as well.
                        .Item("slnocol", .CurrentRow.Index).Value = .CurrentRow.Index + 1
                        .Item("godidcol", .CurrentRow.Index).Value = 0
                        .Item("godnamecol", .CurrentRow.Index).Value = ""
                    End If
                    Timer1.Enabled = False
                    ToolStripStatusLabel1.Visible = False
                End With
            End If
        End If
    End Sub

    ''' <summary>
    ''' Recomputes the item subtotal in Label2 and the grand total in Label1 from the grids' current
    ''' contents. It does nothing while DGVLoad is set or when the item grid has no rows.
    ''' </summary>
    Private Sub TotalCalc()

        If DGVLoad = True Then
            Exit Sub
        End If

        If DataGridView1.RowCount = 0 Then
            Exit Sub
        End If
        Dim I As Integer = 0
        Dim Amt As Decimal = 0
        Dim AddLessAmt As Decimal = 0

        ' Adds every row's amountcol, including the blank row added for the next entry.
        For I = 0 To DataGridView1.RowCount - 1
            Amt += DataGridView1.Item("amountcol", I).Value
        Next

        ' GetLabelAlign builds the label text from the label's position, width and the amount.
        Label2.Text = GetLabelAlign(Label2, Me.Label2.Left, Me.Label2.Width, Amt)

        ' "Add" rows raise the total and "Less" rows lower it; rows with any other value count for
        ' nothing. DataGridView column-name lookup ignores case, so "addlessCol" and "addlesscol"
        ' name the same column.
        If DataGridView2.RowCount > 0 Then
            For I = 0 To DataGridView2.RowCount - 1
                If DataGridView2.Item("addlessCol", I).Value = "Add" Then
                    AddLessAmt = AddLessAmt + CDec(DataGridView2.Item("amountcol1", I).Value)
                ElseIf DataGridView2.Item("addlesscol", I).Value = "Less" Then
                    AddLessAmt = AddLessAmt - CDec(DataGridView2.Item("amountcol1", I).Value)
                End If
            Next
        End If
        ' Grand total is subtotal plus net add/less plus TextEdit17. For example, items 1000, Add
        ' 50, Less 20 and TextEdit17 "5" give Label2 1000 and Label1 1035.
        Label1.Text = GetLabelAlign(Label1, Me.Label1.Left, Me.Label1.Width, (Amt + AddLessAmt + CDec(TextEdit17.Text)))
    End Sub
    '#############################################################################################

    Private Sub DataGridView2_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView2.CellClick
        ' Set while DataGridView2 is being loaded, so programmatic cell changes open no editors.
        If DataLoadDGV2 = True Then
            Exit Sub
        End If
        With DataGridView2
            ' Header clicks have RowIndex -1 and are ignored.
            If e.RowIndex >= 0 Then
                ' Column 0 gets a two-item Add/Less combo. A row with a positive amount shows its
                ' stored choice; any other row defaults to "Add".
                If e.ColumnIndex = 0 Then
                    Me.ComboBoxEdit6.Properties.Items.Clear()
                    Me.ComboBoxEdit6.Properties.Items.Add("Add")
                    Me.ComboBoxEdit6.Properties.Items.Add("Less")
                    If CDec(Me.DataGridView2.Item("amountcol1", e.RowIndex).Value) > 0 Then
                        Me.ComboBoxEdit6.Text = Me.DataGridView2("addlesscol", Me.DataGridView2.CurrentRow.Index).Value
                    Else
                        Me.ComboBoxEdit6.Text = "Add"
                    End If
                    ' GetCellDisplayRectangle is relative to the grid, so the grid's Left and Top
                    ' are added to place the editor over the cell in the parent container. It is
                    ' sized to the current cell.
                    Me.ComboBoxEdit6.SetBounds(DataGridView2.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + DataGridView2.Left, DataGridView2.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + DataGridView2.Top, DataGridView2.CurrentCell.Size.Width, DataGridView2.CurrentCell.Size.Height)
                    Me.ComboBoxEdit6.Visible = True
                    Me.ComboBoxEdit6.Focus()
                End If
                ' Column 1 opens TextEdit24 prefilled from the cell, placed over it the same way.
                If e.ColumnIndex = 1 Then
                    Me.TextEdit24.Text = DataGridView2.Item(e.ColumnIndex, e.RowIndex).Value
                    Me.TextEdit24.SetBounds(DataGridView2.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + DataGridView2.Left, DataGridView2.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + DataGridView2.Top, DataGridView2.CurrentCell.Size.Width, DataGridView2.CurrentCell.Size.Height)
                    Me.TextEdit24.Visible = True
                    Me.TextEdit24.Focus()
                End If
                ' Column 2 opens TextEdit25 prefilled from the cell.
                If e.ColumnIndex = 2 Then
                    Me.TextEdit25.Text = DataGridView2.Item(e.ColumnIndex, e.RowIndex).Value
                    Me.TextEdit25.SetBounds(DataGridView2.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + DataGridView2.Left, DataGridView2.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + DataGridView2.Top, DataGridView2.CurrentCell.Size.Width, DataGridView2.CurrentCell.Size.Height)
                    Me.TextEdit25.Visible = True
                    Me.TextEdit25.Focus()
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Repeats the click logic on cell entry, so editors also open when the cell is reached by
    ''' keyboard or by code setting CurrentCell. An example is the hand-off from the discount
    ''' handler. A mouse click can raise both events for the same cell.
    ''' </summary>
    Private Sub DataGridView2_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView2.CellEnter
        If DataLoadDGV2 = True Then
            Exit Sub
        End If
        With DataGridView2
            If e.RowIndex >= 0 Then
                If e.ColumnIndex = 0 Then
                    Me.ComboBoxEdit6.Properties.Items.Clear()
                    Me.ComboBoxEdit6.Properties.Items.Add("Add")
                    Me.ComboBoxEdit6.Properties.Items.Add("Less")
                    If CDec(Me.DataGridView2.Item("amountcol1", e.RowIndex).Value) > 0 Then
                        Me.ComboBoxEdit6.Text = Me.DataGridView2("addlesscol", Me.DataGridView2.CurrentRow.Index).Value
                    Else
                        Me.ComboBoxEdit6.Text = "Add"
                    End If
                    Me.ComboBoxEdit6.SetBounds(DataGridView2.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + DataGridView2.Left, DataGridView2.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + DataGridView2.Top, DataGridView2.CurrentCell.Size.Width, DataGridView2.CurrentCell.Size.Height)
                    Me.ComboBoxEdit6.Visible = True
                    Me.ComboBoxEdit6.Focus()
                End If
                If e.ColumnIndex = 1 Then
                    Me.TextEdit24.Text = DataGridView2.Item(e.ColumnIndex, e.RowIndex).Value
                    Me.TextEdit24.SetBounds(DataGridView2.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + DataGridView2.Left, DataGridView2.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + DataGridView2.Top, DataGridView2.CurrentCell.Size.Width, DataGridView2.CurrentCell.Size.Height)
                    Me.TextEdit24.Visible = True
                    Me.TextEdit24.Focus()
                End If
                If e.ColumnIndex = 2 Then
                    Me.TextEdit25.Text = DataGridView2.Item(e.ColumnIndex, e.RowIndex).Value
                    Me.TextEdit25.SetBounds(DataGridView2.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + DataGridView2.Left, DataGridView2.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + DataGridView2.Top, DataGridView2.CurrentCell.Size.Width, DataGridView2.CurrentCell.Size.Height)
                    Me.TextEdit25.Visible = True
                    Me.TextEdit25.Focus()
                End If
            End If
        End With
    End Sub

End Class
