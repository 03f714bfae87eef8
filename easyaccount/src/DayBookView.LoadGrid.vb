' Builds and filters a cash day book for a date range on DayBookView. SimpleButton5 calls
' CurBalance.ArrangeVoucherSlNo, fills the TransData dataset for the two dates, recomputes totals
' and starts BackgroundWorker1. SimpleButton4 refills the same table through one of four
' amount-range queries. LoadGridData instead fills TransDataQueryDataGridView by hand:
' FindProBarMaximum sizes the progress bar, OpeningLoad puts an opening balance row at the top,
' and each voucher entry in the range is expanded, with IsCashFound deciding whether to list the
' lines opposite the cash ledger or every line of the entry. The key handlers move focus from
' RadioGroup1 to TextEdit1, TextEdit2 and RadioGroup2, then to ComboBoxEdit1 or SimpleButton4, and
' every query shares MyCompanyID, CurAcYear and CashLedgerID.
Imports System.Data.SqlClient
Imports System.Configuration

Partial Public Class DayBookView
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Picks one of four TATransData fill queries from the two radio groups: RadioGroup1 index 0
    ''' takes the CreditAmt queries and index 1 the DebitAmt ones, while RadioGroup2 index 0 takes
    ''' the AllVou variant and index 1 the ParVou variant, which also gets ComboBoxEdit1.Text. The
    ''' amount range goes in as the raw text of TextEdit1 and TextEdit2. If either group has no
    ''' selection (index -1), no query runs and the table keeps its rows.
    ''' </summary>
    Private Sub SimpleButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton4.Click
        If RadioGroup1.SelectedIndex = 0 Then
            If RadioGroup2.SelectedIndex = 0 Then
                Me.TATransData.FillByCreditAmtAllVou(Me.EasyaccountDataSet1.TransData, Me.DateEdit1.DateTime, Me.DateEdit2.DateTime, CurAcYear, MyCompanyID, CashLedgerID, TextEdit1.Text, TextEdit2.Text)
            ElseIf RadioGroup2.SelectedIndex = 1 Then
                Me.TATransData.FillByCreditAmtParVou(Me.EasyaccountDataSet1.TransData, Me.DateEdit1.DateTime, Me.DateEdit2.DateTime, CurAcYear, MyCompanyID, CashLedgerID, TextEdit1.Text, TextEdit2.Text, ComboBoxEdit1.Text)
            End If
        ElseIf RadioGroup1.SelectedIndex = 1 Then
            If RadioGroup2.SelectedIndex = 0 Then
                Me.TATransData.FillByDebitAmtAllVou(Me.EasyaccountDataSet1.TransData, Me.DateEdit1.DateTime, Me.DateEdit2.DateTime, CurAcYear, MyCompanyID, CashLedgerID, TextEdit1.Text, TextEdit2.Text)
            ElseIf RadioGroup2.SelectedIndex = 1 Then
                Me.TATransData.FillByDebitAmtParVou(Me.EasyaccountDataSet1.TransData, Me.DateEdit1.DateTime, Me.DateEdit2.DateTime, CurAcYear, MyCompanyID, CashLedgerID, TextEdit1.Text, TextEdit2.Text, ComboBoxEdit1.Text)
            End If
        End If
    End Sub

    Private Sub TextEdit1_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit1.EditValueChanged

    End Sub

    Private Sub TextEdit1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit1.KeyDown
        ' Enter or Tab moves on to the upper amount box; each KeyDown handler here follows this
        ' pattern to walk the filter fields in order.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            TextEdit2.Focus()
        End If
    End Sub

    Private Sub TextEdit1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit1.LostFocus
        ' Val reads the leading number, so text such as -12.5 counts as negative and is rewritten
        ' through CDec as 12.50. Zero, positive text and empty text (where Val gives 0) are left
        ' alone.
        If Val(TextEdit1.Text) < 0 Then
            TextEdit1.Text = FormatNumber(CDec(TextEdit1.Text) * -1, 2)
        End If
    End Sub

    Private Sub TextEdit2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit2.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            RadioGroup2.Focus()
        End If
    End Sub

    Private Sub TextEdit2_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit2.LostFocus
        ' Same rule as TextEdit1: a negative upper amount is turned positive with two decimals.
        If Val(TextEdit2.Text) < 0 Then
            TextEdit2.Text = FormatNumber(CDec(TextEdit2.Text) * -1, 2)
        End If
    End Sub

    ''' <summary>
    ''' Fills TransDataQueryDataGridView row by row over one connection, expanding each voucher
    ''' entry in the date range. Rows are appended after any already in the grid, and the progress
    ''' bar advances once per entry.
    ''' </summary>
    Private Sub LoadGridData()
        Dim QueryStr As String
        'i For counting Rows
        ProgressBarControl1.Properties.Step = 1
        ProgressBarControl1.Properties.PercentView = True
        ProgressBarControl1.Visible = True
        ' The bar's Maximum must be set before the loop, so that the per-entry steps below end
        ' exactly at full.
        Call FindProBarMaximum()
        ' OpeningLoad runs before RowCount is read, so the opening balance row sits at index 0 and
        ' the entry rows start below it.
        Call OpeningLoad()

        Dim StartDate As Date
        Dim Enddate As Date
        StartDate = DateEdit1.DateTime
        Enddate = DateEdit2.DateTime
        Dim i As Integer
        ' i is the index of the next grid row to write. It is bumped after every Rows.Add, so
        ' Item(column, i) always addresses the row just added.
        i = Me.TransDataQueryDataGridView.RowCount 'Total Rows Found
        QueryStr = ConfigurationManager.AppSettings("MyConnectionString")
        Using ObjConnection As SqlClient.SqlConnection = New SqlConnection(QueryStr)
            ObjConnection.Open()
            Dim ObjReader As SqlClient.SqlDataReader
            ' Returns one row per distinct date, EntryRefno and VoucherType in the range, ordered
            ' by date, voucher type and entry. Each such row drives one expansion and one progress
            ' step.
            Dim cmd As New SqlClient.SqlCommand("SELECT date, EntryRefno, VoucherType FROM TransData WHERE (Date >= @StartDate) AND (Date <= @EndDate) AND (CompID = @CompID) AND (Year = @Year) GROUP BY date,  VoucherType,EntryRefno ORDER BY date, vouchertype, EntryRefno", ObjConnection)
            ' .Date drops the time part of both pickers, so the range runs from midnight of the
            ' start day to midnight of the end day, inclusive.
            cmd.Parameters.AddWithValue("@StartDate", StartDate.Date)
            cmd.Parameters.AddWithValue("@EndDate", Enddate.Date)
            cmd.Parameters.AddWithValue("@CompID", MyCompanyID)
            ' A Nothing CurAcYear is sent as an empty string, so the parameter is still supplied
            ' with a value.
            cmd.Parameters.AddWithValue("@Year", If(CurAcYear, String.Empty))
            ' CloseConnection ties the connection's closing to this reader; the Using block also
            ' closes it at the end.
            ObjReader = cmd.ExecuteReader(CommandBehavior.CloseConnection)
            With ObjReader
                If .HasRows Then
                    While .Read

                        With TransDataQueryDataGridView
                            Dim LegerReader As SqlClient.SqlDataReader
                            Dim cmdLedgerCol As SqlClient.SqlCommand
                            ' IsCashFound opens its own connection, so it can run while ObjReader
                            ' is open. If the entry posts to the cash ledger, only the lines on
                            ' the opposite side of each cash line are listed; otherwise every line
                            ' of the entry is shown.
                            If IsCashFound(ObjReader("entryrefno"), ObjReader("vouchertype")) = True Then
                                ' Selects the cash ledger's own lines in this entry, matching both
                                ' CashLedgerID and CashLedgerName, in slno order.
                                QueryStr = "SELECT * FROM TransData WHERE ledgerid=@LedgerID and ledgername=@LedgerName and entryrefno=@EntryRefno and vouchertype=@VoucherType and CompID =@CompID and  year=@Year ORDER BY slno"
                                Dim CashEntryCmd As New SqlClient.SqlCommand(QueryStr, ObjConnection)
                                CashEntryCmd.Parameters.AddWithValue("@LedgerID", CashLedgerID)
                                CashEntryCmd.Parameters.AddWithValue("@LedgerName", If(CashLedgerName, String.Empty))
                                CashEntryCmd.Parameters.AddWithValue("@EntryRefno", ObjReader("entryrefno"))
                                CashEntryCmd.Parameters.AddWithValue("@VoucherType", ObjReader("vouchertype"))
                                CashEntryCmd.Parameters.AddWithValue("@CompID", MyCompanyID)
                                CashEntryCmd.Parameters.AddWithValue("@Year", If(CurAcYear, String.Empty))
                                Dim GetCashReader As SqlClient.SqlDataReader
                                ' This reader opens while ObjReader is still open on the same
                                ' connection, which needs the MyConnectionString connection string
                                ' to allow multiple active result sets. The same holds for the
                                ' readers nested inside it.
                                GetCashReader = CashEntryCmd.ExecuteReader

                                With GetCashReader
                                    If .HasRows Then
                                        While .Read
                                            With TransDataQueryDataGridView
                                                ' The cash line's side picks the sort: a Dr or To
                                                ' cash line lists the other lines by credit
                                                ' descending, and any other value by debit
                                                ' descending, so the largest contra amount comes
                                                ' first. For example, a cash line marked Dr lists
                                                ' every line whose drcr is not Dr, largest credit
                                                ' first.
                                                If GetCashReader("drcr") = "Dr" Or GetCashReader("drcr") = "To" Then
                                                    QueryStr = "SELECT * FROM TransData WHERE drcr <> @DrCr and entryrefno=@EntryRefno and VoucherType=@VoucherType and CompID =@CompID and  year=@Year ORDER BY credit DESC"
                                                Else
                                                    QueryStr = "SELECT * FROM TransData WHERE drcr <> @DrCr and entryrefno=@EntryRefno and VoucherType=@VoucherType and CompID =@CompID and  year=@Year ORDER BY debit DESC"
                                                End If
                                                cmdLedgerCol = New SqlClient.SqlCommand(QueryStr, ObjConnection)
                                                ' The filter compares against this cash line's own
                                                ' drcr rather than a fixed side. An entry with two
                                                ' cash lines on the same side therefore lists its
                                                ' opposite lines twice.
                                                cmdLedgerCol.Parameters.AddWithValue("@DrCr", GetCashReader("drcr"))
                                                cmdLedgerCol.Parameters.AddWithValue("@EntryRefno", GetCashReader("entryrefno"))
                                                cmdLedgerCol.Parameters.AddWithValue("@VoucherType", GetCashReader("VoucherType"))
                                                cmdLedgerCol.Parameters.AddWithValue("@CompID", MyCompanyID)
                                                cmdLedgerCol.Parameters.AddWithValue("@Year", If(CurAcYear, String.Empty))
                                                LegerReader = cmdLedgerCol.ExecuteReader
                                                With LegerReader
                                                    If .HasRows Then
                                                        While .Read
                                                            TransDataQueryDataGridView.Rows.Add()
                                                            ' The date shown is the cash line's date, formatted
                                                            ' with CSDateFormat, even though the other columns
                                                            ' come from the contra line.
                                                            TransDataQueryDataGridView.Item("DateCol", i).Value = Format(GetCashReader("date"), CSDateFormat)
                                                            TransDataQueryDataGridView.Item("ledgernamecol", i).Value = LegerReader("ledgername")
                                                            ' Zero amounts are left blank, so a row normally
                                                            ' shows only its debit or only its credit.
                                                            If LegerReader("debit") > 0 Then
                                                                TransDataQueryDataGridView.Item("debitCol", i).Value = FormatNumber(LegerReader("Debit"), 2)
                                                            End If
                                                            If LegerReader("credit") > 0 Then
                                                                TransDataQueryDataGridView.Item("creditCol", i).Value = FormatNumber(LegerReader("Credit"), 2)
                                                            End If

                                                            TransDataQueryDataGridView.Item("Vouchertypecol", i).Value = LegerReader("VoucherType")
                                                            TransDataQueryDataGridView.Item("Vouchernamecol", i).Value = LegerReader("Vouchername")
                                                            TransDataQueryDataGridView.Item("entryrefnocol", i).Value = LegerReader("entryrefno")
                                                            TransDataQueryDataGridView.Item("entrydirectlycol", i).Value = LegerReader("entrydirectly")

                                                            TransDataQueryDataGridView.Item("TransIDCol", i).Value = LegerReader("transid")
                                                            TransDataQueryDataGridView.Item("narrationcol", i).Value = LegerReader("narration")
                                                            TransDataQueryDataGridView.Item("LedgerIDCol", i).Value = LegerReader("LedgerID")
                                                            i = i + 1
                                                        End While
                                                    End If
                                                End With
                                                ' Each contra reader is closed before the next cash
                                                ' line is read, and the cash reader is closed before
                                                ' ObjReader moves to the next entry.
                                                LegerReader.Close()
                                                cmdLedgerCol.Dispose()
                                            End With
                                        End While

                                    End If
                                End With
                                GetCashReader.Close()
                                CashEntryCmd.Dispose()

                            Else
                                'Getoting Other Entries Data
                                Dim ExCashCmd As New SqlClient.SqlCommand("SELECT * FROM TransData WHERE entryrefno=@EntryRefno and vouchertype=@VoucherType and CompID =@CompID and  year=@Year ORDER BY slno", ObjConnection)
                                ExCashCmd.Parameters.AddWithValue("@EntryRefno", ObjReader("entryrefno"))
                                ExCashCmd.Parameters.AddWithValue("@VoucherType", ObjReader("vouchertype"))
                                ExCashCmd.Parameters.AddWithValue("@CompID", MyCompanyID)
                                ExCashCmd.Parameters.AddWithValue("@Year", If(CurAcYear, String.Empty))
                                Dim GetExCashReader As SqlClient.SqlDataReader
                                GetExCashReader = ExCashCmd.ExecuteReader

                                With GetExCashReader
                                    If .HasRows Then
                                        While .Read
                                            With TransDataQueryDataGridView
                                                TransDataQueryDataGridView.Rows.Add()
                                                ' Fills the same columns, in the same way, as the
                                                ' cash branch, but the date comes from this line
                                                ' itself.
                                                TransDataQueryDataGridView.Item("DateCol", i).Value = Format(GetExCashReader("date"), CSDateFormat)
                                                TransDataQueryDataGridView.Item("ledgernamecol", i).Value = GetExCashReader("ledgername")
                                                If GetExCashReader("debit") > 0 Then
                                                    TransDataQueryDataGridView.Item("debitCol", i).Value = FormatNumber(GetExCashReader("Debit"), 2)
                                                End If
                                                If GetExCashReader("credit") > 0 Then
                                                    TransDataQueryDataGridView.Item("creditCol", i).Value = FormatNumber(GetExCashReader("Credit"), 2)
                                                End If


                                                TransDataQueryDataGridView.Item("Vouchertypecol", i).Value = GetExCashReader("VoucherType")
                                                TransDataQueryDataGridView.Item("Vouchernamecol", i).Value = GetExCashReader("Vouchername")
                                                TransDataQueryDataGridView.Item("entryrefnocol", i).Value = GetExCashReader("entryrefno")
                                                TransDataQueryDataGridView.Item("entrydirectlycol", i).Value = GetExCashReader("entrydirectly")
                                                TransDataQueryDataGridView.Item("TransIDCol", i).Value = GetExCashReader("transid")
                                                TransDataQueryDataGridView.Item("narrationcol", i).Value = GetExCashReader("narration")
                                                TransDataQueryDataGridView.Item("LedgerIDCol", i).Value = GetExCashReader("LedgerID")
                                                i = i + 1
                                            End With
                                        End While
                                    End If
                                End With
                                GetExCashReader.Close()
                                ExCashCmd.Dispose()

                            End If
                        End With
                        ' There is one step per grouped entry, matching the count that
                        ' FindProBarMaximum set. DoEvents repaints the bar and lets the form
                        ' handle other events before the loop ends.
                        ProgressBarControl1.PerformStep()
                        ProgressBarControl1.Update()
                        My.Application.DoEvents()
                    End While

                End If
                ' Totals are recomputed and the bar hidden after every load.
                GetCrDrTotalAmount()
                ProgressBarControl1.Visible = False
            End With
        End Using
    End Sub

    ''' <summary>
    ''' Counts the same date, EntryRefno and VoucherType groups as LoadGridData's outer query by
    ''' reading one result row per group; the COUNT values themselves are ignored. For example,
    ''' three entries in the range give three rows and a Maximum of 3, and three PerformStep calls
    ''' then fill the bar. With no rows, Maximum keeps its earlier value.
    ''' </summary>
    Private Sub FindProBarMaximum()
        'For setting Exact Value for Progress Bar Max
        ProgressBarControl1.Properties.Minimum = 0
        Dim i As Integer = 0
        Dim QueryStr As String
        QueryStr = ConfigurationManager.AppSettings("MyConnectionString")
        Using ObjConnection As SqlClient.SqlConnection = New SqlConnection(QueryStr)
            ObjConnection.Open()
            Dim ObjReader As SqlClient.SqlDataReader
            Dim cmd As New SqlClient.SqlCommand("SELECT COUNT(*)as reccount FROM TransData WHERE (Date >= @StartDate) AND (Date <= @EndDate) AND (CompID = @CompID) AND (Year = @Year) GROUP BY date, EntryRefno, VoucherType ORDER BY date, vouchertype, EntryRefno", ObjConnection)
            cmd.Parameters.AddWithValue("@StartDate", DateEdit1.DateTime.Date)
            cmd.Parameters.AddWithValue("@EndDate", DateEdit2.DateTime.Date)
            cmd.Parameters.AddWithValue("@CompID", MyCompanyID)
            cmd.Parameters.AddWithValue("@Year", If(CurAcYear, String.Empty))
            ObjReader = cmd.ExecuteReader(CommandBehavior.CloseConnection)
            With ObjReader
                If .HasRows Then
                    While .Read
                        i = i + 1
                    End While
                    ProgressBarControl1.Properties.Maximum = i
                End If
            End With
        End Using
    End Sub

    ''' <summary>
    ''' Gets the cash ledger's balance as of DateEdit1 from CurBalance.PreCashBalance and keeps the
    ''' last pair of the dictionary in CashOpBal and CashOpDrCr. An empty dictionary leaves those
    ''' fields as they were. The row is inserted at index 0 with the amount on the opposite side: a
    ''' Dr balance goes to creditcol and a Cr balance to debitcol, and any other marker leaves both
    ''' columns blank.
    ''' </summary>
    Private Sub OpeningLoad()
        Dim OpBal As Dictionary(Of Decimal, String)
        OpBal = CurBalance.PreCashBalance(CashLedgerID, DateEdit1.DateTime)
        For Each CurrencyDetails As KeyValuePair(Of Decimal, String) In OpBal
            CashOpBal = FormatNumber(CurrencyDetails.Key, 2)
            CashOpDrCr = CurrencyDetails.Value
        Next
        With TransDataQueryDataGridView
            TransDataQueryDataGridView.Rows.Insert(0)
            TransDataQueryDataGridView.Item("ledgernamecol", 0).Value = "Opening Balance...."
            If CashOpDrCr = "Dr" Then
                TransDataQueryDataGridView.Item("creditcol", 0).Value = FormatNumber(CashOpBal, 2)
            ElseIf CashOpDrCr = "Cr" Then
                TransDataQueryDataGridView.Item("debitcol", 0).Value = FormatNumber(CashOpBal, 2)
            End If
        End With
    End Sub

    ''' <summary>
    ''' Returns True when any TransData line of the given entry and voucher type, for this company
    ''' and year, posts to CashLedgerID. Its own connection is closed by the Using block on either
    ''' return. ExEntryRefno is Integer, so the reader value passed in is converted at the call, and
    ''' a Nothing VType is sent as an empty string.
    ''' </summary>
    Private Function IsCashFound(ByVal ExEntryRefno As Integer, ByVal VType As String) As Boolean
        'Checking our CashLedger have or nor
        Dim QueryStr As String
        QueryStr = ConfigurationManager.AppSettings("MyConnectionString")
        Using ObjConnection As SqlClient.SqlConnection = New SqlConnection(QueryStr)
            ObjConnection.Open()
            Dim ObjReader As SqlClient.SqlDataReader
            Dim cmd As New SqlClient.SqlCommand("SELECT ledgerid FROM TransData WHERE ledgerid=@LedgerID and entryrefno=@EntryRefno and Vouchertype=@VoucherType and (CompID = @CompID) AND Year =@Year", ObjConnection)
            cmd.Parameters.AddWithValue("@LedgerID", CashLedgerID)
            cmd.Parameters.AddWithValue("@EntryRefno", ExEntryRefno)
            cmd.Parameters.AddWithValue("@VoucherType", If(VType, String.Empty))
            cmd.Parameters.AddWithValue("@CompID", MyCompanyID)
            cmd.Parameters.AddWithValue("@Year", If(CurAcYear, String.Empty))
            ObjReader = cmd.ExecuteReader(CommandBehavior.CloseConnection)
            With ObjReader
                If .HasRows Then
                    ObjReader.Read()
                    Return True
                Else
                    Return False
                End If
            End With
        End Using
    End Function

    ''' <summary>
    ''' Set to True by SimpleButton5_Click, in place of starting a second worker run, when
    ''' BackgroundWorker1 is still busy.
    ''' </summary>
    Private ChartPending As Boolean

    ''' <summary>
    ''' ArrangeVoucherSlNo runs before the fill, so the table is read after it finishes, and totals
    ''' are recomputed from the refreshed data. RunWorkerAsync throws while the worker is busy, so
    ''' the IsBusy check starts the worker with argument 1 only when it is idle.
    ''' SimpleButton6.PerformClick then raises that button's Click on this thread.
    ''' </summary>
    Private Sub SimpleButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton5.Click
        'Updating Slno Arrangement
        Call CurBalance.ArrangeVoucherSlNo()
        'Getting Transdata
        Me.TATransData.FillByTwoDate(Me.EasyaccountDataSet1.TransData, Me.DateEdit1.DateTime, Me.DateEdit2.DateTime, CurAcYear, MyCompanyID, CashLedgerID)
        GetCrDrTotalAmount()
        ' A click while the worker is still busy from an earlier one has its chart drawn once the
        ' worker is done.
        If BackgroundWorker1.IsBusy Then ChartPending = True Else Call BackgroundWorker1.RunWorkerAsync(1)
        SimpleButton6.PerformClick()
    End Sub

    ''' <summary>
    ''' Start of the keyboard chain through the filter fields.
    ''' </summary>
    Private Sub RadioGroup1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles RadioGroup1.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            TextEdit1.Focus()
        End If
    End Sub

    Private Sub RadioGroup1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioGroup1.SelectedIndexChanged

    End Sub

    Private Sub TextEdit2_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit2.EditValueChanged

    End Sub

    ''' <summary>
    ''' With RadioGroup2 at index 0, focus skips the voucher combo and goes straight to
    ''' SimpleButton4. At index 1, ComboBoxEdit1 comes next, because the ParVou query reads its
    ''' text. With no selection, focus stays where it is.
    ''' </summary>
    Private Sub RadioGroup2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles RadioGroup2.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If RadioGroup2.SelectedIndex = 0 Then
                SimpleButton4.Focus()
            ElseIf RadioGroup2.SelectedIndex = 1 Then
                ComboBoxEdit1.Focus()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Last field of the chain; the search button only gets focus and is not pressed.
    ''' </summary>
    Private Sub ComboBoxEdit1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit1.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            SimpleButton4.Focus()
        End If
    End Sub
End Class
