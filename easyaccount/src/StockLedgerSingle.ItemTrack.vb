' Builds a running stock ledger for one item in DataGridView1 from many document tables. Control
' runs in two levels on one SqlConnection. An outer reader walks the distinct movement dates in
' order. For each date, eighteen per-type queries run in a fixed sequence, and each appends its
' own rows. The balance passes from row to row only through the balqtycol and balunitcol cells,
' which ItemAdd and ItemLess combine with each row's quantity and unit. ItemID, MyCompanyID,
' CurAcYear, the two date editors, CheckEdit1 and the item's unit settings are all read during the
' load, so they must hold their values before LoadItemTrack runs.
Option Explicit On

Imports DevExpress.XtraReports.UI
Imports Microsoft.Office.Interop
Imports CrystalDecisions.CrystalReports.Engine


Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Configuration

Imports excel = Microsoft.Office.Interop.Excel

Partial Public Class StockLedgerSingle
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Builds the ledger grid for the item in ItemID between DateEdit1 and DateEdit2. It adds an
    ''' opening-stock row, then every movement row in date order, then a closing stock-value row.
    ''' Each movement row computes its balance from the row directly above it, so rows must be
    ''' appended in strict sequence and i must always equal the index of the row being filled.
    ''' </summary>
    Private Sub LoadItemTrack()

        ' i is the one row cursor for the whole ledger. DataGridViewRowCollection.Add() returns
        ' the index of the new row, but every Add call here discards that value. Each block
        ' therefore depends on i equalling the row count minus one after its Add. A block that
        ' added a row without advancing i, or advanced i without adding a row, would send later
        ' .Item writes to the wrong row and make later balances read the wrong predecessor.
        Dim i As Integer

        ' Zero pairs with the cleared grid below: the first Rows.Add after Rows.Clear creates row
        ' 0, which is where the opening stock is written.
        i = 0

        ' Clearing first stops repeated loads from stacking rows, and restarts row indices at 0 so
        ' they line up with i.
        DataGridView1.Rows.Clear()

        ' Every .Rows and .Item call until End With acts on DataGridView1. The .Item(columnName,
        ' rowIndex) form names the column first and takes the row from i, so each cell write in
        ' the method pairs a fixed column name with the current cursor.
        With DataGridView1

            ''add opening stock
            .Rows.Add()

            ' The opening row at index 0 seeds the running balance that every later row builds on.
            .Item("partynamecol", i).Value = "Opening Stock..."
            ' The opening quantity comes from GetFromDateStock, taking TextEdit1.Text as given.
            ' The from date is passed in CSDateFormat, not the month-first form used for the SQL
            ' parameters.
            .Item("inqtycol", i).Value = FormatNumber(GetFromDateStock(ItemID, TextEdit1.Text, Format(DateEdit1.DateTime, CSDateFormat)), IDecimal)

            ' Multi-unit items state the opening balance in the main unit with IDecimal places.
            ' Single-unit items round it to a whole number: with IDecimal 2, inqtycol shows "7.60"
            ' while balqtycol shows "8".
            If IUnitType = "Multiple" Then

                ' The balance is taken from the text already placed in inqtycol rather than from a
                ' second GetFromDateStock call. The database is therefore asked for the opening
                ' quantity once, and both cells show the same figure at the chosen precision.
                .Item("balqtycol", i).Value = FormatNumber(.Item("inqtycol", i).Value, IDecimal)
                ' balunitcol here is more than a label. The first movement row passes this cell to
                ' ItemAdd or ItemLess as the unit of the balance it continues from, so for
                ' multi-unit items the chain of balances starts in IMainUnit.
                .Item("balunitcol", i).Value = IMainUnit
                ' inunitcol shows the opening quantity's unit beside inqtycol. outqtycol and
                ' outunitcol stay empty on this row.
                .Item("inunitcol", i).Value = IMainUnit

            Else

                ' The next row reads this cell back as its starting balance. The whole-number
                ' rounding here therefore carries into every later balance of a single-unit item,
                ' not only into what the opening row shows.
                .Item("balqtycol", i).Value = FormatNumber(.Item("inqtycol", i).Value, 0)
                ' For single-unit items the chain of balances starts in IUnit, which the first
                ' movement row receives as the previous balance unit.
                .Item("balunitcol", i).Value = IUnit
                .Item("inunitcol", i).Value = IUnit

            End If

            ''end  addopening stock
            i = i + 1

            ' The connection string is read from the AppSettings key "MyConnectionString". The
            ' Using block disposes the connection even if a query throws.
            Dim readerConnectionString As String = ConfigurationManager.AppSettings("MyConnectionString")

            Using readerConnection As SqlConnection = New SqlConnection(readerConnectionString)

                ' SqlCommand.ExecuteReader throws InvalidOperationException on a closed
                ' connection, so Open must come before the date query. This one open connection
                ' then serves the date query and all the per-date queries, and no other connection
                ' is opened in this method.
                readerConnection.Open()

                ' This one UNION over every movement table yields the dates in the range on which
                ' this item has rows. UNION, unlike UNION ALL, drops repeated dates. That matters
                ' because the loop below fetches all movements of a date at once, so a repeated
                ' date would list the same movements twice and count them twice in the running
                ' balance. A new movement type needs a branch here as well as its own per-date
                ' query below, or its dates are never visited.
                Dim readerCommand As String = "SELECT PurReturnMain.ReturnDate as Date FROM PurReturnDetail INNER JOIN " _
                             & "PurReturnMain ON PurReturnDetail.PurReturnID = PurReturnMain.PurReturnID" _
                                & " WHERE (PurReturnMain.ReturnDate >= @fromdate) " _
                                & "AND (PurReturnMain.ReturnDate <= @todate) " _
                                & "AND (PurReturnDetail.CompID = @compid) AND (PurReturnDetail.Year = @year" _
                                & ") AND (PurReturnDetail.ItemID = @itemid)" _
                            & " UNION SELECT PurBillMain.PurchaseDate AS Date FROM PurBillMain INNER JOIN PurBillDetail ON " _
                            & "PurBillMain.PurBillID = PurBillDetail.PurBillID WHERE (PurBillMain.PurchaseDate >= @fromdate" _
                            & ") AND (PurBillMain.PurchaseDate <= @todate) AND " _
                            & "(PurBillMain.Year = @year) AND (PurBillDetail.ItemID = @itemid) AND (" _
                            & "PurBillDetail.CompID = @compid)" _
                            & " UNION SELECT PurDCMain.DCRefDate AS Date FROM PurDCMain INNER JOIN PurDCSub ON PurDCMain.PurDCID = " _
                            & "PurDCSub.PurDCID" & " WHERE (PurDCMain.CompID = @compid) AND (PurDCMain.Year = " _
                            & "@year) AND (PurDCSub.ItemID = @itemid) AND (PurDCMain.DCRefDate >= " _
                                & "@fromdate) AND (PurDCMain.DCRefDate <= @todate)" _
                                & " UNION SELECT SalesBillMain.SalesDate AS Date FROM SalesBillDetail " _
                                & "INNER JOIN SalesBillMain ON SalesBillDetail.SalesBillID = SalesBillMain.SalesBillID" _
                                & " WHERE (SalesBillDetail.CompID = @compid) AND (SalesBillDetail.ItemID = @itemid) AND " _
                             & "(SalesBillDetail.Year = @year) AND (SalesBillMain.SalesDate >= " _
                                & "@fromdate) AND (SalesBillMain.SalesDate <= @todate)" _
                                & " UNION SELECT SalesDCMain.DCRefDate AS Date FROM SalesDCMain INNER JOIN " _
                            & "SalesDCSub ON SalesDCMain.SalesDCID = SalesDCSub.SalesDCID WHERE (SalesDCMain.DCRefDate >= @fromdate" _
                                & ") AND " _
                            & "(SalesDCMain.DCRefDate <= @todate) AND (SalesDCMain.CompID = " _
                             & "@compid) AND " _
                            & "(SalesDCSub.ItemID = @itemid) AND (SalesDCMain.Year = " _
                             & "@year)" _
                            & " UNION SELECT SalesReturnMain.ReturnDate AS Date FROM SalesReturnMain " _
                            & "INNER JOIN SalesReturnDetail ON SalesReturnMain.SalesReturnID " _
                            & "= SalesReturnDetail.SalesReturnID" & " WHERE (SalesReturnMain.ReturnDate >= " _
                            & "@fromdate) " _
                            & "AND " _
                            & "(SalesReturnMain.ReturnDate <= @todate) AND (SalesReturnDetail.ItemID =" _
                             & " @itemid) AND (SalesReturnMain.Year = @year) " _
                             & "AND (SalesReturnMain.CompID = @compid)" _
                            & " UNION SELECT SubBillMain.SubBillRefDate AS Date FROM SubBillDetail " _
                            & "INNER JOIN SubBillMain ON SubBillDetail.SubBillID = SubBillMain.SubBillID" _
                            & " WHERE (SubBillMain.SubBillRefDate >= " _
                            & "@fromdate) AND " _
                            & "(SubBillMain.SubBillRefDate <= @todate) AND (SubBillDetail.CompID =" _
                            & " @compid) AND " _
                            & "(SubBillDetail.ItemID = @itemid) AND (SubBillDetail.Year = " _
                             & "@year)" _
                            & " UNION SELECT SubInDCMain.DCRefDate AS Date FROM SubInDCMain INNER JOIN SubInDCSub ON SubInDCMain.SubDCID =" _
                            & " SubInDCSub.SubDCID WHERE " _
                            & " (SubInDCMain.DCRefDate >= " _
                            & "@fromdate) AND (SubInDCMain.DCRefDate <= @todate) AND " _
                             & "(SubInDCMain.Year = @year) AND (SubInDCMain.CompID = @compid) AND " _
                             & "(SubInDCSub.ItemID = @itemid)" _
                            & " UNION SELECT SubOutDCMain.DCRefDate AS Date FROM SubOutDCMain INNER JOIN SubOutDCSub ON SubOutDCMain.SubDCID = " _
                            & "SubOutDCSub.SubDCID WHERE " _
                             & "(SubOutDCMain.Year = @year) AND (SubOutDCSub.ItemID = @itemid) AND (SubOutDCMain.DCRefDate >=" _
                            & " @fromdate) AND " _
                            & "(SubOutDCMain.DCRefDate <= @todate) AND (SubOutDCMain.CompID = @compid)" _
                          & " UNION SELECT Date FROM DailyUsage WHERE (CompID = @compid) AND (ItemID = " _
                          & "@itemid) AND (Year = @year) AND (Date >= @fromdate)" _
                          & " AND (Date <= @todate) UNION Select KitProMain.Date AS Date" _
                          & " FROM KitProMain INNER JOIN KitProSub ON KitProMain.ProID = KitProSub.ProID WHERE" _
                          & " (KitProSub.ItemID = @itemid) AND (KitProMain.Year = @year) AND (KitProMain.CompID = @compid" _
                          & ") AND (KitProMain.Date >= @fromdate)" _
                          & " AND (KitProMain.Date <= @todate) UNION Select KitProMain.Date AS Date FROM KitProSub " _
                          & "INNER JOIN KitMaster ON KitProSub.ItemID = KitMaster.KitID " _
                          & "INNER JOIN KitProMain ON KitProSub.ProID = KitProMain.ProID WHERE" _
                          & " (KitProMain.Date >= @fromdate) AND (KitMaster.ItemID = " _
                             & "@itemid) AND (KitMaster.compid = @compid) AND (KitProSub.Year =  @year" _
                                & ") AND (KitProMain.Date <= @todate)" _
                          & " UNION SELECT Date FROM DailyPro WHERE (CompID = @compid) AND (ItemID = " _
                          & "@itemid) AND (Year = @year) AND (Date >= @fromdate)" _
                          & " AND (Date <= @todate) UNION SELECT JobInDCMain.DCRefDate AS Date FROM " _
                          & "JobInDCMain INNER JOIN JobInDCSub ON JobInDCMain.JobInDCID = JobInDCSub.JobInDCID" _
                          & " WHERE (JobInDCMain.CompID =@compid) AND (JobInDCMain.Year =" _
                          & "@year) AND (JobInDCMain.DCRefDate >= @fromdate) AND " _
                           & "(JobInDCMain.DCRefDate <= @todate) AND (JobInDCSub.ItemID =" _
                           & " @itemid)" _
                          & " UNION SELECT JobBillMain.JobBillRefDate AS Date FROM JobBillMain INNER JOIN " _
                          & "JobBillDetail ON JobBillMain.JobBillID = JobBillDetail.JobBillID" _
                            & " WHERE (JobBillMain.CompID = @compid) AND (JobBillMain.Year = @year) " _
                            & "AND (JobBillDetail.ItemID = @itemid) AND " _
                             & "(JobBillMain.JobBillRefDate >= @fromdate)" _
                            & " AND (JobBillMain.JobBillRefDate <= @todate)" _
                          & " UNION SELECT OrderDate AS Date FROM JobCardMain WHERE (CompID = " _
                            & "@compid) AND (ItemID = @itemid) AND (Year = @year" _
                           & ") AND (OrderDate >= @fromdate) AND " _
                           & "(OrderDate <= @todate)" _
                          & " UNION SELECT JobOutDCMain.DCRefDate AS Date FROM JobOutDCMain INNER JOIN " _
                         & "JobOutDCSub ON JobOutDCMain.JobDCID = JobOutDCSub.JobDCID WHERE (JobOutDCMain.CompID =" _
                         & " @compid) AND (JobOutDCMain.Year = @year) AND (JobOutDCSub.ItemID =" _
                         & " @itemid) AND (JobOutDCMain.DCRefDate >= @fromdate" _
                           & ") AND " _
                           & "(JobOutDCMain.DCRefDate <= @todate)" _
                         & " UNION SELECT RentalMain.RentalDate AS Date FROM RentalMain INNER JOIN " _
                         & "RentalDetail ON RentalMain.RentalBillID = RentalDetail.RentalBillID" _
                            & " WHERE (RentalMain.CompID = @compid) AND (RentalMain.Year = @year" _
                            & ") AND (RentalDetail.ItemID = @itemid) AND (RentalMain.RentalDate >= " _
                            & "@fromdate) AND (RentalMain.RentalDate <= @todate)" _
                         & " UNION SELECT SubBillMain.SubBillRefDate AS Date FROM SubBillMain INNER JOIN " _
                         & "SubBillDetail ON SubBillMain.SubBillID = SubBillDetail.SubBillID" _
                            & " WHERE (SubBillMain.CompID = @compid) AND " _
                            & "(SubBillMain.Year = @year) AND (SubBillDetail.ItemID =" _
                            & " @itemid) AND (SubBillMain.SubBillRefDate >= @fromdate" _
                            & ") AND (SubBillMain.SubBillRefDate <= @todate) ORDER BY Date"
                ' Every union branch shares the same five parameters. SQL Server lets one named
                ' parameter appear many times in a batch, so each is added once.
                Dim readerCommand2 As SqlCommand = New SqlCommand(readerCommand, readerConnection)
                ' The range bounds are sent as month/day/year text rather than DateTime values.
                ' Every @date below uses the same form, so changing one format without the others
                ' changes which rows are matched.
                readerCommand2.Parameters.AddWithValue("@fromdate", Format(DateEdit1.DateTime, "MM/dd/yyyy"))
                ' Both bounds are inclusive, because every union branch compares with >= @fromdate
                ' and <= @todate, so a movement dated on DateEdit2's day is listed. If DateEdit2
                ' is earlier than DateEdit1, no branch can match and the grid keeps only the
                ' opening row.
                readerCommand2.Parameters.AddWithValue("@todate", Format(DateEdit2.DateTime, "MM/dd/yyyy"))
                ' MyCompanyID and CurAcYear restrict every query in this method to the current
                ' company and accounting year. Movements booked under another year are left out
                ' even when the date range covers them.
                readerCommand2.Parameters.AddWithValue("@compid", MyCompanyID)
                ' @year and @compid are compared with Year and CompID columns that sit on the
                ' header table in some branches and on the detail table in others, for example
                ' PurBillMain.Year but PurReturnDetail.Year.
                readerCommand2.Parameters.AddWithValue("@year", CurAcYear)
                ' @itemid is matched against the line-level ItemID in each branch except kit
                ' usage. That branch matches KitMaster.ItemID, so dates on which a kit containing
                ' this item was produced are included too.
                readerCommand2.Parameters.AddWithValue("@itemid", ItemID)
                ' readerConnection2 is the outer reader over the distinct dates. Its Date value is
                ' the source of @date for all eighteen per-date queries inside the loop.
                Dim readerConnection2 As SqlDataReader

                ' CloseConnection ties the shared connection to this reader, so once the reader is
                ' closed the connection is closed too. Every inner reader below is opened on the
                ' same connection without it, and closed once its rows are read.
                readerConnection2 = readerCommand2.ExecuteReader(CommandBehavior.CloseConnection)

                ' When no movement falls in the range, no movement rows and no stock-value row are
                ' added, and the grid keeps only the opening row.
                If readerConnection2.HasRows Then
                    ' Within one date the movement types are listed in the fixed order of the
                    ' queries below: purchase DC, purchase bill, purchase return, sales DC, sales
                    ' bill, sales return, sub-contract in, sub-contract out, sub bill, daily
                    ' usage, daily production, job-work in, kit usage, kit production, job bill,
                    ' job card, job-work out, rental. The balance shown on each row within a day
                    ' follows this order, so moving a block changes those balances.
                    Do While readerConnection2.Read
                        ' Purchase DC lines for the item count as inward stock. The filters mirror
                        ' the union's purchase DC branch, with the range test replaced by equality
                        ' to the current date.
                        Dim readerCommand3 As String = "SELECT PurDCMain.DCRefNo, PurDCMain.DCRefDate, PurDCMain.SupplierName," _
                        & " PurDCMain.DCNo, PurDCSub.Qty, PurDCSub.QtyUnit, PurDCSub.MainUnit, " _
                        & "PurDCSub.InnerUnit, PurDCSub.UnitType, PurDCSub.UnitNos, PurDCSub.Decimal" _
                        & " FROM PurDCMain INNER JOIN PurDCSub ON PurDCMain.PurDCID = PurDCSub.PurDCID WHERE" _
                        & " (PurDCMain.CompID =@compid ) AND (PurDCMain.Year =@year" _
                        & ") AND (PurDCSub.ItemID =@itemid) AND (PurDCMain.DCRefDate =@date)"
                        ' Each per-date query runs on readerConnection while the outer date reader
                        ' is still open. SqlClient allows a second open reader on one connection
                        ' only when the connection string enables Multiple Active Result Sets.
                        ' Without it, ExecuteReader throws InvalidOperationException.
                        Dim readerCommand6 As SqlCommand = New SqlCommand(readerCommand3, readerConnection)
                        ' Each SqlCommand has its own Parameters collection. The company, year and
                        ' item values given to readerCommand2 are not visible here, so they are
                        ' added again for every per-date command.
                        readerCommand6.Parameters.AddWithValue("@compid", MyCompanyID)
                        readerCommand6.Parameters.AddWithValue("@year", CurAcYear)
                        ' SqlClient binds parameters by name, so the order of these AddWithValue
                        ' calls does not have to follow the order of the placeholders in the SQL
                        ' text.
                        readerCommand6.Parameters.AddWithValue("@itemid", ItemID)
                        ' The date from the union is formatted month-first with no time part, the
                        ' same text form used for @fromdate and @todate. Every per-date query
                        ' below builds @date the same way, so the date values all take one form.
                        readerCommand6.Parameters.AddWithValue("@date", Format(readerConnection2("Date"), "MM/dd/yyyy"))
                        ' readerConnection5 holds only the purchase DC lines of this one date. It
                        ' is opened and closed once in each pass of the date loop.
                        Dim readerConnection5 As SqlDataReader
                        ' No CommandBehavior is given, so closing this reader leaves
                        ' readerConnection open for the outer date reader and the remaining
                        ' per-type queries of this date.
                        readerConnection5 = readerCommand6.ExecuteReader()
                        ' The union may have returned this date for some other movement type. In
                        ' that case this query finds nothing, no row is added and i stays the
                        ' same.
                        If readerConnection5.HasRows Then
                            Do While readerConnection5.Read
                                ' The row count equals i before this call, so the new blank row
                                ' lands at index i. Row i - 1 holds the latest balance, either the
                                ' opening row or the last movement row written.
                                .Rows.Add()
                                ' datecol shows the stored document date in CSDateFormat. The
                                ' month-first text built for @date is used only as a query value.
                                .Item("datecol", i).Value = Format(readerConnection5("dcrefdate"), CSDateFormat)
                                ' Purchase DC rows put DCRefNo in billnocol and repeat it in
                                ' billrefnocol further down.
                                .Item("billnocol", i).Value = readerConnection5("dcrefno")
                                ' partynamecol takes the supplier on purchase-side rows. Other
                                ' blocks fill it from CustomerName or ContractorName, and the
                                ' daily and kit blocks leave it empty.
                                .Item("partynamecol", i).Value = readerConnection5("suppliername")
                                ' This display rule is shared by every movement block. A
                                ' multi-unit item counted in its main unit keeps the row's own
                                ' decimal places. A count in any other unit, and every single-unit
                                ' quantity, is rounded to a whole number. For example, 2.346 in
                                ' the main unit with 2 decimals shows "2.35", while 7.6 in another
                                ' unit shows "8".
                                If readerConnection5("unittype") = "Multiple" Then
                                    ' This comparison decides only how many digits the quantity
                                    ' shows. The unit passed to ItemAdd for the balance is QtyUnit
                                    ' whichever branch runs.
                                    If readerConnection5("qtyunit") = readerConnection5("mainunit") Then
                                        ' DC tables name their precision column Decimal, while
                                        ' bill, return and daily tables call it DecPlace. Each
                                        ' block reads the name its own query selects, and indexing
                                        ' a reader with a name that was not selected throws
                                        ' IndexOutOfRangeException.
                                        .Item("inqtycol", i).Value = FormatNumber(readerConnection5("qty"), readerConnection5("decimal"))
                                    Else
                                        .Item("inqtycol", i).Value = FormatNumber(readerConnection5("qty"), 0)
                                    End If
                                Else
                                    .Item("inqtycol", i).Value = FormatNumber(readerConnection5("qty"), 0)
                                End If
                                ' inunitcol holds QtyUnit, the same unit that is handed to ItemAdd
                                ' together with the quantity.
                                .Item("inunitcol", i).Value = readerConnection5("qtyunit")
                                ' The running balance combines the balance and unit of the row
                                ' above with this row's quantity and unit through ItemAdd. The
                                ' previous balance is read back from the formatted cell, so the
                                ' grid cells carry the only state between rows. Row i - 1 always
                                ' exists here because the opening row sits at index 0.
                                .Item("balqtycol", i).Value = FormatNumber(ItemAdd(.Item("balqtycol", i - 1).Value, .Item("balunitcol", i - 1).Value, .Item("inqtycol", i).Value, readerConnection5("qtyunit"), ItemID), readerConnection5("decimal"))
                                ' Purchase DC rows keep the movement's own unit as the balance
                                ' unit for every unit type. The next row's ItemAdd or ItemLess
                                ' therefore receives that unit as the previous balance unit.
                                .Item("balunitcol", i).Value = readerConnection5("qtyunit")
                                ' Labels in billtypecol differ in style from block to block. Some
                                ' are spaced words such as Purchase DC and Sales Return, while
                                ' SubInDC, SubOutDC, JobInDC and JobOutDC are run together.
                                .Item("billtypecol", i).Value = "Purchase DC"
                                ' billrefnocol is written in the blocks that carry a reference
                                ' number. Daily usage, daily production, both kit blocks and job
                                ' card rows leave it empty.
                                .Item("billrefnocol", i).Value = readerConnection5("dcrefno")
                                ' compidcol and compnamecol repeat MyCompanyID and MyCompanyName
                                ' on each movement row, matching the company filter of every
                                ' query. The opening and stock-value rows leave both empty.
                                .Item("compidcol", i).Value = MyCompanyID
                                .Item("compnamecol", i).Value = MyCompanyName
                                ' Writing an empty string gives the cell a String value rather
                                ' than the Nothing that an untouched DataGridView cell holds.
                                .Item("vouchernamecol", i).Value = ""
                                ' i advances only after all cells of the row are written. Inside
                                ' the loop body, i therefore addresses the new row and i - 1 the
                                ' previous one.
                                i = i + 1
                            Loop
                        End If
                        ' Closing here, before the next ExecuteReader, means at most two readers
                        ' are open on the connection at a time: the outer date reader and the
                        ' current per-type reader.
                        readerConnection5.Close()
                        ' Lines on purchase bills of type 'DC Bill' never reach the grid or the
                        ' running balance. The sales bill and rental bill queries apply the same
                        ' exclusion.
                        Dim readerCommand1 As String = "SELECT PurBillMain.PurchaseVName, PurBillMain.PurBillRefNo," _
                   & " PurBillMain.PurchaseDate, PurBillMain.SupplierName, PurBillDetail.Qty," _
                   & " PurBillDetail.QtyUnit, PurBillDetail.MainUnit, PurBillDetail.InnerUnit, PurBillDetail.UnitNos," _
                   & " PurBillDetail.UnitType, PurBillDetail.DecPlace, PurBillMain.PurBillNo," _
                   & " PurBillDetail.Price, PurBillDetail.VatPer, PurBillMain.Screen" _
                   & " FROM PurBillMain INNER JOIN PurBillDetail ON PurBillMain.PurBillID =" _
                   & " PurBillDetail.PurBillID WHERE (PurBillMain.BillType <>'DC Bill') " _
                   & "AND (PurBillMain.CompID =@compid) AND (PurBillMain.Year =@year" _
                   & ") AND (PurBillDetail.ItemID =@itemid) AND (PurBillMain.PurchaseDate = @date)"
                        ' The purchase bill query runs on the same shared connection and gets the
                        ' same four parameters as the purchase DC query.
                        Dim readerCommand4 As SqlCommand = New SqlCommand(readerCommand1, readerConnection)
                        readerCommand4.Parameters.AddWithValue("@compid", MyCompanyID)
                        readerCommand4.Parameters.AddWithValue("@year", CurAcYear)
                        readerCommand4.Parameters.AddWithValue("@itemid", ItemID)
                        ' The union column is indexed as "date" here and "Date" elsewhere.
                        ' SqlDataReader looks a name up case-sensitively first and then
                        ' case-insensitively, so both spellings find the same column. The same
                        ' holds for the mixed-case field names read in the blocks below.
                        readerCommand4.Parameters.AddWithValue("@date", Format(readerConnection2("date"), "MM/dd/yyyy"))
                        Dim readerConnection4 As SqlDataReader
                        ' The union's purchase bill branch has no BillType test, so a date can be
                        ' visited only because of a 'DC Bill' purchase. This query then returns
                        ' nothing for that date, and no purchase bill row is added.
                        readerConnection4 = readerCommand4.ExecuteReader()

                        If readerConnection4.HasRows Then
                            Do While readerConnection4.Read
                                .Rows.Add()
                                ' The purchase bill row's date comes from PurchaseDate on the bill
                                ' header.
                                .Item("datecol", i).Value = Format(readerConnection4("PurchaseDate"), CSDateFormat)
                                ' Purchase bill rows put the bill number in billnocol and the
                                ' reference number in billrefnocol. Most other document types put
                                ' their reference number in both.
                                .Item("billnocol", i).Value = readerConnection4("PurBillNo")
                                .Item("partynamecol", i).Value = readerConnection4("suppliername")
                                If readerConnection4("unittype") = "Multiple" Then
                                    If readerConnection4("qtyunit") = readerConnection4("mainunit") Then
                                        ' For bills, the precision comes from DecPlace on the
                                        ' detail line. The same DecPlace also rounds the balance a
                                        ' few statements down.
                                        .Item("inqtycol", i).Value = FormatNumber(readerConnection4("qty"), readerConnection4("DecPlace"))
                                    Else
                                        .Item("inqtycol", i).Value = FormatNumber(readerConnection4("qty"), 0)
                                    End If
                                Else
                                    .Item("inqtycol", i).Value = FormatNumber(readerConnection4("qty"), 0)
                                End If
                                ' inunitcol keeps the line's own unit, while balunitcol below
                                ' switches to MainUnit for multi-unit items. A row can therefore
                                ' show a quantity in one unit beside a balance stated in another.
                                .Item("inunitcol", i).Value = readerConnection4("qtyunit")
                                ' The new balance is rounded to this line's DecPlace. If ItemAdd
                                ' returns 15.35 and DecPlace is 0, the cell holds "15" and the
                                ' next row continues from 15. The 0.35 is not carried into any
                                ' later row.
                                .Item("balqtycol", i).Value = FormatNumber(ItemAdd(.Item("balqtycol", i - 1).Value, .Item("balunitcol", i - 1).Value, .Item("inqtycol", i).Value, readerConnection4("QtyUnit"), ItemID), readerConnection4("DecPlace"))
                                ' For multi-unit items the balance is stated in the main unit
                                ' whatever unit the movement used; single-unit items keep the
                                ' movement's unit.
                                If readerConnection4("unittype") = "Multiple" Then
                                    .Item("balunitcol", i).Value = readerConnection4("mainunit")
                                Else
                                    .Item("balunitcol", i).Value = readerConnection4("qtyunit")
                                End If
                                .Item("billtypecol", i).Value = "Purchase Bill"
                                .Item("billrefnocol", i).Value = readerConnection4("PurBillRefNo")
                                ' CheckEdit1 is read again for each priced row rather than once
                                ' per load. The grid therefore reflects the box's state at the
                                ' moment each row is filled.
                                If CheckEdit1.Checked = False Then
                                    .Item("pricecol", i).Value = readerConnection4("price")
                                Else
                                    ' When CheckEdit1 is ticked the price includes VAT: price /
                                    ' 100 × (100 + VatPer), rounded to 2 places. For example, a
                                    ' price of 250 with VatPer 5 becomes 2.5 × 105 = 262.50. When
                                    ' it is unticked, the stored price is written unformatted.
                                    .Item("pricecol", i).Value = FormatNumber((readerConnection4("price") / 100) * (100 + readerConnection4("vatper")), 2)
                                End If
                                .Item("compidcol", i).Value = MyCompanyID
                                .Item("compnamecol", i).Value = MyCompanyName
                                .Item("vouchernamecol", i).Value = readerConnection4("purchasevname")
                                ' Only purchase and sales bill rows carry screencol.
                                ' vouchernamecol holds the voucher name for purchase, sales and
                                ' rental bills and is empty on every other row.
                                .Item("screencol", i).Value = readerConnection4("screen")

                                i = i + 1
                            Loop
                        End If
                        ' Each block closes its reader whether or not it returned rows, before the
                        ' next block opens its own reader on the same connection.
                        readerConnection4.Close()
                        ' Purchase returns have no BillType filter, so every return line for the
                        ' item on this date is listed. Company and year are taken from
                        ' PurReturnDetail rather than from the header.
                        Dim readerCommand11 As String = "SELECT PurReturnMain.PurReturnRefNo," _
                   & " PurReturnMain.ReturnDate, PurReturnMain.SupplierName," _
                   & " PurReturnDetail.Qty, PurReturnDetail.QtyUnit, PurReturnDetail.MainUnit, " _
                   & "PurReturnDetail.InnerUnit, PurReturnDetail.UnitNos, PurReturnDetail.UnitType" _
                   & ", PurReturnDetail.DecPlace, PurReturnDetail.Price, PurReturnDetail.VatPer FROM PurReturnDetail INNER JOIN PurReturnMain ON PurReturnDetail.PurReturnID " _
                   & "= PurReturnMain.PurReturnID" _
                   & " WHERE (PurReturnDetail.Year =@year" _
                   & ") AND (PurReturnDetail.ItemID =@itemid) AND (" _
                   & "PurReturnDetail.CompID = @compid) AND (" _
                   & "PurReturnMain.ReturnDate =@date)"
                        Dim readerCommand2a As SqlCommand = New SqlCommand(readerCommand11, readerConnection)
                        readerCommand2a.Parameters.AddWithValue("@compid", MyCompanyID)
                        readerCommand2a.Parameters.AddWithValue("@year", CurAcYear)
                        readerCommand2a.Parameters.AddWithValue("@itemid", ItemID)
                        readerCommand2a.Parameters.AddWithValue("@date", Format(readerConnection2("date"), "MM/dd/yyyy"))
                        Dim readerConnection2d As SqlDataReader
                        readerConnection2d = readerCommand2a.ExecuteReader()

                        If readerConnection2d.HasRows Then
                            Do While readerConnection2d.Read
                                .Rows.Add()
                                .Item("datecol", i).Value = Format(readerConnection2d("ReturnDate"), CSDateFormat)
                                ' PurReturnRefNo is the only reference selected, so it fills both
                                ' billnocol and billrefnocol.
                                .Item("billnocol", i).Value = readerConnection2d("PurReturnRefNo")
                                .Item("partynamecol", i).Value = readerConnection2d("SupplierName")

                                If readerConnection2d("unittype") = "Multiple" Then
                                    If readerConnection2d("qtyunit") = readerConnection2d("mainunit") Then
                                        .Item("inqtycol", i).Value = FormatNumber(readerConnection2d("qty"), readerConnection2d("DecPlace"))
                                    Else
                                        .Item("inqtycol", i).Value = FormatNumber(readerConnection2d("qty"), 0)
                                    End If
                                Else
                                    .Item("inqtycol", i).Value = FormatNumber(readerConnection2d("qty"), 0)
                                End If
                                .Item("inunitcol", i).Value = readerConnection2d("qtyunit")
                                ' Purchase returns are written to inqtycol and inunitcol, while
                                ' the balance goes down through ItemLess. The in and out columns
                                ' alone therefore do not tell whether a row added or removed
                                ' stock; the ItemAdd or ItemLess call in each block decides that.
                                .Item("balqtycol", i).Value = FormatNumber(ItemLess(.Item("balqtycol", i - 1).Value, .Item("balunitcol", i - 1).Value, .Item("inqtycol", i).Value, readerConnection2d("QtyUnit"), ItemID), readerConnection2d("DecPlace"))
                                ' For a multi-unit item the remaining balance is restated in
                                ' MainUnit, while single-unit items keep QtyUnit.
                                If readerConnection2d("unittype") = "Multiple" Then
                                    .Item("balunitcol", i).Value = readerConnection2d("mainunit")
                                Else
                                    .Item("balunitcol", i).Value = readerConnection2d("qtyunit")
                                End If

                                .Item("billtypecol", i).Value = "Purchase Return"
                                .Item("billrefnocol", i).Value = readerConnection2d("PurReturnRefNo")
                                .Item("compidcol", i).Value = MyCompanyID
                                .Item("compnamecol", i).Value = MyCompanyName
                                ' Purchase returns use the same VAT toggle as purchase bills, with
                                ' the return line's own Price and VatPer. For example, a price of
                                ' 80 with VatPer 12.5 becomes 0.8 × 112.5 = 90.00.
                                If CheckEdit1.Checked = False Then
                                    .Item("pricecol", i).Value = readerConnection2d("price")
                                Else
                                    .Item("pricecol", i).Value = FormatNumber((readerConnection2d("price") / 100) * (100 + readerConnection2d("vatper")), 2)
                                End If
                                .Item("vouchernamecol", i).Value = ""
                                i = i + 1
                            Loop

                        End If
                        readerConnection2d.Close()


                        ' Sales DC lines for the item on this date are outward stock. The query
                        ' selects no price, so sales DC rows leave pricecol empty whatever
                        ' CheckEdit1 shows.
                        Dim readerCommand12 As String = "SELECT salesdcmain.dcrefdate, SalesDCMain.DCRefNo, SalesDCMain.DCRefDate, SalesDCMain.CustomerName, " _
                      & "SalesDCSub.Qty, SalesDCSub.QtyUnit, SalesDCSub.MainUnit, SalesDCSub.InnerUnit, " _
                      & "SalesDCSub.UnitType, SalesDCSub.UnitNos, SalesDCSub.Decimal FROM SalesDCMain INNER JOIN SalesDCSub ON " _
                      & "SalesDCMain.SalesDCID = SalesDCSub.SalesDCID WHERE (SalesDCSub.ItemID =" _
                      & "@itemid) AND (SalesDCMain.CompID =@compid) AND (" _
                      & "SalesDCMain.Year =@year) AND (SalesDCMain.DCRefDate =" _
                      & "@date)"
                        Dim readerCommand5 As SqlCommand = New SqlCommand(readerCommand12, readerConnection)
                        readerCommand5.Parameters.AddWithValue("@compid", MyCompanyID)
                        readerCommand5.Parameters.AddWithValue("@year", CurAcYear)
                        readerCommand5.Parameters.AddWithValue("@itemid", ItemID)
                        readerCommand5.Parameters.AddWithValue("@date", Format(readerConnection2("date"), "MM/dd/yyyy"))
                        Dim readerConnection5a As SqlDataReader
                        readerConnection5a = readerCommand5.ExecuteReader()

                        If readerConnection5a.HasRows Then
                            Do While readerConnection5a.Read
                                .Rows.Add()
                                .Item("datecol", i).Value = Format(readerConnection5a("dcrefdate"), CSDateFormat)
                                ' Sales DC rows show the customer in partynamecol and DCRefNo in
                                ' both bill number columns.
                                .Item("billnocol", i).Value = readerConnection5a("DCRefNo")
                                .Item("partynamecol", i).Value = readerConnection5a("CustomerName")
                                If readerConnection5a("unittype") = "Multiple" Then
                                    If readerConnection5a("qtyunit") = readerConnection5a("mainunit") Then
                                        ' Sales DC quantities go to the outward column and are
                                        ' taken off the balance through ItemLess.
                                        .Item("outqtycol", i).Value = FormatNumber(readerConnection5a("qty"), readerConnection5a("Decimal"))
                                    Else
                                        .Item("outqtycol", i).Value = FormatNumber(readerConnection5a("qty"), 0)
                                    End If
                                Else
                                    .Item("outqtycol", i).Value = FormatNumber(readerConnection5a("qty"), 0)
                                End If
                                ' Outward rows fill outqtycol and outunitcol and leave the inward
                                ' pair empty, so each movement row uses only one side.
                                .Item("outunitcol", i).Value = readerConnection5a("qtyunit")
                                ' The quantity handed on is the cell's formatted text, not the raw
                                ' qty, so the balance moves by the displayed figure. A raw 7.6 in
                                ' a non-main unit is shown as 8, and 8 is what ItemLess receives.
                                ' The same holds for ItemAdd in the inward blocks.
                                .Item("balqtycol", i).Value = FormatNumber(ItemLess(.Item("balqtycol", i - 1).Value, .Item("balunitcol", i - 1).Value, .Item("outqtycol", i).Value, readerConnection5a("QtyUnit"), ItemID), readerConnection5a("Decimal"))
                                ' Sales DC rows restate a multi-unit balance in MainUnit, whereas
                                ' purchase DC rows keep the movement's QtyUnit as the balance
                                ' unit.
                                If readerConnection5a("unittype") = "Multiple" Then
                                    .Item("balunitcol", i).Value = readerConnection5a("mainunit")
                                Else
                                    .Item("balunitcol", i).Value = readerConnection5a("qtyunit")
                                End If
                                .Item("billtypecol", i).Value = "Sales DC"
                                .Item("billrefnocol", i).Value = readerConnection5a("DCRefNo")
                                .Item("compidcol", i).Value = MyCompanyID
                                .Item("compnamecol", i).Value = MyCompanyName
                                .Item("vouchernamecol", i).Value = ""
                                i = i + 1
                            Loop
                        End If
                        readerConnection5a.Close()
                        ' Sales bill lines are outward stock. Like the purchase bill query, this
                        ' one skips 'DC Bill' headers, which the union's sales branch does not, so
                        ' a visited date can yield no sales bill row. Screen and SalesVName are
                        ' selected for the screen and voucher name cells.
                        Dim readerCommand13 As String = "SELECT SalesBillMain.Screen, SalesBillMain.SalesVName, " _
                          & "SalesBillMain.SalesBillRefNo, SalesBillMain.SalesDate" _
                          & ", SalesBillMain.CustomerName, SalesBillDetail.Qty, SalesBillDetail.QtyUnit, SalesBillDetail.MainUnit, SalesBillDetail.InnerUnit, SalesBillDetail.UnitNos," _
                          & " SalesBillDetail.UnitType, SalesBillDetail.DecPlace, SalesBillDetail.Price," _
                          & " SalesBillDetail.VatPer FROM SalesBillMain INNER JOIN SalesBillDetail ON SalesBillMain.SalesBillID = SalesBillDetail.SalesBillID" _
                          & " WHERE (SalesBillMain.BillType <> 'DC Bill') AND (SalesBillMain.CompID =" _
                          & "@compid) AND (SalesBillDetail.ItemID =@itemid) AND (" _
                          & "SalesBillMain.Year =@year) AND (SalesBillMain.SalesDate = " _
                          & "@date)"
                        Dim readerCommand6a As SqlCommand = New SqlCommand(readerCommand13, readerConnection)
                        readerCommand6a.Parameters.AddWithValue("@compid", MyCompanyID)
                        readerCommand6a.Parameters.AddWithValue("@year", CurAcYear)
                        readerCommand6a.Parameters.AddWithValue("@itemid", ItemID)
                        readerCommand6a.Parameters.AddWithValue("@date", Format(readerConnection2("date"), "MM/dd/yyyy"))
                        Dim readerConnection5x As SqlDataReader
                        readerConnection5x = readerCommand6a.ExecuteReader()

                        If readerConnection5x.HasRows Then
                            Do While readerConnection5x.Read
                                .Rows.Add()
                                .Item("datecol", i).Value = Format(readerConnection5x("SalesDate"), CSDateFormat)
                                ' Sales bills use SalesBillRefNo for both billnocol and
                                ' billrefnocol, because no separate bill number is selected.
                                .Item("billnocol", i).Value = readerConnection5x("SalesBillRefNo")
                                .Item("partynamecol", i).Value = readerConnection5x("CustomerName")
                                If readerConnection5x("unittype") = "Multiple" Then
                                    If readerConnection5x("qtyunit") = readerConnection5x("mainunit") Then
                                        .Item("outqtycol", i).Value = FormatNumber(readerConnection5x("qty"), readerConnection5x("DecPlace"))
                                    Else
                                        .Item("outqtycol", i).Value = FormatNumber(readerConnection5x("qty"), 0)
                                    End If
                                Else
                                    .Item("outqtycol", i).Value = FormatNumber(readerConnection5x("qty"), 0)
                                End If
                                .Item("outunitcol", i).Value = readerConnection5x("qtyunit")
                                .Item("balqtycol", i).Value = ItemLess(.Item("balqtycol", i - 1).Value, .Item("balunitcol", i - 1).Value, .Item("outqtycol", i).Value, readerConnection5x("QtyUnit"), ItemID)
                                If readerConnection5x("unittype") = "Multiple" Then
                                    .Item("balunitcol", i).Value = readerConnection5x("mainunit")
                                Else
                                    .Item("balunitcol", i).Value = readerConnection5x("qtyunit")
                                End If
                                .Item("billtypecol", i).Value = "Sales Bill"
                                .Item("billrefnocol", i).Value = readerConnection5x("SalesBillRefNo")
                                .Item("compidcol", i).Value = MyCompanyID
                                .Item("compnamecol", i).Value = MyCompanyName
                                ' Sales bill prices follow the same VAT toggle. For example, a
                                ' price of 120 with VatPer 18 becomes 1.2 × 118 = 141.60.
                                If CheckEdit1.Checked = False Then
                                    .Item("pricecol", i).Value = readerConnection5x("price")
                                Else
                                    .Item("pricecol", i).Value = FormatNumber((readerConnection5x("price") / 100) * (100 + readerConnection5x("vatper")), 2)
                                End If

                                .Item("vouchernamecol", i).Value = readerConnection5x("SalesVName")
                                .Item("screencol", i).Value = readerConnection5x("screen")
                                i = i + 1
                            Loop
                        End If
                        readerConnection5x.Close()
                        ' Sales return lines for the date come back into stock. Company and year
                        ' are matched on SalesReturnDetail, and there is no BillType filter.
                        Dim readerCommand8 As String = "SELECT SalesReturnMain.SalesReturnRefNo," _
                    & " SalesReturnMain.ReturnDate, SalesReturnMain.CustomerName," _
                    & " SalesReturnDetail.Qty, SalesReturnDetail.QtyUnit, SalesReturnDetail.DecPlace, SalesReturnDetail.UnitType, SalesReturnDetail.MainUnit, " _
                    & "SalesReturnDetail.InnerUnit, SalesReturnDetail.UnitNos, SalesReturnDetail.Price, " _
                    & "SalesREturnDetail.VatPer FROM SalesReturnDetail " _
                    & "INNER JOIN SalesReturnMain ON SalesReturnDetail.SalesReturnID = SalesReturnMain.SalesReturnID" _
                    & " WHERE (SalesReturnDetail.ItemID =@itemid) AND (SalesReturnDetail.CompID =" _
                    & "@compid) AND (SalesReturnDetail.Year =@year" _
                   & ") AND (SalesReturnMain.ReturnDate = @date)"
                        Dim readerCommand7 As SqlCommand = New SqlCommand(readerCommand8, readerConnection)
                        readerCommand7.Parameters.AddWithValue("@compid", MyCompanyID)
                        readerCommand7.Parameters.AddWithValue("@year", CurAcYear)
                        readerCommand7.Parameters.AddWithValue("@itemid", ItemID)
                        ' @date is formatted from the same union Date as in every other block, so
                        ' all per-type queries of one pass see the identical day.
                        readerCommand7.Parameters.AddWithValue("@date", Format(readerConnection2("Date"), "MM/dd/yyyy"))
                        Dim readerConnection7 As SqlDataReader
                        readerConnection7 = readerCommand7.ExecuteReader()

                        If readerConnection7.HasRows Then
                            Do While readerConnection7.Read
                                .Rows.Add()
                                .Item("datecol", i).Value = Format(readerConnection7("ReturnDate"), CSDateFormat)
                                ' SalesReturnRefNo fills both bill number columns on sales return
                                ' rows.
                                .Item("billnocol", i).Value = readerConnection7("SalesReturnRefNo")
                                .Item("partynamecol", i).Value = readerConnection7("CustomerName")
                                If readerConnection7("unittype") = "Multiple" Then
                                    If readerConnection7("qtyunit") = readerConnection7("mainunit") Then
                                        .Item("inqtycol", i).Value = FormatNumber(readerConnection7("qty"), readerConnection7("DecPlace"))
                                    Else
                                        .Item("inqtycol", i).Value = FormatNumber(readerConnection7("qty"), 0)
                                    End If
                                Else
                                    .Item("inqtycol", i).Value = FormatNumber(readerConnection7("qty"), 0)
                                End If
                                .Item("inunitcol", i).Value = readerConnection7("qtyunit")
                                ' Sales returns are shown in the inward column and added back to
                                ' the balance through ItemAdd.
                                .Item("balqtycol", i).Value = FormatNumber(ItemAdd(.Item("balqtycol", i - 1).Value, .Item("balunitcol", i - 1).Value, .Item("inqtycol", i).Value, readerConnection7("QtyUnit"), ItemID), readerConnection7("DecPlace"))
                                If readerConnection7("unittype") = "Multiple" Then
                                    .Item("balunitcol", i).Value = readerConnection7("mainunit")
                                Else
                                    .Item("balunitcol", i).Value = readerConnection7("qtyunit")
                                End If
                                .Item("billtypecol", i).Value = "Sales Return"
                                .Item("billrefnocol", i).Value = readerConnection7("SalesReturnRefNo")
                                .Item("compidcol", i).Value = MyCompanyID
                                .Item("compnamecol", i).Value = MyCompanyName
                                ' When the box is ticked, the sales return price includes VAT,
                                ' worked out from the return line's own Price and VatPer.
                                If CheckEdit1.Checked = False Then
                                    .Item("pricecol", i).Value = readerConnection7("price")
                                Else
                                    .Item("pricecol", i).Value = FormatNumber((readerConnection7("price") / 100) * (100 + readerConnection7("vatper")), 2)
                                End If
                                .Item("vouchernamecol", i).Value = ""
                                i = i + 1
                            Loop

                        End If
                        readerConnection7.Close()

                        ' These are sub-contract inward DC lines. CompID and Year come from the
                        ' header, the party is the contractor, and the quantity is inward stock.
                        ' No price is selected.
                        Dim readerCommand9 As String = "SELECT SubInDCMain.DCRefNo," _
                  & " SubInDCMain.DCRefDate, SubInDCMain.ContractorName, SubInDCSub.Qty, SubInDCSub.QtyUnit," _
                  & " SubInDCSub.MainUnit, SubInDCSub.InnerUnit, SubInDCSub.UnitType, SubInDCSub.UnitNos, SubInDCSub.Decimal FROM SubInDCMain INNER JOIN SubInDCSub ON " _
                  & "SubInDCMain.SubDCID = SubInDCSub.SubDCID WHERE (SubInDCMain.CompID =@compid" _
                  & ") AND (SubInDCSub.ItemID =@itemid) AND (SubInDCMain.DCRefDate =" _
                  & "@date) AND (SubInDCMain.Year =@year" _
                  & ")"
                        Dim readerCommand8a As SqlCommand = New SqlCommand(readerCommand9, readerConnection)
                        readerCommand8a.Parameters.AddWithValue("@compid", MyCompanyID)
                        readerCommand8a.Parameters.AddWithValue("@year", CurAcYear)
                        readerCommand8a.Parameters.AddWithValue("@itemid", ItemID)
                        readerCommand8a.Parameters.AddWithValue("@date", Format(readerConnection2("date"), "MM/dd/yyyy"))
                        Dim readerConnection8 As SqlDataReader
                        readerConnection8 = readerCommand8a.ExecuteReader()

                        If readerConnection8.HasRows Then
                            Do While readerConnection8.Read
                                .Rows.Add()
                                .Item("datecol", i).Value = Format(readerConnection8("DCRefDate"), CSDateFormat)
                                .Item("billnocol", i).Value = readerConnection8("DCRefNo")
                                ' ContractorName is the party on every sub-contract row: inward
                                ' DC, outward DC and sub bill.
                                .Item("partynamecol", i).Value = readerConnection8("ContractorName")
                                If readerConnection8("unittype") = "Multiple" Then
                                    If readerConnection8("qtyunit") = readerConnection8("mainunit") Then
                                        .Item("inqtycol", i).Value = FormatNumber(readerConnection8("qty"), readerConnection8("Decimal"))
                                    Else
                                        .Item("inqtycol", i).Value = FormatNumber(readerConnection8("qty"), 0)
                                    End If

                                Else
                                    .Item("inqtycol", i).Value = FormatNumber(readerConnection8("qty"), 0)
                                End If
                                .Item("inunitcol", i).Value = readerConnection8("qtyunit")
                                ' Sub-contract inward DC quantities are added to the balance.
                                .Item("balqtycol", i).Value = FormatNumber(ItemAdd(.Item("balqtycol", i - 1).Value, .Item("balunitcol", i - 1).Value, .Item("inqtycol", i).Value, readerConnection8("QtyUnit"), ItemID), readerConnection8("Decimal"))
                                If readerConnection8("unittype") = "Multiple" Then
                                    .Item("balunitcol", i).Value = readerConnection8("mainunit")
                                Else
                                    .Item("balunitcol", i).Value = readerConnection8("qtyunit")
                                End If

                                .Item("billtypecol", i).Value = "SubInDC"
                                .Item("billrefnocol", i).Value = readerConnection8("DCRefNo")
                                .Item("compidcol", i).Value = MyCompanyID
                                .Item("compnamecol", i).Value = MyCompanyName
                                .Item("vouchernamecol", i).Value = ""
                                i = i + 1
                            Loop

                        End If
                        readerConnection8.Close()
                        ' These are sub-contract outward DC lines, filtered on SubOutDCSub's Year
                        ' and CompID and matched on the header's DCRefDate. They are outward stock
                        ' and carry no price.
                        Dim readerCommand10 As String = "SELECT SubOutDCMain.DCRefNo," _
               & " SubOutDCMain.DCRefDate, SubOutDCMain.ContractorName, " _
               & "SubOutDCSub.Qty, SubOutDCSub.QtyUnit, SubOutDCSub.MainUnit, SubOutDCSub.InnerUnit," _
               & " SubOutDCSub.UnitType, SubOutDCSub.UnitNos, SubOutDCSub.Decimal FROM SubOutDCSub INNER JOIN SubOutDCMain ON " _
               & "SubOutDCSub.SubDCID = SubOutDCMain.SubDCID" _
               & " WHERE (SubOutDCSub.ItemID =@itemid) AND (SubOutDCSub.Year =@year" _
               & ") AND (SubOutDCSub.CompID =@compid) AND (SubOutDCMain.DCRefDate =" _
               & "@date)"
                        Dim readerCommand9a As SqlCommand = New SqlCommand(readerCommand10, readerConnection)
                        readerCommand9a.Parameters.AddWithValue("@compid", MyCompanyID)
                        readerCommand9a.Parameters.AddWithValue("@year", CurAcYear)
                        readerCommand9a.Parameters.AddWithValue("@itemid", ItemID)
                        readerCommand9a.Parameters.AddWithValue("@date", Format(readerConnection2("date"), "MM/dd/yyyy"))
                        Dim readerConnection9 As SqlDataReader
                        readerConnection9 = readerCommand9a.ExecuteReader()

                        If readerConnection9.HasRows Then
                            Do While readerConnection9.Read
                                .Rows.Add()
                                .Item("datecol", i).Value = Format(readerConnection9("DCRefDate"), CSDateFormat)
                                .Item("billnocol", i).Value = readerConnection9("DCRefNo")
                                .Item("partynamecol", i).Value = readerConnection9("ContractorName")
                                If readerConnection9("unittype") = "Multiple" Then
                                    If readerConnection9("qtyunit") = readerConnection9("mainunit") Then
                                        .Item("outqtycol", i).Value = FormatNumber(readerConnection9("qty"), readerConnection9("Decimal"))
                                    Else
                                        .Item("outqtycol", i).Value = FormatNumber(readerConnection9("qty"), 0)
                                    End If

                                Else
                                    .Item("outqtycol", i).Value = FormatNumber(readerConnection9("qty"), 0)
                                End If
                                .Item("outunitcol", i).Value = readerConnection9("qtyunit")
                                ' Sub-contract outward DC quantities are taken off the balance.
                                .Item("balqtycol", i).Value = FormatNumber(ItemLess(.Item("balqtycol", i - 1).Value, .Item("balunitcol", i - 1).Value, .Item("outqtycol", i).Value, readerConnection9("QtyUnit"), ItemID), readerConnection9("Decimal"))
                                If readerConnection9("unittype") = "Multiple" Then
                                    .Item("balunitcol", i).Value = readerConnection9("mainunit")
                                Else
                                    .Item("balunitcol", i).Value = readerConnection9("qtyunit")
                                End If

                                .Item("billtypecol", i).Value = "SubOutDC"
                                .Item("billrefnocol", i).Value = readerConnection9("DCRefNo")
                                .Item("compidcol", i).Value = MyCompanyID
                                .Item("compnamecol", i).Value = MyCompanyName
                                .Item("vouchernamecol", i).Value = ""
                                i = i + 1
                            Loop

                        End If
                        readerConnection9.Close()
                        ' Only sub-contract bills of type 'Direct Bill' add rows. No VAT rate is
                        ' selected, so the plain stored price is written and CheckEdit1 has no
                        ' effect on these rows.
                        Dim readerCommand14 As String = "SELECT SubBillMain.SubBillRefNo, SubBillMain.SubBillRefDate" _
                      & ", SubBillMain.ContractorName, SubBillDetail.Qty, SubBillDetail.QtyUnit, SubBillDetail.MainUnit" _
                      & ", SubBillDetail.InnerUnit, SubBillDetail.UnitNos, SubBillDetail.UnitType" _
                      & ", SubBillDetail.DecPlace, SubBillMain.SubBillNo, " _
                      & "SubBillDetail.Price FROM SubBillMain INNER JOIN SubBillDetail ON SubBillMain.SubBillID = SubBillDetail.SubBillID" _
                      & " WHERE (SubBillMain.BillType = 'Direct Bill') AND (SubBillMain.CompID =" _
                      & "@compid) AND (SubBillDetail.ItemID =@itemid) AND " _
                      & "(SubBillMain.Year =@year) AND (SubBillMain.SubBillRefDate =" _
                      & "@date)"
                        Dim readerCommand10a As SqlCommand = New SqlCommand(readerCommand14, readerConnection)
                        readerCommand10a.Parameters.AddWithValue("@compid", MyCompanyID)
                        readerCommand10a.Parameters.AddWithValue("@year", CurAcYear)
                        readerCommand10a.Parameters.AddWithValue("@itemid", ItemID)
                        readerCommand10a.Parameters.AddWithValue("@date", Format(readerConnection2("date"), "MM/dd/yyyy"))
                        Dim readerConnection10 As SqlDataReader
                        readerConnection10 = readerCommand10a.ExecuteReader()

                        If readerConnection10.HasRows Then
                            Do While readerConnection10.Read
                                .Rows.Add()
                                .Item("datecol", i).Value = Format(readerConnection10("SubBillRefDate"), CSDateFormat)
                                ' Sub bills put SubBillNo in billnocol and SubBillRefNo in
                                ' billrefnocol, the same split as purchase bills.
                                .Item("billnocol", i).Value = readerConnection10("SubBillNo")
                                .Item("partynamecol", i).Value = readerConnection10("ContractorName")
                                If readerConnection10("unittype") = "Multiple" Then
                                    If readerConnection10("qtyunit") = readerConnection10("mainunit") Then
                                        .Item("inqtycol", i).Value = FormatNumber(readerConnection10("qty"), readerConnection10("DecPlace"))
                                    Else
                                        .Item("inqtycol", i).Value = FormatNumber(readerConnection10("qty"), 0)
                                    End If
                                Else
                                    .Item("inqtycol", i).Value = FormatNumber(readerConnection10("qty"), 0)
                                End If
                                .Item("inunitcol", i).Value = readerConnection10("qtyunit")
                                ' Sub bill lines are inward stock, added to the balance through
                                ' ItemAdd.
                                .Item("balqtycol", i).Value = FormatNumber(ItemAdd(.Item("balqtycol", i - 1).Value, .Item("balunitcol", i - 1).Value, .Item("inqtycol", i).Value, readerConnection10("QtyUnit"), ItemID), readerConnection10("DecPlace"))
                                If readerConnection10("unittype") = "Multiple" Then
                                    .Item("balunitcol", i).Value = readerConnection10("mainunit")
                                Else
                                    .Item("balunitcol", i).Value = readerConnection10("qtyunit")
                                End If

                                .Item("billtypecol", i).Value = "Sub Bill"
                                .Item("billrefnocol", i).Value = readerConnection10("SubBillRefNo")
                                .Item("compidcol", i).Value = MyCompanyID
                                .Item("compnamecol", i).Value = MyCompanyName
                                .Item("pricecol", i).Value = readerConnection10("price")
                                .Item("vouchernamecol", i).Value = ""
                                i = i + 1
                            Loop

                        End If
                        readerConnection10.Close()
                        ' Daily usage rows have no party or bill number; they only reduce the
                        ' balance.
                        Dim readerCommand15 As String = "SELECT Date, Qty, QtyUnit, MainUnit, InnerUnit, UnitNos" _
                        & ", UnitType, DecPlace FROM DailyUsage" _
                        & " WHERE (Date =@date" _
                        & ") AND (CompID =@compid) AND (ItemID =@itemid" _
                        & ") AND (Year =@year)"
                        Dim readerCommand11a As SqlCommand = New SqlCommand(readerCommand15, readerConnection)
                        readerCommand11a.Parameters.AddWithValue("@compid", MyCompanyID)
                        readerCommand11a.Parameters.AddWithValue("@year", CurAcYear)
                        readerCommand11a.Parameters.AddWithValue("@itemid", ItemID)
                        readerCommand11a.Parameters.AddWithValue("@date", Format(readerConnection2("date"), "MM/dd/yyyy"))
                        Dim readerConnection11 As SqlDataReader
                        readerConnection11 = readerCommand11a.ExecuteReader()

                        If readerConnection11.HasRows Then
                            Do While readerConnection11.Read
                                .Rows.Add()
                                ' DailyUsage is queried on its own without a join, so its Date
                                ' column is both the match for @date and the date shown.
                                .Item("datecol", i).Value = Format(readerConnection11("Date"), CSDateFormat)
                                If readerConnection11("unittype") = "Multiple" Then
                                    If readerConnection11("qtyunit") = readerConnection11("mainunit") Then
                                        .Item("outqtycol", i).Value = FormatNumber(readerConnection11("qty"), readerConnection11("DecPlace"))
                                    Else
                                        .Item("outqtycol", i).Value = FormatNumber(readerConnection11("qty"), 0)
                                    End If
                                Else
                                    .Item("outqtycol", i).Value = FormatNumber(readerConnection11("qty"), 0)
                                End If
                                .Item("outunitcol", i).Value = readerConnection11("qtyunit")
                                .Item("balqtycol", i).Value = FormatNumber(ItemLess(.Item("balqtycol", i - 1).Value, .Item("balunitcol", i - 1).Value, .Item("outqtycol", i).Value, readerConnection11("QtyUnit"), ItemID), readerConnection11("DecPlace"))
                                If readerConnection11("unittype") = "Multiple" Then
                                    .Item("balunitcol", i).Value = readerConnection11("mainunit")
                                Else
                                    .Item("balunitcol", i).Value = readerConnection11("qtyunit")
                                End If
                                .Item("billtypecol", i).Value = "Daily Usage"
                                .Item("compidcol", i).Value = MyCompanyID
                                .Item("compnamecol", i).Value = MyCompanyName
                                .Item("vouchernamecol", i).Value = ""
                                i = i + 1
                            Loop

                        End If
                        readerConnection11.Close()
                        ' Daily production reads ProQty and ProUnit instead of Qty and QtyUnit,
                        ' and adds the quantity to the balance.
                        Dim readerCommand16 As String = "SELECT Date, proQty, proUnit, MainUnit, InnerUnit, UnitNos" _
                        & ", UnitType, DecPlace FROM DailyPro" _
                        & " WHERE (Date =@date" _
                        & ") AND (CompID =@compid) AND (ItemID =@itemid" _
                        & ") AND (Year =@year)"
                        Dim readerCommand12a As SqlCommand = New SqlCommand(readerCommand16, readerConnection)
                        readerCommand12a.Parameters.AddWithValue("@compid", MyCompanyID)
                        readerCommand12a.Parameters.AddWithValue("@year", CurAcYear)
                        readerCommand12a.Parameters.AddWithValue("@itemid", ItemID)
                        readerCommand12a.Parameters.AddWithValue("@date", Format(readerConnection2("date"), "MM/dd/yyyy"))
                        Dim readerConnection12a As SqlDataReader
                        readerConnection12a = readerCommand12a.ExecuteReader()

                        If readerConnection12a.HasRows Then
                            Do While readerConnection12a.Read
                                .Rows.Add()
                                .Item("datecol", i).Value = Format(readerConnection12a("Date"), CSDateFormat)
                                If readerConnection12a("unittype") = "Multiple" Then
                                    ' Daily production tests ProUnit rather than QtyUnit against
                                    ' MainUnit. A production booked in the main unit keeps its
                                    ' DecPlace digits, and any other unit rounds to a whole
                                    ' number.
                                    If readerConnection12a("prounit") = readerConnection12a("mainunit") Then

                                        .Item("inqtycol", i).Value = FormatNumber(readerConnection12a("proqty"), readerConnection12a("DecPlace"))

                                    Else

                                        .Item("inqtycol", i).Value = FormatNumber(readerConnection12a("proqty"), 0)

                                    End If
                                Else
                                    .Item("inqtycol", i).Value = FormatNumber(readerConnection12a("proqty"), 0)
                                End If
                                .Item("inunitcol", i).Value = readerConnection12a("prounit")
                                .Item("balqtycol", i).Value = FormatNumber(ItemAdd(.Item("balqtycol", i - 1).Value, .Item("balunitcol", i - 1).Value, .Item("inqtycol", i).Value, readerConnection12a("proUnit"), ItemID), readerConnection12a("DecPlace"))
                                If readerConnection12a("unittype") = "Multiple" Then
                                    .Item("balunitcol", i).Value = readerConnection12a("mainunit")
                                Else
                                    ' For single-unit items the balance unit becomes ProUnit,
                                    ' which the next row's ItemAdd or ItemLess receives as the
                                    ' previous balance unit.
                                    .Item("balunitcol", i).Value = readerConnection12a("prounit")
                                End If
                                .Item("billtypecol", i).Value = "Daily Production"
                                .Item("compidcol", i).Value = MyCompanyID
                                .Item("compnamecol", i).Value = MyCompanyName
                                .Item("vouchernamecol", i).Value = ""
                                i = i + 1
                            Loop

                        End If
                        readerConnection12a.Close()
                        ' These are job-work inward DC lines, with company, year and customer
                        ' taken from the header. The quantity is inward stock and no price is
                        ' selected.
                        Dim readerCommand17 As String = "SELECT JobInDCMain.DCRefNo," _
      & " JobInDCMain.DCRefDate, JobInDCMain.CustomerName, JobInDCSub.Qty, JobInDCSub.QtyUnit," _
      & " JobInDCSub.MainUnit, JobInDCSub.InnerUnit, JobInDCSub.UnitType, JobInDCSub.UnitNos, JobInDCSub.Decimal FROM JobInDCMain INNER JOIN JobInDCSub ON " _
      & "JobInDCMain.JobInDCID = JobInDCSub.JobInDCID WHERE (JobInDCMain.CompID =@compid" _
      & ") AND (JobInDCSub.ItemID =@itemid) AND (JobInDCMain.DCRefDate =" _
      & "@date) AND (JobInDCMain.Year =@year" _
      & ")"
                        Dim readerCommand13a As SqlCommand = New SqlCommand(readerCommand17, readerConnection)
                        readerCommand13a.Parameters.AddWithValue("@compid", MyCompanyID)
                        readerCommand13a.Parameters.AddWithValue("@year", CurAcYear)
                        readerCommand13a.Parameters.AddWithValue("@itemid", ItemID)
                        readerCommand13a.Parameters.AddWithValue("@date", Format(readerConnection2("date"), "MM/dd/yyyy"))
                        Dim readerConnection13 As SqlDataReader
                        readerConnection13 = readerCommand13a.ExecuteReader()

                        If readerConnection13.HasRows Then
                            Do While readerConnection13.Read
                                .Rows.Add()
                                .Item("datecol", i).Value = Format(readerConnection13("DCRefDate"), CSDateFormat)
                                ' DCRefNo fills both bill number columns on job-work inward rows.
                                .Item("billnocol", i).Value = readerConnection13("DCRefNo")
                                .Item("partynamecol", i).Value = readerConnection13("CustomerName")
                                If readerConnection13("unittype") = "Multiple" Then
                                    If readerConnection13("qtyunit") = readerConnection13("mainunit") Then
                                        .Item("inqtycol", i).Value = FormatNumber(readerConnection13("qty"), readerConnection13("Decimal"))
                                    Else
                                        .Item("inqtycol", i).Value = FormatNumber(readerConnection13("qty"), 0)
                                    End If

                                Else
                                    .Item("inqtycol", i).Value = FormatNumber(readerConnection13("qty"), 0)
                                End If
                                .Item("inunitcol", i).Value = readerConnection13("qtyunit")
                                ' Job-work inward DC quantities are added to the balance.
                                .Item("balqtycol", i).Value = FormatNumber(ItemAdd(.Item("balqtycol", i - 1).Value, .Item("balunitcol", i - 1).Value, .Item("inqtycol", i).Value, readerConnection13("QtyUnit"), ItemID), readerConnection13("Decimal"))
                                If readerConnection13("unittype") = "Multiple" Then
                                    .Item("balunitcol", i).Value = readerConnection13("mainunit")
                                Else
                                    .Item("balunitcol", i).Value = readerConnection13("qtyunit")
                                End If

                                .Item("billtypecol", i).Value = "JobInDC"
                                .Item("billrefnocol", i).Value = readerConnection13("DCRefNo")
                                .Item("compidcol", i).Value = MyCompanyID
                                .Item("compnamecol", i).Value = MyCompanyName
                                .Item("vouchernamecol", i).Value = ""
                                i = i + 1
                            Loop

                        End If
                        readerConnection13.Close()
                        ' This covers kit usage, where the item is a component of a kit
                        ' (KitMaster.ItemID) that was produced on this date. The quantity consumed
                        ' is the component quantity per kit times the number of kits produced, and
                        ' it is taken off the balance.
                        Dim readerCommand18 As String = "SELECT KitProMain.Date, KitMaster.Qty," _
                      & " KitMaster.QtyUnit, KitProsub.ProQty, KitProsub.ProUnit, KitProSub.UnitType, KitProSub.MainUnit" _
                      & ", KitProSub.DecPlace, KitProSub.UnitNos, KitProSub.InnerUnit" _
                      & " FROM KitProsub INNER JOIN KitMaster ON KitProsub.itemid = KitMaster.KitID" _
                      & " INNER JOIN kitpromain ON kitprosub.proid=kitpromain.proid" _
                      & " WHERE kitpromain.date =@date and KitMaster.ItemID = @itemid" _
                      & " AND KitMaster.compid = @compid AND KitProsub.Year =@year"
                        ' In this query the company filter sits on KitMaster.compid and the year
                        ' filter on KitProSub.Year, matching the union's kit-usage branch.
                        Dim readerCommand14a As SqlCommand = New SqlCommand(readerCommand18, readerConnection)
                        readerCommand14a.Parameters.AddWithValue("@compid", MyCompanyID)
                        readerCommand14a.Parameters.AddWithValue("@year", CurAcYear)
                        readerCommand14a.Parameters.AddWithValue("@itemid", ItemID)
                        readerCommand14a.Parameters.AddWithValue("@date", Format(readerConnection2("date"), "MM/dd/yyyy"))
                        Dim readerConnection14 As SqlDataReader
                        readerConnection14 = readerCommand14a.ExecuteReader()

                        If readerConnection14.HasRows Then
                            Do While readerConnection14.Read
                                .Rows.Add()

                                ' Kit usage rows set no party or reference number, because the
                                ' selected columns give only the date, quantities and units.
                                .Item("datecol", i).Value = Format(readerConnection14("date"), CSDateFormat)

                                ' UnitType, MainUnit, InnerUnit, UnitNos and DecPlace come from
                                ' the KitProSub line of the produced kit, while Qty and QtyUnit
                                ' come from KitMaster. These tests therefore compare the kit
                                ' definition's component unit with the produced line's units.
                                If readerConnection14("unittype") = "Multiple" Then
                                    If readerConnection14("qtyunit") = readerConnection14("mainunit") Then
                                        ' For example, 3 per kit × 10 kits produced = 30 in the
                                        ' main unit.
                                        .Item("Outqtycol", i).Value = FormatNumber((readerConnection14("qty") * readerConnection14("proQty")), readerConnection14("Decplace"))
                                    ElseIf readerConnection14("qtyunit") = readerConnection14("innerunit") Then
                                        ' A component quantity held in the inner unit is divided
                                        ' by UnitNos, so 30 with UnitNos 12 gives 2.5. If QtyUnit
                                        ' matches neither the main nor the inner unit, the outward
                                        ' cell stays empty.
                                        .Item("Outqtycol", i).Value = FormatNumber(((readerConnection14("qty") * readerConnection14("proQty")) / readerConnection14("unitnos")), readerConnection14("Decplace"))
                                    End If
                                Else
                                    ' For a single-unit item the product is rounded to a whole
                                    ' number. For example, 2.4 per kit × 3 kits = 7.2 shows as 7.
                                    .Item("Outqtycol", i).Value = FormatNumber(readerConnection14("qty") * readerConnection14("proQty"), 0)
                                End If
                                ' outunitcol shows KitMaster.QtyUnit, the same unit that is passed
                                ' to ItemLess with the quantity.
                                .Item("Outunitcol", i).Value = readerConnection14("qtyunit")
                                ' When neither unit branch above matched, Outqtycol is still
                                ' empty, and ItemLess receives that empty cell as its quantity.
                                .Item("balqtycol", i).Value = FormatNumber(ItemLess(.Item("balqtycol", i - 1).Value, .Item("balunitcol", i - 1).Value, .Item("Outqtycol", i).Value, readerConnection14("QtyUnit"), ItemID), readerConnection14("Decplace"))
                                If readerConnection14("unittype") = "Multiple" Then
                                    .Item("balunitcol", i).Value = readerConnection14("mainunit")
                                Else
                                    .Item("balunitcol", i).Value = readerConnection14("qtyunit")
                                End If
                                .Item("billtypecol", i).Value = "Kit Production Usage"
                                .Item("compidcol", i).Value = MyCompanyID
                                .Item("compnamecol", i).Value = MyCompanyName
                                .Item("vouchernamecol", i).Value = ""
                                i = i + 1
                            Loop

                        End If
                        readerConnection14.Close()
                        ' This covers kit production, where the produced kit itself
                        ' (KitProSub.ItemID) is added to the balance as inward stock. Like daily
                        ' production, it reads ProQty and ProUnit.
                        Dim readerCommand19 As String = "SELECT KitProMain.Date, KitProSub.proQty," _
                       & " KitProSub.proUnit, KitProSub.MainUnit, KitProSub.InnerUnit, KitProSub.UnitNos" _
                       & ", KitProSub.UnitType, KitProSub.DecPlace FROM KitProMain INNER JOIN KitProSub ON " _
                       & "KitProMain.ProID=KitProSub.ProID" _
                       & " WHERE (KitProMain.Date =@date" _
                       & ") AND (KitProMain.CompID =@compid) AND (KitProSub.ItemID =" _
                       & "@itemid) AND (KitProMain.Year =@year)"
                        ' Kit production lines are matched on KitProSub.ItemID and filtered on
                        ' KitProMain's CompID and Year.
                        Dim readerCommand15a As SqlCommand = New SqlCommand(readerCommand19, readerConnection)
                        readerCommand15a.Parameters.AddWithValue("@compid", MyCompanyID)
                        readerCommand15a.Parameters.AddWithValue("@year", CurAcYear)
                        readerCommand15a.Parameters.AddWithValue("@itemid", ItemID)
                        readerCommand15a.Parameters.AddWithValue("@date", Format(readerConnection2("date"), "MM/dd/yyyy"))
                        Dim readerConnection15 As SqlDataReader
                        readerConnection15 = readerCommand15a.ExecuteReader()

                        If readerConnection15.HasRows Then
                            Do While readerConnection15.Read
                                .Rows.Add()
                                .Item("datecol", i).Value = Format(readerConnection15("Date"), CSDateFormat)
                                If readerConnection15("unittype") = "Multiple" Then
                                    If readerConnection15("prounit") = readerConnection15("mainunit") Then
                                        .Item("inqtycol", i).Value = FormatNumber(readerConnection15("proqty"), readerConnection15("DecPlace"))
                                    Else
                                        .Item("inqtycol", i).Value = FormatNumber(readerConnection15("proqty"), 0)
                                    End If

                                Else
                                    .Item("inqtycol", i).Value = FormatNumber(readerConnection15("proqty"), 0)
                                End If

                                .Item("inunitcol", i).Value = readerConnection15("prounit")
                                .Item("balqtycol", i).Value = FormatNumber(ItemAdd(.Item("balqtycol", i - 1).Value, .Item("balunitcol", i - 1).Value, .Item("inqtycol", i).Value, readerConnection15("proUnit"), ItemID), readerConnection15("DecPlace"))
                                If readerConnection15("unittype") = "Multiple" Then
                                    .Item("balunitcol", i).Value = readerConnection15("mainunit")
                                Else
                                    .Item("balunitcol", i).Value = readerConnection15("prounit")
                                End If
                                .Item("billtypecol", i).Value = "Kit Production"
                                .Item("compidcol", i).Value = MyCompanyID
                                .Item("compnamecol", i).Value = MyCompanyName
                                .Item("vouchernamecol", i).Value = ""
                                i = i + 1
                            Loop

                        End If
                        readerConnection15.Close()

                        ' Only job bills of type 'Direct Bill' add rows. No VAT rate is selected,
                        ' so CheckEdit1 has no effect on the price shown.
                        Dim readerCommand20 As String = "SELECT JobBillMain.JobBillRefNo, JobBillMain.JobBillRefDate, JobBillMain.CustomerName" _
                       & ", JobBillDetail.Qty, JobBillDetail.QtyUnit, JobBillDetail.MainUnit," _
                       & " JobBillDetail.InnerUnit, JobBillDetail.UnitNos, JobBillDetail.UnitType," _
                       & " JobBillDetail.DecPlace, JobBillDetail.Price FROM JobBillMain INNER JOIN JobBillDetail ON JobBillMain.JobBillID =" _
                       & " JobBillDetail.JobBillID WHERE (JobBillMain.BillType = 'Direct Bill') AND" _
                       & " (JobBillMain.CompID =@compid) AND (JobBillDetail.ItemID =" _
                       & "@itemid) AND (JobBillMain.Year =@year" _
                       & ") AND (JobBillMain.JobBillRefDate =" _
                       & "@date)"
                        Dim readerCommand16a As SqlCommand = New SqlCommand(readerCommand20, readerConnection)
                        readerCommand16a.Parameters.AddWithValue("@compid", MyCompanyID)
                        readerCommand16a.Parameters.AddWithValue("@year", CurAcYear)
                        readerCommand16a.Parameters.AddWithValue("@itemid", ItemID)
                        readerCommand16a.Parameters.AddWithValue("@date", Format(readerConnection2("date"), "MM/dd/yyyy"))
                        Dim readerConnection16 As SqlDataReader
                        readerConnection16 = readerCommand16a.ExecuteReader()

                        If readerConnection16.HasRows Then
                            Do While readerConnection16.Read
                                .Rows.Add()
                                .Item("datecol", i).Value = Format(readerConnection16("JobBillRefDate"), CSDateFormat)
                                ' Job bills put JobBillRefNo in both bill number columns, unlike
                                ' sub bills, which split the number and the reference.
                                .Item("billnocol", i).Value = readerConnection16("JobBillrefNo")
                                .Item("partynamecol", i).Value = readerConnection16("CustomerName")
                                If readerConnection16("unittype") = "Multiple" Then
                                    If readerConnection16("qtyunit") = readerConnection16("mainunit") Then
                                        .Item("outqtycol", i).Value = FormatNumber(readerConnection16("qty"), readerConnection16("DecPlace"))
                                    Else
                                        .Item("outqtycol", i).Value = FormatNumber(readerConnection16("qty"), 0)
                                    End If
                                Else
                                    .Item("outqtycol", i).Value = FormatNumber(readerConnection16("qty"), 0)
                                End If
                                .Item("outunitcol", i).Value = readerConnection16("qtyunit")
                                ' Job bill quantities are outward stock, taken off the balance
                                ' through ItemLess.
                                .Item("balqtycol", i).Value = FormatNumber(ItemLess(.Item("balqtycol", i - 1).Value, .Item("balunitcol", i - 1).Value, .Item("outqtycol", i).Value, readerConnection16("QtyUnit"), ItemID), readerConnection16("DecPlace"))
                                If readerConnection16("unittype") = "Multiple" Then
                                    .Item("balunitcol", i).Value = readerConnection16("mainunit")
                                Else
                                    .Item("balunitcol", i).Value = readerConnection16("qtyunit")
                                End If
                                .Item("billtypecol", i).Value = "Job Bill"
                                .Item("billrefnocol", i).Value = readerConnection16("JobBillRefNo")
                                .Item("compidcol", i).Value = MyCompanyID
                                .Item("compnamecol", i).Value = MyCompanyName
                                .Item("pricecol", i).Value = readerConnection16("price")
                                .Item("vouchernamecol", i).Value = ""
                                i = i + 1
                            Loop

                        End If
                        readerConnection16.Close()
                        ' Job cards are read from JobCardMain alone and matched on OrderDate.
                        ' Their quantity is added to the balance as inward stock.
                        Dim readerCommand21 As String = "SELECT OrderDate, JobCardNo, CustomerName, Qty, QtyUnit, MainUnit, InnerUnit, UnitNos, UnitType, Decimal" _
                        & " FROM JobCardMain" _
                        & " WHERE (OrderDate =@date" _
                        & ") AND (CompID =@compid) AND (ItemID =@itemid" _
                        & ") AND (Year =@year)"
                        Dim readerCommand17a As SqlCommand = New SqlCommand(readerCommand21, readerConnection)
                        readerCommand17a.Parameters.AddWithValue("@compid", MyCompanyID)
                        readerCommand17a.Parameters.AddWithValue("@year", CurAcYear)
                        readerCommand17a.Parameters.AddWithValue("@itemid", ItemID)
                        readerCommand17a.Parameters.AddWithValue("@date", Format(readerConnection2("date"), "MM/dd/yyyy"))
                        Dim readerConnection17 As SqlDataReader
                        readerConnection17 = readerCommand17a.ExecuteReader()

                        If readerConnection17.HasRows Then
                            Do While readerConnection17.Read
                                .Rows.Add()
                                .Item("datecol", i).Value = Format(readerConnection17("OrderDate"), CSDateFormat)
                                ' JobCardNo fills billnocol, and billrefnocol stays empty on job
                                ' card rows.
                                .Item("billnocol", i).Value = readerConnection17("JobCardNo")
                                .Item("partynamecol", i).Value = readerConnection17("CustomerName")
                                If readerConnection17("unittype") = "Multiple" Then
                                    If readerConnection17("Qtyunit") = readerConnection17("mainunit") Then
                                        .Item("inqtycol", i).Value = FormatNumber(readerConnection17("qty"), readerConnection17("Decimal"))
                                    Else
                                        .Item("inqtycol", i).Value = FormatNumber(readerConnection17("qty"), 0)
                                    End If
                                Else
                                    .Item("inqtycol", i).Value = FormatNumber(readerConnection17("qty"), 0)
                                End If
                                .Item("inunitcol", i).Value = readerConnection17("Qtyunit")
                                ' The job card quantity is added through ItemAdd, and the result
                                ' is rounded to JobCardMain's Decimal column.
                                .Item("balqtycol", i).Value = FormatNumber(ItemAdd(.Item("balqtycol", i - 1).Value, .Item("balunitcol", i - 1).Value, .Item("inqtycol", i).Value, readerConnection17("QtyUnit"), ItemID), readerConnection17("Decimal"))
                                If readerConnection17("unittype") = "Multiple" Then
                                    .Item("balunitcol", i).Value = readerConnection17("mainunit")
                                Else
                                    .Item("balunitcol", i).Value = readerConnection17("Qtyunit")
                                End If
                                ' JobCard Inward rows carry a party from the job card but no
                                ' reference number.
                                .Item("billtypecol", i).Value = "JobCard Inward"
                                .Item("compidcol", i).Value = MyCompanyID
                                .Item("compnamecol", i).Value = MyCompanyName
                                .Item("vouchernamecol", i).Value = ""
                                i = i + 1
                            Loop

                        End If
                        readerConnection17.Close()
                        ' These are job-work outward DC lines, filtered on JobOutDcSub's CompID
                        ' and Year and matched on the header's DCRefDate. No price is selected.
                        Dim readerCommand22 As String = "SELECT JobOutDcMain.DCRefNo," _
          & " JobOutDcMain.DCRefDate, JobOutDcMain.CustomerNAme, JobOutDcSub.Qty, JobOutDcSub.QtyUnit," _
          & " JobOutDcSub.MainUnit, JobOutDcSub.InnerUnit, JobOutDcSub.UnitType, JobOutDcSub.UnitNos, JobOutDcSub.Decimal" _
          & " FROM JobOutDcSub INNER JOIN JobOutDcMain ON JobOutDcSub.JobDCID = JobOutDcMain.JobDCID WHERE (JobOutDcSub.ItemID =" _
          & "@itemid) AND (JobOutDcSub.Year =@year" _
          & ") AND (JobOutDcSub.CompID =@compid) AND (JobOutDcMain.DCRefDate =" _
          & "@date)"
                        Dim readerCommand18a As SqlCommand = New SqlCommand(readerCommand22, readerConnection)
                        readerCommand18a.Parameters.AddWithValue("@compid", MyCompanyID)
                        readerCommand18a.Parameters.AddWithValue("@year", CurAcYear)
                        readerCommand18a.Parameters.AddWithValue("@itemid", ItemID)
                        readerCommand18a.Parameters.AddWithValue("@date", Format(readerConnection2("date"), "MM/dd/yyyy"))
                        Dim readerConnection18 As SqlDataReader
                        readerConnection18 = readerCommand18a.ExecuteReader()

                        If readerConnection18.HasRows Then
                            Do While readerConnection18.Read
                                .Rows.Add()
                                .Item("datecol", i).Value = Format(readerConnection18("DCRefDate"), CSDateFormat)
                                .Item("billnocol", i).Value = readerConnection18("DCRefNo")
                                .Item("partynamecol", i).Value = readerConnection18("CustomerNAme")
                                If readerConnection18("unittype") = "Multiple" Then
                                    If readerConnection18("qtyunit") = readerConnection18("mainunit") Then
                                        .Item("outqtycol", i).Value = FormatNumber(readerConnection18("qty"), readerConnection18("Decimal"))
                                    Else
                                        .Item("outqtycol", i).Value = FormatNumber(readerConnection18("qty"), 0)
                                    End If

                                Else

                                    .Item("outqtycol", i).Value = FormatNumber(readerConnection18("qty"), 0)

                                End If
                                .Item("outunitcol", i).Value = readerConnection18("qtyunit")
                                ' Job-work outward DC quantities are taken off the balance.
                                .Item("balqtycol", i).Value = FormatNumber(ItemLess(.Item("balqtycol", i - 1).Value, .Item("balunitcol", i - 1).Value, .Item("outqtycol", i).Value, readerConnection18("QtyUnit"), ItemID), readerConnection18("Decimal"))
                                If readerConnection18("unittype") = "Multiple" Then
                                    .Item("balunitcol", i).Value = readerConnection18("mainunit")
                                Else
                                    .Item("balunitcol", i).Value = readerConnection18("qtyunit")
                                End If

                                .Item("billtypecol", i).Value = "JobOutDC"
                                .Item("billrefnocol", i).Value = readerConnection18("DCRefNo")
                                .Item("compidcol", i).Value = MyCompanyID
                                .Item("compnamecol", i).Value = MyCompanyName
                                .Item("vouchernamecol", i).Value = ""
                                i = i + 1
                            Loop

                        End If
                        readerConnection18.Close()
                        ' Rental bill lines skip 'DC Bill' headers, as the purchase and sales bill
                        ' queries do. RentalVName feeds vouchernamecol, and Price with VatPer
                        ' feeds pricecol.
                        Dim readerCommand23 As String = "SELECT RentalMain.RentalVName, RentalMain.RentalBillRefNo," _
                       & " RentalMain.RentalDate, RentalMain.CustomerName, RentalDetail.Qty, RentalDetail.QtyUnit," _
                       & " RentalDetail.MainUnit, RentalDetail.InnerUnit, RentalDetail.UnitNos, RentalDetail.UnitType," _
                       & " RentalDetail.DecPlace, RentalDetail.Price, RentalDetail.VatPer FROM RentalMain INNER JOIN RentalDetail ON RentalMain.RentalBillID =" _
                       & " RentalDetail.RentalBillID WHERE (RentalMain.BillType <> 'DC Bill') AND " _
                       & "(RentalMain.CompID =@compid) AND (RentalDetail.ItemID =@itemid) AND (RentalMain.Year =@year" _
                      & ") AND (RentalMain.RentalDate = " _
                       & "@date)"
                        Dim readerCommand19a As SqlCommand = New SqlCommand(readerCommand23, readerConnection)
                        readerCommand19a.Parameters.AddWithValue("@compid", MyCompanyID)
                        readerCommand19a.Parameters.AddWithValue("@year", CurAcYear)
                        readerCommand19a.Parameters.AddWithValue("@itemid", ItemID)
                        readerCommand19a.Parameters.AddWithValue("@date", Format(readerConnection2("date"), "MM/dd/yyyy"))
                        Dim readerConnection19 As SqlDataReader
                        readerConnection19 = readerCommand19a.ExecuteReader()

                        If readerConnection19.HasRows Then
                            Do While readerConnection19.Read
                                .Rows.Add()
                                .Item("datecol", i).Value = Format(readerConnection19("RentalDate"), CSDateFormat)
                                ' RentalBillRefNo fills both bill number columns on rental rows.
                                .Item("billnocol", i).Value = readerConnection19("RentalBillRefNo")
                                .Item("partynamecol", i).Value = readerConnection19("CustomerName")
                                If readerConnection19("unittype") = "Multiple" Then
                                    If readerConnection19("qtyunit") = readerConnection19("mainunit") Then
                                        .Item("outqtycol", i).Value = FormatNumber(readerConnection19("qty"), readerConnection19("DecPlace"))
                                    Else
                                        .Item("outqtycol", i).Value = FormatNumber(readerConnection19("qty"), 0)
                                    End If
                                Else
                                    .Item("outqtycol", i).Value = FormatNumber(readerConnection19("qty"), 0)
                                End If
                                .Item("outunitcol", i).Value = readerConnection19("qtyunit")
                                ' Rental bill quantities are taken off the balance. The price
                                ' follows the same VAT rule as purchase and sales bills.
                                .Item("balqtycol", i).Value = FormatNumber(ItemLess(.Item("balqtycol", i - 1).Value, .Item("balunitcol", i - 1).Value, .Item("outqtycol", i).Value, readerConnection19("QtyUnit"), ItemID), readerConnection19("DecPlace"))
                                If readerConnection19("unittype") = "Multiple" Then
                                    .Item("balunitcol", i).Value = readerConnection19("mainunit")
                                Else
                                    .Item("balunitcol", i).Value = readerConnection19("qtyunit")
                                End If
                                ' The billtypecol text on each row names its document type, and it
                                ' is the only column that tells rows without a party apart.
                                .Item("billtypecol", i).Value = "Rental Bill"
                                .Item("billrefnocol", i).Value = readerConnection19("RentalBillRefNo")
                                .Item("compidcol", i).Value = MyCompanyID
                                .Item("compnamecol", i).Value = MyCompanyName
                                If CheckEdit1.Checked = False Then
                                    .Item("pricecol", i).Value = readerConnection19("price")
                                Else
                                    ' For example, a rental price of 40 with VatPer 5 becomes 0.4
                                    ' × 105 = 42.00.
                                    .Item("pricecol", i).Value = FormatNumber((readerConnection19("price") / 100) * (100 + readerConnection19("vatper")), 2)
                                End If
                                .Item("vouchernamecol", i).Value = readerConnection19("RentalVName")
                                i = i + 1
                            Loop
                        End If
                        ' Once the rental reader closes, the outer Read moves to the next distinct
                        ' date. That date's rows are appended below this one, in the same block
                        ' order.
                        readerConnection19.Close()

                    Loop

                    ''Add Stock Value
                    .Rows.Add()
                    ' This row is added only when the union returned at least one date. It carries
                    ' no quantity, only the value in pricecol.
                    .Item("partynamecol", i).Value = "STOCK VALUE..."
                    ' The stock value is the last row's balance times GetPurchasePrice(ItemID),
                    ' rounded to 2 places. For example, a balance of "1,250.50" at a price of 4
                    ' gives 5,002.00. CDec parses the formatted balance text, so that cell must
                    ' hold a number CDec can read in the current culture.
                    .Item("pricecol", i).Value = FormatNumber(CDec(.Item("balqtycol", i - 1).Value) * GetPurchasePrice(ItemID), 2)
                    ' After the stock-value row, i equals the grid's row count and is not read
                    ' again. With no dates in range the grid holds one row. Otherwise it holds the
                    ' opening row, the movement rows and this final row.
                    i = i + 1
                    ''end stock value

                End If


            End Using


        End With

    End Sub


End Class
