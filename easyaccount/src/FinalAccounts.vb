' Moves a computed profit or loss amount into one or more capital account ledgers as a single
' journal voucher. LoadFromPL receives the amount and its side, then LoadSettings fills the profit
' and loss ledger picker and builds a grid with one row per capital ledger. The user splits the
' amount by percentage or by direct entry in overlay editors placed over grid cells. The save is
' offered only when the row total equals the amount. Saving replaces any earlier voucher of this
' kind inside one transaction, then refreshes ledger balances and closes the form.
Imports DevExpress.XtraEditors
Imports System.Data
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports System.Drawing
Imports System.Configuration
Imports easydll32.TaxClass
Imports System.Windows.Forms
Public Class FinalAccounts

    ''' <summary>
    ''' Ledger ID of the profit and loss ledger chosen in ComboBoxEdit1. It is reset to 0 by
    ''' LoadSettings, and the save refuses to run while it is 0 or less.
    ''' </summary>
    Dim PLLedgerID As Integer = 0
    ''' <summary>
    ''' True when the amount is a profit. It decides which grid amount column is used (credit for
    ''' profit, debit for loss) and the Dr/Cr side of every saved line.
    ''' </summary>
    Dim IsProfit As Boolean = False
    ''' <summary>
    ''' Amount to be distributed, as received by LoadFromPL. The grid total must equal it before
    ''' saving is offered.
    ''' </summary>
    Dim PLAmount As Decimal = 0.0
    ''' <summary>
    ''' When True, the cell click and cell enter handlers return at once without opening an editor.
    ''' </summary>
    Dim DataLoad As Boolean = False

    ''' <summary>
    ''' Prepares the form's controls. It is reached both from LoadFromPL and from the Load event, so
    ''' the ledger lists and the grid are rebuilt each time it runs.
    ''' </summary>
    Private Sub LoadSettings()
        Me.Text = GeneralSetting.FText("Transfer PL to Capital Account")

        ' Cleared first, so that if no profit and loss ledger is found, the save guard still sees
        ' 0 instead of a ledger from an earlier load.
        PLLedgerID = 0
        LoadPLLedgers()
        DateEdit1.Properties.MaxValue = CSToDate
        DateEdit1.Properties.MinValue = CSFromDate

        DateEdit1.DateTime = CSToDate
        ComboBoxEdit1.Focus()

        LoadCapitalLedgers()
    End Sub

    ''' <summary>
    ''' Entry point used by the caller to pass the profit or loss amount and its side. Both fields
    ''' are set before LoadSettings runs, because LoadCapitalLedgers reads IsProfit and PLAmount to
    ''' choose the visible column and to prefill amounts.
    ''' </summary>
    Friend Sub LoadFromPL(ByVal ExPLAmount As Decimal, ByVal ExIsProfit As Boolean)
        PLAmount = ExPLAmount
        IsProfit = ExIsProfit

        ' Label1 shows a profit and Label2 shows a loss. The side not in use is shown as 0.00.
        If IsProfit Then
            Label1.Text = Format(PLAmount, CSGenDecNos)
            Label2.Text = "0.00"
        Else
            Label2.Text = Format(PLAmount, CSGenDecNos)
            Label1.Text = "0.00"
        End If

        ' Label3 starts at the full amount. GetTotalAmt later overwrites it with the running grid
        ' total, and TextEdit2_KeyDown compares that total against PLAmount.
        Label3.Text = GeneralSetting.GetLabelAlign(Label3, Label3.Left, Label3.Width, PLAmount, True)

        LoadSettings()
    End Sub

    ''' <summary>
    ''' Fills ComboBoxEdit1 with the ledgers whose group has the SubGroup 'Profit &amp; Loss
    ''' Account' for the current company and year. Each item is a LedList that carries the name and
    ''' the ledger ID.
    ''' </summary>
    Private Sub LoadPLLedgers()
        ComboBoxEdit1.Properties.Items.Clear()

        Dim Constr As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using MyCon As New Data.SqlClient.SqlConnection(Constr)
            MyCon.Open()

            Dim MyCmd As New Data.SqlClient.SqlCommand("SELECT LedgerMast.LedgerID, LedgerMast.LedgerName, LedgerMast.GroupID, GrpMast.PrimaryGrp, GrpMast.SubPrimary FROM LedgerMast INNER JOIN LedgerMastYear ON LedgerMast.LedgerID = LedgerMastYear.LedgerID INNER JOIN GrpMast ON LedgerMast.GroupID = GrpMast.GroupID WHERE GrpMast.SubGroup = 'Profit & Loss Account' AND LedgerMastYear.Year = @Year AND LedgerMast.CompID = @CompID", MyCon)
            MyCmd.Parameters.AddWithValue("@Year", CurAcYear)
            MyCmd.Parameters.AddWithValue("@CompID", MyCompanyID)

            Dim mdr1 As SqlDataReader = MyCmd.ExecuteReader(CommandBehavior.CloseConnection)

            With mdr1
                If .HasRows Then
                    Do While .Read()
                        ' Each item's ItemData is read back as the ledger ID in
                        ' ComboBoxEdit1_SelectedIndexChanged.
                        ComboBoxEdit1.Properties.Items.Add(New LedList(!ledgername, !ledgerid))
                    Loop
                    ' Selecting the first item raises SelectedIndexChanged, which sets PLLedgerID
                    ' without any user action.
                    ComboBoxEdit1.SelectedIndex = 0
                Else
                    MsgBox("PROFIT & LOSS ACCOUNT LEDGER NOT FOUND..! CREATE LEDGER UNDER Profit & Loss Account GROUP NAME..!!")
                End If
            End With
        End Using
    End Sub

    ''' <summary>
    ''' Shows the weekday name of the picked date in Label6.
    ''' </summary>
    Private Sub DateEdit1_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DateEdit1.EditValueChanged
        Label6.Text = DateEdit1.DateTime.DayOfWeek.ToString
    End Sub

    ''' <summary>
    ''' Toggles the status label on each tick, so it blinks while the timer runs.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        If ToolStripStatusLabel1.Visible = False Then
            ToolStripStatusLabel1.Visible = True
        Else
            ToolStripStatusLabel1.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Takes over the form's dialog keys. Tab is turned into no key, so the base class does not
    ''' move focus; the KeyDown handlers below treat Tab like Enter instead.
    ''' </summary>
    Protected Overrides Function ProcessDialogKey(ByVal keyData As Keys) As Boolean
        If keyData = Keys.Tab Then
            keyData = Keys.None
        ElseIf keyData = Keys.Escape Then
            Dim ans As MsgBoxResult = DevExpress.XtraEditors.XtraMessageBox.Show("Are You Sure to EXIT..?", "Exit..?!", MessageBoxButtons.YesNo, MessageBoxIcon.Question)

            If ans = MsgBoxResult.Yes Then
                Me.Dispose()
                FlushMemory()
            End If
        End If

        Return MyBase.ProcessDialogKey(keyData)
    End Function

    ''' <summary>
    ''' Opening the drop-down on focus lets the user pick a ledger with the keyboard straight away.
    ''' </summary>
    Private Sub ComboBoxEdit1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit1.GotFocus
        ComboBoxEdit1.ShowPopup()
    End Sub

    ''' <summary>
    ''' Enter or Tab in the ledger picker moves into the grid's first row.
    ''' </summary>
    Private Sub ComboBoxEdit1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit1.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            With DataGridView1
                ' With several capital ledgers the user starts at the percentage column. With one
                ' ledger the percentage is already 100 and the amount is prefilled, so the cursor
                ' goes to the amount column on the active side.
                If .RowCount > 1 Then
                    .CurrentCell = .Item("percentcol", 0)
                ElseIf .RowCount = 1 Then
                    If IsProfit Then
                        .CurrentCell = .Item("creditcol", 0)
                    ElseIf IsProfit = False Then
                        .CurrentCell = .Item("debitcol", 0)
                    End If
                End If
            End With
        End If
    End Sub

    ''' <summary>
    ''' Keeps PLLedgerID in step with the chosen LedList. A negative index, as during Items.Clear,
    ''' leaves the previous value alone.
    ''' </summary>
    Private Sub ComboBoxEdit1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit1.SelectedIndexChanged
        If ComboBoxEdit1.SelectedIndex < 0 Then Exit Sub
        Dim rwObj As LedList = ComboBoxEdit1.Properties.Items(ComboBoxEdit1.SelectedIndex)
        PLLedgerID = rwObj.ItemData
    End Sub

    Private Sub FinalAccounts_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Me.Dispose()
        FlushMemory()
    End Sub

    Private Sub FinalAccounts_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadSettings()
    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Dispose()
        FlushMemory()
    End Sub

    ''' <summary>
    ''' Recomputes all ledger balances through CurBalance before closing. The save handler clicks
    ''' this button after a commit, so balances reflect the new voucher.
    ''' </summary>
    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        CurBalance.GetAllLedgerBalanceUpdated()
        Me.Dispose()
        FlushMemory()
    End Sub

    ''' <summary>
    ''' Hides the confirm panel and returns to the ledger picker, letting the user change the split
    ''' before saving.
    ''' </summary>
    Private Sub SimpleButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton2.Click
        ComboBoxEdit1.Focus()
        GroupControl5.Visible = False
    End Sub

    ''' <summary>
    ''' Writes the voucher. Inside one transaction it removes any earlier voucher of this kind,
    ''' inserts one line for the profit and loss ledger, inserts one line per grid row, and marks
    ''' every touched ledger year row as modified.
    ''' </summary>
    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        If PLLedgerID <= 0 Then
            MsgBox("PROFIT & LOSS ACCOUNT LEDGER NOT FOUND..! CREATE LEDGER UNDER Profit & Loss Account GROUP NAME..!!")
            Exit Sub
        End If

        Dim ErLedger As String
        Dim Constr As String
        ' LoadJournalNo returns 0 when its query fails, so the save stops here before any
        ' connection or transaction is opened.
        Dim JourNo As Integer = LoadJournalNo()
        If JourNo <= 0 Then Exit Sub

        ' From here on, any runtime error jumps to L0, which rolls back the transaction so none of
        ' the delete, insert or update steps stay half done.
        On Error GoTo L0

        Constr = ConfigurationManager.AppSettings("MyConnectionString")

        Dim MyCon As New Data.SqlClient.SqlConnection(Constr)

        MyCon.Open()

        Dim MyCmd As New SqlCommand
        MyCmd.Connection = MyCon
        Dim MyTran As SqlTransaction
        MyTran = MyCon.BeginTransaction()
        MyCmd.Transaction = MyTran

        Dim VDrCr As String = ""
        ErLedger = ""
        Dim VDebit As Decimal = 0
        Dim VCredit As Decimal = 0

        ' The profit and loss line takes the side opposite to the capital lines. For a profit of
        ' 5000, it is Dr with debit 5000 and credit 0, and each capital row is written as Cr. For
        ' a loss, the sides swap and the amount moves to the credit column.
        If IsProfit = False Then
            VDrCr = "Cr"
            ErLedger = "Dr"
            VDebit = 0
            VCredit = PLAmount
        Else
            VDrCr = "Dr"
            ErLedger = "Cr"
            VDebit = PLAmount
            VCredit = 0.0
        End If

        ' The rights check runs after the transaction has begun, so a refusal rolls it back and
        ' closes the connection before leaving.
        If HaveRight(Me.Name, "RSave") = False Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            MyTran.Rollback()
            MyCon.Close()
            MyCon.Dispose()
            Exit Sub
        End If

        ' Deletes every earlier Journal row named PLVoucher for this company and year. Saving
        ' again therefore replaces the previous transfer rather than adding a second one.
        MyCmd.CommandText = "DELETE FROM transdata WHERE compid=@CompID and year=@Year and vouchertype='Journal' and vouchername='PLVoucher'"
        MyCmd.Parameters.Clear()
        MyCmd.Parameters.AddWithValue("@CompID", MyCompanyID)
        MyCmd.Parameters.AddWithValue("@Year", CurAcYear)

        MyCmd.ExecuteNonQuery()

        ' The profit and loss line. It shares the journal number, the fixed narration and the
        ' voucher names with the capital lines, so the DELETE above can find all of them together
        ' on a later save.
        MyCmd.CommandText = "INSERT INTO [dbo].[transdata] ([entryrefno], [date], [DrCr], [ledgername], [debit], [credit], [ledgerid], " & _
                " [compid], [entrydirectly], [year], [slno], [narration], [taxtype], [taxper], [vouchertype], [vouchername], [refno], " & _
                " [isselected], [selid], [selvtype], [partamt]) VALUES(@EntryRefNo, @Date, @DrCr, @LedgerName, @Debit, @Credit, @LedgerID, " & _
                "@CompID, 'True', @Year, @SlNo, " & _
                "'Transfer Profit & Loss Amount to Capital Account', '', '0', 'Journal', 'PLVoucher', '', " & _
                "'False', '0', '', '0');"
        MyCmd.Parameters.Clear()
        MyCmd.Parameters.AddWithValue("@EntryRefNo", JourNo)
        ' The entry date is always CSToDate, sent as a month/day/year string.
        MyCmd.Parameters.AddWithValue("@Date", Format(CSToDate, "MM/dd/yyyy"))
        MyCmd.Parameters.AddWithValue("@DrCr", VDrCr)
        MyCmd.Parameters.AddWithValue("@LedgerName", DirectCast(ComboBoxEdit1, Global.DevExpress.XtraEditors.TextEdit).Text)
        MyCmd.Parameters.AddWithValue("@Debit", VDebit)
        MyCmd.Parameters.AddWithValue("@Credit", VCredit)
        MyCmd.Parameters.AddWithValue("@LedgerID", PLLedgerID)
        MyCmd.Parameters.AddWithValue("@CompID", MyCompanyID)
        MyCmd.Parameters.AddWithValue("@Year", CurAcYear)
        ' Serial number 0 marks the profit and loss line. The capital lines are numbered from 1 in
        ' grid order.
        MyCmd.Parameters.AddWithValue("@SlNo", 0)

        MyCmd.ExecuteNonQuery()

        ' Flags the ledger's year row as modified for this company and year. The same is done for
        ' each capital ledger inside the loop.
        MyCmd.CommandText = "UPDATE ledgermastyear SET ismodified='True' WHERE ledgerid=@LedgerID and compid=@CompID and year=@Year"
        MyCmd.Parameters.Clear()
        MyCmd.Parameters.AddWithValue("@LedgerID", PLLedgerID)
        MyCmd.Parameters.AddWithValue("@CompID", MyCompanyID)
        MyCmd.Parameters.AddWithValue("@Year", CurAcYear)
        MyCmd.ExecuteNonQuery()

        With DataGridView1

            ' One Journal line per grid row. The amounts come from the debit and credit cells
            ' through CDec, and the ledger ID is read from the hidden ledgeridcol.
            For i As Integer = 0 To .RowCount - 1
                MyCmd.CommandText = "INSERT INTO [dbo].[transdata] ([entryrefno], [date], [DrCr], [ledgername], [debit], [credit], [ledgerid], " & _
                " [compid], [entrydirectly], [year], [slno], [narration], [taxtype], [taxper], [vouchertype], [vouchername], [refno], " & _
                " [isselected], [selid], [selvtype], [partamt]) VALUES(@EntryRefNo, @Date, @DrCr, @LedgerName, @Debit, @Credit, @LedgerID, " & _
                "@CompID, 'True', @Year, @SlNo, " & _
                "'Transfer Profit & Loss Amount to Capital Account', '', '0', 'Journal', 'PLVoucher', '', " & _
                "'False', '0', '', '0');"
                MyCmd.Parameters.Clear()
                MyCmd.Parameters.AddWithValue("@EntryRefNo", JourNo)
                MyCmd.Parameters.AddWithValue("@Date", Format(CSToDate, "MM/dd/yyyy"))
                MyCmd.Parameters.AddWithValue("@DrCr", ErLedger)
                MyCmd.Parameters.AddWithValue("@LedgerName", Trim(.Item("detailscol", i).Value))
                MyCmd.Parameters.AddWithValue("@Debit", CDec(.Item("debitcol", i).Value))
                MyCmd.Parameters.AddWithValue("@Credit", CDec(.Item("creditcol", i).Value))
                MyCmd.Parameters.AddWithValue("@LedgerID", .Item("ledgeridcol", i).Value)
                MyCmd.Parameters.AddWithValue("@CompID", MyCompanyID)
                MyCmd.Parameters.AddWithValue("@Year", CurAcYear)
                ' Rows are numbered i + 1, so the first capital line is 1, following the profit
                ' and loss line's 0.
                MyCmd.Parameters.AddWithValue("@SlNo", i + 1)

                MyCmd.ExecuteNonQuery()

                MyCmd.CommandText = "UPDATE ledgermastyear SET ismodified='True' WHERE ledgerid=@LedgerID and compid=@CompID and year=@Year"
                MyCmd.Parameters.Clear()
                MyCmd.Parameters.AddWithValue("@LedgerID", .Item("ledgeridcol", i).Value)
                MyCmd.Parameters.AddWithValue("@CompID", MyCompanyID)
                MyCmd.Parameters.AddWithValue("@Year", CurAcYear)
                MyCmd.ExecuteNonQuery()
            Next
        End With

        ' Only reached when every statement succeeded. Until this commit, the delete and all
        ' inserts can still be rolled back.
        MyTran.Commit()
        MsgBox("SAVED Successfully..!!", MsgBoxStyle.OkOnly, "SAVED..!!")
        MyTran = Nothing
        MyCmd = Nothing
        MyCon.Close()
        MyCon.Dispose()
        ' Runs ToolStripButton3's handler, which refreshes balances and disposes the form.
        ToolStripButton3.PerformClick()
        Exit Sub
' Error target set by On Error GoTo. It rolls back any open transaction, releases the connection
' and shows the error number and text.
L0:
        If MyTran IsNot Nothing Then MyTran.Rollback()
        If MyCon IsNot Nothing Then MyCon.Dispose()
        MsgBox(Err.Number & " - " & Err.Description)
    End Sub

    ''' <summary>
    ''' Returns the next journal number for the current company and year: the highest existing
    ''' Journal entryrefno plus one. For example, a highest value of 17 gives 18, and no Journal
    ''' rows give 1.
    ''' </summary>
    Private Function LoadJournalNo() As Integer
        Dim JNo As Integer
        Try
            Dim Constr As String = ConfigurationManager.AppSettings("MyConnectionString")
            Using MyCon As New Data.SqlClient.SqlConnection(Constr)

                MyCon.Open()
                ' Sorting descending with TOP 1 returns only the largest number.
                Dim Qrty As String = "SELECT TOP 1 entryrefno FROM transdata WHERE vouchertype='Journal' and compid=@CompID and year=@Year order by entryrefno DESC"
                Dim MyCmd As New Data.SqlClient.SqlCommand(Qrty, MyCon)
                MyCmd.Parameters.AddWithValue("@CompID", Val(MyCompanyID))
                MyCmd.Parameters.AddWithValue("@Year", CurAcYear)
                Using MyRd As SqlDataReader = MyCmd.ExecuteReader()
                    If MyRd.HasRows Then
                        MyRd.Read()
                        JNo = MyRd!entryrefno + 1
                    Else
                        JNo = 1
                    End If
                End Using
                MyCon.Close()
            End Using
        Catch ex As Exception
            MessageBox.Show(Err.Number & " - " & Err.Description)
        End Try
        Return JNo
    End Function

    ''' <summary>
    ''' Builds one grid row per ledger whose group has the SubGroup 'Capital Account' for the
    ''' current company and year. Each row stores the ledger name and ID, and its Dr/Cr marker
    ''' follows IsProfit.
    ''' </summary>
    Private Sub LoadCapitalLedgers()
        DataGridView1.Rows.Clear()
        Dim RwIndex As Integer = 0
        ' Counted in a separate query before the rows are read. It decides whether a single ledger
        ' can receive the whole amount automatically.
        Dim MoreLeds As Boolean = IsMoreCapLeds()

        Dim Constr As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using MyCon As New Data.SqlClient.SqlConnection(Constr)
            MyCon.Open()

            Dim MyCmd As New Data.SqlClient.SqlCommand("SELECT LedgerMast.LedgerID, LedgerMast.LedgerName, LedgerMast.GroupID FROM LedgerMast INNER JOIN LedgerMastYear ON LedgerMast.LedgerID = LedgerMastYear.LedgerID INNER JOIN GrpMast ON LedgerMast.GroupID = GrpMast.GroupID WHERE (LedgerMast.CompID = @CompID) AND (LedgerMastYear.Year = @Year) AND (GrpMast.SubGroup = 'Capital Account')", MyCon)
            MyCmd.Parameters.AddWithValue("@CompID", MyCompanyID)
            MyCmd.Parameters.AddWithValue("@Year", CurAcYear)

            Dim mdr1 As SqlDataReader = MyCmd.ExecuteReader(CommandBehavior.CloseConnection)

            If mdr1.HasRows Then
                Do While mdr1.Read()
                    With DataGridView1
                        .Rows.Add()
                        ' For a profit, only the credit column is shown and each row is Cr. For a
                        ' loss, only the debit column is shown and each row is Dr. The column
                        ' visibility is set again on every row with the same result.
                        If IsProfit Then
                            .Item("drcrcol", RwIndex).Value = "Cr"
                            .Columns("creditcol").Visible = True
                            .Columns("debitcol").Visible = False
                            ' With exactly one capital ledger, it gets 100.00 percent and the full
                            ' amount formatted with CSGenDecNos. With several ledgers, the
                            ' percentage and amount cells start empty for the user to fill.
                            If MoreLeds = False Then
                                .Item("percentcol", RwIndex).Value = "100.00"
                                .Item("creditcol", RwIndex).Value = Format(PLAmount, CSGenDecNos)
                            End If
                        Else
                            .Item("drcrcol", RwIndex).Value = "Dr"
                            .Columns("creditcol").Visible = False
                            .Columns("debitcol").Visible = True
                            If MoreLeds = False Then
                                .Item("percentcol", RwIndex).Value = "100.00"
                                .Item("debitcol", RwIndex).Value = Format(PLAmount, CSGenDecNos)
                            End If
                        End If

                        .Item("detailscol", RwIndex).Value = mdr1("ledgername")
                        .Item("ledgeridcol", RwIndex).Value = mdr1("ledgerid")

                        ' These cells are filled with fixed defaults: zero amount, Cr, empty tax
                        ' type and zero tax percentage.
                        .Item("curamt", RwIndex).Value = 0
                        .Item("curdrcr", RwIndex).Value = "Cr"

                        .Item("TaxTypecol", RwIndex).Value = ""
                        .Item("TaxPerCol", RwIndex).Value = 0

                        RwIndex += 1
                    End With
                Loop
            End If
        End Using
    End Sub

    ''' <summary>
    ''' Runs the same capital ledger query as LoadCapitalLedgers and counts the rows it returns. It
    ''' returns True only for two or more ledgers, so zero or one ledger gives False.
    ''' </summary>
    Private Function IsMoreCapLeds() As Boolean
        Dim CapLeds As Integer = 0

        Dim Constr As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using MyCon As New Data.SqlClient.SqlConnection(Constr)
            MyCon.Open()

            Dim MyCmd As New Data.SqlClient.SqlCommand("SELECT LedgerMast.LedgerID, LedgerMast.LedgerName, LedgerMast.GroupID FROM LedgerMast INNER JOIN LedgerMastYear ON LedgerMast.LedgerID = LedgerMastYear.LedgerID INNER JOIN GrpMast ON LedgerMast.GroupID = GrpMast.GroupID WHERE (LedgerMast.CompID = @CompID) AND (LedgerMastYear.Year = @Year) AND (GrpMast.SubGroup = 'Capital Account')", MyCon)
            MyCmd.Parameters.AddWithValue("@CompID", MyCompanyID)
            MyCmd.Parameters.AddWithValue("@Year", CurAcYear)

            Dim mdr1 As SqlDataReader = MyCmd.ExecuteReader(CommandBehavior.CloseConnection)

            With mdr1
                If .HasRows Then
                    Do While .Read()
                        CapLeds += 1
                    Loop
                End If
            End With
        End Using

        If CapLeds > 1 Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Positions an overlay editor over the clicked cell, using the cell's display rectangle offset
    ''' by the grid's position. TextEdit1 edits the percentage column at index 2, and only when
    ''' there is more than one row. TextEdit2 edits the amount column at index 3 for Dr rows or at
    ''' index 4 for Cr rows.
    ''' </summary>
    Private Sub DataGridView1_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        If DataLoad Then Exit Sub
        With DataGridView1
            If e.RowIndex >= 0 Then
                If .RowCount > 1 Then
                    If e.ColumnIndex = 2 Then
                        TextEdit1.Text = .Item(e.ColumnIndex, e.RowIndex).Value

                        TextEdit1.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)

                        TextEdit1.Visible = True
                        TextEdit1.Focus()
                    End If
                End If

                ' The first column holds the row's Dr/Cr marker. It decides which amount column
                ' the amount editor may open on.
                If .Item(0, e.RowIndex).Value = "Dr" Then
                    If e.ColumnIndex = 3 Then
                        TextEdit2.Text = .Item(e.ColumnIndex, e.RowIndex).Value

                        TextEdit2.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)

                        TextEdit2.Visible = True
                        TextEdit2.Focus()
                    End If
                End If

                If .Item(0, e.RowIndex).Value = "Cr" Then
                    If e.ColumnIndex = 4 Then
                        TextEdit2.Text = .Item(e.ColumnIndex, e.RowIndex).Value

                        TextEdit2.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)

                        TextEdit2.Visible = True
                        TextEdit2.Focus()
                    End If
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Same editor placement as the click handler, but triggered when the current cell changes from
    ''' the keyboard or from code, such as the moves made by the KeyDown handlers.
    ''' </summary>
    Private Sub DataGridView1_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEnter
        If DataLoad Then Exit Sub
        With DataGridView1
            If e.RowIndex >= 0 Then
                If .RowCount > 1 Then
                    If e.ColumnIndex = 2 Then
                        TextEdit1.Text = .Item(e.ColumnIndex, e.RowIndex).Value

                        TextEdit1.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)

                        TextEdit1.Visible = True
                        TextEdit1.Focus()
                    End If
                End If

                If .Item(0, e.RowIndex).Value = "Dr" Then
                    If e.ColumnIndex = 3 Then
                        TextEdit2.Text = .Item(e.ColumnIndex, e.RowIndex).Value

                        TextEdit2.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)

                        TextEdit2.Visible = True
                        TextEdit2.Focus()
                    End If
                End If

                If .Item(0, e.RowIndex).Value = "Cr" Then
                    If e.ColumnIndex = 4 Then
                        TextEdit2.Text = .Item(e.ColumnIndex, e.RowIndex).Value

                        TextEdit2.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)

                        TextEdit2.Visible = True
                        TextEdit2.Focus()
                    End If
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Copies the text of a visible overlay editor back into the cell being left and hides the
    ''' editor. Cells that were not being edited keep their value.
    ''' </summary>
    Private Sub DataGridView1_CellLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellLeave
        With DataGridView1
            If e.ColumnIndex = 2 Then
                If TextEdit1.Visible = True Then
                    .Item(e.ColumnIndex, e.RowIndex).Value = TextEdit1.Text
                    TextEdit1.Visible = False
                End If
            End If

            If e.ColumnIndex = 3 Then
                If TextEdit2.Visible = True Then
                    .Item(e.ColumnIndex, e.RowIndex).Value = TextEdit2.Text
                    TextEdit2.Visible = False
                End If
            End If

            If e.ColumnIndex = 4 Then
                If TextEdit2.Visible = True Then
                    .Item(e.ColumnIndex, e.RowIndex).Value = TextEdit2.Text
                    TextEdit2.Visible = False
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Turns the entered percentage into an amount on the active side, then moves to that amount
    ''' cell. For example, a loss of 50000 and a percentage of 40 give (50000 / 100) * 40 = 20000 in
    ''' the debit column.
    ''' </summary>
    Private Sub TextEdit1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit1.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' The percentage is formatted to two decimals first, so the CDec below reads the same
            ' value that is shown.
            TextEdit1.Text = FormatNumber(TextEdit1.Text, 2)
            With DataGridView1
                If IsProfit = False Then
                    .Item("debitcol", .CurrentRow.Index).Value = Format((PLAmount / 100) * CDec(TextEdit1.Text), CSGenDecNos)
                    .CurrentCell = .Item("debitcol", .CurrentRow.Index)
                Else
                    .Item("creditcol", .CurrentRow.Index).Value = Format((PLAmount / 100) * CDec(TextEdit1.Text), CSGenDecNos)
                    .CurrentCell = .Item("creditcol", .CurrentRow.Index)
                End If
            End With
        End If
    End Sub

    ''' <summary>
    ''' Commits the typed amount to the row's active column, then recalculates the total. On the
    ''' last row, the confirm panel opens only if the total matches the amount; on any other row,
    ''' the cursor moves on.
    ''' </summary>
    Private Sub TextEdit2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit2.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            With DataGridView1
                If IsProfit Then
                    .Item("creditcol", .CurrentRow.Index).Value = FormatNumber(TextEdit2.Text, 2)
                Else
                    .Item("debitcol", .CurrentRow.Index).Value = FormatNumber(TextEdit2.Text, 2)
                End If

                ' Refreshes Label3 with the new grid total before the comparison below.
                GetTotalAmt()

                ' On the last row the grid total must equal PLAmount. For example, with 50000
                ' split into 20000 and 25000, the total of 45000 raises the difference message and
                ' the cursor stays in place. When the totals match, the editor is hidden, the
                ' current cell is cleared and the save panel is shown.
                If .RowCount - 1 = .CurrentRow.Index Then
                    If CDec(PLAmount) = CDec(Label3.Text) Then
                        TextEdit2.Visible = False
                        .CurrentCell = Nothing

                        GroupControl5.Visible = True
                        SimpleButton1.Focus()
                    Else
                        MsgBox("DIFFERENCE IN PROFIT & LOSS AMOUNT and CAPITAL LEDGER AMOUNT..!!", MsgBoxStyle.Critical, "DIFFERENCE..!?")
                        Exit Sub
                    End If
                Else
                    ' Not the last row, so the cursor goes to the next row's percentage column.
                    .CurrentCell = .Item("percentcol", .CurrentRow.Index + 1)
                End If
            End With
        End If
    End Sub

    ''' <summary>
    ''' Adds up the debit column for a loss or the credit column for a profit across all rows.
    ''' Label3 then shows this total, which TextEdit2_KeyDown compares with PLAmount.
    ''' </summary>
    Private Sub GetTotalAmt()
        Dim mTotal As Decimal = 0
        With DataGridView1
            Dim i As Integer
            For i = 0 To .RowCount - 1
                If IsProfit = False Then
                    mTotal = mTotal + CDec(.Item("debitcol", i).Value)
                Else
                    mTotal = mTotal + CDec(.Item("creditcol", i).Value)
                End If
            Next i
        End With
        Label3.Text = GeneralSetting.GetLabelAlign(Label3, Label3.Left, Label3.Width, mTotal, True)
    End Sub

    Private Sub TextEdit2_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit2.EditValueChanged

    End Sub
End Class
