' Builds a plain-text ledger report for every listed ledger, or only the checked ones, of the
' current company and accounting year. It shows the report in a preview panel, writes it to
' AllLedger.txt in the temp folder, and can print or save that text. DataLoad fills the checked
' list from the database. SimpleButton1_Click then walks that list: it seeds each ledger's totals
' from PreLedBalance or PreCashBalance, reads its TransData rows in the chosen date range, and
' looks up the other side of each voucher. Output builds up in PStr, with DayBookHeader and
' DayBookFooter framing ledgers and pages, while PageNo, TempPageNo and a local line counter
' decide where form feeds go. Each ledger's starting page is stored in ComboBoxEdit1 so that
' MakeIndexPage can build an optional index placed in front of the report.
Imports System.Windows.Forms
Imports System.IO
Imports System.Data.SqlClient
Imports System.Configuration
Public Class AllLedgerPrint
    ''' <summary>
    ''' PStr collects the report body and IndexStr the index pages. Both are cleared in LoadSettings
    ''' and at the start of each build, so text from an earlier run never carries over.
    ''' </summary>
    Dim PStr As String = "", IndexStr As String = ""
    ''' <summary>
    ''' Set for each ledger from IsCashGrp during a build. It decides which opening-balance helper
    ''' and which transaction-printing branch is used for that ledger.
    ''' </summary>
    Dim IsCashGroup As Boolean = False
    ''' <summary>
    ''' PageNo is the page currently being filled and starts at 1 for each build. TempPageNo holds
    ''' the page number the last header was printed for; DayBookHeader sets it. Comparing it with
    ''' PageNo decides whether a header repeats the company lines (counted as 10 lines) or leaves
    ''' them out (7).
    ''' </summary>
    Dim PageNo As Integer = 0, TempPageNo As Integer = 0
