' Handles the credit-note entry form's setup and its entry grid, where each entry takes two rows.
' The even row holds the side label (DrTo or CrBy), the ledger and the two amount cells, and the
' odd row below shows that ledger's current balance. LoadSettings must run before any entry: it
' sets the connection strings and date limits, and it shows the next voucher number from
' LoadCrNoteNo. Pressing Enter in DateEdit1 seeds the first row. The grid's enter and click
' handlers lay a floating editor over each editable cell, and CellLeave writes the editor's text
' back. Picking a ledger in the lookup grid rejects duplicates, reads the ledger's tax setup and
' balance, and moves focus to the amount column for the row's side.
Imports System.Data.SqlClient
Imports System.Configuration
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports DevExpress.XtraNavBar
Imports DevExpress.XtraNavBar.ViewInfo
Imports System.Threading.Thread
Imports DevExpress.XtraEditors.Controls


Partial Public Class AcCrNote
    Inherits System.Windows.Forms.Form

#Region "Rev 2.0"
    ''' <summary>
    ''' Opens an existing voucher from the daybook. LoadSettings resets the form first. FindVouchers
    ''' then runs with the caller's type, after the "Credit Note" call inside LoadSettings, so this
    ''' one comes last. ExDataLoad then fills the entry numbered ExEntryRefNo. LoadFrom is set only
    ''' if none of these steps throws.
    ''' </summary>
    Friend Sub LoadFromDaybook(ByVal ExEntryRefNo As Integer, ByVal VType As String)
        LoadSettings()
        FindVouchers(VType)
        ExDataLoad(ExEntryRefNo)
        LoadFrom = True
    End Sub

    Private Sub LoadSettings()
        Me.Text = FText("Credit Note Entry")
        GetAllLedgerBalanceUpdated()
        ' Both table adapters read the same app setting that the direct SqlConnection queries in
        ' this file use, so every lookup reaches one database.
        TALedMastQuery.Connection.ConnectionString = ConfigurationManager.AppSettings("MyConnectionString")
        TANarration.Connection.ConnectionString = ConfigurationManager.AppSettings("MyConnectionString")

        ' Each of the three date pickers is limited to the period from CSFromDate to CSToDate and
        ' starts on CSLastDate.
        DateEdit1.Properties.MinValue = Format(CSFromDate, CSDateFormat)
        DateEdit1.Properties.MaxValue = Format(CSToDate, CSDateFormat)
        DateEdit1.DateTime = CSLastDate

        DateEdit2.Properties.MinValue = Format(CSFromDate, CSDateFormat)
        DateEdit2.Properties.MaxValue = Format(CSToDate, CSDateFormat)
        DateEdit2.DateTime = CSLastDate

        DateEdit3.Properties.MinValue = Format(CSFromDate, CSDateFormat)
        DateEdit3.Properties.MaxValue = Format(CSToDate, CSDateFormat)
        DateEdit3.DateTime = CSLastDate

        FindVouchers("Credit Note")
        ' Label3 shows the next free credit-note number; if LoadCrNoteNo's query fails, this is 0.
        CrNoteEntryRefNo = LoadCrNoteNo()
        Label3.Text = CrNoteEntryRefNo

        ' Running totals and the selected ledger are reset so a fresh entry starts from zero.
        TotCrAmt = 0
        SelLedID = 0
        TotDbAmt = 0
        DirectEntry = True
        modkey = False

        ' Column 0 holds each row's side, one of DrTo or CrBy, so its heading names both.
        DataGridView1.Columns(0).HeaderText = DrTo & "/" & CrBy
        ' ComboBoxEdit5 gets focus only when it offers a real choice, meaning more than one item;
        ' otherwise focus goes to TextEdit5.
        If ComboBoxEdit5.Properties.Items.Count > 1 Then
            ComboBoxEdit5.Focus()
        Else
            TextEdit5.Focus()
        End If

        With DataGridView1
            ' Only the display order changes. Index 2 still holds the DrTo amount and index 3 the
            ' CrBy amount everywhere in the code.
            If UseCrDrInEntries = True Then
                .Columns(2).DisplayIndex = 3
                .Columns(3).DisplayIndex = 2
            End If
        End With
    End Sub
