' Finds, reloads and deletes existing Cash Receipt entries in the transdata table, limited to the
' current company (GeneralSetting.MyCompanyID) and accounting year (CompSetModule.CurAcYear). An
' entry number is picked either directly from ComboBoxEdit2, or by choosing a ledger in
' ComboBoxEdit3 and then one of its entry numbers in ComboBoxEdit4. Both paths fill DataGridView1
' with the entry's credit-side lines, each followed by a row showing that ledger's balance. The
' loaders set shared form state such as Label3 (the entry number), DirectEntry and DataLoad, and
' the delete handler reads Label3 and DirectEntry, so an entry has to be loaded before it can be
' deleted. FindVouchers fills the voucher-name list that ExDataLoad writes to and uses to choose
' where focus goes.
Imports System.Data
Imports System.Data.Sql
Imports System.Data.SqlClient
Imports System.Configuration

Partial Public Class AcCashReceipt
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills ComboBoxEdit5 with the distinct voucher names defined for VType. The list is cleared
    ''' first, so when the query returns no rows the combo is left empty and its Enabled state is
    ''' not changed.
    ''' </summary>
    Private Sub FindVouchers(ByVal VType As String)
        ComboBoxEdit5.Properties.Items.Clear()
        Dim constr As String
        constr = ConfigurationManager.AppSettings("MyConnectionString")
        Using conn As New SqlConnection(constr)
            conn.Open()
            Dim dtr As SqlDataReader
            Dim cmd As SqlCommand
            Dim selqry As String = "SELECT VoucherName, VoucherType FROM VTypeStru WHERE VoucherType = @vtype GROUP BY VoucherName, VoucherType"
            cmd = New SqlCommand(selqry, conn)
            ' A Nothing VType is sent as an empty string rather than as a null parameter.
            cmd.Parameters.AddWithValue("@vtype", If(VType, ""))
            dtr = cmd.ExecuteReader(CommandBehavior.CloseConnection)
            With dtr
                If .HasRows = True Then
                    Do While .Read
                        ComboBoxEdit5.Properties.Items.Add(.Item("Vouchername"))
                    Loop
                    ' With two or more names the user must choose one. With exactly one name the
                    ' combo is locked and that name is preselected, so the voucher name is always
                    ' set without user input.
                    If ComboBoxEdit5.Properties.Items.Count > 1 Then
                        ComboBoxEdit5.Enabled = True
                    Else
                        ComboBoxEdit5.Enabled = False
                        ComboBoxEdit5.SelectedIndex = 0
                    End If
                End If
            End With
        End Using
    End Sub

    ''' <summary>
    ''' Refreshes the entry-number list each time the combo is clicked. Numbers are grouped so each
    ''' entry appears once even though it spans several transdata lines, and they are sorted newest
    ''' first.
    ''' </summary>
    Private Sub ComboBoxEdit2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit2.Click
        Dim conn As SqlConnection = Nothing
        Try
            Dim constr As String
            constr = ConfigurationManager.AppSettings("MyConnectionString")
            conn = New SqlConnection(constr)
            conn.Open()
            Dim dtr As SqlDataReader 'variable for data recording
            Dim cmd As SqlCommand 'variable for sql command
            cmd = New SqlCommand("SELECT entryrefno FROM transdata WHERE vouchertype='Cash Receipt' and year=@year and compid=@compid group by entryrefno ORDER BY entryrefno DESC", conn)
            cmd.Parameters.AddWithValue("@year", If(CompSetModule.CurAcYear, ""))
            cmd.Parameters.AddWithValue("@compid", GeneralSetting.MyCompanyID)
            dtr = cmd.ExecuteReader
            With dtr
                If .HasRows = True Then
                    ' Clearing happens only when rows exist, so an empty result leaves the
                    ' previous list in place.
                    ComboBoxEdit2.Properties.Items.Clear()
                    Do While .Read
                        ComboBoxEdit2.Properties.Items.Add(.Item("entryrefno"))
                    Loop
                End If
            End With
        Catch ex As Exception
            MsgBox(Err.Description & " - " & Err.Number)
        Finally
            If conn IsNot Nothing Then conn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Closes the GroupControl5 panel and returns focus to the date field.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton2.Click
        DateEdit1.Focus()
        GroupControl5.Visible = False
    End Sub

    ''' <summary>
    ''' Deletes the entry currently shown (the number in Label3) after the user confirms. Any
    ''' runtime error jumps to PROC_Err, which rolls back the transaction.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        On Error GoTo PROC_Err

        Dim answer As MsgBoxResult = MsgBox("Are You Sure to DELETE this Entry..??", MsgBoxStyle.YesNo, "DELETE,,?!")
        If answer = vbNo Then
            Exit Sub
        End If

        Dim constr As String
        constr = ConfigurationManager.AppSettings("MyConnectionString")
        Dim conn As New SqlConnection(constr)
        Dim sqltran As SqlTransaction
        Dim command As SqlCommand

        conn.Open()

        command = New SqlCommand
        command.Connection = conn

        ' The update and the delete below share this transaction, so the ledgers are flagged only
        ' if the rows are also removed.
        sqltran = conn.BeginTransaction()
        command.Transaction = sqltran

        ' The rights check is made only for entries keyed in directly. The non-direct branch never
        ' deletes anything, so it needs no check.
        If DirectEntry = True Then
            If HaveRight(Me.Name, "RDelete") = False Then
                MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
                sqltran.Rollback()
                conn.Dispose()
                Exit Sub
            End If
        End If

        If DirectEntry = True Then

            command.Parameters.AddWithValue("@refno", Label3.Text.Trim)
            command.Parameters.AddWithValue("@compid", GeneralSetting.MyCompanyID)
            command.Parameters.AddWithValue("@year", If(CompSetModule.CurAcYear, ""))

            ' Flags every year ledger touched by this entry as modified. It must run before the
            ' DELETE, because it finds those ledgers by joining on the TransData rows that the
            ' DELETE removes.
            command.CommandText = "Update LedgerMastYear SET IsModified = 'True' FROM LedgerMastYear INNER JOIN TransData ON LedgerMastYear.LedgerID = TransData.LedgerID WHERE transdata.ledgerid=ledgermastyear.ledgerid and (TransData.VoucherType = 'Cash Receipt') AND (TransData.EntryRefno = @refno" & _
            ") AND (TransData.EntryDirectly = 'True') and TransData.CompID =@compid AND (TransData.Year =@year)"
            command.ExecuteNonQuery()

            ' Only rows with entrydirectly='True' are removed, matching the rows whose ledgers
            ' were flagged above.
            command.CommandText = "DELETE from transdata WHERE entrydirectly='True' and entryrefno=@refno and vouchertype='Cash Receipt' and compid=@compid and year=@year"
            command.ExecuteNonQuery()

        Else
            ' Entries not made directly are refused. The status text is shown and Timer1 is
            ' started, and the empty transaction is still committed below.
            ToolStripStatusLabel1.Text = "THIS JOURNAL ENTRY MADE BY INVENTORY SECTION..! NOT ABLE TO DELETE DIRECTLY FROM HERE...!!"
            Timer1.Enabled = True
            MessageBox.Show("THIS JOURNAL ENTRY MADE BY INVENTORY SECTION..! NOT ABLE TO DELETE DIRECTLY FROM HERE...!!", "NOT ABLE TO DELETE..?!", _
            MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

        sqltran.Commit()
        If DirectEntry = True Then MsgBox("Deleted Successfully..!!", MsgBoxStyle.OkOnly)

        ' Clearing sqltran after the commit means an error raised later, for example by the
        ' PerformClick below, reaches PROC_Err without trying to roll back a transaction that is
        ' already committed.
        sqltran = Nothing
        command = Nothing
        conn.Close()
        conn.Dispose()

        ' Raises ToolStripSplitButton1's Click handler after the delete attempt, whether or not
        ' anything was deleted.
        ToolStripSplitButton1.PerformClick()

        Exit Sub
PROC_Err:
        ' sqltran is still Nothing if the error happened before BeginTransaction, so nothing is
        ' rolled back in that case.
        If sqltran IsNot Nothing Then sqltran.Rollback()
        MsgBox(Err.Number & " - " & Err.Description)
        If conn IsNot Nothing Then conn.Dispose()
    End Sub

    ''' <summary>
    ''' Lists each distinct ledger that appears in this year's Cash Receipt lines. Each item is a
    ''' LedList holding the ledger's name and id.
    ''' </summary>
    Private Sub ComboBoxEdit3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit3.Click
        Dim conn As SqlConnection = Nothing
        Try
            Dim constr As String
            constr = ConfigurationManager.AppSettings("MyConnectionString")
            conn = New SqlConnection(constr)
            conn.Open()
            Dim dtr As SqlDataReader 'variable for data recording
            Dim cmd As SqlCommand 'variable for sql command
            cmd = New SqlCommand("SELECT ledgername, ledgerid FROM transdata WHERE vouchertype='Cash Receipt' and year=@year and compid=@compid group by ledgername, ledgerid", conn)
            cmd.Parameters.AddWithValue("@year", If(CompSetModule.CurAcYear, ""))
            cmd.Parameters.AddWithValue("@compid", GeneralSetting.MyCompanyID)
            dtr = cmd.ExecuteReader
            With dtr
                If .HasRows = True Then
                    ComboBoxEdit3.Properties.Items.Clear()
                    ' The entry-number list is cleared along with the ledger list, so it cannot
                    ' keep numbers that belong to a previously chosen ledger. Like the ledger
                    ' list, it is cleared only when rows are found.
                    ComboBoxEdit4.Properties.Items.Clear()
                    Do While .Read
                        ComboBoxEdit3.Properties.Items.Add(New LedList(CStr(.Item("ledgername")), CInt(.Item("ledgerid"))))
                    Loop
                End If
            End With
        Catch ex As Exception
            MsgBox(Err.Description & " - " & Err.Number)
        Finally
            If conn IsNot Nothing Then conn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Lists the entry numbers that use the chosen ledger. The filter uses SelLedID rather than
    ''' ComboBoxEdit3's selected item, and the only check made here is that ComboBoxEdit3 has some
    ''' text.
    ''' </summary>
    Private Sub ComboBoxEdit4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit4.Click
        If ComboBoxEdit3.Text = "" Then
            Exit Sub
        End If
        Dim conn As SqlConnection = Nothing
        Try
            Dim constr As String
            constr = ConfigurationManager.AppSettings("MyConnectionString")
            conn = New SqlConnection(constr)
            conn.Open()
            Dim dtr As SqlDataReader 'variable for data recording
            Dim cmd As SqlCommand 'variable for sql command
            cmd = New SqlCommand("SELECT entryrefno FROM transdata WHERE ledgerid=@ledgerid and vouchertype='Cash Receipt' and year=@year and compid=@compid group by entryrefno", conn)
            cmd.Parameters.AddWithValue("@ledgerid", SelLedID)
            cmd.Parameters.AddWithValue("@year", If(CompSetModule.CurAcYear, ""))
            cmd.Parameters.AddWithValue("@compid", GeneralSetting.MyCompanyID)
            dtr = cmd.ExecuteReader
            With dtr
                If .HasRows = True Then
                    ComboBoxEdit4.Properties.Items.Clear()
                    Do While .Read
                        ComboBoxEdit4.Properties.Items.Add(.Item("entryrefno"))
                    Loop
                End If
            End With
        Catch ex As Exception
            MsgBox(Err.Description & " - " & Err.Number)
        Finally
            If conn IsNot Nothing Then conn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Loads the entry whose number is typed or picked in ComboBoxEdit4 into the grid, using the
    ''' same layout as ExDataLoad but without the voucher name, the bulk-entry flag or the total.
    ''' </summary>
    Private Sub ComboBoxEdit4_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit4.SelectedIndexChanged
        ' colno grows by 2 per record.
        Dim conn As SqlConnection = Nothing
        Try
            Dim colno As Integer = 0
            ' ledBal and ledDrCr are declared outside the row loop. If CurLedBalance yields no
            ' pair for a line, the balance row shows the previous line's values, or 0 and "" for
            ' the first line.
            Dim ledBal As Decimal = 0
            Dim ledDrCr As String = ""

            Dim constr As String
            constr = ConfigurationManager.AppSettings("MyConnectionString")
            conn = New SqlConnection(constr)
            conn.Open()
            Dim dtr As SqlDataReader 'variable for data recording
            Dim cmd As SqlCommand 'variable for sql command
            ' Only the credit side (Cr or By) of the receipt is fetched, in slno order, and each
            ' fetched line becomes two grid rows.
            cmd = New SqlCommand("SELECT * FROM transdata WHERE (drcr='Cr' Or drcr='By') and entryrefno=@refno and vouchertype='Cash Receipt' and year=@year and compid=@compid order by slno", conn)
            ' Val takes the leading number from the text: "" gives 0, which matches no entry and
            ' leads to the not-found message, and "12abc" gives 12.
            cmd.Parameters.AddWithValue("@refno", Val(ComboBoxEdit4.Text))
            cmd.Parameters.AddWithValue("@year", If(CompSetModule.CurAcYear, ""))
            cmd.Parameters.AddWithValue("@compid", GeneralSetting.MyCompanyID)
            dtr = cmd.ExecuteReader

            If dtr.HasRows = True Then
                DataGridView1.Rows.Clear()
                Do While dtr.Read
                    ' These header values are the same on every line of one entry, so writing them
                    ' again on each pass leaves the last line's values in place.
                    Label3.Text = dtr.Item("entryrefno")
                    DateEdit1.DateTime = Format(dtr.Item("date"), CSDateFormat)
                    DirectEntry = dtr.Item("entrydirectly")
                    ' DataLoad stays True while rows are being added and is reset after the loop.
                    DataLoad = True
                    With DataGridView1
                        .Rows.Add()

                        If Trim(dtr.Item("DrCr")) = "Dr" Or Trim(dtr.Item("DrCr")) = "To" Then
                            DrTo = dtr.Item("DrCr")
                        ElseIf Trim(dtr.Item("DrCr")) = "Cr" Or Trim(dtr.Item("DrCr")) = "By" Then
                            CrBy = dtr.Item("DrCr")
                        End If

                        .Item("DrCrcol", colno).Value = dtr.Item("DrCr")
                        .Item("detailscol", colno).Value = dtr.Item("ledgername")
                        .Item("taxtypecol", colno).Value = dtr.Item("taxtype")
                        .Item("taxpercol", colno).Value = dtr.Item("taxper")
                        TextEdit3.Text = dtr.Item("refno")

                        ' Only one amount cell is filled, and debit wins if both are positive. If
                        ' both are zero, neither cell is set.
                        If dtr.Item("debit") > 0 Then
                            .Item("debitcol", colno).Value = Format(dtr.Item("debit"), CSGenDecNos)
                        ElseIf dtr.Item("credit") > 0 Then
                            .Item("creditcol", colno).Value = Format(dtr.Item("credit"), CSGenDecNos)
                        End If

                        .Item("ledgeridcol", colno).Value = dtr.Item("ledgerid")
                        TextEdit4.Text = dtr.Item("narration")
                        colno = colno + 1

                        .Rows.Add()

                        ' The balance is taken at the entry's own date when ShowBalOnEntryDate is
                        ' set, and otherwise at CSToDate.
                        If ShowBalOnEntryDate = True Then
                            ' CurLedBalance yields Decimal/Dr-Cr pairs, and the loop keeps the
                            ' last one. Format followed by the implicit conversion back to Decimal
                            ' rounds the balance to the CSGenDecNos pattern.
                            For Each item As KeyValuePair(Of Decimal, String) In CurLedBalance(dtr.Item("ledgerid"), DateEdit1.DateTime, CompSetModule.CurAcYear)
                                ledBal = Format(item.Key, CSGenDecNos)
                                ledDrCr = item.Value
                            Next
                        Else
                            For Each item As KeyValuePair(Of Decimal, String) In CurLedBalance(dtr.Item("ledgerid"), CSToDate, CompSetModule.CurAcYear)
                                ledBal = Format(item.Key, CSGenDecNos)
                                ledDrCr = item.Value
                            Next
                        End If

                        ' This second row holds no amounts. It carries only the balance text,
                        ' shown in dark magenta, plus the raw amount and Dr/Cr in curamt and
                        ' curDrCr.
                        .Item("detailscol", colno).Value = "Cur Bal : " & Format(ledBal, CSGenDecNos) & " " & ledDrCr
                        .Item("curamt", colno).Value = Format(ledBal, CSGenDecNos)
                        .Item("curDrCr", colno).Value = ledDrCr
                        .Item("detailscol", colno).Style.ForeColor = Color.DarkMagenta

                        colno = colno + 1
                    End With
                Loop
                DataLoad = False
            Else
                ' When no row matches, the box is cleared and refocused, and Finally closes the
                ' connection on the way out.
                MessageBox.Show("Cash Receipt Entry Not Found in this Number...!!", "ERROR", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                ComboBoxEdit4.Text = ""
                ComboBoxEdit4.Focus()
                Exit Sub
            End If
            DateEdit1.Focus()
            cmd = Nothing
            conn.Close()
            conn.Dispose()
            dtr.Close()
            GroupControl1.Visible = True

        Catch ex As Exception
            ' On any error both the error text and the not-found message are shown.
            MsgBox(Err.Description & " - " & Err.Number)
            MessageBox.Show("Cash Receipt Entry Not Found in this Number...!!", "ERROR", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            If conn IsNot Nothing Then conn.Close()
        End Try
    End Sub

    Private Sub ComboBoxEdit2_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit2.SelectedIndexChanged

        ' Only a whole entry number loads a receipt.
        Dim SelRefno As Integer
        If Integer.TryParse(ComboBoxEdit2.Text, SelRefno) Then ExDataLoad(SelRefno)

    End Sub

    ''' <summary>
    ''' Loads entry ExEntryRefno into the grid. Each credit-side line becomes an entry row followed
    ''' by a balance row, and the credit total is shown in Label9.
    ''' </summary>
    Private Sub ExDataLoad(ByVal ExEntryRefno As Integer)
        Dim conn As SqlConnection = Nothing
        Try
            Dim colno As Integer = 0
            Dim ledBal As Decimal = 0
            Dim ledDrCr As String = ""

            Dim constr As String
            constr = ConfigurationManager.AppSettings("MyConnectionString")
            conn = New SqlConnection(constr)
            conn.Open()
            Dim dtr As SqlDataReader 'variable for data recording
            Dim cmd As SqlCommand 'variable for sql command
            cmd = New SqlCommand("SELECT * FROM transdata WHERE (drcr='Cr' Or drcr='By') and entryrefno=@refno and vouchertype='Cash Receipt' and year=@year and compid=@compid order by slno", conn)
            cmd.Parameters.AddWithValue("@refno", ExEntryRefno)
            cmd.Parameters.AddWithValue("@year", If(CompSetModule.CurAcYear, ""))
            cmd.Parameters.AddWithValue("@compid", GeneralSetting.MyCompanyID)
            dtr = cmd.ExecuteReader

            If dtr.HasRows = True Then
                DataGridView1.Rows.Clear()
                Do While dtr.Read
                    Label3.Text = dtr.Item("entryrefno")
                    DateEdit1.DateTime = Format(dtr.Item("date"), CSDateFormat)
                    DirectEntry = dtr.Item("entrydirectly")
                    ' The voucher name is written as text into ComboBoxEdit5, whose list
                    ' FindVouchers fills.
                    ComboBoxEdit5.Text = dtr.Item("vouchername")
                    ' A DBNull tallyguid fails the first test and also fails IsDate, so
                    ' IsFromBulkEntry becomes True. Any non-null value makes it False.
                    If Not IsDBNull(dtr.Item("tallyguid")) Then
                        IsFromBulkEntry = False
                    ElseIf Not IsDate(dtr.Item("tallyguid")) Then
                        IsFromBulkEntry = True
                    Else
                        IsFromBulkEntry = False
                    End If
                    DataLoad = True
                    ' modkey is set to True for every loaded line.
                    modkey = True
                    With DataGridView1
                        .Rows.Add()

                        If Trim(dtr.Item("DrCr")) = "Dr" Or Trim(dtr.Item("DrCr")) = "To" Then
                            DrTo = dtr.Item("DrCr")
                        ElseIf Trim(dtr.Item("DrCr")) = "Cr" Or Trim(dtr.Item("DrCr")) = "By" Then
                            CrBy = dtr.Item("DrCr")
                        End If

                        .Item("DrCrcol", colno).Value = dtr.Item("DrCr")
                        .Item("detailscol", colno).Value = dtr.Item("ledgername")
                        .Item("taxtypecol", colno).Value = dtr.Item("taxtype")
                        .Item("taxpercol", colno).Value = dtr.Item("taxper")


                        If dtr.Item("debit") > 0 Then
                            .Item("debitcol", colno).Value = Format(dtr.Item("debit"), CSGenDecNos)
                        ElseIf dtr.Item("credit") > 0 Then
                            .Item("creditcol", colno).Value = Format(dtr.Item("credit"), CSGenDecNos)
                        End If

                        .Item("ledgeridcol", colno).Value = dtr.Item("ledgerid")
                        TextEdit4.Text = dtr.Item("narration")
                        TextEdit3.Text = dtr.Item("refno")
                        colno = colno + 1

                        .Rows.Add()

                        ' The balance date depends on ShowBalOnEntryDate. As in the other loader,
                        ' if CurLedBalance yields nothing, the previous line's balance is reused.
                        If ShowBalOnEntryDate = True Then
                            For Each item As KeyValuePair(Of Decimal, String) In CurLedBalance(dtr.Item("ledgerid"), DateEdit1.DateTime, CompSetModule.CurAcYear)
                                ledBal = Format(item.Key, CSGenDecNos)
                                ledDrCr = item.Value
                            Next
                        Else
                            For Each item As KeyValuePair(Of Decimal, String) In CurLedBalance(dtr.Item("ledgerid"), CSToDate, CompSetModule.CurAcYear)
                                ledBal = Format(item.Key, CSGenDecNos)
                                ledDrCr = item.Value
                            Next
                        End If

                        .Item("detailscol", colno).Value = "Cur Bal : " & Format(ledBal, CSGenDecNos) & " " & ledDrCr
                        .Item("curamt", colno).Value = Format(ledBal, CSGenDecNos)
                        .Item("curDrCr", colno).Value = ledDrCr
                        .Item("detailscol", colno).Style.ForeColor = Color.DarkMagenta

                        colno = colno + 1
                    End With
                Loop
                DataLoad = False
                Dim tot As Decimal = 0
                With DataGridView1
                    ' Sums creditcol over every row. Balance rows and debit lines leave the cell
                    ' empty, and CDec(Nothing) is 0. Example: lines crediting 500.00 and 250.00
                    ' fill rows 0 to 3 as 500, empty, 250, empty, giving a total of 750.
                    For colno = 0 To .RowCount - 1
                        tot = tot + CDec(.Item("creditcol", colno).Value)
                    Next
                End With
                ' GetLabelAlign produces Label9's text from the total. The same total is kept in
                ' PreCashTotal.
                Label9.Text = GeneralSetting.GetLabelAlign(Label9, Label9.Left, Label9.Width, tot, True)
                PreCashTotal = tot
                ' Clearing CurrentCell leaves no grid cell selected after the load.
                DataGridView1.CurrentCell = Nothing
            Else
                MessageBox.Show("Cash Receipt Entry Not Found in this Number...!!", "ERROR", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                ComboBoxEdit2.Text = ""
                ComboBoxEdit2.Focus()
                Exit Sub
            End If
            ' More than one voucher name means FindVouchers left ComboBoxEdit5 enabled for a
            ' choice, so focus goes there. Otherwise it goes to TextEdit3.
            If ComboBoxEdit5.Properties.Items.Count > 1 Then
                ComboBoxEdit5.Focus()
            Else
                TextEdit3.Focus()
            End If
            cmd = Nothing
            conn.Close()
            conn.Dispose()
            dtr.Close()
            GroupControl1.Visible = True

        Catch ex As Exception
            MsgBox(Err.Description & " - " & Err.Number)
            MessageBox.Show("Cash Receipt Entry Not Found in this Number...!!", "ERROR", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            If conn IsNot Nothing Then conn.Close()
        End Try
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        ' Disposing the form closes it.
        Me.Dispose()
    End Sub

    Private Sub DeleteEntryToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteEntryToolStripMenuItem.Click
        ' The menu item runs the toolbar delete, so it gets the same confirmation, rights check
        ' and direct-entry rule.
        ToolStripButton1.PerformClick()
    End Sub
End Class
