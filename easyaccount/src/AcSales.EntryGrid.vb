' Runs the entry grid of a sales voucher form: it sets the form up, numbers the voucher, and edits
' grid cells through editors placed over them. Even grid rows are entry rows: column 0 holds the
' DrTo or CrBy side, column 1 the ledger, and columns 2 and 3 the amounts. The odd row after each
' entry row shows that ledger's current balance. Clicking or entering an even-row cell moves an
' editor (ComboBoxEdit1, TextEdit1, TextEdit2 or TextEdit3) over it, and leaving the cell writes
' the editor text back and hides it. Picking a ledger from LedMastQueryDataGridView checks it,
' loads its tax fields and balance, and moves focus on. Form fields such as SalesTax, DataLoad and
' SalesEntryRefNo carry state between these handlers.
Imports System.Data.SqlClient
Imports System.Configuration
Imports DevExpress.XtraEditors


Partial Public Class AcSales
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Prepares the form for a new entry: connection strings, ledger balances, date ranges, the
    ''' voucher list and number, grid header and column order, and the running fields that later
    ''' handlers read.
    ''' </summary>
    Private Sub LoadSettings()
        Me.Text = FText("Sales Entry")
        ' Both table adapters take the same MyConnectionString app setting that the direct
        ' SqlConnection queries below also read.
        TALedMastQuery.Connection.ConnectionString = ConfigurationManager.AppSettings("MyConnectionString")
        TANarration.Connection.ConnectionString = ConfigurationManager.AppSettings("MyConnectionString")
        CurBalance.GetAllLedgerBalanceUpdated()
        ' Each of the three date editors accepts only dates from CSFromDate to CSToDate, formatted
        ' with CSDateFormat, and starts at CSLastDate.
        DateEdit1.Properties.MinValue = Format(CSFromDate, CSDateFormat)
        DateEdit1.Properties.MaxValue = Format(CSToDate, CSDateFormat)
        DateEdit1.DateTime = CSLastDate
        DateEdit2.Properties.MinValue = Format(CSFromDate, CSDateFormat)
        DateEdit2.Properties.MaxValue = Format(CSToDate, CSDateFormat)
        DateEdit2.DateTime = CSLastDate
        DateEdit3.Properties.MinValue = Format(CSFromDate, CSDateFormat)
        DateEdit3.Properties.MaxValue = Format(CSToDate, CSDateFormat)
        DateEdit3.DateTime = CSLastDate
        Call FindVouchers("Sales")
        ' With more than one voucher name to choose from, focus goes to the voucher box first;
        ' otherwise it skips straight to TextEdit14.
        If ComboBoxEdit7.Properties.Items.Count > 1 Then
            ComboBoxEdit7.Focus()
        Else
            TextEdit14.Focus()
        End If
        ' LoadSalesNo filters on ComboBoxEdit7.Text, so the number depends on the voucher name
        ' showing in that box once FindVouchers has run.
        SalesEntryRefNo = LoadSalesNo()
        Label3.Text = SalesEntryRefNo
        DataGridView1.Columns(0).HeaderText = DrTo & "/" & CrBy
        ' Totals, SalesTax and SelLedID are reset here. SalesTax is only ever set again from a
        ' ledger that carries a duty tax type, so it keeps its value across rows until the next
        ' call of this method.
        TotCrAmt = 0
        TotDbAmt = 0
        DirectEntry = True
        modkey = False
        SalesTax = ""
        SelLedID = 0
        With DataGridView1
            ' Swapping DisplayIndex changes only the on-screen order of columns 2 and 3. The code
            ' still addresses them by their original indexes.
            If UseCrDrInEntries = True Then
                .Columns(2).DisplayIndex = 3
                .Columns(3).DisplayIndex = 2
            End If
        End With
    End Sub

    ''' <summary>
    ''' Blinks the status label by toggling its visibility on every tick. The duplicate-ledger
    ''' warning starts the timer, and a successful ledger pick stops it and hides the label.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        If ToolStripStatusLabel1.Visible = False Then
            ToolStripStatusLabel1.Visible = True
        Else
            ToolStripStatusLabel1.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' The menu item only moves focus to ComboBoxEdit4.
    ''' </summary>
    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        ComboBoxEdit4.Focus()
    End Sub

    Private Sub AcSales_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Me.Dispose()
    End Sub




    ''' <summary>
    ''' Opens the editor that matches the clicked cell. The body is the same as
    ''' DataGridView1_CellEnter, so a mouse click and keyboard navigation behave alike, and a change
    ''' to one handler should be made in the other as well.
    ''' </summary>
    Private Sub DataGridView1_CellClick(ByVal sender As Object, _
    ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        ' While DataLoad is True no editor opens, so changes the code makes to the grid during
        ' that time do not pop up editors.
        If DataLoad = True Then Exit Sub
        With DataGridView1
            ' Only even rows are editable. The odd rows hold balance text filled in by
            ' LedMastQueryDataGridView_KeyDown. For example, row 2 opens an editor and row 3 does
            ' not.
            If e.RowIndex >= 0 AndAlso (e.RowIndex = 0 Or Val(e.RowIndex Mod 2) = 0) Then
                ' Column 0 of row 0 is left out because DateEdit1_KeyDown fixes it to DrTo; later
                ' entry rows can choose either side.
                If e.ColumnIndex = 0 AndAlso e.RowIndex > 0 Then
                    ComboBoxEdit1.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    ' The cell rectangle is relative to the grid, so adding the grid's Left and
                    ' Top moves the editor over the cell. For example, a cell at X=120 in a grid
                    ' with Left=10 puts the editor at X=130, sized to the current cell.
                    ComboBoxEdit1.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, _
                    e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex _
                    , e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, _
                    .CurrentCell.Size.Height)
                    ComboBoxEdit1.Visible = True
                    ComboBoxEdit1.Focus()
                End If
                If e.ColumnIndex = 1 Then
                    TextEdit1.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit1.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, _
                    e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex _
                    , e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, _
                    .CurrentCell.Size.Height)
                    TextEdit1.Visible = True
                    TextEdit1.Focus()
                End If
                ' The amount editor opens only in the column that matches the row's side: column 2
                ' for DrTo rows and column 3 for CrBy rows. The other amount column cannot be
                ' edited.
                If .Item(0, e.RowIndex).Value = DrTo AndAlso e.ColumnIndex = 2 Then
                    TextEdit2.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit2.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, _
                    e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex _
                    , e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, _
                    .CurrentCell.Size.Height)
                    TextEdit2.Visible = True
                    TextEdit2.Focus()
                End If
                If .Item(0, e.RowIndex).Value = CrBy AndAlso e.ColumnIndex = 3 Then
                    TextEdit3.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit3.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, _
                    e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex _
                    , e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, _
                    .CurrentCell.Size.Height)
                    TextEdit3.Visible = True
                    TextEdit3.Focus()
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Same logic as DataGridView1_CellClick, so setting CurrentCell from code (as
    ''' DateEdit1_KeyDown and the ledger picker do) also opens the editor for the new cell.
    ''' </summary>
    Private Sub DataGridView1_CellEnter(ByVal sender As Object, _
    ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEnter
        If DataLoad = True Then Exit Sub
        With DataGridView1
            If e.RowIndex >= 0 AndAlso (e.RowIndex = 0 Or Val(e.RowIndex Mod 2) = 0) Then
                If e.ColumnIndex = 0 AndAlso e.RowIndex > 0 Then
                    ComboBoxEdit1.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    ComboBoxEdit1.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, _
                    e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex _
                    , e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, _
                    .CurrentCell.Size.Height)
                    ComboBoxEdit1.Visible = True
                    ComboBoxEdit1.Focus()
                End If
                If e.ColumnIndex = 1 Then
                    TextEdit1.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit1.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, _
                    e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex _
                    , e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, _
                    .CurrentCell.Size.Height)
                    TextEdit1.Visible = True
                    TextEdit1.Focus()
                End If
                If .Item(0, e.RowIndex).Value = DrTo AndAlso e.ColumnIndex = 2 Then
                    TextEdit2.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit2.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, _
                    e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex _
                    , e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, _
                    .CurrentCell.Size.Height)
                    TextEdit2.Visible = True
                    TextEdit2.Focus()
                End If
                If .Item(0, e.RowIndex).Value = CrBy AndAlso e.ColumnIndex = 3 Then
                    TextEdit3.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit3.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, _
                    e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex _
                    , e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, _
                    .CurrentCell.Size.Height)
                    TextEdit3.Visible = True
                    TextEdit3.Focus()
                End If
            End If
        End With
    End Sub

    Private Sub DateEdit1_KeyDown(ByVal sender As Object, _
    ByVal e As System.Windows.Forms.KeyEventArgs) Handles DateEdit1.KeyDown
        ' When the whole date text is selected, the selection is collapsed so that typing does not
        ' replace the full date at once.
        If DateEdit1.SelectionLength <> DateEdit1.Text.Length Then
        Else
            DateEdit1.SelectionLength = 0
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' The first Enter or Tab creates the first pair of rows: entry row 0 and its balance
            ' row 1.
            If DataGridView1.RowCount = 0 Then DataGridView1.Rows.Add(2)
            With ComboBoxEdit1
                .Properties.Items.Clear()
                ' The side list always holds exactly DrTo and CrBy and is rebuilt on each Enter or
                ' Tab, so repeated presses do not add duplicates.
                .Properties.Items.Add(DrTo)
                .Properties.Items.Add(CrBy)
            End With
            DataGridView1.Item(0, 0).Value = DrTo
            ' Moving to the ledger cell of row 0 raises CellEnter, which opens TextEdit1 over that
            ' cell.
            DataGridView1.CurrentCell = DataGridView1.Item(1, 0)
        End If
    End Sub


    ''' <summary>
    ''' Writes the editor text back into the cell being left and hides that editor. Unlike the click
    ''' and enter handlers, it does not check DataLoad.
    ''' </summary>
    Private Sub DataGridView1_CellLeave(ByVal sender As Object, _
    ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellLeave
        With DataGridView1
            If e.RowIndex = 0 Or Val(e.RowIndex Mod 2) = 0 Then
                If e.ColumnIndex = 0 AndAlso e.RowIndex > 0 Then
                    ' A hidden editor means none was opened for this cell, for example column 2 on
                    ' a CrBy row, so the cell keeps its value and the method stops there.
                    If ComboBoxEdit1.Visible = False Then Exit Sub
                    .Item(e.ColumnIndex, e.RowIndex).Value = ComboBoxEdit1.Text
                    ComboBoxEdit1.Visible = False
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

    ''' <summary>
    ''' Applies a ledger picked from the lookup grid to the current entry row. In order, it checks
    ''' for a duplicate, reads the ledger's tax settings, stores the ledger ID, writes the balance
    ''' into the next row, puts the amount in the right column, and then either opens a tax panel or
    ''' moves to the amount cell.
    ''' </summary>
    Private Sub LedMastQueryDataGridView_KeyDown(ByVal sender As Object, _
    ByVal e As System.Windows.Forms.KeyEventArgs) Handles LedMastQueryDataGridView.KeyDown
        Dim j As Integer
        ' The counter is an Integer, so this scan reaches every row of the grid.
        Dim xStockValue As Decimal = 0
        Dim DrCr As String = ""
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            With LedMastQueryDataGridView
                TextEdit1.Text = Trim(.Item("QLedgerName", .CurrentRow.Index).Value)
                ' The name goes into the entry row before the duplicate check, so the check
                ' compares the new value against the other rows. On a duplicate both the cell and
                ' TextEdit1 are cleared.
                DataGridView1.Item(1, DataGridView1.CurrentRow.Index).Value = TextEdit1.Text
                If DataGridView1.CurrentRow.Index >= 0 Then
                    For j = 0 To DataGridView1.RowCount - 1
                        ' A ledger may appear only once among the even entry rows. The current row
                        ' is excluded so that it does not match itself. The check runs for every
                        ' row, row 0 included.
                        If j Mod 2 = 0 AndAlso DataGridView1.CurrentRow.Index <> DataGridView1.Item(1, j).RowIndex AndAlso DataGridView1.Item(1, j).Value = DataGridView1.Item(1, DataGridView1.CurrentRow.Index).Value Then
                            ToolStripStatusLabel1.Text = "Already Selected this LEDGER NAME..! Not able to Select Same Again..!!"
                            Timer1.Enabled = True
                            ErrorProvider1.SetError(TextEdit1, "Already Selected this LEDGER NAME..! Not able to Select Same Again..!!")
                            MessageBox.Show("Already Selected this LEDGER NAME..! Not able to Select Same Again..!!", "WRONG  SELECTION..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            DataGridView1.Item(1, DataGridView1.CurrentRow.Index).Value = ""
                            TextEdit1.Text = ""
                            TextEdit1.Focus()
                            Exit Sub
                        End If
                    Next
                End If
                Try
                    Dim cs As String = ConfigurationManager.AppSettings("MyConnectionString")
                    Using con As New SqlConnection(cs)
                        con.Open()
                        ' The ledger must match on ID, name and company and have a row for the
                        ' current year in ledgermastyear. Otherwise no row is returned and the tax
                        ' cells fall back to zero and blank.
                        Dim ssql As String = "SELECT LedgerMast.DutyTaxType, LedgerMast.IsDutyTax, LedgerMast.DTTax, LedgerMast.CalcMethod FROM LedgerMast INNER JOIN ledgermastyear ON ledgermast.ledgerid=ledgermastyear.ledgerid WHERE ledgermastyear.year=@year and LedgerMast.ledgerid=@ledgerid and LedgerMast.ledgername=@ledgername and LedgerMast.CompID =@compid"
                        Dim cmd As New SqlCommand(ssql, con)
                        ' A Nothing CurAcYear is sent as an empty string instead.
                        cmd.Parameters.AddWithValue("@year", If(CurAcYear, ""))
                        cmd.Parameters.AddWithValue("@ledgerid", .Item("QLedgerID", .CurrentRow.Index).Value)
                        cmd.Parameters.AddWithValue("@ledgername", Trim(TextEdit1.Text))
                        cmd.Parameters.AddWithValue("@compid", MyCompanyID)
                        Dim dr As SqlDataReader
                        dr = cmd.ExecuteReader()
                        If dr.HasRows Then
                            dr.Read()

                            If dr.Item("isdutytax") = True Then
                                DataGridView1.Item("taxpercol", DataGridView1.CurrentRow.Index).Value = dr.Item("dttax")
                                DataGridView1.Item("taxtypecol", DataGridView1.CurrentRow.Index).Value = dr.Item("dutytaxtype")
                                ' SalesTax changes only when the ledger has a non-blank tax type,
                                ' so a later ledger with no type leaves the earlier value in
                                ' place.
                                If dr.Item("dutytaxtype") <> "" Then
                                    SalesTax = dr.Item("dutytaxtype")
                                End If
                                If dr.Item("calcmethod") = "VAT Rate" Then
                                Else
                                    If dr.Item("Calcmethod") = "Additional Duty" Then
                                    Else
                                        If dr.Item("calcmethod") = "On Total Sales" Then
                                        Else
                                            If dr.Item("calcmethod") = "Surcharge On Tax" Then
                                            Else
                                                If dr.Item("calcmethod") = "Tax Based On Item Rate" Then
                                                End If
                                            End If
                                        End If
                                    End If
                                End If
                            Else
                                ' Ledgers not marked as duty tax get a "0.00" tax percent and an
                                ' empty tax type, the same as ledgers that return no row.
                                DataGridView1.Item("taxpercol", DataGridView1.CurrentRow.Index).Value = "0.00"
                                DataGridView1.Item("taxtypecol", DataGridView1.CurrentRow.Index).Value = ""
                            End If
                        Else
                            DataGridView1.Item("taxpercol", DataGridView1.CurrentRow.Index).Value = "0.00"
                            DataGridView1.Item("taxtypecol", DataGridView1.CurrentRow.Index).Value = ""
                        End If
                    End Using
                Catch ex As Exception
                    ' On a database error the method stops here. LedgerIDCol is not set and the
                    ' lookup grid stays visible, although the ledger name is already in the row.
                    MsgBox(Err.Description & " - " & Err.Number)
                    Exit Sub
                End Try
                DataGridView1.Item("LedgerIDCol", DataGridView1.CurrentRow.Index).Value = .Item("QLedgerID", .CurrentRow.Index).Value
                ' ShowBalOnEntryDate chooses between the balance as of the voucher date in
                ' DateEdit1 and the balance at CSToDate.
                If ShowBalOnEntryDate = True Then
                    ' CurLedBalance returns a dictionary of amount to side text. The loop keeps
                    ' the last pair. If the dictionary is empty, the balance stays 0 and the side
                    ' text stays blank.
                    Dim StockValueDic As Dictionary(Of Decimal, String) = CurBalance.CurLedBalance(.Item("QLedgerID", .CurrentRow.Index).Value, DateEdit1.DateTime, CurAcYear)
                    For Each keyValuePair As KeyValuePair(Of Decimal, String) In StockValueDic
                        xStockValue = Format(CDec(keyValuePair.Key), CSGenDecNos)
                        DrCr = keyValuePair.Value
                    Next
                Else
                    Dim StockValueDic As Dictionary(Of Decimal, String) = CurBalance.CurLedBalance(.Item("QLedgerID", .CurrentRow.Index).Value, CSToDate, CurAcYear)
                    For Each keyValuePair As KeyValuePair(Of Decimal, String) In StockValueDic
                        xStockValue = Format(CDec(keyValuePair.Key), CSGenDecNos)
                        DrCr = keyValuePair.Value
                    Next
                End If
                ' The balance goes into the row below the entry row (index + 1). For example, for
                ' entry row 2, row 3 shows "Cur Bal : " followed by the amount and side, and the
                ' plain amount and side are also kept in curamt and CurDrCr.
                DataGridView1.Item("Detailscol", DataGridView1.CurrentRow.Index + 1).Value = "Cur Bal : " & Format(xStockValue, CSGenDecNos) & " " & DrCr
                DataGridView1.Item("curamt", DataGridView1.CurrentRow.Index + 1).Value = Format(xStockValue, CSGenDecNos)
                DataGridView1.Item("CurDrCr", DataGridView1.CurrentRow.Index + 1).Value = DrCr
                DataGridView1.Item("detailscol", DataGridView1.CurrentRow.Index + 1).Style.ForeColor = Color.DarkMagenta
                ' The amount is moved into the column that matches the side. For example, if a row
                ' is switched to DrTo while 500 sits in column 3, the 500 moves to column 2 and
                ' column 3 is cleared. CrBy works the other way round.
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
            If SalesTax = "Service Tax" Then
                ' Row 4 is the third entry row (entry rows are 0, 2, 4, ...). For Service Tax it
                ' opens GroupControl3 and passes in the details and credit values from entry row 2
                ' instead of moving on in the grid.
                If DataGridView1.CurrentRow.Index = 4 Then
                    GroupControl3.Visible = True
                    GroupControl3.Location = New Point(141, 81)
                    GetSTDetails(DataGridView1.Item("detailscol", 2).Value, DataGridView1.Item("creditcol", 2).Value)
                    TextEdit5.Focus()
                Else
                    With DataGridView1
                        If .Item(0, .CurrentRow.Index).Value = DrTo Then
                            ' From the ledger column, DrTo rows move one column right to the debit
                            ' amount, and CrBy rows move two columns right to the credit amount,
                            ' skipping the column that side does not use.
                            .CurrentCell = .Item(.CurrentCell.ColumnIndex + 1, DataGridView1.CurrentRow.Index)
                        ElseIf .Item(0, .CurrentRow.Index).Value = CrBy Then
                            .CurrentCell = .Item(.CurrentCell.ColumnIndex + 2, DataGridView1.CurrentRow.Index)
                        End If
                    End With
                End If
            ElseIf SalesTax = "Excise" Then
                ' The Excise case works like the Service Tax one: on row 4 it shows GroupControl4,
                ' aligns Label14 to the credit value from row 2, and runs GetExciseCalculation.
                If DataGridView1.CurrentRow.Index = 4 Then
                    GroupControl4.Visible = True
                    GroupControl4.Location = New Point(141, 81)
                    Label14.Text = GetLabelAlign(Label14, Label14.Left, Label14.Width, DataGridView1.Item("creditcol", 2).Value)
                    Call GetExciseCalculation()
                    ComboBoxEdit2.Focus()
                Else
                    With DataGridView1
                        If .Item(0, .CurrentRow.Index).Value = DrTo Then
                            .CurrentCell = .Item(.CurrentCell.ColumnIndex + 1, DataGridView1.CurrentRow.Index)
                        ElseIf .Item(0, .CurrentRow.Index).Value = CrBy Then
                            .CurrentCell = .Item(.CurrentCell.ColumnIndex + 2, DataGridView1.CurrentRow.Index)
                        End If
                    End With
                End If
            Else
                With DataGridView1
                    If .Item(0, .CurrentRow.Index).Value = DrTo Then
                        .CurrentCell = .Item(.CurrentCell.ColumnIndex + 1, DataGridView1.CurrentRow.Index)
                    ElseIf .Item(0, .CurrentRow.Index).Value = CrBy Then
                        .CurrentCell = .Item(.CurrentCell.ColumnIndex + 2, DataGridView1.CurrentRow.Index)
                    End If
                End With
            End If
            ' Reached only after a successful pick: the lookup hides, the blinking stops, and the
            ' duplicate error marker is cleared.
            LedMastQueryDataGridView.Visible = False
            Timer1.Enabled = False
            ErrorProvider1.Clear()
            ToolStripStatusLabel1.Visible = False
        End If
    End Sub


    ''' <summary>
    ''' Returns the next entry number for the selected Sales voucher name, company and year. It
    ''' takes the highest existing entryrefno plus one, or 1 when none exists. For example, if the
    ''' highest stored number is 41, the result is 42. On an exception the error is shown and the
    ''' function returns 0, because nothing was assigned to it.
    ''' </summary>
    Private Function LoadSalesNo() As Integer
        Try
            Dim cs As String = ConfigurationManager.AppSettings("MyConnectionString")
            Using con As New SqlConnection(cs)
                con.Open()
                ' TOP 1 with ORDER BY entryrefno DESC returns the largest existing number for
                ' these filters.
                Dim ssql = "SELECT TOP 1 entryrefno FROM transdata WHERE vouchertype='Sales' and vouchername=@vouchername and compid=@compid and year=@year order by entryrefno DESC"
                Dim cmd As New SqlCommand(ssql, con)
                cmd.Parameters.AddWithValue("@vouchername", If(ComboBoxEdit7.Text, ""))
                cmd.Parameters.AddWithValue("@compid", Val(MyCompanyID))
                cmd.Parameters.AddWithValue("@year", If(CurAcYear, ""))
                Using dr As SqlDataReader = cmd.ExecuteReader()
                    If dr.HasRows Then
                        dr.Read()
                        LoadSalesNo = dr.Item("entryrefno") + 1
                    Else
                        LoadSalesNo = 1
                    End If
                End Using
                con.Close()
            End Using
        Catch ex As Exception
            MessageBox.Show(Err.Number & " - " & Err.Description)
        End Try

    End Function
    ''' <summary>
    ''' Copies the chosen narration into TextEdit4 and returns focus there, with the caret after the
    ''' existing text. An empty grid is ignored.
    ''' </summary>
    Private Sub NarrationDataGridView_KeyDown(ByVal sender As Object, _
    ByVal e As System.Windows.Forms.KeyEventArgs) Handles NarrationDataGridView.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If NarrationDataGridView.RowCount > 0 Then
                TextEdit4.Text = NarrationDataGridView.Item("colnarration", NarrationDataGridView.CurrentRow.Index).Value
                TextEdit4.Focus()
                TextEdit4.SelectionStart = Len(TextEdit4.Text) + 1
            End If
        End If
    End Sub

End Class
