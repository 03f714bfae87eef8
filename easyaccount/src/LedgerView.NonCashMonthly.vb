' Fills two grids of a ledger view for one ledger, picked by LedgerID and the name in TextEdit1,
' over a date range inside the current company and accounting year. One routine walks the ledger's
' transactions in date and voucher-number order. For each one it looks up the opposite side of the
' same entry, grouped by voucher type or by ledger when IsPLGroup is set, and appends a detail row
' and a narration row per match, then writes debit, credit and difference totals into four labels.
' The other routine sums the ledger per calendar month into one row each, appends a yellow totals
' row and hands chart building to BackgroundWorker1. Both append after any rows already in their
' grid, and each running balance is computed by FindBalance or FindBalanceMView on the row just
' filled.
Imports System
Imports System.Data.SqlClient
Imports System.Configuration
Imports System.Windows.Forms
Imports System.ComponentModel
Imports Microsoft.Office
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Excel
Partial Public Class LedgerView
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Detail view: ExFrDate and ExToDate are both inclusive, and each matched transaction yields
    ''' pairs of grid rows (detail then narration) followed by a recalculation of the summary
    ''' labels.
    ''' </summary>
    Private Sub LoadExceptCashDBContentVourcherType(ByVal ExFrDate As Date, ByVal ExToDate As Date)
        Dim DrTotal, CrTotal As Decimal
        Dim FrDate As Date = ExFrDate
        Dim ToDate As Date = ExToDate
        ' i is always the index of the row that the last Rows.Add appended, so starting from
        ' RowCount keeps earlier rows and continues after them.
        Dim i = TransDataDataGridView.RowCount
        Dim MyConnectionString As String
        MyConnectionString = ConfigurationManager.AppSettings("MyConnectionString")
        ' Inner commands run on this same connection while MDataReader is still open, so the
        ' connection string must allow multiple active result sets for them to execute.
        Using MyConnection = New SqlConnection(MyConnectionString)
            MyConnection.Open()
            ' Date bounds are sent as MM/dd/yyyy text; ordering by Date then vslno makes each
            ' FindBalance call see earlier transactions above the current row.
            Dim MSqlStr As String = "SELECT * FROM TransData WHERE CompID =" & MyCompanyID & " and year='" & CurAcYear & "' and date >= '" & Format(FrDate, "MM/dd/yyyy") & "' and date <= '" & Format(ToDate, "MM/dd/yyyy") & "' and ledgerid=" & LedgerID & " and ledgername=@LedgerName ORDER BY Date, vslno"
            Dim MSqlCmd As New SqlCommand(MSqlStr, MyConnection)
            MSqlCmd.Parameters.AddWithValue("@LedgerName", TextEdit1.Text)
            Dim MDataReader As SqlDataReader = MSqlCmd.ExecuteReader()
            If MDataReader.HasRows Then
                While MDataReader.Read
                    With TransDataDataGridView
                        Dim sqlstr1 As String
                        ' Without IsPLGroup the counterpart is summarised by voucher type. With
                        ' it, each opposite ledger gets its own group with its ledgerid, so its
                        ' name and id can be shown.
                        If Not IsPLGroup Then
                            If MDataReader("drcr") = "Dr" Or MDataReader("drcr") = "To" Then
                                ' Rows with the same entryrefno and vouchertype but a different
                                ' drcr are the other side of the entry; a Dr row of entry 15
                                ' matches the Cr rows of entry 15.
                                sqlstr1 = "SELECT vouchertype, sum(credit) CrAmt, SUM(debit) DrAmt FROM TransData WHERE drcr <> @DrCr and entryrefno=@EntryRefNo and vouchertype =@VoucherType and CompID =" & MyCompanyID & " and year='" & CurAcYear & "' GROUP BY vouchertype"
                            Else
                                sqlstr1 = "SELECT vouchertype, sum(credit) CrAmt, SUM(debit) DrAmt FROM TransData WHERE drcr <> @DrCr and entryrefno=@EntryRefNo and VoucherType=@VoucherType and CompID =" & MyCompanyID & " and year='" & CurAcYear & "' GROUP BY vouchertype"
                            End If
                        Else
                            If MDataReader("drcr") = "Dr" Or MDataReader("drcr") = "To" Then
                                sqlstr1 = "SELECT ledgername, sum(credit) CrAmt, SUM(debit) DrAmt, ledgerid FROM TransData WHERE drcr <> @DrCr and entryrefno=@EntryRefNo and vouchertype =@VoucherType and CompID =" & MyCompanyID & " and year='" & CurAcYear & "' GROUP BY ledgername, ledgerid"
                            Else
                                sqlstr1 = "SELECT ledgername, sum(credit) CrAmt, SUM(debit) DrAmt, ledgerid FROM TransData WHERE drcr <> @DrCr and entryrefno=@EntryRefNo and VoucherType=@VoucherType and CompID =" & MyCompanyID & " and year='" & CurAcYear & "' GROUP BY ledgername, ledgerid"
                            End If
                        End If

                        Dim MSqlCmd1 As New SqlCommand(sqlstr1, MyConnection)
                        MSqlCmd1.Parameters.AddWithValue("@DrCr", MDataReader("drcr"))
                        MSqlCmd1.Parameters.AddWithValue("@EntryRefNo", MDataReader("entryrefno"))
                        MSqlCmd1.Parameters.AddWithValue("@VoucherType", MDataReader("VoucherType"))
                        ' Loading into a DataTable closes the inner reader before the outer reader
                        ' advances, and it allows Rows.Count to pick between the single and
                        ' multiple counterpart layouts.
                        Dim MDataTable1 As New System.Data.DataTable()
                        Using MDataReader1 As SqlDataReader = MSqlCmd1.ExecuteReader()
                            MDataTable1.Load(MDataReader1)
                        End Using
                        ' An entry with no opposite-side rows adds nothing to the grid, so that
                        ' transaction is left out of the view and of the totals.
                        If MDataTable1.Rows.Count > 0 Then
                            ' With one counterpart the amounts shown are the ledger's own debit
                            ' and credit from the outer row, not the counterpart sums.
                            If MDataTable1.Rows.Count = 1 Then
                                Dim MRow1 As System.Data.DataRow = MDataTable1.Rows(0)
                                .Rows.Add()
                                .Item("DateCol", i).Value = Format(MDataReader("date"), CSDateFormat)
                                If Not IsPLGroup Then
                                    .Item("DetailsCol", i).Value = MRow1("vouchertype")
                                    .Item("LedgerIDCol", i).Value = LedgerID
                                Else
                                    .Item("DetailsCol", i).Value = MRow1("ledgername")
                                    .Item("LedgerIDCol", i).Value = MRow1("LedgerID")

                                End If

                                ' Zero amounts leave the cell empty rather than showing 0.
                                If MDataReader("debit") > 0 Then
                                    .Item("debitcol", i).Value = MDataReader("debit")
                                End If

                                If MDataReader("credit") > 0 Then
                                    .Item("creditcol", i).Value = MDataReader("credit")
                                End If
                                ' Balance is computed only after the debit and credit cells of row
                                ' i are set, since FindBalance is given this row's index.
                                .Item("balanceCol", i).Value = FindBalance(i)
                                .Item("TransIDCol", i).Value = MDataReader("transid")
                                .Item("Vouchertypecol", i).Value = MDataReader("VoucherType")
                                .Item("entryrefnocol", i).Value = MDataReader("entryrefno")
                                .Item("entrydirectlycol", i).Value = MDataReader("entrydirectly")
                                .Item("Detailscol1", i).Value = MDataReader("Narration")
                                .Item("vouchernamecol", i).Value = MDataReader("vouchername")
                                i = i + 1

                                ' Second row of the pair carries no date or amount, only a voucher
                                ' number and narration caption, plus the same keys so it still
                                ' identifies the entry.
                                .Rows.Add()
                                .Item("DetailsCol", i).Value = "V.No:" & MDataReader("entryrefno") & "/ " & MDataReader("Narration")
                                .Item("Detailscol1", i).Value = MDataReader("Narration")
                                .Item("Vouchertypecol", i).Value = MDataReader("VoucherType")
                                .Item("entryrefnocol", i).Value = MDataReader("entryrefno")
                                .Item("entrydirectlycol", i).Value = MDataReader("entrydirectly")
                                If Not IsPLGroup Then
                                    .Item("LedgerIDCol", i).Value = LedgerID
                                Else
                                    .Item("LedgerIDCol", i).Value = MRow1("LedgerID")
                                End If
                                .Item("vouchernamecol", i).Value = MDataReader("vouchername")
                                ' DoEvents lets the form repaint and handle input between rows, so
                                ' user events can run while the grid is half filled.
                                My.Application.DoEvents()
                                i = i + 1
                            Else
                                ' Reached only under IsPLGroup, because the voucher-type query
                                ' filters on one vouchertype and so returns at most one group.
                                ' Each opposite ledger gets its own detail and narration pair.
                                For Each MRow1 As System.Data.DataRow In MDataTable1.Rows
                                    .Rows.Add()
                                    .Item("DateCol", i).Value = Format(MDataReader("date"), CSDateFormat)
                                    If Not IsPLGroup Then
                                        .Item("DetailsCol", i).Value = MRow1("vouchertype")
                                        .Item("ledgeridcol", i).Value = LedgerID
                                    Else
                                        .Item("DetailsCol", i).Value = MRow1("ledgername")
                                        .Item("LedgerIDCol", i).Value = MRow1("LedgerID")
                                    End If

                                    ' Sides are swapped because these sums belong to the opposite
                                    ' ledgers: if this ledger is debited 1000 against credits of
                                    ' 600 and 400 to two ledgers, the rows show debits of 600 and
                                    ' 400.
                                    If MRow1("dramt") > 0 Then
                                        .Item("creditcol", i).Value = MRow1("dramt")
                                    End If

                                    If MRow1("cramt") > 0 Then
                                        .Item("debitcol", i).Value = MRow1("cramt")
                                    End If
                                    .Item("balanceCol", i).Value = FindBalance(i)
                                    ' Every row of the pair repeats the outer transaction's
                                    ' transid, entryrefno and voucher data, so several rows can
                                    ' share one transid.
                                    .Item("TransIDCol", i).Value = MDataReader("transid")
                                    .Item("Vouchertypecol", i).Value = MDataReader("VoucherType")
                                    .Item("entryrefnocol", i).Value = MDataReader("entryrefno")
                                    .Item("entrydirectlycol", i).Value = MDataReader("entrydirectly")
                                    .Item("Detailscol1", i).Value = MDataReader("Narration")
                                    .Item("vouchernamecol", i).Value = MDataReader("vouchername")
                                    i = i + 1

                                    .Rows.Add()
                                    .Item("DetailsCol", i).Value = "V.No:" & MDataReader("entryrefno") & "/ " & MDataReader("Narration")
                                    .Item("Detailscol1", i).Value = MDataReader("Narration")
                                    .Item("Vouchertypecol", i).Value = MDataReader("VoucherType")
                                    .Item("entryrefnocol", i).Value = MDataReader("entryrefno")
                                    .Item("entrydirectlycol", i).Value = MDataReader("entrydirectly")
                                    If Not IsPLGroup Then
                                        .Item("LedgerIDCol", i).Value = LedgerID
                                    Else
                                        .Item("LedgerIDCol", i).Value = MRow1("LedgerID")
                                    End If
                                    .Item("vouchernamecol", i).Value = MDataReader("vouchername")
                                    My.Application.DoEvents()
                                    i = i + 1
                                Next
                            End If
                        End If
                    End With
                End While
            End If
        End Using
        ' Sums every grid row, including rows present before this call. CrTotal is fed from
        ' DebitCol and DrTotal from CreditCol, which matches the label swap below.
        For i = 0 To TransDataDataGridView.RowCount - 1
            CrTotal = (CrTotal + TransDataDataGridView.Item("DebitCol", i).Value)
            DrTotal = (DrTotal + TransDataDataGridView.Item("CreditCol", i).Value)
        Next
        ' Label1 and Label2 take the two totals, and Label3 or Label4 shows the difference on the
        ' larger side. With CrTotal 1500 and DrTotal 1000, Label3 shows 500 here, but Label4 shows
        ' it when UseCrDrInEntries is set. Equal totals hide both with 0.00.
        If Not UseCrDrInEntries Then
            Label1.Text = GetLabelAlign(Label1, Label1.Left, Label1.Width, CrTotal, True)
            Label2.Text = GetLabelAlign(Label2, Label2.Left, Label2.Width, DrTotal, True)
            If CrTotal > DrTotal Then
                Label3.Visible = True
                Label4.Visible = False
                Label3.Text = GetLabelAlign(Label3, Label3.Left, Label3.Width, CrTotal - DrTotal, True)
            ElseIf DrTotal > CrTotal Then
                Label4.Visible = True
                Label3.Visible = False
                Label4.Text = GetLabelAlign(Label4, Label4.Left, Label4.Width, DrTotal - CrTotal, True)
            Else
                Label4.Text = GetLabelAlign(Label4, Label4.Left, Label4.Width, "0.00", True)
                Label3.Text = GetLabelAlign(Label3, Label3.Left, Label3.Width, "0.00", True)
                Label4.Visible = False
                Label3.Visible = False
            End If
        Else
            Label2.Text = GetLabelAlign(Label2, Label2.Left, Label2.Width, CrTotal, True)
            Label1.Text = GetLabelAlign(Label1, Label1.Left, Label1.Width, DrTotal, True)

            If CrTotal > DrTotal Then
                Label4.Visible = True
                Label3.Visible = False
                Label4.Text = GetLabelAlign(Label4, Label4.Left, Label4.Width, CrTotal - DrTotal, True)
            ElseIf DrTotal > CrTotal Then
                Label3.Visible = True
                Label4.Visible = False
                Label3.Text = GetLabelAlign(Label3, Label3.Left, Label3.Width, DrTotal - CrTotal, True)
            Else
                Label3.Text = GetLabelAlign(Label3, Label3.Left, Label3.Width, "0.00", True)
                Label4.Text = GetLabelAlign(Label4, Label4.Left, Label4.Width, "0.00", True)
                Label3.Visible = False
                Label4.Visible = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Monthly view: one row per calendar month in which the ledger has transactions within the
    ''' range, then a totals row, then the chart request.
    ''' </summary>
    Private Sub LoadMonthlyExceptCashDBContent(ByVal ExFrDate As Date, ByVal ExToDate As Date)

        PanelControl1.Visible = True
        Dim MyConnectionString As String
        Dim DrTotal, CrTotal As Decimal
        Dim FrDate As Date = ExFrDate
        Dim ToDate As Date = ExToDate
        Dim i = DataGridView1.RowCount
        MyConnectionString = ConfigurationManager.AppSettings("MyConnectionString")
        Using MyConnection = New SqlConnection(MyConnectionString)
            ' Grouping by year and month keeps a range that crosses a year end from merging the
            ' same month of two years; only months with at least one transaction are returned.
            Dim sqlstr As String = "SELECT month(date) as MDate, year(date)as YDate FROM TransData WHERE CompID =" & MyCompanyID & " and year='" & CurAcYear & "' and date >= '" & Format(FrDate, "MM/dd/yyyy") & "' and date <= '" & Format(ToDate, "MM/dd/yyyy") & "' and ledgerid=" & LedgerID & " and ledgername=@LedgerName GROUP BY YEAR(Date), MONTH(Date) ORDER BY YEAR(Date), MONTH(Date)"
            Dim MSqlCmd As New SqlCommand(sqlstr, MyConnection)
            MSqlCmd.Parameters.AddWithValue("@LedgerName", TextEdit1.Text)
            MyConnection.Open()
            ' CloseConnection ties the connection's closing to this reader. The per-month commands
            ' below still run on the same connection while it is open.
            Dim MDataRdr = MSqlCmd.ExecuteReader(CommandBehavior.CloseConnection)
            If MDataRdr.HasRows Then
                While MDataRdr.Read
                    Dim SqlsTr1 As String
                    ' Each month's sums cover the whole calendar month for this ledger and
                    ' accounting year, not only the days between ExFrDate and ExToDate.
                    SqlsTr1 = "SELECT sum(credit) as CrTot, Sum(Debit) as DrTot FROM TransData WHERE CompID =" & MyCompanyID & " and year='" & CurAcYear & "' and year(date) = '" & MDataRdr("ydate") & "' and month(date) = '" & MDataRdr("mdate") & "' and ledgerid=" & LedgerID & " and ledgername=@LedgerName"
                    Dim MSqlCmd1 As New SqlCommand(SqlsTr1, MyConnection)
                    MSqlCmd1.Parameters.AddWithValue("@LedgerName", TextEdit1.Text)
                    Using MDataRdr1 As SqlDataReader = MSqlCmd1.ExecuteReader()
                    ' An aggregate with no GROUP BY returns exactly one row, so each month adds
                    ' exactly one grid row.
                    If MDataRdr1.HasRows Then
                        While MDataRdr1.Read
                            With DataGridView1
                                .Rows.Add()
                                ' Only the month name is shown; the year lives in the from and to
                                ' date columns.
                                .Item("monthcol", i).Value = Format(New Date(CInt(MDataRdr("ydate")), CInt(MDataRdr("mdate")), 1), "MMMM")
                                .Item("mcreditcol", i).Value = FormatNumber((MDataRdr1("crtot")), 2)

                                .Item("mdebitcol", i).Value = FormatNumber((MDataRdr1("drtot")), 2)

                                ' FindBalanceMView runs after both amount cells of row i are
                                ' filled, giving the running balance up to this month.
                                .Item("mbalancecol", i).Value = FormatNumber(FindBalanceMView(i), 2)
                                .Item("fromdatecol", i).Value = Format(New Date(CInt(MDataRdr("ydate")), CInt(MDataRdr("mdate")), 1), CSDateFormat)
                                ' Last day comes from DaysInMonth, so month 2 ends on the 28th or
                                ' the 29th depending on the year.
                                .Item("todatecol", i).Value = Format(New Date(CInt(MDataRdr("ydate")), CInt(MDataRdr("mdate")), DateTime.DaysInMonth(CInt(MDataRdr("ydate")), CInt(MDataRdr("mdate")))), CSDateFormat)
                                i = i + 1
                            End With
                        End While
                    End If
                    End Using
                End While
            End If
        End Using
        ' Totals are taken before the totals row exists, so it is not counted twice. Debit feeds
        ' CrTotal and credit feeds DrTotal, and the row below writes them back to the matching
        ' columns.
        For i = 0 To DataGridView1.RowCount - 1
            CrTotal = (CrTotal + DataGridView1.Item("mDebitCol", i).Value)
            DrTotal = (DrTotal + DataGridView1.Item("mCreditCol", i).Value)
        Next

        With DataGridView1
            .Rows.Add()
            .Item("mdebitcol", .RowCount - 1).Value = FormatNumber(CrTotal, 2)
            .Item("mcreditcol", .RowCount - 1).Value = FormatNumber(DrTotal, 2)
            ' Yellow background marks the final row as the totals row rather than a month.
            .Item("mdebitcol", .RowCount - 1).Style.BackColor = Color.Yellow
            .Item("mcreditcol", .RowCount - 1).Style.BackColor = Color.Yellow
        End With
        ' RunWorkerAsync throws if the worker is still busy, so the chart then waits for the
        ' earlier chart work to complete.
        If BackgroundWorker1.IsBusy Then ChartPending = True Else BackgroundWorker1.RunWorkerAsync(1)

    End Sub
    ''' <summary>
    ''' Runs on the worker thread and passes the RunWorkerAsync argument (1 from the monthly view),
    ''' the worker and the event args to LoadExcelChart.
    ''' </summary>
    Private Sub BackgroundWorker1_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        Dim worker As System.ComponentModel.BackgroundWorker
        worker = CType(sender, System.ComponentModel.BackgroundWorker)
        LoadExcelChart(e.Argument, worker, e)
    End Sub
End Class
