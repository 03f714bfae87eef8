' Works out how much of one item was on hand when a given date began, within the current
' accounting year, and returns it as a Decimal. One connection serves every query. The item row is
' read first and fixes the unit rules. Then each kind of stock document dated before CurDate is
' summed in turn into its own pair of totals, one for main units and one for inner units. At the
' end the pairs are added or taken away. Module state picks the company, the year, and whether
' stock is pooled across companies by item code and name. For items of unit type Multiple, the
' inner balance is carried into main units and packed after the decimal point.
Imports System.Data.SqlClient
Imports System.Configuration

Partial Module CurStockFunctions
    ''' <summary>
    ''' Returns the stock of item IID as it stood when CurDate began. Every document query below
    ''' uses a strict less-than on its date column, so movements dated CurDate itself are not
    ''' counted. IName must match the stored item name exactly, as well as the id. The company, the
    ''' year and the pooling switch come from MyCompanyID, CurAcYear and MingleCompStock, not from
    ''' the arguments. Two calls with the same arguments can therefore give different results if
    ''' those values change in between.
    ''' </summary>
    Function GetFromDateStock(ByVal IID As Integer, ByVal IName As String, ByVal CurDate As Date) As Decimal
        Dim ProConn As String
        ' GetStock stays 0 and is returned as is when the item lookup finds no row. An unknown id,
        ' a name that does not match, another company's item or an item with no row for CurAcYear
        ' all read as zero stock.
        Dim GetStock As Decimal = 0
        ' Each movement kind has a pair of totals. The plain name totals main units, or the whole
        ' quantity for items not of type Multiple, and the Q twin totals inner units. Decimal
        ' locals start at zero in Visual Basic even where no assignment is written, so every total
        ' begins empty.
        Dim PrvOpeningStock, PrvPurStock, PrvPurRetStock, PrvStock, PrvSalStock, PrvSalRetStock, PrvKitStock, PrvProdDCStock, PrvSubStock As Decimal
        PrvSubStock = 0
        PrvOpeningStock = 0
        Dim PrvOpeningStockQ, PrvPurStockQ, PrvPurRetStockQ, PrvStockQ, PrvSalStockQ, PrvSalRetStockQ As Decimal
        Dim PrvKitStockQ, PrvProdDCStockQ, PrvSubStockQ As Decimal
        PrvSubStockQ = 0
        ' The PurBill and SalBill pairs hold bill quantities and stay separate from the challan
        ' pairs until the final sums.
        Dim PrvPurBillStock, PrvPurBillStockQ, PrvSalBillStock, PrvSalBillStockQ As Decimal
        PrvPurBillStock = 0
        ' Run holds job card quantities and JobBill holds direct job bill quantities; both are
        ' taken away at the end. Job holds JobInDC quantities and is added.
        Dim PrvRunStock, PrvRunStockQ, PrvJobBillStock, PrvJobBillStockQ, PrvJobStock, PrvJobStockQ As Decimal
        ' The SubOut, Usage and JobOut pairs are subtracted in the final sums, while DailyPro is
        ' added.
        Dim PrvSubOutStock, PrvSubOutStockQ, PrvUsageStock, PrvUsageStockQ, PrvDailyProStock, PrvDailyProStockQ, PrvJobOutStock, PrvJobOutStockQ As Decimal


        PrvSubStock = 0
        PrvStock = 0
        ' The Rental and SubBill pairs are both taken away from stock in the final sums.
        Dim PrvRentalStock, PrvRentalStockQ, PrvSubBillStock, PrvSubBillStockQ As Decimal
        PrvSubStockQ = 0
        PrvStockQ = 0
        PrvRentalStockQ = 0
        PrvSubBillStockQ = 0
        PrvRentalStock = 0
        PrvSubBillStock = 0
        ' The connection string is read on every call from the appSettings key MyConnectionString.
        ' If the key is absent the value is Nothing and the Open below fails.
        ProConn = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        ' Using closes the connection on every exit, including the Return inside it and any
        ' exception thrown by a query. That also ends every reader still open on it.
        Using ProCn As New SqlConnection(ProConn)
            ' ProRd stays open for the whole method, while each later command opens its own reader
            ' on this same connection. SqlClient allows that only when the connection string turns
            ' on MultipleActiveResultSets; without it the second ExecuteReader throws.
            ProCn.Open()
            ' The item row supplies every rule used later: unittype chooses one-unit or two-unit
            ' arithmetic, and mainunit and innerunit name the units a document row may carry.
            ' Unitnos is the number of inner units per main unit, decimal is how many digits hold
            ' the inner count, and itemcode drives the pooled queries. IID is an Integer, so
            ' concatenating it writes only digits into the text.
            Dim RowCmd As String = "SELECT itemmaster.*, itemmasteryear.opstock" _
            & " FROM itemmaster" _
            & " INNER JOIN itemmasteryear ON itemmaster.itemid=itemmasteryear.itemid" _
            & " WHERE itemmaster.itemid=" & IID & " and itemmaster.itemname=@IName and itemmaster.CompID =" & MyCompanyID & " and itemmasteryear.year=@AcYear"

            ' The item name and the year go in as parameters, while the id and the company are
            ' written into the query text.
            Dim ProCom As New SqlCommand(RowCmd, ProCn)
            ' If() swaps a Nothing name or year for an empty string, because a parameter whose
            ' value is Nothing counts as not supplied and the command fails. The same binding
            ' pattern repeats for every command below.
            ProCom.Parameters.AddWithValue("@IName", If(IName, ""))
            ProCom.Parameters.AddWithValue("@AcYear", If(CurAcYear, ""))
            Dim ProRd As SqlDataReader = ProCom.ExecuteReader()
            ' Only the first matching row is read. When there is none, all the work below is
            ' skipped and 0 is returned.
            If ProRd.HasRows Then
                ProRd.Read()
                ' MingleCompStock decides the scope of every query in this method. When it is
                ' True, rows are matched by item code, item name and year across all companies;
                ' otherwise by this item's id, MyCompanyID and the year.
                If MingleCompStock = True Then
                    Dim cmd4 As New SqlCommand("SELECT ItemMasterYear.OpStock FROM itemmaster" _
                                             & " INNER JOIN itemmasteryear ON ItemMaster.ItemID=ItemMasterYear.ItemID" _
                                             & " WHERE itemmaster.itemcode=@ItemCode and ItemMaster.itemname=@IName and ItemMasterYear.year=@AcYear", ProCn)
                    ' The pool key is the itemcode of the row found for this company. Items in
                    ' other companies count only if they share both that code and the exact name.
                    cmd4.Parameters.AddWithValue("@ItemCode", ProRd.Item("itemcode").ToString())
                    cmd4.Parameters.AddWithValue("@IName", If(IName, ""))
                    cmd4.Parameters.AddWithValue("@AcYear", If(CurAcYear, ""))
                    ' CloseConnection ties ProCn to this reader: closing or disposing Myrd4 would
                    ' also close the connection that every later command in this method still
                    ' needs.
                    Dim Myrd4 As SqlDataReader = cmd4.ExecuteReader(CommandBehavior.CloseConnection)
                    With Myrd4
                        Do While .Read()
                            ' The pool covers the same code and name in every company, this one
                            ' included. Each row is split the same way as a single company's opening
                            ' stock: the whole part goes to main units and the DecExtract result
                            ' to inner units.
                            PrvOpeningStock = PrvOpeningStock + Int(Myrd4.Item("opstock"))
                            If ProRd.Item("unittype") = "Multiple" Then
                                ' The decimal column of this company's row is applied to every
                                ' pooled row, so all companies' opening values are read with the
                                ' same digit count.
                                PrvOpeningStockQ = PrvOpeningStockQ + DecExtract(Myrd4.Item("opstock"), ProRd.Item("decimal"))
                            End If
                        Loop
                    End With
                Else
                    ' Int floors rather than truncates, and it applies to every unit type. A
                    ' one-unit item with opening stock 7.6 starts from 7, whereas the one-unit
                    ' movements below keep their fractions until the final Int.
                    PrvOpeningStock = Int(ProRd.Item("opstock"))
                    If ProRd.Item("unittype") = "Multiple" Then
                        PrvOpeningStockQ = DecExtract(ProRd.Item("opstock"), ProRd.Item("decimal"))
                    End If
                End If
                ' Purchase challans add to stock. In either branch each challan line is its own
                ' row, as main.inner values do not add as numbers. The date goes in as an
                ' MM/dd/yyyy literal, so it is read correctly only where the SQL Server session
                ' parses month before day.
                Dim PrvPurChallanQuery As String = ""
                ' The pooled text matches detail rows by their stored item code and name and
                ' ignores CompID. The per-company text uses the item id and MyCompanyID instead.
                ' Detail rows whose stored name differs from IName are therefore missed only in
                ' pooled mode.
                If MingleCompStock = True Then
                    PrvPurChallanQuery = "SELECT purdcsub.qty, purdcsub.qtyunit, purdcsub.free" _
                                         & " FROM purdcsub" _
                                         & " INNER JOIN PurDCMain ON PurDCMain.PurDCID = PurDCSub.PurDCID" _
                                         & " WHERE PurDCMain.DCRefDate <'" & Format(CurDate, "MM/dd/yyyy") & "' and purdcsub.itemcode=@ItemCode and purdcsub.itemname=@IName and purdcsub.year=@AcYear"
                Else
                    PrvPurChallanQuery = "SELECT purdcsub.qty, purdcsub.qtyunit, purdcsub.free" _
                                         & " FROM purdcsub" _
                                         & " INNER JOIN PurDCMain ON PurDCMain.PurDCID = PurDCSub.PurDCID" _
                                         & " WHERE PurDCMain.DCRefDate <'" & Format(CurDate, "MM/dd/yyyy") & "' and purdcsub.itemid=" & ProRd!itemid & " and purdcsub.CompID =" & MyCompanyID & " and purdcsub.year=@AcYear"
                End If
                ' Both query texts get all three parameters, even though the per-company text
                ' names only @AcYear. SQL Server accepts parameters a statement does not use, so
                ' one binding serves either branch.
                Dim cmd16 As New SqlCommand(PrvPurChallanQuery, ProCn)
                cmd16.Parameters.AddWithValue("@ItemCode", ProRd.Item("itemcode").ToString())
                cmd16.Parameters.AddWithValue("@IName", If(IName, ""))
                cmd16.Parameters.AddWithValue("@AcYear", If(CurAcYear, ""))
                Dim Myrd16 As SqlDataReader = cmd16.ExecuteReader()
                If Myrd16.HasRows Then
                    Do While Myrd16.Read()
                        ' For a two-unit item, a row booked in the main unit sends Int(qty) +
                        ' Int(free) to the main total and the DecExtract parts of both to the
                        ' inner total. A row booked in the inner unit adds only to the inner
                        ' total, and a row in any other unit is skipped. Inner units are not
                        ' carried into main units until the final sums, so the inner total may
                        ' grow past unitnos here.
                        If ProRd.Item("unittype") = "Multiple" Then
                            If Myrd16.Item("qtyunit") = ProRd.Item("mainunit") Then
                                PrvPurStock = PrvPurStock + Int(Myrd16.Item("qty")) + Int(Myrd16.Item("free"))
                                PrvPurStockQ = PrvPurStockQ + DecExtract(Myrd16.Item("qty"), ProRd.Item("decimal")) + DecExtract(Myrd16.Item("free"), ProRd.Item("decimal"))
                            ElseIf Myrd16.Item("qtyunit") = ProRd.Item("innerunit") Then
                                ' Int drops any fraction of an inner-unit quantity: qty 7.5 with
                                ' free 2 adds 9 inner units.
                                PrvPurStockQ = PrvPurStockQ + Int(Myrd16.Item("qty")) + Int(Myrd16.Item("free"))
                            End If
                        Else
                            ' Items not of type Multiple add qty plus free with their fractions
                            ' kept. Fractions are dropped only once, by the Int on the final
                            ' total.
                            PrvPurStock = PrvPurStock + Myrd16!qty + Myrd16!free
                        End If
                    Loop
                End If
                ' Purchase bills add to stock the same way purchase challans do, keyed on
                ' PurchaseDate and the bill header's Year. Bills whose BillType is 'DC Bill' are
                ' left out of this total.
                Dim PrvPBillChallanQuery As String = ""
                If MingleCompStock = True Then
                    PrvPBillChallanQuery = "SELECT PurBillDetail.Qty, PurBillDetail.QtyUnit, PurBillDetail.Free " _
                                             & "FROM PurBillDetail " _
                                             & "INNER JOIN PurBillMain ON PurBillDetail.PurBillID = PurBillMain.PurBillID " _
                                             & "WHERE PurBillMain.PurchaseDate <'" & Format(CurDate, "MM/dd/yyyy") & "' AND PurBillMain.Year = @AcYear AND PurBillDetail.itemcode=@ItemCode and purbilldetail.itemname=@IName AND PurBillMain.BillType <>'DC Bill'"
                Else
                    PrvPBillChallanQuery = "SELECT PurBillDetail.Qty, PurBillDetail.QtyUnit, PurBillDetail.Free FROM PurBillDetail" _
                                           & " INNER JOIN PurBillMain" _
                                           & " ON PurBillDetail.PurBillID = PurBillMain.PurBillID" _
                                           & " WHERE PurBillMain.PurchaseDate <'" & Format(CurDate, "MM/dd/yyyy") & "'" _
                                           & " AND PurBillMain.CompID = " & MyCompanyID & " AND PurBillMain.Year = @AcYear" _
                                           & " AND PurBillDetail.ItemID = " & ProRd!itemid & " AND PurBillMain.BillType <>'DC Bill'"
                End If
                Dim cmd29 As New SqlCommand(PrvPBillChallanQuery, ProCn)
                cmd29.Parameters.AddWithValue("@ItemCode", ProRd.Item("itemcode").ToString())
                cmd29.Parameters.AddWithValue("@IName", If(IName, ""))
                cmd29.Parameters.AddWithValue("@AcYear", If(CurAcYear, ""))
                Dim Myrd29 As SqlDataReader = cmd29.ExecuteReader()
                If Myrd29.HasRows Then
                    Do While Myrd29.Read()
                        If ProRd.Item("unittype") = "Multiple" Then
                            If Myrd29.Item("qtyunit") = ProRd.Item("mainunit") Then
                                ' Free quantities on a bill go into the same totals as the billed
                                ' quantity, for main and inner units alike.
                                PrvPurBillStock = PrvPurBillStock + Int(Myrd29.Item("qty")) + Int(Myrd29.Item("free"))
                                PrvPurBillStockQ = PrvPurBillStockQ + DecExtract(Myrd29.Item("qty"), ProRd.Item("decimal")) + DecExtract(Myrd29.Item("free"), ProRd.Item("decimal"))
                            ElseIf Myrd29.Item("qtyunit") = ProRd.Item("innerunit") Then
                                PrvPurBillStockQ = PrvPurBillStockQ + Int(Myrd29.Item("qty")) + Int(Myrd29.Item("free"))
                            End If
                        Else
                            PrvPurBillStock = PrvPurBillStock + Myrd29!qty + Myrd29!free
                        End If
                    Loop
                End If
                ' Purchase returns are taken away at the end, and only headers with ReturnType
                ' 'Purchase Return' count. Here the year and company filters sit on the detail
                ' rows rather than on the header.
                Dim PrvPurRetQuery As String = ""
                If MingleCompStock = True Then
                    PrvPurRetQuery = "SELECT PurReturnDetail.Qty, PurReturnDetail.QtyUnit, PurReturnDetail.Free" _
                                     & " FROM PurReturnDetail" _
                                     & " INNER JOIN PurReturnMain ON PurReturnDetail.PurReturnID = PurReturnMain.PurReturnID" _
                                     & " WHERE PurReturnMain.ReturnDate <'" & Format(CurDate, "MM/dd/yyyy") & "' and PurReturnMain.ReturnType = 'Purchase Return' AND PurReturnDetail.Year = @AcYear AND PurReturnDetail.itemcode=@ItemCode and PurReturnDetail.itemname=@IName"
                Else
                    PrvPurRetQuery = "SELECT PurReturnDetail.Qty, PurReturnDetail.QtyUnit, PurReturnDetail.Free" _
                                        & " FROM PurReturnDetail" _
                                        & " INNER JOIN PurReturnMain ON PurReturnDetail.PurReturnID = PurReturnMain.PurReturnID" _
                                        & " WHERE PurReturnMain.ReturnDate <'" & Format(CurDate, "MM/dd/yyyy") & "' and PurReturnMain.ReturnType = 'Purchase Return'" _
                                        & " AND PurReturnDetail.CompID = " & MyCompanyID & " AND PurReturnDetail.Year = @AcYear" _
                                        & " AND PurReturnDetail.ItemID =" & ProRd!itemid
                End If
                Dim cmd10 As New SqlCommand(PrvPurRetQuery, ProCn)
                cmd10.Parameters.AddWithValue("@ItemCode", ProRd.Item("itemcode").ToString())
                cmd10.Parameters.AddWithValue("@IName", If(IName, ""))
                cmd10.Parameters.AddWithValue("@AcYear", If(CurAcYear, ""))
                Dim Myrd10 As SqlDataReader = cmd10.ExecuteReader()
                If Myrd10.HasRows Then
                    Do While Myrd10.Read()
                        ' Returned free quantities come off together with the returned quantity,
                        ' mirroring how purchase rows add both.
                        If ProRd.Item("unittype") = "Multiple" Then
                            If Myrd10.Item("qtyunit") = ProRd.Item("mainunit") Then
                                PrvPurRetStock = PrvPurRetStock + Int(Myrd10.Item("qty")) + Int(Myrd10.Item("free"))
                                PrvPurRetStockQ = PrvPurRetStockQ + DecExtract(Myrd10.Item("qty"), ProRd.Item("decimal")) + DecExtract(Myrd10.Item("free"), ProRd.Item("decimal"))
                            ElseIf Myrd10.Item("qtyunit") = ProRd.Item("innerunit") Then
                                PrvPurRetStockQ = PrvPurRetStockQ + Int(Myrd10.Item("qty")) + Int(Myrd10.Item("free"))
                            End If
                        Else
                            PrvPurRetStock = PrvPurRetStock + Myrd10!qty + Myrd10!free
                        End If
                    Loop
                End If
                ' Sales challans reduce stock. Like purchase challans they are dated by DCRefDate
                ' and filtered by the detail row's year.
                Dim PrvSalChallanQuery As String = ""
                If MingleCompStock = True Then
                    PrvSalChallanQuery = "SELECT salesdcsub.qty, salesdcsub.qtyunit, salesdcsub.free" _
                                         & " FROM salesdcsub" _
                                         & " INNER JOIN SalesDCMain ON SalesDCMain.SalesDCID = SalesDCSub.SalesDCID" _
                                         & " WHERE SalesDCMain.DCRefDate <'" & Format(CurDate, "MM/dd/yyyy") & "' and Salesdcsub.itemcode=@ItemCode and SalesDCSub.itemname=@IName and Salesdcsub.year=@AcYear"
                Else
                    PrvSalChallanQuery = "SELECT salesdcsub.qty, salesdcsub.qtyunit, salesdcsub.free" _
                                         & " FROM salesdcsub" _
                                         & " INNER JOIN SalesDCMain ON SalesDCMain.SalesDCID = SalesDCSub.SalesDCID" _
                                         & " WHERE SalesDCMain.DCRefDate <'" & Format(CurDate, "MM/dd/yyyy") & "' and Salesdcsub.itemid=" & ProRd!itemid & " and Salesdcsub.CompID =" & MyCompanyID & " and Salesdcsub.year=@AcYear"
                End If
                Dim cmd13 As New SqlCommand(PrvSalChallanQuery, ProCn)
                cmd13.Parameters.AddWithValue("@ItemCode", ProRd.Item("itemcode").ToString())
                cmd13.Parameters.AddWithValue("@IName", If(IName, ""))
                cmd13.Parameters.AddWithValue("@AcYear", If(CurAcYear, ""))
                Dim Myrd13 As SqlDataReader = cmd13.ExecuteReader()
                If Myrd13.HasRows Then
                    Do While Myrd13.Read()
                        If ProRd.Item("unittype") = "Multiple" Then
                            If Myrd13.Item("qtyunit") = ProRd.Item("mainunit") Then
                                ' Free quantities on a sales challan leave stock together with the
                                ' charged quantity.
                                PrvSalStock = PrvSalStock + Int(Myrd13.Item("qty")) + Int(Myrd13.Item("free"))
                                PrvSalStockQ = PrvSalStockQ + DecExtract(Myrd13.Item("qty"), ProRd.Item("decimal")) + DecExtract(Myrd13.Item("free"), ProRd.Item("decimal"))
                            ElseIf Myrd13.Item("qtyunit") = ProRd.Item("innerunit") Then
                                PrvSalStockQ = PrvSalStockQ + Int(Myrd13.Item("qty")) + Int(Myrd13.Item("free"))
                            End If
                        Else
                            PrvSalStock = PrvSalStock + Myrd13!qty + Myrd13!free
                        End If
                    Loop
                End If
                ' Only sales bill lines whose IsCancelled column equals 'False' are taken away, so
                ' cancelled lines leave stock untouched. Bills of type 'DC Bill' are excluded
                ' here, as with purchases.
                Dim PrvSBillChallanQuery As String = ""
                If MingleCompStock = True Then
                    PrvSBillChallanQuery = "SELECT SalesBillDetail.Qty, SalesBillDetail.QtyUnit, SalesBillDetail.Free" _
                                             & " FROM SalesBillDetail" _
                                             & " INNER JOIN SalesBillMain ON SalesBillDetail.SalesBillID = SalesBillMain.SalesBillID" _
                                             & " WHERE SalesBillDetail.IsCancelled='False' and SalesBillMain.SalesDate <'" & Format(CurDate, "MM/dd/yyyy") & "'" _
                                             & " AND SalesBillMain.Year = @AcYear" _
                                             & " AND SalesBillDetail.itemcode=@ItemCode and SalesBillDetail.itemname=@IName AND SalesBillMain.BillType <>'DC Bill'"
                Else
                    PrvSBillChallanQuery = "SELECT SalesBillDetail.Qty, SalesBillDetail.QtyUnit, SalesBillDetail.Free" _
                                           & " FROM SalesBillDetail" _
                                           & " INNER JOIN SalesBillMain ON SalesBillDetail.SalesBillID = SalesBillMain.SalesBillID" _
                                           & " WHERE SalesBillDetail.IsCancelled='False' and SalesBillMain.SalesDate <'" & Format(CurDate, "MM/dd/yyyy") & "' AND SalesBillMain.CompID = " & MyCompanyID & " AND SalesBillMain.Year = @AcYear" _
                                           & " AND SalesBillDetail.ItemID = " & ProRd!itemid _
                                           & " AND SalesBillMain.BillType <>'DC Bill'"
                End If
                Dim cmd30 As New SqlCommand(PrvSBillChallanQuery, ProCn)
                cmd30.Parameters.AddWithValue("@ItemCode", ProRd.Item("itemcode").ToString())
                cmd30.Parameters.AddWithValue("@IName", If(IName, ""))
                cmd30.Parameters.AddWithValue("@AcYear", If(CurAcYear, ""))
                Dim Myrd30 As SqlDataReader = cmd30.ExecuteReader()
                If Myrd30.HasRows Then
                    Do While Myrd30.Read()
                        If ProRd.Item("unittype") = "Multiple" Then
                            If Myrd30.Item("qtyunit") = ProRd.Item("mainunit") Then
                                PrvSalBillStock = PrvSalBillStock + Int(Myrd30.Item("qty")) + Int(Myrd30.Item("free"))
                                PrvSalBillStockQ = PrvSalBillStockQ + DecExtract(Myrd30.Item("qty"), ProRd.Item("decimal")) + DecExtract(Myrd30.Item("free"), ProRd.Item("decimal"))
                            ElseIf Myrd30.Item("qtyunit") = ProRd.Item("innerunit") Then
                                PrvSalBillStockQ = PrvSalBillStockQ + Int(Myrd30.Item("qty")) + Int(Myrd30.Item("free"))
                            End If
                        Else
                            PrvSalBillStock = PrvSalBillStock + Myrd30!qty + Myrd30!free
                        End If
                    Loop
                End If
                ' Sales returns add back to stock, and only headers with ReturnType 'Sales Return'
                ' qualify.
                Dim PrvSalRetQuery As String = ""
                If MingleCompStock = True Then
                    PrvSalRetQuery = "SELECT SalesReturnDetail.Qty, SalesReturnDetail.QtyUnit, SalesReturnDetail.Free" _
                                     & " FROM SalesReturnDetail" _
                                     & " INNER JOIN SalesReturnMain ON SalesReturnDetail.SalesReturnID = SalesReturnMain.SalesReturnID" _
                                     & " WHERE SalesReturnMain.ReturnDate <'" & Format(CurDate, "MM/dd/yyyy") & "' and SalesReturnMain.ReturnType = 'Sales Return' AND SalesReturnDetail.Year = @AcYear AND SalesReturnDetail.itemcode=@ItemCode and SalesReturnDetail.itemname=@IName"
                Else
                    PrvSalRetQuery = "SELECT SalesReturnDetail.Qty, SalesReturnDetail.QtyUnit, SalesReturnDetail.Free" _
                                        & " FROM SalesReturnDetail" _
                                        & " INNER JOIN SalesReturnMain ON SalesReturnDetail.SalesReturnID = SalesReturnMain.SalesReturnID" _
                                        & " WHERE SalesReturnMain.ReturnDate <'" & Format(CurDate, "MM/dd/yyyy") & "' and SalesReturnMain.ReturnType = 'Sales Return'" _
                                        & " AND SalesReturnDetail.CompID = " & MyCompanyID & " AND SalesReturnDetail.Year = @AcYear" _
                                        & " AND SalesReturnDetail.ItemID =" & ProRd!itemid
                End If
                Dim cmd14 As New SqlCommand(PrvSalRetQuery, ProCn)
                cmd14.Parameters.AddWithValue("@ItemCode", ProRd.Item("itemcode").ToString())
                cmd14.Parameters.AddWithValue("@IName", If(IName, ""))
                cmd14.Parameters.AddWithValue("@AcYear", If(CurAcYear, ""))
                Dim Myrd14 As SqlDataReader = cmd14.ExecuteReader()
                If Myrd14.HasRows Then
                    Do While Myrd14.Read()
                        ' Free units on a sales return come back along with the quantity, the
                        ' reverse of a sales bill.
                        If ProRd.Item("unittype") = "Multiple" Then
                            If Myrd14.Item("qtyunit") = ProRd.Item("mainunit") Then
                                PrvSalRetStock = PrvSalRetStock + Int(Myrd14.Item("qty")) + Int(Myrd14.Item("free"))
                                PrvSalRetStockQ = PrvSalRetStockQ + DecExtract(Myrd14.Item("qty"), ProRd.Item("decimal")) + DecExtract(Myrd14.Item("free"), ProRd.Item("decimal"))
                            ElseIf Myrd14.Item("qtyunit") = ProRd.Item("innerunit") Then
                                PrvSalRetStockQ = PrvSalRetStockQ + Int(Myrd14.Item("qty")) + Int(Myrd14.Item("free"))
                            End If
                        Else
                            PrvSalRetStock = PrvSalRetStock + Myrd14!qty + Myrd14!free
                        End If
                    Loop
                End If
                ' KitProSub rows in which this item is the produced item add to stock. These rows
                ' have no free column, and their quantity and unit come from proqty and prounit,
                ' so the unit test below reads prounit.
                Dim PrvProdDCQuery As String = "" 'KitPro DC Other
                If MingleCompStock = True Then
                    ' The pooled text matches KitProSub on its own itemcode and itemname. The
                    ' per-company text matches kitprosub.itemid and takes the company and year
                    ' from kitpromain.
                    PrvProdDCQuery = "SELECT proqty, prounit" _
                                     & " FROM kitprosub INNER JOIN kitpromain ON kitprosub.proid=kitpromain.proid" _
                                     & " WHERE kitpromain.date <'" & Format(CurDate, "MM/dd/yyyy") & "' AND kitpromain.Year = @AcYear AND kitprosub.itemcode=@ItemCode and KitProSub.itemname=@IName"
                Else
                    PrvProdDCQuery = "SELECT proqty, prounit" _
                                     & " FROM kitprosub INNER JOIN kitpromain ON kitprosub.proid=kitpromain.proid" _
                                     & " WHERE kitpromain.date <'" & Format(CurDate, "MM/dd/yyyy") & "'" _
                                     & " AND kitpromain.CompID = " & MyCompanyID & " AND kitpromain.Year = @AcYear" _
                                     & " AND kitprosub.itemid = " & ProRd!itemid
                End If
                Dim cmd20 As New SqlCommand(PrvProdDCQuery, ProCn)
                cmd20.Parameters.AddWithValue("@ItemCode", ProRd.Item("itemcode").ToString())
                cmd20.Parameters.AddWithValue("@IName", If(IName, ""))
                cmd20.Parameters.AddWithValue("@AcYear", If(CurAcYear, ""))
                Dim Myrd20 As SqlDataReader = cmd20.ExecuteReader()
                If Myrd20.HasRows Then
                    Do While Myrd20.Read()
                        If ProRd.Item("unittype") = "Multiple" Then
                            ' Kit output is split like any other row: a main-unit proqty gives its
                            ' whole part to main and its DecExtract part to inner, and an
                            ' inner-unit proqty adds Int(proqty) to inner.
                            If Myrd20.Item("prounit") = ProRd.Item("mainunit") Then
                                PrvProdDCStock = PrvProdDCStock + Int(Myrd20.Item("proqty"))
                                PrvProdDCStockQ = PrvProdDCStockQ + DecExtract(Myrd20.Item("proqty"), ProRd.Item("decimal"))
                            ElseIf Myrd20.Item("prounit") = ProRd.Item("innerunit") Then
                                PrvProdDCStockQ = PrvProdDCStockQ + Int(Myrd20.Item("proqty"))
                            End If
                        Else
                            PrvProdDCStock = PrvProdDCStock + Myrd20!proqty
                        End If
                    Loop
                End If
                ' Kit production also uses up components. Each KitProsub row is joined to the
                ' KitMaster rows of the kit it made. Where this item is one of those components,
                ' its per-kit Qty times the produced ProQty is taken away at the end.
                Dim PrvKitQuery As String = ""
                If MingleCompStock = True Then
                    ' Grouping by KitMaster.Qty, QtyUnit and ProUnit merges all kit runs into one
                    ' row per combination with ProQty summed. Since Qty is the same within a
                    ' group, the products below equal what separate runs would give.
                    PrvKitQuery = "SELECT KitMaster.Qty as qty, KitMaster.QtyUnit, sum(KitProsub.ProQty) as proqty, KitProsub.ProUnit" _
                                  & " FROM KitProsub" _
                                  & " INNER JOIN KitMaster ON KitProsub.itemid = KitMaster.KitID" _
                                  & " INNER JOIN kitpromain ON kitprosub.proid=kitpromain.proid" _
                                  & " WHERE kitpromain.date <'" & Format(CurDate, "MM/dd/yyyy") & "' and KitMaster.itemcode=@ItemCode" _
                                  & " AND KitMaster.ItemName = @IName AND KitProsub.Year =@AcYear" _
                                  & " GROUP BY KitMaster.Qty, KitMaster.QtyUnit, KitProsub.ProUnit"
                Else
                    ' The per-company text has no GROUP BY, so each kit run arrives as its own
                    ' row. It matches KitMaster.ItemID to IID, which equals ProRd!itemid because
                    ' the lookup required it.
                    PrvKitQuery = "SELECT KitMaster.Qty, KitMaster.QtyUnit, KitProsub.ProQty, KitProsub.ProUnit" _
                                  & " FROM KitProsub" _
                                  & " INNER JOIN KitMaster ON KitProsub.itemid = KitMaster.KitID" _
                                  & " INNER JOIN kitpromain ON kitprosub.proid=kitpromain.proid" _
                                  & " WHERE kitpromain.date <'" & Format(CurDate, "MM/dd/yyyy") & "' and KitMaster.ItemID = " & IID _
                                  & " AND KitMaster.ItemName = @IName AND KitMaster.compid = " & MyCompanyID _
                                  & " AND KitProsub.Year =@AcYear"
                End If
                Dim cmd9 As New SqlCommand(PrvKitQuery, ProCn)
                cmd9.Parameters.AddWithValue("@ItemCode", ProRd.Item("itemcode").ToString())
                cmd9.Parameters.AddWithValue("@IName", If(IName, ""))
                cmd9.Parameters.AddWithValue("@AcYear", If(CurAcYear, ""))
                Dim Myrd9 As SqlDataReader = cmd9.ExecuteReader()
                If Myrd9.HasRows Then
                    Do While Myrd9.Read()
                        ' Unlike every other block, the kit total is carried into main units after
                        ' each row. Example with unitnos 12: an inner-unit row with qty 4 and
                        ' proQty 5 adds 20 inner units. Int(20 / 12) = 1 then moves to the main
                        ' total, and 20 Mod 12 = 8 stays inner.
                        If ProRd.Item("unittype") = "Multiple" Then
                            If Myrd9.Item("qtyunit") = ProRd.Item("mainunit") Then
                                PrvKitStock = PrvKitStock + (Int(Myrd9.Item("qty")) * Myrd9.Item("proQty"))
                                ' The inner share of a main-unit kit quantity is multiplied by the
                                ' produced count before the carry, so several kits' inner parts
                                ' can roll over into whole main units.
                                PrvKitStockQ = PrvKitStockQ + (DecExtract(Myrd9.Item("qty"), ProRd.Item("decimal")) * Myrd9.Item("proQty"))
                                PrvKitStock = PrvKitStock + Int(PrvKitStockQ / ProRd.Item("unitnos"))
                                PrvKitStockQ = PrvKitStockQ Mod ProRd.Item("unitnos")
                            ElseIf Myrd9.Item("qtyunit") = ProRd.Item("innerunit") Then
                                PrvKitStockQ = PrvKitStockQ + (Myrd9.Item("qty") * Myrd9.Item("proQty"))
                                PrvKitStock = PrvKitStock + Int(PrvKitStockQ / ProRd.Item("unitnos"))
                                PrvKitStockQ = PrvKitStockQ Mod ProRd.Item("unitnos")
                            End If
                        ElseIf ProRd.Item("unittype") = "Single" Then
                            ' For Single items, the raw Qty times ProQty is added with any
                            ' fraction, which is left for the final Int.
                            PrvKitStock = PrvKitStock + (Myrd9.Item("qty") * Myrd9.Item("proQty"))
                        End If
                    Loop
                End If
                ' SubInDC rows add to stock. These and all the remaining document kinds have no
                ' free column, so only qty is summed.
                Dim PrvSubInChallanQuery As String = ""
                If MingleCompStock = True Then
                    PrvSubInChallanQuery = "SELECT SubInDCSub.qty, SubInDCSub.qtyunit" _
                                           & " FROM SubInDCSub" _
                                           & " INNER JOIN SubInDCMain ON SubInDCMain.SubDCID = SubInDCSub.SubDCID" _
                                           & " WHERE SubInDCMain.DCRefDate <'" & Format(CurDate, "MM/dd/yyyy") & "' and SubInDCSub.itemcode=@ItemCode and SubInDCSub.itemname=@IName and SubInDCSub.year=@AcYear"
                Else
                    PrvSubInChallanQuery = "SELECT SubInDCSub.qty, SubInDCSub.qtyunit" _
                                           & " FROM SubInDCSub" _
                                           & " INNER JOIN SubInDCMain ON SubInDCMain.SubDCID = SubInDCSub.SubDCID" _
                                           & " WHERE SubInDCMain.DCRefDate <'" & Format(CurDate, "MM/dd/yyyy") & "' and SubInDCSub.itemid=" & ProRd!itemid & " and SubInDCSub.CompID =" & MyCompanyID & " and SubInDCSub.year=@AcYear"
                End If
                Dim cmd17 As New SqlCommand(PrvSubInChallanQuery, ProCn)
                cmd17.Parameters.AddWithValue("@ItemCode", ProRd.Item("itemcode").ToString())
                cmd17.Parameters.AddWithValue("@IName", If(IName, ""))
                cmd17.Parameters.AddWithValue("@AcYear", If(CurAcYear, ""))
                Dim Myrd17 As SqlDataReader = cmd17.ExecuteReader()
                If Myrd17.HasRows Then
                    Do While Myrd17.Read()
                        If ProRd.Item("unittype") = "Multiple" Then
                            If Myrd17.Item("qtyunit") = ProRd.Item("mainunit") Then
                                PrvSubStock = PrvSubStock + Int(Myrd17.Item("qty"))
                                PrvSubStockQ = PrvSubStockQ + DecExtract(Myrd17.Item("qty"), ProRd.Item("decimal"))
                            ElseIf Myrd17.Item("qtyunit") = ProRd.Item("innerunit") Then
                                PrvSubStockQ = PrvSubStockQ + Int(Myrd17.Item("qty"))
                            End If
                        Else
                            PrvSubStock = PrvSubStock + Myrd17!qty
                        End If
                    Loop
                End If
                ' SubOutDC rows are subtracted at the end, matched on the same DCRefDate and year
                ' columns as SubInDC.
                Dim PrvSubOutChallanQuery As String = ""
                If MingleCompStock = True Then
                    PrvSubOutChallanQuery = "SELECT SubOutDCSub.qty, SubOutDCSub.qtyunit" _
                                           & " FROM SubOutDCSub" _
                                           & " INNER JOIN SubOutDCMain ON SubOutDCMain.SubDCID = SubOutDCSub.SubDCID" _
                                           & " WHERE SubOutDCMain.DCRefDate <'" & Format(CurDate, "MM/dd/yyyy") & "' and SubOutDCSub.itemcode=@ItemCode and SubOutDCSub.itemname=@IName and SubOutDCSub.year=@AcYear"
                Else
                    PrvSubOutChallanQuery = "SELECT SubOutDCSub.qty, SubOutDCSub.qtyunit" _
                                           & " FROM SubOutDCSub" _
                                           & " INNER JOIN SubOutDCMain ON SubOutDCMain.SubDCID = SubOutDCSub.SubDCID" _
                                           & " WHERE SubOutDCMain.DCRefDate <'" & Format(CurDate, "MM/dd/yyyy") & "' and SubOutDCSub.itemid=" & ProRd!itemid & " and SubOutDCSub.CompID =" & MyCompanyID & " and SubOutDCSub.year=@AcYear"
                End If
                Dim cmd21 As New SqlCommand(PrvSubOutChallanQuery, ProCn)
                cmd21.Parameters.AddWithValue("@ItemCode", ProRd.Item("itemcode").ToString())
                cmd21.Parameters.AddWithValue("@IName", If(IName, ""))
                cmd21.Parameters.AddWithValue("@AcYear", If(CurAcYear, ""))
                Dim Myrd21 As SqlDataReader = cmd21.ExecuteReader()
                If Myrd21.HasRows Then
                    Do While Myrd21.Read()
                        If ProRd.Item("unittype") = "Multiple" Then
                            If Myrd21.Item("qtyunit") = ProRd.Item("mainunit") Then
                                PrvSubOutStock = PrvSubOutStock + Int(Myrd21.Item("qty"))
                                PrvSubOutStockQ = PrvSubOutStockQ + DecExtract(Myrd21.Item("qty"), ProRd.Item("decimal"))
                            ElseIf Myrd21.Item("qtyunit") = ProRd.Item("innerunit") Then
                                PrvSubOutStockQ = PrvSubOutStockQ + Int(Myrd21.Item("qty"))
                            End If
                        Else
                            PrvSubOutStock = PrvSubOutStock + Myrd21!qty
                        End If
                    Loop
                End If
                ' Daily usage comes from a single table with no header join, dated by its own Date
                ' column, and its quantities are taken away.
                Dim PrvDailyUsageQuery As String = ""
                If MingleCompStock = True Then
                    ' Without a header table, the pooled text filters dailyusage's own itemcode,
                    ' itemname and year columns.
                    PrvDailyUsageQuery = "SELECT qty, qtyunit" _
                                         & " FROM dailyusage" _
                                         & " WHERE Date <'" & Format(CurDate, "MM/dd/yyyy") & "' and itemcode=@ItemCode and itemname=@IName and year=@AcYear"
                Else
                    PrvDailyUsageQuery = "SELECT qty, qtyunit" _
                                         & " FROM dailyusage" _
                                         & " WHERE Date <'" & Format(CurDate, "MM/dd/yyyy") & "' and itemid=" & ProRd!itemid & " and CompID =" & MyCompanyID & " and year=@AcYear"
                End If
                Dim cmd27 As New SqlCommand(PrvDailyUsageQuery, ProCn)
                cmd27.Parameters.AddWithValue("@ItemCode", ProRd.Item("itemcode").ToString())
                cmd27.Parameters.AddWithValue("@IName", If(IName, ""))
                cmd27.Parameters.AddWithValue("@AcYear", If(CurAcYear, ""))
                Dim Myrd27 As SqlDataReader = cmd27.ExecuteReader()
                If Myrd27.HasRows Then
                    Do While Myrd27.Read()
                        If ProRd.Item("unittype") = "Multiple" Then
                            If Myrd27.Item("qtyunit") = ProRd.Item("mainunit") Then
                                PrvUsageStock = PrvUsageStock + Int(Myrd27.Item("qty"))
                                PrvUsageStockQ = PrvUsageStockQ + DecExtract(Myrd27.Item("qty"), ProRd.Item("decimal"))
                            ElseIf Myrd27.Item("qtyunit") = ProRd.Item("innerunit") Then
                                PrvUsageStockQ = PrvUsageStockQ + Int(Myrd27.Item("qty"))
                            End If
                        Else
                            PrvUsageStock = PrvUsageStock + Myrd27!qty
                        End If
                    Loop
                End If
                ' JobInDC rows add to stock; among the job documents read here, only these do.
                Dim PrvJobInDCQuery As String = ""
                If MingleCompStock = True Then
                    PrvJobInDCQuery = "SELECT JobInDCSub.qty, JobInDCSub.qtyunit" _
                                     & " FROM JobInDCSub" _
                                     & " INNER JOIN JobInDCMain ON JobInDCMain.JobInDCID = JobInDCSub.JobInDCID" _
                                     & " WHERE JobInDCMain.DCRefDate <'" & Format(CurDate, "MM/dd/yyyy") & "' and JobInDCSub.itemcode=@ItemCode and JobInDCSub.itemname=@IName and JobInDCSub.year=@AcYear"
                Else
                    PrvJobInDCQuery = "SELECT JobInDCSub.qty, JobInDCSub.qtyunit" _
                                     & " FROM JobInDCSub" _
                                     & " INNER JOIN JobInDCMain ON JobInDCMain.JobInDCID = JobInDCSub.JobInDCID" _
                                     & " WHERE JobInDCMain.DCRefDate <'" & Format(CurDate, "MM/dd/yyyy") & "' and JobInDCSub.itemid=" & ProRd!itemid & " and JobInDCSub.CompID =" & MyCompanyID & " and JobInDCSub.year=@AcYear"
                End If
                Dim cmd28 As New SqlCommand(PrvJobInDCQuery, ProCn)
                cmd28.Parameters.AddWithValue("@ItemCode", ProRd.Item("itemcode").ToString())
                cmd28.Parameters.AddWithValue("@IName", If(IName, ""))
                cmd28.Parameters.AddWithValue("@AcYear", If(CurAcYear, ""))
                Dim Myrd28 As SqlDataReader = cmd28.ExecuteReader()
                If Myrd28.HasRows Then
                    Do While Myrd28.Read()
                        If ProRd.Item("unittype") = "Multiple" Then
                            If Myrd28.Item("qtyunit") = ProRd.Item("mainunit") Then
                                PrvJobStock = PrvJobStock + Int(Myrd28.Item("qty"))
                                PrvJobStockQ = PrvJobStockQ + DecExtract(Myrd28.Item("qty"), ProRd.Item("decimal"))
                            ElseIf Myrd28.Item("qtyunit") = ProRd.Item("innerunit") Then
                                PrvJobStockQ = PrvJobStockQ + Int(Myrd28.Item("qty"))
                            End If
                        Else
                            PrvJobStock = PrvJobStock + Myrd28!qty
                        End If
                    Loop
                End If
                ' DailyPro rows add to stock. Like kit production, they are read through proqty
                ' and prounit.
                Dim PrvProdDCQueryRun As String = ""
                If MingleCompStock = True Then
                    PrvProdDCQueryRun = "SELECT proqty, prounit" _
                                     & " FROM DailyPro WHERE Date <'" & Format(CurDate, "MM/dd/yyyy") & "' and itemcode=@ItemCode and itemname=@IName and year=@AcYear"
                Else
                    PrvProdDCQueryRun = "SELECT proqty, prounit" _
                                     & " FROM DailyPro" _
                                     & " WHERE Date <'" & Format(CurDate, "MM/dd/yyyy") & "'" _
                                     & " and itemid=" & ProRd!itemid _
                                     & " and CompID =" & MyCompanyID _
                                     & " and year=@AcYear"
                End If
                Dim cmd33 As New SqlCommand(PrvProdDCQueryRun, ProCn)
                cmd33.Parameters.AddWithValue("@ItemCode", ProRd.Item("itemcode").ToString())
                cmd33.Parameters.AddWithValue("@IName", If(IName, ""))
                cmd33.Parameters.AddWithValue("@AcYear", If(CurAcYear, ""))
                Dim Myrd33 As SqlDataReader = cmd33.ExecuteReader()
                If Myrd33.HasRows Then
                    Do While Myrd33.Read()
                        If ProRd.Item("unittype") = "Multiple" Then
                            If Myrd33.Item("prounit") = ProRd.Item("mainunit") Then
                                PrvDailyProStock = PrvDailyProStock + Int(Myrd33.Item("proqty"))
                                PrvDailyProStockQ = PrvDailyProStockQ + DecExtract(Myrd33.Item("proqty"), ProRd.Item("decimal"))
                            ElseIf Myrd33.Item("prounit") = ProRd.Item("innerunit") Then
                                PrvDailyProStockQ = PrvDailyProStockQ + Int(Myrd33.Item("proqty"))
                            End If
                        Else
                            PrvDailyProStock = PrvDailyProStock + Myrd33!proqty
                        End If
                    Loop
                End If
                ' Only job bills with BillType 'Direct Bill' are taken away, dated by
                ' JobBillRefDate. Job bills of any other type are not counted.
                Dim PrvJobBillQuery As String = ""
                If MingleCompStock = True Then
                    PrvJobBillQuery = "SELECT JobBillDetail.Qty, JobBillDetail.QtyUnit" _
                                      & " FROM JobBillDetail" _
                                      & " INNER JOIN JobBillMain ON JobBillDetail.JobBillID = JobBillMain.JobBillID" _
                                      & " WHERE JobBillMain.BillType='Direct Bill' and JobBillMain.JobBillRefDate <'" & Format(CurDate, "MM/dd/yyyy") & "'" _
                                      & " AND JobBillMain.Year = @AcYear AND JobBillDetail.itemcode=@ItemCode and JobBillDetail.itemname=@IName"
                Else
                    PrvJobBillQuery = "SELECT JobBillDetail.Qty, JobBillDetail.QtyUnit" _
                                      & " FROM JobBillDetail" _
                                      & " INNER JOIN JobBillMain ON JobBillDetail.JobBillID = JobBillMain.JobBillID" _
                                      & " WHERE JobBillMain.BillType='Direct Bill' and JobBillMain.JobBillRefDate <'" & Format(CurDate, "MM/dd/yyyy") & "'" _
                                      & " AND JobBillMain.CompID = " & MyCompanyID & " AND JobBillMain.Year = @AcYear" _
                                      & " AND JobBillDetail.ItemID = " & ProRd!itemid
                End If
                Dim cmd15 As New SqlCommand(PrvJobBillQuery, ProCn)
                cmd15.Parameters.AddWithValue("@ItemCode", ProRd.Item("itemcode").ToString())
                cmd15.Parameters.AddWithValue("@IName", If(IName, ""))
                cmd15.Parameters.AddWithValue("@AcYear", If(CurAcYear, ""))
                Dim Myrd15 As SqlDataReader = cmd15.ExecuteReader()
                If Myrd15.HasRows Then
                    Do While Myrd15.Read()
                        If ProRd.Item("unittype") = "Multiple" Then
                            If Myrd15.Item("qtyunit") = ProRd.Item("mainunit") Then
                                ' Job bills have no free column, so the main and inner totals take
                                ' only qty.
                                PrvJobBillStock = PrvJobBillStock + Int(Myrd15.Item("qty"))
                                PrvJobBillStockQ = PrvJobBillStockQ + DecExtract(Myrd15.Item("qty"), ProRd.Item("decimal"))
                            ElseIf Myrd15.Item("qtyunit") = ProRd.Item("innerunit") Then
                                PrvJobBillStockQ = PrvJobBillStockQ + Int(Myrd15.Item("qty"))

                            End If
                        Else
                            PrvJobBillStock = PrvJobBillStock + Myrd15!qty
                        End If
                    Loop
                End If
                ' JobCardMain is read without a detail table. Each job card's own qty and qtyunit,
                ' dated by OrderDate, feed the Run totals, which are subtracted.
                Dim PrvJobCardQuery As String = ""
                If MingleCompStock = True Then
                    PrvJobCardQuery = "SELECT qty, qtyunit" _
                                         & " FROM JobCardMain WHERE OrderDate <'" & Format(CurDate, "MM/dd/yyyy") & "' and itemcode=@ItemCode and itemname=@IName and year=@AcYear"
                Else
                    PrvJobCardQuery = "SELECT qty, qtyunit" _
                                         & " FROM JobCardMain WHERE OrderDate <'" & Format(CurDate, "MM/dd/yyyy") & "' and itemid=" & ProRd!itemid & " and CompID =" & MyCompanyID & " and year=@AcYear"
                End If
                Dim cmd32 As New SqlCommand(PrvJobCardQuery, ProCn)
                cmd32.Parameters.AddWithValue("@ItemCode", ProRd.Item("itemcode").ToString())
                cmd32.Parameters.AddWithValue("@IName", If(IName, ""))
                cmd32.Parameters.AddWithValue("@AcYear", If(CurAcYear, ""))
                Dim Myrd32 As SqlDataReader = cmd32.ExecuteReader()
                If Myrd32.HasRows Then
                    Do While Myrd32.Read()
                        If ProRd.Item("unittype") = "Multiple" Then
                            If Myrd32.Item("qtyunit") = ProRd.Item("mainunit") Then
                                ' Job card quantities follow the usual main and inner split even
                                ' though they come straight from a header table.
                                PrvRunStock = PrvRunStock + Int(Myrd32.Item("qty"))
                                PrvRunStockQ = PrvRunStockQ + DecExtract(Myrd32.Item("qty"), ProRd.Item("decimal"))
                            ElseIf Myrd32.Item("qtyunit") = ProRd.Item("innerunit") Then
                                PrvRunStockQ = PrvRunStockQ + Int(Myrd32.Item("qty"))
                            End If
                        Else
                            PrvRunStock = PrvRunStock + Myrd32!qty
                        End If
                    Loop
                End If
                ' JobOutDC rows are subtracted and are read like the other challan tables.
                Dim PrvJobOutDCQuery As String = ""
                If MingleCompStock = True Then
                    PrvJobOutDCQuery = "SELECT JobOutDCSub.qty, JobOutDCSub.qtyunit" _
                                       & " FROM JobOutDCSub" _
                                       & " INNER JOIN JobOutDCMain ON JobOutDCMain.JobDCID = JobOutDCSub.JobDCID" _
                                       & " WHERE JobOutDCMain.DCRefDate <'" & Format(CurDate, "MM/dd/yyyy") & "' and JobOutDCSub.itemcode=@ItemCode and JobOutDCSub.itemname=@IName and JobOutDCSub.year=@AcYear"
                Else
                    PrvJobOutDCQuery = "SELECT JobOutDCSub.qty, JobOutDCSub.qtyunit" _
                                       & " FROM JobOutDCSub" _
                                       & " INNER JOIN JobOutDCMain ON JobOutDCMain.JobDCID = JobOutDCSub.JobDCID" _
                                       & " WHERE JobOutDCMain.DCRefDate <'" & Format(CurDate, "MM/dd/yyyy") & "' and JobOutDCSub.itemid=" & ProRd!itemid & " and JobOutDCSub.CompID =" & MyCompanyID & " and JobOutDCSub.year=@AcYear"
                End If
                Dim cmd31 As New SqlCommand(PrvJobOutDCQuery, ProCn)
                cmd31.Parameters.AddWithValue("@ItemCode", ProRd.Item("itemcode").ToString())
                cmd31.Parameters.AddWithValue("@IName", If(IName, ""))
                cmd31.Parameters.AddWithValue("@AcYear", If(CurAcYear, ""))
                Dim Myrd31 As SqlDataReader = cmd31.ExecuteReader()
                If Myrd31.HasRows Then
                    Do While Myrd31.Read()
                        If ProRd.Item("unittype") = "Multiple" Then
                            If Myrd31.Item("qtyunit") = ProRd.Item("mainunit") Then
                                PrvJobOutStock = PrvJobOutStock + Int(Myrd31.Item("qty"))
                                PrvJobOutStockQ = PrvJobOutStockQ + DecExtract(Myrd31.Item("qty"), ProRd.Item("decimal"))
                            ElseIf Myrd31.Item("qtyunit") = ProRd.Item("innerunit") Then
                                PrvJobOutStockQ = PrvJobOutStockQ + Int(Myrd31.Item("qty"))
                            End If
                        Else
                            PrvJobOutStock = PrvJobOutStock + Myrd31!qty
                        End If
                    Loop
                End If
                ' Rental lines reduce stock under the same two filters as sales bills: a detail
                ' IsCancelled of 'False' and a BillType other than 'DC Bill'.
                Dim PrvRentalBillQuery As String = ""
                If MingleCompStock = True Then
                    PrvRentalBillQuery = "SELECT RentalDetail.Qty, RentalDetail.QtyUnit" _
                                         & " FROM RentalDetail" _
                                         & " INNER JOIN RentalMain ON RentalDetail.RentalBillID = RentalMain.RentalBillID" _
                                         & " WHERE RentalDetail.IsCancelled='False' and RentalMain.RentalDate <'" & Format(CurDate, "MM/dd/yyyy") & "'" _
                                         & " AND RentalMain.Year = @AcYear AND RentalDetail.itemcode=@ItemCode and RentalDetail.itemname=@IName AND RentalMain.BillType <>'DC Bill'"
                Else
                    PrvRentalBillQuery = "SELECT RentalDetail.Qty, RentalDetail.QtyUnit" _
                                 & " FROM RentalDetail" _
                                 & " INNER JOIN RentalMain ON RentalDetail.RentalBillID = RentalMain.RentalBillID" _
                                 & " WHERE RentalDetail.IsCancelled='False' and RentalMain.RentalDate <'" & Format(CurDate, "MM/dd/yyyy") & "' AND RentalMain.CompID = " & MyCompanyID & " AND RentalMain.Year = @AcYear" _
                                 & " AND RentalDetail.ItemID = " & ProRd!itemid _
                                 & " AND RentalMain.BillType <>'DC Bill'"
                End If
                Dim cmd18 As New SqlCommand(PrvRentalBillQuery, ProCn)
                cmd18.Parameters.AddWithValue("@ItemCode", ProRd.Item("itemcode").ToString())
                cmd18.Parameters.AddWithValue("@IName", If(IName, ""))
                cmd18.Parameters.AddWithValue("@AcYear", If(CurAcYear, ""))
                Dim Myrd18 As SqlDataReader = cmd18.ExecuteReader()
                If Myrd18.HasRows Then
                    Do While Myrd18.Read()
                        If ProRd.Item("unittype") = "Multiple" Then
                            If Myrd18.Item("qtyunit") = ProRd.Item("mainunit") Then
                                ' A main-unit rental row splits into whole and DecExtract parts,
                                ' and an inner-unit row adds Int(qty) to the inner total.
                                PrvRentalStock = PrvRentalStock + Int(Myrd18.Item("qty"))
                                PrvRentalStockQ = PrvRentalStockQ + DecExtract(Myrd18.Item("qty"), ProRd.Item("decimal"))
                            ElseIf Myrd18.Item("qtyunit") = ProRd.Item("innerunit") Then
                                PrvRentalStockQ = PrvRentalStockQ + Int(Myrd18.Item("qty"))
                            End If
                        Else
                            PrvRentalStock = PrvRentalStock + Myrd18!qty
                        End If
                    Loop
                End If
                ' Sub bills reduce stock, excluding the 'DC Bill' type. Unlike sales and rental
                ' bills, they have no cancelled-line filter.
                Dim PrvSubBillQuery As String = ""
                If MingleCompStock = True Then
                    PrvSubBillQuery = "SELECT SubBillDetail.Qty, SubBillDetail.QtyUnit" _
                                    & " FROM SubBillDetail" _
                                    & " INNER JOIN SubBillMain ON SubBillDetail.SubBillID = SubBillMain.SubBillID" _
                                    & " WHERE SubBillMain.SubBillRefDate <'" & Format(CurDate, "MM/dd/yyyy") & "'" _
                                    & " AND SubBillMain.Year = @AcYear" _
                                    & " AND SubBillDetail.itemcode=@ItemCode and SubBillDetail.itemname=@IName AND SubBillMain.BillType <>'DC Bill'"
                Else
                    PrvSubBillQuery = "SELECT SubBillDetail.Qty, SubBillDetail.QtyUnit" _
                                 & " FROM SubBillDetail" _
                                 & " INNER JOIN SubBillMain ON SubBillDetail.SubBillID = SubBillMain.SubBillID" _
                                 & " WHERE SubBillMain.SubBillRefDate <'" & Format(CurDate, "MM/dd/yyyy") & "' AND SubBillMain.CompID = " & MyCompanyID & " AND SubBillMain.Year = @AcYear" _
                                 & " AND SubBillDetail.ItemID = " & ProRd!itemid _
                                 & " AND SubBillMain.BillType <>'DC Bill'"
                End If
                Dim cmd19 As New SqlCommand(PrvSubBillQuery, ProCn)
                cmd19.Parameters.AddWithValue("@ItemCode", ProRd.Item("itemcode").ToString())
                cmd19.Parameters.AddWithValue("@IName", If(IName, ""))
                cmd19.Parameters.AddWithValue("@AcYear", If(CurAcYear, ""))
                Dim Myrd19 As SqlDataReader = cmd19.ExecuteReader()
                If Myrd19.HasRows Then
                    Do While Myrd19.Read()
                        If ProRd.Item("unittype") = "Multiple" Then
                            If Myrd19.Item("qtyunit") = ProRd.Item("mainunit") Then
                                PrvSubBillStock = PrvSubBillStock + Int(Myrd19.Item("qty"))
                                PrvSubBillStockQ = PrvSubBillStockQ + DecExtract(Myrd19.Item("qty"), ProRd.Item("decimal"))
                            ElseIf Myrd19.Item("qtyunit") = ProRd.Item("innerunit") Then
                                PrvSubBillStockQ = PrvSubBillStockQ + Int(Myrd19.Item("qty"))
                            End If
                        Else
                            PrvSubBillStock = PrvSubBillStock + Myrd19!qty
                        End If
                    Loop
                End If
                ' Main-unit balance: opening stock, purchase challans and bills, sales returns,
                ' kit output, SubIn, job-in and daily production add. Every other total gathered
                ' above subtracts.
                PrvStock = PrvOpeningStock + PrvPurStock + PrvPurBillStock + PrvSalRetStock + PrvProdDCStock + PrvSubStock + PrvJobStock + PrvDailyProStock
                PrvStock = PrvStock - (PrvPurRetStock + PrvSalStock + PrvSalBillStock + PrvKitStock + PrvSubOutStock + PrvUsageStock + PrvJobBillStock + PrvRunStock + PrvJobOutStock + PrvRentalStock + PrvSubBillStock)
                ' Inner units are netted with exactly the same signs, so each movement kind lands
                ' on the same side in both totals. At this point the inner balance can be
                ' negative, or above unitnos.
                PrvStockQ = PrvOpeningStockQ + PrvPurStockQ + PrvPurBillStockQ + PrvSalRetStockQ + PrvProdDCStockQ + PrvSubStockQ + PrvJobStockQ + PrvDailyProStockQ
                PrvStockQ = PrvStockQ - (PrvPurRetStockQ + PrvSalStockQ + PrvSalBillStockQ + PrvKitStockQ + PrvSubOutStockQ + PrvUsageStockQ + PrvJobBillStockQ + PrvRunStockQ + PrvJobOutStockQ + PrvRentalStockQ + PrvSubBillStockQ)
                ' Only items of type Multiple go through carrying and packing, so the unit type
                ' decides the form of the result, not just its size.
                If ProRd.Item("unittype") = "Multiple" Then
                    ' Fix truncates toward zero, so a negative inner balance leaves a negative Mod
                    ' remainder, which the next test corrects by borrowing one main unit. Example
                    ' with unitnos 12, main 10 and inner -30: Fix(-2.5) = -2 gives main 8, and -30
                    ' Mod 12 = -6. The borrow then gives main 7 and inner 6, still 90 inner units
                    ' in all. A unitnos of 0 makes this division throw.
                    PrvStock = PrvStock + Fix(PrvStockQ / ProRd.Item("unitnos"))
                    PrvStockQ = PrvStockQ Mod ProRd.Item("unitnos")
                    ' After the borrow, the inner count lies between 0 and unitnos - 1. If it was
                    ' already 0 or positive, nothing changes.
                    If PrvStockQ < 0 Then
                        PrvStock = PrvStock - 1
                        PrvStockQ = PrvStockQ + ProRd.Item("unitnos")
                    End If
                    ' The inner count is packed after the decimal point: main 7, inner 6 and
                    ' decimal 2 give 7 + 6 / 100 = 7.06. This reads back correctly only while
                    ' unitnos does not exceed 10 ^ decimal; 12 inner units per main need a decimal
                    ' of at least 2. FormatNumber rounds to that many digits and returns a string,
                    ' which is converted back to Decimal on assignment.
                    GetStock = FormatNumber(PrvStock + PrvStockQ / 10 ^ ProRd("decimal"), ProRd("decimal"))
                Else
                    ' Other unit types return whole units only. Int floors, so a net 7.6 gives 7
                    ' and a net -2.5 gives -3.
                    GetStock = FormatNumber(Int(PrvStock), 0)
                End If
            End If
            ' Reached on both paths; when no item row was found, GetStock is still 0. Leaving the
            ' Using block here disposes the connection.
            Return GetStock
        End Using
    End Function
End Module
