' Runs the grid-based contra (bank/cash) entry screen: the dates and the next entry number are
' prepared when the form loads, and the user then types into DataGridView1 through editors laid
' over its cells. Each entry sits on an even row and is followed by an odd row that receives the
' chosen ledger's current balance. Cell click or enter shows the editor for the cell, and cell
' leave writes the editor's text back and hides it. The ledger lookup grid fills in the name, tax
' settings, ledger ID and balance, then moves to the debit or credit amount. DataLoad stops the
' editors from opening while rows are filled by code, and LoadFrom tells the Load handler that
' LoadFromDaybook has already applied the settings.
Imports System.Configuration
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors
Imports easyaccount.GeneralSetting
Imports easydll32.GenMessages
Imports easydll32.MDIMain
Imports easydll32.MemoryManagement
Imports easydll32.ExceptionMessages
Imports easygen.GenMsg

Partial Public Class AcContra
    Inherits System.Windows.Forms.Form

#Region "Sub Form Load"

    ''' <summary>
    ''' Prepares the form for a new entry: date limits, connections, the next contra number and
    ''' reset totals. It runs once per form, either from the Load handler or from LoadFromDaybook.
    ''' </summary>
    Private Sub LoadSettings()
        Text = FText("Bank/Cash Entry(Contra Entry)")

        'settings for dateTime
        DateEdit1.Properties.MinValue = CDate(Format(CSFromDate, CSDateFormat))
        DateEdit1.Properties.MaxValue = CDate(Format(CSToDate, CSDateFormat))
        DateEdit1.DateTime = CSLastDate

        ' All three date editors get the same range, from CSFromDate to CSToDate, and all start on
        ' CSLastDate.
        DateEdit2.Properties.MinValue = CDate(Format(CSFromDate, CSDateFormat))
        DateEdit2.Properties.MaxValue = CDate(Format(CSToDate, CSDateFormat))
        DateEdit2.DateTime = CSLastDate

        DateEdit3.Properties.MinValue = CDate(Format(CSFromDate, CSDateFormat))
        DateEdit3.Properties.MaxValue = CDate(Format(CSToDate, CSDateFormat))
        DateEdit3.DateTime = CSLastDate

        ' Both table adapters read from the same configured database as the direct SqlConnection
        ' queries in this form.
        TALedMastQuery.Connection.ConnectionString = ConfigurationManager.AppSettings("MyConnectionString")
        TANarration.Connection.ConnectionString = ConfigurationManager.AppSettings("MyConnectionString")

        ' Column 0 holds either DrTo or CrBy on each entry row, so its header shows both labels.
        DataGridView1.Columns(0).HeaderText = DrTo & "/" + CrBy

        ' Runs before any ledger is chosen, because the lookup handler later reads balances
        ' through CurBalance.CurLedBalance.
        CurBalance.GetAllLedgerBalanceUpdated()

        ' LoadContraNo returns 0 if its query fails, so Label3 then shows 0.
        ContraEntryRefNo = LoadContraNo()
        Label3.Text = CStr(ContraEntryRefNo)

        ' Totals and flags are reset here, so each load starts a fresh entry rather than keeping
        ' values from earlier.
        TotCrAmt = 0
        TotDbAmt = 0
        DirectEntry = True
        modkey = False

        SearchLedID = 0
        ' Set only at load; DateEdit1_DateTimeChanged has an empty body, so this label keeps the
        ' weekday of the date at load.
        Label6.Text() = DateEdit1.DateTime.DayOfWeek.ToString()
        TextEdit5.Focus()

        'change display index
        With DataGridView1
            ' Only the on-screen order changes. The code still addresses the debit amount as
            ' column 2 and the credit amount as column 3, so the handlers below are unaffected by
            ' the swap.
            If UseCrDrInEntries Then
                .Columns(2).DisplayIndex() = 3
                .Columns(3).DisplayIndex() = 2
            Else

            End If
        End With


    End Sub

#End Region

#Region "Public Sub"

    ''' <summary>
    ''' Loads an existing entry. LoadFrom is set so that AcContra_Load skips LoadSettings, which
    ''' would otherwise reset the reference number and totals over the loaded data; for that to
    ''' work, this must be called before the form is shown.
    ''' </summary>
    Friend Sub LoadFromDaybook(ByVal ExEntryRefNo As Integer, ByVal VType As String)
        LoadSettings()
        ExDataLoad(ExEntryRefNo)
        LoadFrom = True
    End Sub

#End Region

#Region "Timer"

    ''' <summary>
    ''' Each tick flips the status label's visibility, which makes it blink. The duplicate-ledger
    ''' check enables the timer, and a successful ledger pick disables it.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        If ToolStripStatusLabel1.Visible = False Then
            ToolStripStatusLabel1.Visible = True
        Else
            ToolStripStatusLabel1.Visible = False
        End If
    End Sub

