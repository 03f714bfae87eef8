' Saves a sub-contractor payment voucher inside one SQL transaction, either as a new payment when
' PaymentID is 0 or by reworking an existing one. A new payment writes these rows in order: a
' debit posting for the contractor ledger, a cash/bank credit posting unless CheckEdit2 is
' checked, the SubPayment header, a credit posting for each DataGridView2 row, and the allocations
' from DataGridView1. An edit updates the header, reverses the old allocations and postings, then
' writes them again under TransRefNumber. Every statement shares one command, its parameter
' collection and the transaction. Any runtime error jumps to L0, which rolls back.
Imports System.Data.SqlClient

Partial Public Class SubPayment
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub SimpleButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton3.Click
        ' Errors from SQL and from every CDec/CInt conversion of text boxes and grid cells land in
        ' L0. If the failure happens before BeginTransaction, SQLtransaction is still Nothing and
        ' nothing is rolled back.
        On Error GoTo L0

        ' This check runs before any connection is opened, so a missing cash/bank ledger leaves
        ' the form and the database untouched.
        If IsCashLedgerFound() = False Then
            MsgBox("Cash/Bank Ledger Not Found..! Please Create NEW CASH/BANK LEDGER in Accounts>Ledger Master..!!", MsgBoxStyle.Critical, "NOT ABLE TO SAVE..!!")

            Exit Sub
        End If

        ' TransID is saved to the header's transid column in the new-payment path, and TransID2 in
        ' the edit path. Each is read before its grid loop overwrites it.
        Dim MaxPaymentID, TransID, TransID2, i, RecdSubCount As Integer
        ' Every transdata row of a new payment shares this entryrefno. The edit path uses
        ' TransRefNumber instead, so the old and rebuilt rows keep one reference.
        Dim EntryRefNumber As Integer = LoadReceiptNo()
        Dim narration As String = TextEdit8.Text

        Dim myConnection As String
        myConnection = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Dim myCommand As SqlCommand
        Dim mySqlConnection As New SqlConnection(myConnection)

        mySqlConnection.Open()
        myCommand = New SqlCommand
        myCommand.Connection = mySqlConnection
        ' With a local transaction pending on the connection, SqlClient refuses commands that are
        ' not enlisted in it, so the command's Transaction must be set before any Execute call.
        Dim SQLtransaction As SqlTransaction = mySqlConnection.BeginTransaction()
        myCommand.Transaction = SQLtransaction

        ' Parameters are added once and reused by every statement. The String.Empty ones are
        ' placeholders that get real values per grid row before the statement that uses them.
        ' @ledgername keeps the untrimmed text for transdata, while @contractorname is trimmed for
        ' the SubPayment header.
        myCommand.Parameters.AddWithValue("@ledgername", TextEdit2.Text)
        myCommand.Parameters.AddWithValue("@contractorname", Trim(TextEdit2.Text))
        myCommand.Parameters.AddWithValue("@street", Trim(TextEdit3.Text))
        myCommand.Parameters.AddWithValue("@area", Trim(TextEdit4.Text))
        myCommand.Parameters.AddWithValue("@place", Trim(TextEdit5.Text))
        myCommand.Parameters.AddWithValue("@pincode", Trim(TextEdit6.Text))
        myCommand.Parameters.AddWithValue("@narration", narration)
        myCommand.Parameters.AddWithValue("@paymentnarration", Trim(TextEdit8.Text))
        myCommand.Parameters.AddWithValue("@bankcashledgername", ComboBoxEdit8.Text)
        ' The new-payment insert stores the untrimmed cheque number. The edit update stores the
        ' trimmed one.
        myCommand.Parameters.AddWithValue("@chqddno", TextEdit1.Text)
        myCommand.Parameters.AddWithValue("@trimmedchqddno", Trim(TextEdit1.Text))
        myCommand.Parameters.AddWithValue("@paytype", ComboBoxEdit2.Text)
        myCommand.Parameters.AddWithValue("@details", String.Empty)
        myCommand.Parameters.AddWithValue("@rowledgerid", String.Empty)
        myCommand.Parameters.AddWithValue("@ispaid", String.Empty)
        myCommand.Parameters.AddWithValue("@billrefno", String.Empty)
        myCommand.Parameters.AddWithValue("@billid", String.Empty)
        myCommand.Parameters.AddWithValue("@accountyear", String.Empty)
        myCommand.Parameters.AddWithValue("@vtype", String.Empty)
        ' @paymentid and @compid are read only by the SubBillMain reversal in the edit path.
        myCommand.Parameters.AddWithValue("@paymentid", PaymentID)
        myCommand.Parameters.AddWithValue("@compid", MyCompanyID)

        ' Label1 holds the payment reference number. It is concatenated unquoted into paymentrefno
        ' and receiptrefno, so it must be numeric text for those statements to parse. It is
        ' assigned before the rights check, so a refused save still leaves the new number shown.
        If PaymentID = 0 Then
            Label1.Text = NextReceiptNo()
        End If

        If PaymentID = 0 Then
            ' The rights check runs after the transaction has begun. A refusal therefore rolls
            ' back an empty transaction and disposes the connection before leaving.
            If HaveRight(Me.Name, "RSave") = False Then
                MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
                SQLtransaction.Rollback()
                mySqlConnection.Dispose()
                Exit Sub
            End If
            ' This is the debit posting, slno 0, to the contractor ledger (LedgerID) for the
            ' TextEdit7 amount, dated from DateEdit2. OUTPUT INSERTED.TransID returns the new
            ' identity as the single value that ExecuteScalar reads.
            myCommand.CommandText = "INSERT INTO [dbo].[transdata] ([entryrefno], [date], [DrCr], [ledgername], [debit], [credit], [ledgerid], " & _
                " [compid], [entrydirectly], [year], [slno], [narration], [taxtype], [taxper], [VoucherType], [VoucherName], [refno], [isselected], [selid], [selvtype], [partamt]) OUTPUT INSERTED.TransID VALUES" & _
                "(" & EntryRefNumber & ", '" & Format(DateEdit2.DateTime, "MM/dd/yyyy") & "', 'Dr', @ledgername, " & CDec(TextEdit7.Text) & ", '0', " & LedgerID & ", " & _
                "" & MyCompanyID & ", 'False', '" & CurAcYear & "', '0', @narration, '', '0', 'Sub Payment', 'Sub Payment', '" & Label1.Text & "', " & _
                "'False', '0', '', '0');"

            TransID = myCommand.ExecuteScalar

            ' Each ledger that receives a posting gets its ledgermastyear row for the company and
            ' current year flagged with ismodified.
            myCommand.CommandText = "UPDATE ledgermastyear SET ismodified='True' WHERE ledgerid=" & LedgerID & " and compid=" & MyCompanyID & " and year='" & CurAcYear & "'"
            myCommand.ExecuteNonQuery()

            ' When CheckEdit2 is unchecked, a credit posting, slno 1, goes to the selected
            ' cash/bank ledger for the Label4 amount. When it is checked, this row is skipped and
            ' the grid credits start at slno 2 anyway.
            If CheckEdit2.Checked = False Then
                myCommand.CommandText = "INSERT INTO [dbo].[transdata] ([entryrefno], [date], [DrCr], [ledgername], [debit], [credit], [ledgerid], " & _
                                        " [compid], [entrydirectly], [year], [slno], [narration], [taxtype], [taxper], [vouchertype], [vouchername], [refno], [isselected], [selid], [selvtype], [partamt]) VALUES" & _
                                        "(" & EntryRefNumber & ", '" & Format(DateEdit2.DateTime, "MM/dd/yyyy") & "', 'Cr', @bankcashledgername, '0', " & CDec(Label4.Text) & "," & _
                                        " " & BankCashLedgerID & ", " & MyCompanyID & ", 'False', '" & CurAcYear & "', '1', @narration, '', '0', 'Sub Payment', 'Sub Payment', '" & Label1.Text & "', " & _
                                        "'False', '0', '', '0');"
                myCommand.ExecuteNonQuery()

                myCommand.CommandText = "UPDATE ledgermastyear SET ismodified='True' WHERE ledgerid=" & BankCashLedgerID & " and compid=" & MyCompanyID & " and year='" & CurAcYear & "'"
                myCommand.ExecuteNonQuery()
            End If

            ' The header takes its date from DateEdit1, while chqdddate and every transdata row
            ' use DateEdit2. holdchq stores CheckEdit2.Checked rendered as 'True' or 'False'. The
            ' returned PaymentID becomes MaxPaymentID and links the allocation rows below.
            myCommand.CommandText = "INSERT INTO [dbo].[SubPayment] ([paymentrefno], [ContractorName], [street], [area], [place], [pincode], [ContractorID], [subledgerid], [date], [bankcashledgername], [bankcashledgerid], [chqddno], [chqdddate], [amount], [paymentamt], [paytype], " & _
                        " [compid], [year], [transid], [entryrefno], [narration], [holdchq]) OUTPUT INSERTED.PaymentID VALUES" & _
                        "(" & Label1.Text & ", @contractorname, @street, @area, @place, @pincode, " & ContractorID & ", " & LedgerID & ", '" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "', @bankcashledgername, " & BankCashLedgerID & ", @chqddno, '" & Format(DateEdit2.DateTime, "MM/dd/yyyy") & "', " & CDec(TextEdit7.Text) & ", " & CDec(Label4.Text) & ", @paytype, " & MyCompanyID & ", '" & CurAcYear & "', " & TransID & ", " & EntryRefNumber & ", @paymentnarration, '" & CheckEdit2.Checked & "');"

            MaxPaymentID = myCommand.ExecuteScalar


            ' Each DataGridView2 row becomes a credit posting to that row's ledger. slno is i + 2,
            ' so the first row gets 2 and the third row (i = 2) gets 4.
            If DataGridView2.RowCount > 0 Then
                For i = 0 To DataGridView2.RowCount - 1
                    With DataGridView2
                        myCommand.Parameters("@details").Value = Convert.ToString(.Item("detailscol", i).Value)
                        myCommand.Parameters("@rowledgerid").Value = Convert.ToString(.Item("ledgeridcol1", i).Value)
                        myCommand.CommandText = "INSERT INTO [dbo].[transdata] ([entryrefno], [date], [DrCr], [ledgername], [debit], [credit], [ledgerid], [compid], [entrydirectly], [year], [slno], [narration], [taxtype], [taxper], [vouchertype], [vouchername], [refno], [isselected], [selid], [selvtype], [partamt]) OUTPUT INSERTED.TransID VALUES(" & _
                                            "" & EntryRefNumber & ", '" & Format(DateEdit2.DateTime, "MM/dd/yyyy") & "', 'Cr', @details, '0', " & CDec(.Item("amountcol1", i).Value) & ", @rowledgerid, " & MyCompanyID & ", 'False', '" & CurAcYear & "', " & i + 2 & ", @narration, '', '0', 'Sub Payment', 'Sub Payment', '" & Label1.Text & "', " & _
                                            "'False', '0', '', '0');"

                        TransID = myCommand.ExecuteScalar

                        ' The row's ledger id goes in through @rowledgerid, which was set just
                        ' above for this same row.
                        myCommand.CommandText = "UPDATE ledgermastyear SET ismodified='True' WHERE ledgerid=@rowledgerid and compid=" & MyCompanyID & " and year='" & CurAcYear & "'"
                        myCommand.ExecuteNonQuery()
                    End With
                Next
            End If

            ' Only DataGridView1 rows with a positive current amount are applied. An "Opening" row
            ' adds to the contractor's opening-balance part amount in ledgermastyear. A "Sub
            ' Order" row adds to the bill's part amount in SubBillMain.
            If DataGridView1.RowCount > 0 Then
                With DataGridView1
                    For i = 0 To .RowCount - 1
                        If CDec(.Item("curamountcol", i).Value) > 0 Then
                            If CStr(.Item("vtypecol", i).Value) = "Opening" Then

                                myCommand.Parameters("@ispaid").Value = Convert.ToString(.Item("ispaymentrecdcol", i).Value)
                                ' The new part amount is computed from grid values: partamtcol 500
                                ' plus curamountcol 200 writes partamt = 700. receiptid links the
                                ' opening balance to this payment.
                                myCommand.CommandText = "UPDATE ledgermastyear SET partamt=" & CDec(CDec(.Item("partamtcol", i).Value) + CDec(.Item("curamountcol", i).Value)) & ", receiptid=" & MaxPaymentID & ", " & _
                                    "ispaymentrecd=@ispaid, receiptrefno=" & Label1.Text & " WHERE ledgerid=" & LedgerID & " and compid=" & MyCompanyID & " and year='" & CurAcYear & "'"
                                myCommand.ExecuteNonQuery()

                            ElseIf CStr(.Item("vtypecol", i).Value) = "Sub Order" Then
                                myCommand.Parameters("@ispaid").Value = Convert.ToString(.Item("ispaymentrecdcol", i).Value)
                                myCommand.Parameters("@billrefno").Value = Convert.ToString(.Item("salesbillrefnocol", i).Value)
                                myCommand.Parameters("@billid").Value = Convert.ToString(.Item("salesbillidcol", i).Value)
                                myCommand.Parameters("@accountyear").Value = CStr(.Item("accountyearcol", i).Value)
                                ' The bill is matched by reference number, id, company and the
                                ' account year from the grid row, which can differ from CurAcYear.
                                myCommand.CommandText = "UPDATE SubBillMain SET partamt=" & CDec(CDec(.Item("partamtcol", i).Value) + CDec(.Item("curamountcol", i).Value)) & ", PaymentID=" & MaxPaymentID & ", " & _
                                    "ispaid=@ispaid, paymentrefno=" & Label1.Text & ", paiddate='" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "' WHERE subbillrefno=@billrefno and subbillid=@billid and compid=" & MyCompanyID & " and year=@accountyear"
                                myCommand.ExecuteNonQuery()


                            End If
                            ' An allocation row is written for every positive amount, whatever its
                            ' vtype. The edit-path reversal of Opening rows matches SubBillID = 0
                            ' and SubBillRefno = 0, so an Opening row in the grid must carry zeros
                            ' in those columns to be reversed later.
                            myCommand.Parameters("@billrefno").Value = CStr(.Item("salesbillrefnocol", i).Value)
                            myCommand.Parameters("@vtype").Value = CStr(.Item("vtypecol", i).Value)
                            myCommand.CommandText = "INSERT INTO [dbo].[SubPaymentSub] ([PaymentID], [paymentrefno], [Subbillid], [compid], [paidamt], [Subbillrefno], [vtype])VALUES (" & MaxPaymentID & ", " & Label1.Text & ", " & CInt(.Item("salesbillidcol", i).Value) & ", " & MyCompanyID & ", " & CDec(.Item("curamountcol", i).Value) & ", @billrefno, @vtype);"
                            myCommand.ExecuteNonQuery()

                        End If
                    Next i
                End With
            End If

            'setting the last date reg.

            If CSLastDate < CDate(Format(DateEdit1.DateTime, CSDateFormat)) Then
                ' CSLastDate only moves forward. The date is formatted with CSDateFormat and
                ' parsed back before the comparison, so the comparison uses only what that format
                ' keeps.
                CSLastDate = CDate(Format(DateEdit1.DateTime, CSDateFormat))
            End If

        Else

            ' The edit path needs the RModify right and treats a refusal the same way as the
            ' insert path.
            If HaveRight(Me.Name, "RModify") = False Then
                MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
                SQLtransaction.Rollback()
                mySqlConnection.Dispose()
                Exit Sub
            End If
            ' The WHERE clause also requires the reference number, contractor, company and current
            ' year to match. If any of them changed, no header row is updated, yet the rest of the
            ' edit still runs.
            myCommand.CommandText = "UPDATE SubPayment SET holdchq='" & CheckEdit2.Checked & "', narration=@paymentnarration, date='" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "', bankcashledgername=@bankcashledgername, bankcashledgerid=" & BankCashLedgerID & ", chqddno=@trimmedchqddno, chqdddate='" & Format(DateEdit2.DateTime, "MM/dd/yyyy") & "', amount=" & CDec(TextEdit7.Text) & ", paymentamt=" & CDec(Label4.Text) & ", paytype=@paytype, entryrefno=" & TransRefNumber & " WHERE PaymentID=" & PaymentID & " and paymentrefno=" & Label1.Text & " and ContractorID=" & ContractorID & " and compid=" & MyCompanyID & " and year='" & CurAcYear & "'"
            RecdSubCount = myCommand.ExecuteNonQuery()

            ' Subtracts the Opening allocation recorded for this payment from the contractor's
            ' ledgermastyear part amount and clears IsPaymentRecd. This must run before the
            ' SubPaymentSub rows are deleted below, because it reads them.
            myCommand.CommandText = "Update LedgerMastYear SET IsPaymentRecd = 'False', PartAmt = LedgerMastYear.PartAmt - SubPaymentSub.paidAmt " & _
                                    "FROM LedgerMastYear CROSS JOIN SubPaymentSub WHERE (LedgerMastYear.CompID = " & MyCompanyID & " ) AND (LedgerMastYear.LedgerID =" & LedgerID & ") AND (LedgerMastYear.Year ='" & CurAcYear & "') AND " & _
                                    "(SubPaymentSub.SubBillID = 0) AND (SubPaymentSub.SubBillRefno = 0) AND (SubPaymentSub.VType = 'Opening') AND (SubPaymentSub.PaymentID = " & PaymentID & ")"
            myCommand.ExecuteNonQuery()

            ' Flags every ledger that currently has a generated posting under TransRefNumber. It
            ' runs before the delete, so ledgers that drop out of the rebuilt voucher are flagged
            ' too.
            myCommand.CommandText = "Update LedgerMastYear SET IsModified = 'True' FROM LedgerMastYear INNER JOIN " & _
                                    "TransData ON LedgerMastYear.LedgerID = TransData.LedgerID WHERE transdata.ledgerid=ledgermastyear.ledgerid and (TransData.VoucherType = 'Sub Payment') AND (TransData.EntryRefno = " & TransRefNumber & ") AND (TransData.EntryDirectly = 'False') and TransData.CompID =" & MyCompanyID & " AND (TransData.Year ='" & CurAcYear & "')"
            myCommand.ExecuteNonQuery()

            ' Only generated rows (entrydirectly False) of this voucher are removed. Rows entered
            ' directly are kept.
            myCommand.CommandText = "DELETE from transdata WHERE entrydirectly='False' and entryrefno=" & TransRefNumber & " and vouchername='Sub Payment' and vouchertype='Sub Payment' and compid=" & MyCompanyID & " and year='" & CurAcYear & "'"
            myCommand.ExecuteNonQuery()

            ' What this payment paid on each sub bill is taken off the bill's part amount, as the
            ' opening-balance allocations are above, while SubPaymentSub still holds it. The loop
            ' below puts back only the rows that still carry an amount.
            myCommand.CommandText = "Update SubBillMain SET PartAmt = SubBillMain.PartAmt - SubPaymentSub.PaidAmt FROM SubBillMain INNER JOIN SubPaymentSub ON SubBillMain.SubBillID = SubPaymentSub.SubBillID " & _
                                    "WHERE (SubPaymentSub.VType = 'Sub Order') AND (SubPaymentSub.PaymentID = @paymentid) AND (SubBillMain.CompID = @compid)"
            ' The join uses SubBillID and company only, and it must also run before the
            ' SubPaymentSub delete.
            myCommand.ExecuteNonQuery()

            ' Unlinks every bill that points to this payment. The DataGridView1 loop below links
            ' the ones that still receive an amount.
            myCommand.CommandText = "UPDATE Subbillmain SET PaymentID='0', ispaid='False', paymentrefno='0' WHERE PaymentID=" & PaymentID & " and compid=" & MyCompanyID & ""
            myCommand.ExecuteNonQuery()


            ' Releases the contractor's directly entered credit rows that were selected against
            ' this payment. Nothing later in this method selects them again.
            myCommand.CommandText = "UPDATE TransData SET isselected='False', Selid=0, Selvtype='' WHERE selid=" & PaymentID & " and selvtype='Sub Payment' and drcr='Cr' and entrydirectly='True' and isselected='True' and ledgerid=" & LedgerID & " and compid=" & MyCompanyID & ""
            myCommand.ExecuteNonQuery()


            ' The allocation rows are deleted only after both reversals have read them. They are
            ' written again from the grid below.
            myCommand.CommandText = "DELETE FROM SubPaymentSub WHERE PaymentID=" & PaymentID & " and compid=" & MyCompanyID & ""
            myCommand.ExecuteNonQuery()

            ' The debit posting is rebuilt under TransRefNumber. Its new TransID is stored in the
            ' header at the end, because the previous posting was deleted above.
            myCommand.CommandText = "INSERT INTO [dbo].[transdata] ([entryrefno], [date], [DrCr], [ledgername], [debit], [credit], [ledgerid], " & _
                        " [compid], [entrydirectly], [year], [slno], [narration], [taxtype], [taxper], [vouchertype], [vouchername], [refno], [isselected], [selid], [selvtype], [partamt]) OUTPUT INSERTED.TransID VALUES" & _
                        "(" & TransRefNumber & ", '" & Format(DateEdit2.DateTime, "MM/dd/yyyy") & "', 'Dr', @ledgername, " & CDec(TextEdit7.Text) & ", '0'," & LedgerID & ", " & _
                        "" & MyCompanyID & ", 'False', '" & CurAcYear & "', '0', @narration, '', '0', 'Sub Payment', 'Sub Payment', '" & Label1.Text & "', " & _
                        "'False', '0', '', '0');"

            TransID2 = myCommand.ExecuteScalar

            myCommand.CommandText = "UPDATE ledgermastyear SET ismodified='True' WHERE ledgerid=" & LedgerID & " and compid=" & MyCompanyID & " and year='" & CurAcYear & "'"
            myCommand.ExecuteNonQuery()

            ' Same rule as the new-payment path: a held cheque gets no cash/bank credit row.
            If CheckEdit2.Checked = False Then
                myCommand.CommandText = "INSERT INTO [dbo].[transdata] ([entryrefno], [date], [DrCr], [ledgername], [debit], [credit], [ledgerid], " & _
                                        " [compid], [entrydirectly], [year], [slno], [narration], [taxtype], [taxper], [vouchertype], [vouchername], [refno], [isselected], [selid], [selvtype], [partamt]) VALUES" & _
                                        "(" & TransRefNumber & ", '" & Format(DateEdit2.DateTime, "MM/dd/yyyy") & "', 'Cr', @bankcashledgername, '0', " & CDec(Label4.Text) & "," & _
                                        " " & BankCashLedgerID & ", " & MyCompanyID & ", 'False', '" & CurAcYear & "', '1', @narration, '', '0', 'Sub Payment', 'Sub Payment', '" & Label1.Text & "', " & _
                                        "'False', '0', '', '0');"
                myCommand.ExecuteNonQuery()

                myCommand.CommandText = "UPDATE ledgermastyear SET ismodified='True' WHERE ledgerid=" & BankCashLedgerID & " and compid=" & MyCompanyID & " and year='" & CurAcYear & "'"
                myCommand.ExecuteNonQuery()
            End If

            ' TransID2 still holds the debit row's id here, because the grid loop that overwrites
            ' it runs afterwards.
            myCommand.CommandText = "UPDATE SubPayment SET  transid=" & TransID2 & " WHERE PaymentID=" & PaymentID & " and paymentrefno=" & Label1.Text & " and ContractorID=" & ContractorID & " and compid=" & MyCompanyID & " and year='" & CurAcYear & "'"
            myCommand.ExecuteNonQuery()


            ' The expense rows are rebuilt with the same slno scheme, starting at 2, under the
            ' kept TransRefNumber.
            If DataGridView2.RowCount > 0 Then
                For i = 0 To DataGridView2.RowCount - 1
                    With DataGridView2
                        myCommand.Parameters("@details").Value = Convert.ToString(.Item("detailscol", i).Value)
                        myCommand.Parameters("@rowledgerid").Value = Convert.ToString(.Item("ledgeridcol1", i).Value)
                        myCommand.CommandText = "INSERT INTO [dbo].[transdata] ([entryrefno], [date], [DrCr], [ledgername], [debit], [credit], [ledgerid], [compid], [entrydirectly], [year], [slno], [narration], [taxtype], [taxper], [vouchertype], [vouchername], [refno], [isselected], [selid], [selvtype], [partamt]) OUTPUT INSERTED.TransID VALUES(" & _
                                            "" & TransRefNumber & ", '" & Format(DateEdit2.DateTime, "MM/dd/yyyy") & "', 'Cr', @details, '0', " & CDec(.Item("amountcol1", i).Value) & ", @rowledgerid, " & MyCompanyID & ", 'False', '" & CurAcYear & "', " & i + 2 & ", @narration, '', '0', 'Sub Payment', 'Sub Payment', '" & Label1.Text & "', " & _
                                            "'False', '0', '', '0');"

                        TransID2 = myCommand.ExecuteScalar
                        myCommand.CommandText = "UPDATE ledgermastyear SET ismodified='True' WHERE ledgerid=@rowledgerid and compid=" & MyCompanyID & " and year='" & CurAcYear & "'"
                        myCommand.ExecuteNonQuery()
                    End With
                Next
            End If

            ' Part amounts are written as absolute values from the grid, not added to the reversed
            ' database value. With partamtcol 300 and curamountcol 200 the bill ends at 500,
            ' whatever the reversal above left.
            If DataGridView1.RowCount > 0 Then
                With DataGridView1
                    For i = 0 To .RowCount - 1
                        If CDec(.Item("curamountcol", i).Value) > 0 Then
                            If CStr(.Item("vtypecol", i).Value) = "Opening" Then

                                myCommand.Parameters("@ispaid").Value = Convert.ToString(.Item("ispaymentrecdcol", i).Value)
                                ' receiptid keeps the existing PaymentID, because no new header is
                                ' created in this path.
                                myCommand.CommandText = "UPDATE ledgermastyear SET partamt=" & CDec(CDec(.Item("partamtcol", i).Value) + CDec(.Item("curamountcol", i).Value)) & ", receiptid=" & PaymentID & ", " & _
                                    "ispaymentrecd=@ispaid, receiptrefno=" & Label1.Text & " WHERE ledgerid=" & LedgerID & " and compid=" & MyCompanyID & " and year='" & CurAcYear & "'"
                                myCommand.ExecuteNonQuery()
                            ElseIf CStr(.Item("vtypecol", i).Value) = "Sub Order" Then
                                myCommand.Parameters("@ispaid").Value = Convert.ToString(.Item("ispaymentrecdcol", i).Value)
                                myCommand.Parameters("@billrefno").Value = Convert.ToString(.Item("salesbillrefnocol", i).Value)
                                myCommand.Parameters("@billid").Value = Convert.ToString(.Item("salesbillidcol", i).Value)
                                myCommand.Parameters("@accountyear").Value = CStr(.Item("accountyearcol", i).Value)
                                myCommand.CommandText = "UPDATE Subbillmain SET partamt=" & CDec(CDec(.Item("partamtcol", i).Value) + CDec(.Item("curamountcol", i).Value)) & ", PaymentID=" & PaymentID & ", " & _
                                    "ispaid=@ispaid, paymentrefno=" & Label1.Text & ", paiddate='" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "' WHERE subbillrefno=@billrefno and subbillid=@billid and compid=" & MyCompanyID & " and year=@accountyear"
                                myCommand.ExecuteNonQuery()

                            End If

                            myCommand.Parameters("@billrefno").Value = CStr(.Item("salesbillrefnocol", i).Value)
                            myCommand.Parameters("@vtype").Value = CStr(.Item("vtypecol", i).Value)
                            ' The allocation row is written with the existing PaymentID, so a
                            ' later edit reverses it the same way.
                            myCommand.CommandText = "INSERT INTO [dbo].[SubPaymentSub] ([PaymentID], [paymentrefno], [Subbillid], [compid], [paidamt], [Subbillrefno], [vtype])VALUES (" & PaymentID & ", " & Label1.Text & ", " & CInt(.Item("salesbillidcol", i).Value) & ", " & MyCompanyID & ", " & CDec(.Item("curamountcol", i).Value) & ", @billrefno, @vtype);"
                            myCommand.ExecuteNonQuery()

                        End If
                    Next i
                End With
            End If

            'setting the last date reg.

            If CSLastDate < CDate(Format(DateEdit1.DateTime, CSDateFormat)) Then
                CSLastDate = CDate(Format(DateEdit1.DateTime, CSDateFormat))
            End If

        End If

        ' Commit runs only after every statement above has succeeded. An error anywhere before it
        ' goes to L0 and rolls back all of them together.
        SQLtransaction.Commit()
        MsgBox("Saved Successfully..!!")

        SQLtransaction = Nothing
        myCommand = Nothing
        mySqlConnection.Close()
        mySqlConnection.Dispose()

        ' After the commit and the connection is closed, the form raises ToolStripButton1's click.
        ToolStripButton1.PerformClick()

        Exit Sub

L0:
        ' Rolls back only when a transaction was begun, then shows the runtime error number and
        ' description.
        If SQLtransaction IsNot Nothing Then SQLtransaction.Rollback()
        MsgBox(Err.Number & " - " & Err.Description)
    End Sub

End Class
