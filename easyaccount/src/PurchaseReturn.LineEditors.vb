' Handles keyboard-driven editing of a purchase return's item grid (DataGridView1) and its
' add/less grid (DataGridView2). Floating editor controls check the value typed for the current
' row, pass the row's cells to AmountCalc to refresh amountcol, call FindTaxLedger and TotalCalc,
' and then move the grid's current cell to the next column. The item grid's column order depends
' on unit type and company settings: quantity, godown or unit, free quantity, price, price unit,
' discount, then the next row's item code. Add/less cells are edited through overlay controls that
' CellClick or CellEnter shows and CellLeave writes back. TotalCalc does nothing while DGVLoad is
' True, and the reference-number combo reloads from the database on each click.
Imports System.Data.SqlClient
Imports System.Configuration

Partial Public Class PurchaseReturn
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Commits the quantity typed for the current item row. Val turns non-numeric text into 0, so
    ''' only negative numbers are rejected; zero passes.
    ''' </summary>
    Private Sub TextEdit20_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit20.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If Val(TextEdit20.Text) < 0 Then
                ' The prompt goes both to the status strip and to a message box. Timer1 is started
                ' here and stopped again once a valid value is committed.
                ToolStripStatusLabel1.Text = "Please Type " & Me.DataGridView1.Item("itemnamecol", Me.DataGridView1.CurrentRow.Index).Value & " QUANTITY..!!"
                Timer1.Enabled = True
                MsgBox("Please Type " & Me.DataGridView1.Item("itemnamecol", Me.DataGridView1.CurrentRow.Index).Value & " QUANTITY..!!", MsgBoxStyle.Information, "QUANTITY..?!")
                TextEdit20.Focus()
            Else

                With Me.DataGridView1
                    ' The typed quantity is passed in place of the row's qtycol cell, and every
                    ' other input comes from the current row's cells. The tenth argument is always
                    ' 0 in this file.
                    .Item("amountcol", .CurrentRow.Index).Value = AmountCalc(.Item("qtyunitcol", .CurrentRow.Index).Value, .Item("priceunitcol", .CurrentRow.Index).Value, CDec(TextEdit20.Text), CDec(.Item("pricecol", .CurrentRow.Index).Value), .Item("mainunitcol", .CurrentRow.Index).Value, .Item("innerunitcol", .CurrentRow.Index).Value, .Item("unitnoscol", .CurrentRow.Index).Value, .Item("unittypecol", .CurrentRow.Index).Value, .Item("discol", .CurrentRow.Index).Value, 0, .Item("decplacecol", .CurrentRow.Index).Value, DisType)

                    .Item("amountcol", .CurrentRow.Index).Style.Format = GridMask(2)
                    ' These run after amountcol is written, so the tax lookup and the totals use
                    ' the new amount.
                    FindTaxLedger()
                    TotalCalc()
                    ' With multiple godowns on, focus goes to the godown combo, placed at the
                    ' quantity editor's height, and no grid navigation happens here. Otherwise the
                    ' next cell depends on the row's unit type.
                    If CompSetModule.CSInvUseMultiGodown = True Then
                        Me.GroupControl8.Visible = True
                        Me.GroupControl8.Top = Me.TextEdit20.Top

                        ' A godidcol above 0 means a godown is already set for the row, so its
                        ' name is shown; otherwise the combo starts empty.
                        If CInt(Me.DataGridView1.Item("godidcol", Me.DataGridView1.CurrentRow.Index).Value) > 0 Then
                            Me.ComboBoxEdit21.Text = Me.DataGridView1.Item("godnamecol", Me.DataGridView1.CurrentRow.Index).Value
                        Else
                            Me.ComboBoxEdit21.Text = ""
                        End If
                        ComboBoxEdit21.Focus()
                    Else
                        ' Multiple-unit items go to qtyunitcol so the unit can be chosen.
                        ' Single-unit items skip it and go to freecol when the dealer option is
                        ' on, else to pricecol. For any other unit type the current cell stays
                        ' where it is.
                        If .Item("unittypecol", .CurrentRow.Index).Value = "Multiple" Then
                            .CurrentCell = .Item("qtyunitcol", .CurrentRow.Index)
                        ElseIf .Item("unittypecol", .CurrentRow.Index).Value = "Single" Then
                            If CompSetModule.CSInvUseDealerOpt Then
                                .CurrentCell = .Item("freecol", .CurrentRow.Index)
                            Else
                                .CurrentCell = .Item("pricecol", .CurrentRow.Index)
                            End If
                        End If
                    End If
                    ' Clears the prompt state after a valid entry.
                    Timer1.Enabled = False
                    ToolStripStatusLabel1.Visible = False
                End With
            End If
        End If
    End Sub

    ''' <summary>
    ''' Opens the drop-down as soon as the combo gets focus, so the list is visible without a click.
    ''' </summary>
    Private Sub ComboBoxEdit4_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit4.GotFocus
        ComboBoxEdit4.ShowPopup()
    End Sub

    ''' <summary>
    ''' Commits the quantity unit chosen for the current row and recomputes its amount with it.
    ''' </summary>
    Private Sub ComboBoxEdit4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit4.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            With DataGridView1
                ' When the inner unit is chosen, the quantity is cut to a whole number: Int rounds
                ' down, so 2.75 becomes 2.
                If ComboBoxEdit4.Text = .Item("innerunitcol", .CurrentRow.Index).Value Then
                    .Item("qtycol", .CurrentRow.Index).Value = Int(.Item("qtycol", .CurrentRow.Index).Value)
                End If
                ' The chosen unit goes in as the first argument; the qtyunitcol cell itself is not
                ' written by this handler.
                .Item("amountcol", .CurrentRow.Index).Value = AmountCalc(ComboBoxEdit4.Text, .Item("priceunitcol", .CurrentRow.Index).Value, .Item("qtycol", .CurrentRow.Index).Value, .Item("pricecol", .CurrentRow.Index).Value, .Item("mainunitcol", .CurrentRow.Index).Value, .Item("innerunitcol", .CurrentRow.Index).Value, .Item("unitnoscol", .CurrentRow.Index).Value, .Item("unittypecol", .CurrentRow.Index).Value, .Item("discol", .CurrentRow.Index).Value, 0, .Item("decplacecol", .CurrentRow.Index).Value, DisType)
                .Item("amountcol", .CurrentRow.Index).Style.Format = GridMask(2)
                FindTaxLedger()
                TotalCalc()
                ' Next stop is the free quantity when the dealer option is on, otherwise the
                ' price.
                If CompSetModule.CSInvUseDealerOpt Then
                    .CurrentCell = .Item("freecol", .CurrentRow.Index)
                Else
                    .CurrentCell = .Item("pricecol", .CurrentRow.Index)
                End If
            End With
        End If
    End Sub

    ''' <summary>
    ''' Commits the free quantity. Nothing is recalculated here, so the row amount and the totals
    ''' are unchanged.
    ''' </summary>
    Private Sub TextEdit21_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit21.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
                If Val(TextEdit21.Text) < 0 Then
                    ToolStripStatusLabel1.Text = "Please Type " & Me.DataGridView1.Item("itemnamecol", Me.DataGridView1.CurrentRow.Index).Value & " FREE NOS..!!"
                    Timer1.Enabled = True
                    MsgBox("Please Type " & Me.DataGridView1.Item("itemnamecol", Me.DataGridView1.CurrentRow.Index).Value & " FREE NOS..!!", MsgBoxStyle.Information, "FREE NOS..?!")
                    TextEdit21.Focus()
                Else
                    With Me.DataGridView1
                        ' When the row's quantity unit equals its inner unit, the value already in
                        ' freecol is cut to a whole number, as with quantity.
                        If .Item("qtyunitcol", .CurrentRow.Index).Value = .Item("innerunitcol", .CurrentRow.Index).Value Then
                            .Item("freecol", .CurrentRow.Index).Value = Int(.Item("freecol", .CurrentRow.Index).Value)
                        End If
                        .CurrentCell = .Item("pricecol", .CurrentRow.Index)
                        Timer1.Enabled = False
                        ToolStripStatusLabel1.Visible = False
                    End With
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Commits the price for the current row. Unlike quantity and discount, zero is rejected too:
    ''' Val of the text must be above 0.
    ''' </summary>
    Private Sub TextEdit22_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit22.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then

            If Val(TextEdit22.Text) <= 0 Then
                ToolStripStatusLabel1.Text = "Please Type " & Me.DataGridView1.Item("itemnamecol", Me.DataGridView1.CurrentRow.Index).Value & " PRICE..!!"
                Timer1.Enabled = True
                MsgBox("Please Type " & Me.DataGridView1.Item("itemnamecol", Me.DataGridView1.CurrentRow.Index).Value & " PRICE..!!", MsgBoxStyle.Information, "PRICE..?!")
                TextEdit22.Focus()
            Else
                With Me.DataGridView1
                    TextEdit22.Properties.Mask.EditMask = TextMask(2)
                    ' The typed price replaces the pricecol cell as the fourth argument; the other
                    ' inputs come from the row.
                    .Item("amountcol", .CurrentRow.Index).Value = AmountCalc(.Item("qtyunitcol", .CurrentRow.Index).Value, .Item("priceunitcol", .CurrentRow.Index).Value, .Item("qtycol", .CurrentRow.Index).Value, CDec(TextEdit22.Text), .Item("mainunitcol", .CurrentRow.Index).Value, .Item("innerunitcol", .CurrentRow.Index).Value, .Item("unitnoscol", .CurrentRow.Index).Value, .Item("unittypecol", .CurrentRow.Index).Value, .Item("discol", .CurrentRow.Index).Value, 0, .Item("decplacecol", .CurrentRow.Index).Value, DisType)

                    .Item("amountcol", .CurrentRow.Index).Style.Format = GridMask(2)
                    FindTaxLedger()
                    TotalCalc()
                    ' Multiple-unit items go next to priceunitcol; single-unit items go straight
                    ' to the discount.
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
        ComboBoxEdit5.ShowPopup()
    End Sub

    ''' <summary>
    ''' Commits the price unit. The combo text is passed as the second argument, and the cell then
    ''' moves on to the discount.
    ''' </summary>
    Private Sub ComboBoxEdit5_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit5.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            With Me.DataGridView1
                .Item("amountcol", .CurrentRow.Index).Value = AmountCalc(.Item("qtyunitcol", .CurrentRow.Index).Value, ComboBoxEdit5.Text, .Item("qtycol", .CurrentRow.Index).Value, .Item("pricecol", .CurrentRow.Index).Value, .Item("mainunitcol", .CurrentRow.Index).Value, .Item("innerunitcol", .CurrentRow.Index).Value, .Item("unitnoscol", .CurrentRow.Index).Value, .Item("unittypecol", .CurrentRow.Index).Value, .Item("discol", .CurrentRow.Index).Value, 0, .Item("decplacecol", .CurrentRow.Index).Value, DisType)

                .Item("amountcol", .CurrentRow.Index).Style.Format = GridMask(2)
                FindTaxLedger()
                TotalCalc()
                .CurrentCell = .Item("discol", .CurrentRow.Index)

            End With
        End If
    End Sub

    ''' <summary>
    ''' Commits the discount, which ends the row and moves entry to the next row.
    ''' </summary>
    Private Sub TextEdit23_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit23.KeyDown

        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
                If Val(TextEdit23.Text) < 0 Then
                    ToolStripStatusLabel1.Text = "Please Type " & Me.DataGridView1.Item("itemnamecol", Me.DataGridView1.CurrentRow.Index).Value & " DISCOUNT %..!!"
                    Timer1.Enabled = True
                    MsgBox("Please Type " & Me.DataGridView1.Item("itemnamecol", Me.DataGridView1.CurrentRow.Index).Value & " DISCOUNT %..!!", MsgBoxStyle.Information, "DISCOUNT %..?!")
                    TextEdit23.Focus()
                Else
                    With Me.DataGridView1
                        TextEdit23.Properties.Mask.EditMask = TextMask(2)
                        ' A blank discount becomes "0" before CDec, so an empty entry means no
                        ' discount.
                        If Trim(TextEdit23.Text) = "" Then TextEdit23.Text = "0"
                        .Item("amountcol", .CurrentRow.Index).Value = AmountCalc(.Item("qtyunitcol", .CurrentRow.Index).Value, .Item("priceunitcol", .CurrentRow.Index).Value, .Item("qtycol", .CurrentRow.Index).Value, .Item("pricecol", .CurrentRow.Index).Value, .Item("mainunitcol", .CurrentRow.Index).Value, .Item("innerunitcol", .CurrentRow.Index).Value, .Item("unitnoscol", .CurrentRow.Index).Value, .Item("unittypecol", .CurrentRow.Index).Value, CDec(TextEdit23.Text), 0, .Item("decplacecol", .CurrentRow.Index).Value, DisType)

                        .Item("amountcol", .CurrentRow.Index).Style.Format = GridMask(2)
                        FindTaxLedger()
                        TotalCalc()

                        ' When the last row is finished, a new row is added and its olditemidcol
                        ' is set to 0.
                        If .CurrentRow.Index = .RowCount - 1 Then
                            .Rows.Add()
                            .Item("olditemidcol", .CurrentRow.Index + 1).Value = 0
                        End If

                        ' After this line CurrentRow is the next row, so the three settings below
                        ' apply to it and not to the row just finished. Example: finishing index 2
                        ' of 3 rows adds index 3, moves there and sets its slnocol to 4 with an
                        ' empty godown.
                        .CurrentCell = .Item("itemcodecol", .CurrentRow.Index + 1)
                        .Item("slnocol", .CurrentRow.Index).Value = .CurrentRow.Index + 1

                        .Item("godidcol", .CurrentRow.Index).Value = 0
                        .Item("godnamecol", .CurrentRow.Index).Value = ""

                        Timer1.Enabled = False
                        ToolStripStatusLabel1.Visible = False
                    End With
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Puts the item total in Label2 and the grand total in Label1, working only from the two grids
    ''' and TextEdit17. It always returns Nothing; callers use it for these side effects.
    ''' </summary>
    Private Function TotalCalc()
        If DGVLoad = False Then
            Dim i As Integer = 0
            Dim AmtTot As Decimal = 0
            Dim TotAddLess As Decimal = 0


            ' Sums amountcol over every row of the item grid, including any row just added.
            For i = 0 To (DataGridView1.RowCount - 1)
                AmtTot = AmtTot + DataGridView1.Item("amountcol", i).Value
            Next
            Label2.Text = GetLabelAlign(Label2, Label2.Left, Label2.Width, AmtTot)


            If DataGridView2.RowCount > 0 Then
                For i = 0 To (DataGridView2.RowCount - 1)
                    ' Add rows raise the adjustment and Less rows lower it; a row with any other
                    ' value counts for nothing.
                    If DataGridView2.Item("addlessCol", i).Value = "Add" Then
                        TotAddLess = TotAddLess + DataGridView2.Item("amountcol1", i).Value
                    ElseIf DataGridView2.Item("addlesscol", i).Value = "Less" Then
                        TotAddLess = TotAddLess - DataGridView2.Item("amountcol1", i).Value
                    End If
                Next
            End If

            ' Grand total = item total + add/less net + TextEdit17. Example: items 1000, Add 50,
            ' Less 20, TextEdit17 5 gives 1035.
            Label1.Text = GetLabelAlign(Label1, Label1.Left, Label1.Width, AmtTot + TotAddLess + CDec(TextEdit17.Text))

        End If

        Return Nothing
    End Function


    ''' <summary>
    ''' Column 0 holds Add or Less and is edited with ComboBoxEdit6; columns 1 and 2 are edited with
    ''' TextEdit24 and TextEdit25. Header clicks (row index -1) and grid loading are ignored.
    ''' </summary>
    Private Sub DataGridView2_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView2.CellClick
        If DGVLoad = True Then Exit Sub

        With Me.DataGridView2
            If e.RowIndex >= 0 Then
                If e.ColumnIndex() = 0 Then
                    ComboBoxEdit6.Properties.Items.Clear()
                    ComboBoxEdit6.Properties.Items.Add("Add")
                    ComboBoxEdit6.Properties.Items.Add("Less")

                    ' A row with a positive amount shows its current Add/Less value; any other row
                    ' starts at "Add".
                    If CDec(.Item("amountcol1", e.RowIndex).Value) > 0 Then
                        ComboBoxEdit6.Text = DataGridView2.Item("addlesscol", DataGridView2.CurrentRow.Index).Value
                    Else
                        ComboBoxEdit6.Text = "Add"
                    End If


                    ' The cell's display rectangle is offset by the grid's Left and Top so the
                    ' overlay sits over the cell in the parent's coordinates, sized to the current
                    ' cell.
                    ComboBoxEdit6.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    ComboBoxEdit6.Visible = True
                    ComboBoxEdit6.Focus()
                End If

                If e.ColumnIndex() = 1 Then
                    TextEdit24.Text = Me.DataGridView2.Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit24.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit24.Visible = True
                    TextEdit24.Focus()
                End If
                If e.ColumnIndex() = 2 Then
                    TextEdit25.Text = Me.DataGridView2.Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit25.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit25.Visible = True
                    TextEdit25.Focus()
                End If
            End If

        End With
    End Sub

    ''' <summary>
    ''' Repeats the CellClick logic so that moving into a cell by keyboard also opens its overlay
    ''' editor.
    ''' </summary>
    Private Sub DataGridView2_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView2.CellEnter
        If DGVLoad = True Then Exit Sub

        With Me.DataGridView2
            If e.RowIndex >= 0 Then
                If e.ColumnIndex() = 0 Then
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

                If e.ColumnIndex() = 1 Then
                    TextEdit24.Text = Me.DataGridView2.Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit24.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit24.Visible = True
                    TextEdit24.Focus()
                End If
                If e.ColumnIndex() = 2 Then
                    TextEdit25.Text = Me.DataGridView2.Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit25.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit25.Visible = True
                    TextEdit25.Focus()
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Copies the overlay's text into the cell being left and hides the overlay. If that column's
    ''' overlay is not visible, it returns without touching the cell; columns past 2 are left alone.
    ''' </summary>
    Private Sub DataGridView2_CellLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView2.CellLeave
        With Me.DataGridView2
            If e.ColumnIndex() = 0 Then
                If ComboBoxEdit6.Visible = True Then
                    .Item(e.ColumnIndex, e.RowIndex).Value = ComboBoxEdit6.Text
                    ComboBoxEdit6.Visible = False
                Else
                    Exit Sub
                End If
            End If

            If e.ColumnIndex() = 1 Then
                If TextEdit24.Visible = True Then
                    .Item(e.ColumnIndex, e.RowIndex).Value = TextEdit24.Text
                    TextEdit24.Visible = False
                Else
                    Exit Sub
                End If
            End If

            If e.ColumnIndex() = 2 Then
                If TextEdit25.Visible = True Then
                    .Item(e.ColumnIndex, e.RowIndex).Value = TextEdit25.Text
                    TextEdit25.Visible = False
                Else
                    Exit Sub
                End If
            End If
        End With
    End Sub

    Private Sub ComboBoxEdit6_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit6.GotFocus
        ComboBoxEdit6.ShowPopup()
    End Sub

    ''' <summary>
    ''' A blank choice keeps focus on the combo. Otherwise moving to detailscol raises CellLeave,
    ''' which writes the combo text into the cell and hides the combo.
    ''' </summary>
    Private Sub ComboBoxEdit6_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit6.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If Trim(ComboBoxEdit6.Text) = "" Then Exit Sub

            With DataGridView2
                .CurrentCell = .Item("detailscol", .CurrentRow.Index)
            End With
        End If
    End Sub

    ''' <summary>
    ''' Reloads the list of purchase return reference numbers for the current year and company on
    ''' each click, highest first because of the DESC sort.
    ''' </summary>
    Private Sub ComboBoxEdit1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit1.Click
        Try
            Dim dbConnectionString As String
            dbConnectionString = ConfigurationManager.AppSettings("MyConnectionString")
            Dim sqlconn As SqlConnection = New SqlConnection(dbConnectionString)
            sqlconn.Open()
            Dim comm As SqlCommand = New SqlCommand("SELECT purreturnrefno FROM purreturnmain WHERE year=@year and compid=@compid order by purreturnrefno DESC", sqlconn)
            ' A Nothing CurAcYear is sent as an empty string, since AddWithValue cannot send
            ' Nothing as a value.
            comm.Parameters.AddWithValue("@year", If(CurAcYear, ""))
            comm.Parameters.AddWithValue("@compid", MyCompanyID)
            Dim dr As SqlDataReader = comm.ExecuteReader
            ' The list is cleared only when the query returns rows, so with no matches the earlier
            ' items remain.
            If dr.HasRows = True Then
                ComboBoxEdit1.Properties.Items.Clear()
                Do While dr.Read = True
                    Me.ComboBoxEdit1.Properties.Items.Add(dr.Item("purreturnrefno"))
                Loop
            End If
            dr.Close() : sqlconn.Close()
        Catch exp As Exception
            ' Any failure in opening, querying or reading is shown as a message with the error
            ' text and number.
            MsgBox(Err.Description & " - " & Err.Number)
        End Try

    End Sub

    ''' <summary>
    ''' Opens the drop-down on focus, as with the other combos.
    ''' </summary>
    Private Sub ComboBoxEdit1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit1.GotFocus
        ComboBoxEdit1.ShowPopup()
    End Sub

End Class
