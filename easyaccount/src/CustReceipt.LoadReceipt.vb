' Loads one saved customer receipt into this form. The receipt header fills the edit controls.
' DataGridView1 is then filled with the customer's opening-balance rows, the bills this receipt
' settled and the bills still open, and DataGridView2 with the receipt's "Less" voucher lines. A
' single connection serves every query. Form fields set from the header (ReceiptID, CustomerID,
' LedgerID, TransRefNumber) act as parameters for the later queries. The balances of all bill rows
' are summed into SubTotal, which ends up in Label2.
Imports System.Data.SqlClient

Partial Public Class CustReceipt
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' CallFrom chooses the column that ReceiptRefNum is matched against: 0 matches receiptrefno, 1
    ''' matches receiptid and 2 matches entryrefno. Only these three values choose a query. The
    ''' function declares no return type and returns Nothing.
    ''' </summary>
    Private Function LoadExData(ByVal ReceiptRefNum As Integer, ByVal CallFrom As Byte)
        ' Running total of the balamtcol value of every row added to DataGridView1, across all
        ' four fill blocks. For example, rows with balances 500 and 250 leave 750 here, which is
        ' finally written to Label2.
        Dim SubTotal As Decimal = 0.0

        ' The connection string comes from the MyConnectionString key in the application settings.
        Dim ConString As String = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Using Con As New SqlConnection(ConString)
            Con.Open()
            Dim U, UU, U2 As SqlCommand
            Dim cmd As SqlCommand
            Dim Str As String = ""
            Dim RS As SqlDataReader
            Dim Q As String
            Dim J As Integer

            ' All three lookups also filter on company and current accounting year, so a receipt
            ' number only matches within the active company and year.
            If CallFrom = 0 Then
                Str = "SELECT * FROM custreceipt WHERE receiptrefno=@refno and compid=@compid and year=@year"
            ElseIf CallFrom = 1 Then
                Str = "SELECT * FROM custreceipt WHERE receiptid=@refno and compid=@compid and year=@year"
            ElseIf CallFrom = 2 Then
                Str = "SELECT * FROM custreceipt WHERE entryrefno=@refno and compid=@compid and year=@year"
            End If

            cmd = New SqlCommand(Str, Con)
            cmd.Parameters.AddWithValue("@refno", ReceiptRefNum)
            ' Val turns MyCompanyID into a number for this parameter. The later commands pass
            ' MyCompanyID as it is.
            cmd.Parameters.AddWithValue("@compid", Val(MyCompanyID))
            cmd.Parameters.AddWithValue("@year", CurAcYear)

            Using RS3 As SqlDataReader = cmd.ExecuteReader()
                ' Everything below runs only when a receipt matched: the header, both grids and
                ' the subtotal. With no match, the only visible change is the narration grid being
                ' hidden at the end.
                If RS3.HasRows Then
                    ' Only the first matching row is read, even if the filter matches more than
                    ' one.
                    RS3.Read()
                    With RS3
                        ' ReceiptID, CustomerID, LedgerID, BankCashLedgerID and TransRefNumber are
                        ' form-level fields. Later queries in this method take their parameters
                        ' from them, so they must be assigned before those queries run.
                        ReceiptID = !receiptid
                        ' Label1 holds receiptrefno. Its text is later passed as @receiptrefno to
                        ' the settled-bills query.
                        Label1.Text = !receiptrefno

                        DateEdit1.DateTime = Format(!date, CSDateFormat)

                        TextEdit2.Text = !customername
                        TextEdit3.Text = !street
                        TextEdit4.Text = !area
                        TextEdit5.Text = !place
                        TextEdit6.Text = !pincode
                        CustomerID = !customerid
                        LedgerID = !custledgerid

                        Dim CurBalDict As Dictionary(Of Decimal, String)
                        ' CurLedBalance is asked for the customer ledger's balance up to CSToDate
                        ' in the current year. It returns a dictionary whose key is an amount and
                        ' whose value is a string.
                        CurBalDict = CurBalance.CurLedBalance(LedgerID, CSToDate, CurAcYear)
                        Dim CurKey As KeyValuePair(Of Decimal, String)
                        ' Each pair overwrites Label3, so only the last pair in the dictionary is
                        ' shown. The text is the amount formatted with CSGenDecNos, a space, then
                        ' the string value.
                        For Each CurKey In CurBalDict
                            Label3.Text = Format(CurKey.Key, CSGenDecNos) & " " & CurKey.Value
                        Next

                        ComboBoxEdit8.Text = !bankcashledgername
                        BankCashLedgerID = !bankcashledgerid

                        TextEdit1.Text = !chqddno

                        DateEdit2.DateTime = Format(!chqdddate, CSDateFormat)

                        TextEdit7.Text = Format(!amount, CSGenDecNos)
                        Label4.Text = "0.00"
                        ' Label4 is reset to a fixed left position before GetLabelAlign builds its
                        ' text from receiptamt. GetLabelAlign is given the label together with
                        ' that left edge and width.
                        Label4.Left = 679
                        Label4.Text = GetLabelAlign(Label4, Label4.Left, Label4.Width, !receiptamt)
                        ComboBoxEdit2.Text = !paytype
                        ' TransRefNumber links to the voucher entries and is the key used later to
                        ' fetch the deduction lines for DataGridView2.
                        TransRefNumber = !entryrefno
                        TextEdit8.Text = !narration
                        ComboBoxEdit5.Text = !partybank
                        CheckEdit2.Checked = !holdchq

                    End With

                    ' Focus is put on the receipt date once the header is loaded.
                    DateEdit1.Focus()

                    ' The customer name box is disabled while a saved receipt is shown, so the
                    ' loaded bills stay tied to the loaded customer.
                    TextEdit2.Enabled = False

                    ' DataLoad stays True while both grids are filled. It is set back to False
                    ' just before the subtotal label is written.
                    DataLoad = True

                    J = 0

                    ' The grid is cleared so that row indexes start at 0 and match the counter J,
                    ' which every fill block below uses as the row index.
                    DataGridView1.Rows.Clear()


                    ' First opening-balance block: ledger-year opening debit balances above zero
                    ' that are already marked paid and carry this receipt's id. Both opening
                    ' blocks run only when CSShowPreYearEntries is False.
                    If CSShowPreYearEntries = False Then
                        Q = "SELECT opbalance, drcr, ispaymentrecd FROM ledgermastyear WHERE receiptid=@receiptid and ispaymentrecd='True' and opbalance>0 and drcr='Dr' and ledgerid=@ledgerid and year=@year and compid=@compid"
                        Dim CmdOpBill As New SqlCommand(Q, Con)
                        CmdOpBill.Parameters.AddWithValue("@receiptid", ReceiptID)
                        CmdOpBill.Parameters.AddWithValue("@ledgerid", LedgerID)
                        CmdOpBill.Parameters.AddWithValue("@year", CurAcYear)
                        CmdOpBill.Parameters.AddWithValue("@compid", MyCompanyID)
                        Using Rs5 As SqlDataReader = CmdOpBill.ExecuteReader()
                            If RS3.HasRows Then
                                Do While Rs5.Read
                                    With DataGridView1
                                        .Rows.Add()
                                        .Item("salesbillrefnocol", J).Value = "0"
                                        .Item("accountyearcol", J).Value = "Op.Balance"
                                        .Item("billamountcol", J).Value = Format(Rs5!opbalance, CSGenDecNos)
                                        .Item("salesmannamecol", J).Value = ""
                                        .Item("ispaymentrecdcol", J).Value = Rs5!ispaymentrecd
                                        .Item("salesbillidcol", J).Value = 0
                                        .Item("salesmanidcol", J).Value = 0
                                        ' The current part is what this receipt applied to the
                                        ' opening balance. The part amount is everything received
                                        ' against the opening balance minus that current part.
                                        .Item("curamountcol", J).Value = GetReceivedCurrentOpeningPartAmt(ReceiptID)
                                        .Item("partamtcol", J).Value = Format(GetReceivedOpeningPartAmt() - CDec(.Item("curamountcol", J).Value), CSGenDecNos)
                                        ' Balance = bill − earlier parts − current part. For
                                        ' example, opening 1000 with 600 received in total, of
                                        ' which 200 came from this receipt, gives part 400,
                                        ' current 200 and balance 400.
                                        .Item("balamtcol", J).Value = Format(CDec(.Item("billamountcol", J).Value) - CDec(.Item("partamtcol", J).Value) - CDec(.Item("curamountcol", J).Value), CSGenDecNos)
                                        .Item("isdirectcol", J).Value = "False"
                                        .Item("vtypecol", J).Value = "Opening"
                                        ' Rows are added to SubTotal as they are created, so the
                                        ' label reflects every row in the grid.
                                        SubTotal = SubTotal + CDec(.Item("balamtcol", J).Value)
                                        J = J + 1
                                    End With
                                Loop
                            End If
                        End Using
                    End If

                    If CSShowPreYearEntries = False Then
                        ' Second opening-balance block: the same ledger's opening debit balances
                        ' not yet marked paid, with no receipt filter. Their rows follow the paid
                        ' ones and use the same amount arithmetic.
                        Q = "SELECT opbalance, drcr, ispaymentrecd FROM ledgermastyear WHERE ispaymentrecd='False' and opbalance>0 and drcr='Dr' and ledgerid=@ledgerid and year=@year and compid=@compid"
                        Dim CmdOpBill As New SqlCommand(Q, Con)
                        CmdOpBill.Parameters.AddWithValue("@ledgerid", LedgerID)
                        CmdOpBill.Parameters.AddWithValue("@year", CurAcYear)
                        CmdOpBill.Parameters.AddWithValue("@compid", MyCompanyID)
                        Using Rs5 As SqlDataReader = CmdOpBill.ExecuteReader()
                            If RS3.HasRows Then
                                Do While Rs5.Read
                                    With DataGridView1
                                        .Rows.Add()
                                        .Item("salesbillrefnocol", J).Value = "0"
                                        .Item("accountyearcol", J).Value = "Op.Balance"
                                        .Item("billamountcol", J).Value = Format(Rs5!opbalance, CSGenDecNos)
                                        .Item("salesmannamecol", J).Value = ""
                                        .Item("ispaymentrecdcol", J).Value = Rs5!ispaymentrecd
                                        .Item("salesbillidcol", J).Value = 0
                                        .Item("salesmanidcol", J).Value = 0
                                        .Item("curamountcol", J).Value = GetReceivedCurrentOpeningPartAmt(ReceiptID)
                                        .Item("partamtcol", J).Value = Format(GetReceivedOpeningPartAmt() - CDec(.Item("curamountcol", J).Value), CSGenDecNos)
                                        .Item("balamtcol", J).Value = Format(CDec(.Item("billamountcol", J).Value) - CDec(.Item("partamtcol", J).Value) - CDec(.Item("curamountcol", J).Value), CSGenDecNos)
                                        .Item("isdirectcol", J).Value = "False"
                                        .Item("vtypecol", J).Value = "Opening"
                                        SubTotal = SubTotal + CDec(.Item("balamtcol", J).Value)
                                        J = J + 1
                                    End With
                                Loop
                            End If
                        End Using
                    End If

                    ' Bills already settled by this receipt: credit service, rental and sales
                    ' bills, plus direct ledger debit entries in TransData selected by this
                    ' receipt, all merged and sorted by date. Service and rental rows also match
                    ' the customer. Sales rows match only the receipt, and TransData rows match
                    ' the ledger. UNION drops identical rows.
                    If CSShowPreYearEntries = False Then
                        ' Each bill reference is converted to text of up to 10 characters so that
                        ' the column lines up with the TransData refno in the same UNION.
                        Q = "SELECT CONVERT(varchar(10), servicebillrefno, 103) as salesbillrefno, year, date as salesdate, billamount, salesmanname, ispaymentrecd, servicebillid as salesbillid, salesmanempid, partamt, 'False' as EntryDirectly, 'Service' as VType" & _
                         " FROM sercontractmain WHERE creditcash='Credit Bill' and year=@year and ispaymentrecd='True' and receiptrefno=@receiptrefno and receiptid=@receiptid and customerid=@customerid and compid=@compid" & _
                         " UNION SELECT CONVERT(varchar(10), rentalbillrefno, 103) as salesbillrefno, year, rentaldate as salesdate, billamount, salesmanname, ispaymentrecd, rentalbillid as salesbillid, salesmanempid, partamt, 'False' as EntryDirectly, 'Rental' as VType" & _
                         " FROM rentalmain WHERE creditcash='Credit Bill' and year=@year and ispaymentrecd='True' and receiptrefno=@receiptrefno and receiptid=@receiptid and customerid=@customerid and compid=@compid" & _
                         " UNION SELECT CONVERT(varchar(10), salesbillrefno, 103) as salesbillrefno, year, salesdate, billamount, salesmanname, ispaymentrecd, salesbillid, salesmanempid, partamt, 'True' as EntryDirectly, 'Sales' as VType" & _
                         " FROM salesbillmain WHERE creditcash='Credit Bill' and isotherbill='False' and year=@year and ispaymentrecd='True' and receiptrefno=@receiptrefno and receiptid=@receiptid and compid=@compid" & _
                         " UNION SELECT refno as salesbillrefno, year, date as salesdate, debit as billamount, '' as salesmanname, isselected as ispaymentrecd, transid as salesbillid, 0 as salesmanempid, 0 as partamt, entrydirectly, 'Accounts' as VType from TransData WHERE year=@year and selid=@receiptid and selvtype='Receipt' and drcr='Dr' and entrydirectly='True' and isselected='True' and ledgerid=@ledgerid and compid=@compid" & _
                         " ORDER BY salesdate"
                    Else
                        ' Same as the query above, but without any year filter, so settled bills
                        ' from earlier years are included when CSShowPreYearEntries is True.
                        Q = "SELECT CONVERT(varchar(10), servicebillrefno, 103) as salesbillrefno, year, date as salesdate, billamount, salesmanname, ispaymentrecd, servicebillid as salesbillid, salesmanempid, partamt, 'False' as EntryDirectly, 'Service' as VType" & _
                         " FROM sercontractmain WHERE creditcash='Credit Bill' and ispaymentrecd='True' and receiptrefno=@receiptrefno and receiptid=@receiptid and customerid=@customerid and compid=@compid" & _
                         " UNION SELECT CONVERT(varchar(10), rentalbillrefno, 103) as salesbillrefno, year, rentaldate as salesdate, billamount, salesmanname, ispaymentrecd, rentalbillid as salesbillid, salesmanempid, partamt, 'False' as EntryDirectly, 'Rental' as VType" & _
                         " FROM rentalmain WHERE creditcash='Credit Bill' and ispaymentrecd='True' and receiptrefno=@receiptrefno and receiptid=@receiptid and customerid=@customerid and compid=@compid" & _
                         " UNION SELECT CONVERT(varchar(10), salesbillrefno, 103) as salesbillrefno, year, salesdate, billamount, salesmanname, ispaymentrecd, salesbillid, salesmanempid, partamt, 'True' as EntryDirectly, 'Sales' as VType" & _
                         " FROM salesbillmain WHERE creditcash='Credit Bill' and isotherbill='False' and ispaymentrecd='True' and receiptrefno=@receiptrefno and receiptid=@receiptid and compid=@compid" & _
                         " UNION SELECT refno as salesbillrefno, year, date as salesdate, debit as billamount, '' as salesmanname, isselected as ispaymentrecd, transid as salesbillid, 0 as salesmanempid, 0 as partamt, entrydirectly, 'Accounts' as VType from TransData WHERE selid=@receiptid and selvtype='Receipt' and drcr='Dr' and entrydirectly='True' and isselected='True' and ledgerid=@ledgerid and compid=@compid" & _
                         " ORDER BY salesdate"
                    End If

                    ' One parameter set serves both versions of the query. @year is supplied even
                    ' though the version for earlier years does not reference it.
                    U = New SqlCommand(Q, Con)
                    U.Parameters.AddWithValue("@year", CurAcYear)
                    U.Parameters.AddWithValue("@receiptrefno", Label1.Text)
                    U.Parameters.AddWithValue("@receiptid", ReceiptID)
                    U.Parameters.AddWithValue("@customerid", CustomerID)
                    U.Parameters.AddWithValue("@ledgerid", LedgerID)
                    U.Parameters.AddWithValue("@compid", MyCompanyID)

                    Using RS1 As SqlDataReader = U.ExecuteReader()

                        If RS3.HasRows Then
                            Do While RS1.Read
                                With DataGridView1
                                    .Rows.Add()

                                    .Item("salesbillrefnocol", J).Value = RS1!salesbillrefno
                                    .Item("accountyearcol", J).Value = RS1!year
                                    .Item("salesdatecol", J).Value = Format(RS1!salesdate, CSDateFormat)
                                    .Item("billamountcol", J).Value = Format(RS1!billamount, CSGenDecNos)
                                    .Item("salesmannamecol", J).Value = RS1!salesmanname
                                    .Item("ispaymentrecdcol", J).Value = RS1!ispaymentrecd
                                    .Item("salesbillidcol", J).Value = RS1!salesbillid
                                    .Item("salesmanidcol", J).Value = RS1!salesmanempid
                                    ' The current amount comes from GetReceivedCurrentPartAmt for
                                    ' this bill, this receipt and the bill's type. The amount from
                                    ' earlier payments is derived from it in the next line.
                                    .Item("curamountcol", J).Value = GetReceivedCurrentPartAmt(RS1!salesbillid, ReceiptID, CStr(RS1!vtype))
                                    ' Sales bills add their sales-return amount to the amount
                                    ' received. For example, a sales bill of 1000 with a return of
                                    ' 100 and 500 received, of which 300 is from this receipt,
                                    ' gives part 100+500−300 = 300.
                                    .Item("partamtcol", J).Value = Format(If(CStr(RS1!vtype) = "Sales", GetSalesReturnAmount(RS1!salesbillid), 0D) + GetReceivedPartAmt(RS1!salesbillid, CStr(RS1!vtype)) - CDec(.Item("curamountcol", J).Value), CSGenDecNos)
                                    ' Continuing the example: balance = 1000 − 300 − 300 = 400,
                                    ' which is added to SubTotal.
                                    .Item("balamtcol", J).Value = Format(CDec(.Item("billamountcol", J).Value) - CDec(.Item("partamtcol", J).Value) - CDec(.Item("curamountcol", J).Value), CSGenDecNos)
                                    .Item("isdirectcol", J).Value = RS1!entrydirectly
                                    .Item("vtypecol", J).Value = RS1!vtype
                                    SubTotal = SubTotal + CDec(.Item("balamtcol", J).Value)
                                    J = J + 1
                                End With
                            Loop
                        End If
                    End Using

                    Dim LedStr As String = ""

                    If CSShowPreYearEntries = False Then
                        ' Open bills: the customer's credit service, rental and sales bills not
                        ' yet marked paid, plus ledger debit entries not yet selected. These
                        ' follow the settled rows in the grid, sorted by date, and are limited to
                        ' the current year unless CSShowPreYearEntries is True.
                        LedStr = "SELECT CONVERT(varchar(10), servicebillrefno, 103) as salesbillrefno, year, date as salesdate, billamount, salesmanname, ispaymentrecd, servicebillid as salesbillid, salesmanempid, partamt, 'False' as EntryDirectly, 'Service' as VType" & _
                         " FROM sercontractmain WHERE creditcash='Credit Bill' and year=@year and ispaymentrecd='False' and customerid=@customerid and compid=@compid" & _
                         " UNION SELECT CONVERT(varchar(10), rentalbillrefno, 103) as salesbillrefno, year, rentaldate as salesdate, billamount, salesmanname, ispaymentrecd, rentalbillid as salesbillid, salesmanempid, partamt, 'False' as EntryDirectly, 'Rental' as VType" & _
                         " FROM rentalmain WHERE creditcash='Credit Bill' and year=@year and ispaymentrecd='False' and customerid=@customerid and compid=@compid" & _
                         " UNION SELECT CONVERT(varchar(10), salesbillrefno, 103) as salesbillrefno, year, salesdate, billamount, salesmanname, ispaymentrecd, salesbillid, salesmanempid, partamt, 'False' as EntryDirectly, 'Sales' as VType" & _
                         " FROM salesbillmain WHERE creditcash='Credit Bill' and isotherbill='False' and year=@year and ispaymentrecd='False' and customerid=@customerid and compid=@compid" & _
                         " UNION SELECT refno as salesbillrefno, year, date as salesdate, debit as billamount, '' as salesmanname, isselected as ispaymentrecd, transid as salesbillid, 0 as salesmanempid, 0 as partamt, entrydirectly, 'Accounts' as VType from TransData WHERE year=@year and drcr='Dr' and entrydirectly='True' and isselected='False' and ledgerid=@ledgerid and compid=@compid" & _
                         " ORDER BY salesdate"
                    Else
                        ' Version for earlier years: the same open-bill sources with every year
                        ' filter removed.
                        LedStr = "SELECT CONVERT(varchar(10), servicebillrefno, 103) as salesbillrefno, year, date as salesdate, billamount, salesmanname, ispaymentrecd, servicebillid as salesbillid, salesmanempid, partamt, 'False' as EntryDirectly, 'Service' as VType" & _
                         " FROM sercontractmain WHERE creditcash='Credit Bill' and ispaymentrecd='False' and customerid=@customerid and compid=@compid" & _
                         " UNION SELECT CONVERT(varchar(10), rentalbillrefno, 103) as salesbillrefno, year, rentaldate as salesdate, billamount, salesmanname, ispaymentrecd, rentalbillid as salesbillid, salesmanempid, partamt, 'False' as EntryDirectly, 'Rental' as VType" & _
                         " FROM rentalmain WHERE creditcash='Credit Bill' and ispaymentrecd='False' and customerid=@customerid and compid=@compid" & _
                         " UNION SELECT CONVERT(varchar(10), salesbillrefno, 103) as salesbillrefno, year, salesdate, billamount, salesmanname, ispaymentrecd, salesbillid, salesmanempid, partamt, 'False' as EntryDirectly, 'Sales' as VType" & _
                         " FROM salesbillmain WHERE creditcash='Credit Bill' and isotherbill='False' and ispaymentrecd='False' and customerid=@customerid and compid=@compid" & _
                         " UNION SELECT refno as salesbillrefno, year, date as salesdate, debit as billamount, '' as salesmanname, isselected as ispaymentrecd, transid as salesbillid, 0 as salesmanempid, 0 as partamt, entrydirectly, 'Accounts' as VType from TransData WHERE drcr='Dr' and entrydirectly='True' and isselected='False' and ledgerid=@ledgerid and compid=@compid" & _
                         " ORDER BY salesdate"
                    End If

                    ' This query has no receipt filter, so it needs only the year, customer,
                    ' ledger and company.
                    U2 = New SqlCommand(LedStr, Con)
                    U2.Parameters.AddWithValue("@year", CurAcYear)
                    U2.Parameters.AddWithValue("@customerid", CustomerID)
                    U2.Parameters.AddWithValue("@ledgerid", LedgerID)
                    U2.Parameters.AddWithValue("@compid", MyCompanyID)

                    Using RS2 As SqlDataReader = U2.ExecuteReader()

                        ' Open-bill rows are appended after the settled rows, continuing from the
                        ' J left by the earlier blocks.
                        If RS2.HasRows Then
                            Do While RS2.Read
                                With DataGridView1
                                    .Rows.Add()

                                    .Item("salesbillrefnocol", J).Value = RS2!salesbillrefno
                                    .Item("accountyearcol", J).Value = RS2!year
                                    .Item("salesdatecol", J).Value = Format(RS2!salesdate, CSDateFormat)
                                    .Item("billamountcol", J).Value = Format(RS2!billamount, CSGenDecNos)
                                    .Item("salesmannamecol", J).Value = RS2!salesmanname
                                    .Item("ispaymentrecdcol", J).Value = RS2!ispaymentrecd
                                    .Item("salesbillidcol", J).Value = RS2!salesbillid
                                    .Item("salesmanidcol", J).Value = RS2!salesmanempid
                                    ' The current amount is still looked up for open bills, using
                                    ' this receipt's id, so an open bill's row also carries any
                                    ' amount this receipt holds against it.
                                    .Item("curamountcol", J).Value = GetReceivedCurrentPartAmt(RS2!salesbillid, ReceiptID, CStr(RS2!vtype))
                                    .Item("partamtcol", J).Value = Format(If(CStr(RS2!vtype) = "Sales", GetSalesReturnAmount(RS2!salesbillid), 0D) + GetReceivedPartAmt(RS2!salesbillid, CStr(RS2!vtype)) - CDec(.Item("curamountcol", J).Value), CSGenDecNos)
                                    .Item("balamtcol", J).Value = Format(CDec(.Item("billamountcol", J).Value) - CDec(.Item("partamtcol", J).Value) - CDec(.Item("curamountcol", J).Value), CSGenDecNos)
                                    .Item("isdirectcol", J).Value = RS2!entrydirectly
                                    SubTotal = SubTotal + CDec(.Item("balamtcol", J).Value)
                                    .Item("vtypecol", J).Value = RS2!vtype
                                    J = J + 1
                                End With
                            Loop
                        End If
                        ' Clearing the current cell leaves no row selected once the bill grid is
                        ' filled.
                        DataGridView1.CurrentCell = Nothing

                    End Using

                    ''''Get Less''''
                    J = 0
                    ' J restarts at 0 because DataGridView2 is cleared and numbered separately
                    ' from the bill grid.
                    DataGridView2.Rows.Clear()

                    ' Deduction lines are the receipt voucher's TransData rows with slno 2 and
                    ' above that were not entered directly, taken in slno order. They are matched
                    ' through TransRefNumber from the header.
                    UU = New SqlCommand("SELECT * FROM transdata WHERE entryrefno=@entryrefno and vouchertype='Receipt' and Vouchername='Receipt' and EntryDirectly='False' and year=@year and compid=@compid and slno>=2 ORDER BY slno", Con)
                    UU.Parameters.AddWithValue("@entryrefno", TransRefNumber)
                    UU.Parameters.AddWithValue("@year", CurAcYear)
                    UU.Parameters.AddWithValue("@compid", MyCompanyID)

                    ' With CloseConnection, closing this reader also closes Con. Con is disposed
                    ' at its End Using either way.
                    RS = UU.ExecuteReader(CommandBehavior.CloseConnection)

                    If RS.HasRows Then
                        Do While RS.Read
                            With DataGridView2
                                .Rows.Add()
                                ' Each deduction row is labelled "Less" and shows the ledger name,
                                ' its debit amount and its ledger id.
                                .Item("lesscol", J).Value = "Less"
                                .Item("detailscol", J).Value = RS!ledgername
                                .Item("amountcol1", J).Value = Format(RS!debit, CSGenDecNos)
                                .Item("ledgeridcol1", J).Value = RS!ledgerid
                                J = J + 1
                            End With
                        Loop
                        ' As with the bill grid, no cell is left selected after the deductions
                        ' load.
                        DataGridView2.CurrentCell = Nothing
                    End If

                    DataLoad = False

                    ' The subtotal is the sum of balance amounts over all bill rows. GetLabelAlign
                    ' is passed True as an extra argument here, unlike the Label4 call.
                    Label2.Text = GetLabelAlign(Label2, Label2.Left, Label2.Width, SubTotal, True)

                End If
            End Using

        End Using
        ' The narration grid is hidden on every call, whether or not a receipt was found.
        NarrationDataGridView.Visible = False
        Return Nothing

    End Function
End Class
