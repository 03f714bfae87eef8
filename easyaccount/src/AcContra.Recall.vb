' Loads a saved contra voucher from the transdata table into the form's grid, and handles the
' Dr/Cr side choice and the bank/cash ledger lookup while the voucher is edited. Two load paths,
' one per voucher-number combo box, query the rows for the current accounting year and company in
' slno order. Each voucher line is written as an entry row followed by a balance row that shows
' the ledger's current balance from CurBalance.CurLedBalance. Loading also sets the shared DrTo
' and CrBy labels, which the ComboBoxEdit1 handlers later compare against to move an amount
' between the debit and credit columns.
Imports System.Data.SqlClient
Partial Public Class AcContra
    Inherits System.Windows.Forms.Form

    Private Sub ComboBoxEdit4_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit4.SelectedIndexChanged
        Try
            ' These two are declared outside the loop. If CurLedBalance returns an empty
            ' dictionary, a balance row shows the previous line's balance, or 0 with a blank side
            ' for the first line.
            Dim curbalofLedger As Decimal = 0
            Dim baldrcr As String = ""
            Dim ConStr As String = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
            Dim MyCon As New System.Data.SqlClient.SqlConnection(ConStr)
            MyCon.Open()
            Dim READCOM As New System.Data.SqlClient.SqlCommand("SELECT * FROM transdata WHERE entryrefno=@entryrefno and VoucherType='Contra' and year=@year and compid=@compid order by slno", MyCon)
            ' Val reads only the leading number of the text, so "12abc" queries entry 12 and text
            ' with no leading digits queries entry 0.
            READCOM.Parameters.AddWithValue("@entryrefno", Val(ComboBoxEdit4.Text))
            READCOM.Parameters.AddWithValue("@year", CurAcYear)
            READCOM.Parameters.AddWithValue("@compid", MyCompanyID)
            Dim reader As System.Data.SqlClient.SqlDataReader = READCOM.ExecuteReader
            ' i is an Integer, so it reaches every grid row. Each voucher line takes two
            ' grid rows, an entry row and a balance row.
            Dim i As Integer = 0
            ' HasRows is checked before the grid is cleared, so an unknown number leaves the grid
            ' as it was.
            If reader.HasRows = True Then
                DataGridView1.Rows.Clear()
                While reader.Read
                    Label3.Text = reader("entryrefno")
                    ' The date is formatted to a string with CSDateFormat and converted back to a
                    ' DateTime, so any part the format leaves out is lost.
                    DateEdit1.DateTime = Format(reader("date"), CSDateFormat)
                    DirectEntry = reader("entrydirectly")
                    ' DataLoad is set on every record and cleared only after the loop, so it stays
                    ' True for the whole fill.
                    DataLoad = True
                    With DataGridView1
                        .Rows.Add()
                        ' The raw, untrimmed DrCr text is kept, and the last matching row wins. A
                        ' voucher with a "To" row and a "By" row leaves DrTo = "To" and CrBy =
                        ' "By".
                        If Trim(reader("DrCr")) = "Dr" Or Trim(reader("DrCr")) = "To" Then
                            DrTo = reader("DrCr")
                        ElseIf Trim(reader("DrCr")) = "Cr" Or Trim(reader("DrCr")) = "By" Then
                            CrBy = reader("DrCr")
                        End If
                        .Item("DrCrcol", i).Value = reader("DrCr")
                        .Item("detailscol", i).Value = reader("ledgername")
                        .Item("taxtypecol", i).Value = reader("taxtype")
                        .Item("taxpercol", i).Value = reader("taxper")
                        ' Only one amount cell is filled. Debit wins when both are positive, and a
                        ' row with neither positive leaves both cells empty.
                        If reader("debit") > 0 Then
                            .Item("debitcol", i).Value = Format(reader("debit"), CSGenDecNos)
                        ElseIf reader("credit") > 0 Then
                            .Item("creditcol", i).Value = Format(reader("credit"), CSGenDecNos)
                        End If
                        .Item("ledgeridcol", i).Value = reader("ledgerid")
                        ' Narration and refno are overwritten on each row, so the last row's
                        ' values remain.
                        TextEdit4.Text = reader("narration")
                        TextEdit5.Text = (reader("refno"))
                        ' After this increment, i points at the balance row added next. The first
                        ' voucher line fills rows 0 and 1, the second fills rows 2 and 3.
                        i = i + 1
                        .Rows.Add()
                        ' ShowBalOnEntryDate picks the balance cut-off: the voucher's own date, or
                        ' CSToDate.
                        If ShowBalOnEntryDate = True Then
                            Dim ActualBalofLedger As Dictionary(Of Decimal, String) = CurBalance.CurLedBalance(reader("ledgerid"), DateEdit1.DateTime, CurAcYear)
                            ' The dictionary key is the amount and the value is its side label.
                            ' The loop leaves the last pair read in the two variables.
                            For Each pair As KeyValuePair(Of Decimal, String) In ActualBalofLedger
                                ' Format returns a string that is converted back to Decimal, so
                                ' the stored balance is rounded to the CSGenDecNos pattern.
                                curbalofLedger = Format(pair.Key, CSGenDecNos)
                                baldrcr = pair.Value
                            Next
                        Else
                            Dim ActualBalofLedger As Dictionary(Of Decimal, String) = CurBalance.CurLedBalance(reader("ledgerid"), CSToDate, CurAcYear)
                            For Each pair As KeyValuePair(Of Decimal, String) In ActualBalofLedger
                                curbalofLedger = Format(pair.Key, CSGenDecNos)
                                baldrcr = pair.Value
                            Next
                        End If
                        ' The text is for display. curamt and curDrCr keep the amount and side in
                        ' their own cells.
                        .Item("detailscol", i).Value = "Cur Bal : " & Format(curbalofLedger, CSGenDecNos) & " " & baldrcr
                        .Item("curamt", i).Value = Format(curbalofLedger, CSGenDecNos)
                        .Item("curDrCr", i).Value = baldrcr
                        .Item("detailscol", i).Style.ForeColor = Color.DarkMagenta
                        i = i + 1
                    End With
                End While
                DataLoad = False
            Else
                ' This branch closes the reader and connection itself, because Exit Sub skips the
                ' closing steps below.
                MessageBox.Show("CONTRA Entry Not Found in this Number...!!", "ERROR", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                ComboBoxEdit4.Text = ""
                ComboBoxEdit4.Focus()
                reader.Close()
                MyCon.Close()
                MyCon.Dispose()
                Exit Sub
            End If
            DateEdit1.Focus()
            READCOM = Nothing
            MyCon.Close()
            MyCon.Dispose()
            reader.Close()
            GroupControl1.Visible = True
        Catch ex As Exception
            ' Any exception shows its description and number, then the same not-found message,
            ' whether or not the entry exists.
            MsgBox(Err.Description & " - " & Err.Number)
            MessageBox.Show("CONTRA Entry Not Found in this Number...!!", "ERROR", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub ComboBoxEdit2_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit2.SelectedIndexChanged
        ' ComboBoxEdit2.Text is parsed here; text that isn't a whole number loads nothing.
        Dim ExEntryNumber As Integer
        ' Only text that parses as an Integer loads a voucher. Anything else does nothing and
        ' shows no message.
        If Integer.TryParse(ComboBoxEdit2.Text, ExEntryNumber) Then ExDataLoad(ExEntryNumber)
    End Sub

    ''' <summary>
    ''' Same load as the ComboBoxEdit4 handler, but for an already-parsed number. It also sets
    ''' modkey, sets DataLoad before clearing the grid, clears the current cell afterward and
    ''' focuses TextEdit5 instead of the date.
    ''' </summary>
    Private Sub ExDataLoad(ByVal ExEntryNumber As Integer)
        Try
            Dim curbalofLedger As Decimal = 0
            Dim baldrcr As String = ""
            Dim ConStr As String = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
            Dim MyCon As New System.Data.SqlClient.SqlConnection(ConStr)
            MyCon.Open()
            Dim READCOM As New System.Data.SqlClient.SqlCommand("SELECT * FROM transdata WHERE entryrefno=@entryrefno and vouchertype='Contra' and year=@year and compid=@compid order by slno", MyCon)
            READCOM.Parameters.AddWithValue("@entryrefno", ExEntryNumber)
            READCOM.Parameters.AddWithValue("@year", CurAcYear)
            READCOM.Parameters.AddWithValue("@compid", MyCompanyID)
            Dim reader As System.Data.SqlClient.SqlDataReader = READCOM.ExecuteReader
            ' i is an Integer, so it reaches every grid row. Each voucher line takes two
            ' grid rows, an entry row and a balance row.
            Dim i As Integer = 0
            If reader.HasRows = True Then
                DataLoad = True
                DataGridView1.Rows.Clear()
                While reader.Read
                    Label3.Text = reader("entryrefno")
                    DateEdit1.DateTime = Format(reader("date"), CSDateFormat)
                    DirectEntry = reader("entrydirectly")
                    ' modkey is set once for each record read, so it is True whenever at least one
                    ' row loads.
                    modkey = True
                    With DataGridView1
                        .Rows.Add()
                        If Trim(reader("DrCr")) = "Dr" Or Trim(reader("DrCr")) = "To" Then
                            DrTo = reader("DrCr")
                        ElseIf Trim(reader("DrCr")) = "Cr" Or Trim(reader("DrCr")) = "By" Then
                            CrBy = reader("DrCr")
                        End If
                        .Item("DrCrcol", i).Value = reader("DrCr")
                        .Item("detailscol", i).Value = reader("ledgername")
                        .Item("taxtypecol", i).Value = reader("taxtype")
                        .Item("taxpercol", i).Value = reader("taxper")
                        If reader("debit") > 0 Then
                            .Item("debitcol", i).Value = Format(reader("debit"), CSGenDecNos)
                        ElseIf reader("credit") > 0 Then
                            .Item("creditcol", i).Value = Format(reader("credit"), CSGenDecNos)
                        End If
                        .Item("ledgeridcol", i).Value = reader("ledgerid")
                        TextEdit4.Text = reader("narration")
                        TextEdit5.Text = (reader("refno"))
                        i = i + 1
                        .Rows.Add()
                        If ShowBalOnEntryDate = True Then
                            Dim ActualBalofLedger As Dictionary(Of Decimal, String) = CurBalance.CurLedBalance(reader("ledgerid"), DateEdit1.DateTime, CurAcYear)
                            For Each pair As KeyValuePair(Of Decimal, String) In ActualBalofLedger
                                curbalofLedger = Format(pair.Key, CSGenDecNos)
                                baldrcr = pair.Value
                            Next
                        Else
                            Dim ActualBalofLedger As Dictionary(Of Decimal, String) = CurBalance.CurLedBalance(reader("ledgerid"), CSToDate, CurAcYear)
                            For Each pair As KeyValuePair(Of Decimal, String) In ActualBalofLedger
                                curbalofLedger = Format(pair.Key, CSGenDecNos)
                                baldrcr = pair.Value
                            Next
                        End If
                        .Item("detailscol", i).Value = "Cur Bal : " & Format(curbalofLedger, CSGenDecNos) & " " & baldrcr
                        .Item("curamt", i).Value = Format(curbalofLedger, CSGenDecNos)
                        .Item("curDrCr", i).Value = baldrcr
                        .Item("detailscol", i).Style.ForeColor = Color.DarkMagenta
                        i = i + 1
                    End With
                End While
                DataLoad = False
                ' Clearing CurrentCell leaves no grid cell selected after the fill.
                DataGridView1.CurrentCell = Nothing
            Else
                MessageBox.Show("CONTRA Entry Not Found in this Number...!!", "ERROR", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                ComboBoxEdit2.Text = ""
                ComboBoxEdit2.Focus()
                reader.Close()
                MyCon.Close()
                MyCon.Dispose()
                Exit Sub
            End If
            TextEdit5.Focus()
            READCOM = Nothing
            MyCon.Close()
            MyCon.Dispose()
            reader.Close()
            GroupControl1.Visible = True
        Catch ex As Exception
            MsgBox(Err.Description & " - " & Err.Number)
            MessageBox.Show("CONTRA Entry Not Found in this Number...!!", "ERROR", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        ' Dispose closes the form before FlushMemory runs. The Exit menu item does the same.
        Me.Dispose()
        FlushMemory()
    End Sub

    Private Sub DeleteEntryToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles DeleteEntryToolStripMenuItem.Click
        ' Deleting reuses ToolStripButton1's click handler rather than repeating its logic.
        Me.ToolStripButton1.PerformClick()
    End Sub

    Private Sub ToolStripMenuItem3_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItem3.Click
        Me.ComboBoxEdit3.Focus()
    End Sub

    Private Sub ExitToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Dispose()
        FlushMemory()
    End Sub

    ''' <summary>
    ''' The default side is the one that would balance the totals. With TotCrAmt 500 and TotDbAmt
    ''' 300 it picks DrTo. When the totals are equal, the voucher is balanced, so the combo is
    ''' hidden and focus goes to the narration.
    ''' </summary>
    Private Sub ComboBoxEdit1_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit1.GotFocus
        If TotCrAmt > TotDbAmt Then
            With ComboBoxEdit1
                .Properties.Items.Clear()
                ' Both labels come from the last loaded voucher or from code not in this handler,
                ' so they may be empty if neither has set them.
                .Properties.Items.Add(DrTo)
                .Properties.Items.Add(CrBy)
                .Text = DrTo
            End With
        ElseIf TotCrAmt < TotDbAmt Then
            With ComboBoxEdit1
                .Properties.Items.Clear()
                .Properties.Items.Add(DrTo)
                .Properties.Items.Add(CrBy)
                .Text = CrBy
            End With
        Else
            GroupControl1.Visible = True
            TextEdit4.Focus()
            ComboBoxEdit1.Visible = False
        End If
    End Sub

    Private Sub ComboBoxEdit1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit1.KeyDown
        ' Enter or Tab applies the chosen side to the current row using column indexes: column 2
        ' holds the amount for DrTo and column 3 for CrBy.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            With DataGridView1
                ' CurrentRow must exist here. Focus moves to column 1 of that row before the
                ' amounts are swapped.
                .CurrentCell = .Item(1, .CurrentRow.Index)
                If ComboBoxEdit1.Text = DrTo Then
                    ' The Val > 0 guard leaves the row unchanged when the source cell is empty,
                    ' zero or negative. For example, with "500" in column 3, choosing DrTo gives
                    ' "500" in column 2 and "" in column 3.
                    If Val(.Item(3, .CurrentRow.Index).Value) > 0 Then
                        .Item(2, .CurrentRow.Index).Value = .Item(3, .CurrentRow.Index).Value
                        .Item(3, .CurrentRow.Index).Value = ""
                    End If
                ElseIf ComboBoxEdit1.Text = CrBy Then
                    If Val(.Item(2, .CurrentRow.Index).Value) > 0 Then
                        .Item(3, .CurrentRow.Index).Value = .Item(2, .CurrentRow.Index).Value
                        .Item(2, .CurrentRow.Index).Value = ""
                    End If
                End If
            End With
        End If
    End Sub

    ''' <summary>
    ''' The same swap runs when a side is picked from the list. A later Enter finds the source cell
    ''' empty and changes nothing.
    ''' </summary>
    Private Sub ComboBoxEdit1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit1.SelectedIndexChanged
        With DataGridView1
            If ComboBoxEdit1.Text = DrTo Then
                If Val(.Item(3, .CurrentRow.Index).Value) > 0 Then
                    .Item(2, .CurrentRow.Index).Value = .Item(3, .CurrentRow.Index).Value
                    .Item(3, .CurrentRow.Index).Value = ""
                End If
            ElseIf ComboBoxEdit1.Text = CrBy Then
                If Val(DataGridView1.Item(2, .CurrentRow.Index).Value) > 0 Then
                    .Item(3, .CurrentRow.Index).Value = .Item(2, .CurrentRow.Index).Value
                    .Item(2, .CurrentRow.Index).Value = ""
                End If
            End If
        End With
    End Sub

    Private Sub TextEdit1_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit1.GotFocus
        ' The ledger list is shown before filling, so it stays visible even if the fill fails.
        LedMastQueryDataGridView.Visible = True
        ' Empty text loads every bank/cash ledger for the year and company. Otherwise the typed
        ' text goes to FillByBankCashLike as a filter.
        If Trim(TextEdit1.Text) = "" Then
            Try
                TALedMastQuery.FillByBankCash(EasyaccountDataSet1.LedMastQuery, CurAcYear, True, MyCompanyID)
            Catch ex As Exception
                ' Fill errors are only shown as a message, and the list keeps whatever it held
                ' before.
                MessageBox.Show(ex.Message)
            End Try
        Else
            Try
                TALedMastQuery.FillByBankCashLike(EasyaccountDataSet1.LedMastQuery, True, MyCompanyID, TextEdit1.Text, CurAcYear)
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        End If
    End Sub

End Class
