' Handles keyboard entry for one cash-bill item row and keeps the bill totals current. Floating
' editors for quantity, quantity unit, free nos, price, price unit and discount check the typed
' value on Enter or Tab. They then rebuild the row's amountcol through AmountCalc, with the
' editor's value in place of that column's cell, call FindTaxLedger and TotalCalc, and move
' DataGridView1's current cell to the next field. TotalCalc adds the item amounts and the Add/Less
' rows of DataGridView2, then rounds the net to a whole unit, with TextEdit17 holding the
' round-off. DataGridView2 is edited through overlay controls that are placed over a cell when it
' is entered or clicked and written back when it is left, while the DataLoad and DataLoadDGV2
' flags suppress this work during loading.
Partial Public Class CashBill
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Quantity editor. Val turns empty or non-numeric text into 0, so blank, zero and negative
    ''' entries are all rejected: the status strip and a message box name the row's item, Timer1
    ''' starts, and focus stays in the editor with the row untouched.
    ''' </summary>
    Private Sub TextEdit20_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit20.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If Val(TextEdit20.Text) <= 0 Then
                ToolStripStatusLabel1.Text = "Please Type " & DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value & " QUANTITY..!!"
                Timer1.Enabled = True
                MsgBox("Please Type " & DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value & " QUANTITY..!!", MsgBoxStyle.Information + MsgBoxStyle.ApplicationModal, "QUANTITY..?!")
                TextEdit20.Focus()
            Else
                With DataGridView1
                    ' For a Multiple-unit item counted in its main unit, the value DecExtract
                    ' takes from the typed quantity with argument 0 must stay below the row's
                    ' unitnoscol. Otherwise the editor is reset to "0" and the handler exits
                    ' before any amount or total is touched.
                    If .Item("unittypecol", .CurrentRow.Index).Value = "Multiple" AndAlso .Item("mainunitcol", .CurrentRow.Index).Value = .Item("qtyunitcol", .CurrentRow.Index).Value Then
                        If DecExtract(CDec(TextEdit20.Text), 0) >= CInt(.Item("unitnoscol", .CurrentRow.Index).Value) Then
                            TextEdit20.Text = "0"
                            ToolStripStatusLabel1.Text = "Please Type EXACT QUANTITY..!!"
                            Timer1.Enabled = True
                            MsgBox("Please Type EXACT QUANTITY..!!", MsgBoxStyle.Information + MsgBoxStyle.ApplicationModal, "WRONG QUANTITY..!?")
                            TextEdit20.Focus()
                            Exit Sub
                        End If
                    End If
                    ' The typed TextEdit20.Text goes to AmountCalc in place of qtycol, which this
                    ' handler never writes. All the other pricing inputs come from the same row's
                    ' cells.
                    .Item("amountcol", .CurrentRow.Index).Value = AmountCalc(.Item("qtyunitcol", .CurrentRow.Index).Value, _
                    .Item("priceunitcol", .CurrentRow.Index).Value, TextEdit20.Text, .Item("pricecol", .CurrentRow.Index).Value, _
                    .Item("mainunitcol", .CurrentRow.Index).Value, .Item("innerunitcol", .CurrentRow.Index).Value, _
                    .Item("unitnoscol", .CurrentRow.Index).Value, .Item("unittypecol", .CurrentRow.Index).Value, _
                    .Item("discol", .CurrentRow.Index).Value, .Item("schemediscol", .CurrentRow.Index).Value, _
                    .Item("decplacecol", .CurrentRow.Index).Value, DisType)
                    .Item("amountcol", .CurrentRow.Index).Style.Format = GridMask(2)
                    ' The order matters: amountcol must already hold the new value, because
                    ' TotalCalc reads every row's amountcol to build the gross.
                    FindTaxLedger()
                    TotalCalc()
                    ' With multi-godown in use, the godown panel is lined up with the quantity
                    ' editor and focus goes there rather than to the next grid cell. The godown
                    ' name is filled in only when godidcol holds a positive id; otherwise it is
                    ' blank.
                    If CSInvUseMultiGodown Then
                        If CInt(.Item("godidcol", .CurrentRow.Index).Value) > 0 Then
                            ComboBoxEdit21.Text = .Item("godnamecol", .CurrentRow.Index).Value
                        Else
                            ComboBoxEdit21.Text = ""
                        End If
                        GroupControl6.Visible = True
                        GroupControl6.Top = TextEdit20.Top
                        ComboBoxEdit21.Focus()
                    Else
                        ' The next cell depends on unit type: Multiple moves to the quantity unit,
                        ' and Single moves to free nos (dealer option) or to price. Any other unit
                        ' type leaves the current cell where it is.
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
                    ' A valid entry stops Timer1 and hides the status message that a rejected
                    ' entry may have shown.
                    Timer1.Enabled = False
                    ToolStripStatusLabel1.Visible = False
                End With
            End If
        End If
    End Sub

    Private Sub ComboBoxEdit4_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit4.GotFocus
        ' The dropdown opens as soon as the editor gets focus, so the unit can be picked from the
        ' keyboard without a click.
        ComboBoxEdit4.ShowPopup()
    End Sub

    Private Sub ComboBoxEdit4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit4.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            With DataGridView1
                ' Choosing the inner unit drops the fraction from qtycol with Int. For example,
                ' 2.75 becomes 2 before the amount is worked out again.
                If ComboBoxEdit4.Text = .Item("innerunitcol", .CurrentRow.Index).Value Then
                    .Item("qtycol", .CurrentRow.Index).Value = Int(.Item("qtycol", .CurrentRow.Index).Value)
                End If
                ' ComboBoxEdit4.Text is passed as the quantity unit in place of qtyunitcol. The
                ' quantity and price come from the grid and are converted with CDec.
                .Item("amountcol", .CurrentRow.Index).Value = AmountCalc(ComboBoxEdit4.Text, .Item("priceunitcol", .CurrentRow.Index).Value, CDec(.Item("qtycol", .CurrentRow.Index).Value), _
                CDec(.Item("pricecol", .CurrentRow.Index).Value), .Item("mainunitcol", .CurrentRow.Index).Value, .Item("innerunitcol", .CurrentRow.Index).Value, .Item("unitnoscol", .CurrentRow.Index).Value, _
                .Item("unittypecol", .CurrentRow.Index).Value, .Item("discol", .CurrentRow.Index).Value, .Item("schemediscol", .CurrentRow.Index).Value, .Item("decplacecol", .CurrentRow.Index).Value, DisType)
                .Item("amountcol", .CurrentRow.Index).Style.Format = GridMask(2)
                FindTaxLedger()
                TotalCalc()
                ' After the quantity unit, the cursor goes to free nos when the dealer option is
                ' on and to price otherwise, whatever the unit type.
                If CSInvUseDealerOpt Then .CurrentCell = .Item("freecol", .CurrentRow.Index) Else .CurrentCell = .Item("pricecol", .CurrentRow.Index)
            End With
        End If
    End Sub

    ''' <summary>
    ''' Free nos rejects only negative values, so 0 is accepted, unlike quantity and price. No
    ''' amount or total is worked out again here; a valid entry just moves on to price.
    ''' </summary>
    Private Sub TextEdit21_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit21.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
                If Val(TextEdit21.Text) < 0 Then
                    ToolStripStatusLabel1.Text = "Please Type " & DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value & " FREE NOS..!!"
                    Timer1.Enabled = True
                    MsgBox("Please Type " & DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value & " FREE NOS..!!", MsgBoxStyle.Information + MsgBoxStyle.ApplicationModal, "FREE NOS..?!")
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

    Private Sub TextEdit22_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit22.GotFocus
        ' On entering the price editor, the last-prices grid is shown and filled for the current
        ' company, the customer and this row's itemidcol, so earlier selling prices can be seen
        ' while typing.
        SalesBillItemLastPricesDataGridView.Visible = True
        TASalesBillItemLastPrices.FillByItemLastPrice(EasyaccountDataSet1.SalesBillItemLastPrices, MyCompanyId, CustomerID, DataGridView1.Item("itemidcol", DataGridView1.CurrentRow.Index).Value)
    End Sub

    Private Sub TextEdit22_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit22.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' Price must be greater than zero, with blank or non-numeric text counted as 0 by Val.
            ' A rejected price leaves the amount as it was.
            If Val(TextEdit22.Text) <= 0 Then
                ToolStripStatusLabel1.Text = "Please Type " & DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value & " PRICE..!!"
                Timer1.Enabled = True
                MsgBox("Please Type " & DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value & " PRICE..!!", MsgBoxStyle.Information + MsgBoxStyle.ApplicationModal, "PRICE..?!")
                TextEdit22.Focus()
            Else
                With DataGridView1
                    ' The editor's mask is set to TextMask(2) before CDec reads TextEdit22.Text
                    ' into AmountCalc in place of pricecol.
                    TextEdit22.Properties.Mask.EditMask = TextMask(2)
                    .Item("amountcol", .CurrentRow.Index).Value = AmountCalc(.Item("qtyunitcol", .CurrentRow.Index).Value, .Item("priceunitcol", .CurrentRow.Index).Value, CDec(.Item("qtycol", .CurrentRow.Index).Value), _
                    CDec(TextEdit22.Text), .Item("mainunitcol", .CurrentRow.Index).Value, .Item("innerunitcol", .CurrentRow.Index).Value, .Item("unitnoscol", .CurrentRow.Index).Value, .Item("unittypecol", .CurrentRow.Index).Value, _
                    .Item("discol", .CurrentRow.Index).Value, .Item("schemediscol", .CurrentRow.Index).Value, .Item("decplacecol", .CurrentRow.Index).Value, DisType)
                    .Item("amountcol", .CurrentRow.Index).Style.Format = GridMask(2)
                    FindTaxLedger()
                    TotalCalc()
                    ' A Multiple-unit item goes on to choose its price unit, while a Single-unit
                    ' item skips straight to discount.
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

    Private Sub ComboBoxEdit5_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit5.GotFocus
        ' Opens the price-unit list on focus, in the same way as the quantity-unit editor.
        ComboBoxEdit5.ShowPopup()
    End Sub

    Private Sub ComboBoxEdit5_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit5.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            With DataGridView1
                ' The chosen price unit replaces priceunitcol in the calculation. The cursor
                ' always moves to discount next, because only Multiple-unit rows are sent here
                ' from the price editor.
                .Item("amountcol", .CurrentRow.Index).Value = AmountCalc(.Item("qtyunitcol", .CurrentRow.Index).Value, ComboBoxEdit5.Text, CDec(.Item("qtycol", .CurrentRow.Index).Value), _
                CDec(.Item("pricecol", .CurrentRow.Index).Value), .Item("mainunitcol", .CurrentRow.Index).Value, .Item("innerunitcol", .CurrentRow.Index).Value, .Item("unitnoscol", .CurrentRow.Index).Value, _
                .Item("unittypecol", .CurrentRow.Index).Value, .Item("discol", .CurrentRow.Index).Value, .Item("schemediscol", .CurrentRow.Index).Value, .Item("decplacecol", .CurrentRow.Index).Value, DisType)
                .Item("amountcol", .CurrentRow.Index).Style.Format = GridMask(2)
                FindTaxLedger()
                TotalCalc()
                .CurrentCell = .Item("discol", .CurrentRow.Index)
            End With
        End If
    End Sub

    ''' <summary>
    ''' Discount accepts 0 and rejects only negative values. The typed text takes the place of
    ''' discol in AmountCalc.
    ''' </summary>
    Private Sub TextEdit23_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit23.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
                If Val(TextEdit23.Text) < 0 Then
                    ToolStripStatusLabel1.Text = "Please Type " & DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value & " DISCOUNT %..!!"
                    Timer1.Enabled = True
                    MsgBox("Please Type " & DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value & " DISCOUNT %..!!", MsgBoxStyle.Information + MsgBoxStyle.ApplicationModal, "DISCOUNT %..?!")
                    TextEdit23.Focus()
                Else
                    With DataGridView1
                        TextEdit23.Properties.Mask.EditMask = TextMask(2)
                        .Item("amountcol", .CurrentRow.Index).Value = AmountCalc(.Item("qtyunitcol", .CurrentRow.Index).Value, .Item("priceunitcol", .CurrentRow.Index).Value, CDec(.Item("qtycol", .CurrentRow.Index).Value), _
                        CDec(.Item("pricecol", .CurrentRow.Index).Value), .Item("mainunitcol", .CurrentRow.Index).Value, .Item("innerunitcol", .CurrentRow.Index).Value, .Item("unitnoscol", .CurrentRow.Index).Value, .Item("unittypecol", .CurrentRow.Index).Value, _
                        TextEdit23.Text, .Item("schemediscol", .CurrentRow.Index).Value, .Item("decplacecol", .CurrentRow.Index).Value, DisType)
                        .Item("amountcol", .CurrentRow.Index).Style.Format = GridMask(2)
                        FindTaxLedger()
                        TotalCalc()
                        ' With the dealer option on, scheme discount is still to be entered.
                        ' Otherwise discount is the row's last field and entry goes on to the next
                        ' row.
                        If CSInvUseDealerOpt Then
                            .CurrentCell = .Item("schemediscol", .CurrentRow.Index)
                        Else
                            ' When the finished row is the grid's last row, a new row is added and
                            ' its olditemidcol is set to 0. The CurrentRow.Index + 1 index is
                            ' taken before the current cell moves.
                            If .CurrentRow.Index = .RowCount - 1 Then
                                .Rows.Add()
                                .Item("olditemidcol", .CurrentRow.Index + 1).Value = 0
                            End If
                            ' Once CurrentCell is set, CurrentRow is the next row, so the serial
                            ' number below goes to that row and counts from 1. For example,
                            ' finishing row index 0 moves to row 1 and writes slnocol = 2.
                            .CurrentCell = .Item("itemcodecol", .CurrentRow.Index + 1)
                            .Item("slnocol", .CurrentRow.Index).Value = .CurrentRow.Index + 1
                        End If
                        Timer1.Enabled = False
                        ToolStripStatusLabel1.Visible = False
                    End With
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Works out and shows the gross, the net and the round-off. It does nothing while DataLoad is
    ''' set, so filling the grid does not trigger a total after each row.
    ''' </summary>
    Private Sub TotalCalc()

        '--check whether gridview loading or not
        If DataLoad = True Then Exit Sub

        Dim rowindex1 As Integer = 0
        Dim gross As Decimal = 0
        Dim totadd As Decimal = 0
        With DataGridView1
            'TOTAL FOR ITEMS
            For rowindex1 = 0 To .RowCount - 1
                ' Every row's amountcol is added, including any new empty row at the end of the
                ' grid.
                gross = gross + .Item("amountcol", rowindex1).Value
            Next
            ' Label2 shows the item gross only, before Add/Less entries and rounding.
            Label2.Text = GetLabelAlign(Label2, Label2.Left, Label2.Width, gross)

        End With

        If DataGridView2.RowCount > 0 Then
            With DataGridView2
                For rowindex1 = 0 To .RowCount - 1
                    ' Add rows raise the net and Less rows lower it, while rows with any other
                    ' addless value are ignored. For example, Add 50 and Less 20 give totadd = 30.
                    If .Item("addlessCol", rowindex1).Value = "Add" Then
                        totadd = totadd + CDec(.Item("amountcol1", rowindex1).Value)
                    ElseIf .Item("addlesscol", rowindex1).Value = "Less" Then
                        totadd = totadd - CDec(.Item("amountcol1", rowindex1).Value)
                    End If
                Next
            End With
        End If
        ' This net is shown before rounding and is replaced below once the round-off is known.
        Label1.Text = GetLabelAlign(Label1, Label1.Left, Label1.Width, gross + totadd)

        Dim totalCents As Decimal = 0.0
        Dim centPart As Decimal = 0.0
        ' Rounding works in hundredths. Mod 100 keeps the hundredths of the net, e.g. a net of
        ' 1234.56 gives 123456 and a centPart of 56.
        totalCents = (gross + totadd) * 100
        centPart = totalCents Mod 100
        ' A fraction up to and including .50 is rounded down, so 1234.30 gives a round-off of
        ' -0.30. A larger fraction is rounded up, so 1234.56 gives +0.44. For a negative net Mod
        ' gives a negative centPart, so -12.30 gives centPart -30 and a round-off of +0.30.
        If centPart <= Val(50) Then
            TextEdit17.Text = FormatNumber((centPart / 100) * -1, 2)
        ElseIf centPart > Val(50) Then
            TextEdit17.Text = FormatNumber((100 - centPart) / 100, 2)
        End If
        ' The round-off is read back from its two-decimal text, so the net in Label1 matches
        ' exactly what TextEdit17 shows.
        Label1.Text = GetLabelAlign(Label1, Label1.Left, Label1.Width, gross + totadd + CDec(TextEdit17.Text))

    End Sub

    ''' <summary>
    ''' Overlays an editor on the entered Add/Less grid cell. It does nothing while DataLoadDGV2 is
    ''' set and ignores the header row (RowIndex -1).
    ''' </summary>
    Private Sub DataGridView2_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView2.CellEnter

        '--check whether gridview loading or not
        If DataLoadDGV2 = True Then Exit Sub

        With DataGridView2
            If e.RowIndex >= 0 Then
                '--if current colmn is ADD/LESS---------
                If e.ColumnIndex = 0 Then
                    ' The Add/Less list is rebuilt each time. A row whose amount is not above zero
                    ' defaults to "Add". Otherwise the existing addlesscol value of the grid's
                    ' current row is shown.
                    ComboBoxEdit6.Properties.Items.Clear()
                    ComboBoxEdit6.Properties.Items.Add("Add")
                    ComboBoxEdit6.Properties.Items.Add("Less")
                    If CDec(.Item("amountcol1", e.RowIndex).Value) > 0 Then
                        ComboBoxEdit6.Text = DataGridView2.Item("addlesscol", DataGridView2.CurrentRow.Index).Value
                    Else
                        ComboBoxEdit6.Text = "Add"
                    End If
                    ' The cell rectangle is relative to the grid, so adding the grid's Left and
                    ' Top places the overlay over the cell in the grid's parent. The overlay is
                    ' sized to the current cell.
                    ComboBoxEdit6.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, _
                                       .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, _
                                       .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    ComboBoxEdit6.Visible = True
                    ComboBoxEdit6.Focus()
                End If

                '--if current colmn is PARTICULARS--
                If e.ColumnIndex = 1 Then
                    ' The particulars text is copied into TextEdit24, which covers the cell and
                    ' takes focus. Typing therefore goes into the overlay rather than into the
                    ' grid cell itself.
                    TextEdit24.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit24.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, _
                                    .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, _
                                    .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit24.Visible = True
                    TextEdit24.Focus()

                End If

                '--if current colmn is AMOUNT--
                If e.ColumnIndex = 2 Then
                    ' The amount cell is edited the same way through TextEdit25.
                    TextEdit25.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit25.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, _
                                    .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, _
                                    .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit25.Visible = True
                    TextEdit25.Focus()

                End If

            End If
        End With
    End Sub

    ''' <summary>
    ''' Does the same as CellEnter. A click on the cell that is already current raises no new
    ''' CellEnter, and this still brings its overlay editor back.
    ''' </summary>
    Private Sub DataGridView2_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView2.CellClick

        '--check whether gridview loading or not
        If DataLoadDGV2 = True Then Exit Sub

        With DataGridView2
            If e.RowIndex >= 0 Then
                '--if current colmn is ADD/LESS---------
                If e.ColumnIndex = 0 Then
                    ComboBoxEdit6.Properties.Items.Clear()
                    ComboBoxEdit6.Properties.Items.Add("Add")
                    ComboBoxEdit6.Properties.Items.Add("Less")
                    If CDec(.Item("amountcol1", e.RowIndex).Value) > 0 Then
                        ComboBoxEdit6.Text = DataGridView2.Item("addlesscol", DataGridView2.CurrentRow.Index).Value
                    Else
                        ComboBoxEdit6.Text = "Add"
                    End If
                    ComboBoxEdit6.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, _
                                       .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, _
                                       .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    ComboBoxEdit6.Visible = True
                    ComboBoxEdit6.Focus()
                End If

                '--if current colmn is PARTICULARS--
                If e.ColumnIndex = 1 Then
                    TextEdit24.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit24.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, _
                                     .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, _
                                     .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit24.Visible = True
                    TextEdit24.Focus()

                End If

                '--if current colmn is AMOUNT--
                If e.ColumnIndex = 2 Then
                    TextEdit25.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit25.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, _
                                     .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, _
                                     .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit25.Visible = True
                    TextEdit25.Focus()

                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Writes an overlay's text back to the cell being left and hides the overlay. A hidden overlay
    ''' means nothing was edited, so the cell keeps its value.
    ''' </summary>
    Private Sub DataGridView2_CellLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView2.CellLeave
        With DataGridView2
            '--if current colmn is ADD/LESS---------
            If e.ColumnIndex = 0 Then
                If ComboBoxEdit6.Visible = False Then Exit Sub
                .Item(e.ColumnIndex, e.RowIndex).Value = ComboBoxEdit6.Text
                ComboBoxEdit6.Visible = False
            End If

            '--if current colmn is PARTICULARS--
            If e.ColumnIndex = 1 Then
                If TextEdit24.Visible = False Then Exit Sub
                .Item(e.ColumnIndex, e.RowIndex).Value = TextEdit24.Text
                TextEdit24.Visible = False

            End If

            '--if current colmn is AMOUNT--
            If e.ColumnIndex = 2 Then
                If TextEdit25.Visible = False Then Exit Sub
                ' A blank amount is stored as "0". CDec of an empty string would throw in
                ' TotalCalc and in the CellEnter check of the amount.
                .Item(e.ColumnIndex, e.RowIndex).Value = IIf(TextEdit25.Text.Trim() = "", "0", TextEdit25.Text)
                TextEdit25.Visible = False
            End If
        End With

    End Sub

End Class
