' Saves a supplier payment from this form as one database transaction. It posts double-entry lines
' to transdata, writes the payment header to supplierpayment with one supplierpaymentsub row per
' bill paid, and raises the paid part of each chosen bill. A new payment (PaymentID 0) inserts
' everything under a fresh entry number. An existing payment first has its earlier effects undone
' (part amounts, generated transdata lines, bill links and sub rows) and is then written again
' under TransRefNumber. Every statement runs through one shared SqlCommand, and a runtime error
' jumps to ThrowError, which rolls back.
Imports System.Data.SqlClient
Imports System.Configuration

Partial Public Class PurPayment
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Saves the whole payment or none of it. The insert and modify branches build the same ledger
    ''' lines and bill updates, differing only in the entry number used and in the undo work the
    ''' modify branch does first.
    ''' </summary>
    Private Sub SimpleButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton3.Click
        ' Any runtime error from here on, including one inside an open transaction, lands at
        ' ThrowError, so there is no Try block.
        On Error GoTo ThrowError

        ' Runs before the connection is opened, so refusing here leaves nothing to roll back.
        If IsCashLedgerFound() = False Then
            MsgBox("Cash/Bank Ledger Not Found..! Please Create NEW CASH/BANK LEDGER in Accounts>Ledger Master..!!", MsgBoxStyle.Critical, "NOT ABLE TO SAVE..!!")
            Exit Sub
        End If

        Dim entryrefno As Integer
        ' Captured before PaymentID is overwritten by the header insert, so the error handler can
        ' still tell that this save began as a new payment.
        Dim IsNewPayment As Boolean = (Me.PaymentID = 0)
        ' Used as entryrefno only by the new-payment branch. The modify branch keeps the stored
        ' TransRefNumber instead.
        entryrefno = LoadReceiptNo()
        Dim narration As String
        narration = TextEdit8.Text


        ' The connection string comes from the MyConnectionString key in appSettings.
        Dim conString As String = ConfigurationManager.AppSettings("MyConnectionString")

        Dim myConnection As New SqlConnection(conString)
        myConnection.Open()
        Dim myCMD As New SqlCommand
        myCMD.Connection = myConnection


        Dim myTrans As SqlTransaction
        ' Every statement below is attached to this transaction, so a failure part way through
        ' leaves no half-posted voucher.
        myTrans = myConnection.BeginTransaction()
        myCMD.Transaction = myTrans

        ' Parameters are added once, up front, because all statements share this command. The
        ' per-row ones below start as empty or zero and are re-valued inside the grid loops.
        myCMD.Parameters.AddWithValue("@ledgername", TextEdit2.Text)
        myCMD.Parameters.AddWithValue("@narration", narration)
        myCMD.Parameters.AddWithValue("@bankcashname", ComboBoxEdit8.Text)
        myCMD.Parameters.AddWithValue("@suppliername", Trim(TextEdit2.Text))
        myCMD.Parameters.AddWithValue("@street", Trim(TextEdit3.Text))
        myCMD.Parameters.AddWithValue("@area", Trim(TextEdit4.Text))
        myCMD.Parameters.AddWithValue("@place", Trim(TextEdit5.Text))
        myCMD.Parameters.AddWithValue("@pincode", Trim(TextEdit6.Text))
        myCMD.Parameters.AddWithValue("@paynarration", Trim(TextEdit8.Text))
        myCMD.Parameters.AddWithValue("@paytype", ComboBoxEdit2.Text)
        myCMD.Parameters.AddWithValue("@details", "")

        ' Only a new payment draws a fresh reference number. An edited payment keeps the one in
        ' Label1, which the modify branch then matches in its WHERE clauses.
        If Me.PaymentID = 0 Then
            Label1.Text = NextReceiptNo()
        End If
        myCMD.Parameters.AddWithValue("@refno", Label1.Text)
        myCMD.Parameters.AddWithValue("@rowledgerid", 0)
        myCMD.Parameters.AddWithValue("@billrefno", "")
        myCMD.Parameters.AddWithValue("@billid", 0)
        myCMD.Parameters.AddWithValue("@billyear", "")
        myCMD.Parameters.AddWithValue("@ispaid", "")
        myCMD.Parameters.AddWithValue("@vtype", "")
        Dim i, j, k, l, m, n, o As Integer
        'save

        If Me.PaymentID = 0 Then

            ' The rights check comes after the transaction has begun, so it must roll back and
            ' close the connection before leaving.
            If GeneralSetting.HaveRight(Me.Name, "RSave") = False Then
                MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
                myTrans.Rollback()
                myConnection.Close()
                Exit Sub
            End If

            myCMD.Parameters.AddWithValue("@chqddno", Me.TextEdit1.Text)

            ' This is the supplier debit line for the full amount in TextEdit7, with slno 0. Like
            ' every transdata line in this method, it is dated from DateEdit2, while the payment
            ' date from DateEdit1 goes to supplierpayment.
            myCMD.CommandText = "INSERT INTO [dbo].[transdata] ([entryrefno], [date], [DrCr], [ledgername], [debit], [credit], [ledgerid],  [compid], [entrydirectly], [year], [slno], [narration], [taxtype], [taxper], [VoucherType], [VoucherName], [refno], [isselected], [selid], [selvtype], [partamt]) OUTPUT INSERTED.TransID" & " VALUES(" & entryrefno & ", '" & Format(DateEdit2.DateTime, "MM/dd/yyyy") & "', 'Dr', @ledgername, " & CDec(Me.TextEdit7.Text) & ", '0', " & Me.LedgerID & ", " & GeneralSetting.MyCompanyID & ", 'False', '" & CurAcYear & "', '0', @narration, '', '0', 'Payment', 'Payment', @refno, 'False', '0', '', '0');"

            ' Holds the new debit line's TransID. It is stored in supplierpayment.transid before
            ' the detail loop below reuses i.
            i = myCMD.ExecuteScalar
            myCMD.CommandText = "UPDATE ledgermastyear SET ismodified='True' WHERE ledgerid=" & Me.LedgerID & " and compid=" & GeneralSetting.MyCompanyID & " and year='" & CurAcYear & "'"
            myCMD.ExecuteNonQuery()

            ' When CheckEdit2 is ticked (saved as holdchq), no bank/cash credit line is posted, so
            ' the cash or bank ledger is not moved.
            If Me.CheckEdit2.Checked = False Then
                ' The bank/cash credit line takes the amount in Label4, which is also saved as
                ' paymentamt, and has slno 1.
                myCMD.CommandText = "INSERT INTO [dbo].[transdata] ([entryrefno], [date], [DrCr], [ledgername], [debit], [credit], [ledgerid],  [compid], [entrydirectly], [year], [slno], [narration], [taxtype], [taxper], [vouchertype], [vouchername], [refno], [isselected], [selid], [selvtype], [partamt]) VALUES(" & entryrefno & ", '" & Format(DateEdit2.DateTime, "MM/dd/yyyy") & "', 'Cr', @bankcashname, '0', " & CDec(Me.Label4.Text) & ", " & Me.BankCashLedgerID & ", " & GeneralSetting.MyCompanyID & ", 'False', '" & CurAcYear & "', '1', @narration, '', '0', 'Payment', 'Payment', @refno, 'False', '0', '', '0');"

                myCMD.ExecuteNonQuery()
                myCMD.CommandText = "UPDATE ledgermastyear SET ismodified='True' WHERE ledgerid=" & Me.BankCashLedgerID & " and compid=" & GeneralSetting.MyCompanyID & " and year='" & CurAcYear & "'"
                myCMD.ExecuteNonQuery()
            End If

            myCMD.CommandText = "INSERT INTO [dbo].[supplierpayment] ([paymentrefno], [suppliername], [street], [area], [place], [pincode], [SupplierID], [supledgerid], [date], [bankcashledgername], [bankcashledgerid], [chqddno], [chqdddate], [amount], [paymentamt], [paytype],  [compid], [year], [transid], [entryrefno], [narration], [holdchq]) OUTPUT INSERTED.PaymentID" & " VALUES(@refno, @suppliername, @street, @area, @place, @pincode, " & Me.SupplierID & ", " & Me.LedgerID & ", '" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "', @bankcashname, " & Me.BankCashLedgerID & ", @chqddno, '" & Format(DateEdit2.DateTime, "MM/dd/yyyy") & "', " & CDec(Me.TextEdit7.Text) & ", " & CDec(Me.Label4.Text) & ", @paytype, " & GeneralSetting.MyCompanyID & ", '" & CurAcYear & "', " & i & ", " & entryrefno & ", @paynarration, '" & CheckEdit2.Checked & "');"

            ' From here on Me.PaymentID holds the new header's key. The bill updates and sub rows
            ' below link to it.
            PaymentID = myCMD.ExecuteScalar

            If DataGridView2.RowCount > 0 Then
                For j = 0 To DataGridView2.RowCount - 1
                    With DataGridView2

                        myCMD.Parameters("@details").Value = .Item("detailscol", j).Value & ""
                        myCMD.Parameters("@rowledgerid").Value = .Item("ledgeridcol1", j).Value
                        ' Each detail row becomes a further credit line. Its slno is j + 2, so
                        ' with no bank/cash line present the first row still gets 2 (j = 0) and
                        ' the fourth gets 5 (j = 3).
                        myCMD.CommandText = "INSERT INTO [dbo].[transdata] ([entryrefno], [date], [DrCr], [ledgername], [debit], [credit], [ledgerid], [compid], [entrydirectly], [year], [slno], [narration], [taxtype], [taxper], [vouchertype], [vouchername], [refno], [isselected], [selid], [selvtype], [partamt]) OUTPUT INSERTED.TransID" & " VALUES(" & entryrefno & ", '" & Format(DateEdit2.DateTime, "MM/dd/yyyy") & "', 'Cr', @details, '0', " & (CDec(.Item("amountcol1", j).Value) * 1) & ", @rowledgerid, " & GeneralSetting.MyCompanyID & ", 'False', '" & CurAcYear & "', " & j + 1 + 1 & ", @narration, '', '0', 'Payment', 'Payment', @refno, 'False', '0', '', '0');"
                        i = myCMD.ExecuteScalar
                        ' The ledger named in the row is flagged as modified through the same
                        ' @rowledgerid parameter the insert used.
                        myCMD.CommandText = "UPDATE ledgermastyear SET ismodified='True' WHERE ledgerid=@rowledgerid and compid=" & GeneralSetting.MyCompanyID & " and year='" & CurAcYear & "'"
                        myCMD.ExecuteNonQuery()

                    End With
                Next
            End If

            If Me.DataGridView1.RowCount > 0 Then

                With DataGridView1
                    For k = 0 To .RowCount - 1

                        ' Rows with no current amount are skipped entirely, so they get neither a
                        ' bill update nor a supplierpaymentsub row.
                        If CDec(.Item("curamountcol", k).Value) > 0 Then
                            myCMD.Parameters("@billrefno").Value = CStr(.Item("salesbillrefnocol", k).Value)
                            myCMD.Parameters("@billid").Value = CInt(.Item("salesbillidcol", k).Value)
                            ' Concatenating with an empty string turns a DBNull cell into an empty
                            ' string instead of raising an error.
                            myCMD.Parameters("@billyear").Value = .Item("accountyearcol", k).Value & ""
                            myCMD.Parameters("@ispaid").Value = .Item("ispaymentrecdcol", k).Value & ""
                            myCMD.Parameters("@vtype").Value = CStr(.Item("vtypecol", k).Value)


                            ' vtypecol decides which table holds the bill. A value other than
                            ' Opening, Purchase or Accounts updates no bill, but the sub row is
                            ' still inserted.
                            If CStr(.Item("vtypecol", k).Value) = "Opening" Then

                                ' The new part amount is the earlier part plus this payment, for
                                ' example 300 already paid plus 200 now gives 500. For an opening
                                ' balance it is kept on the supplier's own ledger-year row.
                                myCMD.CommandText = "UPDATE ledgermastyear SET partamt=" & (CDec(.Item("partamtcol", k).Value) + CDec(.Item("curamountcol", k).Value)) & ", receiptid=" & Me.PaymentID & ", ispaymentrecd=@ispaid, receiptrefno=@refno WHERE ledgerid=" & Me.LedgerID & " and compid=" & GeneralSetting.MyCompanyID & " and year='" & CurAcYear & "'"
                                myCMD.ExecuteNonQuery()
                            ElseIf CStr(.Item("vtypecol", k).Value) = "Purchase" Then
                                ' A purchase bill is matched on its own year from the grid
                                ' (@billyear), not CurAcYear, so bills from another account year
                                ' can be settled.
                                myCMD.CommandText = "UPDATE purbillmain SET partamt=" & (CDec(.Item("partamtcol", k).Value) + CDec(.Item("curamountcol", k).Value)) & ", PaymentID=" & Me.PaymentID & ", ispaid=@ispaid, paymentrefno=@refno, paiddate='" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "' WHERE purbillrefno=@billrefno and purbillid=@billid and compid=" & GeneralSetting.MyCompanyID & " and year=@billyear"
                                myCMD.ExecuteNonQuery()

                            ElseIf CStr(.Item("vtypecol", k).Value) = "Accounts" Then
                                ' Only a direct credit entry of this supplier's ledger that is not
                                ' yet selected can be taken. Once it is updated, its isselected
                                ' comes from the grid and SelID points to this payment.
                                myCMD.CommandText = "UPDATE transdata SET partamt=" & (CDec(.Item("partamtcol", k).Value) + CDec(.Item("curamountcol", k).Value)) & ", isselected=@ispaid, SelID=" & Me.PaymentID & ", selvtype='Payment' WHERE transid=@billid and drcr='Cr' and entrydirectly='True' and isselected='False' and ledgerid=" & Me.LedgerID & " and compid=" & GeneralSetting.MyCompanyID
                                myCMD.ExecuteNonQuery()
                            End If


                            ' These sub rows record how much went to each bill. The modify branch
                            ' later reads them to take this payment's amounts back off before
                            ' writing new ones.
                            myCMD.CommandText = "INSERT INTO [dbo].[supplierpaymentsub] ([PaymentID], [paymentrefno], [purchasebillid], [compid], [paidamt], [purbillrefno], [vtype])VALUES (" & Me.PaymentID & ", @refno, @billid, " & GeneralSetting.MyCompanyID & ", " & CDec(.Item("curamountcol", k).Value) & ", @billrefno, @vtype);"
                            myCMD.ExecuteNonQuery()

                        End If

                    Next
                End With
            End If

            ' Both dates pass through CSDateFormat before comparing, so only what that format
            ' keeps decides whether CSLastDate moves forward. It never moves backward.
            If CSLastDate < CDate(Format(DateEdit1.DateTime, CSDateFormat)) Then
                CSLastDate = CDate(Format(DateEdit1.DateTime, CSDateFormat))
            End If



        Else
            ' As on insert, the transaction is already open, so a refusal rolls back before
            ' exiting.
            If GeneralSetting.HaveRight(Me.Name, "RModify") = False Then
                MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
                myTrans.Rollback()
                myConnection.Close()
                Exit Sub
            End If

            ' Unlike the insert branch, the cheque number is trimmed here.
            myCMD.Parameters.AddWithValue("@chqddno", Trim(TextEdit1.Text))

            ' The header row is found by id, reference number, supplier, company and year. Its
            ' entryrefno is reset to TransRefNumber, the same number the transdata lines below
            ' use.
            myCMD.CommandText = "UPDATE supplierpayment SET holdchq='" & CheckEdit2.Checked & "', narration=@paynarration, date='" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "', bankcashledgername=@bankcashname, bankcashledgerid=" & Me.BankCashLedgerID & ", chqddno=@chqddno, chqdddate='" & Format(DateEdit2.DateTime, "MM/dd/yyyy") & "', amount=" & CDec(TextEdit7.Text) & ", paymentamt=" & CDec(Label4.Text) & ", paytype=@paytype, entryrefno=" & TransRefNumber & " WHERE PaymentID=" & Me.PaymentID & " and paymentrefno=@refno and SupplierID=" & Me.SupplierID & " and compid=" & GeneralSetting.MyCompanyID & " and year='" & CurAcYear & "'"

            l = myCMD.ExecuteNonQuery()

            ' For each Opening-type sub row of this payment, its paidAmt is subtracted from the
            ' supplier's ledger-year part amount and IsPaymentRecd is reset. This must run before
            ' the sub rows are deleted below.
            myCMD.CommandText = "Update LedgerMastYear SET IsPaymentRecd = 'False', PartAmt = LedgerMastYear.PartAmt - SupplierPaymentSub.paidAmt FROM LedgerMastYear CROSS JOIN SupplierPaymentSub WHERE (LedgerMastYear.CompID = " & GeneralSetting.MyCompanyID & " ) AND (LedgerMastYear.LedgerID =" & Me.LedgerID & ") AND (LedgerMastYear.Year ='" & CurAcYear & "') AND (SupplierPaymentSub.PurchaseBillID = 0) AND (SupplierPaymentSub.PurBillRefno = 0) AND (SupplierPaymentSub.VType = 'Opening') AND (SupplierPaymentSub.PaymentID = " & Me.PaymentID & ")"


            myCMD.ExecuteNonQuery()
            ' The purchase bills and account entries take this payment's old amounts off their part
            ' amounts the same way, so one left out below keeps only the other payments.
            myCMD.Parameters.AddWithValue("@PaymentID", Me.PaymentID)
            ' These two parameters exist only in this branch, for the helper called next.
            myCMD.Parameters.AddWithValue("@CompID", GeneralSetting.MyCompanyID)
            ' Runs while the old sub rows still exist, since the amounts to take off come from
            ' them.
            TakePaymentOffBills(myCMD)
            'To modify Bills used for payment
            myCMD.CommandText = "Update LedgerMastYear SET IsModified = 'True' FROM LedgerMastYear INNER JOIN TransData ON LedgerMastYear.LedgerID = TransData.LedgerID WHERE transdata.ledgerid=ledgermastyear.ledgerid and (TransData.VoucherType = 'Payment') AND (TransData.EntryRefno = " & TransRefNumber & ") AND (TransData.EntryDirectly = 'False') and TransData.CompID =" & GeneralSetting.MyCompanyID & " AND (TransData.Year ='" & CurAcYear & "')"

            ' Flags every ledger touched by the old generated payment lines before those lines are
            ' deleted. Deleting them first would leave this join with nothing to match.
            myCMD.ExecuteNonQuery()

            ' Only generated lines (entrydirectly False) of this entry number are removed.
            ' Directly entered entries stay in place.
            myCMD.CommandText = "DELETE from transdata WHERE entrydirectly='False' and entryrefno=" & TransRefNumber & " and vouchername='Payment' and vouchertype='Payment' and compid=" & GeneralSetting.MyCompanyID & " and year='" & CurAcYear & "'"
            myCMD.ExecuteNonQuery()

            ' Clears only the bill links. Part amounts were already reduced by the call above.
            myCMD.CommandText = "UPDATE purbillmain SET PaymentID='0', ispaid='False', paymentrefno='0' WHERE PaymentID=" & PaymentID & " and compid=" & GeneralSetting.MyCompanyID
            myCMD.ExecuteNonQuery()

            ' Frees direct entries this payment had selected. Without this, the Accounts update
            ' later in this branch would not match them, because it requires isselected False.
            myCMD.CommandText = "UPDATE TransData SET isselected='False', Selid=0, Selvtype='' WHERE selid=" & PaymentID & " and selvtype='Payment' and drcr='Cr' and entrydirectly='True' and isselected='True' and ledgerid=" & Me.LedgerID & " and compid=" & GeneralSetting.MyCompanyID
            myCMD.ExecuteNonQuery()

            ' The old sub rows are deleted last, after every step that reads them, and are rebuilt
            ' from the grid below.
            myCMD.CommandText = "DELETE FROM supplierpaymentsub WHERE PaymentID=" & PaymentID & " and compid=" & GeneralSetting.MyCompanyID
            myCMD.ExecuteNonQuery()

            myCMD.CommandText = "INSERT INTO [dbo].[transdata] ([entryrefno], [date], [DrCr], [ledgername], [debit], [credit], [ledgerid],  [compid], [entrydirectly], [year], [slno], [narration], [taxtype], [taxper], [vouchertype], [vouchername], [refno], [isselected], [selid], [selvtype], [partamt]) OUTPUT INSERTED.TransID" & " VALUES(" & TransRefNumber & ", '" & Format(DateEdit2.DateTime, "MM/dd/yyyy") & "', 'Dr', @ledgername, " & CDec(Me.TextEdit7.Text) & ", '0'," & Me.LedgerID & ", " & GeneralSetting.MyCompanyID & ", 'False', '" & CurAcYear & "', '0', @narration, '', '0', 'Payment', 'Payment', @refno, 'False', '0', '', '0');"

            ' m is the new debit line's TransID. It is written to the header before the detail
            ' loop reuses m.
            m = myCMD.ExecuteScalar

            myCMD.CommandText = "UPDATE ledgermastyear SET ismodified='True' WHERE ledgerid=" & Me.LedgerID & " and compid=" & GeneralSetting.MyCompanyID & " and year='" & CurAcYear & "'"
            myCMD.ExecuteNonQuery()

            If Me.CheckEdit2.Checked = False Then
                ' Same rule as on insert: when the cheque is held, no bank/cash credit line is
                ' posted.
                myCMD.CommandText = "INSERT INTO [dbo].[transdata] ([entryrefno], [date], [DrCr], [ledgername], [debit], [credit], [ledgerid],  [compid], [entrydirectly], [year], [slno], [narration], [taxtype], [taxper], [vouchertype], [vouchername], [refno], [isselected], [selid], [selvtype], [partamt]) VALUES(" & TransRefNumber & ", '" & Format(DateEdit2.DateTime, "MM/dd/yyyy") & "', 'Cr', @bankcashname, '0', " & CDec(Me.Label4.Text) & ", " & Me.BankCashLedgerID & ", " & GeneralSetting.MyCompanyID & ", 'False', '" & CurAcYear & "', '1', @narration, '', '0', 'Payment', 'Payment', @refno, 'False', '0', '', '0');"

                myCMD.ExecuteNonQuery()
                myCMD.CommandText = "UPDATE ledgermastyear SET ismodified='True' WHERE ledgerid=" & Me.BankCashLedgerID & " and compid=" & GeneralSetting.MyCompanyID & " and year='" & CurAcYear & "'"
                myCMD.ExecuteNonQuery()
            End If
            ' Points the header at the rebuilt debit line, since the old one was deleted above.
            myCMD.CommandText = "UPDATE supplierpayment SET  transid=" & m & " WHERE PaymentID=" & PaymentID & " and paymentrefno=@refno and SupplierID=" & Me.SupplierID & " and compid=" & GeneralSetting.MyCompanyID & " and year='" & CurAcYear & "'"
            myCMD.ExecuteNonQuery()

            If Me.DataGridView2.RowCount > 0 Then
                For n = 0 To DataGridView2.RowCount - 1

                    With DataGridView2
                        myCMD.Parameters("@details").Value = .Item("detailscol", n).Value & ""
                        myCMD.Parameters("@rowledgerid").Value = .Item("ledgeridcol1", n).Value
                        ' The detail credit lines are rebuilt with slno n + 2, exactly as in the
                        ' insert branch, but under TransRefNumber.
                        myCMD.CommandText = "INSERT INTO [dbo].[transdata] ([entryrefno], [date], [DrCr], [ledgername], [debit], [credit], [ledgerid], [compid], [entrydirectly], [year], [slno], [narration], [taxtype], [taxper], [vouchertype], [vouchername], [refno], [isselected], [selid], [selvtype], [partamt]) OUTPUT INSERTED.TransID" & " VALUES(" & TransRefNumber & ", '" & Format(DateEdit2.DateTime, "MM/dd/yyyy") & "', 'Cr', @details, '0', " & (CDec(.Item("amountcol1", n).Value) * 1) & ", @rowledgerid, " & GeneralSetting.MyCompanyID & ", 'False', '" & CurAcYear & "', " & n + 1 + 1 & ", @narration, '', '0', 'Payment', 'Payment', @refno, 'False', '0', '', '0');"
                        m = myCMD.ExecuteScalar

                        myCMD.CommandText = "UPDATE ledgermastyear SET ismodified='True' WHERE ledgerid=@rowledgerid and compid=" & GeneralSetting.MyCompanyID & " and year='" & CurAcYear & "'"
                        myCMD.ExecuteNonQuery()
                    End With
                Next
            End If
            If Me.DataGridView1.RowCount > 0 Then

                With DataGridView1
                    For o = 0 To .RowCount - 1

                        ' From here the bill updates repeat the insert branch. The old part
                        ' amounts were already taken off above, so adding curamountcol gives the
                        ' new total.
                        If CDec(.Item("curamountcol", o).Value) > 0 Then
                            myCMD.Parameters("@billrefno").Value = CStr(.Item("salesbillrefnocol", o).Value)
                            myCMD.Parameters("@billid").Value = CInt(.Item("salesbillidcol", o).Value)
                            myCMD.Parameters("@billyear").Value = .Item("accountyearcol", o).Value & ""
                            myCMD.Parameters("@ispaid").Value = .Item("ispaymentrecdcol", o).Value & ""
                            myCMD.Parameters("@vtype").Value = CStr(.Item("vtypecol", o).Value)


                            If CStr(.Item("vtypecol", o).Value) = "Opening" Then

                                myCMD.CommandText = "UPDATE ledgermastyear SET partamt=" & (CDec(.Item("partamtcol", o).Value) + CDec(.Item("curamountcol", o).Value)) & ", receiptid=" & Me.PaymentID & ", ispaymentrecd=@ispaid, receiptrefno=@refno WHERE ledgerid=" & Me.LedgerID & " and compid=" & GeneralSetting.MyCompanyID & " and year='" & CurAcYear & "'"
                                myCMD.ExecuteNonQuery()
                            ElseIf CStr(.Item("vtypecol", o).Value) = "Purchase" Then
                                myCMD.CommandText = "UPDATE purbillmain SET partamt=" & (CDec(.Item("partamtcol", o).Value) + CDec(.Item("curamountcol", o).Value)) & ", PaymentID=" & Me.PaymentID & ", ispaid=@ispaid, paymentrefno=@refno, paiddate='" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "' WHERE purbillrefno=@billrefno and purbillid=@billid and compid=" & GeneralSetting.MyCompanyID & " and year=@billyear"
                                myCMD.ExecuteNonQuery()

                            ElseIf CStr(.Item("vtypecol", o).Value) = "Accounts" Then
                                myCMD.CommandText = "UPDATE transdata SET partamt=" & (CDec(.Item("partamtcol", o).Value) + CDec(.Item("curamountcol", o).Value)) & ", isselected=@ispaid, SelID=" & Me.PaymentID & ", selvtype='Payment' WHERE transid=@billid and drcr='Cr' and entrydirectly='True' and isselected='False' and ledgerid=" & Me.LedgerID & " and compid=" & GeneralSetting.MyCompanyID
                                myCMD.ExecuteNonQuery()
                            End If


                            myCMD.CommandText = "INSERT INTO [dbo].[supplierpaymentsub] ([PaymentID], [paymentrefno], [purchasebillid], [compid], [paidamt], [purbillrefno], [vtype])VALUES (" & Me.PaymentID & ", @refno, @billid, " & GeneralSetting.MyCompanyID & ", " & CDec(.Item("curamountcol", o).Value) & ", @billrefno, @vtype);"
                            myCMD.ExecuteNonQuery()

                        End If
                    Next
                End With
            End If
            ' The same forward-only move of CSLastDate as in the insert branch.
            If CSLastDate < CDate(Format(DateEdit1.DateTime, CSDateFormat)) Then
                CSLastDate = CDate(Format(DateEdit1.DateTime, CSDateFormat))
            End If

        End If

        ' Nothing is kept until this commit. Any earlier error rolls back all inserts, updates and
        ' deletes of both branches.
        myTrans.Commit()
        ' Clearing the transaction means a later error, such as one during printing, skips the
        ' rollback and the PaymentID reset in ThrowError.
        myTrans = Nothing
        MsgBox("Saved Successfully..!!")
        myCMD = Nothing
        myConnection.Close()
        myConnection.Dispose()

        'Ask to Print
        Dim MsgAns As MsgBoxResult
        MsgAns = MsgBox("Are You Want to PRINT..?", MsgBoxStyle.YesNo, "Print..?")

        If MsgAns = MsgBoxResult.Yes Then
            ToolStripButton2.PerformClick() 'clear
            ToolStripButton1.PerformClick() 'print

        Else
            ToolStripButton1.PerformClick() 'print
        End If


        Exit Sub

ThrowError:
        ' A rollback runs only while the transaction is still uncommitted, as set up above.
        If myTrans IsNot Nothing Then myTrans.Rollback()
        ' A failed new payment goes back to PaymentID 0, so the next save takes the insert path
        ' again and does not treat the rolled-back id as an existing payment.
        If myTrans IsNot Nothing AndAlso IsNewPayment Then Me.PaymentID = 0
        If myConnection IsNot Nothing Then myConnection.Dispose()
        ' Shows the VB error number and text. The method then ends with nothing saved.
        MsgBox(Err.Number & " - " & Err.Description)
        Exit Sub


    End Sub

End Class