#End Region

#Region "Menu Selection for Nar"


    ''' <summary>
    ''' Moves focus from the narration menu item to ComboBoxEdit2.
    ''' </summary>
    Private Sub ToolStripMenuItem2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        ComboBoxEdit2.Focus()
    End Sub


#End Region

#Region "FormClosing"

    ''' <summary>
    ''' Disposes the form while it closes, then calls FlushMemory.
    ''' </summary>
    Private Sub AcContra_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dispose()
        Call FlushMemory()
    End Sub

#End Region

#Region "Load"

    ''' <summary>
    ''' When LoadFromDaybook has already run, LoadSettings is skipped so the loaded entry is kept.
    ''' </summary>
    Private Sub AcContra_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        If Not LoadFrom Then LoadSettings()

    End Sub

#End Region

#Region "Cell Click"

    ''' <summary>
    ''' Opens the in-place editor that matches the clicked cell, filled with that cell's current
    ''' value; CellLeave writes the value back.
    ''' </summary>
    Private Sub DataGridView1_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        If DataLoad Then Exit Sub
        With DataGridView1
            ' Only even rows are entry rows; the odd row under each one shows the balance. The
            ' RowIndex = 0 test is already covered by Mod 2. Example: row 2 opens editors, row 3
            ' does not.
            If e.RowIndex >= 0 And (e.RowIndex = 0 Or Val(e.RowIndex Mod 2) = 0) Then

                ' Row 0's side is fixed to DrTo by the date KeyDown handler, so the side combo box
                ' opens only on later entry rows.
                If e.ColumnIndex = 0 And e.RowIndex > 0 Then
                    ComboBoxEdit1.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    ' The cell rectangle is relative to the grid, so the grid's Left and Top are
                    ' added to place the editor over the cell. Its size comes from CurrentCell.
                    ComboBoxEdit1.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    ComboBoxEdit1.Visible = True
                    ComboBoxEdit1.Focus()
                End If

                If e.ColumnIndex = 1 Then
                    TextEdit1.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit1.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit1.Visible = True
                    TextEdit1.Focus()
                End If

                ' The debit amount editor opens only on DrTo rows, and the credit amount editor
                ' (column 3) only on CrBy rows, so each row takes an amount on one side only.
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
    ''' Repeats the CellClick logic so that moving in by keyboard, or by setting CurrentCell in
    ''' code, opens the same editors. A mouse click can run both handlers, which sets the same
    ''' bounds twice.
    ''' </summary>
    Private Sub DataGridView1_CellEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEnter
        If DataLoad Then Exit Sub
        With DataGridView1
            If e.RowIndex >= 0 And (e.RowIndex = 0 Or Val(e.RowIndex Mod 2) = 0) Then

                If e.ColumnIndex = 0 And e.RowIndex > 0 Then
                    ComboBoxEdit1.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    ComboBoxEdit1.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    ComboBoxEdit1.Visible = True
                    ComboBoxEdit1.Focus()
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

#End Region


#Region "Datetime Changed"

    Private Sub DateEdit1_DateTimeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DateEdit1.DateTimeChanged

    End Sub

    ''' <summary>
    ''' Clears a whole-text selection so the next key edits the date instead of replacing it all.
    ''' </summary>
    Private Sub DateTimePicker1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DateEdit1.KeyDown

        If DateEdit1.SelectionLength = DateEdit1.Text.Length Then
            DateEdit1.SelectionLength = 0
        End If

        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then

            ' An empty grid gets two rows: the first entry row and the balance row under it, which
            ' the lookup handler writes into.
            If (DataGridView1.RowCount = 0) Then
                DataGridView1.Rows.Add(2)
            End If

            With ComboBoxEdit1
                ' The items are cleared first, so pressing Enter again does not add the two
                ' choices a second time.
                .Properties.Items.Clear()
                .Properties.Items.Add(DrTo)
                .Properties.Items.Add(CrBy)
            End With
            ' The first entry row is always the debit side.
            DataGridView1.Item(0, 0).Value = DrTo
            ' Moving to column 1 raises CellEnter, which opens TextEdit1 for the ledger name.
            DataGridView1.CurrentCell() = DataGridView1.Item(1, 0)
        End If

    End Sub

