' Builds a per-godown stock ledger for one item in a grid: an opening row, one row for every
' voucher line that moved the item on each date in the range, and a closing stock-value row. A
' UNION query first lists the distinct movement dates. For each date a fixed series of
' per-voucher-type queries runs on the same open connection and appends rows. Inward vouchers fill
' the In columns through CurStockFunctions.ItemAdd and outward ones fill the Out columns through
' ItemLess, each chaining from the row above. Item, godown, range, VAT choice and unit settings
' are all read from form state.
Imports System.Data.SqlClient
Imports System.Configuration
Imports DevExpress.XtraEditors

Partial Public Class GodItemTracking
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Fills DataGridView1 with the stock movement of ItemID in GodownID between DateEdit1 and
    ''' DateEdit2. Row 0 holds the opening stock. Each later row takes its balance from the row just
    ''' above it, so rows must be appended strictly in order. The grid is cleared and rebuilt on
    ''' every call.
    ''' </summary>
    Private Sub LoadItemTrack()
        Dim I As Integer = 0

        ' Clearing first makes the opening row land at index 0, which the running balance below
        ' relies on.
        DataGridView1.Rows.Clear()

        ' Every cell write below addresses a column by name. A DataGridView column collection
        ' looks names up without regard to case, so spellings such as 'fromcol' and 'Fromcol', or
        ' 'screencol' and 'Screencol', reach the same column.
        With DataGridView1
            ' The opening row leaves the date, bill, reference, company and Out columns empty.
            ' Only From, In and the balance columns are written for it.
            .Rows.Add()
            ' The From column doubles as a caption column: the opening row and the closing row
            ' both write a label here instead of a party name.
            .Item("fromcol", I).Value = "Opening Stock..."

            ' The opening stock is the quantity held before DateEdit1. The date goes through
            ' CSDateFormat and back through CDate, so CSDateFormat must be a format that CDate can
            ' read back under the current culture.
            .Item("inqtycol", I).Value = FormatNumber(GodStkCalc.GetGodownFromDateStock(ItemID, TextEdit1.Text, CDate(Format(DateEdit1.DateTime, CompSetModule.CSDateFormat)), GodownID), IDecimal)
            ' For an item with multiple units the opening stock is taken in the main unit and
            ' shown with IDecimal places. Otherwise it is shown as a whole number in the item's
            ' single unit.
            If IUnitType = "Multiple" Then
                ' inqtycol already holds formatted text. FormatNumber converts it back to a number
                ' and formats it again, so the balance starts as the same text. Formatted values
                ' can carry digit grouping from the regional settings, and every later balance is
                ' passed on as such text.
                .Item("balqtycol", I).Value = FormatNumber(.Item("inqtycol", I).Value, IDecimal)
                ' This unit is what the first movement row's ItemAdd or ItemLess call receives as
                ' the previous balance unit.
                .Item("balunitcol", I).Value = IMainUnit
                ' The opening quantity sits under the In columns, so the first row reads as stock
                ' received before the range began.
                .Item("inunitcol", I).Value = IMainUnit
            Else
                ' Zero decimal places here means a fractional opening quantity for a single-unit
                ' item is shown rounded, and later rows start from that rounded text.
                .Item("balqtycol", I).Value = FormatNumber(.Item("inqtycol", I).Value, 0)
                ' For a single-unit item both the balance unit and the In unit are IUnit, and
                ' IMainUnit plays no part in row 0.
                .Item("balunitcol", I).Value = IUnit
                .Item("inunitcol", I).Value = IUnit
            End If

            ' Row 0 is complete. From here on every row reads balqtycol and balunitcol from the
            ' row above it.
            I = I + 1

            ' The connection string is read from the appSettings key MyConnectionString, not from
            ' the connectionStrings section. If the key is absent, Open below throws before any
            ' movement row is added.
            Dim ConString As String = ConfigurationManager.AppSettings("MyConnectionString")
            ' No Try/Catch surrounds this work. A failing query or conversion leaves the rows
            ' added so far in the grid and propagates to the caller, while the Using block still
            ' disposes Con.
            Using Con As New SqlConnection(ConString)
                ' The outer date reader stays open while each per-date reader runs on Con, so the
                ' connection string must enable Multiple Active Result Sets for SQL Server to
                ' accept the nested commands.
                Con.Open()

                ' Collects every date in the range on which this item moved, across all voucher
                ' types. UNION removes duplicate dates, so a day with several vouchers is visited
                ' once, and the per-date queries below then list all vouchers of that day. With
                ' UNION ALL the same day would be visited twice and every voucher on it would be
                ' listed twice. The transfer branch matches either side of the transfer, so both
                ' outgoing and incoming transfers contribute their dates.
                Dim SqlCom As New SqlCommand("SELECT PurReturnMain.ReturnDate as Date FROM PurReturnDetail INNER JOIN PurReturnMain ON PurReturnDetail.PurReturnID = PurReturnMain.PurReturnID WHERE PurReturnDetail.GodID=@GodID and (PurReturnMain.ReturnDate >= @FromDate) AND (PurReturnMain.ReturnDate <= @ToDate) AND (PurReturnDetail.CompID = @CompID) AND (PurReturnDetail.Year = @Year) AND (PurReturnDetail.ItemID = @ItemID) UNION SELECT PurBillMain.PurchaseDate AS Date FROM PurBillMain INNER JOIN PurBillDetail ON PurBillMain.PurBillID = PurBillDetail.PurBillID WHERE PurBillDetail.GodID=@GodID and (PurBillMain.PurchaseDate >= @FromDate) AND (PurBillMain.PurchaseDate <= @ToDate) AND (PurBillMain.Year = @Year) AND (PurBillDetail.ItemID = @ItemID) AND (PurBillDetail.CompID = @CompID) UNION SELECT PurDCMain.DCRefDate AS Date FROM PurDCMain INNER JOIN PurDCSub ON PurDCMain.PurDCID = PurDCSub.PurDCID WHERE PurDCSub.GodID=@GodID and (PurDCMain.CompID = @CompID) AND (PurDCMain.Year = @Year) AND (PurDCSub.ItemID = @ItemID) AND (PurDCMain.DCRefDate >= @FromDate) AND (PurDCMain.DCRefDate <= @ToDate) UNION SELECT SalesBillMain.SalesDate AS Date FROM SalesBillDetail INNER JOIN SalesBillMain ON SalesBillDetail.SalesBillID = SalesBillMain.SalesBillID WHERE SalesBillDetail.GodID=@GodID and (SalesBillDetail.CompID = @CompID) AND (SalesBillDetail.ItemID = @ItemID) AND (SalesBillDetail.Year = @Year) AND (SalesBillMain.SalesDate >= @FromDate) AND (SalesBillMain.SalesDate <= @ToDate) UNION SELECT SalesDCMain.DCRefDate AS Date FROM SalesDCMain INNER JOIN SalesDCSub ON SalesDCMain.SalesDCID = SalesDCSub.SalesDCID WHERE SalesDCSub.GodID=@GodID and (SalesDCMain.DCRefDate >= @FromDate) AND (SalesDCMain.DCRefDate <= @ToDate) AND (SalesDCMain.CompID = @CompID) AND (SalesDCSub.ItemID = @ItemID) AND (SalesDCMain.Year = @Year) UNION SELECT SalesReturnMain.ReturnDate AS Date FROM SalesReturnMain INNER JOIN SalesReturnDetail ON SalesReturnMain.SalesReturnID = SalesReturnDetail.SalesReturnID WHERE SalesReturnDetail.GodID=@GodID and (SalesReturnMain.ReturnDate >= @FromDate) AND (SalesReturnMain.ReturnDate <= @ToDate) AND (SalesReturnDetail.ItemID = @ItemID) AND (SalesReturnMain.Year = @Year) AND (SalesReturnMain.CompID = @CompID) UNION SELECT SubBillMain.SubBillRefDate AS Date FROM SubBillDetail INNER JOIN SubBillMain ON SubBillDetail.SubBillID = SubBillMain.SubBillID WHERE (SubBillMain.SubBillRefDate >= @FromDate) AND (SubBillMain.SubBillRefDate <= @ToDate) AND (SubBillDetail.CompID = @CompID) AND (SubBillDetail.ItemID = @ItemID) AND (SubBillDetail.Year = @Year) UNION SELECT SubInDCMain.DCRefDate AS Date FROM SubInDCMain INNER JOIN SubInDCSub ON SubInDCMain.SubDCID = SubInDCSub.SubDCID WHERE  (SubInDCMain.DCRefDate >= @FromDate) AND (SubInDCMain.DCRefDate <= @ToDate) AND (SubInDCMain.Year = @Year) AND (SubInDCMain.CompID = @CompID) AND (SubInDCSub.ItemID = @ItemID) UNION SELECT SubOutDCMain.DCRefDate AS Date FROM SubOutDCMain INNER JOIN SubOutDCSub ON SubOutDCMain.SubDCID = SubOutDCSub.SubDCID WHERE (SubOutDCMain.Year = @Year) AND (SubOutDCSub.ItemID = @ItemID) AND (SubOutDCMain.DCRefDate >= @FromDate) AND (SubOutDCMain.DCRefDate <= @ToDate) AND (SubOutDCMain.CompID = @CompID) UNION SELECT Date FROM DailyUsage WHERE (CompID = @CompID) AND (ItemID = @ItemID) AND (Year = @Year) AND (Date >= @FromDate) AND (Date <= @ToDate) UNION Select KitProMain.Date FROM KitProMain INNER JOIN KitProSub ON KitProMain.ProID = KitProSub.ProID WHERE (KitProSub.ItemID = @ItemID) AND (KitProMain.Year = @Year) AND (KitProMain.CompID = @CompID) AND (KitProMain.Date >= @FromDate) AND (KitProMain.Date <= @ToDate)UNION SELECT GTransMain.Date AS date FROM GTransMain INNER JOIN GTransSub ON GTransMain.TransID = GTransSub.TransID WHERE ((GTransMain.FrGodownID = @GodID) OR (GTransMain.ToGodownID = @GodID)) AND (GTransMain.CompID =@CompID) AND (GTransSub.ItemID =@ItemID) AND (GTransMain.Year =@Year) AND (GTransMain.Date >= @FromDate) AND (GTransMain.Date <= @ToDate)", Con)
                ' @GodID is applied by the purchase, sales and transfer branches of the UNION. The
                ' subcontract, daily usage and kit branches carry no godown condition.
                SqlCom.Parameters.AddWithValue("@GodID", GodownID)
                ' Both ends of the range are inclusive. The dates are sent as MM/dd/yyyy text
                ' rather than as date values, so the server converts them and must read the month
                ' first.
                SqlCom.Parameters.AddWithValue("@FromDate", Format(DateEdit1.DateTime, "MM/dd/yyyy"))
                SqlCom.Parameters.AddWithValue("@ToDate", Format(DateEdit2.DateTime, "MM/dd/yyyy"))
                ' Company scope comes from GeneralSetting.MyCompanyID, and every query in this
                ' method filters on it.
                SqlCom.Parameters.AddWithValue("@CompID", GeneralSetting.MyCompanyID)
                ' A parameter whose value is Nothing is not sent at all, and the query would then
                ' fail for a missing parameter. An empty string is sent instead when no accounting
                ' year is set.
                SqlCom.Parameters.AddWithValue("@Year", If(CurAcYear, ""))
                ' Every query repeats this ItemID filter, so all movement rows in the grid belong
                ' to the one item.
                SqlCom.Parameters.AddWithValue("@ItemID", ItemID)
                ' The UNION has no ORDER BY, so dates, and with them the row order and the running
                ' balances, arrive in the order SQL Server returns them. Twelve per-date queries
                ' then run for each date. A date contributed only by the KitProMain branch adds no
                ' rows, because no block below reads that table.
                Dim SqlRead As SqlDataReader = SqlCom.ExecuteReader(CommandBehavior.CloseConnection)
                If SqlRead.HasRows Then
                    ' For each movement date the voucher types are read in a fixed order. Within
                    ' one day that order decides the intermediate balances: delivery notes, bills,
                    ' transfers out, transfers in, purchase returns, sales DCs, sales bills, sales
                    ' returns, subcontract in, subcontract out, subcontract bills, daily usage.
                    ' Reordering these blocks changes the balance shown on each row of that day,
                    ' but not the balance after the day's last row.
                    While SqlRead.Read

                        ' Purchase delivery notes bring stock in. The supplier goes in the From
                        ' column and the selected godown name from ComboBoxEdit1 goes in the To
                        ' column.
                        Dim SqlCom1 As New SqlCommand("SELECT PurDCMain.DCRefNo, PurDCMain.DCRefDate, PurDCMain.SupplierName, PurDCMain.DCNo, PurDCSub.Qty, PurDCSub.QtyUnit, PurDCSub.MainUnit, PurDCSub.InnerUnit, PurDCSub.UnitType, PurDCSub.UnitNos, PurDCSub.Decimal FROM PurDCMain INNER JOIN PurDCSub ON PurDCMain.PurDCID = PurDCSub.PurDCID WHERE PurDCSub.GodID=@GodID and (PurDCMain.CompID =@CompID ) AND (PurDCMain.Year =@Year) AND (PurDCSub.ItemID =@ItemID) AND (PurDCMain.DCRefDate =@Date)", Con)
                        ' @GodID limits the delivery notes to lines stored against this godown.
                        SqlCom1.Parameters.AddWithValue("@GodID", GodownID)
                        SqlCom1.Parameters.AddWithValue("@CompID", GeneralSetting.MyCompanyID)
                        ' The same empty-string fallback for a missing accounting year is repeated
                        ' in every per-date command.
                        SqlCom1.Parameters.AddWithValue("@Year", If(CurAcYear, ""))
                        SqlCom1.Parameters.AddWithValue("@ItemID", ItemID)
                        ' Each per-date query matches its date column exactly against the date
                        ' returned by the UNION, formatted the same way as the range parameters.
                        SqlCom1.Parameters.AddWithValue("@Date", Format(SqlRead("Date"), "MM/dd/yyyy"))
                        Dim SqlRead1 As SqlDataReader = SqlCom1.ExecuteReader(CommandBehavior.CloseConnection)
                        ' HasRows only guards the loop. A date with no delivery notes falls
                        ' straight through to the next voucher type.
                        If SqlRead1.HasRows Then
                            While SqlRead1.Read
                                ' Rows.Add appends at the end and the cells are then addressed by
                                ' I. The two stay aligned only while nothing else adds or removes
                                ' grid rows during the load.
                                .Rows.Add()
                                ' Displayed dates use the company format from CompSetModule,
                                ' unlike the MM/dd/yyyy text sent in the query parameters.
                                .Item("datecol", I).Value = Format(SqlRead1("dcrefdate"), CompSetModule.CSDateFormat)
                                ' For delivery notes, the bill number column and the reference
                                ' column both hold DCRefNo.
                                .Item("billnocol", I).Value = SqlRead1("dcrefno")
                                ' Inward vouchers put the counterparty in From and the godown in
                                ' To. Outward vouchers swap the two.
                                .Item("Fromcol", I).Value = SqlRead1("suppliername")
                                ' ComboBoxEdit1.Text is used as the godown's display name on every
                                ' row. It is not compared with GodownID.
                                .Item("tocol", I).Value = ComboBoxEdit1.Text

                                ' A quantity entered in the main unit of a multi-unit item keeps
                                ' the record's own decimal places, for example 2.5 with Decimal =
                                ' 2 shows as 2.50. A quantity in the inner unit, or for a
                                ' single-unit item, is shown with no decimals. The same rule is
                                ' repeated in every block below.
                                If SqlRead1("unittype") = "Multiple" Then
                                    ' The comparison is late-bound between the two stored values,
                                    ' so the main-unit branch is taken only when QtyUnit and
                                    ' MainUnit hold equal text.
                                    If SqlRead1("qtyunit") = SqlRead1("mainunit") Then
                                        ' Decimal comes back as an Object and is converted to the
                                        ' digit count. A DBNull there cannot be converted and
                                        ' stops the load with an exception.
                                        .Item("inqtycol", I).Value = FormatNumber(SqlRead1("qty"), SqlRead1("decimal"))
                                    Else
                                        ' Inner-unit quantities are rounded to whole numbers for
                                        ' display, so 7.6 shows as 8. That rounded text is also
                                        ' what ItemAdd receives.
                                        .Item("inqtycol", I).Value = FormatNumber(SqlRead1("qty"), 0)
                                    End If
                                Else
                                    .Item("inqtycol", I).Value = FormatNumber(SqlRead1("qty"), 0)
                                End If
                                ' The In unit is the line's own QtyUnit, which may be either the
                                ' main or the inner unit of a multi-unit item.
                                .Item("inunitcol", I).Value = SqlRead1("qtyunit")
                                ' The new balance is the previous row's balance and unit combined
                                ' with this row's quantity and unit by CurStockFunctions.ItemAdd.
                                ' The quantity is passed as the formatted text in inqtycol, not as
                                ' the raw value read from the database.
                                .Item("balqtycol", I).Value = FormatNumber(CurStockFunctions.ItemAdd(.Item("balqtycol", I - 1).Value, .Item("balunitcol", I - 1).Value, .Item("inqtycol", I).Value, SqlRead1("qtyunit"), ItemID), SqlRead1("decimal"))
                                ' The balance is labelled with this row's unit, so the next row's
                                ' ItemAdd or ItemLess call receives that unit as the previous
                                ' unit.
                                .Item("balunitcol", I).Value = SqlRead1("qtyunit")

                                ' billtypecol receives a fixed label per voucher type, so each row
                                ' records which query produced it.
                                .Item("billtypecol", I).Value = "Purchase DC"
                                .Item("billrefnocol", I).Value = SqlRead1("dcrefno")
                                ' compidcol and compnamecol repeat the current company on every
                                ' movement row. The opening and closing rows leave them empty.
                                .Item("compidcol", I).Value = GeneralSetting.MyCompanyID
                                .Item("compnamecol", I).Value = GeneralSetting.MyCompanyName
                                ' Delivery-note rows get an empty voucher name, and price and
                                ' screen are never set for them.
                                .Item("vouchernamecol", I).Value = ""
                                I = I + 1
                            End While

                        End If

                        ' Purchase bills bring stock in. Bills of type 'DC Bill' are excluded
                        ' here, although the date query above does not apply this filter; on such
                        ' a date this block simply adds no rows.
                        Dim SqlCom2 As New SqlCommand("SELECT PurBillMain.Screen, PurBillMain.PurchaseVName, PurBillMain.PurBillRefNo, PurBillMain.PurchaseDate, PurBillMain.SupplierName, PurBillDetail.Qty, PurBillDetail.QtyUnit, PurBillDetail.MainUnit, PurBillDetail.InnerUnit, PurBillDetail.UnitNos, PurBillDetail.UnitType, PurBillDetail.DecPlace, PurBillMain.PurBillNo, PurBillDetail.Price, PurBillDetail.VatPer FROM PurBillMain INNER JOIN PurBillDetail ON PurBillMain.PurBillID = PurBillDetail.PurBillID WHERE PurBillDetail.GodID=@GodID and (PurBillMain.BillType <>'DC Bill') AND (PurBillMain.CompID =@CompID) AND (PurBillMain.Year =@Year) AND (PurBillDetail.ItemID =@ItemID) AND (PurBillMain.PurchaseDate = @Date)", Con)
                        ' @GodID keeps the purchase bill lines to those stored against this
                        ' godown.
                        SqlCom2.Parameters.AddWithValue("@GodID", GodownID)
                        SqlCom2.Parameters.AddWithValue("@CompID", GeneralSetting.MyCompanyID)
                        SqlCom2.Parameters.AddWithValue("@Year", If(CurAcYear, ""))
                        SqlCom2.Parameters.AddWithValue("@ItemID", ItemID)
                        ' The date key is written 'date' here and 'Date' in the first block.
                        ' SqlDataReader's name lookup falls back to a case-insensitive match, so
                        ' both find the UNION's Date column.
                        SqlCom2.Parameters.AddWithValue("@Date", Format(SqlRead("date"), "MM/dd/yyyy"))
                        Dim SqlRead2 As SqlDataReader = SqlCom2.ExecuteReader(CommandBehavior.CloseConnection)
                        If SqlRead2.HasRows Then
                            While SqlRead2.Read
                                .Rows.Add()
                                .Item("datecol", I).Value = Format(SqlRead2("PurchaseDate"), CompSetModule.CSDateFormat)
                                ' Purchase bill rows show PurBillNo as the bill number and
                                ' PurBillRefNo as the reference, unlike delivery notes, where both
                                ' are DCRefNo.
                                .Item("billnocol", I).Value = SqlRead2("PurBillNo")
                                .Item("fromcol", I).Value = SqlRead2("suppliername")
                                .Item("tocol", I).Value = ComboBoxEdit1.Text
                                ' Bill tables keep the decimal places in DecPlace, while the
                                ' delivery-note tables call the same field Decimal. Each block
                                ' must read the name its own SELECT returns.
                                If SqlRead2("unittype") = "Multiple" Then
                                    If SqlRead2("qtyunit") = SqlRead2("mainunit") Then
                                        .Item("inqtycol", I).Value = FormatNumber(SqlRead2("qty"), SqlRead2("DecPlace"))
                                    Else
                                        .Item("inqtycol", I).Value = FormatNumber(SqlRead2("qty"), 0)
                                    End If
                                Else
                                    .Item("inqtycol", I).Value = FormatNumber(SqlRead2("qty"), 0)
                                End If
                                .Item("inunitcol", I).Value = SqlRead2("qtyunit")
                                ' The balance is formatted with this line's DecPlace, so each
                                ' row's balance shows as many decimals as the voucher line that
                                ' produced it, not IDecimal.
                                .Item("balqtycol", I).Value = FormatNumber(CurStockFunctions.ItemAdd(.Item("balqtycol", I - 1).Value, .Item("balunitcol", I - 1).Value, .Item("inqtycol", I).Value, SqlRead2("QtyUnit"), ItemID), SqlRead2("DecPlace"))
                                .Item("balunitcol", I).Value = SqlRead2("qtyunit")
                                ' 'Purchase Bill' is one of only two labels whose rows also carry
                                ' a voucher name and a screen value.
                                .Item("billtypecol", I).Value = "Purchase Bill"
                                .Item("billrefnocol", I).Value = SqlRead2("PurBillRefNo")

                                ' When CheckEdit1 is unchecked the stored price is shown
                                ' unformatted. When it is checked the price is shown including
                                ' VAT, rounded to 2 places.
                                If CheckEdit1.Checked = False Then
                                    .Item("pricecol", I).Value = SqlRead2("price")
                                Else
                                    ' Price including VAT is price / 100 * (100 + VatPer); for
                                    ' example a price of 200 with VatPer 5 gives 2 * 105 = 210.00.
                                    .Item("pricecol", I).Value = FormatNumber(((SqlRead2("price") / 100) * (100 + SqlRead2("vatper"))), 2)
                                End If

                                ' These company columns are set the same way for every voucher
                                ' type.
                                .Item("compidcol", I).Value = GeneralSetting.MyCompanyID
                                .Item("compnamecol", I).Value = GeneralSetting.MyCompanyName
                                ' PurchaseVName goes into the cell as read, so a DBNull there is
                                ' stored in the cell unchanged.
                                .Item("vouchernamecol", I).Value = SqlRead2("purchasevname")

                                ' Only purchase and sales bills fill vouchernamecol with a voucher
                                ' name and fill screencol. Every other row type leaves
                                ' vouchernamecol empty and screencol unset.
                                .Item("screencol", I).Value = SqlRead2("screen")

                                ' Each bill line becomes its own row, so a bill with two lines of
                                ' this item in this godown adds two rows and two balance steps.
                                I = I + 1
                            End While

                        End If

                        ' Transfers out of this godown, matched on FrGodownID. They reduce the
                        ' balance and are written to the Out columns. The To column shows the
                        ' receiving godown.
                        Dim SqlCom0 As New SqlCommand("SELECT GTransMain.TransNo, GTransMain.FrGodownName, GTransMain.ToGodownName, GTransSub.Qty, GTransSub.QtyUnit, GTransSub.DecPlace, GTransSub.UnitType, GTransSub.MainUnit, GTransMain.Date, GTransMain.TransID, GTransMain.FrGodownID, GTransMain.ToGodownID FROM GTransMain INNER JOIN GTransSub ON GTransMain.TransID = GTransSub.TransID WHERE (GTransMain.FrGodownID = @GodID) AND (GTransMain.CompID =@CompID) AND (GTransSub.ItemID = @ItemID) AND (GTransMain.Year =@Year) AND (GTransMain.Date = @Date)", Con)
                        ' The godown is matched on the transfer header, so it applies to every
                        ' line of the transfer that carries this item.
                        SqlCom0.Parameters.AddWithValue("@GodID", GodownID)
                        SqlCom0.Parameters.AddWithValue("@CompID", GeneralSetting.MyCompanyID)
                        SqlCom0.Parameters.AddWithValue("@ItemID", ItemID)
                        SqlCom0.Parameters.AddWithValue("@Year", If(CurAcYear, ""))
                        SqlCom0.Parameters.AddWithValue("@Date", Format(SqlRead("date"), "MM/dd/yyyy"))
                        ' This reader runs after both purchase blocks for the date, so outgoing
                        ' transfers start from the balance after that day's purchases.
                        Dim SqlRead0 As SqlDataReader = SqlCom0.ExecuteReader(CommandBehavior.CloseConnection)
                        If SqlRead0.HasRows Then
                            While SqlRead0.Read
                                .Rows.Add()
                                ' The display date is GTransMain.Date, the same column the UNION
                                ' used for transfers.
                                .Item("datecol", I).Value = Format(SqlRead0("date"), CompSetModule.CSDateFormat)
                                ' TransNo is the visible transfer number. The internal TransID
                                ' goes to the reference column further down.
                                .Item("billnocol", I).Value = SqlRead0("transno")
                                ' This godown is the sending side, so its name from ComboBoxEdit1
                                ' fills From and the stored receiving godown name fills To.
                                .Item("fromcol", I).Value = ComboBoxEdit1.Text
                                .Item("tocol", I).Value = SqlRead0("togodownname")


                                ' Transfer lines use DecPlace, like bills, for the decimal places
                                ' of a main-unit quantity.
                                If SqlRead0("unittype") = "Multiple" Then
                                    If SqlRead0("qtyunit") = SqlRead0("mainunit") Then
                                        .Item("outqtycol", I).Value = FormatNumber(SqlRead0("qty"), SqlRead0("DecPlace"))
                                    Else
                                        .Item("outqtycol", I).Value = FormatNumber(SqlRead0("qty"), 0)
                                    End If
                                Else
                                    .Item("outqtycol", I).Value = FormatNumber(SqlRead0("qty"), 0)
                                End If
                                ' Outward rows record their unit in outunitcol, and the In cells
                                ' stay empty on this row.
                                .Item("outunitcol", I).Value = SqlRead0("qtyunit")
                                ' ItemLess receives the formatted text from outqtycol, so an
                                ' inner-unit quantity has already been rounded to a whole number
                                ' when it is subtracted.
                                .Item("balqtycol", I).Value = FormatNumber(CurStockFunctions.ItemLess(.Item("balqtycol", I - 1).Value, .Item("balunitcol", I - 1).Value, .Item("outqtycol", I).Value, SqlRead0("QtyUnit"), ItemID), SqlRead0("DecPlace"))
                                .Item("balunitcol", I).Value = SqlRead0("qtyunit")
                                ' Both transfer directions share the label 'Godown Transfer'. Only
                                ' the In versus Out columns tell them apart.
                                .Item("billtypecol", I).Value = "Godown Transfer"
                                ' For transfers the reference column holds TransID, while the bill
                                ' number column holds TransNo.
                                .Item("billrefnocol", I).Value = SqlRead0("Transid")
                                .Item("compidcol", I).Value = GeneralSetting.MyCompanyID
                                .Item("compnamecol", I).Value = GeneralSetting.MyCompanyName
                                .Item("vouchernamecol", I).Value = ""

                                ' The next outgoing transfer line, or the first incoming one,
                                ' chains from the balance written here.
                                I = I + 1


                            End While

                        End If

                        ' Transfers into this godown, matched on ToGodownID. Outgoing transfers
                        ' for the same day are already listed above, so on a day with both kinds
                        ' the balance dips before it recovers. A transfer whose From and To godown
                        ' are both this godown matches both queries, so it appears once as out and
                        ' once as in.
                        Dim SqlCom01 As New SqlCommand("SELECT GTransMain.TransNo, GTransMain.FrGodownName, GTransMain.ToGodownName, GTransSub.Qty, GTransSub.QtyUnit, GTransSub.DecPlace, GTransSub.UnitType, GTransSub.MainUnit, GTransMain.Date, GTransMain.TransID, GTransMain.FrGodownID, GTransMain.ToGodownID FROM GTransMain INNER JOIN GTransSub ON GTransMain.TransID = GTransSub.TransID WHERE (GTransMain.ToGodownID = @GodID) AND (GTransMain.CompID =@CompID) AND (GTransSub.ItemID = @ItemID) AND (GTransMain.Year =@Year) AND (GTransMain.Date = @Date)", Con)
                        ' The same header and line fields are read as in the outgoing block. Only
                        ' the godown match moves to ToGodownID.
                        SqlCom01.Parameters.AddWithValue("@GodID", GodownID)
                        SqlCom01.Parameters.AddWithValue("@CompID", GeneralSetting.MyCompanyID)
                        SqlCom01.Parameters.AddWithValue("@ItemID", ItemID)
                        SqlCom01.Parameters.AddWithValue("@Year", If(CurAcYear, ""))
                        SqlCom01.Parameters.AddWithValue("@Date", Format(SqlRead("date"), "MM/dd/yyyy"))
                        ' The incoming reader follows the outgoing one, which fixes where incoming
                        ' transfers fall in the day's sequence.
                        Dim SqlRead01 As SqlDataReader = SqlCom01.ExecuteReader(CommandBehavior.CloseConnection)
                        If SqlRead01.HasRows Then
                            While SqlRead01.Read
                                .Rows.Add()
                                .Item("datecol", I).Value = Format(SqlRead01("date"), CompSetModule.CSDateFormat)
                                .Item("billnocol", I).Value = SqlRead01("transno")

                                ' The sending godown's stored name fills From, while To uses
                                ' ComboBoxEdit1.Text rather than the stored ToGodownName.
                                .Item("fromcol", I).Value = SqlRead01("frgodownname")
                                .Item("tocol", I).Value = ComboBoxEdit1.Text


                                ' Main-unit decimals come from DecPlace, as in the outgoing
                                ' transfer block.
                                If SqlRead01("unittype") = "Multiple" Then
                                    If SqlRead01("qtyunit") = SqlRead01("mainunit") Then
                                        .Item("inqtycol", I).Value = FormatNumber(SqlRead01("qty"), SqlRead01("DecPlace"))
                                    Else
                                        .Item("inqtycol", I).Value = FormatNumber(SqlRead01("qty"), 0)
                                    End If
                                Else
                                    .Item("inqtycol", I).Value = FormatNumber(SqlRead01("qty"), 0)
                                End If
                                .Item("inunitcol", I).Value = SqlRead01("qtyunit")
                                ' Incoming transfers call ItemAdd, the mirror of the ItemLess call
                                ' for outgoing ones.
                                .Item("balqtycol", I).Value = FormatNumber(CurStockFunctions.ItemAdd(.Item("balqtycol", I - 1).Value, .Item("balunitcol", I - 1).Value, .Item("inqtycol", I).Value, SqlRead01("QtyUnit"), ItemID), SqlRead01("DecPlace"))
                                .Item("balunitcol", I).Value = SqlRead01("qtyunit")
                                .Item("billtypecol", I).Value = "Godown Transfer"
                                ' As for outgoing transfers, the reference column holds TransID.
                                .Item("billrefnocol", I).Value = SqlRead01("Transid")
                                .Item("compidcol", I).Value = GeneralSetting.MyCompanyID
                                .Item("compnamecol", I).Value = GeneralSetting.MyCompanyName
                                .Item("vouchernamecol", I).Value = ""

                                I = I + 1

                            End While

                        End If

                        ' Purchase returns send stock back to the supplier, so they reduce the
                        ' balance. The godown is the From side and the supplier is the To side.
                        Dim SqlCom3 As New SqlCommand("SELECT PurReturnMain.PurReturnRefNo, PurReturnMain.ReturnDate, PurReturnMain.SupplierName, PurReturnDetail.Qty, PurReturnDetail.QtyUnit, PurReturnDetail.MainUnit, PurReturnDetail.InnerUnit, PurReturnDetail.UnitNos, PurReturnDetail.UnitType, PurReturnDetail.DecPlace, PurReturnDetail.Price, PurReturnDetail.VatPer FROM PurReturnDetail INNER JOIN PurReturnMain ON PurReturnDetail.PurReturnID = PurReturnMain.PurReturnID WHERE PurReturnDetail.GodID=@GodID and (PurReturnDetail.Year =@Year) AND (PurReturnDetail.ItemID =@ItemID) AND (PurReturnDetail.CompID = @CompID) AND (PurReturnMain.ReturnDate =@Date)", Con)
                        ' Unlike the other voucher types, purchase returns take Year and CompID
                        ' from the detail table PurReturnDetail rather than from the header.
                        SqlCom3.Parameters.AddWithValue("@GodID", GodownID)
                        SqlCom3.Parameters.AddWithValue("@Year", If(CurAcYear, ""))
                        SqlCom3.Parameters.AddWithValue("@ItemID", ItemID)
                        SqlCom3.Parameters.AddWithValue("@CompID", GeneralSetting.MyCompanyID)
                        SqlCom3.Parameters.AddWithValue("@Date", Format(SqlRead("date"), "MM/dd/yyyy"))
                        ' Returns are read after both transfer blocks, so they subtract from the
                        ' balance left by that day's transfers.
                        Dim SqlRead3 As SqlDataReader = SqlCom3.ExecuteReader(CommandBehavior.CloseConnection)
                        If SqlRead3.HasRows Then
                            While SqlRead3.Read
                                .Rows.Add()
                                ' The display date is the header's ReturnDate, which the UNION
                                ' also used.
                                .Item("datecol", I).Value = Format(SqlRead3("ReturnDate"), CompSetModule.CSDateFormat)
                                ' PurReturnRefNo fills both the bill number column and the
                                ' reference column.
                                .Item("billnocol", I).Value = SqlRead3("PurReturnRefNo")

                                ' The godown is the sending side of a return, so its display name
                                ' goes in From.
                                .Item("fromcol", I).Value = ComboBoxEdit1.Text
                                .Item("tocol", I).Value = SqlRead3("SupplierName")

                                ' The main-unit decimal rule reads DecPlace, the bill-style field
                                ' name.
                                If SqlRead3("unittype") = "Multiple" Then

                                    If SqlRead3("qtyunit") = SqlRead3("mainunit") Then
                                        .Item("outqtycol", I).Value = FormatNumber(SqlRead3("qty"), SqlRead3("DecPlace"))
                                    Else
                                        .Item("outqtycol", I).Value = FormatNumber(SqlRead3("qty"), 0)
                                    End If

                                Else
                                    .Item("outqtycol", I).Value = FormatNumber(SqlRead3("qty"), 0)
                                End If
                                .Item("outunitcol", I).Value = SqlRead3("qtyunit")
                                ' ItemLess with this line's DecPlace gives the balance after the
                                ' return.
                                .Item("balqtycol", I).Value = FormatNumber(CurStockFunctions.ItemLess(.Item("balqtycol", I - 1).Value, .Item("balunitcol", I - 1).Value, .Item("outqtycol", I).Value, SqlRead3("QtyUnit"), ItemID), SqlRead3("DecPlace"))
                                .Item("balunitcol", I).Value = SqlRead3("qtyunit")

                                ' 'Purchase Return' rows carry a price but no voucher name or
                                ' screen.
                                .Item("billtypecol", I).Value = "Purchase Return"
                                .Item("billrefnocol", I).Value = SqlRead3("PurReturnRefNo")


                                .Item("compidcol", I).Value = GeneralSetting.MyCompanyID
                                .Item("compnamecol", I).Value = GeneralSetting.MyCompanyName

                                ' CheckEdit1 is read for each row at load time. Toggling it
                                ' afterwards changes nothing until LoadItemTrack runs again.
                                If CheckEdit1.Checked = False Then
                                    .Item("pricecol", I).Value = SqlRead3("price")
                                Else
                                    ' Returned stock is priced the same way as purchase bills:
                                    ' with CheckEdit1 set, a price of 100 at VatPer 12.5 gives 1 *
                                    ' 112.5 = 112.50.
                                    .Item("pricecol", I).Value = FormatNumber(((SqlRead3("price") / 100) * (100 + SqlRead3("vatper"))), 2)
                                End If

                                ' Purchase returns leave vouchernamecol empty and screencol unset,
                                ' even though they carry a price.
                                .Item("vouchernamecol", I).Value = ""

                                I = I + 1
                            End While

                        End If


                        ' Sales delivery notes take stock out to the customer and reduce the
                        ' balance.
                        Dim SqlCom5 As New SqlCommand("SELECT salesdcmain.dcrefdate, SalesDCMain.DCRefNo, SalesDCMain.DCRefDate, SalesDCMain.CustomerName, SalesDCSub.Qty, SalesDCSub.QtyUnit, SalesDCSub.MainUnit, SalesDCSub.InnerUnit, SalesDCSub.UnitType, SalesDCSub.UnitNos, SalesDCSub.Decimal FROM SalesDCMain INNER JOIN SalesDCSub ON SalesDCMain.SalesDCID = SalesDCSub.SalesDCID WHERE SalesDCSub.GodID=@GodID and (SalesDCSub.ItemID =@ItemID) AND (SalesDCMain.CompID =@CompID) AND (SalesDCMain.Year =@Year) AND (SalesDCMain.DCRefDate =@Date)", Con)
                        ' @GodID limits sales delivery notes to lines stored against this godown.
                        SqlCom5.Parameters.AddWithValue("@GodID", GodownID)
                        SqlCom5.Parameters.AddWithValue("@ItemID", ItemID)
                        SqlCom5.Parameters.AddWithValue("@CompID", GeneralSetting.MyCompanyID)
                        SqlCom5.Parameters.AddWithValue("@Year", If(CurAcYear, ""))
                        SqlCom5.Parameters.AddWithValue("@Date", Format(SqlRead("date"), "MM/dd/yyyy"))
                        ' Sales delivery notes are read after purchase returns and before sales
                        ' bills for the same date.
                        Dim SqlRead5 As SqlDataReader = SqlCom5.ExecuteReader(CommandBehavior.CloseConnection)
                        If SqlRead5.HasRows Then
                            While SqlRead5.Read
                                .Rows.Add()
                                ' dcrefdate is selected twice under different casing. The
                                ' exact-case lookup finds the first column, and both hold the same
                                ' header value.
                                .Item("datecol", I).Value = Format(SqlRead5("dcrefdate"), CompSetModule.CSDateFormat)
                                ' DCRefNo fills both the bill number column and the reference
                                ' column, as for purchase delivery notes.
                                .Item("billnocol", I).Value = SqlRead5("DCRefNo")

                                ' The godown sends the goods, so it goes in From and the customer
                                ' goes in To.
                                .Item("fromcol", I).Value = ComboBoxEdit1.Text
                                .Item("tocol", I).Value = SqlRead5("CustomerName")
                                If SqlRead5("unittype") = "Multiple" Then
                                    If SqlRead5("qtyunit") = SqlRead5("mainunit") Then
                                        ' Sales delivery notes read their decimals from Decimal,
                                        ' the delivery-note spelling, not DecPlace.
                                        .Item("outqtycol", I).Value = FormatNumber(SqlRead5("qty"), SqlRead5("Decimal"))
                                    Else
                                        .Item("outqtycol", I).Value = FormatNumber(SqlRead5("qty"), 0)
                                    End If
                                Else
                                    .Item("outqtycol", I).Value = FormatNumber(SqlRead5("qty"), 0)
                                End If
                                .Item("outunitcol", I).Value = SqlRead5("qtyunit")
                                ' The subtraction uses the formatted outqtycol text and the line's
                                ' QtyUnit, as in every outward block.
                                .Item("balqtycol", I).Value = FormatNumber(CurStockFunctions.ItemLess(.Item("balqtycol", I - 1).Value, .Item("balunitcol", I - 1).Value, .Item("outqtycol", I).Value, SqlRead5("QtyUnit"), ItemID), SqlRead5("Decimal"))
                                .Item("balunitcol", I).Value = SqlRead5("qtyunit")

                                ' 'Sales DC' rows get no price, voucher name or screen.
                                .Item("billtypecol", I).Value = "Sales DC"
                                .Item("billrefnocol", I).Value = SqlRead5("DCRefNo")
                                .Item("compidcol", I).Value = GeneralSetting.MyCompanyID
                                .Item("compnamecol", I).Value = GeneralSetting.MyCompanyName

                                .Item("vouchernamecol", I).Value = ""
                                I = I + 1
                            End While

                        End If

                        ' Sales bills reduce the balance and carry a price, a voucher name and a
                        ' screen. As with purchases, bills of type 'DC Bill' are left out.
                        Dim SqlCom4 As New SqlCommand("SELECT SalesBillMain.Screen, SalesBillMain.SalesVName, SalesBillMain.SalesBillRefNo, SalesBillMain.SalesDate, SalesBillMain.CustomerName, SalesBillDetail.Qty, SalesBillDetail.QtyUnit, SalesBillDetail.MainUnit, SalesBillDetail.InnerUnit, SalesBillDetail.UnitNos, SalesBillDetail.UnitType, SalesBillDetail.DecPlace, SalesBillDetail.Price, SalesBillDetail.VatPer FROM SalesBillMain INNER JOIN SalesBillDetail ON SalesBillMain.SalesBillID = SalesBillDetail.SalesBillID WHERE SalesBillDetail.GodID=@GodID and (SalesBillMain.BillType <> 'DC Bill') AND (SalesBillMain.CompID =@CompID) AND (SalesBillDetail.ItemID =@ItemID) AND (SalesBillMain.Year =@Year) AND (SalesBillMain.SalesDate = @Date)", Con)
                        ' Bills of type 'DC Bill' are also absent from the date query's filter, so
                        ' such a date can still be visited and simply add no sales bill rows.
                        SqlCom4.Parameters.AddWithValue("@GodID", GodownID)
                        SqlCom4.Parameters.AddWithValue("@CompID", GeneralSetting.MyCompanyID)
                        SqlCom4.Parameters.AddWithValue("@ItemID", ItemID)
                        SqlCom4.Parameters.AddWithValue("@Year", If(CurAcYear, ""))
                        SqlCom4.Parameters.AddWithValue("@Date", Format(SqlRead("date"), "MM/dd/yyyy"))
                        ' Sales bills follow sales delivery notes in the day's sequence.
                        Dim SqlRead4 As SqlDataReader = SqlCom4.ExecuteReader(CommandBehavior.CloseConnection)
                        If SqlRead4.HasRows Then
                            While SqlRead4.Read
                                .Rows.Add()
                                ' Sales bills put SalesBillRefNo in both the bill number and
                                ' reference columns, because the SELECT returns no separate sales
                                ' bill number.
                                .Item("datecol", I).Value = Format(SqlRead4("SalesDate"), CompSetModule.CSDateFormat)
                                .Item("billnocol", I).Value = SqlRead4("SalesBillRefNo")

                                .Item("fromcol", I).Value = ComboBoxEdit1.Text
                                ' The customer receives the goods, so CustomerName fills To.
                                .Item("tocol", I).Value = SqlRead4("CustomerName")

                                If SqlRead4("unittype") = "Multiple" Then
                                    If SqlRead4("qtyunit") = SqlRead4("mainunit") Then
                                        ' Sales bill lines read main-unit decimals from DecPlace.
                                        .Item("outqtycol", I).Value = FormatNumber(SqlRead4("qty"), SqlRead4("DecPlace"))
                                    Else
                                        .Item("outqtycol", I).Value = FormatNumber(SqlRead4("qty"), 0)
                                    End If
                                Else
                                    .Item("outqtycol", I).Value = FormatNumber(SqlRead4("qty"), 0)
                                End If
                                .Item("outunitcol", I).Value = SqlRead4("qtyunit")
                                ' ItemLess takes the previous balance text and unit, this row's
                                ' Out text and QtyUnit, and ItemID, as every outward block does.
                                .Item("balqtycol", I).Value = FormatNumber(CurStockFunctions.ItemLess(.Item("balqtycol", I - 1).Value, .Item("balunitcol", I - 1).Value, .Item("outqtycol", I).Value, SqlRead4("QtyUnit"), ItemID), SqlRead4("DecPlace"))
                                .Item("balunitcol", I).Value = SqlRead4("qtyunit")
                                ' 'Sales Bill' and 'Purchase Bill' are the only labels whose rows
                                ' also get a voucher name and a screen.
                                .Item("billtypecol", I).Value = "Sales Bill"
                                .Item("billrefnocol", I).Value = SqlRead4("SalesBillRefNo")
                                .Item("compidcol", I).Value = GeneralSetting.MyCompanyID
                                .Item("compnamecol", I).Value = GeneralSetting.MyCompanyName

                                ' Sales prices follow the same CheckEdit1 switch: with it set, 250
                                ' at VatPer 4 gives 2.5 * 104 = 260.00.
                                If CheckEdit1.Checked = False Then
                                    .Item("pricecol", I).Value = SqlRead4("price")
                                Else
                                    .Item("pricecol", I).Value = FormatNumber(((SqlRead4("price") / 100) * (100 + SqlRead4("vatper"))), 2)
                                End If

                                ' SalesVName and Screen are the sales counterparts of
                                ' PurchaseVName and Screen on purchase bills.
                                .Item("vouchernamecol", I).Value = SqlRead4("SalesVName")
                                .Item("Screencol", I).Value = SqlRead4("screen")

                                I = I + 1
                            End While

                        End If

                        ' Sales returns bring stock back from the customer, so they add to the
                        ' balance and the customer is the From side.
                        Dim SqlCom41 As New SqlCommand("SELECT SalesReturnMain.SalesReturnRefNo, SalesReturnMain.ReturnDate, SalesReturnMain.CustomerName, SalesReturnDetail.Qty, SalesReturnDetail.QtyUnit, SalesReturnDetail.DecPlace, SalesReturnDetail.UnitType, SalesReturnDetail.MainUnit, SalesReturnDetail.InnerUnit, SalesReturnDetail.UnitNos, SalesReturnDetail.Price, SalesREturnDetail.VatPer FROM SalesReturnDetail INNER JOIN SalesReturnMain ON SalesReturnDetail.SalesReturnID = SalesReturnMain.SalesReturnID WHERE SalesReturnDetail.GodID=@GodID and (SalesReturnDetail.ItemID =@ItemID) AND (SalesReturnDetail.CompID =@CompID) AND (SalesReturnDetail.Year =@Year) AND (SalesReturnMain.ReturnDate = @Date)", Con)
                        ' @GodID keeps sales returns to lines stored against this godown.
                        SqlCom41.Parameters.AddWithValue("@GodID", GodownID)
                        SqlCom41.Parameters.AddWithValue("@ItemID", ItemID)
                        SqlCom41.Parameters.AddWithValue("@CompID", GeneralSetting.MyCompanyID)
                        SqlCom41.Parameters.AddWithValue("@Year", If(CurAcYear, ""))
                        SqlCom41.Parameters.AddWithValue("@Date", Format(SqlRead("Date"), "MM/dd/yyyy"))
                        ' Sales returns are read after sales bills, so goods returned on the same
                        ' day are added back after that day's sales.
                        Dim SqlRead41 As SqlDataReader = SqlCom41.ExecuteReader(CommandBehavior.CloseConnection)
                        If SqlRead41.HasRows Then
                            While SqlRead41.Read
                                .Rows.Add()
                                .Item("datecol", I).Value = Format(SqlRead41("ReturnDate"), CompSetModule.CSDateFormat)
                                .Item("billnocol", I).Value = SqlRead41("SalesReturnRefNo")

                                ' The customer is the sending side of a return, so CustomerName
                                ' fills From.
                                .Item("fromcol", I).Value = SqlRead41("CustomerName")
                                .Item("tocol", I).Value = ComboBoxEdit1.Text

                                If SqlRead41("unittype") = "Multiple" Then
                                    If SqlRead41("qtyunit") = SqlRead41("mainunit") Then
                                        ' Sales return lines read main-unit decimals from
                                        ' DecPlace.
                                        .Item("inqtycol", I).Value = FormatNumber(SqlRead41("qty"), SqlRead41("DecPlace"))
                                    Else
                                        .Item("inqtycol", I).Value = FormatNumber(SqlRead41("qty"), 0)
                                    End If
                                Else
                                    .Item("inqtycol", I).Value = FormatNumber(SqlRead41("qty"), 0)
                                End If
                                .Item("inunitcol", I).Value = SqlRead41("qtyunit")
                                ' A sales return raises the balance through ItemAdd, the reverse
                                ' of the sales bill direction.
                                .Item("balqtycol", I).Value = FormatNumber(CurStockFunctions.ItemAdd(.Item("balqtycol", I - 1).Value, .Item("balunitcol", I - 1).Value, .Item("inqtycol", I).Value, SqlRead41("QtyUnit"), ItemID), SqlRead41("DecPlace"))
                                .Item("balunitcol", I).Value = SqlRead41("qtyunit")

                                ' 'Sales Return' rows carry a price but leave the voucher name
                                ' empty.
                                .Item("billtypecol", I).Value = "Sales Return"
                                .Item("billrefnocol", I).Value = SqlRead41("SalesReturnRefNo")
                                .Item("compidcol", I).Value = GeneralSetting.MyCompanyID
                                .Item("compnamecol", I).Value = GeneralSetting.MyCompanyName

                                ' Sales returns follow the same CheckEdit1 price switch as
                                ' purchase and sales bills.
                                If CheckEdit1.Checked = False Then
                                    .Item("pricecol", I).Value = SqlRead41("price")
                                Else
                                    .Item("pricecol", I).Value = FormatNumber(((SqlRead41("price") / 100) * (100 + SqlRead41("vatper"))), 2)
                                End If

                                .Item("vouchernamecol", I).Value = ""

                                I = I + 1
                            End While

                        End If

                        ' Subcontract inward delivery notes add stock received from a contractor.
                        Dim SqlCom6 As New SqlCommand("SELECT SubInDCMain.DCRefNo, SubInDCMain.DCRefDate, SubInDCMain.ContractorName, SubInDCSub.Qty, SubInDCSub.QtyUnit, SubInDCSub.MainUnit, SubInDCSub.InnerUnit, SubInDCSub.UnitType, SubInDCSub.UnitNos, SubInDCSub.Decimal FROM SubInDCMain INNER JOIN SubInDCSub ON SubInDCMain.SubDCID = SubInDCSub.SubDCID WHERE (SubInDCMain.CompID =@CompID) AND (SubInDCSub.ItemID =@ItemID) AND (SubInDCMain.DCDate =@Date) AND (SubInDCMain.Year =@Year)", Con)
                        ' This command's filters are company, item, date and year. No godown
                        ' column takes part in it.
                        SqlCom6.Parameters.AddWithValue("@CompID", GeneralSetting.MyCompanyID)
                        SqlCom6.Parameters.AddWithValue("@ItemID", ItemID)
                        SqlCom6.Parameters.AddWithValue("@Date", Format(SqlRead("date"), "MM/dd/yyyy"))
                        SqlCom6.Parameters.AddWithValue("@Year", If(CurAcYear, ""))
                        ' Subcontract inward notes are the first of the three subcontract blocks
                        ' in each day's sequence.
                        Dim SqlRead6 As SqlDataReader = SqlCom6.ExecuteReader(CommandBehavior.CloseConnection)
                        If SqlRead6.HasRows Then
                            While SqlRead6.Read
                                .Rows.Add()
                                .Item("datecol", I).Value = Format(SqlRead6("DCRefDate"), CompSetModule.CSDateFormat)
                                ' DCRefNo fills both the bill number and reference columns for
                                ' subcontract inward notes.
                                .Item("billnocol", I).Value = SqlRead6("DCRefNo")

                                ' The contractor is the sending side of an inward note, so
                                ' ContractorName fills From.
                                .Item("fromcol", I).Value = SqlRead6("ContractorName")
                                .Item("tocol", I).Value = ComboBoxEdit1.Text

                                If SqlRead6("unittype") = "Multiple" Then
                                    If SqlRead6("qtyunit") = SqlRead6("mainunit") Then
                                        ' Subcontract delivery notes use the Decimal spelling for
                                        ' their decimal places.
                                        .Item("inqtycol", I).Value = FormatNumber(SqlRead6("qty"), SqlRead6("Decimal"))
                                    Else
                                        .Item("inqtycol", I).Value = FormatNumber(SqlRead6("qty"), 0)
                                    End If
                                Else
                                    .Item("inqtycol", I).Value = FormatNumber(SqlRead6("qty"), 0)
                                End If
                                .Item("inunitcol", I).Value = SqlRead6("qtyunit")
                                ' The inward quantity is added with ItemAdd, formatted with this
                                ' line's Decimal.
                                .Item("balqtycol", I).Value = FormatNumber(CurStockFunctions.ItemAdd(.Item("balqtycol", I - 1).Value, .Item("balunitcol", I - 1).Value, .Item("inqtycol", I).Value, SqlRead6("QtyUnit"), ItemID), SqlRead6("Decimal"))
                                .Item("balunitcol", I).Value = SqlRead6("qtyunit")
                                ' Subcontract rows use table-style labels, 'SubInDC' here and
                                ' 'SubOutDC' below.
                                .Item("billtypecol", I).Value = "SubInDC"
                                .Item("billrefnocol", I).Value = SqlRead6("DCRefNo")
                                .Item("compidcol", I).Value = GeneralSetting.MyCompanyID
                                .Item("compnamecol", I).Value = GeneralSetting.MyCompanyName

                                .Item("vouchernamecol", I).Value = ""
                                I = I + 1

                            End While

                        End If


                        ' Subcontract outward delivery notes reduce the balance. The contractor is
                        ' the To side.
                        Dim SqlCom61 As New SqlCommand("SELECT SubOutDCMain.DCRefNo, SubOutDCMain.DCRefDate, SubOutDCMain.ContractorName, SubOutDCSub.Qty, SubOutDCSub.QtyUnit, SubOutDCSub.MainUnit, SubOutDCSub.InnerUnit, SubOutDCSub.UnitType, SubOutDCSub.UnitNos, SubOutDCSub.Decimal FROM SubOutDCSub INNER JOIN SubOutDCMain ON SubOutDCSub.SubDCID = SubOutDCMain.SubDCID WHERE (SubOutDCSub.ItemID =@ItemID) AND (SubOutDCSub.Year =@Year) AND (SubOutDCSub.CompID =@CompID) AND (SubOutDCMain.DCRefDate =@Date)", Con)
                        ' Year and CompID are matched on the SubOutDCSub line table, while the
                        ' date comes from SubOutDCMain.
                        SqlCom61.Parameters.AddWithValue("@ItemID", ItemID)
                        SqlCom61.Parameters.AddWithValue("@Year", If(CurAcYear, ""))
                        SqlCom61.Parameters.AddWithValue("@CompID", GeneralSetting.MyCompanyID)
                        SqlCom61.Parameters.AddWithValue("@Date", Format(SqlRead("date"), "MM/dd/yyyy"))
                        ' Subcontract outward notes are read after inward ones for the same date.
                        Dim SqlRead61 As SqlDataReader = SqlCom61.ExecuteReader(CommandBehavior.CloseConnection)
                        If SqlRead61.HasRows Then
                            While SqlRead61.Read
                                .Rows.Add()
                                .Item("datecol", I).Value = Format(SqlRead61("DCRefDate"), CompSetModule.CSDateFormat)
                                .Item("billnocol", I).Value = SqlRead61("DCRefNo")

                                ' The godown is the sending side here, so its display name goes in
                                ' From.
                                .Item("fromcol", I).Value = ComboBoxEdit1.Text
                                .Item("tocol", I).Value = SqlRead61("ContractorName")

                                If SqlRead61("unittype") = "Multiple" Then
                                    If SqlRead61("qtyunit") = SqlRead61("mainunit") Then
                                        ' Main-unit decimals come from the Decimal column, as for
                                        ' the other delivery notes.
                                        .Item("outqtycol", I).Value = FormatNumber(SqlRead61("qty"), SqlRead61("Decimal"))
                                    Else
                                        .Item("outqtycol", I).Value = FormatNumber(SqlRead61("qty"), 0)
                                    End If
                                Else
                                    .Item("outqtycol", I).Value = FormatNumber(SqlRead61("qty"), 0)
                                End If

                                .Item("outunitcol", I).Value = SqlRead61("qtyunit")
                                ' Outward subcontract quantities are subtracted from the running
                                ' balance with ItemLess.
                                .Item("balqtycol", I).Value = FormatNumber(CurStockFunctions.ItemLess(.Item("balqtycol", I - 1).Value, .Item("balunitcol", I - 1).Value, .Item("outqtycol", I).Value, SqlRead61("QtyUnit"), ItemID), SqlRead61("Decimal"))
                                .Item("balunitcol", I).Value = SqlRead61("qtyunit")
                                ' 'SubOutDC' rows get no price, voucher name or screen.
                                .Item("billtypecol", I).Value = "SubOutDC"
                                .Item("billrefnocol", I).Value = SqlRead61("DCRefNo")
                                .Item("compidcol", I).Value = GeneralSetting.MyCompanyID
                                .Item("compnamecol", I).Value = GeneralSetting.MyCompanyName

                                .Item("vouchernamecol", I).Value = ""
                                I = I + 1

                            End While

                        End If

                        ' Only subcontract bills of type 'Direct Bill' are listed. They add to the
                        ' balance, and their price is shown as stored, with no VAT option.
                        Dim SqlCom7 As New SqlCommand("SELECT SubBillMain.SubBillRefNo, SubBillMain.SubBillRefDate, SubBillMain.ContractorName, SubBillDetail.Qty, SubBillDetail.QtyUnit, SubBillDetail.MainUnit, SubBillDetail.InnerUnit, SubBillDetail.UnitNos, SubBillDetail.UnitType, SubBillDetail.DecPlace, SubBillMain.SubBillNo, SubBillDetail.Price FROM SubBillMain INNER JOIN SubBillDetail ON SubBillMain.SubBillID = SubBillDetail.SubBillID WHERE (SubBillMain.BillType = 'Direct Bill') AND (SubBillMain.CompID =@CompID) AND (SubBillDetail.ItemID =@ItemID) AND (SubBillMain.Year =@Year) AND (SubBillMain.SubBillRefDate =@Date)", Con)
                        ' Apart from the bill type, rows are matched on company, item, year and
                        ' date. No godown column takes part.
                        SqlCom7.Parameters.AddWithValue("@CompID", GeneralSetting.MyCompanyID)
                        SqlCom7.Parameters.AddWithValue("@ItemID", ItemID)
                        SqlCom7.Parameters.AddWithValue("@Year", If(CurAcYear, ""))
                        SqlCom7.Parameters.AddWithValue("@Date", Format(SqlRead("date"), "MM/dd/yyyy"))
                        ' Subcontract bills come after both subcontract note blocks in the day's
                        ' sequence.
                        Dim SqlRead7 As SqlDataReader = SqlCom7.ExecuteReader(CommandBehavior.CloseConnection)
                        If SqlRead7.HasRows Then
                            While SqlRead7.Read
                                .Rows.Add()
                                .Item("datecol", I).Value = Format(SqlRead7("SubBillRefDate"), CompSetModule.CSDateFormat)
                                ' SubBillNo is the visible number and SubBillRefNo goes to the
                                ' reference column, the same split as for purchase bills.
                                .Item("billnocol", I).Value = SqlRead7("SubBillNo")

                                ' The contractor supplies the billed goods, so ContractorName
                                ' fills From.
                                .Item("fromcol", I).Value = SqlRead7("ContractorName")
                                .Item("tocol", I).Value = ComboBoxEdit1.Text

                                If SqlRead7("unittype") = "Multiple" Then
                                    If SqlRead7("qtyunit") = SqlRead7("mainunit") Then
                                        ' Subcontract bill lines read main-unit decimals from
                                        ' DecPlace.
                                        .Item("inqtycol", I).Value = FormatNumber(SqlRead7("qty"), SqlRead7("DecPlace"))
                                    Else
                                        .Item("inqtycol", I).Value = FormatNumber(SqlRead7("qty"), 0)
                                    End If
                                Else
                                    .Item("inqtycol", I).Value = FormatNumber(SqlRead7("qty"), 0)
                                End If
                                .Item("inunitcol", I).Value = SqlRead7("qtyunit")
                                ' Subcontract bills add to the balance through ItemAdd.
                                .Item("balqtycol", I).Value = FormatNumber(CurStockFunctions.ItemAdd(.Item("balqtycol", I - 1).Value, .Item("balunitcol", I - 1).Value, .Item("inqtycol", I).Value, SqlRead7("QtyUnit"), ItemID), SqlRead7("DecPlace"))
                                .Item("balunitcol", I).Value = SqlRead7("qtyunit")
                                .Item("billtypecol", I).Value = "Sub Bill"
                                .Item("billrefnocol", I).Value = SqlRead7("SubBillRefNo")
                                .Item("compidcol", I).Value = GeneralSetting.MyCompanyID
                                .Item("compnamecol", I).Value = GeneralSetting.MyCompanyName

                                .Item("pricecol", I).Value = SqlRead7("price")

                                ' Subcontract bills leave the voucher name empty and screencol
                                ' unset.
                                .Item("vouchernamecol", I).Value = ""
                                I = I + 1
                            End While

                        End If

                        ' Daily usage reduces the balance. It has no bill number, reference or
                        ' counterparty, so only the date, the godown and the quantities are
                        ' filled.
                        Dim SqlCom8 As New SqlCommand("SELECT Date, Qty, QtyUnit, MainUnit, InnerUnit, UnitNos, UnitType, DecPlace FROM DailyUsage WHERE (Date =@Date) AND (CompID =@CompID) AND (ItemID =@ItemID) AND (Year =@Year)", Con)
                        ' Daily usage sits in one table with no header, so a single query supplies
                        ' the date, quantity and unit fields.
                        SqlCom8.Parameters.AddWithValue("@Date", Format(SqlRead("date"), "MM/dd/yyyy"))
                        SqlCom8.Parameters.AddWithValue("@CompID", GeneralSetting.MyCompanyID)
                        SqlCom8.Parameters.AddWithValue("@ItemID", ItemID)
                        SqlCom8.Parameters.AddWithValue("@Year", If(CurAcYear, ""))
                        ' Daily usage is the last block of each date.
                        Dim SqlRead8 As SqlDataReader = SqlCom8.ExecuteReader(CommandBehavior.CloseConnection)
                        If SqlRead8.HasRows Then
                            While SqlRead8.Read
                                .Rows.Add()
                                ' Only datecol, fromcol, the Out and balance columns, the type
                                ' label and the company columns are written. billnocol, tocol,
                                ' billrefnocol and pricecol stay empty.
                                .Item("datecol", I).Value = Format(SqlRead8("Date"), CompSetModule.CSDateFormat)

                                .Item("fromcol", I).Value = ComboBoxEdit1.Text

                                If SqlRead8("unittype") = "Multiple" Then
                                    If SqlRead8("qtyunit") = SqlRead8("mainunit") Then
                                        ' Daily usage reads main-unit decimals from DecPlace.
                                        .Item("outqtycol", I).Value = FormatNumber(SqlRead8("qty"), SqlRead8("DecPlace"))
                                    Else
                                        .Item("outqtycol", I).Value = FormatNumber(SqlRead8("qty"), 0)
                                    End If
                                Else
                                    .Item("outqtycol", I).Value = FormatNumber(SqlRead8("qty"), 0)
                                End If

                                .Item("outunitcol", I).Value = SqlRead8("qtyunit")
                                ' Because daily usage comes last, this ItemLess result is the
                                ' balance that the first row of the next date builds on.
                                .Item("balqtycol", I).Value = FormatNumber(CurStockFunctions.ItemLess(.Item("balqtycol", I - 1).Value, .Item("balunitcol", I - 1).Value, .Item("outqtycol", I).Value, SqlRead8("QtyUnit"), ItemID), SqlRead8("DecPlace"))
                                .Item("balunitcol", I).Value = SqlRead8("qtyunit")
                                ' Among movement rows, 'Daily Usage' is the only label whose row
                                ' has no reference number.
                                .Item("billtypecol", I).Value = "Daily Usage"
                                .Item("compidcol", I).Value = GeneralSetting.MyCompanyID
                                .Item("compnamecol", I).Value = GeneralSetting.MyCompanyName


                                .Item("vouchernamecol", I).Value = ""
                                I = I + 1
                            End While

                        End If


                    End While

                    ' The closing value row is added only when at least one movement date was
                    ' found. With no movements in the range the grid holds just the opening row.
                    .Rows.Add()
                    ' The closing row sits at index I, so I - 1 in the price formula below is the
                    ' last movement row, and its balqtycol holds the final balance.
                    .Item("fromcol", I).Value = "STOCK VALUE..."
                    ' Stock value is the last row's balance times the item's purchase price,
                    ' rounded to 2 places; for example 40 * 12.50 = 500.00. The balance is used in
                    ' whatever unit the last row was labelled with, and no conversion is applied
                    ' before multiplying.
                    .Item("pricecol", I).Value = FormatNumber(CDec(.Item("balqtycol", I - 1).Value) * GetPurchasePrice(ItemID), 2)

                    I = I + 1
                End If

            End Using

        End With


    End Sub


End Class
