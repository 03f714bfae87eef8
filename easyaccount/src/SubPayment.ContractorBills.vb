' Handles data entry for a payment to a contractor. Picking a party in the lookup grid fills in
' its address and sets ContractorID and LedgerID. It then loads that contractor's unpaid opening
' balance and unpaid credit sub-order bills into DataGridView1 and shows the ledger balance.
' Opening-balance rows split what has been paid into this payment's share and other payments'
' share, while sub-order rows show all payments so far. Label5 shows how much of the payment is
' not yet placed on rows. Helper functions each open their own connection and sum SubPaymentSub
' amounts, and grid columns 6 and 7 are edited through controls laid over the cell.
Imports easyaccount.CurBalance
Imports System.Configuration
Imports System.Data.SqlClient
Imports easyaccount.GeneralSetting
Imports easyaccount.CompSetModule

Partial Public Class SubPayment
    Inherits DevExpress.XtraEditors.XtraForm
#Region "Control Events"
    ''' <summary>
    ''' Enter or Tab accepts the highlighted contractor. ContractorID and LedgerID are set before
    ''' LoadingBills because its queries filter on them. The balance is taken at DateEdit1's date
    ''' when ShowBalOnEntryDate is set, otherwise at CSToDate. Label3 is rewritten for each
    ''' dictionary entry, so when there are several entries only the last one stays shown.
    ''' </summary>
    Private Sub PartyMastQueryDataGridView_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles PartyMastQueryDataGridView.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            With PartyMastQueryDataGridView
                TextEdit2.Text = .Item("namecol", .CurrentRow.Index).Value
                TextEdit3.Text = .Item("streetcol", .CurrentRow.Index).Value
                TextEdit4.Text = .Item("areacol", .CurrentRow.Index).Value
                TextEdit5.Text = .Item("placecol", .CurrentRow.Index).Value
                TextEdit6.Text = .Item("pincodecol", .CurrentRow.Index).Value
                ContractorID = .Item("partyidcol", .CurrentRow.Index).Value
                LedgerID = .Item("ledgeridcol", .CurrentRow.Index).Value
                LoadingBills()
                ComboBoxEdit8.Focus()
                If ShowBalOnEntryDate Then
                    Dim LedBalance As Dictionary(Of Decimal, String) = CurBalance.CurLedBalance(LedgerID, DateEdit1.DateTime, CurAcYear)
                    For Each Balance As KeyValuePair(Of Decimal, String) In LedBalance
                        Label3.Text = Format(Balance.Key, CSGenDecNos) + " " + Balance.Value
                    Next
                Else
                    Dim LedBalance As Dictionary(Of Decimal, String) = CurBalance.CurLedBalance(LedgerID, CSToDate, CurAcYear)
                    For Each Balance As KeyValuePair(Of Decimal, String) In LedBalance
                        Label3.Text = Format(Balance.Key, CSGenDecNos) + " " + Balance.Value
                    Next
                End If
                ' Closing the lookup also stops Timer1 and hides the status label, the same pair
                ' TextEdit7_KeyDown turns on when the amount is missing.
                PartyMastQueryDataGridView.Visible = False
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
            End With
        End If
    End Sub
    ''' <summary>
    ''' Resets the form to a blank entry by destroying every control and rebuilding the designer
    ''' layout. Disposing a child control removes it from Controls, so the loop keeps disposing
    ''' index 0 and ends once the collection is empty. LoadSettings runs after InitializeComponent
    ''' so that it acts on the new controls.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Me.components.Dispose()
        Do While Me.Controls.Count > 0
            Me.Controls(0).Dispose()
        Loop
        Me.Controls.Clear()
        Me.InitializeComponent()
        LoadSettings()
    End Sub
    ''' <summary>
    ''' Returns one more than the highest paymentrefno for the company and current year, or 1 when
    ''' there is none. For example, a highest number of 41 gives 42. Numbering restarts each year
    ''' because the year is part of the filter.
    ''' </summary>
    Private Function NextReceiptNo() As Integer
        NextReceiptNo = 0
        Dim MyConnectionString As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using MyConnection As New SqlConnection(MyConnectionString)
            MyConnection.Open()
            Dim strSQL As String = "SELECT TOP 1 paymentrefno FROM subpayment WHERE CompID =@CompID and year=@Year ORDER BY paymentrefno DESC"
            Dim cmd1 As New SqlCommand(strSQL, MyConnection)
            cmd1.Parameters.AddWithValue("@CompID", MyCompanyID)
            ' When CurAcYear is Nothing it is sent as an empty string, because SqlClient leaves
            ' out a parameter whose value is Nothing and the query would then fail.
            cmd1.Parameters.AddWithValue("@Year", If(CurAcYear, ""))
            Dim dr1 As SqlDataReader = cmd1.ExecuteReader
            If dr1.HasRows = True Then
                dr1.Read()
                NextReceiptNo = dr1.Item("paymentrefno") + 1
                ' Exit Function inside Using still disposes the connection, which also ends the
                ' open reader.
                Exit Function
            Else
                NextReceiptNo = 1
            End If
        End Using
    End Function
    ''' <summary>
    ''' Fills ComboBoxEdit8 with LedList items for the company's active ledgers whose group SubGroup
    ''' is Bank Accounts or Cash on Hand, ordered by name. When no ledger matches, the list stays
    ''' empty, no selection is made and BankCashLedgerID is left as it was. The return value is
    ''' always Nothing.
    ''' </summary>
    Private Function FindCashBankLedgers()
        ComboBoxEdit8.Properties.Items.Clear()
        Dim MyConnectionString As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using MyConnection As New SqlConnection(MyConnectionString)
            MyConnection.Open()
            Dim TrnMode As Byte = 0
            Dim strSQL As String = "SELECT GrpMast.SubGroup, LedgerMast.LedgerID, LedgerMast.LedgerName FROM LedgerMast INNER JOIN GrpMast ON LedgerMast.GroupID = GrpMast.GroupID WHERE (GrpMast.SubGroup IN ('Bank Accounts') OR GrpMast.SubGroup IN ('Cash on Hand')) AND (LedgerMast.Active = 'True') AND (LedgerMast.CompID = @CompID) ORDER BY LedgerMast.LedgerName"
            Dim cmd As New SqlCommand(strSQL, MyConnection)
            cmd.Parameters.AddWithValue("@CompID", MyCompanyID)
            Dim dr As SqlDataReader = cmd.ExecuteReader
            If dr.HasRows = True Then
                Do While dr.Read
                    ComboBoxEdit8.Properties.Items.Add(New LedList(dr.Item("ledgername"), dr.Item("ledgerid")))
                Loop
                ' For a new payment, selecting index 0 raises SelectedIndexChanged, which sets
                ' BankCashLedgerID to the first ledger unless data is loading. A loaded payment
                ' selects its saved ledger.
                If PaymentID = 0 Then ComboBoxEdit8.SelectedIndex = 0
                If PaymentID > 0 Then SelectLedger(ComboBoxEdit8, BankCashLedgerID)
            End If
        End Using
        Return Nothing
    End Function
    Private Sub ComboBoxEdit8_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit8.GotFocus
        ' The list is loaded only while it is empty, so a chosen ledger is kept on later focus.
        If ComboBoxEdit8.Properties.Items.Count = 0 Then FindCashBankLedgers()
        ' Opening the drop-down on focus lets the ledger be picked straight away from the
        ' keyboard.
        ComboBoxEdit8.ShowPopup()
    End Sub
    Private Sub ComboBoxEdit8_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit8.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            TextEdit1.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Keeps BankCashLedgerID in step with the chosen ledger. It is skipped while IsDataLoading is
    ''' set, so a loaded payment's saved ledger is not overwritten. It is also skipped at index -1,
    ''' which the list reports when nothing is selected.
    ''' </summary>
    Private Sub ComboBoxEdit8_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit8.SelectedIndexChanged
        If IsDataLoading = True Then Exit Sub
        If ComboBoxEdit8.SelectedIndex < 0 Then Exit Sub
        Dim l As LedList = CType(ComboBoxEdit8.Properties.Items(ComboBoxEdit8.SelectedIndex), LedList)
        BankCashLedgerID = l.ItemData
    End Sub
    ''' <summary>
    ''' Enter or Tab drives a fixed focus chain: DateEdit1, then TextEdit2 for a new payment or
    ''' ComboBoxEdit8 for an existing one, then TextEdit1, DateEdit2, TextEdit7, ComboBoxEdit2 and
    ''' CheckEdit2.
    ''' </summary>
    Private Sub DateEdit1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DateEdit1.KeyDown
        ' When the whole date text is selected, the selection is dropped so the next key edits at
        ' the caret instead of replacing the full date.
        If DateEdit1.SelectionLength = DateEdit1.Text.Length Then DateEdit1.SelectionLength = 0
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' A new payment copies the entry date into DateEdit2 as its default. An existing
            ' payment keeps its saved second date and skips the party fields, going straight to
            ' the ledger list.
            If PaymentID = 0 Then DateEdit2.DateTime = DateEdit1.DateTime
            If PaymentID > 0 Then
                ComboBoxEdit8.Focus()
            Else
                TextEdit2.Focus()
            End If
        End If
    End Sub
    Private Sub TextEdit1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit1.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            DateEdit2.Focus()
        End If
    End Sub
    Private Sub DateEdit2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DateEdit2.KeyDown
        ' Same selection handling as DateEdit1, so typing does not wipe the whole date.
        If DateEdit2.SelectionLength = DateEdit2.Text.Length Then DateEdit2.SelectionLength = 0
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            TextEdit7.Focus()
        End If
    End Sub
    ''' <summary>
    ''' LoadSettings runs only when LoadFrom is False. Otherwise ComboBoxEdit6 is hidden and
    ''' DataGridView2 is left with no current cell.
    ''' </summary>
    Private Sub SubPayment_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If LoadFrom = False Then
            LoadSettings()
        Else
            ComboBoxEdit6.Visible = False
            DataGridView2.CurrentCell = Nothing
        End If

    End Sub
    ''' <summary>
    ''' Shows how much of the payment is not yet placed on rows: TextEdit7 minus the sum of
    ''' curamountcol over all rows, to two decimals. For example, 10,000.00 against rows of 6,000
    ''' and 2,500 gives 1,500.00. A curamountcol that was never set counts as 0, since converting
    ''' Nothing to Decimal gives 0. Non-numeric text in TextEdit7 makes CDec throw.
    ''' </summary>
    Private Sub CalcBalPaidAmt()
        Dim TotalPaidAmt As Decimal = 0
        With DataGridView1
            For i As Integer = 0 To .RowCount - 1
                TotalPaidAmt += CType(.Item("curamountcol", i).Value, Decimal)
            Next
        End With
        Label5.Text = FormatNumber(CDec(TextEdit7.Text) - TotalPaidAmt, 2)
    End Sub
    Private Sub TextEdit7_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit7.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' Val reads only the leading number, so empty or non-numeric text counts as 0 and is
            ' rejected like a zero or negative amount.
            If Val(TextEdit7.Text) <= 0 Then
                ToolStripStatusLabel1.Text = "Please Type CONTRACTOR PAYMENT..!!"
                Timer1.Enabled = True
                MsgBox("Please Type CONTRACTOR PAYMENT..!!", MsgBoxStyle.Information, "CONTRACTOR PAYMENT..?!")
                TextEdit7.Text = "0.00"
                TextEdit7.Focus()
            Else
                ' A valid amount is reformatted to two decimals before CalcBalPaidAmt, which reads
                ' TextEdit7 back with CDec.
                TextEdit7.Text = FormatNumber(TextEdit7.Text, 2)
                CalcBalPaidAmt()
                ComboBoxEdit2.Focus()
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
            End If
        End If
    End Sub
    ''' <summary>
    ''' Cancelling validation keeps focus in TextEdit7 until it holds a positive amount. This
    ''' applies even after the reset to 0.00 in the KeyDown handler.
    ''' </summary>
    Private Sub TextEdit7_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextEdit7.Validating
        If Val(TextEdit7.Text) <= 0 Then
            e.Cancel = True
            TextEdit7.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Rebuilds DataGridView1 for the current contractor and ledger and shows the total outstanding
    ''' in Label2. The counter i tracks the row just added, since both result sets append to one
    ''' grid. Opening-balance rows are added only when CSShowPreYearEntries is False, and the same
    ''' flag decides whether sub-order bills are limited to the current year.
    ''' </summary>
    Private Sub LoadingBills()
        DataGridView1.Rows.Clear()
        Dim i As Integer = 0
        Dim TotalBalAmt As Decimal = 0
        Dim MyConnectionString As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using MyConnection As New SqlConnection(MyConnectionString)
            MyConnection.Open()
            With DataGridView1
                If CSShowPreYearEntries = False Then
                    ' Only an unpaid credit opening balance above zero for this ledger, year and
                    ' company becomes a row.
                    Dim strSQLO As String = "SELECT opbalance, drcr, ispaymentrecd FROM ledgermastyear WHERE ispaymentrecd='False' and opbalance>0 and drcr='Cr' and ledgerid=@LedgerID and year=@Year and compid=@CompID"
                    Dim cmdO As New SqlCommand(strSQLO, MyConnection)
                    cmdO.Parameters.AddWithValue("@LedgerID", LedgerID)
                    cmdO.Parameters.AddWithValue("@Year", If(CurAcYear, ""))
                    cmdO.Parameters.AddWithValue("@CompID", MyCompanyID)
                    ' This reader is closed before the sub-order query runs on the same
                    ' connection, because a connection holds only one open reader unless multiple
                    ' active result sets are enabled. The helper functions called inside the loop
                    ' open their own connections for the same reason.
                    Using drO As SqlDataReader = cmdO.ExecuteReader
                        If drO.HasRows = True Then
                            Do While drO.Read
                                .Rows.Add()
                                ' Opening rows carry bill id 0 and reference 0, the same markers
                                ' the opening-amount queries filter on.
                                .Item("salesbillrefnocol", i).Value = "0"
                                .Item("accountyearcol", i).Value = "Op.Balance"
                                .Item("billamountcol", i).Value = Format(drO.Item("opbalance"), CSGenDecNos)
                                .Item("ispaymentrecdcol", i).Value = drO.Item("ispaymentrecd")
                                .Item("salesbillidcol", i).Value = 0
                                ' curamountcol is what this payment has put on the opening
                                ' balance. partamtcol is everything paid on it this year minus
                                ' that share, so the share is not counted twice. For example,
                                ' opening 50,000, all opening payments 20,000 and this payment
                                ' 5,000 give a part of 15,000 and a balance of 30,000.
                                .Item("curamountcol", i).Value = GetPaidCurrentOpeningPartAmt(PaymentID)
                                .Item("partamtcol", i).Value = Format(GetPaidOpeningPartAmt() - CDec(.Item("curamountcol", i).Value), CSGenDecNos)
                                .Item("balamtcol", i).Value = Format(CDec(.Item("billamountcol", i).Value) - CDec(.Item("partamtcol", i).Value) - CDec(.Item("curamountcol", i).Value), CSGenDecNos)
                                .Item("isdirectcol", i).Value = "False"
                                .Item("vtypecol", i).Value = "Opening"
                                TotalBalAmt += CDec(.Item("balamtcol", i).Value)
                                i += 1
                            Loop
                        End If
                    End Using
                End If
                Dim strSQL As String = ""
                If CSShowPreYearEntries = False Then
                    ' Only unpaid credit bills of this contractor and company are listed. The year
                    ' filter is dropped when earlier years' entries are to be shown.
                    strSQL = "SELECT CONVERT(varchar(10), SubBillRefNo, 103) as purbillrefno, year, SubBillRefDate, billamount, ispaid, SubBillID, partamt, 'False' as EntryDirectly, 'Sub Order' as VType  FROM subbillmain WHERE creditcash='Credit Bill' and year=@Year and ispaid='False' and ContractorID=@ContractorID and compid=@CompID"
                Else
                    strSQL = "SELECT CONVERT(varchar(10), SubBillRefNo, 103) as purbillrefno, year, SubBillRefDate, billamount, ispaid, SubBillID, partamt, 'False' as EntryDirectly, 'Sub Order' as VType  FROM subbillmain WHERE creditcash='Credit Bill' and ispaid='False' and ContractorID=@ContractorID and compid=@CompID"
                End If
                Dim cmd As New SqlCommand(strSQL, MyConnection)
                cmd.Parameters.AddWithValue("@Year", If(CurAcYear, ""))
                cmd.Parameters.AddWithValue("@ContractorID", ContractorID)
                cmd.Parameters.AddWithValue("@CompID", MyCompanyID)
                Dim dr As SqlDataReader = cmd.ExecuteReader
                If dr.HasRows = True Then
                    Do While dr.Read
                        .Rows.Add()
                        .Item("salesbillrefnocol", i).Value = dr.Item("purbillrefno")
                        .Item("accountyearcol", i).Value = dr.Item("year")
                        .Item("salesdatecol", i).Value = Format(dr.Item("SubBillRefDate"), CSDateFormat)
                        .Item("billamountcol", i).Value = Format(dr.Item("billamount"), CSGenDecNos)
                        ' Sub-order rows leave curamountcol unset and take partamtcol from every
                        ' payment line against the bill, so their balance is the bill amount minus
                        ' all payments so far.
                        .Item("partamtcol", i).Value = Format(GetReceivedPartAmt(dr.Item("SubBillID")), CSGenDecNos)
                        .Item("balamtcol", i).Value = Format(CDec(.Item("billamountcol", i).Value) - CDec(.Item("partamtcol", i).Value), CSGenDecNos)
                        TotalBalAmt += CDec(.Item("balamtcol", i).Value)
                        .Item("ispaymentrecdcol", i).Value = dr.Item("ispaid")
                        .Item("salesbillidcol", i).Value = dr.Item("SubBillID")
                        .Item("isdirectcol", i).Value = dr.Item("entrydirectly")
                        .Item("vtypecol", i).Value = "Sub Order"
                        i += +1
                    Loop
                End If
                ' Leaves no cell selected once loading is done.
                DataGridView1.CurrentCell = Nothing
                ' The total of every row's balance is passed to GetLabelAlign together with
                ' Label2's position and width, and the text it returns is shown.
                Label2.Text = GeneralSetting.GetLabelAlign(Label2, Label2.Left, Label2.Width, TotalBalAmt, True)
            End With
        End Using
    End Sub
    Private Function GetPaidCurrentOpeningPartAmt(ByVal ExPaymentID As Integer) As Decimal
        Dim MyConnectionString As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using MyConnection As New SqlConnection(MyConnectionString)
            MyConnection.Open()
            Dim cmd As SqlCommand = New SqlCommand("SELECT sum(SubPaymentSub.PaidAmt) as RAmt FROM SubPaymentSub INNER JOIN SubPayment ON SubPayment.Paymentid=SubPaymentSub.Paymentid WHERE SubPaymentSub.paymentid=@PaymentID and SubPaymentSub.vtype='Opening' and SubPayment.year=@Year and SubPayment.subledgerid=@LedgerID and SubPaymentSub.subbillid=0 and SubPaymentSub.SubBillrefno=0 and SubPaymentSub.compid=@CompID", MyConnection)
            cmd.Parameters.AddWithValue("@PaymentID", PaymentID)
            cmd.Parameters.AddWithValue("@Year", If(CurAcYear, ""))
            cmd.Parameters.AddWithValue("@LedgerID", LedgerID)
            cmd.Parameters.AddWithValue("@CompID", MyCompanyID)
            ' CloseConnection closes the connection together with the reader. The Using block
            ' disposes it either way, including on the early Return.
            Dim dr As SqlDataReader = cmd.ExecuteReader(CommandBehavior.CloseConnection)
            With dr
                If .HasRows = True Then
                    .Read()
                    If IsDBNull(dr.Item("ramt")) = False Then
                        Return dr.Item("ramt")
                    Else
                        Return 0
                    End If
                End If
            End With
        End Using
    End Function
    ''' <summary>
    ''' Sums every payment line against the opening balance (bill id and reference 0) for LedgerID,
    ''' the company and the current year, across all payments and without a vtype filter.
    ''' LoadingBills subtracts this payment's share from the sum to get what other payments covered.
    ''' </summary>
    Private Function GetPaidOpeningPartAmt() As Decimal
        Dim MyConnectionString As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using MyConnection As New SqlConnection(MyConnectionString)
            MyConnection.Open()
            Dim cmd As SqlCommand = New SqlCommand("SELECT sum(SubPaymentSub.PaidAmt) as RAmt FROM SubPaymentSub INNER JOIN SubPayment ON SubPayment.Paymentid=SubPaymentSub.Paymentid WHERE SubPayment.year=@Year and SubPayment.subledgerid=@LedgerID and SubPaymentSub.subbillid=0 and SubPaymentSub.subbillrefno=0 and SubPaymentSub.compid=@CompID", MyConnection)
            cmd.Parameters.AddWithValue("@Year", If(CurAcYear, ""))
            cmd.Parameters.AddWithValue("@LedgerID", LedgerID)
            cmd.Parameters.AddWithValue("@CompID", MyCompanyID)
            Dim dr As SqlDataReader = cmd.ExecuteReader(CommandBehavior.CloseConnection)
            With dr
                If .HasRows = True Then
                    .Read()
                    If IsDBNull(dr.Item("ramt")) = False Then
                        Return dr.Item("ramt")
                    Else
                        Return 0
                    End If
                End If
            End With
        End Using
    End Function
    ''' <summary>
    ''' Sums every payment line against one sub bill, filtered only by bill id, so lines from all
    ''' payments and years are counted. A NULL sum from no lines becomes 0.
    ''' </summary>
    Private Function GetReceivedPartAmt(ByVal ExSalesBillID As Integer) As Decimal
        Dim MyConnectionString As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using MyConnection As New SqlConnection(MyConnectionString)
            MyConnection.Open()
            Dim cmd As SqlCommand = New SqlCommand("SELECT sum(paidamt) as RAmt FROM SubPaymentSub WHERE subbillid=@SubBillID", MyConnection)
            cmd.Parameters.AddWithValue("@SubBillID", ExSalesBillID)
            Dim dr As SqlDataReader = cmd.ExecuteReader(CommandBehavior.CloseConnection)
            With dr
                If .HasRows = True Then
                    .Read()
                    If IsDBNull(dr.Item("ramt")) = False Then
                        Return dr.Item("ramt")
                    Else
                        Return 0
                    End If
                End If
            End With
        End Using
    End Function
    ''' <summary>
    ''' Sums the lines that one payment placed against one sub bill, returning 0 when it has none.
    ''' </summary>
    Private Function GetReceivedCurrentPartAmt(ByVal ExSalesBillID As Integer, ByVal ExReceiptID As Integer) As Decimal
        Dim MyConnectionString As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using MyConnection As New SqlConnection(MyConnectionString)
            MyConnection.Open()
            Dim cmd As SqlCommand = New SqlCommand("SELECT sum(paidamt) as RAmt FROM SubPaymentSub WHERE paymentid=@PaymentID and subbillid=@SubBillID", MyConnection)
            cmd.Parameters.AddWithValue("@PaymentID", ExReceiptID)
            cmd.Parameters.AddWithValue("@SubBillID", ExSalesBillID)
            Dim dr As SqlDataReader = cmd.ExecuteReader(CommandBehavior.CloseConnection)
            With dr
                If .HasRows = True Then
                    .Read()
                    If IsDBNull(dr.Item("ramt")) = False Then
                        Return dr.Item("ramt")
                    Else
                        Return 0
                    End If
                End If
            End With
        End Using
    End Function
    ''' <summary>
    ''' Stores a bill's return amount and its settled amount, where partamt is the return plus the
    ''' amount received. For example, a return of 500 with 2,000 received stores 2,500. The update
    ''' runs in a transaction. Any error jumps to err_gen, which rolls back only if a transaction
    ''' was started, disposes the connection and shows the error number and text instead of raising
    ''' it.
    ''' </summary>
    Private Sub UpdateSalesBill(ByVal ExSalesBillID As Integer, ByVal ReturnAmt As Decimal, ByVal RecdAmt As Decimal)
        On Error GoTo err_gen
        'update sales bill
        Dim MyConnectionString As String = ConfigurationManager.AppSettings("MyConnectionString")
        Dim MyConnection As New SqlConnection(MyConnectionString)
        MyConnection.Open()
        Dim cmd As New SqlCommand
        cmd.Connection = MyConnection
        Dim trans As SqlTransaction
        trans = MyConnection.BeginTransaction
        cmd.Transaction = trans
        cmd.CommandText = "UPDATE subbillmain SET partamt=@PartAmt, billreturnamt=@ReturnAmt WHERE subbillid=@SubBillID"
        cmd.Parameters.AddWithValue("@PartAmt", ReturnAmt + RecdAmt)
        cmd.Parameters.AddWithValue("@ReturnAmt", ReturnAmt)
        cmd.Parameters.AddWithValue("@SubBillID", ExSalesBillID)
        cmd.ExecuteNonQuery()
        trans.Commit()
        trans = Nothing
        cmd = Nothing
        MyConnection.Close()
        MyConnection.Dispose()
        Exit Sub
err_gen:
        If trans IsNot Nothing Then trans.Rollback()
        If MyConnection IsNot Nothing Then MyConnection.Dispose()
        MsgBox(Err.Number & " - " & Err.Description, MsgBoxStyle.OkOnly)
    End Sub
    ''' <summary>
    ''' Opens an overlay editor on a clicked cell in column 6 or 7. Header clicks, other columns and
    ''' clicks while DataLoad is set are ignored. The editor takes the cell's display rectangle
    ''' shifted by the grid's Left and Top, which places it in the grid's parent coordinates, and is
    ''' sized from CurrentCell.
    ''' </summary>
    Private Sub DataGridView1_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        If DataLoad = True Then Exit Sub
        With DataGridView1
            If e.RowIndex < 0 Then Exit Sub
            If e.ColumnIndex < 6 Or e.ColumnIndex > 7 Then Exit Sub
            If e.ColumnIndex = 6 Then
                TextEdit9.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                TextEdit9.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                TextEdit9.Visible = True
                TextEdit9.Focus()
            End If
            If e.ColumnIndex = 7 Then
                ' Column 7's value is read as a Boolean for CheckEdit1.
                CheckEdit1.Checked = .Item(e.ColumnIndex, e.RowIndex).Value
                CheckEdit1.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                CheckEdit1.Visible = True
                CheckEdit1.Focus()
            End If
        End With
    End Sub
    ''' <summary>
    ''' Repeats the CellClick placement so that reaching column 6 or 7 with the keyboard opens the
    ''' same overlay.
    ''' </summary>
    Private Sub DataGridView1_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEnter
        If DataLoad = True Then Exit Sub
        With DataGridView1
            If e.RowIndex < 0 Then Exit Sub
            If e.ColumnIndex < 6 Or e.ColumnIndex > 7 Then Exit Sub
            If e.ColumnIndex = 6 Then
                TextEdit9.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                TextEdit9.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                TextEdit9.Visible = True
                TextEdit9.Focus()
            End If
            If e.ColumnIndex = 7 Then
                CheckEdit1.Checked = .Item(e.ColumnIndex, e.RowIndex).Value
                CheckEdit1.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                CheckEdit1.Visible = True
                CheckEdit1.Focus()
            End If
        End With
    End Sub
    ''' <summary>
    ''' Copies the overlay's value back into the cell being left and hides the overlay. The Visible
    ''' check skips the write when no editor was opened for that cell, for example during DataLoad,
    ''' so the cell keeps its value.
    ''' </summary>
    Private Sub DataGridView1_CellLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellLeave
        With DataGridView1
            If e.ColumnIndex = 6 Then
                If TextEdit9.Visible = False Then Exit Sub
                .Item(e.ColumnIndex, e.RowIndex).Value = TextEdit9.Text
                TextEdit9.Visible = False
            End If
            If e.ColumnIndex = 7 Then
                If CheckEdit1.Visible = False Then Exit Sub
                .Item(e.ColumnIndex, e.RowIndex).Value = CheckEdit1.Checked
                CheckEdit1.Visible = False
            End If
        End With
    End Sub
    ''' <summary>
    ''' Enter or Tab on ComboBoxEdit2 moves to CheckEdit2, the last step of the focus chain.
    ''' </summary>
    Private Sub ComboBoxEdit2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit2.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            CheckEdit2.Focus()
        End If
    End Sub
#End Region
End Class