#End Region

#Region "calculate taxP SurchargeP and LevieP"

    ''' <summary>
    ''' Writes the open editor's text back into the cell being left and hides the editor.
    ''' </summary>
    Private Sub DataGridView1_CellLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellLeave
        With DataGridView1
            If e.RowIndex = 0 Or Val(e.RowIndex Mod 2) = 0 Then

                If e.ColumnIndex = 0 And e.RowIndex > 0 Then
                    ' The visibility check means only an editor opened for this kind of cell
                    ' writes back; a hidden editor's old text never overwrites the cell.
                    If Not ComboBoxEdit1.Visible Then Exit Sub
                    .Item(e.ColumnIndex, e.RowIndex).Value = ComboBoxEdit1.Text
                    ComboBoxEdit1.Visible = False
                End If

                If e.ColumnIndex = 1 Then
                    If Not TextEdit1.Visible Then Exit Sub
                    .Item(e.ColumnIndex, e.RowIndex).Value = TextEdit1.Text
                    TextEdit1.Visible = False
                End If

                ' This test does not check the side, but TextEdit2 only becomes visible on DrTo
                ' rows, so the check below blocks other rows.
                If e.ColumnIndex = 2 Then
                    If Not TextEdit2.Visible Then Exit Sub
                    .Item(e.ColumnIndex, e.RowIndex).Value = TextEdit2.Text
                    TextEdit2.Visible = False
                End If

                If e.ColumnIndex = 3 Then
                    If Not TextEdit3.Visible Then Exit Sub
                    .Item(e.ColumnIndex, e.RowIndex).Value = TextEdit3.Text
                    TextEdit3.Visible = False
                End If
            End If
        End With
    End Sub
    ''' <summary>
    ''' On Enter or Tab, takes the selected ledger from the lookup grid and fills the current entry
    ''' row. It rejects a repeat, loads the ledger's tax settings and ID, writes its balance into
    ''' the row below, and moves on to the amount cell.
    ''' </summary>
    Private Sub LedMastQueryDataGridView_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles LedMastQueryDataGridView.KeyDown

        ' row is an Integer, so the scan covers every row of the grid.
        Dim row As Integer
        Dim curbal As Decimal = 0
        Dim curdc As String = ""
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            With LedMastQueryDataGridView
                ' The name is trimmed before it is stored and compared, so padded names from the
                ' lookup still match.
                TextEdit1.Text = Trim(.Item("QLedgerName", .CurrentRow.Index).Value)
                DataGridView1.Item(1, DataGridView1.CurrentRow.Index).Value = TextEdit1.Text()

                'search duplicate
                If DataGridView1.CurrentRow.Index >= 0 Then
                    ' Compares column 1 of every even row other than the current one. Example:
                    ' picking on row 2 the ledger already on row 0 clears row 2's name and stops
                    ' here.
                    For row = 0 To DataGridView1.RowCount - 1
                        If row Mod 2 = 0 Then
                            If Not DataGridView1.CurrentRow.Index = DataGridView1.Item(1, row).RowIndex Then

                                If DataGridView1.Item(1, row).Value = DataGridView1.Item(1, DataGridView1.CurrentRow.Index).Value Then
                                    ToolStripStatusLabel1.Text = "Already Selected this LEDGER NAME..! Not able to Select Same Again..!!"
                                    ' The timer blinks the status message until a later valid pick
                                    ' disables it at the end of this handler.
                                    Timer1.Enabled = True
                                    ErrorProvider1.SetError(TextEdit1, "Already Selected this LEDGER NAME..! Not able to Select Same Again..!!")
                                    MessageBox.Show("Already Selected this LEDGER NAME..! Not able to Select Same Again..!!", "WRONG  SELECTION..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                    DataGridView1.Item(1, DataGridView1.CurrentRow.Index).Value = ""
                                    TextEdit1.Text = ""
                                    TextEdit1.Focus()
                                    ' Exits before the database query, so the ledger ID, tax
                                    ' columns and balance row keep their old values.
                                    Exit Sub
                                End If

                            End If
                        End If
                    Next
                End If

                'to get DutyTax Settings

                Try
                    Dim connectionString As String = ConfigurationManager.AppSettings("MyConnectionString")


                    Using sqlConnection1 As New SqlConnection(connectionString)
                        Dim cmd As SqlCommand
                        Dim reader As SqlDataReader

                        Dim sSQL As String

                        sqlConnection1.Open()

                        ' A row is returned only when the ledger ID, name and company all match
                        ' and the ledger has a ledgermastyear row for the current year.
                        sSQL = "SELECT LedgerMast.DutyTaxType, LedgerMast.IsDutyTax, LedgerMast.DTTax, LedgerMast.CalcMethod FROM LedgerMast " & _
                        "INNER JOIN ledgermastyear ON ledgermast.ledgerid=ledgermastyear.ledgerid " & _
                        "WHERE ledgermastyear.year=@Year and LedgerMast.ledgerid=@LedgerID and LedgerMast.ledgername=@LedgerName and LedgerMast.CompID =@CompID"

                        cmd = New SqlCommand(sSQL, sqlConnection1)
                        ' If CurAcYear is Nothing, the operator If passes an empty string instead.
                        cmd.Parameters.AddWithValue("@Year", If(CurAcYear, ""))
                        cmd.Parameters.AddWithValue("@LedgerID", .Item("QLedgerID", .CurrentRow.Index).Value)
                        cmd.Parameters.AddWithValue("@LedgerName", Trim(TextEdit1.Text))
                        cmd.Parameters.AddWithValue("@CompID", GeneralSetting.MyCompanyID)

                        reader = cmd.ExecuteReader()

                        ' Only the first matching row is read.
                        If reader.HasRows Then
                            reader.Read()
                            ' Duty/tax ledgers copy their rate and type into the row. Other
                            ' ledgers get rate "0.00" and an empty type, and so does the case
                            ' where no row matched.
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
                                DataGridView1.Item("taxtypecol", DataGridView1.CurrentRow.Index).Value = ""
                            End If
                        Else
                            DataGridView1.Item("taxpercol", DataGridView1.CurrentRow.Index).Value = "0.00"
                            DataGridView1.Item("taxtypecol", DataGridView1.CurrentRow.Index).Value = ""
                        End If
                    End Using
                Catch ex As Exception
                    ' On any failure the name is already in column 1, but LedgerIDCol, the tax
                    ' columns and the balance row are left as they were.
                    MsgBox(Err.Description & " - " & Err.Number)
                    Exit Sub
                End Try

                ' The ledger ID is stored only after the tax lookup has succeeded.
                DataGridView1.Item("LedgerIDCol", DataGridView1.CurrentRow.Index).Value = .Item("QLedgerID", .CurrentRow.Index).Value
                ' The balance is taken as of the entry date when ShowBalOnEntryDate is set, and
                ' otherwise as of CSToDate, the end of the period.
                If ShowBalOnEntryDate Then
                    Dim curbaldic As Dictionary(Of Decimal, String)
                    Dim val As KeyValuePair(Of Decimal, String)

                    curbaldic = CurBalance.CurLedBalance(.Item("QLedgerID", .CurrentRow.Index).Value, DateEdit1.DateTime(), CurAcYear)

                    ' The loop keeps the last pair: the key is the amount and the value is the
                    ' Dr/Cr side. An empty dictionary leaves 0 and an empty string.
                    For Each val In curbaldic
                        ' Format yields a string in CSGenDecNos, which is converted back to
                        ' Decimal, so the amount is rounded to that format's decimals.
                        curbal = Format(val.Key, CSGenDecNos)
                        curdc = val.Value
                    Next

                Else
                    Dim curbaldic As Dictionary(Of Decimal, String)
                    Dim val As KeyValuePair(Of Decimal, String)

                    curbaldic = CurBalance.CurLedBalance(.Item("QLedgerID", .CurrentRow.Index).Value, CSToDate, CurAcYear)

                    For Each val In curbaldic
                        curbal = Format(val.Key, CSGenDecNos)
                        curdc = val.Value
                    Next

                End If

                If ShowBalOnEntryDate Then
                    Dim curbaldic As Dictionary(Of Decimal, String)
                    Dim val As KeyValuePair(Of Decimal, String)

                    curbaldic = CurBalance.CurLedBalance(.Item("QLedgerID", .CurrentRow.Index).Value, DateEdit1.DateTime(), CurAcYear)

                    For Each val In curbaldic
                        curbal = Format(val.Key, CSGenDecNos)
                        curdc = val.Value
                    Next

                Else
                    Dim curbaldic As Dictionary(Of Decimal, String)
                    Dim val As KeyValuePair(Of Decimal, String)

                    curbaldic = CurBalance.CurLedBalance(.Item("QLedgerID", .CurrentRow.Index).Value, CSToDate, CurAcYear)

                    For Each val In curbaldic
                        curbal = Format(val.Key, CSGenDecNos)
                        curdc = val.Value
                    Next

                End If

                ' Writes into the balance row below and assumes that row exists. Example: a
                ' balance of 1500 on the Dr side shows as "Cur Bal : 1500 Dr", with digits as set
                ' by CSGenDecNos.
                DataGridView1.Item("Detailscol", DataGridView1.CurrentRow.Index + 1).Value = "Cur Bal : " & Format(curbal, CSGenDecNos) & " " & curdc
                DataGridView1.Item("curamt", DataGridView1.CurrentRow.Index + 1).Value = Format(curbal, CSGenDecNos)
                DataGridView1.Item("CurDrCr", DataGridView1.CurrentRow.Index + 1).Value = curdc
                DataGridView1.Item("detailscol", DataGridView1.CurrentRow.Index + 1).Style.ForeColor = Color.DarkMagenta
                ' Moves any amount to the column for the row's side. Example: a row changed to
                ' DrTo with 500 in column 3 gets 500 in column 2, and column 3 is cleared; zero or
                ' blank amounts are not moved.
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

            LedMastQueryDataGridView.Visible = False
            With DataGridView1
                ' The current row's DetailsCol gets the chosen ledger name.
                .Item("DetailsCol", .CurrentRow.Index).Value = TextEdit1.Text
                ' The current cell is column 1 here, so +1 lands on the debit column and +2 on the
                ' credit column. The move raises CellEnter, which opens that amount's editor.
                If .Item(0, .CurrentRow.Index).Value = DrTo Then
                    .CurrentCell() = DataGridView1.Item(.CurrentCell.ColumnIndex + 1, DataGridView1.CurrentRow.Index)
                ElseIf .Item(0, .CurrentRow.Index).Value = CrBy Then
                    .CurrentCell() = DataGridView1.Item(.CurrentCell.ColumnIndex + 2, DataGridView1.CurrentRow.Index)
                End If
            End With
            ' A valid pick stops the blinking and clears the duplicate error.
            Timer1.Enabled = False
            ErrorProvider1.Clear()
            ToolStripStatusLabel1.Visible = False
        End If

    End Sub

#End Region

#Region "Function"

    ''' <summary>
    ''' Returns the highest contra entryrefno for this company and year plus one. Example: if the
    ''' last one is 41, this returns 42; with none stored, it returns 1.
    ''' </summary>
    Private Function LoadContraNo() As Integer

        Try

            Dim connectionString As String = ConfigurationManager.AppSettings("MyConnectionString")

            Using sqlConnection1 As New SqlConnection(connectionString)
                Dim cmd As SqlCommand
                Dim reader As SqlDataReader
                Dim sSQL As String

                sqlConnection1.Open()
                sSQL = "SELECT TOP 1 entryrefno FROM transdata WHERE VoucherType='Contra' and compid=@compid and year=@year order by entryrefno DESC"
                cmd = New SqlCommand(sSQL, sqlConnection1)
                ' Val turns the company ID into a number before it is sent as the parameter.
                cmd.Parameters.AddWithValue("@compid", Val(GeneralSetting.MyCompanyID))
                cmd.Parameters.AddWithValue("@year", If(CurAcYear, ""))

                reader = cmd.ExecuteReader

                Using reader
                    If reader.HasRows = True Then
                        reader.Read()
                        LoadContraNo = reader.Item("entryrefno") + 1
                    Else
                        LoadContraNo = 1
                    End If
                End Using
                sqlConnection1.Close()
            End Using
        Catch ex As Exception
            ' The function's value is never assigned on this path, so it returns the Integer
            ' default of 0.
            MessageBox.Show(Err.Number & " - " & Err.Description)
            Exit Function
        End Try

    End Function

#End Region

#Region "Narration grid"
    ''' <summary>
    ''' On Enter or Tab, copies the selected narration into TextEdit4; nothing happens when the grid
    ''' has no rows.
    ''' </summary>
    Private Sub NarrationDataGridView_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles NarrationDataGridView.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            With NarrationDataGridView
                If .RowCount > 0 Then
                    TextEdit4.Text = .Item("colnarration", .CurrentRow.Index).Value
                    TextEdit4.Focus()
                    ' The caret is placed at the end so the user can add to the chosen narration
                    ' without replacing it.
                    TextEdit4.SelectionStart = Len(TextEdit4.Text)
                End If
            End With
        End If
    End Sub
#End Region

End Class