#Region "Custom Code Zone"
    ''' <summary>
    ''' Resets the report state and refills the ledger list sorted by name. It then limits both date
    ''' editors to the range held in CSFromDate and CSToDate and preselects that whole range. It
    ''' runs on load and again after the refresh button rebuilds the form.
    ''' </summary>
    Private Sub LoadSettings()
        Me.Text = FText("All Ledger Print")
        PStr = ""
        IndexStr = ""
        PageNo = 0
        DataLoad(1)
        DateEdit1.Properties.MinValue = CSFromDate
        DateEdit1.Properties.MaxValue = CSToDate

        DateEdit2.Properties.MinValue = CSFromDate
        DateEdit2.Properties.MaxValue = CSToDate
        ' The bounds go through CSDateFormat text and back through CDate, so the editors hold only
        ' what that format keeps of each date.
        DateEdit1.DateTime = CDate(Format(CSFromDate, CSDateFormat))
        DateEdit2.DateTime = CDate(Format(CSToDate, CSDateFormat))
    End Sub

#End Region

#Region "Form Action"
    ''' <summary>
    ''' Closing the form, the toolbar exit button, the Exit menu item and Escape all take the same
    ''' path: dispose the form, then call FlushMemory.
    ''' </summary>
    Private Sub AllLedgerPrint_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
        FlushMemory()
    End Sub

    Private Sub AllLedgerPrint_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadSettings()
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        Me.Dispose()
        FlushMemory()
    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Dispose()
        FlushMemory()
    End Sub

    ''' <summary>
    ''' Each tick flips the status label's visibility, so it blinks at the timer's interval.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        If Not ToolStripStatusLabel1.Visible Then
            ToolStripStatusLabel1.Visible = True
        Else
            ToolStripStatusLabel1.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Tab is replaced by Keys.None before the base class sees it, so the form's own Tab-order move
    ''' does not happen. Focus moves through the KeyDown handlers instead, which pass Enter along
    ''' DateEdit1, DateEdit2, RadioGroup1, RadioGroup2, CheckEdit1 and SimpleButton1. Escape
    ''' disposes the form and still hands the key to the base class.
    ''' </summary>
    Protected Overrides Function ProcessDialogKey(ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If keyData = Keys.Tab Then
            keyData = Keys.None
        ElseIf keyData = Keys.Escape Then
            Me.Dispose()
            FlushMemory()
        End If
        Return (MyBase.ProcessDialogKey(keyData))
    End Function
#End Region
    ''' <summary>
    ''' Refills the checked list with each ledger that has a TransData row for CurAcYear and
    ''' MyCompanyID, or a positive opening balance in LedgerMastYear for that year and company, and
    ''' checks every item. SortType sets the order: 1 by ledger name, 2 by the ledger's sortno
    ''' column, 3 by its group's sort number. Callers in this form pass only 1, 2 or 3. Earlier
    ''' check marks are lost. The function returns Nothing.
    ''' </summary>
    Private Function DataLoad(ByVal SortType As Byte)
        ' Cleared first so that reloading or switching the sort order never duplicates entries.
        CheckedListBoxControl1.Items.Clear()
        Dim myConnectionString As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using myConnection As New SqlConnection(myConnectionString)
            myConnection.Open()
            Dim MasCmdText As String = ""
            If SortType = 1 Then
                ' A ledger qualifies through either subquery. GROUP BY in the TransData subquery
                ' yields each ledger ID once, however many rows it has.
                MasCmdText = "SELECT LedgerName, LedgerID FROM LedgerMast WHERE (" & _
                                 "LedgerID IN (SELECT TransData.LedgerID FROM TransData WHERE (TransData.Year = @Year) AND " & _
                                 "(TransData.CompID =@CompID) GROUP BY TransData.LedgerID)) OR " & _
                                 "(LedgerID IN (SELECT LedgerID FROM LedgerMastYear WHERE (Year = @Year) AND (CompID =@CompID) AND " & _
                                 "(OpBalance > 0))) ORDER BY LedgerName"
            ElseIf SortType = 2 Then
                MasCmdText = "SELECT LedgerName, LedgerID FROM LedgerMast WHERE (" & _
                                 "LedgerID IN (SELECT TransData.LedgerID FROM TransData WHERE (TransData.Year = @Year) AND " & _
                                 "(TransData.CompID =@CompID) GROUP BY TransData.LedgerID)) OR " & _
                                 "(LedgerID IN (SELECT LedgerID FROM LedgerMastYear WHERE (Year = @Year) AND (CompID =@CompID) AND " & _
                                 "(OpBalance > 0))) ORDER BY sortno"
            ElseIf SortType = 3 Then
                ' GrpMast is joined only to order the list by each ledger's group sort number; the
                ' selection rule is the same as for the other two orders.
                MasCmdText = "SELECT LedgerName, LedgerID FROM LedgerMast INNER JOIN GrpMast ON LedgerMast.GroupID = GrpMast.GroupID WHERE (" & _
                                 "LedgerID IN (SELECT TransData.LedgerID FROM TransData WHERE (TransData.Year = @Year) AND " & _
                                 "(TransData.CompID =@CompID) GROUP BY TransData.LedgerID)) OR " & _
                                 "(LedgerID IN (SELECT LedgerID FROM LedgerMastYear WHERE (Year = @Year) AND (CompID =@CompID) AND " & _
                                 "(OpBalance > 0))) ORDER BY GrpMast.Sortno"
            End If
            Dim MasCmd As New SqlCommand(MasCmdText, myConnection)
            ' Year and company are each bound once as parameters, and that one value serves every
            ' place the name occurs in the text.
            MasCmd.Parameters.AddWithValue("@Year", CurAcYear)
            MasCmd.Parameters.AddWithValue("@CompID", MyCompanyID)
            ' With no rows the list simply stays empty, and the check loop below is skipped.
            Dim MasDataReader As SqlDataReader = MasCmd.ExecuteReader()
            If MasDataReader.HasRows Then
                With MasDataReader
                    While MasDataReader.Read()
                        ' Each item stores the ledger ID as its value and the ledger name as its
                        ' description. The report reads both: the ID for balance and header
                        ' lookups, the name to match TransData.ledgername.
                        CheckedListBoxControl1.Items.Add(.Item("ledgerid"), .Item("ledgername"))
                    End While
                End With
                ' New items start checked, so "print checked" right after a load prints every
                ' listed ledger.
                For i As Integer = 0 To CheckedListBoxControl1.Items.Count - 1
                    CheckedListBoxControl1.Items.Item(i).CheckState = CheckState.Checked
                Next
            End If
        End Using
        DataLoad = Nothing
    End Function
    ''' <summary>
    ''' Rebuilds the form from scratch: disposes the designer components and every child control,
    ''' re-runs InitializeComponent, then LoadSettings. The loop always takes index 0 because
    ''' disposing a WinForms control removes it from its parent's Controls collection, which shrinks
    ''' until it is empty.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Me.components.Dispose()
        Do While Me.Controls.Count > 0
            Me.Controls(0).Dispose()
        Loop
        Me.Controls.Clear()
        InitializeComponent()
        LoadSettings()
    End Sub

    Private Sub RefreshToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RefreshToolStripMenuItem.Click
        ' The Refresh menu item only forwards to the refresh toolbar button, so both share one
        ' code path.
        ToolStripButton1.PerformClick()
    End Sub

    Private Sub PrintToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintToolStripMenuItem.Click
        ' Print in the menu goes through ToolStripButton2 to SimpleButton1, which builds and
        ' previews the report. Sending the text to the printer is done by SimpleButton4.
        ToolStripButton2.PerformClick()
    End Sub

    ''' <summary>
    ''' One step of the Enter-driven focus chain, from the selection group to the print-mode group.
    ''' </summary>
    Private Sub RadioGroup1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles RadioGroup1.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            RadioGroup2.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Applies a bulk selection to the ledger list: index 0 checks every item, 1 unchecks every
    ''' item, 2 inverts each item's state. With an empty list nothing happens.
    ''' </summary>
    Private Sub RadioGroup1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioGroup1.SelectedIndexChanged
        If CheckedListBoxControl1.Items.Count > 0 Then
            If RadioGroup1.SelectedIndex = 0 Then
                For i As Integer = 0 To CheckedListBoxControl1.Items.Count - 1
                    CheckedListBoxControl1.Items.Item(i).CheckState = CheckState.Checked
                Next
            ElseIf RadioGroup1.SelectedIndex = 1 Then
                For i As Integer = 0 To CheckedListBoxControl1.Items.Count - 1
                    CheckedListBoxControl1.Items.Item(i).CheckState = CheckState.Unchecked
                Next
            ElseIf RadioGroup1.SelectedIndex = 2 Then
                ' Inverting goes item by item, so a list with three checked and two unchecked
                ' ledgers ends with two checked and three unchecked.
                For i As Integer = 0 To CheckedListBoxControl1.Items.Count - 1
                    If CheckedListBoxControl1.Items.Item(i).CheckState = CheckState.Checked Then
                        CheckedListBoxControl1.Items.Item(i).CheckState = CheckState.Unchecked
                    Else
                        CheckedListBoxControl1.Items.Item(i).CheckState = CheckState.Checked
                    End If
                Next
            End If
        End If
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        ' The print toolbar button only clicks SimpleButton1, the report builder.
        SimpleButton1.PerformClick()
    End Sub

    ''' <summary>
    ''' Builds the whole report. RadioGroup2 index 0 prints every ledger in the list whatever its
    ''' check state; index 1 prints only the checked ones. For each ledger it seeds TotDr or TotCr
    ''' with the opening balance and prints a header before the first transaction. Each counterpart
    ''' row then gives a detail line plus a narration line, and a page break comes whenever the line
    ''' count reaches 50. A closing footer ends each ledger. The optional index goes in front, and
    ''' the result is sent to TextBox1 and to AllLedger.txt in the temp folder.
    ''' </summary>
    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        ' Users without the RPrint right for this form get a message, and nothing is built.
        If HaveRight(Me.Name, "RPrint") = False Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.OkOnly + MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If
        ' The index list must be cleared here because MakeIndexPage reads every entry it holds.
        ' Setting TempPageNo to 0 while PageNo starts at 1 makes the first header include the
        ' company lines.
        PStr = "" : IndexStr = ""
        TempPageNo = 0
        ComboBoxEdit1.Properties.Items.Clear()
        ComboBoxEdit1.Text = ""
        PageNo = 1
        Dim TotDr, TotCr, PreBalance As Decimal
        Dim PreBalType As String
        ' IsNewLedger is set at the start of each ledger and cleared after that ledger's first
        ' header. It decides whether a header shows an opening balance or a Brought Forward line.
        Dim IsNewLedger As Boolean
        ' LineCnt counts the lines printed on the current page and is a Byte. Headers, detail
        ' lines and footers add to it, and only a page break resets it to 0.
        Dim LineCnt As Byte = 0

        'Progress View [Begin]
        Dim RowCnt As Integer
        ' The running totals start at zero. From then on they carry each ledger's opening balance
        ' plus every amount printed for it, until the ledger's final footer.
        TotDr = 0
        TotCr = 0
        PreBalance = 0
        PreBalType = ""
        IsNewLedger = False
        ProgressBarControl1.Properties.Step = 1
        ProgressBarControl1.Properties.PercentView = True
        ProgressBarControl1.Visible = True
        ProgressBarControl1.Properties.Minimum = 0
        ProgressBarControl1.Position = 0
        ' The progress maximum is the item count minus one when every ledger is printed, and the
        ' number of checked items otherwise. PerformStep runs once for each list item in both
        ' loops.
        If RadioGroup2.SelectedIndex = 0 Then
            ProgressBarControl1.Properties.Maximum = CheckedListBoxControl1.Items.Count - 1
        Else
            RowCnt = 0
            For i As Integer = 0 To CheckedListBoxControl1.Items.Count - 1
                If CheckedListBoxControl1.Items.Item(i).CheckState = CheckState.Checked Then
                    RowCnt += 1
                End If
            Next
            ProgressBarControl1.Properties.Maximum = RowCnt
        End If
        'Progress View [End]
        If RadioGroup2.SelectedIndex = 0 Then
            For i As Integer = 0 To CheckedListBoxControl1.Items.Count - 1
                ' Every list item starts a new ledger. From the second item on, the previous
                ' ledger is closed with its final footer and its totals are reset before this
                ' ledger's opening balance is loaded.
                IsNewLedger = True
                If i > 0 Then
                    PStr += DayBookFooter(True, TotDr, TotCr)
                    TotDr = 0 : TotCr = 0
                    ' That final footer is counted as four lines in this loop.
                    LineCnt += 4
                End If

                ' Cash-group ledgers take their opening figure from PreCashBalance and use a
                ' separate printing branch below.
                IsCashGroup = IsCashGrp(CType(CheckedListBoxControl1.Items.Item(i).Value, Integer))

                If IsCashGroup = False Then
                    ' The helper returns a dictionary of balance to Dr/Cr type. The loop keeps the
                    ' last pair it meets, rounded through CSGenDecNos. A Dr balance seeds TotDr
                    ' and a Cr balance seeds TotCr. For example, an opening of 2500 Dr makes TotDr
                    ' 2500 with TotCr at 0. That figure then appears as the opening line and is
                    ' part of the ledger's totals and closing balance.
                    Dim MyRetDic As Dictionary(Of Decimal, String) = PreLedBalance(CType(CheckedListBoxControl1.Items.Item(i).Value, Integer), DateEdit1.DateTime)
                    For Each Kvp As KeyValuePair(Of Decimal, String) In MyRetDic
                        PreBalance = CType(Format(Kvp.Key, CSGenDecNos), Decimal)
                        PreBalType = Kvp.Value
                    Next Kvp
                    If PreBalType = "Dr" Then
                        TotDr = PreBalance
                    ElseIf PreBalType = "Cr" Then
                        TotCr = PreBalance
                    End If
                Else
                    ' Cash-group ledgers handle the returned pair the same way; only the helper
                    ' that computes it differs.
                    Dim MyRetDic As Dictionary(Of Decimal, String) = PreCashBalance(CType(CheckedListBoxControl1.Items.Item(i).Value, Integer), DateEdit1.DateTime)
                    For Each Kvp As KeyValuePair(Of Decimal, String) In MyRetDic
                        PreBalance = CType(Format(Kvp.Key, CSGenDecNos), Decimal)
                        PreBalType = Kvp.Value
                    Next Kvp
                    If PreBalType = "Dr" Then
                        TotDr = PreBalance
                    ElseIf PreBalType = "Cr" Then
                        TotCr = PreBalance
                    End If
                End If
                ' Records the ledger's name with the page it starts on, before any header is
                ' printed; MakeIndexPage turns these entries into the index. The entry is added
                ' even when nothing is printed for the ledger.
                ComboBoxEdit1.Properties.Items.Add(New LedList(CheckedListBoxControl1.Items.Item(i).Description, PageNo))
                If IsCashGroup = False Then
                    ' A new connection is opened for each ledger and disposed at the end of that
                    ' ledger's block.
                    Dim myConnectionString As String = ConfigurationManager.AppSettings("MyConnectionString")
                    Using myConnection As New SqlConnection(myConnectionString)
                        myConnection.Open()
                        ' Selects this ledger's rows between the two chosen dates, matching both
                        ' ID and name. Rows come in date order, then TransID order, so the running
                        ' totals follow the order of entry.
                        Dim DayBCmdText As String = "SELECT * FROM TransData WHERE CompID =@CompID and year=@Year" & _
                                                   " and date >= @FromDate" & _
                                                   " and date <= @ToDate" & _
                                                   " and ledgerid=@LedgerID" & _
                                                   " and ledgername=@LedgerName" & _
                                                   " ORDER BY Date, TransID"
                        Dim DayBCmd As New SqlCommand(DayBCmdText, myConnection)
                        DayBCmd.Parameters.AddWithValue("@CompID", MyCompanyID)
                        DayBCmd.Parameters.AddWithValue("@Year", CurAcYear)
                        ' The dates are sent as month-first text, which SQL Server converts when
                        ' comparing with the date column.
                        DayBCmd.Parameters.AddWithValue("@FromDate", Format(DateEdit1.DateTime, "MM/dd/yyyy"))
                        DayBCmd.Parameters.AddWithValue("@ToDate", Format(DateEdit2.DateTime, "MM/dd/yyyy"))
                        DayBCmd.Parameters.AddWithValue("@LedgerID", CType(CheckedListBoxControl1.Items.Item(i).Value, Integer))
                        DayBCmd.Parameters.AddWithValue("@LedgerName", CheckedListBoxControl1.Items.Item(i).Description)
                        Dim DayBDataReader As SqlDataReader = DayBCmd.ExecuteReader()
                        ' A ledger with transactions gets its header only just before its first
                        ' row, so the header already shows the opening figure held in TotDr or
                        ' TotCr.
                        If DayBDataReader.HasRows Then
                            With DayBDataReader
                                While DayBDataReader.Read()
                                    ' A header is due at a ledger's first row (IsNewLedger) or at
                                    ' the first row after a page break (LineCnt back at 0). If
                                    ' PageNo differs from TempPageNo, the header includes the
                                    ' company name and address and counts 10 lines, otherwise 7.
                                    ' For example, the first ledger on page 1 meets TempPageNo 0
                                    ' and counts 10, while a second ledger starting lower on page
                                    ' 1 meets TempPageNo 1 and counts 7.
                                    If LineCnt = 0 Or IsNewLedger Then
                                        If PageNo <> TempPageNo Then
                                            LineCnt += 10
                                        Else
                                            LineCnt += 7
                                        End If
                                        PStr += DayBookHeader(IsNewLedger, CheckedListBoxControl1.Items.Item(i).Description, _
                                                 CType(CheckedListBoxControl1.Items.Item(i).Value, Integer), PageNo, TotDr, TotCr)
                                        ' After its first header, later headers for this ledger
                                        ' print Brought Forward with the running totals instead of
                                        ' an opening balance.
                                        IsNewLedger = False
                                    End If
                                    ' Each detail line starts with the transaction date in
                                    ' CSDateFormat, followed by the counterpart ledger name and
                                    ' the two amount columns.
                                    PStr += FT(1, Format(DayBDataReader("date"), CSDateFormat), 12)
                                    Dim SubCmdText As String = ""
                                    ' The other side of the voucher is found as the rows with the
                                    ' same entryrefno and vouchertype whose drcr differs from this
                                    ' row's. Rows marked Dr or To select credit before debit and
                                    ' sort by credit descending; the others select debit first and
                                    ' sort by debit descending. Columns are read by name later, so
                                    ' only the sort order changes what is printed.
                                    If DayBDataReader("drcr") = "Dr" Or DayBDataReader("drcr") = "To" Then
                                        SubCmdText = "SELECT ledgername, credit, debit FROM TransData WHERE drcr <> @DrCr" & _
                                            " and entryrefno=@EntryRefNo and vouchertype =@VoucherType" & _
                                            " and VoucherType=@VoucherType and CompID =@CompID and year=@Year ORDER BY credit DESC"
                                    Else
                                        SubCmdText = "SELECT ledgername, debit, credit FROM TransData WHERE drcr <> @DrCr" & _
                                            " and entryrefno=@EntryRefNo and vouchertype =@VoucherType" & _
                                            " and VoucherType=@VoucherType and CompID =@CompID and year=@Year ORDER BY debit DESC"
                                    End If
                                    ' This second reader is opened on the same connection while
                                    ' the outer reader is still open, which SqlClient allows only
                                    ' when the connection string enables multiple active result
                                    ' sets.
                                    Dim SubDayBCmd As New SqlCommand(SubCmdText, myConnection)
                                    SubDayBCmd.Parameters.AddWithValue("@DrCr", DayBDataReader("drcr"))
                                    SubDayBCmd.Parameters.AddWithValue("@EntryRefNo", DayBDataReader("entryrefno"))
                                    SubDayBCmd.Parameters.AddWithValue("@VoucherType", DayBDataReader("vouchertype"))
                                    SubDayBCmd.Parameters.AddWithValue("@CompID", MyCompanyID)
                                    SubDayBCmd.Parameters.AddWithValue("@Year", CurAcYear)
                                    Dim SubDayBDataReader As SqlDataReader = SubDayBCmd.ExecuteReader()
                                    If SubDayBDataReader.HasRows Then
                                        ' IsSingleRecord runs the same query again on its own
                                        ' connection to find out whether the voucher has exactly
                                        ' one counterpart row.
                                        If IsSingleRecord(SubCmdText, SubDayBCmd) = True Then
                                            ' With a single counterpart, its name is printed
                                            ' beside this ledger's own amounts from the outer row,
                                            ' so the totals stay those of the ledger being
                                            ' printed.
                                            SubDayBDataReader.Read()
                                            If SubDayBDataReader("ledgername") <> "" Then
                                                PStr += FT(1, SubDayBDataReader("ledgername"), 32)
                                            Else
                                                PStr += FT(32)
                                            End If
                                            ' UseCrDrInEntries puts credit in the first amount
                                            ' column and debit in the second; otherwise debit
                                            ' comes first. The header and footers follow the same
                                            ' order. A zero amount leaves its column blank and
                                            ' adds nothing to the totals.
                                            If UseCrDrInEntries = True Then
                                                If DayBDataReader("credit") > 0 Then
                                                    PStr += FT(3, Format(DayBDataReader("credit"), CSGenDecNos), 19)
                                                    TotCr += DayBDataReader("credit")
                                                Else
                                                    PStr += FT(18)
                                                End If
                                                If DayBDataReader("debit") > 0 Then
                                                    PStr += FT(3, Format(DayBDataReader("debit"), CSGenDecNos), 18)
                                                    TotDr += DayBDataReader("debit")
                                                Else
                                                    PStr += FT(18)
                                                End If
                                            Else
                                                If DayBDataReader("debit") > 0 Then
                                                    PStr += FT(3, Format(DayBDataReader("debit"), CSGenDecNos), 19)
                                                    TotDr += DayBDataReader("debit")
                                                Else
                                                    PStr += FT(18)
                                                End If
                                                If DayBDataReader("credit") > 0 Then
                                                    PStr += FT(3, Format(DayBDataReader("credit"), CSGenDecNos), 18)
                                                    TotCr += DayBDataReader("credit")
                                                Else
                                                    PStr += FT(18)
                                                End If
                                            End If
                                            ' Each counterpart line is followed by the outer row's
                                            ' narration, indented 12 spaces, so every counterpart
                                            ' adds two to LineCnt.
                                            PStr += vbCrLf : LineCnt += 1
                                            PStr += Replicate(" ", 12) & DayBDataReader("Narration") : PStr += vbCrLf : LineCnt += 1
                                        Else
                                            ' With several counterparts, each one gets its own
                                            ' line, and its amounts come from the counterpart row
                                            ' instead of the outer row.
                                            While SubDayBDataReader.Read()
                                                If SubDayBDataReader("ledgername") <> "" Then
                                                    PStr += FT(1, SubDayBDataReader("ledgername"), 32)
                                                Else
                                                    PStr += FT(32)
                                                End If
                                                If UseCrDrInEntries = True Then
                                                    ' Here the test and the printed value use opposite
                                                    ' columns of the counterpart row. When its credit is
                                                    ' positive, its debit is printed and added to TotCr.
                                                    ' When its debit is positive, its credit is printed
                                                    ' and added to TotDr.
                                                    If SubDayBDataReader("credit") > 0 Then
                                                        PStr += FT(3, Format(SubDayBDataReader("debit"), CSGenDecNos), 19)
                                                        TotCr += SubDayBDataReader("debit")
                                                    Else
                                                        PStr += FT(18)
                                                    End If
                                                    If SubDayBDataReader("debit") > 0 Then
                                                        PStr += FT(3, Format(SubDayBDataReader("credit"), CSGenDecNos), 18)
                                                        TotDr += SubDayBDataReader("credit")
                                                    Else
                                                        PStr += FT(18)
                                                    End If
                                                Else
                                                    If SubDayBDataReader("debit") > 0 Then
                                                        PStr += FT(3, Format(SubDayBDataReader("credit"), CSGenDecNos), 19)
                                                        TotDr += SubDayBDataReader("credit")
                                                    Else
                                                        PStr += FT(18)
                                                    End If
                                                    If SubDayBDataReader("credit") > 0 Then
                                                        PStr += FT(3, Format(SubDayBDataReader("debit"), CSGenDecNos), 18)
                                                        TotCr += SubDayBDataReader("debit")
                                                    Else
                                                        PStr += FT(18)
                                                    End If
                                                End If
                                                PStr += vbCrLf : LineCnt += 1
                                                PStr += Replicate(" ", 12) & DayBDataReader("Narration") : PStr += vbCrLf : LineCnt += 1
                                            End While
                                        End If
                                    End If 'SubDayBDataReader.HasRows
                                    ' The page check runs after each outer row, so a voucher with
                                    ' many counterparts can push LineCnt past 50 before the break.
                                    ' The break prints a Carried down footer with the running
                                    ' totals, moves to the next page number and resets LineCnt.
                                    ' The next row then triggers a header that brings the totals
                                    ' forward.
                                    If LineCnt >= 50 Then
                                        PStr += DayBookFooter(False, TotDr, TotCr)
                                        PageNo += 1
                                        LineCnt = 0
                                        ' Chr(12) is the ASCII form feed, so printing continues on
                                        ' a new sheet, and three blank lines come before the next
                                        ' header.
                                        PStr += Chr(12)
                                        PStr += vbCrLf : PStr += vbCrLf : PStr += vbCrLf
                                    End If
                                End While
                            End With
                        Else
                            ' A non-cash ledger with no rows in the range still gets a header
                            ' showing its opening balance, counted as 10 lines. The footer added
                            ' before the next ledger then shows that balance as its total and
                            ' closing figure.
                            If LineCnt = 0 Or IsNewLedger Then
                                PStr += DayBookHeader(IsNewLedger, CheckedListBoxControl1.Items.Item(i).Description, _
                                         CType(CheckedListBoxControl1.Items.Item(i).Value, Integer), PageNo, TotDr, TotCr)
                                LineCnt += 10
                                IsNewLedger = False
                            End If
                        End If
                    End Using
                Else
                    ' Cash-group ledgers run the same query. When the range has no rows, no header
                    ' is printed for them, and only the footer added when the next ledger starts,
                    ' or at the very end, appears.
                    Dim myConnectionString As String = ConfigurationManager.AppSettings("MyConnectionString")
                    Using myConnection As New SqlConnection(myConnectionString)
                        myConnection.Open()
                        Dim DayBCmdText As String = "SELECT * FROM TransData WHERE CompID =@CompID and year=@Year" & _
                                                   " and date >= @FromDate" & _
                                                   " and date <= @ToDate" & _
                                                   " and ledgerid=@LedgerID" & _
                                                   " and ledgername=@LedgerName" & _
                                                   " ORDER BY Date, TransID"
                        Dim DayBCmd As New SqlCommand(DayBCmdText, myConnection)
                        DayBCmd.Parameters.AddWithValue("@CompID", MyCompanyID)
                        DayBCmd.Parameters.AddWithValue("@Year", CurAcYear)
                        DayBCmd.Parameters.AddWithValue("@FromDate", Format(DateEdit1.DateTime, "MM/dd/yyyy"))
                        DayBCmd.Parameters.AddWithValue("@ToDate", Format(DateEdit2.DateTime, "MM/dd/yyyy"))
                        DayBCmd.Parameters.AddWithValue("@LedgerID", CType(CheckedListBoxControl1.Items.Item(i).Value, Integer))
                        DayBCmd.Parameters.AddWithValue("@LedgerName", CheckedListBoxControl1.Items.Item(i).Description)
                        Dim DayBDataReader As SqlDataReader = DayBCmd.ExecuteReader()
                        If DayBDataReader.HasRows Then
                            With DayBDataReader
                                While DayBDataReader.Read()
                                    ' Same header rule as in the non-cash branch: 10 lines when
                                    ' the page number has changed since the last header, 7 when it
                                    ' has not.
                                    If LineCnt = 0 Or IsNewLedger Then
                                        If PageNo <> TempPageNo Then
                                            LineCnt += 10
                                        Else
                                            LineCnt += 7
                                        End If
                                        PStr += DayBookHeader(IsNewLedger, CheckedListBoxControl1.Items.Item(i).Description, _
                                                 CType(CheckedListBoxControl1.Items.Item(i).Value, Integer), PageNo, TotDr, TotCr)
                                        IsNewLedger = False
                                    End If
                                    PStr += FT(1, Format(DayBDataReader("date"), CSDateFormat), 12)
                                    Dim SubCmdText As String = ""
                                    If DayBDataReader("drcr") = "Dr" Or DayBDataReader("drcr") = "To" Then
                                        SubCmdText = "SELECT ledgername, credit, debit FROM TransData WHERE drcr <> @DrCr" & _
                                            " and entryrefno=@EntryRefNo and vouchertype =@VoucherType" & _
                                            " and VoucherType=@VoucherType and CompID =@CompID and year=@Year ORDER BY credit DESC"
                                    Else
                                        SubCmdText = "SELECT ledgername, debit, credit FROM TransData WHERE drcr <> @DrCr" & _
                                            " and entryrefno=@EntryRefNo and vouchertype =@VoucherType" & _
                                            " and VoucherType=@VoucherType and CompID =@CompID and year=@Year ORDER BY debit DESC"
                                    End If
                                    Dim SubDayBCmd As New SqlCommand(SubCmdText, myConnection)
                                    SubDayBCmd.Parameters.AddWithValue("@DrCr", DayBDataReader("drcr"))
                                    SubDayBCmd.Parameters.AddWithValue("@EntryRefNo", DayBDataReader("entryrefno"))
                                    SubDayBCmd.Parameters.AddWithValue("@VoucherType", DayBDataReader("vouchertype"))
                                    SubDayBCmd.Parameters.AddWithValue("@CompID", MyCompanyID)
                                    SubDayBCmd.Parameters.AddWithValue("@Year", CurAcYear)
                                    Dim SubDayBDataReader As SqlDataReader = SubDayBCmd.ExecuteReader()
                                    ' Cash-group ledgers skip the single-counterpart check. Each
                                    ' counterpart row is always listed with its own credit and
                                    ' debit, tested and printed from the same column.
                                    If SubDayBDataReader.HasRows Then
                                        While SubDayBDataReader.Read()
                                            If SubDayBDataReader("ledgername") <> "" Then
                                                PStr += FT(1, SubDayBDataReader("ledgername"), 32)
                                            Else
                                                PStr += FT(32)
                                            End If
                                            If UseCrDrInEntries = True Then
                                                If SubDayBDataReader("credit") > 0 Then
                                                    PStr += FT(3, Format(SubDayBDataReader("credit"), CSGenDecNos), 19)
                                                    TotCr += SubDayBDataReader("credit")
                                                Else
                                                    PStr += FT(18)
                                                End If
                                                If SubDayBDataReader("debit") > 0 Then
                                                    PStr += FT(3, Format(SubDayBDataReader("debit"), CSGenDecNos), 18)
                                                    TotDr += SubDayBDataReader("debit")
                                                Else
                                                    PStr += FT(18)
                                                End If
                                            Else
                                                If SubDayBDataReader("debit") > 0 Then
                                                    PStr += FT(3, Format(SubDayBDataReader("debit"), CSGenDecNos), 19)
                                                    TotDr += SubDayBDataReader("debit")
                                                Else
                                                    PStr += FT(18)
                                                End If
                                                If SubDayBDataReader("credit") > 0 Then
                                                    PStr += FT(3, Format(SubDayBDataReader("credit"), CSGenDecNos), 18)
                                                    TotCr += SubDayBDataReader("credit")
                                                Else
                                                    PStr += FT(18)
                                                End If
                                            End If
                                            PStr += vbCrLf : LineCnt += 1
                                            PStr += Replicate(" ", 12) & DayBDataReader("Narration") : PStr += vbCrLf : LineCnt += 1
                                        End While
                                    End If
                                    ' Same 50-line page break, Carried down footer and form feed
                                    ' as in the non-cash branch.
                                    If LineCnt >= 50 Then
                                        PStr += DayBookFooter(False, TotDr, TotCr)
                                        PageNo += 1
                                        LineCnt = 0
                                        PStr += Chr(12)
                                        PStr += vbCrLf : PStr += vbCrLf : PStr += vbCrLf
                                    End If
                                End While
                            End With
                        End If
                    End Using
                End If
                ' The bar advances once per list item. DoEvents lets the form repaint and respond
                ' while a long build runs.
                ProgressBarControl1.PerformStep()
                ProgressBarControl1.Update()
                My.Application.DoEvents()
            Next
            ' Closes the last ledger with its Total and Closing Balance footer. An empty list
            ' still produces this footer, with zero totals.
            PStr += DayBookFooter(True, TotDr, TotCr)
            TotDr = 0 : TotCr = 0
            LineCnt += 5
        ElseIf RadioGroup2.SelectedIndex = 1 Then
            ' OutPutRow counts the ledgers actually printed in this mode. The previous ledger's
            ' closing footer is added only once a checked ledger has already been output, so
            ' unchecked items in between add no footers.
            Dim OutPutRow As Integer = 0
            For i As Integer = 0 To CheckedListBoxControl1.Items.Count - 1
                If CheckedListBoxControl1.Items.Item(i).CheckState = CheckState.Checked Then
                    IsNewLedger = True
                    If OutPutRow > 0 Then
                        PStr += DayBookFooter(True, TotDr, TotCr)
                        TotDr = 0 : TotCr = 0
                        ' In this loop the same final footer is counted as five lines.
                        LineCnt += 5
                    End If

                    ' From here on, each checked ledger is handled as in the print-all loop:
                    ' opening balance, index entry, transaction rows and page breaks.
                    IsCashGroup = IsCashGrp(CType(CheckedListBoxControl1.Items.Item(i).Value, Integer))

                    If IsCashGroup = False Then
                        ' The opening balance comes from the ledger or cash helper, keeps the last
                        ' returned pair, and seeds TotDr or TotCr.
                        Dim MyRetDic As Dictionary(Of Decimal, String) = PreLedBalance(CType(CheckedListBoxControl1.Items.Item(i).Value, Integer), DateEdit1.DateTime)
                        For Each Kvp As KeyValuePair(Of Decimal, String) In MyRetDic
                            PreBalance = CType(Format(Kvp.Key, CSGenDecNos), Decimal)
                            PreBalType = Kvp.Value
                        Next Kvp
                        If PreBalType = "Dr" Then
                            TotDr = PreBalance
                        ElseIf PreBalType = "Cr" Then
                            TotCr = PreBalance
                        End If
                    Else
                        Dim MyRetDic As Dictionary(Of Decimal, String) = PreCashBalance(CType(CheckedListBoxControl1.Items.Item(i).Value, Integer), DateEdit1.DateTime)
                        For Each Kvp As KeyValuePair(Of Decimal, String) In MyRetDic
                            PreBalance = CType(Format(Kvp.Key, CSGenDecNos), Decimal)
                            PreBalType = Kvp.Value
                        Next Kvp
                        If PreBalType = "Dr" Then
                            TotDr = PreBalance
                        ElseIf PreBalType = "Cr" Then
                            TotCr = PreBalance
                        End If
                    End If
                    ' The index entry records the current PageNo, which is the page this ledger
                    ' starts on.
                    ComboBoxEdit1.Properties.Items.Add(New LedList(CheckedListBoxControl1.Items.Item(i).Description, PageNo))
                    OutPutRow += 1
                    If IsCashGroup = False Then
                        Dim myConnectionString As String = ConfigurationManager.AppSettings("MyConnectionString")
                        Using myConnection As New SqlConnection(myConnectionString)
                            myConnection.Open()
                            Dim DayBCmdText As String = "SELECT * FROM TransData WHERE CompID =@CompID and year=@Year" & _
                                                       " and date >= @FromDate" & _
                                                       " and date <= @ToDate" & _
                                                       " and ledgerid=@LedgerID" & _
                                                       " and ledgername=@LedgerName" & _
                                                       " ORDER BY Date, TransID"
                            Dim DayBCmd As New SqlCommand(DayBCmdText, myConnection)
                            DayBCmd.Parameters.AddWithValue("@CompID", MyCompanyID)
                            DayBCmd.Parameters.AddWithValue("@Year", CurAcYear)
                            DayBCmd.Parameters.AddWithValue("@FromDate", Format(DateEdit1.DateTime, "MM/dd/yyyy"))
                            DayBCmd.Parameters.AddWithValue("@ToDate", Format(DateEdit2.DateTime, "MM/dd/yyyy"))
                            DayBCmd.Parameters.AddWithValue("@LedgerID", CType(CheckedListBoxControl1.Items.Item(i).Value, Integer))
                            DayBCmd.Parameters.AddWithValue("@LedgerName", CheckedListBoxControl1.Items.Item(i).Description)
                            Dim DayBDataReader As SqlDataReader = DayBCmd.ExecuteReader()
                            If DayBDataReader.HasRows Then
                                With DayBDataReader
                                    While DayBDataReader.Read()
                                        ' The header rule and its 10- or 7-line count match the
                                        ' print-all loop.
                                        If LineCnt = 0 Or IsNewLedger Then
                                            If PageNo <> TempPageNo Then
                                                LineCnt += 10
                                            Else
                                                LineCnt += 7
                                            End If
                                            PStr += DayBookHeader(IsNewLedger, CheckedListBoxControl1.Items.Item(i).Description, _
                                                     CType(CheckedListBoxControl1.Items.Item(i).Value, Integer), PageNo, TotDr, TotCr)
                                            IsNewLedger = False
                                        End If
                                        PStr += FT(1, Format(DayBDataReader("date"), CSDateFormat), 12)
                                        Dim SubCmdText As String = ""
                                        If DayBDataReader("drcr") = "Dr" Or DayBDataReader("drcr") = "To" Then
                                            SubCmdText = "SELECT ledgername, credit, debit FROM TransData WHERE drcr <> @DrCr" & _
                                                " and entryrefno=@EntryRefNo and vouchertype =@VoucherType" & _
                                                " and VoucherType=@VoucherType and CompID =@CompID and year=@Year ORDER BY credit DESC"
                                        Else
                                            SubCmdText = "SELECT ledgername, debit, credit FROM TransData WHERE drcr <> @DrCr" & _
                                                " and entryrefno=@EntryRefNo and vouchertype =@VoucherType" & _
                                                " and VoucherType=@VoucherType and CompID =@CompID and year=@Year ORDER BY debit DESC"
                                        End If
                                        Dim SubDayBCmd As New SqlCommand(SubCmdText, myConnection)
                                        SubDayBCmd.Parameters.AddWithValue("@DrCr", DayBDataReader("drcr"))
                                        SubDayBCmd.Parameters.AddWithValue("@EntryRefNo", DayBDataReader("entryrefno"))
                                        SubDayBCmd.Parameters.AddWithValue("@VoucherType", DayBDataReader("vouchertype"))
                                        SubDayBCmd.Parameters.AddWithValue("@CompID", MyCompanyID)
                                        SubDayBCmd.Parameters.AddWithValue("@Year", CurAcYear)
                                        Dim SubDayBDataReader As SqlDataReader = SubDayBCmd.ExecuteReader()
                                        If SubDayBDataReader.HasRows Then
                                            ' As before, one counterpart means the outer row's
                                            ' amounts are printed, and several mean each
                                            ' counterpart row supplies its own figures.
                                            If IsSingleRecord(SubCmdText, SubDayBCmd) = True Then
                                                SubDayBDataReader.Read()
                                                If SubDayBDataReader("ledgername") <> "" Then
                                                    PStr += FT(1, SubDayBDataReader("ledgername"), 32)
                                                Else
                                                    PStr += FT(32)
                                                End If
                                                If UseCrDrInEntries = True Then
                                                    If DayBDataReader("credit") > 0 Then
                                                        PStr += FT(3, Format(DayBDataReader("credit"), CSGenDecNos), 19)
                                                        TotCr += DayBDataReader("credit")
                                                    Else
                                                        PStr += FT(18)
                                                    End If
                                                    If DayBDataReader("debit") > 0 Then
                                                        PStr += FT(3, Format(DayBDataReader("debit"), CSGenDecNos), 18)
                                                        TotDr += DayBDataReader("debit")
                                                    Else
                                                        PStr += FT(18)
                                                    End If
                                                Else
                                                    If DayBDataReader("debit") > 0 Then
                                                        PStr += FT(3, Format(DayBDataReader("debit"), CSGenDecNos), 19)
                                                        TotDr += DayBDataReader("debit")
                                                    Else
                                                        PStr += FT(18)
                                                    End If
                                                    If DayBDataReader("credit") > 0 Then
                                                        PStr += FT(3, Format(DayBDataReader("credit"), CSGenDecNos), 18)
                                                        TotCr += DayBDataReader("credit")
                                                    Else
                                                        PStr += FT(18)
                                                    End If
                                                End If
                                                PStr += vbCrLf : LineCnt += 1
                                                PStr += Replicate(" ", 12) & DayBDataReader("Narration") : PStr += vbCrLf : LineCnt += 1
                                            Else
                                                While SubDayBDataReader.Read()
                                                    If SubDayBDataReader("ledgername") <> "" Then
                                                        PStr += FT(1, SubDayBDataReader("ledgername"), 32)
                                                    Else
                                                        PStr += FT(32)
                                                    End If
                                                    If UseCrDrInEntries = True Then
                                                        ' Same crosswise use of the counterpart's columns as
                                                        ' in the print-all loop.
                                                        If SubDayBDataReader("credit") > 0 Then
                                                            PStr += FT(3, Format(SubDayBDataReader("debit"), CSGenDecNos), 19)
                                                            TotCr += SubDayBDataReader("debit")
                                                        Else
                                                            PStr += FT(18)
                                                        End If
                                                        If SubDayBDataReader("debit") > 0 Then
                                                            PStr += FT(3, Format(SubDayBDataReader("credit"), CSGenDecNos), 18)
                                                            TotDr += SubDayBDataReader("credit")
                                                        Else
                                                            PStr += FT(18)
                                                        End If
                                                    Else
                                                        If SubDayBDataReader("debit") > 0 Then
                                                            PStr += FT(3, Format(SubDayBDataReader("credit"), CSGenDecNos), 19)
                                                            TotDr += SubDayBDataReader("credit")
                                                        Else
                                                            PStr += FT(18)
                                                        End If
                                                        If SubDayBDataReader("credit") > 0 Then
                                                            PStr += FT(3, Format(SubDayBDataReader("debit"), CSGenDecNos), 18)
                                                            TotCr += SubDayBDataReader("debit")
                                                        Else
                                                            PStr += FT(18)
                                                        End If
                                                    End If
                                                    PStr += vbCrLf : LineCnt += 1
                                                    PStr += Replicate(" ", 12) & DayBDataReader("Narration") : PStr += vbCrLf : LineCnt += 1
                                                End While
                                            End If
                                        End If 'SubDayBDataReader.HasRows
                                        ' Page break after 50 counted lines, the same as in the
                                        ' print-all loop.
                                        If LineCnt >= 50 Then
                                            PStr += DayBookFooter(False, TotDr, TotCr)
                                            PageNo += 1
                                            LineCnt = 0
                                            PStr += Chr(12)
                                            PStr += vbCrLf : PStr += vbCrLf : PStr += vbCrLf
                                        End If
                                    End While
                                End With
                            End If
                        End Using
                    Else
                        ' Cash branch for checked ledgers. As above, no header is printed when the
                        ' range has no rows.
                        Dim myConnectionString As String = ConfigurationManager.AppSettings("MyConnectionString")
                        Using myConnection As New SqlConnection(myConnectionString)
                            myConnection.Open()
                            Dim DayBCmdText As String = "SELECT * FROM TransData WHERE CompID =@CompID and year=@Year" & _
                                                       " and date >= @FromDate" & _
                                                       " and date <= @ToDate" & _
                                                       " and ledgerid=@LedgerID" & _
                                                       " and ledgername=@LedgerName" & _
                                                       " ORDER BY Date, TransID"
                            Dim DayBCmd As New SqlCommand(DayBCmdText, myConnection)
                            DayBCmd.Parameters.AddWithValue("@CompID", MyCompanyID)
                            DayBCmd.Parameters.AddWithValue("@Year", CurAcYear)
                            DayBCmd.Parameters.AddWithValue("@FromDate", Format(DateEdit1.DateTime, "MM/dd/yyyy"))
                            DayBCmd.Parameters.AddWithValue("@ToDate", Format(DateEdit2.DateTime, "MM/dd/yyyy"))
                            DayBCmd.Parameters.AddWithValue("@LedgerID", CType(CheckedListBoxControl1.Items.Item(i).Value, Integer))
                            DayBCmd.Parameters.AddWithValue("@LedgerName", CheckedListBoxControl1.Items.Item(i).Description)
                            Dim DayBDataReader As SqlDataReader = DayBCmd.ExecuteReader()
                            If DayBDataReader.HasRows Then
                                With DayBDataReader
                                    While DayBDataReader.Read()
                                        If LineCnt = 0 Or IsNewLedger Then
                                            If PageNo <> TempPageNo Then
                                                LineCnt += 10
                                            Else
                                                LineCnt += 7
                                            End If
                                            PStr += DayBookHeader(IsNewLedger, CheckedListBoxControl1.Items.Item(i).Description, _
                                                     CType(CheckedListBoxControl1.Items.Item(i).Value, Integer), PageNo, TotDr, TotCr)
                                            IsNewLedger = False
                                        End If
                                        PStr += FT(1, Format(DayBDataReader("date"), CSDateFormat), 12)
                                        Dim SubCmdText As String = ""
                                        If DayBDataReader("drcr") = "Dr" Or DayBDataReader("drcr") = "To" Then
                                            SubCmdText = "SELECT ledgername, credit, debit FROM TransData WHERE drcr <> @DrCr" & _
                                                " and entryrefno=@EntryRefNo and vouchertype =@VoucherType" & _
                                                " and VoucherType=@VoucherType and CompID =@CompID and year=@Year ORDER BY credit DESC"
                                        Else
                                            SubCmdText = "SELECT ledgername, debit, credit FROM TransData WHERE drcr <> @DrCr" & _
                                                " and entryrefno=@EntryRefNo and vouchertype =@VoucherType" & _
                                                " and VoucherType=@VoucherType and CompID =@CompID and year=@Year ORDER BY debit DESC"
                                        End If
                                        Dim SubDayBCmd As New SqlCommand(SubCmdText, myConnection)
                                        SubDayBCmd.Parameters.AddWithValue("@DrCr", DayBDataReader("drcr"))
                                        SubDayBCmd.Parameters.AddWithValue("@EntryRefNo", DayBDataReader("entryrefno"))
                                        SubDayBCmd.Parameters.AddWithValue("@VoucherType", DayBDataReader("vouchertype"))
                                        SubDayBCmd.Parameters.AddWithValue("@CompID", MyCompanyID)
                                        SubDayBCmd.Parameters.AddWithValue("@Year", CurAcYear)
                                        Dim SubDayBDataReader As SqlDataReader = SubDayBCmd.ExecuteReader()
                                        If SubDayBDataReader.HasRows Then
                                            ' Each counterpart row is printed with its own
                                            ' matching columns, without the single-record check.
                                            While SubDayBDataReader.Read()
                                                If SubDayBDataReader("ledgername") <> "" Then
                                                    PStr += FT(1, SubDayBDataReader("ledgername"), 32)
                                                Else
                                                    PStr += FT(32)
                                                End If
                                                If UseCrDrInEntries = True Then
                                                    If SubDayBDataReader("credit") > 0 Then
                                                        PStr += FT(3, Format(SubDayBDataReader("credit"), CSGenDecNos), 19)
                                                        TotCr += SubDayBDataReader("credit")
                                                    Else
                                                        PStr += FT(18)
                                                    End If
                                                    If SubDayBDataReader("debit") > 0 Then
                                                        PStr += FT(3, Format(SubDayBDataReader("debit"), CSGenDecNos), 18)
                                                        TotDr += SubDayBDataReader("debit")
                                                    Else
                                                        PStr += FT(18)
                                                    End If
                                                Else
                                                    If SubDayBDataReader("debit") > 0 Then
                                                        PStr += FT(3, Format(SubDayBDataReader("debit"), CSGenDecNos), 19)
                                                        TotDr += SubDayBDataReader("debit")
                                                    Else
                                                        PStr += FT(18)
                                                    End If
                                                    If SubDayBDataReader("credit") > 0 Then
                                                        PStr += FT(3, Format(SubDayBDataReader("credit"), CSGenDecNos), 18)
                                                        TotCr += SubDayBDataReader("credit")
                                                    Else
                                                        PStr += FT(18)
                                                    End If
                                                End If
                                                PStr += vbCrLf : LineCnt += 1
                                                PStr += Replicate(" ", 12) & DayBDataReader("Narration") : PStr += vbCrLf : LineCnt += 1
                                            End While
                                        End If
                                        If LineCnt >= 50 Then
                                            PStr += DayBookFooter(False, TotDr, TotCr)
                                            PageNo += 1
                                            LineCnt = 0
                                            PStr += Chr(12)
                                            PStr += vbCrLf : PStr += vbCrLf : PStr += vbCrLf
                                        End If
                                    End While
                                End With
                            End If
                        End Using
                    End If
                End If
                ' The step runs for every list item, including unchecked ones.
                ProgressBarControl1.PerformStep()
                ProgressBarControl1.Update()
                My.Application.DoEvents()
            Next
            ' Ends the last printed ledger. If nothing was checked, this footer is still added
            ' with zero totals.
            PStr += DayBookFooter(True, TotDr, TotCr)
            TotDr = 0 : TotCr = 0
            LineCnt += 5
        End If

        ' GroupControl2 is placed over the form at the top-left corner and sized like
        ' GroupControl1 to serve as the preview panel; SimpleButton2 hides it again.
        GroupControl2.Location = New System.Drawing.Point(0, 0)
        GroupControl2.Visible = True : GroupControl2.Size = GroupControl1.Size
        ' When CheckEdit1 is ticked, the index pages are built from ComboBoxEdit1 and placed
        ' before the report. They have their own headers and are not counted in PageNo, so the
        ' page numbers they list refer to the report pages that follow.
        If CheckEdit1.Checked = False Then
            TextBox1.Text = PStr
        Else
            MakeIndexPage()
            TextBox1.Text = IndexStr & PStr
        End If
        ProgressBarControl1.Visible = False

        ' The preview text, index included, is written to AllLedger.txt in the temp folder,
        ' replacing any earlier copy. SimpleButton4 prints that file, so the printout always
        ' matches the most recent build.
        Dim MyWriter As New StreamWriter(Path.Combine(Path.GetTempPath(), "AllLedger.txt"))
        MyWriter.WriteLine(TextBox1.Text)
        MyWriter.Close()
    End Sub
    ''' <summary>
    ''' Appends index pages to IndexStr. A new page with MakeIndexHeader starts every 54 entries,
    ''' with a form feed between pages and one after the last. Each entry gives the serial number,
    ''' the ledger name and the page number stored for it. For example, 120 ledgers put headers
    ''' before entries 1, 55 and 109, giving three index pages.
    ''' </summary>
    Private Sub MakeIndexPage()
        Dim ListItm As LedList
        For i As Integer = 0 To ComboBoxEdit1.Properties.Items.Count - 1
            If i Mod 54 = 0 Then
                If i > 0 Then
                    IndexStr += Chr(12)
                End If
                IndexStr += MakeIndexHeader()
            End If
            ' Items are read back as LedList, whose Name and ItemData hold the ledger name and the
            ' starting page recorded during the build.
            ListItm = ComboBoxEdit1.Properties.Items.Item(i)
            IndexStr += "    " & FT(1, CStr(i + 1), 4) & Replicate(" ", 3) & FT(1, ListItm.Name, 54) & FT(3, CStr(ListItm.ItemData), 7) & vbCrLf
        Next
        IndexStr += Chr(12)
    End Sub
    ''' <summary>
    ''' Returns the index page header: company name and address, the index title, and the Sl.No,
    ''' LEDGER NAME and PAGE NO headings between two rules of 80 equals signs.
    ''' </summary>
    Private Function MakeIndexHeader() As String
        MakeIndexHeader = ""
        Dim StrComp As String = ""
        MakeIndexHeader = ""
        ' The uppercased company name is wrapped in the same pair of printer control characters
        ' that DayBookHeader uses.
        StrComp = Chr(14) & UCase(MyCompanyName) & Chr(18)
        MakeIndexHeader += vbCrLf
        MakeIndexHeader += FT(2, StrComp, 80) & vbCrLf
        MakeIndexHeader += FT(2, GetCompanyAddress, 80) & vbCrLf
        MakeIndexHeader += vbCrLf
        MakeIndexHeader += FT(2, Chr(14) & "INDEX PAGE FOR ALL LEDGERS" & Chr(18), 80) & vbCrLf
        MakeIndexHeader += vbCrLf
        MakeIndexHeader += Replicate("=", 80) & vbCrLf
        MakeIndexHeader += Replicate(" ", 3) & "Sl.No" & Replicate(" ", 3) & "LEDGER NAME" & Replicate(" ", 45) & _
                           "PAGE NO" & vbCrLf
        MakeIndexHeader += Replicate("=", 80) & vbCrLf
    End Function

    ''' <summary>
    ''' Returns True only when the query yields exactly one row. It builds a new command with the
    ''' same text on a separate connection, copies every parameter from SrcCmd by name and value,
    ''' and counts rows by reading to the end. Zero rows, or two or more, give False. For example, a
    ''' voucher split across two other ledgers returns two rows and gives False.
    ''' </summary>
    Private Function IsSingleRecord(ByVal SQLQry As String, ByVal SrcCmd As SqlCommand) As Boolean
        Dim RowCount As Integer = 0
        Dim myConnectionString As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using myConnection As New SqlConnection(myConnectionString)
            myConnection.Open()
            Dim SCmd As New SqlCommand(SQLQry, myConnection)
            For Each SrcParam As SqlParameter In SrcCmd.Parameters
                SCmd.Parameters.AddWithValue(SrcParam.ParameterName, SrcParam.Value)
            Next
            ' CloseConnection ties closing the connection to the reader; the Using block disposes
            ' the connection either way.
            Dim SDataReader As SqlDataReader = SCmd.ExecuteReader(CommandBehavior.CloseConnection)
            With SDataReader
                If SDataReader.HasRows Then
                    While SDataReader.Read()
                        RowCount += 1
                    End While
                End If
            End With
        End Using
        If RowCount = 1 Then
            IsSingleRecord = True
        Else
            IsSingleRecord = False
        End If
    End Function
    ''' <summary>
    ''' Hides the preview panel and returns to the selection controls.
    ''' </summary>
    Private Sub SimpleButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton2.Click
        GroupControl2.Visible = False
    End Sub
    ''' <summary>
    ''' Returns the header text for a ledger, either at its start or after a page break. When
    ''' PgNumber differs from TempPageNo, it opens with the company name and address. It then prints
    ''' the ledger name (plus the place name from GetLedgerPlaceName, if any), the date range with
    ''' the page number, and the column headings. Last comes an opening balance line for a new
    ''' ledger, or a Brought Forward line with both running totals. It sets TempPageNo to PgNumber,
    ''' which the caller relies on for its 10- or 7-line count.
    ''' </summary>
    Private Function DayBookHeader(ByVal IsNewLedger As Boolean, ByVal ExLedgerName As String, ByVal ExLedgerID As Integer,
                                   ByVal PgNumber As Integer, ByVal DrTot As Decimal, ByVal CrTot As Decimal) As String
        Dim MyPageVar As String
        MyPageVar = ""
        Dim StrComp As String = Chr(14) & UCase(MyCompanyName) & Chr(18)
        ' The local PageNo holds the "Page No" label text and hides the form's PageNo field inside
        ' this function.
        Dim HdrByPlace, PageNo As String
        MyPageVar += vbCrLf
        If PgNumber <> TempPageNo Then
            MyPageVar += FT(2, StrComp, 70) & vbCrLf
            MyPageVar += FT(2, GetCompanyAddress, 80) & vbCrLf
            MyPageVar += vbCrLf
        End If
        If GetLedgerPlaceName(ExLedgerID) = "" Then
            MyPageVar += Chr(27) & "E" & "Ledger Name : " & ExLedgerName & Chr(27) & "F" & vbCrLf
        Else
            MyPageVar += Chr(27) & "E" & "Ledger Name : " & ExLedgerName & " - " & GetLedgerPlaceName(ExLedgerID) & Chr(27) & "F" & vbCrLf
        End If
        HdrByPlace = "LEDGER DETAILS FROM " & Format(DateEdit1.DateTime, CSDateFormat) & " TO " & Format(DateEdit2.DateTime, CSDateFormat)
        PageNo = "Page No : " & PgNumber
        ' The padding is 80 minus the lengths of both texts, so the page number ends at column 80.
        ' For example, a 44-character range line and the 11-character "Page No : 3" get 25 spaces
        ' between them.
        MyPageVar += Chr(27) & "E" & HdrByPlace & Replicate(" ", 80 - (HdrByPlace.Length + PageNo.Length)) & PageNo & Chr(27) & "F" & vbCrLf
        MyPageVar += Replicate("-", 80) & vbCrLf
        If UseCrDrInEntries = False Then
            MyPageVar += Replicate(" ", 4) & "DATE" & Replicate(" ", 17) & "DETAILS" & Replicate(" ", 25) & _
                  "DEBIT" & Replicate(" ", 12) & "CREDIT" & vbCrLf
        Else
            MyPageVar += Replicate(" ", 4) & "DATE" & Replicate(" ", 17) & "DETAILS" & Replicate(" ", 25) & _
                  "CREDIT" & Replicate(" ", 12) & "DEBIT" & vbCrLf
        End If
        MyPageVar += Replicate("-", 80) & vbCrLf
        If UseCrDrInEntries = False Then
            ' A new ledger shows its opening balance in the debit column when DrTot is positive,
            ' or in the credit column when CrTot is positive. If both are zero, no balance line is
            ' added.
            If IsNewLedger = True Then
                If DrTot > 0 Then
                    MyPageVar += Replicate(" ", 28) & "Opening Balance..." & FT(3, Format(DrTot, CSGenDecNos), 17) & vbCrLf
                ElseIf CrTot > 0 Then
                    MyPageVar += Replicate(" ", 28) & "Opening Balance..." & Replicate(" ", 17) & FT(3, Format(CrTot, CSGenDecNos), 17) & vbCrLf
                End If
            Else
                ' After a page break both running totals are shown: debit then credit here, credit
                ' then debit when UseCrDrInEntries is set.
                MyPageVar += Replicate(" ", 28) & "Brought Forward..." & FT(3, Format(DrTot, CSGenDecNos), 17) & FT(3, Format(CrTot, CSGenDecNos), 17) & vbCrLf
            End If
        Else
            If IsNewLedger = True Then
                If DrTot > 0 Then
                    MyPageVar += Replicate(" ", 28) & "Opening Balance..." & Replicate(" ", 17) & FT(3, Format(DrTot, CSGenDecNos), 17) & vbCrLf
                ElseIf CrTot > 0 Then
                    MyPageVar += Replicate(" ", 28) & "Opening Balance..." & FT(3, Format(CrTot, CSGenDecNos), 17) & vbCrLf
                End If
            Else
                MyPageVar += Replicate(" ", 28) & "Brought Forward..." & FT(3, Format(CrTot, CSGenDecNos), 17) & FT(3, Format(DrTot, CSGenDecNos), 17) & vbCrLf
            End If
        End If

        ' Recording the page here lets a second ledger that starts on the same page get the
        ' shorter header.
        TempPageNo = PgNumber
        DayBookHeader = MyPageVar
    End Function
    ''' <summary>
    ''' Returns either a Carried down block, used at page breaks (IsLastPage False), or a ledger's
    ''' final block with Total and Closing Balance. The closing balance is the difference of the
    ''' totals, placed under the larger side. With DrTot 1500 and CrTot 400, it shows 1100 in the
    ''' debit column; when CrTot is larger, CrTot minus DrTot goes under credit. Equal totals show
    ''' zero in the credit column. With UseCrDrInEntries set, the column order is credit then debit
    ''' throughout.
    ''' </summary>
    Private Function DayBookFooter(ByVal IsLastPage As Boolean, ByVal DrTot As Decimal, ByVal CrTot As Decimal) As String
        DayBookFooter = ""
        If UseCrDrInEntries = False Then
            If IsLastPage = False Then
                DayBookFooter += Replicate("-", 80) & vbCrLf
                DayBookFooter += Replicate(" ", 31) & "Carried down..." & FT(3, Format(DrTot, CSGenDecNos), 17) & _
                                FT(3, Format(CrTot, CSGenDecNos), 17) & vbCrLf
                DayBookFooter += Replicate("-", 80) & vbCrLf
            Else
                DayBookFooter += Replicate("=", 80) & vbCrLf
                DayBookFooter += Replicate(" ", 38) & "Total..." & FT(3, Format(DrTot, CSGenDecNos), 17) & FT(3, Format(CrTot, CSGenDecNos), 17) & vbCrLf
                If DrTot > CrTot Then
                    DayBookFooter += Replicate(" ", 28) & "Closing Balance..." & FT(3, Format(DrTot - CrTot, CSGenDecNos), 17) & vbCrLf
                ElseIf CrTot > DrTot Then
                    DayBookFooter += Replicate(" ", 28) & "Closing Balance..." & Replicate(" ", 17) & FT(3, Format(CrTot - DrTot, CSGenDecNos), 17) & vbCrLf
                Else
                    DayBookFooter += Replicate(" ", 28) & "Closing Balance..." & Replicate(" ", 17) & FT(3, Format(CrTot - DrTot, CSGenDecNos), 17) & vbCrLf
                End If
                DayBookFooter += Replicate("=", 80) & vbCrLf
            End If
        Else
            If IsLastPage = False Then
                DayBookFooter += Replicate("-", 80) & vbCrLf
                DayBookFooter += Replicate(" ", 31) & "Carried down..." & FT(3, Format(CrTot, CSGenDecNos), 17) & _
                                FT(3, Format(DrTot, CSGenDecNos), 17) & vbCrLf
                DayBookFooter += Replicate("-", 80) & vbCrLf
            Else
                DayBookFooter += Replicate("=", 80) & vbCrLf
                DayBookFooter += Replicate(" ", 38) & "Total..." & FT(3, Format(CrTot, CSGenDecNos), 17) & FT(3, Format(DrTot, CSGenDecNos), 17) & vbCrLf
                If DrTot > CrTot Then
                    DayBookFooter += Replicate(" ", 28) & "Closing Balance..." & Replicate(" ", 17) & FT(3, Format(DrTot - CrTot, CSGenDecNos), 17) & vbCrLf
                ElseIf CrTot > DrTot Then
                    DayBookFooter += Replicate(" ", 28) & "Closing Balance..." & FT(3, Format(CrTot - DrTot, CSGenDecNos), 17) & vbCrLf
                Else
                    DayBookFooter += Replicate(" ", 28) & "Closing Balance..." & FT(3, Format(CrTot - DrTot, CSGenDecNos), 17) & vbCrLf
                End If
                DayBookFooter += Replicate("=", 80) & vbCrLf
            End If
        End If
    End Function
    ''' <summary>
    ''' Enter moves focus from the start date to the end date. The handlers below continue the chain
    ''' to the selection and print-mode groups, the index checkbox and the build button.
    ''' </summary>
    Private Sub DateEdit1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DateEdit1.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            DateEdit2.Focus()
        End If
    End Sub
    Private Sub DateEdit2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DateEdit2.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            RadioGroup1.Focus()
        End If
    End Sub
    Private Sub RadioGroup2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles RadioGroup2.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            CheckEdit1.Focus()
        End If
    End Sub
    Private Sub CheckEdit1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CheckEdit1.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            SimpleButton1.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Changing the sort option reloads the list in the new order, so check marks set by hand are
    ''' replaced by all items checked.
    ''' </summary>
    Private Sub RadioGroup3_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioGroup3.SelectedIndexChanged
        If RadioGroup3.SelectedIndex = 0 Then
            DataLoad(1)
        ElseIf RadioGroup3.SelectedIndex = 1 Then
            DataLoad(2)
        ElseIf RadioGroup3.SelectedIndex = 2 Then
            DataLoad(3)
        End If
    End Sub

    ''' <summary>
    ''' Sends AllLedger.txt in the temp folder, written by the last report build, to the Windows print command in a
    ''' hidden window without waiting for it. Failures are not reported here.
    ''' </summary>
    Private Sub SimpleButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton4.Click
        If HaveRight(Me.Name, "RPrint") = False Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.OkOnly + MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If
        Dim MyProcess As New Process
        MyProcess.StartInfo.FileName = "cmd.exe"
        ' The path is quoted so that a temp folder whose name contains spaces is passed as one
        ' argument.
        MyProcess.StartInfo.Arguments = "/c print """ & Path.Combine(Path.GetTempPath(), "AllLedger.txt") & """"
        MyProcess.StartInfo.UseShellExecute = False
        MyProcess.StartInfo.ErrorDialog = False
        MyProcess.StartInfo.WindowStyle = ProcessWindowStyle.Hidden
        MyProcess.Start()
    End Sub

    ''' <summary>
    ''' Saves the preview text to a file the user picks, offering the form name followed by today's
    ''' date as ddMMyyyy as the default name. Cancelling writes nothing. Any error is shown as a
    ''' message, and the Finally block closes the writer whether or not writing succeeded.
    ''' </summary>
    Private Sub SimpleButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton3.Click
        Dim MyWriter As StreamWriter = Nothing
        Dim FName As String = ""
        Try
            With SaveFileDialog1
                .FileName = Me.Name & Format(Today(), "ddMMyyyy")
                .Filter = "Text files (*.txt)|*.txt"
                If .ShowDialog = Windows.Forms.DialogResult.OK Then
                    FName = .FileName
                    MyWriter = New StreamWriter(.FileName)
                    MyWriter.Write(TextBox1.Text)
                End If
            End With
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            If MyWriter IsNot Nothing Then
                MyWriter.Close()
            End If
        End Try
    End Sub

    Private Sub CheckEdit2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Reloads the list using the sort order chosen in RadioGroup3, with the same mapping as that
    ''' group's change handler, and checks every item again.
    ''' </summary>
    Private Sub SimpleButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton5.Click
        If RadioGroup3.SelectedIndex = 0 Then
            DataLoad(1)
        ElseIf RadioGroup3.SelectedIndex = 1 Then
            DataLoad(2)
        ElseIf RadioGroup3.SelectedIndex = 2 Then
            DataLoad(3)
        End If
    End Sub

    Private Sub RadioGroup2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioGroup2.SelectedIndexChanged

    End Sub
End Class
