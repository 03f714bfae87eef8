' Saves a warranty claim delivery and its accounting entries inside one SQL transaction. For a new
' delivery (DeliveryID = 0) it takes fresh serial numbers, inserts a ClaimDelivery row, links each
' grid row's ClaimSub record to the new ID and, when the service charge is positive, posts a
' balanced service voucher and, if CheckEdit1 is ticked, a balanced receipt voucher. For an
' existing delivery it first deletes the earlier service and receipt vouchers, found by ExRefNo
' and the stored entry numbers. It then unlinks the claims, updates the row, relinks the grid rows
' and reposts under the old entry numbers. Any runtime error jumps to label 10, which rolls the
' transaction back, so nothing is kept from a partial save.
Partial Public Class WarrentyDelivery
    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        ' Any runtime error, including CDec or CInt failing on a blank or non-numeric service
        ' charge or grid cell, jumps to label 10 instead of leaving the procedure.
        On Error GoTo 10
        Dim Rd As Integer
        Dim ServBillNarration As String
        Dim ServBillEntrySlNo As Integer
        Dim ReceiptEntrySlNo As Integer
        ' The connection string comes from the MyConnectionString key in the application settings.
        Dim ss As String = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")

        Dim cn As New SqlClient.SqlConnection(ss)
        cn.Open()
        Dim cm As New SqlClient.SqlCommand
        cm.Connection = cn
        Dim Trans As SqlClient.SqlTransaction
        ' Every statement below runs on this one command and transaction, so all inserts, updates
        ' and deletes are committed or rolled back together.
        Trans = cn.BeginTransaction
        cm.Transaction = Trans
        ServBillNarration = "As Per Service Bill No :" & Trim(TextEdit11.Text)
        ' These parameters are added once and stay on the command while its CommandText is
        ' replaced, so each later statement picks up only the names its SQL text refers to.
        cm.Parameters.AddWithValue("@CustomerName", Trim(TextEdit2.Text))
        ' Unlike @CustomerName this value is not trimmed; If(...,"") turns a Nothing text into an
        ' empty string. Only the receipt's customer credit line uses it.
        cm.Parameters.AddWithValue("@CustomerNameRaw", If(TextEdit2.Text, ""))
        cm.Parameters.AddWithValue("@Transport", Trim(TextEdit8.Text))
        cm.Parameters.AddWithValue("@TextEdit9", Trim(TextEdit9.Text))
        cm.Parameters.AddWithValue("@TextEdit7", Trim(TextEdit7.Text))
        cm.Parameters.AddWithValue("@Freight", If(ComboBoxEdit7.Text, ""))
        cm.Parameters.AddWithValue("@PackingDetails", Trim(TextEdit1.Text))
        cm.Parameters.AddWithValue("@Remarks", Trim(TextEdit10.Text))
        cm.Parameters.AddWithValue("@ServiceType", If(ComboBoxEdit9.Text, ""))
        cm.Parameters.AddWithValue("@BillNo", Trim(TextEdit11.Text))
        cm.Parameters.AddWithValue("@ServiceLedger", If(ComboBoxEdit8.Text, ""))
        cm.Parameters.AddWithValue("@BankCashLedger", If(ComboBoxEdit5.Text, ""))
        cm.Parameters.AddWithValue("@PaymentBy", If(ComboBoxEdit6.Text, ""))
        cm.Parameters.AddWithValue("@CustBank", If(ComboBoxEdit4.Text, ""))
        cm.Parameters.AddWithValue("@Narration", ServBillNarration)
        ' ExRefNo is used only in the modify path, to find the vouchers posted by the earlier
        ' save.
        cm.Parameters.AddWithValue("@ExRefNo", If(ExRefNo, ""))
        ' Both serials stay 0 when modifying; that path reposts under ExEntryRefNumber and
        ' ExReceiptEntryRefNumber instead.
        ServBillEntrySlNo = 0
        ReceiptEntrySlNo = 0
        ' For a new delivery, the sales and receipt serials become the entry numbers of the two
        ' vouchers, and Label3 is overwritten with the next delivery reference number. All three
        ' are fetched before the rights check below.
        If DeliveryID = 0 Then
            ServBillEntrySlNo = LoadSalesNo()
            ReceiptEntrySlNo = LoadReceiptNo()
            Label3.Text = NextOrderNo()
        End If
        If DeliveryID = 0 Then
            ' When the right is missing, nothing has been written yet, so rolling back and
            ' disposing the connection leaves the database unchanged.
            If Not GeneralSetting.HaveRight(Me.Name, "RSave") Then
                MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
                Trans.Rollback()
                cn.Dispose()
                Exit Sub
            End If
            ' Dates are written as MM/dd/yyyy strings, and CheckEdit1.Checked concatenates as
            ' 'True' or 'False'. The two voucher serials are stored in transrefno and
            ' receipttransrefno so a later edit can find those vouchers. OUTPUT
            ' INSERTED.DeliveryID returns the new key.
            cm.CommandText = "INSERT INTO [dbo].[ClaimDelivery] ([DeliveryRefNo], [date], [CustomerName], [CustomerID], [transport], [vehicleno], [receiptno], [freight], [packingdetails], [remarks], [servicetype], [servicecharge], [billno], [serviceledger], [serviceledgerid], [bankcashledgername], [bankcashledgerid], [paymentby], [chqdddate], [compid], [year], [transrefno], [receipttransrefno], [ledgerid], [custbank], [isreceipt]) OUTPUT INSERTED.DeliveryID VALUES(" & Label3.Text & ", '" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "', @CustomerName, " & CustomerID & ", @Transport, @TextEdit9,  @TextEdit7, @Freight, @PackingDetails, @Remarks, @ServiceType, " & CDec(TextEdit12.Text) & ", @BillNo, @ServiceLedger, " & ServiceLedgerID & ", @BankCashLedger, " & BankCashLedgerID & ", @PaymentBy, '" & Format(DateEdit7.DateTime, "MM/dd/yyyy") & "', " & MyCompanyID & ", '" & CurAcYear & "', " & ServBillEntrySlNo & ", " & ReceiptEntrySlNo & ", " & LedgerID & ", @CustBank, '" & CheckEdit1.Checked & "');"
            ' Rd receives the identity value returned by the OUTPUT clause.
            Rd = cm.ExecuteScalar
            ' Each grid row is matched to its ClaimSub record by claim ID, claim reference number,
            ' item ID and company. An empty grid skips the loop, so the delivery is saved with no
            ' claims linked.
            For i As Integer = 0 To DataGridView1.RowCount - 1
                cm.CommandText = "UPDATE ClaimSub SET Deliveryid=" & Rd & ", isdelivery='True' WHERE claimid=" & CInt(DataGridView1.Item("claimidcol", i).Value) & " and claimrefno=" & CInt(DataGridView1.Item("claimrefnocol", i).Value) & " and itemid=" & CInt(DataGridView1.Item("itemidcol", i).Value) & " and compid=" & MyCompanyID
                cm.ExecuteNonQuery()
            Next
            Dim RdReceipt As Integer = 0
            'AUTO SERVICE BILL
            If CDec(TextEdit12.Text) > 0 Then
                ' The service voucher is two lines sharing one entryrefno, with slno 0 and 1. For
                ' example, a charge of 500 debits the customer ledger (LedgerID) by 500 here, and
                ' the next insert credits the service ledger by 500, so the entry balances.
                cm.CommandText = "INSERT INTO [dbo].[transdata] ([entryrefno], [date], [DrCr], [ledgername], [debit], [credit], [ledgerid],  [compid], [entrydirectly], [year], [slno], [narration], [taxtype], [taxper], [vouchertype], [vouchername], [refno], [isselected], [selid], [selvtype], [partamt]) OUTPUT INSERTED.TransID VALUES(" & ServBillEntrySlNo & ", '" & Format(DateEdit7.DateTime, "MM/dd/yyyy") & "', 'Dr', @CustomerName, " & CDec(TextEdit12.Text) & ", '0', " & LedgerID & ", " & GeneralSetting.MyCompanyID & ", 'False', '" & CompSetModule.CurAcYear & "', '0', @Narration, '', '0', 'Service', 'Service', @BillNo, 'False', '0', '', '0');"
                RdReceipt = cm.ExecuteScalar
                ' Each ledger touched by a posting has its year row flagged ismodified for the
                ' current company and year.
                cm.CommandText = "UPDATE ledgermastyear SET ismodified='True' WHERE ledgerid=" & LedgerID & " and compid=" & GeneralSetting.MyCompanyID & " and year='" & CompSetModule.CurAcYear & "'"
                cm.ExecuteNonQuery()
                cm.CommandText = "INSERT INTO [dbo].[transdata] ([entryrefno], [date], [DrCr], [ledgername], [debit], [credit], [ledgerid], [compid], [entrydirectly], [year], [slno], [narration], [taxtype], [taxper], [vouchertype], [vouchername], [refno], [isselected], [selid], [selvtype], [partamt]) VALUES(" & ServBillEntrySlNo & ", '" & Format(DateEdit7.DateTime, "MM/dd/yyyy") & "', 'Cr', @ServiceLedger, '0', " & CDec(TextEdit12.Text) & ", " & ServiceLedgerID & ", " & GeneralSetting.MyCompanyID & ", 'False', '" & CompSetModule.CurAcYear & "', '1', @Narration, '', '0', 'Service', 'Service', @BillNo, 'False', '0', '', '0');"
                cm.ExecuteNonQuery()
                cm.CommandText = "UPDATE ledgermastyear SET ismodified='True' WHERE ledgerid=" & ServiceLedgerID & " and compid=" & GeneralSetting.MyCompanyID & " and year='" & CompSetModule.CurAcYear & "'"
                cm.ExecuteNonQuery()
                ' The receipt voucher reverses the customer side. With a charge of 500, the
                ' customer is credited 500 and the bank or cash ledger debited 500, so the
                ' customer's net balance from this delivery is zero.
                If CheckEdit1.Checked = True Then
                    cm.CommandText = "INSERT INTO [dbo].[transdata] ([entryrefno], [date], [DrCr], [ledgername], [debit], [credit], [ledgerid],  [compid], [entrydirectly], [year], [slno], [narration], [taxtype], [taxper], [VoucherType], [VoucherName], [refno], [isselected], [selid], [selvtype], [partamt]) OUTPUT INSERTED.TransID VALUES(" & ReceiptEntrySlNo & ", '" & Format(DateEdit7.DateTime, "MM/dd/yyyy") & "', 'Cr', @CustomerNameRaw, '0', " & CDec(TextEdit12.Text) & ", " & LedgerID & ", " & GeneralSetting.MyCompanyID & ", 'False', '" & CompSetModule.CurAcYear & "', '0', @Narration, '', '0', 'Receipt', 'Receipt', @BillNo, 'False', '0', '', '0');"
                    RdReceipt = cm.ExecuteScalar
                    cm.CommandText = "UPDATE ledgermastyear SET ismodified='True' WHERE ledgerid=" & LedgerID & " and compid=" & GeneralSetting.MyCompanyID & " and year='" & CompSetModule.CurAcYear & "'"
                    cm.ExecuteNonQuery()
                    cm.CommandText = "INSERT INTO [dbo].[transdata] ([entryrefno], [date], [DrCr], [ledgername], [debit], [credit], [ledgerid],  [compid], [entrydirectly], [year], [slno], [narration], [taxtype], [taxper], [vouchertype], [vouchername], [refno], [isselected], [selid], [selvtype], [partamt]) VALUES(" & ReceiptEntrySlNo & ", '" & Format(DateEdit7.DateTime, "MM/dd/yyyy") & "', 'Dr', @BankCashLedger, " & CDec(TextEdit12.Text) & ", '0', " & BankCashLedgerID & ", " & GeneralSetting.MyCompanyID & ", 'False', '" & CompSetModule.CurAcYear & "', '1', @Narration, '', '0', 'Receipt', 'Receipt', @BillNo, 'False', '0', '', '0');"
                    cm.ExecuteNonQuery()
                    cm.CommandText = "UPDATE ledgermastyear SET ismodified='True' WHERE ledgerid=" & BankCashLedgerID & " and compid=" & GeneralSetting.MyCompanyID & " and year='" & CompSetModule.CurAcYear & "'"
                    cm.ExecuteNonQuery()
                End If
            End If
            ' The delivery date, in the company's date format, is passed to CurBalance.LastDate
            ' after both new-delivery postings.
            Call CurBalance.LastDate(Format(DateEdit1.DateTime, CompSetModule.CSDateFormat))
        ElseIf DeliveryID > 0 Then
            ' A missing modify right is handled the same way as a missing save right: rollback
            ' before any statement has run.
            If Not GeneralSetting.HaveRight(Me.Name, "RModify") Then
                MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
                Trans.Rollback()
                cn.Dispose()
                Exit Sub
            End If
            ' The ledgers are flagged before the delete because this join needs the old TransData
            ' rows; deleting first would leave nothing to match, and those ledgers would stay
            ' unflagged.
            cm.CommandText = "Update LedgerMastYear SET IsModified = 'True' FROM LedgerMastYear INNER JOIN TransData ON LedgerMastYear.LedgerID = TransData.LedgerID WHERE (TransData.RefNo = @ExRefNo) and transdata.ledgerid=ledgermastyear.ledgerid and (TransData.VoucherType = 'Service') and (TransData.VoucherName = 'Service') AND (TransData.EntryRefno = " & ExEntryRefNumber & ") AND (TransData.EntryDirectly = 'False') and TransData.CompID =" & GeneralSetting.MyCompanyID & " AND (TransData.Year ='" & CompSetModule.CurAcYear & "')"
            cm.ExecuteNonQuery()
            cm.CommandText = "DELETE from transdata WHERE refno=@ExRefNo and entrydirectly='False' and entryrefno=" & ExEntryRefNumber & " and vouchername='Service' and vouchertype='Service' and compid=" & GeneralSetting.MyCompanyID & " and year='" & CompSetModule.CurAcYear & "'"
            cm.ExecuteNonQuery()

            ' This repeats the flag-then-delete order for the old receipt voucher, keyed by
            ' ExReceiptEntryRefNumber.
            cm.CommandText = "Update LedgerMastYear SET IsModified = 'True' FROM LedgerMastYear INNER JOIN TransData ON LedgerMastYear.LedgerID = TransData.LedgerID WHERE (TransData.RefNo = @ExRefNo) and transdata.ledgerid=ledgermastyear.ledgerid and (TransData.VoucherType = 'Receipt') and (TransData.VoucherName = 'Receipt') AND (TransData.EntryRefno = " & ExReceiptEntryRefNumber & ") AND (TransData.EntryDirectly = 'False') and TransData.CompID =" & GeneralSetting.MyCompanyID & " AND (TransData.Year ='" & CompSetModule.CurAcYear & "')"
            cm.ExecuteNonQuery()
            cm.CommandText = "DELETE from transdata WHERE refno=@ExRefNo and entrydirectly='False' and entryrefno=" & ExReceiptEntryRefNumber & " and vouchername='Receipt' and vouchertype='Receipt' and compid=" & GeneralSetting.MyCompanyID & " and year='" & CompSetModule.CurAcYear & "'"
            cm.ExecuteNonQuery()
            ' Every claim now tied to this delivery is released first, so a row the user removed
            ' from the grid stays undelivered. The loop below relinks only the rows still shown.
            cm.CommandText = "UPDATE ClaimSub SET deliveryid='0', isdelivery='False' WHERE isdelivery='True' and deliveryid=" & DeliveryID & " and compid=" & MyCompanyID
            cm.ExecuteNonQuery()

            ' The WHERE clause also requires the DeliveryRefNo in Label3 and the current year. If
            ' either differs from the stored row, no row is updated and no error is raised.
            cm.CommandText = "UPDATE ClaimDelivery SET isreceipt='" & CheckEdit1.Checked & "', custbank=@CustBank, paymentby=@PaymentBy, chqdddate='" & Format(DateEdit7.DateTime, "MM/dd/yyyy") & "', servicecharge=" & CDec(TextEdit12.Text) & ", serviceledger=@ServiceLedger, serviceledgerid=" & ServiceLedgerID & ", bankcashledgername=@BankCashLedger, bankcashledgerid=" & BankCashLedgerID & ", billno=@BillNo, date='" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "', CustomerName=@CustomerName, CustomerID=" & CustomerID & ", transport=@Transport, vehicleno=@TextEdit9, receiptno=@TextEdit7, freight=@Freight, packingdetails=@PackingDetails, remarks=@Remarks WHERE DeliveryID=" & DeliveryID & " and DeliveryRefNo=" & Label3.Text & " and compid=" & MyCompanyID & " and year='" & CompSetModule.CurAcYear & "'"

            cm.ExecuteNonQuery()
            Dim RdReceipt As Integer = 0
            For i As Integer = 0 To DataGridView1.RowCount - 1
                ' This relinks each remaining grid row to the existing DeliveryID rather than a
                ' newly returned key.
                cm.CommandText = "UPDATE ClaimSub SET deliveryid=" & DeliveryID & ", isdelivery='True' WHERE claimid=" & CInt(DataGridView1.Item("claimidcol", i).Value) & " and claimrefno=" & CInt(DataGridView1.Item("claimrefnocol", i).Value) & " and itemid=" & CInt(DataGridView1.Item("itemidcol", i).Value) & " and compid=" & MyCompanyID
                cm.ExecuteNonQuery()
            Next
            'AUTO SERVICE BILL
            If CDec(TextEdit12.Text) > 0 Then
                ' Reposting under ExEntryRefNumber keeps the service voucher's original entry
                ' number, so a later edit can find and delete it again in the same way.
                cm.CommandText = "INSERT INTO [dbo].[transdata] ([entryrefno], [date], [DrCr], [ledgername], [debit], [credit], [ledgerid],  [compid], [entrydirectly], [year], [slno], [narration], [taxtype], [taxper], [vouchertype], [vouchername], [refno], [isselected], [selid], [selvtype], [partamt]) OUTPUT INSERTED.TransID VALUES(" & ExEntryRefNumber & ", '" & Format(DateEdit7.DateTime, "MM/dd/yyyy") & "', 'Dr', @CustomerName, " & CDec(TextEdit12.Text) & ", '0', " & LedgerID & ", " & GeneralSetting.MyCompanyID & ", 'False', '" & CompSetModule.CurAcYear & "', '0', @Narration, '', '0', 'Service', 'Service', @BillNo, 'False', '0', '', '0');"
                RdReceipt = cm.ExecuteScalar
                cm.CommandText = "UPDATE ledgermastyear SET ismodified='True' WHERE ledgerid=" & LedgerID & " and compid=" & GeneralSetting.MyCompanyID & " and year='" & CompSetModule.CurAcYear & "'"
                cm.ExecuteNonQuery()
                cm.CommandText = "INSERT INTO [dbo].[transdata] ([entryrefno], [date], [DrCr], [ledgername], [debit], [credit], [ledgerid], [compid], [entrydirectly], [year], [slno], [narration], [taxtype], [taxper], [vouchertype], [vouchername], [refno], [isselected], [selid], [selvtype], [partamt]) VALUES(" & ExEntryRefNumber & ", '" & Format(DateEdit7.DateTime, "MM/dd/yyyy") & "', 'Cr', @ServiceLedger, '0', " & CDec(TextEdit12.Text) & ", " & ServiceLedgerID & ", " & GeneralSetting.MyCompanyID & ", 'False', '" & CompSetModule.CurAcYear & "', '1', @Narration, '', '0', 'Service', 'Service', @BillNo, 'False', '0', '', '0');"
                cm.ExecuteNonQuery()
                cm.CommandText = "UPDATE ledgermastyear SET ismodified='True' WHERE ledgerid=" & ServiceLedgerID & " and compid=" & GeneralSetting.MyCompanyID & " and year='" & CompSetModule.CurAcYear & "'"
                cm.ExecuteNonQuery()
                If CheckEdit1.Checked = True Then
                    ' The receipt lines reuse ExReceiptEntryRefNumber and mirror the new-delivery
                    ' receipt: customer credited, bank or cash debited, for the same amount.
                    cm.CommandText = "INSERT INTO [dbo].[transdata] ([entryrefno], [date], [DrCr], [ledgername], [debit], [credit], [ledgerid],  [compid], [entrydirectly], [year], [slno], [narration], [taxtype], [taxper], [VoucherType], [VoucherName], [refno], [isselected], [selid], [selvtype], [partamt]) OUTPUT INSERTED.TransID VALUES(" & ExReceiptEntryRefNumber & ", '" & Format(DateEdit7.DateTime, "MM/dd/yyyy") & "', 'Cr', @CustomerNameRaw, '0', " & CDec(TextEdit12.Text) & ", " & LedgerID & ", " & GeneralSetting.MyCompanyID & ", 'False', '" & CompSetModule.CurAcYear & "', '0', @Narration, '', '0', 'Receipt', 'Receipt', @BillNo, 'False', '0', '', '0');"
                    RdReceipt = cm.ExecuteScalar
                    cm.CommandText = "UPDATE ledgermastyear SET ismodified='True' WHERE ledgerid=" & LedgerID & " and compid=" & GeneralSetting.MyCompanyID & " and year='" & CompSetModule.CurAcYear & "'"
                    cm.ExecuteNonQuery()
                    cm.CommandText = "INSERT INTO [dbo].[transdata] ([entryrefno], [date], [DrCr], [ledgername], [debit], [credit], [ledgerid],  [compid], [entrydirectly], [year], [slno], [narration], [taxtype], [taxper], [vouchertype], [vouchername], [refno], [isselected], [selid], [selvtype], [partamt]) VALUES(" & ExReceiptEntryRefNumber & ", '" & Format(DateEdit7.DateTime, "MM/dd/yyyy") & "', 'Dr', @BankCashLedger, " & CDec(TextEdit12.Text) & ", '0', " & BankCashLedgerID & ", " & GeneralSetting.MyCompanyID & ", 'False', '" & CompSetModule.CurAcYear & "', '1', @Narration, '', '0', 'Receipt', 'Receipt', @BillNo, 'False', '0', '', '0');"
                    cm.ExecuteNonQuery()
                    cm.CommandText = "UPDATE ledgermastyear SET ismodified='True' WHERE ledgerid=" & BankCashLedgerID & " and compid=" & GeneralSetting.MyCompanyID & " and year='" & CompSetModule.CurAcYear & "'"
                    cm.ExecuteNonQuery()
                End If
            End If
            Call CurBalance.LastDate(Format(DateEdit1.DateTime, CompSetModule.CSDateFormat))
        End If
        ' The commit is reached only after every statement has succeeded; any failure before this
        ' point ends at label 10 and rolls back.
        Trans.Commit()
        MsgBox("Saved Successfully..!!")
        ' With Trans cleared, an error raised after the commit, such as one from the button click
        ' below, skips the rollback in the handler.
        Trans = Nothing
        cm = Nothing
        cn.Close()
        cn.Dispose()
        ' ToolStripButton1's click handler is run only after a successful commit and after the
        ' connection is closed.
        Me.ToolStripButton1.PerformClick()
        Exit Sub
10:
        ' Label 10 is also reached if cn.Open fails, when Trans is still Nothing; the checks make
        ' sure a rollback is attempted only on a transaction that exists.
        If Trans IsNot Nothing Then Trans.Rollback()
        If cn IsNot Nothing Then cn.Dispose()
        ' The error is shown as its number and description, and the transaction is not retried.
        MsgBox(Err.Number & " - " & Err.Description)
    End Sub
End Class
