' Works out how much of one item is held in one godown before a given date, and returns it as a
' Decimal. It first reads the item's master and year row. It then takes the godown's opening
' quantity and runs one query per kind of movement dated strictly before that date: purchase
' challans, purchase bills, purchase returns, sales challans, sales bills, sales returns, kit
' production and kit consumption. Each query's rows feed a pair of running totals, one for whole
' units and one for the inner-unit sub-count. At the end these totals are netted and normalised so
' the sub-count stays between zero and the item's unitnos. All queries share one connection and
' are filtered by MyCompanyID and CurAcYear.
Imports System.Data
Imports System.Configuration
Imports System.Data.SqlClient
Imports System.Windows.Forms
Module GodStkCalc
    ''' <summary>
    ''' Returns 0 when no row matches IID, IName, the company and the year, because the function
    ''' result is never assigned on that path. Every movement query compares with "&lt;", so
    ''' movements dated on CurDate itself are excluded and the figure is the stock at the start of
    ''' that day. For "Multiple" items the result packs whole units and the sub-count into one
    ''' number, e.g. 9 units and 7 inner units with decimal 2 give 9.07.
    ''' </summary>
    Public Function GetGodownFromDateStock(ByVal IID As Integer, ByVal IName As String, ByVal CurDate As Date, ByVal GodID As Integer) As Decimal
        Dim connetionString As String
        ' OQty holds whole main units and SC holds the inner-unit sub-count. Both start from the
        ' godown's opening row and are then adjusted by the movements below.
        Dim OQty, SC As Decimal
        OQty = 0
        ' Each Qty/SC pair collects one movement type, so the final netting can add inflows and
        ' subtract outflows as separate groups.
        Dim purQty As Decimal = 0
        Dim purSC As Decimal = 0
        Dim purdcQty As Decimal = 0
        Dim purdcSC As Decimal = 0
        Dim purBilQty As Decimal = 0
        Dim purBilSC As Decimal = 0
        Dim purRetQty As Decimal = 0
        Dim purRetSC As Decimal = 0
        Dim salesdcQty As Decimal = 0
        Dim salesdcSC As Decimal = 0
        Dim saldcQty As Decimal = 0
        Dim saldcSC As Decimal = 0
        Dim salBillQty As Decimal = 0
        Dim salBillSC As Decimal = 0
        Dim saleRetQty As Decimal = 0
        Dim saleRetSC As Decimal = 0
        Dim KitProQty As Decimal = 0
        Dim KitProSC As Decimal = 0
        Dim KitCreQty As Decimal = 0
        Dim KitCreSC As Decimal = 0
        Dim salRetQty As Decimal = 0
        Dim salRetSC As Decimal = 0

        ' The connection string comes from the application settings, and the Using block disposes
        ' the connection however the function exits.
        connetionString = ConfigurationManager.AppSettings("MyConnectionString")
        Using sqlConnection1 As New SqlConnection(connetionString)
            Dim cmd As SqlCommand
            Dim reader, reader1 As SqlDataReader
            Dim strsql As String
            sqlConnection1.Open()
            ' IName is passed as a parameter, with Nothing sent as an empty string; the id,
            ' company and year are concatenated into the text. The matched row supplies unittype,
            ' mainunit, innerunit, decimal and unitnos, which steer every later step.
            strsql = "SELECT * FROM itemmaster INNER JOIN itemmasteryear ON itemmaster.itemid=itemmasteryear.itemid WHERE itemmaster.itemid=" & IID & " and itemmaster.itemname=@IName and itemmaster.CompID =" & MyCompanyID & " and itemmasteryear.year='" & CurAcYear & "'"
            cmd = New SqlCommand(strsql, sqlConnection1)
            cmd.Parameters.AddWithValue("@IName", If(IName, String.Empty))
            reader = cmd.ExecuteReader()
            If reader.HasRows Then
                reader.Read()
                'Opening Stock Calculation
                Dim cmd1 = New SqlCommand("SELECT qty FROM itemgodstock WHERE itemid=" & IID & " and compid=" & MyCompanyID & " and year='" & CurAcYear & "' and godid=" & GodID, sqlConnection1)
                ' CloseConnection ties closing this reader to closing the shared connection that
                ' all the later queries also use.
                Dim reader2 As SqlDataReader = cmd1.ExecuteReader(CommandBehavior.CloseConnection)
                With reader2
                    If .HasRows Then
                        .Read()
                        ' Int floors rather than truncates, so an opening of 12.05 gives 12 whole
                        ' units, while -2.5 would give -3.
                        OQty = Int(reader2("qty"))
                        ' Only "Multiple" items carry a sub-count, so for any other unit type SC
                        ' stays 0 after the opening row.
                        If reader("unittype") = "Multiple" Then
                            SC = CurStockFunctions.DecExtract(reader2("qty"), reader("decimal"))
                        End If
                    End If
                End With

                'Purchase Stock Calculation
                strsql = "SELECT purdcsub.qty, purdcsub.qtyunit, purdcsub.free FROM purdcsub INNER JOIN PurDCMain ON PurDCMain.PurDCID = PurDCSub.PurDCID WHERE purdcsub.godid=" & GodID & " and PurDCMain.DCRefDate <'" & Format(CurDate, "MM/dd/yyyy") & "' and purdcsub.itemid=" & reader("itemid") & " and purdcsub.CompID =" & MyCompanyID & " and purdcsub.year='" & CurAcYear & "'"
                ' Purchase challan lines for this godown add to stock, counting both the qty and
                ' free columns.
                cmd = New SqlCommand(strsql, sqlConnection1)
                reader1 = cmd.ExecuteReader()
                If reader1.HasRows Then
                    While reader1.Read
                        If reader("unittype") = "Multiple" Then
                            ' A line in the main unit adds its whole parts to the unit count, and
                            ' the DecExtract values of qty and free, taken with the item's decimal
                            ' count, to the sub-count. A line in the inner unit adds only to the
                            ' sub-count. A line in any other unit is skipped. The same rule
                            ' repeats for each movement type below.
                            If reader1("qtyunit") = reader("mainunit") Then
                                purdcQty = purdcQty + Int(reader1("qty")) + Int(reader1("free"))
                                purdcSC = purdcSC + CurStockFunctions.DecExtract(reader1("qty"), reader("decimal"))
                                purdcSC = purdcSC + CurStockFunctions.DecExtract(reader1("free"), reader("decimal"))

                            ElseIf reader1("qtyunit") = reader("innerunit") Then

                                purdcSC = purdcSC + Int(reader1("qty")) + Int(reader1("free"))


                            End If
                        Else
                            ' Items that are not "Multiple" add qty and free as they are, without
                            ' Int, so fractional quantities are kept.
                            purdcQty = purdcQty + reader1("qty") + reader1("free")
                        End If
                    End While
                End If
                'Purchase Bill Stock Calculation
                strsql = "SELECT PurBillDetail.Qty, PurBillDetail.QtyUnit, PurBillDetail.Free" & _
                         " FROM PurBillDetail INNER JOIN PurBillMain" & _
                         " ON PurBillDetail.PurBillID = PurBillMain.PurBillID" & _
                         " WHERE PurBillDetail.godid=" & GodID & " and PurBillMain.PurchaseDate <'" & Format(CurDate, "MM/dd/yyyy") & "' AND PurBillMain.CompID = " & MyCompanyID & _
                         " AND PurBillMain.Year = '" & CurAcYear & "' AND PurBillDetail.ItemID = " & reader("itemid") & " AND PurBillMain.BillType <>'DC Bill'"
                ' Purchase bill lines add to stock. Bills typed 'DC Bill' are left out of this
                ' query, while challan lines are counted by the query above.
                cmd = New SqlCommand(strsql, sqlConnection1)
                reader1 = cmd.ExecuteReader()
                If reader1.HasRows Then
                    While reader1.Read
                        If reader("unittype") = "Multiple" Then
                            If reader1("qtyunit") = reader("mainunit") Then
                                purBilQty = purBilQty + Int(reader1("qty")) + Int(reader1("free"))
                                purBilSC = purBilSC + CurStockFunctions.DecExtract(reader1("qty"), reader("decimal"))
                                purBilSC = purBilSC + CurStockFunctions.DecExtract(reader1("free"), reader("decimal"))
                            ElseIf reader1("qtyunit") = reader("innerunit") Then
                                purBilSC = purBilSC + Int(reader1("qty")) + Int(reader1("free"))
                            End If
                        Else
                            purBilQty = purBilQty + reader1("qty") + reader1("free")
                        End If
                    End While
                End If
                'Purchase Return Stock Calculation
                strsql = "SELECT PurReturnDetail.Qty, PurReturnDetail.QtyUnit, PurReturnDetail.Free" & _
                         " FROM PurReturnDetail INNER JOIN PurReturnMain" & _
                         " ON PurReturnDetail.PurReturnID = PurReturnMain.PurReturnID" & _
                         " WHERE PurReturnDetail.godid=" & GodID & " and PurReturnMain.ReturnDate <'" & Format(CurDate, "MM/dd/yyyy") & "' and PurReturnMain.ReturnType = 'Purchase Return'" & _
                         " AND PurReturnDetail.CompID = " & MyCompanyID & " AND PurReturnDetail.Year = '" & CurAcYear & "' AND PurReturnDetail.ItemID =" & reader("itemid")
                ' Only returns typed 'Purchase Return' are read, and their totals are subtracted
                ' in the final netting.
                cmd = New SqlCommand(strsql, sqlConnection1)
                reader1 = cmd.ExecuteReader()
                If reader1.HasRows Then
                    While reader1.Read
                        If reader("unittype") = "Multiple" Then
                            If reader1("qtyunit") = reader("mainunit") Then
                                purRetQty = purRetQty + Int(reader1("qty")) + Int(reader1("free"))
                                purRetSC = purRetSC + CurStockFunctions.DecExtract(reader1("qty"), reader("decimal"))
                                purRetSC = purRetSC + CurStockFunctions.DecExtract(reader1("free"), reader("decimal"))
                            ElseIf reader1("qtyunit") = reader("innerunit") Then
                                purRetSC = purRetSC + Int(reader1("qty")) + Int(reader1("free"))
                            End If
                        Else
                            purRetQty = purRetQty + reader1("qty") + reader1("free")
                        End If
                    End While
                End If
                'Sales Stock Calculation
                strsql = "SELECT salesdcsub.qty, salesdcsub.qtyunit, salesdcsub.free FROM salesdcsub INNER JOIN SalesDCMain ON SalesDCMain.SalesDCID = SalesDCSub.SalesDCID WHERE SalesDCSub.godid=" & GodID & " and SalesDCMain.DCRefDate <'" & Format(CurDate, "MM/dd/yyyy") & "' and Salesdcsub.itemid=" & reader("itemid") & " and Salesdcsub.CompID =" & MyCompanyID & " and Salesdcsub.year='" & CurAcYear & "'"
                ' Sales challan lines for this godown are subtracted at the end.
                cmd = New SqlCommand(strsql, sqlConnection1)
                reader1 = cmd.ExecuteReader()
                If reader1.HasRows Then
                    While reader1.Read
                        If reader("unittype") = "Multiple" Then
                            If reader1("qtyunit") = reader("mainunit") Then
                                saldcQty = saldcQty + Int(reader1("qty")) + Int(reader1("free"))
                                saldcSC = saldcSC + CurStockFunctions.DecExtract(reader1("qty"), reader("decimal"))
                                saldcSC = saldcSC + CurStockFunctions.DecExtract(reader1("free"), reader("decimal"))
                            ElseIf reader1("qtyunit") = reader("innerunit") Then
                                saldcSC = saldcSC + Int(reader1("qty")) + Int(reader1("free"))
                            End If
                        Else
                            saldcQty = saldcQty + reader1("qty") + reader1("free")
                        End If
                    End While
                End If
                'Sales Bill Stock Calculation
                strsql = "SELECT SalesBillDetail.Qty, SalesBillDetail.QtyUnit, SalesBillDetail.Free" & _
                         " FROM SalesBillDetail INNER JOIN SalesBillMain" & _
                         " ON SalesBillDetail.SalesBillID = SalesBillMain.SalesBillID" & _
                         " WHERE SalesBillDetail.godid=" & GodID & " and SalesBillDetail.IsCancelled='False' and SalesBillMain.SalesDate <'" & Format(CurDate, "MM/dd/yyyy") & "' AND SalesBillMain.CompID = " & MyCompanyID & _
                         " AND SalesBillMain.Year = '" & CurAcYear & "' AND SalesBillDetail.ItemID = " & reader("itemid") & " AND SalesBillMain.BillType <>'DC Bill'"
                ' Sales bill lines are subtracted. Lines marked cancelled and bills typed 'DC
                ' Bill' are excluded by the query.
                cmd = New SqlCommand(strsql, sqlConnection1)
                reader1 = cmd.ExecuteReader()
                If reader1.HasRows Then
                    While reader1.Read
                        If reader("unittype") = "Multiple" Then
                            If reader1("qtyunit") = reader("mainunit") Then
                                salBillQty = salBillQty + Int(reader1("qty")) + Int(reader1("free"))
                                salBillSC = salBillSC + CurStockFunctions.DecExtract(reader1("qty"), reader("decimal"))
                                salBillSC = salBillSC + CurStockFunctions.DecExtract(reader1("free"), reader("decimal"))
                            ElseIf reader1("qtyunit") = reader("innerunit") Then
                                salBillSC = salBillSC + Int(reader1("qty")) + Int(reader1("free"))
                            End If
                        Else
                            salBillQty = salBillQty + reader1("qty") + reader1("free")
                        End If
                    End While
                End If
                'Sales Return Stock Calculation
                strsql = "SELECT SalesReturnDetail.Qty, SalesReturnDetail.QtyUnit, SalesReturnDetail.Free" & _
                         " FROM SalesReturnDetail INNER JOIN SalesReturnMain" & _
                         " ON SalesReturnDetail.SalesReturnID = SalesReturnMain.SalesReturnID" & _
                         " WHERE SalesReturnDetail.godid=" & GodID & " and SalesReturnMain.ReturnDate <'" & Format(CurDate, "MM/dd/yyyy") & "' and SalesReturnMain.ReturnType = 'Sales Return'" & _
                         " AND SalesReturnDetail.CompID = " & MyCompanyID & " AND SalesReturnDetail.Year = '" & CurAcYear & "' AND SalesReturnDetail.ItemID =" & reader("itemid")
                ' Only returns typed 'Sales Return' are read, and they add stock back.
                cmd = New SqlCommand(strsql, sqlConnection1)
                reader1 = cmd.ExecuteReader()
                If reader1.HasRows Then
                    While reader1.Read
                        If reader("unittype") = "Multiple" Then
                            If reader1("qtyunit") = reader("mainunit") Then
                                saleRetQty = saleRetQty + Int(reader1("qty")) + Int(reader1("free"))
                                saleRetSC = saleRetSC + CurStockFunctions.DecExtract(reader1("qty"), reader("decimal"))
                                saleRetSC = saleRetSC + CurStockFunctions.DecExtract(reader1("free"), reader("decimal"))
                            ElseIf reader1("qtyunit") = reader("innerunit") Then
                                saleRetSC = saleRetSC + Int(reader1("qty")) + Int(reader1("free"))
                            End If
                        Else
                            saleRetQty = saleRetQty + reader1("qty") + reader1("free")
                        End If
                    End While
                End If
                'Kit Production Stock Calculation

                'For Production at Godown (Kitproduction takes place for Godown)
                strsql = "SELECT proqty, prounit" &
                        " FROM kitprosub INNER JOIN kitpromain" &
                        " ON kitprosub.proid=kitpromain.proid" &
                        " WHERE kitpromain.date <'" & Format(CurDate, "MM/dd/yyyy") & "' AND kitpromain.CompID = " & MyCompanyID & _
                        " AND kitpromain.Year = '" & CurAcYear & "' AND kitprosub.itemid = " & reader("itemid")
                ' Produced quantities of this item, read from the production lines, are added to
                ' stock using the same unit rule with prounit in place of qtyunit.
                cmd = New SqlCommand(strsql, sqlConnection1)
                reader1 = cmd.ExecuteReader()
                If reader1.HasRows Then
                    While reader1.Read
                        If reader("unittype") = "Multiple" Then
                            If reader1("prounit") = reader("mainunit") Then
                                KitProQty = KitProQty + Int(reader1("proqty"))
                                KitProSC = KitProSC + CurStockFunctions.DecExtract(reader1("proqty"), reader("decimal"))
                            ElseIf reader1("prounit") = reader("innerunit") Then
                                KitProSC = KitProSC + Int(reader1("proqty"))
                            End If
                        Else
                            KitProQty = KitProQty + reader1("proqty")
                        End If
                    End While
                End If
                'Kit Creation Stock Calculation

                'For Godown (kitCreation takes place for godown)
                strsql = "SELECT KitMaster.Qty, KitMaster.QtyUnit, KitProsub.ProQty, KitProsub.ProUnit" & _
                         " FROM KitProsub INNER JOIN KitMaster" & _
                         " ON KitProsub.itemid = KitMaster.KitID" & _
                         " INNER JOIN kitpromain ON kitprosub.proid=kitpromain.proid" & _
                         " WHERE kitpromain.date <'" & Format(CurDate, "MM/dd/yyyy") & "' and KitMaster.ItemID = " & IID & _
                         " AND KitMaster.ItemName = @IName AND KitMaster.compid = " & MyCompanyID & " AND KitProsub.Year ='" & CurAcYear & "'"
                ' Counts consumption of this item as a kit component. KitMaster rows that list
                ' this item by id and name are joined to productions of their kit. Each production
                ' then uses the per-kit Qty times ProQty, and that total is subtracted later.
                cmd = New SqlCommand(strsql, sqlConnection1)
                cmd.Parameters.AddWithValue("@IName", If(IName, String.Empty))
                reader1 = cmd.ExecuteReader()
                If reader1.HasRows Then
                    While reader1.Read
                        If reader("unittype") = "Multiple" Then
                            If reader1("qtyunit") = reader("mainunit") Then
                                ' Whole main units times proQty go to the unit count and the
                                ' sub-count times proQty goes to KitCreSC. Any overflow is then
                                ' carried: with unitnos 12, a KitCreSC of 15 adds Int(15/12) = 1
                                ' unit and keeps 15 Mod 12 = 3.
                                KitCreQty = KitCreQty + Int(reader1("qty")) * reader1("proQty")
                                KitCreSC = KitCreSC + CurStockFunctions.DecExtract(reader1("qty"), reader("decimal")) * reader1("proQty")
                                KitCreQty = KitCreQty + Int(KitCreSC / reader("unitnos"))
                                KitCreSC = KitCreSC Mod reader("unitnos")
                            ElseIf reader1("qtyunit") = reader("innerunit") Then
                                ' An inner-unit component of 5 per kit with proQty 3 adds 15 to
                                ' the sub-count, which the carry below turns into 1 unit with 3
                                ' left when unitnos is 12.
                                KitCreSC = KitCreSC + reader1("qty") * reader1("proQty")
                                KitCreQty = KitCreQty + Int(KitCreSC / reader("unitnos"))
                                KitCreSC = KitCreSC Mod reader("unitnos")
                            End If
                        Else
                            ' This branch counts only "Single" items, so any other unit type adds
                            ' nothing to kit consumption.
                            If reader("unittype") = "Single" Then
                                KitCreQty = KitCreQty + reader1("qty") * reader1("proQty")
                            End If
                        End If
                    End While
                End If
                ' The inflows are the opening stock, purchase challans and bills, sales returns
                ' and production. The outflows are purchase returns, sales challans and bills, and
                ' kit consumption. After netting, SC can be negative or reach unitnos or more,
                ' which the next step corrects.
                OQty = OQty + purdcQty + purBilQty + saleRetQty + KitProQty + purQty - (purRetQty + saldcQty + salBillQty + KitCreQty + salesdcQty + salRetQty)
                SC = SC + purdcSC + purBilSC + saleRetSC + KitProSC + purSC - (purRetSC + saldcSC + salBillSC + KitCreSC + salesdcSC + salRetSC)

                If reader("unittype") = "Multiple" Then
                    ' Fix truncates toward zero and VB Mod keeps the dividend's sign, so a
                    ' negative SC leaves a negative remainder. For example, with unitnos 12, OQty
                    ' 10 and SC -5, Fix gives 0 and SC stays -5, and the borrow below makes OQty 9
                    ' and SC 7. An SC of 30 instead gives OQty 12 and SC 6.
                    OQty = OQty + Fix(SC / reader("unitnos"))
                    SC = SC Mod reader("unitnos")
                    ' The borrow moves one whole unit into the sub-count so SC ends between 0 and
                    ' unitnos - 1.
                    If SC < 0 Then
                        OQty = OQty - 1
                        SC = SC + reader("unitnos")
                    End If
                    ' The sub-count is placed in the decimal digits: with decimal 2, OQty 9 and SC
                    ' 7 give 9 + 7/100 = 9.07, formatted to 2 places and converted back to Decimal
                    ' on return. The decimal count must be large enough to hold unitnos - 1, or
                    ' the sub-count spills into the whole part.
                    GetGodownFromDateStock = FormatNumber(OQty + SC / 10 ^ reader("decimal"), reader("decimal"), , , )
                Else
                    ' Items that are not "Multiple" return the floored whole quantity with no
                    ' decimals, so 7.6 becomes 7.
                    GetGodownFromDateStock = FormatNumber(Int(OQty), 0, , , )
                End If
            End If
        End Using
    End Function
End Module
