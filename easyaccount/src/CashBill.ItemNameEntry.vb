' Handles item-name entry on the cash bill: keys in TextEdit19 either move focus into the item
' lookup grid, finish item selection, or copy the highlighted lookup row into the current bill
' line of DataGridView1. When an item is accepted, the handler rejects duplicates, fills in the
' purchase price, stock, last sale price and the item-master row, then picks a selling price from
' a price list, a price group, the party's price type or the cash price option. GetPurchasePrice
' supplies the cost figure used for each line. The bill grid, the lookup grid, the status label,
' Timer1 and the company, customer and price settings are shared form state that these steps read
' and change in a fixed order.
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Configuration
Partial Public Class CashBill
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Up and Down hand focus to the lookup grid, Enter and Tab either finish selection (empty
    ''' text) or accept the highlighted lookup row (non-empty text). Any other key is ignored here.
    ''' </summary>
    Private Sub TextEdit19_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit19.KeyDown
        Dim curcon As Integer = 0

        ' When the lookup grid is empty, focus stays in the text box. When it has rows,
        ' ItemMasterGridIDX is set to 2 before the grid takes focus.
        If e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down Then
            If ItemMasterDataGridView.RowCount > 0 Then
                ItemMasterGridIDX = 2
                ItemMasterDataGridView.Focus()
            Else
                TextEdit19.Focus()
            End If
        End If

        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then


            If Trim(TextEdit19.Text) = "" Then

                ' With one row or fewer in the bill grid there is nothing to finish, so focus
                ' returns to the text box. With more rows, the user is asked whether item
                ' selection is done.
                If DataGridView1.RowCount > 1 Then
                    Dim result As MsgBoxResult = MsgBox("Are You FINISHED ITEM SELECTION..!!", MsgBoxStyle.YesNo, "FINISH..?!")
                    If result = MsgBoxResult.Yes Then
                        ' On Yes, the current row is removed, and the focus moves to the add/less
                        ' grid. DataGridView2 gets a first row if it has none, so that cell
                        ' (addlesscol, 0) exists before it is made current.
                        DataGridView1.Rows.RemoveAt(DataGridView1.CurrentRow.Index)
                        DataGridView1.CurrentCell = Nothing
                        If DataGridView2.RowCount = 0 Then
                            DataGridView2.Rows.Add()
                        End If

                        DataLoadDGV2 = False
                        DataGridView2.CurrentCell = DataGridView2("addlesscol", 0)
                        ItemMasterDataGridView.Visible = False
                    Else
                        TextEdit19.Focus()
                        Exit Sub
                    End If

                Else
                    TextEdit19.Focus()
                    Exit Sub
                End If

            Else

                ' If the text is non-empty but the lookup grid has no rows, nothing happens and
                ' focus stays where it is.
                If ItemMasterDataGridView.RowCount > 0 Then

                    ' The typed text is replaced by the full name from the highlighted lookup row,
                    ' and the code and name are copied into the current bill line before the
                    ' duplicate check reads them.
                    TextEdit19.Text = ItemMasterDataGridView("ItemnameCol1", ItemMasterDataGridView.CurrentRow.Index).Value
                    DataGridView1("itemcodecol", DataGridView1.CurrentRow.Index).Value = ItemMasterDataGridView("ItemCodeCol1", ItemMasterDataGridView.CurrentRow.Index).Value
                    DataGridView1("itemnamecol", DataGridView1.CurrentRow.Index).Value = ItemMasterDataGridView("ItemnameCol1", ItemMasterDataGridView.CurrentRow.Index).Value

                    ' The duplicate check runs for every line, the first row included.
                    If DataGridView1.CurrentRow.Index >= 0 Then
                        ' Compares the first two cells of each other row with the current row. A
                        ' row counts as a duplicate only when both values match, so the same name
                        ' under a different code is accepted.
                        For curcon = 0 To DataGridView1.RowCount - 1
                            If DataGridView1.CurrentRow.Index <> DataGridView1(1, curcon).RowIndex Then
                                If DataGridView1(0, curcon).Value = DataGridView1(0, DataGridView1.CurrentRow.Index).Value AndAlso DataGridView1(1, curcon).Value = DataGridView1(1, DataGridView1.CurrentRow.Index).Value Then

                                    ToolStripStatusLabel1.Text = "Already Selected this ITEM NAME..! Not able to Select Same Again..!!"
                                    Timer1.Enabled = True
                                    ErrorProvider1.SetError(TextEdit19, "Already Selected this ITEM NAME..! Not able to Select Same Again..!!")
                                    MessageBox.Show("Already Selected this ITEM NAME..! Not able to Select Same Again..!!", "WRONG  SELECTION..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)

                                    ' On a duplicate, only the current row's second cell and the
                                    ' text box are cleared, and the handler exits before any
                                    ' price, stock or master data is loaded.
                                    DataGridView1(1, DataGridView1.CurrentRow.Index).Value = ""
                                    TextEdit19.Text = ""
                                    TextEdit19.Focus()
                                    Exit Sub

                                End If
                            End If
                        Next
                    End If

                    DataGridView1("itemidcol", DataGridView1.CurrentRow.Index).Value = ItemMasterDataGridView("itemidcol1", ItemMasterDataGridView.CurrentRow.Index).Value
                    ' Cost for the line is the latest purchase price on or before the bill date in
                    ' DateEdit1, as worked out by GetPurchasePrice below.
                    DataGridView1("purpricecol", DataGridView1.CurrentRow.Index).Value = GetPurchasePrice(DataGridView1("itemidcol", DataGridView1.CurrentRow.Index).Value, DateEdit1.DateTime)

                    ' Without item descriptions the cursor jumps straight to the quantity cell.
                    ' Otherwise the description panel is shown at the text box's height, preloaded
                    ' with the line's current description, and takes focus.
                    If CompSetModule.UseItemDescription = False Then
                        DataGridView1.CurrentCell = DataGridView1("qtyCol", DataGridView1.CurrentRow.Index)
                    Else
                        GroupControl10.Visible = True
                        GroupControl10.Top = TextEdit19.Top
                        ComboBoxEdit18.Text = DataGridView1("descriptioncol", DataGridView1.CurrentRow.Index).Value
                        ComboBoxEdit18.Focus()
                    End If

                    ' Stock shown in LabelControl29 comes from GetCurStock (by item id and name up
                    ' to CSToDate) or from GetSingleItemStock (by name and code), depending on
                    ' IsSingleStkSystem.
                    If GeneralSetting.IsSingleStkSystem = False Then
                        LabelControl29.Text = GetCurStock(ItemMasterDataGridView("itemidcol1", ItemMasterDataGridView.CurrentRow.Index).Value, TextEdit19.Text, CSToDate, False)
                    Else
                        LabelControl29.Text = GetSingleItemStock(DataGridView1("itemnamecol", DataGridView1.CurrentRow.Index).Value, DataGridView1("itemcodecol", DataGridView1.CurrentRow.Index).Value, False)
                    End If

                    ' LabelControl43 shows the last price this customer was charged for the item,
                    ' looked up with the "Sales" type.
                    LabelControl43.Text = GetLastPrice(CustomerID, DataGridView1("itemidcol", DataGridView1.CurrentRow.Index).Value, "Sales")
                    ItemMasterDataGridView.Visible = False

                    Dim connectionString As String = ConfigurationManager.AppSettings("MyConnectionString")

                    Using curConnection As New SqlConnection(connectionString)
                        Dim sCommand As String
                        Dim sDataReader As SqlDataReader
                        Dim sqlCmd As SqlCommand
                        Dim ssql As String
                        Dim sDrOld As SqlDataReader
                        Dim sCmdOld As SqlCommand
                        Dim sDrPit As SqlDataReader
                        Dim sCmdPit As SqlCommand
                        Dim sDrPt As SqlDataReader
                        Dim sCmdPt As SqlCommand
                        Dim sSqlOld As String
                        Dim sDrNewUM As SqlDataReader
                        Dim sCmdNewUM As SqlCommand

                        curConnection.Open()

                        With DataGridView1

                            ' The item-master row must match id, code and name together within the
                            ' current company. If it is missing, the user is told to restore the
                            ' item, the cursor returns to the name cell and the line keeps only
                            ' what was set above.
                            sCommand = "SELECT itemmaster.* FROM Itemmaster WHERE itemid=@itemid and itemcode=@itemcode and itemname=@itemname and  CompID =" & GeneralSetting.MyCompanyID
                            sqlCmd = New SqlCommand(sCommand, curConnection)
                            sqlCmd.Parameters.AddWithValue("@itemid", .Item("itemidcol", .CurrentRow.Index).Value)
                            sqlCmd.Parameters.AddWithValue("@itemcode", .Item("itemcodecol", .CurrentRow.Index).Value)
                            sqlCmd.Parameters.AddWithValue("@itemname", .Item("itemnamecol", .CurrentRow.Index).Value)
                            sDataReader = sqlCmd.ExecuteReader()
                            If sDataReader.HasRows = True Then
                                sDataReader.Read()

                                ' The defaults below (units, godown, free quantity, discounts,
                                ' price) are applied only when the item differs from olditemidcol.
                                ' Accepting the same item again keeps whatever the user already
                                ' changed on the line, while the unit and tax fields further down
                                ' are refreshed every time.
                                If .Item("olditemidcol", .CurrentRow.Index).Value <> .Item("itemidcol", .CurrentRow.Index).Value Then

                                    ' Both the quantity unit and the price unit start from the
                                    ' item's Salesper value.
                                    .Item("qtyunitcol", .CurrentRow.Index).Value = sDataReader.Item("Salesper")
                                    .Item("priceunitcol", .CurrentRow.Index).Value = sDataReader.Item("Salesper")

                                    ' A blank godown becomes id 0 with an empty name. A godown
                                    ' already chosen on the line is kept.
                                    If Trim(.Item("godidcol", .CurrentRow.Index).Value) = "" Then
                                        .Item("godidcol", .CurrentRow.Index).Value = 0
                                        .Item("godnamecol", .CurrentRow.Index).Value = ""
                                    End If

                                    .Item("freecol", .CurrentRow.Index).Value = 0

                                    ' Discount comes from the customer's percentage (CustDisPer)
                                    ' when party discounts are on, else from the item's own
                                    ' disper.
                                    If CompSetModule.UsePartyDisPer = True Then
                                        .Item("discol", .CurrentRow.Index).Value = CustDisPer
                                    Else
                                        .Item("discol", .CurrentRow.Index).Value = sDataReader.Item("disper")
                                    End If

                                    .Item("schemediscol", .CurrentRow.Index).Value = "0.00"

                                    ' LabelControl8 shows the item-master purchase rate when it is
                                    ' above zero. At zero or below it falls back to the newest
                                    ' purchase-bill price for the item in this company, with no
                                    ' date limit, and stays unchanged if there is no such bill.
                                    If sDataReader.Item("purchaserate") > 0 Then
                                        LabelControl8.Text = FormatNumber(sDataReader.Item("purchaserate"), 2)
                                    Else
                                        sSqlOld = "SELECT TOP 1 PurBillDetail.Price FROM PurBillDetail INNER JOIN PurBillMain ON PurBillDetail.PurBillID = " & _
                                        "PurBillMain.PurBillID WHERE (PurBillDetail.CompID = " & GeneralSetting.MyCompanyID & ") AND (PurBillDetail.ItemID =" & _
                                        "@itemid) ORDER BY PurBillMain.PurchaseDate DESC"

                                        sCmdOld = New SqlCommand(sSqlOld, curConnection)
                                        sCmdOld.Parameters.AddWithValue("@itemid", .Item("itemidcol", .CurrentRow.Index).Value)
                                        sDrOld = sCmdOld.ExecuteReader(CommandBehavior.CloseConnection)

                                        With sDrOld
                                            If .HasRows Then
                                                .Read()

                                                LabelControl8.Text = FormatNumber(sDrOld.Item("price"), 2)

                                            End If
                                        End With

                                    End If

                                    ' Price selection order: a price list number above zero in
                                    ' ComboBoxEdit19 wins, then a sales price group other than
                                    ' "None", then the party's price type, then CashPriceOption.
                                    ' If a branch matches none of its expected strings, pricecol
                                    ' keeps its previous value.
                                    If Val(ComboBoxEdit19.Text) > 0 Then

                                        ssql = "SELECT price, mrp FROM pricelist where pricelistno=" & CInt(ComboBoxEdit19.Text) & " and compid=" & GeneralSetting.MyCompanyID & " and itemid=" & CInt(.Item("itemidcol", .CurrentRow.Index).Value)
                                        sCmdNewUM = New SqlCommand(ssql, curConnection)
                                        sDrNewUM = sCmdNewUM.ExecuteReader(CommandBehavior.CloseConnection)

                                        ' When the price list has a row for the item, the party's
                                        ' price type chooses its price or mrp column. "Purchase
                                        ' Price" is not handled in this branch. A party with no
                                        ' partymast row falls back to CashPriceOption ("Sales
                                        ' Rate" or "MRP Rate").
                                        If sDrNewUM.HasRows Then
                                            sDrNewUM.Read()

                                            'Checkking Price type
                                            sCmdPt = New SqlCommand("SELECT pricetype FROM partymast WHERE partyid=" & CustomerID, curConnection)
                                            sDrPt = sCmdPt.ExecuteReader(CommandBehavior.CloseConnection)

                                            If sDrPt.HasRows Then
                                                sDrPt.Read()
                                                If sDrPt.Item("pricetype") = "Sales Price" Then
                                                    .Item("pricecol", .CurrentRow.Index).Value = Format(sDrNewUM.Item("price"), CSGenDecNos)
                                                ElseIf sDrPt.Item("pricetype") = "MRP Price" Then
                                                    .Item("pricecol", .CurrentRow.Index).Value = Format(sDrNewUM.Item("mrp"), CSGenDecNos)
                                                End If
                                            Else
                                                If CashPriceOption = "Sales Rate" Then
                                                    .Item("pricecol", .CurrentRow.Index).Value = Format(sDrNewUM.Item("price"), CSGenDecNos)
                                                ElseIf CashPriceOption = "MRP Rate" Then
                                                    .Item("pricecol", .CurrentRow.Index).Value = Format(sDrNewUM.Item("mrp"), CSGenDecNos)
                                                End If
                                            End If


                                        Else
                                            ' No price-list row for the item: the item master's
                                            ' salesrate or mrp is used according to
                                            ' CashPriceOption.
                                            If CashPriceOption = "Sales Rate" Then
                                                .Item("pricecol", .CurrentRow.Index).Value = Format(sDataReader.Item("salesrate"), CSGenDecNos)
                                            ElseIf CashPriceOption = "MRP Rate" Then
                                                .Item("pricecol", .CurrentRow.Index).Value = Format(sDataReader.Item("mrp"), CSGenDecNos)
                                            End If
                                        End If

                                    Else

                                        If Not PriceGrp = "None" Then

                                            ' The group price must match group name, item id, code
                                            ' and name. When no row is found, the item master rate
                                            ' chosen by CashPriceOption is used instead.
                                            sCommand = "SELECT price FROM Salespricegroup WHERE groupname=@groupname and itemid=@itemid and itemcode=@itemcode and itemname=@itemname and  CompID =" & GeneralSetting.MyCompanyID
                                            sCmdPit = New SqlCommand(sCommand, curConnection)
                                            sCmdPit.Parameters.AddWithValue("@groupname", PriceGrp)
                                            sCmdPit.Parameters.AddWithValue("@itemid", .Item("itemidcol", .CurrentRow.Index).Value)
                                            sCmdPit.Parameters.AddWithValue("@itemcode", .Item("itemcodecol", .CurrentRow.Index).Value)
                                            sCmdPit.Parameters.AddWithValue("@itemname", .Item("itemnamecol", .CurrentRow.Index).Value)
                                            sDrPit = sCmdPit.ExecuteReader
                                            If sDrPit.HasRows = True Then
                                                sDrPit.Read()

                                                .Item("pricecol", .CurrentRow.Index).Value = Format(sDrPit.Item("price"), CSGenDecNos)

                                            ElseIf CashPriceOption = "Sales Rate" Then
                                                .Item("pricecol", .CurrentRow.Index).Value = Format(sDataReader.Item("salesrate"), CSGenDecNos)
                                            ElseIf CashPriceOption = "MRP Rate" Then
                                                .Item("pricecol", .CurrentRow.Index).Value = Format(sDataReader.Item("mrp"), CSGenDecNos)
                                            End If

                                        Else

                                            ' With no price list and no price group, the party's
                                            ' price type chooses among the item master's
                                            ' purchaserate, salesrate and mrp. Customers without a
                                            ' partymast row fall back to CashPriceOption. For
                                            ' example, a party typed "MRP Price" on an item with
                                            ' mrp 120 gets pricecol 120 formatted with
                                            ' CSGenDecNos.
                                            sCmdPt = New SqlCommand("SELECT pricetype FROM partymast WHERE partyid=" & CustomerID, curConnection)
                                            sDrPt = sCmdPt.ExecuteReader(CommandBehavior.CloseConnection)

                                            If sDrPt.HasRows Then
                                                sDrPt.Read()

                                                If sDrPt.Item("pricetype") = "Purchase Price" Then
                                                    .Item("pricecol", .CurrentRow.Index).Value = Format(sDataReader.Item("purchaserate"), CSGenDecNos)
                                                ElseIf sDrPt.Item("pricetype") = "Sales Price" Then
                                                    .Item("pricecol", .CurrentRow.Index).Value = Format(sDataReader.Item("salesrate"), CSGenDecNos)
                                                ElseIf sDrPt.Item("pricetype") = "MRP Price" Then
                                                    .Item("pricecol", .CurrentRow.Index).Value = Format(sDataReader.Item("mrp"), CSGenDecNos)
                                                End If
                                            Else
                                                If CashPriceOption = "Sales Rate" Then
                                                    .Item("pricecol", .CurrentRow.Index).Value = Format(sDataReader.Item("salesrate"), CSGenDecNos)
                                                ElseIf CashPriceOption = "MRP Rate" Then
                                                    .Item("pricecol", .CurrentRow.Index).Value = Format(sDataReader.Item("mrp"), CSGenDecNos)
                                                End If
                                            End If

                                        End If

                                    End If


                                End If

                                ' Unit data, decimal places and Salesper are copied on every
                                ' acceptance, including a re-selection of the same item.
                                .Item("mainunitcol", .CurrentRow.Index).Value = sDataReader.Item("mainunit")
                                .Item("innerunitcol", .CurrentRow.Index).Value = sDataReader.Item("innerunit")
                                .Item("unitnoscol", .CurrentRow.Index).Value = sDataReader.Item("unitnos")
                                .Item("decplacecol", .CurrentRow.Index).Value = sDataReader.Item("decimal")
                                .Item("unittypecol", .CurrentRow.Index).Value = sDataReader.Item("unittype")
                                .Item("Salespercol", .CurrentRow.Index).Value = sDataReader.Item("Salesper")

                                ' When sales tax is off, every line is forced to a 0.00 rate and
                                ' the "Exempt" duty type, whatever the item master holds.
                                If CompSetModule.UseSalesTax Then
                                    .Item("vatpercol", .CurrentRow.Index).Value = sDataReader.Item("vatper")
                                    .Item("dutytypecol", .CurrentRow.Index).Value = sDataReader.Item("dutytype")
                                Else
                                    .Item("vatpercol", .CurrentRow.Index).Value = "0.00"
                                    .Item("dutytypecol", .CurrentRow.Index).Value = "Exempt"
                                End If

                                ' TextEdit20 and TextEdit21 get input masks built from the item's
                                ' decimal places, while TextEdit22 and TextEdit23 always use two
                                ' decimals.
                                TextEdit20.Properties.Mask.EditMask = TextMask(sDataReader.Item("decimal"))
                                TextEdit21.Properties.Mask.EditMask = TextMask(sDataReader.Item("decimal"))
                                TextEdit22.Properties.Mask.EditMask = TextMask(2)
                                TextEdit23.Properties.Mask.EditMask = TextMask(2)
                            Else
                                MsgBox("Please RESTORE THIS ITEM AGAIN IN ITEM MASTER..!!", MsgBoxStyle.Critical, "CURREPT IN ITEM MASTER..!?")
                                DataGridView1.CurrentCell = DataGridView1("itemnameCol", .CurrentRow.Index)
                                Timer1.Enabled = False
                                ToolStripStatusLabel1.Visible = False
                                Exit Sub
                            End If

                        End With
                    End Using

                    ' Reached only after a successful acceptance: the status message and its timer
                    ' are turned off and the lookup grid is hidden.
                    Timer1.Enabled = False
                    ToolStripStatusLabel1.Visible = False
                    ItemMasterDataGridView.Visible = False

                End If
            End If

        End If

    End Sub

    ''' <summary>
    ''' Returns the price from the newest purchase bill dated on or before ExDate for the item in
    ''' the current company. If there is no such bill, it returns the item master's purchaserate,
    ''' and 0 when the item row is missing too.
    ''' </summary>
    Private Function GetPurchasePrice(ByVal ExITemID As Integer, ByVal ExDate As Date) As Decimal

        Dim connectionString As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using curConnection As New SqlConnection(connectionString)

            curConnection.Open()

            Dim sSql As String
            Dim sDataReader As SqlDataReader
            Dim sCommand As SqlCommand

            ' The date is written into the SQL as an MM/dd/yyyy literal, so a bill date of 5 March
            ' gives '03/05/yyyy'. Ordering by purchase date descending with TOP 1 picks the latest
            ' qualifying bill.
            sSql = "SELECT TOP 1 PurBillDetail.Price FROM PurBillDetail INNER JOIN PurBillMain ON PurBillDetail.PurBillID = PurBillMain.PurBillID " & _
"WHERE PurBillMain.PurchaseDate <='" & Format(ExDate, "MM/dd/yyyy") & "' AND (PurBillDetail.ItemID = " & ExITemID & _
") AND (PurBillMain.CompID = " & GeneralSetting.MyCompanyID & ") ORDER BY PurBillMain.PurchaseDate DESC"
            sCommand = New SqlCommand(sSql, curConnection)
            sDataReader = sCommand.ExecuteReader(CommandBehavior.CloseConnection)

            If sDataReader.HasRows Then
                sDataReader.Read()
                GetPurchasePrice = sDataReader.Item("price")
                Exit Function
            Else
                Dim sCmd As SqlCommand
                Dim sDr As SqlDataReader

                ' This fallback is only reached when no purchase bill qualified, for example an
                ' item never bought or bought only after ExDate.
                sCmd = New SqlCommand("SELECT purchaserate FROM itemmaster where itemid=" & ExITemID & " and compid=" & GeneralSetting.MyCompanyID, curConnection)
                sDr = sCmd.ExecuteReader(CommandBehavior.CloseConnection)

                If sDr.HasRows Then
                    sDr.Read()
                    GetPurchasePrice = sDr.Item("purchaserate")
                Else
                    GetPurchasePrice = 0
                End If

            End If

        End Using

    End Function

    ''' <summary>
    ''' Each typed character is replaced by the result of TCase, given the character and the text
    ''' typed so far, before the box shows it.
    ''' </summary>
    Private Sub TextEdit19_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit19.KeyPress
        e.KeyChar = TCase(e.KeyChar, TextEdit19.Text)
    End Sub

End Class
