' Saves a cash receipt voucher as rows in transdata inside one SQL transaction and sets ismodified
' on each ledgermastyear row whose ledger the voucher touches. Form-level flags choose the path:
' DirectEntry decides whether anything is written, modkey separates editing from creating, and
' IsFromBulkEntry decides whether the GUID column is filled. Editing first flags the ledgers of
' the old rows and deletes those rows. Both paths then write a debit line for the cash ledger,
' followed by one line per even-indexed grid row, and commit. Any runtime error jumps to a handler
' that rolls back.
Imports System.Configuration
Imports System.Data.Sql
Imports System.Data.SqlClient
Partial Public Class AcCashReceipt
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs on SimpleButton1's click. The permission check runs before any SQL statement, and a
    ''' refusal exits early. That skips both the success message and the follow-up click on
    ''' ToolStripSplitButton1.
    ''' </summary>
    Private Sub ButtonSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click

        ' Any runtime error after this line jumps to myerror, which rolls back what the
        ' transaction has run so far. This includes a failed CInt or CDec on label or grid text.
        On Error GoTo myerror
        Dim strsql, a As String
        Dim mycmd As SqlCommand
        Dim con As SqlConnection
        Dim trans As SqlTransaction
        Dim frm As Form
        Dim rowno As Integer = 0
        ' i keeps its default of 0 until a grid loop starts, so the cash line written before each
        ' loop gets slno 0.
        Dim i As Integer

        ' The connection string is read from the application configuration under the key
        ' MyConnectionString.
        a = ConfigurationManager.AppSettings("MyConnectionString")
        con = New SqlConnection(a)
        con.Open()
        mycmd = New SqlCommand
        mycmd.Connection = con
        ' Every write below runs in this one transaction. If a statement fails part-way through an
        ' edit, the old rows are not lost and no half-written voucher remains.
        trans = con.BeginTransaction

        ' SqlClient refuses to run a command on a connection with a pending local transaction
        ' unless the command is enlisted in it.
        mycmd.Transaction = trans
        ' A blank voucher name falls back to "Cash Receipt" before it is copied into @vouchername.
        If ComboBoxEdit5.Text = "" Then ComboBoxEdit5.Text = "Cash Receipt"
        ' A new voucher gets its number from LoadJournalNo, and that number is shown in Label3. An
        ' edit keeps the number already in Label3. All later statements read the entry number from
        ' Label3.Text.
        If modkey = False Then
            JournalEntryRefNo = LoadJournalNo()
            Label3.Text = JournalEntryRefNo
        End If
        ' The parameters are added once and shared by every statement. Narration, voucher name and
        ' refno stay the same for all lines, while the other four are overwritten per grid row.
        ' If() keeps a parameter from holding Nothing, which ADO.NET treats as not supplied.
        mycmd.Parameters.AddWithValue("@ledgername", If(CashLedgerName, ""))
        mycmd.Parameters.AddWithValue("@narration", Trim(TextEdit4.Text))
        mycmd.Parameters.AddWithValue("@vouchername", If(ComboBoxEdit5.Text, ""))
        mycmd.Parameters.AddWithValue("@refno", Trim(TextEdit3.Text))
        ' These three start as placeholders. The cash line does not use them, because it writes
        ' 'Dr', an empty tax type and CashLedgerID as literals.
        mycmd.Parameters.AddWithValue("@drcr", "")
        mycmd.Parameters.AddWithValue("@taxtype", "")
        mycmd.Parameters.AddWithValue("@lineledgerid", 0)
        ' Only vouchers entered directly are written here. Otherwise the Else branch shows a
        ' message and nothing is changed.
        If DirectEntry = True Then
            If modkey = True Then
                ''''''''''''''''''NEW CODE FOR CENTRAL DELETE UPDATE FOR OTHER YEAR'''''''''
                If GeneralSetting.HaveRight(Me.Name, "RModify") = False Then
                    MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
                    ' No statement has run yet, so the rollback only ends the empty transaction.
                    ' Disposing the connection closes it.
                    trans.Rollback()
                    con.Dispose()
                    Exit Sub
                End If
                ''''''''''''''''''NEW CODE FOR CENTRAL DELETE UPDATE FOR OTHER YEAR'''''''''
                mycmd.CommandText = "Update LedgerMastYear SET IsModified = 'True' FROM LedgerMastYear INNER JOIN TransData ON LedgerMastYear.LedgerID = TransData.LedgerID WHERE transdata.ledgerid=ledgermastyear.ledgerid and (TransData.VoucherType = 'Cash Receipt') AND (TransData.EntryRefno = " & Label3.Text & ") AND (TransData.EntryDirectly = 'True') and TransData.CompID =" & MyCompanyID & " AND (TransData.Year ='" & CurAcYear & "')"
                mycmd.ExecuteNonQuery()

                ' The delete is limited to directly entered Cash Receipt rows with this entry
                ' number, company and year. Rows from other sources that share the number are left
                ' in place.
                mycmd.CommandText = "DELETE from transdata WHERE entrydirectly='True' and entryrefno=" & Label3.Text & " and vouchertype='Cash Receipt' and compid=" & MyCompanyID & " and year='" & CurAcYear & "'"
                mycmd.ExecuteNonQuery()
                ' The save time uses a 12-hour clock with an AM/PM marker. It is stored in the
                ' GUID column on non-bulk saves.
                Dim nowdate As String = Format(Now, "dd/MM/yyyy hh:mm:ss tt")
                ' The two branches differ only in whether the GUID column is written.
                If IsFromBulkEntry = True Then
                    ' This is the cash side: a debit of the total in Label9 with credit 0, posted
                    ' to CashLedgerID. If Label9 is not numeric, CDec throws and the handler rolls
                    ' back.
                    mycmd.CommandText = "INSERT INTO [dbo].[transdata] ([entryrefno], [date], [DrCr], [ledgername], [debit], [credit], [ledgerid],   [compid], [entrydirectly], [year], [slno], [narration], [taxtype], [taxper], [vouchertype], [vouchername], [refno], [isselected], [selid], [selvtype], [partamt]) VALUES(" & CInt(Label3.Text) & ", '" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "', 'Dr', @ledgername, " & CDec(Label9.Text) & ", '0', " & CashLedgerID & ", " & MyCompanyID & ", 'True', '" & CurAcYear & "', " & i & ", @narration, '', '0', 'Cash Receipt', @vouchername, @refno, 'False', '0', '', '0');"
                    mycmd.ExecuteNonQuery()
                    ' The cash ledger is flagged by literal id, since @lineledgerid is still 0 at
                    ' this point.
                    mycmd.CommandText = "UPDATE ledgermastyear SET ismodified='True' WHERE ledgerid=" & CashLedgerID & " and compid=" & MyCompanyID & " and year='" & CurAcYear & "'"
                    mycmd.ExecuteNonQuery()
                Else
                    mycmd.CommandText = "INSERT INTO [dbo].[transdata] ([entryrefno], [date], [DrCr], [ledgername], [debit], [credit], [ledgerid],   [compid], [entrydirectly], [year], [slno], [narration], [taxtype], [taxper], [vouchertype], [vouchername], [TallyGUID], [refno], [isselected], [selid], [selvtype], [partamt]) VALUES(" & CInt(Label3.Text) & ", '" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "', 'Dr', @ledgername, " & CDec(Label9.Text) & ", '0', " & CashLedgerID & ", " & MyCompanyID & ", 'True', '" & CurAcYear & "', " & i & ", @narration, '', '0', 'Cash Receipt', @vouchername, '" & nowdate & "', @refno, 'False', '0', '', '0');"
                    mycmd.ExecuteNonQuery()
                    mycmd.CommandText = "UPDATE ledgermastyear SET ismodified='True' WHERE ledgerid=" & CashLedgerID & " and compid=" & MyCompanyID & " and year='" & CurAcYear & "'"
                    mycmd.ExecuteNonQuery()
                End If

                ' Only even grid indices are saved. For example, with 5 rows, rows 0, 2 and 4 are
                ' written with slno 0, 2 and 4, and rows 1 and 3 are skipped.
                For i = 0 To DataGridView1.RowCount - 1
                    If i Mod 2 = 0 Then
                        With DataGridView1
                            If IsFromBulkEntry = False Then
                                ' An empty cell gives an empty string, because Trim and
                                ' Convert.ToString both turn Nothing into "".
                                mycmd.Parameters("@ledgername").Value = Trim(.Item("detailscol", i).Value)
                                mycmd.Parameters("@drcr").Value = Trim(.Item("DrCrcol", i).Value)
                                mycmd.Parameters("@taxtype").Value = Convert.ToString(.Item("taxtypecol", i).Value)
                                mycmd.Parameters("@lineledgerid").Value = .Item("ledgeridcol", i).Value
                                ' The amounts and tax percentage are cut into the SQL with CDec. A
                                ' cell whose value is Nothing becomes 0, and non-numeric text
                                ' throws. Label3.Text is inserted unconverted here, whereas the
                                ' cash line passes it through CInt.
                                mycmd.CommandText = "INSERT INTO [dbo].[transdata] ([entryrefno], [date], [DrCr], [ledgername], [debit], [credit], [ledgerid],   [compid], [entrydirectly], [year], [slno], [narration], [taxtype], [taxper], [vouchertype], [vouchername], [TallyGUID], [refno], [isselected], [selid], [selvtype], [partamt]) VALUES(" & Label3.Text & ", '" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "', @drcr, @ledgername, " & CDec(.Item("debitcol", i).Value) & ", " & CDec(.Item("creditcol", i).Value) & ", @lineledgerid, " & MyCompanyID & ", 'True', '" & CurAcYear & "', " & i & ", @narration, @taxtype, " & CDec(.Item("taxpercol", i).Value) & ", 'Cash Receipt', @vouchername, '" & nowdate & "', @refno, 'False', '0', '', '0');"
                                mycmd.ExecuteNonQuery()
                                ' @lineledgerid was just set from this row, so the flag lands on
                                ' this line's ledger.
                                mycmd.CommandText = "UPDATE ledgermastyear SET ismodified='True' WHERE ledgerid=@lineledgerid and compid=" & MyCompanyID & " and year='" & CurAcYear & "'"
                                mycmd.ExecuteNonQuery()
                            Else
                                mycmd.Parameters("@ledgername").Value = Trim(.Item("detailscol", i).Value)
                                mycmd.Parameters("@drcr").Value = Trim(.Item("DrCrcol", i).Value)
                                mycmd.Parameters("@taxtype").Value = Convert.ToString(.Item("taxtypecol", i).Value)
                                mycmd.Parameters("@lineledgerid").Value = .Item("ledgeridcol", i).Value
                                ' This matches the non-bulk insert but leaves out the GUID column.
                                mycmd.CommandText = "INSERT INTO [dbo].[transdata] ([entryrefno], [date], [DrCr], [ledgername], [debit], [credit], [ledgerid],   [compid], [entrydirectly], [year], [slno], [narration], [taxtype], [taxper], [vouchertype], [vouchername], [refno], [isselected], [selid], [selvtype], [partamt]) VALUES(" & Label3.Text & ", '" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "', @drcr, @ledgername, " & CDec(.Item("debitcol", i).Value) & ", " & CDec(.Item("creditcol", i).Value) & ", @lineledgerid, " & MyCompanyID & ", 'True', '" & CurAcYear & "', " & i & ", @narration, @taxtype, " & CDec(.Item("taxpercol", i).Value) & ", 'Cash Receipt', @vouchername, @refno, 'False', '0', '', '0');"
                                mycmd.ExecuteNonQuery()
                                mycmd.CommandText = "UPDATE ledgermastyear SET ismodified='True' WHERE ledgerid=@lineledgerid and compid=" & MyCompanyID & " and year='" & CurAcYear & "'"
                                mycmd.ExecuteNonQuery()
                            End If

                        End With
                    End If
                Next
                ' LastDate receives the voucher date only after every line has been written, and
                ' before the commit.
                LastDate(DateEdit1.DateTime)
            Else
                ' Creating a voucher needs the RSave right, not RModify. Apart from that, it
                ' follows the edit path without the flag-and-delete step.
                If GeneralSetting.HaveRight(Me.Name, "RSave") = False Then
                    MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
                    trans.Rollback()
                    con.Dispose()
                    Exit Sub
                End If
                ' The same save-time string as in the edit path, here used for the new voucher.
                Dim nowdate As String = Format(Now, "dd/MM/yyyy hh:mm:ss tt")
                If IsFromBulkEntry = True Then
                    mycmd.CommandText = "INSERT INTO [dbo].[transdata] ([entryrefno], [date], [DrCr], [ledgername], [debit], [credit], [ledgerid],   [compid], [entrydirectly], [year], [slno], [narration], [taxtype], [taxper], [vouchertype], [vouchername], [refno], [isselected], [selid], [selvtype], [partamt]) VALUES(" & CInt(Label3.Text) & ", '" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "', 'Dr', @ledgername, " & CDec(Label9.Text) & ", '0', " & CashLedgerID & ", " & MyCompanyID & ", 'True', '" & CurAcYear & "', " & i & ", @narration, '', '0', 'Cash Receipt', @vouchername, @refno, 'False', '0', '', '0');"
                    mycmd.ExecuteNonQuery()
                    mycmd.CommandText = "UPDATE ledgermastyear SET ismodified='True' WHERE ledgerid=" & CashLedgerID & " and compid=" & MyCompanyID & " and year='" & CurAcYear & "'"
                    mycmd.ExecuteNonQuery()
                Else
                    mycmd.CommandText = "INSERT INTO [dbo].[transdata] ([entryrefno], [date], [DrCr], [ledgername], [debit], [credit], [ledgerid],   [compid], [entrydirectly], [year], [slno], [narration], [taxtype], [taxper], [vouchertype], [vouchername], [TallyGUID], [refno], [isselected], [selid], [selvtype], [partamt]) VALUES(" & CInt(Label3.Text) & ", '" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "', 'Dr', @ledgername, " & CDec(Label9.Text) & ", '0', " & CashLedgerID & ", " & MyCompanyID & ", 'True', '" & CurAcYear & "', " & i & ", @narration, '', '0', 'Cash Receipt', @vouchername, '" & nowdate & "', @refno, 'False', '0', '', '0');"
                    mycmd.ExecuteNonQuery()
                    mycmd.CommandText = "UPDATE ledgermastyear SET ismodified='True' WHERE ledgerid=" & CashLedgerID & " and compid=" & MyCompanyID & " and year='" & CurAcYear & "'"
                    mycmd.ExecuteNonQuery()
                End If

                ' The same even-index rule as in the edit path: slno is the grid index, so the
                ' saved numbers run 0, 2, 4 and so on.
                For i = 0 To DataGridView1.RowCount - 1
                    If i Mod 2 = 0 Then
                        With DataGridView1
                            If IsFromBulkEntry = False Then
                                mycmd.Parameters("@ledgername").Value = Trim(.Item("detailscol", i).Value)
                                mycmd.Parameters("@drcr").Value = Trim(.Item("DrCrcol", i).Value)
                                mycmd.Parameters("@taxtype").Value = Convert.ToString(.Item("taxtypecol", i).Value)
                                mycmd.Parameters("@lineledgerid").Value = .Item("ledgeridcol", i).Value
                                mycmd.CommandText = "INSERT INTO [dbo].[transdata] ([entryrefno], [date], [DrCr], [ledgername], [debit], [credit], [ledgerid],   [compid], [entrydirectly], [year], [slno], [narration], [taxtype], [taxper], [vouchertype], [vouchername], [TallyGUID], [refno], [isselected], [selid], [selvtype], [partamt]) VALUES(" & Label3.Text & ", '" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "', @drcr, @ledgername, " & CDec(.Item("debitcol", i).Value) & ", " & CDec(.Item("creditcol", i).Value) & ", @lineledgerid, " & MyCompanyID & ", 'True', '" & CurAcYear & "', " & i & ", @narration, @taxtype, " & CDec(.Item("taxpercol", i).Value) & ", 'Cash Receipt', @vouchername, '" & nowdate & "', @refno, 'False', '0', '', '0');"
                                mycmd.ExecuteNonQuery()
                                mycmd.CommandText = "UPDATE ledgermastyear SET ismodified='True' WHERE ledgerid=@lineledgerid and compid=" & MyCompanyID & " and year='" & CurAcYear & "'"
                                mycmd.ExecuteNonQuery()
                            Else
                                mycmd.Parameters("@ledgername").Value = Trim(.Item("detailscol", i).Value)
                                mycmd.Parameters("@drcr").Value = Trim(.Item("DrCrcol", i).Value)
                                mycmd.Parameters("@taxtype").Value = Convert.ToString(.Item("taxtypecol", i).Value)
                                mycmd.Parameters("@lineledgerid").Value = .Item("ledgeridcol", i).Value
                                mycmd.CommandText = "INSERT INTO [dbo].[transdata] ([entryrefno], [date], [DrCr], [ledgername], [debit], [credit], [ledgerid],   [compid], [entrydirectly], [year], [slno], [narration], [taxtype], [taxper], [vouchertype], [vouchername], [refno], [isselected], [selid], [selvtype], [partamt]) VALUES(" & Label3.Text & ", '" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "', @drcr, @ledgername, " & CDec(.Item("debitcol", i).Value) & ", " & CDec(.Item("creditcol", i).Value) & ", @lineledgerid, " & MyCompanyID & ", 'True', '" & CurAcYear & "', " & i & ", @narration, @taxtype, " & CDec(.Item("taxpercol", i).Value) & ", 'Cash Receipt', @vouchername, @refno, 'False', '0', '', '0');"
                                mycmd.ExecuteNonQuery()
                                mycmd.CommandText = "UPDATE ledgermastyear SET ismodified='True' WHERE ledgerid=@lineledgerid and compid=" & MyCompanyID & " and year='" & CurAcYear & "'"
                                mycmd.ExecuteNonQuery()
                            End If
                        End With
                    End If
                Next
                LastDate(DateEdit1.DateTime)
            End If
        Else
            ' Entries not made directly are not changed here. The status text is set and Timer1 is
            ' enabled. The transaction is still committed below, but this method has written
            ' nothing to it.
            ToolStripStatusLabel1.Text = "THIS JOURNAL ENTRY MADE BY INVENTORY SECTION..! NOT ABLE TO MODIFY DIRECTLY FROM HERE...!!"
            Timer1.Enabled = True
            MessageBox.Show("THIS JOURNAL ENTRY MADE BY INVENTORY SECTION..! NOT ABLE TO MODIFY DIRECTLY FROM HERE...!!", "NOT ABLE TO DELETE..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
        ' The commit is reached only when every statement on the chosen path has succeeded.
        trans.Commit()
        ' The success message appears only when rows were actually written.
        If DirectEntry = True Then MsgBox("Saved Successfully..!!")
        ' Clearing trans means that if a later step fails, the handler will not try to roll back a
        ' transaction that is already committed.
        trans = Nothing
        mycmd = Nothing

        con.Close()
        con.Dispose()
        ' PerformClick raises ToolStripSplitButton1's Click after the connection has closed. An
        ' error there still reaches myerror, but by then trans is Nothing.
        ToolStripSplitButton1.PerformClick()
        Exit Sub
myerror:
        ' trans is Nothing if the error came before BeginTransaction, for example when con.Open
        ' fails, or after the commit. In either case there is nothing to roll back.
        If trans IsNot Nothing Then trans.Rollback()
        MsgBox(Err.Number & " - " & Err.Description)
        ' The connection is disposed on every error exit. A refused permission check disposes it
        ' separately.
        If con IsNot Nothing Then con.Dispose()
        Exit Sub
    End Sub


End Class
