' Fills the ledger view's grids from the TransData table for one company, accounting year and
' ledger. It works either entry by entry in TransDataDataGridView or as monthly totals in
' DataGridView1. LedgerOpBalance is the entry point: it clears the chosen grid, writes the opening
' balance as row 0 and then calls a loader, which appends its rows after that row. Each loader
' opens its own connection from the MyConnectionString app setting and, for every outer row, runs
' a second query on the same connection while the outer reader is still open. The debit and credit
' columns are then summed into totals labels or a yellow totals row, and the monthly loader also
' hands off to BackgroundWorker1.
Imports System.Configuration
Imports System.Data
Imports System.Data.SqlClient
Imports easyaccount.GeneralSetting

Partial Public Class LedgerView
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Appends one ledger's entries between the two dates to TransDataDataGridView, then sums the
    ''' grid into Label1 to Label4. Each entry gets an amount row showing the opposite side of the
    ''' same voucher, followed by a narration row.
    ''' </summary>
    Private Sub LoadCashDBContentVoucherType(ByVal ExFrDate As Date, ByVal ExToDate As Date)
        Dim FrDate As Date = ExFrDate
        Dim iRow As Integer
        Dim ToDate As Date = ExToDate
        ' Starting at the current row count makes new rows follow whatever is already in the grid,
        ' such as the opening balance row written by LedgerOpBalance.
        iRow = TransDataDataGridView.RowCount
        Dim strQuery As String
        Dim MyConnectionString As String
        MyConnectionString = ConfigurationManager.AppSettings("MyConnectionString")
        Using MyCon As New SqlConnection(MyConnectionString)
            MyCon.Open()
            Dim CmdStr As String
            Dim cmd As SqlClient.SqlCommand
            Dim TDataReader As SqlDataReader
            ' Ordering by date and then vslno keeps same-day entries in a stable order, which
            ' matters because FindBalance is called row by row as the grid grows.
            CmdStr = "SELECT * FROM TransData WHERE CompID =@CompID and year=@Year and date >= @FrDate and date <= @ToDate and ledgerid=@LedgerID and ledgername=@LedgerName ORDER BY Date, vslno"
            cmd = New SqlClient.SqlCommand(CmdStr, MyCon)
            cmd.Parameters.AddWithValue("@CompID", MyCompanyID)
            cmd.Parameters.AddWithValue("@Year", If(CurAcYear, ""))
            cmd.Parameters.AddWithValue("@FrDate", FrDate.Date)
            cmd.Parameters.AddWithValue("@ToDate", ToDate.Date)
            cmd.Parameters.AddWithValue("@LedgerID", LedgerID)
            cmd.Parameters.AddWithValue("@LedgerName", If(TextEdit1.Text, ""))
            TDataReader = cmd.ExecuteReader()
            ' An entry whose inner query finds nothing keeps a row holding only its date, and iRow
            ' still moves past it.
            If TDataReader.HasRows Then
                Do While TDataReader.Read() = True
                    With TransDataDataGridView
                        .Rows.Add()
                        .Item("DateCol", iRow).Value = Format(TDataReader("date"), CSDateFormat)
                        ' Outside a P&L group, the opposite side is grouped by voucher type and
                        ' the details column shows the voucher type. In a P&L group it is grouped
                        ' by ledger name and id, so the details column shows the other ledger.
                        If Not IsPLGroup Then
                            If TDataReader("drcr") = "Dr" Or TDataReader("drcr") = "To" Then
                                strQuery = "SELECT vouchertype, sum(credit) CrAmt, SUM(debit) DrAmt FROM TransData WHERE drcr <> @DrCr and entryrefno=@EntryRefNo and vouchertype =@VoucherType and VoucherType=@VoucherType and CompID =@CompID and year=@Year GROUP BY VoucherType"
                            Else
                                strQuery = "SELECT vouchertype, sum(debit) DrAmt, SUM(credit) CrAmt FROM TransData WHERE drcr <> @DrCr and entryrefno=@EntryRefNo and vouchertype =@VoucherType and VoucherType=@VoucherType and CompID =@CompID and year=@Year GROUP BY VoucherType"
                            End If
                        Else
                            If TDataReader("drcr") = "Dr" Or TDataReader("drcr") = "To" Then
                                strQuery = "SELECT ledgername, sum(credit) CrAmt, SUM(debit) DrAmt, ledgerid FROM TransData WHERE drcr <> @DrCr and entryrefno=@EntryRefNo and vouchertype =@VoucherType and VoucherType=@VoucherType and CompID =@CompID and year=@Year GROUP BY Ledgername, ledgerid"
                            Else
                                strQuery = "SELECT ledgername, sum(debit) DrAmt, SUM(credit) CrAmt, ledgerid FROM TransData WHERE drcr <> @DrCr and entryrefno=@EntryRefNo and vouchertype =@VoucherType and VoucherType=@VoucherType and CompID =@CompID and year=@Year GROUP BY Ledgername, ledgerid"
                            End If

                        End If
                        Dim tcm As SqlClient.SqlCommand
                        Dim tDataReader1 As SqlDataReader
                        tcm = New SqlClient.SqlCommand(strQuery, MyCon)
                        ' Passing this row's own drcr value and filtering on drcr <> @DrCr returns
                        ' only the other side of the same entry reference and voucher type. For
                        ' example, a "Dr" cash line brings back the sums of its "Cr" and "By"
                        ' lines.
                        tcm.Parameters.AddWithValue("@DrCr", TDataReader("drcr"))
                        tcm.Parameters.AddWithValue("@EntryRefNo", TDataReader("entryrefno"))
                        tcm.Parameters.AddWithValue("@VoucherType", TDataReader("vouchertype"))
                        tcm.Parameters.AddWithValue("@CompID", MyCompanyID)
                        tcm.Parameters.AddWithValue("@Year", If(CurAcYear, ""))
                        tDataReader1 = tcm.ExecuteReader()
                        If tDataReader1.HasRows Then
                            Do While tDataReader1.Read() = True
                                If Not IsPLGroup Then
                                    .Item("DetailsCol", iRow).Value = tDataReader1("vouchertype")
                                    .Item("ledgeridcol", iRow).Value = LedgerID
                                Else
                                    .Item("DetailsCol", iRow).Value = tDataReader1("ledgername")
                                    .Item("LedgerIDCol", iRow).Value = tDataReader1("LedgerID")
                                End If
                                ' Only positive sums are written, so a zero debit or credit leaves
                                ' the cell empty rather than showing 0.
                                If tDataReader1("dramt") > 0 Then
                                    .Item("debitcol", iRow).Value = tDataReader1("dramt")
                                End If
                                If tDataReader1("cramt") > 0 Then
                                    .Item("creditcol", iRow).Value = tDataReader1("cramt")
                                End If

                                ' FindBalance runs only after this row's debit and credit cells
                                ' are filled, so the running balance includes them.
                                .Item("balanceCol", iRow).Value = FindBalance(iRow)
                                .Item("TransIDCol", iRow).Value = TDataReader("transid")
                                .Item("Vouchertypecol", iRow).Value = TDataReader("VoucherType")
                                .Item("entryrefnocol", iRow).Value = TDataReader("entryrefno")
                                .Item("entrydirectlycol", iRow).Value = TDataReader("entrydirectly")
                                .Item("Detailscol1", iRow).Value = TDataReader("Narration")
                                .Item("vouchernamecol", iRow).Value = TDataReader("vouchername")
                                ' The narration row follows the amount row. It carries the same
                                ' voucher fields but no amounts, so it contributes nothing to the
                                ' column totals below.
                                iRow = iRow + 1
                                .Rows.Add()
                                .Item("DetailsCol", iRow).Value = "V.No:" & TDataReader("entryrefno") & "/ " & TDataReader("Narration")
                                .Item("Detailscol1", iRow).Value = TDataReader("Narration")
                                .Item("Vouchertypecol", iRow).Value = TDataReader("VoucherType")
                                .Item("entryrefnocol", iRow).Value = TDataReader("entryrefno")
                                .Item("entrydirectlycol", iRow).Value = TDataReader("entrydirectly")
                                If Not IsPLGroup Then
                                    .Item("LedgerIDCol", iRow).Value = LedgerID
                                Else
                                    .Item("LedgerIDCol", iRow).Value = tDataReader1("LedgerID")
                                End If
                                .Item("vouchernamecol", iRow).Value = TDataReader("vouchername")
                                ' DoEvents lets the form process pending window messages during a
                                ' long load.
                                My.Application.DoEvents()
                            Loop
                        End If
                        tDataReader1.Close()
                        ' Moves past the row just written so the next entry starts on a fresh row.
                        iRow = iRow + 1
                    End With
                Loop
            End If
        End Using
        Dim DRTotal1 As Decimal
        Dim CRTotal1 As Decimal
        ' The loop covers every grid row, including the opening balance row. CRTotal1 collects the
        ' DebitCol values and DRTotal1 the CreditCol values, exactly as the names stand.
        For i As Integer = 0 To TransDataDataGridView.RowCount - 1
            CRTotal1 += Me.TransDataDataGridView.Item("DebitCol", i).Value
            DRTotal1 += Me.TransDataDataGridView.Item("CreditCol", i).Value
        Next
        ' Without UseCrDrInEntries, Label1 shows the DebitCol total and Label2 the CreditCol
        ' total. Label3 shows the excess when debits are larger and Label4 when credits are
        ' larger. For example, debits of 500 and credits of 300 show 200 in Label3 with Label4
        ' hidden.
        If Not UseCrDrInEntries Then
            Label1.Text = GetLabelAlign(Me.Label1, Me.Label1.Left, Me.Label1.Width, CRTotal1, True)
            Label2.Text = GetLabelAlign(Me.Label2, Me.Label2.Left, Me.Label2.Width, DRTotal1, True)
            If CRTotal1 > DRTotal1 Then
                Label3.Visible = True
                Label4.Visible = False
                Label3.Text = GetLabelAlign(Me.Label3, Me.Label3.Left, Me.Label3.Width, CRTotal1 - DRTotal1, True)
            ElseIf DRTotal1 > CRTotal1 Then
                Label4.Visible = True
                Label3.Visible = False
                Label4.Text = GetLabelAlign(Me.Label4, Me.Label4.Left, Me.Label4.Width, DRTotal1 - CRTotal1, True)
            Else
                ' When the totals are equal, both difference labels are reset to "0.00" and
                ' hidden, so no stale difference remains from an earlier load.
                Label4.Text = GetLabelAlign(Me.Label4, Me.Label4.Left, Me.Label4.Width, "0.00", True)
                Label3.Text = GetLabelAlign(Me.Label3, Me.Label3.Left, Me.Label3.Width, "0.00", True)
                Label4.Visible = False
                Label3.Visible = False
            End If

        Else

            ' With UseCrDrInEntries the label pairs swap. Label2 shows the DebitCol total and
            ' Label1 the CreditCol total, and Label4 or Label3 takes the excess. With debits of
            ' 500 and credits of 300, Label4 stays hidden and Label3 shows 200.
            Label2.Text = GetLabelAlign(Me.Label2, Me.Label2.Left, Me.Label2.Width, CRTotal1, True)
            Label1.Text = GetLabelAlign(Me.Label1, Me.Label1.Left, Me.Label1.Width, DRTotal1, True)
            If CRTotal1 > DRTotal1 Then

                Label4.Visible = True
                Label3.Visible = False
                Label4.Text = GetLabelAlign(Me.Label4, Me.Label4.Left, Me.Label4.Width, CRTotal1 - DRTotal1, True)
            ElseIf DRTotal1 > CRTotal1 Then
                Label3.Visible = True
                Label4.Visible = False
                Label3.Text = GetLabelAlign(Me.Label3, Me.Label3.Left, Me.Label3.Width, DRTotal1 - CRTotal1, True)
            Else
                Label4.Text = GetLabelAlign(Me.Label4, Me.Label4.Left, Me.Label4.Width, "0.00", True)
                Label3.Text = GetLabelAlign(Me.Label3, Me.Label3.Left, Me.Label3.Width, "0.00", True)
                Label4.Visible = False
                Label3.Visible = False
            End If
        End If

    End Sub

    ''' <summary>
    ''' Builds the monthly view, with one row per calendar month that has entries for the ledger in
    ''' the date range, followed by a yellow totals row. It then starts or queues the chart work.
    ''' </summary>
    Private Sub LoadMonthlyCashDBContent(ByVal ExFrDate As Date, ByVal ExToDate As Date)
        PanelControl1.Visible = True

        Dim FrDate As Date = ExFrDate
        Dim iRow As Integer
        Dim ToDate As Date = ExToDate
        iRow = Me.DataGridView1.RowCount
        Dim MyConnectionString As String
        MyConnectionString = ConfigurationManager.AppSettings("MyConnectionString")
        Using MyCon As New SqlConnection(MyConnectionString)
            MyCon.Open()
            Dim CmdStr As String
            Dim cmd As SqlClient.SqlCommand
            Dim TDataReader As SqlDataReader
            ' Returns only distinct year and month pairs in chronological order, so a month with
            ' many entries still produces a single grid row.
            CmdStr = "SELECT month(date) as MDate, year(date)as YDate FROM TransData WHERE CompID =@CompID and year=@Year and date >= @FrDate and date <= @ToDate and ledgerid=@LedgerID and ledgername=@LedgerName GROUP BY YEAR(Date), MONTH(Date) ORDER BY YEAR(Date), MONTH(Date)"

            cmd = New SqlClient.SqlCommand(CmdStr, MyCon)
            cmd.Parameters.AddWithValue("@CompID", MyCompanyID)
            cmd.Parameters.AddWithValue("@Year", If(CurAcYear, ""))
            cmd.Parameters.AddWithValue("@FrDate", FrDate.Date)
            cmd.Parameters.AddWithValue("@ToDate", ToDate.Date)
            cmd.Parameters.AddWithValue("@LedgerID", LedgerID)
            cmd.Parameters.AddWithValue("@LedgerName", If(TextEdit1.Text, ""))
            TDataReader = cmd.ExecuteReader()
            If TDataReader.HasRows Then
                Do While TDataReader.Read() = True
                    Dim MStr As String
                    ' The month sums filter by year and month number rather than by @FrDate and
                    ' @ToDate, so each row covers the whole calendar month within the company,
                    ' accounting year and ledger.
                    MStr = "SELECT sum(credit) as CrTot, Sum(Debit) as DrTot FROM TransData WHERE CompID =@CompID and year=@Year and year(date) = @YDate and month(date) = @MDate and ledgerid=@LedgerID and ledgername=@LedgerName"
                    Dim mdr As SqlDataReader
                    Dim mcmd As SqlClient.SqlCommand
                    mcmd = New SqlClient.SqlCommand(MStr, MyCon)
                    mcmd.Parameters.AddWithValue("@CompID", MyCompanyID)
                    mcmd.Parameters.AddWithValue("@Year", If(CurAcYear, ""))
                    mcmd.Parameters.AddWithValue("@YDate", TDataReader("ydate"))
                    mcmd.Parameters.AddWithValue("@MDate", TDataReader("mdate"))
                    mcmd.Parameters.AddWithValue("@LedgerID", LedgerID)
                    mcmd.Parameters.AddWithValue("@LedgerName", If(TextEdit1.Text, ""))
                    mdr = mcmd.ExecuteReader()
                    If mdr.HasRows Then
                        Do While mdr.Read() = True
                            With DataGridView1
                                .Rows.Add()
                                ' The date is built from the year and month numbers, so it does not
                                ' depend on the culture's date order. "MMMM" gives the full month
                                ' name in the current culture.
                                .Item("monthcol", iRow).Value = Format(New Date(CInt(TDataReader("ydate")), CInt(TDataReader("mdate")), 1), "MMMM")
                                ' mcreditcol receives the debit sum and mdebitcol the credit sum,
                                ' as written here. FindBalanceMView reads them after both cells
                                ' are set.
                                .Item("mcreditcol", iRow).Value = FormatNumber(mdr("drtot"), 2)
                                .Item("mdebitcol", iRow).Value = FormatNumber(mdr("crtot"), 2)
                                .Item("mbalancecol", iRow).Value = FormatNumber(FindBalanceMView(iRow), 2)
                                .Item("fromdatecol", iRow).Value = Format(New Date(CInt(TDataReader("ydate")), CInt(TDataReader("mdate")), 1), CSDateFormat)
                                ' The last day comes from DaysInMonth, so month 2 of a leap year
                                ' ends on the 29th and month 4 ends on the 30th.
                                .Item("todatecol", iRow).Value = Format(New Date(CInt(TDataReader("ydate")), CInt(TDataReader("mdate")), DateTime.DaysInMonth(CInt(TDataReader("ydate")), CInt(TDataReader("mdate")))), CSDateFormat)
                                iRow = iRow + 1
                            End With
                        Loop
                    End If
                    mdr.Close()

                Loop
            End If
        End Using
        ' The sum includes row 0, the opening balance, along with every month row. CRTotal1 takes
        ' mDebitCol and DRTotal1 takes mCreditCol.
        Dim CRTotal1 As Decimal
        Dim DRTotal1 As Decimal
        For i As Integer = 0 To Me.DataGridView1.RowCount - 1
            CRTotal1 += Me.DataGridView1.Item("mDebitCol", i).Value
            DRTotal1 += Me.DataGridView1.Item("mCreditCol", i).Value
        Next
        ' The totals row is appended after summing, so its own values never enter the sum. It is
        ' addressed as RowCount - 1 and highlighted yellow.
        With DataGridView1
            .Rows.Add()
            .Item("mdebitcol", .RowCount - 1).Value = FormatNumber(CRTotal1, 2)
            .Item("mcreditcol", .RowCount - 1).Value = FormatNumber(DRTotal1, 2)
            .Item("mdebitcol", .RowCount - 1).Style.BackColor = Color.Yellow

            .Item("mcreditcol", .RowCount - 1).Style.BackColor = Color.Yellow
        End With

        ' RunWorkerAsync throws if BackgroundWorker1 is still busy from an earlier call, so the
        ' chart then waits for it.
        If BackgroundWorker1.IsBusy Then ChartPending = True Else BackgroundWorker1.RunWorkerAsync(1)
    End Sub

    ''' <summary>
    ''' Runs any given SQL text and returns True only when exactly one row comes back. Zero rows or
    ''' more than one row give False, and every row is read even after the count passes one.
    ''' </summary>
    Private Function IsSingleRecord(ByVal SQLQry As String) As Boolean
        Dim iRecord As Integer = 0

        Dim MyConnectionString As String
        MyConnectionString = ConfigurationManager.AppSettings("MyConnectionString")
        Using MyCon As New SqlConnection(MyConnectionString)
            MyCon.Open()
            Dim cmd As SqlClient.SqlCommand
            Dim LDataReader As SqlDataReader
            cmd = New SqlClient.SqlCommand(SQLQry, MyCon)
            ' CloseConnection closes the connection together with the reader, and the Using block
            ' disposes the connection in either case.
            LDataReader = cmd.ExecuteReader(CommandBehavior.CloseConnection)
            With LDataReader
                If .HasRows Then
                    Do While .Read()
                        iRecord = iRecord + 1
                    Loop
                End If
            End With
        End Using

        If iRecord = 1 Then
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Starts a ledger load. It clears the grid for the current view, puts the opening balance as
    ''' of DateEdit1 in row 0, then calls the matching loader for the DateEdit1 to DateEdit2 range.
    ''' </summary>
    Private Sub LedgerOpBalance(ByVal ExLEdgerID As Integer)
        Dim strDrCr As String = ""
        Dim Balance As Decimal = Nothing
        ' ShowLedgerMonthlyView selects the target: TransDataDataGridView for entries or
        ' DataGridView1 for monthly totals. Each branch writes to its own column names.
        If Not ShowLedgerMonthlyView Then
            With TransDataDataGridView
                .Rows.Clear()
                .Rows.Add()
                .Item("detailscol", 0).Value = "Opening Balance...."
                If Not IsCashGroup Then
                    ' The loop keeps only the last pair returned, with the amount as key and the
                    ' side as value. FormatNumber rounds the amount to two places before the text
                    ' is stored back into the Decimal Balance.
                    For Each pair As KeyValuePair(Of Decimal, String) In CurBalance.PreLedBalance(ExLEdgerID, DateEdit1.DateTime)
                        Balance = FormatNumber(pair.Key, 2)
                        strDrCr = pair.Value
                    Next

                    ' The amount goes into the debit or credit cell by its side. A side other than
                    ' "Dr" or "Cr", including the empty default when no pair is returned, leaves
                    ' row 0 with only its label.
                    If strDrCr = "Dr" Then
                        .Item("debitcol", 0).Value = Balance
                    ElseIf strDrCr = "Cr" Then
                        .Item("creditcol", 0).Value = Balance
                    End If
                Else
                    ' Cash groups take their opening figure from PreCashBalance instead of
                    ' PreLedBalance, with the same key and value layout.
                    For Each kvp In CurBalance.PreCashBalance(ExLEdgerID, DateEdit1.DateTime)
                        Balance = FormatNumber(kvp.Key, 2)
                        strDrCr = kvp.Value
                    Next


                    If strDrCr = "Cr" Then
                        .Item("creditcol", 0).Value = Balance
                    ElseIf strDrCr = "Dr" Then
                        .Item("debitcol", 0).Value = Balance
                    End If

                End If
            End With
            ' The loader is called only after row 0 exists, because it starts appending at the
            ' grid's current row count.
            If Not IsCashGroup Then
                Call LoadExceptCashDBContentVourcherType(DateEdit1.DateTime, DateEdit2.DateTime)
            Else
                Call LoadCashDBContentVoucherType(DateEdit1.DateTime, DateEdit2.DateTime)
            End If
        Else
            ' The monthly branch writes the opening balance into row 0 of DataGridView1.
            ' LoadMonthlyCashDBContent then includes that row in its column totals.
            With Me.DataGridView1
                .Rows.Clear()
                .Rows.Add()
                .Item("mdetailscol", 0).Value = "Opening Balance...."
                If Not IsCashGroup Then
                    For Each pair As KeyValuePair(Of Decimal, String) In CurBalance.PreLedBalance(ExLEdgerID, DateEdit1.DateTime)
                        Balance = FormatNumber(pair.Key, 2)
                        strDrCr = pair.Value
                    Next

                    If strDrCr = "Dr" Then
                        .Item("mdebitcol", 0).Value = Balance
                    ElseIf strDrCr = "Cr" Then
                        .Item("mcreditcol", 0).Value = Balance
                    End If
                Else
                    For Each kvp In CurBalance.PreCashBalance(ExLEdgerID, DateEdit1.DateTime)
                        Balance = FormatNumber(kvp.Key, 2)
                        strDrCr = kvp.Value
                    Next
                    If strDrCr = "Cr" Then
                        .Item("mcreditcol", 0).Value = Balance
                    ElseIf strDrCr = "Dr" Then
                        .Item("mdebitcol", 0).Value = Balance
                    End If
                End If
            End With
            ' Cash groups go to LoadMonthlyCashDBContent, and every other group goes to
            ' LoadMonthlyExceptCashDBContent, with the same two dates.
            If Not IsCashGroup Then
                Call LoadMonthlyExceptCashDBContent(DateEdit1.DateTime, DateEdit2.DateTime)
            Else
                Call LoadMonthlyCashDBContent(DateEdit1.DateTime, DateEdit2.DateTime)
            End If

        End If
    End Sub
End Class
