' Drives the entry grid of a purchase voucher. LoadSettings sets the date limits, connection
' strings, the next reference number and the column order. Ledger and amount cells sit on even
' rows and are edited through editor controls laid over the cell on click or enter, then written
' back on leave. Choosing a ledger in the picker grid checks for duplicates and reads the ledger's
' tax attributes. It then puts the current balance into the odd row below and moves focus to the
' debit or credit cell, or to a tax panel. The shared flags DataLoad and PurchaseTax and the
' DrTo/CrBy markers in column 0 link these handlers.
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Configuration
Imports easyGen.clsMultiCurrency

Partial Public Class AcPurchase
    Inherits System.Windows.Forms.Form

    Private Sub LoadSettings()
        Me.Text = GeneralSetting.FText("Purchase Entry")
        CurBalance.GetAllLedgerBalanceUpdated()
        ' Both table adapters are pointed at the configured connection string here, so they must
        ' not be filled before LoadSettings runs.
        TALedMastQuery.Connection.ConnectionString = ConfigurationManager.AppSettings("MyConnectionString")
        TANarration.Connection.ConnectionString = ConfigurationManager.AppSettings("MyConnectionString")

        ' All three date pickers are limited to the span from CSFromDate to CSToDate and open on
        ' CSLastDate, so a date outside the period cannot be picked.
        DateEdit1.Properties.MinValue = Format(CSFromDate, CSDateFormat)
        DateEdit1.Properties.MaxValue = Format(CSToDate, CSDateFormat)
        DateEdit1.DateTime = CSLastDate

        DateEdit2.Properties.MinValue = Format(CSFromDate, CSDateFormat)
        DateEdit2.Properties.MaxValue = Format(CSToDate, CSDateFormat)
        DateEdit2.DateTime = CSLastDate

        DateEdit3.Properties.MinValue = Format(CSFromDate, CSDateFormat)
        DateEdit3.Properties.MaxValue = Format(CSToDate, CSDateFormat)
        DateEdit3.DateTime = CSLastDate

        ' The header joins both side markers; each row's column 0 holds one of them, and the cell
        ' handlers compare against DrTo and CrBy to decide which amount column is editable.
        DataGridView1.Columns(0).HeaderText = DrTo & "/" & CrBy

        FindVouchers("Purchase")

        ' ComboBoxEdit7 gets focus only when it offers more than one item; with one or none there
        ' is nothing to choose, so entry starts at TextEdit14.
        If ComboBoxEdit7.Properties.Items.Count > 1 Then
            ComboBoxEdit7.Focus()
        Else
            TextEdit14.Focus()
        End If

        ' The next reference number comes from the database; if that lookup fails, LoadPurchaseNo
        ' returns 0 and 0 is shown.
        PurchaseEntryRefNo = LoadPurchaseNo()
        Label3.Text = PurchaseEntryRefNo

        ' Running totals and entry flags are reset. PurchaseTax starts empty and is later set only
        ' by a ledger that carries a duty or tax type.
        TotCrAmt = 0 : TotDbAmt = 0
        DirectEntry = True
        modkey = False
        PurchaseTax = ""
        SelLedID = 0

        Dim DGV As DataGridView = DataGridView1
        ' Only the display order of columns 2 and 3 is swapped. Their indexes stay the same, so
        ' every Item(2, ...) and Item(3, ...) in this file still reaches the same data.
        If UseCrDrInEntries = True Then
            With DGV
                .Columns(2).DisplayIndex = 3
                .Columns(3).DisplayIndex = 2
            End With
        End If
    End Sub

    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Each tick flips the label's visibility, so the status text blinks while Timer1 is
        ' enabled by the duplicate-ledger check and stops when it is disabled after a valid pick.
        If ToolStripStatusLabel1.Visible = False Then
            ToolStripStatusLabel1.Visible = True
        Else
            ToolStripStatusLabel1.Visible = False
        End If
    End Sub

    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        ComboBoxEdit4.Focus()
    End Sub

    Private Sub AcPurchase_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
        FlushMemory()
    End Sub

    Private Sub DataGridView1_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        ' DataLoad is set while rows are filled from code; skipping here keeps editors from
        ' popping up during that load.
        If DataLoad = True Then Exit Sub

        Dim DGV As DataGridView = DataGridView1
        If e.RowIndex >= 0 Then
            ' The test reduces to even rows, because row 0 is even too. Entry rows are even and
            ' the odd row below each holds its balance details, so odd rows never get an editor.
            If e.RowIndex = 0 Or Val(e.RowIndex Mod 2) = 0 Then
                ' Row 0's side marker is fixed to CrBy when the date is confirmed, so the side
                ' combo is offered only from row 2 onward.
                If e.ColumnIndex = 0 And e.RowIndex > 0 Then
                    ComboBoxEdit1.Text = DGV(e.ColumnIndex, e.RowIndex).Value
                    Dim rclick As Rectangle = DGV.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False)
                    ' The cell rectangle is relative to the grid, so adding the grid's Left and
                    ' Top places the editor over the cell in the parent's coordinates; the editor
                    ' must share the grid's parent for this to line up.
                    ComboBoxEdit1.SetBounds(rclick.X + DGV.Left, rclick.Y + DGV.Top, DGV.CurrentCell.Size.Width, DGV.CurrentCell.Size.Height)
                    ComboBoxEdit1.Visible = True
                    ComboBoxEdit1.Focus()
                End If

                If e.ColumnIndex = 1 Then
                    TextEdit1.Text = DGV(e.ColumnIndex, e.RowIndex).Value
                    Dim rclick As Rectangle = DGV.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False)
                    TextEdit1.SetBounds(rclick.X + DGV.Left, rclick.Y + DGV.Top, DGV.CurrentCell.Size.Width, DGV.CurrentCell.Size.Height)
                    TextEdit1.Visible = True
                    TextEdit1.Focus()
                End If

                ' Only the amount column that matches the row's side gets an editor: column 2 for
                ' DrTo, column 3 for CrBy. A row with neither marker gets no amount editor.
                If DGV(0, e.RowIndex).Value = DrTo Then
                    If e.ColumnIndex = 2 Then
                        TextEdit2.Text = DGV(e.ColumnIndex, e.RowIndex).Value
                        Dim rclick As Rectangle = DGV.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False)
                        TextEdit2.SetBounds(rclick.X + DGV.Left, rclick.Y + DGV.Top, DGV.CurrentCell.Size.Width, DGV.CurrentCell.Size.Height)
                        TextEdit2.Visible = True
                        TextEdit2.Focus()
                    End If
                End If
                If DGV(0, e.RowIndex).Value = CrBy Then
                    If e.ColumnIndex = 3 Then
                        TextEdit3.Text = DGV(e.ColumnIndex, e.RowIndex).Value
                        Dim rclick As Rectangle = DGV.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False)
                        TextEdit3.SetBounds(rclick.X + DGV.Left, rclick.Y + DGV.Top, DGV.CurrentCell.Size.Width, DGV.CurrentCell.Size.Height)
                        TextEdit3.Visible = True
                        TextEdit3.Focus()
                    End If
                End If
            End If
        End If
    End Sub

    Private Sub DataGridView1_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEnter
        ' This mirrors CellClick but runs on keyboard moves and on CurrentCell being set from
        ' code, as DateEdit1_KeyDown and the ledger picker do. Those moves therefore open the
        ' right editor without a click.
        If DataLoad = True Then Exit Sub

        Dim DGV As DataGridView = DataGridView1
        If e.RowIndex >= 0 Then
            If e.RowIndex = 0 Or Val(e.RowIndex Mod 2) = 0 Then
                If e.ColumnIndex = 0 And e.RowIndex > 0 Then
                    ComboBoxEdit1.Text = DGV(e.ColumnIndex, e.RowIndex).Value
                    Dim rclick As Rectangle = DGV.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False)
                    ComboBoxEdit1.SetBounds(rclick.X + DGV.Left, rclick.Y + DGV.Top, DGV.CurrentCell.Size.Width, DGV.CurrentCell.Size.Height)
                    ComboBoxEdit1.Visible = True
                    ComboBoxEdit1.Focus()
                End If

                If e.ColumnIndex = 1 Then
                    TextEdit1.Text = DGV(e.ColumnIndex, e.RowIndex).Value
                    Dim rclick As Rectangle = DGV.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False)
                    TextEdit1.SetBounds(rclick.X + DGV.Left, rclick.Y + DGV.Top, DGV.CurrentCell.Size.Width, DGV.CurrentCell.Size.Height)
                    TextEdit1.Visible = True
                    TextEdit1.Focus()
                End If

                If DGV(0, e.RowIndex).Value = DrTo Then
                    If e.ColumnIndex = 2 Then
                        TextEdit2.Text = DGV(e.ColumnIndex, e.RowIndex).Value
                        Dim rclick As Rectangle = DGV.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False)
                        TextEdit2.SetBounds(rclick.X + DGV.Left, rclick.Y + DGV.Top, DGV.CurrentCell.Size.Width, DGV.CurrentCell.Size.Height)
                        TextEdit2.Visible = True
                        TextEdit2.Focus()
                    End If
                End If
                If DGV(0, e.RowIndex).Value = CrBy Then
                    If e.ColumnIndex = 3 Then
                        TextEdit3.Text = DGV(e.ColumnIndex, e.RowIndex).Value
                        Dim rclick As Rectangle = DGV.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False)
                        TextEdit3.SetBounds(rclick.X + DGV.Left, rclick.Y + DGV.Top, DGV.CurrentCell.Size.Width, DGV.CurrentCell.Size.Height)
                        TextEdit3.Visible = True
                        TextEdit3.Focus()
                    End If
                End If
            End If
        End If
    End Sub

    Private Sub DateEdit1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DateEdit1.KeyDown
        ' When the whole text is selected, the selection is collapsed, so the next keystroke edits
        ' the date instead of replacing it.
        If DateEdit1.SelectionLength = DateEdit1.Text.Length Then
            DateEdit1.SelectionLength = 0
        End If
        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.Tab Then
            ' Rows are added in pairs, one entry row and one detail row. The balance written later
            ' into CurrentRow + 1 needs that second row to exist.
            If DataGridView1.RowCount = 0 Then
                DataGridView1.Rows.Add(2)
            End If

            With ComboBoxEdit1
                ' The side combo is refilled with just the two markers each time, so repeated
                ' Enter presses do not duplicate items.
                .Properties.Items.Clear()
                .Properties.Items.Add(DrTo)
                .Properties.Items.Add(CrBy)
                .Text = CrBy
            End With
            DataGridView1.Item(0, 0).Value = CrBy
            ' Moving CurrentCell to the ledger cell of row 0 fires CellEnter, which opens
            ' TextEdit1 there.
            DataGridView1.CurrentCell = DataGridView1.Item(1, 0)
        End If
    End Sub

    Private Sub DataGridView1_CellLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellLeave
        Dim DGV As DataGridView = DataGridView1

        ' The visibility checks make sure only text from an editor that was actually opened for
        ' this cell is written back. Column 0 of row 0 is never opened, so its fixed marker is
        ' kept.
        If e.RowIndex = 0 Or Val(e.RowIndex Mod 2) = 0 Then
            If e.ColumnIndex = 0 And e.RowIndex > 0 Then
                If ComboBoxEdit1.Visible = False Then Exit Sub
                DGV(e.ColumnIndex, e.RowIndex).Value = ComboBoxEdit1.Text
                ComboBoxEdit1.Visible = False
            End If

            If e.ColumnIndex = 1 Then
                If TextEdit1.Visible = False Then Exit Sub
                DGV(e.ColumnIndex, e.RowIndex).Value = TextEdit1.Text
                TextEdit1.Visible = False
            End If

            If e.ColumnIndex = 2 Then
                If TextEdit2.Visible = False Then Exit Sub
                DGV(e.ColumnIndex, e.RowIndex).Value = TextEdit2.Text
                TextEdit2.Visible = False
            End If
            If e.ColumnIndex = 3 Then
                If TextEdit3.Visible = False Then Exit Sub
                DGV(e.ColumnIndex, e.RowIndex).Value = TextEdit3.Text
                TextEdit3.Visible = False
            End If
        End If
    End Sub

    Private Sub LedMastQueryDataGridView_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles LedMastQueryDataGridView.KeyDown
        Dim I As Integer
        Dim CurBal As Decimal = 0
        Dim CurBalDrCr As String = ""
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            Dim DGV As DataGridView = LedMastQueryDataGridView
            ' The picked name is trimmed and written both to the editor and to the grid cell, so
            ' the duplicate scan below compares against the new value.
            TextEdit1.Text = Trim(DGV.Item("QLedgerName", DGV.CurrentRow.Index).Value)
            DataGridView1.Item(1, DataGridView1.CurrentRow.Index).Value = TextEdit1.Text

            ' Every row, the first included, is checked against even rows, which hold
            ' ledgers. A ledger already used on another row is rejected: the name is cleared and
            ' focus returns to the editor, with the status label blinking through Timer1.
            If DataGridView1.CurrentRow.Index >= 0 Then
                For I = 0 To DataGridView1.RowCount - 1
                    If I Mod 2 = 0 Then
                        If DataGridView1.CurrentRow.Index <> DataGridView1.Item(1, I).RowIndex Then
                            If DataGridView1.Item(1, I).Value = DataGridView1.Item(1, DataGridView1.CurrentRow.Index).Value Then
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

            ' Tax attributes are read for the picked ledger. The row must match the current year,
            ' the company, and both the ID and the trimmed name from the picker, or the row falls
            ' back to a 0.00 rate and an empty type.
            Try
                Dim MyConnectionString As String
                MyConnectionString = ConfigurationManager.AppSettings("MyConnectionString")
                Using CBConnection = New SqlConnection(MyConnectionString)
                    CBConnection.Open()
                    Dim SqlCmdstringCb As String
                    SqlCmdstringCb = "SELECT LedgerMast.DutyTaxType, LedgerMast.IsDutyTax, LedgerMast.DTTax, LedgerMast.CalcMethod FROM LedgerMast INNER JOIN ledgermastyear ON ledgermast.ledgerid=ledgermastyear.ledgerid " &
                    "WHERE ledgermastyear.year=@Year and LedgerMast.ledgerid=@LedgerID" &
                    " and LedgerMast.ledgername=@LedgerName and LedgerMast.CompID =@CompID"
                    Dim CBSqlCom = New SqlCommand(SqlCmdstringCb, CBConnection)
                    CBSqlCom.Parameters.AddWithValue("@Year", CurAcYear)
                    CBSqlCom.Parameters.AddWithValue("@LedgerID", DGV.Item("QLedgerID", DGV.CurrentRow.Index).Value)
                    CBSqlCom.Parameters.AddWithValue("@LedgerName", Trim(TextEdit1.Text))
                    CBSqlCom.Parameters.AddWithValue("@CompID", MyCompanyID)
                    Dim CBSqlReader As SqlDataReader = CBSqlCom.ExecuteReader
                    If CBSqlReader.HasRows Then
                        CBSqlReader.Read()
                        If CBSqlReader("isdutytax") = True Then
                            DataGridView1.Item("taxpercol", DataGridView1.CurrentRow.Index).Value = CBSqlReader("dttax")
                            DataGridView1.Item("taxtypecol", DataGridView1.CurrentRow.Index).Value = CBSqlReader("dutytaxtype")
                            ' PurchaseTax is overwritten only by a non-empty type. Picking a
                            ' non-tax ledger later leaves the earlier value in place, and that
                            ' value steers the panel choice further down.
                            If CBSqlReader("dutytaxtype") <> "" Then
                                PurchaseTax = CBSqlReader("dutytaxtype")
                            End If
                            If CBSqlReader("calcmethod") = "VAT Rate" Then
                            ElseIf CBSqlReader("Calcmethod") = "Additional Duty" Then
                            ElseIf CBSqlReader("calcmethod") = "On Total Sales" Then
                            ElseIf CBSqlReader("calcmethod") = "Surcharge On Tax" Then
                            ElseIf CBSqlReader("calcmethod") = "Tax Based On Item Rate" Then
                            Else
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
                ' Any failure in the lookup shows the error and leaves before the ledger ID is
                ' stored or focus moves, so the picker stays open on its current row.
                MsgBox(Err.Description & " - " & Err.Number)
                Exit Sub
            End Try
            ' The ledger ID is kept in its own column next to the displayed name, so later steps
            ' do not have to resolve the name again.
            DataGridView1.Item("LedgerIDCol", DataGridView1.CurrentRow.Index).Value = DGV.Item("QLedgerID", DGV.CurrentRow.Index).Value
            If ShowBalOnEntryDate = True Then
                ' With ShowBalOnEntryDate the balance is taken as at the voucher date, otherwise
                ' as at the period end CSToDate. If the dictionary holds several pairs, the loop
                ' keeps the last one, and an empty result leaves 0 with no side text.
                Dim strL As Dictionary(Of Decimal, String) = CurBalance.CurLedBalance(DGV.Item("QLedgerID", DGV.CurrentRow.Index).Value, DateEdit1.DateTime, CurAcYear)
                For Each itm In strL
                    CurBal = Format(itm.Key, CSGenDecNos)
                    CurBalDrCr = itm.Value
                Next
            Else
                Dim strL As Dictionary(Of Decimal, String) = CurBalance.CurLedBalance(DGV.Item("QLedgerID", DGV.CurrentRow.Index).Value, CSToDate, CurAcYear)
                For Each itm In strL
                    CurBal = Format(itm.Key, CSGenDecNos)
                    CurBalDrCr = itm.Value
                Next
            End If
            ' The balance goes to the detail row under the entry row. For a ledger picked on row 2
            ' it is written to row 3, for example "Cur Bal : " then the amount and its side.
            DataGridView1.Item("Detailscol", DataGridView1.CurrentRow.Index + 1).Value = "Cur Bal : " & Format(CurBal, CSGenDecNos) & " " & CurBalDrCr
            DataGridView1.Item("curamt", DataGridView1.CurrentRow.Index + 1).Value = Format(CurBal, CSGenDecNos)
            DataGridView1.Item("CurDrCr", DataGridView1.CurrentRow.Index + 1).Value = CurBalDrCr
            DataGridView1.Item("detailscol", DataGridView1.CurrentRow.Index + 1).Style.ForeColor = Color.DarkMagenta
            ' Any amount already entered is moved to the column that matches the row's side. A row
            ' marked DrTo with 500 in column 3 ends up with 500 in column 2 and column 3 blank,
            ' and CrBy does the reverse.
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
            ' This clears only the local reference; the picker grid itself is hidden further down.
            DGV = Nothing

            DataGridView1.Item("DetailsCol", DataGridView1.CurrentRow.Index).Value = TextEdit1.Text
            ' With a service tax ledger picked on row 4, the third entry row, the panel is filled
            ' from row 2's details and debit values and takes focus. On any other row focus moves
            ' on to the amount cell.
            If PurchaseTax = "Service Tax" Then
                If DataGridView1.CurrentRow.Index = 4 Then
                    GroupControl3.Visible = True
                    GroupControl3.Location = New System.Drawing.Point(141, 81)
                    GetSTDetails(DataGridView1.Item("detailscol", 2).Value, DataGridView1.Item("debitcol", 2).Value)
                    TextEdit5.Focus()
                Else
                    With DataGridView1
                        If DataGridView1.Item(0, .CurrentRow.Index).Value = DrTo Then
                            ' From the ledger column 1, +1 reaches the debit column 2 and +2 the
                            ' credit column 3. Setting CurrentCell fires CellLeave, which saves
                            ' TextEdit1, and CellEnter, which opens the amount editor.
                            .CurrentCell = DataGridView1.Item(.CurrentCell.ColumnIndex + 1, DataGridView1.CurrentRow.Index)
                        ElseIf DataGridView1.Item(0, .CurrentRow.Index).Value = CrBy Then
                            .CurrentCell = DataGridView1.Item(.CurrentCell.ColumnIndex + 2, DataGridView1.CurrentRow.Index)
                        End If
                    End With
                End If
            ElseIf PurchaseTax = "Excise" Then
                ' Excise follows the same row-4 rule, aligning Label14 to row 2's debit and
                ' running the excise calculation before the panel takes focus.
                If DataGridView1.CurrentRow.Index = 4 Then
                    GroupControl4.Visible = True
                    GroupControl4.Location = New System.Drawing.Point(141, 81)
                    Label14.Text = GetLabelAlign(Label14, Label14.Left, Label14.Width, DataGridView1.Item("debitcol", 2).Value)
                    GetExciseCalculation()
                    ComboBoxEdit2.Focus()
                Else
                    With DataGridView1
                        If DataGridView1.Item(0, .CurrentRow.Index).Value = DrTo Then
                            .CurrentCell = DataGridView1.Item(.CurrentCell.ColumnIndex + 1, DataGridView1.CurrentRow.Index)
                        ElseIf DataGridView1.Item(0, .CurrentRow.Index).Value = CrBy Then
                            .CurrentCell = DataGridView1.Item(.CurrentCell.ColumnIndex + 2, DataGridView1.CurrentRow.Index)
                        End If
                    End With
                End If
            Else
                With DataGridView1
                    If DataGridView1.Item(0, .CurrentRow.Index).Value = DrTo Then
                        .CurrentCell = DataGridView1.Item(.CurrentCell.ColumnIndex + 1, DataGridView1.CurrentRow.Index)
                    ElseIf DataGridView1.Item(0, .CurrentRow.Index).Value = CrBy Then
                        .CurrentCell = DataGridView1.Item(.CurrentCell.ColumnIndex + 2, DataGridView1.CurrentRow.Index)
                    End If
                End With
            End If
            ' Closing the picker also stops the blink timer and clears the error and status label,
            ' undoing any warning left by an earlier duplicate pick.
            LedMastQueryDataGridView.Visible = False
            Timer1.Enabled = False
            ErrorProvider1.Clear()
            ToolStripStatusLabel1.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Numbering is per company and year: the highest Purchase entryrefno plus one. With 41 as the
    ''' highest the result is 42, with no rows it is 1, and on an exception the Integer default 0 is
    ''' returned after the message.
    ''' </summary>
    Private Function LoadPurchaseNo() As Integer
        Dim PurchaseNo As Integer
        Try
            Dim MyConnectionString As String
            MyConnectionString = ConfigurationManager.AppSettings("MyConnectionString")
            Using conn As New SqlConnection(MyConnectionString)
                conn.Open()
                Dim SqlCmdstring As String
                SqlCmdstring = "SELECT TOP 1 entryrefno FROM transdata WHERE vouchertype='Purchase' and compid=@CompID and year=@Year order by entryrefno DESC"
                Dim sqlcom As SqlCommand = New SqlCommand(SqlCmdstring, conn)
                sqlcom.Parameters.AddWithValue("@CompID", Val(GeneralSetting.MyCompanyID))
                sqlcom.Parameters.AddWithValue("@Year", CurAcYear)
                Using reader As SqlDataReader = sqlcom.ExecuteReader
                    If reader.HasRows Then
                        reader.Read()
                        ' The reader value is added to 1 through late binding, so a numeric
                        ' entryrefno gives the next number directly.
                        PurchaseNo = reader("entryrefno") + 1
                    Else
                        PurchaseNo = 1
                    End If
                End Using
                conn.Close()
            End Using
        Catch ex As Exception
            MessageBox.Show(Err.Number & " - " & Err.Description)
        End Try
        Return PurchaseNo
    End Function

End Class
