' Saves and deletes contra vouchers for the form, and fills its lookup combo boxes from the
' transdata table. Save and delete each open their own connection from the MyConnectionString app
' setting. Each runs all of its statements through one SqlCommand bound to one transaction, which
' is committed at the end or rolled back by an On Error handler. Both depend on form-level state:
' modkey picks add or modify, DirectEntry gates edits, and Label3 carries the entry reference
' number. CurAcYear with GeneralSetting.MyCompanyID scopes every query, including the combo box
' handlers that list distinct values for the drop-downs.
Imports System.Data.SqlClient
Imports System.Configuration

Partial Public Class AcContra
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Handles SimpleButton1's Click. Every write here goes through cmd and trans, so they all
    ''' commit together at the end, or are rolled back together by DbErrorHandler when any statement
    ''' or conversion raises.
    ''' </summary>
    Private Sub ButtonSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click


        ' Any runtime error from here on, including a failed Open, jumps to DbErrorHandler; trans
        ' or con may still be Nothing there, which is why the handler tests them.
        On Error GoTo DbErrorHandler

        Dim query As String
        Dim con As SqlConnection
        Dim cmd As SqlCommand
        Dim trans As SqlTransaction

        Dim x As Integer
        Dim msg As String = ""


        query = ConfigurationManager.AppSettings("MyConnectionString")

        con = New SqlConnection(query)
        con.Open()

        cmd = New SqlCommand
        cmd.Connection = con
        ' The transaction is begun before any branch, so the no-rights and not-direct paths also
        ' reach trans.Commit below, with no statements run.
        trans = con.BeginTransaction
        cmd.Transaction = trans

        ' In add mode a fresh number from LoadContraNo is shown in Label3 before the rights check,
        ' and Label3.Text is what every insert below writes as entryrefno.
        If modkey = False Then '' add mode
            ContraEntryRefNo = LoadContraNo()
            Label3.Text = ContraEntryRefNo
        End If

        ' Modify replaces the stored entry rather than updating rows in place: flag the affected
        ' ledgers, delete the old direct rows, then insert the grid again under the same Label3
        ' number.
        If modkey = True Then '' modify mode

            If GeneralSetting.HaveRight(Me.Name, "RModify") = True Then

                If DirectEntry = True Then

                    ' This must run before the DELETE below, because it finds the ledgers of the
                    ' old entry through the transdata rows that the DELETE removes; in the reverse
                    ' order, ledgers dropped from the edited grid would never be flagged as
                    ' modified.
                    cmd.CommandText = "Update LedgerMastYear SET IsModified = 'True' FROM LedgerMastYear INNER JOIN TransData ON LedgerMastYear.LedgerID = " & _
                                      "TransData.LedgerID WHERE transdata.ledgerid=ledgermastyear.ledgerid and (TransData.VoucherType = 'Contra') AND (TransData.EntryRefno = @EntryRefNo" & _
                                      ") AND (TransData.EntryDirectly = 'True') and TransData.CompID =@CompID" & _
                                      " AND (TransData.Year =@Year)"
                    cmd.Parameters.Clear()
                    cmd.Parameters.AddWithValue("@EntryRefNo", Label3.Text)
                    cmd.Parameters.AddWithValue("@CompID", GeneralSetting.MyCompanyID)
                    cmd.Parameters.AddWithValue("@Year", CurAcYear)

                    cmd.ExecuteNonQuery()


                    ' Only rows with entrydirectly='True' are removed, matching the flag the
                    ' inserts below write, so rows under the same number without that flag stay.
                    cmd.CommandText = "DELETE from transdata WHERE entrydirectly='True' and entryrefno=@EntryRefNo" & _
                                      " and Vouchertype='Contra' and compid=@CompID" & _
                                      " and year=@Year"
                    cmd.Parameters.Clear()
                    cmd.Parameters.AddWithValue("@EntryRefNo", Label3.Text)
                    cmd.Parameters.AddWithValue("@CompID", GeneralSetting.MyCompanyID)
                    cmd.Parameters.AddWithValue("@Year", CurAcYear)

                    cmd.ExecuteNonQuery()


                    'INSERT
                    With DataGridView1

                        ' x is an Integer, so the loop writes every row of the grid.
                        For x = 0 To .RowCount - 1

                            ' Only even-indexed grid rows are written: for a grid of 4 rows, rows
                            ' 0 and 2 are inserted and rows 1 and 3 are skipped.
                            If x Mod 2 = 0 Then
                                cmd.CommandText = _
                                      "INSERT INTO [dbo].[transdata] ([entryrefno], [date], [DrCr], [ledgername], [debit], [credit], [ledgerid],  " & _
                                      " [compid], [entrydirectly], [year], [slno], [narration], [taxtype], [taxper], [vouchertype], [vouchername], [refno], [isselected], [selid], [selvtype], [partamt]) " & _
                                      "VALUES(@EntryRefNo, @Date, @DrCr" & _
                                      ", @LedgerName" & _
                                      ", @Debit, @Credit, " & _
                                      "@LedgerID, @CompID, 'True', @Year, @SlNo, @Narration" & _
                                      ", @TaxType, @TaxPer, " & _
                                       "'Contra', 'Contra', @RefNo, 'False', '" & 0 & "', '', '0');"
                                cmd.Parameters.Clear()
                                cmd.Parameters.AddWithValue("@EntryRefNo", Label3.Text)
                                ' The date is passed as a MM/dd/yyyy string, not a DateTime,
                                ' leaving its conversion to the column type to SQL Server.
                                cmd.Parameters.AddWithValue("@Date", Format(DateEdit1.DateTime, "MM/dd/yyyy"))
                                cmd.Parameters.AddWithValue("@DrCr", Trim(.Item("DrCrcol", x).Value))
                                cmd.Parameters.AddWithValue("@LedgerName", Trim(.Item("detailscol", x).Value))
                                ' CDec raises on an empty or non-numeric cell, which sends control
                                ' to DbErrorHandler and rolls back every row already written in
                                ' this save.
                                cmd.Parameters.AddWithValue("@Debit", CDec(.Item("debitcol", x).Value))
                                cmd.Parameters.AddWithValue("@Credit", CDec(.Item("creditcol", x).Value))
                                cmd.Parameters.AddWithValue("@LedgerID", .Item("ledgeridcol", x).Value)
                                cmd.Parameters.AddWithValue("@CompID", GeneralSetting.MyCompanyID)
                                cmd.Parameters.AddWithValue("@Year", CurAcYear)
                                ' SlNo is the one-based grid index, so with the even-row filter
                                ' the stored numbers run 1, 3, 5 rather than 1, 2, 3.
                                cmd.Parameters.AddWithValue("@SlNo", x + 1)
                                cmd.Parameters.AddWithValue("@Narration", Trim(TextEdit4.Text))
                                cmd.Parameters.AddWithValue("@TaxType", Convert.ToString(.Item("taxtypecol", x).Value))
                                cmd.Parameters.AddWithValue("@TaxPer", CDec(.Item("taxpercol", x).Value))
                                cmd.Parameters.AddWithValue("@RefNo", Trim(TextEdit5.Text))
                                cmd.ExecuteNonQuery()

                                ' Each written row also flags its own ledger, covering ledgers
                                ' that are new to the entry and so were not matched by the
                                ' join-based update that ran before the delete.
                                cmd.CommandText = "UPDATE ledgermastyear SET ismodified='True' WHERE ledgerid=@LedgerID and compid=@CompID and year=@Year"
                                cmd.Parameters.Clear()
                                cmd.Parameters.AddWithValue("@LedgerID", .Item("ledgeridcol", x).Value)
                                cmd.Parameters.AddWithValue("@CompID", GeneralSetting.MyCompanyID)
                                cmd.Parameters.AddWithValue("@Year", CurAcYear)
                                cmd.ExecuteNonQuery()
                            End If
                        Next
                    End With

                    CurBalance.LastDate(DateEdit1.DateTime)
                    msg = "Saved Successfully..!!"

                Else
                    ' When the loaded entry was not made directly, nothing is written; the status
                    ' label shows the reason and Timer1 is enabled.
                    ToolStripStatusLabel1.Text = "THIS CONTRA ENTRY MADE BY OTHER SCREEN..! NOT ABLE TO MODIFY DIRECTLY FROM HERE...!!"
                    Timer1.Enabled = True
                    MessageBox.Show("THIS CONTRA ENTRY MADE BY OTHER SCREEN..! NOT ABLE TO MODIFY DIRECTLY FROM HERE...!!", "NOT ABLE TO DELETE..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If

            Else
                MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            End If
        Else
            ' Add mode runs only the insert loop, with the same even-row rule and ledger flagging
            ' as the modify branch, since there are no earlier rows to remove.
            If GeneralSetting.HaveRight(Me.Name, "RSave") = True Then

                If DirectEntry = True Then

                    With DataGridView1

                        For x = 0 To .RowCount - 1

                            If x Mod 2 = 0 Then
                                cmd.CommandText = _
                                      "INSERT INTO [dbo].[transdata] ([entryrefno], [date], [DrCr], [ledgername], [debit], [credit], [ledgerid],  " & _
                                      " [compid], [entrydirectly], [year], [slno], [narration], [taxtype], [taxper], [vouchertype], [vouchername], [refno], [isselected], [selid], [selvtype], [partamt]) " & _
                                      "VALUES(@EntryRefNo, @Date, @DrCr" & _
                                      ", @LedgerName" & _
                                      ", @Debit, @Credit, " & _
                                      "@LedgerID, @CompID, 'True', @Year, @SlNo, @Narration" & _
                                      ", @TaxType, @TaxPer, " & _
                                       "'Contra', 'Contra', @RefNo, 'False', '" & 0 & "', '', '0');"
                                cmd.Parameters.Clear()
                                cmd.Parameters.AddWithValue("@EntryRefNo", Label3.Text)
                                cmd.Parameters.AddWithValue("@Date", Format(DateEdit1.DateTime, "MM/dd/yyyy"))
                                cmd.Parameters.AddWithValue("@DrCr", Trim(.Item("DrCrcol", x).Value))
                                cmd.Parameters.AddWithValue("@LedgerName", Trim(.Item("detailscol", x).Value))
                                cmd.Parameters.AddWithValue("@Debit", CDec(.Item("debitcol", x).Value))
                                cmd.Parameters.AddWithValue("@Credit", CDec(.Item("creditcol", x).Value))
                                cmd.Parameters.AddWithValue("@LedgerID", .Item("ledgeridcol", x).Value)
                                cmd.Parameters.AddWithValue("@CompID", GeneralSetting.MyCompanyID)
                                cmd.Parameters.AddWithValue("@Year", CurAcYear)
                                cmd.Parameters.AddWithValue("@SlNo", x + 1)
                                cmd.Parameters.AddWithValue("@Narration", Trim(TextEdit4.Text))
                                cmd.Parameters.AddWithValue("@TaxType", Convert.ToString(.Item("taxtypecol", x).Value))
                                cmd.Parameters.AddWithValue("@TaxPer", CDec(.Item("taxpercol", x).Value))
                                cmd.Parameters.AddWithValue("@RefNo", Trim(TextEdit5.Text))
                                cmd.ExecuteNonQuery()

                                cmd.CommandText = "UPDATE ledgermastyear SET ismodified='True' WHERE ledgerid=@LedgerID and compid=@CompID and year=@Year"
                                cmd.Parameters.Clear()
                                cmd.Parameters.AddWithValue("@LedgerID", .Item("ledgeridcol", x).Value)
                                cmd.Parameters.AddWithValue("@CompID", GeneralSetting.MyCompanyID)
                                cmd.Parameters.AddWithValue("@Year", CurAcYear)
                                cmd.ExecuteNonQuery()
                            End If
                        Next
                    End With

                    CurBalance.LastDate(DateEdit1.DateTime)
                    msg = "Saved Successfully..!!"

                Else
                    ToolStripStatusLabel1.Text = "THIS CONTRA ENTRY MADE BY OTHER SCREEN..! NOT ABLE TO MODIFY DIRECTLY FROM HERE...!!"
                    Timer1.Enabled = True
                    MessageBox.Show("THIS CONTRA ENTRY MADE BY OTHER SCREEN..! NOT ABLE TO MODIFY DIRECTLY FROM HERE...!!", "NOT ABLE TO DELETE..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            Else
                MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            End If
        End If

        ' Commit runs on every path that got here without an error, including the ones that wrote
        ' nothing.
        trans.Commit()
        If msg <> "" Then MsgBox(msg)
        ' With trans cleared, an error raised after the commit, such as one from the PerformClick
        ' handler, reaches DbErrorHandler without calling Rollback on the finished transaction.
        trans = Nothing
        cmd = Nothing
        con.Close()
        con.Dispose()

        ' Runs ToolStripLabel4's Click handler only after a commit and close; an error path never
        ' reaches it.
        ToolStripLabel4.PerformClick()
        Exit Sub

DbErrorHandler:
        ' Rollback undoes every statement run on trans so far; con is then disposed, which also
        ' closes it.
        If trans IsNot Nothing Then trans.Rollback()
        If con IsNot Nothing Then con.Dispose()
        MsgBox(Err.Number & " - " & Err.Description)
    End Sub

    ''' <summary>
    ''' Refills the reference-number list on each click, sorted descending; group by makes each
    ''' entryrefno appear once even though an entry has several rows.
    ''' </summary>
    Private Sub ComboBoxEdit2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit2.Click

        Dim query As String
        Dim con As SqlConnection
        Dim cmd As SqlCommand
        Dim rdr As SqlDataReader

        Try
            query = ConfigurationManager.AppSettings("MyConnectionString")

            con = New SqlConnection(query)
            con.Open()

            cmd = New SqlCommand("SELECT entryrefno FROM transdata WHERE VoucherType='Contra' and year=@Year and compid=@CompID group by entryrefno ORDER BY entryrefno DESC", con)
            cmd.Parameters.AddWithValue("@Year", CurAcYear)
            cmd.Parameters.AddWithValue("@CompID", GeneralSetting.MyCompanyID)
            ' CloseConnection ties the connection to the reader, so closing rdr in Finally also
            ' closes con.
            rdr = cmd.ExecuteReader(CommandBehavior.CloseConnection)

            ' With no rows the old items are kept, since Clear runs only inside this check.
            If rdr.HasRows Then
                ComboBoxEdit2.Properties.Items.Clear()
                While rdr.Read
                    ComboBoxEdit2.Properties.Items.Add(rdr.Item("entryrefno"))
                End While
            End If
        Catch ex As Exception
            MsgBox(Err.Description & " - " & Err.Number)
        Finally
            ' rdr stays Nothing if Open or the query failed, so these checks skip closing what was
            ' never created.
            If rdr IsNot Nothing Then rdr.Close()
            If con IsNot Nothing Then con.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Hides GroupControl3 and returns focus to the date field; no data is touched.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton2.Click
        DateEdit1.Focus()
        GroupControl3.Visible = False
    End Sub

    ''' <summary>
    ''' Deletes the entry numbered in Label3 after a Yes answer, using the same flag-then-delete
    ''' pair as the modify branch of the save, inside one transaction.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click

        On Error GoTo DbErrorHandler

        Dim trans As SqlTransaction
        Dim con As SqlConnection
        Dim msg As String = ""

        Dim q As Integer = 0
        q = MsgBox("Are You Sure to DELETE this Entry..??", MsgBoxStyle.YesNo, "DELETE,,?!")
        ' 6 is the Yes result of a YesNo MsgBox; any other answer goes straight to Exit Sub
        ' without opening a connection.
        If q = 6 Then

            Dim query As String
            Dim cmd As SqlCommand

            query = ConfigurationManager.AppSettings("MyConnectionString")

            con = New SqlConnection(query)
            con.Open()

            cmd = New SqlCommand
            cmd.Connection = con
            trans = con.BeginTransaction
            cmd.Transaction = trans

            If GeneralSetting.HaveRight(Me.Name, "RDelete") = True Then

                If DirectEntry = True Then

                    ' Runs before the DELETE for the same reason as in the save: the join needs
                    ' the transdata rows that are about to be removed.
                    cmd.CommandText = "Update LedgerMastYear SET IsModified = 'True' FROM LedgerMastYear INNER JOIN TransData ON LedgerMastYear.LedgerID = " & _
                                      "TransData.LedgerID WHERE transdata.ledgerid=ledgermastyear.ledgerid and (TransData.VoucherType = 'Contra') AND (TransData.EntryRefno = @EntryRefNo" & _
                                      ") AND (TransData.EntryDirectly = 'True') and TransData.CompID =@CompID" & _
                                      " AND (TransData.Year =@Year)"
                    cmd.Parameters.Clear()
                    cmd.Parameters.AddWithValue("@EntryRefNo", Label3.Text)
                    cmd.Parameters.AddWithValue("@CompID", GeneralSetting.MyCompanyID)
                    cmd.Parameters.AddWithValue("@Year", CurAcYear)

                    cmd.ExecuteNonQuery()

                    cmd.CommandText = "DELETE from transdata WHERE entrydirectly='True' and entryrefno=@EntryRefNo" & _
                                      " and vouchertype='Contra' and compid=@CompID" & _
                                      " and year=@Year"
                    cmd.Parameters.Clear()
                    cmd.Parameters.AddWithValue("@EntryRefNo", Label3.Text)
                    cmd.Parameters.AddWithValue("@CompID", GeneralSetting.MyCompanyID)
                    cmd.Parameters.AddWithValue("@Year", CurAcYear)

                    cmd.ExecuteNonQuery()

                    msg = "Deleted Successfully..!!"

                Else
                    ToolStripStatusLabel1.Text = "THIS CONTRA ENTRY MADE BY OTHER SCREEN..! NOT ABLE TO DELETE DIRECTLY FROM HERE...!!"
                    Timer1.Enabled = True
                    MessageBox.Show("THIS CONTRA ENTRY MADE BY OTHER SCREEN..! NOT ABLE TO DELETE DIRECTLY FROM HERE...!!", "NOT ABLE TO DELETE..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            Else
                MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            End If

            ' As in the save, the transaction commits even when rights or DirectEntry blocked the
            ' delete and nothing ran.
            trans.Commit()
            If msg <> "" Then MsgBox(msg)
            trans = Nothing
            cmd = Nothing
            con.Close()
            con.Dispose()

            ToolStripLabel4.PerformClick()

        End If
        Exit Sub

DbErrorHandler:
        If trans IsNot Nothing Then trans.Rollback()
        If con IsNot Nothing Then con.Dispose()
        MsgBox(Err.Number & " - " & Err.Description)
    End Sub

    ''' <summary>
    ''' Lists each ledger that appears in any contra row for this year and company, as LedList items
    ''' holding both name and id.
    ''' </summary>
    Private Sub ComboBoxEdit3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit3.Click

        Dim query As String
        Dim con As SqlConnection
        Dim cmd As SqlCommand
        Dim rdr As SqlDataReader

        Try
            query = ConfigurationManager.AppSettings("MyConnectionString")

            con = New SqlConnection(query)
            con.Open()

            cmd = New SqlCommand("SELECT ledgername, ledgerid FROM transdata WHERE VoucherType='Contra' and year=@Year and compid=@CompID group by ledgername, ledgerid", con)
            cmd.Parameters.AddWithValue("@Year", CurAcYear)
            cmd.Parameters.AddWithValue("@CompID", GeneralSetting.MyCompanyID)
            rdr = cmd.ExecuteReader()

            If rdr.HasRows Then
                ComboBoxEdit3.Properties.Items.Clear()
                ' ComboBoxEdit4 is emptied along with this list, so no reference numbers remain
                ' from an earlier ledger choice until ComboBoxEdit4 is clicked again.
                ComboBoxEdit4.Properties.Items.Clear()
                While rdr.Read
                    ComboBoxEdit3.Properties.Items.Add(New LedList( _
                    CType(rdr("ledgername"), String), _
                    CType(rdr("ledgerid"), Integer)))
                End While
            End If
        Catch ex As Exception
            MsgBox(Err.Description & " - " & Err.Number)
        Finally
            If rdr IsNot Nothing Then rdr.Close()
            If con IsNot Nothing Then con.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Loads the reference numbers of contra entries that touch one ledger, returning at once when
    ''' ComboBoxEdit3 has no text. The ledger is taken from SearchLedID, not from ComboBoxEdit3's
    ''' text, so the list follows whatever id that field holds.
    ''' </summary>
    Private Sub ComboBoxEdit4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit4.Click
        If ComboBoxEdit3.Text = "" Then Exit Sub
        Dim query As String
        Dim con As SqlConnection
        Dim cmd As SqlCommand
        Dim rdr As SqlDataReader

        Try
            query = ConfigurationManager.AppSettings("MyConnectionString")

            con = New SqlConnection(query)
            con.Open()

            cmd = New SqlCommand("SELECT entryrefno FROM transdata WHERE ledgerid=@LedgerID and VoucherType='Contra' and year=@Year and compid=@CompID group by entryrefno", con)
            cmd.Parameters.AddWithValue("@LedgerID", SearchLedID)
            cmd.Parameters.AddWithValue("@Year", CurAcYear)
            cmd.Parameters.AddWithValue("@CompID", GeneralSetting.MyCompanyID)
            rdr = cmd.ExecuteReader()

            ' As with the other lists, an empty result leaves the previous items in place.
            If rdr.HasRows Then
                ComboBoxEdit4.Properties.Items.Clear()
                While rdr.Read
                    ComboBoxEdit4.Properties.Items.Add(rdr.Item("entryrefno"))
                End While
            End If
        Catch ex As Exception
            MsgBox(Err.Description & " - " & Err.Number)
        Finally
            If rdr IsNot Nothing Then rdr.Close()
            If con IsNot Nothing Then con.Close()
        End Try
    End Sub


End Class
