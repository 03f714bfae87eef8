' Sets up a payment voucher form and drives its entry grid, where each ledger takes two rows: an
' even row with the Dr/Cr type, ledger name and debit and credit amounts, and the odd row below it
' showing that ledger's current balance. Cells are edited through DevExpress editors laid over the
' active cell on click or enter, and their text is copied back when the cell is left. Choosing a
' ledger from the lookup grid rejects duplicates, loads tax settings, the ledger ID and the
' balance from SQL Server, moves any amount into the column matching the row type, and advances to
' the amount cell. LoadSettings resets totals, flags and the voucher number, so it must run before
' the grid is used. While the DataLoad flag is set, cell clicks and entries open no editors.
Imports System
Imports System.Configuration
Imports System.Data.OleDb
Imports System.Data.SqlTypes
Imports System.Data.SqlClient
Imports System.Threading
Imports DevExpress.XtraEditors

Partial Public Class AcPayment
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Opens an existing entry. LoadSettings first resets the form to new-entry defaults, including
    ''' a fresh voucher number. ExDataLoad then fills the form for the given reference number, and
    ''' LoadFrom is set last to mark how the form was opened.
    ''' </summary>
    Friend Sub LoadFromDaybook(ByVal ExEntryRefNo As Integer, ByVal VType As String)
        LoadSettings()
        ExDataLoad(ExEntryRefNo)
        LoadFrom = True
    End Sub

    Private Sub LoadSettings()
        Me.Text = FText("Payment Enrty")
        'Calculate LedBalance all 
        GetAllLedgerBalanceUpdated()
        ' Both table adapters read their connection string from the same app setting as the direct
        ' SQL queries below, so lookups and voucher numbering use one database.
        Me.TALedMastQuery.Connection.ConnectionString = ConfigurationManager.AppSettings("MyConnectionString")
        Me.TANarration.Connection.ConnectionString = ConfigurationManager.AppSettings("MyConnectionString")
        ' Each of the three date pickers is limited to the period from CSFromDate to CSToDate and
        ' starts at CSLastDate. The bounds are set as strings formatted with CSDateFormat.
        DateEdit1.Properties.MinValue = Format(CSFromDate, CSDateFormat)
        DateEdit1.Properties.MaxValue = Format(CSToDate, CSDateFormat)
        DateEdit1.DateTime = CSLastDate
        DateEdit2.Properties.MinValue = Format(CSFromDate, CSDateFormat)
        DateEdit2.Properties.MaxValue = Format(CSToDate, CSDateFormat)
        DateEdit2.DateTime = CSLastDate
        DateEdit3.Properties.MinValue = Format(CSFromDate, CSDateFormat)
        DateEdit3.Properties.MaxValue = Format(CSToDate, CSDateFormat)
        DateEdit3.DateTime = CSLastDate
        FindVouchers("Payment")
        ' Focus goes to the voucher combo only when it holds more than one item. With one item or
        ' none, the user starts at TextEdit5.
        If ComboBoxEdit5.Properties.Items.Count > 1 Then
            ComboBoxEdit5.Focus()
        Else
            TextEdit5.Focus()
        End If
        ' Label3 shows the next voucher number. If the database read fails, LoadPaymentNo returns
        ' 0 and that 0 appears here.
        PaymentEntryRefNo = LoadPaymentNo()
        Label3.Text = PaymentEntryRefNo
        ' Debit and credit totals start from zero, and the ledger selection and modify flags are
        ' cleared for this entry.
        TotCrAmt = 0 : TotDbAmt = 0
        DirectEntry = True : modkey = False : SelLedID = 0
        ' Column 0 holds either DrTo or CrBy on each entry row, and the other handlers compare
        ' against these same values, so the header shows both.
        DataGridView1.Columns(0).HeaderText = DrTo & "/" & CrBy
        With DataGridView1
            ' Only the display order changes. Code still addresses the debit amount as column 2
            ' and the credit amount as column 3 by index.
            If UseCrDrInEntries Then
                .Columns(2).DisplayIndex = 3
                .Columns(3).DisplayIndex = 2
            End If
        End With
    End Sub

    ''' <summary>
    ''' Each tick flips the status label's visibility, so a warning blinks while Timer1 is enabled.
    ''' The ledger lookup handler starts the timer on a duplicate and stops it after a successful
    ''' pick.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        If Not ToolStripStatusLabel1.Visible Then ToolStripStatusLabel1.Visible = True Else ToolStripStatusLabel1.Visible = False
    End Sub

    Private Sub ToolStripMenuItem2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        ComboBoxEdit2.Focus()
    End Sub

    ''' <summary>
    ''' The form disposes itself from inside its own closing event and then calls FlushMemory.
    ''' </summary>
    Private Sub AcPayment_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
        Call FlushMemory()
    End Sub

    ''' <summary>
    ''' Only even rows (0, 2, 4…) open editors, because odd rows hold the balance line written by
    ''' the ledger lookup handler. Each editor is placed by adding the grid's Left and Top to the
    ''' cell rectangle, which lines up only while the editor and the grid share a parent.
    ''' </summary>
    Private Sub DataGridView1_CellClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        If DataLoad Then Exit Sub
        With DataGridView1
            If e.RowIndex >= 0 AndAlso ((e.RowIndex = 0 Or Val(e.RowIndex Mod 2) = 0)) Then
                ' Row 0 is left out for the type column because DateEdit1_KeyDown fixes the first
                ' row to CrBy. Later entry rows get ComboBoxEdit1 with the DrTo and CrBy choices.
                If e.ColumnIndex = 0 AndAlso e.RowIndex > 0 Then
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
                ' Amount editors open only on the column that matches the row's type: debit column
                ' 2 for DrTo and credit column 3 for CrBy. For example, clicking column 3 of a
                ' DrTo row opens nothing.
                If .Item(0, e.RowIndex).Value = DrTo AndAlso e.ColumnIndex = 2 Then
                    TextEdit2.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit2.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit2.Visible = True
                    TextEdit2.Focus()
                End If
                If .Item(0, e.RowIndex).Value = CrBy AndAlso e.ColumnIndex = 3 Then
                    TextEdit3.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit3.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit3.Visible = True
                    TextEdit3.Focus()
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Same overlay logic as CellClick, so reaching a cell by keyboard, or by code setting
    ''' CurrentCell, also opens its editor. For example, DateEdit1_KeyDown moving to cell (1,0)
    ''' opens TextEdit1 for the first ledger.
    ''' </summary>
    Private Sub DataGridView1_CellEnter(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles DataGridView1.CellEnter
        If DataLoad Then Exit Sub
        With DataGridView1
            If e.RowIndex >= 0 AndAlso ((e.RowIndex = 0 Or Val(e.RowIndex Mod 2) = 0)) Then
                If e.ColumnIndex = 0 AndAlso e.RowIndex > 0 Then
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
                If .Item(0, e.RowIndex).Value = DrTo AndAlso e.ColumnIndex = 2 Then
                    TextEdit2.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit2.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit2.Visible = True
                    TextEdit2.Focus()
                End If
                If .Item(0, e.RowIndex).Value = CrBy AndAlso e.ColumnIndex = 3 Then
                    TextEdit3.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit3.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit3.Visible = True
                    TextEdit3.Focus()
                End If
            End If
        End With
    End Sub

    Private Sub DateEdit1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DateEdit1.KeyDown
        ' When the whole date text is selected, the selection is dropped so the next keystroke
        ' does not overwrite the entire date.
        If DateEdit1.SelectionLength = DateEdit1.Text.Length Then DateEdit1.SelectionLength = 0
        ' Enter or Tab on the voucher date starts the grid.
        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.Tab Then
            If DataGridView1.RowCount = 0 Then
                ' The two rows form the first pair: row 0 for the entry and row 1 for the balance
                ' line that the lookup handler writes at CurrentRow.Index + 1.
                DataGridView1.Rows.Add(2)
            End If
            With ComboBoxEdit1
                .Properties.Items.Clear()
                .Properties.Items.Add(DrTo)
                .Properties.Items.Add(CrBy)
                .Text = CrBy
            End With
            ' Row 0 is set to CrBy and never gets the type combo, so the first ledger of the
            ' payment is always the credited one.
            DataGridView1.Item(0, 0).Value = CrBy
            ' Setting CurrentCell raises CellEnter, which lays TextEdit1 over the ledger-name
            ' cell.
            DataGridView1.CurrentCell = DataGridView1.Item(1, 0)
        End If
    End Sub

    ''' <summary>
    ''' Copies a floating editor's text back into the cell being left and hides the editor. The
    ''' visibility checks keep a hidden editor's stale text out of the grid. Exit Sub ends the whole
    ''' handler at that point.
    ''' </summary>
    Private Sub DataGridView1_CellLeave(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles DataGridView1.CellLeave

        With DataGridView1
            If e.RowIndex = 0 Or Val(e.RowIndex Mod 2) = 0 Then
                If e.ColumnIndex = 0 AndAlso e.RowIndex > 0 Then
                    If ComboBoxEdit1.Visible = False Then Exit Sub
                    .Item(e.ColumnIndex, e.RowIndex).Value = ComboBoxEdit1.Text
                    ComboBoxEdit1.Visible = False
                End If
                If e.ColumnIndex = 1 Then
                    If TextEdit1.Visible = False Then Exit Sub
                    .Item(e.ColumnIndex, e.RowIndex).Value = TextEdit1.Text
                    TextEdit1.Visible = False
                End If
                ' There is no Dr/Cr test here, because TextEdit2 and TextEdit3 become visible only
                ' when CellClick or CellEnter opened them for a matching row.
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
    ''' Runs on Enter or Tab (key code 9) in the ledger lookup grid. The steps run in this order:
    ''' copy the name, check for a duplicate, read tax settings, store the ledger ID, write the
    ''' balance to the row below, move the amount, then advance to the amount cell.
    ''' </summary>
    Private Sub LedMastQueryDataGridView_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles LedMastQueryDataGridView.KeyDown
        Dim Rindex As Integer, Curbal As Decimal = 0, drcr As String = ""
        If e.KeyCode = Keys.Return Or e.KeyCode = 9 Then
            With LedMastQueryDataGridView
                ' The name is trimmed before it is stored, and the duplicate check and tax query
                ' below compare against this trimmed text.
                TextEdit1.Text = Trim(.Item("QLedgerName", .CurrentRow.Index).Value)
                DataGridView1.Item(1, DataGridView1.CurrentRow.Index).Value = TextEdit1.Text

                ' Ledgers are compared for every row, row 0 included. Against each other
                ' even row, a repeated name is cleared and the handler returns before the tax, ID
                ' and balance columns are filled.
                If DataGridView1.CurrentRow.Index >= 0 Then
                    For Rindex = 0 To DataGridView1.RowCount - 1
                        If Rindex Mod 2 = 0 Then
                            If DataGridView1.CurrentRow.Index <> DataGridView1.Item(1, Rindex).RowIndex Then
                                If DataGridView1.Item(1, Rindex).Value = DataGridView1.Item(1, DataGridView1.CurrentRow.Index).Value Then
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

                    ' The query must match ledger ID, name, company and current year together. If
                    ' no row comes back, the tax columns get "0.00" and "" just as for a ledger
                    ' that is not flagged as duty or tax.
                    Dim cnstr As String = ConfigurationManager.AppSettings("MyConnectionString")
                    Using cn As New SqlConnection(cnstr)
                        cn.Open()
                        Dim strsql As String
                        strsql = "SELECT LedgerMast.DutyTaxType, LedgerMast.IsDutyTax, " & _
       "LedgerMast.DTTax, LedgerMast.CalcMethod " & _
       "FROM LedgerMast INNER JOIN ledgermastyear ON ledgermast.ledgerid=ledgermastyear.ledgerid " & _
       "WHERE ledgermastyear.year=@year and LedgerMast.ledgerid=@ledgerid" & _
       " and LedgerMast.ledgername=@ledgername and LedgerMast.CompID =@compid"
                        Dim cmd As New SqlCommand(strsql, cn)
                        cmd.Parameters.AddWithValue("@year", CurAcYear)
                        cmd.Parameters.AddWithValue("@ledgerid", .Item("QLedgerID", .CurrentRow.Index).Value)
                        cmd.Parameters.AddWithValue("@ledgername", Trim(TextEdit1.Text))
                        cmd.Parameters.AddWithValue("@compid", GeneralSetting.MyCompanyID)
                        Dim dr As SqlDataReader = cmd.ExecuteReader()
                        If dr.HasRows Then
                            dr.Read()
                            ' For a ledger flagged as duty or tax, its rate goes into taxpercol
                            ' and its tax type into taxtypecol on the entry row.
                            If dr("isdutytax") = True Then
                                DataGridView1.Item("taxpercol", DataGridView1.CurrentRow.Index).Value = dr("dttax")
                                DataGridView1.Item("taxtypecol", DataGridView1.CurrentRow.Index).Value = dr("dutytaxtype")
                                '**************Tax or Duty Based On
                                If dr("calcmethod") = "VAT Rate" Then
                                ElseIf dr("Calcmethod") = "Additional Duty" Then
                                ElseIf dr("calcmethod") = "On Total Sales" Then
                                ElseIf dr("calcmethod") = "Surcharge On Tax" Then
                                ElseIf dr("calcmethod") = "Tax Based On Item Rate" Then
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
                    ' On a database error the handler stops here. The ledger name stays in the
                    ' row, but the ledger ID, balance and amount move are not done, and the lookup
                    ' grid stays visible.
                    MsgBox(Err.Description & " - " & Err.Number)
                    Exit Sub
                End Try

                ' The ledger ID comes from the lookup grid's selected row, not from the query
                ' result, so it is stored even when the query found no matching row.
                DataGridView1.Item("LedgerIDCol", DataGridView1.CurrentRow.Index).Value = .Item("QLedgerID", .CurrentRow.Index).Value
                'This Lines to display latest ledger balance by update.

                If ShowBalOnEntryDate Then
                    ' With ShowBalOnEntryDate set, the balance is taken as of the voucher date in
                    ' DateEdit1. The loop keeps the last pair in the dictionary: its key as the
                    ' amount and its value as the Dr/Cr side. An empty dictionary leaves 0 and "".
                    Dim dict As Dictionary(Of Decimal, String) = CurBalance.CurLedBalance(.Item("QLedgerID", .CurrentRow.Index).Value, DateEdit1.DateTime, CurAcYear)
                    Dim balitem As KeyValuePair(Of Decimal, String)
                    For Each balitem In dict
                        Curbal = Format(balitem.Key, CSGenDecNos)
                        drcr = balitem.Value
                    Next
                Else
                    ' Without ShowBalOnEntryDate, the balance is taken as of CSToDate, the end of
                    ' the period, using the same last-pair rule.
                    Dim dict As Dictionary(Of Decimal, String) = CurBalance.CurLedBalance(.Item("QLedgerID", .CurrentRow.Index).Value, CSToDate, CurAcYear)
                    Dim balitem As KeyValuePair(Of Decimal, String)
                    For Each balitem In dict
                        Curbal = Format(balitem.Key, CSGenDecNos)
                        drcr = balitem.Value
                    Next
                End If
                'balance amount display in DetailsCol
                DataGridView1.Item("Detailscol", DataGridView1.CurrentRow.Index + 1).Value = "Cur Bal : " & Format(Curbal, CSGenDecNos) & " " & drcr
                ' The balance is written on the row below the entry, which must already exist.
                ' Besides the display text in Detailscol, curamt and CurDrCr keep the figure and
                ' the side separately.
                DataGridView1.Item("curamt", DataGridView1.CurrentRow.Index + 1).Value = Format(Curbal, CSGenDecNos)
                DataGridView1.Item("CurDrCr", DataGridView1.CurrentRow.Index + 1).Value = drcr
                DataGridView1.Item("detailscol", DataGridView1.CurrentRow.Index + 1).Style.ForeColor = Color.DarkMagenta

                ' The amount follows the row type. For example, a row switched to DrTo with 500 in
                ' credit column 3 ends with 500 in debit column 2 and column 3 blank. Val of a
                ' blank cell is 0, so empty amounts are not moved.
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

            ' The entry row's own DetailsCol gets the ledger name, while the row below carries the
            ' balance text.
            DataGridView1.Item("DetailsCol", DataGridView1.CurrentRow.Index).Value = TextEdit1.Text
            With DataGridView1
                ' The current cell is assumed to be the ledger-name column 1. Adding 1 lands on
                ' debit column 2 for DrTo, adding 2 lands on credit column 3 for CrBy, and
                ' CellEnter then opens the matching amount editor.
                If .Item(0, .CurrentRow.Index).Value = DrTo Then
                    .CurrentCell = .Item(.CurrentCell.ColumnIndex + 1, DataGridView1.CurrentRow.Index)
                ElseIf .Item(0, .CurrentRow.Index).Value = CrBy Then
                    .CurrentCell = .Item(.CurrentCell.ColumnIndex + 2, DataGridView1.CurrentRow.Index)
                End If
            End With
            ' The lookup grid closes, and the duplicate warning is stopped and hidden, since the
            ' timer may have left the label visible.
            LedMastQueryDataGridView.Visible = False
            Timer1.Enabled = False : ErrorProvider1.Clear() : ToolStripStatusLabel1.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Returns the next payment number for the current company and year: the highest existing
    ''' entryrefno plus 1, or 1 when there are none. For example, if the highest is 41, the result
    ''' is 42.
    ''' </summary>
    Private Shared Function LoadPaymentNo() As Integer
        LoadPaymentNo = Nothing
        Dim strsql As String, SNoInd As Integer

        Dim cnstr As String = ConfigurationManager.AppSettings("MyConnectionString")
        Try
            Using cn As New SqlConnection(cnstr)
                cn.Open()
                ' Sorting descending with TOP 1 returns only the largest entryrefno among Payment
                ' vouchers.
                strsql = "SELECT TOP 1 entryrefno FROM transdata WHERE vouchertype='Payment' and compid=@compid and year=@year order by entryrefno DESC"
                Dim cmd As New SqlCommand(strsql, cn)
                cmd.Parameters.AddWithValue("@compid", Val(GeneralSetting.MyCompanyID))
                cmd.Parameters.AddWithValue("@year", CurAcYear)
                Using dr As SqlDataReader = cmd.ExecuteReader()
                    If dr.HasRows Then
                        dr.Read()
                        SNoInd = dr("entryrefno") + 1
                    Else
                        SNoInd = 1
                    End If
                End Using
                cn.Close()
            End Using
        Catch ex As Exception
            ' On any failure the error is shown and SNoInd keeps its default of 0, so the caller
            ' receives 0.
            MessageBox.Show(Err.Number & " - " & Err.Description)
        End Try
        LoadPaymentNo = SNoInd
    End Function

End Class
