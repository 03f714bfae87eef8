' Saves, deletes and looks up debit note vouchers stored as rows in transdata, flagging each
' affected ledger's ledgermastyear row as modified along the way. The save and delete handlers
' open their own connection from the MyConnectionString app setting and run every statement in one
' SqlTransaction, so a runtime error rolls the whole voucher back. In modify mode, save flags and
' deletes the old rows for the reference number held in Label3, then reinserts from the grid.
' Delete uses that same flag-then-delete pair without the reinsert. The handlers depend on shared
' form state: modkey selects new versus modify, DirectEntry permits or refuses writes, and
' SelLedID filters the entry number lookup.
Imports System.Data.SqlClient
Imports System.Configuration

Partial Public Class AcDBNote
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Uses On Error GoTo, so any failure after the transaction begins, such as a bad cell
    ''' conversion or a SQL error, jumps to ErrorHandle and rolls back every insert and update made
    ''' so far.
    ''' </summary>
    Private Sub ButtonSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        On Error GoTo ErrorHandle
        Dim MyCon As String
        Dim sqlConnection1 As SqlConnection
        Dim command As SqlCommand
        Dim i As Integer = 0
        Dim myTrans As SqlTransaction
        Dim J As Integer

        MyCon = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        sqlConnection1 = New SqlConnection(MyCon)
        sqlConnection1.Open()
        command = New SqlCommand
        command.Connection = sqlConnection1
        ' Each statement below runs through this one command, so its Transaction property must be
        ' set to match the transaction open on the connection.
        myTrans = sqlConnection1.BeginTransaction
        command.Transaction = myTrans


        ' An empty voucher name falls back to "Debit Note" before it is bound to @vouchername on
        ' each inserted row.
        If ComboBoxEdit5.Text = "" Then
            ComboBoxEdit5.Text = "Debit Note"
        Else

        End If
        ' A new entry gets a fresh number from LoadDbNoteNo, shown in Label3. Label3 then supplies
        ' @entryrefno everywhere. In modify mode Label3 keeps the loaded number, so the delete and
        ' the reinsert target the same entry.
        If modkey = False Then
            DbNoteEntryRefNo = LoadDbNoteNo()
            Label3.Text = DbNoteEntryRefNo
        Else

        End If


        ' When DirectEntry is False, no command runs, but the empty transaction is still committed
        ' below and no success message appears.
        If DirectEntry = True Then
            If modkey = False Then
                ' The rights check runs after the transaction has started, so a refusal rolls back
                ' and closes the connection before it exits; nothing has been written yet.
                If GeneralSetting.HaveRight(Me.Name, "RSave") = False Then
                    MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
                    myTrans.Rollback()
                    sqlConnection1.Close()
                    Exit Sub
                End If


                ' Only even grid indexes are stored, and slno takes the grid index rather than a
                ' running count. For example, five rows write rows 0, 2 and 4 with slno 0, 2 and
                ' 4.
                For J = 0 To DataGridView1.RowCount - 1
                    With Me.DataGridView1
                        If J Mod 2 = 0 Then
                            ' The fixed literals entrydirectly 'True' and vouchertype 'Debit Note'
                            ' are the values the modify, delete and lookup queries filter on, so
                            ' rows written here are the ones those paths find again.
                            command.CommandText = "INSERT INTO [dbo].[transdata] ([entryrefno], [date], [DrCr], [ledgername], [debit], [credit], [ledgerid], " & _
                          "  [compid], [entrydirectly], [year], [slno], [narration], [taxtype], [taxper], [vouchertype], [vouchername], [refno], " & _
                          "[isselected], [selid], [selvtype], [partamt]) VALUES(@entryrefno, @date, @drcr, @ledgername, @debit, @credit, @ledgerid, " & _
                          "@compid, 'True', @year, @slno, @narration, @taxtype, @taxper, 'Debit Note', @vouchername, @refno, 'False', '0', '', '0');"
                            ' Parameters are cleared on each pass because the same command
                            ' alternates between this insert and the ledger update, which use
                            ' different parameter sets.
                            command.Parameters.Clear()
                            command.Parameters.AddWithValue("@entryrefno", Me.Label3.Text)
                            ' The date is sent as a month-first text string, not a DateTime, so
                            ' the server must read that format correctly.
                            command.Parameters.AddWithValue("@date", Format(Me.DateEdit1.DateTime, "MM/dd/yyyy"))
                            command.Parameters.AddWithValue("@drcr", Trim(.Item("DrCrcol", J).Value))
                            command.Parameters.AddWithValue("@ledgername", Trim(.Item("detailscol", J).Value))
                            ' CDec throws on a blank or non-numeric cell. That sends control to
                            ' ErrorHandle and cancels the whole save, not just this row.
                            command.Parameters.AddWithValue("@debit", CDec(.Item("debitcol", J).Value))
                            command.Parameters.AddWithValue("@credit", CDec(.Item("creditcol", J).Value))
                            command.Parameters.AddWithValue("@ledgerid", .Item("ledgeridcol", J).Value)
                            command.Parameters.AddWithValue("@compid", GeneralSetting.MyCompanyID)
                            command.Parameters.AddWithValue("@year", CompSetModule.CurAcYear)
                            command.Parameters.AddWithValue("@slno", J)
                            command.Parameters.AddWithValue("@narration", Trim(TextEdit4.Text))
                            ' Concatenating an empty string turns an empty (Nothing) cell into ""
                            ' instead of a missing value.
                            command.Parameters.AddWithValue("@taxtype", .Item("taxtypecol", J).Value & "")
                            command.Parameters.AddWithValue("@taxper", CDec(.Item("taxpercol", J).Value))
                            command.Parameters.AddWithValue("@vouchername", ComboBoxEdit5.Text)
                            command.Parameters.AddWithValue("@refno", Trim(TextEdit5.Text))

                            command.ExecuteNonQuery()

                            ' Flags the ledger of every row just inserted for the current company
                            ' and year. The three parameters are rebound because the insert's set
                            ' was cleared.
                            command.CommandText = "UPDATE ledgermastyear SET ismodified='True' WHERE ledgerid=@ledgerid and compid=@compid and year=@year"
                            command.Parameters.Clear()
                            command.Parameters.AddWithValue("@ledgerid", .Item("ledgeridcol", J).Value)
                            command.Parameters.AddWithValue("@compid", GeneralSetting.MyCompanyID)
                            command.Parameters.AddWithValue("@year", CompSetModule.CurAcYear)

                            command.ExecuteNonQuery()

                        End If
                    End With

                Next J


                ' Runs only after all rows for a new entry have been written, using the voucher's
                ' date.
                CurBalance.LastDate(Me.DateEdit1.DateTime)
            Else
                If GeneralSetting.HaveRight(Me.Name, "RModify") = False Then
                    MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
                    myTrans.Rollback()
                    sqlConnection1.Close()
                    Exit Sub
                End If
                ' Old rows are flagged before they are deleted, because this join finds nothing
                ' once they are gone. A ledger dropped from the grid during editing is still
                ' marked modified.
                command.CommandText = "Update LedgerMastYear SET IsModified = 'True' FROM LedgerMastYear " & _
                 "INNER JOIN TransData ON LedgerMastYear.LedgerID = TransData.LedgerID WHERE transdata.ledgerid=ledgermastyear.ledgerid and (TransData.VoucherType = 'Debit Note') " & _
                " AND (TransData.EntryRefno = @entryrefno) AND (TransData.EntryDirectly = 'True') and TransData.CompID =@compid AND (TransData.Year =@year)"
                command.Parameters.Clear()
                command.Parameters.AddWithValue("@entryrefno", Me.Label3.Text)
                command.Parameters.AddWithValue("@compid", GeneralSetting.MyCompanyID)
                command.Parameters.AddWithValue("@year", CompSetModule.CurAcYear)

                command.ExecuteNonQuery()

                ' No Parameters.Clear here, so the delete reuses the @entryrefno, @compid and
                ' @year values just bound for the update.
                command.CommandText = "DELETE from transdata WHERE entrydirectly='True' and entryrefno=@entryrefno and vouchertype='Debit Note' and " & _
                   "compid=@compid and year=@year"
                command.ExecuteNonQuery()

                ' Reinsertion follows the same even-index rule and numbering as a new entry, so a
                ' modified voucher is rebuilt entirely from the current grid.
                For J = 0 To DataGridView1.RowCount - 1
                    With Me.DataGridView1
                        If J Mod 2 = 0 Then
                            command.CommandText = "INSERT INTO [dbo].[transdata] ([entryrefno], [date], [DrCr], [ledgername], [debit], [credit], [ledgerid], " & _
                          "  [compid], [entrydirectly], [year], [slno], [narration], [taxtype], [taxper], [vouchertype], [vouchername], [refno], " & _
                          "[isselected], [selid], [selvtype], [partamt]) VALUES(@entryrefno, @date, @drcr, @ledgername, @debit, @credit, @ledgerid, " & _
                          "@compid, 'True', @year, @slno, @narration, @taxtype, @taxper, 'Debit Note', @vouchername, @refno, 'False', '0', '', '0');"
                            command.Parameters.Clear()
                            command.Parameters.AddWithValue("@entryrefno", Me.Label3.Text)
                            command.Parameters.AddWithValue("@date", Format(Me.DateEdit1.DateTime, "MM/dd/yyyy"))
                            command.Parameters.AddWithValue("@drcr", Trim(.Item("DrCrcol", J).Value))
                            command.Parameters.AddWithValue("@ledgername", Trim(.Item("detailscol", J).Value))
                            command.Parameters.AddWithValue("@debit", CDec(.Item("debitcol", J).Value))
                            command.Parameters.AddWithValue("@credit", CDec(.Item("creditcol", J).Value))
                            command.Parameters.AddWithValue("@ledgerid", .Item("ledgeridcol", J).Value)
                            command.Parameters.AddWithValue("@compid", GeneralSetting.MyCompanyID)
                            command.Parameters.AddWithValue("@year", CompSetModule.CurAcYear)
                            command.Parameters.AddWithValue("@slno", J)
                            command.Parameters.AddWithValue("@narration", Trim(TextEdit4.Text))
                            command.Parameters.AddWithValue("@taxtype", .Item("taxtypecol", J).Value & "")
                            command.Parameters.AddWithValue("@taxper", CDec(.Item("taxpercol", J).Value))
                            command.Parameters.AddWithValue("@vouchername", ComboBoxEdit5.Text)
                            command.Parameters.AddWithValue("@refno", Trim(TextEdit5.Text))

                            command.ExecuteNonQuery()

                            command.CommandText = "UPDATE ledgermastyear SET ismodified='True' WHERE ledgerid=@ledgerid and compid=@compid and year=@year"
                            command.Parameters.Clear()
                            command.Parameters.AddWithValue("@ledgerid", .Item("ledgeridcol", J).Value)
                            command.Parameters.AddWithValue("@compid", GeneralSetting.MyCompanyID)
                            command.Parameters.AddWithValue("@year", CompSetModule.CurAcYear)
                            command.ExecuteNonQuery()


                        End If
                    End With
                Next J

                CurBalance.LastDate(Me.DateEdit1.DateTime)
            End If
        Else
            ' Entries not made directly are refused with both a status text and a message box;
            ' Timer1 is switched on alongside the status text.
            ToolStripStatusLabel1.Text = "THIS DEBIT NOTE ENTRY MADE BY INVENTORY SECTION..! NOT ABLE TO MODIFY DIRECTLY FROM HERE...!!"
            Timer1.Enabled = True
            MessageBox.Show("THIS DEBIT NOTE ENTRY MADE BY INVENTORY SECTION..! NOT ABLE TO MODIFY DIRECTLY FROM HERE...!!", "NOT ABLE TO DELETE..?!", _
                            MessageBoxButtons.OK, MessageBoxIcon.Information)

        End If

        ' Reached by every path that does not exit early, including the refused branch where no
        ' statements ran.
        myTrans.Commit()
        If DirectEntry = True Then MsgBox("Saved Successfully..!!")
        myTrans = Nothing
        command = Nothing
        sqlConnection1.Close()
        sqlConnection1.Dispose()
        ' Fires ToolStripSplitButton1's click handler only after the commit and the close have
        ' succeeded.
        ToolStripSplitButton1.PerformClick()
        Exit Sub
ErrorHandle:
        ' myTrans is still Nothing if opening the connection or starting the transaction failed,
        ' so a rollback is attempted only when a transaction exists.
        If Not myTrans Is Nothing Then myTrans.Rollback()
        If Not sqlConnection1 Is Nothing Then sqlConnection1.Close()
        MsgBox(CStr(Err.Number) & " - " & Err.Description)
    End Sub

#Region "BUTTONS - LOAD/NEW/SAVE/CLOSE"

    ''' <summary>
    ''' Hides GroupControl5 and returns focus to the date field; no database work happens here.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton2.Click

        Me.DateEdit1.Focus()
        Me.GroupControl5.Visible = False

    End Sub
#End Region

    ''' <summary>
    ''' The confirmation runs before any connection is opened, so answering No leaves the database
    ''' untouched.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        On Error GoTo ErrorHandle

        Dim MyCon As String
        Dim sqlConnection1 As SqlConnection
        Dim command As SqlCommand
        Dim myTrans As SqlTransaction

        Dim response As MsgBoxResult

        response = MsgBox("Are You Sure to DELETE this Entry..??", MsgBoxStyle.YesNo, "DELETE,,?!")
        If response = MsgBoxResult.No Then
            Exit Sub
        End If
        MyCon = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        sqlConnection1 = New SqlConnection(MyCon)
        sqlConnection1.Open()
        command = New SqlCommand
        command.Connection = sqlConnection1
        myTrans = sqlConnection1.BeginTransaction
        command.Transaction = myTrans
        ' Same sequence as the modify branch of save: check rights, flag the ledgers through the
        ' join, then delete the rows. No rows are reinserted.
        If DirectEntry = True Then
            If GeneralSetting.HaveRight(Me.Name, "RDelete") = False Then
                MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
                myTrans.Rollback()
                sqlConnection1.Close()
                Exit Sub
            End If
            command.CommandText = "Update LedgerMastYear SET IsModified = 'True' FROM LedgerMastYear " & _
                    "INNER JOIN TransData ON LedgerMastYear.LedgerID = TransData.LedgerID WHERE transdata.ledgerid=ledgermastyear.ledgerid and (TransData.VoucherType = 'Debit Note') " & _
                   " AND (TransData.EntryRefno = @entryrefno) AND (TransData.EntryDirectly = 'True') and TransData.CompID =@compid AND (TransData.Year =@year)"
            command.Parameters.Clear()
            command.Parameters.AddWithValue("@entryrefno", Me.Label3.Text)
            command.Parameters.AddWithValue("@compid", GeneralSetting.MyCompanyID)
            command.Parameters.AddWithValue("@year", CompSetModule.CurAcYear)

            command.ExecuteNonQuery()
            ' Reuses the three parameters still bound from the update above, because the
            ' collection is not cleared between the two statements.
            command.CommandText = "DELETE from transdata WHERE entrydirectly='True' and entryrefno=@entryrefno and vouchertype='Debit Note' and " & _
                   "compid=@compid and year=@year"
            command.ExecuteNonQuery()
        Else
            ToolStripStatusLabel1.Text = "THIS DEBIT NOTE ENTRY MADE BY INVENTORY SECTION..! NOT ABLE TO DELETE DIRECTLY FROM HERE...!!"
            Timer1.Enabled = True
            MessageBox.Show("THIS DEBIT NOTE ENTRY MADE BY INVENTORY SECTION..! NOT ABLE TO DELETE DIRECTLY FROM HERE...!!", "NOT ABLE TO DELETE..?!", _
                            MessageBoxButtons.OK, MessageBoxIcon.Information)

        End If

        ' Commits even when DirectEntry was False and nothing ran; the success message appears
        ' only for direct entries.
        myTrans.Commit()
        If DirectEntry = True Then MsgBox("Deleted Successfully..!!")
        myTrans = Nothing
        command = Nothing
        sqlConnection1.Close()
        sqlConnection1.Dispose()

        ToolStripSplitButton1.PerformClick()
        Exit Sub
