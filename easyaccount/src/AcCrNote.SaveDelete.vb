' Saves, deletes and looks up credit note entries in the transdata table, each keyed by entry
' reference number, company and accounting year. Save and delete open one connection and one
' SqlTransaction, check the user's rights, mark affected ledgers in ledgermastyear as modified,
' then change transdata. Both commit and then click ToolStripSplitButton1. Editing only goes ahead
' when DirectEntry is True; otherwise the user is told the entry belongs to the inventory section.
' The combo click handlers fill pick lists from the same table, and ComboBoxEdit4 reads the ledger
' id from the SelLedID field.
Imports System.Data.SqlClient
Imports System.Configuration

Partial Public Class AcCrNote
    Inherits System.Windows.Forms.Form

#Region "DATA SAVING.."

    ''' <summary>
    ''' Saves the grid as a credit note. When modkey is False it inserts a new entry; otherwise it
    ''' rewrites the entry whose reference number is in Label3.
    ''' </summary>
    Private Sub ButtonSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        ' Any runtime error jumps to L0, which rolls back the open transaction, disposes the
        ' connection and shows the error number and text.
        On Error GoTo L0
        Dim ICount As Integer

        Dim MyConString As String = ConfigurationManager.AppSettings("MyConnectionString")
        Dim MyConnect As New SqlConnection(MyConString)
        MyConnect.Open()

        Dim cm As New SqlCommand
        cm.Connection = MyConnect
        Dim tran As SqlTransaction

        tran = MyConnect.BeginTransaction
        cm.Transaction = tran

        ' A blank voucher name is stored as "Credit Note", the same text as the fixed vouchertype
        ' value.
        If ComboBoxEdit5.Text = "" Then
            ComboBoxEdit5.Text = "Credit Note"
        End If

        ' A new entry takes its reference number from LoadCrNoteNo before the rights check. Label3
        ' then carries that number into every @entryrefno parameter below.
        If modkey = False Then
            CrNoteEntryRefNo = LoadCrNoteNo()
            Label3.Text = CrNoteEntryRefNo
        End If

        If DirectEntry.Equals(True) Then
            If modkey = False Then
                ' The rights check runs after the transaction has begun, so a refusal has to roll
                ' back and dispose before it leaves.
                If GeneralSetting.HaveRight(Me.Name, "RSave") = False Then
                    MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
                    tran.Rollback()
                    MyConnect.Dispose()
                    Exit Sub
                End If


                ' Only rows with an even grid index are written, and @slno stores that index. For
                ' example, a four-row grid saves rows 0 and 2 with slno 0 and 2; rows 1 and 3 are
                ' skipped.
                For ICount = 0 To DataGridView1.RowCount - 1
                    If ICount Mod 2 = 0 Then
                        With DataGridView1
                            cm.CommandText = "INSERT INTO [dbo].[transdata] ([entryrefno], [date], [DrCr], [ledgername], [debit], [credit], [ledgerid],  " & _
                                                " [compid], [entrydirectly], [year], [slno], [narration], [taxtype], [taxper], [vouchertype], [vouchername], [refno], [isselected], [selid], [selvtype], [partamt]) " & _
                                                "VALUES(@entryrefno, @date, @drcr, @ledgername, @debit, @credit, @ledgerid,  @compid" & _
                                                ", 'True', @year, @slno, @narration, @taxtype, @taxper, 'Credit Note', @vouchername, @refno, 'False', '0', '', '0');"
                            cm.Parameters.Clear()
                            cm.Parameters.AddWithValue("@entryrefno", Label3.Text)
                            ' The date is sent as a month-first text string, not as a DateTime, so
                            ' the server's date handling decides how it is read.
                            cm.Parameters.AddWithValue("@date", Format(DateEdit1.DateTime, "MM/dd/yyyy"))
                            cm.Parameters.AddWithValue("@drcr", Trim(.Item("DrCrcol", ICount).Value))
                            cm.Parameters.AddWithValue("@ledgername", Trim(.Item("detailscol", ICount).Value))
                            ' CDec turns an empty (Nothing) cell into 0, but non-numeric text
                            ' raises an error, which goes to L0 and undoes every row already
                            ' inserted.
                            cm.Parameters.AddWithValue("@debit", CDec(.Item("debitcol", ICount).Value))
                            cm.Parameters.AddWithValue("@credit", CDec(.Item("creditcol", ICount).Value))
                            cm.Parameters.AddWithValue("@ledgerid", .Item("ledgeridcol", ICount).Value)
                            cm.Parameters.AddWithValue("@compid", GeneralSetting.MyCompanyID)
                            cm.Parameters.AddWithValue("@year", CompSetModule.CurAcYear)
                            cm.Parameters.AddWithValue("@slno", ICount)
                            cm.Parameters.AddWithValue("@narration", Trim(TextEdit4.Text))
                            ' Appending an empty string turns an empty cell into "" rather than
                            ' passing Nothing as the value.
                            cm.Parameters.AddWithValue("@taxtype", .Item("taxtypecol", ICount).Value & "")
                            cm.Parameters.AddWithValue("@taxper", CDec(.Item("taxpercol", ICount).Value))
                            cm.Parameters.AddWithValue("@vouchername", ComboBoxEdit5.Text)
                            cm.Parameters.AddWithValue("@refno", Trim(TextEdit5.Text))
                            cm.ExecuteNonQuery()

                            ' This update has no Parameters.Clear before it, so it reuses the
                            ' @ledgerid, @compid and @year values just added for this row's
                            ' insert.
                            cm.CommandText = "UPDATE ledgermastyear SET ismodified='True' " & _
                                    "WHERE ledgerid=@ledgerid and compid=@compid and year=@year"
                            cm.ExecuteNonQuery()

                        End With
                    End If
                Next
                ' CurBalance.LastDate receives the entry date only after all rows are queued. It
                ' runs before the commit.
                CurBalance.LastDate(DateEdit1.DateTime)
            Else
                'MOdifying..
                If GeneralSetting.HaveRight(Me.Name, "RModify") = False Then
                    MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
                    tran.Rollback()
                    MyConnect.Dispose()
                    Exit Sub
                End If

                ' The ledgers flagged here come from the rows being replaced, so this must run
                ' before the DELETE below. After the delete, the join would find nothing and
                ' ledgers dropped from the grid would stay unflagged.
                cm.CommandText = "Update LedgerMastYear SET IsModified = 'True' FROM LedgerMastYear INNER JOIN TransData ON LedgerMastYear.LedgerID = TransData.LedgerID WHERE transdata.ledgerid=ledgermastyear.ledgerid and (TransData.VoucherType = 'Credit Note') AND (TransData.EntryRefno = @entryrefno) AND (TransData.EntryDirectly = 'True') and TransData.CompID =@compid AND (TransData.Year =@year)"
                cm.Parameters.Clear()
                cm.Parameters.AddWithValue("@entryrefno", Label3.Text)
                cm.Parameters.AddWithValue("@compid", GeneralSetting.MyCompanyID)
                cm.Parameters.AddWithValue("@year", CompSetModule.CurAcYear)
                cm.ExecuteNonQuery()

                ' Only rows entered directly for this reference, company and year are removed.
                ' Rows stored with entrydirectly other than 'True' are left untouched.
                cm.CommandText = "DELETE from transdata WHERE entrydirectly='True' and entryrefno=@entryrefno and vouchertype='Credit Note' and compid=@compid and year=@year"
                cm.ExecuteNonQuery()

                ' The replacement rows are written exactly as for a new entry, reusing the same
                ' reference number, so the edit acts as delete-then-reinsert inside one
                ' transaction.
                For ICount = 0 To DataGridView1.RowCount - 1
                    If ICount Mod 2 = 0 Then
                        With DataGridView1
                            cm.CommandText = "INSERT INTO [dbo].[transdata] ([entryrefno], [date], [DrCr], [ledgername], [debit], [credit], [ledgerid],  " & _
                                                " [compid], [entrydirectly], [year], [slno], [narration], [taxtype], [taxper], [vouchertype], [vouchername], [refno], [isselected], [selid], [selvtype], [partamt]) " & _
                                                "VALUES(@entryrefno, @date, @drcr, @ledgername, @debit, @credit, @ledgerid,  @compid" & _
                                                ", 'True', @year, @slno, @narration, @taxtype, @taxper, 'Credit Note', @vouchername, @refno, 'False', '0', '', '0');"
                            cm.Parameters.Clear()
                            cm.Parameters.AddWithValue("@entryrefno", Label3.Text)
                            cm.Parameters.AddWithValue("@date", Format(DateEdit1.DateTime, "MM/dd/yyyy"))
                            cm.Parameters.AddWithValue("@drcr", Trim(.Item("DrCrcol", ICount).Value))
                            cm.Parameters.AddWithValue("@ledgername", Trim(.Item("detailscol", ICount).Value))
                            cm.Parameters.AddWithValue("@debit", CDec(.Item("debitcol", ICount).Value))
                            cm.Parameters.AddWithValue("@credit", CDec(.Item("creditcol", ICount).Value))
                            cm.Parameters.AddWithValue("@ledgerid", .Item("ledgeridcol", ICount).Value)
                            cm.Parameters.AddWithValue("@compid", GeneralSetting.MyCompanyID)
                            cm.Parameters.AddWithValue("@year", CompSetModule.CurAcYear)
                            cm.Parameters.AddWithValue("@slno", ICount)
                            cm.Parameters.AddWithValue("@narration", Trim(TextEdit4.Text))
                            cm.Parameters.AddWithValue("@taxtype", .Item("taxtypecol", ICount).Value & "")
                            cm.Parameters.AddWithValue("@taxper", CDec(.Item("taxpercol", ICount).Value))
                            cm.Parameters.AddWithValue("@vouchername", ComboBoxEdit5.Text)
                            cm.Parameters.AddWithValue("@refno", Trim(TextEdit5.Text))
                            cm.ExecuteNonQuery()

                            cm.CommandText = "UPDATE ledgermastyear SET ismodified='True' " & _
                                    "WHERE ledgerid=@ledgerid and compid=@compid and year=@year"
                            cm.ExecuteNonQuery()

                        End With
                    End If
                Next
                CurBalance.LastDate(DateEdit1.DateTime)
            End If
        Else
            ' When DirectEntry is not True, nothing is written. The message appears in the status
            ' strip, and Timer1 is started, along with a dialog box. The empty transaction is
            ' still committed below.
            ToolStripStatusLabel1.Text = "THIS CREDIT NOTE ENTRY MADE BY INVENTORY SECTION..! NOT ABLE TO MODIFY DIRECTLY FROM HERE...!!"
            Timer1.Enabled = True
            MessageBox.Show("THIS CREDIT NOTE ENTRY MADE BY INVENTORY SECTION..! NOT ABLE TO MODIFY DIRECTLY FROM HERE...!!", _
                            "NOT ABLE TO DELETE..?!", _
                            MessageBoxButtons.OK, _
                            MessageBoxIcon.Information)
        End If

        tran.Commit()
        If DirectEntry.Equals(True) Then MsgBox("Saved Successfully..!!")

        ' Clearing tran before the button click means that, if a later step raises an error, the
        ' L0 handler skips Rollback on the already committed transaction.
        tran = Nothing
        cm = Nothing
        MyConnect.Close()
        MyConnect.Dispose()

        ' Runs whatever ToolStripSplitButton1 is wired to, after the connection is closed.
        ToolStripSplitButton1.PerformClick()

        Exit Sub
