' Saves a customer receipt in one SQL Server transaction: it posts the ledger entries, stores the
' receipt header and allocates the received money to the customer's open items. A new receipt
' inserts everything. An existing receipt first undoes its old postings and allocations, then
' posts them again from the form. All rows carry the current company and accounting year from
' shared module values, and a row-level error anywhere rolls back the whole save.
Imports System.Data.SqlClient
Imports System.Configuration
Imports easyaccount.GeneralSetting
Imports easyaccount.LedgerModule
Imports System.Drawing.Printing
Imports System.Windows.Forms.PrintDialog
Imports System.Windows.Forms.PageSetupDialog
Imports easyaccount.CompSetModule

Partial Public Class CustReceipt
    Inherits DevExpress.XtraEditors.XtraForm


    Private Sub SimpleButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton3.Click
        ' Every runtime error from here on, including failed conversions such as CDec on
        ' non-numeric text, jumps to Err1, which rolls back whatever the transaction has written
        ' so far.
        On Error GoTo Err1


        If IsCashLedgerFound() = False Then
            MsgBox("Cash/Bank Ledger Not Found..! Please Create NEW CASH/BANK LEDGER in Accounts>Ledger Master..!!", MsgBoxStyle.Critical, "NOT ABLE TO SAVE..!!")
            Exit Sub
        End If

        Dim Result As MsgBoxResult
        ' This is captured before ReceiptID is overwritten by the header insert. Err1 needs it to
        ' know whether a failed save started as a new receipt.
        Dim IsNewReceipt As Boolean = (ReceiptID = 0)
        ' The number is fetched on both paths but is only used as the entryrefno of a new
        ' receipt's postings. The edit path reuses TransRefNumber, so an edited receipt keeps its
        ' original voucher number.
        Dim ReceiptRefNo As Integer = LoadReceiptNo()
        Dim Narration As String = TextEdit8.Text
        Dim cnstring As String = ConfigurationManager.AppSettings("MyConnectionString")
        Dim cn As New SqlConnection(cnstring)
        Dim cmd As SqlCommand
        cn.Open()
        cmd = New SqlCommand()
        cmd.Connection = cn
        ' Every command below runs on this one connection and transaction. A rollback at any point
        ' therefore leaves the ledger, bill and receipt tables exactly as they were.
        Dim Tr As SqlTransaction = cn.BeginTransaction()
        cmd.Transaction = Tr

        ' Each parameter is added once and reused by many statements. The empty placeholders
        ' further down are overwritten through .Value for each grid row, not added again.
        cmd.Parameters.AddWithValue("@ledgername", TextEdit2.Text)
        cmd.Parameters.AddWithValue("@narration", Narration)
        cmd.Parameters.AddWithValue("@narrationtrim", Trim(TextEdit8.Text))
        cmd.Parameters.AddWithValue("@bankcashledgername", ComboBoxEdit8.Text)
        cmd.Parameters.AddWithValue("@customername", Trim(TextEdit2.Text))
        cmd.Parameters.AddWithValue("@street", Trim(TextEdit3.Text))
        cmd.Parameters.AddWithValue("@area", Trim(TextEdit4.Text))
        cmd.Parameters.AddWithValue("@place", Trim(TextEdit5.Text))
        cmd.Parameters.AddWithValue("@pincode", Trim(TextEdit6.Text))
        cmd.Parameters.AddWithValue("@chqddno", TextEdit1.Text)
        cmd.Parameters.AddWithValue("@chqddnotrim", Trim(TextEdit1.Text))
        cmd.Parameters.AddWithValue("@paytype", ComboBoxEdit2.Text)
        cmd.Parameters.AddWithValue("@partybank", Trim(ComboBoxEdit5.Text))
        cmd.Parameters.AddWithValue("@details", "")

        ' A receipt number is only issued for a new receipt. It must be set before @receiptrefno
        ' is read on the next statement, otherwise an empty number would be stored.
        If ReceiptID = 0 Then
            Label1.Text = NextReceiptNo()
        End If

        cmd.Parameters.AddWithValue("@receiptrefno", Label1.Text)
        cmd.Parameters.AddWithValue("@detailledgerid", "")
        cmd.Parameters.AddWithValue("@salesbillrefno", "")
        cmd.Parameters.AddWithValue("@salesbillrefnotext", "")
        cmd.Parameters.AddWithValue("@salesbillid", "")
        cmd.Parameters.AddWithValue("@ispaymentrecd", "")
        cmd.Parameters.AddWithValue("@accountyear", "")
        cmd.Parameters.AddWithValue("@vtype", "")

        If ReceiptID = 0 Then
            ' When the right is missing, the open transaction is rolled back and the connection
            ' closed before leaving. Nothing has been written at that point.
            If HaveRight(Me.Name, "RSave") = False Then
                MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
                Tr.Rollback()
                cn.Close()
                Exit Sub
            End If

            Dim butransrefno As Integer
            butransrefno = 0
            ' Credits the customer ledger with the full amount from TextEdit7 as slno 0. The
            ' returned TransID is kept so the receipt header can point at this posting.
            cmd.CommandText = "INSERT INTO [dbo].[transdata] ([entryrefno], [date], [DrCr], [ledgername], [debit], [credit], [ledgerid],  [compid], [entrydirectly], [year], [slno], [narration], [taxtype], [taxper], [VoucherType], [VoucherName], [refno], [isselected], [selid], [selvtype], [partamt]) OUTPUT INSERTED.TransID VALUES(" & ReceiptRefNo & ", '" & Format(DateEdit2.DateTime, "MM/dd/yyyy") & "', 'Cr', @ledgername, '0', " & CDec(TextEdit7.Text) & ", " & LedgerID & ", " & MyCompanyID & ", 'False', '" & CurAcYear & "', '0', @narration, '', '0', 'Receipt', 'Receipt', @receiptrefno, 'False', '0', '', '0');"
            butransrefno = cmd.ExecuteScalar
            ' Each posting marks its ledger's yearly row as modified, both here and for the
            ' bank/cash and detail ledgers below.
            cmd.CommandText = "UPDATE ledgermastyear SET ismodified='True' WHERE ledgerid=" & LedgerID & " and compid=" & MyCompanyID & " and year='" & CurAcYear & "'"
            cmd.ExecuteNonQuery()
            ' When CheckEdit2 is checked (a held cheque), no bank/cash debit is posted. The flag
            ' is still stored in custreceipt.holdchq as the text True or False.
            If CheckEdit2.Checked = False Then
                cmd.CommandText = "INSERT INTO [dbo].[transdata] ([entryrefno], [date], [DrCr], [ledgername], [debit], [credit], [ledgerid],  [compid], [entrydirectly], [year], [slno], [narration], [taxtype], [taxper], [vouchertype], [vouchername], [refno], [isselected], [selid], [selvtype], [partamt]) VALUES(" & ReceiptRefNo & ", '" & Format(DateEdit2.DateTime, "MM/dd/yyyy") & "', 'Dr', @bankcashledgername, " & CDec(Label4.Text) & ", '0', " & BankCashLedgerID & ", " & MyCompanyID & ", 'False', '" & CurAcYear & "', '1', @narration, '', '0', 'Receipt', 'Receipt', @receiptrefno, 'False', '0', '', '0');"
                cmd.ExecuteNonQuery()
                cmd.CommandText = "UPDATE ledgermastyear SET ismodified='True' WHERE ledgerid=" & BankCashLedgerID & " and compid=" & MyCompanyID & " and year='" & CurAcYear & "'"
                cmd.ExecuteNonQuery()
            End If

            ' The header takes its date from DateEdit1, while the postings and chqdddate use
            ' DateEdit2. It stores both amounts, links to the customer Cr posting through transid
            ' and links to the voucher through entryrefno.
            cmd.CommandText = "INSERT INTO [dbo].[custreceipt] ([receiptrefno], [customername], [street], [area], [place], [pincode], [customerid], [custledgerid], [date], [bankcashledgername], [bankcashledgerid], [chqddno], [chqdddate], [amount], [receiptamt], [paytype],  [compid], [year], [transid], [entryrefno], [narration], [partybank], [holdchq]) OUTPUT INSERTED.ReceiptID VALUES(@receiptrefno, @customername, @street, @area, @place, @pincode, " & CustomerID & ", " & LedgerID & ", '" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "', @bankcashledgername, " & BankCashLedgerID & ", @chqddno, '" & Format(DateEdit2.DateTime, "MM/dd/yyyy") & "', " & CDec(TextEdit7.Text) & ", " & CDec(Label4.Text) & ", @paytype, " & MyCompanyID & ", '" & CurAcYear & "', " & butransrefno & ", " & ReceiptRefNo & ", @narrationtrim, @partybank, '" & CheckEdit2.Checked & "');"
            ' ReceiptID is set here, inside the still-open transaction. The allocation rows below
            ' use it, and Err1 resets it to 0 if the save later fails.
            ReceiptID = cmd.ExecuteScalar
            Dim TransRefNo As Integer
            Dim RwIndex As Integer

            If DataGridView2.RowCount > 0 Then
                For RwIndex = 0 To DataGridView2.RowCount - 1
                    With DataGridView2
                        cmd.Parameters("@details").Value = Convert.ToString(.Item("detailscol", RwIndex).Value)
                        cmd.Parameters("@detailledgerid").Value = .Item("ledgeridcol1", RwIndex).Value
                        ' Each detail row becomes a debit to its own ledger. slno is RwIndex + 2
                        ' so it follows the customer row (0) and bank/cash row (1), so grid row 0
                        ' gets slno 2.
                        cmd.CommandText = "INSERT INTO [dbo].[transdata] ([entryrefno], [date], [DrCr], [ledgername], [debit], [credit], [ledgerid], [compid], [entrydirectly], [year], [slno], [narration], [taxtype], [taxper], [vouchertype], [vouchername], [refno], [isselected], [selid], [selvtype], [partamt]) OUTPUT INSERTED.TransID VALUES(" & ReceiptRefNo & ", '" & Format(DateEdit2.DateTime, "MM/dd/yyyy") & "', 'Dr', @details, " & CDec(.Item("amountcol1", RwIndex).Value) & ", '0', @detailledgerid, " & MyCompanyID & ", 'False', '" & CurAcYear & "', " & RwIndex + 2 & ", @narration, '', '0', 'Receipt', 'Receipt', @receiptrefno, 'False', '0', '', '0');"
                        TransRefNo = cmd.ExecuteScalar
                        cmd.CommandText = "UPDATE ledgermastyear SET ismodified='True' WHERE ledgerid=@detailledgerid and compid=" & MyCompanyID & " and year='" & CurAcYear & "'"
                        cmd.ExecuteNonQuery()
                    End With
                Next
            End If

            If DataGridView1.RowCount > 0 Then
                For RwIndex = 0 To DataGridView1.RowCount - 1
                    ' Only rows with a positive amount received now are applied. Zero rows get no
                    ' bill update and no custreceiptsub line.
                    If CDec(DataGridView1("curamountcol", RwIndex).Value) > 0 Then
                        cmd.Parameters("@salesbillrefno").Value = DataGridView1("salesbillrefnocol", RwIndex).Value
                        cmd.Parameters("@salesbillid").Value = DataGridView1("salesbillidcol", RwIndex).Value
                        cmd.Parameters("@ispaymentrecd").Value = Convert.ToString(DataGridView1("ispaymentrecdcol", RwIndex).Value)
                        cmd.Parameters("@accountyear").Value = Convert.ToString(DataGridView1("accountyearcol", RwIndex).Value)
                        If CStr(DataGridView1("vtypecol", RwIndex).Value) = "Opening" Then
                            ' The new part amount is the grid's existing part amount plus this
                            ' receipt's amount, so 300 + 200 gives 500. An opening balance row is
                            ' matched by the customer ledger and current year only.
                            cmd.CommandText = "UPDATE ledgermastyear SET partamt=" & CDec(DataGridView1("partamtcol", RwIndex).Value) + CDec(DataGridView1("curamountcol", RwIndex).Value) & ", receiptid=" & ReceiptID & ", ispaymentrecd=@ispaymentrecd, receiptrefno=@receiptrefno WHERE ledgerid=" & LedgerID & " and compid=" & MyCompanyID & " and year='" & CurAcYear & "'"
                            cmd.ExecuteNonQuery()
                        ElseIf CStr(DataGridView1("vtypecol", RwIndex).Value) = "Sales" Then
                            ' The bill's own accounting year from the grid is used here instead of
                            ' CurAcYear, so bills from other years can be settled by this receipt.
                            cmd.CommandText = "UPDATE salesbillmain SET partamt=" & CDec(DataGridView1("partamtcol", RwIndex).Value) + CDec(DataGridView1("curamountcol", RwIndex).Value) & ", receiptid=" & ReceiptID & ", ispaymentrecd=@ispaymentrecd, receiptrefno=@receiptrefno, receiptrefdate='" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "' WHERE isotherbill='False' and salesbillrefno=@salesbillrefno and salesbillid=@salesbillid and compid=" & MyCompanyID & " and year=@accountyear"
                            cmd.ExecuteNonQuery()
                        ElseIf CStr(DataGridView1("vtypecol", RwIndex).Value) = "Rental" Then
                            cmd.CommandText = "UPDATE rentalmain SET partamt=" & CDec(DataGridView1("partamtcol", RwIndex).Value) + CDec(DataGridView1("curamountcol", RwIndex).Value) & ", receiptid=" & ReceiptID & ", ispaymentrecd=@ispaymentrecd, receiptrefno=@receiptrefno, receiptrefdate='" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "' WHERE rentalbillrefno=@salesbillrefno and rentalbillid=@salesbillid and compid=" & MyCompanyID & " and year=@accountyear"
                            cmd.ExecuteNonQuery()
                        ElseIf CStr(DataGridView1("vtypecol", RwIndex).Value) = "Service" Then
                            cmd.CommandText = "UPDATE sercontractmain SET partamt=" & CDec(DataGridView1("partamtcol", RwIndex).Value) + CDec(DataGridView1("curamountcol", RwIndex).Value) & ", receiptid=" & ReceiptID & ", ispaymentrecd=@ispaymentrecd, receiptrefno=@receiptrefno, receiptrefdate='" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "' WHERE servicebillrefno=@salesbillrefno and servicebillid=@salesbillid and compid=" & MyCompanyID & " and year=@accountyear"
                            cmd.ExecuteNonQuery()
                        ElseIf CStr(DataGridView1("vtypecol", RwIndex).Value) = "Accounts" Then
                            ' For account entries, salesbillidcol holds the TransData TransID. The
                            ' isselected='False' condition leaves an entry already claimed by
                            ' another receipt untouched, and @ispaymentrecd becomes its isselected
                            ' value.
                            cmd.CommandText = "UPDATE transdata SET partamt=" & CDec(DataGridView1("partamtcol", RwIndex).Value) + CDec(DataGridView1("curamountcol", RwIndex).Value) & ", isselected=@ispaymentrecd, SelID=" & ReceiptID & ", selvtype='Receipt' WHERE transid=" & CInt(DataGridView1("salesbillidcol", RwIndex).Value) & " and drcr='Dr' and entrydirectly='True' and isselected='False' and ledgerid=" & LedgerID & " and compid=" & MyCompanyID
                            cmd.ExecuteNonQuery()
                        End If
                        cmd.Parameters("@salesbillrefnotext").Value = CStr(DataGridView1("salesbillrefnocol", RwIndex).Value)
                        cmd.Parameters("@vtype").Value = CStr(DataGridView1("vtypecol", RwIndex).Value)
                        ' One custreceiptsub line records the amount applied to each item. The
                        ' edit path reads these lines back to reverse the allocations.
                        cmd.CommandText = "INSERT INTO [dbo].[custreceiptsub] ([receiptid], [receiptrefno], [salesbillid], [compid], [recdamt], [salesbillrefno], [vtype])VALUES (" & ReceiptID & ", @receiptrefno, " & CInt(DataGridView1("salesbillidcol", RwIndex).Value) & ", " & MyCompanyID & ", " & CDec(DataGridView1("curamountcol", RwIndex).Value) & ", @salesbillrefnotext, @vtype);"
                        cmd.ExecuteNonQuery()
                    End If
                Next
            End If

            ' CSLastDate only ever moves forward, to the latest receipt date saved. Both sides are
            ' normalised through CSDateFormat before comparing.
            If CSLastDate < CDate(Format(DateEdit1.DateTime, CSDateFormat)) Then
                CSLastDate = CDate(Format(DateEdit1.DateTime, CSDateFormat))
            End If
        Else
            ' Editing needs the separate RModify right. The same rollback-and-close exit is used
            ' when it is missing.
            If HaveRight(Me.Name, "RModify") = False Then
                MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
                Tr.Rollback()
                cn.Close()
                Exit Sub
            End If

            ' The receipt number and ReceiptID stay as they are. entryrefno is set to
            ' TransRefNumber, which the reposting below also uses.
            cmd.CommandText = "UPDATE custreceipt SET holdchq='" & CheckEdit2.Checked & "', partybank=@partybank, narration=@narrationtrim, date='" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "', bankcashledgername=@bankcashledgername, bankcashledgerid=" & BankCashLedgerID & ", chqddno=@chqddnotrim, chqdddate='" & Format(DateEdit2.DateTime, "MM/dd/yyyy") & "', amount=" & CDec(TextEdit7.Text) & ", receiptamt=" & CDec(Label4.Text) & ", paytype=@paytype, entryrefno=" & TransRefNumber & " WHERE receiptid=" & ReceiptID & " and receiptrefno=@receiptrefno and compid=" & MyCompanyID & " and year='" & CurAcYear & "'"
            cmd.ExecuteNonQuery()

            ' Reverses an opening-balance allocation by subtracting the amount this receipt
            ' recorded in custreceiptsub. It must run before those lines are deleted further down.
            cmd.CommandText = "Update LedgerMastYear SET IsPaymentRecd = 'False', PartAmt = LedgerMastYear.PartAmt - CustReceiptSub.RecdAmt FROM LedgerMastYear CROSS JOIN CustReceiptSub WHERE (LedgerMastYear.CompID = " & MyCompanyID & " ) AND (LedgerMastYear.LedgerID =" & LedgerID & ") AND (LedgerMastYear.Year ='" & CurAcYear & "') AND (CustReceiptSub.SalesBillID = 0) AND (custreceiptsub.salesbillrefno = 0) AND (CustReceiptSub.VType = 'Opening') AND (CustReceiptSub.ReceiptID = " & ReceiptID & ")"
            cmd.ExecuteNonQuery()
            ' The bills, rental and service bills and account entries take this receipt's old amounts
            ' off their part amounts the same way, so one left out below keeps only the other receipts.
            cmd.Parameters.AddWithValue("@ReceiptID", ReceiptID)
            ' These two parameters are added for TakeReceiptOffBills. Because it receives this
            ' same command, its statements run inside the same transaction.
            cmd.Parameters.AddWithValue("@CompID", MyCompanyID)
            TakeReceiptOffBills(cmd)
            ' The ledgers of the old postings are flagged as modified while those rows still
            ' exist. After the delete that follows, the join would find nothing.
            cmd.CommandText = "Update LedgerMastYear SET IsModified = 'True' FROM LedgerMastYear INNER JOIN TransData ON LedgerMastYear.LedgerID = TransData.LedgerID WHERE transdata.ledgerid=ledgermastyear.ledgerid and (TransData.VoucherType = 'Receipt') AND (TransData.EntryRefno = " & TransRefNumber & ") AND (TransData.EntryDirectly = 'False') and TransData.CompID =" & MyCompanyID & " AND (TransData.Year ='" & CurAcYear & "')"
            cmd.ExecuteNonQuery()
            ' Only system-generated receipt rows for this voucher are removed. Entries posted
            ' directly (entrydirectly='True') are kept.
            cmd.CommandText = "DELETE from transdata WHERE entrydirectly='False' and entryrefno=" & TransRefNumber & " and vouchername='Receipt' and vouchertype='Receipt' and compid=" & MyCompanyID & " and year='" & CurAcYear & "'"
            cmd.ExecuteNonQuery()


            ' These bill resets clear only the link and paid flag, by receipt ID and company,
            ' without a year filter. The part amounts were already reduced above.
            cmd.CommandText = "UPDATE salesbillmain SET receiptid='0', ispaymentrecd='False', receiptrefno='0' WHERE isotherbill='False' and receiptid=" & ReceiptID & " and compid=" & MyCompanyID
            cmd.ExecuteNonQuery()

            cmd.CommandText = "UPDATE rentalmain SET receiptid='0', ispaymentrecd='False', receiptrefno='0' WHERE receiptid=" & ReceiptID & " and compid=" & MyCompanyID
            cmd.ExecuteNonQuery()

            cmd.CommandText = "UPDATE sercontractmain SET receiptid='0', ispaymentrecd='False', receiptrefno='0' WHERE receiptid=" & ReceiptID & " and compid=" & MyCompanyID
            cmd.ExecuteNonQuery()

            ' Account entries selected by this receipt are released first. The reapply step below
            ' only updates rows whose isselected is 'False'.
            cmd.CommandText = "UPDATE TransData SET isselected='False', Selid=0, Selvtype='' WHERE selid=" & ReceiptID & " and selvtype='Receipt' and drcr='Dr' and entrydirectly='True' and isselected='True' and ledgerid=" & LedgerID & " and compid=" & MyCompanyID
            cmd.ExecuteNonQuery()

            ' The old allocation lines are deleted only after the reversals above have read their
            ' amounts. This also stops the inserts below from duplicating them.
            cmd.CommandText = "DELETE FROM custreceiptsub WHERE receiptid=" & ReceiptID & " and compid=" & MyCompanyID
            cmd.ExecuteNonQuery()


            Dim butransrefno As Integer
            butransrefno = 0
            ' The postings are written again under the existing TransRefNumber, with the same
            ' layout as a new receipt: customer Cr slno 0, optional bank/cash Dr slno 1, then
            ' details.
            cmd.CommandText = "INSERT INTO [dbo].[transdata] ([entryrefno], [date], [DrCr], [ledgername], [debit], [credit], [ledgerid],  [compid], [entrydirectly], [year], [slno], [narration], [taxtype], [taxper], [vouchertype], [vouchername], [refno], [isselected], [selid], [selvtype], [partamt]) OUTPUT INSERTED.TransID VALUES(" & TransRefNumber & ", '" & Format(DateEdit2.DateTime, "MM/dd/yyyy") & "', 'Cr', @ledgername, '0', " & CDec(TextEdit7.Text) & ", " & LedgerID & ", " & MyCompanyID & ", 'False', '" & CurAcYear & "', '0', @narration, '', '0', 'Receipt', 'Receipt', @receiptrefno, 'False', '0', '', '0');"
            butransrefno = cmd.ExecuteScalar
            cmd.CommandText = "UPDATE ledgermastyear SET ismodified='True' WHERE ledgerid=" & LedgerID & " and compid=" & MyCompanyID & " and year='" & CurAcYear & "'"
            cmd.ExecuteNonQuery()
            If CheckEdit2.Checked = False Then
                cmd.CommandText = "INSERT INTO [dbo].[transdata] ([entryrefno], [date], [DrCr], [ledgername], [debit], [credit], [ledgerid],  [compid], [entrydirectly], [year], [slno], [narration], [taxtype], [taxper], [vouchertype], [vouchername], [refno], [isselected], [selid], [selvtype], [partamt]) VALUES(" & TransRefNumber & ", '" & Format(DateEdit2.DateTime, "MM/dd/yyyy") & "', 'Dr', @bankcashledgername, " & CDec(Label4.Text) & ", '0', " & BankCashLedgerID & ", " & MyCompanyID & ", 'False', '" & CurAcYear & "', '1', @narration, '', '0', 'Receipt', 'Receipt', @receiptrefno, 'False', '0', '', '0');"
                cmd.ExecuteNonQuery()
                cmd.CommandText = "UPDATE ledgermastyear SET ismodified='True' WHERE ledgerid=" & BankCashLedgerID & " and compid=" & MyCompanyID & " and year='" & CurAcYear & "'"
                cmd.ExecuteNonQuery()
            End If


            ' The header's old transid pointed at a row deleted above, so it is repointed to the
            ' new customer Cr posting.
            cmd.CommandText = "UPDATE custreceipt SET  transid=" & butransrefno & " WHERE receiptid=" & ReceiptID & " and receiptrefno=@receiptrefno and compid=" & MyCompanyID & " and year='" & CurAcYear & "'"
            cmd.ExecuteNonQuery()

            Dim TransRefNo As Integer
            Dim RwIndex As Integer

            ' From here on, the detail postings and allocation logic repeat the new-receipt path
            ' with TransRefNumber as entryrefno. A change to either copy has to be made in both.
            If DataGridView2.RowCount > 0 Then
                For RwIndex = 0 To DataGridView2.RowCount - 1
                    With DataGridView2
                        cmd.Parameters("@details").Value = Convert.ToString(.Item("detailscol", RwIndex).Value)
                        cmd.Parameters("@detailledgerid").Value = .Item("ledgeridcol1", RwIndex).Value
                        cmd.CommandText = "INSERT INTO [dbo].[transdata] ([entryrefno], [date], [DrCr], [ledgername], [debit], [credit], [ledgerid], [compid], [entrydirectly], [year], [slno], [narration], [taxtype], [taxper], [vouchertype], [vouchername], [refno], [isselected], [selid], [selvtype], [partamt]) OUTPUT INSERTED.TransID VALUES(" & TransRefNumber & ", '" & Format(DateEdit2.DateTime, "MM/dd/yyyy") & "', 'Dr', @details, " & CDec(.Item("amountcol1", RwIndex).Value) & ", '0', @detailledgerid, " & MyCompanyID & ", 'False', '" & CurAcYear & "', " & RwIndex + 2 & ", @narration, '', '0', 'Receipt', 'Receipt', @receiptrefno, 'False', '0', '', '0');"
                        TransRefNo = cmd.ExecuteScalar
                        cmd.CommandText = "UPDATE ledgermastyear SET ismodified='True' WHERE ledgerid=@detailledgerid and compid=" & MyCompanyID & " and year='" & CurAcYear & "'"
                        cmd.ExecuteNonQuery()
                    End With
                Next
            End If

            If DataGridView1.RowCount > 0 Then
                For RwIndex = 0 To DataGridView1.RowCount - 1
                    ' Allocations are rebuilt entirely from the grid's current rows. An item whose
                    ' amount was cleared stays released by the resets above.
                    If CDec(DataGridView1("curamountcol", RwIndex).Value) > 0 Then
                        cmd.Parameters("@salesbillrefno").Value = DataGridView1("salesbillrefnocol", RwIndex).Value
                        cmd.Parameters("@salesbillid").Value = DataGridView1("salesbillidcol", RwIndex).Value
                        cmd.Parameters("@ispaymentrecd").Value = Convert.ToString(DataGridView1("ispaymentrecdcol", RwIndex).Value)
                        cmd.Parameters("@accountyear").Value = Convert.ToString(DataGridView1("accountyearcol", RwIndex).Value)
                        If CStr(DataGridView1("vtypecol", RwIndex).Value) = "Opening" Then
                            cmd.CommandText = "UPDATE ledgermastyear SET partamt=" & CDec(DataGridView1("partamtcol", RwIndex).Value) + CDec(DataGridView1("curamountcol", RwIndex).Value) & ", receiptid=" & ReceiptID & ", ispaymentrecd=@ispaymentrecd, receiptrefno=@receiptrefno WHERE ledgerid=" & LedgerID & " and compid=" & MyCompanyID & " and year='" & CurAcYear & "'"
                            cmd.ExecuteNonQuery()
                        ElseIf CStr(DataGridView1("vtypecol", RwIndex).Value) = "Sales" Then
                            cmd.CommandText = "UPDATE salesbillmain SET partamt=" & CDec(DataGridView1("partamtcol", RwIndex).Value) + CDec(DataGridView1("curamountcol", RwIndex).Value) & ", receiptid=" & ReceiptID & ", ispaymentrecd=@ispaymentrecd, receiptrefno=@receiptrefno, receiptrefdate='" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "' WHERE isotherbill='False' and salesbillrefno=@salesbillrefno and salesbillid=@salesbillid and compid=" & MyCompanyID & " and year=@accountyear"
                            cmd.ExecuteNonQuery()
                        ElseIf CStr(DataGridView1("vtypecol", RwIndex).Value) = "Rental" Then
                            cmd.CommandText = "UPDATE rentalmain SET partamt=" & CDec(DataGridView1("partamtcol", RwIndex).Value) + CDec(DataGridView1("curamountcol", RwIndex).Value) & ", receiptid=" & ReceiptID & ", ispaymentrecd=@ispaymentrecd, receiptrefno=@receiptrefno, receiptrefdate='" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "' WHERE rentalbillrefno=@salesbillrefno and rentalbillid=@salesbillid and compid=" & MyCompanyID & " and year=@accountyear"
                            cmd.ExecuteNonQuery()
                        ElseIf CStr(DataGridView1("vtypecol", RwIndex).Value) = "Service" Then
                            cmd.CommandText = "UPDATE sercontractmain SET partamt=" & CDec(DataGridView1("partamtcol", RwIndex).Value) + CDec(DataGridView1("curamountcol", RwIndex).Value) & ", receiptid=" & ReceiptID & ", ispaymentrecd=@ispaymentrecd, receiptrefno=@receiptrefno, receiptrefdate='" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "' WHERE servicebillrefno=@salesbillrefno and servicebillid=@salesbillid and compid=" & MyCompanyID & " and year=@accountyear"
                            cmd.ExecuteNonQuery()
                        ElseIf CStr(DataGridView1("vtypecol", RwIndex).Value) = "Accounts" Then
                            cmd.CommandText = "UPDATE transdata SET partamt=" & CDec(DataGridView1("partamtcol", RwIndex).Value) + CDec(DataGridView1("curamountcol", RwIndex).Value) & ", isselected=@ispaymentrecd, SelID=" & ReceiptID & ", selvtype='Receipt' WHERE transid=" & CInt(DataGridView1("salesbillidcol", RwIndex).Value) & " and drcr='Dr' and entrydirectly='True' and isselected='False' and ledgerid=" & LedgerID & " and compid=" & MyCompanyID
                            cmd.ExecuteNonQuery()
                        End If
                        cmd.Parameters("@salesbillrefnotext").Value = CStr(DataGridView1("salesbillrefnocol", RwIndex).Value)
                        cmd.Parameters("@vtype").Value = CStr(DataGridView1("vtypecol", RwIndex).Value)
                        cmd.CommandText = "INSERT INTO [dbo].[custreceiptsub] ([receiptid], [receiptrefno], [salesbillid], [compid], [recdamt], [salesbillrefno], [vtype])VALUES (" & ReceiptID & ", @receiptrefno, " & CInt(DataGridView1("salesbillidcol", RwIndex).Value) & ", " & MyCompanyID & ", " & CDec(DataGridView1("curamountcol", RwIndex).Value) & ", @salesbillrefnotext, @vtype);"
                        cmd.ExecuteNonQuery()
                    End If
                Next
            End If

            ' Same forward-only update of CSLastDate as for a new receipt.
            If CSLastDate < CDate(Format(DateEdit1.DateTime, CSDateFormat)) Then
                CSLastDate = CDate(Format(DateEdit1.DateTime, CSDateFormat))
            End If
        End If

        ' Tr is cleared right after commit. An error raised later, for example while printing,
        ' then skips the rollback in Err1 and keeps ReceiptID.
        Tr.Commit()
        Tr = Nothing
        MsgBox("Saved Successfully..!!")
        cmd = Nothing
        cn.Close()
        cn.Dispose()

        ' Printing is offered only after the data is committed and the connection closed. Either
        ' answer triggers the click handler of one of the two toolbar buttons.
        Result = MsgBox("Are You Want to PRINT..?", MsgBoxStyle.YesNo, "Print..?")
        If Result = MsgBoxResult.Yes Then
            ToolStripButton2.PerformClick()
        Else
            ToolStripButton1.PerformClick()
        End If
        Exit Sub
Err1:
        ' The rollback only happens while the transaction is still uncommitted.
        If Tr IsNot Nothing Then Tr.Rollback()
        ' A new receipt whose insert was rolled back gets ReceiptID reset to 0. A retry then takes
        ' the insert path again instead of trying to edit a row that no longer exists.
        If Tr IsNot Nothing AndAlso IsNewReceipt Then ReceiptID = 0
        ' The connection is disposed on every error path. If it was already disposed after a
        ' commit, disposing it again does no harm.
        If cn IsNot Nothing Then cn.Dispose()
        MsgBox(Err.Number & " - " & Err.Description)
    End Sub
End Class
