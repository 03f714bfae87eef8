' Saves the cash purchase bill shown on the form, either as a new bill or as an edit of a loaded
' one, chosen by whether PurchaseBillID is 0 or positive. The click handler checks the ledgers and
' the bill amount, then opens an accounts connection and a stock connection, each with its own
' transaction, and runs every write through them. A new bill inserts its cash credit, header,
' purchase debit, item lines, charge lines and any TDS journal, using the returned purbillid as
' parent key. An edit deletes the old lines and postings and reposts them under the saved
' TransRefNumber. Both transactions are committed at the end, or rolled back together by the error
' handler, and the handler reads shared form state such as PurchaseBillID, TransRefNumber,
' TDSJournalNo, IsDummyBill, the ledger ids and the two grids.
Imports System.Data.SqlClient
Imports System.Configuration

Partial Public Class PurchaseBillCash
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' The whole save runs inside this one click, reading straight from the form controls. Label1
    ''' holds the bill total, Label2 the subtotal, TextEdit17 the round-off and TextEdit26 the
    ''' supplier's bill number. DataGridView1 holds the item lines and DataGridView2 the add or less
    ''' charges.
    ''' </summary>
    Private Sub SimpleButton1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles SimpleButton1.Click
        ' Any runtime error from here on jumps to InsertError, which rolls back both transactions
        ' and shows the error number and text.
        On Error GoTo InsertError

        ' The ledger checks run before any connection is opened, so a failed check leaves nothing
        ' to undo.
        If IsCashLedgerFound() = False Then
            MsgBox("Cash Ledger Not Found..! Please Create NEW CASH LEDGER in Accounts>Ledger Master..!!", MsgBoxStyle.Critical, "NOT ABLE TO SAVE..!!")
            Exit Sub
        End If

        ' The purchase ledger is checked only after the cash ledger passes, so when both are
        ' missing the user sees only the cash ledger message.
        If IsPurchaseLedgerFound() = False Then
            MsgBox("Purchase Ledger Not Found..! Please Create NEW PURCHASE LEDGER in Accounts>Ledger Master..!!", MsgBoxStyle.Critical, "NOT ABLE TO SAVE..!!")
            Exit Sub
        End If

        ' The typed bill amount must equal the computed total in Label1 before anything is
        ' written. The cash credit and the header both take their amount from Label1.
        If CDec(TextEdit10.Text) <> CDec(Label1.Text) Then
            ToolStripStatusLabel1.Text = "Please Verify BILL AMOUNT..!!"
            Timer1.Enabled = True
            MsgBox("Please Verify BILL AMOUNT..!!", MsgBoxStyle.Information, "WRONG BILL AMOUNT..!?")
            Exit Sub
        End If

        Dim IsPurAgentAcc As Boolean = IsPurchaseAgentAccount()

        ' CurAmt and LastAmt are reused across charge rows. Each branch of the Add test sets both
        ' of them, so no value from an earlier row leaks into the next posting.
        Dim LastAmt As Decimal
        Dim CurAmt As Decimal

        ' Every grid loop in both branches shares i. Each For resets it to 0, and the slno values
        ' written to purbilldetail, purbillsub and transdata are computed from it.
        Dim i As Integer = 0                     'Dim i AS INTEGER FOR DATAGRID THROUGH 'ROW COUNT

        ' The voucher number is fetched before the transaction begins. Only a new bill uses it; an
        ' edit reposts under TransRefNumber.
        Dim PurchaseBillVouNo As Integer = LoadPurchaseNo()

        ' This journal number is used only if a TDS journal has to be created.
        Dim SelfJournalNo As Integer = LoadJournalNo()

        ' Every purchase posting carries this narration, built from the supplier's bill number.
        Dim NarrationText As String = "As Per Purchase Bill No :" & Trim(TextEdit26.Text)

        ' DRCR is spliced into the transdata SQL as the literal 'Dr' or 'Cr' for each charge row.
        ' Its initial value is never written, because both branches of the Add test assign it.
        Dim DRCR As String = ""

        ' CurTDSAmt is set back to 0 before each TDS calculation. If neither threshold test
        ' matches, it stays 0 and the CurTDSAmt > 0 test skips the journal.
        Dim CurTDSAmt As Decimal

        Dim PathConnectionString As String

        ' The accounts connection string is read from the MyConnectionString app setting.
        PathConnectionString = ConfigurationManager.AppSettings("MyConnectionString")

        ' If Open fails here, InsertError finds both transactions and the stock connection still
        ' Nothing and only disposes this connection.
        Dim myconnection3 As SqlClient.SqlConnection
        myconnection3 = New SqlClient.SqlConnection(PathConnectionString)
        myconnection3.Open()                            'Open CONNECTION
        '- - - - - - - - - - - - -
        'Trans ACCOUNT START---
        '- - - - - - - - - - - - -
        Dim mycommand3 As SqlClient.SqlCommand
        ' One command object carries every accounts statement. Inserts clear the parameter list
        ' first, but the ledgermastyear and itemmaster updates only replace CommandText, so the
        ' previous insert's parameters stay attached while the update text does not reference
        ' them.
        mycommand3 = New SqlClient.SqlCommand
        mycommand3.Connection = myconnection3
        'BEGIN INSERT TRANSACTION
        Dim InsertBillTrans As SqlClient.SqlTransaction
        ' All ledger and bill writes share this one transaction. Nothing becomes visible until the
        ' commit at the end, and any error rolls all of them back.
        InsertBillTrans = myconnection3.BeginTransaction()
        ' SqlClient requires a command on a connection with a pending local transaction to have
        ' its Transaction set. Without this line the first ExecuteScalar would throw instead of
        ' writing.
        mycommand3.Transaction = InsertBillTrans


        ' The stock connection opens only after the accounts transaction has begun. If this Open
        ' fails, InsertError rolls back the accounts transaction, which holds no writes yet.
        Dim StockConnection As SqlConnection
        StockConnection = New SqlConnection(StockConStr)
        StockConnection.Open()

        Dim StockCommand As SqlClient.SqlCommand
        StockCommand = New SqlClient.SqlCommand
        StockCommand.Connection = StockConnection
        Dim StockTrans As SqlClient.SqlTransaction      'BEGIN INSERT TRANSACTION
        ' Stock rows live behind a second connection (StockConStr) with their own transaction. It
        ' is committed or rolled back next to the accounts transaction, but it is a separate
        ' transaction.
        StockTrans = StockConnection.BeginTransaction()
        ' StockCommand is enlisted for the same reason as mycommand3. The only statement it runs
        ' in this method is the single-stock itemtrans delete in the edit branch, so for a new
        ' bill this transaction commits with no work in it.
        StockCommand.Transaction = StockTrans



        ' A new bill takes its order number here, and it is written to Label3. Label3 is then read
        ' back as purbillrefno for the header, detail and sub rows.
        If PurchaseBillID = 0 Then
            ' The number is taken after both transactions have begun but before the rights check.
            ' A refused save still leaves the new number in PurBillNumber and on Label3.
            PurBillNumber = NextOrderNo()
            Label3.Text = PurBillNumber

        End If

        ' Saving a new bill needs the RSave right; the edit branch below needs RModify.
        If PurchaseBillID = 0 Then
            ' An empty Then means the right is granted and execution falls through to the inserts.
            ' A refusal does its own rollback and disposal and exits without passing through
            ' InsertError, so only the rights message is shown.
            If HaveRight(Me.Name, "RSave") Then
            Else
                MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
                ' Nothing has run on either connection yet, so these rollbacks end two empty
                ' transactions before the connections are disposed.
                InsertBillTrans.Rollback()
                StockTrans.Rollback()
                myconnection3.Dispose()
                StockConnection.Dispose()
                Exit Sub
            End If

            ' TransID starts at 0 and is written to purbillmain.transid. It changes only when the
            ' cash credit below is posted.
            Dim TransID As Integer = 0

            ' In this branch IsDummyBill gates the cash credit, the purchase debit and the charge
            ' postings, each with its own test. The header, detail and sub rows are written either
            ' way, and the TDS journal further down is decided only by the TDS settings.
            If Not IsDummyBill Then
                'Trans ACCOUNT---
                mycommand3.Parameters.Clear()
                ' The cash ledger is credited the full bill amount with slno 0. OUTPUT
                ' INSERTED.TransID returns the new row id, which is kept in purbillmain.transid.
                mycommand3.CommandText = "INSERT INTO [dbo].[transdata] ([entryrefno], [date], [DrCr]," & _
                                                       " [ledgername], [debit], [credit], [ledgerid], [compid], [entrydirectly]," & _
                                                       " [year], [slno], [narration], [taxtype], [taxper], [vouchertype], [vouchername]," & _
                                                       " [refno], [isselected], [selid], [selvtype], [partamt]) OUTPUT INSERTED.TransID VALUES(" & _
                                                       PurchaseBillVouNo & ", '" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "', 'Cr', @ledgername, '0'," & _
                                                       " " & CDec(Label1.Text) & ", " & CashLedgerID & ", " & MyCompanyID & ", 'False', '" & CurAcYear & "', '0', @narration, ''," & _
                                                       " '0', 'Purchase', @vouchername, @refno, 'False', '0', '', '0');"
                ' & "" turns a Nothing name into an empty string, so the parameter always carries
                ' a value.
                mycommand3.Parameters.AddWithValue("@ledgername", CashLedgerName & "")
                mycommand3.Parameters.AddWithValue("@narration", NarrationText)
                mycommand3.Parameters.AddWithValue("@vouchername", ComboBoxEdit11.Text)
                ' The refno column gets the trimmed supplier bill number, the same value stored as
                ' purbillno in the header, which ties each posting back to the bill.
                mycommand3.Parameters.AddWithValue("@refno", Trim(TextEdit26.Text))


                ' For a dummy bill no ledger entry is made, so TransID stays 0 and the header
                ' records transid 0.
                TransID = mycommand3.ExecuteScalar()

                ' Each posting flags its ledger's year row as modified, scoped to this company and
                ' accounting year.
                mycommand3.CommandText = "UPDATE ledgermastyear SET ismodified='True' WHERE ledgerid=" & CashLedgerID & " and compid=" & MyCompanyID & " and year='" & CurAcYear & "'"
                ' The flag update runs on the same command and transaction, so a later failure
                ' also undoes the ismodified change.
                mycommand3.ExecuteNonQuery()

            End If

            'FIRST INSERT OF PURCHASEMAIN
            Dim MaxPurBillID As Integer


            ' Each insert starts from an empty parameter list. Adding a name that is already on
            ' the command, such as @ledgername, would send two parameters with the same name.
            mycommand3.Parameters.Clear()
            ' Numbers and the header's fixed values are spliced into the SQL text, and free-text
            ' fields go through parameters. The Boolean IsDummyBill concatenates as 'True' or
            ' 'False' for isotherbill, and both dates are written month first in MM/dd/yyyy. The
            ' fixed values are creditcash 'Cash Bill', ispaid 'False', Screen 'Cash Purchase' and
            ' blank order and challan columns. transrefno stores PurchaseBillVouNo, the entryrefno
            ' used on this bill's purchase postings.
            mycommand3.CommandText = "INSERT INTO [dbo].[purbillmain] ([purbillrefno], [purchasedate]," & _
                                                        " [supplierid], [ledgerid], [suppliername], [street], [area], [place], [pincode]," & _
                                                        " [purbillno], [purbilldate], [purledger], [purledgerid], [purchasevname], [creditcash], [billtype]," & _
                                                       " [ponos], [ponosid], [podate], [dcnos], [dcnosid], [dcdate]," & _
                                                        " [subtotal], [billamount], [roff],[transportname], [vehicleno]," & _
                                                       " [receiptno], [freight], [packingdetails]," & _
                                                       " [compid], [year],[transid], [transrefno]," & _
                                                        " [ispaid], [paymentrefno], [paymentid], [cashledgerid], [cashledgername]," & _
                                                        " [BillReturnAmt], [IsSelected], [ispartamt], [partamt], [agent], [agentid], [agentper], [agentamt], [journalno], [agentcomledger], [agentcomledgerid]," & _
                                                        " [tdsjournalno], [tdsamt], [isotherbill], [remarks], [Screen]) OUTPUT INSERTED.purbillid VALUES(" & _
                                                       CDec(Label3.Text) & ", '" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "', " & SupplierID & ", " & CashLedgerID & ", @suppliername," & _
                                                       " @street, @area, @place, @pincode," & _
                                                       " @purbillno, '" & Format(DateEdit2.DateTime, "MM/dd/yyyy") & "', @purledger, " & PurChaseLedgerID & ", @purchasevname, 'Cash Bill', '', '', '', '', '', '', '', " & CDec(Label2.Text) & ", " & CDec(Label1.Text) & "," & _
                                                       " " & CDec(TextEdit17.Text) & ", @transportname, @vehicleno, " & _
                                                        " @receiptno, @freight," & _
                                                        " @packingdetails," & _
                                                       " " & MyCompanyID & ", '" & CurAcYear & "', " & TransID & ", " & PurchaseBillVouNo & "," & _
                                                       " 'False', '0', '0', " & CashLedgerID & ", @cashledgername, '0', 'False', 'False', '0', '', '0', '0', '0', '0', '', '0', '0', '0', '" & IsDummyBill & "', @remarks, 'Cash Purchase');"
            ' Text box values are trimmed before saving, but combo texts such as the purchase
            ' ledger, voucher name and freight are passed as shown.
            mycommand3.Parameters.AddWithValue("@suppliername", Trim(TextEdit2.Text))
            mycommand3.Parameters.AddWithValue("@street", Trim(TextEdit3.Text))
            mycommand3.Parameters.AddWithValue("@area", Trim(TextEdit4.Text))
            mycommand3.Parameters.AddWithValue("@place", Trim(TextEdit5.Text))
            mycommand3.Parameters.AddWithValue("@pincode", Trim(TextEdit6.Text))
            mycommand3.Parameters.AddWithValue("@purbillno", Trim(TextEdit26.Text))
            mycommand3.Parameters.AddWithValue("@purledger", ComboBoxEdit8.Text)
            mycommand3.Parameters.AddWithValue("@purchasevname", ComboBoxEdit11.Text)
            mycommand3.Parameters.AddWithValue("@transportname", Trim(TextEdit8.Text))
            mycommand3.Parameters.AddWithValue("@vehicleno", Trim(TextEdit9.Text))
            mycommand3.Parameters.AddWithValue("@receiptno", Trim(TextEdit7.Text))
            mycommand3.Parameters.AddWithValue("@freight", ComboBoxEdit7.Text)
            mycommand3.Parameters.AddWithValue("@packingdetails", Trim(TextEdit1.Text))
            mycommand3.Parameters.AddWithValue("@cashledgername", CashLedgerName & "")
            mycommand3.Parameters.AddWithValue("@remarks", Trim(TextEdit12.Text))


            ' The new purbillid is returned here. It becomes the parent key for every detail and
            ' sub row inserted below.
            MaxPurBillID = mycommand3.ExecuteScalar()

            ' Dummy bills get a header and detail rows but no purchase ledger debit.
            If Not IsDummyBill Then
                mycommand3.Parameters.Clear()
                ' In VB, + binds tighter than &, so the subtotal and round-off are added before
                ' they are joined into the SQL. For example, Label2 1000.40 and TextEdit17 -0.40
                ' give a debit of 1000.00. This debit takes slno 1, after the cash credit's slno
                ' 0.
                mycommand3.CommandText = "INSERT INTO [dbo].[transdata] ([entryrefno], [date], [DrCr]," & _
                                                      " [ledgername], [debit], [credit], [ledgerid], [compid], [entrydirectly]," & _
                                                      " [year], [slno], [narration], [taxtype], [taxper], [vouchertype], [vouchername]," & _
                                                      " [refno], [isselected], [selid], [selvtype], [partamt]) VALUES(" & _
                                                      PurchaseBillVouNo & ", '" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "', 'Dr', " & _
                                                      "@ledgername, " & CDec(Label2.Text) + CDec(TextEdit17.Text) & "," & _
                                                      " '0', " & PurChaseLedgerID & ", " & MyCompanyID & ", 'False', '" & CurAcYear & "', '1', @narration, ''," & _
                                                      " '0', 'Purchase', @vouchername, @refno, 'False', '0', '', '0');"
                ' The ledger name is the combo's text, while the ledger id comes from
                ' PurChaseLedgerID. The two are not cross-checked here.
                mycommand3.Parameters.AddWithValue("@ledgername", ComboBoxEdit8.Text)
                mycommand3.Parameters.AddWithValue("@narration", NarrationText)
                mycommand3.Parameters.AddWithValue("@vouchername", ComboBoxEdit11.Text)
                mycommand3.Parameters.AddWithValue("@refno", Trim(TextEdit26.Text))

                mycommand3.ExecuteNonQuery()

                mycommand3.CommandText = "UPDATE ledgermastyear SET ismodified='True' WHERE ledgerid=" & PurChaseLedgerID & " and compid=" & MyCompanyID & " and year='" & CurAcYear & "'"
                mycommand3.ExecuteNonQuery()

            End If


            ' RowCount counts every grid row, including a new-row placeholder if the grid shows
            ' one. Step +1 is the default step.
            For i = 0 To DataGridView1.RowCount - 1 Step +1

                ' Rows whose amount is zero or less are skipped. CDec turns an empty cell
                ' (Nothing) into 0, so a blank trailing row is skipped too.
                If CDec(DataGridView1.Item("amountcol", i).Value) > 0 Then
                    '------Data Insert  Command-----

                    mycommand3.Parameters.Clear()
                    ' slno follows the grid position, so skipped rows leave gaps in the numbering.
                    mycommand3.CommandText = "INSERT INTO [dbo].[purbilldetail] ([purbillid], [purbillrefno], [year], [compid], [supplierid], [ledgerid], [slno]," & _
                                                       " [itemcode], [itemname], [qty], [qtyunit], [free], [price], [priceunit], [dis]," & _
                                                       " [amount], [itemid], [mainunit], [innerunit], [unittype], [decplace], [unitnos]," & _
                                                       " [purper], [dutytype], [vatper], [purbillno], [description], [isdescselected], [purordid], [godid], [godname]) VALUES(" & _
                                                       MaxPurBillID & ", " & CDec(Label3.Text) & ", '" & CurAcYear & "', " & MyCompanyID & ", " & SupplierID & ", " & CashLedgerID & ", " & i + 1 & "" & _
                                                       " , @itemcode, @itemname, " & CDec(DataGridView1.Item("qtycol", i).Value) & ", @qtyunit, " & CDec(DataGridView1.Item("freecol", i).Value) & ", " & CDec(DataGridView1.Item("pricecol", i).Value) & ", @priceunit," & _
                                                       "  " & CDec(DataGridView1.Item("discol", i).Value) & ", " & CDec(DataGridView1.Item("amountcol", i).Value) & ",  " & CDec(DataGridView1.Item("itemidcol", i).Value) & ", @mainunit, @innerunit, @unittype, " & CDec(DataGridView1.Item("decplacecol", i).Value) & ", " & CDec(DataGridView1.Item("unitnoscol", i).Value) & ", @purper, @dutytype, " & CDec(DataGridView1.Item("vatpercol", i).Value) & ", @purbillno, @description, '" & CBool(DataGridView1.Item("isdescselectedcol", i).Value) & "', " & CInt(DataGridView1.Item("purordidcol", i).Value) & ", " & CInt(DataGridView1.Item("godidcol", i).Value) & ", @godname);"
                    ' VB's Trim returns an empty string for Nothing, so blank cells are saved as
                    ' empty text.
                    mycommand3.Parameters.AddWithValue("@itemcode", Trim(DataGridView1.Item("itemcodecol", i).Value))
                    ' A cell holding text that is not a number makes CDec, CInt or CBool in the
                    ' insert above throw. Control then goes to InsertError, which rolls back
                    ' everything written so far, including the header and the ledger postings.
                    mycommand3.Parameters.AddWithValue("@itemname", Trim(DataGridView1.Item("itemnamecol", i).Value))
                    mycommand3.Parameters.AddWithValue("@qtyunit", Trim(DataGridView1.Item("qtyunitcol", i).Value))
                    mycommand3.Parameters.AddWithValue("@priceunit", Trim(DataGridView1.Item("priceunitcol", i).Value))
                    mycommand3.Parameters.AddWithValue("@mainunit", Trim(DataGridView1.Item("mainunitcol", i).Value))
                    mycommand3.Parameters.AddWithValue("@innerunit", Trim(DataGridView1.Item("innerunitcol", i).Value))
                    mycommand3.Parameters.AddWithValue("@unittype", Trim(DataGridView1.Item("unittypecol", i).Value))
                    mycommand3.Parameters.AddWithValue("@purper", Trim(DataGridView1.Item("purpercol", i).Value))
                    ' dutytypecol, and below it description and godname, are joined with an empty
                    ' string rather than trimmed, so their spaces are kept. A Nothing cell still
                    ' becomes empty text.
                    mycommand3.Parameters.AddWithValue("@dutytype", DataGridView1.Item("dutytypecol", i).Value & "")
                    mycommand3.Parameters.AddWithValue("@purbillno", Trim(TextEdit26.Text))
                    mycommand3.Parameters.AddWithValue("@description", CStr(DataGridView1.Item("descriptioncol", i).Value) & "")
                    mycommand3.Parameters.AddWithValue("@godname", CStr(DataGridView1.Item("godnamecol", i).Value) & "")

                    mycommand3.ExecuteNonQuery()

                    ' With UpdatePrice set, every saved line overwrites the item's purchase rate
                    ' with this bill's price. If an item appears twice, the later row wins.
                    If UpdatePrice = True Then
                        ' The rate change runs inside the accounts transaction, so any later
                        ' failure in the save restores the old purchase rate.
                        mycommand3.CommandText = "UPDATE itemmaster set purchaserate=" & CDec(DataGridView1.Item("pricecol", i).Value) & " WHERE itemid=" & CDec(DataGridView1.Item("itemidcol", i).Value) & " and compid=" & MyCompanyID

                        mycommand3.ExecuteNonQuery()
                    End If

                End If
            Next


            ' This test only skips the loop; a For from 0 to -1 would run no times anyway.
            If DataGridView2.RowCount > 0 Then
                For i = 0 To DataGridView2.RowCount - 1 Step +1

                    ' A charge row with a zero, negative or empty amount is left out of both
                    ' transdata and purbillsub.
                    If CDec(DataGridView2.Item("amountcol1", i).Value) > 0 Then
                        ' Only the exact text "Add" makes a debit charge. Any other value is
                        ' posted as a credit (less) entry.
                        If DataGridView2.Item("addlesscol", i).Value = "Add" Then
                            '- - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - 
                            'SUB TABLE ACCOUNTS:-TO ACCOUNTS---
                            '- - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - 
                            DRCR = "Dr"
                            ' For debit rows CurAmt goes into the debit column; LastAmt goes into
                            ' the credit column for credit rows. The unused side is set to 0.
                            CurAmt = DataGridView2.Item("amountcol1", i).Value
                            LastAmt = 0

                        Else
                            ' For example, a 50 row whose add/less text is not "Add" gives DrCr
                            ' 'Cr' with debit 0 and credit 50. The same row marked "Add" gives
                            ' 'Dr' with debit 50 and credit 0.
                            DRCR = "Cr"
                            LastAmt = DataGridView2.Item("amountcol1", i).Value
                            CurAmt = 0
                        End If

                        ' For dummy bills the charge rows are still stored in purbillsub, but no
                        ' ledger entry is posted.
                        If Not IsDummyBill Then
                            mycommand3.Parameters.Clear()
                            ' Charges use slno i+2 in transdata because 0 and 1 are taken by the
                            ' cash and purchase lines. In purbillsub they use i+1.
                            mycommand3.CommandText = "INSERT INTO [dbo].[transdata] ([entryrefno], [date], [DrCr]," & _
                                                               " [ledgername], [debit], [credit], [ledgerid], [compid], [entrydirectly]," & _
                                                               " [year], [slno], [narration], [taxtype], [taxper], [vouchertype], [vouchername]," & _
                                                               " [refno], [isselected], [selid], [selvtype], [partamt]) OUTPUT INSERTED.TransID VALUES(" & _
                                                               PurchaseBillVouNo & ", '" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "', '" & DRCR & "', @ledgername," & _
                                                               " " & CurAmt & ", " & LastAmt & ", " & CDec(DataGridView2.Item("ledgeridcol1", i).Value) & ", " & MyCompanyID & ", 'False', '" & CurAcYear & "', " & i + 2 & ", @narration, @taxtype," & _
                                                               " " & CDec(DataGridView2.Item("taxpercol", i).Value) & ", 'Purchase', @vouchername, @refno, 'False', '0', '', '0');"
                            ' In transdata the charge's ledger name and tax type are stored
                            ' untrimmed, while the purbillsub insert below trims the name.
                            mycommand3.Parameters.AddWithValue("@ledgername", DataGridView2.Item("detailscol", i).Value & "")
                            mycommand3.Parameters.AddWithValue("@narration", NarrationText)
                            mycommand3.Parameters.AddWithValue("@taxtype", DataGridView2.Item("taxtypecol", i).Value & "")
                            mycommand3.Parameters.AddWithValue("@vouchername", ComboBoxEdit11.Text)
                            mycommand3.Parameters.AddWithValue("@refno", Trim(TextEdit26.Text))


                            ' TransID is reused for each charge row. The header has already stored
                            ' the cash credit's id, so these later values never reach purbillmain.
                            TransID = mycommand3.ExecuteScalar()

                            ' The ledger flagged is the grid's ledgeridcol1 value, the same id the
                            ' posting above used.
                            mycommand3.CommandText = "UPDATE ledgermastyear SET ismodified='True' WHERE ledgerid=" & CDec(DataGridView2.Item("ledgeridcol1", i).Value) & " and compid=" & MyCompanyID & " and year='" & CurAcYear & "'"
                            mycommand3.ExecuteNonQuery()

                        End If

                        'PURCHASE SUB TABLE INSERT:-
                        mycommand3.Parameters.Clear()
                        ' purbillsub keeps the positive amount with the add/less text. The Dr or
                        ' Cr direction is stored only in the transdata posting.
                        mycommand3.CommandText = "INSERT INTO [dbo].[purbillsub] ([purbillid], [purbillrefno], [supplierid], [ledgerid]," & _
                                                            " [ledgername], [addless], [amount], [taxtype], [taxper], [compid], [year], [slno]) VALUES(" & _
                                                            MaxPurBillID & ", " & CDec(Label3.Text) & ", " & SupplierID & ", " & CDec(DataGridView2.Item("ledgeridcol1", i).Value) & ", @ledgername, @addless, " & CDec(DataGridView2.Item("amountcol1", i).Value) & ", @taxtype, " & CDec(DataGridView2.Item("taxpercol", i).Value) & ", " & MyCompanyID & ",  '" & CurAcYear & "', " & i + 1 & ");"
                        mycommand3.Parameters.AddWithValue("@ledgername", Trim(DataGridView2.Item("detailscol", i).Value))
                        mycommand3.Parameters.AddWithValue("@addless", Trim(DataGridView2.Item("addlesscol", i).Value))
                        mycommand3.Parameters.AddWithValue("@taxtype", DataGridView2.Item("taxtypecol", i).Value & "")


                        mycommand3.ExecuteNonQuery()

                    End If
                Next

            End If

            ' IsTDSLedger, TDSLedgerID, TDSPercent, TDSLowerAmount and PreBillAmt are form state
            ' read here. This block does not test IsDummyBill, so a dummy bill can still get a TDS
            ' journal.
            If IsTDSLedger = True Then
                ' And evaluates both tests. A TDS ledger id of 0 or a rate of 0 skips the journal.
                If TDSLedgerID > 0 And TDSPercent > 0 Then
                    CurTDSAmt = 0
                    If PreBillAmt >= TDSLowerAmount Then
                        ' This is the TDS rule. If PreBillAmt has already reached TDSLowerAmount,
                        ' the whole bill is taxed. If this bill crosses the limit, only the part
                        ' above it is taxed. Example: limit 30000, PreBillAmt 25000, bill 10000,
                        ' rate 1 gives 35000 - 30000 = 5000 and TDS 50. With PreBillAmt 30000 the
                        ' same bill gives 100. With PreBillAmt 10000 the total is 20000, so
                        ' CurTDSAmt stays 0 and no journal is posted.
                        CurTDSAmt = (CDec(Label1.Text) / 100) * TDSPercent
                    ElseIf PreBillAmt + CDec(Label1.Text) >= TDSLowerAmount Then
                        ' Only the part of the running total above the limit is taxed here. A bill
                        ' that lands exactly on the limit gives 0 and posts nothing. Example:
                        ' PreBillAmt 20000 plus a 10000 bill against a 30000 limit gives 0.
                        CurTDSAmt = (PreBillAmt + CDec(Label1.Text)) - TDSLowerAmount
                        ' The code applies no rounding, so the tax can carry more decimals than
                        ' the bill. Example: an excess of 1234.56 at rate 1 gives 12.3456.
                        CurTDSAmt = (CurTDSAmt / 100) * TDSPercent
                    End If

                    If CurTDSAmt > 0 Then
                        '- - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - 
                        'SUB TABLE ACCOUNTS:-TO ACCOUNTS---
                        '- - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - 
                        mycommand3.Parameters.Clear()
                        ' The TDS journal is posted under SelfJournalNo, separate from the
                        ' purchase voucher. It credits the TDS ledger and debits the party ledger
                        ' LedgerID by the same amount.
                        mycommand3.CommandText = "INSERT INTO [dbo].[transdata] ([entryrefno], [date], [DrCr], [ledgername]," & _
                                                            " [debit], [credit], [ledgerid], [compid], [entrydirectly], [year]," & _
                                                            " [slno], [narration], [taxtype], [taxper], [vouchertype], [vouchername]," & _
                                                            " [refno], [isselected], [selid], [selvtype], [partamt]) VALUES(" & _
                                                            SelfJournalNo & ", '" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "', 'Cr', @ledgername," & _
                                                            " '0', " & CurTDSAmt & ", " & TDSLedgerID & ", " & MyCompanyID & ", 'False', '" & CurAcYear & "', '1', @narration, '', '0', 'Journal', 'Journal'," & _
                                                            " @refno, 'False', '0', '', '0');"
                        mycommand3.Parameters.AddWithValue("@ledgername", TDSLedgerName & "")
                        ' Both journal lines share the narration "TDS Deduction for " followed by
                        ' TDSLedgerType, and both use the supplier bill number as refno.
                        mycommand3.Parameters.AddWithValue("@narration", "TDS Deduction for " & TDSLedgerType)
                        mycommand3.Parameters.AddWithValue("@refno", Trim(TextEdit26.Text))

                        ' This insert has no OUTPUT clause, so ExecuteScalar returns Nothing and
                        ' the result is discarded. The effect is the same as ExecuteNonQuery.
                        mycommand3.ExecuteScalar()

                        mycommand3.CommandText = "UPDATE ledgermastyear SET ismodified='True' WHERE ledgerid=" & TDSLedgerID & " and compid=" & MyCompanyID & " and year='" & CurAcYear & "'"
                        mycommand3.ExecuteNonQuery()

                        mycommand3.Parameters.Clear()
                        ' The debit line goes to the party ledger LedgerID with slno 0, and the
                        ' TDS credit above uses slno 1. Both lines sit under SelfJournalNo with
                        ' vouchertype and vouchername 'Journal'.
                        mycommand3.CommandText = "INSERT INTO [dbo].[transdata] ([entryrefno], [date], [DrCr], [ledgername]," & _
                                                           " [debit], [credit], [ledgerid], [compid], [entrydirectly], [year]," & _
                                                           " [slno], [narration], [taxtype], [taxper], [vouchertype], [vouchername]," & _
                                                           " [refno], [isselected], [selid], [selvtype], [partamt]) VALUES(" & _
                                                           SelfJournalNo & ", '" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "', 'Dr', @ledgername," & _
                                                           " " & CurTDSAmt & ", '0', " & LedgerID & ", " & MyCompanyID & ", 'False', '" & CurAcYear & "', '0', @narration, '', '0', 'Journal', 'Journal'," & _
                                                           " @refno, 'False', '0', '', '0');"
                        ' The party ledger name is the untrimmed supplier name from TextEdit2,
                        ' while the header stores it trimmed.
                        mycommand3.Parameters.AddWithValue("@ledgername", TextEdit2.Text)
                        mycommand3.Parameters.AddWithValue("@narration", "TDS Deduction for " & TDSLedgerType)
                        mycommand3.Parameters.AddWithValue("@refno", Trim(TextEdit26.Text))

                        mycommand3.ExecuteNonQuery()

                        mycommand3.CommandText = "UPDATE ledgermastyear SET ismodified='True' WHERE ledgerid=" & LedgerID & " and compid=" & MyCompanyID & " and year='" & CurAcYear & "'"
                        mycommand3.ExecuteNonQuery()

                        ' Storing the journal number on the bill lets a later edit find and delete
                        ' this journal.
                        mycommand3.CommandText = "UPDATE purbillmain SET tdsjournalno=" & SelfJournalNo & ", tdsamt=" & CurTDSAmt & " WHERE PurBillID=" & MaxPurBillID

                        ' This header update is filtered only by PurBillID, not by company and
                        ' year like the other header writes.
                        mycommand3.ExecuteNonQuery()

                    End If
                End If
            End If

            LastDate(Format(DateEdit1.DateTime, CSDateFormat))

        ElseIf (PurchaseBillID > 0) Then

            ' The edit branch follows the same rights pattern, with the RModify right and its own
            ' rollback and exit on refusal.
            If HaveRight(Me.Name, "RModify") Then
            Else
                MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
                InsertBillTrans.Rollback()
                StockTrans.Rollback()
                myconnection3.Dispose()
                StockConnection.Dispose()
                Exit Sub
            End If

            ' The old item and charge rows are removed and then reinserted from the grids. This
            ' filters on both purbillid and Label3's refno, so Label3 must still hold the loaded
            ' bill's number.
            mycommand3.CommandText = "DELETE from purbilldetail WHERE purbillid=" & PurchaseBillID & " and purbillrefno=" & CDec(Label3.Text) & "" & _
                                                        " and compid=" & MyCompanyID & " and year='" & CurAcYear & "'"

            ' The deletes are also scoped by company and year, so rows with the same bill id in
            ' another year are not touched.
            mycommand3.ExecuteNonQuery()


            mycommand3.CommandText = "DELETE from purbillsub WHERE purbillid=" & PurchaseBillID & " and purbillrefno=" & CDec(Label3.Text) & "" & _
                                                         " and compid=" & MyCompanyID & " and year='" & CurAcYear & "'"

            ' The charge rows are removed with the same filter, so the loops below reinsert both
            ' grids with fresh slno values.
            mycommand3.ExecuteNonQuery()

            ' This must run before the transdata delete below. It finds the old purchase ledgers
            ' through the existing transdata rows, so once those rows are gone none of the ledgers
            ' that lose postings would be flagged as modified.
            mycommand3.CommandText = "Update LedgerMastYear SET IsModified = 'True' FROM LedgerMastYear INNER JOIN TransData ON LedgerMastYear.LedgerID = TransData.LedgerID WHERE transdata.ledgerid=ledgermastyear.ledgerid and (TransData.VoucherType = 'Purchase') AND (TransData.EntryRefno = " & TransRefNumber & ") AND (TransData.EntryDirectly = 'False') and TransData.CompID =" & MyCompanyID & " AND (TransData.Year ='" & CurAcYear & "')"

            ' The join flags every ledger that holds a non-direct Purchase posting under this
            ' entry number, including the cash and charge ledgers. It does not filter on voucher
            ' name, and it runs for dummy bills too.
            mycommand3.ExecuteNonQuery()

            If Not IsDummyBill Then
                mycommand3.Parameters.Clear()
                ' The old purchase postings are matched by the bill's entry number, the current
                ' or saved voucher name and entrydirectly='False'. This leaves alone entries made
                ' directly in the ledger under the same number.
                mycommand3.CommandText = "DELETE from transdata WHERE entrydirectly='False' and entryrefno=" & TransRefNumber & " and (vouchername=@vouchername or vouchername=(SELECT purchasevname FROM purbillmain WHERE purbillid=@purbillid)) and vouchertype='Purchase' and compid=" & MyCompanyID & " and year='" & CurAcYear & "'"
                ' This delete must run before the header UPDATE further down. At this point the
                ' subquery still reads the old purchasevname, so postings saved under a voucher
                ' name that has since changed in ComboBoxEdit11 are still found.
                mycommand3.Parameters.AddWithValue("@vouchername", ComboBoxEdit11.Text)
                mycommand3.Parameters.AddWithValue("@purbillid", PurchaseBillID)

                mycommand3.ExecuteNonQuery()
            End If

            ' IsSingleStkSystem decides whether this bill's stock rows are cleared. This delete is
            ' the only work done on the stock transaction.
            If IsSingleStkSystem = True Then
                StockCommand.Parameters.Clear()
                ' In single-stock mode, this bill's itemtrans rows are removed on the stock
                ' connection, keyed by company name, company id, year and the bill id.
                StockCommand.CommandText = "DELETE FROM itemtrans WHERE compname=@compname and compid=" & MyCompanyID & " and year='" & CurAcYear & "' and transtype='Purchase Bill' and transid=" & PurchaseBillID
                StockCommand.Parameters.AddWithValue("@compname", MyCompanyName & "")

                StockCommand.ExecuteNonQuery()
            End If

            If Not IsDummyBill Then
                ' TDSJournalNo is the journal number loaded with the bill. A value of 0 means the
                ' bill had no TDS journal, so there is nothing to delete.
                If TDSJournalNo > 0 Then
                    ' The old TDS journal is removed under its own journal number, because it does
                    ' not share the purchase entry number.
                    mycommand3.CommandText = "DELETE from transdata WHERE entrydirectly='False' and entryrefno=" & TDSJournalNo & " and vouchername='Journal' and vouchertype='Journal' and compid=" & MyCompanyID & " and year='" & CurAcYear & "'"

                    mycommand3.ExecuteNonQuery()
                End If
            End If

            ' TransID is declared again because the earlier one is scoped to the new-bill If
            ' block.
            Dim TransID As Integer = 0

            ' The cash credit is reposted with the edited total from Label1. Its old row was
            ' deleted above under the same entry number.
            If Not IsDummyBill Then
                'Trans ACCOUNT---
                mycommand3.Parameters.Clear()
                ' The edit reposts under TransRefNumber, not PurchaseBillVouNo. The reposted
                ' entries then match the number that the deletes above used and that purbillmain
                ' already holds.
                mycommand3.CommandText = "INSERT INTO [dbo].[transdata] ([entryrefno], [date], [DrCr]," & _
                                                       " [ledgername], [debit], [credit], [ledgerid], [compid], [entrydirectly]," & _
                                                       " [year], [slno], [narration], [taxtype], [taxper], [vouchertype], [vouchername]," & _
                                                       " [refno], [isselected], [selid], [selvtype], [partamt]) OUTPUT INSERTED.TransID VALUES(" & _
                                                       TransRefNumber & ", '" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "', 'Cr', @ledgername, '0'," & _
                                                       " " & CDec(Label1.Text) & ", " & CashLedgerID & ", " & MyCompanyID & ", 'False', '" & CurAcYear & "', '0', @narration, ''," & _
                                                       " '0', 'Purchase', @vouchername, @refno, 'False', '0', '', '0');"
                mycommand3.Parameters.AddWithValue("@ledgername", CashLedgerName & "")
                mycommand3.Parameters.AddWithValue("@narration", NarrationText)
                mycommand3.Parameters.AddWithValue("@vouchername", ComboBoxEdit11.Text)
                mycommand3.Parameters.AddWithValue("@refno", Trim(TextEdit26.Text))


                TransID = mycommand3.ExecuteScalar()

                ' The join update above reached the cash ledger only if it already held a posting
                ' under this number. This line also flags a cash ledger that is new to the bill.
                mycommand3.CommandText = "UPDATE ledgermastyear SET ismodified='True' WHERE ledgerid=" & CashLedgerID & " and compid=" & MyCompanyID & " and year='" & CurAcYear & "'"
                mycommand3.ExecuteNonQuery()

            End If

            ' For a dummy bill TransID is still 0 here, so the header's transid is set to 0.
            mycommand3.Parameters.Clear()
            ' This update must come before the charges loop. TransID still holds the new cash
            ' credit's id here, and each charge insert below overwrites it.
            mycommand3.CommandText = "UPDATE purbillmain SET remarks=@remarks, isotherbill='" & IsDummyBill & "', purchasedate='" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "', suppliername=@suppliername," & _
                                    " street=@street, area=@area, place=@place," & _
                                    " pincode=@pincode, ledgerid=" & CashLedgerID & ", supplierid=" & _
                                    SupplierID & ", purbillno=@purbillno, purbilldate='" & Format(DateEdit2.DateTime, "MM/dd/yyyy") & "'," & _
                                    " purledger=@purledger, purledgerid=" & PurChaseLedgerID & ", purchasevname=@purchasevname, subtotal=" & CDec(Label2.Text) & "," & _
                                   " roff=" & CDec(TextEdit17.Text) & ", billamount=" & CDec(Label1.Text) & ", transportname=@transportname," & _
                                   " vehicleno=@vehicleno, receiptno=@receiptno," & _
                                   " freight=@freight," & _
                                   " packingdetails=@packingdetails, transid=" & TransID & ", transrefno=" & TransRefNumber & " WHERE purbillid=" & PurchaseBillID & " and purbillrefno=" & CDec(Label3.Text) & "" & _
                                   " and compid=" & MyCompanyID & " and year='" & CurAcYear & "'"
            mycommand3.Parameters.AddWithValue("@remarks", Trim(TextEdit12.Text))
            mycommand3.Parameters.AddWithValue("@suppliername", Trim(TextEdit2.Text))
            mycommand3.Parameters.AddWithValue("@street", Trim(TextEdit3.Text))
            mycommand3.Parameters.AddWithValue("@area", Trim(TextEdit4.Text))
            mycommand3.Parameters.AddWithValue("@place", Trim(TextEdit5.Text))
            mycommand3.Parameters.AddWithValue("@pincode", Trim(TextEdit6.Text))
            mycommand3.Parameters.AddWithValue("@purbillno", Trim(TextEdit26.Text))
            mycommand3.Parameters.AddWithValue("@purledger", ComboBoxEdit8.Text)
            mycommand3.Parameters.AddWithValue("@purchasevname", ComboBoxEdit11.Text)
            mycommand3.Parameters.AddWithValue("@transportname", Trim(TextEdit8.Text))
            mycommand3.Parameters.AddWithValue("@vehicleno", Trim(TextEdit9.Text))
            mycommand3.Parameters.AddWithValue("@receiptno", Trim(TextEdit7.Text))
            mycommand3.Parameters.AddWithValue("@freight", ComboBoxEdit7.Text)
            mycommand3.Parameters.AddWithValue("@packingdetails", Trim(TextEdit1.Text))


            ' The WHERE also requires Label3's refno, the company and the year to match. If no row
            ' matches, nothing changes and no error is raised, while the reposted lines below
            ' still go in.
            mycommand3.ExecuteNonQuery()



            ' The purchase debit is reposted only for non-dummy bills, matching the earlier delete
            ' of old postings.
            If Not IsDummyBill Then
                ' The purchase debit again uses subtotal plus round-off and slno 1. The reposted
                ' voucher keeps the layout of a new bill: 0 for cash, 1 for purchase and 2 onward
                ' for charges.
                mycommand3.Parameters.Clear()
                mycommand3.CommandText = "INSERT INTO [dbo].[transdata] ([entryrefno], [date], [DrCr]," & _
                                                      " [ledgername], [debit], [credit], [ledgerid],  [compid], [entrydirectly]," & _
                                                      " [year], [slno], [narration], [taxtype], [taxper], [vouchertype], [vouchername]," & _
                                                      " [refno], [isselected], [selid], [selvtype], [partamt]) VALUES(" & _
                                                      TransRefNumber & ", '" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "', 'Dr', " & _
                                                      "@ledgername, " & CDec(Label2.Text) + CDec(TextEdit17.Text) & ", '0', " & PurChaseLedgerID & ", " & MyCompanyID & ", 'False', '" & CurAcYear & "', '1', @narration, '', '0', 'Purchase', @vouchername, @refno," & _
                                                      " 'False', '0', '', '0');"
                mycommand3.Parameters.AddWithValue("@ledgername", ComboBoxEdit8.Text)
                mycommand3.Parameters.AddWithValue("@narration", NarrationText)
                mycommand3.Parameters.AddWithValue("@vouchername", ComboBoxEdit11.Text)
                mycommand3.Parameters.AddWithValue("@refno", Trim(TextEdit26.Text))


                mycommand3.ExecuteNonQuery()

                ' This flag also covers a purchase ledger newly chosen in ComboBoxEdit8, which the
                ' join update above could not reach because it had no posting under this number
                ' yet.
                mycommand3.CommandText = "UPDATE ledgermastyear SET ismodified='True' WHERE ledgerid=" & PurChaseLedgerID & " and compid=" & MyCompanyID & " and year='" & CurAcYear & "'"
                mycommand3.ExecuteNonQuery()

            End If

            ' This is the same line insert as for a new bill, but the parent key is the existing
            ' PurchaseBillID instead of a returned id. The old lines were deleted above, so the
            ' grid replaces them rather than adding to them.
            For i = 0 To DataGridView1.RowCount - 1 Step +1

                If CDec(DataGridView1.Item("amountcol", i).Value) > 0 Then
                    '------Data Insert  Command-----

                    mycommand3.Parameters.Clear()
                    mycommand3.CommandText = "INSERT INTO [dbo].[purbilldetail] ([purbillid], [purbillrefno], [year], [compid], [supplierid], [ledgerid], [slno]," & _
                                                       " [itemcode], [itemname], [qty], [qtyunit], [free], [price], [priceunit], [dis]," & _
                                                       " [amount], [itemid], [mainunit], [innerunit], [unittype], [decplace], [unitnos]," & _
                                                       " [purper], [dutytype], [vatper], [purbillno], [description], [isdescselected], [purordid], [godid], [godname]) VALUES(" & _
                                                       PurchaseBillID & ", " & CDec(Label3.Text) & ", '" & CurAcYear & "', " & MyCompanyID & ", " & SupplierID & ", " & CashLedgerID & ", " & i + 1 & "" & _
                                                       " , @itemcode, @itemname, " & CDec(DataGridView1.Item("qtycol", i).Value) & ", @qtyunit, " & CDec(DataGridView1.Item("freecol", i).Value) & ", " & CDec(DataGridView1.Item("pricecol", i).Value) & ", @priceunit," & _
                                                       "  " & CDec(DataGridView1.Item("discol", i).Value) & ", " & CDec(DataGridView1.Item("amountcol", i).Value) & ",  " & CDec(DataGridView1.Item("itemidcol", i).Value) & ", @mainunit, @innerunit, @unittype, " & CDec(DataGridView1.Item("decplacecol", i).Value) & ", " & CDec(DataGridView1.Item("unitnoscol", i).Value) & ", @purper, @dutytype, " & CDec(DataGridView1.Item("vatpercol", i).Value) & ", @purbillno, @description, '" & CBool(DataGridView1.Item("isdescselectedcol", i).Value) & "', " & CInt(DataGridView1.Item("purordidcol", i).Value) & ", " & CInt(DataGridView1.Item("godidcol", i).Value) & ", @godname);"
                    mycommand3.Parameters.AddWithValue("@itemcode", Trim(DataGridView1.Item("itemcodecol", i).Value))
                    mycommand3.Parameters.AddWithValue("@itemname", Trim(DataGridView1.Item("itemnamecol", i).Value))
                    mycommand3.Parameters.AddWithValue("@qtyunit", Trim(DataGridView1.Item("qtyunitcol", i).Value))
                    mycommand3.Parameters.AddWithValue("@priceunit", Trim(DataGridView1.Item("priceunitcol", i).Value))
                    mycommand3.Parameters.AddWithValue("@mainunit", Trim(DataGridView1.Item("mainunitcol", i).Value))
                    mycommand3.Parameters.AddWithValue("@innerunit", Trim(DataGridView1.Item("innerunitcol", i).Value))
                    mycommand3.Parameters.AddWithValue("@unittype", Trim(DataGridView1.Item("unittypecol", i).Value))
                    mycommand3.Parameters.AddWithValue("@purper", Trim(DataGridView1.Item("purpercol", i).Value))
                    mycommand3.Parameters.AddWithValue("@dutytype", DataGridView1.Item("dutytypecol", i).Value & "")
                    mycommand3.Parameters.AddWithValue("@purbillno", Trim(TextEdit26.Text))
                    mycommand3.Parameters.AddWithValue("@description", CStr(DataGridView1.Item("descriptioncol", i).Value) & "")
                    mycommand3.Parameters.AddWithValue("@godname", CStr(DataGridView1.Item("godnamecol", i).Value) & "")

                    mycommand3.ExecuteNonQuery()

                    If UpdatePrice = True Then
                        mycommand3.CommandText = "UPDATE itemmaster set purchaserate=" & CDec(DataGridView1.Item("pricecol", i).Value) & " WHERE itemid=" & CDec(DataGridView1.Item("itemidcol", i).Value) & " and compid=" & MyCompanyID

                        mycommand3.ExecuteNonQuery()
                    End If
                End If

            Next

            If DataGridView2.RowCount > 0 Then
                For i = 0 To DataGridView2.RowCount - 1 Step +1

                    If CDec(DataGridView2.Item("amountcol1", i).Value) > 0 Then
                        ' VB compares a Nothing cell as an empty string, so a charge row with a
                        ' blank add/less cell is posted as a credit. The same holds in the
                        ' new-bill loop.
                        If DataGridView2.Item("addlesscol", i).Value = "Add" Then
                            '- - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - 
                            'SUB TABLE ACCOUNTS:-TO ACCOUNTS---
                            '- - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - 
                            DRCR = "Dr"
                            CurAmt = DataGridView2.Item("amountcol1", i).Value
                            LastAmt = 0

                        Else
                            DRCR = "Cr"
                            LastAmt = DataGridView2.Item("amountcol1", i).Value
                            CurAmt = 0
                        End If

                        If Not IsDummyBill Then
                            ' Charge postings go under TransRefNumber, so the next edit's delete
                            ' finds them by the same entryrefno, voucher type and entrydirectly
                            ' test.
                            mycommand3.Parameters.Clear()
                            mycommand3.CommandText = "INSERT INTO [dbo].[transdata] ([entryrefno], [date], [DrCr]," & _
                                                               " [ledgername], [debit], [credit], [ledgerid], [compid], [entrydirectly]," & _
                                                               " [year], [slno], [narration], [taxtype], [taxper], [vouchertype], [vouchername]," & _
                                                               " [refno], [isselected], [selid], [selvtype], [partamt]) OUTPUT INSERTED.TransID VALUES(" & _
                                                               TransRefNumber & ", '" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "', '" & DRCR & "', @ledgername," & _
                                                               " " & CurAmt & ", " & LastAmt & ", " & CDec(DataGridView2.Item("ledgeridcol1", i).Value) & ", " & MyCompanyID & ", 'False', '" & CurAcYear & "', " & i + 2 & ", @narration, @taxtype," & _
                                                               " " & CDec(DataGridView2.Item("taxpercol", i).Value) & ", 'Purchase', @vouchername, @refno, 'False', '0', '', '0');"
                            mycommand3.Parameters.AddWithValue("@ledgername", DataGridView2.Item("detailscol", i).Value & "")
                            mycommand3.Parameters.AddWithValue("@narration", NarrationText)
                            mycommand3.Parameters.AddWithValue("@taxtype", DataGridView2.Item("taxtypecol", i).Value & "")
                            mycommand3.Parameters.AddWithValue("@vouchername", ComboBoxEdit11.Text)
                            mycommand3.Parameters.AddWithValue("@refno", Trim(TextEdit26.Text))


                            TransID = mycommand3.ExecuteScalar()
                            mycommand3.CommandText = "UPDATE ledgermastyear SET ismodified='True' WHERE ledgerid=" & CDec(DataGridView2.Item("ledgeridcol1", i).Value) & " and compid=" & MyCompanyID & " and year='" & CurAcYear & "'"
                            mycommand3.ExecuteNonQuery()
                        End If

                        mycommand3.Parameters.Clear()
                        ' The sub rows take the existing PurchaseBillID and Label3's refno, the
                        ' same pair the delete above filtered on.
                        mycommand3.CommandText = "INSERT INTO [dbo].[purbillsub] ([purbillid], [purbillrefno], [supplierid], [ledgerid]," & _
                                                            " [ledgername], [addless], [amount], [taxtype], [taxper], [compid], [year], [slno]) VALUES(" & _
                                                            PurchaseBillID & ", " & CDec(Label3.Text) & ", " & SupplierID & ", " & CDec(DataGridView2.Item("ledgeridcol1", i).Value) & ", @ledgername, @addless, " & CDec(DataGridView2.Item("amountcol1", i).Value) & ", @taxtype, " & CDec(DataGridView2.Item("taxpercol", i).Value) & ", " & MyCompanyID & ",  '" & CurAcYear & "', " & i + 1 & ");"
                        mycommand3.Parameters.AddWithValue("@ledgername", Trim(DataGridView2.Item("detailscol", i).Value))
                        mycommand3.Parameters.AddWithValue("@addless", Trim(DataGridView2.Item("addlesscol", i).Value))
                        mycommand3.Parameters.AddWithValue("@taxtype", DataGridView2.Item("taxtypecol", i).Value & "")


                        mycommand3.ExecuteNonQuery()

                    End If

                Next

            End If

            If IsTDSLedger = True Then
                If TDSLedgerID > 0 And TDSPercent > 0 Then
                    CurTDSAmt = 0
                    ' This is the same TDS rule as for a new bill, recomputed from the edited bill
                    ' amount. Example: limit 30000, PreBillAmt 28000, bill 4000 and rate 2 gives
                    ' 2000 above the limit and TDS 40.
                    If PreBillAmt >= TDSLowerAmount Then
                        CurTDSAmt = (CDec(Label1.Text) / 100) * TDSPercent
                    ElseIf PreBillAmt + CDec(Label1.Text) >= TDSLowerAmount Then
                        ' Example: limit 30000, PreBillAmt 29500 and an edited bill of 500 give an
                        ' excess of 0. No new journal is posted, and the old journal rows were
                        ' already deleted above.
                        CurTDSAmt = (PreBillAmt + CDec(Label1.Text)) - TDSLowerAmount
                        CurTDSAmt = (CurTDSAmt / 100) * TDSPercent
                    End If

                    If CurTDSAmt > 0 Then
                        ' An existing TDS journal number is reused, so the edited bill keeps its
                        ' journal voucher. Its old rows were deleted above. Only a bill with no
                        ' previous TDS journal takes the new SelfJournalNo.
                        If TDSJournalNo > 0 Then
                            '- - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - 
                            'SUB TABLE ACCOUNTS:-TO ACCOUNTS---
                            '- - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - 
                            mycommand3.Parameters.Clear()
                            ' Using TDSJournalNo as entryrefno means the earlier delete and this
                            ' insert address the same journal voucher.
                            mycommand3.CommandText = "INSERT INTO [dbo].[transdata] ([entryrefno], [date], [DrCr], [ledgername]," & _
                                                                " [debit], [credit], [ledgerid], [compid], [entrydirectly], [year]," & _
                                                                " [slno], [narration], [taxtype], [taxper], [vouchertype], [vouchername]," & _
                                                                " [refno], [isselected], [selid], [selvtype], [partamt]) VALUES(" & _
                                                                TDSJournalNo & ", '" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "', 'Cr', @ledgername," & _
                                                                " '0', " & CurTDSAmt & ", " & TDSLedgerID & ", " & MyCompanyID & ", 'False', '" & CurAcYear & "', '1', @narration, '', '0', 'Journal', 'Journal'," & _
                                                                " @refno, 'False', '0', '', '0');"
                            mycommand3.Parameters.AddWithValue("@ledgername", TDSLedgerName & "")
                            mycommand3.Parameters.AddWithValue("@narration", "TDS Deduction for " & TDSLedgerType)
                            mycommand3.Parameters.AddWithValue("@refno", Trim(TextEdit26.Text))

                            mycommand3.ExecuteScalar()

                            mycommand3.CommandText = "UPDATE ledgermastyear SET ismodified='True' WHERE ledgerid=" & TDSLedgerID & " and compid=" & MyCompanyID & " and year='" & CurAcYear & "'"
                            mycommand3.ExecuteNonQuery()

                            mycommand3.Parameters.Clear()
                            mycommand3.CommandText = "INSERT INTO [dbo].[transdata] ([entryrefno], [date], [DrCr], [ledgername]," & _
                                                               " [debit], [credit], [ledgerid], [compid], [entrydirectly], [year]," & _
                                                               " [slno], [narration], [taxtype], [taxper], [vouchertype], [vouchername]," & _
                                                               " [refno], [isselected], [selid], [selvtype], [partamt]) VALUES(" & _
                                                               TDSJournalNo & ", '" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "', 'Dr', @ledgername," & _
                                                               " " & CurTDSAmt & ", '0', " & LedgerID & ", " & MyCompanyID & ", 'False', '" & CurAcYear & "', '0', @narration, '', '0', 'Journal', 'Journal'," & _
                                                               " @refno, 'False', '0', '', '0');"
                            ' As in the new-bill path, the supplier name from TextEdit2 is stored
                            ' untrimmed on the party ledger's journal line.
                            mycommand3.Parameters.AddWithValue("@ledgername", TextEdit2.Text)
                            mycommand3.Parameters.AddWithValue("@narration", "TDS Deduction for " & TDSLedgerType)
                            mycommand3.Parameters.AddWithValue("@refno", Trim(TextEdit26.Text))

                            mycommand3.ExecuteNonQuery()

                            mycommand3.CommandText = "UPDATE ledgermastyear SET ismodified='True' WHERE ledgerid=" & LedgerID & " and compid=" & MyCompanyID & " and year='" & CurAcYear & "'"
                            mycommand3.ExecuteNonQuery()

                            ' The reused journal number and the recomputed TDS amount are written
                            ' back to the header.
                            mycommand3.CommandText = "UPDATE purbillmain SET tdsjournalno=" & TDSJournalNo & ", tdsamt=" & CurTDSAmt & " WHERE PurBillID=" & PurchaseBillID

                            mycommand3.ExecuteNonQuery()
                        Else
                            mycommand3.Parameters.Clear()
                            mycommand3.CommandText = "INSERT INTO [dbo].[transdata] ([entryrefno], [date], [DrCr], [ledgername]," & _
                                                                " [debit], [credit], [ledgerid], [compid], [entrydirectly], [year]," & _
                                                                " [slno], [narration], [taxtype], [taxper], [vouchertype], [vouchername]," & _
                                                                " [refno], [isselected], [selid], [selvtype], [partamt]) VALUES(" & _
                                                                SelfJournalNo & ", '" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "', 'Cr', @ledgername," & _
                                                                " '0', " & CurTDSAmt & ", " & TDSLedgerID & ", " & MyCompanyID & ", 'False', '" & CurAcYear & "', '1', @narration, '', '0', 'Journal', 'Journal'," & _
                                                                " @refno, 'False', '0', '', '0');"
                            ' SelfJournalNo, fetched at the start of the click, is used only here
                            ' and in the new-bill TDS path. On other paths the fetched number goes
                            ' unused.
                            mycommand3.Parameters.AddWithValue("@ledgername", TDSLedgerName & "")
                            mycommand3.Parameters.AddWithValue("@narration", "TDS Deduction for " & TDSLedgerType)
                            mycommand3.Parameters.AddWithValue("@refno", Trim(TextEdit26.Text))

                            mycommand3.ExecuteScalar()

                            mycommand3.CommandText = "UPDATE ledgermastyear SET ismodified='True' WHERE ledgerid=" & TDSLedgerID & " and compid=" & MyCompanyID & " and year='" & CurAcYear & "'"
                            mycommand3.ExecuteNonQuery()

                            mycommand3.Parameters.Clear()
                            mycommand3.CommandText = "INSERT INTO [dbo].[transdata] ([entryrefno], [date], [DrCr], [ledgername]," & _
                                                                " [debit], [credit], [ledgerid], [compid], [entrydirectly], [year]," & _
                                                                " [slno], [narration], [taxtype], [taxper], [vouchertype], [vouchername]," & _
                                                                " [refno], [isselected], [selid], [selvtype], [partamt]) VALUES(" & _
                                                                SelfJournalNo & ", '" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "', 'Dr', @ledgername," & _
                                                                " " & CurTDSAmt & ", '0', " & LedgerID & ", " & MyCompanyID & ", 'False', '" & CurAcYear & "', '0', @narration, '', '0', 'Journal', 'Journal'," & _
                                                                " @refno, 'False', '0', '', '0');"
                            mycommand3.Parameters.AddWithValue("@ledgername", TextEdit2.Text)
                            mycommand3.Parameters.AddWithValue("@narration", "TDS Deduction for " & TDSLedgerType)
                            mycommand3.Parameters.AddWithValue("@refno", Trim(TextEdit26.Text))

                            mycommand3.ExecuteNonQuery()

                            mycommand3.CommandText = "UPDATE ledgermastyear SET ismodified='True' WHERE ledgerid=" & LedgerID & " and compid=" & MyCompanyID & " and year='" & CurAcYear & "'"
                            mycommand3.ExecuteNonQuery()

                            ' The first TDS journal for an edited bill records its new number on
                            ' the header, so later edits reuse it.
                            mycommand3.CommandText = "UPDATE purbillmain SET tdsjournalno=" & SelfJournalNo & ", tdsamt=" & CurTDSAmt & " WHERE PurBillID=" & PurchaseBillID

                            mycommand3.ExecuteNonQuery()
                        End If

                    End If
                End If
            End If


            ' The last-used date is recorded in CSDateFormat, not in the SQL date format.
            LastDate(Format(DateEdit1.DateTime, CSDateFormat))
        End If


        ' The accounts transaction is committed first, then the stock one. Both commits are
        ' reached only if every statement above ran without error.
        InsertBillTrans.Commit()
        ' The reference is cleared right after the commit. If StockTrans.Commit then fails,
        ' InsertError skips the accounts rollback, which a committed transaction cannot take, and
        ' only the stock transaction is rolled back.
        InsertBillTrans = Nothing
        StockTrans.Commit()
        ' The success box appears while both connections are still open. They close only after the
        ' box is dismissed.
        MsgBox("Saved Successfully..!!")
        mycommand3 = Nothing
        myconnection3.Close()
        myconnection3.Dispose()

        ' With StockTrans cleared, an error while closing the stock connection reaches InsertError
        ' without any rollback attempt on the committed transaction.
        StockTrans = Nothing
        StockCommand = Nothing
        StockConnection.Close()
        StockConnection.Dispose()


        ' This click runs only after both commits have succeeded.
        ToolStripButton1.PerformClick()

        ' This exit keeps the success path from falling through into the rollback code under
        ' InsertError.
        Exit Sub

' This label is reached only through On Error. An error raised inside this handler is not caught
' by it and passes to the caller.
InsertError:
        ' Both transactions are rolled back together, so the bill, its ledger postings and its
        ' stock changes are undone as one.
        If InsertBillTrans IsNot Nothing Then InsertBillTrans.Rollback()
        If StockTrans IsNot Nothing Then StockTrans.Rollback()
        ' The connections are disposed after their rollbacks. Each check guards the case where the
        ' error struck before that object was created.
        If myconnection3 IsNot Nothing Then myconnection3.Dispose()
        If StockConnection IsNot Nothing Then StockConnection.Dispose()
        ' ToolStripButton1 is not clicked on this path, so the entered bill stays on the form and
        ' the user can correct it and save again.
        MsgBox(Err.Number & " - " & Err.Description)
    End Sub

End Class
