' Lists the current company's cash bills for the chosen year and date range in a grid that ends in
' a yellow totals row. It lets the user open one bill back into the entry form and prints the list
' as a paged text report. LoadGroupData fills DataGridView3 from SalesBillMain. Pressing Enter or
' Tab on a row passes that row's hidden bill ID to GroupDataLoad, which fills the form's fields
' and grids from the bill header, the party master, the item lines and the add/less lines.
' PrintLedgerBook walks DataGridView3 in pages, wrapping each block of rows with DayBookHeader and
' DayBookFooter. It shows the text first and prints only when asked again while that text is
' visible.
Imports System.Data
Imports System.Data.SqlClient
Imports System.Configuration
Imports easyaccount.CompSetModule
Imports easyaccount.GeneralSetting
Imports easyaccount.CurBalance
Partial Public Class CashBill
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds the list from scratch; i is the index of the row just added, and the totals are
    ''' summed from the raw reader values rather than from the formatted grid text.
    ''' </summary>
    Private Sub LoadGroupData()
        DataGridView3.Rows.Clear()
        Dim mySqlStr As String
        Dim i As Integer
        Dim TotalSubTotal, TotalNetAmount As Decimal
        TotalSubTotal = 0
        TotalNetAmount = 0
        i = 0
        ' The connection string comes from the MyConnectionString app setting, as in
        ' GroupDataLoad.
        mySqlStr = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Using myConn As New SqlConnection(mySqlStr)
            myConn.Open()
            Dim mySql As String = ""
            ' Both queries keep only rows marked 'Cash Bill' for the current company, year and
            ' IsOtherBill flag. The date range is inclusive at both ends, and rows come newest
            ' first.
            If SeparateCashBillNo = False Then
                mySql = "SELECT SalesDate, SalesBillRefNo, CustomerName, SubTotal, BillAmount" _
            & ", SalesBillID FROM SalesBillMain WHERE isotherbill=@IsOtherBill" _
            & " and salesdate>=@FromDate" _
            & " and salesdate<=@ToDate" _
            & " and CreditCash = 'Cash Bill'" _
            & " and year=@Year and compid=@CompID ORDER BY SalesDate DESC"
            Else
                mySql = "SELECT SalesDate, SalesBillRefNo, CustomerName, SubTotal, BillAmount" _
            & ", SalesBillID FROM SalesBillMain WHERE creditcash='Cash Bill' and isotherbill=@IsOtherBill" _
            & " and salesdate>=@FromDate" _
            & " and salesdate<=@ToDate" _
            & " and CreditCash = 'Cash Bill'" _
            & " and year=@Year and compid=@CompID ORDER BY SalesDate DESC"

            End If
            Dim cmd As New SqlCommand(mySql, myConn)
            ' CStr turns IsDummyBill into text before it is bound, so the column is compared
            ' against that text form.
            cmd.Parameters.AddWithValue("@IsOtherBill", CStr(IsDummyBill))
            ' Dates go as date values without the time of day, so both ends of the range
            ' compare against the start of the chosen days.
            cmd.Parameters.AddWithValue("@FromDate", DateEdit2.DateTime.Date)
            cmd.Parameters.AddWithValue("@ToDate", DateEdit3.DateTime.Date)
            cmd.Parameters.AddWithValue("@Year", CurAcYear)
            cmd.Parameters.AddWithValue("@CompID", MyCompanyID)
            ' CloseConnection ties the connection to the reader; the Using block still disposes
            ' the connection when the method ends.
            Dim dr As SqlDataReader = cmd.ExecuteReader(CommandBehavior.CloseConnection)
            With dr
                ' With no matching bills the loop is skipped, and the totals row below is added at
                ' index 0 with zero totals.
                If dr.HasRows Then
                    Do While dr.Read
                        With DataGridView3
                            .Rows.Add()
                            ' Cells hold formatted strings; PrintLedgerBook later reads these
                            ' strings back and converts the amounts with CDec.
                            .Item("datecol", i).Value = Format(dr("salesdate"), CSDateFormat)
                            .Item("BillNoCol", i).Value = dr("salesbillrefno")
                            .Item("BillNameCol", i).Value = dr("customername")
                            .Item("subtotalcol", i).Value = Format(dr("subtotal"), CSGenDecNos)
                            ' For example, two bills with subtotals 100.50 and 200.25 leave
                            ' TotalSubTotal at 300.75 for the totals row.
                            TotalSubTotal = TotalSubTotal + CDec(dr("subtotal"))
                            .Item("billamountcol", i).Value = Format(dr("billamount"), CSGenDecNos)
                            TotalNetAmount = TotalNetAmount + CDec(dr("billamount"))
                            .Item("billidcol", i).Value = dr("salesbillid")

                            i = i + 1
                        End With
                    Loop
                End If
                ' The totals row is always appended last. PrintLedgerBook relies on this by
                ' printing only the rows before it and summing the amounts itself.
                With DataGridView3
                    .Rows.Add()
                    .Item("BillNameCol", i).Value = "Total..."
                    .Item("subtotalcol", i).Style.BackColor = Color.Yellow
                    .Item("billamountcol", i).Style.BackColor = Color.Yellow
                    .Item("billnamecol", i).Style.Alignment = DataGridViewContentAlignment.MiddleRight
                    .Item("subtotalcol", i).Value = Format(TotalSubTotal, CSGenDecNos)
                    .Item("billamountcol", i).Value = Format(TotalNetAmount, CSGenDecNos)
                End With
                ' Focus goes to the grid so that Enter or Tab opens the selected bill straight
                ' away.
                DataGridView3.Focus()
            End With
        End Using

    End Sub
    ''' <summary>
    ''' Hides GroupControl7, which the KeyDown handler also hides after opening a bill, and
    ''' GroupControl4, which holds the print text.
    ''' </summary>
    Private Sub ToolStripButton8_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton8.Click
        GroupControl7.Visible = False
        GroupControl4.Visible = False

    End Sub
    ''' <summary>
    ''' Hiding GroupControl4 here keeps report text built from the earlier list off the screen after
    ''' the list is reloaded.
    ''' </summary>
    Private Sub ToolStripButton6_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click
        LoadGroupData()
        GroupControl4.Visible = False
    End Sub
    Private Sub ToolStripButton11_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton11.Click
        LoadGroupData()
    End Sub
    Private Sub DataGridView3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView3.KeyDown
        ' Handled is set so the grid's own Enter and Tab navigation does not run. The bill ID is
        ' then read from the current row's billidcol.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            e.Handled = True
            GroupDataLoad(CInt(DataGridView3.Item("billidcol", DataGridView3.CurrentRow.Index).Value))
            GroupControl7.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Loads one bill by its ID into the entry form. DataLoad is set and cleared only when the
    ''' header row is found; if no row is found, only the focus change at the end happens.
    ''' </summary>
    Private Sub GroupDataLoad(ByVal ExSalesBillID As Integer)
        Dim mySqlStr As String = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Using myConn As New SqlConnection(mySqlStr)
            myConn.Open()

            Dim mySql As String = "SELECT * FROM Salesbillmain WHERE Salesbillid=@SalesBillID"
            Dim cmd As New SqlCommand(mySql, myConn)
            cmd.Parameters.AddWithValue("@SalesBillID", ExSalesBillID)
            Dim dr As SqlDataReader
            dr = cmd.ExecuteReader()
            If dr.HasRows Then
                dr.Read()
                DataLoad = True
                With dr
                    ' The bill's existing transaction ID, reference numbers and bill ID are kept
                    ' in form fields, along with the journal number read further down.
                    TransID = .Item("transid")
                    ExTransRefNumber = .Item("transrefno")
                    ExRefNo = .Item("salesbillrefno")
                    SalesBillID = .Item("Salesbillid")
                    ' The box is disabled so its text cannot change, since the detail and sub
                    ' queries below read the bill number back from it.
                    TextEdit26.Text = .Item("Salesbillrefno")
                    TextEdit26.Enabled = False
                    DateEdit1.DateTime = .Item("Salesdate")
                    ' Shows the month's total sales for the bill date using
                    ' CurBalance.TotalSalesOfMonth.
                    LabelControl25.Text = Format(CurBalance.TotalSalesOfMonth(DateEdit1.DateTime), CSGenDecNos)
                    CustomerID = .Item("CustomerID")
                    CashLedgerID = .Item("cashledgerid")
                    CashLedgerName = .Item("cashledgername")
                    TextEdit2.Text = .Item("Customername")
                    Dim cmdParty As New SqlCommand("SELECT street, area, place, pincode, pricegroup, distype FROM partymast" _
                     & " WHERE partyid=@PartyID", myConn)
                    cmdParty.Parameters.AddWithValue("@PartyID", CustomerID)
                    Dim drParty As SqlDataReader = cmdParty.ExecuteReader(CommandBehavior.CloseConnection)
                    ' When the party exists in partymast, the address, discount type and price
                    ' group come from the master. Otherwise the address comes from the bill
                    ' header, and DisType and PriceGrp keep whatever values they already had.
                    If drParty.HasRows Then
                        drParty.Read()
                        TextEdit3.Text = drParty("street")
                        TextEdit4.Text = drParty("area")
                        TextEdit5.Text = drParty("place")
                        TextEdit6.Text = drParty("pincode")
                        DisType = drParty("distype")
                        PriceGrp = drParty("pricegroup")
                    Else
                        TextEdit3.Text = .Item("street")
                        TextEdit4.Text = .Item("area")
                        TextEdit5.Text = .Item("place")
                        TextEdit6.Text = .Item("pincode")
                    End If
                    ' The cash ledger balance is taken as of the bill date or as of CSToDate,
                    ' depending on ShowBalOnEntryDate. The label shows the amount followed by the
                    ' dictionary's string, and if there are several pairs the last one wins.
                    If ShowBalOnEntryDate = True Then
                        Dim ss As Dictionary(Of Decimal, String)
                        ss = CurBalance.CurLedBalance(CashLedgerID, DateEdit1.DateTime, CurAcYear)
                        For Each kvp As KeyValuePair(Of Decimal, String) In ss
                            LabelControl24.Text = Format(kvp.Key, CSGenDecNos) & " " & kvp.Value
                        Next
                    Else
                        Dim ss As Dictionary(Of Decimal, String)
                        ss = CurBalance.CurLedBalance(CashLedgerID, CSToDate, CurAcYear)
                        For Each kvp As KeyValuePair(Of Decimal, String) In ss
                            LabelControl24.Text = Format(kvp.Key, CSGenDecNos) & " " & kvp.Value
                        Next
                    End If
                    ComboBoxEdit8.Text = .Item("Salesledger")
                    SalesLedgerID = .Item("Salesledgerid")
                    ComboBoxEdit11.Text = .Item("SalesVName")
                    Label2.Text = GetLabelAlign(Label2, Label2.Left, Label2.Width, .Item("subtotal"))
                    Label1.Text = GetLabelAlign(Label1, Label1.Left, Label1.Width, .Item("billamount"))
                    TextEdit17.Text = Format(.Item("roff"), CSGenDecNos)
                    IsPaid = .Item("ispaymentrecd")
                    ComboBoxEdit19.Text = .Item("pricelistno")
                    IsDummyBill = .Item("isotherbill")
                    ComboBoxEdit12.Text = .Item("agent")
                    AgentLedgerID = .Item("agentid")
                    TextEdit15.Text = Format(.Item("agentper"), CSGenDecNos)
                    TextEdit16.Text = Format(.Item("agentamt"), CSGenDecNos)
                    ComboBoxEdit17.Text = .Item("agentcomledger")
                    AgentComLedgerID = .Item("agentcomledgerid")
                    ExJournalNumber = .Item("journalno")
                End With
                DataGridView1.Rows.Clear()
                ' Runs after the item grid is cleared and before any rows are added.
                LoadSalesGridColsType()
                Dim J As Integer = 0
                ' Item lines must match the bill ID, bill number, company and year, and are read
                ' in slno order.
                Dim mySql2 As String = "SELECT * FROM Salesbilldetail WHERE Salesbillid=@SalesBillID" _
                & " and Salesbillrefno=@SalesBillRefNo" _
                & " and CompID =@CompID" _
                & " and  year=@Year order by slno"
                Dim cmd2 As New SqlCommand(mySql2, myConn)
                cmd2.Parameters.AddWithValue("@SalesBillID", ExSalesBillID)
                cmd2.Parameters.AddWithValue("@SalesBillRefNo", TextEdit26.Text)
                cmd2.Parameters.AddWithValue("@CompID", MyCompanyID)
                cmd2.Parameters.AddWithValue("@Year", CurAcYear)
                Dim dr2 As SqlDataReader
                dr2 = cmd2.ExecuteReader
                If dr2.HasRows Then
                    Do While dr2.Read
                        With DataGridView1
                            .Rows.Add()
                            ' The serial number comes from the grid's row count just after the row
                            ' is added, not from the stored slno.
                            .Item("slnocol", J).Value = .RowCount
                            .Item("itemcodecol", J).Value = dr2("itemcode")
                            .Item("itemnamecol", J).Value = dr2("itemname")
                            ' Quantity and free use the item's decplace digits only when entered
                            ' in the main unit; for example, 2.5 with decplace 3 shows as 2.500.
                            ' Other units show no decimals.
                            If dr2("qtyunit") = dr2("mainunit") Then
                                .Item("qtycol", J).Value = FormatNumber(dr2("qty"), dr2("decplace"))
                            Else
                                .Item("qtycol", J).Value = FormatNumber(dr2("qty"), 0)
                            End If
                            .Item("qtyunitcol", J).Value = dr2("qtyunit")
                            If dr2("qtyunit") = dr2("mainunit") Then
                                .Item("freecol", J).Value = FormatNumber(dr2("free"), dr2("decplace")) ' Set unit for qty & free
                            Else
                                .Item("freecol", J).Value = FormatNumber(dr2("free"), 0)
                            End If
                            .Item("pricecol", J).Value = Format(dr2("price"), CSGenDecNos)
                            .Item("priceunitcol", J).Value = dr2("priceunit")
                            .Item("discol", J).Value = Format(dr2("dis"), CSGenDecNos)
                            .Item("schemediscol", J).Value = Format(dr2("sdis"), CSGenDecNos)
                            .Item("amountcol", J).Value = Format(dr2("amount"), CSGenDecNos)
                            .Item("itemidcol", J).Value = dr2("itemid")
                            .Item("mainunitcol", J).Value = dr2("mainunit")
                            .Item("innerunitcol", J).Value = dr2("innerunit")
                            .Item("unittypecol", J).Value = dr2("unittype")
                            .Item("decplacecol", J).Value = dr2("decplace")
                            .Item("unitnoscol", J).Value = dr2("unitnos")
                            .Item("Salespercol", J).Value = dr2("Salesper")
                            .Item("vatpercol", J).Value = dr2("vatper")
                            .Item("dutytypecol", J).Value = dr2("dutytype")
                            .Item("descriptioncol", J).Value = dr2("description")

                            .Item("purpricecol", J).Value = dr2("purprice")
                            .Item("godnamecol", J).Value = dr2("godname")
                            .Item("godidcol", J).Value = dr2("godid")
                            ' A second copy of the loaded item ID is kept apart from itemidcol.
                            .Item("olditemidcol", J).Value = dr2("itemid")

                            J = J + 1
                        End With
                    Loop
                    ' Clearing the current cell leaves no item row selected after loading.
                    DataGridView1.CurrentCell = Nothing
                End If
                J = 0 'Second Grid Load
                ' DataLoadDGV2 stays True while the add/less grid is filled, during which each new
                ' amount cell briefly becomes the current cell.
                DataLoadDGV2 = True
                DataGridView2.Rows.Clear()
                Dim mySql1 As String = "SELECT * FROM Salesbillsub WHERE Salesbillid=@SalesBillID" _
                & " and Salesbillrefno=@SalesBillRefNo" _
                & " and CompID =@CompID" _
                & " and  year=@Year order by slno"
                Dim cmd1 As New SqlCommand(mySql1, myConn)
                cmd1.Parameters.AddWithValue("@SalesBillID", ExSalesBillID)
                cmd1.Parameters.AddWithValue("@SalesBillRefNo", TextEdit26.Text)
                cmd1.Parameters.AddWithValue("@CompID", MyCompanyID)
                cmd1.Parameters.AddWithValue("@Year", CurAcYear)
                Dim dr1 As SqlDataReader
                dr1 = cmd1.ExecuteReader
                If dr1.HasRows Then
                    Do While dr1.Read
                        With DataGridView2
                            .Rows.Add()
                            .Item("addlesscol", J).Value = dr1("addless")
                            .Item("detailscol", J).Value = dr1("ledgername")
                            ' The amount cell gets the GridMask(2) format before its value is set.
                            .Item("amountcol1", J).Style.Format = GridMask(2)
                            .Item("amountcol1", J).Value = Format(dr1("amount"), CSGenDecNos)
                            .Item("ledgeridcol1", J).Value = dr1("ledgerid")
                            .Item("taxtypecol", J).Value = dr1("taxtype")
                            .Item("taxpercol", J).Value = dr1("taxper")
                            DataGridView2.CurrentCell = .Item("amountcol1", J)
                            J = J + 1
                        End With
                    Loop
                    DataGridView2.CurrentCell = Nothing
                End If
                DataLoadDGV2 = False
                ' Label2 goes through GetLabelAlign a second time, now with a fixed left of 852
                ' and width of 36 and its current text.
                Label2.Text = GetLabelAlign(Label2, 852, 36, Label2.Text)
                ' Once a bill is loaded, Timer1 is stopped and the status label is hidden before
                ' DataLoad is cleared.
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
                DataLoad = False
            End If
        End Using
        ' Focus moves to the bill date whether or not the bill was found.
        DateEdit1.Focus()
    End Sub
    Private Sub ToolStripButton7_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        PrintLedgerBook()
    End Sub
    ''' <summary>
    ''' Builds the report from DataGridView3 at 47 rows per page, leaving out the final totals row.
    ''' </summary>
    Private Sub PrintLedgerBook()
        Dim i, PgLimit As Integer
        Dim DetailsStr As String
        Dim TotSubTotal As Decimal = 0.0
        Dim TotBillAmount As Decimal = 0.0
        Dim PgTotal As Integer = 0
        DetailsStr = ""
        PgLimit = 47
        ' Page count is the bill row count divided by 47, rounded up. For example, RowCount 101
        ' means 100 bills; 100 mod 47 is 6, so PgTotal is 2 + 1 = 3, and the pages hold rows 0–46,
        ' 47–93 and 94–99. With no bills, PgTotal is 0 and the text is empty.
        If (DataGridView3.RowCount - 1) Mod PgLimit = 0 Then PgTotal = (DataGridView3.RowCount - 1) \ PgLimit Else PgTotal = (DataGridView3.RowCount - 1) \ PgLimit + 1
        i = 0
        For j = 1 To PgTotal
            DetailsStr = DetailsStr & DayBookHeader(j)
            With DataGridView3
                For ic = 0 To PgLimit - 1
                    ' Columns are read by position (date, bill no, name, subtotal, bill amount)
                    ' and padded to widths 11, 10, 29, 15 and 15, which add up to the 80-character
                    ' line of the header.
                    If Trim(.Item(0, i).Value) <> "" Then DetailsStr = DetailsStr & FT(1, Trim(.Item(0, i).Value), 11) Else DetailsStr = DetailsStr & FT(11)
                    If Trim(.Item(1, i).Value) <> "" Then DetailsStr = DetailsStr & FT(2, Trim(.Item(1, i).Value), 10) Else DetailsStr = DetailsStr & FT(10)
                    If Trim(.Item(2, i).Value) <> "" Then DetailsStr = DetailsStr & FT(1, Trim(.Item(2, i).Value), 29) Else DetailsStr = DetailsStr & FT(29)
                    ' The totals are never reset between pages, so each page footer gets the
                    ' running total up to that page. The last page's footer is called with True.
                    If Trim(.Item(3, i).Value) <> "" Then DetailsStr = DetailsStr & FT(3, Format(.Item(3, i).Value, CSGenDecNos), 15) : TotSubTotal = TotSubTotal + CDec(.Item(3, i).Value) Else DetailsStr = DetailsStr & FT(15)
                    If Trim(.Item(4, i).Value) <> "" Then DetailsStr = DetailsStr & FT(3, Format(.Item(4, i).Value, CSGenDecNos), 15) : TotBillAmount = TotBillAmount + CDec(.Item(4, i).Value) Else DetailsStr = DetailsStr & FT(15)
                    DetailsStr = DetailsStr & vbCrLf
                    ' Stopping at index RowCount - 2, the last bill row, ends the last page early
                    ' and keeps the totals row out of the report.
                    If i = (.RowCount - 2) Then Exit For
                    i = i + 1
                Next
            End With
            If j = PgTotal Then DetailsStr = DetailsStr & DayBookFooter(True, TotSubTotal, TotBillAmount) Else DetailsStr = DetailsStr & DayBookFooter(False, TotSubTotal, TotBillAmount)
        Next j
        TextBox1.Text = DetailsStr
        ' The first request only shows the text panel and returns; writing and printing happen
        ' only when the panel is already visible.
        If GroupControl4.Visible = False Then GroupControl4.Visible = True : Exit Sub

        'save the text in file
        Dim objWriter As New System.IO.StreamWriter(System.IO.Path.Combine(System.IO.Path.GetTempPath(), "LBText.txt"))
        objWriter.WriteLine(TextBox1.Text)
        objWriter.Close()

        'print the text from file
        Dim oProcess As New System.Diagnostics.Process()
        oProcess.StartInfo.FileName = "cmd.exe"
        oProcess.StartInfo.Arguments = "/c print """ & System.IO.Path.Combine(System.IO.Path.GetTempPath(), "LBText.txt") & """"
        oProcess.StartInfo.UseShellExecute = False
        oProcess.StartInfo.ErrorDialog = False
        oProcess.StartInfo.WindowStyle = ProcessWindowStyle.Hidden
        oProcess.Start()
    End Sub
    ''' <summary>
    ''' Header lines are built to an 80-column width, matching the row layout in PrintLedgerBook.
    ''' </summary>
    Private Function DayBookHeader(ByVal PgNumber As Integer) As String
        ' This function creates the header of
        ' the printed cash bill list
        Dim PgNumberStr, DateStr As String
        Dim FirstLineStr As String = ""
        ' Set the first  line of the header
        Dim CompNameStr As String = Chr(14) & UCase(MyCompanyName) & Chr(18)
        FirstLineStr = FirstLineStr & vbCrLf
        FirstLineStr = FirstLineStr & FT(2, CompNameStr, 80) & vbCrLf
        FirstLineStr = FirstLineStr & FT(2, GetCompanyAddress, 80) & vbCrLf
        FirstLineStr = FirstLineStr & vbCrLf
        'Second Line
        DateStr = "Cash Bill Details From " & Format(DateEdit2.DateTime, CSDateFormat) & " To " & Format(DateEdit3.DateTime, CSDateFormat) & "..."
        PgNumberStr = "Page No : " & PgNumber
        ' Padding makes the page number end at column 80. For example, with 10-character dates the
        ' date text is 50 characters and "Page No : 1" is 11, giving 19 spaces.
        FirstLineStr = FirstLineStr & Chr(27) & "E" & DateStr & _
                       Replicate(" ", 80 - (DateStr.Length + PgNumberStr.Length)) & PgNumberStr & Chr(27) & "F" & vbCrLf
        'To add the third line
        FirstLineStr = FirstLineStr & Replicate("-", 80) & vbCrLf
        ' Captions are spaced by fixed runs of blanks so that they sit above the padded columns of
        ' each row.
        FirstLineStr = FirstLineStr & _
        Replicate(" ", 4) & "DATE" & _
        Replicate(" ", 4) & "BILL NO" & Replicate(" ", 12) & _
        "DETAILS" & Replicate(" ", 16) & "SUB TOTAL" & Replicate(" ", 5) & "BILL AMOUNT" & vbCrLf
        'To add the fourth line
        FirstLineStr = FirstLineStr & Replicate("-", 80) & vbCrLf
        DayBookHeader = FirstLineStr
    End Function
End Class
