' Builds a running stock ledger for one item in DataGridView2 over the range picked in DateEdit1
' and DateEdit2. An opening row comes from GetFromDateStock, and one UNION query then lists each
' day on which any document kind touches the item. For each such day, eighteen per-kind queries
' run in a fixed order on one shared connection. Each result row is appended with a balance worked
' out from the row above through ItemAdd or ItemLess. The row counter a, the item values (ItemID,
' IUnit, IDecimal, IUnitType, IMainUnit) and the filters GeneralSetting.MyCompanyID and CurAcYear
' are shared by every block, and all must be set before the call.
Imports System.Data.SqlClient
Imports easyaccount.CompSetModule
Imports System.Configuration
Partial Public Class StockLedgerSingle
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Fills DataGridView2 with a stock ledger for ItemID between DateEdit1 and DateEdit2. Row 0 is
    ''' the opening stock. Then, for each day in ascending order, one row is added per document in
    ''' this fixed sequence: purchase DC, purchase bill, purchase return, sales DC, sales bill,
    ''' sales return, SubInDC, SubOutDC, sub bill, daily usage, daily production, JobInDC, kit
    ''' usage, kit production, job bill, job card, JobOutDC, rental bill. Rows on the same day
    ''' follow this code order, not the order in which they were entered. Moving a block changes the
    ''' intermediate balances, but not the day-end balance.
    ''' </summary>
    Private Sub LoadGroupwiseItemTrack()
        ' Index of the row being filled. After every Rows.Add it must equal the new row's index,
        ' so each Add is paired with one a += 1. The balance of row a is always built from row a -
        ' 1, so a missed or extra increment makes every later balance read the wrong row.
        Dim a As Integer = 0
        ' Clearing first makes the opening row index 0, which the a counter assumes.
        DataGridView2.Rows.Clear()

        ' The With targets the grid, so the opening-row calls below resolve to DataGridView2.Rows
        ' and DataGridView2.Item. The later per-day blocks spell out DataGridView2 in full and use
        ' their own inner With only for Rows.Add.
        With DataGridView2
            ' Rows.Add with no arguments appends one empty row, and because the grid was just
            ' cleared this row sits at index 0, matching a = 0.
            .Rows.Add()
            ' The opening row gets only a label, an inward quantity and a balance, so its date and
            ' bill-number cells stay empty.
            .Item("billtypecol1", a).Value = "Opening Stock..."
            ' The opening quantity is placed in the inward column so that row 0 carries the
            ' starting balance. GetFromDateStock is given the start date as text in CSDateFormat.
            .Item("inqtycol1", a).Value = FormatNumber(GetFromDateStock(ItemID, TextEdit1.Text, Format(DateEdit1.DateTime, CSDateFormat)), IDecimal)
            ' Only the opening row honours IUnitType. Every later row uses IUnit and IDecimal,
            ' whatever the unit type.
            If IUnitType = "Multiple" Then
                ' Multiple-unit items keep IDecimal places and are labelled in the main unit.
                .Item("balqtycol1", a).Value = FormatNumber(.Item("inqtycol1", a).Value, IDecimal)
                ' Value() with an empty argument list is the same property access as Value. The
                ' balance and inward unit cells get the same label, so the opening quantity and
                ' its balance read in one unit.
                .Item("balunitcol1", a).Value() = IMainUnit
                ' In this branch the opening row is labelled in IMainUnit, while every movement
                ' row below is labelled and computed in IUnit.
                .Item("inunitcol1", a).Value = IMainUnit
            Else
                ' Balances are stored as formatted strings and read back by the next row. Rounding
                ' here therefore carries into every later balance. For example, an opening of 12.6
                ' is shown and carried forward as 13.
                .Item("balqtycol1", a).Value = FormatNumber(.Item("inqtycol1", a).Value, 0)
                ' In the single-unit branch the opening row uses IUnit, the same unit every later
                ' row passes to ItemAdd and ItemLess, so the opening row and the movements share
                ' one unit.
                .Item("balunitcol1", a).Value() = IUnit
                ' With the inward and balance unit both IUnit, row 0 reads as a normal inward row
                ' that the first movement can build on.
                .Item("inunitcol1", a).Value = IUnit
            End If

            ' The first movement row follows the opening row.
            a = a + 1

            ' The connection string comes from the appSettings key "MyConnectionString", which
            ' must be present in the application config.
            Dim ConStr As String = ConfigurationManager.AppSettings("MyConnectionString")

            ' Using disposes the connection even if a query or a grid write throws.
            Using MyConnection = New SqlConnection(ConStr)
                ' The connection is opened once and shared by the date reader and by every per-day
                ' command created inside the loop. Those per-day readers run while MyPurDataReader
                ' is still open on it, which SqlClient allows on one connection only when the
                ' connection string enables MultipleActiveResultSets.
                MyConnection.Open()

                ' One date per day that has any movement for this item in the range, taken from
                ' every document kind listed below. UNION, not UNION ALL, drops repeated dates, so
                ' each day is visited once however many documents fall on it, and the SubBill
                ' branch that appears twice still yields each date only once. ORDER BY Date makes
                ' the days ascending, and the running balance depends on that order. Both bounds
                ' are inclusive. A date found here can still add no rows below, because the
                ' per-day queries filter further, for example by BillType.
                Dim MyCmdPurReturn As String = "SELECT PurReturnMain.ReturnDate as Date FROM PurReturnDetail INNER JOIN PurReturnMain ON PurReturnDetail.PurReturnID = PurReturnMain.PurReturnID WHERE (PurReturnMain.ReturnDate >= @FromDate) AND (PurReturnMain.ReturnDate <= @ToDate) AND (PurReturnDetail.CompID = @CompID) AND (PurReturnDetail.Year = @Year) AND (PurReturnDetail.ItemID = @ItemID) UNION SELECT PurBillMain.PurchaseDate AS Date " _
                                        & "FROM PurBillMain INNER JOIN PurBillDetail ON PurBillMain.PurBillID = PurBillDetail.PurBillID WHERE (PurBillMain.PurchaseDate >= @FromDate) AND (PurBillMain.PurchaseDate <= @ToDate) AND (PurBillMain.Year = @Year) AND (PurBillDetail.ItemID = @ItemID) AND (PurBillDetail.CompID = @CompID) UNION SELECT PurDCMain.DCRefDate AS Date FROM PurDCMain INNER JOIN PurDCSub ON PurDCMain.PurDCID = PurDCSub.PurDCID WHERE (PurDCMain.CompID = @CompID) AND (PurDCMain.Year = @Year) AND (PurDCSub.ItemID = @ItemID) AND (PurDCMain.DCRefDate >= @FromDate) AND (PurDCMain.DCRefDate <= @ToDate) " _
                                        & "UNION SELECT SalesBillMain.SalesDate AS Date FROM SalesBillDetail INNER JOIN SalesBillMain ON SalesBillDetail.SalesBillID = SalesBillMain.SalesBillID WHERE (SalesBillDetail.CompID = @CompID) AND (SalesBillDetail.ItemID = @ItemID) AND (SalesBillDetail.Year = @Year) AND (SalesBillMain.SalesDate >= @FromDate) AND (SalesBillMain.SalesDate <= @ToDate) UNION SELECT SalesDCMain.DCRefDate AS Date FROM SalesDCMain INNER JOIN SalesDCSub ON SalesDCMain.SalesDCID = SalesDCSub.SalesDCID WHERE (SalesDCMain.DCRefDate >= @FromDate) AND (SalesDCMain.DCRefDate <= @ToDate) AND (SalesDCMain.CompID = @CompID) AND (SalesDCSub.ItemID = @ItemID) AND (SalesDCMain.Year = @Year) " _
                                        & "UNION SELECT SalesReturnMain.ReturnDate AS Date FROM SalesReturnMain INNER JOIN SalesReturnDetail ON SalesReturnMain.SalesReturnID = SalesReturnDetail.SalesReturnID WHERE (SalesReturnMain.ReturnDate >= @FromDate) AND (SalesReturnMain.ReturnDate <= @ToDate) AND (SalesReturnDetail.ItemID = @ItemID) AND (SalesReturnMain.Year = @Year) AND (SalesReturnMain.CompID = @CompID) UNION SELECT SubBillMain.SubBillRefDate AS Date FROM SubBillDetail INNER JOIN SubBillMain ON SubBillDetail.SubBillID = SubBillMain.SubBillID WHERE (SubBillMain.SubBillRefDate >= @FromDate) AND (SubBillMain.SubBillRefDate <= @ToDate) AND (SubBillDetail.CompID = @CompID) AND (SubBillDetail.ItemID = @ItemID) AND (SubBillDetail.Year = @Year) " _
                                        & "UNION SELECT SubInDCMain.DCRefDate AS Date FROM SubInDCMain INNER JOIN SubInDCSub ON SubInDCMain.SubDCID = SubInDCSub.SubDCID WHERE  (SubInDCMain.DCRefDate >= @FromDate) AND (SubInDCMain.DCRefDate <= @ToDate) AND (SubInDCMain.Year = @Year) AND (SubInDCMain.CompID = @CompID) AND (SubInDCSub.ItemID = @ItemID) " _
                                        & "UNION SELECT SubOutDCMain.DCRefDate AS Date FROM SubOutDCMain INNER JOIN SubOutDCSub ON SubOutDCMain.SubDCID = SubOutDCSub.SubDCID WHERE (SubOutDCMain.Year = @Year) AND (SubOutDCSub.ItemID = @ItemID) AND (SubOutDCMain.DCRefDate >= @FromDate) AND (SubOutDCMain.DCRefDate <= @ToDate) AND (SubOutDCMain.CompID = @CompID) UNION SELECT Date FROM DailyUsage WHERE (CompID = @CompID) AND (ItemID = @ItemID) AND (Year = @Year) AND (Date >= @FromDate) AND (Date <= @ToDate) " _
                                        & "UNION Select KitProMain.Date AS Date FROM KitProMain INNER JOIN KitProSub ON KitProMain.ProID = KitProSub.ProID WHERE (KitProSub.ItemID = @ItemID) AND (KitProMain.Year = @Year) AND (KitProMain.CompID = @CompID) AND (KitProMain.Date >= @FromDate) AND (KitProMain.Date <= @ToDate) UNION Select KitProMain.Date AS Date FROM KitProSub INNER JOIN KitMaster ON KitProSub.ItemID = KitMaster.KitID INNER JOIN KitProMain ON KitProSub.ProID = KitProMain.ProID WHERE (KitProMain.Date >= @FromDate) AND (KitMaster.ItemID = @ItemID) AND (KitMaster.compid = @CompID) AND (KitProSub.Year =  @Year) AND (KitProMain.Date <= @ToDate) " _
                                        & "UNION SELECT Date FROM DailyPro WHERE (CompID = @CompID) AND (ItemID = @ItemID) AND (Year = @Year) AND (Date >= @FromDate) AND (Date <= @ToDate) UNION SELECT JobInDCMain.DCRefDate AS Date FROM JobInDCMain INNER JOIN JobInDCSub ON JobInDCMain.JobInDCID = JobInDCSub.JobInDCID WHERE (JobInDCMain.CompID =@CompID) AND (JobInDCMain.Year =@Year) AND (JobInDCMain.DCRefDate >= @FromDate) AND (JobInDCMain.DCRefDate <= @ToDate) AND (JobInDCSub.ItemID = @ItemID) " _
                                        & "UNION SELECT JobBillMain.JobBillRefDate AS Date FROM JobBillMain INNER JOIN JobBillDetail ON JobBillMain.JobBillID = JobBillDetail.JobBillID WHERE (JobBillMain.CompID = @CompID) AND (JobBillMain.Year = @Year) AND (JobBillDetail.ItemID = @ItemID) AND (JobBillMain.JobBillRefDate >= @FromDate) AND (JobBillMain.JobBillRefDate <= @ToDate) UNION SELECT OrderDate AS Date FROM JobCardMain WHERE (CompID = @CompID) AND (ItemID = @ItemID) AND (Year = @Year) AND (OrderDate >= @FromDate) AND (OrderDate <= @ToDate) UNION SELECT JobOutDCMain.DCRefDate AS Date FROM JobOutDCMain INNER JOIN JobOutDCSub ON JobOutDCMain.JobDCID = JobOutDCSub.JobDCID WHERE (JobOutDCMain.CompID = @CompID) AND (JobOutDCMain.Year = @Year) AND (JobOutDCSub.ItemID = @ItemID) AND (JobOutDCMain.DCRefDate >= @FromDate) AND (JobOutDCMain.DCRefDate <= @ToDate) " _
                                        & "UNION SELECT RentalMain.RentalDate AS Date FROM RentalMain INNER JOIN RentalDetail ON RentalMain.RentalBillID = RentalDetail.RentalBillID WHERE (RentalMain.CompID = @CompID) AND (RentalMain.Year = @Year) AND (RentalDetail.ItemID = @ItemID) AND (RentalMain.RentalDate >= @FromDate) AND (RentalMain.RentalDate <= @ToDate) UNION SELECT SubBillMain.SubBillRefDate AS Date FROM SubBillMain INNER JOIN SubBillDetail ON SubBillMain.SubBillID = SubBillDetail.SubBillID WHERE (SubBillMain.CompID = @CompID) AND (SubBillMain.Year = @Year) AND (SubBillDetail.ItemID = @ItemID) AND (SubBillMain.SubBillRefDate >= @FromDate) AND (SubBillMain.SubBillRefDate <= @ToDate) ORDER BY Date"

                ' The query text is joined from literal fragments, and each fragment except the
                ' last ends with a space, so editing a fragment without that space would glue
                ' keywords together. Two KitProMain branches cover both sides of kit work: one
                ' where the item is the produced kit (KitProSub.ItemID) and one where it is a
                ' component (KitMaster.ItemID). These match the Kit Production and Kit Production
                ' Usage blocks further down.
                Dim MyCommand As New SqlCommand(MyCmdPurReturn, MyConnection)
                ' .Date drops the time part of the picker value, so the range is compared in whole
                ' days.
                MyCommand.Parameters.AddWithValue("@FromDate", Me.DateEdit1.DateTime.Date)
                ' If DateEdit2 is earlier than DateEdit1, no date can satisfy both bounds, so the
                ' reader is empty and only the opening row is shown.
                MyCommand.Parameters.AddWithValue("@ToDate", Me.DateEdit2.DateTime.Date)
                ' The same company, year and item values are passed again to every per-day command
                ' below. A change to any filter here has to be repeated there, or the day list and
                ' the rows of each day would filter differently.
                MyCommand.Parameters.AddWithValue("@CompID", GeneralSetting.MyCompanyID)
                ' If() turns a Nothing year into an empty string, so the parameter always carries
                ' a value. ADO.NET treats a Nothing parameter value as not supplied.
                MyCommand.Parameters.AddWithValue("@Year", If(CurAcYear, ""))
                ' AddWithValue infers the SQL parameter type from the .NET value, so the runtime
                ' type of ItemID decides how it is compared with the ItemID columns.
                MyCommand.Parameters.AddWithValue("@ItemID", ItemID)
                ' CommandBehavior.CloseConnection closes MyConnection when this reader is closed.
                Dim MyPurDataReader As SqlDataReader = MyCommand.ExecuteReader(CommandBehavior.CloseConnection)
                ' With no dates in the range, the grid holds only the opening row.
                If MyPurDataReader.HasRows Then
                    ' Each pass handles one day and always issues all eighteen per-kind queries
                    ' below in sequence, whether or not they return rows. For example, a 30-day
                    ' range with movement on every day sends 540 queries after the date query.
                    Do While MyPurDataReader.Read
                        ' Each per-day query matches the date exactly and groups by document
                        ' number. Every document gives one row whose quantity is the sum of all
                        ' its lines for this item. For example, one DC with lines of 5 and 3 for
                        ' the item shows as a single row of 8.
                        Dim MyPurSubDCQuery As String = "SELECT PurDCMain.DCRefDate, PurDCMain.DCNo, SUM(PurDCSub.Qty) as TotQty FROM PurDCMain INNER JOIN PurDCSub ON PurDCMain.PurDCID = PurDCSub.PurDCID WHERE (PurDCMain.CompID =@CompID ) AND (PurDCMain.Year =@Year) AND (PurDCSub.ItemID =@ItemID) AND (PurDCMain.DCRefDate =@Date) GROUP BY PurDCMain.DCRefDate, PurDCMain.DCNo"
                        ' A new command is built for every day. Only @Date changes between days,
                        ' and the other three parameters carry the same values as on the date
                        ' query.
                        Dim MyPurSubDCCommand As New SqlCommand(MyPurSubDCQuery, MyConnection)
                        MyPurSubDCCommand.Parameters.AddWithValue("@CompID", GeneralSetting.MyCompanyID)
                        ' If() returns CurAcYear unchanged whenever it is not Nothing, so a real
                        ' year value reaches the query as is.
                        MyPurSubDCCommand.Parameters.AddWithValue("@Year", If(CurAcYear, ""))
                        MyPurSubDCCommand.Parameters.AddWithValue("@ItemID", ItemID)
                        ' The outer date is cut to midnight, so it matches the date-only equality
                        ' in the query.
                        MyPurSubDCCommand.Parameters.AddWithValue("@Date", CDate(MyPurDataReader.Item("Date")).Date)
                        ' Each per-kind reader is closed as soon as its rows are copied and before
                        ' the next command runs, so at most one inner reader is open beside the
                        ' date reader.
                        Dim MyPurSubDCReader As SqlDataReader = MyPurSubDCCommand.ExecuteReader()
                        ' With no documents of this kind on the day, no row is added and a stays
                        ' where it was, so the next block continues from the same previous
                        ' balance.
                        If MyPurSubDCReader.HasRows Then
                            ' The per-day query has no ORDER BY, so several documents of one kind
                            ' on the same day come in whatever order the server returns the
                            ' groups, not sorted by number.
                            Do While MyPurSubDCReader.Read
                                With DataGridView2.Rows
                                    ' The index that Rows.Add returns is ignored. The cell writes
                                    ' rely on a alone, so a must already equal the new row's
                                    ' index.
                                    .Add()
                                    ' Dates are shown as text in CSDateFormat. The grid keeps no
                                    ' DateTime values.
                                    DataGridView2.Item("datecol1", a).Value = Format(MyPurSubDCReader.Item("dcrefdate"), CSDateFormat)
                                    ' The document number is copied as the raw database value,
                                    ' without formatting.
                                    DataGridView2.Item("billnocol1", a).Value = MyPurSubDCReader.Item("dcno")
                                    ' FormatNumber turns the summed quantity into text with
                                    ' IDecimal places, and that text, not the numeric sum, is what
                                    ' ItemAdd reads next. For example, with IDecimal = 2, a total
                                    ' of 8 is stored as 8.00.
                                    DataGridView2.Item("inqtycol1", a).Value = FormatNumber(MyPurSubDCReader.Item("totqty"), IDecimal)
                                    ' The query sums Qty without reading any unit column from the
                                    ' document lines, so the total is labelled and treated as
                                    ' IUnit.
                                    DataGridView2.Item("inunitcol1", a).Value = IUnit
                                    ' ItemAdd and ItemLess take the previous balance and this
                                    ' row's quantity, both in IUnit, and return the new balance.
                                    ' Row a - 1 always exists, because row 0 is the opening row.
                                    DataGridView2.Item("balqtycol1", a).Value = FormatNumber(ItemAdd(DataGridView2.Item("balqtycol1", a - 1).Value, IUnit, DataGridView2.Item("inqtycol1", a).Value, IUnit, ItemID), IDecimal)
                                    DataGridView2.Item("balunitcol1", a).Value = IUnit
                                    ' billtypecol1 holds a fixed label per block and is the only
                                    ' cell that tells the kinds apart, because inward rows of
                                    ' several kinds share the same columns, and so do outward
                                    ' rows.
                                    DataGridView2.Item("billtypecol1", a).Value = "Purchase DC"
                                End With
                                a += 1
                            Loop
                        End If
                        ' Purchase bills are read next, so on any day all purchase DC rows come
                        ' before its purchase bill rows.
                        MyPurSubDCReader.Close()
                        ' Bills of type 'DC Bill' are skipped, so such a bill adds no row of its
                        ' own to the ledger.
                        Dim MyPurBillQuery As String = "SELECT PurBillMain.PurchaseDate, PurBillMain.PurBillNo, Sum(PurBillDetail.Qty) as TOTQty FROM PurBillMain INNER JOIN PurBillDetail ON PurBillMain.PurBillID = PurBillDetail.PurBillID WHERE (PurBillMain.BillType <>'DC Bill') AND (PurBillMain.CompID =@CompID) AND (PurBillMain.Year =@Year) AND (PurBillDetail.ItemID =@ItemID) AND (PurBillMain.PurchaseDate = @Date) GROUP BY PurBillMain.PurchaseDate, PurBillMain.PurBillNo"

                        ' This follows the purchase DC pattern: one command per day, the same
                        ' company, year and item values, and the day's date as @Date.
                        Dim MyPurBillCommand As New SqlCommand(MyPurBillQuery, MyConnection)
                        MyPurBillCommand.Parameters.AddWithValue("@CompID", GeneralSetting.MyCompanyID)
                        MyPurBillCommand.Parameters.AddWithValue("@Year", If(CurAcYear, ""))
                        MyPurBillCommand.Parameters.AddWithValue("@ItemID", ItemID)
                        ' The outer column is read here as "date" and elsewhere as "Date".
                        ' SqlDataReader falls back to a case-insensitive name match, so both find
                        ' the Date alias of the date query, and the same fallback covers other
                        ' mixed-case names such as totqty and JobBillrefNo.
                        MyPurBillCommand.Parameters.AddWithValue("@Date", CDate(MyPurDataReader.Item("date")).Date)
                        Dim MyPurBillReader As SqlDataReader = MyPurBillCommand.ExecuteReader()
                        If MyPurBillReader.HasRows Then
                            Do While MyPurBillReader.Read
                                With DataGridView2.Rows
                                    .Add()
                                    ' The row's own PurchaseDate fills datecol1. It is the same
                                    ' day as the outer date, because the query matches on that
                                    ' date.
                                    DataGridView2.Item("datecol1", a).Value = Format(MyPurBillReader.Item("PurchaseDate"), CSDateFormat)
                                    DataGridView2.Item("billnocol1", a).Value = MyPurBillReader.Item("PurBillNo")
                                    DataGridView2.Item("inqtycol1", a).Value = FormatNumber(MyPurBillReader.Item("totqty"), IDecimal)
                                    DataGridView2.Item("inunitcol1", a).Value = IUnit
                                    ' For example, with IDecimal = 2, a bill of 4 on a previous
                                    ' balance of 18.00 shows 22.00.
                                    DataGridView2.Item("balqtycol1", a).Value = FormatNumber(ItemAdd(DataGridView2.Item("balqtycol1", a - 1).Value, IUnit, DataGridView2.Item("inqtycol1", a).Value, IUnit, ItemID), IDecimal)
                                    DataGridView2.Item("balunitcol1", a).Value = IUnit
                                    DataGridView2.Item("billtypecol1", a).Value = "Purchase Bill"
                                End With
                                a += 1
                            Loop
                        End If
                        ' Purchase returns follow, so on a day with both a bill and a return, the
                        ' bill's increase is shown before the return's decrease.
                        MyPurBillReader.Close()

                        ' A purchase return lowers the balance through ItemLess.
                        Dim MyPurReturnQuery As String = "SELECT PurReturnMain.PurReturnRefNo, PurReturnMain.ReturnDate, Sum(PurReturnDetail.Qty) as TOTQty FROM PurReturnDetail INNER JOIN PurReturnMain ON PurReturnDetail.PurReturnID = PurReturnMain.PurReturnID WHERE (PurReturnDetail.Year =@Year) AND (PurReturnDetail.ItemID =@ItemID) AND (PurReturnDetail.CompID = @CompID) AND (PurReturnMain.ReturnDate =@Date) GROUP BY PurReturnMain.PurReturnRefNo, PurReturnMain.ReturnDate"

                        ' Parameters are matched by name, so the order of these AddWithValue calls
                        ' does not need to follow the order in which the names appear in the SQL.
                        Dim MyPurReturnCommand As New SqlCommand(MyPurReturnQuery, MyConnection)
                        MyPurReturnCommand.Parameters.AddWithValue("@Year", If(CurAcYear, ""))
                        MyPurReturnCommand.Parameters.AddWithValue("@ItemID", ItemID)
                        MyPurReturnCommand.Parameters.AddWithValue("@CompID", GeneralSetting.MyCompanyID)
                        MyPurReturnCommand.Parameters.AddWithValue("@Date", CDate(MyPurDataReader.Item("date")).Date)
                        Dim MyPurReturnReader As SqlDataReader = MyPurReturnCommand.ExecuteReader()
                        If MyPurReturnReader.HasRows Then
                            Do While MyPurReturnReader.Read
                                With DataGridView2.Rows
                                    .Add()
                                    DataGridView2.Item("datecol1", a).Value = Format(MyPurReturnReader.Item("ReturnDate"), CSDateFormat)
                                    DataGridView2.Item("billnocol1", a).Value = MyPurReturnReader.Item("PurReturnRefNo")
                                    DataGridView2.Item("inqtycol1", a).Value = FormatNumber(MyPurReturnReader.Item("totqty"), IDecimal)
                                    DataGridView2.Item("inunitcol1", a).Value = IUnit
                                    ' For example, a previous balance of 22 and a return of 2 give
                                    ' 20.
                                    DataGridView2.Item("balqtycol1", a).Value = FormatNumber(ItemLess(DataGridView2.Item("balqtycol1", a - 1).Value, IUnit, DataGridView2.Item("inqtycol1", a).Value, IUnit, ItemID), IDecimal)
                                    DataGridView2.Item("balunitcol1", a).Value = IUnit
                                    DataGridView2.Item("billtypecol1", a).Value = "Purchase Return"
                                End With
                                a += 1
                            Loop
                        End If
                        MyPurReturnReader.Close()

                        ' Sales DCs are outward and subtract from the balance.
                        Dim MySalesDCQuery As String = "SELECT SalesDCMain.DCRefNo, SalesDCMain.DCRefDate, SUM(SalesDCSub.Qty) as TOtQty FROM SalesDCMain INNER JOIN SalesDCSub ON SalesDCMain.SalesDCID = SalesDCSub.SalesDCID WHERE (SalesDCSub.ItemID =@ItemID) AND (SalesDCMain.CompID =@CompID) AND (SalesDCMain.Year =@Year) AND (SalesDCMain.DCRefDate =@Date) GROUP BY SalesDCMain.DCRefNo, SalesDCMain.DCRefDate"
                        ' Sales DC rows write to outqtycol1 and outunitcol1 and leave the inward
                        ' cells empty, so each of these rows fills only the outward side.
                        Dim MySalesDCCommand As New SqlCommand(MySalesDCQuery, MyConnection)
                        MySalesDCCommand.Parameters.AddWithValue("@ItemID", ItemID)
                        MySalesDCCommand.Parameters.AddWithValue("@CompID", GeneralSetting.MyCompanyID)
                        MySalesDCCommand.Parameters.AddWithValue("@Year", If(CurAcYear, ""))
                        MySalesDCCommand.Parameters.AddWithValue("@Date", CDate(MyPurDataReader.Item("date")).Date)
                        Dim MySalesDCReader As SqlDataReader = MySalesDCCommand.ExecuteReader()
                        If MySalesDCReader.HasRows Then
                            Do While MySalesDCReader.Read
                                With DataGridView2.Rows
                                    .Add()
                                    DataGridView2.Item("datecol1", a).Value = Format(MySalesDCReader.Item("dcrefdate"), CSDateFormat)
                                    DataGridView2.Item("billnocol1", a).Value = MySalesDCReader.Item("DCRefNo")
                                    DataGridView2.Item("outqtycol1", a).Value = FormatNumber(MySalesDCReader.Item("totqty"), IDecimal)
                                    DataGridView2.Item("outunitcol1", a).Value = IUnit
                                    ' ItemLess reads outqtycol1 of the same row, so the out cell
                                    ' has to be written before the balance. Swapping the two
                                    ' assignments would pass an empty quantity.
                                    DataGridView2.Item("balqtycol1", a).Value = FormatNumber(ItemLess(DataGridView2.Item("balqtycol1", a - 1).Value, IUnit, DataGridView2.Item("outqtycol1", a).Value, IUnit, ItemID), IDecimal)
                                    DataGridView2.Item("balunitcol1", a).Value = IUnit
                                    DataGridView2.Item("billtypecol1", a).Value = "Sales DC"
                                End With
                                a += 1
                            Loop
                        End If
                        MySalesDCReader.Close()

                        ' As with purchases, 'DC Bill' sales bills give no row here.
                        Dim MySalesBillQuery As String = "SELECT SalesBillMain.SalesBillRefNo, SalesBillMain.SalesDate, SUM(SalesBillDetail.Qty) as TotQty FROM SalesBillMain INNER JOIN SalesBillDetail ON SalesBillMain.SalesBillID = SalesBillDetail.SalesBillID WHERE (SalesBillMain.BillType <> 'DC Bill') AND (SalesBillMain.CompID =@CompID) AND (SalesBillDetail.ItemID =@ItemID) AND (SalesBillMain.Year =@Year) AND (SalesBillMain.SalesDate = @Date) GROUP BY SalesBillMain.SalesBillRefNo, SalesBillMain.SalesDate"
                        ' Sales bills are read after sales DCs, so on a day with both, the DC rows
                        ' appear first.
                        Dim MySalesBillCommand As New SqlCommand(MySalesBillQuery, MyConnection)
                        MySalesBillCommand.Parameters.AddWithValue("@CompID", GeneralSetting.MyCompanyID)
                        MySalesBillCommand.Parameters.AddWithValue("@ItemID", ItemID)
                        MySalesBillCommand.Parameters.AddWithValue("@Year", If(CurAcYear, ""))
                        MySalesBillCommand.Parameters.AddWithValue("@Date", CDate(MyPurDataReader.Item("date")).Date)
                        Dim MySalesBillReader As SqlDataReader = MySalesBillCommand.ExecuteReader()
                        If MySalesBillReader.HasRows Then
                            Do While MySalesBillReader.Read
                                With DataGridView2.Rows
                                    .Add()
                                    DataGridView2.Item("datecol1", a).Value = Format(MySalesBillReader.Item("SalesDate"), CSDateFormat)
                                    DataGridView2.Item("billnocol1", a).Value = MySalesBillReader.Item("SalesBillRefNo")
                                    DataGridView2.Item("outqtycol1", a).Value = FormatNumber(MySalesBillReader.Item("totqty"), IDecimal)
                                    DataGridView2.Item("outunitcol1", a).Value = IUnit
                                    ' For example, with IDecimal = 2, a balance of 20.00 and a
                                    ' sales bill of 5 show 15.00.
                                    DataGridView2.Item("balqtycol1", a).Value = FormatNumber(ItemLess(DataGridView2.Item("balqtycol1", a - 1).Value, IUnit, DataGridView2.Item("outqtycol1", a).Value, IUnit, ItemID), IDecimal)
                                    DataGridView2.Item("balunitcol1", a).Value = IUnit
                                    DataGridView2.Item("billtypecol1", a).Value = "Sales Bill"
                                End With
                                a += 1
                            Loop
                        End If
                        MySalesBillReader.Close()

                        ' Sales returns bring stock back and add to the balance.
                        Dim MySalesReturnQuery As String = "SELECT SalesReturnMain.SalesReturnRefNo, SalesReturnMain.ReturnDate, SUM(SalesReturnDetail.Qty) as TotQty FROM SalesReturnDetail INNER JOIN SalesReturnMain ON SalesReturnDetail.SalesReturnID = SalesReturnMain.SalesReturnID WHERE (SalesReturnDetail.ItemID =@ItemID) AND (SalesReturnDetail.CompID =@CompID) AND (SalesReturnDetail.Year =@Year) AND (SalesReturnMain.ReturnDate = @Date) GROUP BY SalesReturnMain.SalesReturnRefNo, SalesReturnMain.ReturnDate"
                        ' Sales returns come after sales DCs and bills, so on a day with a sale
                        ' and its return, the shown balance first drops and then recovers.
                        Dim MySalesReturnCommand As New SqlCommand(MySalesReturnQuery, MyConnection)
                        MySalesReturnCommand.Parameters.AddWithValue("@ItemID", ItemID)
                        MySalesReturnCommand.Parameters.AddWithValue("@CompID", GeneralSetting.MyCompanyID)
                        MySalesReturnCommand.Parameters.AddWithValue("@Year", If(CurAcYear, ""))
                        MySalesReturnCommand.Parameters.AddWithValue("@Date", CDate(MyPurDataReader.Item("Date")).Date)
                        Dim MySalesReturnReader As SqlDataReader = MySalesReturnCommand.ExecuteReader()
                        If MySalesReturnReader.HasRows Then
                            Do While MySalesReturnReader.Read
                                With DataGridView2.Rows
                                    .Add()
                                    DataGridView2.Item("datecol1", a).Value = Format(MySalesReturnReader.Item("ReturnDate"), CSDateFormat)
                                    DataGridView2.Item("billnocol1", a).Value = MySalesReturnReader.Item("SalesReturnRefNo")
                                    DataGridView2.Item("inqtycol1", a).Value = FormatNumber(MySalesReturnReader.Item("totqty"), IDecimal)
                                    DataGridView2.Item("inunitcol1", a).Value = IUnit
                                    DataGridView2.Item("balqtycol1", a).Value = FormatNumber(ItemAdd(DataGridView2.Item("balqtycol1", a - 1).Value, IUnit, DataGridView2.Item("inqtycol1", a).Value, IUnit, ItemID), IDecimal)
                                    DataGridView2.Item("balunitcol1", a).Value = IUnit
                                    DataGridView2.Item("billtypecol1", a).Value = "Sales Return"
                                End With
                                a += 1
                            Loop
                        End If
                        MySalesReturnReader.Close()
                        ' SubInDCs are inward and add to the balance.
                        Dim MySubInDCQuery As String = "SELECT SubInDCMain.DCRefNo, SubInDCMain.DCRefDate, Sum(SubInDCSub.Qty) as TotQty FROM SubInDCMain INNER JOIN SubInDCSub ON SubInDCMain.SubDCID = SubInDCSub.SubDCID WHERE (SubInDCMain.CompID =@CompID) AND (SubInDCSub.ItemID =@ItemID) AND (SubInDCMain.DCRefDate =@Date) AND (SubInDCMain.Year =@Year) GROUP BY SubInDCMain.DCRefNo, SubInDCMain.DCRefDate"
                        Dim MySubInDCCommand As New SqlCommand(MySubInDCQuery, MyConnection)
                        MySubInDCCommand.Parameters.AddWithValue("@CompID", GeneralSetting.MyCompanyID)
                        MySubInDCCommand.Parameters.AddWithValue("@ItemID", ItemID)
                        ' Every @Date in a pass comes from the same outer Date value cut by .Date,
                        ' so all eighteen blocks of one pass work on the same day.
                        MySubInDCCommand.Parameters.AddWithValue("@Date", CDate(MyPurDataReader.Item("date")).Date)
                        MySubInDCCommand.Parameters.AddWithValue("@Year", If(CurAcYear, ""))
                        Dim MySubInDCReader As SqlDataReader = MySubInDCCommand.ExecuteReader()
                        If MySubInDCReader.HasRows Then
                            Do While MySubInDCReader.Read
                                With DataGridView2.Rows
                                    .Add()
                                    DataGridView2.Item("datecol1", a).Value = Format(MySubInDCReader.Item("DCRefDate"), CSDateFormat)
                                    DataGridView2.Item("billnocol1", a).Value = MySubInDCReader.Item("DCRefNo")
                                    DataGridView2.Item("inqtycol1", a).Value = FormatNumber(MySubInDCReader.Item("totqty"), IDecimal)
                                    DataGridView2.Item("inunitcol1", a).Value = IUnit
                                    DataGridView2.Item("balqtycol1", a).Value = FormatNumber(ItemAdd(DataGridView2.Item("balqtycol1", a - 1).Value, IUnit, DataGridView2.Item("inqtycol1", a).Value, IUnit, ItemID), IDecimal)
                                    DataGridView2.Item("balunitcol1", a).Value = IUnit
                                    DataGridView2.Item("billtypecol1", a).Value = "SubInDC"
                                End With
                                a += 1
                            Loop
                        End If
                        MySubInDCReader.Close()
                        ' SubOutDCs are outward and subtract from the balance.
                        Dim MySubOutDCQuery As String = "SELECT SubOutDCMain.DCRefNo, SubOutDCMain.DCRefDate, Sum(SubOutDCSub.Qty) as TotQty FROM SubOutDCSub INNER JOIN SubOutDCMain ON SubOutDCSub.SubDCID = SubOutDCMain.SubDCID WHERE (SubOutDCSub.ItemID =@ItemID) AND (SubOutDCSub.Year =@Year) AND (SubOutDCSub.CompID =@CompID) AND (SubOutDCMain.DCRefDate =@Date) GROUP BY SubOutDCMain.DCRefNo, SubOutDCMain.DCRefDate"
                        ' Unlike the SubInDC block, this query filters company and year on the
                        ' SubOutDCSub lines rather than on the main table.
                        Dim MySubOutDCCommand As New SqlCommand(MySubOutDCQuery, MyConnection)
                        MySubOutDCCommand.Parameters.AddWithValue("@ItemID", ItemID)
                        MySubOutDCCommand.Parameters.AddWithValue("@Year", If(CurAcYear, ""))
                        MySubOutDCCommand.Parameters.AddWithValue("@CompID", GeneralSetting.MyCompanyID)
                        MySubOutDCCommand.Parameters.AddWithValue("@Date", CDate(MyPurDataReader.Item("date")).Date)
                        Dim MySubOutDCReader As SqlDataReader = MySubOutDCCommand.ExecuteReader()
                        If MySubOutDCReader.HasRows Then
                            Do While MySubOutDCReader.Read
                                With DataGridView2.Rows
                                    .Add()
                                    DataGridView2.Item("datecol1", a).Value = Format(MySubOutDCReader.Item("DCRefDate"), CSDateFormat)
                                    DataGridView2.Item("billnocol1", a).Value = MySubOutDCReader.Item("DCRefNo")
                                    DataGridView2.Item("outqtycol1", a).Value = FormatNumber(MySubOutDCReader.Item("totqty"), IDecimal)
                                    DataGridView2.Item("outunitcol1", a).Value = IUnit
                                    DataGridView2.Item("balqtycol1", a).Value = FormatNumber(ItemLess(DataGridView2.Item("balqtycol1", a - 1).Value, IUnit, DataGridView2.Item("outqtycol1", a).Value, IUnit, ItemID), IDecimal)
                                    DataGridView2.Item("balunitcol1", a).Value = IUnit
                                    DataGridView2.Item("billtypecol1", a).Value = "SubOutDC"
                                End With
                                a += 1
                            Loop
                        End If
                        MySubOutDCReader.Close()
                        ' Only 'Direct Bill' sub bills are counted. This is an allow-list, so any
                        ' other or new BillType is left out, unlike the "<> 'DC Bill'" filters
                        ' above.
                        Dim MySubBillQuery As String = "SELECT SubBillMain.SubBillRefNo, SubBillMain.SubBillRefDate, Sum(SubBillDetail.Qty) as TotQty FROM SubBillMain INNER JOIN SubBillDetail ON SubBillMain.SubBillID = SubBillDetail.SubBillID WHERE (SubBillMain.BillType = 'Direct Bill') AND (SubBillMain.CompID =@CompID) AND (SubBillDetail.ItemID =@ItemID) AND (SubBillMain.Year =@Year) AND (SubBillMain.SubBillRefDate =@Date) GROUP BY SubBillMain.SubBillRefNo, SubBillMain.SubBillRefDate"
                        ' Sub bills add stock through ItemAdd and are entered after both Sub DC
                        ' kinds of the day.
                        Dim MySubBillCommand As New SqlCommand(MySubBillQuery, MyConnection)
                        MySubBillCommand.Parameters.AddWithValue("@CompID", GeneralSetting.MyCompanyID)
                        MySubBillCommand.Parameters.AddWithValue("@ItemID", ItemID)
                        MySubBillCommand.Parameters.AddWithValue("@Year", If(CurAcYear, ""))
                        MySubBillCommand.Parameters.AddWithValue("@Date", CDate(MyPurDataReader.Item("date")).Date)
                        Dim MySubBillReader As SqlDataReader = MySubBillCommand.ExecuteReader()
                        If MySubBillReader.HasRows Then
                            Do While MySubBillReader.Read
                                With DataGridView2.Rows
                                    .Add()
                                    DataGridView2.Item("datecol1", a).Value = Format(MySubBillReader.Item("SubBillRefDate"), CSDateFormat)
                                    DataGridView2.Item("billnocol1", a).Value = MySubBillReader.Item("SubBillRefNo")
                                    DataGridView2.Item("inqtycol1", a).Value = FormatNumber(MySubBillReader.Item("totqty"), IDecimal)
                                    DataGridView2.Item("inunitcol1", a).Value = IUnit
                                    DataGridView2.Item("balqtycol1", a).Value = FormatNumber(ItemAdd(DataGridView2.Item("balqtycol1", a - 1).Value, IUnit, DataGridView2.Item("inqtycol1", a).Value, IUnit, ItemID), IDecimal)
                                    DataGridView2.Item("balunitcol1", a).Value = IUnit
                                    DataGridView2.Item("billtypecol1", a).Value = "Sub Bill"
                                End With
                                a += 1
                            Loop
                        End If
                        MySubBillReader.Close()


                        ' Grouped by cost centre, so each cost centre gives one outward row per
                        ' day. The cost centre name fills the bill-number column.
                        Dim MyDailyUsageQuery As String = "SELECT Date, CostCentre, sum(Qty) as TotQty FROM DailyUsage WHERE (Date =@Date) AND (CompID =@CompID) AND (ItemID =@ItemID) AND (Year =@Year) GROUP BY Date, CostCentre"
                        ' Daily usage has no header table, so the query reads DailyUsage directly.
                        ' A cost centre with no usage of the item on the day gives no row.
                        Dim MyDailyUsageCommand As New SqlCommand(MyDailyUsageQuery, MyConnection)
                        MyDailyUsageCommand.Parameters.AddWithValue("@Date", CDate(MyPurDataReader.Item("date")).Date)
                        MyDailyUsageCommand.Parameters.AddWithValue("@CompID", GeneralSetting.MyCompanyID)
                        MyDailyUsageCommand.Parameters.AddWithValue("@ItemID", ItemID)
                        MyDailyUsageCommand.Parameters.AddWithValue("@Year", If(CurAcYear, ""))
                        Dim MyDailyUsageReader As SqlDataReader = MyDailyUsageCommand.ExecuteReader()
                        If MyDailyUsageReader.HasRows Then
                            Do While MyDailyUsageReader.Read
                                With DataGridView2.Rows
                                    .Add()
                                    DataGridView2.Item("datecol1", a).Value = Format(MyDailyUsageReader.Item("Date"), CSDateFormat)
                                    ' Rows whose CostCentre is NULL fall into one group of their
                                    ' own, and the NULL is written as the cell value, leaving the
                                    ' bill-number cell blank.
                                    DataGridView2.Item("billnocol1", a).Value = MyDailyUsageReader.Item("costcentre")
                                    DataGridView2.Item("outqtycol1", a).Value = FormatNumber(MyDailyUsageReader.Item("totqty"), IDecimal)
                                    DataGridView2.Item("outunitcol1", a).Value = IUnit
                                    ' Each cost-centre row is subtracted in turn. For example, two
                                    ' centres using 3 and 4 on a balance of 20 show 17 and then
                                    ' 13.
                                    DataGridView2.Item("balqtycol1", a).Value = FormatNumber(ItemLess(DataGridView2.Item("balqtycol1", a - 1).Value, IUnit, DataGridView2.Item("outqtycol1", a).Value, IUnit, ItemID), IDecimal)
                                    DataGridView2.Item("balunitcol1", a).Value = IUnit
                                    DataGridView2.Item("billtypecol1", a).Value = "Daily Usage"
                                End With
                                a += 1
                            Loop
                        End If
                        MyDailyUsageReader.Close()
                        ' Grouped by date alone, so all production of the item on a day gives one
                        ' inward row, with no bill number.
                        Dim MyDailyProQuery As String = "SELECT Date, sum(proQty) as TotQty FROM DailyPro WHERE (Date =@Date) AND (CompID =@CompID) AND (ItemID =@ItemID) AND (Year =@Year) GROUP BY Date"
                        ' Production is measured by summing proQty, not a Qty column.
                        Dim MyDailyProCommand As New SqlCommand(MyDailyProQuery, MyConnection)
                        MyDailyProCommand.Parameters.AddWithValue("@Date", CDate(MyPurDataReader.Item("date")).Date)
                        MyDailyProCommand.Parameters.AddWithValue("@CompID", GeneralSetting.MyCompanyID)
                        MyDailyProCommand.Parameters.AddWithValue("@ItemID", ItemID)
                        MyDailyProCommand.Parameters.AddWithValue("@Year", If(CurAcYear, ""))
                        ' The query groups by date alone and matches one date, so it returns at
                        ' most one row.
                        Dim MyDailyProReader As SqlDataReader = MyDailyProCommand.ExecuteReader()
                        If MyDailyProReader.HasRows Then
                            Do While MyDailyProReader.Read
                                With DataGridView2.Rows
                                    .Add()
                                    ' billnocol1 is never written for daily production, so its
                                    ' cell stays empty on these rows.
                                    DataGridView2.Item("datecol1", a).Value = Format(MyDailyProReader.Item("Date"), CSDateFormat)
                                    DataGridView2.Item("inqtycol1", a).Value = FormatNumber(MyDailyProReader.Item("totqty"), IDecimal)
                                    DataGridView2.Item("inunitcol1", a).Value = IUnit
                                    DataGridView2.Item("balqtycol1", a).Value = FormatNumber(ItemAdd(DataGridView2.Item("balqtycol1", a - 1).Value, IUnit, DataGridView2.Item("inqtycol1", a).Value, IUnit, ItemID), IDecimal)
                                    DataGridView2.Item("balunitcol1", a).Value = IUnit
                                    DataGridView2.Item("billtypecol1", a).Value = "Daily Production"
                                End With
                                a += 1
                            Loop
                        End If
                        MyDailyProReader.Close()
                        ' JobInDCs are inward and add to the balance.
                        Dim MyJobInDCQuery As String = "SELECT JobInDCMain.DCRefNo, JobInDCMain.DCRefDate, Sum(JobInDCSub.Qty) as TotQty FROM JobInDCMain INNER JOIN JobInDCSub ON JobInDCMain.JobInDCID = JobInDCSub.JobInDCID WHERE (JobInDCMain.CompID =@CompID) AND (JobInDCSub.ItemID =@ItemID) AND (JobInDCMain.DCRefDate =@Date) AND (JobInDCMain.Year =@Year) GROUP BY JobInDCMain.DCRefNo, JobInDCMain.DCRefDate"
                        Dim MyJobInDCCommand As New SqlCommand(MyJobInDCQuery, MyConnection)
                        MyJobInDCCommand.Parameters.AddWithValue("@CompID", GeneralSetting.MyCompanyID)
                        MyJobInDCCommand.Parameters.AddWithValue("@ItemID", ItemID)
                        MyJobInDCCommand.Parameters.AddWithValue("@Date", CDate(MyPurDataReader.Item("date")).Date)
                        MyJobInDCCommand.Parameters.AddWithValue("@Year", If(CurAcYear, ""))
                        Dim MyJobInDCReader As SqlDataReader = MyJobInDCCommand.ExecuteReader()
                        If MyJobInDCReader.HasRows Then
                            Do While MyJobInDCReader.Read
                                With DataGridView2.Rows
                                    .Add()
                                    ' JobInDC rows come after both daily blocks of the day and use
                                    ' DCRefNo as the bill number.
                                    DataGridView2.Item("datecol1", a).Value = Format(MyJobInDCReader.Item("DCRefDate"), CSDateFormat)
                                    DataGridView2.Item("billnocol1", a).Value = MyJobInDCReader.Item("DCRefNo")
                                    DataGridView2.Item("inqtycol1", a).Value = FormatNumber(MyJobInDCReader.Item("totqty"), IDecimal)
                                    DataGridView2.Item("inunitcol1", a).Value = IUnit
                                    DataGridView2.Item("balqtycol1", a).Value = FormatNumber(ItemAdd(DataGridView2.Item("balqtycol1", a - 1).Value, IUnit, DataGridView2.Item("inqtycol1", a).Value, IUnit, ItemID), IDecimal)
                                    DataGridView2.Item("balunitcol1", a).Value = IUnit
                                    DataGridView2.Item("billtypecol1", a).Value = "JobInDC"
                                End With
                                a += 1
                            Loop
                        End If
                        MyJobInDCReader.Close()
                        ' Consumption of this item as a kit component. KitMaster rows whose ItemID
                        ' is this item are joined to productions of their kit (KitProSub.ItemID =
                        ' KitMaster.KitID) on the given day. There is no GROUP BY, so each kit
                        ' production line that uses the item gives its own row.
                        Dim MyKitProsubQuery As String = "SELECT KitProMain.Date, KitMaster.Qty, KitMaster.QtyUnit, KitProsub.ProQty, KitProsub.ProUnit, KitProSub.UnitType, KitProSub.MainUnit, KitProSub.DecPlace, KitProSub.UnitNos, KitProSub.InnerUnit FROM KitProsub INNER JOIN KitMaster ON KitProsub.itemid = KitMaster.KitID INNER JOIN kitpromain ON kitprosub.proid=kitpromain.proid WHERE kitpromain.date =@Date and KitMaster.ItemID = @ItemID AND KitMaster.compid = @CompID AND KitProsub.Year =@Year"
                        ' Unlike most blocks, company is matched on KitMaster and year on
                        ' KitProsub. The kit row's unit data (UnitType, MainUnit, InnerUnit,
                        ' UnitNos, DecPlace) is also read, so the quantity can be worked out below
                        ' instead of summed in SQL.
                        Dim MyKitProsubCommand As New SqlCommand(MyKitProsubQuery, MyConnection)
                        MyKitProsubCommand.Parameters.AddWithValue("@Date", CDate(MyPurDataReader.Item("date")).Date)
                        MyKitProsubCommand.Parameters.AddWithValue("@ItemID", ItemID)
                        MyKitProsubCommand.Parameters.AddWithValue("@CompID", GeneralSetting.MyCompanyID)
                        MyKitProsubCommand.Parameters.AddWithValue("@Year", If(CurAcYear, ""))
                        Dim MyKitProsubReader As SqlDataReader = MyKitProsubCommand.ExecuteReader()
                        If MyKitProsubReader.HasRows Then
                            Do While MyKitProsubReader.Read
                                With DataGridView2.Rows
                                    .Add()
                                    ' The date comes from the kitpromain date column, which the
                                    ' query returns under the name Date.
                                    DataGridView2.Item("datecol1", a).Value = Format(MyKitProsubReader.Item("date"), CSDateFormat)
                                    ' This tests the unit type stored on the kit production row,
                                    ' not this form's IUnitType.
                                    If MyKitProsubReader.Item("unittype") = "Multiple" Then
                                        ' Matching QtyUnit against the kit row's MainUnit or
                                        ' InnerUnit decides which unit the per-kit quantity in
                                        ' KitMaster is expressed in, and so whether it is divided
                                        ' by UnitNos.
                                        If MyKitProsubReader.Item("qtyunit") = MyKitProsubReader.Item("mainunit") Then
                                            ' Quantity per kit times kits produced, kept in the
                                            ' main unit. For example, 2 per kit and 10 kits gives
                                            ' 20, shown with the kit row's DecPlace decimals.
                                            DataGridView2.Item("Outqtycol1", a).Value = FormatNumber(MyKitProsubReader.Item("qty") * MyKitProsubReader.Item("proQty"), MyKitProsubReader.Item("Decplace"))
                                        ElseIf MyKitProsubReader.Item("qtyunit") = MyKitProsubReader.Item("innerunit") Then
                                            ' The per-kit quantity is in the inner unit, so it is
                                            ' divided by UnitNos to reach the main unit. For
                                            ' example, 6 inner per kit, 10 kits and 12 inner per
                                            ' main gives 6 * 10 / 12 = 5.
                                            DataGridView2.Item("Outqtycol1", a).Value = FormatNumber(MyKitProsubReader.Item("qty") * MyKitProsubReader.Item("proQty") / MyKitProsubReader.Item("unitnos"), MyKitProsubReader.Item("Decplace"))
                                        End If
                                    Else
                                        ' Single-unit kit rows use whole numbers, so 2.5 per kit
                                        ' for 3 kits, which is 7.5, is rounded by FormatNumber to
                                        ' a whole figure.
                                        DataGridView2.Item("Outqtycol1", a).Value = FormatNumber(MyKitProsubReader.Item("qty") * MyKitProsubReader.Item("proQty"), 0)
                                    End If
                                    ' If UnitType is Multiple and QtyUnit equals neither MainUnit
                                    ' nor InnerUnit, neither branch writes Outqtycol1, so the row
                                    ' keeps an empty out cell, and that empty value is what
                                    ' ItemLess receives. Outqtycol1 and Outunitcol1 differ in case
                                    ' from outqtycol1 elsewhere, but DataGridView looks up column
                                    ' names without regard to case, so they reach the same
                                    ' columns.
                                    DataGridView2.Item("Outunitcol1", a).Value = IUnit
                                    ' The computed kit quantity, already formatted, is subtracted
                                    ' from the previous balance in IUnit.
                                    DataGridView2.Item("balqtycol1", a).Value = FormatNumber(ItemLess(DataGridView2.Item("balqtycol1", a - 1).Value, IUnit, DataGridView2.Item("Outqtycol1", a).Value, IUnit, ItemID), IDecimal)
                                    DataGridView2.Item("balunitcol1", a).Value = IUnit
                                    ' For example, two kit lines that use 5 and 3 of the item on a
                                    ' balance of 20 give 15 and then 12.
                                    DataGridView2.Item("billtypecol1", a).Value = "Kit Production Usage"
                                End With
                                a += 1
                            Loop
                        End If
                        MyKitProsubReader.Close()
                        ' Kits of this item produced on the day are summed into one inward row.
                        Dim MyKitProMainQuery As String = "SELECT KitProMain.Date, Sum(KitProSub.proQty) as TotQty FROM KitProMain INNER JOIN KitProSub ON KitProMain.ProID=KitProSub.ProID WHERE (KitProMain.Date =@Date) AND (KitProMain.CompID =@CompID) AND (KitProSub.ItemID =@ItemID) AND (KitProMain.Year =@Year) GROUP BY KitProMain.Date"
                        ' Here the item is the kit itself, matched on KitProSub.ItemID. On a day
                        ' when the item is both produced and used as a component, the usage rows
                        ' above therefore come before this production row.
                        Dim MyKitProMainCommand As New SqlCommand(MyKitProMainQuery, MyConnection)
                        MyKitProMainCommand.Parameters.AddWithValue("@Date", CDate(MyPurDataReader.Item("date")).Date)
                        MyKitProMainCommand.Parameters.AddWithValue("@CompID", GeneralSetting.MyCompanyID)
                        MyKitProMainCommand.Parameters.AddWithValue("@ItemID", ItemID)
                        MyKitProMainCommand.Parameters.AddWithValue("@Year", If(CurAcYear, ""))
                        ' Grouped by date and filtered to one date, this reader returns at most
                        ' one row, so a day has at most one Kit Production row.
                        Dim MyKitProMainReader As SqlDataReader = MyKitProMainCommand.ExecuteReader()
                        If MyKitProMainReader.HasRows Then
                            Do While MyKitProMainReader.Read
                                With DataGridView2.Rows
                                    .Add()
                                    DataGridView2.Item("datecol1", a).Value = Format(MyKitProMainReader.Item("Date"), CSDateFormat)
                                    ' The kit count is formatted with IDecimal, while the usage
                                    ' block above formats with the kit row's DecPlace or with zero
                                    ' decimals.
                                    DataGridView2.Item("inqtycol1", a).Value = FormatNumber(MyKitProMainReader.Item("totqty"), IDecimal)
                                    DataGridView2.Item("inunitcol1", a).Value = IUnit
                                    DataGridView2.Item("balqtycol1", a).Value = FormatNumber(ItemAdd(DataGridView2.Item("balqtycol1", a - 1).Value, IUnit, DataGridView2.Item("inqtycol1", a).Value, IUnit, ItemID), IDecimal)
                                    DataGridView2.Item("balunitcol1", a).Value = IUnit
                                    DataGridView2.Item("billtypecol1", a).Value = "Kit Production"
                                End With
                                a += 1
                            Loop
                        End If
                        MyKitProMainReader.Close()


                        ' Only 'Direct Bill' job bills are counted.
                        Dim MyJobBillQuery As String = "SELECT JobBillMain.JobBillRefNo, JobBillMain.JobBillRefDate, Sum(JobBillDetail.Qty) as TotQty FROM JobBillMain INNER JOIN JobBillDetail ON JobBillMain.JobBillID = JobBillDetail.JobBillID WHERE (JobBillMain.BillType = 'Direct Bill') AND (JobBillMain.CompID =@CompID) AND (JobBillDetail.ItemID =@ItemID) AND (JobBillMain.Year =@Year) AND (JobBillMain.JobBillRefDate =@Date) GROUP BY JobBillMain.JobBillRefNo, JobBillMain.JobBillRefDate"
                        ' Job bills reduce the balance through ItemLess further down.
                        Dim MyJobBillCommand As New SqlCommand(MyJobBillQuery, MyConnection)
                        MyJobBillCommand.Parameters.AddWithValue("@CompID", GeneralSetting.MyCompanyID)
                        MyJobBillCommand.Parameters.AddWithValue("@ItemID", ItemID)
                        MyJobBillCommand.Parameters.AddWithValue("@Year", If(CurAcYear, ""))
                        MyJobBillCommand.Parameters.AddWithValue("@Date", CDate(MyPurDataReader.Item("date")).Date)
                        Dim MyJobBillReader As SqlDataReader = MyJobBillCommand.ExecuteReader()
                        If MyJobBillReader.HasRows Then
                            Do While MyJobBillReader.Read
                                With DataGridView2.Rows
                                    .Add()
                                    DataGridView2.Item("datecol1", a).Value = Format(MyJobBillReader.Item("JobBillRefDate"), CSDateFormat)
                                    DataGridView2.Item("billnocol1", a).Value = MyJobBillReader.Item("JobBillrefNo")
                                    DataGridView2.Item("outqtycol1", a).Value = FormatNumber(MyJobBillReader.Item("totqty"), IDecimal)
                                    DataGridView2.Item("outunitcol1", a).Value = IUnit
                                    DataGridView2.Item("balqtycol1", a).Value = FormatNumber(ItemLess(DataGridView2.Item("balqtycol1", a - 1).Value, IUnit, DataGridView2.Item("outqtycol1", a).Value, IUnit, ItemID), IDecimal)
                                    DataGridView2.Item("balunitcol1", a).Value = IUnit
                                    DataGridView2.Item("billtypecol1", a).Value = "Job Bill"
                                End With
                                a += 1
                            Loop
                        End If
                        MyJobBillReader.Close()



                        ' Job cards carry the item on the main table, so no join is needed. Each
                        ' card number gives one inward row.
                        Dim MyJobCardQuery As String = "SELECT OrderDate, JobCardNo, Sum(Qty) as TotQty FROM JobCardMain WHERE (OrderDate =@Date) AND (CompID =@CompID) AND (ItemID =@ItemID) AND (Year =@Year) GROUP BY OrderDate, JobCardNo"
                        ' Job card quantities go through ItemAdd, so each card number raises the
                        ' balance.
                        Dim MyJobCardCommand As New SqlCommand(MyJobCardQuery, MyConnection)
                        MyJobCardCommand.Parameters.AddWithValue("@Date", CDate(MyPurDataReader.Item("date")).Date)
                        MyJobCardCommand.Parameters.AddWithValue("@CompID", GeneralSetting.MyCompanyID)
                        MyJobCardCommand.Parameters.AddWithValue("@ItemID", ItemID)
                        MyJobCardCommand.Parameters.AddWithValue("@Year", If(CurAcYear, ""))
                        Dim MyJobCardReader As SqlDataReader = MyJobCardCommand.ExecuteReader()
                        If MyJobCardReader.HasRows Then
                            Do While MyJobCardReader.Read
                                With DataGridView2.Rows
                                    .Add()
                                    ' The row date is OrderDate, the same column the date query
                                    ' used for job cards.
                                    DataGridView2.Item("datecol1", a).Value = Format(MyJobCardReader.Item("OrderDate"), CSDateFormat)
                                    DataGridView2.Item("billnocol1", a).Value = MyJobCardReader.Item("JobCardNo")
                                    DataGridView2.Item("inqtycol1", a).Value = FormatNumber(MyJobCardReader.Item("totqty"), IDecimal)
                                    DataGridView2.Item("inunitcol1", a).Value = IUnit
                                    DataGridView2.Item("balqtycol1", a).Value = FormatNumber(ItemAdd(DataGridView2.Item("balqtycol1", a - 1).Value, IUnit, DataGridView2.Item("inqtycol1", a).Value, IUnit, ItemID), IDecimal)
                                    DataGridView2.Item("balunitcol1", a).Value = IUnit
                                    DataGridView2.Item("billtypecol1", a).Value = "JobCard Inward"
                                End With
                                a += 1
                            Loop
                        End If
                        MyJobCardReader.Close()
                        ' JobOutDCs are outward and subtract from the balance.
                        Dim MyJobOutDCQuery As String = "SELECT JobOutDcMain.DCRefNo, JobOutDcMain.DCRefDate, Sum(JobOutDcSub.Qty) as TotQty FROM JobOutDcSub INNER JOIN JobOutDcMain ON JobOutDcSub.JobDCID = JobOutDcMain.JobDCID WHERE (JobOutDcSub.ItemID =@ItemID) AND (JobOutDcSub.Year =@Year) AND (JobOutDcSub.CompID =@CompID) AND (JobOutDcMain.DCRefDate =@Date) GROUP BY JobOutDcMain.DCRefNo, JobOutDcMain.DCRefDate"
                        ' As in the SubOutDC block, company and year are filtered on the Sub lines
                        ' here, not on the main table.
                        Dim MyJobOutDCCommand As New SqlCommand(MyJobOutDCQuery, MyConnection)
                        MyJobOutDCCommand.Parameters.AddWithValue("@ItemID", ItemID)
                        MyJobOutDCCommand.Parameters.AddWithValue("@Year", If(CurAcYear, ""))
                        MyJobOutDCCommand.Parameters.AddWithValue("@CompID", GeneralSetting.MyCompanyID)
                        MyJobOutDCCommand.Parameters.AddWithValue("@Date", CDate(MyPurDataReader.Item("date")).Date)
                        Dim MyJobOutDCReader As SqlDataReader = MyJobOutDCCommand.ExecuteReader()
                        If MyJobOutDCReader.HasRows Then
                            Do While MyJobOutDCReader.Read
                                With DataGridView2.Rows
                                    .Add()
                                    DataGridView2.Item("datecol1", a).Value = Format(MyJobOutDCReader.Item("DCRefDate"), CSDateFormat)
                                    DataGridView2.Item("billnocol1", a).Value = MyJobOutDCReader.Item("DCRefNo")
                                    DataGridView2.Item("outqtycol1", a).Value = FormatNumber(MyJobOutDCReader.Item("totqty"), IDecimal)
                                    DataGridView2.Item("outunitcol1", a).Value = IUnit
                                    DataGridView2.Item("balqtycol1", a).Value = FormatNumber(ItemLess(DataGridView2.Item("balqtycol1", a - 1).Value, IUnit, DataGridView2.Item("outqtycol1", a).Value, IUnit, ItemID), IDecimal)
                                    DataGridView2.Item("balunitcol1", a).Value = IUnit
                                    DataGridView2.Item("billtypecol1", a).Value = "JobOutDC"
                                End With
                                a += 1
                            Loop
                        End If
                        MyJobOutDCReader.Close()
                        ' As with purchases, 'DC Bill' rental bills give no row here. Every other
                        ' rental bill counts as outward stock.
                        Dim MyRentalBillQuery As String = "SELECT RentalMain.RentalBillRefNo, RentalMain.RentalDate, Sum(RentalDetail.Qty) as TotQty FROM RentalMain INNER JOIN RentalDetail ON RentalMain.RentalBillID = RentalDetail.RentalBillID WHERE (RentalMain.BillType <> 'DC Bill') AND (RentalMain.CompID =@CompID) AND (RentalDetail.ItemID =@ItemID) AND (RentalMain.Year =@Year) AND (RentalMain.RentalDate = @Date) GROUP BY RentalMain.RentalBillRefNo, RentalMain.RentalDate"
                        ' Rental bills are the last block of a day, so on a day with a rental,
                        ' that day's final balance sits on a rental row.
                        Dim MyRentalBillCommand As New SqlCommand(MyRentalBillQuery, MyConnection)
                        MyRentalBillCommand.Parameters.AddWithValue("@CompID", GeneralSetting.MyCompanyID)
                        MyRentalBillCommand.Parameters.AddWithValue("@ItemID", ItemID)
                        MyRentalBillCommand.Parameters.AddWithValue("@Year", If(CurAcYear, ""))
                        MyRentalBillCommand.Parameters.AddWithValue("@Date", CDate(MyPurDataReader.Item("date")).Date)
                        Dim MyRentalBillReader As SqlDataReader = MyRentalBillCommand.ExecuteReader()
                        If MyRentalBillReader.HasRows Then
                            Do While MyRentalBillReader.Read
                                With DataGridView2.Rows
                                    .Add()
                                    DataGridView2.Item("datecol1", a).Value = Format(MyRentalBillReader.Item("RentalDate"), CSDateFormat)
                                    DataGridView2.Item("billnocol1", a).Value = MyRentalBillReader.Item("RentalBillRefNo")
                                    DataGridView2.Item("outqtycol1", a).Value = FormatNumber(MyRentalBillReader.Item("totqty"), IDecimal)
                                    DataGridView2.Item("outunitcol1", a).Value = IUnit
                                    ' For example, a balance of 12 and a rental bill of 2 give 10,
                                    ' and that 10 becomes the a - 1 balance for the first row of
                                    ' the next day.
                                    DataGridView2.Item("balqtycol1", a).Value = FormatNumber(ItemLess(DataGridView2.Item("balqtycol1", a - 1).Value, IUnit, DataGridView2.Item("outqtycol1", a).Value, IUnit, ItemID), IDecimal)
                                    DataGridView2.Item("balunitcol1", a).Value = IUnit
                                    DataGridView2.Item("billtypecol1", a).Value = "Rental Bill"
                                End With
                                a += 1
                            Loop
                        End If
                        ' Once this reader is closed, the loop reads the next date. The counter a
                        ' carries over, so the next day continues from this day's last balance.
                        MyRentalBillReader.Close()


                    Loop
                End If
            End Using

        End With

    End Sub

End Class
