' Saves a warranty claim receipt inside one SQL transaction: when ReceiveID is 0 it inserts a new
' ClaimReceive row, and when it is above 0 it rewrites the existing one. In both cases it ties the
' claim items listed in DataGridView1 to the receipt through ClaimSubmitSub.returnid. It then
' posts paired transdata rows for the service charge and, when CheckEdit1 is ticked, for its
' payment, setting ismodified on each touched ledger's ledgermastyear row. It relies on values set
' outside this method (ReceiveID, SupplierID, LedgerID, ServiceLedgerID, BankCashLedgerID,
' ExRefNo, ExEntryRefNumber, ExReceiptEntryRefNumber, MyCompanyID, CurAcYear). Any runtime error
' jumps to the Err label, which rolls the whole batch back.
Imports System.Data.SqlClient
Partial Public Class WarrentyReceive
    Inherits System.Windows.Forms.Form

    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        ' Any failure jumps to Err, including a CDec on non-numeric TextEdit12 text or a CInt on
        ' an empty grid cell, so a half-done save is never committed.
        On Error GoTo Err
        Dim mycon As String = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Dim con As New SqlConnection(mycon)
        con.Open()
        Dim cmd As New SqlCommand
        cmd.Connection = con
        Dim trans As SqlTransaction
        ' The one transaction is bound to the single command object that is reused for every
        ' statement below, so all inserts, updates and deletes commit or roll back together.
        trans = con.BeginTransaction
        cmd.Transaction = trans

        Dim st As String
        ' Every transdata row shares this narration; for example, bill number "123" gives "As Per
        ' Service Bill No :123".
        st = "As Per Service Bill No :" & Trim(TextEdit11.Text)

        ' Parameters are added once and stay on cmd for every later CommandText, and a statement
        ' that doesn't name a parameter ignores it. @SupplierName is trimmed while
        ' @SupplierNameText keeps the raw text, and each If(x, "") turns a Nothing Text into an
        ' empty string.
        cmd.Parameters.AddWithValue("@SupplierName", Trim(TextEdit2.Text))
        cmd.Parameters.AddWithValue("@SupplierNameText", If(TextEdit2.Text, ""))
        cmd.Parameters.AddWithValue("@Transport", Trim(TextEdit8.Text))
        cmd.Parameters.AddWithValue("@VehicleNo", Trim(TextEdit9.Text))
        cmd.Parameters.AddWithValue("@ReceiptNo", Trim(TextEdit7.Text))
        cmd.Parameters.AddWithValue("@Freight", If(ComboBoxEdit7.Text, ""))
        cmd.Parameters.AddWithValue("@PackingDetails", Trim(TextEdit1.Text))
        cmd.Parameters.AddWithValue("@Remarks", Trim(TextEdit10.Text))
        cmd.Parameters.AddWithValue("@ServiceType", If(ComboBoxEdit9.Text, ""))
        cmd.Parameters.AddWithValue("@BillNo", Trim(TextEdit11.Text))
        cmd.Parameters.AddWithValue("@ServiceLedger", If(ComboBoxEdit8.Text, ""))
        cmd.Parameters.AddWithValue("@BankCashLedger", If(ComboBoxEdit5.Text, ""))
        cmd.Parameters.AddWithValue("@PaymentBy", If(ComboBoxEdit6.Text, ""))
        cmd.Parameters.AddWithValue("@Narration", st)
        cmd.Parameters.AddWithValue("@ExRefNo", If(ExRefNo, ""))

        ' CommonID becomes the entryrefno of the Service voucher and ClaimrefnoRej that of the
        ' Payment voucher; both stay 0 when an existing receipt is edited.
        Dim CommonID As Integer
        Dim ClaimrefnoRej As Integer

        Dim I, j, k As Integer

        CommonID = 0
        ClaimrefnoRej = 0

        If ReceiveID = 0 Then
            ' These numbers and the new Label3 text are fetched before the rights check below, so
            ' they are taken even when the save is then refused.
            CommonID = LoadSalesNo()
            ClaimrefnoRej = LoadPaymentNo()
            Label3.Text = NextOrderNo()
        End If

        If ReceiveID = 0 Then

            ' The rights check runs inside the open transaction, so a refusal must roll back and
            ' dispose the connection itself, because it leaves before the normal cleanup at the
            ' end.
            If GeneralSetting.HaveRight(Me.Name, "RSave") = False Then
                MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
                trans.Rollback()
                con.Dispose()
                Exit Sub
            End If

            ' Dates are written as MM/dd/yyyy text, and CheckEdit1.Checked concatenates as True or
            ' False for ispayment. CommonID and ClaimrefnoRej are stored as transrefno and
            ' receipttransrefno, linking the receipt to its two vouchers. OUTPUT
            ' INSERTED.ReceiveID makes ExecuteScalar return the new key.
            cmd.CommandText = "INSERT INTO [dbo].[ClaimReceive] ([ReceiveRefNo], [date], [SupplierName], [SupplierID], [transport], [vehicleno], [receiptno], [freight], [packingdetails], [remarks], [servicetype], [servicecharge], [billno], [serviceledger], [serviceledgerid], [bankcashledgername], [bankcashledgerid], [paymentby], [chqdddate], [compid], [year], [transrefno], [receipttransrefno], [ledgerid], [ispayment]) OUTPUT INSERTED.ReceiveID VALUES(" & Label3.Text & ", '" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "', @SupplierName, " & SupplierID & ", @Transport, @VehicleNo,  @ReceiptNo, @Freight, @PackingDetails, @Remarks, @ServiceType, " & CDec(TextEdit12.Text) & ", @BillNo, @ServiceLedger, " & ServiceLedgerID & ", @BankCashLedger, " & BankCashLedgerID & ", @PaymentBy, '" & Format(DateEdit7.DateTime, "MM/dd/yyyy") & "', " & MyCompanyID & ", '" & CurAcYear & "', " & CommonID & ", " & ClaimrefnoRej & ", " & LedgerID & ", '" & CheckEdit1.Checked & "');"
            I = CInt(cmd.ExecuteScalar())

            ' Each grid row names one claim item by claimidcol, claimrefnocol and itemidcol and is
            ' linked to this receipt; with an empty grid the loop runs zero times.
            For k = 0 To DataGridView1.RowCount - 1
                cmd.CommandText = "UPDATE ClaimSubmitSub SET returnid=" & I & ", isreturn='True' WHERE claimid=" & CInt(Me.DataGridView1.Item("claimidcol", k).Value) & " and claimrefno=" & CInt(Me.DataGridView1.Item("claimrefnocol", k).Value) & " and itemid=" & CInt(Me.DataGridView1.Item("itemidcol", k).Value) & " and compid=" & MyCompanyID
                cmd.ExecuteNonQuery()
            Next

            j = 0
            'Inputting Service Entry
            If CDec(TextEdit12.Text) > 0 Then
                ' Service voucher: the supplier ledger (LedgerID) is credited and the service
                ' ledger debited with the same amount, as slno 0 and 1 under CommonID. A charge of
                ' 500 gives Cr 500 to the supplier and Dr 500 to ServiceLedgerID. A zero or
                ' negative charge posts nothing, though the receipt row still stores it.
                cmd.CommandText = "INSERT INTO [dbo].[transdata] ([entryrefno], [date], [DrCr], [ledgername], [debit], [credit], [ledgerid],  [compid], [entrydirectly], [year], [slno], [narration], [taxtype], [taxper], [vouchertype], [vouchername], [refno], [isselected], [selid], [selvtype], [partamt]) OUTPUT INSERTED.TransID VALUES(" & CommonID & ", '" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "', 'Cr', @SupplierName, '0', " & CDec(TextEdit12.Text) & ", " & LedgerID & ", " & MyCompanyID & ", 'False', '" & CurAcYear & "', '0', @Narration, '', '0', 'Service', 'Service', @BillNo, 'False', '0', '', '0');"
                j = CInt(cmd.ExecuteScalar())

                ' Each ledger that just received a row has its yearly record flagged; the same
                ' update follows every posting below.
                cmd.CommandText = "UPDATE ledgermastyear SET ismodified='True' WHERE ledgerid=" & LedgerID & " and compid=" & MyCompanyID & " and year='" & CurAcYear & "'"
                cmd.ExecuteNonQuery()

                cmd.CommandText = "INSERT INTO [dbo].[transdata] ([entryrefno], [date], [DrCr], [ledgername], [debit], [credit], [ledgerid], [compid], [entrydirectly], [year], [slno], [narration], [taxtype], [taxper], [vouchertype], [vouchername], [refno], [isselected], [selid], [selvtype], [partamt]) VALUES(" & CommonID & ", '" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "', 'Dr', @ServiceLedger, " & CDec(TextEdit12.Text) & ", '0', " & ServiceLedgerID & ", " & MyCompanyID & ", 'False', '" & CurAcYear & "', '1', @Narration, '', '0', 'Service', 'Service', @BillNo, 'False', '0', '', '0');"
                cmd.ExecuteNonQuery()

                cmd.CommandText = "UPDATE ledgermastyear SET ismodified='True' WHERE ledgerid=" & ServiceLedgerID & " and compid=" & MyCompanyID & " and year='" & CurAcYear & "'"
                cmd.ExecuteNonQuery()

                If CheckEdit1.Checked = True Then
                    ' When the charge is marked as paid, a Payment voucher under ClaimrefnoRej,
                    ' dated from DateEdit7, debits the supplier and credits BankCashLedgerID with
                    ' the same amount, so the supplier's Service credit is offset.
                    cmd.CommandText = "INSERT INTO [dbo].[transdata] ([entryrefno], [date], [DrCr], [ledgername], [debit], [credit], [ledgerid],  [compid], [entrydirectly], [year], [slno], [narration], [taxtype], [taxper], [VoucherType], [VoucherName], [refno], [isselected], [selid], [selvtype], [partamt]) OUTPUT INSERTED.TransID VALUES(" & ClaimrefnoRej & ", '" & Format(DateEdit7.DateTime, "MM/dd/yyyy") & "', 'Dr', @SupplierNameText, " & CDec(TextEdit12.Text) & ", '0', " & LedgerID & ", " & MyCompanyID & ", 'False', '" & CurAcYear & "', '0', @Narration, '', '0', 'Payment', 'Payment', @BillNo, 'False', '0', '', '0');"
                    j = CInt(cmd.ExecuteScalar())

                    cmd.CommandText = "UPDATE ledgermastyear SET ismodified='True' WHERE ledgerid=" & LedgerID & " and compid=" & MyCompanyID & " and year='" & CurAcYear & "'"
                    cmd.ExecuteNonQuery()

                    cmd.CommandText = "INSERT INTO [dbo].[transdata] ([entryrefno], [date], [DrCr], [ledgername], [debit], [credit], [ledgerid],  [compid], [entrydirectly], [year], [slno], [narration], [taxtype], [taxper], [vouchertype], [vouchername], [refno], [isselected], [selid], [selvtype], [partamt]) VALUES(" & ClaimrefnoRej & ", '" & Format(DateEdit7.DateTime, "MM/dd/yyyy") & "', 'Cr', @BankCashLedger, '0', " & CDec(TextEdit12.Text) & ", " & BankCashLedgerID & ", " & MyCompanyID & ", 'False', '" & CurAcYear & "', '1', @Narration, '', '0', 'Payment', 'Payment', @BillNo, 'False', '0', '', '0');"
                    cmd.ExecuteNonQuery()

                    cmd.CommandText = "UPDATE ledgermastyear SET ismodified='True' WHERE ledgerid=" & BankCashLedgerID & " and compid=" & MyCompanyID & " and year='" & CurAcYear & "'"
                    cmd.ExecuteNonQuery()
                End If
            End If

            ' LastDate gets the receipt date after it has been formatted with CSDateFormat and
            ' parsed back by CDate.
            LastDate(CDate(Format(DateEdit1.DateTime, CSDateFormat)))

        ElseIf ReceiveID > 0 Then


            ' Here the transaction is rolled back and disposed before the message is shown,
            ' whereas the insert branch shows the message first.
            If GeneralSetting.HaveRight(Me.Name, "RModify") = False Then
                trans.Rollback()
                con.Dispose()
                MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!") : Exit Sub
            End If

            ' Editing first reverses the old postings. The ledgers are flagged before the Service
            ' rows are deleted, because once those rows are gone this join can no longer find
            ' which ledgers they touched.
            cmd.CommandText = "Update LedgerMastYear SET IsModified = 'True' FROM LedgerMastYear INNER JOIN TransData ON LedgerMastYear.LedgerID = TransData.LedgerID WHERE (TransData.RefNo = @ExRefNo) and transdata.ledgerid=ledgermastyear.ledgerid and (TransData.VoucherType = 'Service') and (TransData.VoucherName = 'Service') AND (TransData.EntryRefno = " & ExEntryRefNumber & ") AND (TransData.EntryDirectly = 'False') and TransData.CompID =" & MyCompanyID & " AND (TransData.Year ='" & CurAcYear & "')"
            cmd.ExecuteNonQuery()

            cmd.CommandText = "DELETE from transdata WHERE refno=@ExRefNo and entrydirectly='False' and entryrefno=" & ExEntryRefNumber & " and vouchername='Service' and vouchertype='Service' and compid=" & MyCompanyID & " and year='" & CurAcYear & "'"
            cmd.ExecuteNonQuery()

            ' The same flag-then-delete order is applied to the old Payment voucher, found by
            ' ExReceiptEntryRefNumber and the old bill number in @ExRefNo.
            cmd.CommandText = "Update LedgerMastYear SET IsModified = 'True' FROM LedgerMastYear INNER JOIN TransData ON LedgerMastYear.LedgerID = TransData.LedgerID WHERE (TransData.RefNo = @ExRefNo) and transdata.ledgerid=ledgermastyear.ledgerid and (TransData.VoucherType = 'Payment') and (TransData.VoucherName = 'Payment') AND (TransData.EntryRefno = " & ExReceiptEntryRefNumber & ") AND (TransData.EntryDirectly = 'False') and TransData.CompID =" & MyCompanyID & " AND (TransData.Year ='" & CurAcYear & "')"
            cmd.ExecuteNonQuery()

            cmd.CommandText = "DELETE from transdata WHERE refno=@ExRefNo and entrydirectly='False' and entryrefno=" & ExReceiptEntryRefNumber & " and vouchername='Payment' and vouchertype='Payment' and compid=" & MyCompanyID & " and year='" & CurAcYear & "'"
            cmd.ExecuteNonQuery()


            ' All items previously tied to this receipt are released first, so an item removed
            ' from the grid returns to unreturned; the loop below then relinks only the rows still
            ' shown.
            cmd.CommandText = "UPDATE ClaimSubmitSub SET returnid='0', isreturn='False' WHERE isreturn='True' and returnid=" & ReceiveID & " and compid=" & MyCompanyID
            cmd.ExecuteNonQuery()

            ' The WHERE clause also requires receiverefno to equal Label3.Text and the current
            ' company and year; if these don't match, no row changes and no error is raised.
            ' servicetype, ispayment and ledgerid are not rewritten here.
            cmd.CommandText = "UPDATE claimreceive SET paymentby=@PaymentBy, chqdddate='" & Format(DateEdit7.DateTime, "MM/dd/yyyy") & "', servicecharge=" & CDec(TextEdit12.Text) & ", serviceledger=@ServiceLedger, serviceledgerid=" & ServiceLedgerID & ", bankcashledgername=@BankCashLedger, bankcashledgerid=" & BankCashLedgerID & ", billno=@BillNo, date='" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "', suppliername=@SupplierName, SupplierID=" & SupplierID & ", transport=@Transport, vehicleno=@VehicleNo, receiptno=@ReceiptNo, freight=@Freight, packingdetails=@PackingDetails, remarks=@Remarks WHERE ReceiveID=" & ReceiveID & " and receiverefno=" & Label3.Text & " and compid=" & MyCompanyID & " and year='" & CurAcYear & "'"
            cmd.ExecuteNonQuery()


            For k = 0 To DataGridView1.RowCount - 1
                cmd.CommandText = "UPDATE ClaimSubmitSub SET returnid=" & ReceiveID & ", isreturn='True' WHERE claimid=" & CInt(Me.DataGridView1.Item("claimidcol", k).Value) & " and claimrefno=" & CInt(Me.DataGridView1.Item("claimrefnocol", k).Value) & " and itemid=" & CInt(Me.DataGridView1.Item("itemidcol", k).Value) & " and compid=" & MyCompanyID
                cmd.ExecuteNonQuery()
            Next


            j = 0


            If CDec(TextEdit12.Text) > 0 Then
                ' Reposting reuses ExEntryRefNumber and ExReceiptEntryRefNumber, so the voucher
                ' numbers survive the edit, while refno now takes the current @BillNo rather than
                ' @ExRefNo.
                cmd.CommandText = "INSERT INTO [dbo].[transdata] ([entryrefno], [date], [DrCr], [ledgername], [debit], [credit], [ledgerid],  [compid], [entrydirectly], [year], [slno], [narration], [taxtype], [taxper], [vouchertype], [vouchername], [refno], [isselected], [selid], [selvtype], [partamt]) OUTPUT INSERTED.TransID VALUES(" & ExEntryRefNumber & ", '" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "', 'Cr', @SupplierName, '0', " & CDec(TextEdit12.Text) & ", " & LedgerID & ", " & MyCompanyID & ", 'False', '" & CurAcYear & "', '0', @Narration, '', '0', 'Service', 'Service', @BillNo, 'False', '0', '', '0');"
                j = CInt(cmd.ExecuteScalar())

                cmd.CommandText = "UPDATE ledgermastyear SET ismodified='True' WHERE ledgerid=" & LedgerID & " and compid=" & MyCompanyID & " and year='" & CurAcYear & "'"
                cmd.ExecuteNonQuery()

                cmd.CommandText = "INSERT INTO [dbo].[transdata] ([entryrefno], [date], [DrCr], [ledgername], [debit], [credit], [ledgerid], [compid], [entrydirectly], [year], [slno], [narration], [taxtype], [taxper], [vouchertype], [vouchername], [refno], [isselected], [selid], [selvtype], [partamt]) VALUES(" & ExEntryRefNumber & ", '" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "', 'Dr', @ServiceLedger, " & CDec(TextEdit12.Text) & ", '0', " & ServiceLedgerID & ", " & MyCompanyID & ", 'False', '" & CurAcYear & "', '1', @Narration, '', '0', 'Service', 'Service', @BillNo, 'False', '0', '', '0');"
                cmd.ExecuteNonQuery()

                cmd.CommandText = "UPDATE ledgermastyear SET ismodified='True' WHERE ledgerid=" & ServiceLedgerID & " and compid=" & MyCompanyID & " and year='" & CurAcYear & "'"
                cmd.ExecuteNonQuery()

                ' If CheckEdit1 was cleared during the edit, the old Payment rows have already
                ' been deleted and none are reposted, so the payment is dropped.
                If CheckEdit1.Checked = True Then
                    cmd.CommandText = "INSERT INTO [dbo].[transdata] ([entryrefno], [date], [DrCr], [ledgername], [debit], [credit], [ledgerid],  [compid], [entrydirectly], [year], [slno], [narration], [taxtype], [taxper], [VoucherType], [VoucherName], [refno], [isselected], [selid], [selvtype], [partamt]) OUTPUT INSERTED.TransID VALUES(" & ExReceiptEntryRefNumber & ", '" & Format(DateEdit7.DateTime, "MM/dd/yyyy") & "', 'Dr', @SupplierNameText, " & CDec(TextEdit12.Text) & ", '0', " & LedgerID & ", " & MyCompanyID & ", 'False', '" & CurAcYear & "', '0', @Narration, '', '0', 'Payment', 'Payment', @BillNo, 'False', '0', '', '0');"
                    j = CInt(cmd.ExecuteScalar())

                    cmd.CommandText = "UPDATE ledgermastyear SET ismodified='True' WHERE ledgerid=" & LedgerID & " and compid=" & MyCompanyID & " and year='" & CurAcYear & "'"
                    cmd.ExecuteNonQuery()

                    cmd.CommandText = "INSERT INTO [dbo].[transdata] ([entryrefno], [date], [DrCr], [ledgername], [debit], [credit], [ledgerid],  [compid], [entrydirectly], [year], [slno], [narration], [taxtype], [taxper], [vouchertype], [vouchername], [refno], [isselected], [selid], [selvtype], [partamt]) VALUES(" & ExReceiptEntryRefNumber & ", '" & Format(DateEdit7.DateTime, "MM/dd/yyyy") & "', 'Cr', @BankCashLedger, '0', " & CDec(TextEdit12.Text) & ", " & BankCashLedgerID & ", " & MyCompanyID & ", 'False', '" & CurAcYear & "', '1', @Narration, '', '0', 'Payment', 'Payment', @BillNo, 'False', '0', '', '0');"
                    cmd.ExecuteNonQuery()

                    cmd.CommandText = "UPDATE ledgermastyear SET ismodified='True' WHERE ledgerid=" & BankCashLedgerID & " and compid=" & MyCompanyID & " and year='" & CurAcYear & "'"
                    cmd.ExecuteNonQuery()
                End If

            End If

            LastDate(CDate(Format(DateEdit1.DateTime, CSDateFormat)))

        End If
        ' Nothing is committed until every statement has run.
        trans.Commit()
        MsgBox("Saved Successfully..!!")
        ' Clearing trans right after the commit means a later error reaching Err skips Rollback on
        ' a transaction that has already been committed.
        trans = Nothing
        cmd = Nothing
        con.Close()
        con.Dispose()

        ' This runs only after the commit and the closing of the connection, so that button's
        ' Click handler never shares this transaction.
        ToolStripButton1.PerformClick()

        Exit Sub

Err:
        ' trans is Nothing when the failure happened before BeginTransaction (for example, in
        ' con.Open) or after the commit, so the check stops Rollback from being called on Nothing.
        If trans IsNot Nothing Then trans.Rollback()
        If con IsNot Nothing Then con.Dispose()
        ' The message shows the VB error number and text.
        MsgBox(Err.Number & " - " & Err.Description)
    End Sub

End Class
