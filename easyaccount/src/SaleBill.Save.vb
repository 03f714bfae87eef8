' Saves the sales bill on the form into two SQL Server databases: bill rows and ledger postings go
' through one connection and transaction, and item stock movements go through a second connection
' and transaction opened from GeneralSetting.StockConStr. The click handler checks the ledgers and
' rights, then branches on SalesBillID. Either branch writes the header, the detail lines, the
' charge rows, transdata postings each paired with a ledgermastyear flag, the stock rows and an
' optional commission journal, and then commits the accounts transaction before the stock one.
' Form-level values such as IsPaid, ExTransRefNumber, ExRefNo and ExJournalNumber are only read
' here; SalesBillID is changed only to take a new bill's ID before printing. Every command
' parameter passes through AddSaveParam, which turns Nothing and DBNull into an empty string.
Imports System.Data.SqlClient
Imports System.Configuration
Imports easyaccount.LedgerModule

Partial Public Class SaleBill
    Inherits System.Windows.Forms.Form

#Region "Save Record"

    ''' <summary>
    ''' Saves the bill shown on the form. A new bill (SalesBillID = 0) inserts the header,
    ''' lines, charges, postings, challan links, stock rows and commission journal. An existing
    ''' unpaid bill has its header updated in place, and every child row and posting is deleted
    ''' and written again. Two transactions are used: tran on the accounts database and trans on
    ''' the stock database. Both are committed at the end or rolled back in ErrVen.
    ''' </summary>
    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        ' Any runtime error, including a CDec or CInt failing on a grid cell or text value,
        ' jumps to ErrVen, which rolls back whichever transaction is still set.
        On Error GoTo ErrVen
        ' Cash bills post against the cash ledger, so it must exist before any connection is
        ' opened. The sales ledger check below applies to every bill.
        If ComboBoxEdit9.Text = "Cash Bill" Then
            ' Leaving here needs no rollback or disposal, because neither connection has been
            ' created yet. The same holds for the sales ledger check just below.
            If LedgerModule.IsCashLedgerFound() = False Then
                MsgBox("CASH Ledger Not Found..! Please Create New CASH IN HAND Ledger in Accounts>Ledger Master..!!", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "NOT ABLE TO SAVE..!!")
                Exit Sub
            End If
        End If
        ' This check runs for Credit, Cash and any other bill kind alike, after the cash check has
        ' passed or been skipped.
        If LedgerModule.IsSalesLedgerFound() = False Then
            MsgBox("SALES ACCOUNT Ledger Not Found..! Please Create New SALES ACCOUNT LEDGER in Accounts>Ledger Master..!!", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "NOT ABLE TO SAVE..!!")
            Exit Sub
        End If

        Dim DrCr As String
        ' For each charge row exactly one of these is non-zero: PartyAmt is the debit for a
        ' deduction and SalesLedAmt is the credit for an addition. Each row sets both of them
        ' before its posting is built.
        Dim PartyAmt, SalesLedAmt As Decimal
        ' salesid stays 0 on the update path. The print step relies on that to leave SalesBillID
        ' unchanged for an edited bill.
        Dim salesid, journalno As Integer
        ' refn is filled only for a new bill. The update path posts under ExTransRefNumber instead
        ' and never assigns refn.
        Dim refn As Integer
        ' Holds the answer to the print prompt shown after both commits.
        Dim recbyc As MsgBoxResult
        Dim narrationstr As String
        ' msconn and cmdtrans serve only the stock database. conn and cmdtemp serve everything
        ' else.
        Dim msconn As SqlConnection
        Dim cmdtrans As SqlCommand
        Dim trans As SqlTransaction
        Dim conn As SqlConnection
        Dim tran As SqlTransaction
        Dim cmdtemp As SqlCommand
        Dim connection As String
        ' Used only on the update path. It first takes the TransID of the new party debit, which
        ' is written into the header's transid. The charge loop then overwrites it with each
        ' charge posting's TransID, but only after the header has been updated, so the header
        ' keeps the party debit's ID.
        Dim CashBillPayID As Integer

        ' Read once, before any connection opens. The same value gates the commission journal on
        ' both the insert path and the update path.
        Dim IsSMAgent As Boolean = IsSalesAgentAccount()
        ' journalno is fetched on every save but is written only when a new commission journal
        ' is needed. An existing bill keeps ExJournalNumber when it has one.
        journalno = LoadJournalNo()
        ' Both start at 0 because the update path never assigns them. Later, salesid > 0 is the
        ' sign that a bill was just inserted.
        refn = 0
        salesid = 0
        ' Shared narration for all postings; bill number 125 gives "As Per Sales Bill No
        ' :125".
        narrationstr = "As Per Sales Bill No :" & Trim(TextEdit26.Text)
        ' DrCr is set for every charge row before it is used, so this empty starting value never
        ' reaches a statement.
        DrCr = ""

        ' The same application setting supplies the connection for the description read in the
        ' update path.
        connection = ConfigurationManager.AppSettings("MyConnectionString")
        ' conn is not wrapped in Using. It is closed and disposed after the commits on success, by
        ' the rights checks on refusal, or in ErrVen on any error.
        conn = New SqlConnection(connection)
        ' If the open fails, control jumps to ErrVen with tran still Nothing, so only the disposal
        ' runs there.
        conn.Open()
        cmdtemp = New SqlCommand
        cmdtemp.Connection = conn
        ' Every accounts statement below goes through cmdtemp, so it belongs to tran.
        tran = conn.BeginTransaction
        ' SqlClient refuses to run a command on a connection with a pending local transaction
        ' unless the command's Transaction names that transaction, so this assignment is required
        ' before any accounts statement runs.
        cmdtemp.Transaction = tran
        ' The stock connection opens after the accounts transaction has begun. If it fails to
        ' open, ErrVen rolls back tran, which holds no writes yet.
        msconn = New SqlConnection(GeneralSetting.StockConStr)
        msconn.Open()
        cmdtrans = New SqlCommand
        cmdtrans.Connection = msconn
        ' Stock movements are kept in a separate database reached through
        ' GeneralSetting.StockConStr, so they need their own connection and transaction. Only
        ' cmdtrans uses it.
        trans = msconn.BeginTransaction
        ' The same SqlClient rule as for cmdtemp applies: cmdtrans must name trans, or its
        ' statements would be refused on msconn.
        cmdtrans.Transaction = trans
        ' For a new bill, refn is the voucher number shared, as entryrefno, by all Sales
        ' postings of this bill. It is also stored as transrefno in the header.
        If SalesBillID = 0 Then
            ' Only a new bill gets a fresh voucher number. refn is then concatenated as entryrefno
            ' into the party debit, the sales credit and every charge posting of this bill.
            refn = LoadSalesNo()
            ' If the typed bill number is already taken, it is replaced by NextOrderNo before
            ' anything is written, so every row below carries the final number. CInt fails on
            ' a non-numeric bill number and sends control to ErrVen.
            If IsNextSalesBillNoFound(CInt(TextEdit26.Text)) Then
                ' NextOrderNo replaces the text shown on the form. After a rollback in ErrVen, the
                ' field still shows the substituted number.
                TextEdit26.Text = CStr(NextOrderNo())
                ' narrationstr was built at the start from the old text, so it is rebuilt here;
                ' otherwise every posting would cite the rejected number.
                narrationstr = "As Per Sales Bill No :" & Trim(TextEdit26.Text)
            End If
        End If

        If SalesBillID = 0 Then
            ' Name is the form's own Name, so the right is looked up per form. The check runs
            ' after both transactions have begun, which is why a refusal must roll them back and
            ' dispose both connections itself; Exit Sub bypasses ErrVen.
            If GeneralSetting.HaveRight(Name, "RSave") = False Then
                MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
                tran.Rollback()
                trans.Rollback()
                conn.Dispose()
                msconn.Dispose()
                Exit Sub
            End If
            ' Stays 0 for a bill that is neither Credit nor Cash, and that 0 is then stored as the
            ' header's transid.
            Dim refno1 As Integer = 0
            ' The party side: a Credit Bill debits the customer ledger and a Cash Bill debits
            ' the cash ledger, each with the full bill amount in Label1. Any other value
            ' writes no debit row and leaves refno1 at 0, which then goes into the header's
            ' transid.
            If ComboBoxEdit9.Text = "Credit Bill" Then
                ' cmdtemp is reused for every accounts statement, so its parameter list is cleared
                ' before each new CommandText. This keeps names from the previous statement out of
                ' the next one.
                cmdtemp.Parameters.Clear()
                ' Text values travel as parameters. refn, the bill amount from Label1, LedgerID
                ' and MyCompanyID are concatenated into the text, and the date is written as an
                ' MM/dd/yyyy literal. A non-numeric Label1 makes CDec fail and sends control to
                ' ErrVen.
                cmdtemp.CommandText = "INSERT INTO [dbo].[transdata] ([entryrefno], [date], [DrCr], [ledgername], [debit], " & _
                                                 "[credit], [ledgerid],  [compid], [entrydirectly], [year], [slno], [narration], [taxtype], " & _
                                                 "[taxper], [vouchertype], [vouchername], [refno], [isselected], [selid], [selvtype], [partamt]) OUTPUT INSERTED.TransID " & _
                                                   "VALUES(" & refn & ", '" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "', 'Dr', @ledgername, " & _
                                                            CDec(Label1.Text) & ", '0', " & LedgerID & ", " & MyCompanyID & ", 'False', @year, '0', @narration, '', '0', 'Sales', @vouchername, @refno, 'False', '0', '', '0');"
                ' The customer posting takes the name typed in TextEdit2 and the ledger ID from
                ' LedgerID. The two are not checked against each other here.
                AddSaveParam(cmdtemp, "@ledgername", Trim(TextEdit2.Text))
                AddSaveParam(cmdtemp, "@year", CurAcYear)
                AddSaveParam(cmdtemp, "@narration", narrationstr)
                AddSaveParam(cmdtemp, "@vouchername", ComboBoxEdit11.Text)
                ' @refno is the trimmed bill number text, separate from entryrefno (refn). The
                ' update path later deletes old postings by both values together.
                AddSaveParam(cmdtemp, "@refno", Trim(TextEdit26.Text))
                ' TransID of the party debit row; the header stores it in transid.
                refno1 = cmdtemp.ExecuteScalar
                cmdtemp.Parameters.Clear()
                ' Each ledger that receives a posting is flagged in ledgermastyear for the
                ' current year. The same pairing follows every transdata insert below.
                cmdtemp.CommandText = "UPDATE ledgermastyear SET ismodified='True' WHERE ledgerid=" & _
                                                     LedgerID & " and compid=" & MyCompanyID & " and year=@year"
                AddSaveParam(cmdtemp, "@year", CurAcYear)
                ' If the ledger has no ledgermastyear row for the current year, the update affects
                ' no row and raises no error.
                cmdtemp.ExecuteNonQuery()
            ElseIf ComboBoxEdit9.Text = "Cash Bill" Then
                ' This is the same posting as the Credit branch, except that the debit goes to the
                ' cash ledger named by CashLedgerName and CashLedgerId instead of the customer.
                cmdtemp.Parameters.Clear()
                cmdtemp.CommandText = "INSERT INTO [dbo].[transdata] ([entryrefno], [date], [DrCr], [ledgername], [debit], " & _
                                                "[credit], [ledgerid],  [compid], [entrydirectly], [year], [slno], [narration], [taxtype], " & _
                                                "[taxper], [vouchertype], [vouchername], [refno], [isselected], [selid], [selvtype], [partamt]) OUTPUT INSERTED.TransID " & _
                                                  "VALUES(" & refn & ", '" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "', 'Dr', @ledgername, " & _
                                                           CDec(Label1.Text) & ", '0', " & CashLedgerId & ", " & MyCompanyID & ", 'False', @year, '0', @narration, '', '0', 'Sales', @vouchername, @refno, 'False', '0', '', '0');"
                AddSaveParam(cmdtemp, "@ledgername", CashLedgerName)
                AddSaveParam(cmdtemp, "@year", CurAcYear)
                AddSaveParam(cmdtemp, "@narration", narrationstr)
                AddSaveParam(cmdtemp, "@vouchername", ComboBoxEdit11.Text)
                AddSaveParam(cmdtemp, "@refno", Trim(TextEdit26.Text))
                ' refno1 receives the cash debit's TransID, which the header insert then stores in
                ' transid.
                refno1 = cmdtemp.ExecuteScalar
                cmdtemp.Parameters.Clear()
                cmdtemp.CommandText = "UPDATE ledgermastyear SET ismodified='True' WHERE ledgerid=" & _
                                                     CashLedgerId & " and compid=" & MyCompanyID & " and year=@year"
                AddSaveParam(cmdtemp, "@year", CurAcYear)
                cmdtemp.ExecuteNonQuery()

            End If

            ' Clears the party-side parameters so that the header insert can reuse names such as
            ' @year without clashing.
            cmdtemp.Parameters.Clear()
            ' Header insert. The returned Salesbillid (salesid) keys every child row written
            ' afterwards, so it must run before them. Payment, receipt, incentive and
            ' cancellation fields start as 'False' or 0. screen is always written as 'Credit
            ' Sales', for cash bills too.
            cmdtemp.CommandText = "INSERT INTO [dbo].[Salesbillmain] ([Salesbillrefno], [Salesdate], [CustomerID], [ledgerid], " & _
                                   "[Customername], [street], [area], [place], [pincode], [Salesledger], [Salesledgerid], [SalesVName], " & _
                                   "[creditcash], [billtype], [ponos], [ponosid], [podate], [dcnos], [dcnosid], [dcdate], [subtotal], " & _
                                   "[billamount], [roff],[transportname], [vehicleno], [receiptno], [freight], [packingdetails], [compid], " & _
                                   "[year],[transid], [transrefno], [salesmanname], [salesmanempid], [ispaymentrecd],[receiptrefno], " & _
                                   "[receiptid], [isincentivepaid], [incentiveacrefno], [cashledgerid], [cashledgername], [destination], " & _
                                   "[payterms], [billreturnamt], [isselected], [ispartamt], [partamt], [Agent], [AgentID], [AgentPer], " & _
                                   "[agentamt], [journalno], [agentcomledger], [agentcomledgerid], [pcompname], [pstreet], [parea], [pplace], " & _
                                    "[pricelistno], [manpo], [mandc], [remarks], [iscancelled], [bankid], [bankname], [duedate], [isotherbill], [lrdate], [charge], [weight], [screen]) OUTPUT INSERTED.Salesbillid " & _
                                    "VALUES(@billrefno, '" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "', " & _
                                                 CustomerID & ", " & LedgerID & ", @custname, @street, @area, @place, @pincode, @salesledger, " & SalesLedgerID & ", @salesvname, @creditcash, @billtype, @ponos, @ponosid, @podate, @dcnos, @dcnosid, @dcdate, " & CDec(Label2.Text) & ", " & CDec(Label1.Text) & ", " & CDec(TextEdit17.Text) & ", @transportname, @vehicleno,  @receiptno, @freight, @packingdetails, " & MyCompanyID & ", @year, " & refno1 & ", " & refn & ", @salesmanname, " & SalesExID & ", 'False', '0', '0', 'False', '0', " & CashLedgerId & ", @cashledgername, @destination, '', '0', 'False', 'False', '0', @agent, " & AgentLedgerID & ", " & CDec(TextEdit15.Text) & ", " & CDec(TextEdit16.Text) & ", " & journalno & ", @agentcomledger, " & AgentComLedgerID & ", @pcompname, @pstreet, @parea, @pplace, @pricelistno, @manpo, @mandc, @remarks, 'False', " & BankID & ", @bankname, '" & Format(DateEdit6.DateTime, "MM/dd/yyyy") & "', 'False', @lrdate, " & CDec(TextEdit32.Text) & ", " & CDec(TextEdit33.Text) & ", 'Credit Sales');"
            ' @billrefno is sent untrimmed, while @refno in the postings is trimmed. A bill number
            ' typed with spaces is therefore stored differently in the header and in transdata.
            AddSaveParam(cmdtemp, "@billrefno", TextEdit26.Text)
            AddSaveParam(cmdtemp, "@custname", Trim(TextEdit2.Text))
            AddSaveParam(cmdtemp, "@street", Trim(TextEdit3.Text))
            AddSaveParam(cmdtemp, "@area", Trim(TextEdit4.Text))
            AddSaveParam(cmdtemp, "@place", Trim(TextEdit5.Text))
            AddSaveParam(cmdtemp, "@pincode", Trim(TextEdit6.Text))
            AddSaveParam(cmdtemp, "@salesledger", ComboBoxEdit8.Text)
            AddSaveParam(cmdtemp, "@salesvname", ComboBoxEdit11.Text)
            AddSaveParam(cmdtemp, "@creditcash", ComboBoxEdit9.Text)
            AddSaveParam(cmdtemp, "@billtype", ComboBoxEdit10.Text)
            AddSaveParam(cmdtemp, "@ponos", Trim(CheckedComboBoxEdit1.Text))
            ' CStr of a Tag that is Nothing yields Nothing, which AddSaveParam turns into an empty
            ' string.
            AddSaveParam(cmdtemp, "@ponosid", CStr(CheckedComboBoxEdit1.Tag))
            ' podate, dcdate and lrdate are stored as whatever text the fields hold; no date
            ' parsing happens here. Only Salesdate and duedate are formatted from date editors.
            AddSaveParam(cmdtemp, "@podate", Trim(TextEdit11.Text))
            AddSaveParam(cmdtemp, "@dcnos", Trim(CheckedComboBoxEdit2.Text))
            AddSaveParam(cmdtemp, "@dcnosid", CStr(CheckedComboBoxEdit2.Tag))
            AddSaveParam(cmdtemp, "@dcdate", Trim(TextEdit13.Text))
            AddSaveParam(cmdtemp, "@transportname", Trim(TextEdit8.Text))
            AddSaveParam(cmdtemp, "@vehicleno", Trim(TextEdit9.Text))
            AddSaveParam(cmdtemp, "@receiptno", Trim(TextEdit7.Text))
            AddSaveParam(cmdtemp, "@freight", ComboBoxEdit7.Text)
            AddSaveParam(cmdtemp, "@packingdetails", Trim(TextEdit1.Text))
            ' @year is the current accounting year. Every child row and posting carries the same
            ' value, and the update path matches rows by it.
            AddSaveParam(cmdtemp, "@year", CurAcYear)
            AddSaveParam(cmdtemp, "@salesmanname", ComboBoxEdit1.Text)
            ' The cash ledger name and ID go into the header for credit bills as well as cash
            ' bills.
            AddSaveParam(cmdtemp, "@cashledgername", CashLedgerName)
            AddSaveParam(cmdtemp, "@destination", TextEdit12.Text)
            AddSaveParam(cmdtemp, "@agent", ComboBoxEdit12.Text)
            AddSaveParam(cmdtemp, "@agentcomledger", ComboBoxEdit17.Text)
            AddSaveParam(cmdtemp, "@pcompname", ComboBoxEdit13.Text)
            AddSaveParam(cmdtemp, "@pstreet", ComboBoxEdit14.Text)
            AddSaveParam(cmdtemp, "@parea", ComboBoxEdit15.Text)
            AddSaveParam(cmdtemp, "@pplace", ComboBoxEdit16.Text)
            AddSaveParam(cmdtemp, "@pricelistno", ComboBoxEdit19.Text)
            AddSaveParam(cmdtemp, "@manpo", Trim(TextEdit10.Text))
            AddSaveParam(cmdtemp, "@mandc", Trim(TextEdit27.Text))
            AddSaveParam(cmdtemp, "@remarks", Trim(TextEdit28.Text))
            AddSaveParam(cmdtemp, "@bankname", ComboBoxEdit18.Text)
            AddSaveParam(cmdtemp, "@lrdate", Trim(TextEdit31.Text))
            ' salesid receives the new Salesbillid from the OUTPUT clause. Every later child row
            ' and challan link uses it as the foreign key.
            salesid = cmdtemp.ExecuteScalar
            ' Clears the long header list before the sales credit, which defines its own five
            ' parameters.
            cmdtemp.Parameters.Clear()
            ' The sales ledger credit is subtotal plus round-off: a subtotal of 1000.00 and a
            ' round-off of 0.40 give a credit of 1000.40. With the party debit and the charge
            ' rows, the voucher balances only when Label1 equals subtotal + round-off + Add
            ' charges - Less charges. With a 50.00 Add and a 20.00 Less that is 1030.40.
            cmdtemp.CommandText = "INSERT INTO [dbo].[transdata] ([entryrefno], [date], [DrCr], [ledgername], [debit], " & _
                                                "[credit], [ledgerid], [compid], [entrydirectly], [year], [slno], [narration], [taxtype], " & _
                                                "[taxper], [vouchertype], [vouchername], [refno], [isselected], [selid], [selvtype], [partamt]) VALUES(" & refn & ", '" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "', 'Cr', @ledgername, '0', " & CDec(Label2.Text) + CDec(TextEdit17.Text) & ", " & SalesLedgerID & ", " & MyCompanyID & ", 'False', @year, '1', @narration, '', '0', 'Sales', @vouchername, @refno, 'False', '0', '', '0');"
            ' The sales ledger is named from ComboBoxEdit8 but identified by SalesLedgerID. Only
            ' the ID is used by the ledgermastyear flag that follows.
            AddSaveParam(cmdtemp, "@ledgername", ComboBoxEdit8.Text)
            AddSaveParam(cmdtemp, "@year", CurAcYear)
            AddSaveParam(cmdtemp, "@narration", narrationstr)
            AddSaveParam(cmdtemp, "@vouchername", ComboBoxEdit11.Text)
            AddSaveParam(cmdtemp, "@refno", Trim(TextEdit26.Text))
            ' ExecuteNonQuery is enough here: this insert has no OUTPUT clause, and its TransID is
            ' not needed anywhere.
            cmdtemp.ExecuteNonQuery()
            cmdtemp.Parameters.Clear()
            cmdtemp.CommandText = "UPDATE ledgermastyear SET ismodified='True' WHERE ledgerid=" & _
                                 SalesLedgerID & " and compid=" & MyCompanyID & " and year=@year"
            AddSaveParam(cmdtemp, "@year", CurAcYear)
            cmdtemp.ExecuteNonQuery()

            ' Only rows with a positive amount are stored. slno comes from the grid index (i +
            ' 1), so skipped rows leave gaps in the numbering.
            For i As Integer = 0 To DataGridView1.RowCount - 1
                ' Within this With block, .Item(column, i) reads the cell at column name and row
                ' index i of DataGridView1.
                With DataGridView1
                    ' CDec of a cell holding Nothing gives 0, so an untouched cell skips the row.
                    ' A DBNull cell raises an error and sends control to ErrVen.
                    If CDec(.Item("amountcol", i).Value) > 0 Then
                        cmdtemp.Parameters.Clear()
                        ' Salesbillrefno is taken with Val, which reads leading digits only:
                        ' "125A" gives 125, and a non-numeric number gives 0. The stock rows use
                        ' CInt instead and fail on the same text.
                        cmdtemp.CommandText = "INSERT INTO [dbo].[Salesbilldetail] ([Salesbillid], [Salesbillrefno], [year], [compid], [CustomerID], [ledgerid], [slno], [itemcode]" & _
                                                        ", [itemname], [qty], [qtyunit], [free], [price], [priceunit], [dis], [sdis], [amount], [itemid], [mainunit]" & _
                                                        ", [innerunit], [unittype], [decplace], [unitnos], [Salesper], [dutytype], [vatper], [description], " & _
                                                        "[purprice], [iscancelled], [salesordid], [godname], [godid], [SubUnit]) VALUES(" & salesid & ", " & Val(TextEdit26.Text) & ", @year, " & MyCompanyID & ", " & CustomerID & ", " & LedgerID & ", " & i + 1 & " , @itemcode, @itemname, " & CDec(.Item("qtycol", i).Value) & ", @qtyunit, " & CDec(.Item("freecol", i).Value) & ", " & CDec(.Item("pricecol", i).Value) & ", @priceunit,  " & CDec(.Item("discol", i).Value) & ", " & CDec(.Item("schemediscol", i).Value) & ", " & CDec(.Item("amountcol", i).Value) & ",  @itemid, @mainunit, @innerunit, @unittype, @decplace, @unitnos, @salesper, @dutytype, " & CDec(.Item("vatpercol", i).Value) & ", @description, " & CDec(.Item("purpricecol", i).Value) & ", 'False', " & CInt(.Item("salesordidcol", i).Value) & ", @godname, " & CInt(.Item("godidcol", i).Value) & ", " & CInt(.Item("subunitcol", i).Value) & ");"
                        AddSaveParam(cmdtemp, "@year", CurAcYear)
                        ' Trim of a Nothing cell returns an empty string. A DBNull cell in a
                        ' trimmed column raises an error before AddSaveParam ever sees it.
                        AddSaveParam(cmdtemp, "@itemcode", Trim(.Item("itemcodecol", i).Value))
                        AddSaveParam(cmdtemp, "@itemname", Trim(.Item("itemnamecol", i).Value))
                        AddSaveParam(cmdtemp, "@qtyunit", Trim(.Item("qtyunitcol", i).Value))
                        AddSaveParam(cmdtemp, "@priceunit", Trim(.Item("priceunitcol", i).Value))
                        ' itemid is passed as the cell's own object, so AddWithValue picks the SQL
                        ' type from whatever type the grid holds.
                        AddSaveParam(cmdtemp, "@itemid", .Item("itemidcol", i).Value)
                        AddSaveParam(cmdtemp, "@mainunit", Trim(.Item("mainunitcol", i).Value))
                        AddSaveParam(cmdtemp, "@innerunit", Trim(.Item("innerunitcol", i).Value))
                        AddSaveParam(cmdtemp, "@unittype", Trim(.Item("unittypecol", i).Value))
                        AddSaveParam(cmdtemp, "@decplace", .Item("decplacecol", i).Value)
                        AddSaveParam(cmdtemp, "@unitnos", .Item("unitnoscol", i).Value)
                        AddSaveParam(cmdtemp, "@salesper", Trim(.Item("Salespercol", i).Value))
                        AddSaveParam(cmdtemp, "@dutytype", .Item("dutytypecol", i).Value)
                        ' CStr lets a Nothing description reach AddSaveParam as Nothing, which
                        ' stores an empty string.
                        AddSaveParam(cmdtemp, "@description", CStr(.Item("descriptioncol", i).Value))
                        AddSaveParam(cmdtemp, "@godname", .Item("godnamecol", i).Value)
                        cmdtemp.ExecuteNonQuery()
                        ' Overwrites the item's master sales rate with this line's price. When
                        ' the same item appears on several lines, the price of the last one
                        ' remains.
                        If UpdatePrice = True Then
                            ' Clears the detail insert's parameters, because the price update
                            ' needs only @itemid.
                            cmdtemp.Parameters.Clear()
                            ' The price is concatenated as a number, and itemid is matched through
                            ' the parameter added next.
                            cmdtemp.CommandText = "UPDATE itemmaster set salesrate=" & CDec(.Item("pricecol", i).Value) & " WHERE itemid=@itemid and compid=" & MyCompanyID & ""
                            AddSaveParam(cmdtemp, "@itemid", .Item("itemidcol", i).Value)
                            cmdtemp.ExecuteNonQuery()
                        End If
                        ' Marks the line's description as taken in the purchase, item
                        ' sub-stock (matched on boxno), sales return, subindcsub and Direct
                        ' Bill sub-bill details. Parameters are cleared only before the first
                        ' statement, so @itemid and @description carry over to the four that
                        ' follow.
                        If UseSalesDescFrPurchase = True Then
                            cmdtemp.Parameters.Clear()
                            cmdtemp.CommandText = "UPDATE purbilldetail SET IsDescSelected='True' WHERE compid=" & MyCompanyID & " and itemid=@itemid and description=@description"
                            AddSaveParam(cmdtemp, "@itemid", .Item("itemidcol", i).Value)
                            AddSaveParam(cmdtemp, "@description", CStr(.Item("descriptioncol", i).Value))
                            cmdtemp.ExecuteNonQuery()
                            ' Item sub-stock rows are matched by their boxno column against the
                            ' line's description text, not by a description column.
                            cmdtemp.CommandText = "UPDATE itemmastersub SET IsSent='True' WHERE compid=" & MyCompanyID & " and itemid=@itemid and boxno=@description"
                            cmdtemp.ExecuteNonQuery()
                            cmdtemp.CommandText = "UPDATE salesreturndetail SET IsDescSelected='True' WHERE compid=" & MyCompanyID & " and itemid=@itemid and description=@description"
                            cmdtemp.ExecuteNonQuery()
                            cmdtemp.CommandText = "UPDATE subindcsub SET IsDescSelected='True' WHERE itemid=@itemid and description=@description and compid=" & MyCompanyID & ""
                            cmdtemp.ExecuteNonQuery()
                            ' Only sub-bill details whose main row has BillType 'Direct Bill' are
                            ' flagged; other sub-bill kinds keep their flag.
                            cmdtemp.CommandText = "UPDATE SubBillDetail SET IsDescSelected = 'True' " & _
                                                  "FROM SubBillMain INNER JOIN SubBillDetail ON SubBillMain.SubBillID = SubBillDetail.SubBillID " & _
                                                    "WHERE SubBillDetail.ItemID =@itemid AND (SubBillDetail.CompID =" & MyCompanyID & ") AND " & _
                                                  "(SubBillDetail.Description = @description) AND (SubBillMain.BillType = 'Direct Bill')"
                            cmdtemp.ExecuteNonQuery()
                        End If
                    End If
                End With
            Next
            If DataGridView2.RowCount > 0 Then
                ' Same row-by-index walk as the item grid. i1 drives both the transdata slno (i1 +
                ' 2) and the Salesbillsub slno (i1 + 1).
                For i1 As Integer = 0 To DataGridView2.RowCount - 1
                    With DataGridView2
                        ' A charge with a zero or negative amount writes neither a posting nor a
                        ' Salesbillsub row. Later rows keep their index-based slno, which leaves
                        ' gaps.
                        If CDec(.Item("amountcol1", i1).Value) > 0 Then
                            ' Only the exact text "Add" is treated as an addition and credited
                            ' to the charge ledger. Every other value is posted as a debit,
                            ' that is, a deduction.
                            If .Item("addlesscol", i1).Value = "Add" Then
                                ' Example: an Add row of 50.00 posts a credit of 50.00 and a debit
                                ' of 0 to its ledger.
                                DrCr = "Cr"
                                SalesLedAmt = CDec(.Item("amountcol1", i1).Value)
                                PartyAmt = 0
                            Else
                                ' Example: a Less row of 20.00 posts a debit of 20.00 and a credit
                                ' of 0. The text "less", "ADD" or an empty cell also lands here.
                                DrCr = "Dr"
                                PartyAmt = CDec(.Item("amountcol1", i1).Value)
                                SalesLedAmt = 0
                            End If
                            ' Clears the previous row's parameters, since every charge posting
                            ' defines the same names again.
                            cmdtemp.Parameters.Clear()
                            ' Charge postings take slno i1 + 2, because 0 and 1 are used by
                            ' the party debit and the sales credit.
                            cmdtemp.CommandText = "INSERT INTO [dbo].[transdata] ([entryrefno], [date], [DrCr], [ledgername], [debit], " & _
                                                "[credit], [ledgerid], [compid], [entrydirectly], [year], [slno], [narration], [taxtype], " & _
                                                "[taxper], [vouchertype], [vouchername], [refno], [isselected], [selid], [selvtype], [partamt]) OUTPUT INSERTED.TransID " & _
                                                "VALUES(" & refn & ", '" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "', '" & DrCr & "', @ledgername, " & PartyAmt & ", " & SalesLedAmt & ", @ledgerid,  " & MyCompanyID & ", 'False', @year, " & i1 + 2 & ", @narration, @taxtype, " & CDec(.Item("taxpercol", i1).Value) & ", 'Sales', @vouchername, @refno, 'False', '0', '', '0');"
                            ' The posting uses the untrimmed cell text as ledgername, while the
                            ' Salesbillsub row below trims it.
                            AddSaveParam(cmdtemp, "@ledgername", .Item("detailscol", i1).Value)
                            AddSaveParam(cmdtemp, "@ledgerid", .Item("ledgeridcol1", i1).Value)
                            AddSaveParam(cmdtemp, "@year", CurAcYear)
                            AddSaveParam(cmdtemp, "@narration", narrationstr)
                            AddSaveParam(cmdtemp, "@taxtype", .Item("taxtypecol", i1).Value)
                            AddSaveParam(cmdtemp, "@vouchername", ComboBoxEdit11.Text)
                            AddSaveParam(cmdtemp, "@refno", Trim(TextEdit26.Text))
                            ' refno1 is overwritten with the charge posting's TransID. The header
                            ' was inserted earlier with the party debit's ID, so it is not
                            ' affected.
                            refno1 = cmdtemp.ExecuteScalar
                            cmdtemp.Parameters.Clear()
                            ' Unlike the flags for fixed ledgers, this one matches the charge
                            ' ledger through the @ledgerid parameter taken from the grid.
                            cmdtemp.CommandText = "UPDATE ledgermastyear SET ismodified='True' WHERE ledgerid=@ledgerid" & _
                                                   " and compid=" & MyCompanyID & " and year=@year"
                            AddSaveParam(cmdtemp, "@ledgerid", .Item("ledgeridcol1", i1).Value)
                            AddSaveParam(cmdtemp, "@year", CurAcYear)
                            cmdtemp.ExecuteNonQuery()

                            cmdtemp.Parameters.Clear()
                            ' Salesbillsub numbers its rows from 1 (i1 + 1), one lower than
                            ' the matching transdata slno.
                            cmdtemp.CommandText = "INSERT INTO [dbo].[Salesbillsub] ([Salesbillid], [Salesbillrefno], [CustomerID], [ledgerid], [ledgername], [addless], [amount], [taxtype], [taxper], [compid], [year], [slno]) VALUES(" & salesid & ", @billrefno, " & CustomerID & ", @ledgerid, @ledgername, @addless, " & CDec(.Item("amountcol1", i1).Value) & ", @taxtype, @taxper, " & MyCompanyID & ",  @year, " & i1 + 1 & ");"
                            ' The header's bill number goes in untrimmed, the same form as
                            ' @billrefno in Salesbillmain.
                            AddSaveParam(cmdtemp, "@billrefno", TextEdit26.Text)
                            AddSaveParam(cmdtemp, "@ledgerid", .Item("ledgeridcol1", i1).Value)
                            AddSaveParam(cmdtemp, "@ledgername", Trim(.Item("detailscol", i1).Value))
                            ' addless keeps the trimmed cell text that decided the Cr or Dr side
                            ' above.
                            AddSaveParam(cmdtemp, "@addless", Trim(.Item("addlesscol", i1).Value))
                            AddSaveParam(cmdtemp, "@taxtype", .Item("taxtypecol", i1).Value)
                            AddSaveParam(cmdtemp, "@taxper", .Item("taxpercol", i1).Value)
                            AddSaveParam(cmdtemp, "@year", CurAcYear)
                            cmdtemp.ExecuteNonQuery()
                        End If
                    End With
                Next
            End If

            ' For a DC Bill, each checked challan is marked used and linked to this bill.
            ' Because of the isdcused='False' condition, a challan already used elsewhere is
            ' left unchanged; the update then affects no row and raises no error.
            If ComboBoxEdit10.Text = "DC Bill" AndAlso CheckedComboBoxEdit2.Text <> "" Then
                ' Walks every item in the list and acts only on the checked ones. The text test
                ' above merely skips the loop when nothing is shown.
                For i2 As Integer = 0 To CheckedComboBoxEdit2.Properties.Items.Count - 1
                    If CheckedComboBoxEdit2.Properties.Items(i2).CheckState = System.Windows.Forms.CheckState.Checked Then
                        ' The item value is a LedList. ItemData must match salesdcid and Name
                        ' must match dcno for the row to be updated.
                        Dim a1 As LedList = DirectCast(CheckedComboBoxEdit2.Properties.Items(i2).Value, LedList)
                        cmdtemp.Parameters.Clear()
                        ' salesdcid comes from ItemData concatenated into the statement.
                        ' customerid and compid must also match, so a challan of another customer
                        ' is never linked.
                        cmdtemp.CommandText = "Update SalesDCMain SET IsDCUsed = 'True', SalesBillID=" & salesid & " WHERE isdcused='False' and customerid=" & CustomerID & " and compid=" & MyCompanyID & " and salesdcid=" & a1.ItemData & " and dcno=@dcno"
                        AddSaveParam(cmdtemp, "@dcno", a1.Name)
                        cmdtemp.ExecuteNonQuery()
                    End If
                Next

            End If

            ' A DC Bill writes no itemtrans rows here. For other bills every grid row is
            ' written, including zero-amount rows that were left out of Salesbilldetail, with
            ' slno starting at 0.
            If ComboBoxEdit10.Text <> "DC Bill" Then
                ' With IsSingleStkSystem off, no stock rows are written here, and on the update
                ' path none are deleted either.
                If IsSingleStkSystem = True Then
                    ' Loops over every grid row with no amount test, unlike the Salesbilldetail
                    ' loop.
                    For i1 As Integer = 0 To DataGridView1.RowCount - 1
                        With DataGridView1
                            cmdtrans.Parameters.Clear()
                            ' itemtrans rows are found again by transid = this bill's ID,
                            ' transtype 'Sales Bill' and compname. The update path deletes
                            ' them by exactly those values.
                            cmdtrans.CommandText = "INSERT INTO [dbo].[itemtrans] ([year], [compid], [transid], [transdate], [transtype], " & _
                                               "[isinput], [slno], [itemname], [itemcode], [qty], [qtyunit], [free], [price], [priceunit], [amount], " & _
                                               "[mainunit], [innerunit], [unittype], [decimal], [unitnos], [compname], [billno], [partyname], " & _
                                               "[billrefno]) VALUES (@year, " & MyCompanyID & ", " & salesid & ", '" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "', 'Sales Bill', 'False', " & i1 & ", @itemname, @itemcode, " & CDec(.Item("qtycol", i1).Value) & ", @qtyunit, " & CDec(.Item("freecol", i1).Value) & ", " & CDec(.Item("pricecol", i1).Value) & ", @priceunit, " & CDec(.Item("amountcol", i1).Value) & ",  @mainunit, @innerunit, @unittype, @decplace, @unitnos, @compname, @billno, @partyname, " & CInt(TextEdit26.Text) & ");"
                            ' @year here goes to the stock database, keyed by the same accounting
                            ' year as the accounts rows.
                            AddSaveParam(cmdtrans, "@year", CurAcYear)
                            AddSaveParam(cmdtrans, "@itemname", Trim(.Item("itemnamecol", i1).Value))
                            AddSaveParam(cmdtrans, "@itemcode", Trim(.Item("itemcodecol", i1).Value))
                            AddSaveParam(cmdtrans, "@qtyunit", Trim(.Item("qtyunitcol", i1).Value))
                            AddSaveParam(cmdtrans, "@priceunit", Trim(.Item("priceunitcol", i1).Value))
                            AddSaveParam(cmdtrans, "@mainunit", Trim(.Item("mainunitcol", i1).Value))
                            AddSaveParam(cmdtrans, "@innerunit", Trim(.Item("innerunitcol", i1).Value))
                            AddSaveParam(cmdtrans, "@unittype", Trim(.Item("unittypecol", i1).Value))
                            ' The grid's decimal places go into the itemtrans column named
                            ' [decimal].
                            AddSaveParam(cmdtrans, "@decplace", .Item("decplacecol", i1).Value)
                            AddSaveParam(cmdtrans, "@unitnos", .Item("unitnoscol", i1).Value)
                            ' The company name is part of the key the update path uses to delete
                            ' these rows, so it must match GeneralSetting.MyCompanyName at both
                            ' times.
                            AddSaveParam(cmdtrans, "@compname", GeneralSetting.MyCompanyName)
                            AddSaveParam(cmdtrans, "@billno", Trim(TextEdit26.Text))
                            AddSaveParam(cmdtrans, "@partyname", Trim(TextEdit2.Text))

                            ' A failure here rolls back the stock transaction and the accounts
                            ' transaction alike, since neither has been committed yet.
                            cmdtrans.ExecuteNonQuery()
                        End With
                    Next
                End If
            End If
            ' Excise bills carry in and out times in a separate row, formatted as 12-hour
            ' times with AM/PM.
            If ComboBoxEdit11.Text = "Excise" Then
                cmdtemp.Parameters.Clear()
                ' DateEdit2 and DateEdit3 supply the in and out times. "hh" with "tt" gives, for
                ' example, 02:30:00 PM rather than 14:30:00.
                cmdtemp.CommandText = "INSERT INTO [dbo].[Salesbillextra] ([Salesbillid], [Salesbillrefno], [compid], [year], [intime], [outtime]) VALUES(" & salesid & ", @billrefno, " & MyCompanyID & ",  @year, '" & Format(DateEdit2.DateTime, "MM/dd/yyyy hh:mm:ss tt") & "', '" & Format(DateEdit3.DateTime, "MM/dd/yyyy hh:mm:ss tt") & "');"
                AddSaveParam(cmdtemp, "@billrefno", TextEdit26.Text)
                AddSaveParam(cmdtemp, "@year", CurAcYear)
                cmdtemp.ExecuteNonQuery()
            End If
            ' The commission journal needs an agent ledger, a positive commission amount and a
            ' commission ledger. And evaluates every operand, so a non-numeric TextEdit16
            ' raises an error here even when one of the IDs is 0.
            If IsSMAgent = True AndAlso (AgentLedgerID > 0 And CDec(TextEdit16.Text) > 0 And AgentComLedgerID > 0) Then

                ' The credit is written before the matching debit. Both must succeed for the
                ' journal to balance, and a failure between them is undone by rolling back tran.
                cmdtemp.Parameters.Clear()
                ' Credit to the agent and, below, a debit of the same amount to the commission
                ' ledger. Both are posted under journalno rather than refn, with vouchertype
                ' 'Journal'.
                cmdtemp.CommandText = "INSERT INTO [dbo].[transdata] ([entryrefno], [date], [DrCr], [ledgername], [debit], " & _
                                     "[credit], [ledgerid], [compid], [entrydirectly], [year], [slno], [narration], [taxtype], " & _
                                     "[taxper], [vouchertype], [vouchername], [refno], [isselected], [selid], [selvtype], [partamt]) VALUES(" & journalno & ", '" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "', 'Cr', @ledgername, '0', " & CDec(TextEdit16.Text) & ", " & AgentLedgerID & ", " & MyCompanyID & ", 'False', @year, '1', @narration, '', '0', 'Journal', 'Journal', @refno, 'False', '0', '', '0');"
                ' The agent's name from ComboBoxEdit12 goes into ledgername, while AgentLedgerID
                ' identifies the ledger.
                AddSaveParam(cmdtemp, "@ledgername", ComboBoxEdit12.Text)
                AddSaveParam(cmdtemp, "@year", CurAcYear)
                AddSaveParam(cmdtemp, "@narration", narrationstr)
                AddSaveParam(cmdtemp, "@refno", Trim(TextEdit26.Text))
                ' With no OUTPUT clause, ExecuteScalar returns no ID here. Its result is
                ' discarded, so the call works like ExecuteNonQuery.
                cmdtemp.ExecuteScalar()
                cmdtemp.Parameters.Clear()
                cmdtemp.CommandText = "UPDATE ledgermastyear SET ismodified='True' WHERE ledgerid=" & _
                                                   AgentLedgerID & " and compid=" & MyCompanyID & " and year=@year"
                AddSaveParam(cmdtemp, "@year", CurAcYear)
                cmdtemp.ExecuteNonQuery()
                cmdtemp.Parameters.Clear()
                cmdtemp.CommandText = "INSERT INTO [dbo].[transdata] ([entryrefno], [date], [DrCr], [ledgername], [debit], " & _
                                "[credit], [ledgerid], [compid], [entrydirectly], [year], [slno], [narration], [taxtype], " & _
                                "[taxper], [vouchertype], [vouchername], [refno], [isselected], [selid], [selvtype], [partamt]) VALUES(" & journalno & ", '" & _
                                  Format(DateEdit1.DateTime, "MM/dd/yyyy") & "', 'Dr', @ledgername, " & CDec(TextEdit16.Text) & ", '0', " & AgentComLedgerID & ", " & MyCompanyID & ", 'False', @year, '0', @narration, '', '0', 'Journal', 'Journal', @refno, 'False', '0', '', '0');"
                ' Debit side of the journal: the commission ledger from ComboBoxEdit17 takes the
                ' same amount as the credit, with slno 0 against the credit's slno 1.
                AddSaveParam(cmdtemp, "@ledgername", ComboBoxEdit17.Text)
                AddSaveParam(cmdtemp, "@year", CurAcYear)
                AddSaveParam(cmdtemp, "@narration", narrationstr)
                AddSaveParam(cmdtemp, "@refno", Trim(TextEdit26.Text))
                cmdtemp.ExecuteNonQuery()
                cmdtemp.Parameters.Clear()
                cmdtemp.CommandText = "UPDATE ledgermastyear SET ismodified='True' WHERE ledgerid=" & _
                                                   AgentComLedgerID & " and compid=" & MyCompanyID & " and year=@year"
                AddSaveParam(cmdtemp, "@year", CurAcYear)
                cmdtemp.ExecuteNonQuery()
                cmdtemp.Parameters.Clear()
                ' The header insert already stored journalno, whether or not a journal was posted.
                ' This statement sets the same value again and matches on salesbillid alone,
                ' without compid or year.
                cmdtemp.CommandText = "UPDATE salesbillmain SET journalno=" & journalno & " WHERE salesbillid=" & salesid
                cmdtemp.ExecuteNonQuery()
            End If
            ' Called with the bill date passed through CSDateFormat while both transactions
            ' are still open.
            CurBalance.LastDate(CDate(Format(DateEdit1.DateTime, CSDateFormat)))
        Else ''update part
            ' New bills need the RSave right; existing bills need RModify.
            If GeneralSetting.HaveRight(Name, "RModify") = False Then
                ' As on the insert path, the refusal comes after both transactions began, so they
                ' are rolled back and both connections disposed here.
                MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
                tran.Rollback()
                trans.Rollback()
                conn.Dispose()
                msconn.Dispose()
                Exit Sub
            End If
            ' A bill with payment received is not touched; only the warning is shown. The
            ' empty transactions are still committed afterwards, and the print prompt still
            ' appears.
            If IsPaid = False Then

                cmdtemp.Parameters.Clear()
                ' Updates the header in place, keeping its Salesbillid; rows with
                ' isotherbill='True' are never matched. transrefno stays ExTransRefNumber, so
                ' the re-posted Sales rows reuse the old voucher number. transid is set
                ' separately once the new party debit exists.
                cmdtemp.CommandText = "UPDATE Salesbillmain SET charge=" & CDec(TextEdit32.Text) & ", weight=" & CDec(TextEdit33.Text) & ", lrdate=@lrdate, duedate='" & Format(DateEdit6.DateTime, "MM/dd/yyyy") & "', bankid=" & BankID & ", bankname=@bankname, iscancelled='False', remarks=@remarks, manpo=@manpo, mandc=@mandc, pricelistno=@pricelistno, pcompname=@pcompname, pstreet=@pstreet, parea=@parea, pplace=@pplace, AgentAmt=" & CDec(TextEdit16.Text) & ", journalno=" & ExJournalNumber & ", agentcomledger=@agentcomledger, agentcomledgerid=" & AgentComLedgerID & ",  agent=@agent, agentid=" & AgentLedgerID & ", agentper=" & CDec(TextEdit15.Text) & ", Salesdate='" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "', Customername=@custname, street=@street, area=@area, place=@place, pincode=@pincode, ledgerid=" & LedgerID & ", CustomerID=" & CustomerID & ", Salesledger=@salesledger, Salesledgerid=" & SalesLedgerID & ", SalesVName=@salesvname, creditcash=@creditcash, billtype=@billtype, ponos=@ponos, ponosid=@ponosid, podate=@podate, dcnos=@dcnos, dcnosid=@dcnosid, dcdate=@dcdate, subtotal=" & CDec(Label2.Text) & ", roff=" & CDec(TextEdit17.Text) & ", billamount=" & CDec(Label1.Text) & ", transportname=@transportname, vehicleno=@vehicleno, receiptno=@receiptno, freight=@freight, packingdetails=@packingdetails, transrefno=" & ExTransRefNumber & ", salesmanname=@salesmanname, salesmanempid=" & SalesExID & ", cashledgerid=" & CashLedgerId & ", cashledgername=@cashledgername, destination=@destination, payterms='' WHERE isotherbill='False' and Salesbillid=" & SalesBillID & " and compid=" & MyCompanyID & " and year=@year"
                ' The UPDATE does not set Salesbillrefno. A bill number changed on the form
                ' therefore reaches the child rows and postings but not the header's stored
                ' number.
                AddSaveParam(cmdtemp, "@lrdate", Trim(TextEdit31.Text))
                AddSaveParam(cmdtemp, "@bankname", ComboBoxEdit18.Text)
                AddSaveParam(cmdtemp, "@remarks", Trim(TextEdit28.Text))
                AddSaveParam(cmdtemp, "@manpo", Trim(TextEdit10.Text))
                AddSaveParam(cmdtemp, "@mandc", Trim(TextEdit27.Text))
                AddSaveParam(cmdtemp, "@pricelistno", ComboBoxEdit19.Text)
                ' Here @pcompname is trimmed and @dcnos is not, the reverse of the insert path. An
                ' edited bill can therefore store these two with different surrounding spaces than
                ' a new bill.
                AddSaveParam(cmdtemp, "@pcompname", Trim(ComboBoxEdit13.Text))
                AddSaveParam(cmdtemp, "@pstreet", ComboBoxEdit14.Text)
                AddSaveParam(cmdtemp, "@parea", ComboBoxEdit15.Text)
                AddSaveParam(cmdtemp, "@pplace", ComboBoxEdit16.Text)
                AddSaveParam(cmdtemp, "@agentcomledger", ComboBoxEdit17.Text)
                AddSaveParam(cmdtemp, "@agent", ComboBoxEdit12.Text)
                AddSaveParam(cmdtemp, "@custname", Trim(TextEdit2.Text))
                AddSaveParam(cmdtemp, "@street", Trim(TextEdit3.Text))
                AddSaveParam(cmdtemp, "@area", Trim(TextEdit4.Text))
                AddSaveParam(cmdtemp, "@place", Trim(TextEdit5.Text))
                AddSaveParam(cmdtemp, "@pincode", Trim(TextEdit6.Text))
                AddSaveParam(cmdtemp, "@salesledger", ComboBoxEdit8.Text)
                AddSaveParam(cmdtemp, "@salesvname", ComboBoxEdit11.Text)
                AddSaveParam(cmdtemp, "@creditcash", ComboBoxEdit9.Text)
                AddSaveParam(cmdtemp, "@billtype", ComboBoxEdit10.Text)
                AddSaveParam(cmdtemp, "@ponos", Trim(CheckedComboBoxEdit1.Text))
                AddSaveParam(cmdtemp, "@ponosid", CStr(CheckedComboBoxEdit1.Tag))
                AddSaveParam(cmdtemp, "@podate", Trim(TextEdit11.Text))
                AddSaveParam(cmdtemp, "@dcnos", CheckedComboBoxEdit2.Text)
                AddSaveParam(cmdtemp, "@dcnosid", CStr(CheckedComboBoxEdit2.Tag))
                AddSaveParam(cmdtemp, "@dcdate", Trim(TextEdit13.Text))
                AddSaveParam(cmdtemp, "@transportname", Trim(TextEdit8.Text))
                AddSaveParam(cmdtemp, "@vehicleno", Trim(TextEdit9.Text))
                AddSaveParam(cmdtemp, "@receiptno", Trim(TextEdit7.Text))
                AddSaveParam(cmdtemp, "@freight", ComboBoxEdit7.Text)
                AddSaveParam(cmdtemp, "@packingdetails", Trim(TextEdit1.Text))
                AddSaveParam(cmdtemp, "@salesmanname", ComboBoxEdit1.Text)
                AddSaveParam(cmdtemp, "@cashledgername", CashLedgerName)
                AddSaveParam(cmdtemp, "@destination", TextEdit12.Text)
                AddSaveParam(cmdtemp, "@year", CurAcYear)
                ' If no row matches, for instance when isotherbill is 'True' or the year differs,
                ' nothing is updated and no error arises. The deletes and re-inserts below still
                ' run.
                cmdtemp.ExecuteNonQuery()
                ''''''''for item desc for credit purchase
                If UseSalesDescFrPurchase = True Then
                    ' The description flags are cleared from the detail rows as they stand
                    ' before the DELETE further down, because those rows are the only record
                    ' of which descriptions this bill had taken. The read runs on its own
                    ' connection outside the transaction, while the flag updates go through
                    ' cmdtemp inside it. The re-inserted lines mark their descriptions again
                    ' in the item loop below.
                    Dim connection1 As String = ConfigurationManager.AppSettings("MyConnectionString")
                    Using conn1 As New SqlConnection(connection1)
                        conn1.Open()
                        ' Matches by bill ID, company and year, the same keys the DELETE of
                        ' Salesbilldetail uses. The flags cleared are therefore exactly those of
                        ' the rows about to go.
                        Dim cmd2 As SqlCommand = New SqlCommand("SELECT description, itemid FROM salesbilldetail WHERE Salesbillid=" & SalesBillID & " and compid=" & MyCompanyID & " and year=@year", conn1)
                        AddSaveParam(cmd2, "@year", CurAcYear)
                        ' CloseConnection ties the connection's lifetime to the reader, and the
                        ' Using block disposes conn1 once the loop ends.
                        Dim copyRecords As SqlDataReader = cmd2.ExecuteReader(CommandBehavior.CloseConnection)
                        With copyRecords
                            If .HasRows Then
                                While .Read()
                                    cmdtemp.Parameters.Clear()
                                    cmdtemp.CommandText = "UPDATE purbilldetail SET IsDescSelected='False' WHERE itemid=@itemid and description=@description and compid=" & MyCompanyID & ""
                                    ' Values come straight from the reader, so a DBNull
                                    ' description is matched as an empty string through
                                    ' AddSaveParam.
                                    AddSaveParam(cmdtemp, "@itemid", copyRecords("itemid"))
                                    AddSaveParam(cmdtemp, "@description", copyRecords("description"))
                                    cmdtemp.ExecuteNonQuery()
                                    ' @itemid and @description from the purchase update are still
                                    ' in the list and serve this statement and the three after it.
                                    cmdtemp.CommandText = "UPDATE itemmastersub SET IsSent='False' WHERE compid=" & MyCompanyID & " and itemid=@itemid and boxno=@description"
                                    cmdtemp.ExecuteNonQuery()
                                    cmdtemp.CommandText = "UPDATE salesreturndetail SET IsDescSelected='False' WHERE itemid=@itemid and description=@description and compid=" & MyCompanyID & ""
                                    cmdtemp.ExecuteNonQuery()
                                    cmdtemp.CommandText = "UPDATE subindcsub SET IsDescSelected='False' WHERE itemid=@itemid and description=@description and compid=" & MyCompanyID & ""
                                    cmdtemp.ExecuteNonQuery()
                                    ' Only Direct Bill sub-bill details are cleared, the same set
                                    ' that the item loop flags.
                                    cmdtemp.CommandText = "UPDATE SubBillDetail SET IsDescSelected = 'False' " & _
                                                          "FROM SubBillMain INNER JOIN SubBillDetail ON SubBillMain.SubBillID = SubBillDetail.SubBillID " & _
                                                            "WHERE SubBillDetail.ItemID =@itemid AND (SubBillDetail.CompID =" & MyCompanyID & ") AND " & _
                                                          "(SubBillDetail.Description = @description) AND (SubBillMain.BillType = 'Direct Bill')"
                                    cmdtemp.ExecuteNonQuery()

                                End While
                            End If
                        End With
                    End Using
                End If

                cmdtemp.Parameters.Clear()
                ' @year is added before the text is set and stays in the list for the three
                ' deletes that follow.
                AddSaveParam(cmdtemp, "@year", CurAcYear)
                ' Lines, charges and Excise times are removed here and re-inserted later under the
                ' same SalesBillID, so their row identities are not kept.
                cmdtemp.CommandText = "DELETE from Salesbilldetail WHERE Salesbillid=" & SalesBillID & " and compid=" & MyCompanyID & " and year=@year"
                cmdtemp.ExecuteNonQuery()
                cmdtemp.CommandText = "DELETE from Salesbillsub WHERE Salesbillid=" & SalesBillID & " and compid=" & MyCompanyID & " and year=@year"
                cmdtemp.ExecuteNonQuery()
                cmdtemp.CommandText = "DELETE from Salesbillextra WHERE Salesbillid=" & SalesBillID & " and compid=" & MyCompanyID & " and year=@year"
                cmdtemp.ExecuteNonQuery()
                ' ExRefNo, the bill number as loaded, identifies the old postings. The re-posted
                ' rows use the current text, and the old ones are removed by the old number, so a
                ' renumbered bill keeps only the new postings.
                AddSaveParam(cmdtemp, "@refno", ExRefNo)
                ' The ledgers behind the old Sales postings are flagged as modified before
                ' those postings are deleted. After the DELETE below, this join would find no
                ' rows, so the two statements cannot swap places. The parameter list still
                ' holds @year from above and gains @refno here, and both stay in place for the
                ' deletes that follow.
                cmdtemp.CommandText = "Update LedgerMastYear SET IsModified = 'True' FROM LedgerMastYear INNER JOIN TransData ON LedgerMastYear.LedgerID = TransData.LedgerID " & _
                                      "WHERE transdata.ledgerid=ledgermastyear.ledgerid and (TransData.VoucherType = 'Sales') AND (TransData.EntryRefno = " & ExTransRefNumber & ") AND " & _
                                       "(TransData.Refno = @refno) AND (TransData.EntryDirectly = 'False') and TransData.CompID =" & MyCompanyID & " AND (TransData.Year =@year)"
                cmdtemp.ExecuteNonQuery()
                ' Removes only postings generated from a bill (entrydirectly='False') under
                ' the old voucher number and the old bill number ExRefNo. The new rows are
                ' written with the current bill number text.
                cmdtemp.CommandText = "DELETE from transdata WHERE entrydirectly='False' and refno=@refno and entryrefno=" & ExTransRefNumber & " and vouchertype='Sales' and compid=" & MyCompanyID & " and year=@year"
                cmdtemp.ExecuteNonQuery()
                ' The old commission journal is removed only when the bill had one. A new one,
                ' if still due, is written further down.
                If ExJournalNumber > 0 Then
                    ' The commission journal was written with the bill number as @refno, so it is
                    ' found only when ExRefNo equals that number.
                    cmdtemp.CommandText = "DELETE from transdata WHERE entrydirectly='False' and refno=@refno and entryrefno=" & ExJournalNumber & " and vouchername='Journal' and vouchertype='Journal' and compid=" & MyCompanyID & " and year=@year"
                    cmdtemp.ExecuteNonQuery()
                End If

                ' Stock rows are deleted through cmdtrans inside the stock transaction. They
                ' are matched by company name, company, year, 'Sales Bill' and this bill's ID.
                If IsSingleStkSystem = True Then
                    ' This runs for DC Bills too. A bill changed from another type to DC Bill
                    ' loses its old stock rows here, and the type check further down writes none
                    ' back.
                    cmdtrans.Parameters.Clear()
                    cmdtrans.CommandText = "DELETE FROM itemtrans WHERE compname=@compname and compid=" & MyCompanyID & " and year=@year and transtype='Sales Bill' and transid=" & SalesBillID
                    AddSaveParam(cmdtrans, "@compname", GeneralSetting.MyCompanyName)
                    AddSaveParam(cmdtrans, "@year", CurAcYear)
                    cmdtrans.ExecuteNonQuery()
                End If

                ' CashBillPayID receives the TransID of the new party debit and stays 0 when
                ' the bill is neither Credit nor Cash.
                CashBillPayID = 0
                ' Same Credit/Cash split as a new bill, but posted under ExTransRefNumber, so the
                ' voucher keeps its original number.
                If ComboBoxEdit9.Text = "Credit Bill" Then
                    cmdtemp.Parameters.Clear()
                    cmdtemp.CommandText = "INSERT INTO [dbo].[transdata] ([entryrefno], [date], [DrCr], [ledgername], [debit], " & _
                                           "[credit], [ledgerid], [compid], [entrydirectly], [year], [slno], [narration], [taxtype], " & _
                                           "[taxper], [vouchertype], [vouchername], [refno], [isselected], [selid], [selvtype], [partamt]) OUTPUT INSERTED.TransID " & _
                                             "VALUES(" & ExTransRefNumber & ", '" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "', 'Dr', @ledgername, " & _
                                                      CDec(Label1.Text) & ", '0', " & LedgerID & ",  " & MyCompanyID & ", 'False', @year, '0', @narration, '', '0', 'Sales', @vouchername, @refno, 'False', '0', '', '0');"
                    AddSaveParam(cmdtemp, "@ledgername", Trim(TextEdit2.Text))
                    AddSaveParam(cmdtemp, "@year", CurAcYear)
                    AddSaveParam(cmdtemp, "@narration", narrationstr)
                    AddSaveParam(cmdtemp, "@vouchername", ComboBoxEdit11.Text)
                    AddSaveParam(cmdtemp, "@refno", Trim(TextEdit26.Text))
                    ' The new party debit's TransID, which the header update below stores as
                    ' transid.
                    CashBillPayID = cmdtemp.ExecuteScalar
                    cmdtemp.Parameters.Clear()
                    cmdtemp.CommandText = "UPDATE ledgermastyear SET ismodified='True' WHERE ledgerid=" & _
                                                         LedgerID & " and compid=" & MyCompanyID & " and year=@year"
                    AddSaveParam(cmdtemp, "@year", CurAcYear)
                    cmdtemp.ExecuteNonQuery()
                ElseIf ComboBoxEdit9.Text = "Cash Bill" Then
                    cmdtemp.Parameters.Clear()
                    cmdtemp.CommandText = "INSERT INTO [dbo].[transdata] ([entryrefno], [date], [DrCr], [ledgername], [debit], " & _
                                           "[credit], [ledgerid], [compid], [entrydirectly], [year], [slno], [narration], [taxtype], " & _
                                           "[taxper], [vouchertype], [vouchername], [refno], [isselected], [selid], [selvtype], [partamt]) OUTPUT INSERTED.TransID " & _
                                             "VALUES(" & ExTransRefNumber & ", '" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "', 'Dr', @ledgername, " & _
                                                      CDec(Label1.Text) & ", '0', " & CashLedgerId & ",  " & MyCompanyID & ", 'False', @year, '0', @narration, '', '0', 'Sales', @vouchername, @refno, 'False', '0', '', '0');"
                    AddSaveParam(cmdtemp, "@ledgername", CashLedgerName)
                    AddSaveParam(cmdtemp, "@year", CurAcYear)
                    AddSaveParam(cmdtemp, "@narration", narrationstr)
                    AddSaveParam(cmdtemp, "@vouchername", ComboBoxEdit11.Text)
                    AddSaveParam(cmdtemp, "@refno", Trim(TextEdit26.Text))
                    CashBillPayID = cmdtemp.ExecuteScalar
                    cmdtemp.Parameters.Clear()
                    cmdtemp.CommandText = "UPDATE ledgermastyear SET ismodified='True' WHERE ledgerid=" & _
                                                         CashLedgerId & " and compid=" & MyCompanyID & " and year=@year"
                    AddSaveParam(cmdtemp, "@year", CurAcYear)
                    cmdtemp.ExecuteNonQuery()
                End If
                cmdtemp.Parameters.Clear()
                ' Stores the new party debit TransID in the header. The row is also matched on
                ' Salesbillrefno, so it is updated only when the stored bill number equals the
                ' current text of TextEdit26.
                cmdtemp.CommandText = "UPDATE Salesbillmain SET transid=" & CashBillPayID & " WHERE Salesbillid=" & SalesBillID & " and Salesbillrefno=@billrefno and compid=" & MyCompanyID & " and year=@year"
                ' The untrimmed text is compared with the header's stored number, which this save
                ' did not change.
                AddSaveParam(cmdtemp, "@billrefno", TextEdit26.Text)
                AddSaveParam(cmdtemp, "@year", CurAcYear)
                cmdtemp.ExecuteNonQuery()
                cmdtemp.Parameters.Clear()
                ' Sales credit under the old voucher number, with subtotal plus round-off. For
                ' example, 1000.00 and -0.40 give 999.60.
                cmdtemp.CommandText = "INSERT INTO [dbo].[transdata] ([entryrefno], [date], [DrCr], [ledgername], [debit], " & _
                            "[credit], [ledgerid], [compid], [entrydirectly], [year], [slno], [narration], [taxtype], " & _
                            "[taxper], [vouchertype], [vouchername], [refno], [isselected], [selid], [selvtype], [partamt]) VALUES(" & ExTransRefNumber & ", '" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "', 'Cr', @ledgername, '0', " & CDec(Label2.Text) + CDec(TextEdit17.Text) & ", " & SalesLedgerID & ",  " & MyCompanyID & ", 'False', @year, '1', @narration, '', '0', 'Sales', @vouchername, @refno, 'False', '0', '', '0');"
                AddSaveParam(cmdtemp, "@ledgername", ComboBoxEdit8.Text)
                AddSaveParam(cmdtemp, "@year", CurAcYear)
                AddSaveParam(cmdtemp, "@narration", narrationstr)
                AddSaveParam(cmdtemp, "@vouchername", ComboBoxEdit11.Text)
                AddSaveParam(cmdtemp, "@refno", Trim(TextEdit26.Text))
                cmdtemp.ExecuteNonQuery()
                cmdtemp.Parameters.Clear()
                cmdtemp.CommandText = "UPDATE ledgermastyear SET ismodified='True' WHERE ledgerid=" & _
                                     SalesLedgerID & " and compid=" & MyCompanyID & " and year=@year"
                AddSaveParam(cmdtemp, "@year", CurAcYear)
                cmdtemp.ExecuteNonQuery()
                ' Lines are re-inserted under the existing SalesBillID with the same rules as
                ' a new bill: positive amounts only, slno from the grid index, and the
                ' description flags set again.
                For i As Integer = 0 To DataGridView1.RowCount - 1
                    ' Same per-row walk and positive-amount rule as the insert loop, keyed here by
                    ' the existing SalesBillID.
                    With DataGridView1
                        If CDec(.Item("amountcol", i).Value) > 0 Then
                            cmdtemp.Parameters.Clear()
                            cmdtemp.CommandText = "INSERT INTO [dbo].[Salesbilldetail] ([Salesbillid], [Salesbillrefno], [year], [compid], [CustomerID], [ledgerid], [slno], [itemcode]" & _
                                                   ", [itemname], [qty], [qtyunit], [free], [price], [priceunit], [dis], [sdis], [amount], [itemid], [mainunit]" & _
                                                   ", [innerunit], [unittype], [decplace], [unitnos], [Salesper], [dutytype], [vatper], [description], " & _
                                                   "[purprice], [iscancelled], [salesordid], [godname], [godid], [subunit]) VALUES(" & SalesBillID & ", " & Val(TextEdit26.Text) & ", @year, " & MyCompanyID & ", " & CustomerID & ", " & LedgerID & ", " & i + 1 & " , @itemcode, @itemname, " & CDec(.Item("qtycol", i).Value) & ", @qtyunit, " & CDec(.Item("freecol", i).Value) & ", " & CDec(.Item("pricecol", i).Value) & ", @priceunit,  " & CDec(.Item("discol", i).Value) & ", " & CDec(.Item("schemediscol", i).Value) & ", " & CDec(.Item("amountcol", i).Value) & ",  @itemid, @mainunit, @innerunit, @unittype, @decplace, @unitnos, @salesper, @dutytype, " & CDec(.Item("vatpercol", i).Value) & ", @description, " & CDec(.Item("purpricecol", i).Value) & ", 'False', " & CInt(.Item("salesordidcol", i).Value) & ", @godname, @godid, " & CInt(.Item("subunitcol", i).Value) & ");"
                            AddSaveParam(cmdtemp, "@year", CurAcYear)
                            AddSaveParam(cmdtemp, "@itemcode", Trim(.Item("itemcodecol", i).Value))
                            AddSaveParam(cmdtemp, "@itemname", Trim(.Item("itemnamecol", i).Value))
                            AddSaveParam(cmdtemp, "@qtyunit", Trim(.Item("qtyunitcol", i).Value))
                            AddSaveParam(cmdtemp, "@priceunit", Trim(.Item("priceunitcol", i).Value))
                            AddSaveParam(cmdtemp, "@itemid", .Item("itemidcol", i).Value)
                            AddSaveParam(cmdtemp, "@mainunit", Trim(.Item("mainunitcol", i).Value))
                            AddSaveParam(cmdtemp, "@innerunit", Trim(.Item("innerunitcol", i).Value))
                            AddSaveParam(cmdtemp, "@unittype", Trim(.Item("unittypecol", i).Value))
                            AddSaveParam(cmdtemp, "@decplace", .Item("decplacecol", i).Value)
                            AddSaveParam(cmdtemp, "@unitnos", .Item("unitnoscol", i).Value)
                            AddSaveParam(cmdtemp, "@salesper", Trim(.Item("Salespercol", i).Value))
                            AddSaveParam(cmdtemp, "@dutytype", .Item("dutytypecol", i).Value)
                            AddSaveParam(cmdtemp, "@description", CStr(.Item("descriptioncol", i).Value))
                            AddSaveParam(cmdtemp, "@godname", .Item("godnamecol", i).Value)
                            ' On the insert path godid is concatenated through CInt; here it goes
                            ' as a parameter. A Nothing or DBNull cell therefore becomes an empty
                            ' string instead of 0 or an error.
                            AddSaveParam(cmdtemp, "@godid", .Item("godidcol", i).Value)
                            cmdtemp.ExecuteNonQuery()
                            If UpdatePrice = True Then
                                cmdtemp.Parameters.Clear()
                                cmdtemp.CommandText = "UPDATE itemmaster set salesrate=" & CDec(.Item("pricecol", i).Value) & " WHERE itemid=@itemid and compid=" & MyCompanyID & ""
                                AddSaveParam(cmdtemp, "@itemid", .Item("itemidcol", i).Value)
                                cmdtemp.ExecuteNonQuery()
                            End If
                            If UseSalesDescFrPurchase = True Then
                                cmdtemp.Parameters.Clear()
                                cmdtemp.CommandText = "UPDATE purbilldetail SET IsDescSelected='True' WHERE compid=" & MyCompanyID & " and itemid=@itemid and description=@description"
                                AddSaveParam(cmdtemp, "@itemid", .Item("itemidcol", i).Value)
                                AddSaveParam(cmdtemp, "@description", CStr(.Item("descriptioncol", i).Value))
                                cmdtemp.ExecuteNonQuery()
                                ' As in the insert loop, @itemid and @description added for the
                                ' purchase update carry over to this statement and the next three.
                                cmdtemp.CommandText = "UPDATE itemmastersub SET IsSent='True' WHERE compid=" & MyCompanyID & " and itemid=@itemid and boxno=@description"
                                cmdtemp.ExecuteNonQuery()
                                cmdtemp.CommandText = "UPDATE salesreturndetail SET IsDescSelected='True' WHERE compid=" & MyCompanyID & " and itemid=@itemid and description=@description"
                                cmdtemp.ExecuteNonQuery()
                                cmdtemp.CommandText = "UPDATE subindcsub SET IsDescSelected='True' WHERE itemid=@itemid and description=@description and compid=" & MyCompanyID & ""
                                cmdtemp.ExecuteNonQuery()
                                cmdtemp.CommandText = "UPDATE SubBillDetail SET IsDescSelected = 'True' " & _
                                                      "FROM SubBillMain INNER JOIN SubBillDetail ON SubBillMain.SubBillID = SubBillDetail.SubBillID " & _
                                                        "WHERE SubBillDetail.ItemID =@itemid AND (SubBillDetail.CompID =" & MyCompanyID & ") AND " & _
                                                      "(SubBillDetail.Description = @description) AND (SubBillMain.BillType = 'Direct Bill')"
                                cmdtemp.ExecuteNonQuery()
                            End If
                        End If
                    End With
                Next
                ' Charges are re-posted under ExTransRefNumber with the same Add/Less split
                ' and slno offsets as a new bill.
                If DataGridView2.RowCount > 0 Then
                    For i1 As Integer = 0 To DataGridView2.RowCount - 1
                        With DataGridView2
                            If CDec(.Item("amountcol1", i1).Value) > 0 Then
                                ' Only an exact "Add" credits the charge ledger; every other value
                                ' debits it, as on the insert path.
                                If .Item("addlesscol", i1).Value = "Add" Then
                                    DrCr = "Cr"
                                    SalesLedAmt = CDec(.Item("amountcol1", i1).Value)
                                    PartyAmt = 0
                                Else
                                    DrCr = "Dr"
                                    PartyAmt = CDec(.Item("amountcol1", i1).Value)
                                    SalesLedAmt = 0
                                End If
                                cmdtemp.Parameters.Clear()
                                cmdtemp.CommandText = "INSERT INTO [dbo].[transdata] ([entryrefno], [date], [DrCr], [ledgername], [debit], " & _
                                                    "[credit], [ledgerid], [compid], [entrydirectly], [year], [slno], [narration], [taxtype], " & _
                                                    "[taxper], [vouchertype], [vouchername], [refno], [isselected], [selid], [selvtype], [partamt]) OUTPUT INSERTED.TransID " & _
                                                    "VALUES(" & ExTransRefNumber & ", '" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "', '" & DrCr & "', @ledgername, " & PartyAmt & ", " & SalesLedAmt & ", @ledgerid, " & MyCompanyID & ", 'False', @year, " & i1 + 2 & ", @narration, @taxtype, " & CDec(.Item("taxpercol", i1).Value) & ", 'Sales', @vouchername, @refno, 'False', '0', '', '0');"
                                AddSaveParam(cmdtemp, "@ledgername", .Item("detailscol", i1).Value)
                                AddSaveParam(cmdtemp, "@ledgerid", .Item("ledgeridcol1", i1).Value)
                                AddSaveParam(cmdtemp, "@year", CurAcYear)
                                AddSaveParam(cmdtemp, "@narration", narrationstr)
                                AddSaveParam(cmdtemp, "@taxtype", .Item("taxtypecol", i1).Value)
                                AddSaveParam(cmdtemp, "@vouchername", ComboBoxEdit11.Text)
                                AddSaveParam(cmdtemp, "@refno", Trim(TextEdit26.Text))
                                ' The header's transid was stored before this loop, so overwriting
                                ' CashBillPayID with each charge's TransID leaves the header
                                ' unchanged.
                                CashBillPayID = cmdtemp.ExecuteScalar
                                cmdtemp.Parameters.Clear()
                                cmdtemp.CommandText = "UPDATE ledgermastyear SET ismodified='True' WHERE ledgerid=@ledgerid" & _
                                                       " and compid=" & MyCompanyID & " and year=@year"
                                AddSaveParam(cmdtemp, "@ledgerid", .Item("ledgeridcol1", i1).Value)
                                AddSaveParam(cmdtemp, "@year", CurAcYear)
                                cmdtemp.ExecuteNonQuery()

                                cmdtemp.Parameters.Clear()
                                ' Salesbillsub rows keep slno from the grid index, as on the
                                ' insert path.
                                cmdtemp.CommandText = "INSERT INTO [dbo].[Salesbillsub] ([Salesbillid], [Salesbillrefno], [CustomerID], [ledgerid], [ledgername], [addless], [amount], [taxtype], [taxper], [compid], [year], [slno]) VALUES(" & SalesBillID & ", @billrefno, " & CustomerID & ", @ledgerid, @ledgername, @addless, " & CDec(.Item("amountcol1", i1).Value) & ", @taxtype, @taxper, " & MyCompanyID & ",  @year, " & i1 + 1 & ");"
                                AddSaveParam(cmdtemp, "@billrefno", TextEdit26.Text)
                                AddSaveParam(cmdtemp, "@ledgerid", .Item("ledgeridcol1", i1).Value)
                                AddSaveParam(cmdtemp, "@ledgername", Trim(.Item("detailscol", i1).Value))
                                AddSaveParam(cmdtemp, "@addless", Trim(.Item("addlesscol", i1).Value))
                                AddSaveParam(cmdtemp, "@taxtype", .Item("taxtypecol", i1).Value)
                                AddSaveParam(cmdtemp, "@taxper", .Item("taxpercol", i1).Value)
                                AddSaveParam(cmdtemp, "@year", CurAcYear)
                                cmdtemp.ExecuteNonQuery()
                            End If
                        End With
                    Next
                End If
                ' Stock rows are rewritten under the existing bill ID on the stock
                ' transaction, again only for bills other than DC Bill.
                If ComboBoxEdit10.Text <> "DC Bill" Then
                    If IsSingleStkSystem = True Then
                        For i1 As Integer = 0 To DataGridView1.RowCount - 1
                            With DataGridView1
                                cmdtrans.Parameters.Clear()
                                ' slno is the zero-based grid index, and every grid row is
                                ' written, including rows left out of Salesbilldetail.
                                cmdtrans.CommandText = "INSERT INTO [dbo].[itemtrans] ([year], [compid], [transid], [transdate], [transtype], " & _
                                                   "[isinput], [slno], [itemname], [itemcode], [qty], [qtyunit], [free], [price], [priceunit], [amount], " & _
                                                   "[mainunit], [innerunit], [unittype], [decimal], [unitnos], [compname], [billno], [partyname], " & _
                                                   "[billrefno]) VALUES (@year, " & MyCompanyID & ", " & SalesBillID & ", '" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "', 'Sales Bill', 'False', " & i1 & ", @itemname, @itemcode, " & CDec(.Item("qtycol", i1).Value) & ", @qtyunit, " & CDec(.Item("freecol", i1).Value) & ", " & CDec(.Item("pricecol", i1).Value) & ", @priceunit, " & CDec(.Item("amountcol", i1).Value) & ",  @mainunit, @innerunit, @unittype, @decplace, @unitnos, @compname, @billno, @partyname, " & CInt(TextEdit26.Text) & ");"
                                AddSaveParam(cmdtrans, "@year", CurAcYear)
                                AddSaveParam(cmdtrans, "@itemname", Trim(.Item("itemnamecol", i1).Value))
                                AddSaveParam(cmdtrans, "@itemcode", Trim(.Item("itemcodecol", i1).Value))
                                AddSaveParam(cmdtrans, "@qtyunit", Trim(.Item("qtyunitcol", i1).Value))
                                AddSaveParam(cmdtrans, "@priceunit", Trim(.Item("priceunitcol", i1).Value))
                                AddSaveParam(cmdtrans, "@mainunit", Trim(.Item("mainunitcol", i1).Value))
                                AddSaveParam(cmdtrans, "@innerunit", Trim(.Item("innerunitcol", i1).Value))
                                AddSaveParam(cmdtrans, "@unittype", Trim(.Item("unittypecol", i1).Value))
                                AddSaveParam(cmdtrans, "@decplace", .Item("decplacecol", i1).Value)
                                AddSaveParam(cmdtrans, "@unitnos", .Item("unitnoscol", i1).Value)
                                ' Must match the compname used by the delete above, or the next
                                ' edit's delete would not find these rows.
                                AddSaveParam(cmdtrans, "@compname", GeneralSetting.MyCompanyName)
                                AddSaveParam(cmdtrans, "@billno", Trim(TextEdit26.Text))
                                AddSaveParam(cmdtrans, "@partyname", Trim(TextEdit2.Text))
                                ' When stock rows are written, a non-numeric bill number first
                                ' fails at the CInt of billrefno on this path, since the detail
                                ' rows used Val. ErrVen then undoes every change made so far.
                                cmdtrans.ExecuteNonQuery()
                            End With
                        Next
                    End If
                End If
                If ComboBoxEdit11.Text = "Excise" Then
                    cmdtemp.Parameters.Clear()
                    ' The Excise row deleted above is written again only while the voucher name is
                    ' still Excise; switching to another voucher name drops it.
                    cmdtemp.CommandText = "INSERT INTO [dbo].[Salesbillextra] ([Salesbillid], [Salesbillrefno], [compid], [year], [intime], [outtime]) VALUES(" & SalesBillID & ", @billrefno, " & MyCompanyID & ",  @year, '" & Format(DateEdit2.DateTime, "MM/dd/yyyy hh:mm:ss tt") & "', '" & Format(DateEdit3.DateTime, "MM/dd/yyyy hh:mm:ss tt") & "');"
                    AddSaveParam(cmdtemp, "@billrefno", TextEdit26.Text)
                    AddSaveParam(cmdtemp, "@year", CurAcYear)
                    cmdtemp.ExecuteNonQuery()
                End If
                ' Same condition as for a new bill. When it fails, the old journal, already
                ' deleted above, is not replaced.
                If IsSMAgent = True AndAlso (AgentLedgerID > 0 And CDec(TextEdit16.Text) > 0 And AgentComLedgerID > 0) Then
                    ' An existing journal number is reused, so the commission journal keeps
                    ' its voucher number. A bill that had none gets the journalno fetched at
                    ' the start.
                    If ExJournalNumber > 0 Then
                        cmdtemp.Parameters.Clear()
                        cmdtemp.CommandText = "INSERT INTO [dbo].[transdata] ([entryrefno], [date], [DrCr], [ledgername], [debit], " & _
                                                     "[credit], [ledgerid], [compid], [entrydirectly], [year], [slno], [narration], [taxtype], " & _
                                                     "[taxper], [vouchertype], [vouchername], [refno], [isselected], [selid], [selvtype], [partamt]) VALUES(" & ExJournalNumber & ", '" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "', 'Cr', @ledgername, '0', " & CDec(TextEdit16.Text) & ", " & AgentLedgerID & ", " & MyCompanyID & ", 'False', @year, '1', @narration, '', '0', 'Journal', 'Journal', @refno, 'False', '0', '', '0');"
                        AddSaveParam(cmdtemp, "@ledgername", ComboBoxEdit12.Text)
                        AddSaveParam(cmdtemp, "@year", CurAcYear)
                        AddSaveParam(cmdtemp, "@narration", narrationstr)
                        AddSaveParam(cmdtemp, "@refno", Trim(TextEdit26.Text))
                        ' ExecuteScalar without an OUTPUT clause; the result is discarded.
                        cmdtemp.ExecuteScalar()
                        cmdtemp.Parameters.Clear()
                        cmdtemp.CommandText = "UPDATE ledgermastyear SET ismodified='True' WHERE ledgerid=" & _
                                            AgentLedgerID & " and compid=" & MyCompanyID & " and year=@year"
                        AddSaveParam(cmdtemp, "@year", CurAcYear)
                        cmdtemp.ExecuteNonQuery()
                        cmdtemp.Parameters.Clear()
                        cmdtemp.CommandText = "INSERT INTO [dbo].[transdata] ([entryrefno], [date], [DrCr], [ledgername], [debit], " & _
                                      "[credit], [ledgerid], [compid], [entrydirectly], [year], [slno], [narration], [taxtype], " & _
                                      "[taxper], [vouchertype], [vouchername], [refno], [isselected], [selid], [selvtype], [partamt]) VALUES(" & ExJournalNumber & ", '" & _
                                      Format(DateEdit1.DateTime, "MM/dd/yyyy") & "', 'Dr', @ledgername, " & CDec(TextEdit16.Text) & ", '0', " & AgentComLedgerID & ", " & MyCompanyID & ", 'False', @year, '0', @narration, '', '0', 'Journal', 'Journal', @refno, 'False', '0', '', '0');"
                        AddSaveParam(cmdtemp, "@ledgername", ComboBoxEdit17.Text)
                        AddSaveParam(cmdtemp, "@year", CurAcYear)
                        AddSaveParam(cmdtemp, "@narration", narrationstr)
                        AddSaveParam(cmdtemp, "@refno", Trim(TextEdit26.Text))
                        cmdtemp.ExecuteNonQuery()
                        cmdtemp.Parameters.Clear()
                        cmdtemp.CommandText = "UPDATE ledgermastyear SET ismodified='True' WHERE ledgerid=" & _
                                           AgentComLedgerID & " and compid=" & MyCompanyID & " and year=@year"
                        AddSaveParam(cmdtemp, "@year", CurAcYear)
                        cmdtemp.ExecuteNonQuery()
                        cmdtemp.Parameters.Clear()
                        ' Matches on salesbillid alone, without compid or year, as on the insert
                        ' path.
                        cmdtemp.CommandText = "UPDATE salesbillmain SET journalno=" & ExJournalNumber & " WHERE salesbillid=" & SalesBillID
                        cmdtemp.ExecuteNonQuery()
                    Else
                        ' A bill that had no journal takes the journalno fetched at the start of
                        ' the save.
                        cmdtemp.Parameters.Clear()
                        cmdtemp.CommandText = "INSERT INTO [dbo].[transdata] ([entryrefno], [date], [DrCr], [ledgername], [debit], " & _
                                    "[credit], [ledgerid], [compid], [entrydirectly], [year], [slno], [narration], [taxtype], " & _
                                    "[taxper], [vouchertype], [vouchername], [refno], [isselected], [selid], [selvtype], [partamt]) VALUES(" & journalno & ", '" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "', 'Cr', @ledgername, '0', " & CDec(TextEdit16.Text) & ", " & AgentLedgerID & ", " & MyCompanyID & ", 'False', @year, '1', @narration, '', '0', 'Journal', 'Journal', @refno, 'False', '0', '', '0');"
                        AddSaveParam(cmdtemp, "@ledgername", ComboBoxEdit12.Text)
                        AddSaveParam(cmdtemp, "@year", CurAcYear)
                        AddSaveParam(cmdtemp, "@narration", narrationstr)
                        AddSaveParam(cmdtemp, "@refno", Trim(TextEdit26.Text))
                        cmdtemp.ExecuteScalar()
                        cmdtemp.Parameters.Clear()
                        cmdtemp.CommandText = "UPDATE ledgermastyear SET ismodified='True' WHERE ledgerid=" & _
                                          AgentLedgerID & " and compid=" & MyCompanyID & " and year=@year"
                        AddSaveParam(cmdtemp, "@year", CurAcYear)
                        cmdtemp.ExecuteNonQuery()
                        cmdtemp.Parameters.Clear()
                        cmdtemp.CommandText = "INSERT INTO [dbo].[transdata] ([entryrefno], [date], [DrCr], [ledgername], [debit], " & _
                                      "[credit], [ledgerid], [compid], [entrydirectly], [year], [slno], [narration], [taxtype], " & _
                                      "[taxper], [vouchertype], [vouchername], [refno], [isselected], [selid], [selvtype], [partamt]) VALUES(" & journalno & ", '" & _
                                      Format(DateEdit1.DateTime, "MM/dd/yyyy") & "', 'Dr', @ledgername, " & CDec(TextEdit16.Text) & ", '0', " & AgentComLedgerID & ", " & MyCompanyID & ", 'False', @year, '0', @narration, '', '0', 'Journal', 'Journal', @refno, 'False', '0', '', '0');"
                        AddSaveParam(cmdtemp, "@ledgername", ComboBoxEdit17.Text)
                        AddSaveParam(cmdtemp, "@year", CurAcYear)
                        AddSaveParam(cmdtemp, "@narration", narrationstr)
                        AddSaveParam(cmdtemp, "@refno", Trim(TextEdit26.Text))
                        cmdtemp.ExecuteNonQuery()
                        cmdtemp.Parameters.Clear()
                        cmdtemp.CommandText = "UPDATE ledgermastyear SET ismodified='True' WHERE ledgerid=" & _
                                           AgentComLedgerID & " and compid=" & MyCompanyID & " and year=@year"
                        AddSaveParam(cmdtemp, "@year", CurAcYear)
                        cmdtemp.ExecuteNonQuery()
                        cmdtemp.Parameters.Clear()
                        cmdtemp.CommandText = "UPDATE salesbillmain SET journalno=" & journalno & " WHERE salesbillid=" & SalesBillID
                        cmdtemp.ExecuteNonQuery()
                    End If
                End If
                ' Called only when the bill was written; a paid bill skips it along with every
                ' write.
                CurBalance.LastDate(CDate(Format(DateEdit1.DateTime, CSDateFormat)))
            ElseIf IsPaid = True Then
                ' The status bar shows the same text as the message box, and Timer1 is enabled
                ' afterwards.
                ToolStripStatusLabel1.Text = "PAYMENT RECEIVED for this BILL..! First Remove Payment Received Entry for this Bill..! After You Can Delete this bill..!!"
                Timer1.Enabled = True
                MsgBox("PAYMENT RECEIVED for this BILL..! First Remove Payment Received Entry for this Bill..! After You Can Delete this bill..!!", MsgBoxStyle.Critical, "PAYMENT RECEIVED..!!")
            End If

        End If

        ' The accounts transaction commits first, then the stock transaction.
        tran.Commit()
        ' Clearing tran right after its commit means that if the stock commit then fails, ErrVen
        ' does not try to roll back a committed transaction. The accounts changes stay saved
        ' without the stock changes.
        tran = Nothing
        trans.Commit()
        ' Or evaluates both sides. The message appears for every new bill and for an edited unpaid
        ' bill, but not for a paid one, which has already had its warning.
        If SalesBillID = 0 Or IsPaid = False Then MsgBox("Saved Successfully..!!")
        ' Clearing the references after the commits means ErrVen skips any transaction set to
        ' Nothing.
        cmdtemp = Nothing
        conn.Close()
        conn.Dispose()
        trans = Nothing
        cmdtrans = Nothing
        msconn.Close()
        msconn.Dispose()

        ' The print prompt follows every save that reached the commits, including a paid bill that
        ' was left unchanged.
        recbyc = MsgBox("Are You Want to PRINT..?", MsgBoxStyle.YesNo, "Print..?")
        If recbyc = MsgBoxResult.Yes Then
            GroupControl5.Visible = False
            ' A new bill's ID is known only as salesid. Copying it into SalesBillID lets the
            ' print action find the record just saved.
            If salesid > 0 Then
                SalesBillID = salesid
            End If
            ' PerformClick raises the button's Click event at once, with SalesBillID now naming
            ' the saved bill.
            ToolStripButton5.PerformClick()
        Else
            ToolStripButton1.PerformClick()
        End If
        ' For any print format other than "Dos Print", ToolStripButton1 is clicked here as
        ' well, so after answering No it runs twice.
        If SalesPrintFormat <> "Dos Print" Then
            ToolStripButton1.PerformClick()
        End If
        ' Keeps the success path from falling through into ErrVen.
        Exit Sub
' Reached from any runtime error after On Error GoTo. SalesBillID and the form fields keep their
' values, and no print prompt appears.
ErrVen:
        ' Only transactions that are still set are rolled back.
        If tran IsNot Nothing Then tran.Rollback()
        ' trans is still set whenever the stock transaction had begun and was not committed. If
        ' msconn failed to open, only tran is rolled back.
        If trans IsNot Nothing Then trans.Rollback()
        ' If the error came from a ledger check, no connection exists yet, and both disposals are
        ' skipped.
        If conn IsNot Nothing Then conn.Dispose()
        If msconn IsNot Nothing Then msconn.Dispose()
        ' The error number and text are shown as they are; the bill is not saved.
        MsgBox(Err.Number & " - " & Err.Description)
    End Sub

    ''' <summary>
    ''' Nothing and DBNull are sent as an empty string, never as NULL. AddWithValue infers the
    ''' SQL type from the value, so such a parameter goes as a string whatever the column type.
    ''' </summary>
    Private Shared Sub AddSaveParam(ByVal command As SqlCommand, ByVal paramName As String, ByVal value As Object)
        ' value is ByVal, so only the local copy is replaced and the caller's variable is
        ' untouched.
        If value Is Nothing OrElse IsDBNull(value) Then value = ""
        ' Parameters are matched to the statement text by name, so each name passed here must
        ' appear in the CommandText spelled the same way.
        command.Parameters.AddWithValue(paramName, value)
    End Sub

#End Region
End Class