#End Region

    ''' <summary>
    ''' Makes the status label blink while Timer1 is enabled. A duplicate ledger pick starts the
    ''' timer, and a successful pick stops it and hides the label.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        If ToolStripStatusLabel1.Visible = False Then
            ToolStripStatusLabel1.Visible = True
        Else
            ToolStripStatusLabel1.Visible = False
        End If
    End Sub

    Private Sub ToolStripMenuItem2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        ComboBoxEdit2.Focus()
    End Sub

    Private Sub AcCrNote_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dispose()
        FlushMemory()
    End Sub

    ''' <summary>
    ''' CellEnter runs the same logic, so an editor appears whether the cell is reached by mouse or
    ''' keyboard; change both handlers together.
    ''' </summary>
    Private Sub DataGridView1_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        ' While DataLoad is set, code is filling the grid and no editor may pop up over it.
        If DataLoad = True Then Exit Sub
        With DataGridView1
            ' Only even rows are entries, and odd rows hold the balance line of the entry above.
            ' RowIndex >= 0 excludes the header row (-1), and row 0 already passes the Mod 2 test.
            If (e.RowIndex >= 0) AndAlso ((e.RowIndex = 0) Or Val(e.RowIndex Mod 2) = 0) Then
                If e.ColumnIndex = 0 Then
                    ' Row 0's side stays fixed as the CrBy set in DateEdit1_KeyDown, so the side
                    ' picker opens only from row 2 on.
                    If e.RowIndex > 0 Then
                        ComboBoxEdit1.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                        ' The cell rectangle is measured inside the grid. Adding the grid's Left
                        ' and Top gives coordinates in the grid's parent, so the editor sits
                        ' exactly over the cell.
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
                ' An amount editor opens only in the column matching the row's side: column 2 for
                ' DrTo rows, column 3 for CrBy rows.
                If .Item(0, e.RowIndex).Value = DrTo Then
                    If e.ColumnIndex = 2 Then
                        TextEdit2.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                        TextEdit2.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                        TextEdit2.Visible = True
                        TextEdit2.Focus()
                    End If
                End If
                If .Item(0, e.RowIndex).Value = CrBy Then
                    If e.ColumnIndex = 3 Then
                        TextEdit3.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                        TextEdit3.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                        TextEdit3.Visible = True
                        TextEdit3.Focus()
                    End If
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Same as CellClick. CellEnter also fires when code sets CurrentCell, which is how
    ''' DateEdit1_KeyDown and the ledger lookup open the next editor.
    ''' </summary>
    Private Sub DataGridView1_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEnter
        If DataLoad = True Then Exit Sub
        With DataGridView1
            If (e.RowIndex >= 0) AndAlso ((e.RowIndex = 0) Or Val(e.RowIndex Mod 2) = 0) Then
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
                If .Item(0, e.RowIndex).Value = DrTo Then
                    If e.ColumnIndex = 2 Then
                        TextEdit2.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                        TextEdit2.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                        TextEdit2.Visible = True
                        TextEdit2.Focus()
                    End If
                End If
                If .Item(0, e.RowIndex).Value = CrBy Then
                    If e.ColumnIndex = 3 Then
                        TextEdit3.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                        TextEdit3.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                        TextEdit3.Visible = True
                        TextEdit3.Focus()
                    End If
                End If
            End If
        End With
    End Sub

    Private Sub DateEdit1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DateEdit1.KeyDown

        ' If the whole date is selected, the selection is cleared before the key is handled, so
        ' typing doesn't wipe the entire date.
        If DateEdit1.SelectionLength = DateEdit1.Text.Length Then DateEdit1.SelectionLength = 0
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' Rows are added in pairs, an entry row plus its balance row, because the ledger
            ' lookup writes into index + 1.
            If DataGridView1.RowCount = 0 Then
                DataGridView1.Rows.Add(2)
            End If
            ' The side picker is refilled with just the two labels each time and defaults to CrBy.
            With ComboBoxEdit1
                .Properties.Items.Clear()
                .Properties.Items.Add(DrTo)
                .Properties.Items.Add(CrBy)
                .Text = CrBy
            End With
            ' A credit note's first line is always CrBy. Moving to column 1 of row 0 fires
            ' CellEnter, which opens the ledger editor there.
            DataGridView1.Item(0, 0).Value = CrBy
            DataGridView1.CurrentCell = DataGridView1.Item(1, 0)
        End If
    End Sub

    ''' <summary>
    ''' Copies the floating editor's text into the cell being left and hides the editor. If the
    ''' editor is already hidden, no editor was opened for that cell, as for row 0 column 0 or the
    ''' other side's amount, so the cell keeps its value. DataLoad isn't checked here, since an
    ''' editor is visible only once an enter handler opened it.
    ''' </summary>
    Private Sub DataGridView1_CellLeave(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellLeave

        With DataGridView1
            ' Uses the same even-row rule as the enter handlers.
            If (e.RowIndex = 0) Or Val(e.RowIndex Mod 2) = 0 Then
                If e.ColumnIndex = 0 Then
                    If e.RowIndex > 0 Then
                        If ComboBoxEdit1.Visible = False Then Exit Sub
                        .Item(e.ColumnIndex, e.RowIndex).Value = ComboBoxEdit1.Text
                        ComboBoxEdit1.Visible = False
                    End If
                End If
                If e.ColumnIndex = 1 Then
                    If TextEdit1.Visible = False Then Exit Sub
                    .Item(e.ColumnIndex, e.RowIndex).Value = TextEdit1.Text
                    TextEdit1.Visible = False
                End If
                If e.ColumnIndex = 2 Then
                    If TextEdit2.Visible = False Then Exit Sub
                    .Item(e.ColumnIndex, e.RowIndex).Value = TextEdit2.Text
                    TextEdit2.Visible = False
                End If
                If e.ColumnIndex = 3 Then
                    If TextEdit3.Visible = False Then Exit Sub
                    .Item(e.ColumnIndex, e.RowIndex).Value = TextEdit3.Text
                    TextEdit3.Visible = False
                End If
            End If
        End With

    End Sub

    Private Sub LedMastQueryDataGridView_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles LedMastQueryDataGridView.KeyDown
        Dim i As Integer
        Dim lid As Decimal = 0
        Dim Bal As String = ""
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            With LedMastQueryDataGridView
                ' The new name goes into the cell before the duplicate check, so the comparison
                ' below sees the new value.
                TextEdit1.Text = Trim(.Item("QLedgerName", .CurrentRow.Index).Value)
                DataGridView1.Item(1, DataGridView1.CurrentRow.Index).Value = TextEdit1.Text
                ' A ledger may appear only once among the entry rows, row 0 included.
                If DataGridView1.CurrentRow.Index >= 0 Then
                    ' Only even rows other than the current one are compared. On a match the pick
                    ' is undone, the user is warned by status text, blinking, an error icon and a
                    ' message box, and the handler returns with the lookup still visible.
                    For i = 0 To DataGridView1.RowCount - 1
                        If i Mod 2 = 0 Then
                            If DataGridView1.CurrentRow.Index <> DataGridView1.Item(1, i).RowIndex Then
                                If DataGridView1.Item(1, i).Value = DataGridView1.Item(1, DataGridView1.CurrentRow.Index).Value Then
                                    ToolStripStatusLabel1.Text = "Already Selected this LEDGER NAME..! Not able to Select Same Again..!!"
                                    Timer1.Enabled = True
                                    ErrorProvider1.SetError(TextEdit1, "Already Selected this LEDGER NAME..! Not able to Select Same Again..!!")
                                    MessageBox.Show("Already Selected this LEDGER NAME..! Not able to Select Same Again..!!", "WRONG  SELECTION..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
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
                    Dim connectionString As String = ConfigurationManager.AppSettings("MyConnectionString")
                    Using connection As New SqlConnection(connectionString)
                        connection.Open()
                        ' Reads the ledger's duty/tax setup for the current year and company,
                        ' matching on both ledger id and name.
                        Dim SQL As String = "SELECT LedgerMast.DutyTaxType, LedgerMast.IsDutyTax, LedgerMast.DTTax, LedgerMast.CalcMethod" & _
                        " FROM LedgerMast INNER JOIN ledgermastyear ON ledgermast.ledgerid=ledgermastyear.ledgerid" & _
                        " WHERE ledgermastyear.year=@year and LedgerMast.ledgerid=@ledgerid" & _
                        " and LedgerMast.ledgername=@ledgername and LedgerMast.CompID =@compid"
                        Dim command As New SqlCommand(SQL, connection)
                        command.Parameters.AddWithValue("@year", CurAcYear)
                        command.Parameters.AddWithValue("@ledgerid", .Item("QLedgerID", .CurrentRow.Index).Value)
                        command.Parameters.AddWithValue("@ledgername", Trim(TextEdit1.Text))
                        command.Parameters.AddWithValue("@compid", MyCompanyID)
                        Dim reader As SqlDataReader = command.ExecuteReader()
                        If reader.HasRows = True Then
                            reader.Read()
                            ' A tax ledger copies its rate and tax type into the entry row. Any
                            ' other ledger, or one with no row for this year, gets "0.00" and no
                            ' type.
                            If reader.Item("isdutytax") = True Then
                                DataGridView1.Item("taxpercol", DataGridView1.CurrentRow.Index).Value = reader.Item("dttax")
                                DataGridView1.Item("taxtypecol", DataGridView1.CurrentRow.Index).Value = reader.Item("dutytaxtype")
                                If reader.Item("calcmethod") = "VAT Rate" Then
                                ElseIf reader.Item("Calcmethod") = "Additional Duty" Then
                                ElseIf reader.Item("calcmethod") = "On Total Sales" Then
                                ElseIf reader.Item("calcmethod") = "Surcharge On Tax" Then
                                ElseIf reader.Item("calcmethod") = "Tax Based On Item Rate" Then
                                End If
                            Else
                                DataGridView1.Item("taxpercol", DataGridView1.CurrentRow.Index).Value = "0.00"
                                DataGridView1.Item("taxtypecol", DataGridView1.CurrentRow.Index).Value = Nothing
                            End If
                        Else
                            DataGridView1.Item("taxpercol", DataGridView1.CurrentRow.Index).Value = "0.00"
                            DataGridView1.Item("taxtypecol", DataGridView1.CurrentRow.Index).Value = Nothing
                        End If
                    End Using

                Catch ex As Exception
                    ' After a query error the handler returns before the ledger id, balance and
                    ' focus move are set, so the row keeps only the ledger name.
                    MsgBox(Err.Description & " - " & Err.Number)
                    Exit Sub
                End Try

                DataGridView1.Item("LedgerIDCol", DataGridView1.CurrentRow.Index).Value = .Item("QLedgerID", .CurrentRow.Index).Value
                ' The balance is taken as at the entry date when ShowBalOnEntryDate is on;
                ' otherwise it is taken at the period end, CSToDate.
                If ShowBalOnEntryDate = True Then
                    Dim ClBal As Dictionary(Of Decimal, String)
                    ClBal = CurLedBalance(.Item("QLedgerID", .CurrentRow.Index).Value, DateEdit1.DateTime, CurAcYear)
                    ' The loop keeps the last pair: its key is the amount, stored in lid with
                    ' CSGenDecNos formatting, and its value is the side text, stored in Bal. An
                    ' empty result leaves lid at 0 and Bal at "".
                    For Each kvp As KeyValuePair(Of Decimal, String) In ClBal
                        lid = Format(kvp.Key, CSGenDecNos)
                        Bal = kvp.Value
                    Next
                Else
                    Dim ClBal As Dictionary(Of Decimal, String)
                    ClBal = CurLedBalance(.Item("QLedgerID", .CurrentRow.Index).Value, CSToDate, CurAcYear)
                    For Each kvp As KeyValuePair(Of Decimal, String) In ClBal
                        lid = Format(kvp.Key, CSGenDecNos)
                        Bal = kvp.Value
                    Next
                End If
                ' The balance goes into the odd row below the entry (index + 1) as "Cur Bal : "
                ' followed by the amount and side. The raw amount and side also go into curamt and
                ' CurDrCr.
                DataGridView1.Item("Detailscol", DataGridView1.CurrentRow.Index + 1).Value = "Cur Bal : " & Format(lid, CSGenDecNos) & " " & Bal
                DataGridView1.Item("curamt", DataGridView1.CurrentRow.Index + 1).Value = Format(lid, CSGenDecNos)
                DataGridView1.Item("CurDrCr", DataGridView1.CurrentRow.Index + 1).Value = Bal
                DataGridView1.Item("detailscol", DataGridView1.CurrentRow.Index + 1).Style.ForeColor = Color.DarkMagenta
                ' If the amount sits in the wrong column for the row's side, it moves across. For
                ' example, a DrTo row with 500 in column 3 ends with 500 in column 2 and column 3
                ' blank, and CrBy rows move the other way. Only values above zero by Val are
                ' moved.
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
                ' Focus jumps from the ledger column to the side's amount column: +1 reaches
                ' column 2 for DrTo and +2 reaches column 3 for CrBy. This assumes the current
                ' cell is still column 1; rows with any other side value stay put.
                If DataGridView1.Item(0, .CurrentRow.Index).Value = DrTo Then
                    .CurrentCell = DataGridView1.Item(.CurrentCell.ColumnIndex + 1, DataGridView1.CurrentRow.Index)
                ElseIf DataGridView1.Item(0, .CurrentRow.Index).Value = CrBy Then
                    .CurrentCell = DataGridView1.Item(.CurrentCell.ColumnIndex + 2, DataGridView1.CurrentRow.Index)
                End If
            End With
            ' After a successful pick, the lookup is hidden, the blinking stops, and the error
            ' icon and status text are cleared.
            LedMastQueryDataGridView.Visible = False
            Timer1.Enabled = False
            ErrorProvider1.Clear()
            ToolStripStatusLabel1.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Returns the highest existing credit-note entryrefno for this company and year plus one; for
    ''' example, 41 gives 42, and no credit notes yet gives 1. On an error the message is shown and
    ''' the function returns its default of 0.
    ''' </summary>
    Private Function LoadCrNoteNo() As Integer

        Try
            Dim connectionString As String = ConfigurationManager.AppSettings("MyConnectionString")
            Using connection As New SqlConnection(connectionString)
                connection.Open()
                Dim SQL As String = "SELECT TOP 1 entryrefno FROM transdata WHERE vouchertype='Credit Note' and compid=@compid and year=@year order by entryrefno DESC"
                Dim command As New SqlCommand(SQL, connection)
                command.Parameters.AddWithValue("@compid", Val(MyCompanyID))
                command.Parameters.AddWithValue("@year", CurAcYear)
                Using reader As SqlDataReader = command.ExecuteReader()
                    If reader.HasRows = True Then
                        reader.Read()
                        LoadCrNoteNo = reader.Item("entryrefno") + 1
                    Else
                        LoadCrNoteNo = 1
                    End If
                End Using
                connection.Close()
            End Using
        Catch ex As Exception
            MessageBox.Show(Err.Number & " - " & Err.Description)
        End Try
    End Function

    Private Sub NarrationDataGridView_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles NarrationDataGridView.KeyDown
        ' Enter or Tab copies the selected narration into TextEdit4 and returns focus there; an
        ' empty list does nothing.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If NarrationDataGridView.RowCount > 0 Then
                TextEdit4.Text = NarrationDataGridView.Item("colnarration", NarrationDataGridView.CurrentRow.Index).Value
                TextEdit4.Focus()
                ' The selection start is set past the copied text, so further typing goes after
                ' the narration instead of replacing it.
                TextEdit4.SelectionStart = Len(TextEdit4.Text) + 1
            End If
        End If
    End Sub

End Class