L0:
        ' tran is Nothing when the failure happened before BeginTransaction or after the commit,
        ' so the rollback only runs for a live, uncommitted transaction.
        If tran IsNot Nothing Then tran.Rollback()
        If MyConnect IsNot Nothing Then MyConnect.Dispose()
        MsgBox(Err.Number & " - " & Err.Description)
    End Sub

    ''' <summary>
    ''' Fills ComboBoxEdit2 with each distinct credit note reference number for the current company
    ''' and year, highest first.
    ''' </summary>
    Private Sub ComboBoxEdit2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit2.Click
        Dim MyConString As String
        Dim MyConnect As SqlConnection
        Dim cm As SqlCommand
        Dim dr As SqlDataReader

        Try
            MyConString = ConfigurationManager.AppSettings("MyConnectionString")
            MyConnect = New SqlConnection(MyConString)
            MyConnect.Open()
            cm = New SqlCommand("SELECT entryrefno FROM transdata WHERE vouchertype='Credit Note' and year=@year and compid=@compid group by entryrefno ORDER BY entryrefno DESC", MyConnect)
            cm.Parameters.AddWithValue("@year", CompSetModule.CurAcYear)
            cm.Parameters.AddWithValue("@compid", GeneralSetting.MyCompanyID)
            dr = cm.ExecuteReader

            ' The list is cleared only when rows come back, so an empty result leaves the previous
            ' items in place.
            If dr.HasRows Then
                ComboBoxEdit2.Properties.Items.Clear()
                While dr.Read()
                    ComboBoxEdit2.Properties.Items.Add(dr("entryrefno"))
                End While
            End If

        Catch ex As Exception
            MsgBox(Err.Description & " - " & Err.Number)
        Finally
            ' The reader and connection are closed whether or not the query failed; errors surface
            ' only as a message box.
            If dr IsNot Nothing Then dr.Close()
            If MyConnect IsNot Nothing Then MyConnect.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Hides GroupControl5 and returns focus to the date field.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton2.Click
        DateEdit1.Focus()
        GroupControl5.Visible = False
    End Sub

