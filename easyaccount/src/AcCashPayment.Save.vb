' Saves a cash payment voucher from the form into the transdata table inside one SQL transaction.
' It either inserts a new voucher or replaces every direct-entry row of an existing one. Shared
' form state picks the path: DirectEntry decides whether anything is written at all, modkey picks
' new versus modify, and IsFromBulkEntry picks the insert text without or with the TallyGUID
' column. Each save writes one credit row for the cash ledger, then one row for each even-indexed
' grid row, and flags each touched ledger's ledgermastyear record as modified. Any runtime error
' jumps to a single handler that rolls the transaction back.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Data.SqlClient
Imports System.Configuration.ConfigurationManager
Imports easyaccount.GeneralSetting
Imports easyaccount.CompSetModule

Partial Public Class AcCashPayment
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs when SimpleButton1 is clicked. The connection, transaction and command opened here are
    ''' shared by every statement below, so either all rows of the voucher are stored or, through
    ''' PROC_ERR, none are.
    ''' </summary>
    Private Sub ButtonSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click

        ' With unstructured error handling, any failure in this method jumps to PROC_ERR, which
        ' undoes the open transaction. That includes CInt/CDec conversion errors and errors raised
        ' inside called procedures.
        On Error GoTo PROC_ERR

        Dim myTrpt As SqlClient.SqlTransaction
        Dim i As Integer
        Dim strDate As String
        Dim konekto As String
        Dim kone As System.Data.SqlClient.SqlConnection
        Dim komando As SqlClient.SqlCommand
        Dim myGodownId As Integer

        ' The connection string is read from the appSettings key MyConnectionString. A missing key
        ' leaves it Nothing, so Open fails into PROC_ERR before any transaction exists.
        konekto = Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        kone = New System.Data.SqlClient.SqlConnection(konekto)
        kone.Open()
        komando = New SqlClient.SqlCommand
        myGodownId = 0
        komando.Connection = kone

        ' SqlClient will not run a command on a connection with a pending transaction unless the
        ' command's Transaction property is set, so the assignment right after this is required
        ' for every statement below.
        myTrpt = kone.BeginTransaction()
        komando.Transaction = myTrpt

        ' A blank voucher name falls back to the default, so the vouchername column never receives
        ' an empty string from here.
        If ComboBoxEdit5.Text = "" Then
            ComboBoxEdit5.Text = "Cash Payment"
        End If

        ' Only a new voucher (modkey False) gets a fresh number from LoadJournalNo. In modify
        ' mode, Label3 already holds the number of the voucher being edited, and that label is the
        ' source of entryrefno for every row written below.
        If modkey = False Then
            JournalEntryRefNo = LoadJournalNo()
            Label3.Text = JournalEntryRefNo
        End If

        ' When DirectEntry is False nothing is written. The final Else branch only informs the
        ' user, and the transaction is still committed, empty.
        If DirectEntry = True Then
            Dim strDate26 As String
            ' New voucher path: rights check first, then the cash row, then the grid rows, then
            ' the balance date call.
            If modkey = False Then

                ' Without the RSave right for this form, the transaction is rolled back and the
                ' connection closed before any statement has run.
                If Not GeneralSetting.HaveRight(Me.Name, "RSave") Then
                    MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
                    myTrpt.Rollback()
                    kone.Close()
                    Exit Sub
                End If

                ' The timestamp uses a 12-hour clock with an AM/PM marker. It is taken once, so
                ' the cash row and every grid row of this save share the same TallyGUID text. The
                ' bulk-entry inserts leave that column out entirely.
                strDate26 = Format(Now, "dd/MM/yyyy hh:mm:ss tt")
                If IsFromBulkEntry = False Then

                    With komando
                        ' Columns not taken from the form get fixed values. The cash row is 'Cr'
                        ' with debit 0, flagged as entered directly, typed 'Cash Payment', not
                        ' selected, and carries an empty tax type.
                        .CommandText = "INSERT INTO [dbo].[transdata] ([entryrefno], [date], [DrCr], [ledgername], [debit], [credit], [ledgerid], [compid], [entrydirectly], [year], [slno], [narration], [taxtype], [taxper], [vouchertype], [vouchername], [TallyGUID], [refno], [isselected], [selid], [selvtype], [partamt]) VALUES(@entryrefno, @date, 'Cr', @ledgername, '0', @credit, @ledgerid, @compid, 'True', @year, @slno, @narration, '', '0', 'Cash Payment', @vouchername, @tallyguid, @refno, 'False', '0', '', '0');"
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@entryrefno", CInt(Label3.Text))
                        ' The date is sent as text in month/day/year order, so day 5 of month 3
                        ' goes out as 03/05 followed by the four-digit year.
                        .Parameters.AddWithValue("@date", Format(DateEdit1.DateTime, "MM/dd/yyyy"))
                        ' If(x, "") turns a Nothing ledger name or year into an empty string
                        ' instead of a null parameter value.
                        .Parameters.AddWithValue("@ledgername", If(CashLedgerName, ""))
                        ' The cash row credits the amount shown in Label9. Text that CDec cannot
                        ' parse raises an error, and the whole save is rolled back.
                        .Parameters.AddWithValue("@credit", CDec(Label9.Text))
                        .Parameters.AddWithValue("@ledgerid", CashLedgerID)
                        .Parameters.AddWithValue("@compid", MyCompanyID)
                        .Parameters.AddWithValue("@year", If(CurAcYear, ""))
                        ' The loop variable has not been assigned yet at this point, so the cash
                        ' row gets slno 0.
                        .Parameters.AddWithValue("@slno", i)
                        .Parameters.AddWithValue("@narration", Trim(TextEdit4.Text))
                        .Parameters.AddWithValue("@vouchername", ComboBoxEdit5.Text)
                        .Parameters.AddWithValue("@tallyguid", strDate26)
                        .Parameters.AddWithValue("@refno", Trim(TextEdit3.Text))
                    End With
                    komando.ExecuteNonQuery()

                    With komando
                        ' This UPDATE binds no parameters of its own. It reuses @ledgerid, @compid
                        ' and @year still attached from the insert above, so it flags the cash
                        ' ledger's year record. It must run before Parameters.Clear is called
                        ' again.
                        .CommandText = "UPDATE ledgermastyear SET ismodified='True' WHERE ledgerid=@ledgerid and compid=@compid and year=@year"
                    End With
                    komando.ExecuteNonQuery()
                Else
                    With komando
                        ' Bulk-entry variant of the cash row: the same values, but without
                        ' TallyGUID.
                        .CommandText = "INSERT INTO [dbo].[transdata] ([entryrefno], [date], [DrCr], [ledgername], [debit], [credit], [ledgerid], [compid], [entrydirectly], [year], [slno], [narration], [taxtype], [taxper], [vouchertype], [vouchername], [refno], [isselected], [selid], [selvtype], [partamt]) VALUES(@entryrefno, @date, 'Cr', @ledgername, '0', @credit, @ledgerid, @compid, 'True', @year, @slno, @narration, '', '0', 'Cash Payment', @vouchername, @refno, 'False', '0', '', '0');"
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@entryrefno", CInt(Label3.Text))
                        .Parameters.AddWithValue("@date", Format(DateEdit1.DateTime, "MM/dd/yyyy"))
                        .Parameters.AddWithValue("@ledgername", If(CashLedgerName, ""))
                        .Parameters.AddWithValue("@credit", CDec(Label9.Text))
                        .Parameters.AddWithValue("@ledgerid", CashLedgerID)
                        .Parameters.AddWithValue("@compid", MyCompanyID)
                        .Parameters.AddWithValue("@year", If(CurAcYear, ""))
                        .Parameters.AddWithValue("@slno", i)
                        .Parameters.AddWithValue("@narration", Trim(TextEdit4.Text))
                        .Parameters.AddWithValue("@vouchername", ComboBoxEdit5.Text)
                        .Parameters.AddWithValue("@refno", Trim(TextEdit3.Text))
                    End With
                    komando.ExecuteNonQuery()

                    With komando
                        .CommandText = "UPDATE ledgermastyear SET ismodified='True' WHERE ledgerid=@ledgerid and compid=@compid and year=@year"
                    End With
                    komando.ExecuteNonQuery()
                End If

                ' For each kept row, the command text and parameters are rebuilt, the insert runs,
                ' and the same command is then reused for the ledger flag update.
                For i = 0 To DataGridView1.RowCount - 1
                    ' Only even-indexed rows are saved. With five grid rows, rows 0, 2 and 4
                    ' become transdata rows with slno 0, 2 and 4, while rows 1 and 3 are skipped.
                    ' Grid row 0 therefore carries the same slno as the cash row.
                    If i Mod 2 = 0 Then
                        With Me.DataGridView1
                            If IsFromBulkEntry = True Then
                                komando.CommandText = "INSERT INTO [dbo].[transdata] ([entryrefno], [date], [DrCr], [ledgername], [debit], [credit], [ledgerid],   [compid], [entrydirectly], [year], [slno], [narration], [taxtype], [taxper], [vouchertype], [vouchername], [refno], [isselected], [selid], [selvtype], [partamt]) VALUES(@entryrefno, @date, @drcr, @ledgername, @debit, @credit, @ledgerid, @compid, 'True', @year, @slno, @narration, @taxtype, @taxper, 'Cash Payment', @vouchername, @refno, 'False', '0', '', '0');"
                                komando.Parameters.Clear()
                                ' Here entryrefno is bound as the label's text, whereas the cash
                                ' row uses its CInt value; both hold the same number.
                                komando.Parameters.AddWithValue("@entryrefno", Label3.Text)
                                komando.Parameters.AddWithValue("@date", Format(DateEdit1.DateTime, "MM/dd/yyyy"))
                                ' Side, ledger name, amounts and ledger id all come from the grid
                                ' row itself, so each row can be a debit or a credit independently
                                ' of the cash row.
                                komando.Parameters.AddWithValue("@drcr", Trim(.Item("DrCrcol", i).Value))
                                komando.Parameters.AddWithValue("@ledgername", Trim(.Item("detailscol", i).Value))
                                ' CDec converts each amount cell. A value it cannot convert, such
                                ' as a DBNull cell, raises an error, and the whole voucher is
                                ' rolled back.
                                komando.Parameters.AddWithValue("@debit", CDec(.Item("debitcol", i).Value))
                                komando.Parameters.AddWithValue("@credit", CDec(.Item("creditcol", i).Value))
                                komando.Parameters.AddWithValue("@ledgerid", .Item("ledgeridcol", i).Value)
                                komando.Parameters.AddWithValue("@compid", MyCompanyID)
                                komando.Parameters.AddWithValue("@year", If(CurAcYear, ""))
                                komando.Parameters.AddWithValue("@slno", i)
                                komando.Parameters.AddWithValue("@narration", Trim(TextEdit4.Text))
                                ' Convert.ToString turns an empty tax type cell into an empty
                                ' string instead of failing.
                                komando.Parameters.AddWithValue("@taxtype", Convert.ToString(.Item("taxtypecol", i).Value))
                                komando.Parameters.AddWithValue("@taxper", CDec(.Item("taxpercol", i).Value))
                                komando.Parameters.AddWithValue("@vouchername", ComboBoxEdit5.Text)
                                komando.Parameters.AddWithValue("@refno", Trim(TextEdit3.Text))
                                komando.ExecuteNonQuery()
                                ' This reuses the row's @ledgerid, @compid and @year parameters to
                                ' flag that ledger's year record.
                                komando.CommandText = "UPDATE ledgermastyear SET ismodified='True' WHERE ledgerid=@ledgerid and compid=@compid and year=@year"
                                komando.ExecuteNonQuery()
                            Else
                                ' Same insert as in the bulk branch, plus the TallyGUID timestamp
                                ' taken before the cash row.
                                komando.CommandText = "INSERT INTO [dbo].[transdata] ([entryrefno], [date], [DrCr], [ledgername], [debit], [credit], [ledgerid],   [compid], [entrydirectly], [year], [slno], [narration], [taxtype], [taxper], [vouchertype], [vouchername], [TallyGUID], [refno], [isselected], [selid], [selvtype], [partamt]) VALUES(@entryrefno, @date, @drcr, @ledgername, @debit, @credit, @ledgerid, @compid, 'True', @year, @slno, @narration, @taxtype, @taxper, 'Cash Payment', @vouchername, @tallyguid, @refno, 'False', '0', '', '0');"
                                komando.Parameters.Clear()
                                komando.Parameters.AddWithValue("@entryrefno", Label3.Text)
                                komando.Parameters.AddWithValue("@date", Format(DateEdit1.DateTime, "MM/dd/yyyy"))
                                komando.Parameters.AddWithValue("@drcr", Trim(.Item("DrCrcol", i).Value))
                                komando.Parameters.AddWithValue("@ledgername", Trim(.Item("detailscol", i).Value))
                                komando.Parameters.AddWithValue("@debit", CDec(.Item("debitcol", i).Value))
                                komando.Parameters.AddWithValue("@credit", CDec(.Item("creditcol", i).Value))
                                komando.Parameters.AddWithValue("@ledgerid", .Item("ledgeridcol", i).Value)
                                komando.Parameters.AddWithValue("@compid", MyCompanyID)
                                komando.Parameters.AddWithValue("@year", If(CurAcYear, ""))
                                komando.Parameters.AddWithValue("@slno", i)
                                komando.Parameters.AddWithValue("@narration", Trim(TextEdit4.Text))
                                komando.Parameters.AddWithValue("@taxtype", Convert.ToString(.Item("taxtypecol", i).Value))
                                komando.Parameters.AddWithValue("@taxper", CDec(.Item("taxpercol", i).Value))
                                komando.Parameters.AddWithValue("@vouchername", ComboBoxEdit5.Text)
                                komando.Parameters.AddWithValue("@tallyguid", strDate26)
                                komando.Parameters.AddWithValue("@refno", Trim(TextEdit3.Text))
                                komando.ExecuteNonQuery()
                                komando.CommandText = "UPDATE ledgermastyear SET ismodified='True' WHERE ledgerid=@ledgerid and compid=@compid and year=@year"
                                komando.ExecuteNonQuery()
                            End If
                        End With
                    End If
                Next


                ' This is called before Commit, so an error raised inside it also reaches PROC_ERR
                ' and undoes the voucher.
                CurBalance.LastDate(DateEdit1.DateTime)
            Else
                ' Modify path: it needs the RModify right, otherwise the still-unused transaction
                ' is rolled back.
                If Not GeneralSetting.HaveRight(Me.Name, "RModify") Then
                    MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
                    myTrpt.Rollback()
                    kone.Close()
                    Exit Sub
                End If

                With komando
                    ' Before the old rows are deleted, every ledger they reference is flagged
                    ' through the join. This must come first: after the DELETE the join finds no
                    ' rows, and a ledger dropped from the edited voucher would never be flagged.
                    .CommandText = "Update LedgerMastYear SET IsModified = 'True' FROM LedgerMastYear INNER JOIN TransData ON LedgerMastYear.LedgerID = TransData.LedgerID WHERE transdata.ledgerid=ledgermastyear.ledgerid and (TransData.VoucherType = 'Cash Payment') AND (TransData.EntryRefno = @entryrefno) AND (TransData.EntryDirectly = 'True') and TransData.CompID =@compid AND (TransData.Year =@year)"
                    .Parameters.Clear()
                    .Parameters.AddWithValue("@entryrefno", Label3.Text)
                    .Parameters.AddWithValue("@compid", MyCompanyID)
                    .Parameters.AddWithValue("@year", If(CurAcYear, ""))
                End With
                komando.ExecuteNonQuery()

                With komando
                    ' Only rows entered directly for this voucher number, type, company and year
                    ' are removed, using the three parameters bound just above. Rows whose
                    ' entrydirectly is not 'True' stay in place.
                    .CommandText = "DELETE from transdata WHERE entrydirectly='True' and entryrefno=@entryrefno and vouchertype='Cash Payment' and compid=@compid and year=@year"
                End With
                komando.ExecuteNonQuery()

                ' From here the voucher is rebuilt exactly as on the new path, with a fresh
                ' timestamp for TallyGUID.
                strDate = Format(Now, "dd/MM/yyyy hh:mm:ss tt")
                If IsFromBulkEntry = False Then
                    With komando
                        .CommandText = "INSERT INTO [dbo].[transdata] ([entryrefno], [date], [DrCr], [ledgername], [debit], [credit], [ledgerid], [compid], [entrydirectly], [year], [slno], [narration], [taxtype], [taxper], [vouchertype], [vouchername], [TallyGUID], [refno], [isselected], [selid], [selvtype], [partamt]) VALUES(@entryrefno, @date, 'Cr', @ledgername, '0', @credit, @ledgerid, @compid, 'True', @year, @slno, @narration, '', '0', 'Cash Payment', @vouchername, @tallyguid, @refno, 'False', '0', '', '0');"
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@entryrefno", CInt(Label3.Text))
                        .Parameters.AddWithValue("@date", Format(DateEdit1.DateTime, "MM/dd/yyyy"))
                        .Parameters.AddWithValue("@ledgername", If(CashLedgerName, ""))
                        .Parameters.AddWithValue("@credit", CDec(Label9.Text))
                        .Parameters.AddWithValue("@ledgerid", CashLedgerID)
                        .Parameters.AddWithValue("@compid", MyCompanyID)
                        .Parameters.AddWithValue("@year", If(CurAcYear, ""))
                        ' The loop has not run yet in this branch, so the cash row again gets slno
                        ' 0.
                        .Parameters.AddWithValue("@slno", i)
                        .Parameters.AddWithValue("@narration", Trim(TextEdit4.Text))
                        .Parameters.AddWithValue("@vouchername", ComboBoxEdit5.Text)
                        .Parameters.AddWithValue("@tallyguid", strDate)
                        .Parameters.AddWithValue("@refno", Trim(TextEdit3.Text))
                    End With
                    komando.ExecuteNonQuery()

                    With komando
                        .CommandText = "UPDATE ledgermastyear SET ismodified='True' WHERE ledgerid=@ledgerid and compid=@compid and year=@year"
                    End With
                    komando.ExecuteNonQuery()
                Else
                    With komando
                        .CommandText = "INSERT INTO [dbo].[transdata] ([entryrefno], [date], [DrCr], [ledgername], [debit], [credit], [ledgerid], [compid], [entrydirectly], [year], [slno], [narration], [taxtype], [taxper], [vouchertype], [vouchername], [refno], [isselected], [selid], [selvtype], [partamt]) VALUES(@entryrefno, @date, 'Cr', @ledgername, '0', @credit, @ledgerid, @compid, 'True', @year, @slno, @narration, '', '0', 'Cash Payment', @vouchername, @refno, 'False', '0', '', '0');"
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@entryrefno", CInt(Label3.Text))
                        .Parameters.AddWithValue("@date", Format(DateEdit1.DateTime, "MM/dd/yyyy"))
                        .Parameters.AddWithValue("@ledgername", If(CashLedgerName, ""))
                        .Parameters.AddWithValue("@credit", CDec(Label9.Text))
                        .Parameters.AddWithValue("@ledgerid", CashLedgerID)
                        .Parameters.AddWithValue("@compid", MyCompanyID)
                        .Parameters.AddWithValue("@year", If(CurAcYear, ""))
                        .Parameters.AddWithValue("@slno", i)
                        .Parameters.AddWithValue("@narration", Trim(TextEdit4.Text))
                        .Parameters.AddWithValue("@vouchername", ComboBoxEdit5.Text)
                        .Parameters.AddWithValue("@refno", Trim(TextEdit3.Text))
                    End With
                    komando.ExecuteNonQuery()

                    With komando
                        .CommandText = "UPDATE ledgermastyear SET ismodified='True' WHERE ledgerid=@ledgerid and compid=@compid and year=@year"
                    End With
                    komando.ExecuteNonQuery()
                End If

                ' The same even-index rule applies on edit: only rows 0, 2, 4 and so on are
                ' rewritten.
                For i = 0 To DataGridView1.RowCount - 1
                    If i Mod 2 = 0 Then
                        With DataGridView1
                            If IsFromBulkEntry = True Then
                                komando.CommandText = "INSERT INTO [dbo].[transdata] ([entryrefno], [date], [DrCr], [ledgername], [debit], [credit], [ledgerid],   [compid], [entrydirectly], [year], [slno], [narration], [taxtype], [taxper], [vouchertype], [vouchername], [refno], [isselected], [selid], [selvtype], [partamt]) VALUES(@entryrefno, @date, @drcr, @ledgername, @debit, @credit, @ledgerid, @compid, 'True', @year, @slno, @narration, @taxtype, @taxper, 'Cash Payment', @vouchername, @refno, 'False', '0', '', '0');"
                                komando.Parameters.Clear()
                                komando.Parameters.AddWithValue("@entryrefno", Label3.Text)
                                komando.Parameters.AddWithValue("@date", Format(DateEdit1.DateTime, "MM/dd/yyyy"))
                                komando.Parameters.AddWithValue("@drcr", Trim(.Item("DrCrcol", i).Value))
                                komando.Parameters.AddWithValue("@ledgername", Trim(.Item("detailscol", i).Value))
                                komando.Parameters.AddWithValue("@debit", CDec(.Item("debitcol", i).Value))
                                komando.Parameters.AddWithValue("@credit", CDec(.Item("creditcol", i).Value))
                                komando.Parameters.AddWithValue("@ledgerid", .Item("ledgeridcol", i).Value)
                                komando.Parameters.AddWithValue("@compid", MyCompanyID)
                                komando.Parameters.AddWithValue("@year", If(CurAcYear, ""))
                                komando.Parameters.AddWithValue("@slno", i)
                                komando.Parameters.AddWithValue("@narration", Trim(TextEdit4.Text))
                                komando.Parameters.AddWithValue("@taxtype", Convert.ToString(.Item("taxtypecol", i).Value))
                                komando.Parameters.AddWithValue("@taxper", CDec(.Item("taxpercol", i).Value))
                                komando.Parameters.AddWithValue("@vouchername", ComboBoxEdit5.Text)
                                komando.Parameters.AddWithValue("@refno", Trim(TextEdit3.Text))
                                komando.ExecuteNonQuery()
                                komando.CommandText = "UPDATE ledgermastyear SET ismodified='True' WHERE ledgerid=@ledgerid and compid=@compid and year=@year"
                                komando.ExecuteNonQuery()
                            Else
                                komando.CommandText = "INSERT INTO [dbo].[transdata] ([entryrefno], [date], [DrCr], [ledgername], [debit], [credit], [ledgerid],   [compid], [entrydirectly], [year], [slno], [narration], [taxtype], [taxper], [vouchertype], [vouchername], [TallyGUID], [refno], [isselected], [selid], [selvtype], [partamt]) VALUES(@entryrefno, @date, @drcr, @ledgername, @debit, @credit, @ledgerid, @compid, 'True', @year, @slno, @narration, @taxtype, @taxper, 'Cash Payment', @vouchername, @tallyguid, @refno, 'False', '0', '', '0');"
                                komando.Parameters.Clear()
                                komando.Parameters.AddWithValue("@entryrefno", Label3.Text)
                                komando.Parameters.AddWithValue("@date", Format(DateEdit1.DateTime, "MM/dd/yyyy"))
                                komando.Parameters.AddWithValue("@drcr", Trim(.Item("DrCrcol", i).Value))
                                komando.Parameters.AddWithValue("@ledgername", Trim(.Item("detailscol", i).Value))
                                komando.Parameters.AddWithValue("@debit", CDec(.Item("debitcol", i).Value))
                                komando.Parameters.AddWithValue("@credit", CDec(.Item("creditcol", i).Value))
                                komando.Parameters.AddWithValue("@ledgerid", .Item("ledgeridcol", i).Value)
                                komando.Parameters.AddWithValue("@compid", MyCompanyID)
                                komando.Parameters.AddWithValue("@year", If(CurAcYear, ""))
                                komando.Parameters.AddWithValue("@slno", i)
                                komando.Parameters.AddWithValue("@narration", Trim(TextEdit4.Text))
                                komando.Parameters.AddWithValue("@taxtype", Convert.ToString(.Item("taxtypecol", i).Value))
                                komando.Parameters.AddWithValue("@taxper", CDec(.Item("taxpercol", i).Value))
                                komando.Parameters.AddWithValue("@vouchername", ComboBoxEdit5.Text)
                                komando.Parameters.AddWithValue("@tallyguid", strDate)
                                komando.Parameters.AddWithValue("@refno", Trim(TextEdit3.Text))
                                komando.ExecuteNonQuery()
                                komando.CommandText = "UPDATE ledgermastyear SET ismodified='True' WHERE ledgerid=@ledgerid and compid=@compid and year=@year"
                                komando.ExecuteNonQuery()
                            End If
                        End With
                    End If
                Next
                ' This runs for edits too, before the commit, with the voucher date as it stands
                ' after the edit.
                CurBalance.LastDate(DateEdit1.DateTime)
            End If
        Else
            ' Not a direct entry: the voucher cannot be changed from this form, so the user is
            ' told through the status strip and a message box, and no statement is run.
            ToolStripStatusLabel1.Text = "THIS JOURNAL ENTRY MADE BY INVENTORY SECTION..! NOT ABLE TO MODIFY DIRECTLY FROM HERE...!!"
            ' Timer1 is switched on together with the status text. What it does on tick is handled
            ' outside this method.
            Timer1.Enabled = True
            MessageBox.Show("THIS JOURNAL ENTRY MADE BY INVENTORY SECTION..! NOT ABLE TO MODIFY DIRECTLY FROM HERE...!!", "NOT ABLE TO DELETE..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

        ' Commits whatever was written. On the non-direct path this is an empty transaction.
        myTrpt.Commit()
        ' Confirmation is shown only when rows were actually written.
        If DirectEntry = True Then MsgBox("Saved Successfully..!!")
        ' Clearing myTrpt after the commit keeps PROC_ERR from calling Rollback on an already
        ' committed transaction if a later step fails.
        myTrpt = Nothing
        komando = Nothing
        kone.Close()
        kone.Dispose()
        ' This raises ToolStripSplitButton1's Click handler after the connection is closed. An
        ' error there still lands in PROC_ERR, but the voucher is already committed.
        ToolStripSplitButton1.PerformClick()
        ' Exit Sub keeps the success path from falling through into the error handler.
        Exit Sub

PROC_ERR:
        ' myTrpt is still Nothing if the failure came before BeginTransaction, and Nothing again
        ' after the commit, so those cases skip Rollback.
        If myTrpt IsNot Nothing Then myTrpt.Rollback()
        ' The message reports the error that caused the jump. The method then ends without
        ' rethrowing, so the caller never sees the failure.
        MsgBox(Err.Number & " - " & Err.Description)
        ' Disposing the connection also closes it. kone is Nothing only if the failure came before
        ' it was constructed.
        If kone IsNot Nothing Then kone.Dispose()
    End Sub
End Class
