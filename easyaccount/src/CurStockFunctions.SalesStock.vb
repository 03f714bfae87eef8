' Computes, for one item, the total quantity recorded between two dates in the current account
' year across eleven document tables: sales challans, sales bills, kit assemblies, sub-out
' challans, daily usage, job bills, job cards, job-out challans, rentals, sub bills and purchase
' returns. SalesFromToStock first reads the item's master row. It then runs one query per table,
' matching either by item code and name across companies or by item id within this company, as
' MingleCompStock selects. For items of unit type Multiple, each row is split into whole main
' units and an inner-unit tally. The tallies are carried into whole units at the end, and the
' remainder is shown after the decimal point. Other unit types are summed as plain quantities and
' floored to a whole number.
Imports System.Data.SqlClient
Imports System.Configuration.ConfigurationManager
Partial Module CurStockFunctions

    ''' <summary>
    ''' Returns 0 when no itemmaster row matches IID, IName and the current company, because result
    ''' is only assigned inside the HasRows branch. In combined mode the later queries use the code
    ''' and name read from that row, not IName itself. For Multiple items the returned value packs
    ''' whole main units before the point and leftover inner units after it, using the item's
    ''' decimal digit count.
    ''' </summary>
    Public Function SalesFromToStock(ByVal IID As Integer, ByVal IName As String, ByVal FromDate As Date, ByVal ToDate As Date) As Decimal
        Dim ACon As String
        ' The connection string is read from the MyConnectionString app setting on every call.
        ACon = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Dim result As Decimal = 0.0
        ' CArryIn gathers whole main units (or plain quantities) from all sections and CarryOut
        ' the inner units; they are combined and normalised only after all eleven sections have
        ' run.
        Dim CArryIn, CarryOut As Decimal
        ' Per-section totals: floored main units for Multiple items, or the item's unrounded
        ' quantity for other unit types.
        Dim SalDCFig, SalFig, KitAssFig, SubOutFig, DailyFig, JobBillFig, JobCardFig, JobOutFig, RentalFig, SubBillFig, PurRetFig As Decimal
        ' Per-section inner-unit tallies, used only for Multiple items; they can exceed the pack
        ' size until the final carry.
        Dim SalDCQtyOut, SalQtyOut, KitAssUnits, SubOutQtyOut, DailyUsageQtyOut, JobBillQtyOut, JobCardQtyOut, JobOutQtyOut, RentalQtyOut, SubBillQtyOut, PurRetQtyOut As Decimal

        SalDCQtyOut = 0
        SalQtyOut = 0
        KitAssUnits = 0
        SubOutQtyOut = 0
        DailyUsageQtyOut = 0
        JobBillQtyOut = 0
        JobCardQtyOut = 0
        JobOutQtyOut = 0
        RentalQtyOut = 0
        SubBillQtyOut = 0
        PurRetQtyOut = 0

        SalDCFig = 0
        SalFig = 0
        KitAssFig = 0
        SubOutFig = 0
        DailyFig = 0
        JobBillFig = 0
        JobCardFig = 0
        JobOutFig = 0
        RentalFig = 0
        SubBillFig = 0
        PurRetFig = 0
        CArryIn = 0
        CarryOut = 0

        ' One connection serves all twelve commands. rd stays open while every later reader runs,
        ' and no section reader is closed before the next command executes, so the connection must
        ' allow multiple active result sets. Disposing the connection at End Using closes them
        ' all.
        Using con As New SqlConnection(ACon)
            con.Open()
            Dim SQL, mySalDCQtyUnit, mySalQtyUnit As String
            Dim cmd, SalDCcmd, Salcmd As SqlCommand
            Dim rd, SalDCrd, salrd As SqlDataReader

            ' Item id and company id are joined into the text as numbers while the name goes
            ' through a parameter; a null IName is sent as an empty string rather than a null.
            SQL = "SELECT * FROM itemmaster WHERE itemid=" & IID & " and itemname=@IName and CompID =" & MyCompanyID
            cmd = New SqlCommand(SQL, con)
            cmd.Parameters.AddWithValue("@IName", If(IName, ""))

            rd = cmd.ExecuteReader

            ' With no matching item row every section is skipped and the function returns the
            ' initial 0.
            If rd.HasRows = True Then
                ' Only the first matching row is read; every later query and conversion takes its
                ' item code, name, id, unit names, pack size (unitnos) and decimal count from this
                ' row.
                rd.Read()

                ' Adds the same five parameters to each section's command. It reads rd at each
                ' call, so rd must stay on the item row until the last section is built.
                ' Parameters a text doesn't mention, such as code and name in per-company mode,
                ' stay unused.
                Dim AddStockParams As Action(Of SqlCommand) = Sub(StockCmd As SqlCommand)
                                                                  ' Dates are sent as month/day/year text, not date
                                                                  ' values, so the server converts them when
                                                                  ' comparing; both bounds are inclusive in every
                                                                  ' query.
                                                                  StockCmd.Parameters.AddWithValue("@FromDate", Format(FromDate, "MM/dd/yyyy"))
                                                                  StockCmd.Parameters.AddWithValue("@ToDate", Format(ToDate, "MM/dd/yyyy"))
                                                                  ' If CurAcYear is Nothing, an empty string is sent
                                                                  ' as the year instead of a null value.
                                                                  StockCmd.Parameters.AddWithValue("@Year", If(CurAcYear, ""))
                                                                  StockCmd.Parameters.AddWithValue("@ItemCode", rd.Item("itemcode").ToString)
                                                                  StockCmd.Parameters.AddWithValue("@ItemName", rd.Item("itemname").ToString)
                                                              End Sub

                '_________________________START SALES DC___________________________________
                'GET SALES DC STOCK FIGURE

                mySalDCQtyUnit = ""

                ' In combined mode, rows are matched by item code and name across all companies.
                ' Otherwise, rows are matched by this company's item id. Either way each document
                ' line is its own row, as main.inner values do not add as numbers.
                If MingleCompStock Then
                    mySalDCQtyUnit = "SELECT salesdcsub.qty, salesdcsub.qtyunit, salesdcsub.free FROM salesdcsub INNER JOIN SalesDCMain ON SalesDCMain.SalesDCID = SalesDCSub.SalesDCID WHERE SalesDCMain.DCRefDate >=@FromDate and SalesDCMain.DCRefDate <=@ToDate and Salesdcsub.itemcode=@ItemCode and Salesdcsub.itemname=@ItemName and Salesdcsub.year=@Year"
                Else
                    ' The item id comes from the row just read, which equals IID because of the
                    ' item query's filter.
                    mySalDCQtyUnit = "SELECT salesdcsub.qty, salesdcsub.qtyunit, salesdcsub.free FROM salesdcsub INNER JOIN SalesDCMain ON SalesDCMain.SalesDCID = SalesDCSub.SalesDCID WHERE SalesDCMain.DCRefDate >=@FromDate and SalesDCMain.DCRefDate <=@ToDate and Salesdcsub.itemid=" & rd.Item("itemid") & " and Salesdcsub.CompID =" & MyCompanyID & " and Salesdcsub.year=@Year"
                End If

                ' Each section creates a new command on the same open connection and receives the
                ' shared parameters through AddStockParams before executing.
                SalDCcmd = New SqlCommand(mySalDCQtyUnit, con)
                AddStockParams(SalDCcmd)
                SalDCrd = SalDCcmd.ExecuteReader

                If SalDCrd.HasRows = True Then
                    While SalDCrd.Read
                        ' For Multiple items a row counts only when its unit equals the item's
                        ' main or inner unit; a row in any other unit adds nothing.
                        If rd.Item("unittype") = "Multiple" Then
                            If SalDCrd.Item("qtyunit") = rd.Item("mainunit") Then
                                ' Int floors rather than truncates, so a main quantity of -2.5
                                ' would add -3 whole units, not -2.
                                SalDCFig = SalDCFig + Int(SalDCrd.Item("qty")) + Int(SalDCrd.Item("free"))
                                ' The part after the point goes through DecExtract with the item's
                                ' decimal count, landing in the same inner-unit tally as the
                                ' inner-unit rows below; free is tallied the same way as qty.
                                SalDCQtyOut += DecExtract(SalDCrd.Item("qty"), rd.Item("decimal"))
                                SalDCQtyOut += DecExtract(SalDCrd.Item("free"), rd.Item("decimal"))
                            ElseIf SalDCrd.Item("qtyunit") = rd.Item("innerunit") Then
                                ' Inner-unit rows add only their whole part to the inner tally;
                                ' any fraction of an inner unit is dropped by Int.
                                SalDCQtyOut = SalDCQtyOut + Int(SalDCrd.Item("qty")) + Int(SalDCrd.Item("free"))
                            End If
                        Else
                            ' Non-Multiple items add qty and free unrounded; any fraction survives
                            ' until the final Int.
                            SalDCFig = SalDCFig + SalDCrd.Item("qty") + SalDCrd.Item("free")
                        End If
                    End While

                End If

                '_________________________END SALES DC___________________________________

                '_________________________START SALES BILL___________________________________

                'GET SALES STOCK FIGURE  
                mySalQtyUnit = ""

                If MingleCompStock Then
                    ' Cancelled detail lines and bills of type 'DC Bill' are left out of this
                    ' section, and the year is checked on SalesBillMain rather than on the detail
                    ' rows.
                    mySalQtyUnit = "SELECT SalesBillDetail.Qty, SalesBillDetail.QtyUnit, SalesBillDetail.Free FROM SalesBillDetail INNER JOIN SalesBillMain ON SalesBillDetail.SalesBillID = SalesBillMain.SalesBillID WHERE SalesBillDetail.IsCancelled='False' and SalesBillMain.SalesDate >=@FromDate and SalesBillMain.SalesDate <=@ToDate AND SalesBillMain.Year = @Year AND SalesBillDetail.itemcode=@ItemCode and SalesBillDetail.itemname=@ItemName AND SalesBillMain.BillType <>'DC Bill'"
                Else
                    ' Per-company filtering here is on SalesBillMain.CompID, taken from
                    ' GeneralSetting.MyCompanyID.
                    mySalQtyUnit = "SELECT SalesBillDetail.Qty, SalesBillDetail.QtyUnit, SalesBillDetail.Free FROM SalesBillDetail INNER JOIN SalesBillMain ON SalesBillDetail.SalesBillID = SalesBillMain.SalesBillID WHERE SalesBillDetail.IsCancelled='False' and SalesBillMain.SalesDate >=@FromDate and SalesBillMain.SalesDate <=@ToDate AND SalesBillMain.CompID = " & GeneralSetting.MyCompanyID & " AND SalesBillMain.Year = @Year AND SalesBillDetail.ItemID = " & rd.Item("itemid") & " AND SalesBillMain.BillType <>'DC Bill'"
                End If

                Salcmd = New SqlCommand(mySalQtyUnit, con)
                AddStockParams(Salcmd)
                salrd = Salcmd.ExecuteReader

                If salrd.HasRows = True Then
                    While salrd.Read
                        If rd.Item("unittype") = "Multiple" Then
                            If salrd.Item("qtyunit") = rd.Item("mainunit") Then
                                SalFig = SalFig + Int(salrd.Item("qty")) + Int(salrd.Item("free"))
                                SalQtyOut += DecExtract(salrd.Item("qty"), rd.Item("decimal"))
                                SalQtyOut += DecExtract(salrd.Item("free"), rd.Item("decimal"))
                            ElseIf salrd.Item("qtyunit") = rd.Item("innerunit") Then
                                SalQtyOut = SalQtyOut + Int(salrd.Item("qty")) + Int(salrd.Item("free"))
                            End If
                        Else
                            SalFig = SalFig + salrd.Item("qty") + salrd.Item("free")
                        End If
                    End While

                End If

                '_________________________END SALES BILL___________________________________

                'GET KIT ASSEMBLY STOCK FIGURE
                Dim myKitAss1 As String

                myKitAss1 = ""

                If MingleCompStock Then
                    ' Each row pairs the item's KitMaster quantity and unit with a produced
                    ' quantity (ProQty) from kit production lines, and the two are multiplied
                    ' below. Combined mode sums ProQty per distinct kit quantity and unit;
                    ' per-company mode returns one row per production line.
                    myKitAss1 = "SELECT KitMaster.Qty as qty, KitMaster.QtyUnit, sum(KitProsub.ProQty) as proqty, KitProsub.ProUnit FROM KitProsub INNER JOIN KitMaster ON KitProsub.itemID = KitMaster.KitID INNER JOIN kitpromain ON kitpromain.proid=kitprosub.proid WHERE kitpromain.date >=@FromDate and kitpromain.date <=@ToDate and KitMaster.itemcode=@ItemCode and KitMaster.itemname=@ItemName AND KitProsub.Year =@Year GROUP BY KitMaster.Qty, KitMaster.QtyUnit, KitProsub.ProUnit"
                Else
                    ' Filters on IID directly and on KitMaster.compid; date and year come from the
                    ' production tables.
                    myKitAss1 = "SELECT KitMaster.Qty, KitMaster.QtyUnit, KitProsub.ProQty, KitProsub.ProUnit FROM KitProsub INNER JOIN KitMaster ON KitProsub.itemID = KitMaster.KitID INNER JOIN kitpromain ON kitpromain.proid=kitprosub.proid WHERE kitpromain.date >=@FromDate and kitpromain.date <=@ToDate and KitMaster.ItemID = " & IID & " AND KitMaster.compid = " & MyCompanyID & " AND KitProsub.Year =@Year"
                End If

                Dim kitAssQtyCmd As SqlCommand
                Dim kitAssQtyrd As SqlDataReader

                kitAssQtyCmd = New SqlCommand(myKitAss1, con)
                AddStockParams(kitAssQtyCmd)
                kitAssQtyrd = kitAssQtyCmd.ExecuteReader

                If kitAssQtyrd.HasRows = True Then
                    While kitAssQtyrd.Read
                        ' Unlike the other sections, kit rows count only for unit types Multiple
                        ' and Single; any other type adds nothing here.
                        If rd.Item("unittype") = "Multiple" Then
                            If kitAssQtyrd.Item("qtyunit") = rd.Item("mainunit") Then
                                ' Whole units are the floored per-kit quantity times the kits
                                ' produced: a quantity of 2.03 and 4 kits add 2 × 4 = 8 to
                                ' KitAssFig.
                                KitAssFig += Int(kitAssQtyrd.Item("qty")) * kitAssQtyrd.Item("proQty")
                                ' The part after the point, through DecExtract, is multiplied by
                                ' the kit count into the kit inner tally.
                                KitAssUnits += DecExtract(kitAssQtyrd.Item("qty"), rd.Item("decimal")) * kitAssQtyrd.Item("proQty")
                                ' Kit inner units are carried at once, not at the end: Int of the
                                ' tally over unitnos moves whole packs into KitAssFig and Mod
                                ' keeps the rest. With unitnos 12 and a tally of 30, 2 is added
                                ' and 6 remains.
                                KitAssFig += Int(KitAssUnits / rd.Item("unitnos"))
                                KitAssUnits = KitAssUnits Mod rd.Item("unitnos")
                            ElseIf kitAssQtyrd.Item("qtyunit") = rd.Item("innerunit") Then
                                ' Inner-unit kit rows multiply the unfloored quantity by the kit
                                ' count and then carry the same way; both carries rely on a
                                ' nonzero unitnos.
                                KitAssUnits += kitAssQtyrd.Item("qty") * kitAssQtyrd.Item("proQty")
                                KitAssFig += Int(KitAssUnits / rd.Item("unitnos"))
                                KitAssUnits = KitAssUnits Mod rd.Item("unitnos")
                            End If
                        ElseIf rd.Item("unittype") = "Single" Then
                            ' Single items add quantity times kits produced with no rounding.
                            KitAssFig += kitAssQtyrd.Item("qty") * kitAssQtyrd.Item("proQty")
                        End If
                    End While
                End If

                '_________________________START SUBOUT DC BILL___________________________________

                'GET SUBOUT STOCK FIGURE  
                Dim mySubOutQtyUnit As String

                mySubOutQtyUnit = ""

                If MingleCompStock Then
                    ' This and the next five sections select only qty and qtyunit, with no free
                    ' column; purchase returns are the only later section that adds free again.
                    mySubOutQtyUnit = "SELECT SubOutDCSub.qty, SubOutDCSub.qtyunit FROM SubOutDCSub INNER JOIN SubOutDCMain ON SubOutDCMain.SubDCID = SubOutDCSub.SubDCID WHERE SubOutDCMain.DCRefDate >=@FromDate and SubOutDCMain.DCRefDate <=@ToDate and SubOutDCSub.itemcode=@ItemCode and SubOutDCSub.itemname=@ItemName and SubOutDCSub.year=@Year"
                Else
                    mySubOutQtyUnit = "SELECT SubOutDCSub.qty, SubOutDCSub.qtyunit FROM SubOutDCSub INNER JOIN SubOutDCMain ON SubOutDCMain.SubDCID = SubOutDCSub.SubDCID WHERE SubOutDCMain.DCRefDate >=@FromDate and SubOutDCMain.DCRefDate <=@ToDate and SubOutDCSub.itemid=" & rd.Item("itemid") & " and SubOutDCSub.CompID =" & MyCompanyID & " and SubOutDCSub.year=@Year"
                End If

                Dim suboutcmd As SqlCommand
                Dim suboutrd As SqlDataReader

                suboutcmd = New SqlCommand(mySubOutQtyUnit, con)
                AddStockParams(suboutcmd)
                suboutrd = suboutcmd.ExecuteReader

                If suboutrd.HasRows = True Then
                    While suboutrd.Read
                        If rd.Item("unittype") = "Multiple" Then
                            If suboutrd.Item("qtyunit") = rd.Item("mainunit") Then
                                ' SubOutFig takes floored main units while DecExtract moves the
                                ' part after the point into SubOutQtyOut as inner units.
                                SubOutFig += Int(suboutrd.Item("qty"))

                                SubOutQtyOut += DecExtract(suboutrd.Item("qty"), rd.Item("decimal"))
                            ElseIf suboutrd.Item("qtyunit") = rd.Item("innerunit") Then
                                SubOutQtyOut += Int(suboutrd.Item("qty"))
                            End If
                        Else
                            SubOutFig += suboutrd.Item("qty")
                        End If
                    End While

                End If

                '_________________________END SUBOUT DC BILL___________________________________

                '_________________________START DAILY USAGE  ___________________________________

                'GET DAILY USAGE STOCK FIGURE  
                Dim myDailyUsageQtyUnit As String

                myDailyUsageQtyUnit = ""

                If MingleCompStock Then
                    ' Daily usage is a single table, so the date, year and item filters all apply
                    ' to the same rows.
                    myDailyUsageQtyUnit = "SELECT qty, qtyunit FROM dailyusage WHERE Date >=@FromDate and Date <=@ToDate and itemcode=@ItemCode and itemname=@ItemName and year=@Year"
                Else
                    myDailyUsageQtyUnit = "SELECT qty, qtyunit FROM dailyusage WHERE Date >=@FromDate and Date <=@ToDate and itemid=" & rd.Item("itemid") & " and CompID =" & MyCompanyID & " and year=@Year"
                End If

                Dim DailyUsageCmd As SqlCommand
                Dim DailyUsageRd As SqlDataReader

                DailyUsageCmd = New SqlCommand(myDailyUsageQtyUnit, con)
                AddStockParams(DailyUsageCmd)
                DailyUsageRd = DailyUsageCmd.ExecuteReader

                If DailyUsageRd.HasRows = True Then
                    While DailyUsageRd.Read
                        If rd.Item("unittype") = "Multiple" Then
                            If DailyUsageRd.Item("qtyunit") = rd.Item("mainunit") Then
                                DailyFig += Int(DailyUsageRd.Item("qty"))

                                DailyUsageQtyOut += DecExtract(DailyUsageRd.Item("qty"), rd.Item("decimal"))
                            ElseIf DailyUsageRd.Item("qtyunit") = rd.Item("innerunit") Then
                                DailyUsageQtyOut += Int(DailyUsageRd.Item("qty"))
                            End If
                        Else
                            DailyFig += DailyUsageRd.Item("qty")
                        End If
                    End While

                End If

                '_________________________END DAILY USAGE  ___________________________________

                '_________________________START JobBill ___________________________________

                'GET JOB BILL STOCK FIGURE  
                Dim myJobBillQtyUnit As String

                myJobBillQtyUnit = ""

                If MingleCompStock Then
                    ' Only job bills of type 'Direct Bill' are counted, and this section applies
                    ' no cancellation filter.
                    myJobBillQtyUnit = "SELECT JobBillDetail.Qty, JobBillDetail.QtyUnit FROM JobBillDetail INNER JOIN JobBillMain ON JobBillDetail.JobBillID = JobBillMain.JobBillID WHERE JobBillMain.BillType='Direct Bill' and JobBillMain.JobBillRefDate >=@FromDate and JobBillMain.JobBillRefDate <=@ToDate AND JobBillMain.Year = @Year AND JobBillDetail.itemcode=@ItemCode and JobBillDetail.itemname=@ItemName"
                Else
                    myJobBillQtyUnit = "SELECT JobBillDetail.Qty, JobBillDetail.QtyUnit FROM JobBillDetail INNER JOIN JobBillMain ON JobBillDetail.JobBillID = JobBillMain.JobBillID WHERE JobBillMain.BillType='Direct Bill' and JobBillMain.JobBillRefDate >=@FromDate and JobBillMain.JobBillRefDate <=@ToDate AND JobBillMain.CompID = " & GeneralSetting.MyCompanyID & " AND JobBillMain.Year = @Year AND JobBillDetail.ItemID = " & rd.Item("itemid")
                End If

                Dim JobBillCmd As SqlCommand
                Dim JobBillRd As SqlDataReader

                JobBillCmd = New SqlCommand(myJobBillQtyUnit, con)
                AddStockParams(JobBillCmd)
                JobBillRd = JobBillCmd.ExecuteReader

                If JobBillRd.HasRows = True Then
                    While JobBillRd.Read
                        If rd.Item("unittype") = "Multiple" Then
                            If JobBillRd.Item("qtyunit") = rd.Item("mainunit") Then
                                JobBillFig += Int(JobBillRd.Item("qty"))

                                JobBillQtyOut += DecExtract(JobBillRd.Item("qty"), rd.Item("decimal"))
                            ElseIf JobBillRd.Item("qtyunit") = rd.Item("innerunit") Then
                                JobBillQtyOut += Int(JobBillRd.Item("qty"))
                            End If
                        Else
                            JobBillFig += JobBillRd.Item("qty")
                        End If
                    End While

                End If

                '_________________________END JobBill ___________________________________

                '_________________________START JobCard ___________________________________

                'GET JobCard STOCK FIGURE  
                Dim myJobCardQtyUnit As String

                myJobCardQtyUnit = ""

                If MingleCompStock Then
                    ' Job cards are matched on OrderDate in JobCardMain, where each row holds one
                    ' item and its quantity.
                    myJobCardQtyUnit = "SELECT qty, qtyunit FROM JobCardMain WHERE OrderDate >=@FromDate and OrderDate <=@ToDate and itemcode=@ItemCode and itemname=@ItemName and year=@Year"
                Else
                    myJobCardQtyUnit = "SELECT qty, qtyunit FROM JobCardMain WHERE OrderDate >=@FromDate and OrderDate <=@ToDate and itemid=" & rd.Item("itemid") & " and CompID =" & MyCompanyID & " and year=@Year"
                End If

                Dim JobCardCmd As SqlCommand
                Dim JobCardRd As SqlDataReader

                JobCardCmd = New SqlCommand(myJobCardQtyUnit, con)
                AddStockParams(JobCardCmd)
                JobCardRd = JobCardCmd.ExecuteReader

                If JobCardRd.HasRows = True Then
                    While JobCardRd.Read
                        If rd.Item("unittype") = "Multiple" Then
                            If JobCardRd.Item("qtyunit") = rd.Item("mainunit") Then
                                JobCardFig += Int(JobCardRd.Item("qty"))

                                JobCardQtyOut += DecExtract(JobCardRd.Item("qty"), rd.Item("decimal"))
                            ElseIf JobCardRd.Item("qtyunit") = rd.Item("innerunit") Then
                                JobCardQtyOut += Int(JobCardRd.Item("qty"))
                            End If
                        Else
                            JobCardFig += JobCardRd.Item("qty")
                        End If
                    End While

                End If

                '_________________________END JobCard ___________________________________

                '_________________________START JobOUT ___________________________________

                'GET JobOut DC STOCK FIGURE  
                Dim myJobOutQtyUnit As String

                myJobOutQtyUnit = ""

                If MingleCompStock Then
                    ' As with sub-out challans, the year and company are checked on JobOutDCSub
                    ' and the date on JobOutDCMain.
                    myJobOutQtyUnit = "SELECT JobOutDCSub.qty, JobOutDCSub.qtyunit FROM JobOutDCSub INNER JOIN JobOutDCMain ON JobOutDCMain.JobDCID = JobOutDCSub.JobDCID WHERE JobOutDCMain.DCRefDate >=@FromDate and JobOutDCMain.DCRefDate <=@ToDate and JobOutDCSub.itemcode=@ItemCode and JobOutDCSub.itemname=@ItemName and JobOutDCSub.year=@Year"
                Else
                    myJobOutQtyUnit = "SELECT JobOutDCSub.qty, JobOutDCSub.qtyunit FROM JobOutDCSub INNER JOIN JobOutDCMain ON JobOutDCMain.JobDCID = JobOutDCSub.JobDCID WHERE JobOutDCMain.DCRefDate >=@FromDate and JobOutDCMain.DCRefDate <=@ToDate and JobOutDCSub.itemid=" & rd.Item("itemid") & " and JobOutDCSub.CompID =" & MyCompanyID & " and JobOutDCSub.year=@Year"
                End If

                Dim JobOutCmd As SqlCommand
                Dim JobOutRd As SqlDataReader

                JobOutCmd = New SqlCommand(myJobOutQtyUnit, con)
                AddStockParams(JobOutCmd)
                JobOutRd = JobOutCmd.ExecuteReader

                If JobOutRd.HasRows = True Then
                    While JobOutRd.Read
                        If rd.Item("unittype") = "Multiple" Then
                            If JobOutRd.Item("qtyunit") = rd.Item("mainunit") Then
                                JobOutFig += Int(JobOutRd.Item("qty"))

                                JobOutQtyOut += DecExtract(JobOutRd.Item("qty"), rd.Item("decimal"))
                            ElseIf JobOutRd.Item("qtyunit") = rd.Item("innerunit") Then
                                JobOutQtyOut += Int(JobOutRd.Item("qty"))
                            End If
                        Else
                            JobOutFig += JobOutRd.Item("qty")
                        End If
                    End While

                End If

                '_________________________END JobOUT ___________________________________

                '_________________________START RentalOut ___________________________________

                'GET RentalOut STOCK FIGURE  
                Dim myRentalQtyUnit As String

                myRentalQtyUnit = ""

                If MingleCompStock Then
                    ' Rentals, like sales bills, drop cancelled lines and 'DC Bill' bills.
                    myRentalQtyUnit = "SELECT RentalDetail.Qty, RentalDetail.QtyUnit FROM RentalDetail INNER JOIN RentalMain ON RentalDetail.RentalBillID = RentalMain.RentalBillID WHERE RentalDetail.IsCancelled='False' and RentalMain.RentalDate >=@FromDate and RentalMain.RentalDate <=@ToDate AND RentalMain.Year = @Year AND RentalDetail.itemcode=@ItemCode and RentalDetail.itemname=@ItemName AND RentalMain.BillType <>'DC Bill'"
                Else
                    myRentalQtyUnit = "SELECT RentalDetail.Qty, RentalDetail.QtyUnit FROM RentalDetail INNER JOIN RentalMain ON RentalDetail.RentalBillID = RentalMain.RentalBillID WHERE RentalDetail.IsCancelled='False' and RentalMain.RentalDate >=@FromDate and RentalMain.RentalDate <=@ToDate AND RentalMain.CompID = " & GeneralSetting.MyCompanyID & " AND RentalMain.Year = @Year AND RentalDetail.ItemID = " & rd.Item("itemid") & " AND RentalMain.BillType <>'DC Bill'"
                End If

                Dim RentalCmd As SqlCommand
                Dim RentalRd As SqlDataReader

                RentalCmd = New SqlCommand(myRentalQtyUnit, con)
                AddStockParams(RentalCmd)
                RentalRd = RentalCmd.ExecuteReader

                If RentalRd.HasRows = True Then
                    While RentalRd.Read
                        If rd.Item("unittype") = "Multiple" Then
                            If RentalRd.Item("qtyunit") = rd.Item("mainunit") Then
                                RentalFig += Int(RentalRd.Item("qty"))

                                RentalQtyOut += DecExtract(RentalRd.Item("qty"), rd.Item("decimal"))
                            ElseIf RentalRd.Item("qtyunit") = rd.Item("innerunit") Then
                                RentalQtyOut += Int(RentalRd.Item("qty"))
                            End If
                        Else
                            RentalFig += RentalRd.Item("qty")
                        End If
                    End While

                End If

                '_________________________END RentalOut ___________________________________

                '_________________________START SubBill ___________________________________

                'GET SubBill STOCK FIGURE  
                Dim mySubBillQtyUnit As String

                mySubBillQtyUnit = ""

                If MingleCompStock Then
                    ' Sub bills drop 'DC Bill' bills; no cancellation flag is part of this filter.
                    mySubBillQtyUnit = "SELECT SubBillDetail.Qty, SubBillDetail.QtyUnit FROM SubBillDetail INNER JOIN SubBillMain ON SubBillDetail.SubBillID = SubBillMain.SubBillID WHERE SubBillMain.SubBillRefDate >=@FromDate and SubBillMain.SubBillRefDate <=@ToDate AND SubBillMain.Year = @Year AND SubBillDetail.itemcode=@ItemCode and SubBillDetail.itemname=@ItemName AND SubBillMain.BillType <>'DC Bill'"
                Else
                    mySubBillQtyUnit = "SELECT SubBillDetail.Qty, SubBillDetail.QtyUnit FROM SubBillDetail INNER JOIN SubBillMain ON SubBillDetail.SubBillID = SubBillMain.SubBillID WHERE SubBillMain.SubBillRefDate >=@FromDate and SubBillMain.SubBillRefDate <=@ToDate AND SubBillMain.CompID = " & GeneralSetting.MyCompanyID & " AND SubBillMain.Year = @Year AND SubBillDetail.ItemID = " & rd.Item("itemid") & " AND SubBillMain.BillType <>'DC Bill'"
                End If

                Dim SubBillCmd As SqlCommand
                Dim SubBillRd As SqlDataReader

                SubBillCmd = New SqlCommand(mySubBillQtyUnit, con)
                AddStockParams(SubBillCmd)
                SubBillRd = SubBillCmd.ExecuteReader

                If SubBillRd.HasRows = True Then
                    While SubBillRd.Read
                        If rd.Item("unittype") = "Multiple" Then
                            If SubBillRd.Item("qtyunit") = rd.Item("mainunit") Then
                                SubBillFig += Int(SubBillRd.Item("qty"))

                                SubBillQtyOut += DecExtract(SubBillRd.Item("qty"), rd.Item("decimal"))
                            ElseIf SubBillRd.Item("qtyunit") = rd.Item("innerunit") Then
                                SubBillQtyOut += Int(SubBillRd.Item("qty"))
                            End If
                        Else
                            SubBillFig += SubBillRd.Item("qty")
                        End If
                    End While

                End If

                '_________________________END SubBill ___________________________________

                'GET PURCHASE RETURN STOCK FIGURE
                Dim myPurRetQtyUnit As String

                myPurRetQtyUnit = ""

                If MingleCompStock Then
                    ' Only returns of type 'Purchase Return' are counted, and free quantity is
                    ' included as in the sales sections; year and company are checked on
                    ' PurReturnDetail.
                    myPurRetQtyUnit = "SELECT PurReturnDetail.Qty, PurReturnDetail.QtyUnit, PurReturnDetail.Free FROM PurReturnDetail INNER JOIN PurReturnMain ON PurReturnDetail.PurReturnID = PurReturnMain.PurReturnID WHERE PurReturnMain.ReturnDate >=@FromDate and PurReturnMain.ReturnDate <=@ToDate and PurReturnMain.ReturnType = 'Purchase Return' AND PurReturnDetail.Year = @Year AND PurReturnDetail.itemcode=@ItemCode and PurReturnDetail.itemname=@ItemName"
                Else
                    myPurRetQtyUnit = "SELECT PurReturnDetail.Qty, PurReturnDetail.QtyUnit, PurReturnDetail.Free FROM PurReturnDetail INNER JOIN PurReturnMain ON PurReturnDetail.PurReturnID = PurReturnMain.PurReturnID WHERE PurReturnMain.ReturnDate >=@FromDate and PurReturnMain.ReturnDate <=@ToDate and PurReturnMain.ReturnType = 'Purchase Return' AND PurReturnDetail.CompID = " & GeneralSetting.MyCompanyID & " AND PurReturnDetail.Year = @Year AND PurReturnDetail.ItemID =" & rd.Item("itemid")
                End If

                Dim PurRetcmd As SqlCommand
                Dim PurRetrd As SqlDataReader

                PurRetcmd = New SqlCommand(myPurRetQtyUnit, con)
                AddStockParams(PurRetcmd)
                PurRetrd = PurRetcmd.ExecuteReader

                If PurRetrd.HasRows = True Then
                    While PurRetrd.Read
                        If rd.Item("unittype") = "Multiple" Then
                            If PurRetrd.Item("qtyunit") = rd.Item("mainunit") Then
                                ' Same split as sales: floored qty and free go to PurRetFig, their
                                ' parts after the point to PurRetQtyOut.
                                PurRetFig = PurRetFig + Int(PurRetrd.Item("qty")) + Int(PurRetrd.Item("free"))
                                PurRetQtyOut += DecExtract(PurRetrd.Item("qty"), rd.Item("decimal"))
                                PurRetQtyOut += DecExtract(PurRetrd.Item("free"), rd.Item("decimal"))
                            ElseIf PurRetrd.Item("qtyunit") = rd.Item("innerunit") Then
                                PurRetQtyOut = PurRetQtyOut + Int(PurRetrd.Item("qty")) + Int(PurRetrd.Item("free"))
                            End If
                        Else
                            PurRetFig = PurRetFig + PurRetrd.Item("qty") + PurRetrd.Item("free")
                        End If
                    End While
                End If

                '_________________________END PURCHASERETURN BILL___________________________________

                CArryIn = SalDCFig + SalFig + KitAssFig + SubOutFig + DailyFig + JobBillFig + JobCardFig + JobOutFig + RentalFig + SubBillFig + PurRetFig
                ' CarryOut gathers every section's inner tally, including what the kit section
                ' left after its own carry.
                CarryOut = SalDCQtyOut + SalQtyOut + KitAssUnits + SubOutQtyOut + DailyUsageQtyOut + JobBillQtyOut + JobCardQtyOut + JobOutQtyOut + RentalQtyOut + SubBillQtyOut + PurRetQtyOut

                ' Only Multiple items normalise the inner tally, with unitnos as the number of
                ' inner units in one main unit.
                If rd.Item("unittype") = "Multiple" Then
                    '_______________________________________START TOTAL figure
                    CArryIn += Fix(CarryOut / rd.Item("unitnos"))

                    ' Fix truncates toward zero and VB Mod keeps the dividend's sign, so a tally
                    ' of 29 with unitnos 12 adds 2 whole units and leaves 5.
                    CarryOut = CarryOut Mod rd.Item("unitnos")

                    ' A negative tally leaves a negative remainder, so one whole unit is borrowed:
                    ' with -5 and unitnos 12, Fix adds 0 and Mod gives -5, which becomes one unit
                    ' less and 7 inner units.
                    If CarryOut < 0 Then
                        CArryIn -= 1
                        CarryOut += rd.Item("unitnos")

                    End If

                    ' The remainder is shifted behind the point by the decimal count, so 12 units
                    ' and 5 inner units with decimal 2 give 12.05. FormatNumber rounds to that
                    ' many places and returns text that is converted back to Decimal here. Since
                    ' the remainder is below unitnos, it reads correctly only while unitnos - 1
                    ' fits in that many digits.
                    result = FormatNumber(CArryIn + CarryOut / 10 ^ rd.Item("decimal"), rd.Item("decimal"))
                Else
                    ' Other unit types return the floored total with no fraction; a Single item
                    ' totalling 7.6 returns 7.
                    result = FormatNumber(Int(CArryIn), 0)
                End If

            End If

        End Using

        ' Holds 0 when the item was not found, otherwise the value converted from the FormatNumber
        ' text.
        Return result

    End Function

End Module