#End Region

#Region "DATA DELETE.."

    ''' <summary>
    ''' Deletes the credit note whose reference number is in Label3 after a Yes/No confirmation.
    ''' Answering No leaves before any connection is opened.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        On Error GoTo L0
        Dim msgresult As MsgBoxResult
        msgresult = MsgBox("Are You Sure to DELETE this Entry..??", MsgBoxStyle.YesNo, "DELETE,,?!")
        If msgresult = MsgBoxResult.No Then
            Exit Sub
        End If

        Dim MyConString As String = ConfigurationManager.AppSettings("MyConnectionString")
        Dim cm As SqlCommand
        Dim MyConnect As New SqlConnection(MyConString)
        MyConnect.Open()

        cm = New SqlCommand
        cm.Connection = MyConnect
        Dim tran As SqlTransaction

        tran = MyConnect.BeginTransaction
        cm.Transaction = tran

        If DirectEntry.Equals(True) Then
            ' The delete right is checked inside the open transaction, so a refusal rolls back and
            ' disposes before it leaves.
            If GeneralSetting.HaveRight(Me.Name, "RDelete") = False Then
                MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
                tran.Rollback()
                MyConnect.Dispose()
                Exit Sub
            End If

            ' Ledgers are flagged before the rows are deleted because the join needs the transdata
            ' rows to still exist.
            cm.CommandText = "Update LedgerMastYear SET IsModified = 'True' FROM LedgerMastYear INNER JOIN TransData ON LedgerMastYear.LedgerID = TransData.LedgerID WHERE transdata.ledgerid=ledgermastyear.ledgerid and (TransData.VoucherType = 'Credit Note') AND (TransData.EntryRefno = @entryrefno) AND (TransData.EntryDirectly = 'True') and TransData.CompID =@compid AND (TransData.Year =@year)"
            cm.Parameters.Clear()
            cm.Parameters.AddWithValue("@entryrefno", Label3.Text)
            cm.Parameters.AddWithValue("@compid", GeneralSetting.MyCompanyID)
            cm.Parameters.AddWithValue("@year", CompSetModule.CurAcYear)
            cm.ExecuteNonQuery()

            ' Removes every directly entered credit note row with this reference number for the
            ' current company and year, including rows from both halves of the grid.
            cm.CommandText = "DELETE from transdata WHERE entrydirectly='True' and entryrefno=@entryrefno and vouchertype='Credit Note' and compid=@compid and year=@year"
            cm.ExecuteNonQuery()
        Else
            ' When DirectEntry is not True, nothing is deleted. The status strip and a dialog show
            ' the reason, and the empty transaction is still committed.
            ToolStripStatusLabel1.Text = "THIS CREDIT NOTE ENTRY MADE BY INVENTORY SECTION..! NOT ABLE TO DELETE DIRECTLY FROM HERE...!!"
            Timer1.Enabled = True
            MessageBox.Show("THIS CREDIT NOTE ENTRY MADE BY INVENTORY SECTION..! NOT ABLE TO DELETE DIRECTLY FROM HERE...!!", _
                            "NOT ABLE TO DELETE..?!", _
                            MessageBoxButtons.OK, _
                            MessageBoxIcon.Information)
        End If

        tran.Commit()
        ' The success message only appears when rows were actually targeted. The refresh click
        ' below runs in both cases.
        If DirectEntry.Equals(True) Then MsgBox("Deleted Successfully..!!")

        tran = Nothing
        cm = Nothing
        MyConnect.Close()
        MyConnect.Dispose()

        ToolStripSplitButton1.PerformClick()
        Exit Sub
L0:
        If tran IsNot Nothing Then tran.Rollback()
        If MyConnect IsNot Nothing Then MyConnect.Dispose()
        MsgBox(Err.Number & " - " & Err.Description)
    End Sub

#End Region

#Region "TRANSFER DATA.."

    ''' <summary>
    ''' Lists each distinct ledger name and id pair that appears on any credit note for the current
    ''' company and year. Each pair is added as a LedList item.
    ''' </summary>
    Private Sub ComboBoxEdit3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit3.Click
        Dim MyConString As String
        Dim MyConnect As SqlConnection
        Dim cm As SqlCommand
        Dim dr As SqlDataReader

        Try
            MyConString = ConfigurationManager.AppSettings("MyConnectionString")
            MyConnect = New SqlConnection(MyConString)
            MyConnect.Open()
            cm = New SqlCommand("SELECT ledgername, ledgerid FROM transdata WHERE vouchertype='Credit Note' and year=@year and compid=@compid group by ledgername, ledgerid", MyConnect)
            cm.Parameters.AddWithValue("@year", CompSetModule.CurAcYear)
            cm.Parameters.AddWithValue("@compid", GeneralSetting.MyCompanyID)
            dr = cm.ExecuteReader

            If dr.HasRows Then
                ComboBoxEdit3.Properties.Items.Clear()
                ' ComboBoxEdit4 is emptied along with the ledger list, so reference numbers from a
                ' previously chosen ledger do not remain. As with the other lists, this only
                ' happens when rows come back.
                ComboBoxEdit4.Properties.Items.Clear()
                While dr.Read()
                    ComboBoxEdit3.Properties.Items.Add(New LedList(dr("ledgername"), dr("ledgerid")))
                End While
            End If

        Catch ex As Exception
            MsgBox(Err.Description & " - " & Err.Number)
        Finally
            If dr IsNot Nothing Then dr.Close()
            If MyConnect IsNot Nothing Then MyConnect.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Fills ComboBoxEdit4 with the credit note reference numbers for one ledger. It does nothing
    ''' while ComboBoxEdit3 is blank.
    ''' </summary>
    Private Sub ComboBoxEdit4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit4.Click
        If ComboBoxEdit3.Text = "" Then
            Exit Sub
        End If

        Dim MyConString As String
        Dim MyConnect As SqlConnection
        Dim cm As SqlCommand
        Dim dr As SqlDataReader

        Try
            MyConString = ConfigurationManager.AppSettings("MyConnectionString")
            MyConnect = New SqlConnection(MyConString)
            MyConnect.Open()
            cm = New SqlCommand("SELECT entryrefno FROM transdata WHERE ledgerid=@ledgerid and vouchertype='Credit Note' and year=@year and compid=@compid group by entryrefno", MyConnect)
            ' The ledger filter comes from the SelLedID field, not from ComboBoxEdit3's text, so
            ' it has to be set before this click for the list to match the chosen ledger.
            cm.Parameters.AddWithValue("@ledgerid", SelLedID)
            cm.Parameters.AddWithValue("@year", CompSetModule.CurAcYear)
            cm.Parameters.AddWithValue("@compid", GeneralSetting.MyCompanyID)
            dr = cm.ExecuteReader

            ' If the ledger has no credit notes, the old items stay, because the list is only
            ' cleared when rows exist.
            If dr.HasRows Then
                ComboBoxEdit4.Properties.Items.Clear()
                While dr.Read()
                    ComboBoxEdit4.Properties.Items.Add(dr("entryrefno"))
                End While
            End If

        Catch ex As Exception
            MsgBox(Err.Description & " - " & Err.Number)
        Finally
            If dr IsNot Nothing Then dr.Close()
            If MyConnect IsNot Nothing Then MyConnect.Close()
        End Try
    End Sub

#End Region

End Class
