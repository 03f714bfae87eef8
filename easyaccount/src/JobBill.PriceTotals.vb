' Prices the item lines of the job bill, keeps the matching tax rows in the charges grid
' (DataGridView2) up to date, and shows the running totals. When a line's unit or price is
' confirmed with Enter or Tab, its amount is recomputed through AmountCalc, then FindTaxLedger
' adjusts the tax rows, then TotalCalc refreshes the labels, and focus moves to the next cell to
' fill in. Cells of DataGridView2 are edited through overlay controls: they are placed over the
' cell when it is entered and written back into the cell when it is left. While the DataLoad flag
' is set, totalling and the overlays are skipped, and choosing a bill reference number reloads
' that bill through DataReload.
Partial Public Class JobBill
    Inherits System.Windows.Forms.Form

    'Calc 27/05/2014 **************************
    Private Function FindTaxLedger()
        Dim WStr As String
        Dim I As Integer


        ' Stays True only while no row of DataGridView2 has the same tax type and percent as the
        ' current item line; in that case a new tax row is inserted at the end.
        Dim LineOTax As Boolean = True

        ' Holds the combined tax of every item line that has the same duty type and VAT percent as
        ' the current line.
        Dim AmtTax As Decimal = 0
        I = 0

        'Check Amount as Per DutyTaxType VatPer
        Dim ttypeobj As String
        ' The current item line decides which tax rows are worked out, so a current row must exist
        ' before this is called.
        ttypeobj = DataGridView1.Item("dutytypecol", DataGridView1.CurrentRow.Index).Value

        Dim tper As Decimal
        tper = DataGridView1.Item("vatpercol", DataGridView1.CurrentRow.Index).Value

        ' A zero or negative percent carries no tax, so neither the grid nor the database is
        ' touched.
        If tper <= 0 Then Exit Function

        With DataGridView1

            ' Example: two lines of type VAT at 5% with amounts 1000 and 500 give AmtTax =
            ' 1000/100*5 + 500/100*5 = 75; lines with a different type or percent are skipped.
            For I = 0 To .RowCount - 1
                If .Item("dutytypecol", I).Value = ttypeobj AndAlso .Item("vatpercol", I).Value = tper Then
                    'AmtTax = totalamount(3) of DutyTaxType VatPer
                    AmtTax = AmtTax + (.Item("amountcol", I).Value / 100) * .Item("vatpercol", I).Value
                End If
            Next
        End With

        With DataGridView2
            For I = 0 To .RowCount - 1

                ' Only tax rows with the same type and percent as the current line are refreshed;
                ' other tax rows keep their amounts.
                If .Item("taxtypecol", I).Value = ttypeobj AndAlso .Item("taxpercol", I).Value = tper Then
                    Dim ConnectionString As String = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
                    Using conn = New SqlClient.SqlConnection(ConnectionString)
                        conn.Open()
                        WStr = "SELECT LedgerMast.DutyTaxType, LedgerMast.IsDutyTax, LedgerMast.DTTax, LedgerMast.CalcMethod, LedgerMast.IndirectAffect, LedgerMast.IndirectAffPer, LedgerMast.IndirectAffCalcFrom FROM LedgerMast INNER JOIN ledgermastyear ON ledgermast.ledgerid=ledgermastyear.ledgerid WHERE ledgermastyear.year=@Year and LedgerMast.ledgerid=@LedgerID and LedgerMast.ledgername=@LedgerName and LedgerMast.CompID =@CompID"
                        Dim cmd = New SqlClient.SqlCommand(WStr, conn)
                        ' When CurAcYear is Nothing an empty string is sent, because AddWithValue
                        ' cannot take a Nothing value here.
                        cmd.Parameters.AddWithValue("@Year", If(CurAcYear, ""))
                        cmd.Parameters.AddWithValue("@LedgerID", .Item("LedgerIDCol1", I).Value)
                        cmd.Parameters.AddWithValue("@LedgerName", Convert.ToString(.Item("Detailscol", I).Value))
                        cmd.Parameters.AddWithValue("@CompID", MyCompanyID)
                        Dim reader = cmd.ExecuteReader()
                        ' Only the first ledger row found is read; if none is found the tax row
                        ' keeps its amount, but it still counts as matched below.
                        If reader.HasRows Then
                            reader.Read()
                            If reader("isdutytax") = True Then
                                ' A "Till Previous Row" ledger charges its percent on the figure
                                ' that GetPreRowAmtTotal returns for this row, for example 2000 at
                                ' 5% gives 100; any other method takes the summed item tax AmtTax.
                                If reader("calcmethod") = "Till Previous Row" Then
                                    .Item("amountcol1", I).Value = GetPreRowAmtTotal(I) / 100 * DataGridView2.Item("taxpercol", I).Value
                                Else
                                    .Item("amountcol1", I).Value = Format(AmtTax, CSGenDecNos)
                                End If
                            End If
                        End If
                    End Using
                    ' Set for every matching row, whether or not the query found a ledger, so an
                    ' existing tax row is never duplicated.
                    LineOTax = False
                End If
            Next
        End With

        If LineOTax = True Then
            Dim ConnectionString As String = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
            Using conn = New SqlClient.SqlConnection(ConnectionString)
                conn.Open()

                ' Looks up an active sales-tax ledger under the 'Duties & Taxes' subgroup whose
                ' duty type and tax percent match the current line, taking the first one by name.
                WStr = "SELECT LedgerMast.LedgerName, GrpMast.SubGroup, LedgerMast.LedgerID FROM LedgerMast INNER JOIN GrpMast ON LedgerMast.GroupID = GrpMast.GroupID WHERE GrpMast.SubGroup IN ('Duties & Taxes') AND LedgerMast.Active ='True' AND LedgerMast.CompID = @CompID AND LedgerMast.DTIsSalesTax ='True' AND LedgerMast.DutyTaxType = @DutyTaxType AND LedgerMast.DTTax = @DTTax ORDER BY LedgerMast.LedgerName"
                Dim cmd = New SqlClient.SqlCommand(WStr, conn)
                cmd.Parameters.AddWithValue("@CompID", MyCompanyID)
                cmd.Parameters.AddWithValue("@DutyTaxType", If(ttypeobj, ""))
                cmd.Parameters.AddWithValue("@DTTax", tper)
                Dim reader = cmd.ExecuteReader()
                If reader.HasRows Then
                    reader.Read()

                    With DataGridView2
                        ' The new tax row goes in at index 0 and is marked "Add", so TotalCalc
                        ' adds its amount to the bill total.
                        .Rows.Insert(0, 1)

                        .Item("addlesscol", 0).Value = "Add"
                        .Item("detailscol", 0).Value = reader("LedgerName")
                        .Item("amountcol1", 0).Value = Format(AmtTax, CSGenDecNos)
                        .Item("ledgeridcol1", 0).Value = reader("ledgerid")
                        .Item("taxpercol", 0).Value = tper
                        .Item("taxtypecol", 0).Value = ttypeobj
                        ' Clearing the current cell keeps the overlay editors from opening on the
                        ' newly inserted row.
                        .CurrentCell = Nothing

                    End With
                Else
                    ' With no such ledger, no tax row is added and the user is told which type and
                    ' percent need one.
                    MsgBox("Duty Tax Ledger for " & ttypeobj & " " & Format(tper, CSGenDecNos) & "% NOT FOUND..! Please Create New Ledger for " & ttypeobj & " " & Format(tper, CSGenDecNos) & "%..!!", MsgBoxStyle.Critical, "TAX LEDGER NOT FOUND..!!")
                End If
            End Using
        End If


        ' Callers use this only for its effects on DataGridView2; the return value carries
        ' nothing.
        Return Nothing
    End Function

    ''' <summary>
    ''' Opens the quantity-unit list as soon as the editor gets focus, so the user can pick with the
    ''' keyboard.
    ''' </summary>
    Private Sub ComboBoxEdit4_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles ComboBoxEdit4.GotFocus
        Me.ComboBoxEdit4.ShowPopup()
    End Sub

    Private Sub ComboBoxEdit4_KeyDown(sender As Object, e As KeyEventArgs) Handles ComboBoxEdit4.KeyDown
        ' Enter and Tab both confirm the chosen quantity unit.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            With DataGridView1
                ' When the inner unit is chosen the quantity is cut to a whole number, for example
                ' 7.6 becomes 7, before the amount is worked out.
                If ComboBoxEdit4.Text = .Item("innerunitcol", .CurrentRow.Index).Value Then
                    .Item("qtycol", .CurrentRow.Index).Value = Int(.Item("qtycol", .CurrentRow.Index).Value)
                End If
                ' The chosen unit is passed in place of the stored quantity unit, and the two zero
                ' arguments go in where the other handlers also pass zero.
                .Item("amountcol", .CurrentRow.Index).Value = AmountCalc(ComboBoxEdit4.Text, .Item("priceunitcol", .CurrentRow.Index).Value, .Item("qtycol", .CurrentRow.Index).Value, .Item("pricecol", .CurrentRow.Index).Value, .Item("mainunitcol", .CurrentRow.Index).Value, .Item("innerunitcol", .CurrentRow.Index).Value, .Item("unitnoscol", .CurrentRow.Index).Value, .Item("unittypecol", .CurrentRow.Index).Value, 0, 0, .Item("decplacecol", .CurrentRow.Index).Value, DisType)
                .Item("amountcol", .CurrentRow.Index).Style.Format = CurBalance.GridMask(2)
                ' Totals are refreshed before focus moves on, so the labels already show the new
                ' amount.
                TotalCalc()

                ' After the unit, the price is the next field to fill in.
                .CurrentCell = .Item("pricecol", .CurrentRow.Index)
            End With
        End If
    End Sub

    ''' <summary>
    ''' Sets the numeric edit mask every time the price editor gets focus.
    ''' </summary>
    Private Sub TextEdit22_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles TextEdit22.GotFocus
        TextEdit22.Properties.Mask.EditMask = CurBalance.TextMask(2)
    End Sub

    Private Sub TextEdit22_KeyDown(sender As Object, e As KeyEventArgs) Handles TextEdit22.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' Val reads an empty or non-numeric price as 0, so it is rejected here and focus is
            ' sent back to the price.
            If Val(TextEdit22.Text) <= 0 Then
                ToolStripStatusLabel1.Text = "Please Type " & DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value & " PRICE..!!"
                ' Timer1 stays enabled while the status message shows; it is turned off again once
                ' a valid price is confirmed.
                Timer1.Enabled = True
                MsgBox("Please Type " & DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value & " PRICE..!!", MsgBoxStyle.Information, "PRICE..?!")
                TextEdit22.Focus()
            Else
                With DataGridView1
                    TextEdit22.Properties.Mask.EditMask = CurBalance.TextMask(2)
                    ' The typed price text goes in place of the stored price, so the line amount
                    ' follows the editor before the cell itself changes.
                    .Item("amountcol", .CurrentRow.Index).Value = AmountCalc(.Item("qtyunitcol", .CurrentRow.Index).Value, .Item("priceunitcol", .CurrentRow.Index).Value, .Item("qtycol", .CurrentRow.Index).Value, TextEdit22.Text, .Item("mainunitcol", .CurrentRow.Index).Value, .Item("innerunitcol", .CurrentRow.Index).Value, .Item("unitnoscol", .CurrentRow.Index).Value, .Item("unittypecol", .CurrentRow.Index).Value, 0, 0, .Item("decplacecol", .CurrentRow.Index).Value, DisType)
                    .Item("amountcol", .CurrentRow.Index).Style.Format = CurBalance.GridMask(2)

                    ' Tax rows must be recomputed before TotalCalc, or the bill total would still
                    ' use the old tax amounts.
                    FindTaxLedger()
                    TotalCalc()

                    ' Lines with a "Multiple" unit type go on to the price unit; "Single" lines
                    ' move to the next line or to the charges grid.
                    If .Item("unittypecol", .CurrentRow.Index).Value = "Multiple" Then
                        .CurrentCell = .Item("priceunitcol", .CurrentRow.Index)
                    ElseIf .Item("unittypecol", .CurrentRow.Index).Value = "Single" Then
                        ' For a "Direct Bill" a new blank line is added when the last line is
                        ' done, and its olditemidcol is set to 0.
                        If ComboBoxEdit10.Text = "Direct Bill" Then
                            If .CurrentRow.Index = .RowCount - 1 Then
                                .Rows.Add()
                                .Item("olditemidcol", .CurrentRow.Index + 1).Value = 0
                            End If
                            .CurrentCell = .Item("itemcodecol", .CurrentRow.Index + 1)
                            ' CurrentCell has already moved, so CurrentRow is now the new line,
                            ' and its serial number becomes its 1-based position.
                            .Item("slnocol", .CurrentRow.Index).Value = .CurrentRow.Index + 1
                        Else
                            ' For any other bill type, finishing the last line moves focus to the
                            ' Add/Less cell of the first charges row, and a row is created first
                            ' when the grid is empty.
                            If .CurrentRow.Index = .RowCount - 1 Then
                                .CurrentCell = Nothing
                                If DataGridView2.RowCount = 0 Then
                                    DataGridView2.Rows.Add()
                                End If
                                DataGridView2.CurrentCell = DataGridView2.Item("addlesscol", 0)
                            Else
                                .CurrentCell = .Item("qtycol", .CurrentRow.Index + 1)
                            End If
                        End If
                    End If

                    ' A valid price was confirmed, so the status prompt from an earlier rejected
                    ' price is stopped and hidden.
                    Timer1.Enabled = False
                    ToolStripStatusLabel1.Visible = False
                End With
            End If
        End If
    End Sub

    ''' <summary>
    ''' Opens the price-unit list when the editor gets focus.
    ''' </summary>
    Private Sub ComboBoxEdit5_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles ComboBoxEdit5.GotFocus
        Me.ComboBoxEdit5.ShowPopup()
    End Sub

    Private Sub ComboBoxEdit5_KeyDown(sender As Object, e As KeyEventArgs) Handles ComboBoxEdit5.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            With DataGridView1
                ' Recomputes the line amount with the chosen price unit in place of the stored
                ' one.
                .Item("amountcol", .CurrentRow.Index).Value = AmountCalc(.Item("qtyunitcol", .CurrentRow.Index).Value, ComboBoxEdit5.Text, .Item("qtycol", .CurrentRow.Index).Value, .Item("pricecol", .CurrentRow.Index).Value, .Item("mainunitcol", .CurrentRow.Index).Value, .Item("innerunitcol", .CurrentRow.Index).Value, .Item("unitnoscol", .CurrentRow.Index).Value, .Item("unittypecol", .CurrentRow.Index).Value, 0, 0, .Item("decplacecol", .CurrentRow.Index).Value, DisType)
                .Item("amountcol", .CurrentRow.Index).Style.Format = CurBalance.GridMask(2)
                TotalCalc()
                ' This branch is the reverse of the price editor's: here "DC Bill" goes to the
                ' next quantity or to the charges grid, and every other bill type adds a new line
                ' and moves to its item code.
                If ComboBoxEdit10.Text = "DC Bill" Then
                    If .CurrentRow.Index = .RowCount - 1 Then
                        .CurrentCell = Nothing
                        If DataGridView2.RowCount = 0 Then
                            DataGridView2.Rows.Add()
                        End If
                        DataGridView2.CurrentCell = DataGridView2.Item("addlesscol", 0)
                    Else
                        .CurrentCell = .Item("qtycol", .CurrentRow.Index + 1)
                    End If
                Else
                    If .CurrentRow.Index = .RowCount - 1 Then
                        .Rows.Add()
                        .Item("olditemidcol", .CurrentRow.Index + 1).Value = 0
                    End If
                    .CurrentCell = .Item("itemcodecol", .CurrentRow.Index + 1)
                    ' Column 0 of the new current line gets its 1-based position.
                    DataGridView1.Item(0, .CurrentRow.Index).Value = DataGridView1.CurrentRow.Index + 1
                End If
            End With
        End If
    End Sub

    ''' <summary>
    ''' Works out the item subtotal and the bill total and shows them in labels; callers run it
    ''' after any change to an amount.
    ''' </summary>
    Private Function TotalCalc()
        ' Skipped while a bill is being loaded, so partly filled grids are not totalled.
        If DataLoad = True Then
            Exit Function
        End If
        Dim ARow As Integer = 0
        Dim SlidAmt As Decimal = 0
        Dim LessAmt As Decimal = 0

        With DataGridView1
            For ARow = 0 To .RowCount - 1
                ' The subtotal is the sum of every line's amount, shown in Label2.
                SlidAmt = SlidAmt + .Item("amountcol", ARow).Value
            Next
            Label2.Text = GetLabelAlign(Label2, Label2.Left, Label2.Width, SlidAmt)
        End With

        With DataGridView2
            If .RowCount > 0 Then
                For ARow = 0 To .RowCount - 1
                    ' "Add" rows raise the total and "Less" rows lower it; rows with any other
                    ' value are left out.
                    If .Item("addlessCol", ARow).Value = "Add" Then
                        LessAmt = LessAmt + CDec(.Item("amountcol1", ARow).Value)
                    ElseIf .Item("addlesscol", ARow).Value = "Less" Then
                        LessAmt = LessAmt - CDec(.Item("amountcol1", ARow).Value)
                    End If
                Next
            End If
        End With

        ' Example: items 1000, an Add row of 50, a Less row of 20 and 10 in TextEdit17 show 1040;
        ' CDec needs TextEdit17 to hold a number.
        Label1.Text = GetLabelAlign(Label1, Label1.Left, Label1.Width, SlidAmt + LessAmt + CDec(TextEdit17.Text))
    End Function


    ''' <summary>
    ''' A click places the matching editor over a charges cell: column 0 gets the Add/Less list,
    ''' column 1 gets TextEdit24 and column 2 gets TextEdit25.
    ''' </summary>
    Private Sub DataGridView2_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView2.CellClick
        If DataLoad = True Then
            Exit Sub
        End If
        With DataGridView2
            If e.RowIndex >= 0 Then
                If e.ColumnIndex = 0 Then
                    ComboBoxEdit6.Properties.Items.Clear()
                    ComboBoxEdit6.Properties.Items.Add("Add")
                    ComboBoxEdit6.Properties.Items.Add("Less")
                    ' A row that already has a positive amount shows its current Add/Less choice;
                    ' otherwise the list starts at "Add".
                    If CDec(.Item("amountcol1", e.RowIndex).Value) > 0 Then
                        ComboBoxEdit6.Text = DataGridView2.Item("addlesscol", DataGridView2.CurrentRow.Index).Value
                    Else
                        ComboBoxEdit6.Text = "Add"
                    End If
                    ' The cell rectangle is relative to the grid, so the grid's Left and Top are
                    ' added to place the editor in the grid's parent; the editor is sized to the
                    ' current cell.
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
    ''' Does the same as CellClick, so moving into a cell with the keyboard also opens its editor.
    ''' </summary>
    Private Sub DataGridView2_CellEnter(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView2.CellEnter
        If DataLoad = True Then
            Exit Sub
        End If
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
    ''' Writes the editor's text back into the cell being left and hides the editor, which ends the
    ''' edit begun in CellClick or CellEnter.
    ''' </summary>
    Private Sub DataGridView2_CellLeave(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView2.CellLeave
        With DataGridView2
            If e.ColumnIndex = 0 Then
                ' When the editor is hidden, for example because the cell was entered while
                ' DataLoad was set, the cell value is left unchanged.
                If ComboBoxEdit6.Visible = False Then
                    Exit Sub
                End If
                .Item(e.ColumnIndex, e.RowIndex).Value = ComboBoxEdit6.Text
                ComboBoxEdit6.Visible = False
            End If
            If e.ColumnIndex = 1 Then
                If TextEdit24.Visible = False Then
                    Exit Sub
                End If
                .Item(e.ColumnIndex, e.RowIndex).Value = TextEdit24.Text
                TextEdit24.Visible = False
            End If
            If e.ColumnIndex = 2 Then
                If TextEdit25.Visible = False Then
                    Exit Sub
                End If
                .Item(e.ColumnIndex, e.RowIndex).Value = TextEdit25.Text
                TextEdit25.Visible = False
            End If
        End With
    End Sub

    Private Sub ComboBoxEdit6_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles ComboBoxEdit6.GotFocus
        Me.ComboBoxEdit6.ShowPopup()
    End Sub

    ''' <summary>
    ''' Enter or Tab with a non-blank Add/Less choice moves to the details cell of the same row.
    ''' </summary>
    Private Sub ComboBoxEdit6_KeyDown(sender As Object, e As KeyEventArgs) Handles ComboBoxEdit6.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If Trim(ComboBoxEdit6.Text) = "" Then
                Exit Sub
            End If
            With DataGridView2
                ' Changing CurrentCell raises CellLeave for column 0, which is where the chosen
                ' Add/Less text is stored in the cell.
                .CurrentCell = .Item("detailscol", .CurrentRow.Index)
            End With
        End If
    End Sub

    ''' <summary>
    ''' Fills the reference list with the job bill numbers of the current year and company, newest
    ''' first.
    ''' </summary>
    Private Sub ComboBoxEdit1_Click(sender As Object, e As EventArgs) Handles ComboBoxEdit1.Click
        Try
            Dim connstring As String = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
            Using conn As New SqlClient.SqlConnection(connstring)
            conn.Open()

            Dim cmd4 As New SqlClient.SqlCommand("SELECT jobbillrefno FROM jobbillmain WHERE year=@Year and compid=@CompID order by jobbillrefno DESC", conn)
            cmd4.Parameters.AddWithValue("@Year", If(CurAcYear, ""))
            cmd4.Parameters.AddWithValue("@CompID", MyCompanyID)
            Dim reader4 As SqlClient.SqlDataReader

            reader4 = cmd4.ExecuteReader()
            ' The list is cleared only when rows come back, so an empty result keeps the earlier
            ' items.
            If reader4.HasRows = True Then
                ComboBoxEdit1.Properties.Items.Clear()
                Do While reader4.Read
                    ComboBoxEdit1.Properties.Items.Add(reader4.Item("jobbillrefno"))
                Loop
            End If
            End Using

        Catch ex As Exception
            ' Any failure while loading the list is shown in a message box and the list is left as
            ' it was.
            MsgBox(Err.Description & " - " & Err.Number)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the reference list when the editor gets focus.
    ''' </summary>
    Private Sub ComboBoxEdit1_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles ComboBoxEdit1.GotFocus
        Me.ComboBoxEdit1.ShowPopup()
    End Sub

    Private Sub ComboBoxEdit1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxEdit1.SelectedIndexChanged
        ' The chosen reference number, as listed in ComboBoxEdit1_Click.
        Dim SelRefno As Integer
        ' Text that is not a whole number is ignored, so DataReload only ever receives a parsed
        ' reference number.
        If Integer.TryParse(ComboBoxEdit1.Text, SelRefno) Then DataReload(SelRefno)
    End Sub


End Class
