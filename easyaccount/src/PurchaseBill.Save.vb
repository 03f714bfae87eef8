' Saves a purchase bill in one pass. Accounting rows go through one SQL Server connection and
' transaction, and stock movements go through a second connection, on GeneralSetting.StockConStr,
' with its own transaction. PurchaseBillID chooses the path: zero inserts a new purbillmain header
' and all its child rows, while a positive ID deletes the bill's detail, add/less, ledger posting,
' stock and journal rows, updates the header in place and writes those rows again under the same
' IDs. Ledger, supplier, agent and TDS values are read from class-level fields such as LedgerID,
' SupplierID, AgentLedgerID and TDSPercent; of these, only PurBillNumber is assigned here. Every
' statement is built as text, with string values passed through QuoteSqlText, and any runtime
' error jumps to one handler that rolls back whatever transaction is still open.
Imports System.Data.SqlClient
Imports Microsoft.VisualBasic
Imports System
Imports System.ComponentModel
Imports System.Windows.Forms
Imports Microsoft.Office.Interop
Imports System.Configuration
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.DXErrorProvider
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.ViewInfo

Partial Public Class PurchaseBill
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Validates the bill, then writes its rows in this order: the cash or party posting, the
    ''' header, the purchase posting, item lines, add/less lines, DC links or stock rows, the agent
    ''' commission journal and the TDS journal. Both transactions are committed only after the last
    ''' statement. The order matters because the header stores the TransID of the cash or party
    ''' posting, and every child row needs the purbillid that the header insert returns.
    ''' </summary>
    Private Sub SimpleButton1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        ' Holds each checked DC entry from CheckedComboBoxEdit2 while its ID and number are read
        ' in the DC Bill loop.
        Dim lineitem As LedList
        ' Any runtime error from here on jumps to Err_, including a failed text-to-Decimal
        ' conversion or a SQL error. Before the connections are opened, the transaction and
        ' connection variables are still Nothing, so the handler then only shows the message.
        On Error GoTo Err_
        ' The checks below run before any connection is opened, so an early Exit Sub here leaves
        ' nothing to roll back. A cash bill needs a cash ledger because its credit posting goes to
        ' CashLedgerID and CashLedgerName instead of the supplier's ledger.
        If CType(ComboBoxEdit9, ComboBoxEdit).Text = "Cash Bill" Then
            Dim CashLedgerFound As Boolean
            CashLedgerFound = IsCashLedgerFound()
            If CashLedgerFound = False Then
                MsgBox("Cash Ledger Not Found..! Please Create NEW CASH LEDGER in Accounts>Ledger Master..!!", MsgBoxStyle.Critical, "NOT ABLE TO SAVE..!!")
                Exit Sub
            End If
        End If
        ' Every bill, cash or credit, needs a purchase ledger, because the debit for the goods
        ' value is posted to PurChaseLedgerID on both paths.
        Dim PurchaseLedgerFound As Boolean
        PurchaseLedgerFound = IsPurchaseLedgerFound()
        If PurchaseLedgerFound = False Then
            MsgBox("Purchase Ledger Not Found..! Please Create NEW PURCHASE LEDGER in Accounts>Ledger Master..!!", MsgBoxStyle.Critical, "NOT ABLE TO SAVE..!!")
            Exit Sub
        End If

        ' The typed bill amount in TextEdit14 must equal the computed total in Label1 exactly. For
        ' example, 1234.00 typed against 1234.00 passes, while 1234 typed against 1233.60 stops
        ' the save. Blank text in either control fails the Decimal conversion and goes to Err_.
        If CType(TextEdit14.Text, Decimal) <> CType(Label1.Text, Decimal) Then
            ToolStripStatusLabel1.Text = "Please Verify BILL AMOUNT..!!"
            Timer1.Enabled = True
            MsgBox("Please Verify BILL AMOUNT..!!", MsgBoxStyle.Information, "WRONG BILL AMOUNT..!?")
            Exit Sub
        End If
        ' TransPurBillID becomes entryrefno on every posting of a new bill, which ties the party,
        ' purchase and add/less rows together as one voucher. A modified bill uses TransRefNumber
        ' instead.
        Dim TransPurBillID As Integer
        Dim IsAgentAccount As Boolean
        ' IsPurchaseAgentAccount reads compmast.purchaseagent for MyCompanyID and returns False
        ' when no company row exists. A False result skips the commission journal on both paths.
        IsAgentAccount = IsPurchaseAgentAccount()
        TransPurBillID = LoadPurchaseNo()
        Dim journalNo As Integer
        ' journalNo, from LoadJournalNo, is the number taken by the first new journal of this
        ' save. The commission journal uses it and then adds one, so a TDS journal in the same
        ' save gets the next number: with journalNo 12, the commission uses 12 and TDS uses 13.
        journalNo = LoadJournalNo()
        Dim EntryRefnoStr As String
        ' Narration for the purchase and commission postings; for supplier bill number INV-7 it
        ' reads "As Per Purchase Bill No :INV-7".
        EntryRefnoStr = "As Per Purchase Bill No :" & Trim(TextEdit26.Text)
        Dim DRCRStr As String = ""
        Dim DebitAmt As Decimal
        Dim CreditAmt As Decimal
        Dim rowindex As Integer
        ' dcper and dctext carry the purdcid and the DC number of one checked DC entry at a time.
        Dim dcper As Integer
        Dim dctext As String
        Dim transcount As Integer
        '>>>>>> Create Sql Connection for Account Transaction
        Dim MySqlConnection As SqlConnection
        ' One command object is reused for every accounting statement, and each step replaces its
        ' CommandText. Its Parameters collection is therefore kept empty, except for the one
        ' statement that adds its own parameter and clears it afterwards.
        Dim MySqlCommand As SqlCommand
        Dim Mytransaction As SqlTransaction
        Dim AccConnectionString As String
        ' The accounting connection and the stock connection are separate, each with its own
        ' transaction. They are committed one after the other at the end, not as a single unit.
        AccConnectionString = ConfigurationManager.AppSettings("MyConnectionString")
        MySqlConnection = New SqlConnection(AccConnectionString)
        ' The connection opens here and stays open until the commit or the error handler. No Using
        ' block covers it, so every exit path below closes or disposes it itself.
        MySqlConnection.Open()
        MySqlCommand = New SqlCommand
        MySqlCommand.Connection = MySqlConnection
        ' Every accounting command must carry this transaction, because SqlClient rejects a
        ' command on a connection with a pending local transaction unless the command's
        ' Transaction property is set.
        Mytransaction = MySqlConnection.BeginTransaction
        MySqlCommand.Transaction = Mytransaction
        '>>>>>> Create Sql Connection for Stock Transaction
        Dim StockMySqlConnection As SqlConnection
        Dim StockSqlCommand As SqlCommand
        Dim StockMyTransaction As SqlTransaction
        ' Stock movements go to the database named by GeneralSetting.StockConStr. StockSqlCommand
        ' is used only for the itemtrans deletes and inserts.
        StockMySqlConnection = New SqlConnection(GeneralSetting.StockConStr)
        StockMySqlConnection.Open()
        StockSqlCommand = New SqlCommand
        StockSqlCommand.Connection = StockMySqlConnection
        StockMyTransaction = StockMySqlConnection.BeginTransaction
        StockSqlCommand.Transaction = StockMyTransaction
        ''''' set pur bill No.....
        If PurchaseBillID = 0 Then
            ' A new bill takes its reference number from NextOrderNo and shows it in Label3. Every
            ' later statement concatenates Label3 unquoted as purbillrefno, so it must hold a
            ' plain number. This runs before the rights check, so Label3 shows the number even if
            ' the save is then refused.
            PurBillNumber = NextOrderNo()
            Label3.Text = PurBillNumber
        End If

        If PurchaseBillID = 0 Then

            ' The rights check runs after both transactions are open, so the refusal path must
            ' roll back both transactions and dispose both connections itself before it leaves.
            If HaveRight(Me.Name, "RSave") = False Then
                MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
                Mytransaction.Rollback()
                StockMyTransaction.Rollback()
                MySqlConnection.Dispose()
                StockMySqlConnection.Dispose()
                Exit Sub
            End If
            Dim newrow As Integer
            newrow = 0
            ' MyPurBillID receives the TransID of the credit posting to the cash or supplier
            ' ledger, and the header insert stores it in purbillmain.transid. For a bill kind
            ' other than Cash Bill or Credit Bill, no such posting is written and MyPurBillID
            ' stays 0.
            Dim MyPurBillID As Integer
            If CType(ComboBoxEdit9, ComboBoxEdit).Text = "Cash Bill" Then
                ' A cash bill credits the whole bill amount in Label1 to the cash ledger with slno
                ' 0. OUTPUT INSERTED.TransID makes ExecuteScalar return the new row's ID.
                MySqlCommand.CommandText = "INSERT INTO [dbo].[transdata] ([entryrefno], [date], [DrCr], [ledgername], [debit], [credit], [ledgerid], [compid], [entrydirectly], [year], [slno], [narration], [taxtype], [taxper], [vouchertype], [vouchername], [refno], [isselected], [selid], [selvtype], [partamt]) OUTPUT INSERTED.TransID VALUES(" & TransPurBillID & ", '" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "', 'Cr', '" & QuoteSqlText(CashLedgerName) & "', '0', " & CType(Label1.Text, Decimal) & ", " & CashLedgerID & ", " & MyCompanyID & ", 'False', '" & CurAcYear & "', '0', '" & QuoteSqlText(EntryRefnoStr) & "', '', '0', 'Purchase', '" & QuoteSqlText(CType(ComboBoxEdit11, ComboBoxEdit).Text) & "', '" & QuoteSqlText(Trim(TextEdit26.Text)) & "', 'False', '0', '', '0');"
                MyPurBillID = MySqlCommand.ExecuteScalar
                ' Each ledger that gets a posting is flagged ismodified for this company and year,
                ' and every transdata insert below follows the same pattern.
                MySqlCommand.CommandText = "UPDATE ledgermastyear SET ismodified='True' WHERE ledgerid=" & CashLedgerID & " and compid=" & MyCompanyID & " and year='" & CurAcYear & "'"
                MySqlCommand.ExecuteNonQuery()
            ElseIf CType(ComboBoxEdit9, ComboBoxEdit).Text = "Credit Bill" Then
                MySqlCommand.CommandText = "INSERT INTO [dbo].[transdata] ([entryrefno], [date], [DrCr], [ledgername], [debit], [credit], [ledgerid], [compid], [entrydirectly], [year], [slno], [narration], [taxtype], [taxper], [vouchertype], [vouchername], [refno], [isselected], [selid], [selvtype], [partamt]) OUTPUT INSERTED.TransID VALUES(" & TransPurBillID & ", '" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "', 'Cr', '" & QuoteSqlText(Trim(TextEdit2.Text)) & "', '0', " & CType(Label1.Text, Decimal) & ", " & LedgerID & ", " & MyCompanyID & ", 'False', '" & CurAcYear & "', '0', '" & QuoteSqlText(EntryRefnoStr) & "', '', '0', 'Purchase', '" & QuoteSqlText(CType(ComboBoxEdit11, ComboBoxEdit).Text) & "', '" & QuoteSqlText(Trim(TextEdit26.Text)) & "', 'False', '0', '', '0');"
                MyPurBillID = MySqlCommand.ExecuteScalar
                MySqlCommand.CommandText = "UPDATE ledgermastyear SET ismodified='True' WHERE ledgerid=" & LedgerID & " and compid=" & MyCompanyID & " and year='" & CurAcYear & "'"
                MySqlCommand.ExecuteNonQuery()
            End If
            ' The header stores Label2 as subtotal, Label1 as billamount and TextEdit17 as roff,
            ' and marks the bill unpaid. It also stores journalNo as journalno even when no
            ' commission journal follows. tdsjournalno and tdsamt start at 0 and are set later
            ' only if TDS is posted. Screen is always written as 'Credit Purchase', for cash bills
            ' as well.
            MySqlCommand.CommandText = "INSERT INTO [dbo].[purbillmain] ([purbillrefno], [purchasedate], [supplierid], [ledgerid], [suppliername], [street], [area], [place], [pincode], [purbillno], [purbilldate], [purledger], [purledgerid], [purchasevname], [creditcash], [billtype], [ponos], [ponosid], [podate], [dcnos], [dcnosid], [dcdate], [subtotal], [billamount], [roff],[transportname], [vehicleno], [receiptno], [freight], [packingdetails], [compid], [year],[transid], [transrefno], [ispaid], [paymentrefno], [paymentid], [cashledgerid], [cashledgername], [BillReturnAmt], [IsSelected], [ispartamt], [partamt], [agent], [agentid], [agentper], [agentamt], [journalno], [agentcomledger], [agentcomledgerid], [tdsjournalno], [tdsamt], [isotherbill], [remarks], [Screen]) OUTPUT INSERTED.purbillid VALUES(" & Label3.Text & ", '" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "', " & SupplierID & ", " & LedgerID & ", '" & QuoteSqlText(Trim(TextEdit2.Text)) & "', '" & QuoteSqlText(Trim(TextEdit3.Text)) & "', '" & QuoteSqlText(Trim(TextEdit4.Text)) & "', '" & QuoteSqlText(Trim(TextEdit5.Text)) & "', '" & QuoteSqlText(Trim(TextEdit6.Text)) & "', '" & QuoteSqlText(Trim(TextEdit26.Text)) & "', '" & Format(DateEdit2.DateTime, "MM/dd/yyyy") & "', '" & QuoteSqlText(CType(ComboBoxEdit8, ComboBoxEdit).Text) & "', " & PurChaseLedgerID & ", '" & QuoteSqlText(CType(ComboBoxEdit11, ComboBoxEdit).Text) & "', '" & QuoteSqlText(CType(ComboBoxEdit9, ComboBoxEdit).Text) & "', '" & QuoteSqlText(CType(ComboBoxEdit10, ComboBoxEdit).Text) & "', '" & QuoteSqlText(Trim(CType(CheckedComboBoxEdit1, CheckedComboBoxEdit).Text)) & "', '" & QuoteSqlText(CType(CheckedComboBoxEdit1, CheckedComboBoxEdit).Tag) & "', '" & QuoteSqlText(Trim(TextEdit11.Text)) & "', '" & QuoteSqlText(Trim(CType(CheckedComboBoxEdit2, CheckedComboBoxEdit).Text)) & "', '" & QuoteSqlText(CType(CheckedComboBoxEdit2, CheckedComboBoxEdit).Tag) & "', '" & QuoteSqlText(Trim(TextEdit13.Text)) & "', " & CType(Label2.Text, Decimal) & ", " & CType(Label1.Text, Decimal) & ", " & CType(TextEdit17.Text, Decimal) & ", '" & QuoteSqlText(Trim(TextEdit8.Text)) & "', '" & QuoteSqlText(Trim(TextEdit9.Text)) & "',  '" & QuoteSqlText(Trim(TextEdit7.Text)) & "', '" & QuoteSqlText(CType(ComboBoxEdit7, ComboBoxEdit).Text) & "', '" & QuoteSqlText(Trim(TextEdit1.Text)) & "', " & MyCompanyID & ", '" & CurAcYear & "', " & MyPurBillID & ", " & TransPurBillID & ", 'False', '0', '0', " & CashLedgerID & ", '" & QuoteSqlText(CashLedgerName) & "', '0', 'False', 'False', '0', '" & QuoteSqlText(CType(ComboBoxEdit12, ComboBoxEdit).Text) & "', " & AgentLedgerID & ", " & CType(TextEdit15.Text, Decimal) & ", " & CType(TextEdit10.Text, Decimal) & ", " & journalNo & ", '" & QuoteSqlText(CType(ComboBoxEdit13, ComboBoxEdit).Text) & "', " & AgentComLedgerID & ", '0', '0', 'False', '" & QuoteSqlText(Trim(TextEdit12.Text)) & "', 'Credit Purchase');"
            Dim RefNumber As Integer
            ' RefNumber is the new purbillid returned by OUTPUT INSERTED.purbillid; the detail,
            ' add/less, DC, stock and journal statements all key on it.
            RefNumber = MySqlCommand.ExecuteScalar
            ' The purchase ledger is debited with subtotal plus round-off, with slno 1. For
            ' example, Label2 1000.00, TextEdit17 0.40 and one Add row of 50.00 give debits of
            ' 1000.40 and 50.00. The voucher then balances only when Label1 equals the debits
            ' minus any Less-row credits, here 1050.40.
            MySqlCommand.CommandText = "INSERT INTO [dbo].[transdata] ([entryrefno], [date], [DrCr], [ledgername], [debit], [credit], [ledgerid], [compid], [entrydirectly], [year], [slno], [narration], [taxtype], [taxper], [vouchertype], [vouchername], [refno], [isselected], [selid], [selvtype], [partamt]) VALUES(" & TransPurBillID & ", '" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "', 'Dr', '" & QuoteSqlText(CType(ComboBoxEdit8, ComboBoxEdit).Text) & "', " & CType(Label2.Text, Decimal) + CType(TextEdit17.Text, Decimal) & ", '0', " & PurChaseLedgerID & ", " & MyCompanyID & ", 'False', '" & CurAcYear & "', '1', '" & QuoteSqlText(EntryRefnoStr) & "', '', '0', 'Purchase', '" & QuoteSqlText(CType(ComboBoxEdit11, ComboBoxEdit).Text) & "', '" & QuoteSqlText(Trim(TextEdit26.Text)) & "', 'False', '0', '', '0');"
            MySqlCommand.ExecuteNonQuery()
            MySqlCommand.CommandText = "UPDATE ledgermastyear SET ismodified='True' WHERE ledgerid=" & PurChaseLedgerID & " and compid=" & MyCompanyID & " and year='" & CurAcYear & "'"
            MySqlCommand.ExecuteNonQuery()

            ' Only item rows with a positive amount become purbilldetail rows. Their slno is
            ' newrow+1, taken from the grid position, so skipped rows leave gaps in the slno
            ' sequence.
            For newrow = 0 To DataGridView1.RowCount - 1
                With DataGridView1
                    If CType(.Item("amountcol", newrow).Value, Decimal) > 0 Then
                        ' Text cells are trimmed and quoted. Numeric cells such as itemidcol,
                        ' decplacecol and unitnoscol are concatenated as they are, so they must
                        ' hold plain numbers. isdescselectedcol is written as the Boolean's text,
                        ' True or False.
                        MySqlCommand.CommandText = "INSERT INTO [dbo].[purbilldetail] ([purbillid], [purbillrefno], [year], [compid], [supplierid], [ledgerid], [slno], [itemcode], [itemname], [qty], [qtyunit], [free], [price], [priceunit], [dis], [amount], [itemid], [mainunit], [innerunit], [unittype], [decplace], [unitnos], [purper], [dutytype], [vatper], [purbillno], [description], [isdescselected], [purordid], [godid], [godname]) VALUES(" & RefNumber & ", " & Label3.Text & ", '" & CurAcYear & "', " & MyCompanyID & ", " & SupplierID & ", " & LedgerID & ", " & newrow + 1 & " , '" & QuoteSqlText(Trim(CType(.Item("itemcodecol", newrow).Value, String))) & "', '" & QuoteSqlText(Trim(CType(.Item("itemnamecol", newrow).Value, String))) & "', " & CType(.Item("qtycol", newrow).Value, Decimal) & ", '" & QuoteSqlText(Trim(CType(.Item("qtyunitcol", newrow).Value, String))) & "', " & CType(.Item("freecol", newrow).Value, Decimal) & ", " & CType(.Item("pricecol", newrow).Value, Decimal) & ", '" & QuoteSqlText(Trim(CType(.Item("priceunitcol", newrow).Value, String))) & "',  " & CType(.Item("discol", newrow).Value, Decimal) & ", " & CType(.Item("amountcol", newrow).Value, Decimal) & ",  " & .Item("itemidcol", newrow).Value & ", '" & QuoteSqlText(Trim(CType(.Item("mainunitcol", newrow).Value, String))) & "', '" & QuoteSqlText(Trim(CType(.Item("innerunitcol", newrow).Value, String))) & "', '" & QuoteSqlText(Trim(CType(.Item("unittypecol", newrow).Value, String))) & "', " & .Item("decplacecol", newrow).Value & ", " & .Item("unitnoscol", newrow).Value & ", '" & QuoteSqlText(Trim(CType(.Item("purpercol", newrow).Value, String))) & "', '" & QuoteSqlText(.Item("dutytypecol", newrow).Value) & "', " & CType(.Item("vatpercol", newrow).Value, Decimal) & ", '" & QuoteSqlText(Trim(TextEdit26.Text)) & "', '" & QuoteSqlText(CType(.Item("descriptioncol", newrow).Value, String)) & "', '" & CType(.Item("isdescselectedcol", newrow).Value, Boolean) & "', " & CType(.Item("purordidcol", newrow).Value, Integer) & ", " & CType(.Item("godidcol", newrow).Value, Integer) & ", '" & QuoteSqlText(CType(.Item("godnamecol", newrow).Value, String)) & "');"
                        MySqlCommand.ExecuteNonQuery()
                        ' When UpdatePrice is set, each saved line also overwrites the item's
                        ' purchaserate with its grid price. If one item appears on several lines,
                        ' the last line's price is the one kept.
                        If UpdatePrice = True Then
                            MySqlCommand.CommandText = "UPDATE itemmaster set purchaserate=" & CType(.Item("pricecol", newrow).Value, Decimal) & " WHERE itemid=" & .Item("itemidcol", newrow).Value & " and compid=" & GeneralSetting.MyCompanyID
                            MySqlCommand.ExecuteNonQuery()
                        End If
                    End If
                End With
            Next

            ''''''''''''''''''''''  ADD Lession
            If DataGridView2.RowCount > 0 Then
                ' Each add/less row with a positive amount becomes one posting: an Add row debits
                ' its ledger, and any other value credits it. For example, an Add row of 50 gives
                ' Dr 50, Cr 0, and a Less row of 20 gives Dr 0, Cr 20. These postings take slno
                ' rowindex+2, after the party row at 0 and the purchase row at 1.
                For rowindex = 0 To DataGridView2.RowCount - 1
                    With DataGridView2
                        ' A row with amount 0 is skipped entirely, so neither its posting nor its
                        ' purbillsub row is saved.
                        If CType(.Item("amountcol1", rowindex).Value, Decimal) > 0 Then
                            If .Item("addlesscol", rowindex).Value = "Add" Then
                                DRCRStr = "Dr"
                                DebitAmt = CType(.Item("amountcol1", rowindex).Value, Decimal)
                                CreditAmt = 0
                            Else
                                DRCRStr = "Cr"
                                CreditAmt = CType(.Item("amountcol1", rowindex).Value, Decimal)
                                DebitAmt = 0
                            End If
                            ' The ledger name comes from detailscol rather than from a lookup, and
                            ' taxtypecol and taxpercol are copied onto the posting.
                            MySqlCommand.CommandText = "INSERT INTO [dbo].[transdata] ([entryrefno], [date], [DrCr], [ledgername], [debit], [credit], [ledgerid], [compid], [entrydirectly], [year], [slno], [narration], [taxtype], [taxper], [vouchertype], [vouchername], [refno], [isselected], [selid], [selvtype], [partamt]) OUTPUT INSERTED.TransID VALUES(" & TransPurBillID & ", '" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "', '" & DRCRStr & "', '" & QuoteSqlText(.Item("detailscol", rowindex).Value) & "', " & DebitAmt & ", " & CreditAmt & ", " & .Item("ledgeridcol1", rowindex).Value & ", " & MyCompanyID & ", 'False', '" & CurAcYear & "', " & rowindex + 2 & ", '" & QuoteSqlText(EntryRefnoStr) & "', '" & QuoteSqlText(.Item("taxtypecol", rowindex).Value) & "', " & CType(.Item("taxpercol", rowindex).Value, Decimal) & ", 'Purchase', '" & QuoteSqlText(CType(ComboBoxEdit11, ComboBoxEdit).Text) & "', '" & QuoteSqlText(Trim(TextEdit26.Text)) & "', 'False', '0', '', '0');"
                            ' ExecuteScalar overwrites MyPurBillID here, but the header already
                            ' holds the party posting's TransID because it was written before this
                            ' loop.
                            MyPurBillID = MySqlCommand.ExecuteScalar
                            MySqlCommand.CommandText = "UPDATE ledgermastyear SET ismodified='True' WHERE ledgerid=" & .Item("ledgeridcol1", rowindex).Value & " and compid=" & MyCompanyID & " and year='" & CurAcYear & "'"
                            MySqlCommand.ExecuteNonQuery()
                            ' The matching purbillsub row keeps the grid's addlesscol text, amount
                            ' and tax columns, with slno rowindex+1. taxpercol goes in unquoted,
                            ' so it must hold numeric text such as 0.00.
                            MySqlCommand.CommandText = "INSERT INTO [dbo].[purbillsub] ([purbillid], [purbillrefno], [supplierid], [ledgerid], [ledgername], [addless], [amount], [taxtype], [taxper], [compid], [year], [slno]) VALUES(" & RefNumber & ", " & Label3.Text & ", " & SupplierID & ", " & .Item("ledgeridcol1", rowindex).Value & ", '" & QuoteSqlText(Trim(CType(.Item("detailscol", rowindex).Value, String))) & "', '" & QuoteSqlText(Trim(CType(.Item("addlesscol", rowindex).Value, String))) & "', " & CType(.Item("amountcol1", rowindex).Value, Decimal) & ", '" & QuoteSqlText(.Item("taxtypecol", rowindex).Value) & "', " & .Item("taxpercol", rowindex).Value & ", " & MyCompanyID & ",  '" & CurAcYear & "', " & rowindex + 1 & ");"
                            MySqlCommand.ExecuteNonQuery()
                        End If
                    End With
                Next
            End If

            ' Only a DC Bill links delivery challans, and only when at least one entry in
            ' CheckedComboBoxEdit2 is checked.
            If CType(ComboBoxEdit10, ComboBoxEdit).Text = "DC Bill" Then
                If CType(CheckedComboBoxEdit2, CheckedComboBoxEdit).Text <> "" Then
                    dcper = 0
                    dctext = ""
                    For transcount = 0 To CheckedComboBoxEdit2.Properties.Items.Count - 1
                        If CheckedComboBoxEdit2.Properties.Items(transcount).CheckState = CheckState.Checked Then
                            ' Each checked item's Value is cast to LedList; its ItemData supplies
                            ' the purdcid and its Name supplies the DC number used in the update.
                            lineitem = CType(CheckedComboBoxEdit2.Properties.Items(transcount), ListBoxItem).Value
                            dcper = lineitem.ItemData
                            dctext = lineitem.Name
                            ' The isdcused='False' condition leaves a challan that is already used
                            ' unchanged. Otherwise the challan is flagged used and its purBillID
                            ' is set to RefNumber, provided the purdcid, DC number, supplier and
                            ' company all match.
                            MySqlCommand.CommandText = "Update purDCMain SET IsDCUsed = 'True', purBillID=" & RefNumber & " WHERE isdcused='False' and supplierid=" & SupplierID & " and compid=" & MyCompanyID & " and purdcid=" & dcper & " and dcno='" & QuoteSqlText(dctext) & "'"
                            MySqlCommand.ExecuteNonQuery()
                        End If
                    Next
                End If
            End If
            ' Stock rows are written only for bills other than DC Bill, and only when
            ' IsSingleStkSystem is set. Unlike the detail loop, this loop has no amount check, so
            ' every item grid row becomes an itemtrans row, with slno starting at 0 and transid
            ' set to RefNumber.
            If CType(ComboBoxEdit10, ComboBoxEdit).Text <> "DC Bill" Then
                If IsSingleStkSystem = True Then
                    For newrow = 0 To DataGridView1.RowCount - 1
                        With DataGridView1
                            ' partyname is the supplier name from TextEdit2 and billrefno is
                            ' Label3, unquoted. isinput is 'True' on every purchase row.
                            StockSqlCommand.CommandText = "INSERT INTO [dbo].[itemtrans] ([year], [compid], [transid], [transdate], [transtype], [isinput], [slno], [itemname], [itemcode], [qty], [qtyunit], [free], [price], [priceunit], [amount], [mainunit], [innerunit], [unittype], [decimal], [unitnos], [compname], [billno], [partyname], [billrefno]) VALUES ('" & CurAcYear & "', " & MyCompanyID & ", " & RefNumber & ", '" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "', 'Purchase Bill', 'True', " & newrow & ", '" & QuoteSqlText(Trim(CType(.Item("itemnamecol", newrow).Value, String))) & "', '" & QuoteSqlText(Trim(CType(.Item("itemcodecol", newrow).Value, String))) & "', " & CType(.Item("qtycol", newrow).Value, Decimal) & ", '" & QuoteSqlText(Trim(CType(.Item("qtyunitcol", newrow).Value, String))) & "', " & CType(.Item("freecol", newrow).Value, Decimal) & ", " & CType(.Item("pricecol", newrow).Value, Decimal) & ", '" & QuoteSqlText(Trim(CType(.Item("priceunitcol", newrow).Value, String))) & "', " & CType(.Item("amountcol", newrow).Value, Decimal) & ",  '" & QuoteSqlText(Trim(CType(.Item("mainunitcol", newrow).Value, String))) & "', '" & QuoteSqlText(Trim(CType(.Item("innerunitcol", newrow).Value, String))) & "', '" & QuoteSqlText(Trim(CType(.Item("unittypecol", newrow).Value, String))) & "', " & .Item("decplacecol", newrow).Value & ", " & .Item("unitnoscol", newrow).Value & ", '" & QuoteSqlText(MyCompanyName) & "', '" & QuoteSqlText(Trim(TextEdit26.Text)) & "', '" & QuoteSqlText(Trim(TextEdit2.Text)) & "', " & Label3.Text & ");"
                            StockSqlCommand.ExecuteNonQuery()
                        End With
                    Next
                End If
            End If
            ''' Insert commision amount into Journal '
            If IsAgentAccount = True Then
                ' The commission journal is written only when there is an agent ledger, a positive
                ' commission amount in TextEdit10 and a commission ledger.
                If AgentLedgerID > 0 And CType(TextEdit10.Text, Decimal) > 0 And AgentComLedgerID > 0 Then
                    ' The agent ledger is credited and the commission ledger debited with the same
                    ' amount under entryrefno journalNo, so the journal balances on its own.
                    MySqlCommand.CommandText = "INSERT INTO [dbo].[transdata] ([entryrefno], [date], [DrCr], [ledgername], [debit], [credit], [ledgerid], [compid], [entrydirectly], [year], [slno], [narration], [taxtype], [taxper], [vouchertype], [vouchername], [refno], [isselected], [selid], [selvtype], [partamt]) VALUES(" & journalNo & ", '" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "', 'Cr', '" & QuoteSqlText(CType(ComboBoxEdit12, ComboBoxEdit).Text) & "', '0', " & CType(TextEdit10.Text, Decimal) & ", " & AgentLedgerID & ", " & MyCompanyID & ", 'False', '" & CurAcYear & "', '1', '" & QuoteSqlText(EntryRefnoStr) & "', '', '0', 'Journal', 'Journal', '" & QuoteSqlText(Trim(TextEdit26.Text)) & "', 'False', '0', '', '0');"
                    MySqlCommand.ExecuteScalar()
                    MySqlCommand.CommandText = "UPDATE ledgermastyear SET ismodified='True' WHERE ledgerid=" & AgentLedgerID & " and compid=" & MyCompanyID & " and year='" & CurAcYear & "'"
                    MySqlCommand.ExecuteNonQuery()
                    MySqlCommand.CommandText = "INSERT INTO [dbo].[transdata] ([entryrefno], [date], [DrCr], [ledgername], [debit], [credit], [ledgerid], [compid], [entrydirectly], [year], [slno], [narration], [taxtype], [taxper], [vouchertype], [vouchername], [refno], [isselected], [selid], [selvtype], [partamt]) VALUES(" & journalNo & ", '" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "', 'Dr', '" & QuoteSqlText(CType(ComboBoxEdit13, ComboBoxEdit).Text) & "', " & CType(TextEdit10.Text, Decimal) & ", '0', " & AgentComLedgerID & ", " & MyCompanyID & ", 'False', '" & CurAcYear & "', '0', '" & QuoteSqlText(EntryRefnoStr) & "', '', '0', 'Journal', 'Journal', '" & QuoteSqlText(Trim(TextEdit26.Text)) & "', 'False', '0', '', '0');"
                    MySqlCommand.ExecuteNonQuery()
                    MySqlCommand.CommandText = "UPDATE ledgermastyear SET ismodified='True' WHERE ledgerid=" & AgentComLedgerID & " and compid=" & MyCompanyID & " and year='" & CurAcYear & "'"
                    MySqlCommand.ExecuteNonQuery()
                    ' The header already carries journalNo from its insert; this statement writes
                    ' it again against the new purbillid.
                    MySqlCommand.CommandText = "UPDATE purbillmain SET journalno=" & journalNo & " WHERE PurBillID=" & RefNumber
                    MySqlCommand.ExecuteNonQuery()
                    ' Adding one to journalNo keeps the TDS journal below from sharing the
                    ' commission journal's number.
                    journalNo = journalNo + 1
                End If
            End If

            ' TDS applies when IsTDSLedger is set and both TDSLedgerID and TDSPercent are
            ' positive. If earlier bills (PreBillAmt) have already reached TDSLowerAmount, the
            ' whole bill amount is taxed. If this bill crosses the limit, only the part above the
            ' limit is taxed. Otherwise nothing is posted.
            If IsTDSLedger = True Then
                If TDSLedgerID > 0 And TDSPercent > 0 Then
                    Dim TDSAmount As Decimal = 0
                    ' With TDSLowerAmount 30000 and TDSPercent 1: PreBillAmt 40000 with a bill of
                    ' 10000 gives 100. PreBillAmt 25000 with a bill of 10000 gives (35000 - 30000)
                    ' / 100 * 1 = 50. PreBillAmt 10000 with a bill of 10000 gives 0.
                    If PreBillAmt >= TDSLowerAmount Then
                        TDSAmount = (CType(Label1.Text, Decimal) / 100) * TDSPercent
                    ElseIf PreBillAmt + CType(Label1.Text, Decimal) >= TDSLowerAmount Then
                        ' Only the excess is taxed here: PreBillAmt plus this bill, minus the
                        ' limit.
                        TDSAmount = (PreBillAmt + CType(Label1.Text, Decimal)) - TDSLowerAmount
                        TDSAmount = (TDSAmount / 100) * TDSPercent
                    End If
                    ' A zero result, including the case where the running total stays below the
                    ' limit, writes no TDS journal and leaves tdsamt at 0.
                    If TDSAmount > 0 Then
                        ' The TDS journal credits the TDS ledger and debits the supplier's
                        ' LedgerID by the same amount, and its narration names TDSLedgerType.
                        MySqlCommand.CommandText = "INSERT INTO [dbo].[transdata] ([entryrefno], [date], [DrCr], [ledgername], [debit], [credit], [ledgerid], [compid], [entrydirectly], [year], [slno], [narration], [taxtype], [taxper], [vouchertype], [vouchername], [refno], [isselected], [selid], [selvtype], [partamt]) VALUES(" & journalNo & ", '" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "', 'Cr', '" & QuoteSqlText(TDSLedgerName) & "', '0', " & TDSAmount & ", " & TDSLedgerID & ", " & MyCompanyID & ", 'False', '" & CurAcYear & "', '1', 'TDS Deduction for " & QuoteSqlText(TDSLedgerType) & "', '', '0', 'Journal', 'Journal', '" & QuoteSqlText(Trim(TextEdit26.Text)) & "', 'False', '0', '', '0');"
                        MySqlCommand.ExecuteScalar()
                        MySqlCommand.CommandText = "UPDATE ledgermastyear SET ismodified='True' WHERE ledgerid=" & TDSLedgerID & " and compid=" & MyCompanyID & " and year='" & CurAcYear & "'"
                        MySqlCommand.ExecuteNonQuery()
                        MySqlCommand.CommandText = "INSERT INTO [dbo].[transdata] ([entryrefno], [date], [DrCr], [ledgername], [debit], [credit], [ledgerid], [compid], [entrydirectly], [year], [slno], [narration], [taxtype], [taxper], [vouchertype], [vouchername], [refno], [isselected], [selid], [selvtype], [partamt]) VALUES(" & journalNo & ", '" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "', 'Dr', '" & QuoteSqlText(TextEdit2.Text) & "', " & TDSAmount & ", '0', " & LedgerID & ", " & MyCompanyID & ", 'False', '" & CurAcYear & "', '0', 'TDS Deduction for " & QuoteSqlText(TDSLedgerType) & "', '', '0', 'Journal', 'Journal', '" & QuoteSqlText(Trim(TextEdit26.Text)) & "', 'False', '0', '', '0');"
                        MySqlCommand.ExecuteNonQuery()
                        MySqlCommand.CommandText = "UPDATE ledgermastyear SET ismodified='True' WHERE ledgerid=" & LedgerID & " and compid=" & MyCompanyID & " and year='" & CurAcYear & "'"
                        MySqlCommand.ExecuteNonQuery()
                        ' tdsjournalno and tdsamt are written into the header only when a TDS
                        ' journal is posted; otherwise both keep the 0 from the insert.
                        MySqlCommand.CommandText = "UPDATE purbillmain SET tdsjournalno=" & journalNo & ", tdsamt=" & TDSAmount & " WHERE PurBillID=" & RefNumber
                        MySqlCommand.ExecuteNonQuery()
                    End If
                End If
            End If

            ' CurBalance.LastDate receives the bill date, formatted with CSDateFormat and parsed
            ' back with CDate, before the commit.
            CurBalance.LastDate(CDate(Format(DateEdit1.DateTime, CSDateFormat)))
        ElseIf PurchaseBillID > 0 Then
            ' Modifying an existing bill needs the RModify right. As with a new bill, a refusal
            ' rolls back both transactions and disposes both open connections.
            If HaveRight(Me.Name, "RModify") = False Then
                MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
                Mytransaction.Rollback()
                StockMyTransaction.Rollback()
                MySqlConnection.Dispose()
                StockMySqlConnection.Dispose()
                Exit Sub
            End If
            ' The old item and add/less rows are deleted and then written again in full, keeping
            ' PurchaseBillID as their purbillid.
            MySqlCommand.CommandText = "DELETE from purbilldetail WHERE purbillid=" & PurchaseBillID & " and purbillrefno=" & Label3.Text & " and compid=" & MyCompanyID & " and year='" & CurAcYear & "'"
            MySqlCommand.ExecuteNonQuery()
            MySqlCommand.CommandText = "DELETE from purbillsub WHERE purbillid=" & PurchaseBillID & " and purbillrefno=" & Label3.Text & " and compid=" & MyCompanyID & " and year='" & CurAcYear & "'"
            MySqlCommand.ExecuteNonQuery()

            ' Every ledger the old postings touched is flagged ismodified before those postings
            ' are deleted, because once the transdata rows are gone the join can no longer find
            ' those ledgers. This flags ledgers dropped from the bill as well as the ones kept.
            MySqlCommand.CommandText = "Update LedgerMastYear SET IsModified = 'True' FROM LedgerMastYear INNER JOIN TransData ON LedgerMastYear.LedgerID = TransData.LedgerID WHERE transdata.ledgerid=ledgermastyear.ledgerid and (TransData.VoucherType = 'Purchase') AND (TransData.EntryRefno = " & TransRefNumber & ") AND (TransData.EntryDirectly = 'False') and TransData.CompID =" & GeneralSetting.MyCompanyID & " AND (TransData.Year ='" & CurAcYear & "')"
            MySqlCommand.ExecuteNonQuery()

            'Delete purchase Entries From Transdata
            MySqlCommand.CommandText = "DELETE from transdata WHERE entrydirectly='False' and entryrefno=" & TransRefNumber & " and (vouchername='" & QuoteSqlText(CType(ComboBoxEdit11, ComboBoxEdit).Text) & "' or vouchername=(SELECT purchasevname FROM purbillmain WHERE purbillid=@purbillid)) and vouchertype='Purchase' and compid=" & MyCompanyID & " and year='" & CurAcYear & "'"
            ' The parameter feeds the subquery that reads purchasevname from the stored header, so
            ' postings made under the old voucher name are removed even if ComboBoxEdit11 now
            ' shows another name. The header is updated only later, so the subquery still sees the
            ' old name. Clearing the parameters afterwards keeps it off the statements that reuse
            ' this command.
            MySqlCommand.Parameters.AddWithValue("@purbillid", PurchaseBillID)
            MySqlCommand.ExecuteNonQuery()
            MySqlCommand.Parameters.Clear()

            ' Old stock rows are matched by company name, company ID, year, type and transid. A
            ' new bill wrote RefNumber, its purbillid, as transid, so PurchaseBillID finds those
            ' rows.
            If GeneralSetting.IsSingleStkSystem = True Then
                StockSqlCommand.CommandText = "DELETE FROM itemtrans WHERE compname='" & QuoteSqlText(GeneralSetting.MyCompanyName) & "' and compid=" & GeneralSetting.MyCompanyID & " and year='" & CurAcYear & "' and transtype='Purchase Bill' and transid=" & PurchaseBillID
                StockSqlCommand.ExecuteNonQuery()
            End If
            ' The old commission journal is deleted by its stored number, with Journal as both
            ' voucher name and voucher type. It is rewritten below under the same number when the
            ' commission conditions still hold.
            If ExJournalNumber > 0 Then
                MySqlCommand.CommandText = "DELETE from transdata WHERE entrydirectly='False' and entryrefno=" & ExJournalNumber & " and vouchername='Journal' and vouchertype='Journal' and compid=" & MyCompanyID & " and year='" & CurAcYear & "'"
                MySqlCommand.ExecuteNonQuery()
            End If

            ' The old TDS journal is removed the same way, by its stored number TDSJournalNo.
            If TDSJournalNo > 0 Then
                MySqlCommand.CommandText = "DELETE from transdata WHERE entrydirectly='False' and entryrefno=" & TDSJournalNo & " and vouchername='Journal' and vouchertype='Journal' and compid=" & MyCompanyID & " and year='" & CurAcYear & "'"
                MySqlCommand.ExecuteNonQuery()
            End If
            ' MyPurBillID again captures the TransID of the fresh party or cash posting, and the
            ' header update further down stores it in transid.
            Dim newrow As Integer
            newrow = 0
            Dim MyPurBillID As Integer
            ' The rewritten postings keep TransRefNumber as entryrefno, so the voucher number does
            ' not change when a bill is edited. TransPurBillID is not used on this path.
            If CType(ComboBoxEdit9, ComboBoxEdit).Text = "Cash Bill" Then
                MySqlCommand.CommandText = "INSERT INTO [dbo].[transdata] ([entryrefno], [date], [DrCr], [ledgername], [debit], [credit], [ledgerid], [compid], [entrydirectly], [year], [slno], [narration], [taxtype], [taxper], [vouchertype], [vouchername], [refno], [isselected], [selid], [selvtype], [partamt]) OUTPUT INSERTED.TransID VALUES(" & TransRefNumber & ", '" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "', 'Cr', '" & QuoteSqlText(CashLedgerName) & "', '0', " & CType(Label1.Text, Decimal) & ", " & CashLedgerID & ", " & MyCompanyID & ", 'False', '" & CurAcYear & "', '0', '" & QuoteSqlText(EntryRefnoStr) & "', '', '0', 'Purchase', '" & QuoteSqlText(CType(ComboBoxEdit11, ComboBoxEdit).Text) & "', '" & QuoteSqlText(Trim(TextEdit26.Text)) & "', 'False', '0', '', '0');"
                MyPurBillID = MySqlCommand.ExecuteScalar
                MySqlCommand.CommandText = "UPDATE ledgermastyear SET ismodified='True' WHERE ledgerid=" & CashLedgerID & " and compid=" & MyCompanyID & " and year='" & CurAcYear & "'"
                MySqlCommand.ExecuteNonQuery()
            ElseIf CType(ComboBoxEdit9, ComboBoxEdit).Text = "Credit Bill" Then
                MySqlCommand.CommandText = "INSERT INTO [dbo].[transdata] ([entryrefno], [date], [DrCr], [ledgername], [debit], [credit], [ledgerid],  [compid], [entrydirectly], [year], [slno], [narration], [taxtype], [taxper], [vouchertype], [vouchername], [refno], [isselected], [selid], [selvtype], [partamt]) OUTPUT INSERTED.TransID VALUES(" & TransRefNumber & ", '" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "', 'Cr', '" & QuoteSqlText(Trim(TextEdit2.Text)) & "', '0', " & CType(Label1.Text, Decimal) & ", " & LedgerID & ", " & MyCompanyID & ", 'False', '" & CurAcYear & "', '0', '" & QuoteSqlText(EntryRefnoStr) & "', '', '0', 'Purchase', '" & QuoteSqlText(CType(ComboBoxEdit11, ComboBoxEdit).Text) & "', '" & QuoteSqlText(Trim(TextEdit26.Text)) & "', 'False', '0', '', '0');"
                MyPurBillID = MySqlCommand.ExecuteScalar
                MySqlCommand.CommandText = "UPDATE ledgermastyear SET ismodified='True' WHERE ledgerid=" & LedgerID & " and compid=" & MyCompanyID & " and year='" & CurAcYear & "'"
                MySqlCommand.ExecuteNonQuery()
            End If
            ' The header is updated in place, keyed by purbillid, purbillrefno, company and year.
            ' journalno is set to ExJournalNumber here and is replaced below if a new commission
            ' journal takes journalNo. tdsjournalno and tdsamt are not touched here, so they keep
            ' their stored values unless a TDS journal is posted below.
            MySqlCommand.CommandText = "UPDATE purbillmain SET remarks='" & QuoteSqlText(Trim(TextEdit12.Text)) & "', agentcomledgerid=" & AgentComLedgerID & ", agentcomledger='" & QuoteSqlText(CType(ComboBoxEdit13, ComboBoxEdit).Text) & "', journalno=" & ExJournalNumber & ", agentamt=" & CType(TextEdit10.Text, Decimal) & ", agent='" & QuoteSqlText(CType(ComboBoxEdit12, ComboBoxEdit).Text) & "', agentid=" & AgentLedgerID & ", agentper=" & CType(TextEdit15.Text, Decimal) & ", purchasedate='" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "', suppliername='" & QuoteSqlText(Trim(TextEdit2.Text)) & "', street='" & QuoteSqlText(Trim(TextEdit3.Text)) & "', area='" & QuoteSqlText(Trim(TextEdit4.Text)) & "', place='" & QuoteSqlText(Trim(TextEdit5.Text)) & "', pincode='" & QuoteSqlText(Trim(TextEdit6.Text)) & "', ledgerid=" & LedgerID & ", supplierid=" & SupplierID & ", purbillno='" & QuoteSqlText(Trim(TextEdit26.Text)) & "', purbilldate='" & Format(DateEdit2.DateTime, "MM/dd/yyyy") & "', purledger='" & QuoteSqlText(CType(ComboBoxEdit8, ComboBoxEdit).Text) & "', purledgerid=" & PurChaseLedgerID & ", purchasevname='" & QuoteSqlText(CType(ComboBoxEdit11, ComboBoxEdit).Text) & "', creditcash='" & QuoteSqlText(CType(ComboBoxEdit9, ComboBoxEdit).Text) & "', billtype='" & QuoteSqlText(CType(ComboBoxEdit10, ComboBoxEdit).Text) & "', ponos='" & QuoteSqlText(Trim(CType(CheckedComboBoxEdit1, CheckedComboBoxEdit).Text)) & "', ponosid='" & QuoteSqlText(CType(CheckedComboBoxEdit1, CheckedComboBoxEdit).Tag) & "', podate='" & QuoteSqlText(Trim(TextEdit11.Text)) & "', dcnos='" & QuoteSqlText(CType(CheckedComboBoxEdit2, CheckedComboBoxEdit).Text) & "', dcnosid='" & QuoteSqlText(CType(CheckedComboBoxEdit2, CheckedComboBoxEdit).Tag) & "', dcdate='" & QuoteSqlText(Trim(TextEdit13.Text)) & "', subtotal=" & CType(Label2.Text, Decimal) & ", roff=" & CType(TextEdit17.Text, Decimal) & ", billamount=" & CType(Label1.Text, Decimal) & ", transportname='" & QuoteSqlText(Trim(TextEdit8.Text)) & "', vehicleno='" & QuoteSqlText(Trim(TextEdit9.Text)) & "', receiptno='" & QuoteSqlText(Trim(TextEdit7.Text)) & "', freight='" & QuoteSqlText(CType(ComboBoxEdit7, ComboBoxEdit).Text) & "', packingdetails='" & QuoteSqlText(Trim(TextEdit1.Text)) & "', transid=" & MyPurBillID & ", transrefno=" & TransRefNumber & " WHERE purbillid=" & PurchaseBillID & " and purbillrefno=" & Label3.Text & " and compid=" & MyCompanyID & " and year='" & CurAcYear & "'"
            MySqlCommand.ExecuteNonQuery()

            ' The purchase debit is the same as for a new bill: subtotal plus round-off, with slno
            ' 1, under TransRefNumber.
            MySqlCommand.CommandText = "INSERT INTO [dbo].[transdata] ([entryrefno], [date], [DrCr], [ledgername], [debit], [credit], [ledgerid],  [compid], [entrydirectly], [year], [slno], [narration], [taxtype], [taxper], [vouchertype], [vouchername], [refno], [isselected], [selid], [selvtype], [partamt]) VALUES(" & TransRefNumber & ", '" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "', 'Dr', '" & QuoteSqlText(CType(ComboBoxEdit8, ComboBoxEdit).Text) & "', " & CType(Label2.Text, Decimal) + CType(TextEdit17.Text, Decimal) & ", '0', " & PurChaseLedgerID & ", " & MyCompanyID & ", 'False', '" & CurAcYear & "', '1', '" & QuoteSqlText(EntryRefnoStr) & "', '', '0', 'Purchase', '" & QuoteSqlText(CType(ComboBoxEdit11, ComboBoxEdit).Text) & "', '" & QuoteSqlText(Trim(TextEdit26.Text)) & "', 'False', '0', '', '0');"
            MySqlCommand.ExecuteNonQuery()
            MySqlCommand.CommandText = "UPDATE ledgermastyear SET ismodified='True' WHERE ledgerid=" & PurChaseLedgerID & " and compid=" & MyCompanyID & " and year='" & CurAcYear & "'"
            MySqlCommand.ExecuteNonQuery()
            ' Detail rows are written under PurchaseBillID with the same positive-amount and
            ' UpdatePrice rules as for a new bill.
            For newrow = 0 To DataGridView1.RowCount - 1
                With DataGridView1
                    If CType(.Item("amountcol", newrow).Value, Decimal) > 0 Then
                        MySqlCommand.CommandText = "INSERT INTO [dbo].[purbilldetail] ([purbillid], [purbillrefno], [year], [compid], [supplierid], [ledgerid], [slno], [itemcode], [itemname], [qty], [qtyunit], [free], [price], [priceunit], [dis], [amount], [itemid], [mainunit], [innerunit], [unittype], [decplace], [unitnos], [purper], [dutytype], [vatper], [purbillno], [description], [isdescselected], [purordid], [godid], [godname]) VALUES(" & PurchaseBillID & ", " & Label3.Text & ", '" & CurAcYear & "', " & MyCompanyID & ", " & SupplierID & ", " & LedgerID & ", " & newrow + 1 & " , '" & QuoteSqlText(Trim(CType(.Item("itemcodecol", newrow).Value, String))) & "', '" & QuoteSqlText(Trim(CType(.Item("itemnamecol", newrow).Value, String))) & "', " & CType(.Item("qtycol", newrow).Value, Decimal) & ", '" & QuoteSqlText(Trim(CType(.Item("qtyunitcol", newrow).Value, String))) & "', " & CType(.Item("freecol", newrow).Value, Decimal) & ", " & CType(.Item("pricecol", newrow).Value, Decimal) & ", '" & QuoteSqlText(Trim(CType(.Item("priceunitcol", newrow).Value, String))) & "',  " & CType(.Item("discol", newrow).Value, Decimal) & ", " & CType(.Item("amountcol", newrow).Value, Decimal) & ",  " & .Item("itemidcol", newrow).Value & ", '" & QuoteSqlText(Trim(CType(.Item("mainunitcol", newrow).Value, String))) & "', '" & QuoteSqlText(Trim(CType(.Item("innerunitcol", newrow).Value, String))) & "', '" & QuoteSqlText(Trim(CType(.Item("unittypecol", newrow).Value, String))) & "', " & .Item("decplacecol", newrow).Value & ", " & .Item("unitnoscol", newrow).Value & ", '" & QuoteSqlText(Trim(CType(.Item("purpercol", newrow).Value, String))) & "', '" & QuoteSqlText(.Item("dutytypecol", newrow).Value) & "', " & CType(.Item("vatpercol", newrow).Value, Decimal) & ", '" & QuoteSqlText(Trim(TextEdit26.Text)) & "', '" & QuoteSqlText(CType(.Item("descriptioncol", newrow).Value, String)) & "', '" & CType(.Item("isdescselectedcol", newrow).Value, Boolean) & "', " & CType(.Item("purordidcol", newrow).Value, Integer) & ", " & CType(.Item("godidcol", newrow).Value, Integer) & ", '" & QuoteSqlText(CType(.Item("godnamecol", newrow).Value, String)) & "');"
                        MySqlCommand.ExecuteNonQuery()
                        If UpdatePrice = True Then
                            MySqlCommand.CommandText = "UPDATE itemmaster set purchaserate=" & CType(.Item("pricecol", newrow).Value, Decimal) & " WHERE itemid=" & .Item("itemidcol", newrow).Value & " and compid=" & GeneralSetting.MyCompanyID
                            MySqlCommand.ExecuteNonQuery()
                        End If
                    End If
                End With
            Next

            ''''''''''''''''''''''  ADD Lession
            If DataGridView2.RowCount > 0 Then
                ' Add/less rows follow the new-bill rules, with entryrefno TransRefNumber and
                ' purbillid PurchaseBillID.
                For rowindex = 0 To DataGridView2.RowCount - 1
                    With DataGridView2
                        If CType(.Item("amountcol1", rowindex).Value, Decimal) > 0 Then
                            If .Item("addlesscol", rowindex).Value = "Add" Then
                                DRCRStr = "Dr"
                                DebitAmt = CType(.Item("amountcol1", rowindex).Value, Decimal)
                                CreditAmt = 0
                            Else
                                DRCRStr = "Cr"
                                CreditAmt = CType(.Item("amountcol1", rowindex).Value, Decimal)
                                DebitAmt = 0
                            End If
                            MySqlCommand.CommandText = "INSERT INTO [dbo].[transdata] ([entryrefno], [date], [DrCr], [ledgername], [debit], [credit], [ledgerid], [compid], [entrydirectly], [year], [slno], [narration], [taxtype], [taxper], [vouchertype], [vouchername], [refno], [isselected], [selid], [selvtype], [partamt]) OUTPUT INSERTED.TransID VALUES(" & TransRefNumber & ", '" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "', '" & DRCRStr & "', '" & QuoteSqlText(.Item("detailscol", rowindex).Value) & "', " & DebitAmt & ", " & CreditAmt & ", " & .Item("ledgeridcol1", rowindex).Value & ", " & MyCompanyID & ", 'False', '" & CurAcYear & "', " & rowindex + 2 & ", '" & QuoteSqlText(EntryRefnoStr) & "', '" & QuoteSqlText(.Item("taxtypecol", rowindex).Value) & "', " & CType(.Item("taxpercol", rowindex).Value, Decimal) & ", 'Purchase', '" & QuoteSqlText(CType(ComboBoxEdit11, ComboBoxEdit).Text) & "', '" & QuoteSqlText(Trim(TextEdit26.Text)) & "', 'False', '0', '', '0');"
                            MyPurBillID = MySqlCommand.ExecuteScalar
                            MySqlCommand.CommandText = "UPDATE ledgermastyear SET ismodified='True' WHERE ledgerid=" & .Item("ledgeridcol1", rowindex).Value & " and compid=" & MyCompanyID & " and year='" & CurAcYear & "'"
                            MySqlCommand.ExecuteNonQuery()
                            MySqlCommand.CommandText = "INSERT INTO [dbo].[purbillsub] ([purbillid], [purbillrefno], [supplierid], [ledgerid], [ledgername], [addless], [amount], [taxtype], [taxper], [compid], [year], [slno]) VALUES(" & PurchaseBillID & ", " & Label3.Text & ", " & SupplierID & ", " & .Item("ledgeridcol1", rowindex).Value & ", '" & QuoteSqlText(Trim(CType(.Item("detailscol", rowindex).Value, String))) & "', '" & QuoteSqlText(Trim(CType(.Item("addlesscol", rowindex).Value, String))) & "', " & CType(.Item("amountcol1", rowindex).Value, Decimal) & ", '" & QuoteSqlText(.Item("taxtypecol", rowindex).Value) & "', " & .Item("taxpercol", rowindex).Value & ", " & MyCompanyID & ",  '" & CurAcYear & "', " & rowindex + 1 & ");"
                            MySqlCommand.ExecuteNonQuery()
                        End If
                    End With
                Next
            End If
            ' Stock rows are rewritten with PurchaseBillID as transid, which matches the delete
            ' above. DC challan links are not applied again on this path.
            If CType(ComboBoxEdit10, ComboBoxEdit).Text <> "DC Bill" Then
                If IsSingleStkSystem = True Then
                    For newrow = 0 To DataGridView1.RowCount - 1
                        With DataGridView1
                            StockSqlCommand.CommandText = "INSERT INTO [dbo].[itemtrans] ([year], [compid], [transid], [transdate], [transtype], [isinput], [slno], [itemname], [itemcode], [qty], [qtyunit], [free], [price], [priceunit], [amount], [mainunit], [innerunit], [unittype], [decimal], [unitnos], [compname], [billno], [partyname], [billrefno]) VALUES ('" & CurAcYear & "', " & MyCompanyID & ", " & PurchaseBillID & ", '" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "', 'Purchase Bill', 'True', " & newrow & ", '" & QuoteSqlText(Trim(CType(.Item("itemnamecol", newrow).Value, String))) & "', '" & QuoteSqlText(Trim(CType(.Item("itemcodecol", newrow).Value, String))) & "', " & CType(.Item("qtycol", newrow).Value, Decimal) & ", '" & QuoteSqlText(Trim(CType(.Item("qtyunitcol", newrow).Value, String))) & "', " & CType(.Item("freecol", newrow).Value, Decimal) & ", " & CType(.Item("pricecol", newrow).Value, Decimal) & ", '" & QuoteSqlText(Trim(CType(.Item("priceunitcol", newrow).Value, String))) & "', " & CType(.Item("amountcol", newrow).Value, Decimal) & ",  '" & QuoteSqlText(Trim(CType(.Item("mainunitcol", newrow).Value, String))) & "', '" & QuoteSqlText(Trim(CType(.Item("innerunitcol", newrow).Value, String))) & "', '" & QuoteSqlText(Trim(CType(.Item("unittypecol", newrow).Value, String))) & "', " & .Item("decplacecol", newrow).Value & ", " & .Item("unitnoscol", newrow).Value & ", '" & QuoteSqlText(MyCompanyName) & "', '" & QuoteSqlText(Trim(TextEdit26.Text)) & "', '" & QuoteSqlText(Trim(TextEdit2.Text)) & "', " & Label3.Text & ");"
                            StockSqlCommand.ExecuteNonQuery()
                        End With
                    Next
                End If
            End If
            ''' Insert commision amount into Journal '
            If IsAgentAccount = True Then
                ' These are the same conditions as for a new bill. If they now fail, the old
                ' commission journal has already been deleted and none is written, while the
                ' header keeps ExJournalNumber as journalno.
                If AgentLedgerID > 0 And CType(TextEdit10.Text, Decimal) > 0 And AgentComLedgerID > 0 Then
                    ' A bill that already had a commission journal reuses ExJournalNumber, so the
                    ' journal keeps the number it was first given. Only a bill without one takes
                    ' journalNo and advances it.
                    If ExJournalNumber > 0 Then
                        MySqlCommand.CommandText = "INSERT INTO [dbo].[transdata] ([entryrefno], [date], [DrCr], [ledgername], [debit], [credit], [ledgerid], [compid], [entrydirectly], [year], [slno], [narration], [taxtype], [taxper], [vouchertype], [vouchername], [refno], [isselected], [selid], [selvtype], [partamt]) VALUES(" & ExJournalNumber & ", '" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "', 'Cr', '" & QuoteSqlText(CType(ComboBoxEdit12, ComboBoxEdit).Text) & "', '0', " & CType(TextEdit10.Text, Decimal) & ", " & AgentLedgerID & ", " & MyCompanyID & ", 'False', '" & CurAcYear & "', '1', '" & QuoteSqlText(EntryRefnoStr) & "', '', '0', 'Journal', 'Journal', '" & QuoteSqlText(Trim(TextEdit26.Text)) & "', 'False', '0', '', '0');"
                        MySqlCommand.ExecuteScalar()
                        MySqlCommand.CommandText = "UPDATE ledgermastyear SET ismodified='True' WHERE ledgerid=" & AgentLedgerID & " and compid=" & MyCompanyID & " and year='" & CurAcYear & "'"
                        MySqlCommand.ExecuteNonQuery()
                        MySqlCommand.CommandText = "INSERT INTO [dbo].[transdata] ([entryrefno], [date], [DrCr], [ledgername], [debit], [credit], [ledgerid], [compid], [entrydirectly], [year], [slno], [narration], [taxtype], [taxper], [vouchertype], [vouchername], [refno], [isselected], [selid], [selvtype], [partamt]) VALUES(" & ExJournalNumber & ", '" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "', 'Dr', '" & QuoteSqlText(CType(ComboBoxEdit13, ComboBoxEdit).Text) & "', " & CType(TextEdit10.Text, Decimal) & ", '0', " & AgentComLedgerID & ", " & MyCompanyID & ", 'False', '" & CurAcYear & "', '0', '" & QuoteSqlText(EntryRefnoStr) & "', '', '0', 'Journal', 'Journal', '" & QuoteSqlText(Trim(TextEdit26.Text)) & "', 'False', '0', '', '0');"
                        MySqlCommand.ExecuteNonQuery()
                        MySqlCommand.CommandText = "UPDATE ledgermastyear SET ismodified='True' WHERE ledgerid=" & AgentComLedgerID & " and compid=" & MyCompanyID & " and year='" & CurAcYear & "'"
                        MySqlCommand.ExecuteNonQuery()
                        MySqlCommand.CommandText = "UPDATE purbillmain SET journalno=" & ExJournalNumber & " WHERE PurBillID=" & PurchaseBillID
                        MySqlCommand.ExecuteNonQuery()
                    Else
                        MySqlCommand.CommandText = "INSERT INTO [dbo].[transdata] ([entryrefno], [date], [DrCr], [ledgername], [debit], [credit], [ledgerid], [compid], [entrydirectly], [year], [slno], [narration], [taxtype], [taxper], [vouchertype], [vouchername], [refno], [isselected], [selid], [selvtype], [partamt]) VALUES(" & journalNo & ", '" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "', 'Cr', '" & QuoteSqlText(CType(ComboBoxEdit12, ComboBoxEdit).Text) & "', '0', " & CType(TextEdit10.Text, Decimal) & ", " & AgentLedgerID & ", " & MyCompanyID & ", 'False', '" & CurAcYear & "', '1', '" & QuoteSqlText(EntryRefnoStr) & "', '', '0', 'Journal', 'Journal', '" & QuoteSqlText(Trim(TextEdit26.Text)) & "', 'False', '0', '', '0');"
                        MySqlCommand.ExecuteScalar()
                        MySqlCommand.CommandText = "UPDATE ledgermastyear SET ismodified='True' WHERE ledgerid=" & AgentLedgerID & " and compid=" & MyCompanyID & " and year='" & CurAcYear & "'"
                        MySqlCommand.ExecuteNonQuery()
                        MySqlCommand.CommandText = "INSERT INTO [dbo].[transdata] ([entryrefno], [date], [DrCr], [ledgername], [debit], [credit], [ledgerid], [compid], [entrydirectly], [year], [slno], [narration], [taxtype], [taxper], [vouchertype], [vouchername], [refno], [isselected], [selid], [selvtype], [partamt]) VALUES(" & journalNo & ", '" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "', 'Dr', '" & QuoteSqlText(CType(ComboBoxEdit13, ComboBoxEdit).Text) & "', " & CType(TextEdit10.Text, Decimal) & ", '0', " & AgentComLedgerID & ", " & MyCompanyID & ", 'False', '" & CurAcYear & "', '0', '" & QuoteSqlText(EntryRefnoStr) & "', '', '0', 'Journal', 'Journal', '" & QuoteSqlText(Trim(TextEdit26.Text)) & "', 'False', '0', '', '0');"
                        MySqlCommand.ExecuteNonQuery()
                        MySqlCommand.CommandText = "UPDATE ledgermastyear SET ismodified='True' WHERE ledgerid=" & AgentComLedgerID & " and compid=" & MyCompanyID & " and year='" & CurAcYear & "'"
                        MySqlCommand.ExecuteNonQuery()
                        MySqlCommand.CommandText = "UPDATE purbillmain SET journalno=" & journalNo & " WHERE PurBillID=" & PurchaseBillID
                        MySqlCommand.ExecuteNonQuery()
                        ' Advancing journalNo lets a TDS journal in the same save take the
                        ' following number.
                        journalNo = journalNo + 1
                    End If
                End If
            End If
            ' The TDS amount follows the new-bill rules. For example, PreBillAmt 29000, a bill of
            ' 2000 and TDSLowerAmount 30000 at 2 percent give an excess of 1000 and a TDS of 20.
            Dim TDSAmount As Decimal = 0
            If IsTDSLedger = True Then
                If TDSLedgerID > 0 And TDSPercent > 0 Then

                    If PreBillAmt >= TDSLowerAmount Then
                        TDSAmount = (CType(Label1.Text, Decimal) / 100) * TDSPercent
                    ElseIf PreBillAmt + CType(Label1.Text, Decimal) >= TDSLowerAmount Then
                        TDSAmount = (PreBillAmt + CType(Label1.Text, Decimal)) - TDSLowerAmount
                        TDSAmount = (TDSAmount / 100) * TDSPercent
                    End If

                    If TDSAmount > 0 Then
                        ' As with the commission journal, an existing TDSJournalNo is reused;
                        ' otherwise journalNo is taken. journalNo is not advanced afterwards
                        ' because no later journal in this save needs a number.
                        If TDSJournalNo > 0 Then
                            MySqlCommand.CommandText = "INSERT INTO [dbo].[transdata] ([entryrefno], [date], [DrCr], [ledgername], [debit], [credit], [ledgerid], [compid], [entrydirectly], [year], [slno], [narration], [taxtype], [taxper], [vouchertype], [vouchername], [refno], [isselected], [selid], [selvtype], [partamt]) VALUES(" & TDSJournalNo & ", '" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "', 'Cr', '" & QuoteSqlText(TDSLedgerName) & "', '0', " & TDSAmount & ", " & TDSLedgerID & ", " & MyCompanyID & ", 'False', '" & CurAcYear & "', '1', 'TDS Deduction for " & QuoteSqlText(TDSLedgerType) & "', '', '0', 'Journal', 'Journal', '" & QuoteSqlText(Trim(TextEdit26.Text)) & "', 'False', '0', '', '0');"
                            MySqlCommand.ExecuteScalar()
                            MySqlCommand.CommandText = "UPDATE ledgermastyear SET ismodified='True' WHERE ledgerid=" & TDSLedgerID & " and compid=" & MyCompanyID & " and year='" & CurAcYear & "'"
                            MySqlCommand.ExecuteNonQuery()
                            MySqlCommand.CommandText = "INSERT INTO [dbo].[transdata] ([entryrefno], [date], [DrCr], [ledgername], [debit], [credit], [ledgerid], [compid], [entrydirectly], [year], [slno], [narration], [taxtype], [taxper], [vouchertype], [vouchername], [refno], [isselected], [selid], [selvtype], [partamt]) VALUES(" & TDSJournalNo & ", '" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "', 'Dr', '" & QuoteSqlText(TextEdit2.Text) & "', " & TDSAmount & ", '0', " & LedgerID & ", " & MyCompanyID & ", 'False', '" & CurAcYear & "', '0', 'TDS Deduction for " & QuoteSqlText(TDSLedgerType) & "', '', '0', 'Journal', 'Journal', '" & QuoteSqlText(Trim(TextEdit26.Text)) & "', 'False', '0', '', '0');"
                            MySqlCommand.ExecuteNonQuery()
                            MySqlCommand.CommandText = "UPDATE ledgermastyear SET ismodified='True' WHERE ledgerid=" & LedgerID & " and compid=" & MyCompanyID & " and year='" & CurAcYear & "'"
                            MySqlCommand.ExecuteNonQuery()
                            MySqlCommand.CommandText = "UPDATE purbillmain SET tdsjournalno=" & TDSJournalNo & ", tdsamt=" & TDSAmount & " WHERE PurBillID=" & PurchaseBillID
                            MySqlCommand.ExecuteNonQuery()
                        Else
                            ' With no earlier TDS journal, this bill's TDS journal takes
                            ' journalNo, which is already the following number when a commission
                            ' journal was just written.
                            MySqlCommand.CommandText = "INSERT INTO [dbo].[transdata] ([entryrefno], [date], [DrCr], [ledgername], [debit], [credit], [ledgerid], [compid], [entrydirectly], [year], [slno], [narration], [taxtype], [taxper], [vouchertype], [vouchername], [refno], [isselected], [selid], [selvtype], [partamt]) VALUES(" & journalNo & ", '" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "', 'Cr', '" & QuoteSqlText(TDSLedgerName) & "', '0', " & TDSAmount & ", " & TDSLedgerID & ", " & MyCompanyID & ", 'False', '" & CurAcYear & "', '1', 'TDS Deduction for " & QuoteSqlText(TDSLedgerType) & "', '', '0', 'Journal', 'Journal', '" & QuoteSqlText(Trim(TextEdit26.Text)) & "', 'False', '0', '', '0');"
                            MySqlCommand.ExecuteScalar()
                            MySqlCommand.CommandText = "UPDATE ledgermastyear SET ismodified='True' WHERE ledgerid=" & TDSLedgerID & " and compid=" & MyCompanyID & " and year='" & CurAcYear & "'"
                            MySqlCommand.ExecuteNonQuery()
                            MySqlCommand.CommandText = "INSERT INTO [dbo].[transdata] ([entryrefno], [date], [DrCr], [ledgername], [debit], [credit], [ledgerid], [compid], [entrydirectly], [year], [slno], [narration], [taxtype], [taxper], [vouchertype], [vouchername], [refno], [isselected], [selid], [selvtype], [partamt]) VALUES(" & journalNo & ", '" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "', 'Dr', '" & QuoteSqlText(TextEdit2.Text) & "', " & TDSAmount & ", '0', " & LedgerID & ", " & MyCompanyID & ", 'False', '" & CurAcYear & "', '0', 'TDS Deduction for " & QuoteSqlText(TDSLedgerType) & "', '', '0', 'Journal', 'Journal', '" & QuoteSqlText(Trim(TextEdit26.Text)) & "', 'False', '0', '', '0');"
                            MySqlCommand.ExecuteNonQuery()
                            MySqlCommand.CommandText = "UPDATE ledgermastyear SET ismodified='True' WHERE ledgerid=" & LedgerID & " and compid=" & MyCompanyID & " and year='" & CurAcYear & "'"
                            MySqlCommand.ExecuteNonQuery()
                            MySqlCommand.CommandText = "UPDATE purbillmain SET tdsjournalno=" & journalNo & ", tdsamt=" & TDSAmount & " WHERE PurBillID=" & PurchaseBillID
                            MySqlCommand.ExecuteNonQuery()
                        End If
                    End If
                End If
            End If
            CurBalance.LastDate(CDate(Format(DateEdit1.DateTime, CSDateFormat)))
        End If
        ' The accounting transaction commits first and its variable is then set to Nothing. If the
        ' stock commit fails after that, Err_ rolls back only the stock transaction, and the
        ' accounting changes stay committed.
        Mytransaction.Commit()
        Mytransaction = Nothing
        StockMyTransaction.Commit()
        ' The success message appears before either connection is closed.
        MsgBox("Saved Successfully..!!")
        MySqlCommand = Nothing
        ' Close and then Dispose release each connection, and the command variables are dropped by
        ' setting them to Nothing.
        MySqlConnection.Close()
        MySqlConnection.Dispose()
        StockMyTransaction = Nothing
        StockSqlCommand = Nothing
        StockMySqlConnection.Close()
        StockMySqlConnection.Dispose()
        ' ToolStripButton1's click handler runs once the save has finished and both connections
        ' are released.
        ToolStripButton1.PerformClick()
        Exit Sub
' Reached from any runtime error after On Error GoTo Err_. Each rollback and dispose is guarded
' because the error may occur before the transactions or connections exist.
Err_:
        If Mytransaction IsNot Nothing Then Mytransaction.Rollback()
        If StockMyTransaction IsNot Nothing Then StockMyTransaction.Rollback()
        If MySqlConnection IsNot Nothing Then MySqlConnection.Dispose()
        If StockMySqlConnection IsNot Nothing Then StockMySqlConnection.Dispose()
        ' The message shows the error number and description. Nothing is rethrown, so the form
        ' stays open with its entered data.
        MsgBox(Err.Number & " - " & Err.Description)
    End Sub

    ''' <summary>
    ''' Prepares a value for use inside a single-quoted SQL literal built by concatenation. Nothing
    ''' and DBNull become an empty string, and each single quote is doubled, so "it's" becomes
    ''' "it''s".
    ''' </summary>
    Private Function QuoteSqlText(ByVal value As Object) As String
        If value Is Nothing OrElse IsDBNull(value) Then Return ""
        ' CStr converts non-string values, such as a control's Tag, before the quotes are doubled.
        Return CStr(value).Replace("'", "''")
    End Function

End Class
