' Saves, deletes and looks up payment vouchers, each stored as a group of rows in transdata that
' share one entryrefno for the current company (MyCompanyID) and year (CurAcYear). Save and delete
' open a connection and a transaction first, then check DirectEntry and a right through HaveRight,
' and roll back before leaving on any refusal. A modify deletes the voucher's direct rows and
' inserts them again from DataGridView1. Ledgers touched by a write are flagged ismodified in
' ledgermastyear. Label3 holds the reference number that every save and delete command parses,
' while the combo handlers fill pick lists by querying transdata.
Imports DevExpress.XtraEditors
Imports System.Data.SqlClient
Imports System.Configuration

Partial Public Class AcPayment
    Inherits System.Windows.Forms.Form


    Private Sub NarrationDataGridView_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles NarrationDataGridView.KeyDown

        ' Enter or Tab copies the narration of the selected grid row into TextEdit4 and moves the
        ' caret past its text, so the user can go on typing after it.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If NarrationDataGridView.RowCount > 0 Then
                Me.TextEdit4.Text = NarrationDataGridView("colnarration", NarrationDataGridView.CurrentRow.Index).Value
                TextEdit4.Focus()
                TextEdit4.SelectionStart = Len(TextEdit4.Text) + 1

            End If
        End If

    End Sub

    ''' <summary>
    ''' Writes the voucher inside one transaction. When modkey is false it inserts a new voucher
    ''' under a fresh number. Otherwise it replaces the rows stored under the number in Label3.
    ''' Success commits and triggers ToolStripSplitButton1.
    ''' </summary>
    Private Sub ButtonSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click

        ' Any runtime error jumps to L0, which rolls back whatever part of the transaction has
        ' run, so a half-written voucher is never committed.
        On Error GoTo L0
        Dim CnString As String = ConfigurationManager.AppSettings("MyConnectionString")
        Dim payrowcount As Integer = 0

        Dim sqlCn As New SqlClient.SqlConnection(CnString)
        sqlCn.Open()

        Dim cmd As New SqlClient.SqlCommand
        cmd.Connection = sqlCn
        Dim trn As SqlClient.SqlTransaction
        trn = sqlCn.BeginTransaction
        cmd.Transaction = trn

        ' An empty voucher name defaults to "Payment" before it is stored in the vouchername
        ' column.
        If ComboBoxEdit5.Text = "" Then
            ComboBoxEdit5.Text = "Payment"
        End If

        ' A new entry takes its number from LoadPaymentNo and shows it in Label3. A modify keeps
        ' the number already in Label3. Both paths then read the number back with
        ' CInt(Label3.Text).
        If modkey = False Then
            PaymentEntryRefNo = LoadPaymentNo()
            Label3.Text = PaymentEntryRefNo
        End If

        ' When DirectEntry is false, the else branch writes nothing and rolls back.
        If DirectEntry = True Then
            If modkey = False Then
                ' The rights check runs after the transaction has been opened, so a refusal must
                ' roll back and dispose the connection before Exit Sub.
                If HaveRight(Me.Name, "RSave") = False Then
                    MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "NO RIGHTS..!!")
                    trn.Rollback()
                    sqlCn.Dispose()
                    Exit Sub
                End If

                ' Only grid rows with an even index are written. A grid of 4 rows stores rows 0
                ' and 2, and @slno keeps the grid index itself, so the stored serial numbers are 0
                ' and 2, not 0 and 1.
                For n = 0 To DataGridView1.RowCount - 1  'LINE OF EACH TRANSACTION
                    If (n Mod 2) = 0 Then
                        With DataGridView1
                            cmd.Parameters.Clear()
                            ' The fixed values entrydirectly='True' and vouchertype='Payment' are
                            ' the same ones the delete statements and the lookup queries filter
                            ' on. Rows written without them would not be found by those commands.
                            cmd.CommandText = "INSERT INTO [dbo].[transdata] ([entryrefno], [date], [DrCr], [ledgername], [debit], [credit], [ledgerid],   [compid], [entrydirectly], [year], [slno], [narration], [taxtype], [taxper], [vouchertype], [vouchername], [refno], [isselected], [selid], [selvtype], [partamt]) VALUES(@entryrefno, @date, @drcr, @ledgername, @debit, @credit, @ledgerid, @compid, 'True', @year, @slno, @narration, @taxtype, @taxper, 'Payment', @vouchername, @refno, 'False', '0', '', '0');"
                            cmd.Parameters.AddWithValue("@entryrefno", CInt(Label3.Text))
                            ' The date goes in as a month-first text string, not as a date
                            ' parameter, so the server must read it in that order.
                            cmd.Parameters.AddWithValue("@date", Format(DateEdit1.DateTime, "MM/dd/yyyy"))
                            cmd.Parameters.AddWithValue("@drcr", Trim(.Item("DrCrcol", n).Value))
                            cmd.Parameters.AddWithValue("@ledgername", Trim(.Item("detailscol", n).Value))
                            ' CDec fails on an empty or non-numeric debit or credit cell, and that
                            ' failure sends control to L0 and rolls back the whole voucher.
                            cmd.Parameters.AddWithValue("@debit", CDec(.Item("debitcol", n).Value))
                            cmd.Parameters.AddWithValue("@credit", CDec(.Item("creditcol", n).Value))
                            cmd.Parameters.AddWithValue("@ledgerid", .Item("ledgeridcol", n).Value)
                            cmd.Parameters.AddWithValue("@compid", MyCompanyID)
                            cmd.Parameters.AddWithValue("@year", CurAcYear)
                            cmd.Parameters.AddWithValue("@slno", n)
                            cmd.Parameters.AddWithValue("@narration", Trim(TextEdit4.Text))
                            ' Appending "" turns an empty tax-type cell into an empty string, so
                            ' the cell value never reaches the parameter as Nothing.
                            cmd.Parameters.AddWithValue("@taxtype", .Item("taxtypecol", n).Value & "")
                            cmd.Parameters.AddWithValue("@taxper", CDec(.Item("taxpercol", n).Value))
                            cmd.Parameters.AddWithValue("@vouchername", ComboBoxEdit5.Text)
                            cmd.Parameters.AddWithValue("@refno", Trim(TextEdit5.Text))
                            cmd.ExecuteNonQuery()
                            cmd.Parameters.Clear()
                            ' The ledger on each inserted row is flagged ismodified for this
                            ' company and year, inside the same transaction as the insert.
                            cmd.CommandText = "UPDATE ledgermastyear SET ismodified='True' WHERE ledgerid=@ledgerid and compid=@compid and year=@year"
                            cmd.Parameters.AddWithValue("@ledgerid", .Item("ledgeridcol", n).Value)
                            cmd.Parameters.AddWithValue("@compid", MyCompanyID)
                            cmd.Parameters.AddWithValue("@year", CurAcYear)
                            cmd.ExecuteNonQuery()
                        End With
                    End If
                Next
                ' CurBalance.LastDate receives only the voucher date. It is not given the
                ' connection or the transaction.
                CurBalance.LastDate(DateEdit1.DateTime)

            Else
                If HaveRight(Me.Name, "RModify") = False Then
                    MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "NO RIGHTS..!!")
                    trn.Rollback()
                    sqlCn.Dispose()
                    Exit Sub
                End If
                cmd.Parameters.Clear()
                cmd.Parameters.AddWithValue("@entryrefno", CInt(Label3.Text))
                cmd.Parameters.AddWithValue("@compid", MyCompanyID)
                cmd.Parameters.AddWithValue("@year", CurAcYear)
                ' The ledgers on the existing rows are flagged before those rows are deleted. A
                ' ledger that is dropped from the voucher still gets flagged, which could not
                ' happen if this join ran after the delete.
                cmd.CommandText = "Update LedgerMastYear SET IsModified = 'True' FROM LedgerMastYear INNER JOIN TransData ON LedgerMastYear.LedgerID = TransData.LedgerID WHERE transdata.ledgerid=ledgermastyear.ledgerid and (TransData.VoucherType = 'Payment') AND (TransData.EntryRefno = @entryrefno) AND (TransData.EntryDirectly = 'True') and TransData.CompID =@compid AND (TransData.Year =@year)"
                cmd.ExecuteNonQuery()

                ' Only the direct Payment rows of this number, company and year are removed. The
                ' loop below inserts the replacements under the same entryrefno, so the voucher
                ' keeps its number.
                cmd.CommandText = "DELETE from transdata WHERE entrydirectly='True' and entryrefno=@entryrefno and vouchertype='Payment' and compid=@compid and year=@year"
                cmd.ExecuteNonQuery()

                ' This is the same even-row insert and ledger flagging as the new-entry path, now
                ' writing the edited grid over the deleted rows.
                For n = 0 To DataGridView1.RowCount - 1  'LINE OF EACH TRANSACTION
                    If (n Mod 2) = 0 Then
                        With DataGridView1

                            cmd.Parameters.Clear()
                            cmd.CommandText = "INSERT INTO [dbo].[transdata] ([entryrefno], [date], [DrCr], [ledgername], [debit], [credit], [ledgerid],   [compid], [entrydirectly], [year], [slno], [narration], [taxtype], [taxper], [vouchertype], [vouchername], [refno], [isselected], [selid], [selvtype], [partamt]) VALUES(@entryrefno, @date, @drcr, @ledgername, @debit, @credit, @ledgerid, @compid, 'True', @year, @slno, @narration, @taxtype, @taxper, 'Payment', @vouchername, @refno, 'False', '0', '', '0');"
                            cmd.Parameters.AddWithValue("@entryrefno", CInt(Label3.Text))
                            cmd.Parameters.AddWithValue("@date", Format(DateEdit1.DateTime, "MM/dd/yyyy"))
                            cmd.Parameters.AddWithValue("@drcr", Trim(.Item("DrCrcol", n).Value))
                            cmd.Parameters.AddWithValue("@ledgername", Trim(.Item("detailscol", n).Value))
                            cmd.Parameters.AddWithValue("@debit", CDec(.Item("debitcol", n).Value))
                            cmd.Parameters.AddWithValue("@credit", CDec(.Item("creditcol", n).Value))
                            cmd.Parameters.AddWithValue("@ledgerid", .Item("ledgeridcol", n).Value)
                            cmd.Parameters.AddWithValue("@compid", MyCompanyID)
                            cmd.Parameters.AddWithValue("@year", CurAcYear)
                            cmd.Parameters.AddWithValue("@slno", n)
                            cmd.Parameters.AddWithValue("@narration", Trim(TextEdit4.Text))
                            cmd.Parameters.AddWithValue("@taxtype", .Item("taxtypecol", n).Value & "")
                            cmd.Parameters.AddWithValue("@taxper", CDec(.Item("taxpercol", n).Value))
                            cmd.Parameters.AddWithValue("@vouchername", ComboBoxEdit5.Text)
                            cmd.Parameters.AddWithValue("@refno", Trim(TextEdit5.Text))
                            cmd.ExecuteNonQuery()
                            cmd.Parameters.Clear()
                            cmd.CommandText = "UPDATE ledgermastyear SET ismodified='True' WHERE ledgerid=@ledgerid and compid=@compid and year=@year"
                            cmd.Parameters.AddWithValue("@ledgerid", .Item("ledgeridcol", n).Value)
                            cmd.Parameters.AddWithValue("@compid", MyCompanyID)
                            cmd.Parameters.AddWithValue("@year", CurAcYear)
                            cmd.ExecuteNonQuery()
                        End With
                    End If
                Next
                CurBalance.LastDate(DateEdit1.DateTime)

            End If
        Else
            ' A voucher made outside this form cannot be saved from here. The user is told in both
            ' the status bar and a message box, and the transaction is rolled back without any
            ' write.
            ToolStripStatusLabel1.Text = "THIS PAYMENT ENTRY MADE BY INVENTORY SECTION..! NOT ABLE TO MODIFY DIRECTLY FROM HERE...!!"
            Timer1.Enabled = True

            MessageBox.Show("THIS PAYMENT ENTRY MADE BY INVENTORY SECTION..! NOT ABLE TO MODIFY DIRECTLY FROM HERE...!!", "NOT ABLE TO DELETE..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)

            trn.Rollback()
            sqlCn.Dispose()
            Exit Sub
        End If

        ' The commit is reached only after every statement has succeeded. Any earlier failure has
        ' already jumped to L0.
        trn.Commit()
        trn = Nothing
        cmd = Nothing
        sqlCn.Close()
        sqlCn.Dispose()
        MsgBox("Saved Successfully..!!")
        ToolStripSplitButton1.PerformClick()

        ' Without this Exit Sub, the success path would fall through into the L0 rollback code.
        Exit Sub
L0:
        ' trn is Nothing when Open or BeginTransaction failed, so the test avoids calling Rollback
        ' on a transaction that was never begun.
        If trn IsNot Nothing Then trn.Rollback()
        If sqlCn IsNot Nothing Then sqlCn.Dispose()
        MsgBox(Err.Number & " - " & Err.Description)
    End Sub

    ''' <summary>
    ''' Refills ComboBoxEdit2 with each distinct payment entry number for the company and year,
    ''' newest first. The list is cleared only when the query returns rows, so with no rows the old
    ''' items stay.
    ''' </summary>
    Private Sub ComboBoxEdit2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit2.Click
        Try

            Dim CnString As String = ConfigurationManager.AppSettings("MyConnectionString")

            Using sqlCn As New SqlClient.SqlConnection(CnString)
            sqlCn.Open()

            Dim sqlCmd As New SqlClient.SqlCommand("SELECT entryrefno FROM transdata WHERE vouchertype='Payment' and year=@year and compid=@compid group by entryrefno ORDER BY entryrefno DESC", sqlCn)
            sqlCmd.Parameters.AddWithValue("@year", CurAcYear)
            sqlCmd.Parameters.AddWithValue("@compid", MyCompanyID)

            ' The reader is closed explicitly, and the Using block disposes the connection even
            ' when an exception jumps to the Catch.
            Dim reader As SqlClient.SqlDataReader = sqlCmd.ExecuteReader
            If reader.HasRows Then
                ComboBoxEdit2.Properties.Items.Clear()
                While reader.Read()
                    ComboBoxEdit2.Properties.Items.Add(reader("entryrefno"))
                End While
            End If
            reader.Close()
            End Using
        Catch oException As Exception
            MsgBox(Err.Description & " - " & Err.Number)
        End Try
    End Sub

    ''' <summary>
    ''' Hides GroupControl5 and returns focus to the date editor.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton2.Click
        DateEdit1.Focus()
        GroupControl5.Visible = False
    End Sub

    ''' <summary>
    ''' Deletes every direct row of the voucher in Label3 inside one transaction. The confirmation
    ''' runs before any connection is opened, so answering No touches nothing.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click

        On Error GoTo L0
        If MsgBox("Are You Sure to DELETE this Entry..??", vbYesNo, "DELETE,,?!") = vbNo Then
            Exit Sub
        End If


        Dim CnString As String = ConfigurationManager.AppSettings("MyConnectionString")

        Dim sqlCn As New SqlClient.SqlConnection(CnString)
        sqlCn.Open()

        Dim cmd As New SqlClient.SqlCommand
        cmd.Connection = sqlCn
        Dim trn As SqlClient.SqlTransaction
        trn = sqlCn.BeginTransaction
        cmd.Transaction = trn

        If DirectEntry = True Then
            ' The RDelete right is checked after the transaction begins, so a refusal has to roll
            ' back and dispose the connection.
            If HaveRight(Me.Name, "RDelete") = False Then
                MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "NO RIGHTS..!!")
                trn.Rollback()
                sqlCn.Dispose()
                Exit Sub
            End If
            cmd.Parameters.Clear()
            cmd.Parameters.AddWithValue("@entryrefno", CInt(Label3.Text))
            cmd.Parameters.AddWithValue("@compid", MyCompanyID)
            cmd.Parameters.AddWithValue("@year", CurAcYear)
            ' The ledgers used by the voucher are flagged before the rows go, because after the
            ' delete the join would find no rows to flag.
            cmd.CommandText = "Update LedgerMastYear SET IsModified = 'True' FROM LedgerMastYear INNER JOIN TransData ON LedgerMastYear.LedgerID = TransData.LedgerID WHERE transdata.ledgerid=ledgermastyear.ledgerid and (TransData.VoucherType = 'Payment') AND (TransData.EntryRefno = @entryrefno) AND (TransData.EntryDirectly = 'True') and TransData.CompID =@compid AND (TransData.Year =@year)"
            cmd.ExecuteNonQuery()

            cmd.CommandText = "DELETE from transdata WHERE entrydirectly='True' and entryrefno=@entryrefno and vouchertype='Payment' and compid=@compid and year=@year"
            cmd.ExecuteNonQuery()
        Else
            ' A voucher that is not a direct entry is left untouched. The user sees a message, and
            ' the open transaction is rolled back.
            ToolStripStatusLabel1.Text = "THIS PAYMENT ENTRY MADE BY INVENTORY SECTION..! NOT ABLE TO DELETE DIRECTLY FROM HERE...!!"
            Timer1.Enabled = True

            MessageBox.Show("THIS PAYMENT ENTRY MADE BY INVENTORY SECTION..! NOT ABLE TO DELETE DIRECTLY FROM HERE...!!", "NOT ABLE TO DELETE..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)

            trn.Rollback()
            sqlCn.Dispose()
            Exit Sub
        End If

        ' Commit happens only once the flag update and the delete have both run. After it,
        ' ToolStripSplitButton1 is triggered just as it is after a save.
        trn.Commit()
        trn = Nothing
        cmd = Nothing
        sqlCn.Close()
        sqlCn.Dispose()
        MsgBox("Deleted Successfully..!!")
        ToolStripSplitButton1.PerformClick()
        Exit Sub
L0:
        If trn IsNot Nothing Then trn.Rollback()
        If sqlCn IsNot Nothing Then sqlCn.Dispose()
        MsgBox(Err.Number & " - " & Err.Description)
    End Sub

    ''' <summary>
    ''' Lists each distinct ledger name and id pair used in payments for the company and year,
    ''' adding each pair as a LedList item. When rows exist, ComboBoxEdit4 is cleared too, so its
    ''' entry numbers from an earlier ledger choice do not remain.
    ''' </summary>
    Private Sub ComboBoxEdit3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit3.Click

        Try
            Dim CnString As String = ConfigurationManager.AppSettings("MyConnectionString")

            Using sqlCn As New SqlClient.SqlConnection(CnString)
            sqlCn.Open()

            Dim sqlCmd As New SqlClient.SqlCommand("SELECT ledgername, ledgerid FROM transdata WHERE vouchertype='Payment' and year=@year and compid=@compid group by ledgername, ledgerid", sqlCn)
            sqlCmd.Parameters.AddWithValue("@year", CurAcYear)
            sqlCmd.Parameters.AddWithValue("@compid", MyCompanyID)

            Dim reader As SqlClient.SqlDataReader = sqlCmd.ExecuteReader
            If reader.HasRows Then
                ComboBoxEdit3.Properties.Items.Clear()
                ComboBoxEdit4.Properties.Items.Clear()
                While reader.Read()
                    ComboBoxEdit3.Properties.Items.Add(New LedList(reader("ledgername"), reader("ledgerid")))
                End While
            End If
            reader.Close()
            End Using
        Catch oException As Exception
            MsgBox(Err.Description & " - " & Err.Number)
        End Try

    End Sub

    ''' <summary>
    ''' Lists the payment entry numbers that contain ledger SelLedID for the company and year. It
    ''' does nothing while ComboBoxEdit3 is empty, and the list is not sorted.
    ''' </summary>
    Private Sub ComboBoxEdit4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit4.Click

        If ComboBoxEdit3.Text = "" Then Exit Sub
        Try
            Dim CnString As String = ConfigurationManager.AppSettings("MyConnectionString")

            Using sqlCn As New SqlClient.SqlConnection(CnString)
            sqlCn.Open()

            Dim sqlCmd As New SqlClient.SqlCommand("SELECT entryrefno FROM transdata WHERE ledgerid=@ledgerid and vouchertype='Payment' and year=@year and compid=@compid group by entryrefno", sqlCn)
            sqlCmd.Parameters.AddWithValue("@ledgerid", SelLedID)
            sqlCmd.Parameters.AddWithValue("@year", CurAcYear)
            sqlCmd.Parameters.AddWithValue("@compid", MyCompanyID)

            Dim reader As SqlClient.SqlDataReader = sqlCmd.ExecuteReader
            If reader.HasRows Then
                ComboBoxEdit4.Properties.Items.Clear()
                While reader.Read()
                    ComboBoxEdit4.Properties.Items.Add(reader("entryrefno"))
                End While
            End If
            reader.Close()
            End Using
        Catch oException As Exception
            MsgBox(Err.Description & " - " & Err.Number)
        End Try
    End Sub

End Class
