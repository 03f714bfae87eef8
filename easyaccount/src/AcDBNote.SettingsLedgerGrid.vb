' Runs the Debit Note entry form. LoadSettings, or LoadFromDaybook which calls it before loading
' an existing entry, limits the date pickers, fetches the next entry number and resets the running
' totals. Entries go into DataGridView1 in pairs of rows: each even row holds the side
' (DrTo/CrBy), the ledger and a debit or credit amount, and the odd row below it shows that
' ledger's balance. Floating editors are placed over even-row cells on click or enter and written
' back on leave. Picking a ledger from LedMastQueryDataGridView rejects duplicates, fills the tax
' columns and the balance row, then moves to the amount column for that side.
Imports System.Configuration
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors
Imports DevExpress.Utils

Partial Public Class AcDBNote
    Inherits System.Windows.Forms.Form
#Region "Data"
#End Region
#Region "Method to call from daybook"
    ''' <summary>
    ''' Opens an existing voucher. LoadSettings must run first because it resets totals and flags
    ''' and calls FindVouchers("Debit Note"). The FindVouchers(VType) call that follows therefore
    ''' runs last with the caller's voucher type, before ExDataLoad fills the form for ExEntryRefNo.
    ''' </summary>
    Friend Sub LoadFromDaybook(ByVal ExEntryRefNo As Integer, ByVal VType As String)
        LoadSettings()
        FindVouchers(VType)
        ExDataLoad(ExEntryRefNo)
        ' LoadFrom is set only after loading finishes, so it is not yet True while ExDataLoad
        ' runs.
        Me.LoadFrom = True
    End Sub
#End Region
#Region "Load Procedure"
    ''' <summary>
    ''' Prepares a blank entry: date limits, connection strings, the next reference number, zeroed
    ''' totals and the starting focus.
    ''' </summary>
    Private Sub LoadSettings()
        Me.Text = FText("Debit Note Entry")
        GetAllLedgerBalanceUpdated()
        ' Both table adapters take their connection string from the same app setting used by the
        ' direct SqlConnection queries below.
        Me.TALedMastQuery.Connection.ConnectionString = ConfigurationManager.AppSettings("MyConnectionString")
        Me.TANarration.Connection.ConnectionString = ConfigurationManager.AppSettings("MyConnectionString")
        ' Each of the three date editors is limited to the range CSFromDate–CSToDate and starts at
        ' CSLastDate.
        Me.DateEdit1.Properties.MinValue = Format(CSFromDate, CSDateFormat)
        Me.DateEdit1.Properties.MaxValue = Format(CSToDate, CSDateFormat)
        Me.DateEdit1.DateTime = CSLastDate
        Me.DateEdit2.Properties.MinValue = Format(CSFromDate, CSDateFormat)
        Me.DateEdit2.Properties.MaxValue = Format(CSToDate, CSDateFormat)
        Me.DateEdit2.DateTime = CSLastDate
        Me.DateEdit3.Properties.MinValue = Format(CSFromDate, CSDateFormat)
        Me.DateEdit3.Properties.MaxValue = Format(CSToDate, CSDateFormat)
        Me.DateEdit3.DateTime = CSLastDate
        ' Column 0 holds the side of each entry, so its header shows both captions, e.g. DrTo "Dr"
        ' and CrBy "Cr" give "Dr/Cr".
        Me.DataGridView1.Columns(0).HeaderText = DrTo & "/" & CrBy
        FindVouchers("Debit Note")
        ' The number shown in Label3 is the highest Debit Note number for this company and year
        ' plus one.
        Me.DbNoteEntryRefNo = LoadDbNoteNo()
        Me.Label3.Text = Me.DbNoteEntryRefNo
        TotCrAmt = 0
        TotDbAmt = 0
        DirectEntry = True
        modkey = False
        Me.SelLedID = 0
        ' If ComboBoxEdit5 has a real choice (more than one item), it gets focus first; otherwise
        ' entry starts at the date.
        If Me.ComboBoxEdit5.Properties.Items.Count > 1 Then
            Me.ComboBoxEdit5.Focus()
        Else
            Me.DateEdit1.Focus()
        End If
        With Me.DataGridView1
            ' Only the on-screen order of the debit (2) and credit (3) columns is swapped; the
            ' code still uses the column indexes, so 2 stays debit and 3 stays credit.
            If UseCrDrInEntries = True Then
                .Columns(2).DisplayIndex = 3
                .Columns(3).DisplayIndex = 2
            End If
        End With
    End Sub
#End Region
#Region "Coding to Handle Timer and Menu"
    ''' <summary>
    ''' Flips the status label's visibility on each tick so that a warning blinks while Timer1 is
    ''' enabled; the ledger lookup turns the timer on and off.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        If Me.ToolStripStatusLabel1.Visible = False Then
            Me.ToolStripStatusLabel1.Visible = True
        Else
            Me.ToolStripStatusLabel1.Visible = False
        End If
    End Sub
    Private Sub ToolStripMenuItem2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        Me.ComboBoxEdit1.Focus()
    End Sub