' Rolls back only if a transaction was started, then closes the connection and shows the error
' number and description.
ErrorHandle:
        If Not myTrans Is Nothing Then myTrans.Rollback()
        sqlConnection1.Close()
        MsgBox(CStr(Err.Number) & " - " & Err.Description)

    End Sub

    ''' <summary>
    ''' Lists each distinct ledger (name and id) that has Debit Note rows for the current year and
    ''' company. GROUP BY collapses the repeats from multiple entries.
    ''' </summary>
    Private Sub ComboBoxEdit3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit3.Click
        Try
            Dim mycon As String
            Dim SConnection As SqlConnection
            Dim SCommand As SqlCommand
            Dim SRead As SqlDataReader
            Dim S As String

            mycon = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
            SConnection = New SqlConnection(mycon)
            SConnection.Open()

            S = "SELECT ledgername, ledgerid FROM transdata WHERE vouchertype='Debit Note' and year=@year and compid=" & _
                "@compid group by ledgername, ledgerid"
            SCommand = New SqlCommand(S, SConnection)
            SCommand.Parameters.AddWithValue("@year", CompSetModule.CurAcYear)
            SCommand.Parameters.AddWithValue("@compid", GeneralSetting.MyCompanyID)
            SRead = SCommand.ExecuteReader

            ' Both lists are cleared only when rows come back, so an empty result leaves the
            ' earlier items in place. ComboBoxEdit4 is emptied too, because its entry numbers
            ' depend on the ledger chosen here.
            If SRead.HasRows Then
                ComboBoxEdit3.Properties.Items.Clear()
                ComboBoxEdit4.Properties.Items.Clear()

                While SRead.Read
                    ' Each item pairs the ledger name with its id converted by CInt, so a
                    ' non-numeric id raises an error that the Catch reports.
                    ComboBoxEdit3.Properties.Items.Add(New LedList(SRead("ledgername"), CInt(SRead("ledgerid"))))
                End While
            End If
            SRead.Close()
            SConnection.Close()
        Catch ex As Exception
            MsgBox(Err.Description & " - " & CStr(Err.Number))
        End Try

    End Sub

    ''' <summary>
    ''' Returns at once if no ledger text is present. The query itself filters on SelLedID, not on
    ''' the combo's text.
    ''' </summary>
    Private Sub ComboBoxEdit4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit4.Click
        If ComboBoxEdit3.Text = "" Then
            Exit Sub
        Else

        End If
        Try
            Dim mycon As String
            Dim SConnection As SqlConnection
            Dim SCommand As SqlCommand
            Dim SRead As SqlDataReader
            Dim S As String

            mycon = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
            SConnection = New SqlConnection(mycon)
            SConnection.Open()

            ' Returns each debit note reference number once for the selected ledger in the current
            ' year and company, ready to be picked for loading.
            S = "SELECT entryrefno FROM transdata WHERE ledgerid=@ledgerid and vouchertype='Debit Note' and year=@year" & _
                " and compid=@compid group by entryrefno"
            SCommand = New SqlCommand(S, SConnection)
            SCommand.Parameters.AddWithValue("@ledgerid", SelLedID)
            SCommand.Parameters.AddWithValue("@year", CompSetModule.CurAcYear)
            SCommand.Parameters.AddWithValue("@compid", GeneralSetting.MyCompanyID)
            SRead = SCommand.ExecuteReader
            ' As with the ledger list, existing items are replaced only when at least one entry
            ' number is found.
            If SRead.HasRows Then
                ComboBoxEdit4.Properties.Items.Clear()
                While SRead.Read
                    ComboBoxEdit4.Properties.Items.Add(SRead("entryrefno"))
                End While
            End If
            SRead.Close()
            SConnection.Close()
        Catch ex As Exception
            MsgBox(Err.Description & " - " & CStr(Err.Number))
        End Try

    End Sub
End Class
