' Shows the cash-on-hand ledger for a date range as a grid, and prints, exports and charts it. The
' form finds one cash ledger (LedgerID, LedgerName) and seeds row 0 with the balance before the
' start date. For each of that ledger's transactions in the range, it appends the other ledgers'
' lines of the same voucher with a running balance, then totals both sides into the closing
' labels. Loading runs LoadData, FindLedger, OpeningLoad, LoadDBContent in that order: each later
' step reads the dates or ledger fields an earlier one set, and LoadDBContent appends to the grid
' OpeningLoad has just cleared. The finished grid feeds the text report, the Excel export, the
' background chart and, on Enter or Tab, the voucher form for the chosen row, with RowNumber,
' IsLoading and ChartPending carrying state between those handlers.
Imports Excel = Microsoft.Office.Interop.Excel

Public Class CashBook
    ''' <summary>
    ''' Set only by FindLedger and used as a filter in every TransData query here. It keeps 0 on the
    ''' first load when no active cash ledger exists, so the queries then match rows with ledger id
    ''' 0.
    ''' </summary>
    Dim LedgerID As Integer = 0
    ''' <summary>
    ''' Paired with LedgerID in the queries, so both fields must come from the same FindLedger call.
    ''' The refresh rebuild does not reset these fields, so a later FindLedger that finds nothing
    ''' leaves the previous ledger in place.
    ''' </summary>
    Dim LedgerName As String = ""
    ''' <summary>
    ''' Written by the grid KeyDown handler before it opens a voucher form, and read and reset by
    ''' CashBook_Activated when the form gets focus back.
    ''' </summary>
    Dim RowNumber As Integer = 0
    ' True while LoadDBContent yields to queued UI events; a reload then would rebuild the grid
    ' underneath it. ChartPending: a load ended while the chart worker was still busy, so the
    ' chart is drawn again once it is done.
    Dim IsLoading As Boolean = False
    Dim ChartPending As Boolean = False
    ''' <summary>
    ''' Returns the PartyMast Type of the first party row joined to the given ledger, or an empty
    ''' string when the ledger has no party record. The grid KeyDown handler calls it for non-direct
    ''' Payment vouchers to choose between the supplier and contractor payment forms.
    ''' </summary>
    Private Function FindPartyType(ByVal ExLedgerID As Integer) As String
        Dim sMyConnectionString As String = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")

        Using TmpConnection As New SqlClient.SqlConnection(sMyConnectionString)
            TmpConnection.Open()
            Dim TmpCommand As New SqlClient.SqlCommand("Select PartyMast.Type FROM LedgerMast INNER JOIN PartyMast ON LedgerMast.LedgerID = PartyMast.LedgerID WHERE LedgerMast.LedgerID = @LedgerID", TmpConnection)
            TmpCommand.Parameters.AddWithValue("@LedgerID", ExLedgerID)
            ' CloseConnection ties the connection to the reader. The Using block still disposes
            ' the connection when either Return leaves it.
            Dim TmpReader As SqlClient.SqlDataReader = TmpCommand.ExecuteReader(CommandBehavior.CloseConnection)
            With TmpReader
                If .HasRows Then
                    .Read()
                    Return !type
                Else
                    Return ""
                End If
            End With
        End Using
    End Function
    ''' <summary>
    ''' After Enter or Tab on any grid row past row 0, the next activation with no load in
    ''' progress reloads the grid and reselects that row. Row 0 is the opening row, so choosing it
    ''' stores 0 and skips the reload.
    ''' Resetting to 0 stops every later activation from reloading again.
    ''' </summary>
    Private Sub CashBook_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Activated
        If RowNumber > 0 AndAlso Not IsLoading Then
            ' The click rebuilds every control through InitializeComponent, so
            ' TransDataDataGridView below refers to the freshly loaded grid, not the one the user
            ' left.
            ToolStripButton1.PerformClick()
            With TransDataDataGridView
                ' Selecting the date cell of the stored row puts the user back on the entry they
                ' opened, now showing any changes made in the voucher form.
                .CurrentCell = .Item("datecol", RowNumber)
                RowNumber = 0
            End With
        End If
    End Sub

    ''' <summary>
    ''' Closing takes the same dispose-and-flush path as Escape, the toolbar exit button and the
    ''' Exit menu item.
    ''' </summary>
    Private Sub CashBook_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
        Call MemoryManagement.FlushMemory()
    End Sub

    ''' <summary>
    ''' LoadData runs before OpeningLoad because OpeningLoad reads DateEdit1. FindLedger runs before
    ''' both loaders because their queries filter on LedgerID and LedgerName.
    ''' </summary>
    Private Sub CashBook_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = GeneralSetting.FText("Cash Book")
        With TransDataDataGridView
            ' Only DisplayIndex changes, so code that reads columns 3 and 4 by index or by name
            ' still gets the same cells. Only the on-screen order of the two amount columns swaps.
            If CompSetModule.UseCrDrInEntries = True Then
                .Columns(3).DisplayIndex = 4
                .Columns(4).DisplayIndex = 3
            End If
        End With
        LoadData()
        FindLedger()
        OpeningLoad()
        LoadDBContent()

    End Sub

    ''' <summary>
    ''' Replacing Tab with Keys.None leaves the base class no Tab to act on, so Tab does not walk
    ''' focus through the form's controls. The grid and date editors then treat Tab like Enter in
    ''' their KeyDown handlers.
    ''' </summary>
    Protected Overrides Function ProcessDialogKey(ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If Not (keyData = Keys.Tab) Then
        Else
            keyData = Keys.None
        End If
        ' Escape disposes the form outright instead of passing the key on. The form then closes
        ' from any control.
        If keyData = Keys.Escape Then
            Me.Dispose()
            Call MemoryManagement.FlushMemory()
        End If
        ' Returns whatever the base class decides for the possibly rewritten key.
        Return MyBase.ProcessDialogKey(keyData)
    End Function

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        Me.Dispose()
        Call MemoryManagement.FlushMemory()
    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Dispose()
        Call MemoryManagement.FlushMemory()
    End Sub
    ''' <summary>
    ''' Limits both date editors to the company's accounting period and resets the range to the
    ''' whole period. The refresh button therefore always reloads the full period, not the range
    ''' last typed.
    ''' </summary>
    Private Function LoadData()
        DateEdit1.Properties.MinValue = CompSetModule.CSFromDate
        DateEdit1.Properties.MaxValue = CompSetModule.CSToDate
        DateEdit2.Properties.MinValue = CompSetModule.CSFromDate
        DateEdit2.Properties.MaxValue = CompSetModule.CSToDate
        ' DateEdit1 is the start of the range and DateEdit2 the end. The KeyDown handlers reject a
        ' start later than the end.
        DateEdit1.DateTime = CompSetModule.CSFromDate
        DateEdit2.DateTime = CompSetModule.CSToDate
        ' Declared without a return type, so it returns Object; callers ignore the Nothing.
        Return Nothing
    End Function
    ''' <summary>
    ''' Refresh tears down and rebuilds the whole form rather than reloading the grid. It disposes
    ''' the component container and each child control, recreates them from the designer, and runs
    ''' the same load sequence as CashBook_Load.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        If IsLoading Then Exit Sub
        components.Dispose()
        ' Disposing a child control removes it from Me.Controls, so index 0 always holds the next
        ' remaining control and the loop ends when the collection is empty.
        Do While Me.Controls.Count > 0
            Me.Controls(0).Dispose()
        Loop
        Me.Controls.Clear()
        InitializeComponent()
        ' The rebuilt controls carry designer defaults, so the title and the Cr/Dr column swap
        ' must be applied again here, as in CashBook_Load.
        Me.Text = GeneralSetting.FText("Cash Book")
        With TransDataDataGridView
            If CompSetModule.UseCrDrInEntries = True Then
                .Columns(3).DisplayIndex = 4
                .Columns(4).DisplayIndex = 3
            End If
        End With
        ' GroupControl2 is the print panel that PrintCashBook shows; hiding it puts a refreshed
        ' form back on the grid.
        GroupControl2.Visible = False
        DateEdit1.Focus()
        LoadData()
        FindLedger()
        OpeningLoad()
        LoadDBContent()
    End Sub
    ''' <summary>
    ''' Sizes the progress bar to the number of rows LoadDBContent's outer query will read. The
    ''' WHERE clause and parameters match that query, so one PerformStep per outer row takes the bar
    ''' to its maximum.
    ''' </summary>
    Private Sub FindProBarMax1(ByVal Fromdate As Date, ByVal ToDate As Date)
        ProgressBarControl1.Properties.Minimum = 0
        Dim sMyConnectionString As String = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Using TmpConnection As New SqlClient.SqlConnection(sMyConnectionString)
            TmpConnection.Open()
            Dim TmpCommand As New SqlClient.SqlCommand("SELECT count(*) as reccount FROM TransData WHERE CompID =@CompID and  year=@Year and date >= @FromDate and date <= @ToDate and ledgerid=@LedgerID and ledgername=@LedgerName", TmpConnection)
            TmpCommand.Parameters.AddWithValue("@CompID", GeneralSetting.MyCompanyID)
            TmpCommand.Parameters.AddWithValue("@Year", CompSetModule.CurAcYear)
            ' The dates go in as MM/dd/yyyy text, the same as in LoadDBContent, so both queries
            ' compare against the same values.
            TmpCommand.Parameters.AddWithValue("@FromDate", Format(Fromdate, "MM/dd/yyyy"))
            TmpCommand.Parameters.AddWithValue("@ToDate", Format(ToDate, "MM/dd/yyyy"))
            TmpCommand.Parameters.AddWithValue("@LedgerID", LedgerID)
            TmpCommand.Parameters.AddWithValue("@LedgerName", LedgerName)
            Dim TmpReader As SqlClient.SqlDataReader = TmpCommand.ExecuteReader(CommandBehavior.CloseConnection)
            With TmpReader
                ' COUNT(*) always yields one row, so the maximum is set even when it is 0.
                If .HasRows Then
                    .Read()
                    ProgressBarControl1.Properties.Maximum = !reccount
                End If
            End With
        End Using

    End Sub
    ''' <summary>
    ''' Appends the range's entries to the grid after row 0. It does not clear the grid, so
    ''' OpeningLoad must run first; each caller here calls OpeningLoad just before it. The method
    ''' then totals both amount columns into the closing labels and starts the area chart.
    ''' </summary>
    Private Function LoadDBContent()
        Call CurBalance.ArrangeVoucherSlNo()
        Dim sMyConnectionString As String = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Dim i As Integer
        Dim TC As Decimal, TD As Decimal
        Dim fromdate As Date = DateEdit1.DateTime
        Dim todate As Date = DateEdit2.DateTime
        ' OpeningLoad leaves exactly one row, so i starts at 1 and the first entry lands on row 1,
        ' below the opening balance.
        i = TransDataDataGridView.RowCount
        ProgressBarControl1.Properties.Step = 1
        ProgressBarControl1.Properties.PercentView = True
        ProgressBarControl1.Visible = True
        Call FindProBarMax1(fromdate, todate)
        Using TmpConnection As New SqlClient.SqlConnection(sMyConnectionString)
            TmpConnection.Open()
            ' The ordering by date, voucher serial, entry reference and serial number fixes the
            ' grid order. That order drives the running balance and the day breaks in the printed
            ' report.
            Dim TmpCommand As New SqlClient.SqlCommand("SELECT * FROM TransData WHERE CompID =@CompID and year=@Year and date >= @FromDate and date <= @ToDate and ledgerid=@LedgerID and ledgername=@LedgerName ORDER BY TransData.Date, TransData.vslno, TransData.EntryRefno, TransData.SlNo", TmpConnection)
            TmpCommand.Parameters.AddWithValue("@CompID", GeneralSetting.MyCompanyID)
            TmpCommand.Parameters.AddWithValue("@Year", CompSetModule.CurAcYear)
            TmpCommand.Parameters.AddWithValue("@FromDate", Format(fromdate, "MM/dd/yyyy"))
            TmpCommand.Parameters.AddWithValue("@ToDate", Format(todate, "MM/dd/yyyy"))
            TmpCommand.Parameters.AddWithValue("@LedgerID", LedgerID)
            TmpCommand.Parameters.AddWithValue("@LedgerName", LedgerName)
            Dim TmpReader As SqlClient.SqlDataReader = TmpCommand.ExecuteReader
            If TmpReader.HasRows Then
                While TmpReader.Read
                    With TransDataDataGridView
                        ' Finds the other side of each cash entry: rows of the same entry
                        ' reference and voucher type whose ledger id and name both differ from the
                        ' cash ledger. A cash receipt credited to a customer therefore appears as
                        ' a row naming the customer, with the customer line's amounts.
                        Dim sqlstr As String = "SELECT * FROM TransData WHERE ledgerid<>@LedgerID and ledgername<>@LedgerName and entryrefno=@EntryRefno and VoucherType=@VoucherType and CompID =@CompID and  year=@Year ORDER BY slno"
                        Dim msqlcommand As New SqlClient.SqlCommand(sqlstr, TmpConnection)
                        msqlcommand.Parameters.AddWithValue("@LedgerID", LedgerID)
                        msqlcommand.Parameters.AddWithValue("@LedgerName", LedgerName)
                        msqlcommand.Parameters.AddWithValue("@EntryRefno", TmpReader!entryrefno)
                        msqlcommand.Parameters.AddWithValue("@VoucherType", TmpReader!VoucherType)
                        msqlcommand.Parameters.AddWithValue("@CompID", GeneralSetting.MyCompanyID)
                        msqlcommand.Parameters.AddWithValue("@Year", CompSetModule.CurAcYear)
                        ' This reader runs on the same connection while TmpReader is still open.
                        Dim dreader As SqlClient.SqlDataReader = msqlcommand.ExecuteReader
                        ' A cash row whose voucher has no other ledger lines adds nothing to the
                        ' grid, but it still counts for the progress bar below.
                        If dreader.HasRows Then
                            While dreader.Read()
                                .Rows.Add()
                                ' The date comes from the cash row and is stored as text in the
                                ' company date format. LoadExcelChart reads this text back with
                                ' CDate, so that format has to parse in the current culture.
                                .Item("DateCol", i).Value = Format(TmpReader!Date, CompSetModule.CSDateFormat)
                                .Item("DetailsCol", i).Value = dreader!ledgername
                                ' Only positive amounts are written; a zero leaves the cell empty.
                                ' FindBalance, the totals loop and PrintCashBook all read an empty
                                ' amount cell as 0.
                                If dreader!debit > 0 Then
                                    .Item("debitCol", i).Value = FormatNumber(dreader!debit, 2)
                                End If
                                If dreader!credit > 0 Then
                                    .Item("creditCol", i).Value = FormatNumber(dreader!credit, 2)
                                End If
                                ' The balance is computed after this row's amounts are set, so it
                                ' includes them. For example, opening credit 1,000.00 on row 0 and
                                ' a debit of 300.00 on row 1 give FindBalance(1) = 1,000 − 300 =
                                ' 700.00.
                                .Item("balanceCol", i).Value = FormatNumber(FindBalance(i), 2)
                                ' The voucher type, entry reference, direct-entry flag and voucher
                                ' name are the keys the grid KeyDown handler uses to open the
                                ' source voucher.
                                .Item("Vouchertypecol", i).Value = dreader!VoucherType
                                .Item("entryrefnocol", i).Value = dreader!entryrefno
                                .Item("entrydirectlycol", i).Value = dreader!entrydirectly
                                .Item("TransIDCol", i).Value = dreader!transid
                                .Item("narratecol", i).Value = dreader!narration
                                ' This is the counter ledger's id, not the cash ledger's.
                                ' FindPartyType receives it for Payment vouchers.
                                .Item("LedgerIDCol", i).Value = dreader!LedgerID
                                .Item("vouchernamecol", i).Value = TmpReader!vouchername
                                i += 1
                            End While
                        End If
                    End With
                    ' DoEvents lets queued UI events run mid-load. IsLoading makes the reload
                    ' handlers skip meanwhile, as they would clear or rebuild this grid while
                    ' the loop is still adding rows.
                    ProgressBarControl1.PerformStep()
                    ProgressBarControl1.Update()
                    IsLoading = True
                    My.Application.DoEvents()
                    IsLoading = False
                End While
            End If
        End Using
        ' The bar stays visible for the whole load, including the DoEvents pauses, and is hidden
        ' only after the last row.
        ProgressBarControl1.Visible = False
        With TransDataDataGridView
            ' Row 0 is included, so the opening balance counts toward the side it was entered on.
            ' TC collects DebitCol and TD collects CreditCol; the names are kept as they stand.
            For i = 0 To .RowCount - 1
                TC += .Item("DebitCol", i).Value
                TD += .Item("CreditCol", i).Value
            Next
            ' Without the Cr/Dr setting, Label1 shows the debit total and Label2 the credit total.
            ' The difference goes to Label3 when debits exceed credits and to Label4 otherwise.
            ' For example, TC 1,500 and TD 1,000 put 500.00 in Label3 and hide Label4. Equal
            ' totals change neither label's visibility or text.
            If CompSetModule.UseCrDrInEntries = False Then
                Label1.Text = GeneralSetting.GetLabelAlign(Label1, Label1.Left, Label1.Width, TC)
                Label2.Text = GeneralSetting.GetLabelAlign(Label2, Label2.Left, Label2.Width, TD)
                If TC > TD Then
                    Label3.Visible = True
                    Label4.Visible = False
                    Label3.Text = GeneralSetting.GetLabelAlign(Label3, Label3.Left, Label3.Width, (TC - TD))
                ElseIf TD > TC Then
                    Label4.Visible = True
                    Label3.Visible = False
                    Label4.Text = GeneralSetting.GetLabelAlign(Label4, Label4.Left, Label4.Width, (TD - TC))
                End If
            Else
                Label2.Text = GeneralSetting.GetLabelAlign(Label2, Label2.Left, Label2.Width, TC)
                Label1.Text = GeneralSetting.GetLabelAlign(Label1, Label1.Left, Label1.Width, TD)
                If TC > TD Then
                    Label4.Visible = True
                    Label3.Visible = False
                    Label4.Text = GeneralSetting.GetLabelAlign(Label4, Label4.Left, Label4.Width, (TC - TD))
                ElseIf TD > TC Then
                    Label3.Visible = True
                    Label4.Visible = False
                    Label3.Text = GeneralSetting.GetLabelAlign(Label3, Label3.Left, Label3.Width, (TD - TC))
                End If
            End If
            ' RunWorkerAsync throws InvalidOperationException while the worker is still busy.
            ' A load that ends while it is still busy has its chart drawn once the worker is done.
            ' Argument 1 draws an area chart.
            If BackgroundWorker1.IsBusy Then ChartPending = True Else BackgroundWorker1.RunWorkerAsync(1)
        End With
        Return Nothing
    End Function
    ''' <summary>
    ''' Returns the running balance through row i as total credits minus total debits of rows 0 to
    ''' i. It re-sums from row 0 on every call. A debit opening row therefore starts the balance
    ''' negative, matching the sign OpeningLoad writes. For example, row 0 credit 1,000, row 1 debit
    ''' 300 and row 2 credit 200 give FindBalance(2) = 1,200 − 300 = 900.
    ''' </summary>
    Private Function FindBalance(ByVal i As Integer) As Decimal
        Dim Deduct As Decimal = 0, Add As Decimal = 0
        With Me.TransDataDataGridView
            For RowIdx As Integer = 0 To i
                Add = Add + .Item("CreditCol", RowIdx).Value
                Deduct = Deduct + .Item("DebitCol", RowIdx).Value
            Next
            Dim Bal As Decimal = Add - Deduct
            Return Bal
        End With
    End Function
    ''' <summary>
    ''' Clears the grid and writes row 0 with the balance carried into DateEdit1's date, as
    ''' PreCashBalance returns it. Callers then append entries with LoadDBContent.
    ''' </summary>
    Private Sub OpeningLoad()
        Dim OpeningBalance As Decimal = 0, DrCr As String = ""
        Dim DBList As Generic.Dictionary(Of Decimal, String)
        DBList = CurBalance.PreCashBalance(LedgerID, DateEdit1.DateTime)
        ' Each pair overwrites the previous one, so only the last pair counts. With an empty
        ' dictionary the balance stays 0 and DrCr stays empty.
        For Each KVP As KeyValuePair(Of Decimal, String) In DBList
            ' FormatNumber returns text, which is converted back to Decimal here, rounding the key
            ' to two decimals.
            OpeningBalance = FormatNumber(KVP.Key, 2)
            DrCr = KVP.Value
        Next
        With TransDataDataGridView
            .Rows.Clear()
            .Rows.Add()
            .Item("detailscol", 0).Value = "Opening Balance...."
            ' With neither "Cr" nor "Dr", row 0 holds only the caption. Its amount and balance
            ' cells stay empty and count as 0 in later sums.
            If DrCr = "Cr" Then
                .Item("creditcol", 0).Value = FormatNumber(OpeningBalance, 2)
                .Item("balanceCol", 0).Value = FormatNumber(OpeningBalance, 2)
            ElseIf DrCr = "Dr" Then
                .Item("debitcol", 0).Value = FormatNumber(OpeningBalance, 2)
                ' A debit opening balance is shown negative in the balance column, following
                ' FindBalance's credit-minus-debit convention.
                .Item("balanceCol", 0).Value = FormatNumber(OpeningBalance * -1, 2)
            End If
        End With
    End Sub
    ''' <summary>
    ''' Picks the alphabetically first active ledger under the 'Cash on Hand' subgroup for the
    ''' current company and stores its id and name in the form fields. With no match the fields keep
    ''' their earlier values.
    ''' </summary>
    Private Function FindLedger()
        Dim sMyConnectionString As String = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")

        Using TmpConnection As New SqlClient.SqlConnection(sMyConnectionString)
            TmpConnection.Open()
            Dim NewCommand As New SqlClient.SqlCommand("SELECT TOP 1 LedgerMast.LedgerName, GrpMast.SubGroup, LedgerMast.LedgerID FROM LedgerMast INNER JOIN GrpMast ON LedgerMast.GroupID = GrpMast.GroupID WHERE (GrpMast.SubGroup IN ('Cash on Hand'))  AND LedgerMast.Active ='True' AND LedgerMast.CompID = @CompID ORDER BY LedgerMast.LedgerName", TmpConnection)
            NewCommand.Parameters.AddWithValue("@CompID", GeneralSetting.MyCompanyID)
            Dim NewDataReader As SqlClient.SqlDataReader
            NewDataReader = NewCommand.ExecuteReader
            If NewDataReader.HasRows Then
                NewDataReader.Read()
                With NewDataReader
                    LedgerID = !ledgerid
                    LedgerName = !ledgername
                End With
            End If
        End Using
        Return Nothing
    End Function

    ''' <summary>
    ''' Makes the status label blink while the timer runs. The date handlers start the timer on a
    ''' reversed range, and a valid range stops it and hides the label.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        If ToolStripStatusLabel1.Visible = False Then
            ToolStripStatusLabel1.Visible = True
        Else
            ToolStripStatusLabel1.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' When the whole date text is selected, the selection is collapsed so the key does not replace
    ''' the entire date.
    ''' </summary>
    Private Sub DateEdit1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DateEdit1.KeyDown
        If DateEdit1.SelectionLength = DateEdit1.Text.Length Then
            DateEdit1.SelectionLength = 0
        End If
        ' Enter or Tab reloads only the grid through OpeningLoad and LoadDBContent. Unlike the
        ' refresh button, this keeps the typed range and the existing controls.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If IsLoading Then Exit Sub
            ' Equal dates pass, so a single day is a valid range; only a start after the end is
            ' rejected.
            If DateEdit1.DateTime > DateEdit2.DateTime Then
                ToolStripStatusLabel1.Text = "Select Proper FROM - TO Date..!!"
                Timer1.Enabled = True
                MsgBox("Please Select Proper FROM - TO Date..!!", MsgBoxStyle.Information, "WRONG DATE SELECTION..!!")
                ' Focus returns to the start date whichever editor raised the error.
                DateEdit1.Focus()
                Exit Sub
            End If
            Timer1.Enabled = False
            ToolStripStatusLabel1.Visible = False
            OpeningLoad()
            LoadDBContent()
        End If

    End Sub

    ''' <summary>
    ''' Same handling as DateEdit1_KeyDown, so Enter or Tab in either editor applies the range; the
    ''' error also sends focus to DateEdit1.
    ''' </summary>
    Private Sub DateEdit2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DateEdit2.KeyDown
        If DateEdit2.SelectionLength = DateEdit2.Text.Length Then
            DateEdit2.SelectionLength = 0
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If IsLoading Then Exit Sub
            If DateEdit1.DateTime > DateEdit2.DateTime Then
                ToolStripStatusLabel1.Text = "Select Proper FROM - TO Date..!!"
                Timer1.Enabled = True
                MsgBox("Please Select Proper FROM - TO Date..!!", MsgBoxStyle.Information, "WRONG DATE SELECTION..!!")
                DateEdit1.Focus()
                Exit Sub
            End If
            Timer1.Enabled = False
            ToolStripStatusLabel1.Visible = False
            OpeningLoad()
            LoadDBContent()
        End If
    End Sub

    ''' <summary>
    ''' The menu refresh takes the same full rebuild path as the toolbar button.
    ''' </summary>
    Private Sub RefreshToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RefreshToolStripMenuItem.Click
        ToolStripButton1.PerformClick()
    End Sub

    Private Sub PrintToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintToolStripMenuItem.Click
        ToolStripButton2.PerformClick()
    End Sub

    ''' <summary>
    ''' Printing needs the "RPrint" right for this form's name. Without it, nothing is built and the
    ''' print panel stays hidden.
    ''' </summary>
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        If GeneralSetting.HaveRight(Me.Name, "RPrint") = False Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!"): Exit Sub
        End If
        PrintCashBook()
    End Sub
    ''' <summary>
    ''' Builds the 80-column text report from the grid into TextBox1 and CBText.txt in the temp folder. Row 0 seeds
    ''' the running totals, and entries start at row 1, each taking two lines: amounts, then
    ''' narration. A header counts as 10 lines and a day total as 5. At 55 or more, a Carried down
    ''' footer and a form feed end the page.
    ''' </summary>
    Private Sub PrintCashBook()
        ' Any run-time error jumps to SB and shows its number and description. TextBox1 and the
        ' temp file are written only at the end, so after an error they keep the previous report
        ' while the print panel is already showing.
        On Error GoTo SB
        Dim fromdate As Date, todate As Date, openrange As Decimal
        Dim TotalCredit As Decimal = 0
        GroupControl2.Visible = True
        Dim Count As Integer = 0, Pg As Integer = 0, i As Integer
        Dim PrintStr As String = ""
        With TransDataDataGridView
            ' Row 0 seeds the two running totals. An opening amount in column 3 starts openrange
            ' and one in column 4 starts TotalCredit. Trim turns an empty cell into "", so with
            ' neither set both totals stay 0.
            If Trim(.Item(3, 0).Value) <> "" Then
                openrange = .Item(3, 0).Value
                TotalCredit = 0
            ElseIf Trim(.Item(4, 0).Value) <> "" Then
                TotalCredit = .Item(4, 0).Value
                openrange = 0
            End If
        End With
        With TransDataDataGridView
            ' Entries start at row 1. With only the opening row, the loop never runs and the
            ' report is empty, with no header or footer.
            For i = 1 To TransDataDataGridView.RowCount - 1
                ' Count 0 marks the start of a page, which happens at the first row and after each
                ' page break. The header receives the current totals, shown as the opening balance
                ' on page 1 and as Brought Forward on later pages.
                If Count = 0 Then Pg += 1 : PrintStr += DayBookHeader(Pg, openrange, TotalCredit) : Count += 10
                ' todate holds the previous row's date, set at the end of each pass. On the first
                ' row both are that row's date, so no day total comes before it.
                If i = 1 Then fromdate = .Item(0, i).Value : todate = fromdate Else fromdate = .Item(0, i).Value
                ' On a change of date, the day's totals and closing balance are printed. The two
                ' totals are then netted so only the balance carries into the next day, on its own
                ' side. For example, openrange 1,500 and TotalCredit 400 print as a day total of
                ' 1,500/400 with closing 1,100, after which openrange is 1,100 and TotalCredit 0.
                If fromdate <> todate Then
                    PrintStr += DateTotal(openrange, TotalCredit)
                    If openrange > TotalCredit Then
                        openrange -= TotalCredit
                        TotalCredit = 0
                    ElseIf TotalCredit > openrange Then
                        TotalCredit -= openrange
                        openrange = 0
                    Else
                        openrange = 0
                        TotalCredit = 0
                    End If
                    Count += 5
                End If
                ' The date, details and two amount fields are 12, 34, 17 and 17 wide, filling the
                ' 80-column line.
                If Trim(.Item(0, i).Value) <> "" Then
                    PrintStr += GeneralSetting.FT(2, Trim(.Item(0, i).Value), 12)
                Else
                    PrintStr += GeneralSetting.FT(12)
                End If
                If Trim(.Item(1, i).Value) <> "" Then
                    PrintStr += GeneralSetting.FT(1, Trim(.Item(1, i).Value), 34)
                Else
                    PrintStr += GeneralSetting.FT(33)
                End If
                ' With the Cr/Dr setting, column 4 prints before column 3 to match the
                ' CREDIT-then-DEBIT header. Column 3 always adds to openrange and column 4 to
                ' TotalCredit, whatever the print order.
                If CompSetModule.UseCrDrInEntries = True Then

                    If .Item(4, i).Value > 0 Then
                        PrintStr += GeneralSetting.FT(3, FormatNumber(.Item(4, i).Value, 2), 17)
                        TotalCredit += .Item(4, i).Value
                    Else
                        PrintStr += GeneralSetting.FT(17)
                    End If
                    If .Item(3, i).Value > 0 Then
                        PrintStr += GeneralSetting.FT(3, FormatNumber(.Item(3, i).Value, 2), 17)
                        openrange += .Item(3, i).Value
                    Else
                        PrintStr += GeneralSetting.FT(17)
                    End If
                Else
                    If .Item(3, i).Value > 0 Then
                        PrintStr += GeneralSetting.FT(3, FormatNumber(.Item(3, i).Value, 2), 17)
                        openrange += .Item(3, i).Value
                    Else
                        PrintStr += GeneralSetting.FT(17)
                    End If
                    If .Item(4, i).Value > 0 Then
                        PrintStr += GeneralSetting.FT(3, FormatNumber(.Item(4, i).Value, 2), 17)
                        TotalCredit += .Item(4, i).Value
                    Else
                        PrintStr += GeneralSetting.FT(17)
                    End If

                End If
                PrintStr += vbCrLf
                Count += 1
                ' The narration from column 6 takes the entry's second line.
                If Trim(.Item(6, i).Value) <> "" Then
                    PrintStr += GeneralSetting.FT(12, Trim(.Item(6, i).Value))
                Else
                    PrintStr += GeneralSetting.FT(34)
                End If
                PrintStr += vbCrLf
                Count += 1
                ' The last row closes the report with the final Total and Closing Balance footer
                ' and no form feed.
                If i = TransDataDataGridView.RowCount - 1 Then
                    PrintStr += DayBookFooter(True, openrange, TotalCredit)
                    Exit For
                Else
                    ' The page check runs only after a whole two-line entry, so a page can pass
                    ' 55. With no day totals, a 10-line header plus 22 entries reaches 54, and the
                    ' 23rd entry reaches 56 and ends the page.
                    If Count >= 55 Then
                        PrintStr += DayBookFooter(False, openrange, TotalCredit)
                        Count = 0
                        PrintStr += Chr(12)
                    End If
                    ' todate becomes this row's date so the next pass can detect a day change.
                    todate = fromdate
                End If
            Next
        End With
        TextBox1.Text = PrintStr
        ' The report goes to a fixed file name in the temp folder, overwritten on each print.
        ' SimpleButton1 later prints that same file.
        Dim sw As New System.IO.StreamWriter(System.IO.Path.Combine(System.IO.Path.GetTempPath(), "CBText.txt"))
        sw.WriteLine(TextBox1.Text)
        sw.Close()
        Exit Sub
SB:     MsgBox(Err.Number & Err.Description)
    End Sub
    ''' <summary>
    ''' Builds a page header: the company name and address, then the range and page number on one
    ''' line. Below come the column captions and either the opening balance (page 1) or both
    ''' brought-forward totals (later pages). DrTot and CrTot are the running totals PrintCashBook
    ''' passes in.
    ''' </summary>
    Private Function DayBookHeader(ByVal PgNumber As Integer, ByVal DrTot As Decimal, ByVal CrTot As Decimal) As String
        Dim PrData As String = "", CompanyName As String = Chr(14) & UCase(GeneralSetting.MyCompanyName) & Chr(18)
        PrData += vbCrLf
        PrData += GeneralSetting.FT(2, CompanyName, 80) & vbCrLf
        PrData += GeneralSetting.FT(2, CurBalance.GetCompanyAddress(), 80) & vbCrLf
        PrData += vbCrLf
        ' The padding in the next line fills the gap so the page number ends at column 80. With a
        ' 10-character date format, the heading is 23 + 10 + 4 + 10 = 47 characters and "Page No :
        ' 1" is 11, leaving 22 spaces.
        Dim CommandHeading As String, Pageheading As String = "CASH BOOK DETAILS FROM " & Format(DateEdit1.DateTime, CompSetModule.CSDateFormat) & " TO " & Format(DateEdit2.DateTime, CompSetModule.CSDateFormat)
        CommandHeading = "Page No : " & PgNumber
        PrData += Chr(27) & "E" & Pageheading & CurBalance.Replicate(" ", (80 - (Pageheading.Length + CommandHeading.Length))) & CommandHeading & Chr(27) & "F" & vbCrLf
        PrData += CurBalance.Replicate("-", 80) & vbCrLf
        If CompSetModule.UseCrDrInEntries = False Then
            PrData += CurBalance.Replicate(" ", 4) & "DATE" & CurBalance.Replicate(" ", 15) & "DETAILS" & CurBalance.Replicate(" ", 26) & "DEBIT" & CurBalance.Replicate(" ", 10) & "CREDIT" & vbCrLf
        Else
            PrData += CurBalance.Replicate(" ", 4) & "DATE" & CurBalance.Replicate(" ", 15) & "DETAILS" & CurBalance.Replicate(" ", 26) & "CREDIT" & CurBalance.Replicate(" ", 10) & "DEBIT" & vbCrLf
        End If
        PrData += CurBalance.Replicate("-", 80) & vbCrLf
        If CompSetModule.UseCrDrInEntries = False Then
            If PgNumber = 1 Then
                ' Each caption starts after 28 spaces, and "Opening Balance..." is 18 characters,
                ' so an amount begins at column 46 = 12 + 34, the first amount column. The extra
                ' 17 spaces in the other branch move the amount into the second column.
                If DrTot > 0 Then
                    PrData += CurBalance.Replicate(" ", 28) & "Opening Balance..." & GeneralSetting.FT(3, FormatNumber(DrTot, 2), 17) & vbCrLf
                ElseIf CrTot > 0 Then
                    PrData += CurBalance.Replicate(" ", 28) & "Opening Balance..." & CurBalance.Replicate(" ", 17) & GeneralSetting.FT(3, FormatNumber(CrTot, 2), 17) & vbCrLf
                End If
            Else
                PrData += CurBalance.Replicate(" ", 28) & "Brought Forward..." & GeneralSetting.FT(3, FormatNumber(DrTot, 2), 17) & GeneralSetting.FT(3, FormatNumber(CrTot, 2), 17) & vbCrLf
            End If
        Else
            If PgNumber = 1 Then
                If DrTot > 0 Then
                    PrData += CurBalance.Replicate(" ", 28) & "Opening Balance..." & CurBalance.Replicate(" ", 17) & GeneralSetting.FT(3, FormatNumber(DrTot, 2), 17) & vbCrLf
                ElseIf CrTot > 0 Then
                    PrData += CurBalance.Replicate(" ", 28) & "Opening Balance..." & GeneralSetting.FT(3, FormatNumber(CrTot, 2), 17) & vbCrLf
                End If
            Else
                PrData += CurBalance.Replicate(" ", 28) & "Brought Forward..." & GeneralSetting.FT(3, FormatNumber(CrTot, 2), 17) & GeneralSetting.FT(3, FormatNumber(DrTot, 2), 17) & vbCrLf
            End If
        End If
        Return PrData
    End Function
    ''' <summary>
    ''' Ends a page. A middle page gets a Carried down line with both totals, and the last page gets
    ''' the grand totals and the closing balance under the larger side. With the Cr/Dr setting,
    ''' credits print first, matching the header.
    ''' </summary>
    Private Function DayBookFooter(ByVal IsLastPage As Boolean, ByVal DrTot As Decimal, ByVal CrTot As Decimal) As String
        Dim PrData As String = ""
        If CompSetModule.UseCrDrInEntries = True Then
            If IsLastPage = False Then
                PrData += CurBalance.Replicate("-", 80) & vbCrLf
                ' 31 spaces plus "Carried down..." (15 characters) and 38 spaces plus "Total..."
                ' (8) both end at column 46, so the amounts line up with the entry columns.
                PrData += CurBalance.Replicate(" ", 31) & "Carried down..." & GeneralSetting.FT(3, FormatNumber(CrTot, 2), 17) & GeneralSetting.FT(3, FormatNumber(DrTot, 2), 17) & vbCrLf
                PrData += CurBalance.Replicate("-", 80) & vbCrLf
            Else
                PrData += CurBalance.Replicate("=", 80) & vbCrLf
                PrData += CurBalance.Replicate(" ", 38) & "Total..." & GeneralSetting.FT(3, FormatNumber(CrTot, 2), 17) & GeneralSetting.FT(3, FormatNumber(DrTot, 2), 17) & vbCrLf
                ' In this layout the debit column is second, so a debit-side closing balance is
                ' pushed past the first 17-character field.
                If DrTot > CrTot Then
                    PrData += CurBalance.Replicate(" ", 28) & "Closing Balance..." & CurBalance.Replicate(" ", 17) & GeneralSetting.FT(3, FormatNumber((DrTot - CrTot), 2), 17) & vbCrLf
                ElseIf CrTot > DrTot Then
                    PrData += CurBalance.Replicate(" ", 28) & "Closing Balance..." & GeneralSetting.FT(3, FormatNumber((CrTot - DrTot), 2), 17) & vbCrLf
                Else
                    PrData += CurBalance.Replicate(" ", 28) & "Closing Balance..." & GeneralSetting.FT(3, FormatNumber((CrTot - DrTot), 2), 17) & vbCrLf
                End If
                PrData += CurBalance.Replicate("=", 80) & vbCrLf
            End If
        Else
            If IsLastPage = False Then
                PrData += CurBalance.Replicate("-", 80) & vbCrLf
                PrData += CurBalance.Replicate(" ", 31) & "Carried down..." & GeneralSetting.FT(3, FormatNumber(DrTot, 2), 17) & GeneralSetting.FT(3, FormatNumber(CrTot, 2), 17) & vbCrLf
                PrData += CurBalance.Replicate("-", 80) & vbCrLf
            Else
                PrData += CurBalance.Replicate("=", 80) & vbCrLf
                PrData += CurBalance.Replicate(" ", 38) & "Total..." & GeneralSetting.FT(3, FormatNumber(DrTot, 2), 17) & GeneralSetting.FT(3, FormatNumber(CrTot, 2), 17) & vbCrLf
                If DrTot > CrTot Then
                    PrData += CurBalance.Replicate(" ", 28) & "Closing Balance..." & GeneralSetting.FT(3, FormatNumber((DrTot - CrTot), 2), 17) & vbCrLf
                ElseIf CrTot > DrTot Then
                    PrData += CurBalance.Replicate(" ", 28) & "Closing Balance..." & CurBalance.Replicate(" ", 17) & GeneralSetting.FT(3, FormatNumber((CrTot - DrTot), 2), 17) & vbCrLf
                Else
                    PrData += CurBalance.Replicate(" ", 28) & "Closing Balance..." & CurBalance.Replicate(" ", 17) & GeneralSetting.FT(3, FormatNumber((CrTot - DrTot), 2), 17) & vbCrLf
                End If
                PrData += CurBalance.Replicate("=", 80) & vbCrLf
            End If

        End If
        Return PrData
    End Function
    ''' <summary>
    ''' Prints a day's totals and closing balance between two rules. Each rule is 46 spaces plus 34
    ''' dashes, spanning exactly the two 17-character amount columns.
    ''' </summary>
    Private Function DateTotal(ByVal DrTot As Decimal, ByVal CrTot As Decimal) As String
        Dim PrData As String = ""
        PrData += CurBalance.Replicate(" ", 46) & CurBalance.Replicate("-", 34) & vbCrLf
        If CompSetModule.UseCrDrInEntries = False Then
            PrData += CurBalance.Replicate(" ", 38) & "Total..." & GeneralSetting.FT(3, FormatNumber(DrTot, 2), 17) & GeneralSetting.FT(3, FormatNumber(CrTot, 2), 17) & vbCrLf
        Else
            PrData += CurBalance.Replicate(" ", 38) & "Total..." & GeneralSetting.FT(3, FormatNumber(CrTot, 2), 17) & GeneralSetting.FT(3, FormatNumber(DrTot, 2), 17) & vbCrLf
        End If

        PrData += CurBalance.Replicate(" ", 46) & CurBalance.Replicate("-", 34) & vbCrLf

        ' The closing balance goes under the column of the larger side. Space(17) pushes it into
        ' the second column, which is credit without the Cr/Dr setting and debit with it. For
        ' example, without the setting, debits 900 and credits 1,200 put 300.00 in the credit
        ' column.
        If DrTot > CrTot Then
            PrData += CurBalance.Replicate(" ", 28) & "Closing Balance..." & Space(IIf(CompSetModule.UseCrDrInEntries = True, 17, 0)) & GeneralSetting.FT(3, FormatNumber(DrTot - CrTot, 2), 17) & vbCrLf
        ElseIf CrTot > DrTot Then
            PrData += CurBalance.Replicate(" ", 28) & "Closing Balance..." & Space(IIf(CompSetModule.UseCrDrInEntries = True, 0, 17)) & GeneralSetting.FT(3, FormatNumber(CrTot - DrTot, 2), 17) & vbCrLf
        Else
            PrData += CurBalance.Replicate(" ", 28) & "Closing Balance..." & CurBalance.Replicate(" ", 17) & GeneralSetting.FT(3, FormatNumber(CrTot - DrTot, 2), 17) & vbCrLf
        End If
        PrData += vbCrLf
        Return PrData
    End Function

    ''' <summary>
    ''' Prints the temp report file with the cmd print command in a hidden window, without waiting
    ''' for it to finish. The file must have been written by an earlier PrintCashBook.
    ''' </summary>
    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        Dim oproc As New Process
        oproc.StartInfo.FileName = "cmd.exe"
        ' The quotes keep a temp path with spaces as one argument.
        oproc.StartInfo.Arguments = "/c print """ & System.IO.Path.Combine(System.IO.Path.GetTempPath(), "CBText.txt") & """"
        oproc.StartInfo.UseShellExecute = False
        oproc.StartInfo.ErrorDialog = False
        oproc.StartInfo.WindowStyle = ProcessWindowStyle.Hidden
        oproc.Start()
    End Sub

    ''' <summary>
    ''' Closes the print panel and returns focus to the start date, without a reload.
    ''' </summary>
    Private Sub SimpleButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton2.Click
        GroupControl2.Visible = False
        DateEdit1.Focus()
    End Sub

    ''' <summary>
    ''' Saves the report text currently in TextBox1 to a file the user chooses. Cancelling writes
    ''' nothing, and any error is shown in a message box.
    ''' </summary>
    Private Sub SimpleButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton3.Click
        Dim myStream As IO.StreamWriter = Nothing
        Dim fileName As String = ""
        Try
            With SaveFileDialog1
                .FileName = "CashBookPrint"
                .Filter = "Text files (*.txt)|*.txt"
                If .ShowDialog() = DialogResult.OK Then
                    fileName = .FileName
                    myStream = New IO.StreamWriter(.FileName)
                    myStream.Write(TextBox1.Text)
                End If
            End With
        Catch Ex As Exception
            MessageBox.Show(Ex.Message)
        Finally
            ' Finally closes the writer on both the success and the error path; it is Nothing when
            ' the dialog was cancelled.
            If Not myStream Is Nothing Then
                myStream.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Exporting needs the "RExcel" right for this form's name.
    ''' </summary>
    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        If GeneralSetting.HaveRight(Me.Name, "RExcel") = False Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!"): Exit Sub
        End If
        ExportExcel(TransDataDataGridView)
    End Sub
    ''' <summary>
    ''' Opens a new visible Excel workbook and writes a title, a range heading, a header row and
    ''' every grid row. Only the first ColumnCount − 4 columns are copied, so the last four grid
    ''' columns stay out of the sheet.
    ''' </summary>
    Private Sub ExportExcel(ByVal DGV As DataGridView)
        Dim rownumber As Integer = 0, columnnumber As Integer = 0
        Dim NewApp As Excel.Application = CreateObject("Excel.Application")
        NewApp.Visible = True
        Dim NewBook As Excel.Workbook = NewApp.Workbooks.Add
        Dim NewSheet As Excel.Worksheet = NewBook.ActiveSheet
        Dim DataRange As Excel.Range
        Dim Rng As Excel.Range
        Dim SheetRow As Integer = 1
        With NewSheet
            ' Resize with only a column count widens the single cell A1 into a row range as wide
            ' as the exported columns, which is then merged for the title.
            With .Range("A" & SheetRow, "A" & SheetRow).Resize(, DGV.ColumnCount - 4)
                .Font.Bold = True
                .Font.Size = 16
                .HorizontalAlignment = -4108
                .VerticalAlignment = -4108
                .Merge()
                .Value = GeneralSetting.MyCompanyName
            End With
            SheetRow += 2
            With .Range("A" & SheetRow, "A" & SheetRow).Resize(, DGV.ColumnCount - 4)
                .Font.Bold = True
                .Font.Size = 12
                .VerticalAlignment = -4108
                .Merge()
                .Value = "CASH BOOK DETAILS FROM " & Format(DateEdit1.DateTime, CompSetModule.CSDateFormat) & " TO " & Format(DateEdit2.DateTime, CompSetModule.CSDateFormat)

            End With
            SheetRow += 2
            With .Range("A" & SheetRow, "A" & SheetRow).Resize(, DGV.ColumnCount - 4)
                .Font.Bold = True
                .Interior.ColorIndex = 36
            End With

            ' SheetRow is 5 here (1, then +2, then +2), so headers go on row 5 and grid row r
            ' lands on sheet row r + 6.
            For columnnumber = 0 To DGV.ColumnCount - 5
                .Cells(SheetRow, columnnumber + 1).value = DGV.Columns(columnnumber).HeaderText
            Next
            SheetRow = SheetRow + 1
            With DGV
                For rownumber = 0 To .RowCount - 1
                    For columnnumber = 0 To .ColumnCount - 5
                        ' Trim turns each cell value into text before it is written.
                        NewSheet.Cells(rownumber + SheetRow, columnnumber + 1).value = Trim(.Item(columnnumber, rownumber).Value)
                    Next
                Next
            End With
            ' After the loop, rownumber equals RowCount, so these ranges start at the header row
            ' and span RowCount + 1 and RowCount + 2 rows. D–F hold Debit, Credit and Balance.
            DataRange = .Range("A" & SheetRow - 1, "G" & SheetRow - 1).Resize(rownumber + 1)
            DataRange.Borders.Weight = 2
            DataRange = .Range("D" & SheetRow - 1, "F" & SheetRow - 1).Resize(rownumber + 2)
            DataRange.NumberFormat = "0.00"
            ' AutoFit covers ColumnCount − 1 columns from A, wider than the exported block.
            Rng = .Range("A1", "A1").Resize(, DGV.ColumnCount - 1)
            Rng.EntireColumn.AutoFit()
            ' Handing control to the user keeps Excel open for them once this method drops its
            ' references below.
            NewApp.UserControl = True
            NewApp.WindowState = Excel.XlWindowState.xlMinimized
        End With
        DataRange = Nothing
        Rng = Nothing
        NewSheet = Nothing
        NewBook = Nothing
        NewApp = Nothing
    End Sub
    ''' <summary>
    ''' Enter or Tab on a row opens the form the voucher was made in, chosen by its voucher type and
    ''' its entrydirectly flag (compared as the text "True" or "False"). The row index goes to
    ''' RowNumber so CashBook_Activated can reload and reselect it when this form is activated
    ''' again. e.Handled keeps the grid from moving to the next row.
    ''' </summary>
    Private Sub TransDataDataGridView_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TransDataDataGridView.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            e.Handled = True
            With TransDataDataGridView
                RowNumber = .CurrentRow.Index
                ' Row 0 and any unknown type match no branch, so nothing opens. Types listed with
                ' only a direct form also open nothing for non-direct entries.
                If .Item("vouchertypecol", .CurrentRow.Index).Value = "Journal" Then
                    If .Item("entrydirectlycol", .CurrentRow.Index).Value = "True" Then
                        Dim LVch As New AcJournal
                        LVch.LoadFromDaybook(.Item("entryrefnocol", .CurrentRow.Index).Value, .Item("vouchernamecol", .CurrentRow.Index).Value)
                        LVch.Show()
                    End If
                ElseIf .Item("vouchertypecol", .CurrentRow.Index).Value = "Purchase" Then
                    If .Item("entrydirectlycol", .CurrentRow.Index).Value = "True" Then
                        Dim LVch As New AcPurchase
                        LVch.LoadFromDaybook(.Item("entryrefnocol", .CurrentRow.Index).Value, .Item("vouchernamecol", .CurrentRow.Index).Value)
                        LVch.Show()
                    Else
                        Dim LVch As New PurchaseBillCash
                        ' The bill-type forms take a third argument of 2, passed unchanged.
                        LVch.LoadFromDaybook(.Item("entryrefnocol", .CurrentRow.Index).Value, .Item("vouchernamecol", .CurrentRow.Index).Value, 2)
                        LVch.Show()
                    End If
                ElseIf .Item("vouchertypecol", .CurrentRow.Index).Value = "Purchase Return" Then
                    If .Item("entrydirectlycol", .CurrentRow.Index).Value = "True" Then
                        ' Direct purchase returns open in the debit-note form, and direct sales
                        ' returns in the credit-note form.
                        Dim LVch As New AcDBNote
                        LVch.LoadFromDaybook(.Item("entryrefnocol", .CurrentRow.Index).Value, .Item("vouchernamecol", .CurrentRow.Index).Value)
                        LVch.Show()
                    Else
                        Dim LVch As New PurchaseReturn
                        LVch.LoadFromDaybook(.Item("entryrefnocol", .CurrentRow.Index).Value, .Item("vouchernamecol", .CurrentRow.Index).Value, 2)
                        LVch.Show()
                    End If
                ElseIf .Item("vouchertypecol", .CurrentRow.Index).Value = "Sales" Then
                    If .Item("entrydirectlycol", .CurrentRow.Index).Value = "True" Then
                        Dim LVch As New AcSales
                        LVch.LoadFromDaybook(.Item("entryrefnocol", .CurrentRow.Index).Value, .Item("vouchernamecol", .CurrentRow.Index).Value)
                        LVch.Show()
                    Else
                        Dim LVch As New SaleBill
                        LVch.LoadFromDaybook(.Item("entryrefnocol", .CurrentRow.Index).Value, .Item("vouchernamecol", .CurrentRow.Index).Value, 2)
                        LVch.Show()
                    End If
                ElseIf .Item("vouchertypecol", .CurrentRow.Index).Value = "Sales Return" Then
                    If .Item("entrydirectlycol", .CurrentRow.Index).Value = "True" Then
                        Dim LVch As New AcCrNote
                        LVch.LoadFromDaybook(.Item("entryrefnocol", .CurrentRow.Index).Value, .Item("vouchernamecol", .CurrentRow.Index).Value)
                        LVch.Show()
                    Else
                        Dim LVch As New SalesReturn
                        LVch.LoadFromDaybook(.Item("entryrefnocol", .CurrentRow.Index).Value, .Item("vouchernamecol", .CurrentRow.Index).Value, 2)
                        LVch.Show()
                    End If
                ElseIf .Item("vouchertypecol", .CurrentRow.Index).Value = "Debit Note" Then
                    If .Item("entrydirectlycol", .CurrentRow.Index).Value = "True" Then
                        Dim LVch As New AcDBNote
                        LVch.LoadFromDaybook(.Item("entryrefnocol", .CurrentRow.Index).Value, .Item("vouchernamecol", .CurrentRow.Index).Value)
                        LVch.Show()
                    End If
                ElseIf .Item("vouchertypecol", .CurrentRow.Index).Value = "Credit Note" Then
                    If .Item("entrydirectlycol", .CurrentRow.Index).Value = "True" Then
                        Dim LVch As New AcCrNote
                        LVch.LoadFromDaybook(.Item("entryrefnocol", .CurrentRow.Index).Value, .Item("vouchernamecol", .CurrentRow.Index).Value)
                        LVch.Show()
                    End If
                ElseIf .Item("vouchertypecol", .CurrentRow.Index).Value = "Payment" Then
                    If .Item("entrydirectlycol", .CurrentRow.Index).Value = "True" Then
                        Dim LVch As New AcPayment
                        LVch.LoadFromDaybook(.Item("entryrefnocol", .CurrentRow.Index).Value, .Item("vouchernamecol", .CurrentRow.Index).Value)
                        LVch.Show()
                    ElseIf FindPartyType(.Item("ledgeridcol", .CurrentRow.Index).Value) = "Supplier" Then
                        Dim LVch As New PurPayment
                        LVch.LoadFromDaybook(.Item("entryrefnocol", .CurrentRow.Index).Value, .Item("vouchernamecol", .CurrentRow.Index).Value)
                        LVch.Show()
                    ElseIf FindPartyType(.Item("ledgeridcol", .CurrentRow.Index).Value) = "Contractor" Then
                        Dim LVch As New SubPayment
                        LVch.LoadFromDaybook(.Item("entryrefnocol", .CurrentRow.Index).Value, .Item("vouchernamecol", .CurrentRow.Index).Value)
                        LVch.Show()
                    End If
                ElseIf .Item("vouchertypecol", .CurrentRow.Index).Value = "Receipt" Then
                    If .Item("entrydirectlycol", .CurrentRow.Index).Value = "True" Then
                        Dim LVch As New AcReceipt
                        LVch.LoadFromDaybook(.Item("entryrefnocol", .CurrentRow.Index).Value, .Item("vouchernamecol", .CurrentRow.Index).Value)
                        LVch.Show()
                    Else
                        Dim LVch As New CustReceipt
                        LVch.LoadFromDaybook(.Item("entryrefnocol", .CurrentRow.Index).Value, .Item("vouchernamecol", .CurrentRow.Index).Value)
                        LVch.Show()
                    End If
                ElseIf .Item("vouchertypecol", .CurrentRow.Index).Value = "Contra" Then
                    If .Item("entrydirectlycol", .CurrentRow.Index).Value = "True" Then
                        Dim LVch As New AcContra
                        LVch.LoadFromDaybook(.Item("entryrefnocol", .CurrentRow.Index).Value, .Item("vouchernamecol", .CurrentRow.Index).Value)
                        LVch.Show()
                    End If
                ElseIf .Item("vouchertypecol", .CurrentRow.Index).Value = "Cash Payment" Then
                    If .Item("entrydirectlycol", .CurrentRow.Index).Value = "True" Then
                        Dim LVch As New AcCashPayment
                        LVch.LoadFromDaybook(.Item("entryrefnocol", .CurrentRow.Index).Value, .Item("vouchernamecol", .CurrentRow.Index).Value)
                        LVch.Show()
                    End If
                ElseIf .Item("vouchertypecol", .CurrentRow.Index).Value = "Cash Receipt" Then
                    If .Item("entrydirectlycol", .CurrentRow.Index).Value = "True" Then
                        Dim LVch As New AcCashReceipt
                        LVch.LoadFromDaybook(.Item("entryrefnocol", .CurrentRow.Index).Value, .Item("vouchernamecol", .CurrentRow.Index).Value)
                        LVch.Show()
                    End If
                ElseIf .Item("vouchertypecol", .CurrentRow.Index).Value = "Jobwork" Then
                    ' Jobwork is the one type that opens only for entries not made directly.
                    If .Item("entrydirectlycol", .CurrentRow.Index).Value = "False" Then
                        Dim LVch As New SubBill
                        LVch.LoadFromDaybook(.Item("entryrefnocol", .CurrentRow.Index).Value, .Item("vouchernamecol", .CurrentRow.Index).Value)
                        LVch.Show()
                    End If
                End If
            End With
        End If
    End Sub
    ''' <summary>
    ''' The menu item takes the same rights check and export path as the toolbar button.
    ''' </summary>
    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        ToolStripButton4.PerformClick()
    End Sub
    ''' <summary>
    ''' Samples 25 points into A1:B25 of a hidden workbook, charts them, and exports a PNG whose
    ''' name goes back in e.Result for PictureBox1. On Error Resume Next skips every failing
    ''' statement, so errors here never reach RunWorkerCompleted.
    ''' </summary>
    Private Sub LoadExcelChart(ByVal n As Byte, ByVal worker As System.ComponentModel.BackgroundWorker, ByVal e As System.ComponentModel.DoWorkEventArgs)
        On Error Resume Next
        Dim ChtObj As Excel.ChartObject
        Dim ChtObjs As Excel.ChartObjects
        Dim XLT As Excel.Chart
        Dim c As Char
        Dim r As Integer
        Dim AppPath As String
        Dim RangNm As String
        Dim ChtSrngP As String
        Dim EndChtSrngP As String
        Dim ChtRng As Excel.Range
        Dim X_Ax As Excel.Axis
        Dim Y_Ax As Excel.Axis
        Dim XLApp As New Excel.ApplicationClass
        Dim newSheet As Excel.Worksheet
        Dim NewBook As Excel.Workbook
        XLApp.Visible = False
        NewBook = XLApp.Workbooks.Add
        newSheet = NewBook.ActiveSheet
        ChtObjs = newSheet.ChartObjects
        ' The chart is sized from PictureBox1, 250 narrower and 50 shorter, so the exported PNG
        ' fits the box it is shown in.
        ChtObj = ChtObjs.Add(0, 0, PictureBox1.Width - 250, PictureBox1.Height - 50)
        XLT = ChtObj.Chart

        r = 25
        RangNm = "A1"
        c = Chr(Asc("A") + 2 - 1)
        r = Integer.Parse(RangNm.Substring(1)) + (r - 1)
        ChtSrngP = String.Format("{0}{1}", _
                                c, Integer.Parse(RangNm.Substring(1)))
        EndChtSrngP = String.Format("{0}{1}", c, r)
        ChtRng = newSheet.Range("A1", "B25")
        With TransDataDataGridView
            Dim StepValue As Integer = 0
            ' StepValue spaces 25 samples over the entry rows. Assigning the Double quotient to an
            ' Integer rounds it, so 100 entry rows (RowCount 101) give 4 and sample rows 0, 4, …,
            ' 92. With 25 entries or fewer, StepValue stays 0 and B2:B24 all repeat row 0's
            ' balance.
            If .RowCount - 1 > 25 Then StepValue = ((.RowCount - 1) / 25)
            ' The first and last dates come from the range editors rather than the grid, so the
            ' axis always spans the whole selected range.
            newSheet.Cells(1, 1) = Format(DateEdit1.DateTime, CompSetModule.CSDateFormat)
            newSheet.Cells(2, 1) = Format(CDate(.Item("datecol", StepValue).Value), CompSetModule.CSDateFormat)
            newSheet.Cells(3, 1) = Format(CDate(.Item("datecol", StepValue * 2).Value), CompSetModule.CSDateFormat)
            newSheet.Cells(4, 1) = Format(CDate(.Item("datecol", StepValue * 3).Value), CompSetModule.CSDateFormat)
            newSheet.Cells(5, 1) = Format(CDate(.Item("datecol", StepValue * 4).Value), CompSetModule.CSDateFormat)
            newSheet.Cells(6, 1) = Format(CDate(.Item("datecol", StepValue * 5).Value), CompSetModule.CSDateFormat)
            newSheet.Cells(7, 1) = Format(CDate(.Item("datecol", StepValue * 6).Value), CompSetModule.CSDateFormat)
            newSheet.Cells(8, 1) = Format(CDate(.Item("datecol", StepValue * 7).Value), CompSetModule.CSDateFormat)
            newSheet.Cells(9, 1) = Format(CDate(.Item("datecol", StepValue * 8).Value), CompSetModule.CSDateFormat)
            newSheet.Cells(10, 1) = Format(CDate(.Item("datecol", StepValue * 9).Value), CompSetModule.CSDateFormat)
            newSheet.Cells(11, 1) = Format(CDate(.Item("datecol", StepValue * 10).Value), CompSetModule.CSDateFormat)
            newSheet.Cells(12, 1) = Format(CDate(.Item("datecol", StepValue * 11).Value), CompSetModule.CSDateFormat)
            newSheet.Cells(13, 1) = Format(CDate(.Item("datecol", StepValue * 12).Value), CompSetModule.CSDateFormat)
            newSheet.Cells(14, 1) = Format(CDate(.Item("datecol", StepValue * 13).Value), CompSetModule.CSDateFormat)
            newSheet.Cells(15, 1) = Format(CDate(.Item("datecol", StepValue * 14).Value), CompSetModule.CSDateFormat)
            newSheet.Cells(16, 1) = Format(CDate(.Item("datecol", StepValue * 15).Value), CompSetModule.CSDateFormat)
            newSheet.Cells(17, 1) = Format(CDate(.Item("datecol", StepValue * 16).Value), CompSetModule.CSDateFormat)
            newSheet.Cells(18, 1) = Format(CDate(.Item("datecol", StepValue * 17).Value), CompSetModule.CSDateFormat)
            newSheet.Cells(19, 1) = Format(CDate(.Item("datecol", StepValue * 18).Value), CompSetModule.CSDateFormat)
            newSheet.Cells(20, 1) = Format(CDate(.Item("datecol", StepValue * 19).Value), CompSetModule.CSDateFormat)
            newSheet.Cells(21, 1) = Format(CDate(.Item("datecol", StepValue * 20).Value), CompSetModule.CSDateFormat)
            newSheet.Cells(22, 1) = Format(CDate(.Item("datecol", StepValue * 21).Value), CompSetModule.CSDateFormat)
            newSheet.Cells(23, 1) = Format(CDate(.Item("datecol", StepValue * 22).Value), CompSetModule.CSDateFormat)
            newSheet.Cells(24, 1) = Format(CDate(.Item("datecol", StepValue * 23).Value), CompSetModule.CSDateFormat)
            newSheet.Cells(25, 1) = Format(DateEdit2.DateTime, CompSetModule.CSDateFormat)
            ' B1 is row 0's balance, the opening balance with OpeningLoad's sign.
            newSheet.Cells(1, 2) = FormatNumber(.Item("balancecol", 0).Value, 2)
            newSheet.Cells(2, 2) = FormatNumber(.Item("balancecol", StepValue).Value, 2)
            newSheet.Cells(3, 2) = FormatNumber(.Item("balancecol", StepValue * 2).Value, 2)
            newSheet.Cells(4, 2) = FormatNumber(.Item("balancecol", StepValue * 3).Value, 2)
            newSheet.Cells(5, 2) = FormatNumber(.Item("balancecol", StepValue * 4).Value, 2)
            newSheet.Cells(6, 2) = FormatNumber(.Item("balancecol", StepValue * 5).Value, 2)
            newSheet.Cells(7, 2) = FormatNumber(.Item("balancecol", StepValue * 6).Value, 2)
            newSheet.Cells(8, 2) = FormatNumber(.Item("balancecol", StepValue * 7).Value, 2)
            newSheet.Cells(9, 2) = FormatNumber(.Item("balancecol", StepValue * 8).Value, 2)
            newSheet.Cells(10, 2) = FormatNumber(.Item("balancecol", StepValue * 9).Value, 2)
            newSheet.Cells(11, 2) = FormatNumber(.Item("balancecol", StepValue * 10).Value, 2)
            newSheet.Cells(12, 2) = FormatNumber(.Item("balancecol", StepValue * 11).Value, 2)
            newSheet.Cells(13, 2) = FormatNumber(.Item("balancecol", StepValue * 12).Value, 2)
            newSheet.Cells(14, 2) = FormatNumber(.Item("balancecol", StepValue * 13).Value, 2)
            newSheet.Cells(15, 2) = FormatNumber(.Item("balancecol", StepValue * 14).Value, 2)
            newSheet.Cells(16, 2) = FormatNumber(.Item("balancecol", StepValue * 15).Value, 2)
            newSheet.Cells(17, 2) = FormatNumber(.Item("balancecol", StepValue * 16).Value, 2)
            newSheet.Cells(18, 2) = FormatNumber(.Item("balancecol", StepValue * 17).Value, 2)
            newSheet.Cells(19, 2) = FormatNumber(.Item("balancecol", StepValue * 18).Value, 2)
            newSheet.Cells(20, 2) = FormatNumber(.Item("balancecol", StepValue * 19).Value, 2)
            newSheet.Cells(21, 2) = FormatNumber(.Item("balancecol", StepValue * 20).Value, 2)
            newSheet.Cells(22, 2) = FormatNumber(.Item("balancecol", StepValue * 21).Value, 2)
            newSheet.Cells(23, 2) = FormatNumber(.Item("balancecol", StepValue * 22).Value, 2)
            newSheet.Cells(24, 2) = FormatNumber(.Item("balancecol", StepValue * 23).Value, 2)
            ' The last point is the closing balance from whichever visible closing label is
            ' positive, without sign. If neither is, B25 stays empty.
            If Label3.Visible AndAlso CDec(Label3.Text) > 0 Then
                newSheet.Cells(25, 2) = FormatNumber(CDec(Label3.Text), 2)
            ElseIf Label4.Visible AndAlso CDec(Label4.Text) > 0 Then
                newSheet.Cells(25, 2) = FormatNumber(CDec(Label4.Text), 2)
            End If

        End With
        Dim ObjRndom As New Random()
        ' Next excludes its upper bound, so the style is 1 to 47, and each redraw may look
        ' different.
        Dim v As Integer = ObjRndom.Next(1, 48)

        ' n is the RunWorkerAsync argument: 1 after every load, 2 from SimpleButton5, 3 from
        ' SimpleButton6. Any other value also gives a stacked column chart.
        If n = 1 Then
            XLT.ChartType = Excel.XlChartType.xlArea
            XLT.ChartStyle = v
        ElseIf n = 2 Then
            XLT.ChartType = Excel.XlChartType.xlColumnStacked
            XLT.ChartStyle = v
        ElseIf n = 3 Then
            XLT.ChartType = Excel.XlChartType.xlAreaStacked
            XLT.ChartStyle = v
        Else
            XLT.ChartType = Excel.XlChartType.xlColumnStacked
            XLT.ChartStyle = v
        End If
        ' A1:B25 is the chart's data: column A holds the dates and column B the sampled balances.
        XLT.SetSourceData(ChtRng)

        X_Ax = XLT.Axes(Excel.XlAxisType.xlCategory, Excel.XlAxisGroup.xlPrimary)
        X_Ax.HasMajorGridlines = True
        X_Ax.HasTitle = False
        X_Ax.AxisTitle.Text = "Date"

        Y_Ax = XLT.Axes(Excel.XlAxisType.xlValue, Excel.XlAxisGroup.xlPrimary)
        Y_Ax.HasMajorGridlines = True
        Y_Ax.CrossesAt = -1.5
        Y_Ax.HasTitle = True
        Y_Ax.AxisTitle.Text = "Cash Balance"
        XLT.HasTitle = False
        XLT.ChartTitle.Text = "Cash Flow Chart"

        XLT.HasLegend = False

        XLApp.DisplayAlerts = False
        AppPath = My.Application.Info.DirectoryPath
        ' The PNG goes to the application folder under a fixed name, so each chart overwrites the
        ' last.
        Dim FileToSave As String = AppPath & "\CashOnHand.png"
        XLT.Export(FileToSave)
        XLApp.UserControl = False
        XLApp.Quit()
        ' RunWorkerCompleted loads this path into PictureBox1.
        e.Result = FileToSave
    End Sub

    ''' <summary>
    ''' Toggles the chart panel by checking its own caption. Showing it moves Panel1 up and shrinks
    ''' the grid by 204; hiding it reverses both. The button's two Top positions, 413 and 617, also
    ''' differ by 204. The redraw buttons are visible only while the chart is shown.
    ''' </summary>
    Private Sub SimpleButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton4.Click

        If SimpleButton4.Text = "Show Chart" Then
            PictureBox1.Visible = True
            SimpleButton4.Top = 413
            SimpleButton4.Text = "Hide Chart"
            Panel1.Top = Panel1.Top - 204
            TransDataDataGridView.Height = TransDataDataGridView.Height - 204
            SimpleButton5.Visible = True
            SimpleButton6.Visible = True
        ElseIf SimpleButton4.Text = "Hide Chart" Then
            PictureBox1.Visible = False
            SimpleButton4.Top = 617
            Panel1.Top = Panel1.Top + 204
            SimpleButton4.Text = "Show Chart"
            TransDataDataGridView.Height = TransDataDataGridView.Height + 204
            SimpleButton5.Visible = False
            SimpleButton6.Visible = False
        End If


    End Sub

    Private Sub SimpleButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton5.Click
        ' A click while the worker is busy is dropped, unlike a finished load, which sets
        ' ChartPending and redraws later.
        If Not BackgroundWorker1.IsBusy Then BackgroundWorker1.RunWorkerAsync(2)
    End Sub

    Private Sub SimpleButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton6.Click
        If Not BackgroundWorker1.IsBusy Then BackgroundWorker1.RunWorkerAsync(3)
    End Sub

    Private Sub ToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem3.Click
        ' The menu item toggles the chart through the same button handler, so caption and layout
        ' stay in step.
        SimpleButton4.PerformClick()
    End Sub

    Private Sub CashBook_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        ' This sets the unit only on this Paint event's Graphics, and no drawing follows in this
        ' handler.
        e.Graphics.PageUnit = GraphicsUnit.Point
    End Sub

    Private Sub BackgroundWorker1_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        Dim worker As System.ComponentModel.BackgroundWorker = CType(sender, System.ComponentModel.BackgroundWorker)
        ' e.Argument arrives as Object and is converted to LoadExcelChart's Byte parameter; the
        ' method writes the PNG path into e.Result.
        LoadExcelChart(e.Argument, worker, e)
        ' Releases the chart's Excel objects once LoadExcelChart has returned, so the hidden Excel ends.
        MemoryManagement.FlushMemory()
    End Sub

    ''' <summary>
    ''' Reports errors, else shows the chart on the UI thread. LoadExcelChart swallows its own
    ''' errors, so this shows only failures outside it.
    ''' </summary>
    Private Sub BackgroundWorker1_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted
        If e.Error IsNot Nothing Then
            MessageBox.Show(e.Error.Message)
        Else
            ' ImageLocation loads the image from the path the worker returned.
            PictureBox1.ImageLocation = CStr(e.Result)
            PictureBox1.SizeMode = PictureBoxSizeMode.Normal
        End If
        ' IsBusy is already false in this handler, so the worker can be restarted here.
        ' ChartPending is cleared first, so a load that finishes during this redraw sets it again
        ' and gets one more redraw.
        If ChartPending Then ChartPending = False : BackgroundWorker1.RunWorkerAsync(1)
    End Sub

    Private Sub DateEdit2_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DateEdit2.EditValueChanged

    End Sub
End Class
