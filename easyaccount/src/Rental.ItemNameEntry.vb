' Handles the item-name entry box of the Rental form. Arrow keys move the user into a suggestion
' grid, and Enter or Tab either ends item entry or commits the picked item into the current row of
' DataGridView1. The bill type in ComboBoxEdit10 decides the source. "Direct Bill" takes items
' from DGVItemMaster, and "PO Bill" takes them from DGVPOItems, which also supplies an order id.
' After a duplicate check, the row is filled from the Itemmaster table. The price comes from a
' sales price group, the customer's price type in partymast, or the sales rate.
Imports System.Data.SqlClient
Imports System.Configuration
Partial Public Class Rental
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs on every key press in TextEdit19. Only Up/Down and Enter/Tab do anything; other keys
    ''' fall through both checks untouched.
    ''' </summary>
    Private Sub TextEdit19_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit19.KeyDown

        ' Arrow keys leave the text box for the suggestion grid, so the user can move through
        ' matches with the keyboard. ItemMasterGridIDX is set to 2 before focus moves.
        If e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down Then
            ' Only the exact text "Direct Bill" selects DGVItemMaster. Any other bill type text,
            ' including "PO Bill", sends the arrow keys to DGVPOItems.
            If ComboBoxEdit10.Text = "Direct Bill" Then
                If DGVItemMaster.RowCount > 0 Then
                    ItemMasterGridIDX = 2
                    DGVItemMaster.Focus()
                Else
                    ' With an empty suggestion grid there is nothing to move into, so focus stays
                    ' in the box.
                    TextEdit19.Focus()
                End If

            Else
                If DGVPOItems.RowCount > 0 Then
                    ItemMasterGridIDX = 2
                    DGVPOItems.Focus()
                Else
                    TextEdit19.Focus()
                End If
            End If
        End If

        ' Enter and Tab both commit. A blank box means "finish selecting"; a non-blank box means
        ' "take the highlighted suggestion".
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' Trim makes a box holding only spaces count as blank, so it is read as a finish
            ' request rather than a search.
            If Trim(TextEdit19.Text) = "" Then


                ' Finishing is offered only when the grid has more than one row. For example,
                ' RowCount = 1 goes straight to the else branch, and focus returns to the box.
                If DataGridView1.RowCount > 1 Then
                    Dim RESULT As MsgBoxResult = MsgBox("Are You FINISHED ITEM SELECTION..!!", vbYesNo, "FINISH..?!")
                    If RESULT = MsgBoxResult.Yes Then
                        ' The row under the cursor is the one whose name was left blank, so it is
                        ' dropped before moving on.
                        DataGridView1.Rows.RemoveAt(DataGridView1.CurrentRow.Index)
                        ' Clearing the current cell keeps DataGridView1 from holding an edit
                        ' position on a row that no longer exists.
                        DataGridView1.CurrentCell = Nothing
                        ' DataGridView2 may be empty. A row is added so that row 0 exists for the
                        ' next line to address, which would otherwise fail on an out-of-range
                        ' index.
                        If DataGridView2.RowCount = 0 Then
                            DataGridView2.Rows.Add()
                        End If
                        ' Putting the cursor on addlesscol in the first row of DataGridView2 hands
                        ' the user over to the second grid once item entry ends.
                        DataGridView2.CurrentCell = DataGridView2.Item("addlesscol", 0)
                        DGVItemMaster.Visible = False
                        DGVPOItems.Visible = False
                    Else
                        TextEdit19.Focus()
                        Exit Sub
                    End If
                Else
                    TextEdit19.Focus()
                    Exit Sub
                End If
            Else
                ' The typed text is not looked up here. The highlighted row of the visible
                ' suggestion grid is what gets committed.
                If ComboBoxEdit10.Text = "Direct Bill" Then
                    If DGVItemMaster.RowCount > 0 Then
                        ' The box is overwritten with the grid's name, so text typed by hand only
                        ' serves to bring up the suggestion.
                        TextEdit19.Text = DGVItemMaster.Item("ItemnameCol1", DGVItemMaster.CurrentRow.Index).Value

                        ' Code and name are written into the current row before the duplicate
                        ' check, because that check compares this row's cells against every other
                        ' row.
                        DataGridView1.Item("itemcodecol", DataGridView1.CurrentRow.Index).Value = DGVItemMaster.Item("ItemCodeCol1", DGVItemMaster.CurrentRow.Index).Value
                        DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value = DGVItemMaster.Item("ItemnameCol1", DGVItemMaster.CurrentRow.Index).Value
                        ' Every row, row 0 included, is compared against
                        ' every other row, before and after it.
                        If DataGridView1.CurrentRow.Index >= 0 Then

                            Dim i As Integer
                            ' Runs over all rows, including any blank new row the grid shows. A
                            ' blank row only matches if both its compared cells equal the current
                            ' row's.
                            For i = 0 To DataGridView1.RowCount - 1

                                ' The check compares cells by position (columns 1 and 2), so it
                                ' works only if those positions hold the code and name written
                                ' above. Moving grid columns changes what counts as a duplicate.
                                If (DataGridView1.CurrentRow.Index <> DataGridView1.Item(1, i).RowIndex) Then
                                    ' A row counts as a duplicate only when both code and name
                                    ' match. For example, the same name under a different code is
                                    ' accepted.
                                    If (DataGridView1.Item(1, i).Value = DataGridView1.Item(1, DataGridView1.CurrentRow.Index).Value) Then
                                        If (DataGridView1.Item(2, i).Value = DataGridView1.Item(2, DataGridView1.CurrentRow.Index).Value) Then

                                            ' The rejection is shown four ways: a status-bar text,
                                            ' a timer started alongside it, an error mark on the
                                            ' box, and a modal message box.
                                            ToolStripStatusLabel1.Text = "Already Selected this ITEM NAME..! Not able to Select Same Again..!!"
                                            Timer1.Enabled = True
                                            ErrorProvider1.SetError(TextEdit19, "Already Selected this ITEM NAME..! Not able to Select Same Again..!!")
                                            MessageBox.Show("Already Selected this ITEM NAME..! Not able to Select Same Again..!!", "WRONG  SELECTION..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                            ' Only column 2 of this row is cleared. The method
                                            ' leaves before itemid, price and units are written,
                                            ' so those keep whatever the row held.
                                            DataGridView1.Item(2, DataGridView1.CurrentRow.Index).Value = ""
                                            TextEdit19.Text = ""
                                            TextEdit19.Focus()
                                            Exit Sub
                                        End If
                                    End If
                                End If
                            Next
                        End If
                        ' Item id and the other fields are written only after the duplicate check
                        ' passes. Direct bills carry no order, so salesordidcol is set to 0.
                        DataGridView1.Item("itemidcol", DataGridView1.CurrentRow.Index).Value = DGVItemMaster.Item("itemidcol1", DGVItemMaster.CurrentRow.Index).Value
                        DataGridView1.Item("salesordidcol", DataGridView1.CurrentRow.Index).Value = 0
                        ' The purchase price is looked up by item id as of the date in DateEdit1,
                        ' so a changed bill date gives a price for that date.
                        DataGridView1.Item("purpricecol", DataGridView1.CurrentRow.Index).Value = GetPurchasePrice(DataGridView1.Item("itemidcol", DataGridView1.CurrentRow.Index).Value, DateEdit1.DateTime)
                        ' UseItemDescription decides where the user goes next. Without
                        ' descriptions the cursor jumps to the quantity cell and the description
                        ' is blanked. With descriptions, GroupControl10 opens level with
                        ' TextEdit19 and is pre-filled with the row's current description.
                        If UseItemDescription = False Then
                            DataGridView1.CurrentCell = DataGridView1.Item("qtyCol", DataGridView1.CurrentRow.Index)
                            DataGridView1.Item("descriptioncol", DataGridView1.CurrentRow.Index).Value = ""
                        Else
                            GroupControl10.Visible = True
                            GroupControl10.Top = TextEdit19.Top
                            TextEdit29.Text = DataGridView1.Item("descriptioncol", DataGridView1.CurrentRow.Index).Value
                            TextEdit29.Focus()
                        End If
                        ' Stock is looked up by item id, name and CSToDate in the multi-stock
                        ' setup. In the single-stock setup it is looked up by name and code only.
                        If IsSingleStkSystem = False Then
                            LabelControl29.Text = GetCurStock(DGVItemMaster.Item("itemidcol1", DGVItemMaster.CurrentRow.Index).Value, TextEdit19.Text, CSToDate, False)
                        Else
                            LabelControl29.Text = GetSingleItemStock(DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value, DataGridView1.Item("itemcodecol", DataGridView1.CurrentRow.Index).Value, False)
                        End If
                        ' Shows the last sales price this customer was charged for the item.
                        LabelControl43.Text = GetLastPrice(CustomerID, DataGridView1.Item("itemidcol", DataGridView1.CurrentRow.Index).Value, "Sales")
                        DGVItemMaster.Visible = False
                        ' A fresh connection is opened from the MyConnectionString app setting.
                        ' The Using block disposes it whether the method ends normally or leaves
                        ' through an Exit Sub inside.
                        Dim ConS As String = ConfigurationManager.AppSettings("MyConnectionString")
                        'Use container
                        Using Con As New SqlConnection(ConS)
                            Con.Open()
                            With DataGridView1
                                ' All four of id, code, name and company must match. If the grid's
                                ' copy of the item no longer matches the master table, no row is
                                ' found and the "restore item" branch runs.
                                Dim LisCmd As String = "SELECT * FROM Itemmaster WHERE itemid=@itemid and itemcode=@itemcode and itemname=@itemname and  CompID =@compid"
                                Dim CmdLis As New SqlCommand(LisCmd, Con)
                                CmdLis.Parameters.AddWithValue("@itemid", .Item("itemidcol", .CurrentRow.Index).Value)
                                CmdLis.Parameters.AddWithValue("@itemcode", Convert.ToString(.Item("itemcodecol", .CurrentRow.Index).Value))
                                CmdLis.Parameters.AddWithValue("@itemname", Convert.ToString(.Item("itemnamecol", .CurrentRow.Index).Value))
                                CmdLis.Parameters.AddWithValue("@compid", MyCompanyID)
                                Dim LisRe As SqlDataReader
                                LisRe = CmdLis.ExecuteReader()
                                If LisRe.HasRows = True Then
                                    LisRe.Read()
                                    ' The quantity and price units, warehouse defaults, price,
                                    ' free quantity and discounts are reset only when the item
                                    ' differs from the one the row held before (olditemidcol).
                                    ' Re-picking the same item keeps any edits to those, while the
                                    ' unit and tax columns below are still refreshed.
                                    If .Item("olditemidcol", .CurrentRow.Index).Value <> .Item("itemidcol", .CurrentRow.Index).Value Then
                                        ' For sales entry the Salesper value from the master
                                        ' record is used as both the quantity unit and the price
                                        ' unit.
                                        .Item("qtyunitcol", .CurrentRow.Index).Value = LisRe("Salesper")
                                        .Item("priceunitcol", .CurrentRow.Index).Value = LisRe("Salesper")
                                        ' A blank warehouse id is replaced with 0 and an empty
                                        ' name. A warehouse already chosen on the row is kept.
                                        If Trim(.Item("godidcol", .CurrentRow.Index).Value) = "" Then
                                            .Item("godidcol", .CurrentRow.Index).Value = 0
                                            .Item("godnamecol", .CurrentRow.Index).Value = ""
                                        End If
                                        ' Price rules are checked in this order. If a price group
                                        ' is set, the group price is used, falling back to
                                        ' Salesrate when the group has no entry for the item.
                                        ' Otherwise the customer's price type in partymast
                                        ' decides.
                                        If PriceGrp <> "" Then

                                            Dim GCmd As String = "SELECT price FROM Salespricegroup WHERE groupname=@groupname and itemid=@itemid and itemcode=@itemcode and itemname=@itemname and  CompID =@compid"
                                            Dim CmdG As New SqlCommand(GCmd, Con)
                                            CmdG.Parameters.AddWithValue("@groupname", PriceGrp)
                                            CmdG.Parameters.AddWithValue("@itemid", .Item("itemidcol", .CurrentRow.Index).Value)
                                            CmdG.Parameters.AddWithValue("@itemcode", Convert.ToString(.Item("itemcodecol", .CurrentRow.Index).Value))
                                            CmdG.Parameters.AddWithValue("@itemname", Convert.ToString(.Item("itemnamecol", .CurrentRow.Index).Value))
                                            CmdG.Parameters.AddWithValue("@compid", MyCompanyID)
                                            Dim GRe As SqlDataReader
                                            GRe = CmdG.ExecuteReader()
                                            If GRe.HasRows = True Then
                                                GRe.Read()
                                                ' Prices are formatted with the CSGenDecNos format
                                                ' before being stored, so pricecol holds text in
                                                ' that form rather than a raw number.
                                                .Item("pricecol", .CurrentRow.Index).Value = Format(GRe("price"), CSGenDecNos)
                                            Else
                                                .Item("pricecol", .CurrentRow.Index).Value = Format(LisRe("Salesrate"), CSGenDecNos)
                                            End If

                                        Else
                                            ' The customer's price type is read from partymast.
                                            ' This query and the group-price query above both run
                                            ' while the Itemmaster reader is still open on the
                                            ' same connection.
                                            Dim PTypCmd As New SqlCommand("SELECT pricetype FROM partymast WHERE partyid=@partyid", Con)
                                            PTypCmd.Parameters.AddWithValue("@partyid", CustomerID)
                                            Dim PTYpr As SqlDataReader
                                            PTYpr = PTypCmd.ExecuteReader(CommandBehavior.CloseConnection)
                                            If PTYpr.HasRows = True Then
                                                PTYpr.Read()
                                                ' Only the three exact texts "Purchase Price",
                                                ' "Sales Price" and "MRP Price" set a price. Any
                                                ' other stored value, for example an empty string,
                                                ' leaves pricecol as the row already held it.
                                                If PTYpr("pricetype") = "Purchase Price" Then
                                                    .Item("pricecol", .CurrentRow.Index).Value = Format(LisRe("purchaserate"), CSGenDecNos)
                                                ElseIf PTYpr("pricetype") = "Sales Price" Then
                                                    .Item("pricecol", .CurrentRow.Index).Value = Format(LisRe("salesrate"), CSGenDecNos)
                                                ElseIf PTYpr("pricetype") = "MRP Price" Then
                                                    .Item("pricecol", .CurrentRow.Index).Value = Format(LisRe("mrp"), CSGenDecNos)
                                                End If
                                            Else
                                                ' A customer with no partymast row gets the item's
                                                ' sales rate.
                                                .Item("pricecol", .CurrentRow.Index).Value = Format(LisRe("salesrate"), CSGenDecNos)
                                            End If
                                        End If
                                        ' A changed item starts with no free quantity, the
                                        ' form-wide discount percent DisPer, and a scheme discount
                                        ' of "0.00".
                                        .Item("freecol", .CurrentRow.Index).Value = 0
                                        .Item("discol", .CurrentRow.Index).Value = DisPer
                                        .Item("schemediscol", .CurrentRow.Index).Value = "0.00"
                                    End If
                                    ' Unit, decimal-place and sales-unit columns are copied on
                                    ' every pick, whether or not the item changed, so they always
                                    ' follow the master record.
                                    .Item("mainunitcol", .CurrentRow.Index).Value = LisRe.Item("mainunit")
                                    .Item("innerunitcol", .CurrentRow.Index).Value = LisRe.Item("innerunit")
                                    .Item("unitnoscol", .CurrentRow.Index).Value = LisRe.Item("unitnos")
                                    .Item("decplacecol", .CurrentRow.Index).Value = LisRe.Item("decimal")
                                    .Item("unittypecol", .CurrentRow.Index).Value = LisRe.Item("unittype")
                                    .Item("Salespercol", .CurrentRow.Index).Value = LisRe.Item("Salesper")
                                    ' When sales tax is off, the master tax values are ignored,
                                    ' and every item is stored as "0.00" with duty type "Exempt".
                                    If UseSalesTax = True Then
                                        .Item("vatpercol", .CurrentRow.Index).Value = LisRe.Item("vatper")
                                        .Item("dutytypecol", .CurrentRow.Index).Value = LisRe.Item("dutytype")
                                    Else
                                        .Item("vatpercol", .CurrentRow.Index).Value = "0.00"
                                        .Item("dutytypecol", .CurrentRow.Index).Value = "Exempt"
                                    End If


                                    ' The two entry boxes take their edit mask from the item's
                                    ' decimal-place setting, so an item stored with 0 decimals
                                    ' gets a different mask from one with 3. TextEdit22 and
                                    ' TextEdit23 always get TextMask(2).
                                    TextEdit20.Properties.Mask.EditMask = TextMask(.Item("decplacecol", .CurrentRow.Index).Value)
                                    TextEdit21.Properties.Mask.EditMask = TextMask(.Item("decplacecol", .CurrentRow.Index).Value)
                                    TextEdit22.Properties.Mask.EditMask = TextMask(2)
                                    TextEdit23.Properties.Mask.EditMask = TextMask(2)
                                Else
                                    ' No matching master row was found. Code, name, id and
                                    ' purchase price already written to the row stay, and the
                                    ' cursor returns to the name cell so the user can pick again.
                                    MsgBox("Please RESTORE THIS ITEM AGAIN IN ITEM MASTER..!!", MsgBoxStyle.Critical, "CURREPT IN ITEM MASTER..!?")
                                    DataGridView1.CurrentCell = DataGridView1.Item("itemnameCol", DataGridView1.CurrentRow.Index)
                                    Timer1.Enabled = False
                                    ToolStripStatusLabel1.Visible = False
                                    Exit Sub
                                End If
                            End With
                        End Using
                        ' On success, the status-bar message timer is stopped and its label
                        ' hidden. This clears any leftover duplicate warning from an earlier
                        ' attempt.
                        Timer1.Enabled = False
                        ToolStripStatusLabel1.Visible = False
                        DGVItemMaster.Visible = False
                    End If
                ElseIf ComboBoxEdit10.Text = "PO Bill" Then

                    ' The PO bill path repeats the direct-bill steps with a few differences. The
                    ' order id comes from the PO grid, purper is used for the units, the scheme
                    ' discount is not reset, and TextEdit22 and TextEdit23 keep their masks. Any
                    ' bill type other than the two named ones does nothing on Enter or Tab.
                    If DGVPOItems.RowCount > 0 Then
                        ' As in the direct-bill path, the highlighted PO line replaces whatever
                        ' was typed.
                        TextEdit19.Text = DGVPOItems.Item("ItemnameCol2", DGVPOItems.CurrentRow.Index).Value
                        DataGridView1.Item("itemcodecol", DataGridView1.CurrentRow.Index).Value = DGVPOItems.Item("ItemCodeCol2", DGVPOItems.CurrentRow.Index).Value
                        DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value = DGVPOItems.Item("ItemnameCol2", DGVPOItems.CurrentRow.Index).Value

                        If DataGridView1.CurrentRow.Index >= 0 Then

                            Dim i As Integer
                            For i = 0 To DataGridView1.RowCount - 1

                                ' The same code-and-name duplicate rule applies as for direct
                                ' bills, so one item cannot appear twice even when it comes from
                                ' different PO lines.
                                If (DataGridView1.CurrentRow.Index <> DataGridView1.Item(1, i).RowIndex) Then
                                    If (DataGridView1.Item(1, i).Value = DataGridView1.Item(1, DataGridView1.CurrentRow.Index).Value) Then
                                        If (DataGridView1.Item(2, i).Value = DataGridView1.Item(2, DataGridView1.CurrentRow.Index).Value) Then

                                            ToolStripStatusLabel1.Text = "Already Selected this ITEM NAME..! Not able to Select Same Again..!!"
                                            Timer1.Enabled = True
                                            ErrorProvider1.SetError(TextEdit19, "Already Selected this ITEM NAME..! Not able to Select Same Again..!!")
                                            MessageBox.Show("Already Selected this ITEM NAME..! Not able to Select Same Again..!!", "WRONG  SELECTION..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                            DataGridView1.Item(2, DataGridView1.CurrentRow.Index).Value = ""
                                            TextEdit19.Text = ""
                                            TextEdit19.Focus()
                                            Exit Sub
                                        End If
                                    End If
                                End If
                            Next
                        End If
                        ' The sales-order id from the PO line is kept on the row, which ties the
                        ' entry back to its order, unlike the fixed 0 used for direct bills.
                        DataGridView1.Item("itemidcol", DataGridView1.CurrentRow.Index).Value = DGVPOItems.Item("itemidcol2", DGVPOItems.CurrentRow.Index).Value
                        DataGridView1.Item("salesordidcol", DataGridView1.CurrentRow.Index).Value = DGVPOItems.Item("SalesOrdIDCol2", DGVPOItems.CurrentRow.Index).Value
                        DataGridView1.Item("purpricecol", DataGridView1.CurrentRow.Index).Value = GetPurchasePrice(DataGridView1.Item("itemidcol", DataGridView1.CurrentRow.Index).Value, DateEdit1.DateTime)
                        ' Stock is looked up here before the description step. The direct-bill
                        ' path does these two steps in the opposite order, which has no effect on
                        ' the values stored.
                        If IsSingleStkSystem = False Then
                            LabelControl29.Text = GetCurStock(DGVPOItems.Item("itemidcol2", DGVPOItems.CurrentRow.Index).Value, TextEdit19.Text, CSToDate, False)
                        Else
                            LabelControl29.Text = GetSingleItemStock(DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value, DataGridView1.Item("itemcodecol", DataGridView1.CurrentRow.Index).Value, False)
                        End If
                        LabelControl43.Text = GetLastPrice(CustomerID, DataGridView1.Item("itemidcol", DataGridView1.CurrentRow.Index).Value, "Sales")
                        If UseItemDescription = False Then
                            DataGridView1.CurrentCell = DataGridView1.Item("qtyCol", DataGridView1.CurrentRow.Index)
                            DataGridView1.Item("descriptioncol", DataGridView1.CurrentRow.Index).Value = ""
                        Else
                            GroupControl10.Visible = True
                            GroupControl10.Top = TextEdit19.Top
                            TextEdit29.Text = DataGridView1.Item("descriptioncol", DataGridView1.CurrentRow.Index).Value
                            TextEdit29.Focus()
                        End If
                        ' Hidden before the database work, so the suggestion grid is gone even if
                        ' the method leaves through the "restore item" branch.
                        DGVPOItems.Visible = False
                        Dim ConS As String = ConfigurationManager.AppSettings("MyConnectionString")
                        'Use container
                        Using Con As New SqlConnection(ConS)
                            Con.Open()
                            With DataGridView1
                                Dim LisCmd As String = "SELECT * FROM Itemmaster WHERE itemid=@itemid and itemcode=@itemcode and itemname=@itemname and  CompID =@compid"
                                Dim CmdLis As New SqlCommand(LisCmd, Con)
                                CmdLis.Parameters.AddWithValue("@itemid", .Item("itemidcol", .CurrentRow.Index).Value)
                                CmdLis.Parameters.AddWithValue("@itemcode", Convert.ToString(.Item("itemcodecol", .CurrentRow.Index).Value))
                                CmdLis.Parameters.AddWithValue("@itemname", Convert.ToString(.Item("itemnamecol", .CurrentRow.Index).Value))
                                CmdLis.Parameters.AddWithValue("@compid", MyCompanyID)
                                Dim LisRe As SqlDataReader
                                LisRe = CmdLis.ExecuteReader()
                                If LisRe.HasRows = True Then
                                    LisRe.Read()
                                    ' As above, the defaults and price are reapplied only when the
                                    ' item differs from olditemidcol.
                                    If .Item("olditemidcol", .CurrentRow.Index).Value <> .Item("itemidcol", .CurrentRow.Index).Value Then
                                        ' PO bills take their units from purper, where direct
                                        ' bills use Salesper.
                                        .Item("qtyunitcol", .CurrentRow.Index).Value = LisRe("purper")
                                        .Item("priceunitcol", .CurrentRow.Index).Value = LisRe("purper")
                                        If Trim(.Item("godidcol", .CurrentRow.Index).Value) = "" Then
                                            .Item("godidcol", .CurrentRow.Index).Value = 0
                                            .Item("godnamecol", .CurrentRow.Index).Value = ""
                                        End If
                                        ' Free quantity and discount are reset here, but
                                        ' schemediscol is left as it was, unlike in the
                                        ' direct-bill path.
                                        .Item("freecol", .CurrentRow.Index).Value = 0
                                        .Item("discol", .CurrentRow.Index).Value = DisPer

                                        ' Same order of price rules as for direct bills: group
                                        ' price, then the customer's price type, then the sales
                                        ' rate.
                                        If PriceGrp <> "" Then

                                            Dim GCmd As String = "SELECT price FROM Salespricegroup WHERE groupname=@groupname and itemid=@itemid and itemcode=@itemcode and itemname=@itemname and  CompID =@compid"
                                            Dim CmdG As New SqlCommand(GCmd, Con)
                                            CmdG.Parameters.AddWithValue("@groupname", PriceGrp)
                                            CmdG.Parameters.AddWithValue("@itemid", .Item("itemidcol", .CurrentRow.Index).Value)
                                            CmdG.Parameters.AddWithValue("@itemcode", Convert.ToString(.Item("itemcodecol", .CurrentRow.Index).Value))
                                            CmdG.Parameters.AddWithValue("@itemname", Convert.ToString(.Item("itemnamecol", .CurrentRow.Index).Value))
                                            CmdG.Parameters.AddWithValue("@compid", MyCompanyID)
                                            Dim GRe As SqlDataReader
                                            GRe = CmdG.ExecuteReader()
                                            If GRe.HasRows = True Then
                                                GRe.Read()
                                                .Item("pricecol", .CurrentRow.Index).Value = Format(GRe("price"), CSGenDecNos)
                                            Else
                                                .Item("pricecol", .CurrentRow.Index).Value = Format(LisRe("Salesrate"), CSGenDecNos)
                                            End If

                                        Else
                                            Dim PTypCmd As New SqlCommand("SELECT pricetype FROM partymast WHERE partyid=@partyid", Con)
                                            PTypCmd.Parameters.AddWithValue("@partyid", CustomerID)
                                            Dim PTYpr As SqlDataReader
                                            PTYpr = PTypCmd.ExecuteReader(CommandBehavior.CloseConnection)
                                            If PTYpr.HasRows = True Then
                                                PTYpr.Read()
                                                If PTYpr("pricetype") = "Purchase Price" Then
                                                    .Item("pricecol", .CurrentRow.Index).Value = Format(LisRe("purchaserate"), CSGenDecNos)
                                                ElseIf PTYpr("pricetype") = "Sales Price" Then
                                                    .Item("pricecol", .CurrentRow.Index).Value = Format(LisRe("salesrate"), CSGenDecNos)
                                                ElseIf PTYpr("pricetype") = "MRP Price" Then
                                                    .Item("pricecol", .CurrentRow.Index).Value = Format(LisRe("mrp"), CSGenDecNos)
                                                End If
                                            Else
                                                .Item("pricecol", .CurrentRow.Index).Value = Format(LisRe("salesrate"), CSGenDecNos)
                                            End If
                                        End If
                                    End If
                                    ' As in the direct-bill path, unit and tax columns are
                                    ' refreshed on every pick.
                                    .Item("mainunitcol", .CurrentRow.Index).Value = LisRe.Item("mainunit")
                                    .Item("innerunitcol", .CurrentRow.Index).Value = LisRe.Item("innerunit")
                                    .Item("unitnoscol", .CurrentRow.Index).Value = LisRe.Item("unitnos")
                                    .Item("decplacecol", .CurrentRow.Index).Value = LisRe.Item("decimal")
                                    .Item("unittypecol", .CurrentRow.Index).Value = LisRe.Item("unittype")
                                    .Item("salespercol", .CurrentRow.Index).Value = LisRe.Item("salesper")
                                    If UseSalesTax = True Then
                                        .Item("vatpercol", .CurrentRow.Index).Value = LisRe.Item("vatper")
                                        .Item("dutytypecol", .CurrentRow.Index).Value = LisRe.Item("dutytype")
                                    Else
                                        .Item("vatpercol", .CurrentRow.Index).Value = "0.00"
                                        .Item("dutytypecol", .CurrentRow.Index).Value = "Exempt"
                                    End If
                                    ' The masks are built from the reader's decimal value directly
                                    ' rather than from the grid cell just written. Both hold the
                                    ' same value at this point.
                                    TextEdit20.Properties.Mask.EditMask = TextMask(LisRe.Item("decimal"))
                                    TextEdit21.Properties.Mask.EditMask = TextMask(LisRe.Item("decimal"))
                                Else
                                    ' Same handling as for direct bills when the master row is
                                    ' missing: a message, the cursor back on the name cell, and an
                                    ' exit before the closing cleanup.
                                    MsgBox("Please RESTORE THIS ITEM AGAIN IN ITEM MASTER..!!", MsgBoxStyle.Critical, "CURREPT IN ITEM MASTER..!?")
                                    DataGridView1.CurrentCell = DataGridView1.Item("itemnameCol", DataGridView1.CurrentRow.Index)
                                    Timer1.Enabled = False
                                    ToolStripStatusLabel1.Visible = False
                                    Exit Sub
                                End If
                            End With
                        End Using
                        ' Cleanup after a successful PO pick, matching the direct-bill path.
                        Timer1.Enabled = False
                        ToolStripStatusLabel1.Visible = False
                        DGVPOItems.Visible = False

                    End If
                End If
            End If

        End If
    End Sub

End Class
