' Saves the service call report that the CallReport form is editing, together with its ledger
' postings, inside one SQL Server transaction. A new report (ReportID = 0) is inserted, linked
' back to its call in callmain, and gets fresh sales and receipt entry numbers. An existing report
' has its earlier Service and Receipt postings deleted and rewritten under the entry numbers it
' already has. Every posted ledger gets its ledgermastyear row flagged ismodified for the current
' company and year. Any runtime error jumps to a handler that rolls the whole set back.
Imports DevExpress.XtraEditors
Imports easyaccount.CompSetModule
Imports easyaccount.DbTransModule
Imports System.Data.SqlClient
Imports System.Configuration
Partial Public Class CallReport
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click

        ' Any failure from here on jumps to errsave, including CDec on a non-numeric service
        ' charge, a failed Open or a failed statement, so nothing is committed unless every
        ' statement succeeds.
        On Error GoTo errsave

        Dim connetionString As String
        Dim connection As SqlConnection

        Dim command As SqlCommand

        ' The connection string is read from the appSettings key, not from the connectionStrings
        ' section.
        connetionString = ConfigurationManager.AppSettings("MyConnectionString")
        connection = New SqlConnection(connetionString)

        connection.Open()
        command = New SqlCommand
        command.Connection = connection

        Dim trans As SqlTransaction
        ' Every statement below runs on this one command and transaction, so the report row, the
        ' call link and the ledger rows are committed or rolled back together.
        trans = connection.BeginTransaction
        command.Transaction = trans

        Dim paymentnarration As String

        ' The same narration is written on every transdata row, both Service and Receipt, which
        ' ties them to the bill number typed in TextEdit6.
        paymentnarration = "As Per Service Bill No :" & Trim(TextEdit6.Text)

        Dim EntryRefNumber As Integer = 0
        Dim ReceiptEntryRefNumber As Integer = 0

        ' Fresh entry numbers are fetched only for a new report; an edit reuses ExEntryRefNumber
        ' and ExReceiptEntryRefNumber so rewritten postings keep their voucher numbers.
        If ReportID = 0 Then
            EntryRefNumber = LoadSalesNo()
            ReceiptEntryRefNumber = LoadReceiptNo()
        End If
        Dim ReportSID As Integer
        Dim transid As Integer
        Dim transid1 As Integer

        ' Parameters are added once and shared by every CommandText assigned later on this
        ' command; each statement uses only the names it mentions. A Nothing year is sent as an
        ' empty string.
        command.Parameters.AddWithValue("@year", If(CurAcYear, ""))
        command.Parameters.AddWithValue("@narration", paymentnarration)
        command.Parameters.AddWithValue("@billno", Trim(TextEdit6.Text))
        command.Parameters.AddWithValue("@custledger", Trim(TextEdit2.Text))
        ' The untrimmed customer name is kept separately; only the Receipt credit row uses it,
        ' while the Service debit row uses the trimmed one.
        command.Parameters.AddWithValue("@custledgerraw", TextEdit2.Text)
        command.Parameters.AddWithValue("@serviceledger", ComboBoxEdit5.Text)
        command.Parameters.AddWithValue("@bankcashledger", ComboBoxEdit7.Text)
        command.Parameters.AddWithValue("@paymentby", ComboBoxEdit6.Text)

        ' The four report-text parameters are added inside each branch, untrimmed for a new report
        ' and trimmed for an edit.
        If ReportID = 0 Then
            command.Parameters.AddWithValue("@powersource", ComboBoxEdit2.Text)
            command.Parameters.AddWithValue("@earthstatus", ComboBoxEdit3.Text)
            command.Parameters.AddWithValue("@reportdetail", MemoEdit2.Text)
            command.Parameters.AddWithValue("@callstatus", ComboBoxEdit4.Text)

            ' Dates and numbers are concatenated into the SQL text, with dates formatted as
            ' month/day/year strings; a Boolean concatenated to a string becomes 'True' or
            ' 'False', so isreceipt stores the checkbox state as that text.
            command.CommandText = ("INSERT INTO [dbo].[callreport] ([attendeddate], [fromtime], [totime], [powersource], [earthstatus], [phase], [reportdetail], [callstatus], [customerreport], [servicecharge], [ispaid], [receiptid], [transrefno], [ledgerid], [compid], [year], [callid], [serviceledger], [serviceledgerid], [bankcashledger], [bankcashledgerid], [billno], [receipttransrefno], [paymentby], [chqdddate], [isreceipt])OUTPUT Inserted.ReportID VALUES ('" _
                    & Format(DateEdit2.DateTime, "MM/dd/yyyy hh:mm:ss tt") & "', '" _
                     & Format(DateEdit3.DateTime, "MM/dd/yyyy hh:mm:ss tt") & "', '" _
                     & Format(DateEdit4.DateTime, "MM/dd/yyyy hh:mm:ss tt") _
                     & "', @powersource, @earthstatus, " _
                     & RadioGroup2.SelectedIndex & ", " _
                     & "@reportdetail, " _
                     & "@callstatus, " & RadioGroup1.SelectedIndex _
                     & ", " & CDec(TextEdit3.Text) & ", 'True', '0', " _
                     & EntryRefNumber & ", " & CustLedgerID & ", " _
                     & GeneralSetting.MyCompanyID & ", @year, " & CallID & ", @serviceledger, " & ServiceLedgerID & ", @bankcashledger, " & BankCashLedgerID & ", @billno, " & ReceiptEntryRefNumber & ", @paymentby, '" & Format(DateEdit7.DateTime, "MM/dd/yyyy") & "', '" & CheckEdit1.Checked & "');")
            ' OUTPUT Inserted.ReportID makes the INSERT return the new key as a single value,
            ' which ExecuteScalar reads.
            ReportSID = command.ExecuteScalar
            ' Links the call to its new report; the edit branch depends on this link through
            ' CallID and ReportID in its WHERE clause.
            command.CommandText = ("UPDATE callmain SET reportid=" & ReportSID & " WHERE callid=" & CallID)
            command.ExecuteNonQuery()
            transid = 0
            ' A zero service charge writes the report without any ledger rows. For a charge of
            ' 1500, the customer is debited 1500 and the service ledger credited 1500 under
            ' EntryRefNumber.
            If CDec(TextEdit3.Text) > 0 Then
                ' slno 0 and 1 order the two legs of the same Service voucher; both carry @billno
                ' as refno, which the edit branch later matches to find and delete them.
                command.CommandText = ("INSERT INTO [dbo].[transdata] ([entryrefno], [date], [DrCr], [ledgername], [debit], [credit], [ledgerid],  [compid], [entrydirectly], [year], [slno], [narration], [taxtype], [taxper], [vouchertype], [vouchername], [refno], [isselected], [selid], [selvtype], [partamt]) OUTPUT INSERTED.TransID VALUES(" _
                & EntryRefNumber & ", '" & Format(DateEdit2.DateTime, "MM/dd/yyyy") & "', 'Dr', @custledger, " & CDec(TextEdit3.Text) & ", '0', " & CustLedgerID & ", " _
                & GeneralSetting.MyCompanyID & ", 'False', @year, '0', @narration, '', '0', 'Service', 'Service', @billno, 'False', '0', '', '0');")
                transid = command.ExecuteScalar()

                ' Each posting is followed by flagging that ledger's ledgermastyear row as
                ' modified for this company and year.
                command.CommandText = ("UPDATE ledgermastyear SET " _
                    & "ismodified='True' WHERE ledgerid=" & CustLedgerID & " and compid=" _
                    & GeneralSetting.MyCompanyID & " and year=@year")
                command.ExecuteNonQuery()

                ' Credit leg matching the debit above, so the voucher balances at the service
                ' charge amount.
                command.CommandText = ("INSERT INTO [dbo].[transdata] ([entryrefno], [date], [DrCr], [ledgername], [debit], [credit], [ledgerid], [compid], [entrydirectly], [year], [slno], [narration], [taxtype], [taxper], [vouchertype], [vouchername], [refno], [isselected], [selid], [selvtype], [partamt]) VALUES(" _
                                    & EntryRefNumber & ", '" & Format(DateEdit2.DateTime, "MM/dd/yyyy") & "', 'Cr', @serviceledger, '0', " & CDec(TextEdit3.Text) & ", " & ServiceLedgerID & ", " _
                                    & GeneralSetting.MyCompanyID & ", 'False', @year, '1', @narration, '', '0', 'Service', 'Service', @billno, 'False', '0', '', '0');")
                command.ExecuteNonQuery()

                command.CommandText = ("UPDATE ledgermastyear SET " _
                     & "ismodified='True' WHERE ledgerid=" & ServiceLedgerID & " and compid=" _
                     & GeneralSetting.MyCompanyID & " and year=@year")
                command.ExecuteNonQuery()

                ' When the receipt box is ticked, a second voucher dated DateEdit7 records
                ' payment. For the 1500 example, the customer is credited 1500 and the bank or
                ' cash ledger debited 1500, leaving the customer's net movement at zero.
                If CheckEdit1.Checked Then
                    ' Uses ReceiptEntryRefNumber, not EntryRefNumber, so the receipt is its own
                    ' voucher, separate from the Service entry.
                    command.CommandText = ("INSERT INTO [dbo].[transdata] ([entryrefno], [date], [DrCr], [ledgername], [debit], [credit], [ledgerid],  [compid], [entrydirectly], [year], [slno], [narration], [taxtype], [taxper], [VoucherType], [VoucherName], [refno], [isselected], [selid], [selvtype], [partamt]) OUTPUT INSERTED.TransID VALUES(" _
                    & ReceiptEntryRefNumber & ", '" & Format(DateEdit7.DateTime, "MM/dd/yyyy") & "', 'Cr', @custledgerraw, '0', " & CDec(TextEdit3.Text) & ", " & CustLedgerID & ", " _
                    & GeneralSetting.MyCompanyID & ", 'False', @year, '0', @narration, '', '0', 'Receipt', 'Receipt', @billno, 'False', '0', '', '0');")
                    transid = command.ExecuteScalar()

                    command.CommandText = ("UPDATE ledgermastyear SET " _
                        & "ismodified='True' WHERE ledgerid=" & CustLedgerID & " and compid=" _
                        & GeneralSetting.MyCompanyID & " and year=@year")
                    command.ExecuteNonQuery()

                    ' Debit leg of the receipt, posted to the selected bank or cash ledger.
                    command.CommandText = ("INSERT INTO [dbo].[transdata] ([entryrefno], [date], [DrCr], [ledgername], [debit], [credit], [ledgerid],  [compid], [entrydirectly], [year], [slno], [narration], [taxtype], [taxper], [vouchertype], [vouchername], [refno], [isselected], [selid], [selvtype], [partamt]) VALUES(" _
                                        & ReceiptEntryRefNumber & ", '" & Format(DateEdit7.DateTime, "MM/dd/yyyy") & "', 'Dr', @bankcashledger, " & CDec(TextEdit3.Text) & ", '0', " & BankCashLedgerID & ", " _
                                        & GeneralSetting.MyCompanyID & ", 'False', @year, '1', @narration, '', '0', 'Receipt', 'Receipt', @billno, 'False', '0', '', '0');")
                    command.ExecuteNonQuery()

                    command.CommandText = ("UPDATE ledgermastyear SET " _
                         & "ismodified='True' WHERE ledgerid=" & BankCashLedgerID & " and compid=" _
                         & GeneralSetting.MyCompanyID & " and year=@year")
                    command.ExecuteNonQuery()
                End If
            End If
        Else
            ' Existing postings are found by the report's earlier reference number; a Nothing
            ' value is sent as an empty string.
            command.Parameters.AddWithValue("@refno", If(ExRefNo, ""))
            command.Parameters.AddWithValue("@powersource", Trim(ComboBoxEdit2.Text))
            command.Parameters.AddWithValue("@earthstatus", Trim(ComboBoxEdit3.Text))
            command.Parameters.AddWithValue("@reportdetail", Trim(MemoEdit2.Text))
            command.Parameters.AddWithValue("@callstatus", Trim(ComboBoxEdit4.Text))

            ' Ledgers must be flagged before the DELETE below, because this UPDATE finds them by
            ' joining to the transdata rows that are about to be removed.
            command.CommandText = ("Update LedgerMastYear SET IsModified = 'True' FROM LedgerMastYear INNER JOIN TransData ON LedgerMastYear.LedgerID = TransData.LedgerID WHERE (TransData.RefNo = @refno" _
            & ") and transdata.ledgerid=ledgermastyear.ledgerid and (TransData.VoucherType = 'Service') and (TransData.VoucherName = 'Service') AND (TransData.EntryRefno = " & ExEntryRefNumber & ") AND (TransData.EntryDirectly = 'False') and TransData.CompID =" & GeneralSetting.MyCompanyID & " AND (TransData.Year = @year)")
            command.ExecuteNonQuery()

            ' Removes only the automatically generated Service rows of this entry, company and
            ' year; rows whose entrydirectly is not 'False' are left alone.
            command.CommandText = ("DELETE from transdata WHERE refno=@refno and entrydirectly='False' and entryrefno=" _
            & ExEntryRefNumber & " and vouchername='Service' and vouchertype='Service' and compid=" _
            & GeneralSetting.MyCompanyID & " and year=@year")
            command.ExecuteNonQuery()

            ' Same flag-then-delete order for the earlier Receipt voucher, matched by
            ' ExReceiptEntryRefNumber.
            command.CommandText = ("Update LedgerMastYear SET IsModified = 'True' FROM LedgerMastYear INNER JOIN TransData ON LedgerMastYear.LedgerID = TransData.LedgerID WHERE (TransData.RefNo = @refno" _
            & ") and transdata.ledgerid=ledgermastyear.ledgerid and (TransData.VoucherType = 'Receipt') and (TransData.VoucherName = 'Receipt') AND (TransData.EntryRefno = " & ExReceiptEntryRefNumber & ") AND (TransData.EntryDirectly = 'False') and TransData.CompID =" & GeneralSetting.MyCompanyID & " AND (TransData.Year = @year)")
            command.ExecuteNonQuery()

            command.CommandText = ("DELETE from transdata WHERE refno=@refno and entrydirectly='False' and entryrefno=" _
            & ExReceiptEntryRefNumber & " and vouchername='Receipt' and vouchertype='Receipt' and compid=" _
            & GeneralSetting.MyCompanyID & " and year=@year")
            command.ExecuteNonQuery()


            ' Overwrites the report fields for this call and report; attendeddate is written here
            ' with the date only, whereas the insert stores it with a time.
            command.CommandText = ("UPDATE callreport SET isreceipt='" & CheckEdit1.Checked & "', paymentby=@paymentby, chqdddate='" & Format(DateEdit7.DateTime, "MM/dd/yyyy") & "', attendeddate='" _
           & Format(DateEdit2.DateTime, "MM/dd/yyyy") & "', fromtime='" _
             & Format(DateEdit3.DateTime, "MM/dd/yyyy hh:mm:ss tt") _
             & "', totime='" & Format(DateEdit4.DateTime, "MM/dd/yyyy hh:mm:ss tt") _
             & "', powersource=@powersource, earthstatus=@earthstatus" _
             & ", phase=" & RadioGroup2.SelectedIndex & ", reportdetail=@reportdetail" _
         & ", callstatus=@callstatus" _
         & ", customerreport=" & RadioGroup1.SelectedIndex _
         & ", servicecharge=" & CDec(TextEdit3.Text) & ", serviceledger=@serviceledger, serviceledgerid=" & ServiceLedgerID & ", bankcashledger=@bankcashledger, bankcashledgerid=" & BankCashLedgerID & ", billno=@billno WHERE callid=" & CallID & " and reportid=" & ReportID & "")
            command.ExecuteNonQuery()

            transid1 = 0
            ' Postings are rebuilt from the current form values, so lowering the charge to zero
            ' leaves the report with no Service or Receipt rows after the deletes above.
            If CDec(TextEdit3.Text) > 0 Then
                ' Same Dr customer and Cr service pair as for a new report, but under the existing
                ' entry number.
                command.CommandText = ("INSERT INTO [dbo].[transdata] ([entryrefno], [date], [DrCr], [ledgername], [debit], [credit], [ledgerid],  [compid], [entrydirectly], [year], [slno], [narration], [taxtype], [taxper], [vouchertype], [vouchername], [refno], [isselected], [selid], [selvtype], [partamt]) OUTPUT INSERTED.TransID VALUES(" _
                & ExEntryRefNumber & ", '" & Format(DateEdit2.DateTime, "MM/dd/yyyy") & "', 'Dr', @custledger, " & CDec(TextEdit3.Text) & ", '0', " & CustLedgerID & ", " _
                & GeneralSetting.MyCompanyID & ", 'False', @year, '0', @narration, '', '0', 'Service', 'Service', @billno, 'False', '0', '', '0');")
                transid1 = command.ExecuteScalar()

                command.CommandText = ("UPDATE ledgermastyear SET " _
                    & "ismodified='True' WHERE ledgerid=" & CustLedgerID & " and compid=" _
                    & GeneralSetting.MyCompanyID & " and year=@year")
                command.ExecuteNonQuery()

                command.CommandText = ("INSERT INTO [dbo].[transdata] ([entryrefno], [date], [DrCr], [ledgername], [debit], [credit], [ledgerid], [compid], [entrydirectly], [year], [slno], [narration], [taxtype], [taxper], [vouchertype], [vouchername], [refno], [isselected], [selid], [selvtype], [partamt]) VALUES(" _
                                    & ExEntryRefNumber & ", '" & Format(DateEdit2.DateTime, "MM/dd/yyyy") & "', 'Cr', @serviceledger, '0', " & CDec(TextEdit3.Text) & ", " & ServiceLedgerID & ", " _
                                    & GeneralSetting.MyCompanyID & ", 'False', @year, '1', @narration, '', '0', 'Service', 'Service', @billno, 'False', '0', '', '0');")
                command.ExecuteNonQuery()

                command.CommandText = ("UPDATE ledgermastyear SET " _
                     & "ismodified='True' WHERE ledgerid=" & ServiceLedgerID & " and compid=" _
                     & GeneralSetting.MyCompanyID & " and year=@year")
                command.ExecuteNonQuery()

                ' A receipt is recreated only if the box is still ticked; unticking it on edit
                ' drops the receipt that was deleted above.
                If CheckEdit1.Checked Then
                    command.CommandText = ("INSERT INTO [dbo].[transdata] ([entryrefno], [date], [DrCr], [ledgername], [debit], [credit], [ledgerid],  [compid], [entrydirectly], [year], [slno], [narration], [taxtype], [taxper], [VoucherType], [VoucherName], [refno], [isselected], [selid], [selvtype], [partamt]) OUTPUT INSERTED.TransID VALUES(" _
                    & ExReceiptEntryRefNumber & ", '" & Format(DateEdit7.DateTime, "MM/dd/yyyy") & "', 'Cr', @custledgerraw, '0', " & CDec(TextEdit3.Text) & ", " & CustLedgerID & ", " _
                    & GeneralSetting.MyCompanyID & ", 'False', @year, '0', @narration, '', '0', 'Receipt', 'Receipt', @billno, 'False', '0', '', '0');")
                    transid1 = command.ExecuteScalar()

                    command.CommandText = ("UPDATE ledgermastyear SET " _
                        & "ismodified='True' WHERE ledgerid=" & CustLedgerID & " and compid=" _
                        & GeneralSetting.MyCompanyID & " and year=@year")
                    command.ExecuteNonQuery()

                    command.CommandText = ("INSERT INTO [dbo].[transdata] ([entryrefno], [date], [DrCr], [ledgername], [debit], [credit], [ledgerid],  [compid], [entrydirectly], [year], [slno], [narration], [taxtype], [taxper], [vouchertype], [vouchername], [refno], [isselected], [selid], [selvtype], [partamt]) VALUES(" _
                                        & ExReceiptEntryRefNumber & ", '" & Format(DateEdit7.DateTime, "MM/dd/yyyy") & "', 'Dr', @bankcashledger, " & CDec(TextEdit3.Text) & ", '0', " & BankCashLedgerID & ", " _
                                        & GeneralSetting.MyCompanyID & ", 'False', @year, '1', @narration, '', '0', 'Receipt', 'Receipt', @billno, 'False', '0', '', '0');")
                    command.ExecuteNonQuery()

                    command.CommandText = ("UPDATE ledgermastyear SET " _
                         & "ismodified='True' WHERE ledgerid=" & BankCashLedgerID & " and compid=" _
                         & GeneralSetting.MyCompanyID & " and year=@year")
                    command.ExecuteNonQuery()
                End If
            End If
        End If
        ' Commit happens only after every statement in the chosen branch has run without error.
        trans.Commit()
        MsgBox("CALL REPORT SAVED SUCCESSFULLY..!!", MsgBoxStyle.OkOnly, "SAVED..!!")
        trans = Nothing
        command = Nothing
        ' The connection is closed and disposed only on the success path; the error path disposes
        ' it in errsave.
        connection.Close()
        connection.Dispose()
        ' Fires ToolStripButton1's click handler after a successful save.
        ToolStripButton1.PerformClick()
        Exit Sub

errsave:
        ' trans is still Nothing if the failure came before BeginTransaction, so the rollback is
        ' skipped and only the connection is disposed.
        If trans IsNot Nothing Then trans.Rollback()
        If connection IsNot Nothing Then connection.Dispose()
        ' The error number and description from the Err object are shown, and the handler ends
        ' without committing.
        MsgBox(Err.Number & " - " & Err.Description)


    End Sub
End Class
