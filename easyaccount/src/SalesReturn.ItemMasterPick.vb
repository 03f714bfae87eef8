' Handles keyboard entry of one sales return line in DataGridView1: picking an item from the
' DGVItemMaster lookup grid, then confirming quantity, quantity unit, free quantity, price and
' price unit in separate editors. Each handler acts only on Enter or Tab and always works on
' DataGridView1's current row. The item pick loads the row's unit, rate, discount and tax columns
' from the Itemmaster table, and the later handlers pass those columns to AmountCalc, so an item
' must be picked before amounts can be computed. After the amount is rewritten, FindTaxLedger and
' TotalCalc run, and the current cell moves to the next column to fill. Timer1 and
' ToolStripStatusLabel1 form a shared status-message pair: a validation failure sets the text and
' enables the timer, and a success disables the timer and hides the label.
Partial Public Class SalesReturn
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' ItemMasterGridIDX selects the mode. In mode 1 only the item code is copied and focus goes to
    ''' the name cell. In mode 2 the whole row is filled, checked against duplicates, priced and
    ''' given stock and unit data. With any other value, or no current row in the picker, the key is
    ''' ignored.
    ''' </summary>
    Private Sub ItemMasterDataGridView_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGVItemMaster.KeyDown
        If (e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab) AndAlso DGVItemMaster.CurrentRow IsNot Nothing Then
            If ItemMasterGridIDX = 1 Then
                ' Only the code editor is filled here; no grid cell is written in this mode.
                TextEdit18.Text() = DGVItemMaster.Item("ItemCodeCol1", DGVItemMaster.CurrentRow.Index).Value
                DataGridView1.CurrentCell = DataGridView1.Item("ItemNameCol", DataGridView1.CurrentRow.Index)
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
            ElseIf ItemMasterGridIDX = 2 Then
                ' The code and name are written into the grid before the duplicate scan, because
                ' the scan compares other rows against the current row's cells.
                TextEdit19.Text() = DGVItemMaster.Item("ItemnameCol1", DGVItemMaster.CurrentRow.Index).Value
                DataGridView1.Item("itemcodecol", DataGridView1.CurrentRow.Index).Value = DGVItemMaster.Item("ItemCodeCol1", DGVItemMaster.CurrentRow.Index).Value
                DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value = DGVItemMaster.Item("ItemnameCol1", DGVItemMaster.CurrentRow.Index).Value
                ' The duplicate check runs on every row, the first included. A row counts as a
                ' duplicate only when both column 1 (code) and column 2 (name) equal the current
                ' row's values.
                If DataGridView1.CurrentRow.Index >= 0 Then
                    For J As Integer = 0 To DataGridView1.RowCount - 1
                        ' The current row itself is skipped. Without this check every row would
                        ' match its own code and name and be reported as a duplicate.
                        If DataGridView1.CurrentRow.Index <> DataGridView1.Item(1, J).RowIndex Then
                            If DataGridView1.Item(1, J).Value = DataGridView1.Item(1, DataGridView1.CurrentRow.Index).Value Then
                                If DataGridView1.Item(2, J).Value = DataGridView1.Item(2, DataGridView1.CurrentRow.Index).Value Then
                                    ToolStripStatusLabel1.Text = "Already Selected this ITEM NAME..! Not able to Select Same Again..!!"
                                    Timer1.Enabled = True
                                    ErrorProvider1.SetError(TextEdit19, "Already Selected this ITEM NAME..! Not able to Select Same Again..!!")
                                    MessageBox.Show("Already Selected this ITEM NAME..! Not able to Select Same Again..!!", "WRONG  SELECTION..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                    ' On a duplicate the code and name cells and editor are cleared and
                                    ' focus goes back to the name editor. The item id column still
                                    ' holds its earlier value, because it is written only after
                                    ' this loop.
                                    DataGridView1.Item(1, DataGridView1.CurrentRow.Index).Value = ""
                                    DataGridView1.Item(2, DataGridView1.CurrentRow.Index).Value = ""
                                    TextEdit19.Text = ""
                                    TextEdit19.Focus()
                                    Return
                                End If
                            End If
                        End If
                    Next
                End If
                ' The item id is written only after the duplicate check passes. It must be set
                ' before the Itemmaster query below, which filters on this cell.
                DataGridView1.Item("itemidcol", DataGridView1.CurrentRow.Index).Value = DGVItemMaster.Item("itemidcol1", DGVItemMaster.CurrentRow.Index).Value
                ' The stock label comes from GetCurStock, keyed by item id, name and CSToDate,
                ' unless the single-stock setting is on. In that case SingleStock looks the item
                ' up by name and code.
                If Not GeneralSetting.IsSingleStkSystem Then
                    LabelControl29.Text = GetCurStock(DGVItemMaster.Item("itemidcol1", DGVItemMaster.CurrentRow.Index).Value, TextEdit19.Text, CSToDate, False)
                Else
                    LabelControl29.Text = SingleStock.GetSingleItemStock(DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value, DataGridView1.Item("itemcodecol", DataGridView1.CurrentRow.Index).Value, False)
                End If
                ' Without item descriptions, focus jumps straight to the quantity cell and any old
                ' description is cleared. With them, the description panel opens beside the name
                ' editor, prefilled with the row's current description.
                If UsePurItemDesc = False Then
                    DataGridView1.CurrentCell = DataGridView1.Item("qtyCol", DataGridView1.CurrentRow.Index)
                    DataGridView1.Item("descriptioncol", DataGridView1.CurrentRow.Index).Value = ""
                Else
                    GroupControl10.Visible = True
                    GroupControl10.Top = TextEdit19.Top
                    ComboBoxEdit18.Text = DataGridView1.Item("descriptioncol", DataGridView1.CurrentRow.Index).Value
                    ComboBoxEdit18.Focus()
                End If
                ' The picker is hidden before the database work. It therefore stays hidden even
                ' when the lookup below returns early on a missing item.
                DGVItemMaster.Visible = False

                ' The connection string is read from the application's config file under the key
                ' MyConnectionString.
                Dim CS As String = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
                Dim Mycn As New SqlClient.SqlConnection(CS)
                Dim MyRecaordSet As SqlClient.SqlDataReader
                Dim MyRecaordSet1 As SqlClient.SqlDataReader
                Dim MyRecaordSet2 As SqlClient.SqlDataReader
                Dim SqlString As String
                Dim SqlString1 As String
                Dim MyCommand As SqlClient.SqlCommand
                Dim MyCommand1 As SqlClient.SqlCommand
                Dim MyCommand2 As SqlClient.SqlCommand
                Try
                    ' The Finally block disposes the connection on every exit: normal completion,
                    ' the early Return and any exception.
                    Mycn.Open()
                    With DataGridView1
                        ' The item must match on id, code, name and company at once. If any of
                        ' these has drifted from the master table, no row comes back and the item
                        ' is treated as damaged.
                        SqlString = "SELECT * FROM Itemmaster WHERE itemid=@itemid and itemcode=@itemcode and itemname=@itemname and  CompID =@compid"
                        MyCommand = New SqlClient.SqlCommand(SqlString, Mycn)
                        MyCommand.Parameters.AddWithValue("@itemid", .Item("itemidcol", .CurrentRow.Index).Value)
                        MyCommand.Parameters.AddWithValue("@itemcode", Convert.ToString(.Item("itemcodecol", .CurrentRow.Index).Value))
                        MyCommand.Parameters.AddWithValue("@itemname", Convert.ToString(.Item("itemnamecol", .CurrentRow.Index).Value))
                        MyCommand.Parameters.AddWithValue("@compid", GeneralSetting.MyCompanyID)
                        MyRecaordSet = MyCommand.ExecuteReader
                        If MyRecaordSet.HasRows Then
                            MyRecaordSet.Read()
                            ' Price, units, discount, free quantity and godown are reset only when
                            ' the picked item differs from the one the row held before
                            ' (olditemidcol). Re-picking the same item keeps the prices and
                            ' discounts already entered.
                            If .Item("olditemidcol", .CurrentRow.Index).Value <> .Item("itemidcol", .CurrentRow.Index).Value Then
                                ' Both the quantity unit and the price unit start at the item's
                                ' Salesper value.
                                .Item("qtyunitcol", .CurrentRow.Index).Value = MyRecaordSet.Item("Salesper")
                                .Item("priceunitcol", .CurrentRow.Index).Value = MyRecaordSet.Item("Salesper")
                                ' A blank godown id is normalised to 0 with an empty name. The
                                ' quantity handler's CInt check (> 0) relies on this to decide
                                ' whether to prefill the godown editor.
                                If Trim(.Item("godidcol", .CurrentRow.Index).Value) = "" Then
                                    .Item("godidcol", .CurrentRow.Index).Value = 0
                                    .Item("godnamecol", .CurrentRow.Index).Value = ""
                                End If
                                ' Price precedence is as follows. A non-empty price group uses
                                ' that group's price for the item, or the item's sales rate if the
                                ' group has no entry. Otherwise the party's price type picks the
                                ' purchase rate, sales rate or MRP column.
                                If PriceGrp <> "" Then
                                    SqlString1 = "SELECT price FROM Salespricegroup WHERE groupname=@groupname and itemid=@itemid and itemcode=@itemcode and itemname=@itemname and  CompID =@compid"
                                    MyCommand1 = New SqlClient.SqlCommand(SqlString1, Mycn)
                                    MyCommand1.Parameters.AddWithValue("@groupname", PriceGrp)
                                    MyCommand1.Parameters.AddWithValue("@itemid", .Item("itemidcol", .CurrentRow.Index).Value)
                                    MyCommand1.Parameters.AddWithValue("@itemcode", Convert.ToString(.Item("itemcodecol", .CurrentRow.Index).Value))
                                    MyCommand1.Parameters.AddWithValue("@itemname", Convert.ToString(.Item("itemnamecol", .CurrentRow.Index).Value))
                                    MyCommand1.Parameters.AddWithValue("@compid", GeneralSetting.MyCompanyID)
                                    MyRecaordSet1 = MyCommand1.ExecuteReader
                                    If MyRecaordSet1.HasRows Then
                                        MyRecaordSet1.Read()
                                        .Item("pricecol", .CurrentRow.Index).Value = Format(MyRecaordSet1.Item("price"), CSGenDecNos)
                                    Else
                                        ' The fallback reads MyRecaordSet, the Itemmaster row read
                                        ' above, not the empty price-group result.
                                        .Item("pricecol", .CurrentRow.Index).Value = Format(MyRecaordSet.Item("Salesrate"), CSGenDecNos)
                                    End If
                                Else
                                    MyCommand2 = New SqlClient.SqlCommand("SELECT pricetype FROM partymast WHERE partyid=" & CustomerID, Mycn)
                                    MyRecaordSet2 = MyCommand2.ExecuteReader(CommandBehavior.CloseConnection)
                                    ' A party with no partymast row gets the sales rate. A party
                                    ' whose pricetype is none of the three listed strings leaves
                                    ' pricecol unchanged.
                                    If MyRecaordSet2.HasRows Then
                                        MyRecaordSet2.Read()
                                        If MyRecaordSet2.Item("pricetype") = "Purchase Price" Then
                                            .Item("pricecol", .CurrentRow.Index).Value = Format(MyRecaordSet.Item("purchaserate"), CSGenDecNos)
                                        ElseIf MyRecaordSet2.Item("pricetype") = "Sales Price" Then
                                            .Item("pricecol", .CurrentRow.Index).Value = Format(MyRecaordSet.Item("salesrate"), CSGenDecNos)
                                        ElseIf MyRecaordSet2.Item("pricetype") = "MRP Price" Then
                                            .Item("pricecol", .CurrentRow.Index).Value = Format(MyRecaordSet.Item("mrp"), CSGenDecNos)
                                        End If
                                    Else
                                        .Item("pricecol", .CurrentRow.Index).Value = Format(MyRecaordSet.Item("salesrate"), CSGenDecNos)
                                    End If
                                End If
                                ' Free quantity restarts at 0. The discount comes from the
                                ' customer's percentage (CustDisPer) when UsePartyDisPer is set,
                                ' and otherwise from the item's disper column.
                                .Item("freecol", .CurrentRow.Index).Value = 0
                                If UsePartyDisPer Then
                                    .Item("discol", .CurrentRow.Index).Value = CustDisPer
                                Else
                                    .Item("discol", .CurrentRow.Index).Value = MyRecaordSet.Item("disper")
                                End If
                                ' These columns hold strings, not numbers or Booleans.
                                .Item("schemediscol", .CurrentRow.Index).Value = "0.00"
                                .Item("isdescselectedcol", .CurrentRow.Index).Value = "False"
                            End If
                            ' The unit, decimal and tax columns below are refreshed on every pick,
                            ' even when the item is unchanged. AmountCalc reads them in every
                            ' handler further down.
                            .Item("mainunitcol", .CurrentRow.Index).Value = MyRecaordSet.Item("mainunit")
                            .Item("innerunitcol", .CurrentRow.Index).Value = MyRecaordSet.Item("innerunit")
                            .Item("unitnoscol", .CurrentRow.Index).Value = MyRecaordSet.Item("unitnos")
                            .Item("decplacecol", .CurrentRow.Index).Value = MyRecaordSet.Item("decimal")
                            .Item("unittypecol", .CurrentRow.Index).Value = MyRecaordSet.Item("unittype")
                            .Item("Salespercol", .CurrentRow.Index).Value = MyRecaordSet.Item("Salesper")
                            ' With sales tax off, every line is forced to 0.00 VAT and the Exempt
                            ' duty type, whatever the item master holds.
                            If UseSalesTax Then
                                .Item("vatpercol", .CurrentRow.Index).Value = MyRecaordSet.Item("vatper")
                                .Item("dutytypecol", .CurrentRow.Index).Value = MyRecaordSet.Item("dutytype")
                            Else
                                .Item("vatpercol", .CurrentRow.Index).Value = "0.00"
                                .Item("dutytypecol", .CurrentRow.Index).Value = "Exempt"
                            End If
                            ' The quantity and free-quantity editors take their decimal places
                            ' from the item's decimal column. The price editor (TextEdit22) and
                            ' TextEdit23 are fixed at two decimals.
                            TextEdit20.Properties.Mask.EditMask = TextMask(MyRecaordSet.Item("decimal"))
                            TextEdit21.Properties.Mask.EditMask = TextMask(MyRecaordSet.Item("decimal"))
                            TextEdit22.Properties.Mask.EditMask = TextMask(2)
                            TextEdit23.Properties.Mask.EditMask = TextMask(2)
                        Else
                            ' This branch means no Itemmaster row matched the id, code, name and
                            ' company in the current row. The user is told to restore the item,
                            ' focus returns to the name cell, and the status message is cleared.
                            MsgBox("Please RESTORE THIS ITEM AGAIN IN ITEM MASTER..!!", MsgBoxStyle.Critical, "CURREPT IN ITEM MASTER..!?")
                            DataGridView1.CurrentCell = DataGridView1.Item("itemnameCol", DataGridView1.CurrentRow.Index)
                            Timer1.Enabled = False
                            ToolStripStatusLabel1.Visible = False
                            Return
                        End If
                    End With
                Finally
                    If Mycn IsNot Nothing Then
                        Mycn.Dispose()
                    End If
                End Try
                ' These lines run only after a successful lookup. The early Return above clears
                ' the same status items itself.
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
                DGVItemMaster.Visible = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Confirms the quantity typed in TextEdit20. Val turns non-numeric text into 0, so blank or
    ''' text input is rejected along with zero and negative values.
    ''' </summary>
    Private Sub TextEdit20_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit20.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If Val(TextEdit20.Text) <= 0 Then
                ToolStripStatusLabel1.Text = "Please Type " & DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value & " QUANTITY..!!"
                Timer1.Enabled = True
                MsgBox("Please Type " & DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value & " QUANTITY..!!", MsgBoxStyle.Information, "QUANTITY..?!")
                TextEdit20.Focus()
                Return
            End If
            With DataGridView1
                ' The typed quantity text is passed in place of qtycol. The units, price,
                ' discounts and decimal places come from the row, as loaded by the item pick. The
                ' amount is then formatted to two decimals, and the tax ledger and totals are
                ' refreshed.
                .Item("amountcol", .CurrentRow.Index).Value = AmountCalc(.Item("qtyunitcol", .CurrentRow.Index).Value, .Item("priceunitcol", .CurrentRow.Index).Value, TextEdit20.Text, .Item("pricecol", .CurrentRow.Index).Value, .Item("mainunitcol", .CurrentRow.Index).Value, .Item("innerunitcol", .CurrentRow.Index).Value, .Item("unitnoscol", .CurrentRow.Index).Value, .Item("unittypecol", .CurrentRow.Index).Value, .Item("discol", .CurrentRow.Index).Value, .Item("schemediscol", .CurrentRow.Index).Value, .Item("decplacecol", .CurrentRow.Index).Value, DisType)
                .Item("amountcol", .CurrentRow.Index).Style.Format = GridMask(2)
                FindTaxLedger()
                TotalCalc()
                ' Navigation after the quantity works as follows. With multiple godowns, the
                ' godown panel opens and is prefilled only when the row already has a godown id
                ' above 0. Otherwise a Multiple unit type goes to the quantity-unit cell, and a
                ' Single one goes to the free cell (dealer option) or the price cell. Any other
                ' unit type leaves the current cell where it is.
                If CSInvUseMultiGodown = True Then
                    GroupControl6.Visible = True
                    GroupControl6.Top = TextEdit20.Top
                    If CInt(DataGridView1.Item("godidcol", DataGridView1.CurrentRow.Index).Value) > 0 Then
                        ComboBoxEdit21.Text = DataGridView1.Item("godnamecol", DataGridView1.CurrentRow.Index).Value
                    Else
                        ComboBoxEdit21.Text = ""
                    End If
                    ComboBoxEdit21.Focus()
                ElseIf .Item("unittypecol", .CurrentRow.Index).Value = "Multiple" Then
                    .CurrentCell = .Item("qtyunitcol", .CurrentRow.Index)
                ElseIf .Item("unittypecol", .CurrentRow.Index).Value = "Single" Then
                    If CSInvUseDealerOpt = True Then
                        .CurrentCell = .Item("freecol", .CurrentRow.Index)
                    Else
                        .CurrentCell = .Item("pricecol", .CurrentRow.Index)
                    End If
                End If
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False

            End With
        End If
    End Sub

    ''' <summary>
    ''' Opening the dropdown as soon as the unit editor gets focus lets the user pick a unit from
    ''' the keyboard without an extra key press.
    ''' </summary>
    Private Sub ComboBoxEdit4_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit4.GotFocus
        ComboBoxEdit4.ShowPopup()
    End Sub

    ''' <summary>
    ''' Confirms the quantity unit chosen in ComboBoxEdit4. The chosen unit text is passed to
    ''' AmountCalc in place of the row's qtyunitcol value.
    ''' </summary>
    Private Sub ComboBoxEdit4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit4.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            With DataGridView1
                ' When the quantity is counted in the inner unit, Int drops the fraction: a
                ' quantity of 2.75 becomes 2. The amount below is then computed on the whole
                ' number.
                If ComboBoxEdit4.Text = .Item("innerunitcol", .CurrentRow.Index).Value Then
                    .Item("qtycol", .CurrentRow.Index).Value = Int(.Item("qtycol", .CurrentRow.Index).Value)
                End If
                .Item("amountcol", .CurrentRow.Index).Value = AmountCalc(ComboBoxEdit4.Text, .Item("priceunitcol", .CurrentRow.Index).Value, .Item("qtycol", .CurrentRow.Index).Value, .Item("pricecol", .CurrentRow.Index).Value, .Item("mainunitcol", .CurrentRow.Index).Value, .Item("innerunitcol", .CurrentRow.Index).Value, .Item("unitnoscol", .CurrentRow.Index).Value, .Item("unittypecol", .CurrentRow.Index).Value, .Item("discol", .CurrentRow.Index).Value, .Item("schemediscol", .CurrentRow.Index).Value, .Item("decplacecol", .CurrentRow.Index).Value, DisType)
                .Item("amountcol", .CurrentRow.Index).Style.Format = GridMask(2)
                ' DataLoad is True only while the totals are recalculated and the current cell
                ' moves. Any handler that checks this flag sees it set during those steps, and it
                ' is False again once this handler ends.
                DataLoad = True
                FindTaxLedger()
                TotalCalc()
                If CSInvUseDealerOpt = True Then
                    .CurrentCell = .Item("freecol", .CurrentRow.Index)
                Else
                    .CurrentCell = .Item("pricecol", .CurrentRow.Index)
                End If
                DataLoad = False
            End With
        End If
    End Sub

    ''' <summary>
    ''' Confirms the free quantity in TextEdit21. Unlike quantity and price, zero is accepted and
    ''' only negative values are rejected. The amount is not recomputed here.
    ''' </summary>
    Private Sub TextEdit21_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit21.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
                If Val(TextEdit21.Text) < 0 Then
                    ToolStripStatusLabel1.Text = "Please Type " & DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value & " FREE NOS..!!"
                    Timer1.Enabled = True
                    MsgBox("Please Type " & DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value & " FREE NOS..!!", MsgBoxStyle.Information, "FREE NOS..?!")
                    TextEdit21.Focus()
                    Return
                End If
                With DataGridView1
                    ' As in the unit handler, a quantity measured in the inner unit is truncated
                    ' to a whole number. For example, 3.5 becomes 3.
                    If .Item("qtyunitcol", .CurrentRow.Index).Value = .Item("innerunitcol", .CurrentRow.Index).Value Then
                        .Item("qtycol", .CurrentRow.Index).Value = Int(.Item("qtycol", .CurrentRow.Index).Value)
                    End If
                    .CurrentCell = .Item("pricecol", .CurrentRow.Index)
                    Timer1.Enabled = False
                    ToolStripStatusLabel1.Visible = False
                End With
            End If
        End If
    End Sub

    ''' <summary>
    ''' Confirms the price in TextEdit22. Values of zero or below, including non-numeric text that
    ''' Val reads as 0, are refused before any calculation.
    ''' </summary>
    Private Sub TextEdit22_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit22.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If Val(TextEdit22.Text) <= 0 Then
                ToolStripStatusLabel1.Text = "Please Type " & DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value & " PRICE..!!"
                Timer1.Enabled = True
                MsgBox("Please Type " & DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value & " PRICE..!!", MsgBoxStyle.Information, "PRICE..?!")
                TextEdit22.Focus()
                Return
            End If
            With DataGridView1
                ' The editor's mask is reset to two decimals before the amount is computed from
                ' its text.
                TextEdit22.Properties.Mask.EditMask = TextMask(2)
                ' The typed price text is used in place of pricecol. All other inputs to
                ' AmountCalc come from the row's current cells.
                .Item("amountcol", .CurrentRow.Index).Value = AmountCalc(.Item("qtyunitcol", .CurrentRow.Index).Value, .Item("priceunitcol", .CurrentRow.Index).Value, .Item("qtycol", .CurrentRow.Index).Value, TextEdit22.Text, .Item("mainunitcol", .CurrentRow.Index).Value, .Item("innerunitcol", .CurrentRow.Index).Value, .Item("unitnoscol", .CurrentRow.Index).Value, .Item("unittypecol", .CurrentRow.Index).Value, .Item("discol", .CurrentRow.Index).Value, .Item("schemediscol", .CurrentRow.Index).Value, .Item("decplacecol", .CurrentRow.Index).Value, DisType)
                .Item("amountcol", .CurrentRow.Index).Style.Format = GridMask(2)
                FindTaxLedger()
                TotalCalc()
                ' A Multiple unit type goes on to the price-unit cell, and a Single one skips
                ' straight to the discount cell. Any other unit type leaves focus unchanged.
                If .Item("unittypecol", .CurrentRow.Index).Value = "Multiple" Then
                    .CurrentCell = .Item("priceunitcol", .CurrentRow.Index)
                ElseIf .Item("unittypecol", .CurrentRow.Index).Value = "Single" Then
                    .CurrentCell = .Item("discol", .CurrentRow.Index)
                End If
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
            End With
        End If
    End Sub

    ''' <summary>
    ''' The price-unit dropdown opens on focus, just as the quantity-unit editor's does.
    ''' </summary>
    Private Sub ComboBoxEdit5_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit5.GotFocus
        ComboBoxEdit5.ShowPopup()
    End Sub

    ''' <summary>
    ''' Confirms the price unit in ComboBoxEdit5. Its text is passed in place of priceunitcol, then
    ''' the amount, tax ledger and totals are refreshed and focus moves to the discount cell.
    ''' </summary>
    Private Sub ComboBoxEdit5_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit5.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            With DataGridView1
                .Item("amountcol", .CurrentRow.Index).Value = AmountCalc(.Item("qtyunitcol", .CurrentRow.Index).Value, ComboBoxEdit5.Text, .Item("qtycol", .CurrentRow.Index).Value, .Item("pricecol", .CurrentRow.Index).Value, .Item("mainunitcol", .CurrentRow.Index).Value, .Item("innerunitcol", .CurrentRow.Index).Value, .Item("unitnoscol", .CurrentRow.Index).Value, .Item("unittypecol", .CurrentRow.Index).Value, .Item("discol", .CurrentRow.Index).Value, .Item("schemediscol", .CurrentRow.Index).Value, .Item("decplacecol", .CurrentRow.Index).Value, DisType)
                .Item("amountcol", .CurrentRow.Index).Style.Format = GridMask(2)
                FindTaxLedger()
                TotalCalc()
                .CurrentCell = .Item("discol", .CurrentRow.Index)
            End With
        End If
    End Sub

End Class
