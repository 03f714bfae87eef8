' Recomputes one item's stock balance as of a given date and passes it to UpdateItem.
' UpdateCurStock first calls ClearCurStock, then loads the item's master row joined with its year
' row for CurAcYear. From there it runs one query per document table, each limited to lines dated
' on or before CurDate and to rows of CurAcYear. Each source feeds a main-unit tally and, for
' items whose unittype is "Multiple", a separate inner-unit tally, because quantities are held as
' main.inner values that cannot be added as plain numbers. The module flag MingleCompStock sets
' how the opening stock and every movement query match rows: by item code and name across
' companies, or by item id within MyCompanyID. Inward tallies are added and outward ones
' subtracted, then whole main units are carried out of the inner count before the result is saved.
Imports System.Data.SqlClient
Imports System.Configuration

Partial Module CurStockFunctions

    ''' <summary>
    ''' IID and IName must both match one ItemMaster row of MyCompanyID, and that row needs an
    ''' ItemMasterYear row for CurAcYear; otherwise nothing past ClearCurStock happens. CurDate is
    ''' an inclusive upper bound on document dates. There is no lower bound, so the balance covers
    ''' every CurAcYear document up to that day, on top of the year's opening stock.
    ''' </summary>
    Public Sub UpdateCurStock(ByVal IID As Integer, ByVal IName As String, ByVal CurDate As Date)
        ' ClearCurStock runs before the lookup below, whatever that lookup finds. An IID/IName
        ' pair with no master or year row still reaches it, but no UpdateItem call follows.
        ClearCurStock(IID, IName)

        ' bQty and bQtyM end as the net balance in main units and in inner units; for items that
        ' are not "Multiple" only bQty is saved.
        Dim bQty As Decimal
        Dim bQtyM As Decimal
        ' No initializer is needed, because a Decimal local starts at 0 in VB; the mingled
        ' opening-stock loop adds straight onto these.
        Dim decStockOpStock As Decimal
        Dim decStockOpStockM As Decimal
        ' Each document source below, apart from kit consumption, has such a pair: the plain name
        ' collects main-unit counts and the name ending in M collects inner-unit counts. Whether a
        ' pair is added to or subtracted from the balance is decided only in the two balance
        ' formulas near the end.
        Dim decStockPurDCQty As Decimal = 0
        Dim decStockPurDCQtyM As Decimal = 0

        Dim decStockPurQty As Decimal = 0
        Dim decStockPurQtyM As Decimal = 0

        Dim decStockPurRQty As Decimal = 0
        Dim decStockPurRQtyM As Decimal = 0

        Dim decStockSalesDCQty As Decimal = 0
        Dim decStockSalesDCQtyM As Decimal = 0

        Dim decStockSalesQty As Decimal = 0
        Dim decStockSalesQtyM As Decimal = 0

        Dim decStockSalesRQty As Decimal = 0
        Dim decStockSalesRQtyM As Decimal = 0

        Dim decStockPrQty As Decimal = 0
        Dim decStockPrQtyM As Decimal = 0

        ' Kit consumption breaks the naming pattern: decStockKitMQty holds the inner-unit
        ' remainder and decStockKitMQty2 the main-unit count, and the balance formulas use them
        ' that way round.
        Dim decStockKitMQty As Decimal = 0
        Dim decStockKitMQty2 As Decimal = 0

        Dim decStockInQty As Decimal = 0
        Dim decStockInQtyM As Decimal = 0

        Dim decStockOutQty As Decimal = 0
        Dim decStockOutQtyM As Decimal = 0

        Dim decStockDailyQty As Decimal = 0
        Dim decStockDailyQtyM As Decimal = 0

        Dim decStockDailyPQty As Decimal = 0
        Dim decStockDailyPQtyM As Decimal = 0

        Dim decStockJobBQty As Decimal = 0
        Dim decStockJobBQtyM As Decimal = 0

        Dim decStockJCQty As Decimal = 0
        Dim decStockJCQtyM As Decimal = 0

        Dim decStockJDBQty As Decimal = 0
        Dim decStockJDBQtyM As Decimal = 0

        Dim decStockJOutQty As Decimal = 0
        Dim decStockJOutQtyM As Decimal = 0

        Dim decStockRBQty As Decimal = 0
        Dim decStockRBQtyM As Decimal = 0

        Dim decStockSubQty As Decimal = 0
        Dim decStockSubQtyM As Decimal = 0

        Dim strcon As String


        ' The connection string is read from the appSettings key MyConnectionString; if the key is
        ' missing the value is Nothing and Open below throws.
        strcon = ConfigurationManager.AppSettings("MyConnectionString")
        ' The Using block disposes the connection on every exit path, exceptions from any query
        ' included.
        Using myConnection As New SqlConnection(strcon)
            myConnection.Open()

            ' Readers are opened one after another and none is closed before the next command
            ' runs, while myReader stays open throughout. SqlClient allows several open readers on
            ' one connection only when Multiple Active Result Sets is enabled in the connection
            ' string.
            Dim myCommand, myCommand3, myCommand4, myCommand5, myCommand6, myCommand7, myCommand8, myCommand9, myCommand10, myCommand11, myCommand12, myCommand13, myCommand19, myCommand20, myCommand24, myCommand25 As SqlCommand
            Dim myCommand14, myCommand15 As SqlCommand
            Dim myCommand16 As SqlCommand
            Dim myCommand3A As SqlCommand
            Dim myReader, myReader3, myReader4, myReader5, myReader6, myReader7, myReader8, myReader9, myReader10, myReader11, myReader12, myReader13, myReader19, myReader20, myReader24, myReader25 As SqlDataReader
            Dim myReader14, myReader15 As SqlDataReader
            Dim myReader16 As SqlDataReader
            Dim myReader3A As SqlDataReader
            ' sql holds the text for the current section; each section resets it and then picks
            ' the mingled or the per-company form.
            Dim sql As String

            ' Loads the master row together with the item's opening stock for CurAcYear. IID and
            ' MyCompanyID are numbers joined into the text, while the name goes through @IName.
            ' Because of the inner join, an item without a year row returns no row and the whole
            ' calculation is skipped.
            myCommand = New SqlCommand("SELECT ItemMaster.*, ItemMasterYear.OpStock FROM itemmaster INNER JOIN itemmasteryear ON ItemMaster.ItemID=ItemMasterYear.ItemID WHERE ItemMaster.itemid=" & IID & " and ItemMaster.itemname=@IName and ItemMaster.CompID =" & MyCompanyID & " and ItemMasterYear.year='" & CurAcYear & "'", myConnection)
            ' A Nothing IName is sent as an empty string; every later @IName uses the same
            ' substitution.
            myCommand.Parameters.AddWithValue("@IName", If(IName, ""))
            ' Every section below reads columns from myReader (itemid, itemcode, unittype,
            ' mainunit, innerunit, decimal, unitnos), so it must stay open and on its row until
            ' the balance is saved.
            myReader = myCommand.ExecuteReader

            ' ITEM SECTION

            If myReader.HasRows = True Then     'Master
                ' Only the first row is read; if the join returned more than one row, the others
                ' are ignored.
                myReader.Read()

                ' OPENING STOCK SECTION

                If MingleCompStock Then
                    ' With MingleCompStock on, the opening stock is added up over every company's
                    ' year row for the same item code and name, not only the current company's
                    ' row. Each row is split on its own, as main.inner values do not add as numbers.
                    myCommand3A = New SqlCommand("SELECT ItemMasterYear.OpStock FROM itemmaster INNER JOIN itemmasteryear ON ItemMaster.ItemID=ItemMasterYear.ItemID WHERE itemmaster.itemcode=@ItemCode and ItemMaster.itemname=@IName and ItemMasterYear.year='" & CurAcYear & "'", myConnection)
                    ' The item code comes from the master row just read. In mingled mode, other
                    ' companies' rows are therefore matched by this company's code plus the
                    ' supplied name.
                    myCommand3A.Parameters.AddWithValue("@ItemCode", myReader.Item("itemcode").ToString())
                    myCommand3A.Parameters.AddWithValue("@IName", If(IName, ""))
                    ' CommandBehavior.CloseConnection ties this reader to myConnection, so closing
                    ' the reader would also close the connection that every later command in this
                    ' method still uses.
                    myReader3A = myCommand3A.ExecuteReader(CommandBehavior.CloseConnection)

                    With myReader3A
                        Do While .Read()
                            ' Int keeps only the whole part, rounding toward negative infinity, so
                            ' a stored 3.7 adds 3 to the main tally. The inner tally instead
                            ' receives DecExtract of the same value with the item's decimal
                            ' column.
                            decStockOpStock = decStockOpStock + Int(myReader3A.Item("opstock"))
                            ' The unit type comes from the current company's master row for every
                            ' year row summed, so all companies' rows are split using this item's
                            ' decimal setting.
                            If myReader.Item("unittype") = "Multiple" Then
                                ' Each company's row adds its own DecExtract result, so the inner
                                ' counts are summed as counts rather than through the combined
                                ' main.inner values.
                                decStockOpStockM = decStockOpStockM + DecExtract(myReader3A.Item("opstock"), myReader.Item("decimal"))
                            End If
                        Loop
                    End With

                Else
                    ' Per-company mode uses the opening stock already fetched with the master row;
                    ' no extra query runs.
                    decStockOpStock = Int(myReader.Item("opstock"))
                    If myReader.Item("unittype") = "Multiple" Then
                        ' For a single-unit item decStockOpStockM stays 0.
                        decStockOpStockM = DecExtract(myReader.Item("opstock"), myReader.Item("decimal"))
                    End If
                End If

                ' PURCHASE DELIVERY CHALLAN SECTION
                sql = ""
                If MingleCompStock Then
                    ' Mingled mode matches by item code and name across all companies; the
                    ' per-company mode matches by item id. Both return one row per document line,
                    ' as main.inner values do not add as numbers, and the loop below splits each.
                    ' Dates are embedded as month/day/year text and compared with <=, so documents
                    ' dated on CurDate itself are included.
                    sql = "SELECT purdcsub.qty, purdcsub.qtyunit, purdcsub.free FROM purdcsub INNER JOIN PurDCMain ON PurDCMain.PurDCID = PurDCSub.PurDCID WHERE PurDCMain.DCRefDate <='" & Format(CurDate, "MM/dd/yyyy") & "' and purdcsub.itemcode=@ItemCode and purdcsub.itemname=@IName and purdcsub.year='" & CurAcYear & "'"
                Else
                    ' Per-company mode matches on the master row's itemid, which equals IID
                    ' because the master query filtered on it, and on MyCompanyID. This text names
                    ' neither @ItemCode nor @IName.
                    sql = "SELECT purdcsub.qty, purdcsub.qtyunit, purdcsub.free FROM purdcsub INNER JOIN PurDCMain ON PurDCMain.PurDCID = PurDCSub.PurDCID WHERE PurDCMain.DCRefDate <='" & Format(CurDate, "MM/dd/yyyy") & "' and purdcsub.itemid=" & myReader.Item("itemid") & " and purdcsub.CompID =" & MyCompanyID & " and purdcsub.year='" & CurAcYear & "'"
                End If

                myCommand3 = New SqlCommand(sql, myConnection)
                ' Both parameters are attached whichever text was chosen. SQL Server ignores
                ' parameters the text does not name, so the same setup serves both modes; each
                ' later section repeats this pattern.
                myCommand3.Parameters.AddWithValue("@ItemCode", myReader.Item("itemcode").ToString())
                myCommand3.Parameters.AddWithValue("@IName", If(IName, ""))
                myReader3 = myCommand3.ExecuteReader

                ' With no matching lines the loop is skipped and both purchase-challan tallies
                ' stay at 0.
                If myReader3.HasRows = True Then
                    Do While myReader3.Read()
                        If myReader.Item("unittype") = "Multiple" Then
                            ' For a Multiple-unit item with the line entered in the main unit, Int
                            ' of qty and Int of free go to the main tally. DecExtract of each,
                            ' taken with the item's decimal column, goes to the inner tally. Free
                            ' quantity counts as stock exactly like the charged quantity.
                            If myReader3.Item("qtyunit") = myReader.Item("mainunit") Then
                                ' qty and free are truncated separately, not summed first: qty 1.5
                                ' and free 1.7 give Int(1.5) + Int(1.7) = 2 main units, whereas
                                ' Int(3.2) would give 3.
                                decStockPurDCQty = decStockPurDCQty + Int(myReader3.Item("qty")) + Int(myReader3.Item("free"))
                                decStockPurDCQtyM = decStockPurDCQtyM + DecExtract(myReader3.Item("qty"), myReader.Item("decimal"))
                                ' The two DecExtract calls are likewise made on qty and free
                                ' separately, for the same reason.
                                decStockPurDCQtyM = decStockPurDCQtyM + DecExtract(myReader3.Item("free"), myReader.Item("decimal"))
                            ElseIf myReader3.Item("qtyunit") = myReader.Item("innerunit") Then
                                ' A line entered in the inner unit adds its whole qty and free
                                ' only to the inner tally; conversion into main units waits for
                                ' the final carry. A line whose qtyunit matches neither the main
                                ' nor the inner unit adds nothing.
                                decStockPurDCQtyM = decStockPurDCQtyM + Int(myReader3.Item("qty")) + Int(myReader3.Item("free"))
                            End If
                        Else
                            ' Any unittype other than "Multiple" lands here. qty and free are
                            ' added as they are, without Int, so fractional quantities stay in the
                            ' main tally.
                            decStockPurDCQty = decStockPurDCQty + myReader3.Item("qty") + myReader3.Item("free")
                        End If
                    Loop
                End If

                ' PURCHASE BILL SECTION
                sql = ""
                If MingleCompStock Then
                    ' Purchase bills of type 'DC Bill' are left out; challan quantities come only
                    ' from the purchase-challan section above. Other bill types count by
                    ' PurchaseDate.
                    sql = "SELECT PurBillDetail.Qty, PurBillDetail.QtyUnit, PurBillDetail.Free FROM PurBillDetail INNER JOIN PurBillMain ON PurBillDetail.PurBillID = PurBillMain.PurBillID WHERE PurBillMain.PurchaseDate <='" & Format(CurDate, "MM/dd/yyyy") & "' AND PurBillMain.Year = '" & CurAcYear & "' AND PurBillDetail.itemcode=@ItemCode and purbilldetail.itemname=@IName and PurBillMain.BillType <>'DC Bill'"
                Else
                    sql = "SELECT PurBillDetail.Qty, PurBillDetail.QtyUnit, PurBillDetail.Free FROM PurBillDetail INNER JOIN PurBillMain ON PurBillDetail.PurBillID = PurBillMain.PurBillID WHERE PurBillMain.PurchaseDate <='" & Format(CurDate, "MM/dd/yyyy") & "'" & " AND PurBillMain.CompID = " & MyCompanyID & " AND PurBillMain.Year = '" & CurAcYear & "' AND PurBillDetail.ItemID = " & myReader.Item("itemid") & " AND PurBillMain.BillType <>'DC Bill'"
                End If
                myCommand4 = New SqlCommand(sql, myConnection)
                myCommand4.Parameters.AddWithValue("@ItemCode", myReader.Item("itemcode").ToString())
                myCommand4.Parameters.AddWithValue("@IName", If(IName, ""))
                myReader4 = myCommand4.ExecuteReader

                If myReader4.HasRows = True Then
                    Do While myReader4.Read()
                        If myReader.Item("unittype") = "Multiple" Then
                            If myReader4.Item("qtyunit") = myReader.Item("mainunit") Then
                                ' The split is the same as in the challan section; this purchase
                                ' tally is inward stock in the final balance.
                                decStockPurQty = decStockPurQty + Int(myReader4.Item("qty")) + Int(myReader4.Item("free"))
                                decStockPurQtyM = decStockPurQtyM + DecExtract(myReader4.Item("qty"), myReader.Item("decimal"))
                                decStockPurQtyM = decStockPurQtyM + DecExtract(myReader4.Item("free"), myReader.Item("decimal"))
                            ElseIf myReader4.Item("qtyunit") = myReader.Item("innerunit") Then
                                decStockPurQtyM = decStockPurQtyM + Int(myReader4.Item("qty")) + Int(myReader4.Item("free"))
                            End If
                        Else
                            decStockPurQty = decStockPurQty + myReader4.Item("qty") + myReader4.Item("free")
                        End If
                    Loop
                End If

                ' PURCHASE RETURN SECTION
                sql = ""
                If MingleCompStock Then
                    ' Only returns whose ReturnType is 'Purchase Return' count, and their
                    ' quantities reduce stock in the final balance. In per-company mode the
                    ' company and year filters sit on the detail rows, not on the header.
                    sql = "SELECT PurReturnDetail.Qty, PurReturnDetail.QtyUnit, PurReturnDetail.Free FROM PurReturnDetail INNER JOIN PurReturnMain ON PurReturnDetail.PurReturnID = PurReturnMain.PurReturnID WHERE PurReturnMain.ReturnDate <='" & Format(CurDate, "MM/dd/yyyy") & "' and PurReturnMain.ReturnType = 'Purchase Return' AND PurReturnDetail.Year = '" & CurAcYear & "' AND PurReturnDetail.itemcode=@ItemCode and purreturndetail.itemname=@IName"
                Else
                    sql = "SELECT PurReturnDetail.Qty, PurReturnDetail.QtyUnit, PurReturnDetail.Free FROM PurReturnDetail INNER JOIN PurReturnMain ON PurReturnDetail.PurReturnID = PurReturnMain.PurReturnID WHERE PurReturnMain.ReturnDate <='" & Format(CurDate, "MM/dd/yyyy") & "' and PurReturnMain.ReturnType = 'Purchase Return' AND PurReturnDetail.CompID = " & MyCompanyID & " AND PurReturnDetail.Year = '" & CurAcYear & "' AND PurReturnDetail.ItemID =" & myReader.Item("itemid")
                End If
                myCommand5 = New SqlCommand(sql, myConnection)
                myCommand5.Parameters.AddWithValue("@ItemCode", myReader.Item("itemcode").ToString())
                myCommand5.Parameters.AddWithValue("@IName", If(IName, ""))
                myReader5 = myCommand5.ExecuteReader

                If myReader5.HasRows = True Then
                    Do While myReader5.Read()
                        If myReader.Item("unittype") = "Multiple" Then
                            If myReader5.Item("qtyunit") = myReader.Item("mainunit") Then
                                decStockPurRQty = decStockPurRQty + Int(myReader5.Item("qty")) + Int(myReader5.Item("free"))
                                decStockPurRQtyM = decStockPurRQtyM + DecExtract(myReader5.Item("qty"), myReader.Item("decimal"))
                                decStockPurRQtyM = decStockPurRQtyM + DecExtract(myReader5.Item("free"), myReader.Item("decimal"))
                            ElseIf myReader5.Item("qtyunit") = myReader.Item("innerunit") Then
                                decStockPurRQtyM = decStockPurRQtyM + Int(myReader5.Item("qty")) + Int(myReader5.Item("free"))
                            End If
                        Else
                            decStockPurRQty = decStockPurRQty + myReader5.Item("qty") + myReader5.Item("free")
                        End If
                    Loop

                End If

                ' SALES DELIVERY CHALLAN SECTION
                sql = ""
                If MingleCompStock Then
                    ' Sales challan lines reduce stock and are dated by DCRefDate on the challan
                    ' header; the year and company filters are on the detail rows.
                    sql = "SELECT salesdcsub.qty, salesdcsub.qtyunit, salesdcsub.free FROM salesdcsub INNER JOIN SalesDCMain ON SalesDCMain.SalesDCID = SalesDCSub.SalesDCID WHERE SalesDCMain.DCRefDate <='" & Format(CurDate, "MM/dd/yyyy") & "' and Salesdcsub.itemcode=@ItemCode and salesdcsub.itemname=@IName and Salesdcsub.year='" & CurAcYear & "'"
                Else
                    sql = "SELECT salesdcsub.qty, salesdcsub.qtyunit, salesdcsub.free FROM salesdcsub INNER JOIN SalesDCMain ON SalesDCMain.SalesDCID = SalesDCSub.SalesDCID WHERE SalesDCMain.DCRefDate <='" & Format(CurDate, "MM/dd/yyyy") & "' and Salesdcsub.itemid=" & myReader.Item("itemid") & " and Salesdcsub.CompID =" & MyCompanyID & " and Salesdcsub.year='" & CurAcYear & "'"
                End If
                myCommand6 = New SqlCommand(sql, myConnection)
                myCommand6.Parameters.AddWithValue("@ItemCode", myReader.Item("itemcode").ToString())
                myCommand6.Parameters.AddWithValue("@IName", If(IName, ""))
                myReader6 = myCommand6.ExecuteReader

                If myReader6.HasRows = True Then
                    Do While myReader6.Read()
                        If myReader.Item("unittype") = "Multiple" Then
                            If myReader6.Item("qtyunit") = myReader.Item("mainunit") Then
                                decStockSalesDCQty = decStockSalesDCQty + Int(myReader6.Item("qty")) + Int(myReader6.Item("free"))
                                decStockSalesDCQtyM = decStockSalesDCQtyM + DecExtract(myReader6.Item("qty"), myReader.Item("decimal"))
                                decStockSalesDCQtyM = decStockSalesDCQtyM + DecExtract(myReader6.Item("free"), myReader.Item("decimal"))
                            ElseIf myReader6.Item("qtyunit") = myReader.Item("innerunit") Then
                                decStockSalesDCQtyM = decStockSalesDCQtyM + Int(myReader6.Item("qty")) + Int(myReader6.Item("free"))
                            End If
                        Else
                            decStockSalesDCQty = decStockSalesDCQty + myReader6.Item("qty") + myReader6.Item("free")
                        End If
                    Loop
                End If

                ' SALES BILL SECTION
                sql = ""
                If MingleCompStock Then
                    ' Detail lines flagged IsCancelled are skipped, and sales bills of type 'DC
                    ' Bill' are left out, so challan quantities are counted only in the sales
                    ' challan section. The remaining lines reduce stock.
                    sql = "SELECT SalesBillDetail.Qty, SalesBillDetail.QtyUnit, SalesBillDetail.Free FROM SalesBillDetail INNER JOIN SalesBillMain ON SalesBillDetail.SalesBillID = SalesBillMain.SalesBillID WHERE  SalesBillDetail.IsCancelled='False' and SalesBillMain.SalesDate <='" & Format(CurDate, "MM/dd/yyyy") & "' AND SalesBillMain.Year = '" & CurAcYear & "' AND SalesBillDetail.itemcode=@ItemCode and SalesBillDetail.itemname=@IName and SalesBillMain.BillType <>'DC Bill'"
                Else
                    sql = "SELECT SalesBillDetail.Qty, SalesBillDetail.QtyUnit, SalesBillDetail.Free FROM SalesBillDetail INNER JOIN SalesBillMain ON SalesBillDetail.SalesBillID = SalesBillMain.SalesBillID WHERE  SalesBillDetail.IsCancelled='False' and SalesBillMain.SalesDate <='" & Format(CurDate, "MM/dd/yyyy") & "' AND SalesBillMain.CompID = " & MyCompanyID & " AND SalesBillMain.Year = '" & CurAcYear & "' AND SalesBillDetail.ItemID = " & myReader.Item("itemid") & " AND SalesBillMain.BillType <>'DC Bill'"
                End If
                myCommand7 = New SqlCommand(sql, myConnection)
                myCommand7.Parameters.AddWithValue("@ItemCode", myReader.Item("itemcode").ToString())
                myCommand7.Parameters.AddWithValue("@IName", If(IName, ""))
                myReader7 = myCommand7.ExecuteReader

                If myReader7.HasRows = True Then
                    Do While myReader7.Read()
                        If myReader.Item("unittype") = "Multiple" Then
                            If myReader7.Item("qtyunit") = myReader.Item("mainunit") Then
                                decStockSalesQty = decStockSalesQty + Int(myReader7.Item("qty")) + Int(myReader7.Item("free"))
                                decStockSalesQtyM = decStockSalesQtyM + DecExtract(myReader7.Item("qty"), myReader.Item("decimal"))
                                decStockSalesQtyM = decStockSalesQtyM + DecExtract(myReader7.Item("free"), myReader.Item("decimal"))
                            ElseIf myReader7.Item("qtyunit") = myReader.Item("innerunit") Then
                                decStockSalesQtyM = decStockSalesQtyM + Int(myReader7.Item("qty")) + Int(myReader7.Item("free"))
                            End If
                        Else
                            decStockSalesQty = decStockSalesQty + myReader7.Item("qty") + myReader7.Item("free")
                        End If
                    Loop
                End If

                ' SALES RETURN SECTION
                sql = ""
                If MingleCompStock Then
                    ' Only returns whose ReturnType is 'Sales Return' count, and they add stock
                    ' back in the final balance.
                    sql = "SELECT SalesReturnDetail.Qty, SalesReturnDetail.QtyUnit, SalesReturnDetail.Free FROM SalesReturnDetail INNER JOIN SalesReturnMain ON SalesReturnDetail.SalesReturnID = SalesReturnMain.SalesReturnID WHERE SalesReturnMain.ReturnDate <='" & Format(CurDate, "MM/dd/yyyy") & "' and SalesReturnMain.ReturnType = 'Sales Return' AND SalesReturnDetail.Year = '" & CurAcYear & "' AND SalesReturnDetail.itemcode=@ItemCode and SalesReturnDetail.itemname=@IName"
                Else
                    sql = "SELECT SalesReturnDetail.Qty, SalesReturnDetail.QtyUnit, SalesReturnDetail.Free FROM SalesReturnDetail INNER JOIN SalesReturnMain ON SalesReturnDetail.SalesReturnID = SalesReturnMain.SalesReturnID WHERE SalesReturnMain.ReturnDate <='" & Format(CurDate, "MM/dd/yyyy") & "' and SalesReturnMain.ReturnType = 'Sales Return' AND SalesReturnDetail.CompID = " & MyCompanyID & " AND SalesReturnDetail.Year = '" & CurAcYear & "' AND SalesReturnDetail.ItemID =" & myReader.Item("itemid")
                End If
                myCommand8 = New SqlCommand(sql, myConnection)
                myCommand8.Parameters.AddWithValue("@ItemCode", myReader.Item("itemcode").ToString())
                myCommand8.Parameters.AddWithValue("@IName", If(IName, ""))
                myReader8 = myCommand8.ExecuteReader

                If myReader8.HasRows = True Then
                    Do While myReader8.Read()

                        If myReader.Item("unittype") = "Multiple" Then
                            If myReader8.Item("qtyunit") = myReader.Item("mainunit") Then
                                decStockSalesRQty = decStockSalesRQty + Int(myReader8.Item("qty")) + Int(myReader8.Item("free"))
                                decStockSalesRQtyM = decStockSalesRQtyM + DecExtract(myReader8.Item("qty"), myReader.Item("decimal"))
                                decStockSalesRQtyM = decStockSalesRQtyM + DecExtract(myReader8.Item("free"), myReader.Item("decimal"))
                            ElseIf myReader8.Item("qtyunit") = myReader.Item("innerunit") Then
                                decStockSalesRQtyM = decStockSalesRQtyM + Int(myReader8.Item("qty")) + Int(myReader8.Item("free"))
                            End If
                        Else
                            decStockSalesRQty = decStockSalesRQty + myReader8.Item("qty") + myReader8.Item("free")
                        End If

                    Loop
                End If

                ' PRODUCTION SECTION
                sql = ""
                If MingleCompStock Then
                    ' Production output is read from proqty and prounit. There is no free column
                    ' here, and produced quantity adds to stock.
                    sql = "SELECT proqty, prounit FROM kitprosub INNER JOIN kitpromain ON kitprosub.proid=kitpromain.proid WHERE kitpromain.date <='" & Format(CurDate, "MM/dd/yyyy") & "' AND kitprosub.Year = '" & CurAcYear & "' AND kitprosub.itemcode=@ItemCode and KitProSub.itemname=@IName"
                Else
                    sql = "SELECT proqty, prounit FROM kitprosub INNER JOIN kitpromain ON kitprosub.proid=kitpromain.proid WHERE kitpromain.date <='" & Format(CurDate, "MM/dd/yyyy") & "' AND kitprosub.CompID = " & MyCompanyID & " AND kitprosub.Year = '" & CurAcYear & "' AND kitprosub.itemID = " & myReader.Item("itemid")
                End If
                myCommand9 = New SqlCommand(sql, myConnection)
                myCommand9.Parameters.AddWithValue("@ItemCode", myReader.Item("itemcode").ToString())
                myCommand9.Parameters.AddWithValue("@IName", If(IName, ""))
                myReader9 = myCommand9.ExecuteReader

                If myReader9.HasRows = True Then
                    Do While myReader9.Read()
                        If myReader.Item("unittype") = "Multiple" Then
                            If myReader9.Item("prounit") = myReader.Item("mainunit") Then
                                ' A main-unit production line is split the same way as qty in the
                                ' other sections: Int goes to the main tally and DecExtract to the
                                ' inner tally.
                                decStockPrQty = decStockPrQty + Int(myReader9.Item("proqty"))
                                decStockPrQtyM = decStockPrQtyM + DecExtract(myReader9.Item("proqty"), myReader.Item("decimal"))
                            ElseIf myReader9.Item("prounit") = myReader.Item("innerunit") Then
                                decStockPrQtyM = decStockPrQtyM + Int(myReader9.Item("proqty"))
                            End If
                        Else
                            ' For non-Multiple items proqty is added without rounding.
                            decStockPrQty = decStockPrQty + myReader9.Item("proqty")
                        End If
                    Loop
                End If

                ' DIRECT RAW-MATERIAL CONSUMPTION SECTION
                sql = ""
                If MingleCompStock Then
                    ' KitMaster rows for this item code and name are joined to the production
                    ' lines of their KitID, across companies. Grouping by kit quantity, kit unit
                    ' and production unit with SUM(ProQty) returns one row per distinct
                    ' combination, so the loop multiplies once by the summed output.
                    sql = "SELECT KitMaster.Qty as qty, KitMaster.QtyUnit, sum(KitProsub.ProQty) as proqty, KitProsub.ProUnit FROM KitProsub INNER JOIN KitMaster ON KitProsub.ItemID = KitMaster.KitID INNER JOIN kitpromain ON kitpromain.proid=kitprosub.proid WHERE kitpromain.date <='" & Format(CurDate, "MM/dd/yyyy") & "' and KitMaster.itemcode=@ItemCode and KitMaster.itemname=@IName AND KitMaster.ItemName = @IName AND KitProsub.Year ='" & CurAcYear & "' GROUP BY KitMaster.Qty, KitMaster.QtyUnit, KitProsub.ProUnit"
                Else
                    ' Per-company mode matches KitMaster.ItemID against the IID parameter itself
                    ' and returns one ungrouped row per production line.
                    sql = "SELECT KitMaster.Qty, KitMaster.QtyUnit, KitProsub.ProQty, KitProsub.ProUnit FROM KitProsub INNER JOIN KitMaster ON KitProsub.ItemID = KitMaster.KitID INNER JOIN kitpromain ON kitpromain.proid=kitprosub.proid WHERE kitpromain.date <='" & Format(CurDate, "MM/dd/yyyy") & "' and KitMaster.ItemID = " & IID & " AND KitMaster.ItemName = @IName AND KitMaster.compid = " & MyCompanyID & " AND KitProsub.Year ='" & CurAcYear & "'"
                End If
                myCommand12 = New SqlCommand(sql, myConnection)
                myCommand12.Parameters.AddWithValue("@ItemCode", myReader.Item("itemcode").ToString())
                myCommand12.Parameters.AddWithValue("@IName", If(IName, ""))
                myReader12 = myCommand12.ExecuteReader

                If myReader12.HasRows = True Then
                    Do While myReader12.Read()

                        If myReader.Item("unittype") = "Multiple" Then
                            If myReader12.Item("qtyunit") = myReader.Item("mainunit") Then
                                ' Consumption for each row is the kit quantity times the produced
                                ' quantity. For a kit line in the main unit, Int(qty) × proQty
                                ' goes straight to main units and DecExtract(qty) × proQty to
                                ' inner units.
                                decStockKitMQty2 = decStockKitMQty2 + Int(myReader12.Item("qty")) * myReader12.Item("proQty")
                                decStockKitMQty += DecExtract(myReader12.Item("qty"), myReader.Item("decimal")) * myReader12.Item("proQty")
                                ' The carry runs inside the loop, after each row, and only the
                                ' remainder is kept for the next row. Both kit tallies are outward
                                ' in the final balance.
                                decStockKitMQty2 = decStockKitMQty2 + Int(decStockKitMQty / myReader("unitnos"))
                                decStockKitMQty = decStockKitMQty Mod (myReader("unitnos"))
                            ElseIf myReader12.Item("qtyunit") = myReader.Item("innerunit") Then
                                ' For a kit line in the inner unit, qty × proQty is added without
                                ' Int and then carried. For example, qty 4 and proQty 5 with
                                ' unitnos 12 give 20; Int(20/12) = 1 main unit moves across and 20
                                ' Mod 12 = 8 inner units remain.
                                decStockKitMQty += myReader12.Item("qty") * myReader12.Item("proQty")
                                decStockKitMQty2 = decStockKitMQty2 + Int(decStockKitMQty / myReader("unitnos"))
                                decStockKitMQty = decStockKitMQty Mod (myReader("unitnos"))
                            End If

                        ElseIf myReader.Item("unittype") = "Single" Then

                            ' Only "Single" is handled here, so an item whose unittype is neither
                            ' "Multiple" nor "Single" gets no kit consumption, whereas the other
                            ' sections treat every non-Multiple item as single-unit. qty × proQty
                            ' goes whole into the main tally.
                            decStockKitMQty2 = decStockKitMQty2 + myReader12.Item("qty") * myReader12.Item("proQty")
                        End If

                    Loop
                End If

                ' SUB-IN DELIVERY CHALLAN SECTION
                sql = ""
                If MingleCompStock Then
                    ' Sub-in challan lines add stock; they carry no free quantity.
                    sql = "SELECT SubInDCSub.qty, SubInDCSub.qtyunit FROM SubInDCSub INNER JOIN SubInDCMain ON SubInDCMain.SubDCID = SubInDCSub.SubDCID WHERE SubInDCMain.DCRefDate <='" & Format(CurDate, "MM/dd/yyyy") & "' and SubInDCSub.itemcode=@ItemCode and subInDCSub.itemname=@IName and SubInDCSub.year='" & CurAcYear & "'"
                Else
                    sql = "SELECT SubInDCSub.qty, SubInDCSub.qtyunit FROM SubInDCSub INNER JOIN SubInDCMain ON SubInDCMain.SubDCID = SubInDCSub.SubDCID WHERE SubInDCMain.DCRefDate <='" & Format(CurDate, "MM/dd/yyyy") & "' and SubInDCSub.itemid=" & myReader.Item("itemid") & " and SubInDCSub.CompID =" & MyCompanyID & " and SubInDCSub.year='" & CurAcYear & "'"
                End If
                myCommand13 = New SqlCommand(sql, myConnection)
                myCommand13.Parameters.AddWithValue("@ItemCode", myReader.Item("itemcode").ToString())
                myCommand13.Parameters.AddWithValue("@IName", If(IName, ""))
                myReader13 = myCommand13.ExecuteReader

                If myReader13.HasRows = True Then
                    Do While myReader13.Read()
                        If myReader.Item("unittype") = "Multiple" Then
                            If myReader13.Item("qtyunit") = myReader.Item("mainunit") Then
                                decStockInQty = decStockInQty + Int(myReader13.Item("qty"))
                                decStockInQtyM = decStockInQtyM + DecExtract(myReader13.Item("qty"), myReader.Item("decimal"))
                            ElseIf myReader13.Item("qtyunit") = myReader.Item("innerunit") Then
                                decStockInQtyM = decStockInQtyM + Int(myReader13.Item("qty"))
                            End If
                        Else
                            decStockInQty = decStockInQty + myReader13.Item("qty")
                        End If
                    Loop
                End If

                ' SUB-OUT DELIVERY CHALLAN SECTION
                sql = ""
                If MingleCompStock Then
                    ' Sub-out challan lines reduce stock; the query mirrors the sub-in one on the
                    ' SubOut tables.
                    sql = "SELECT SubOutDCSub.qty, SubOutDCSub.qtyunit FROM SubOutDCSub INNER JOIN SubOutDCMain ON SubOutDCMain.SubDCID = SubOutDCSub.SubDCID WHERE SubOutDCMain.DCRefDate <='" & Format(CurDate, "MM/dd/yyyy") & "' and SubOutDCSub.itemcode=@ItemCode and SubOutDCSub.itemname=@IName and SubOutDCSub.year='" & CurAcYear & "'"
                Else
                    sql = "SELECT SubOutDCSub.qty, SubOutDCSub.qtyunit FROM SubOutDCSub INNER JOIN SubOutDCMain ON SubOutDCMain.SubDCID = SubOutDCSub.SubDCID WHERE SubOutDCMain.DCRefDate <='" & Format(CurDate, "MM/dd/yyyy") & "' and SubOutDCSub.itemid=" & myReader.Item("itemid") & " and SubOutDCSub.CompID =" & MyCompanyID & " and SubOutDCSub.year='" & CurAcYear & "'"
                End If

                myCommand14 = New SqlCommand(sql, myConnection)
                myCommand14.Parameters.AddWithValue("@ItemCode", myReader.Item("itemcode").ToString())
                myCommand14.Parameters.AddWithValue("@IName", If(IName, ""))
                myReader14 = myCommand14.ExecuteReader

                If myReader14.HasRows = True Then
                    Do While myReader14.Read()
                        If myReader.Item("unittype") = "Multiple" Then
                            If myReader14.Item("qtyunit") = myReader.Item("mainunit") Then
                                decStockOutQty = decStockOutQty + Int(myReader14.Item("qty"))
                                decStockOutQtyM = decStockOutQtyM + DecExtract(myReader14.Item("qty"), myReader.Item("decimal"))
                            ElseIf myReader14.Item("qtyunit") = myReader.Item("innerunit") Then
                                decStockOutQtyM = decStockOutQtyM + Int(myReader14.Item("qty"))
                            End If
                        Else
                            decStockOutQty = decStockOutQty + myReader14.Item("qty")
                        End If
                    Loop
                End If

                ' DAILY CONSUMPTION SECTION
                sql = ""
                If MingleCompStock Then
                    ' Daily usage is read from one table with no header join; date, year and
                    ' company all sit on the dailyusage row, and the quantity reduces stock.
                    sql = "SELECT qty, qtyunit FROM dailyusage WHERE Date <='" & Format(CurDate, "MM/dd/yyyy") & "' and itemcode=@ItemCode and itemname=@IName and year='" & CurAcYear & "'"
                Else
                    sql = "SELECT qty, qtyunit FROM dailyusage WHERE Date <='" & Format(CurDate, "MM/dd/yyyy") & "' and itemid=" & myReader.Item("itemid") & " and CompID =" & MyCompanyID & " and year='" & CurAcYear & "'"
                End If
                myCommand10 = New SqlCommand(sql, myConnection)
                myCommand10.Parameters.AddWithValue("@ItemCode", myReader.Item("itemcode").ToString())
                myCommand10.Parameters.AddWithValue("@IName", If(IName, ""))
                myReader10 = myCommand10.ExecuteReader

                If myReader10.HasRows = True Then
                    Do While myReader10.Read()

                        If myReader.Item("unittype") = "Multiple" Then
                            If myReader10.Item("qtyunit") = myReader.Item("mainunit") Then
                                decStockDailyQty = decStockDailyQty + Int(myReader10.Item("qty"))
                                decStockDailyQtyM = decStockDailyQtyM + DecExtract(myReader10.Item("qty"), myReader.Item("decimal"))
                            ElseIf myReader10.Item("qtyunit") = myReader.Item("innerunit") Then
                                decStockDailyQtyM = decStockDailyQtyM + Int(myReader10.Item("qty"))
                            End If
                        Else
                            decStockDailyQty = decStockDailyQty + myReader10.Item("qty")
                        End If

                    Loop
                End If

                ' JOB_IN DELIVERY CHALLAN SECTION
                sql = ""
                If MingleCompStock Then
                    ' Job-in challan lines add stock; their tally is the JDB pair.
                    sql = "SELECT JobInDCSub.qty, JobInDCSub.qtyunit FROM JobInDCSub INNER JOIN JobInDCMain ON JobInDCMain.JobInDCID = JobInDCSub.JobInDCID WHERE JobInDCMain.DCRefDate <='" & Format(CurDate, "MM/dd/yyyy") & "' and JobInDCSub.itemcode=@ItemCode and JobInDCSub.itemname=@IName and JobInDCSub.year='" & CurAcYear & "'"
                Else
                    sql = "SELECT JobInDCSub.qty, JobInDCSub.qtyunit FROM JobInDCSub INNER JOIN JobInDCMain ON JobInDCMain.JobInDCID = JobInDCSub.JobInDCID WHERE JobInDCMain.DCRefDate <='" & Format(CurDate, "MM/dd/yyyy") & "' and JobInDCSub.itemid=" & myReader.Item("itemid") & " and JobInDCSub.CompID =" & MyCompanyID & " and JobInDCSub.year='" & CurAcYear & "'"
                End If
                myCommand19 = New SqlCommand(sql, myConnection)
                myCommand19.Parameters.AddWithValue("@ItemCode", myReader.Item("itemcode").ToString())
                myCommand19.Parameters.AddWithValue("@IName", If(IName, ""))
                myReader19 = myCommand19.ExecuteReader

                If myReader19.HasRows = True Then
                    Do While myReader19.Read()
                        If myReader.Item("unittype") = "Multiple" Then
                            If myReader19.Item("qtyunit") = myReader.Item("mainunit") Then
                                decStockJDBQty = decStockJDBQty + Int(myReader19.Item("qty"))
                                decStockJDBQtyM = decStockJDBQtyM + DecExtract(myReader19.Item("qty"), myReader.Item("decimal"))
                            ElseIf myReader19.Item("qtyunit") = myReader.Item("innerunit") Then
                                decStockJDBQtyM = decStockJDBQtyM + Int(myReader19.Item("qty"))
                            End If
                        Else
                            decStockJDBQty = decStockJDBQty + myReader19.Item("qty")
                        End If
                    Loop
                End If

                ' PRODUCTION (DAILY CONSUMPTION) SECTION
                sql = ""
                If MingleCompStock Then
                    ' DailyPro output adds stock. It is read from proqty and prounit like the
                    ' production section, but without a header table.
                    sql = "SELECT proqty, prounit FROM DailyPro WHERE Date <='" & Format(CurDate, "MM/dd/yyyy") & "' and itemcode=@ItemCode and itemname=@IName and year='" & CurAcYear & "'"
                Else
                    sql = "SELECT proqty, prounit FROM DailyPro WHERE Date <='" & Format(CurDate, "MM/dd/yyyy") & "' and itemid=" & myReader.Item("itemid") & " and CompID =" & MyCompanyID & " and year='" & CurAcYear & "'"
                End If
                myCommand11 = New SqlCommand(sql, myConnection)
                myCommand11.Parameters.AddWithValue("@ItemCode", myReader.Item("itemcode").ToString())
                myCommand11.Parameters.AddWithValue("@IName", If(IName, ""))
                myReader11 = myCommand11.ExecuteReader

                If myReader11.HasRows = True Then
                    Do While myReader11.Read()
                        If myReader.Item("unittype") = "Multiple" Then
                            If myReader11.Item("prounit") = myReader.Item("mainunit") Then
                                decStockDailyPQty = decStockDailyPQty + Int(myReader11.Item("proqty"))
                                decStockDailyPQtyM = decStockDailyPQtyM + DecExtract(myReader11.Item("proqty"), myReader.Item("decimal"))
                            ElseIf myReader11.Item("prounit") = myReader.Item("innerunit") Then
                                decStockDailyPQtyM = decStockDailyPQtyM + Int(myReader11.Item("proqty"))
                            End If
                        Else
                            decStockDailyPQty = decStockDailyPQty + myReader11.Item("proqty")
                        End If
                    Loop
                End If

                ' JOB BILL SECTION
                sql = ""
                If MingleCompStock Then
                    ' Only job bills of type 'Direct Bill' count, dated by JobBillRefDate, and
                    ' their quantities reduce stock.
                    sql = "SELECT JobBillDetail.Qty, JobBillDetail.QtyUnit FROM JobBillDetail INNER JOIN JobBillMain ON JobBillDetail.JobBillID = JobBillMain.JobBillID WHERE JobBillMain.BillType='Direct Bill' and JobBillMain.JobBillRefDate <='" & Format(CurDate, "MM/dd/yyyy") & "' AND JobBillMain.Year = '" & CurAcYear & "' AND JobBillDetail.itemcode=@ItemCode and JobBillDetail.itemname=@IName"
                Else
                    sql = "SELECT JobBillDetail.Qty, JobBillDetail.QtyUnit FROM JobBillDetail INNER JOIN JobBillMain ON JobBillDetail.JobBillID = JobBillMain.JobBillID WHERE JobBillMain.BillType='Direct Bill' and JobBillMain.JobBillRefDate <='" & Format(CurDate, "MM/dd/yyyy") & "'" & " AND JobBillMain.CompID = " & MyCompanyID & " AND JobBillMain.Year = '" & CurAcYear & "' AND JobBillDetail.ItemID = " & myReader.Item("itemid")
                End If
                myCommand24 = New SqlCommand(sql, myConnection)
                myCommand24.Parameters.AddWithValue("@ItemCode", myReader.Item("itemcode").ToString())
                myCommand24.Parameters.AddWithValue("@IName", If(IName, ""))
                myReader24 = myCommand24.ExecuteReader

                If myReader24.HasRows = True Then
                    Do While myReader24.Read()
                        If myReader.Item("unittype") = "Multiple" Then
                            If myReader24.Item("qtyunit") = myReader.Item("mainunit") Then
                                decStockJobBQty = decStockJobBQty + Int(myReader24.Item("qty"))
                                decStockJobBQtyM = decStockJobBQtyM + DecExtract(myReader24.Item("qty"), myReader.Item("decimal"))
                            ElseIf myReader24.Item("qtyunit") = myReader.Item("innerunit") Then
                                decStockJobBQtyM = decStockJobBQtyM + Int(myReader24.Item("qty"))
                            End If
                        Else
                            decStockJobBQty = decStockJobBQty + myReader24.Item("qty")
                        End If
                    Loop
                End If

                ' JOBCARD SECTION
                sql = ""
                If MingleCompStock Then
                    ' Job cards are read from the header table itself, dated by OrderDate, and
                    ' reduce stock.
                    sql = "SELECT qty, qtyunit FROM JobCardMain WHERE OrderDate <='" & Format(CurDate, "MM/dd/yyyy") & "' and itemcode=@ItemCode and itemname=@IName and year='" & CurAcYear & "'"
                Else
                    sql = "SELECT qty, qtyunit FROM JobCardMain WHERE OrderDate <='" & Format(CurDate, "MM/dd/yyyy") & "' and itemid=" & myReader.Item("itemid") & " and CompID =" & MyCompanyID & " and year='" & CurAcYear & "'"
                End If
                myCommand15 = New SqlCommand(sql, myConnection)
                myCommand15.Parameters.AddWithValue("@ItemCode", myReader.Item("itemcode").ToString())
                myCommand15.Parameters.AddWithValue("@IName", If(IName, ""))
                myReader15 = myCommand15.ExecuteReader

                If myReader15.HasRows = True Then
                    Do While myReader15.Read()

                        If myReader.Item("unittype") = "Multiple" Then
                            If myReader15.Item("qtyunit") = myReader.Item("mainunit") Then
                                decStockJCQty = decStockJCQty + Int(myReader15.Item("qty"))
                                decStockJCQtyM = decStockJCQtyM + DecExtract(myReader15.Item("qty"), myReader.Item("decimal"))
                            ElseIf myReader15.Item("qtyunit") = myReader.Item("innerunit") Then
                                decStockJCQtyM = decStockJCQtyM + Int(myReader15.Item("qty"))
                            End If
                        Else
                            decStockJCQty = decStockJCQty + myReader15.Item("qty")
                        End If

                    Loop
                End If

                ' JOB_OUT DELIVERY CHALLAN SECTION
                sql = ""
                If MingleCompStock Then
                    ' Job-out challan lines reduce stock, dated by the challan header's DCRefDate.
                    sql = "SELECT JobOutDCSub.qty, JobOutDCSub.qtyunit FROM JobOutDCSub INNER JOIN JobOutDCMain ON JobOutDCMain.JobDCID = JobOutDCSub.JobDCID WHERE JobOutDCMain.DCRefDate <='" & Format(CurDate, "MM/dd/yyyy") & "' and JobOutDCSub.itemcode=@ItemCode and JobOutDCSub.itemname=@IName and JobOutDCSub.year='" & CurAcYear & "'"
                Else
                    sql = "SELECT JobOutDCSub.qty, JobOutDCSub.qtyunit FROM JobOutDCSub INNER JOIN JobOutDCMain ON JobOutDCMain.JobDCID = JobOutDCSub.JobDCID WHERE JobOutDCMain.DCRefDate <='" & Format(CurDate, "MM/dd/yyyy") & "' and JobOutDCSub.itemid=" & myReader.Item("itemid") & " and JobOutDCSub.CompID =" & MyCompanyID & " and JobOutDCSub.year='" & CurAcYear & "'"
                End If
                myCommand20 = New SqlCommand(sql, myConnection)
                myCommand20.Parameters.AddWithValue("@ItemCode", myReader.Item("itemcode").ToString())
                myCommand20.Parameters.AddWithValue("@IName", If(IName, ""))
                myReader20 = myCommand20.ExecuteReader

                If myReader20.HasRows = True Then
                    Do While myReader20.Read()
                        If myReader.Item("unittype") = "Multiple" Then
                            If myReader20.Item("qtyunit") = myReader.Item("mainunit") Then
                                decStockJOutQty = decStockJOutQty + Int(myReader20.Item("qty"))
                                decStockJOutQtyM = decStockJOutQtyM + DecExtract(myReader20.Item("qty"), myReader.Item("decimal"))
                            ElseIf myReader20.Item("qtyunit") = myReader.Item("innerunit") Then
                                decStockJOutQtyM = decStockJOutQtyM + Int(myReader20.Item("qty"))
                            End If
                        Else
                            decStockJOutQty = decStockJOutQty + myReader20.Item("qty")
                        End If
                    Loop
                End If

                ' RENTAL BILL SECTION
                sql = ""
                If MingleCompStock Then
                    ' Rental lines flagged IsCancelled and rental bills of type 'DC Bill' are
                    ' skipped; the remaining quantities reduce stock.
                    sql = "SELECT RentalDetail.Qty, RentalDetail.QtyUnit FROM RentalDetail INNER JOIN RentalMain ON RentalDetail.RentalBillID = RentalMain.RentalBillID WHERE RentalDetail.IsCancelled='False' and RentalMain.RentalDate <='" & Format(CurDate, "MM/dd/yyyy") & "' AND RentalMain.Year = '" & CurAcYear & "' AND RentalDetail.itemcode=@ItemCode and RentalDetail.itemname=@IName AND RentalMain.BillType <>'DC Bill'"
                Else
                    sql = "SELECT RentalDetail.Qty, RentalDetail.QtyUnit FROM RentalDetail INNER JOIN RentalMain ON RentalDetail.RentalBillID = RentalMain.RentalBillID WHERE RentalDetail.IsCancelled='False' and RentalMain.RentalDate <='" & Format(CurDate, "MM/dd/yyyy") & "'" & " AND RentalMain.CompID = " & MyCompanyID & " AND RentalMain.Year = '" & CurAcYear & "' AND RentalDetail.ItemID = " & myReader.Item("itemid") & " AND RentalMain.BillType <>'DC Bill'"
                End If
                myCommand16 = New SqlCommand(sql, myConnection)
                myCommand16.Parameters.AddWithValue("@ItemCode", myReader.Item("itemcode").ToString())
                myCommand16.Parameters.AddWithValue("@IName", If(IName, ""))
                myReader16 = myCommand16.ExecuteReader

                If myReader16.HasRows = True Then
                    Do While myReader16.Read()
                        If myReader.Item("unittype") = "Multiple" Then
                            If myReader16.Item("qtyunit") = myReader.Item("mainunit") Then
                                decStockRBQty = decStockRBQty + Int(myReader16.Item("qty"))
                                decStockRBQtyM = decStockRBQtyM + DecExtract(myReader16.Item("qty"), myReader.Item("decimal"))
                            ElseIf myReader16.Item("qtyunit") = myReader.Item("innerunit") Then
                                decStockRBQtyM = decStockRBQtyM + Int(myReader16.Item("qty"))
                            End If
                        Else
                            decStockRBQty = decStockRBQty + myReader16.Item("qty")
                        End If
                    Loop
                End If

                ' SUBBILL SECTION
                sql = ""
                If MingleCompStock Then
                    ' Sub bills of type 'DC Bill' are left out; the other sub bill lines reduce
                    ' stock, dated by SubBillRefDate.
                    sql = "SELECT SubBillDetail.Qty, SubBillDetail.QtyUnit FROM SubBillDetail INNER JOIN SubBillMain ON SubBillDetail.SubBillID = SubBillMain.SubBillID WHERE SubBillMain.SubBillRefDate <='" & Format(CurDate, "MM/dd/yyyy") & "' AND SubBillMain.Year = '" & CurAcYear & "' AND SubBillDetail.itemcode=@ItemCode and SubBillDetail.itemname=@IName AND SubBillMain.BillType <>'DC Bill'"
                Else
                    sql = "SELECT SubBillDetail.Qty, SubBillDetail.QtyUnit FROM SubBillDetail INNER JOIN SubBillMain ON SubBillDetail.SubBillID = SubBillMain.SubBillID WHERE SubBillMain.SubBillRefDate <='" & Format(CurDate, "MM/dd/yyyy") & "'" & " AND SubBillMain.CompID = " & MyCompanyID & " AND SubBillMain.Year = '" & CurAcYear & "' AND SubBillDetail.ItemID = " & myReader.Item("itemid") & " AND SubBillMain.BillType <>'DC Bill'"
                End If

                myCommand25 = New SqlCommand(sql, myConnection)
                myCommand25.Parameters.AddWithValue("@ItemCode", myReader.Item("itemcode").ToString())
                myCommand25.Parameters.AddWithValue("@IName", If(IName, ""))
                myReader25 = myCommand25.ExecuteReader

                If myReader25.HasRows = True Then
                    Do While myReader25.Read()
                        If myReader.Item("unittype") = "Multiple" Then
                            If myReader25.Item("qtyunit") = myReader.Item("mainunit") Then
                                decStockSubQty = decStockSubQty + Int(myReader25.Item("qty"))
                                decStockSubQtyM = decStockSubQtyM + DecExtract(myReader25.Item("qty"), myReader.Item("decimal"))
                            ElseIf myReader25.Item("qtyunit") = myReader.Item("innerunit") Then
                                decStockSubQtyM = decStockSubQtyM + Int(myReader25.Item("qty"))
                            End If
                        Else
                            decStockSubQty = decStockSubQty + myReader25.Item("qty")
                        End If
                    Loop
                End If

                ' Inward sources are opening stock, purchase challans, purchase bills, sales
                ' returns, production, sub-in challans, job-in challans and DailyPro output.
                ' Outward sources are purchase returns, sales challans, sales bills, kit
                ' consumption, sub-out challans, daily usage, job bills, job cards, job-out
                ' challans, rental bills and sub bills. A new source must go into this line and
                ' the next, on the same side in both.
                bQty = (decStockOpStock + decStockPurDCQty + decStockPurQty + decStockSalesRQty + decStockPrQty + decStockInQty + decStockJDBQty + decStockDailyPQty) - (decStockPurRQty + decStockSalesDCQty + decStockSalesQty + decStockKitMQty2 + decStockOutQty + decStockDailyQty + decStockJobBQty + decStockJCQty + decStockJOutQty + decStockRBQty + decStockSubQty)
                ' This is the same sum over the inner tallies, with decStockKitMQty on the outward
                ' side. Until the carry below, the result may exceed unitnos or be negative.
                bQtyM = (decStockOpStockM + decStockPurDCQtyM + decStockPurQtyM + decStockSalesRQtyM + decStockPrQtyM + decStockInQtyM + decStockJDBQtyM + decStockDailyPQtyM) - (decStockPurRQtyM + decStockSalesDCQtyM + decStockSalesQtyM + decStockKitMQty + decStockOutQtyM + decStockDailyQtyM + decStockJobBQtyM + decStockJCQtyM + decStockJOutQtyM + decStockRBQtyM + decStockSubQtyM)

                If myReader.Item("unittype") = "Multiple" Then
                    ' Whole main units are carried out of the inner balance, and Math.Truncate
                    ' rounds toward zero. With unitnos 12, main 3 and inner 27 give 3 + 2 = 5 main
                    ' units and 27 Mod 12 = 3 inner units. Main 4 and inner -5 give
                    ' Truncate(-5/12) = 0, leaving main 4 and inner -5 for the borrow step.
                    bQty = bQty + Math.Truncate(bQtyM / myReader("unitnos"))
                    ' VB Mod keeps the sign of the dividend, so a negative inner balance stays
                    ' negative here: -5 Mod 12 is -5.
                    bQtyM = bQtyM Mod myReader("unitnos")
                    ' Borrowing one main unit brings the inner count back to between 0 and
                    ' unitnos−1 when the counts are whole. A balance below nought keeps both
                    ' counts at or below nought instead: main -2 and inner 5 give -1 and -7.
                    If bQtyM < 0 And bQty > 0 Then
                        ' Continuing that example, main 4 and inner -5 become main 3 and inner 7.
                        bQty = bQty - 1
                        bQtyM = bQtyM + myReader("unitnos")
                    ElseIf bQtyM > 0 And bQty < 0 Then
                        ' The mirror case: with unitnos 12, main -3 and inner 4 become main -2 and
                        ' inner -8.
                        bQty = bQty + 1
                        bQtyM = bQtyM - myReader("unitnos")
                    End If

                    ' The balance is saved as text: main count, a point, then inner count. 4 main
                    ' and 5 inner becomes "4.5". With unitnos 12, 4 main and 11 inner becomes
                    ' "4.11", so the digits after the point are a count of inner units, not a
                    ' decimal fraction. A balance below nought takes a leading minus: -1 main and
                    ' -7 inner becomes "-1.7".
                    UpdateItem(myReader.Item("itemid"), IIf(bQty < 0 Or bQtyM < 0, "-", "") & Math.Abs(Int(bQty)) & "." & Math.Abs(Int(bQtyM)))
                Else
                    ' Single-unit items are saved as a plain number. Int rounds toward negative
                    ' infinity, so a balance of 7.5 is saved as 7 and -2.5 as -3.
                    UpdateItem(myReader.Item("itemid"), Int(bQty))
                End If


            End If

        End Using


    End Sub

End Module
