' Saves, replaces and deletes journal entries for the AcJournal form in the transdata table, and
' fills lookup combo boxes with existing journal reference numbers and ledgers. Save and delete
' each open a connection from the MyConnectionString app setting and send every command through
' one SqlCommand bound to a single transaction. If any statement raises an error, the MyEH handler
' rolls that transaction back. Both act only when DirectEntry is True; otherwise they commit an
' empty transaction and show a notice. Every query is filtered by MyCompanyID and CurAcYear, and
' every change to transdata also sets IsModified to 'True' in ledgermastyear for the ledgers
' involved.
Imports System.Data.SqlClient
Imports System.Configuration
Imports DevExpress.XtraEditors

Partial Public Class AcJournal
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Inserts the grid as a new journal when modkey is False. When modkey is True, it replaces the
    ''' stored rows for the reference number in Label3. Both paths flag each touched ledger in
    ''' ledgermastyear and run in one transaction.
    ''' </summary>
    Private Sub ButtonSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        ' Any runtime error jumps to MyEH, where the transaction is rolled back. This includes a
        ' CDec conversion failing on a grid cell partway through the loop. The rows already
        ' inserted in this call are then undone.
        On Error GoTo MyEH
        Dim connetionString As String
        Dim cnn As SqlConnection
        Dim sql As SqlCommand
        Dim tran As SqlTransaction
        Dim i As Integer
        Dim DupCount As Integer = 0

        connetionString = ConfigurationManager.AppSettings("MyConnectionString")
        cnn = New SqlConnection(connetionString)
        cnn.Open()
        sql = New SqlCommand()
        sql.Connection = cnn
        tran = cnn.BeginTransaction()
        sql.Transaction = tran

        ' For a new entry, LoadJournalNo supplies the number and Label3 shows it, and Label3.Text
        ' is then used as entryrefno for every insert. In modify mode Label3 keeps its current
        ' value, which selects the rows to delete and replace.
        If modkey = False Then
            JournalEntryRefNo = LoadJournalNo()
            Label3.Text = JournalEntryRefNo
        End If


        If DirectEntry = True Then
            'for direct entry
            '-----------------

            If modkey = False Then
                'Check rights
                If GeneralSetting.HaveRight(Me.Name, "RSave") = False Then
                    ' No command has run on the transaction yet, so leaving here writes nothing.
                    MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
                    cnn.Dispose()
                    Exit Sub
                End If
                'save code

                For i = 0 To DataGridView1.RowCount - 1
                    ' Only even grid indexes are stored. For a grid of 5 rows, rows 0, 2 and 4 are
                    ' inserted and rows 1 and 3 are skipped.
                    If i Mod 2 = 0 Then
                        With DataGridView1
                            sql.Parameters.Clear()
                            sql.CommandText = "INSERT INTO [dbo].[transdata] ([entryrefno], [date], [DrCr], [ledgername], [debit], [credit], [ledgerid],   [compid], [entrydirectly], [year], [slno], [narration], [taxtype], [taxper], [vouchertype], [vouchername], [refno], [isselected], [selid], [selvtype], [partamt]) VALUES(@entryrefno, @date, @drcr, @ledgername, @debit, @credit, @ledgerid, @compid, 'True', @year, @slno, @narration, @taxtype, @taxper, 'Journal', 'Journal', @refno, 'False', '0', '', '0');"
                            sql.Parameters.AddWithValue("@entryrefno", Label3.Text)
                            ' The date is sent as text with the month first, two digits each for
                            ' month and day and four for the year, rather than as a DateTime.
                            sql.Parameters.AddWithValue("@date", Format(DateEdit1.DateTime, "MM/dd/yyyy"))
                            sql.Parameters.AddWithValue("@drcr", Trim(.Item("DrCrcol", i).Value))
                            sql.Parameters.AddWithValue("@ledgername", Trim(.Item("detailscol", i).Value))
                            ' CDec raises an error on an empty or non-numeric cell. The same
                            ' applies to the credit and taxper cells, and the error sends control
                            ' to MyEH.
                            sql.Parameters.AddWithValue("@debit", CDec(.Item("debitcol", i).Value))
                            sql.Parameters.AddWithValue("@credit", CDec(.Item("creditcol", i).Value))
                            sql.Parameters.AddWithValue("@ledgerid", .Item("ledgeridcol", i).Value)
                            sql.Parameters.AddWithValue("@compid", MyCompanyID)
                            sql.Parameters.AddWithValue("@year", CurAcYear)
                            ' slno takes the grid index itself, so with the even-row rule the
                            ' stored values run 0, 2, 4 and not 0, 1, 2.
                            sql.Parameters.AddWithValue("@slno", i)
                            sql.Parameters.AddWithValue("@narration", Trim(TextEdit4.Text))
                            ' Concatenating with an empty string turns a Nothing cell value into
                            ' an empty string before it is sent.
                            sql.Parameters.AddWithValue("@taxtype", .Item("taxtypecol", i).Value & "")
                            sql.Parameters.AddWithValue("@taxper", CDec(.Item("taxpercol", i).Value))
                            sql.Parameters.AddWithValue("@refno", Trim(TextEdit5.Text))
                            sql.ExecuteNonQuery()
                            'change LedgerMastYear ismodified to True to recalculate
                            sql.Parameters.Clear()
                            ' This runs once per inserted row. A ledger that appears on several
                            ' rows has its flag set again with no further effect.
                            sql.CommandText = "UPDATE ledgermastyear SET ismodified='True' WHERE ledgerid=@ledgerid and compid=@compid and year=@year"
                            sql.Parameters.AddWithValue("@ledgerid", .Item("ledgeridcol", i).Value)
                            sql.Parameters.AddWithValue("@compid", MyCompanyID)
                            sql.Parameters.AddWithValue("@year", CurAcYear)
                            sql.ExecuteNonQuery()
                        End With
                    End If
                Next

                'set last date as the first record date
                CurBalance.LastDate(DateEdit1.DateTime)

            Else
                'for modify
                If GeneralSetting.HaveRight(Me.Name, "RModify") = False Then
                    MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
                    cnn.Dispose()
                    Exit Sub
                End If
                'set ismodified as true
                sql.Parameters.Clear()
                ' This must run before the DELETE below, because it finds the ledgers by joining
                ' on the existing transdata rows. If the order were reversed, ledgers dropped from
                ' the edited entry would no longer be found and would not be flagged.
                sql.CommandText = "Update LedgerMastYear SET IsModified = 'True' FROM LedgerMastYear INNER JOIN TransData ON LedgerMastYear.LedgerID = TransData.LedgerID WHERE transdata.ledgerid=ledgermastyear.ledgerid and (TransData.VoucherType = 'Journal') AND (TransData.EntryRefno = @entryrefno) AND (TransData.EntryDirectly = 'True') and TransData.CompID =@compid AND (TransData.Year =@year)"
                sql.Parameters.AddWithValue("@entryrefno", Label3.Text)
                sql.Parameters.AddWithValue("@compid", MyCompanyID)
                sql.Parameters.AddWithValue("@year", CurAcYear)
                sql.ExecuteNonQuery()

                sql.Parameters.Clear()
                ' Only rows with EntryDirectly 'True' for this reference number are removed, so
                ' other rows sharing the number stay in place.
                sql.CommandText = "DELETE from transdata WHERE entrydirectly='True' and entryrefno=@entryrefno and vouchertype='Journal' and compid=@compid and year=@year"
                sql.Parameters.AddWithValue("@entryrefno", Label3.Text)
                sql.Parameters.AddWithValue("@compid", MyCompanyID)
                sql.Parameters.AddWithValue("@year", CurAcYear)
                sql.ExecuteNonQuery()

                'insert new values
                For i = 0 To DataGridView1.RowCount - 1
                    ' This loop uses the same even-row rule and parameter list as the new-entry
                    ' loop, so saving a modified entry stores the grid exactly as a new save
                    ' would.
                    If i Mod 2 = 0 Then

                        With DataGridView1
                            sql.Parameters.Clear()
                            sql.CommandText = "INSERT INTO [dbo].[transdata] ([entryrefno], [date], [DrCr], [ledgername], [debit], [credit], [ledgerid],   [compid], [entrydirectly], [year], [slno], [narration], [taxtype], [taxper], [vouchertype], [vouchername], [refno], [isselected], [selid], [selvtype], [partamt]) VALUES(@entryrefno, @date, @drcr, @ledgername, @debit, @credit, @ledgerid, @compid, 'True', @year, @slno, @narration, @taxtype, @taxper, 'Journal', 'Journal', @refno, 'False', '0', '', '0');"
                            sql.Parameters.AddWithValue("@entryrefno", Label3.Text)
                            sql.Parameters.AddWithValue("@date", Format(DateEdit1.DateTime, "MM/dd/yyyy"))
                            sql.Parameters.AddWithValue("@drcr", Trim(.Item("DrCrcol", i).Value))
                            sql.Parameters.AddWithValue("@ledgername", Trim(.Item("detailscol", i).Value))
                            sql.Parameters.AddWithValue("@debit", CDec(.Item("debitcol", i).Value))
                            sql.Parameters.AddWithValue("@credit", CDec(.Item("creditcol", i).Value))
                            sql.Parameters.AddWithValue("@ledgerid", .Item("ledgeridcol", i).Value)
                            sql.Parameters.AddWithValue("@compid", MyCompanyID)
                            sql.Parameters.AddWithValue("@year", CurAcYear)
                            sql.Parameters.AddWithValue("@slno", i)
                            sql.Parameters.AddWithValue("@narration", Trim(TextEdit4.Text))
                            sql.Parameters.AddWithValue("@taxtype", .Item("taxtypecol", i).Value & "")
                            sql.Parameters.AddWithValue("@taxper", CDec(.Item("taxpercol", i).Value))
                            sql.Parameters.AddWithValue("@refno", Trim(TextEdit5.Text))
                            sql.ExecuteNonQuery()
                            'change LedgerMastYear ismodified to True to recalculate
                            sql.Parameters.Clear()
                            sql.CommandText = "UPDATE ledgermastyear SET ismodified='True' WHERE ledgerid=@ledgerid and compid=@compid and year=@year"
                            sql.Parameters.AddWithValue("@ledgerid", .Item("ledgeridcol", i).Value)
                            sql.Parameters.AddWithValue("@compid", MyCompanyID)
                            sql.Parameters.AddWithValue("@year", CurAcYear)
                            sql.ExecuteNonQuery()
                        End With

                    End If
                Next
                'set last date as the first record date
                CurBalance.LastDate(DateEdit1.DateTime)
            End If
        Else
            ' For an entry where DirectEntry is False, nothing is written. The user is only told,
            ' on the status label and in a message box, and Timer1 is enabled.
            ToolStripStatusLabel1.Text = "THIS JOURNAL ENTRY MADE BY INVENTORY SECTION..! NOT ABLE TO MODIFY DIRECTLY FROM HERE...!!"
            Timer1.Enabled = True
            MessageBox.Show("THIS JOURNAL ENTRY MADE BY INVENTORY SECTION..! NOT ABLE TO MODIFY DIRECTLY FROM HERE...!!", "NOT ABLE TO DELETE..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
        ' Commit is reached on every path that did not exit early, including the notice-only path
        ' where the transaction holds no commands.
        tran.Commit()
        If DirectEntry = True Then MsgBox("Saved Successfully..!!")
        tran = Nothing
        sql = Nothing
        cnn.Close()
        cnn.Dispose()
        ' This fires the ToolStripSplitButton1 click handler only after the commit and after the
        ' connection is closed.
        ToolStripSplitButton1.PerformClick()
        Exit Sub
MyEH:
        'if error rollback
        If tran IsNot Nothing Then tran.Rollback()
        If cnn IsNot Nothing Then cnn.Dispose()
        MsgBox(Err.Number & " - " & Err.Description)
        Exit Sub
    End Sub

    ''' <summary>
    ''' Lists each distinct journal reference number for the current company and year, highest
    ''' first, each time the combo is clicked.
    ''' </summary>
    Private Sub ComboBoxEdit2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit2.Click
        Try
            Dim connetionString As String
            Dim cnn As SqlConnection
            connetionString = ConfigurationManager.AppSettings("MyConnectionString")
            cnn = New SqlConnection(connetionString)
            cnn.Open()
            'load ref no
            Dim dr As SqlDataReader
            Dim sql As New SqlCommand("SELECT entryrefno FROM transdata WHERE vouchertype='Journal' and year=@year and compid=@compid group by entryrefno ORDER BY entryrefno DESC", cnn)
            sql.Parameters.AddWithValue("@year", CurAcYear)
            sql.Parameters.AddWithValue("@compid", MyCompanyID)
            dr = sql.ExecuteReader

            ' If the query returns no rows, the existing items are left as they were instead of
            ' being cleared.
            If dr.HasRows Then
                ComboBoxEdit2.Properties.Items.Clear()
                Do While dr.Read
                    ComboBoxEdit2.Properties.Items.Add(dr.Item("entryrefno"))
                Loop
            End If
            dr.Close()
            cnn.Close()
        Catch ex As Exception
            MsgBox(Err.Description & " - " & Err.Number)
        End Try
    End Sub

    ''' <summary>
    ''' Hides GroupControl5 and returns focus to DateEdit1.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton2.Click
        DateEdit1.Focus()
        GroupControl5.Visible = False
    End Sub

    ''' <summary>
    ''' Deletes the directly entered journal rows for the reference number in Label3, after the user
    ''' confirms and has the RDelete right. It flags the affected ledgers first, and both steps
    ''' share one transaction.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        On Error GoTo MyEH
        Dim connetionString As String
        Dim cnn As SqlConnection
        Dim sql As SqlCommand
        Dim tran As SqlTransaction
        Dim AskDelK As MsgBoxResult
        ' The confirmation comes before the connection is opened, so answering No leaves the
        ' database untouched.
        AskDelK = MsgBox("Are You Sure to DELETE this Entry..??", MsgBoxStyle.YesNo, "DELETE,,?!")
        If AskDelK = MsgBoxResult.No Then Exit Sub

        connetionString = ConfigurationManager.AppSettings("MyConnectionString")
        cnn = New SqlConnection(connetionString)
        cnn.Open()
        sql = New SqlCommand()
        sql.Connection = cnn
        tran = cnn.BeginTransaction()
        sql.Transaction = tran

        If DirectEntry = True Then
            'for delete
            '-------------
            'Check rights
            If GeneralSetting.HaveRight(Me.Name, "RDelete") = False Then
                ' Leaving here disposes the connection before any command has run on the
                ' transaction.
                MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
                cnn.Dispose()
                Exit Sub
            End If
            'set ismodified as true
            sql.Parameters.Clear()
            ' As in modify, the ledgers must be flagged before their transdata rows are deleted,
            ' because the join needs those rows to find them.
            sql.CommandText = "Update LedgerMastYear SET IsModified = 'True' FROM LedgerMastYear INNER JOIN TransData ON LedgerMastYear.LedgerID = TransData.LedgerID WHERE transdata.ledgerid=ledgermastyear.ledgerid and (TransData.VoucherType = 'Journal') AND (TransData.EntryRefno = @entryrefno) AND (TransData.EntryDirectly = 'True') and TransData.CompID =@compid AND (TransData.Year =@year)"
            sql.Parameters.AddWithValue("@entryrefno", Label3.Text)
            sql.Parameters.AddWithValue("@compid", MyCompanyID)
            sql.Parameters.AddWithValue("@year", CurAcYear)
            sql.ExecuteNonQuery()

            sql.Parameters.Clear()
            sql.CommandText = "DELETE from transdata WHERE entrydirectly='True' and entryrefno=@entryrefno and vouchertype='Journal' and compid=@compid and year=@year"
            sql.Parameters.AddWithValue("@entryrefno", Label3.Text)
            sql.Parameters.AddWithValue("@compid", MyCompanyID)
            sql.Parameters.AddWithValue("@year", CurAcYear)
            sql.ExecuteNonQuery()
        Else
            ToolStripStatusLabel1.Text = "THIS JOURNAL ENTRY MADE BY INVENTORY SECTION..! NOT ABLE TO DELETE DIRECTLY FROM HERE...!!"
            Timer1.Enabled = True
            MessageBox.Show("THIS JOURNAL ENTRY MADE BY INVENTORY SECTION..! NOT ABLE TO DELETE DIRECTLY FROM HERE...!!", "NOT ABLE TO DELETE..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
        ' On the notice-only path the commit applies to a transaction with no commands, and the
        ' success message is skipped.
        tran.Commit()
        If DirectEntry = True Then MsgBox("Deleted Successfully..!!")
        tran = Nothing
        sql = Nothing
        cnn.Close()
        cnn.Dispose()
        ToolStripSplitButton1.PerformClick()
        Exit Sub
MyEH:
        'if error rollback
        If tran IsNot Nothing Then tran.Rollback()
        cnn.Dispose()
        MsgBox(Err.Number & " - " & Err.Description)
        Exit Sub
    End Sub

    ''' <summary>
    ''' Loads each distinct ledger name and id pair used in journals this company and year into
    ''' ComboBoxEdit3 on click.
    ''' </summary>
    Private Sub ComboBoxEdit3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit3.Click
        Try
            Dim connetionString As String
            Dim cnn As SqlConnection
            connetionString = ConfigurationManager.AppSettings("MyConnectionString")
            cnn = New SqlConnection(connetionString)
            cnn.Open()
            'load ledger names
            Dim dr As SqlDataReader
            Dim sql As New SqlCommand("SELECT ledgername, ledgerid FROM transdata WHERE vouchertype='Journal' and year=@year and compid=@compid group by ledgername, ledgerid", cnn)
            sql.Parameters.AddWithValue("@year", CurAcYear)
            sql.Parameters.AddWithValue("@compid", MyCompanyID)
            dr = sql.ExecuteReader
            If dr.HasRows Then
                ComboBoxEdit3.Properties.Items.Clear()
                ' ComboBoxEdit4 is cleared along with ComboBoxEdit3, so reference numbers loaded
                ' for an earlier ledger choice are not kept. This happens only when the query
                ' returns rows.
                ComboBoxEdit4.Properties.Items.Clear()

                Do While dr.Read
                    ' Each item is a LedList built from the ledger name and id, not a plain
                    ' string.
                    ComboBoxEdit3.Properties.Items.Add(New LedList(dr.Item("ledgername"), (dr.Item("ledgerid"))))
                Loop
            End If
            dr.Close()
            cnn.Close()
        Catch ex As Exception
            MsgBox(Err.Description & " - " & Err.Number)
        End Try
    End Sub

    Private Sub ComboBoxEdit4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit4.Click
        ' Nothing is queried until a ledger is chosen in ComboBoxEdit3.
        If ComboBoxEdit3.Text = "" Then Exit Sub
        Try
            Dim connetionString As String
            Dim cnn As SqlConnection
            connetionString = ConfigurationManager.AppSettings("MyConnectionString")
            cnn = New SqlConnection(connetionString)
            cnn.Open()
            'load ref no
            Dim dr As SqlDataReader
            ' This query has no ORDER BY, so the order of the listed reference numbers is whatever
            ' the server returns.
            Dim sql As New SqlCommand("SELECT entryrefno FROM transdata WHERE ledgerid=@ledgerid and vouchertype='Journal' and year=@year and compid=@compid group by entryrefno", cnn)
            ' The ledger filter comes from SelLedID, not from the text shown in ComboBoxEdit3.
            sql.Parameters.AddWithValue("@ledgerid", SelLedID)
            sql.Parameters.AddWithValue("@year", CurAcYear)
            sql.Parameters.AddWithValue("@compid", MyCompanyID)
            dr = sql.ExecuteReader
            If dr.HasRows Then
                ComboBoxEdit4.Properties.Items.Clear()

                Do While dr.Read
                    ComboBoxEdit4.Properties.Items.Add(dr.Item("entryrefno"))
                Loop
            End If
            dr.Close()
            cnn.Close()
        Catch ex As Exception
            MsgBox(Err.Description & " - " & Err.Number)
        End Try

    End Sub

End Class
