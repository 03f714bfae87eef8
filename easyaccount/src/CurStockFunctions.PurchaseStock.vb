' Totals one item's quantities over a date range. It first reads the item's itemmaster row, then
' adds up quantities from seven kinds of record: purchase DC lines, purchase bill lines other than
' DC bills, kit production lines, SubInDC lines, DailyPro rows, JobInDC lines and sales-return
' lines. The shared settings MingleCompStock, MyCompanyID and CurAcYear are read here but never
' set. They decide whether lines match by item code and name in every company or by item id in the
' current company, and which accounting year counts. For multiple-unit items each line is split
' into whole main units and inner units, which are then combined using the item's unitnos.
' Single-unit items return a whole number.
Imports System.Data.SqlClient
Imports System.Configuration

Partial Module CurStockFunctions


    ''' <summary>
    ''' Every source is added to the total and none is subtracted, so the result is the sum of all
    ''' seven sources for the item in the range and year.
    ''' </summary>
    Function PurChaseFromToStock(ByVal IID As Integer, ByVal IName As String, ByVal FromDate As Date, ByVal ToDate As Date) As Decimal
        Dim MainStock, Stock As Decimal
        PurChaseFromToStock = 0
        Dim PurQty, PurChaseReturnQty, PurAmendmentQty, PurDCOutQty, PurDCOutRetQty, PurBillKitQty, PurBillKitReturnQty As Decimal
        PurQty = 0
        PurChaseReturnQty = 0
        PurAmendmentQty = 0
        PurDCOutQty = 0
        PurDCOutRetQty = 0
        PurBillKitQty = 0
        PurBillKitReturnQty = 0

        Dim SaleQty, SalesReturnQty, SalesAmendmentQty, SaleDCQty, SaleDCReturnQty, KitIssueQty, KitReturnQty As Decimal
        SaleQty = 0
        SalesReturnQty = 0
        SalesAmendmentQty = 0
        SaleDCQty = 0
        SaleDCReturnQty = 0
        KitIssueQty = 0
        KitReturnQty = 0
        Dim ConStr As String
        ' ItemSqlDataReader and every later reader stay open while the next command runs on this
        ' same connection. SqlClient allows that only when this connection string enables Multiple
        ' Active Result Sets; otherwise the second ExecuteReader throws.
        ConStr = ConfigurationManager.AppSettings("MyConnectionString")
        Using myConnection As New SqlConnection(ConStr)
            myConnection.Open()
            Dim ItemSqlCommand As SqlCommand
            Dim ItemSqlDataReader As SqlDataReader
            ' IID and MyCompanyID are written into the SQL text, and only the name is a parameter.
            ' Both id and name must match, so a correct id with a different name finds no row.
            Dim MySql As String = "SELECT * FROM itemmaster WHERE itemid=" & IID & " " & _
                           "and itemname=@IName and CompID =" & MyCompanyID
            ItemSqlCommand = New SqlCommand(MySql, myConnection)
            ' A Nothing name is sent as an empty string rather than Nothing, and every later
            ' command does the same for IName and CurAcYear.
            ItemSqlCommand.Parameters.AddWithValue("@IName", If(IName, ""))
            ItemSqlDataReader = ItemSqlCommand.ExecuteReader()
            ' When no row matches, the computation is skipped entirely, Using closes the
            ' connection and the function returns the 0 set at its start.
            If ItemSqlDataReader.HasRows Then
                ' Only the first matching row is read. Its itemid, itemcode, unittype, mainunit,
                ' innerunit, decimal and unitnos columns feed every query and conversion below, so
                ' this reader must stay open until the end.
                ItemSqlDataReader.Read()

                Dim PurKitConsumedCommand As SqlCommand
                Dim PurKitConsumedReader As SqlDataReader
                Dim purbillkititem As String = ""
                ' With MingleCompStock on, the item is matched by code and name in every company,
                ' with no CompID filter. Otherwise the item is matched by itemid in the current
                ' company only. Either way each line comes back as its own row, as main.inner
                ' values do not add as numbers.
                If MingleCompStock Then
                    ' Dates are written as MM/dd/yyyy literals, which drops any time of day, and
                    ' both bounds are inclusive. Every query below uses the same pattern.
                    purbillkititem = "SELECT purdcsub.qty, purdcsub.qtyunit, purdcsub.free " & _
                        "FROM purdcsub " & _
                        "INNER JOIN PurDCMain ON PurDCMain.PurDCID = PurDCSub.PurDCID " & _
                        "WHERE PurDCMain.DCRefDate >='" & Format(FromDate, "MM/dd/yyyy") & "' and PurDCMain.DCRefDate <='" & Format(ToDate, "MM/dd/yyyy") & "' and purdcsub.itemcode=@ItemCode and purdcsub.itemname=@IName and purdcsub.year=@Year "
                Else
                    ' This itemid comes from the itemmaster row, so this branch ignores item code
                    ' and name and filters on company instead.
                    purbillkititem = "SELECT purdcsub.qty, purdcsub.qtyunit, purdcsub.free " & _
                        "FROM purdcsub " & _
                        "INNER JOIN PurDCMain ON PurDCMain.PurDCID = PurDCSub.PurDCID " & _
                        "WHERE PurDCMain.DCRefDate >='" & Format(FromDate, "MM/dd/yyyy") & "' and PurDCMain.DCRefDate <='" & Format(ToDate, "MM/dd/yyyy") & "' and purdcsub.itemid=" & ItemSqlDataReader("itemid") & " and purdcsub.CompID =" & MyCompanyID & " and purdcsub.year=@Year"
                End If
                ' Both branches get the same three parameters, although the per-company text uses
                ' only @Year.
                PurKitConsumedCommand = New SqlCommand(purbillkititem, myConnection)
                PurKitConsumedCommand.Parameters.AddWithValue("@ItemCode", ItemSqlDataReader("itemcode").ToString())
                PurKitConsumedCommand.Parameters.AddWithValue("@IName", If(IName, ""))
                ' Rows must also carry the CurAcYear tag, on top of the date test. A range that
                ' spans years therefore counts only rows of the current accounting year.
                PurKitConsumedCommand.Parameters.AddWithValue("@Year", If(CurAcYear, ""))
                PurKitConsumedReader = PurKitConsumedCommand.ExecuteReader()
                If PurKitConsumedReader.HasRows Then
                    While PurKitConsumedReader.Read()
                        ' For multiple-unit items a line counts only if its unit is the item's
                        ' main or inner unit. Lines in any other unit add nothing.
                        If ItemSqlDataReader("unittype") = "Multiple" Then
                            If PurKitConsumedReader("qtyunit") = ItemSqlDataReader("mainunit") Then
                                ' A main-unit line adds the whole part of qty and free to the main
                                ' sum; for example, qty 5.03 adds 5. It also passes qty and free,
                                ' with the item's decimal setting, to DecExtract and adds the
                                ' results to the inner sum.
                                PurBillKitQty = PurBillKitQty + Int(PurKitConsumedReader("qty")) + Int(PurKitConsumedReader("free"))
                                PurQty = PurQty + DecExtract(PurKitConsumedReader("qty"), ItemSqlDataReader("decimal"))
                                PurQty = PurQty + DecExtract(PurKitConsumedReader("free"), ItemSqlDataReader("decimal"))
                            ElseIf PurKitConsumedReader("qtyunit") = ItemSqlDataReader("innerunit") Then
                                ' An inner-unit line adds only the whole part of qty and free to
                                ' the inner sum, and any fraction is dropped.
                                PurQty = PurQty + Int(PurKitConsumedReader("qty")) + Int(PurKitConsumedReader("free"))
                            End If
                        Else
                            ' Single-unit lines add qty and free unrounded, so fractions are kept
                            ' until the final Int.
                            PurBillKitQty = PurBillKitQty + PurKitConsumedReader("qty") + PurKitConsumedReader("free")
                        End If
                    End While

                End If
                
                Dim PurKitProducedCommand As SqlCommand
                Dim PurKitProducedReader As SqlDataReader
                Dim kitpro As String = ""
                If MingleCompStock Then
                    ' Bills of type DC Bill are left out. Here the year is tested on PurBillMain,
                    ' whereas the DC query tests purdcsub.year.
                    kitpro = "SELECT PurBillDetail.Qty, PurBillDetail.QtyUnit, PurBillDetail.Free " & _
                         "FROM PurBillDetail " & _
                         "INNER JOIN PurBillMain ON PurBillDetail.PurBillID = PurBillMain.PurBillID " & _
                         "WHERE PurBillMain.PurchaseDate >='" & Format(FromDate, "MM/dd/yyyy") & "' and PurBillMain.PurchaseDate <='" & Format(ToDate, "MM/dd/yyyy") & "' " & _
                         "AND PurBillMain.Year = @Year " & _
                         "AND PurBillDetail.itemcode=@ItemCode and PurBillDetail.itemname=@IName " & _
                         "AND PurBillMain.BillType <>'DC Bill' "
                Else
                    kitpro = "SELECT PurBillDetail.Qty, PurBillDetail.QtyUnit, PurBillDetail.Free " & _
                         "FROM PurBillDetail " & _
                         "INNER JOIN PurBillMain ON PurBillDetail.PurBillID = PurBillMain.PurBillID " & _
                         "WHERE PurBillMain.PurchaseDate >='" & Format(FromDate, "MM/dd/yyyy") & "' and PurBillMain.PurchaseDate <='" & Format(ToDate, "MM/dd/yyyy") & "' " & _
                         "AND PurBillMain.CompID = " & MyCompanyID & " AND PurBillMain.Year = @Year AND PurBillDetail.ItemID = " & ItemSqlDataReader("itemid") & _
                         " AND PurBillMain.BillType <>'DC Bill'"
                End If
                PurKitProducedCommand = New SqlCommand(kitpro, myConnection)
                PurKitProducedCommand.Parameters.AddWithValue("@ItemCode", ItemSqlDataReader("itemcode").ToString())
                PurKitProducedCommand.Parameters.AddWithValue("@IName", If(IName, ""))
                PurKitProducedCommand.Parameters.AddWithValue("@Year", If(CurAcYear, ""))
                PurKitProducedReader = PurKitProducedCommand.ExecuteReader()
                If PurKitProducedReader.HasRows Then
                    While PurKitProducedReader.Read()
                        If ItemSqlDataReader("unittype") = "Multiple" Then
                            If PurKitProducedReader("qtyunit") = ItemSqlDataReader("mainunit") Then
                                ' Same split as the DC lines: whole main units go to
                                ' PurAmendmentQty, while DecExtract results and inner-unit lines
                                ' go to PurChaseReturnQty.
                                PurAmendmentQty = PurAmendmentQty + Int(PurKitProducedReader("qty")) + Int(PurKitProducedReader("free"))
                                PurChaseReturnQty = PurChaseReturnQty + DecExtract(PurKitProducedReader("qty"), ItemSqlDataReader("decimal"))
                                PurChaseReturnQty = PurChaseReturnQty + DecExtract(PurKitProducedReader("free"), ItemSqlDataReader("decimal"))
                            ElseIf PurKitProducedReader("qtyunit") = ItemSqlDataReader("innerunit") Then
                                PurChaseReturnQty = PurChaseReturnQty + Int(PurKitProducedReader("qty")) + Int(PurKitProducedReader("free"))
                            End If
                        Else
                            PurAmendmentQty = PurAmendmentQty + PurKitProducedReader("qty") + PurKitProducedReader("free")
                        End If

                    End While
                End If
                
                Dim purkitissuecomm As SqlCommand
                Dim purkitissuereader As SqlDataReader
                Dim kititem As String = ""
                If MingleCompStock Then
                    ' Kit production rows carry only proqty and prounit, so no free quantity is
                    ' added from this source.
                    kititem = "SELECT proqty, prounit " & _
                        "FROM kitprosub " & _
                        "INNER JOIN kitpromain ON kitpromain.proid=kitprosub.proid " & _
                        "WHERE kitpromain.date >='" & Format(FromDate, "MM/dd/yyyy") & "' and kitpromain.date <='" & Format(ToDate, "MM/dd/yyyy") & "' " & _
                        "AND kitpromain.Year = @Year " & _
                        "AND kitprosub.itemcode=@ItemCode and KitProSub.itemname=@IName "
                Else
                    kititem = "SELECT proqty, prounit " & _
                        "FROM kitprosub " & _
                        "INNER JOIN kitpromain ON kitpromain.proid=kitprosub.proid " & _
                        "WHERE kitpromain.date >='" & Format(FromDate, "MM/dd/yyyy") & "' and kitpromain.date <='" & Format(ToDate, "MM/dd/yyyy") & "' " & _
                        "AND kitpromain.CompID = " & MyCompanyID & " AND kitpromain.Year = @Year AND kitprosub.itemID = " & ItemSqlDataReader("itemid")
                End If
                purkitissuecomm = New SqlCommand(kititem, myConnection)
                purkitissuecomm.Parameters.AddWithValue("@ItemCode", ItemSqlDataReader("itemcode").ToString())
                purkitissuecomm.Parameters.AddWithValue("@IName", If(IName, ""))
                purkitissuecomm.Parameters.AddWithValue("@Year", If(CurAcYear, ""))
                purkitissuereader = purkitissuecomm.ExecuteReader()
                If purkitissuereader.HasRows Then
                    While purkitissuereader.Read()
                        ' The split uses prounit where the other sources use qtyunit.
                        If ItemSqlDataReader("unittype") = "Multiple" Then
                            If purkitissuereader("prounit") = ItemSqlDataReader("mainunit") Then
                                ' Whole main units go to PurDCOutQty; DecExtract results and
                                ' inner-unit rows go to PurBillKitReturnQty.
                                PurDCOutQty = PurDCOutQty + Int(purkitissuereader("proqty"))
                                PurBillKitReturnQty = PurBillKitReturnQty + DecExtract(purkitissuereader("proqty"), ItemSqlDataReader("decimal"))
                            ElseIf purkitissuereader("prounit") = ItemSqlDataReader("innerunit") Then
                                PurBillKitReturnQty = PurBillKitReturnQty + Int(purkitissuereader("proqty"))
                            End If
                        Else
                            PurDCOutQty = PurDCOutQty + purkitissuereader("proqty")
                        End If
                    End While

                End If

                Dim SubInDCSubCommand As SqlCommand
                Dim SubInDCSubReader As SqlDataReader
                Dim SubInDCItem As String = ""
                If MingleCompStock Then
                    ' Built like the purchase DC query, but SubInDCSub has no free column, so only
                    ' qty counts.
                    SubInDCItem = "SELECT SubInDCSub.qty, SubInDCSub.qtyunit " & _
                                "FROM SubInDCSub " & _
                                "INNER JOIN SubInDCMain ON SubInDCMain.SubDCID = SubInDCSub.SubDCID " & _
                                "WHERE SubInDCMain.DCRefDate >='" & Format(FromDate, "MM/dd/yyyy") & "' and SubInDCMain.DCRefDate <='" & Format(ToDate, "MM/dd/yyyy") & "' and SubInDCSub.itemcode=@ItemCode and SubInDCSub.itemname=@IName and SubInDCSub.year=@Year "

                Else
                    SubInDCItem = "SELECT SubInDCSub.qty, SubInDCSub.qtyunit " & _
                        "FROM SubInDCSub " & _
                        "INNER JOIN SubInDCMain ON SubInDCMain.SubDCID = SubInDCSub.SubDCID " & _
                        "WHERE SubInDCMain.DCRefDate >='" & Format(FromDate, "MM/dd/yyyy") & "' and SubInDCMain.DCRefDate <='" & Format(ToDate, "MM/dd/yyyy") & "' and SubInDCSub.itemid=" & ItemSqlDataReader("itemid") & " and SubInDCSub.CompID =" & MyCompanyID & " and SubInDCSub.year=@Year"
                End If
                SubInDCSubCommand = New SqlCommand(SubInDCItem, myConnection)
                SubInDCSubCommand.Parameters.AddWithValue("@ItemCode", ItemSqlDataReader("itemcode").ToString())
                SubInDCSubCommand.Parameters.AddWithValue("@IName", If(IName, ""))
                SubInDCSubCommand.Parameters.AddWithValue("@Year", If(CurAcYear, ""))
                SubInDCSubReader = SubInDCSubCommand.ExecuteReader()
                If SubInDCSubReader.HasRows Then
                    While SubInDCSubReader.Read()
                        If ItemSqlDataReader("unittype") = "Multiple" Then
                            If SubInDCSubReader("qtyunit") = ItemSqlDataReader("mainunit") Then
                                ' Whole main units go to PurDCOutRetQty; DecExtract results and
                                ' inner-unit lines go to SaleQty.
                                PurDCOutRetQty = PurDCOutRetQty + Int(SubInDCSubReader("qty"))
                                SaleQty = SaleQty + DecExtract(SubInDCSubReader("qty"), ItemSqlDataReader("decimal"))
                            ElseIf SubInDCSubReader("qtyunit") = ItemSqlDataReader("innerunit") Then
                                SaleQty = SaleQty + Int(SubInDCSubReader("qty"))
                            End If
                        Else
                            PurDCOutRetQty = PurDCOutRetQty + SubInDCSubReader("qty")
                        End If
                    End While

                End If

               
                Dim SalesAmmendmentCommand As SqlCommand
                Dim SalesAmmendmentReader As SqlDataReader
                Dim salesAmmendmentitem As String = ""
                If MingleCompStock Then
                    ' DailyPro is read on its own, with no header table, so the date, year and
                    ' company tests all sit on its own columns.
                    salesAmmendmentitem = "SELECT proqty, prounit " & _
                      "FROM DailyPro " & _
                      "WHERE Date >='" & Format(FromDate, "MM/dd/yyyy") & "' and Date <='" & Format(ToDate, "MM/dd/yyyy") & "' and itemcode=@ItemCode and itemname=@IName and year=@Year "
                Else
                    salesAmmendmentitem = "SELECT proqty, prounit " & _
                    "FROM DailyPro " & _
                    "WHERE Date >='" & Format(FromDate, "MM/dd/yyyy") & "' and Date <='" & Format(ToDate, "MM/dd/yyyy") & "' and itemid=" & ItemSqlDataReader("itemid") & " and CompID =" & MyCompanyID & " and year=@Year"
                End If
                SalesAmmendmentCommand = New SqlCommand(salesAmmendmentitem, myConnection)
                SalesAmmendmentCommand.Parameters.AddWithValue("@ItemCode", ItemSqlDataReader("itemcode").ToString())
                SalesAmmendmentCommand.Parameters.AddWithValue("@IName", If(IName, ""))
                SalesAmmendmentCommand.Parameters.AddWithValue("@Year", If(CurAcYear, ""))
                SalesAmmendmentReader = SalesAmmendmentCommand.ExecuteReader()
                If SalesAmmendmentReader.HasRows Then
                    While SalesAmmendmentReader.Read()
                        If ItemSqlDataReader("unittype") = "Multiple" Then
                            If SalesAmmendmentReader("prounit") = ItemSqlDataReader("mainunit") Then
                                ' Whole main units go to SalesAmendmentQty; DecExtract results and
                                ' inner-unit rows go to SaleDCReturnQty.
                                SalesAmendmentQty = SalesAmendmentQty + Int(SalesAmmendmentReader("proqty"))
                                SaleDCReturnQty = SaleDCReturnQty + DecExtract(SalesAmmendmentReader("proqty"), ItemSqlDataReader("decimal"))
                            ElseIf SalesAmmendmentReader("prounit") = ItemSqlDataReader("innerunit") Then
                                SaleDCReturnQty = SaleDCReturnQty + Int(SalesAmmendmentReader("proqty"))
                            End If
                        Else
                            SalesAmendmentQty = SalesAmendmentQty + SalesAmmendmentReader("proqty")
                        End If
                    End While

                End If

                Dim JobInDCCommand As SqlCommand
                Dim JobInDCReader As SqlDataReader
                Dim JobInDCitem As String = ""
                If MingleCompStock Then
                    ' JobInDC lines carry no free column, and the year is tested on JobInDCSub.
                    JobInDCitem = "SELECT JobInDCSub.qty, JobInDCSub.qtyunit " & _
                                "FROM JobInDCSub " & _
                                "INNER JOIN JobInDCMain ON JobInDCMain.JobInDCID = JobInDCSub.JobInDCID " & _
                                "WHERE JobInDCMain.DCRefDate >='" & Format(FromDate, "MM/dd/yyyy") & "' and JobInDCMain.DCRefDate <='" & Format(ToDate, "MM/dd/yyyy") & "' and JobInDCSub.itemcode=@ItemCode and JobInDCSub.itemname=@IName and JobInDCSub.year=@Year "
                Else
                    JobInDCitem = "SELECT JobInDCSub.qty, JobInDCSub.qtyunit " & _
                                "FROM JobInDCSub " & _
                                "INNER JOIN JobInDCMain ON JobInDCMain.JobInDCID = JobInDCSub.JobInDCID " & _
                                "WHERE JobInDCMain.DCRefDate >='" & Format(FromDate, "MM/dd/yyyy") & "' and JobInDCMain.DCRefDate <='" & Format(ToDate, "MM/dd/yyyy") & "' and JobInDCSub.itemid=" & ItemSqlDataReader("itemid") & " and JobInDCSub.CompID =" & MyCompanyID & " and JobInDCSub.year=@Year"
                End If
                JobInDCCommand = New SqlCommand(JobInDCitem, myConnection)
                JobInDCCommand.Parameters.AddWithValue("@ItemCode", ItemSqlDataReader("itemcode").ToString())
                JobInDCCommand.Parameters.AddWithValue("@IName", If(IName, ""))
                JobInDCCommand.Parameters.AddWithValue("@Year", If(CurAcYear, ""))
                JobInDCReader = JobInDCCommand.ExecuteReader()
                If JobInDCReader.HasRows Then
                    While JobInDCReader.Read()
                        If ItemSqlDataReader("unittype") = "Multiple" Then
                            If JobInDCReader("qtyunit") = ItemSqlDataReader("mainunit") Then
                                ' Whole main units go to SaleDCQty; DecExtract results and
                                ' inner-unit lines go to KitIssueQty.
                                SaleDCQty = SaleDCQty + Int(JobInDCReader("qty"))
                                KitIssueQty = KitIssueQty + DecExtract(JobInDCReader("qty"), ItemSqlDataReader("decimal"))
                            ElseIf JobInDCReader("qtyunit") = ItemSqlDataReader("innerunit") Then
                                KitIssueQty = KitIssueQty + Int(JobInDCReader("qty"))
                            End If
                        Else
                            SaleDCQty = SaleDCQty + JobInDCReader("qty")
                        End If
                    End While
                End If

                Dim salesreturncmd As SqlCommand
                Dim salesreturnreader As SqlDataReader
                Dim salesreturnitem As String = ""
                If MingleCompStock Then
                    ' Only returns whose header ReturnType is 'Sales Return' count. The year, and
                    ' in the per-company branch CompID, are tested on the detail rows rather than
                    ' the header.
                    salesreturnitem = "SELECT SalesReturnDetail.Qty, SalesReturnDetail.QtyUnit, SalesReturnDetail.Free " & _
                    "FROM SalesReturnDetail " & _
                    "INNER JOIN SalesReturnMain ON SalesReturnDetail.SalesReturnID = SalesReturnMain.SalesReturnID " & _
                    "WHERE SalesReturnMain.ReturnDate >='" & Format(FromDate, "MM/dd/yyyy") & "' and SalesReturnMain.ReturnDate <='" & Format(ToDate, "MM/dd/yyyy") & "' " & _
                    "and SalesReturnMain.ReturnType = 'Sales Return' AND SalesReturnDetail.Year = @Year AND SalesReturnDetail.itemcode=@ItemCode and SalesReturnDetail.itemname=@IName "
                Else
                    salesreturnitem = "SELECT SalesReturnDetail.Qty, SalesReturnDetail.QtyUnit, SalesReturnDetail.Free " & _
                     "FROM SalesReturnDetail " & _
                     "INNER JOIN SalesReturnMain ON SalesReturnDetail.SalesReturnID = SalesReturnMain.SalesReturnID " & _
                     "WHERE SalesReturnMain.ReturnDate >='" & Format(FromDate, "MM/dd/yyyy") & "' and SalesReturnMain.ReturnDate <='" & Format(ToDate, "MM/dd/yyyy") & "' " & _
                     "and SalesReturnMain.ReturnType = 'Sales Return' AND SalesReturnDetail.CompID = " & MyCompanyID & " AND SalesReturnDetail.Year = @Year AND SalesReturnDetail.ItemID =" & ItemSqlDataReader("itemid")
                End If
                salesreturncmd = New SqlCommand(salesreturnitem, myConnection)
                salesreturncmd.Parameters.AddWithValue("@ItemCode", ItemSqlDataReader("itemcode").ToString())
                salesreturncmd.Parameters.AddWithValue("@IName", If(IName, ""))
                salesreturncmd.Parameters.AddWithValue("@Year", If(CurAcYear, ""))
                salesreturnreader = salesreturncmd.ExecuteReader()
                If salesreturnreader.HasRows Then
                    While salesreturnreader.Read()
                        If ItemSqlDataReader("unittype") = "Multiple" Then
                            If salesreturnreader("qtyunit") = ItemSqlDataReader("mainunit") Then
                                ' Whole main units of qty and free go to SalesReturnQty;
                                ' DecExtract results and inner-unit lines go to KitReturnQty.
                                SalesReturnQty = SalesReturnQty + Int(salesreturnreader("qty")) + Int(salesreturnreader("free"))
                                KitReturnQty = KitReturnQty + DecExtract(salesreturnreader("qty"), ItemSqlDataReader("decimal"))
                                KitReturnQty = KitReturnQty + DecExtract(salesreturnreader("free"), ItemSqlDataReader("decimal"))
                            ElseIf salesreturnreader("qtyunit") = ItemSqlDataReader("innerunit") Then
                                KitReturnQty = KitReturnQty + Int(salesreturnreader("qty")) + Int(salesreturnreader("free"))
                            End If
                        Else
                            SalesReturnQty = SalesReturnQty + salesreturnreader("qty") + salesreturnreader("free")
                        End If
                    End While
                End If

                ' All seven main-unit sums are added into MainStock and all seven inner-unit sums
                ' into Stock.
                MainStock = PurBillKitQty + PurAmendmentQty + PurDCOutQty + PurDCOutRetQty + SalesAmendmentQty + SaleDCQty + SalesReturnQty
                Stock = PurQty + PurChaseReturnQty + PurBillKitReturnQty + SaleQty + SaleDCReturnQty + KitIssueQty + KitReturnQty

                ' For multiple-unit items unitnos must be non-zero, because both the division and
                ' the Mod below use it.
                If ItemSqlDataReader("unittype") = "Multiple" Then
                    ' Inner units are carried into main units using unitnos as the number of inner
                    ' units per main unit. For example, MainStock 5 and Stock 25 with unitnos 12
                    ' become 5 + Int(25/12) = 7 and 25 Mod 12 = 1, which with decimal 2 is
                    ' returned as 7.01.
                    MainStock = MainStock + Int(Stock / ItemSqlDataReader("unitnos"))
                    Stock = (Stock Mod ItemSqlDataReader("unitnos"))
                    'In Case We get -ve stock.
                    If Stock < 0 Then
                        MainStock = MainStock - 1
                        Stock = Stock + ItemSqlDataReader("unitnos")
                    End If
                    ' The result is MainStock with Stock in its decimal digits, rounded to the item's "decimal" places
                    ' by FormatNumber. The string FormatNumber returns is converted back to
                    ' Decimal on assignment.
                    PurChaseFromToStock = FormatNumber(MainStock + Stock / 10 ^ ItemSqlDataReader("decimal"), ItemSqlDataReader("decimal"))
                Else
                    ' Single-unit totals are floored by Int and returned with no decimals; for
                    ' example, 7.6 becomes 7.
                    PurChaseFromToStock = FormatNumber(Int(MainStock), 0)
                End If
                
            End If
        End Using
    End Function

End Module
