' Runs the journal voucher entry form, in which each entry sits on an even grid row and the odd
' row below it shows the chosen ledger's current balance. LoadSettings sets up dates, connections
' and the next journal number. Pressing Enter in the first date field seeds the grid with a debit
' row and moves focus into its ledger cell. The grid's cell events float a combo or text editor
' over the even-row cell being entered and copy its text back on leave. The ledger lookup list
' fills the ledger name, tax columns, ledger ID and balance, then moves focus to the debit or
' credit amount column, and the DataLoad flag keeps the overlay editors away while the grid is
' filled in code.
Imports System.Configuration
Imports System.Data.SqlClient
Partial Public Class AcJournal
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Prepares the form for a new voucher and should run before any entry starts, because it sets
    ''' the connection strings, the journal number and the counters that the other handlers rely on.
    ''' </summary>
    Private Sub LoadSettings()
        Text = FText("Journal Entry")
        Call GetAllLedgerBalanceUpdated()
        ' Column 0 holds either marker for each entry, so its header names both.
        Me.DataGridView1.Columns(0).HeaderText = DrTo & "/" & CrBy
        ' All three date editors are limited to the range from CSFromDate to CSToDate, formatted
        ' with CSDateFormat, and each starts on CSLastDate.
        DateEdit1.Properties.MinValue = Format(CSFromDate, CSDateFormat)
        DateEdit1.Properties.MaxValue = Format(CSToDate, CSDateFormat)
        DateEdit1.DateTime = CSLastDate
        DateEdit2.Properties.MinValue = Format(CSFromDate, CSDateFormat)
        DateEdit2.Properties.MaxValue = Format(CSToDate, CSDateFormat)
        DateEdit2.DateTime = CSLastDate
        DateEdit3.Properties.MinValue = Format(CSFromDate, CSDateFormat)
        DateEdit3.Properties.MaxValue = Format(CSToDate, CSDateFormat)
        DateEdit3.DateTime = CSLastDate
        ' Both table adapters use the same application-setting connection string as the direct
        ' SqlConnection queries in this form.
        Me.TALedMastQuery.Connection.ConnectionString = ConfigurationManager.AppSettings("MyConnectionString")
        Me.TANarration.Connection.ConnectionString = ConfigurationManager.AppSettings("MyConnectionString")
        ' The number is read from the database by LoadJournalNo, so it is one past the highest
        ' saved journal for this company and year.
        JournalEntryRefNo = LoadJournalNo()
        Label3.Text = JournalEntryRefNo
        TextEdit5.Focus()
        ' Totals and entry flags are reset so the new voucher starts from zero with no ledger
        ' selected.
        TotCrAmt = 0
        TotDbAmt = 0
        DirectEntry = True
        modkey = False
        SelLedID = 0

        With DataGridView1
            ' Only the display order of columns 2 and 3 swaps. Their indexes stay the same, so
            ' code that uses Item(2, ...) and Item(3, ...) still reaches the same data columns.
            If UseCrDrInEntries = True Then
                .Columns(2).DisplayIndex = 3
                .Columns(3).DisplayIndex = 2
            End If
        End With
    End Sub
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Each tick toggles visibility, which makes the status message blink while Timer1 is
        ' enabled. The duplicate-ledger check turns the timer on, and a valid ledger selection
        ' turns it off.
        If ToolStripStatusLabel1.Visible = False Then
            ToolStripStatusLabel1.Visible = True
        Else
            ToolStripStatusLabel1.Visible = False
        End If
    End Sub
    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        ComboBoxEdit2.Focus()
    End Sub
    Private Sub AcJournal_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
    End Sub
    ''' <summary>
    ''' Repeats the CellEnter logic, so clicking a cell that is already current opens its overlay
    ''' editor again.
    ''' </summary>
    Private Sub DataGridView1_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        If DataLoad = True Then Exit Sub
        With DataGridView1
            ' Only even rows are entry rows; odd rows carry the balance line and never get an
            ' editor. The RowIndex = 0 test is already covered by the Mod 2 test.
            If e.RowIndex >= 0 And (e.RowIndex = 0 Or Val(e.RowIndex Mod 2) = 0) Then
                If e.ColumnIndex = 0 Then
                    ' Row 0 gets no marker editor, so the first entry stays fixed at the DrTo
                    ' value set in DateEdit1_KeyDown.
                    If e.RowIndex > 0 Then
                        ComboBoxEdit1.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                        ' GetCellDisplayRectangle is relative to the grid, so adding the grid's
                        ' Left and Top places the combo over the cell within the grid's container.
                        ' It is sized to the current cell.
                        ComboBoxEdit1.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                        ComboBoxEdit1.Visible = True
                        ComboBoxEdit1.Focus()
                    End If
                End If
                If e.ColumnIndex = 1 Then
                    TextEdit1.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit1.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit1.Visible = True
                    TextEdit1.Focus()
                End If
                ' An amount can be edited only in the column that matches the row's marker. A DrTo
                ' row opens column 2, while a click on column 3 of that row opens nothing.
                If .Item(0, e.RowIndex).Value = DrTo And e.ColumnIndex = 2 Then
                    TextEdit2.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit2.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit2.Visible = True
                    TextEdit2.Focus()
                End If
                If .Item(0, e.RowIndex).Value = CrBy And e.ColumnIndex = 3 Then
                    TextEdit3.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit3.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit3.Visible = True
                    TextEdit3.Focus()
                End If
            End If
        End With
    End Sub
    ''' <summary>
    ''' Keyboard navigation and code that sets CurrentCell, such as DateEdit1_KeyDown and the ledger
    ''' lookup handler, arrive here and open the matching overlay editor.
    ''' </summary>
    Private Sub DataGridView1_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEnter
        If DataLoad = True Then Exit Sub
        With DataGridView1
            If e.RowIndex >= 0 And (e.RowIndex = 0 Or Val(e.RowIndex Mod 2) = 0) Then
                If e.ColumnIndex = 0 Then
                    If e.RowIndex > 0 Then
                        ComboBoxEdit1.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                        ComboBoxEdit1.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                        ComboBoxEdit1.Visible = True
                        ComboBoxEdit1.Focus()
                    End If
                End If
                If e.ColumnIndex = 1 Then
                    TextEdit1.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit1.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit1.Visible = True
                    TextEdit1.Focus()
                End If
                If .Item(0, e.RowIndex).Value = DrTo And e.ColumnIndex = 2 Then
                    TextEdit2.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit2.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit2.Visible = True
                    TextEdit2.Focus()
                End If
                If .Item(0, e.RowIndex).Value = CrBy And e.ColumnIndex = 3 Then
                    TextEdit3.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit3.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit3.Visible = True
                    TextEdit3.Focus()
                End If
            End If
        End With
    End Sub
    Private Sub DateEdit1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DateEdit1.KeyDown
        ' When the whole date text is selected, the selection is dropped before the key is
        ' handled.
        If DateEdit1.SelectionLength = DateEdit1.Text.Length Then
            DateEdit1.SelectionLength = 0
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' The first Enter or Tab on an empty grid creates entry row 0 and its balance row 1.
            If DataGridView1.RowCount = 0 Then
                DataGridView1.Rows.Add(2)
                With ComboBoxEdit1
                    ' The DrTo and CrBy choices are added only once, so later Enter presses do not
                    ' duplicate them.
                    If .Properties.Items.Count = 0 Then
                        .Properties.Items.Add(DrTo)
                        .Properties.Items.Add(CrBy)
                    End If
                    .Text = DrTo
                End With
                DataGridView1.Item(0, 0).Value = DrTo
            End If
            ' Setting CurrentCell raises CellEnter, which opens TextEdit1 over the ledger cell of
            ' row 0.
            DataGridView1.CurrentCell = DataGridView1.Item(1, 0)
        End If
    End Sub
    ''' <summary>
    ''' Copies the visible overlay editor's text back into the even-row cell being left and hides
    ''' the editor.
    ''' </summary>
    Private Sub DataGridView1_CellLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellLeave
        With DataGridView1
            If e.RowIndex = 0 Or Val(e.RowIndex Mod 2) = 0 Then
                If e.ColumnIndex = 0 Then
                    If e.RowIndex > 0 Then
                        ' A hidden editor means none was opened for this cell, for example the row
                        ' 0 marker or an amount in the wrong column, so the cell keeps its value.
                        If ComboBoxEdit1.Visible = True Then
                            .Item(e.ColumnIndex, e.RowIndex).Value = ComboBoxEdit1.Text
                            ComboBoxEdit1.Visible = False
                        Else
                            Exit Sub
                        End If
                    End If
                End If
                If e.ColumnIndex = 1 Then
                    If TextEdit1.Visible = True Then
                        .Item(e.ColumnIndex, e.RowIndex).Value = TextEdit1.Text
                        TextEdit1.Visible = False
                    Else
                        Exit Sub
                    End If
                End If
                If e.ColumnIndex = 2 Then
                    If TextEdit2.Visible = True Then
                        .Item(e.ColumnIndex, e.RowIndex).Value = TextEdit2.Text
                        TextEdit2.Visible = False
                    Else
                        Exit Sub
                    End If
                End If
                If e.ColumnIndex = 3 Then
                    If TextEdit3.Visible = True Then
                        .Item(e.ColumnIndex, e.RowIndex).Value = TextEdit3.Text
                        TextEdit3.Visible = False
                    Else
                        Exit Sub
                    End If

                End If
            End If
        End With
    End Sub
    ''' <summary>
    ''' Enter or Tab in the ledger lookup list commits the highlighted ledger to the current entry
    ''' row. It rejects a ledger that another entry already uses, then fills the tax columns, ledger
    ''' ID and balance line before moving to the amount column.
    ''' </summary>
    Private Sub LedMastQueryDataGridView_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles LedMastQueryDataGridView.KeyDown
        Dim i As Integer
        Dim myConnectionString, SQLSTR As String
        Dim cAmount As Decimal = 0
        Dim DrCr As String = ""
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            With LedMastQueryDataGridView
                TextEdit1.Text = Trim(.Item("QLedgerName", .CurrentRow.Index).Value)
                ' The name is written to the grid before the duplicate check, so that the loop
                ' compares the new value.
                DataGridView1.Item(1, DataGridView1.CurrentRow.Index).Value = TextEdit1.Text
                ' Every row, the first included, is checked against every other entry row.
                If DataGridView1.CurrentRow.Index >= 0 Then
                    For i = 0 To DataGridView1.RowCount - 1
                        If i Mod 2 = 0 Then
                            ' The current row is skipped by comparing its index with i. Any other
                            ' even row holding the same ledger name counts as a duplicate.
                            If DataGridView1.CurrentRow.Index <> DataGridView1.Item(1, i).RowIndex Then
                                If DataGridView1.Item(1, i).Value = DataGridView1.Item(1, DataGridView1.CurrentRow.Index).Value Then
                                    ToolStripStatusLabel1.Text = "Already Selected this LEDGER NAME..! Not able to Select Same Again..!!"
                                    Timer1.Enabled = True
                                    ErrorProvider1.SetError(TextEdit1, "Already Selected this LEDGER NAME..! Not able to Select Same Again..!!")
                                    MessageBox.Show("Already Selected this LEDGER NAME..! Not able to Select Same Again..!!", "WRONG  SELECTION..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                    ' On a duplicate, the cell and editor are cleared and the
                                    ' lookup list stays visible with the status message blinking,
                                    ' so the user can pick again.
                                    DataGridView1.Item(1, DataGridView1.CurrentRow.Index).Value = ""
                                    TextEdit1.Text = ""
                                    TextEdit1.Focus()
                                    Exit Sub
                                End If
                            End If
                        End If
                    Next
                End If
                Try
                    myConnectionString = ConfigurationManager.AppSettings("MyConnectionString")
                    Using sqlConnect As New SqlConnection(myConnectionString)
                        sqlConnect.Open()
                        ' Reads the ledger's duty/tax settings, matching year, ledger ID, ledger
                        ' name and company, so a ledger missing from the current year's table
                        ' returns no row.
                        SQLSTR = "SELECT LedgerMast.DutyTaxType, LedgerMast.IsDutyTax, LedgerMast.DTTax, LedgerMast.CalcMethod " & _
                                "FROM LedgerMast INNER JOIN ledgermastyear ON ledgermast.ledgerid=ledgermastyear.ledgerid WHERE ledgermastyear.year=@Year and " & _
                                "LedgerMast.ledgerid=@LedgerID and " & _
                                "LedgerMast.ledgername=@LedgerName and LedgerMast.CompID =@CompID"
                        Dim cmd As New SqlCommand(SQLSTR, sqlConnect)
                        ' A Nothing CurAcYear is sent as an empty string instead of a null
                        ' parameter.
                        cmd.Parameters.AddWithValue("@Year", If(CurAcYear, ""))
                        cmd.Parameters.AddWithValue("@LedgerID", .Item("QLedgerID", .CurrentRow.Index).Value)
                        cmd.Parameters.AddWithValue("@LedgerName", Trim(TextEdit1.Text))
                        cmd.Parameters.AddWithValue("@CompID", MyCompanyID)
                        Dim dr As SqlDataReader = cmd.ExecuteReader()
                        If dr.HasRows Then
                            dr.Read()
                            ' Tax percent and tax type are filled only for duty/tax ledgers. Other
                            ' ledgers get a tax percent of "0.00" and an empty tax type.
                            If dr.Item("isdutytax") = True Then
                                DataGridView1.Item("taxpercol", DataGridView1.CurrentRow.Index).Value = dr.Item("dttax")
                                DataGridView1.Item("taxtypecol", DataGridView1.CurrentRow.Index).Value = dr.Item("dutytaxtype")
                                If dr("calcmethod") = "VAT Rate" Or dr("Calcmethod") = "Additional Duty" Then
                                ElseIf dr("calcmethod") = "On Total Sales" Or dr("calcmethod") = "Surcharge On Tax" Then
                                ElseIf dr("calcmethod") = "Tax Based On Item Rate" Then
                                End If
                            Else
                                DataGridView1.Item("taxpercol", DataGridView1.CurrentRow.Index).Value = "0.00"
                                DataGridView1.Item("taxtypecol", DataGridView1.CurrentRow.Index).Value = ""
                            End If
                        Else
                            ' A ledger with no row for this year gets the same defaults as a
                            ' ledger without duty/tax.
                            DataGridView1.Item("taxpercol", DataGridView1.CurrentRow.Index).Value = "0.00"
                            DataGridView1.Item("taxtypecol", DataGridView1.CurrentRow.Index).Value = ""
                        End If
                    End Using
                Catch ex As Exception
                    ' On a query failure the handler stops here. The ledger name stays in the
                    ' cell, but the ledger ID, balance line and focus move are not applied.
                    MsgBox(Err.Description & " - " & Err.Number)
                    Exit Sub
                End Try
                DataGridView1.Item("LedgerIDCol", DataGridView1.CurrentRow.Index).Value = .Item("QLedgerID", .CurrentRow.Index).Value
                If ShowBalOnEntryDate = True Then
                    ' When ShowBalOnEntryDate is set, the balance is computed as of the voucher
                    ' date in DateEdit1.
                    Dim BalDic As Dictionary(Of Decimal, String) = CurLedBalance(.Item("QLedgerID", .CurrentRow.Index).Value, DateEdit1.DateTime, CurAcYear)
                    ' The loop keeps the last pair in the dictionary. An empty result leaves the
                    ' amount at 0 and the side blank.
                    For Each kvp As KeyValuePair(Of Decimal, String) In BalDic
                        cAmount = Format(kvp.Key, CSGenDecNos)
                        DrCr = kvp.Value
                    Next
                Else
                    ' Otherwise the balance is taken as of the period end date, CSToDate.
                    Dim BalDic As Dictionary(Of Decimal, String) = CurLedBalance(.Item("QLedgerID", .CurrentRow.Index).Value, CSToDate, CurAcYear)
                    For Each kvp As KeyValuePair(Of Decimal, String) In BalDic
                        cAmount = Format(kvp.Key, CSGenDecNos)
                        DrCr = kvp.Value
                    Next
                End If
                ' The balance goes into the odd row just below the entry, which is the row the
                ' editor handlers skip.
                DataGridView1.Item("Detailscol", DataGridView1.CurrentRow.Index + 1).Value = "Cur Bal : " & Format(cAmount, CSGenDecNos) & " " & DrCr
                DataGridView1.Item("curamt", DataGridView1.CurrentRow.Index + 1).Value = Format(cAmount, CSGenDecNos)
                DataGridView1.Item("CurDrCr", DataGridView1.CurrentRow.Index + 1).Value = DrCr
                DataGridView1.Item("detailscol", DataGridView1.CurrentRow.Index + 1).Style.ForeColor = Color.DarkMagenta
                ' Keeps the amount on the side that matches the marker. For a DrTo row with 500 in
                ' column 3, the 500 moves to column 2 and column 3 is cleared. An empty cell gives
                ' Val 0, so nothing moves.
                If DataGridView1.Item(0, DataGridView1.CurrentRow.Index).Value = DrTo Then
                    If Val(DataGridView1.Item(3, DataGridView1.CurrentRow.Index).Value) > 0 Then
                        DataGridView1.Item(2, DataGridView1.CurrentRow.Index).Value = DataGridView1.Item(3, DataGridView1.CurrentRow.Index).Value
                        DataGridView1.Item(3, DataGridView1.CurrentRow.Index).Value = ""
                    End If
                ElseIf DataGridView1.Item(0, DataGridView1.CurrentRow.Index).Value = CrBy Then
                    If Val(DataGridView1.Item(2, DataGridView1.CurrentRow.Index).Value) > 0 Then
                        DataGridView1.Item(3, DataGridView1.CurrentRow.Index).Value = DataGridView1.Item(2, DataGridView1.CurrentRow.Index).Value
                        DataGridView1.Item(2, DataGridView1.CurrentRow.Index).Value = ""
                    End If
                End If
            End With
            DataGridView1.Item("DetailsCol", DataGridView1.CurrentRow.Index).Value = TextEdit1.Text

            With DataGridView1
                ' Assumes the cursor is in ledger column 1. Adding 1 reaches debit column 2 for
                ' DrTo, and adding 2 reaches credit column 3 for CrBy, and the move raises
                ' CellEnter to open that amount editor.
                If .Item(0, .CurrentRow.Index).Value = DrTo Then
                    DataGridView1.CurrentCell = DataGridView1.Item(.CurrentCell.ColumnIndex + 1, DataGridView1.CurrentRow.Index)
                ElseIf .Item(0, .CurrentRow.Index).Value = CrBy Then
                    DataGridView1.CurrentCell = DataGridView1.Item(.CurrentCell.ColumnIndex + 2, DataGridView1.CurrentRow.Index)
                End If
            End With
            ' After a valid selection the lookup list is hidden and the duplicate warning, with
            ' its blink timer and error mark, is cleared.
            LedMastQueryDataGridView.Visible = False
            Timer1.Enabled = False
            ErrorProvider1.Clear()
            ToolStripStatusLabel1.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Returns the next journal reference number for the current company and accounting year.
    ''' </summary>
    Private Function LoadJournalNo() As Integer
        Dim SQLSTR, myConnectionString As String
        Try
            myConnectionString = ConfigurationManager.AppSettings("MyConnectionString")
            Using sqlConnect As New SqlConnection(myConnectionString)      ' Open a SQL conntection
                sqlConnect.Open()
                ' Takes the highest entryrefno among Journal vouchers for this company and year.
                ' The year goes in as a parameter, with Nothing sent as an empty string.
                SQLSTR = "SELECT TOP 1 entryrefno FROM transdata WHERE vouchertype='Journal' and compid=" & Val(MyCompanyID) & " and year=@Year order by entryrefno DESC"
                Dim cmd As New SqlCommand(SQLSTR, sqlConnect)
                cmd.Parameters.AddWithValue("@Year", If(CurAcYear, ""))
                Using dr As SqlDataReader = cmd.ExecuteReader()
                    If dr.HasRows Then
                        dr.Read()
                        ' For example, if the highest saved number is 41, the next journal gets
                        ' 42.
                        LoadJournalNo = dr("entryrefno") + 1
                    Else
                        ' With no journal yet saved for this company and year, numbering starts at
                        ' 1.
                        LoadJournalNo = 1
                    End If
                End Using
                sqlConnect.Close()
            End Using
        Catch ex As Exception
            ' After an error message the function returns Integer's default of 0, because no
            ' result was assigned.
            MessageBox.Show(Err.Number & " - " & Err.Description)
        End Try
    End Function
    ''' <summary>
    ''' Enter or Tab in the narration list copies the chosen narration into TextEdit4 for editing.
    ''' An empty list is ignored.
    ''' </summary>
    Private Sub NarrationDataGridView_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles NarrationDataGridView.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If NarrationDataGridView.RowCount > 0 Then
                TextEdit4.Text = NarrationDataGridView.Item("colnarration", NarrationDataGridView.CurrentRow.Index).Value
                TextEdit4.Focus()
                ' Moves the caret past the copied text, so typing continues at the end of the
                ' narration.
                TextEdit4.SelectionStart = Len(TextEdit4.Text) + 1
            End If
        End If
    End Sub

End Class
