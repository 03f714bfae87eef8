' Saves, modifies and deletes receipt vouchers in the transdata table, and fills the lookup combo
' boxes used to pick a receipt. Save and delete each open their own connection and transaction,
' check the user's right, write, then commit, or roll back on every other way out. Shared form
' state steers them: modkey chooses between a new and a modified entry, DirectEntry decides
' whether editing is allowed here, and Label3 holds the entry reference number that keys every
' statement. Every change to transdata also sets ismodified on the affected ledgers' yearly rows.
' The lookup handlers read only the current year and company.
Imports System.Object
Imports System.Configuration
Imports System.Windows.Forms
Imports System.Data.SqlClient
Imports System.DBNull

Partial Public Class AcReceipt
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes the voucher shown on the form into transdata inside one transaction. A new entry gets
    ''' a fresh reference number and its rows inserted, while a modified entry has its old rows
    ''' flagged and deleted before the grid is inserted again.
    ''' </summary>
    Private Sub ButtonSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        ' Any runtime error jumps to L0, which rolls back everything written so far in this call;
        ' that includes a failed CDec on a blank grid cell or a failed insert.
        On Error GoTo L0
        Dim myCommand As SqlCommand
        Dim connectionString As String
        Dim ConString As SqlConnection
        Dim i As Integer = 0
        Dim MyRowNo As Integer

        connectionString = ConfigurationManager.AppSettings("MyConnectionString")
        ConString = New SqlConnection(connectionString)
        ConString.Open()
        myCommand = New SqlCommand
        myCommand.Connection = ConString
        Dim SqlTrans As SqlTransaction
        ' All statements below run on this one transaction, so the rows of a voucher are saved all
        ' together or not at all.
        SqlTrans = ConString.BeginTransaction
        myCommand.Transaction = SqlTrans

        ' An empty voucher name is replaced here, before it is stored in vouchername for every
        ' row.
        If ComboBoxEdit7.Text = "" Then
            ComboBoxEdit7.Text = "Receipt"
        End If

        ' The new number is fetched and shown in Label3 before the rights and DirectEntry checks.
        ' Label3 therefore keeps the new number even when the save stops there and rolls back.
        ' Label3 is also the key the inserts use.
        If modkey = False Then  '' for new entry
            ReceiptEntryRefNo = LoadReceiptNo()
            Label3.Text = ReceiptEntryRefNo
        End If

        ' Only entries flagged as direct are written here; others take the message branch below
        ' and nothing is saved.
        If DirectEntry = True Then
            If modkey = False Then  '' for new entry
                If HaveRight(Me.Name, "RSave") = False Then
                    MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Critical, "NO RIGHTS..!!")
                    SqlTrans.Rollback()
                    ConString.Dispose()
                    Exit Sub
                End If
                ' Only even grid indexes are written. With four grid rows, rows 0 and 2 are
                ' inserted with slno 0 and 2, so slno keeps the grid index rather than a running
                ' count.
                For MyRowNo = 0 To DataGridView1.RowCount - 1
                    If MyRowNo Mod 2 = 0 Then
                        With DataGridView1
                            myCommand.Parameters.Clear()
                            ' Date, company id, year and row index are built into the SQL text,
                            ' the date as an MM/dd/yyyy literal, while grid and text box values go
                            ' in as parameters.
                            myCommand.CommandText = "INSERT INTO [dbo].[transdata] ([entryrefno], [date], [DrCr], [ledgername], [debit], [credit], [ledgerid],   [compid], [entrydirectly], [year], [slno], [narration], [taxtype], [taxper], [vouchertype], [vouchername], [refno], [isselected], [selid], [selvtype], [partamt]) VALUES(@EntryRefNo, '" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "', @DrCr, @LedgerName, @Debit, @Credit, @LedgerID, " & GeneralSetting.MyCompanyID & ", 'True', '" & CurAcYear & "', " & MyRowNo & ", @Narration, @TaxType, @TaxPer, 'Receipt', @VoucherName, @RefNo, 'False', '0', '', '0');"
                            myCommand.Parameters.AddWithValue("@EntryRefNo", Label3.Text)
                            myCommand.Parameters.AddWithValue("@DrCr", Trim(.Item("DrCrcol", MyRowNo).Value))
                            myCommand.Parameters.AddWithValue("@LedgerName", Trim(.Item("detailscol", MyRowNo).Value))
                            ' CDec fails on an empty or non-numeric cell, which sends control to
                            ' L0 and undoes the whole voucher.
                            myCommand.Parameters.AddWithValue("@Debit", CDec(.Item("debitcol", MyRowNo).Value))
                            myCommand.Parameters.AddWithValue("@Credit", CDec(.Item("creditcol", MyRowNo).Value))
                            myCommand.Parameters.AddWithValue("@LedgerID", .Item("ledgeridcol", MyRowNo).Value)
                            myCommand.Parameters.AddWithValue("@Narration", Trim(TextEdit4.Text))
                            ' Prefixing "" turns a Nothing cell into an empty string, so this
                            ' parameter is not passed as Nothing.
                            myCommand.Parameters.AddWithValue("@TaxType", "" & .Item("taxtypecol", MyRowNo).Value)
                            myCommand.Parameters.AddWithValue("@TaxPer", CDec(.Item("taxpercol", MyRowNo).Value))
                            myCommand.Parameters.AddWithValue("@VoucherName", ComboBoxEdit7.Text)
                            myCommand.Parameters.AddWithValue("@RefNo", Trim(TextEdit14.Text))
                            myCommand.ExecuteNonQuery()
                            ' The command object is reused, so the insert's parameters are cleared
                            ' before the update adds its own @LedgerID.
                            myCommand.Parameters.Clear()

                            ' Flags the ledger's yearly row for the current company and year once
                            ' a transaction for it has been written.
                            myCommand.CommandText = "UPDATE ledgermastyear SET ismodified='True' WHERE ledgerid=@LedgerID and compid=" & GeneralSetting.MyCompanyID & " and year='" & CurAcYear & "'"
                            myCommand.Parameters.AddWithValue("@LedgerID", .Item("ledgeridcol", MyRowNo).Value)
                            myCommand.ExecuteNonQuery()

                        End With
                    End If
                Next
                ' LastDate receives the voucher date after all rows are written and before the
                ' commit.
                LastDate(DateEdit1.DateTime)
            Else
                ' Changing an existing voucher needs the RModify right, separate from RSave for
                ' new entries.
                If HaveRight(Me.Name, "RModify") = False Then
                    MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Critical, "NO RIGHTS..!!")
                    SqlTrans.Rollback()
                    ConString.Dispose()
                    Exit Sub
                End If

                ''modify 
                ''delete all transaction of the voucher by passing the Entry ref no
                myCommand.Parameters.Clear()
                ' Label3 holds the reference number of the voucher being edited and is the only
                ' key tying the old rows to it.
                myCommand.Parameters.AddWithValue("@EntryRefNo", Label3.Text)
                ' Runs before the delete because it finds the ledgers through the existing
                ' transdata rows. Ledgers dropped from the voucher are flagged only here, while
                ' ledgers still in the grid are flagged again during the reinsert.
                myCommand.CommandText = "Update LedgerMastYear SET IsModified = 'True' " _
                & "FROM LedgerMastYear INNER JOIN TransData ON LedgerMastYear.LedgerID = TransData.LedgerID " _
                & "WHERE transdata.ledgerid=ledgermastyear.ledgerid and (TransData.VoucherType = 'Receipt') " _
                & "AND (TransData.EntryRefno = @EntryRefNo) AND (TransData.EntryDirectly = 'True') " _
                & "and TransData.CompID =" & GeneralSetting.MyCompanyID & " AND (TransData.Year ='" & CurAcYear & "')"
                myCommand.ExecuteNonQuery()

                ' Removes only direct Receipt rows of the current company and year under this
                ' number, so rows of other voucher types that share the number stay.
                myCommand.CommandText = "DELETE from transdata WHERE entrydirectly='True' and entryrefno=@EntryRefNo and vouchertype='Receipt' and compid=" & GeneralSetting.MyCompanyID & " and year='" & CurAcYear & "'"
                myCommand.ExecuteNonQuery()

                ''insert again the new datas
                For MyRowNo = 0 To DataGridView1.RowCount - 1
                    ' Same even-row rule and statements as the new-entry loop; both loops must be
                    ' changed together when columns change.
                    If MyRowNo Mod 2 = 0 Then
                        With DataGridView1
                            myCommand.Parameters.Clear()
                            myCommand.CommandText = "INSERT INTO [dbo].[transdata] ([entryrefno], [date], [DrCr], [ledgername], [debit], [credit], [ledgerid],   [compid], [entrydirectly], [year], [slno], [narration], [taxtype], [taxper], [vouchertype], [vouchername], [refno], [isselected], [selid], [selvtype], [partamt]) VALUES(@EntryRefNo, '" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "', @DrCr, @LedgerName, @Debit, @Credit, @LedgerID, " & GeneralSetting.MyCompanyID & ", 'True', '" & CurAcYear & "', " & MyRowNo & ", @Narration, @TaxType, @TaxPer, 'Receipt', @VoucherName, @RefNo, 'False', '0', '', '0');"
                            myCommand.Parameters.AddWithValue("@EntryRefNo", Label3.Text)
                            myCommand.Parameters.AddWithValue("@DrCr", Trim(.Item("DrCrcol", MyRowNo).Value))
                            myCommand.Parameters.AddWithValue("@LedgerName", Trim(.Item("detailscol", MyRowNo).Value))
                            myCommand.Parameters.AddWithValue("@Debit", CDec(.Item("debitcol", MyRowNo).Value))
                            myCommand.Parameters.AddWithValue("@Credit", CDec(.Item("creditcol", MyRowNo).Value))
                            myCommand.Parameters.AddWithValue("@LedgerID", .Item("ledgeridcol", MyRowNo).Value)
                            myCommand.Parameters.AddWithValue("@Narration", Trim(TextEdit4.Text))
                            myCommand.Parameters.AddWithValue("@TaxType", "" & .Item("taxtypecol", MyRowNo).Value)
                            myCommand.Parameters.AddWithValue("@TaxPer", CDec(.Item("taxpercol", MyRowNo).Value))
                            myCommand.Parameters.AddWithValue("@VoucherName", ComboBoxEdit7.Text)
                            myCommand.Parameters.AddWithValue("@RefNo", Trim(TextEdit14.Text))
                            myCommand.ExecuteNonQuery()
                            myCommand.Parameters.Clear()

                            myCommand.CommandText = "UPDATE ledgermastyear SET ismodified='True' WHERE ledgerid=@LedgerID and compid=" & GeneralSetting.MyCompanyID & " and year='" & CurAcYear & "'"
                            myCommand.Parameters.AddWithValue("@LedgerID", .Item("ledgeridcol", MyRowNo).Value)
                            myCommand.ExecuteNonQuery()

                        End With
                    End If
                Next
                LastDate(DateEdit1.DateTime)

            End If

        Else
            ' Entries not made directly are refused. The status text is set, Timer1 is switched
            ' on, and the open transaction is rolled back unused.
            ToolStripStatusLabel1.Text = "THIS RECEIPT ENTRY MADE BY INVENTORY SECTION..! NOT ABLE TO MODIFY DIRECTLY FROM HERE...!!"
            Timer1.Enabled = True
            MessageBox.Show("THIS RECEIPT ENTRY MADE BY INVENTORY SECTION..! NOT ABLE TO MODIFY DIRECTLY FROM HERE...!!", "NOT ABLE TO DELETE..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
            SqlTrans.Rollback()
            ConString.Dispose()
            Exit Sub
        End If


        ' Reached only after every insert and flag statement has succeeded.
        SqlTrans.Commit()
        MsgBox("Saved Successfully..!!", MsgBoxStyle.OkOnly)
        ' Clearing SqlTrans keeps L0 from trying to roll back a transaction that has already
        ' committed if a later line fails.
        SqlTrans = Nothing
        myCommand = Nothing
        ConString.Close()
        ConString.Dispose()
        ' Runs ToolStripSplitButton1's click handler from code once the save is finished.
        ToolStripSplitButton1.PerformClick()
        Exit Sub

L0:
        ' Either object may still be Nothing if the error came before it was created.
        If SqlTrans IsNot Nothing Then SqlTrans.Rollback()
        If ConString IsNot Nothing Then ConString.Dispose()
        MsgBox(Err.Number & " - " & Err.Description)

    End Sub

    ''' <summary>
    ''' Lists the distinct receipt reference numbers of the current year and company, in descending
    ''' order of entryrefno.
    ''' </summary>
    Private Sub ComboBoxEdit2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit2.Click
        Dim myCommand As SqlCommand
        Dim connectionString As String
        Dim ConString As SqlConnection
        Dim myReader As SqlDataReader

        Try
            connectionString = ConfigurationManager.AppSettings("MyConnectionString")
            ConString = New SqlConnection(connectionString)
            ConString.Open()
            myCommand = New SqlCommand("SELECT entryrefno FROM transdata WHERE vouchertype='Receipt' and year='" & CurAcYear & "' and compid=" & GeneralSetting.MyCompanyID & " group by entryrefno ORDER BY entryrefno DESC", ConString)
            myReader = myCommand.ExecuteReader()
            ' The list is cleared only when the query returns rows, so an empty result leaves the
            ' previous items in place.
            If (myReader.HasRows) Then
                ComboBoxEdit2.Properties.Items.Clear()
                While myReader.Read
                    ComboBoxEdit2.Properties.Items.Add(myReader.Item("entryrefno"))
                End While
            End If
        Catch ex As Exception
            MsgBox(Err.Description & " - " & Err.Number)
        Finally
            ' Runs on success and on failure, closing the reader before its connection is
            ' disposed.
            If myReader IsNot Nothing Then myReader.Close()
            If ConString IsNot Nothing Then ConString.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Hides GroupControl5 and puts focus back on the date field.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton2.Click
        DateEdit1.Focus()
        GroupControl5.Visible = False
    End Sub

    ''' <summary>
    ''' Deletes the whole voucher named in Label3 after a Yes/No prompt whose default button is No.
    ''' The steps mirror the modify path of the save.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        On Error GoTo L0
        Dim MD As MsgBoxResult = MsgBox("Are You Sure to DELETE this Entry..??", MsgBoxStyle.YesNo Or MsgBoxStyle.Critical Or MsgBoxStyle.DefaultButton2, "DELETE,,?!")
        If MD = vbNo Then
            Exit Sub
        End If

        Dim myCommand As SqlCommand
        Dim connectionString As String
        Dim ConString As SqlConnection
        connectionString = ConfigurationManager.AppSettings("MyConnectionString")
        ConString = New SqlConnection(connectionString)
        ConString.Open()
        myCommand = New SqlCommand
        myCommand.Connection = ConString
        Dim SqlTrans As SqlTransaction
        SqlTrans = ConString.BeginTransaction
        myCommand.Transaction = SqlTrans

        If DirectEntry = True Then
            ' The rights check runs inside the open transaction, so a refusal rolls it back before
            ' any statement has run.
            If HaveRight(Me.Name, "RDelete") = False Then
                MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Critical, "NO RIGHTS..!!")
                SqlTrans.Rollback()
                ConString.Dispose()
                Exit Sub
            End If

            myCommand.Parameters.Clear()
            myCommand.Parameters.AddWithValue("@EntryRefNo", Label3.Text)
            ' Flags the ledgers before the delete, since it joins through the rows about to be
            ' removed.
            myCommand.CommandText = "Update LedgerMastYear SET IsModified = 'True' " _
                              & "FROM LedgerMastYear INNER JOIN TransData ON LedgerMastYear.LedgerID = TransData.LedgerID " _
                              & "WHERE transdata.ledgerid=ledgermastyear.ledgerid and (TransData.VoucherType = 'Receipt') " _
                              & "AND (TransData.EntryRefno = @EntryRefNo) AND (TransData.EntryDirectly = 'True') " _
                              & "and TransData.CompID =" & GeneralSetting.MyCompanyID & " AND (TransData.Year ='" & CurAcYear & "')"
            myCommand.ExecuteNonQuery()

            ' Uses the same filter as the save's modify path: direct Receipt rows for this number,
            ' company and year.
            myCommand.CommandText = "DELETE from transdata WHERE entrydirectly='True' and entryrefno=@EntryRefNo and vouchertype='Receipt' and compid=" & GeneralSetting.MyCompanyID & " and year='" & CurAcYear & "'"
            myCommand.ExecuteNonQuery()
        Else
            ' Vouchers not entered directly cannot be deleted here; the transaction is rolled back
            ' untouched.
            ToolStripStatusLabel1.Text = "THIS RECEIPT ENTRY MADE BY INVENTORY SECTION..! NOT ABLE TO DELETE DIRECTLY FROM HERE...!!"
            Timer1.Enabled = True
            MessageBox.Show("THIS RECEIPT ENTRY MADE BY INVENTORY SECTION..! NOT ABLE TO DELETE DIRECTLY FROM HERE...!!", "NOT ABLE TO DELETE..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
            SqlTrans.Rollback()
            ConString.Dispose()
            Exit Sub
        End If


        ' The flag update and the delete become permanent together, or neither does.
        SqlTrans.Commit()
        MsgBox("Deleted Successfully..!!", MsgBoxStyle.OkOnly)
        ' As in the save, clearing SqlTrans stops L0 from rolling back an already committed
        ' delete.
        SqlTrans = Nothing
        myCommand = Nothing
        ConString.Close()
        ConString.Dispose()
        ToolStripSplitButton1.PerformClick()
        Exit Sub

L0:
        If SqlTrans IsNot Nothing Then SqlTrans.Rollback()
        If ConString IsNot Nothing Then ConString.Dispose()
        MsgBox(Err.Number & " - " & Err.Description)
    End Sub

    ''' <summary>
    ''' Fills ComboBoxEdit3 with each distinct ledger name and id pair used in receipts of the
    ''' current year and company, each pair wrapped in a LedList item.
    ''' </summary>
    Private Sub ComboBoxEdit3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit3.Click
        Dim myCommand As SqlCommand
        Dim connectionString As String
        Dim ConString As SqlConnection
        Dim myReader As SqlDataReader

        Try
            connectionString = ConfigurationManager.AppSettings("MyConnectionString")
            ConString = New SqlConnection(connectionString)
            ConString.Open()
            myCommand = New SqlCommand("SELECT ledgername, ledgerid FROM transdata WHERE vouchertype='Receipt' and year='" & CurAcYear & "' and compid=" & GeneralSetting.MyCompanyID & " group by ledgername, ledgerid", ConString)
            myReader = myCommand.ExecuteReader()
            If (myReader.HasRows) Then
                ComboBoxEdit3.Properties.Items.Clear()
                ' ComboBoxEdit4 is emptied too, so reference numbers from the previously chosen
                ' ledger do not stay listed.
                ComboBoxEdit4.Properties.Items.Clear()
                While myReader.Read
                    ComboBoxEdit3.Properties.Items.Add(New LedList(myReader.Item("ledgername"), myReader.Item("ledgerid")))
                End While
            End If
        Catch ex As Exception
            MsgBox(Err.Description & " - " & Err.Number)
        Finally
            If myReader IsNot Nothing Then myReader.Close()
            If ConString IsNot Nothing Then ConString.Dispose()
        End Try


    End Sub

    ''' <summary>
    ''' Lists the reference numbers of receipts that involve ledger SelLedID. Nothing is queried
    ''' while ComboBoxEdit3 is empty.
    ''' </summary>
    Private Sub ComboBoxEdit4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit4.Click
        If ComboBoxEdit3.Text = "" Then
            Exit Sub
        End If
        Dim myCommand As SqlCommand
        Dim connectionString As String
        Dim ConString As SqlConnection
        Dim myReader As SqlDataReader

        Try
            connectionString = ConfigurationManager.AppSettings("MyConnectionString")
            ConString = New SqlConnection(connectionString)
            ConString.Open()
            ' SelLedID is placed directly into the SQL text, so it must already hold the chosen
            ' ledger's id when this runs.
            myCommand = New SqlCommand("SELECT entryrefno FROM transdata WHERE ledgerid=" & SelLedID & " and vouchertype='Receipt' and year='" & CurAcYear & "' and compid=" & GeneralSetting.MyCompanyID & " group by entryrefno", ConString)
            myReader = myCommand.ExecuteReader()
            ' As in the other lookups, an empty result leaves the old items in the list.
            If (myReader.HasRows) Then
                ComboBoxEdit4.Properties.Items.Clear()
                While myReader.Read
                    ComboBoxEdit4.Properties.Items.Add(myReader.Item("entryrefno"))
                End While
            End If
        Catch ex As Exception
            MsgBox(Err.Description & " - " & Err.Number)
        Finally
            If myReader IsNot Nothing Then myReader.Close()
            If ConString IsNot Nothing Then ConString.Dispose()
        End Try
    End Sub

End Class
