' Recalls a saved adjustment entry by its reference number, shows its settings and first ledger
' line with a running balance, and lets the user delete it. Choosing a number in ComboBoxEdit2
' runs ExDataLoad, which fills the form and sets Label3, ExRowGUID and DirectEntry. The delete
' handler later reads those values to find the rows to remove. Deletion runs up to three
' statements in one transaction: it flags the affected ledger-year rows as modified, then removes
' the transdata lines, then removes the exptrans header. TextEdit1 and TextEdit4 drive lookup
' grids for ledger names and narrations, which refill on focus and on every keystroke.
Partial Public Class AcAdjustment
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds the reference-number list from the database on every click, highest number first.
    ''' When no rows match, Clear is skipped, so any earlier items stay in the list.
    ''' </summary>
    Private Sub ComboBoxEdit2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit2.Click
        Try
            Dim constr As String = Configuration.ConfigurationManager.AppSettings("MyConnectionString")
            Dim objcon As New SqlClient.SqlConnection(constr)
            objcon.Open()

            Dim cmd As New SqlClient.SqlCommand("SELECT entryrefno FROM exptrans WHERE year=@Year and compid=@CompID ORDER BY entryrefno DESC", objcon)
            ' If(CurAcYear, "") sends an empty string instead of Nothing when no year is set.
            ' AddWithValue would not accept Nothing as a parameter value.
            cmd.Parameters.AddWithValue("@Year", If(CurAcYear, ""))
            cmd.Parameters.AddWithValue("@CompID", MyCompanyID)
            Dim mydr As SqlClient.SqlDataReader
            mydr = cmd.ExecuteReader
            If mydr.HasRows = True Then
                ComboBoxEdit2.Properties.Items.Clear()
                While mydr.Read
                    ComboBoxEdit2.Properties.Items.Add(mydr.Item("entryrefno"))
                End While
            End If
            ' Cleanup runs only on the success path. An exception jumps to the Catch and leaves
            ' the reader and connection to be collected.
            mydr.Close()
            objcon.Close()
            objcon.Dispose()

        Catch ex As Exception
            MsgBox(Err.Description & " - " & Err.Number)
        End Try
    End Sub

    ''' <summary>
    ''' Cancelling the confirmation panel hides it and puts the caret back on the first date field.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton2.Click
        DateEdit1.Focus()
        GroupControl5.Visible = False
    End Sub

    ''' <summary>
    ''' Shared by two toolbar buttons, and reached from the menu through PerformClick. On Error
    ''' sends any failure, including a failed Open, to ErrFromDelete. trn and objcon start as
    ''' Nothing, so the handler can tell how far the method got.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click, ToolStripButton4.Click
        On Error GoTo ErrFromDelete
        Dim trn As SqlClient.SqlTransaction
        Dim objcon As SqlClient.SqlConnection = Nothing
        ' Answering No returns before any connection is opened.
        Dim results As MsgBoxResult = MsgBox("Are You Sure to DELETE this Entry..??", MsgBoxStyle.YesNo, "DELETE,,?!")
        If results = MsgBoxResult.No Then
            Exit Sub
        Else
            Dim constr As String = Configuration.ConfigurationManager.AppSettings("MyConnectionString")
            objcon = New SqlClient.SqlConnection(constr)
            objcon.Open()
            Dim cmd As New SqlClient.SqlCommand()
            cmd.Connection = objcon
            ' The transaction starts before the first statement, so the flag update and both
            ' deletes either all commit or all roll back.
            trn = objcon.BeginTransaction
            cmd.Transaction = trn

            If DirectEntry = True Then
                ' This must run before the transdata delete. It finds ledgers only by joining to
                ' this entry's transdata rows, so once those rows are gone it would flag nothing.
                cmd.CommandText = "Update LedgerMastYear SET IsModified = 'True' FROM LedgerMastYear INNER JOIN TransData ON LedgerMastYear.LedgerID = TransData.LedgerID WHERE transdata.ledgerid=ledgermastyear.ledgerid and TransData.entrydirectly='True' and TransData.tallyguid=@ExRowGUID and TransData.compid=@CompID and TransData.year=@Year"
                ' The GUID is typed explicitly as UniqueIdentifier instead of being inferred by
                ' AddWithValue.
                Dim paramExRowGUID As New SqlClient.SqlParameter("@ExRowGUID", SqlDbType.UniqueIdentifier)
                paramExRowGUID.Value = ExRowGUID
                cmd.Parameters.Add(paramExRowGUID)
                cmd.Parameters.AddWithValue("@CompID", MyCompanyID)
                cmd.Parameters.AddWithValue("@Year", If(CurAcYear, ""))
                cmd.ExecuteNonQuery()

                ' The command object is reused, so the previous statement's parameters are cleared
                ' before the same names are added again.
                cmd.Parameters.Clear()
                cmd.CommandText = "DELETE from transdata WHERE entrydirectly='True' and tallyguid=@ExRowGUID and compid=@CompID and year=@Year"
                Dim paramDelExRowGUID As New SqlClient.SqlParameter("@ExRowGUID", SqlDbType.UniqueIdentifier)
                paramDelExRowGUID.Value = ExRowGUID
                cmd.Parameters.Add(paramDelExRowGUID)
                cmd.Parameters.AddWithValue("@CompID", MyCompanyID)
                cmd.Parameters.AddWithValue("@Year", If(CurAcYear, ""))
                cmd.ExecuteNonQuery()

                cmd.Parameters.Clear()
                ' The header row goes last. It is matched by the reference number that ExDataLoad
                ' put into Label3.
                cmd.CommandText = "DELETE from exptrans WHERE entryrefno=@EntryRefNo and compid=@CompID and year=@Year"
                cmd.Parameters.AddWithValue("@EntryRefNo", Label3.Text)
                cmd.Parameters.AddWithValue("@CompID", MyCompanyID)
                cmd.Parameters.AddWithValue("@Year", If(CurAcYear, ""))
                cmd.ExecuteNonQuery()
            Else
                ' On this path no statement runs, but the code still falls through to Commit,
                ' which then commits an empty transaction.
                ToolStripStatusLabel1.Text = "THIS JOURNAL ENTRY MADE BY INVENTORY SECTION..! NOT ABLE TO DELETE DIRECTLY FROM HERE...!!"
                Timer1.Enabled = True
                MessageBox.Show("THIS JOURNAL ENTRY MADE BY INVENTORY SECTION..! NOT ABLE TO DELETE DIRECTLY FROM HERE...!!", "NOT ABLE TO DELETE..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If

            trn.Commit()
            ' The success message appears only on the branch that actually deleted rows.
            If DirectEntry = True Then MsgBox("Deleted Successfully..!!")
            trn = Nothing
            cmd = Nothing
            objcon.Close()
            objcon.Dispose()
            ' Runs ToolStripSplitButton1's click handler after the connection has been released.
            ToolStripSplitButton1.PerformClick()
        End If
        Exit Sub
ErrFromDelete:
        ' trn is still Nothing if Open or BeginTransaction failed, so rollback is attempted only
        ' after a transaction exists.
        If trn IsNot Nothing Then trn.Rollback()
        If objcon IsNot Nothing Then objcon.Dispose()
        MsgBox(Err.Number & " - " & Err.Description)
    End Sub


    Private Sub ComboBoxEdit2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit2.SelectedIndexChanged
        ' Only text that holds a whole number loads anything.
        Dim SelRefno As Integer
        ' Loads the header and first non-cash ledger line of one entry. It also sets ExRowGUID,
        ' DirectEntry and DataLoad. DataLoad stays True while the controls are filled and returns
        ' to False only at the end of a successful load.
        If Integer.TryParse(ComboBoxEdit2.Text, SelRefno) Then ExDataLoad(SelRefno)
    End Sub
    Private Sub ExDataLoad(ByVal ExEntryRefno As Integer)
        ' This is the grid row cursor. Each ledger line takes two grid rows: the line itself and a
        ' balance row under it.
        Dim ExCRow As Byte = 0
        Dim ExCurAmt As Decimal = 0
        Dim curBal As String = ""
        Dim constr As String = Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Dim objcon As New SqlClient.SqlConnection(constr)
        objcon.Open()

        Dim cmd As New SqlClient.SqlCommand("SELECT * FROM exptrans WHERE entryrefno=@EntryRefNo and year=@Year and compid=@CompID", objcon)
        cmd.Parameters.AddWithValue("@EntryRefNo", ExEntryRefno)
        cmd.Parameters.AddWithValue("@Year", If(CurAcYear, ""))
        cmd.Parameters.AddWithValue("@CompID", MyCompanyID)
        Dim mydr As SqlClient.SqlDataReader
        mydr = cmd.ExecuteReader
        If mydr.HasRows = True Then
            DataGridView1.Rows.Clear()
            mydr.Read()
            Label3.Text = mydr.Item("entryrefno")
            ' The date is formatted with CSDateFormat, and the resulting string is converted back
            ' to a DateTime on assignment.
            DateEdit1.DateTime = Format(mydr.Item("fromdate"), CSDateFormat)
            DateEdit4.DateTime = Format(mydr.Item("todate"), CSDateFormat)
            ' crdr and dateoption are stored as the radio groups' selected indexes.
            RadioGroup1.SelectedIndex = mydr.Item("crdr")
            TextEdit5.Text = FormatNumber(mydr.Item("minamt"), 2)
            TextEdit6.Text = FormatNumber(mydr.Item("maxamt"), 2)
            RadioGroup2.SelectedIndex = mydr.Item("dateoption")
            SpinEdit1.Text = mydr.Item("ondate")
            ComboBoxEdit1.Text = mydr.Item("daystate")
            ComboBoxEdit5.Text = mydr.Item("day1")
            ComboBoxEdit6.Text = mydr.Item("day2")
            CheckEdit1.Checked = mydr.Item("includesunday")

            ' This GUID is the key that links the header to its transdata lines through tallyguid.
            ' The delete handler reuses it.
            ExRowGUID = mydr.Item("guid")
            DirectEntry = True
            DataLoad = True
            ' TOP 1 ordered by slno, with the cash ledger excluded, returns at most one row. The
            ' loop below therefore fills grid rows 0 and 1 at most.
            Dim cmdTrans As New SqlClient.SqlCommand("SELECT TOP 1 * FROM transdata WHERE tallyguid=@TallyGuid and ledgerid<>@CashLedgerID and year=@Year ORDER BY slno", objcon)
            cmdTrans.Parameters.AddWithValue("@TallyGuid", ExRowGUID)
            cmdTrans.Parameters.AddWithValue("@CashLedgerID", CashLedgerID)
            cmdTrans.Parameters.AddWithValue("@Year", If(CurAcYear, ""))
            Dim MydrTrans As SqlClient.SqlDataReader
            ' With CloseConnection, closing this reader also closes objcon.
            MydrTrans = cmdTrans.ExecuteReader(CommandBehavior.CloseConnection)
            If MydrTrans.HasRows = True Then
                While MydrTrans.Read
                    With DataGridView1
                        .Rows.Add()
                        ' The side is tested on the trimmed value, but DrTo and CrBy receive the
                        ' untrimmed one.
                        If Trim(MydrTrans.Item("DrCr")) = "Dr" Or Trim(MydrTrans.Item("DrCr")) = "To" Then
                            DrTo = MydrTrans.Item("DrCr")
                        ElseIf Trim(MydrTrans.Item("DrCr")) = "Cr" Or Trim(MydrTrans.Item("DrCr")) = "By" Then
                            CrBy = MydrTrans.Item("DrCr")
                        End If
                        .Item("DrCrcol", ExCRow).Value = MydrTrans.Item("DrCr")
                        .Item("detailscol", ExCRow).Value = MydrTrans.Item("ledgername")

                        .Item("taxtypecol", ExCRow).Value = MydrTrans.Item("taxtype")
                        .Item("taxpercol", ExCRow).Value = MydrTrans.Item("taxper")

                        ' Only one amount column is filled. If both amounts are positive, debit
                        ' wins; if both are zero, both cells stay empty.
                        If MydrTrans.Item("debit") > 0 Then
                            .Item("debitcol", ExCRow).Value = Format(MydrTrans.Item("debit"), CSGenDecNos)
                        ElseIf MydrTrans.Item("credit") > 0 Then
                            .Item("creditcol", ExCRow).Value = Format(MydrTrans.Item("credit"), CSGenDecNos)
                        End If
                        .Item("ledgeridcol", ExCRow).Value = MydrTrans.Item("ledgerid")
                        ' Narration is written for each line read, so the last line read decides
                        ' the text.
                        TextEdit4.Text = MydrTrans.Item("narration")
                        ExCRow = ExCRow + 1
                        ' This adds the second row of the pair, which holds the ledger's balance
                        ' instead of a transaction line.
                        .Rows.Add()

                        If ShowBalOnEntryDate = True Then
                            ' The balance is taken as of the entry date. If the returned collection
                            ' holds several pairs, the last one is kept.
                            Dim curBalRet = CurBalance.CurLedBalance(MydrTrans.Item("ledgerid"), DateEdit1.DateTime, CurAcYear)
                            For Each kvp As KeyValuePair(Of Decimal, String) In curBalRet
                                ExCurAmt = Format(kvp.Key, CSGenDecNos)
                                curBal = kvp.Value
                            Next
                        Else
                            ' When balances are not shown as of the entry date, the balance is
                            ' taken as of CSToDate.
                            Dim curBalRet = CurBalance.CurLedBalance(MydrTrans.Item("ledgerid"), CSToDate, CurAcYear)
                            For Each kvp As KeyValuePair(Of Decimal, String) In curBalRet
                                ExCurAmt = Format(kvp.Key, CSGenDecNos)
                                curBal = kvp.Value
                            Next
                        End If
                        ' The balance row shows the amount and side in one text, for example "Cur
                        ' Bal : " followed by the formatted amount and then "Dr". The amount and
                        ' side are also stored separately in curamt and curDrCr.
                        .Item("detailscol", ExCRow).Value = "Cur Bal : " & Format(ExCurAmt, CSGenDecNos) & " " & curBal
                        .Item("curamt", ExCRow).Value = Format(ExCurAmt, CSGenDecNos)
                        .Item("curDrCr", ExCRow).Value = curBal
                        .Item("detailscol", ExCRow).Style.ForeColor = Color.DarkMagenta
                        ExCRow = ExCRow + 1
                    End With
                End While
            End If
            ' Clearing CurrentCell leaves no cell selected after the rows are filled.
            DataGridView1.CurrentCell = Nothing
        Else
            ' On the not-found path, the method cleans up and exits before GroupControl1 is shown
            ' and before DataLoad or the GUID are changed.
            MessageBox.Show("Journal Entry Not Found in this Number...!!", "ERROR", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ComboBoxEdit2.Text = ""
            ComboBoxEdit2.Focus()
            mydr.Close()
            objcon.Close()
            objcon.Dispose()
            Exit Sub
        End If
        DateEdit1.Focus()
        cmd = Nothing
        objcon.Close()
        objcon.Dispose()
        mydr.Close()
        GroupControl1.Visible = True
        DataLoad = False
    End Sub
    ''' <summary>
    ''' The Close button and the Exit menu both run ArrangeCashPaymentNumbers before disposing the
    ''' form.
    ''' </summary>
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        ArrangeCashPaymentNumbers()
        Me.Dispose()
    End Sub

    Private Sub DeleteEntryToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteEntryToolStripMenuItem.Click
        ' The menu item delegates to the toolbar handler, so confirmation and transaction handling
        ' live in one place.
        ToolStripButton1.PerformClick()
    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        ArrangeCashPaymentNumbers()
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Shows the ledger lookup grid. When the box is empty, the grid gets the full list for the
    ''' company and year; otherwise it gets only rows matching the typed text, through
    ''' FillByWOutCashLike.
    ''' </summary>
    Private Sub TextEdit1_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit1.GotFocus
        LedMastQueryDataGridView.Visible = True
        If Trim(TextEdit1.Text) = "" Then
            Try
                Me.TALedMastQuery.FillByWOutCash(Me.EasyaccountDataSet1.LedMastQuery, MyCompanyID, True, CurAcYear)
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        Else
            Try
                Dim qr As String = TextEdit1.Text
                Me.TALedMastQuery.FillByWOutCashLike(Me.EasyaccountDataSet1.LedMastQuery, MyCompanyID, True, CurAcYear, qr)
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Arrow keys hand focus to the lookup grid when it has rows. Enter or Tab either commits the
    ''' chosen ledger into the current grid row or, if the box is empty, abandons the row pair being
    ''' edited.
    ''' </summary>
    Private Sub TextEdit1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit1.KeyDown
        Dim ExCurAmt As Decimal = 0
        Dim curBal As String = ""
        Dim ExCRow As Byte = 0
        If e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down Then
            If LedMastQueryDataGridView.RowCount > 0 Then
                LedMastQueryDataGridView.Focus()
            Else
                TextEdit1.Focus()
            End If
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If Trim(TextEdit1.Text) = "" Then
                If DataGridView1.RowCount >= 2 Then
                    ' Two removals drop the last ledger row and its balance row. RowCount is read
                    ' again after the first removal.
                    DataGridView1.Rows.RemoveAt(DataGridView1.RowCount - 1)
                    DataGridView1.Rows.RemoveAt(DataGridView1.RowCount - 1)
                    TextEdit1.Visible = False
                    DataGridView1.CurrentCell = Nothing
                    LedMastQueryDataGridView.Visible = False
                    NarrationDataGridView.Visible = True
                    GroupControl1.Visible = True
                    TextEdit4.Focus()
                    Exit Sub
                Else
                    TextEdit1.Focus()
                    Exit Sub
                End If
            End If

            If LedMastQueryDataGridView.RowCount > 0 Then
                With LedMastQueryDataGridView
                    ' The ledger is taken from the lookup grid's current row, not from the text
                    ' the user typed.
                    TextEdit1.Text = Trim(.Item("QLedgerName", .CurrentRow.Index).Value)
                    DataGridView1.Item(1, DataGridView1.CurrentRow.Index).Value = TextEdit1.Text

                    ' Tax type and rate are reset because a different ledger now occupies the row.
                    DataGridView1.Item("taxtypecol", DataGridView1.CurrentRow.Index).Value = ""
                    DataGridView1.Item("taxpercol", DataGridView1.CurrentRow.Index).Value = "0.00"

                    DataGridView1.Item("LedgerIDCol", DataGridView1.CurrentRow.Index).Value = .Item("QLedgerID", .CurrentRow.Index).Value

                    ' The balance is fetched the same way as in ExDataLoad, as of DateEdit1 or
                    ' CSToDate.
                    If ShowBalOnEntryDate = True Then
                        Dim curBalRet = CurBalance.CurLedBalance(.Item("QLedgerID", .CurrentRow.Index).Value, DateEdit1.DateTime, CurAcYear)
                        For Each kvp As KeyValuePair(Of Decimal, String) In curBalRet
                            ExCurAmt = Format(kvp.Key, CSGenDecNos)
                            curBal = kvp.Value
                        Next
                    Else
                        Dim curBalRet = CurBalance.CurLedBalance(.Item("QLedgerID", .CurrentRow.Index).Value, CSToDate, CurAcYear)
                        For Each kvp As KeyValuePair(Of Decimal, String) In curBalRet
                            ExCurAmt = Format(kvp.Key, CSGenDecNos)
                            curBal = kvp.Value
                        Next
                    End If
                    ' The balance goes into the row below the current one. This relies on the
                    ' two-row layout, so that row must already exist.
                    DataGridView1.Item("Detailscol", DataGridView1.CurrentRow.Index + 1).Value = "Cur Bal : " & Format(ExCurAmt, CSGenDecNos) & " " & curBal
                    DataGridView1.Item("curamt", DataGridView1.CurrentRow.Index + 1).Value = Format(ExCurAmt, CSGenDecNos)
                    DataGridView1.Item("CurDrCr", DataGridView1.CurrentRow.Index + 1).Value = curBal
                    DataGridView1.Item("detailscol", DataGridView1.CurrentRow.Index + 1).Style.ForeColor = Color.DarkMagenta

                End With
                DataGridView1.Item("DetailsCol", DataGridView1.CurrentRow.Index).Value = TextEdit1.Text
                With DataGridView1
                    TextEdit4.Focus()
                    ' Focus moves to the narration box and the grid selection is cleared once the
                    ' ledger is placed.
                    .CurrentCell = Nothing

                End With
                LedMastQueryDataGridView.Visible = False
                Timer1.Enabled = False
                ErrorProvider1.Clear()
                ToolStripStatusLabel1.Visible = False
            Else
                ' With no matching ledger, the user gets the status text, an error marker and a
                ' message box, and focus stays in the box.
                ToolStripStatusLabel1.Text = "Please Select LEDGER NAME..!!"
                Timer1.Enabled = True
                ErrorProvider1.SetError(TextEdit1, "Please Select LEDGER NAME..!!")
                MessageBox.Show("Please Select LEDGER NAME..!!", "LEDGER NAME..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                TextEdit1.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Repeats the GotFocus fill so the lookup grid narrows with each keystroke.
    ''' </summary>
    Private Sub TextEdit1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit1.TextChanged
        LedMastQueryDataGridView.Visible = True
        If Trim(TextEdit1.Text) = "" Then
            Try
                Me.TALedMastQuery.FillByWOutCash(Me.EasyaccountDataSet1.LedMastQuery, MyCompanyID, True, CurAcYear)
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        Else
            Try
                Dim qr As String = TextEdit1.Text
                Me.TALedMastQuery.FillByWOutCashLike(Me.EasyaccountDataSet1.LedMastQuery, MyCompanyID, True, CurAcYear, qr)
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        End If
    End Sub

    Private Sub TextEdit1_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextEdit1.Validating

    End Sub

    ''' <summary>
    ''' Works like the ledger lookup but for narrations. An empty box loads every narration;
    ''' otherwise FillByNarrate filters by the typed text.
    ''' </summary>
    Private Sub TextEdit4_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit4.GotFocus
        NarrationDataGridView.Visible = True
        If Trim(TextEdit4.Text) = "" Then
            Try
                Me.TANarration.Fill(Me.EasyaccountDataSet1.Narration)
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        Else
            Try
                Dim qr As String = TextEdit4.Text
                Me.TANarration.FillByNarrate(Me.EasyaccountDataSet1.Narration, qr)
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Enter or Tab ends editing. It opens the GroupControl5 confirmation panel and focuses
    ''' SimpleButton1; SimpleButton2 hides the panel again.
    ''' </summary>
    Private Sub TextEdit4_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit4.KeyDown
        If e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down Then
            If NarrationDataGridView.RowCount > 0 Then
                NarrationDataGridView.Focus()
            Else
                TextEdit4.Focus()
            End If
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            GroupControl5.Visible = True
            SimpleButton1.Focus()
            NarrationDataGridView.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Refilters the narration list on each change. Unlike GotFocus, it does not make the grid
    ''' visible.
    ''' </summary>
    Private Sub TextEdit4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit4.TextChanged
        If Trim(TextEdit4.Text) = "" Then
            Try
                Me.TANarration.Fill(Me.EasyaccountDataSet1.Narration)
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        Else
            Try
                Dim qr As String = TextEdit4.Text
                Me.TANarration.FillByNarrate(Me.EasyaccountDataSet1.Narration, qr)
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' When LoadFrom is False, the form loads its settings. Otherwise it starts with the ledger
    ''' editor and lookup grid hidden and no cell selected.
    ''' </summary>
    Private Sub AcAdjustment_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If LoadFrom = False Then
            LoadSettings()
        Else
            TextEdit1.Visible = False
            DataGridView1.CurrentCell = Nothing
            LedMastQueryDataGridView.Visible = False
        End If

    End Sub
End Class