#End Region
#Region "Coding to Handle FormClosing"
    ''' <summary>
    ''' Disposes the form as it closes and then asks MemoryManagement to release memory.
    ''' </summary>
    Private Sub AcDbNote_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dispose()
        MemoryManagement.FlushMemory()
    End Sub
#End Region
#Region "Coding to Handle Keydown events of form and controls"
    ''' <summary>
    ''' Opens the matching floating editor for a clicked entry cell. Only even rows are entry rows;
    ''' odd rows hold balance details and are never edited. Row 0's side is always DrTo, so column 0
    ''' can only be edited from row 2 on.
    ''' </summary>
    Private Sub DataGridView1_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        ' DataLoad is set while an entry is being filled by code, so editors do not open for those
        ' cell changes.
        If DataLoad = True Then Exit Sub
        With Me.DataGridView1
            If e.RowIndex >= 0 AndAlso (e.RowIndex = 0 Or Val(e.RowIndex Mod 2) = 0) Then
                If e.ColumnIndex = 0 AndAlso e.RowIndex > 0 Then
                    Me.ComboBoxEdit1.Text = .Item(e.ColumnIndex, e.RowIndex).Value()
                    ' GetCellDisplayRectangle is relative to the grid, so adding the grid's
                    ' Left/Top places the editor over the cell in the grid's parent, sized to the
                    ' current cell.
                    Me.ComboBoxEdit1.SetBounds(CInt(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X) + CInt(.Left), CInt(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y) + CInt(.Top), .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    Me.ComboBoxEdit1.Visible = True
                    Me.ComboBoxEdit1.Focus()
                End If
                If e.ColumnIndex = 1 Then
                    Me.TextEdit1.Text = .Item(e.ColumnIndex, e.RowIndex).Value()
                    Me.TextEdit1.SetBounds(CInt(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X) + CInt(.Left), CInt(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y) + CInt(.Top), .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    Me.TextEdit1.Visible = True
                    Me.TextEdit1.Focus()
                End If
                ' The amount editors follow the row's side: debit (column 2) opens only on a DrTo
                ' row and credit (column 3) only on a CrBy row, so each entry row holds only one
                ' amount.
                If .Item(0, e.RowIndex).Value = DrTo AndAlso e.ColumnIndex = 2 Then
                    Me.TextEdit2.Text = .Item(e.ColumnIndex, e.RowIndex).Value()
                    Me.TextEdit2.SetBounds(CInt(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X) + CInt(.Left), CInt(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y) + CInt(.Top), .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    Me.TextEdit2.Visible = True
                    Me.TextEdit2.Focus()
                End If
                If .Item(0, e.RowIndex).Value = CrBy AndAlso e.ColumnIndex = 3 Then
                    Me.TextEdit3.Text = .Item(e.ColumnIndex, e.RowIndex).Value()
                    Me.TextEdit3.SetBounds(CInt(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X) + CInt(.Left), CInt(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y) + CInt(.Top), .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    Me.TextEdit3.Visible = True
                    Me.TextEdit3.Focus()
                End If
            End If
        End With
    End Sub
    ''' <summary>
    ''' Same editor placement as CellClick, but runs whenever the current cell changes, including
    ''' keyboard moves and code that sets CurrentCell (for example after a ledger is picked or the
    ''' date is confirmed).
    ''' </summary>
    Private Sub DataGridView1_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEnter
        If DataLoad = True Then Exit Sub
        With Me.DataGridView1
            If e.RowIndex >= 0 AndAlso (e.RowIndex = 0 Or Val(e.RowIndex Mod 2) = 0) Then
                If e.ColumnIndex = 0 AndAlso e.RowIndex > 0 Then
                    Me.ComboBoxEdit1.Text = .Item(e.ColumnIndex, e.RowIndex).Value()
                    Me.ComboBoxEdit1.SetBounds(CInt(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X) + CInt(.Left), CInt(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y) + CInt(.Top), .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    Me.ComboBoxEdit1.Visible = True
                    Me.ComboBoxEdit1.Focus()
                End If
                If e.ColumnIndex = 1 Then
                    Me.TextEdit1.Text = .Item(e.ColumnIndex, e.RowIndex).Value()
                    Me.TextEdit1.SetBounds(CInt(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X) + CInt(.Left), CInt(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y) + CInt(.Top), .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    Me.TextEdit1.Visible = True
                    Me.TextEdit1.Focus()
                End If
                If .Item(0, e.RowIndex).Value = DrTo AndAlso e.ColumnIndex = 2 Then
                    Me.TextEdit2.Text = .Item(e.ColumnIndex, e.RowIndex).Value()
                    Me.TextEdit2.SetBounds(CInt(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X) + CInt(.Left), CInt(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y) + CInt(.Top), .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    Me.TextEdit2.Visible = True
                    Me.TextEdit2.Focus()
                End If
                If .Item(0, e.RowIndex).Value = CrBy AndAlso e.ColumnIndex = 3 Then
                    Me.TextEdit3.Text = .Item(e.ColumnIndex, e.RowIndex).Value()
                    Me.TextEdit3.SetBounds(CInt(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X) + CInt(.Left), CInt(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y) + CInt(.Top), .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    Me.TextEdit3.Visible = True
                    Me.TextEdit3.Focus()
                End If
            End If
        End With
    End Sub
    ''' <summary>
    ''' Clears a select-all on the date so the next key does not replace the whole date.
    ''' </summary>
    Private Sub DateEdit1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DateEdit1.KeyDown
        If Me.DateEdit1.SelectionLength = Me.DateEdit1.Text.Length Then
            Me.DateEdit1.SelectionLength = 0
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' Creates the first pair of rows: row 0 for the entry and row 1 for its balance line.
            If Me.DataGridView1.RowCount = 0 Then
                Me.DataGridView1.Rows.Add(2)
            End If
            With Me.ComboBoxEdit1
                .Properties.Items.Clear()
                ' The side picker always offers exactly the two captions DrTo and CrBy.
                .Properties.Items.Add(DrTo)
                .Properties.Items.Add(CrBy)
            End With
            Me.DataGridView1(0, 0).Value = DrTo
            ' The first entry is fixed as a debit. Moving to column 1 fires CellEnter, which opens
            ' the ledger editor on row 0.
            Me.DataGridView1.CurrentCell = Me.DataGridView1.Item(1, 0)
        End If
    End Sub
    ''' <summary>
    ''' Saves a floating editor's text back into the cell being left and hides the editor. If the
    ''' editor is not visible, nothing was being edited there, so the cell is left unchanged.
    ''' </summary>
    Private Sub DataGridView1_CellLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellLeave
        With Me.DataGridView1
            If e.RowIndex = 0 Or Val(e.RowIndex Mod 2) = 0 Then
                If e.ColumnIndex = 0 AndAlso e.RowIndex > 0 Then
                    If Me.ComboBoxEdit1.Visible = False Then Exit Sub
                    .Item(e.ColumnIndex, e.RowIndex).Value = Me.ComboBoxEdit1.Text
                    Me.ComboBoxEdit1.Visible = False
                End If
                If e.ColumnIndex = 1 Then
                    If Me.TextEdit1.Visible = False Then Exit Sub
                    .Item(e.ColumnIndex, e.RowIndex).Value = Me.TextEdit1.Text
                    Me.TextEdit1.Visible = False
                End If
                If e.ColumnIndex = 2 Then
                    If Me.TextEdit2.Visible = False Then Exit Sub
                    .Item(e.ColumnIndex, e.RowIndex).Value = Me.TextEdit2.Text
                    Me.TextEdit2.Visible = False
                End If
                If e.ColumnIndex = 3 Then
                    If Me.TextEdit3.Visible = False Then Exit Sub
                    .Item(e.ColumnIndex, e.RowIndex).Value = Me.TextEdit3.Text
                    Me.TextEdit3.Visible = False
                End If
            End If
        End With
    End Sub
    ''' <summary>
    ''' Takes the ledger chosen in the lookup grid into the current entry row. Enter or Tab confirms
    ''' the choice; other keys are left to the grid.
    ''' </summary>
    Private Sub LedMastQueryDataGridView_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles LedMastQueryDataGridView.KeyDown
        Dim i As Integer
        Dim BalAmt As Decimal = 0
        Dim BalType As String = ""
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            With Me.LedMastQueryDataGridView
                Me.TextEdit1.Text = Trim(.Item("QLedgerName", .CurrentRow.Index).Value)
                ' The name is written into the row before the duplicate check, because the check
                ' compares other rows against this cell.
                Me.DataGridView1.Item(1, Me.DataGridView1.CurrentRow.Index).Value = Me.TextEdit1.Text
                If Me.DataGridView1.CurrentRow.Index >= 0 Then
                    ' Compares every other even row's ledger name with the new one. For a match it
                    ' warns through the blinking status label, the error icon and a message box,
                    ' then clears the choice and returns to the ledger editor. The lookup grid
                    ' stays open in that case.
                    For i = 0 To Me.DataGridView1.RowCount - 1
                        If i Mod 2 = 0 Then
                            If Me.DataGridView1.CurrentRow.Index <> Me.DataGridView1.Item(1, i).RowIndex Then
                                If Me.DataGridView1.Item(1, i).Value = Me.DataGridView1.Item(1, Me.DataGridView1.CurrentRow.Index).Value Then
                                    Me.ToolStripStatusLabel1.Text = "Already Selected this LEDGER NAME..! Not able to Select Same Again..!!"
                                    Me.Timer1.Enabled = True
                                    Me.ErrorProvider1.SetError(Me.TextEdit1, "Already Selected this LEDGER NAME..! Not able to Select Same Again..!!")
                                    MessageBox.Show("Already Selected this LEDGER NAME..! Not able to Select Same Again..!!", "WRONG  SELECTION..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                    Me.DataGridView1.Item(1, Me.DataGridView1.CurrentRow.Index).Value = ""
                                    Me.TextEdit1.Text = ""
                                    Me.TextEdit1.Focus()
                                    Exit Sub
                                End If
                            End If
                        End If
                    Next
                End If
                Try
                    Dim connectionString As String = ConfigurationManager.AppSettings("MyConnectionString")
                    Using mycon As New SqlConnection(connectionString)
                        mycon.Open()
                        ' Reads the ledger's duty/tax setup for the current year and company. The
                        ' filter uses both the ledger ID and its trimmed name, so a name that does
                        ' not match the stored one returns no row.
                        Dim mySQL As String = "SELECT LedgerMast.DutyTaxType, LedgerMast.IsDutyTax, LedgerMast.DTTax, LedgerMast.CalcMethod FROM LedgerMast INNER JOIN ledgermastyear ON ledgermast.ledgerid=ledgermastyear.ledgerid WHERE ledgermastyear.year=@Year and LedgerMast.ledgerid=@LedgerID and LedgerMast.ledgername=@LedgerName and LedgerMast.CompID =@CompID"
                        Dim mycommand As New SqlCommand(mySQL, mycon)
                        mycommand.Parameters.AddWithValue("@Year", CurAcYear & "")
                        mycommand.Parameters.AddWithValue("@LedgerID", .Item("QLedgerID", .CurrentRow.Index).Value)
                        mycommand.Parameters.AddWithValue("@LedgerName", Trim(Me.TextEdit1.Text))
                        mycommand.Parameters.AddWithValue("@CompID", MyCompanyID)
                        Dim myreader As SqlDataReader = mycommand.ExecuteReader
                        If myreader.HasRows Then
                            myreader.Read()
                            ' Only duty/tax ledgers get a rate and type. Any other ledger, or a
                            ' ledger with no matching row, gets "0.00" and an empty type.
                            If myreader.Item("isdutytax") = True Then
                                Me.DataGridView1.Item("taxpercol", Me.DataGridView1.CurrentRow.Index).Value = myreader.Item("dttax")
                                Me.DataGridView1.Item("taxtypecol", Me.DataGridView1.CurrentRow.Index).Value = myreader.Item("dutytaxtype")
                                If myreader.Item("calcmethod") = "VAT Rate" Then

                                ElseIf myreader.Item("Calcmethod") = "Additional Duty" Then

                                ElseIf myreader.Item("calcmethod") = "On Total Sales" Then

                                ElseIf myreader.Item("calcmethod") = "Surcharge On Tax" Then

                                ElseIf myreader.Item("calcmethod") = "Tax Based On Item Rate" Then

                                Else

                                End If
                            Else
                                Me.DataGridView1.Item("taxpercol", Me.DataGridView1.CurrentRow.Index).Value = "0.00"
                                Me.DataGridView1.Item("taxtypecol", Me.DataGridView1.CurrentRow.Index).Value = ""
                            End If
                        Else
                            Me.DataGridView1.Item("taxpercol", Me.DataGridView1.CurrentRow.Index).Value = "0.00"
                            Me.DataGridView1.Item("taxtypecol", Me.DataGridView1.CurrentRow.Index).Value = ""
                        End If
                    End Using
                Catch ex As Exception
                    MsgBox(Err.Description & " - " & Err.Number)
                    Exit Sub
                End Try
                Me.DataGridView1.Item("LedgerIDCol", Me.DataGridView1.CurrentRow.Index).Value = .Item("QLedgerID", .CurrentRow.Index).Value
                ' CurLedBalance returns amount→Dr/Cr pairs. The loop keeps the last pair, and an
                ' empty result leaves 0 and "". BalAmt is formatted with CSGenDecNos and converted
                ' back to Decimal, so it is rounded to that format's precision.
                Dim cbret As Dictionary(Of Decimal, String)
                ' The balance is taken either at the voucher date or at the end of the period
                ' (CSToDate).
                If ShowBalOnEntryDate = True Then
                    cbret = CurLedBalance(.Item("QLedgerID", .CurrentRow.Index).Value, Me.DateEdit1.DateTime, CurAcYear)
                    For Each kvp As KeyValuePair(Of Decimal, String) In cbret
                        BalAmt = Format(kvp.Key, CSGenDecNos)
                        BalType = kvp.Value
                    Next
                Else
                    cbret = CurLedBalance(.Item("QLedgerID", .CurrentRow.Index).Value, CSToDate, CurAcYear)
                    For Each kvp As KeyValuePair(Of Decimal, String) In cbret
                        BalAmt = Format(kvp.Key, CSGenDecNos)
                        BalType = kvp.Value
                    Next
                End If
                ' The balance goes into the odd row under the entry. For example, a pair 1250 →
                ' "Dr" gives "Cur Bal : " + 1250 in CSGenDecNos format + " Dr", with the amount
                ' and side also stored in curamt/CurDrCr.
                Me.DataGridView1.Item("Detailscol", Me.DataGridView1.CurrentRow.Index + 1).Value = "Cur Bal : " & Format(BalAmt, CSGenDecNos) & " " & BalType
                Me.DataGridView1.Item("curamt", Me.DataGridView1.CurrentRow.Index + 1).Value = Format(BalAmt, CSGenDecNos)
                Me.DataGridView1.Item("CurDrCr", Me.DataGridView1.CurrentRow.Index + 1).Value = BalType
                Me.DataGridView1.Item("detailscol", Me.DataGridView1.CurrentRow.Index + 1).Style.ForeColor = Color.DarkMagenta
                ' Keeps any amount in the column that matches the row's side. A DrTo row with 500
                ' left in credit moves the 500 to debit and clears credit, and a CrBy row does the
                ' reverse.
                If Me.DataGridView1.Item(0, Me.DataGridView1.CurrentRow.Index).Value = DrTo Then
                    If Val(Me.DataGridView1.Item(3, Me.DataGridView1.CurrentRow.Index).Value) > 0 Then
                        Me.DataGridView1.Item(2, Me.DataGridView1.CurrentRow.Index).Value = Me.DataGridView1.Item(3, Me.DataGridView1.CurrentRow.Index).Value
                        Me.DataGridView1.Item(3, Me.DataGridView1.CurrentRow.Index).Value = ""
                    End If
                ElseIf Me.DataGridView1.Item(0, Me.DataGridView1.CurrentRow.Index).Value = CrBy Then
                    If Val(Me.DataGridView1.Item(2, Me.DataGridView1.CurrentRow.Index).Value) > 0 Then
                        Me.DataGridView1.Item(3, Me.DataGridView1.CurrentRow.Index).Value = Me.DataGridView1.Item(2, Me.DataGridView1.CurrentRow.Index).Value
                        Me.DataGridView1.Item(2, Me.DataGridView1.CurrentRow.Index).Value = ""
                    End If
                End If
            End With
            Me.DataGridView1.Item("DetailsCol", Me.DataGridView1.CurrentRow.Index).Value = Me.TextEdit1.Text
            With Me.DataGridView1
                If .Item(0, .CurrentRow.Index).Value = DrTo Then
                    ' From the ledger column (1), a debit entry moves one column to debit (2) and
                    ' a credit entry moves two columns to credit (3). Setting CurrentCell fires
                    ' CellEnter, which opens that amount editor.
                    .CurrentCell = .Item(.CurrentCell.ColumnIndex + 1, Me.DataGridView1.CurrentRow.Index)
                ElseIf .Item(0, .CurrentRow.Index).Value = CrBy Then
                    .CurrentCell = .Item(.CurrentCell.ColumnIndex + 2, Me.DataGridView1.CurrentRow.Index)
                End If
            End With
            ' A valid pick closes the lookup and clears any duplicate warning, including stopping
            ' the blinking label.
            Me.LedMastQueryDataGridView.Visible = False
            Me.Timer1.Enabled = False
            Me.ErrorProvider1.Clear()
            Me.ToolStripStatusLabel1.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Gets the next Debit Note number for the current company and year. For example, a highest
    ''' entryrefno of 41 gives 42, and no earlier Debit Note gives 1.
    ''' </summary>
    Private Function LoadDbNoteNo() As Integer
        Try
            Dim connectionString As String = ConfigurationManager.AppSettings("MyConnectionString")
            Using mycon As New SqlConnection(connectionString)
                mycon.Open()
                ' Results are sorted by entryrefno descending, so TOP 1 returns the highest
                ' existing number.
                Dim mySQL As String = "SELECT TOP 1 entryrefno FROM transdata WHERE vouchertype='Debit Note' and compid=" & Val(MyCompanyID) & " and year=@Year order by entryrefno DESC"
                Dim myCommand As New SqlCommand(mySQL, mycon)
                myCommand.Parameters.AddWithValue("@Year", CurAcYear & "")
                Dim LastAbsNo As Integer
                Using myReader As SqlDataReader = myCommand.ExecuteReader()
                    If myReader.HasRows Then
                        myReader.Read()
                        LastAbsNo = myReader.Item("entryrefno") + 1
                    Else
                        LastAbsNo = 1
                    End If
                End Using
                mycon.Close()
                Return LastAbsNo
            End Using
        Catch ex As Exception
            MessageBox.Show(Err.Number & " - " & Err.Description)
        End Try
    End Function
    ''' <summary>
    ''' Copies the chosen narration into TextEdit4 and puts the caret after it, so the user can keep
    ''' typing.
    ''' </summary>
    Private Sub NarrationDataGridView_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles NarrationDataGridView.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' Does nothing if the narration list is empty, since there is no current row to read.
            If Me.NarrationDataGridView.RowCount > 0 Then
                Me.TextEdit4.Text = Me.NarrationDataGridView.Item("colnarration", Me.NarrationDataGridView.CurrentRow.Index).Value
                Me.TextEdit4.Focus()
                Me.TextEdit4.SelectionStart = Len(Me.TextEdit4.Text) + 1
            End If
        End If
    End Sub
#End Region
End Class
