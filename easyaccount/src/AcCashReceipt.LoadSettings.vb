' Prepares and drives the cash receipt entry form: LoadSettings bounds the three date editors to
' the CSFromDate–CSToDate period, fetches the next receipt number and shows the cash ledger's
' current balance, and LoadFromDaybook runs it before loading an existing entry. The grid holds
' entries as row pairs: each even row carries a DrTo/CrBy label in column 0 and a ledger name in
' column 1, and the odd row below it receives that ledger's current balance. Floating editors
' TextEdit1 and TextEdit2 are laid over columns 1 and 3 when an even row's cell is entered and are
' written back when it is left. The ledger lookup grid fills the name, tax details, ledger ID and
' balance, then moves the cursor on. The DataLoad flag keeps the overlays from appearing while
' data is being loaded.
Imports System.Data.SqlClient
Partial Public Class AcCashReceipt
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' LoadSettings runs first, so its defaults (date limits, a fresh JournalEntryRefNo,
    ''' DirectEntry = True) are in place before ExDataLoad is called with the entry number. LoadFrom
    ''' is set only after loading returns. VType is not read here.
    ''' </summary>
    Friend Sub LoadFromDaybook(ByVal ExEntryRefNo As Integer, ByVal VType As String)
        LoadSettings()
        ExDataLoad(ExEntryRefNo)
        LoadFrom = True
    End Sub

    Private Sub LoadSettings()
        Me.Text = GeneralSetting.FText("Multy Cash Receipt Entry")

        ' Each date editor is limited to the period from CSFromDate to CSToDate and starts on
        ' CSLastDate.
        DateEdit1.Properties.MinValue = Format(CSFromDate, CSDateFormat)
        DateEdit1.Properties.MaxValue = Format(CSToDate, CSDateFormat)
        DateEdit1.DateTime = CSLastDate
        DateEdit2.Properties.MinValue = Format(CSFromDate, CSDateFormat)
        DateEdit2.Properties.MaxValue = Format(CSToDate, CSDateFormat)
        DateEdit2.DateTime = CSLastDate
        DateEdit3.Properties.MinValue = Format(CSFromDate, CSDateFormat)
        DateEdit3.Properties.MaxValue = Format(CSToDate, CSDateFormat)
        DateEdit3.DateTime = CSLastDate

        FindVouchers("Cash Receipt")
        GetAllLedgerBalanceUpdated()

        DataGridView1.Columns(0).HeaderText = DrTo & "/" & CrBy
        ' The receipt number shown in Label3 is one past the highest Cash Receipt number already
        ' stored for this company and year.
        JournalEntryRefNo = LoadJournalNo()
        Label3.Text = JournalEntryRefNo
        DirectEntry = True
        SelLedID = 0
        IsFromBulkEntry = False
        modkey = False
        TALedMastQuery.Connection.ConnectionString = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        TANarration.Connection.ConnectionString = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")

        ' Focus goes to ComboBoxEdit5 only when it offers more than one item; otherwise the user
        ' starts in TextEdit3.
        If ComboBoxEdit5.Properties.Items.Count > 1 Then
            ComboBoxEdit5.Focus()
        Else
            TextEdit3.Focus()
        End If
        ' CashLedgerID must be set by FindCashLedgerID before the balance query below uses it.
        FindCashLedgerID()

        Dim connstring As String = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Using conn As New SqlConnection(connstring)
            Dim custReader As SqlDataReader

            conn.Open()
            Dim custCMD As SqlCommand = New SqlCommand("SELECT curbalance, curdrcr FROM ledgermastyear WHERE ledgerid=@ledgerid and compid=@compid and year=@year", conn)
            custCMD.Parameters.AddWithValue("@ledgerid", CashLedgerID)
            custCMD.Parameters.AddWithValue("@compid", MyCompanyID)
            custCMD.Parameters.AddWithValue("@year", If(CurAcYear, ""))

            ' CloseConnection ties the connection to the reader. Only the first matching row is
            ' read, and Label8 keeps its previous text when the cash ledger has no row for this
            ' year.
            custReader = custCMD.ExecuteReader(CommandBehavior.CloseConnection)
            With custReader
                If .HasRows Then
                    .Read()
                    Label8.Text = Format(.Item("curbalance"), CSGenDecNos) & " " & .Item("curdrcr")
                End If
            End With
        End Using

        With DataGridView1
            ' Only the display order of columns 2 and 3 is swapped. Their indices stay the same,
            ' so code that addresses Columns(2) or Columns(3) by index is unaffected.
            If UseCrDrInEntries Then
                .Columns(2).DisplayIndex = 3
                .Columns(3).DisplayIndex = 2
            End If
        End With
    End Sub


    ''' <summary>
    ''' Each tick flips the status label's visibility, so it blinks while the timer runs. The ledger
    ''' lookup handler stops the timer and hides the label.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        If ToolStripStatusLabel1.Visible = False Then
            ToolStripStatusLabel1.Visible = True
        Else
            ToolStripStatusLabel1.Visible = False
        End If
    End Sub

    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        ComboBoxEdit2.Focus()
    End Sub

    Private Sub AcCashReceipt_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
    End Sub


    ''' <summary>
    ''' Identical to CellEnter, so a mouse click on a cell that already has focus still opens the
    ''' overlay editor.
    ''' </summary>
    Private Sub DataGridView1_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        If DataLoad Then Exit Sub

        With DataGridView1
            ' Only even rows (0, 2, 4…) hold editable entries; the odd row after each one carries
            ' that ledger's balance details.
            If e.RowIndex >= 0 AndAlso (e.RowIndex = 0 Or Val(e.RowIndex Mod 2) = 0) Then
                If e.ColumnIndex = 1 Then
                    TextEdit1.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit1.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit1.Visible = True
                    TextEdit1.Focus()
                End If
                ' TextEdit2 is offered for column 3 only when column 0 reads "Cr" or "From". Any
                ' other label, including the DrTo/CrBy values written elsewhere unless they equal
                ' those strings, gets no overlay there.
                If (.Item(0, e.RowIndex).Value = "Cr" Or .Item(0, e.RowIndex).Value = "From") AndAlso e.ColumnIndex = 3 Then
                    TextEdit2.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit2.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit2.Visible = True
                    TextEdit2.Focus()
                End If
            End If
        End With
    End Sub


    ''' <summary>
    ''' The editor is sized and placed from the cell's display rectangle offset by the grid's own
    ''' position, so it sits exactly over the cell on the form.
    ''' </summary>
    Private Sub DataGridView1_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEnter
        If DataLoad Then Exit Sub

        With DataGridView1
            If e.RowIndex >= 0 AndAlso (e.RowIndex = 0 Or Val(e.RowIndex Mod 2) = 0) Then
                If e.ColumnIndex = 1 Then
                    TextEdit1.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit1.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit1.Visible = True
                    TextEdit1.Focus()
                End If
                If (.Item(0, e.RowIndex).Value = "Cr" Or .Item(0, e.RowIndex).Value = "From") AndAlso e.ColumnIndex = 3 Then
                    TextEdit2.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit2.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit2.Visible = True
                    TextEdit2.Focus()
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' If the whole date is selected, the selection is dropped before the key is handled.
    ''' </summary>
    Private Sub DateEdit1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DateEdit1.KeyDown
        If DateEdit1.SelectionLength = DateEdit1.Text.Length Then DateEdit1.SelectionLength = 0
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' On the first Enter/Tab an empty grid gets its first row pair, with the top row
            ' labelled CrBy. Moving to column 1 of row 0 then raises CellEnter, which opens
            ' TextEdit1 over the ledger cell.
            If DataGridView1.RowCount = 0 Then
                DataGridView1.Rows.Add(2)
                DataGridView1.Item(0, 0).Value = CrBy
            End If
            DataGridView1.CurrentCell = DataGridView1.Item(1, 0)
        End If
    End Sub

    ''' <summary>
    ''' The overlay text is written back to the cell only while its editor is visible. This way a
    ''' cell left without the overlay being opened keeps its value.
    ''' </summary>
    Private Sub DataGridView1_CellLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellLeave
        With DataGridView1
            If e.RowIndex = 0 Or Val(e.RowIndex Mod 2) = 0 Then
                If e.ColumnIndex = 1 Then
                    If TextEdit1.Visible = False Then Exit Sub
                    .Item(e.ColumnIndex, e.RowIndex).Value = TextEdit1.Text
                    TextEdit1.Visible = False
                End If
                If e.ColumnIndex = 3 Then
                    If TextEdit2.Visible = False Then Exit Sub
                    .Item(e.ColumnIndex, e.RowIndex).Value = TextEdit2.Text
                    TextEdit2.Visible = False
                End If

            End If
        End With
    End Sub


    Private Sub LedMastQueryDataGridView_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles LedMastQueryDataGridView.KeyDown
        Dim amount As Decimal = 0
        Dim AcType As String = ""

        ' Enter or Tab on a lookup row commits that ledger to the current entry row. Nothing
        ' happens if no lookup row is selected.
        If (e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab) AndAlso LedMastQueryDataGridView.CurrentRow IsNot Nothing Then
            With LedMastQueryDataGridView
                TextEdit1.Text = Trim(.Item("QLedgerName", .CurrentRow.Index).Value)
                DataGridView1.Item(1, DataGridView1.CurrentRow.Index).Value = TextEdit1.Text
                'to get the tax per,taxtype
                Try
                    Dim connstring As String = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
                    Using conn As New SqlConnection(connstring)
                        conn.Open()
                        Dim custSQL As String
                        ' The ledger must match on ID, trimmed name and company, and must have a
                        ' year row for CurAcYear. A missing match is handled the same way as a
                        ' non-tax ledger.
                        custSQL = "SELECT LedgerMast.DutyTaxType, LedgerMast.IsDutyTax, LedgerMast.DTTax, LedgerMast.CalcMethod FROM LedgerMast INNER JOIN ledgermastyear ON ledgermast.ledgerid=ledgermastyear.ledgerid WHERE ledgermastyear.year=@year and LedgerMast.ledgerid=@ledgerid and LedgerMast.ledgername=@ledgername and LedgerMast.CompID =@compid"
                        Dim custCMD = New SqlCommand(custSQL, conn)
                        custCMD.Parameters.AddWithValue("@year", If(CurAcYear, ""))
                        custCMD.Parameters.AddWithValue("@ledgerid", .Item("QLedgerID", .CurrentRow.Index).Value)
                        custCMD.Parameters.AddWithValue("@ledgername", Trim(TextEdit1.Text))
                        custCMD.Parameters.AddWithValue("@compid", MyCompanyID)
                        Dim custReader As SqlDataReader = custCMD.ExecuteReader()
                        If custReader.HasRows = True Then
                            custReader.Read()
                            ' For a duty/tax ledger the row takes its rate (dttax) and type.
                            ' Otherwise the rate is "0.00" and the type is empty.
                            If custReader.Item("isdutytax") = True Then
                                DataGridView1.Item("taxpercol", DataGridView1.CurrentRow.Index).Value = custReader.Item("dttax")

                                DataGridView1.Item("taxtypecol", DataGridView1.CurrentRow.Index).Value = custReader.Item("dutytaxtype")
                                If custReader.Item("calcmethod") = "VAT Rate" Then
                                ElseIf custReader.Item("Calcmethod") = "Additional Duty" Then
                                ElseIf custReader.Item("calcmethod") = "On Total Sales" Then
                                ElseIf custReader.Item("calcmethod") = "Surcharge On Tax" Then
                                ElseIf custReader.Item("calcmethod") = "Tax Based On Item Rate" Then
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
                    ' On any database error the handler returns here. The ledger name is already
                    ' in column 1, but the ledger ID, balance row and cursor move are skipped.
                    MsgBox(Err.Description & " - " & Err.Number)
                    Exit Sub
                End Try
                DataGridView1.Item("LedgerIDCol", DataGridView1.CurrentRow.Index).Value = .Item("QLedgerID", .CurrentRow.Index).Value
                ' ShowBalOnEntryDate chooses the balance date: the voucher date in DateEdit1, or
                ' else the period end CSToDate.
                If ShowBalOnEntryDate Then

                    Dim CurBalDict As Generic.Dictionary(Of Decimal, String) = CurBalance.CurLedBalance(.Item("QLedgerID", .CurrentRow.Index).Value, DateEdit1.DateTime, CurAcYear)
                    ' The loop keeps the last pair returned. A result of {1500.5: "Dr"} sets
                    ' amount to 1500.5 formatted with CSGenDecNos and AcType to "Dr". It yields
                    ' "Cur Bal : 1500.50 Dr" on the next row if that format gives two decimals. An
                    ' empty dictionary leaves 0 and "".
                    For Each KeyPair In CurBalDict
                        amount = Format(KeyPair.Key, CSGenDecNos)
                        AcType = KeyPair.Value
                    Next

                Else
                    Dim CurBalDict1 As Generic.Dictionary(Of Decimal, String) = CurBalance.CurLedBalance(.Item("QLedgerID", .CurrentRow.Index).Value, CSToDate, CurAcYear)
                    For Each KeyPair1 In CurBalDict1
                        amount = Format(KeyPair1.Key, CSGenDecNos)
                        AcType = KeyPair1.Value
                    Next
                End If
                ' The balance goes into the odd row under the entry (CurrentRow.Index + 1), so
                ' that row must already exist, as it does when rows are added in pairs.
                DataGridView1.Item("Detailscol", DataGridView1.CurrentRow.Index + 1).Value = "Cur Bal : " & Format(amount, CSGenDecNos) & " " & AcType
                DataGridView1.Item("curamt", DataGridView1.CurrentRow.Index + 1).Value = Format(amount, CSGenDecNos)
                DataGridView1.Item("CurDrCr", DataGridView1.CurrentRow.Index + 1).Value = AcType
                DataGridView1.Item("detailscol", DataGridView1.CurrentRow.Index + 1).Style.ForeColor = Color.DarkMagenta
            End With
            DataGridView1.Item("DetailsCol", DataGridView1.CurrentRow.Index).Value = TextEdit1.Text
            With DataGridView1
                ' After selection, a DrTo row moves one column right and a CrBy row moves two
                ' columns right. Any other label leaves the cursor where it is.
                If DataGridView1.Item(0, .CurrentRow.Index).Value = DrTo Then
                    .CurrentCell = DataGridView1.Item(.CurrentCell.ColumnIndex + 1, DataGridView1.CurrentRow.Index)
                ElseIf DataGridView1.Item(0, .CurrentRow.Index).Value = CrBy Then
                    .CurrentCell = DataGridView1.Item(.CurrentCell.ColumnIndex + 2, DataGridView1.CurrentRow.Index)
                End If
            End With
            LedMastQueryDataGridView.Visible = False
            Timer1.Enabled = False
            ErrorProvider1.Clear()
            ToolStripStatusLabel1.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' For example, if the highest stored entryrefno is 41 the result is 42, and with no Cash
    ''' Receipt rows for the company and year it is 1. If the query throws, the error is shown and
    ''' the function returns Integer's default, 0.
    ''' </summary>
    Private Shared Function LoadJournalNo() As Integer
        Try
            Dim connstring As String = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
            Using conn As New SqlConnection(connstring)
                conn.Open()

                Dim strSQL As String = "SELECT TOP 1 entryrefno FROM transdata WHERE vouchertype='Cash Receipt' and compid=@compid and year=@year order by entryrefno DESC"

                Dim da As New SqlCommand(strSQL, conn)
                da.Parameters.AddWithValue("@compid", Val(MyCompanyID))
                da.Parameters.AddWithValue("@year", If(CurAcYear, ""))
                Using ReadData = da.ExecuteReader
                    If ReadData.HasRows Then
                        ReadData.Read()
                        LoadJournalNo = ReadData.Item("entryrefno") + 1
                    Else
                        LoadJournalNo = 1
                    End If
                End Using
                conn.Close()
            End Using
        Catch ex As Exception
            MessageBox.Show(Err.Number & " - " & Err.Description)
        End Try

    End Function

    ''' <summary>
    ''' Copies the chosen narration into TextEdit4 and puts the caret after its text so typing
    ''' continues at the end. An empty narration list is ignored.
    ''' </summary>
    Private Sub NarrationDataGridView_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles NarrationDataGridView.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If NarrationDataGridView.RowCount > 0 Then
                TextEdit4.Text = NarrationDataGridView.Item("colnarration", NarrationDataGridView.CurrentRow.Index).Value
                TextEdit4.Focus()
                TextEdit4.SelectionStart = Len(TextEdit4.Text) + 1
            End If
        End If
    End Sub


End Class
