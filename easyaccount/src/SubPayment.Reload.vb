' Reloads a saved contractor payment into the form, and lists payments over a date range.
' LoadExData finds one SubPayment header by one of three keys and fills the header controls. It
' also sets module fields such as PaymentID, LedgerID and ContractorID, then reuses them as query
' parameters to fill DataGridView1. The grid gets opening-balance rows first, then bills settled
' by this payment, then the contractor's unpaid bills. SimpleButton1 starts a reload by payment
' reference number; ToolStripButton5 shows or hides GroupControl7, and on showing, LoadGroupData
' refills DataGridView3 and ends it with a total row. Each loader opens its own connection from
' the MyConnectionString app setting.
Imports System.Data.SqlClient
Imports System.Configuration
Partial Public Class SubPayment
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Loads the payment whose key equals PaymentRefNum, with CallFrom choosing the column: 0
    ''' matches paymentrefno, 1 matches PaymentID and 2 matches entryrefno. Every search is also
    ''' limited to MyCompanyID and CurAcYear. If no header row matches, nothing on the form changes
    ''' except that NarrationDataGridView is hidden.
    ''' </summary>
    Private Function LoadExData(ByVal PaymentRefNum As Integer, ByVal CallFrom As Byte)
        ' Running sum of the balance column of every grid row across all four fill passes; it is
        ' shown in Label2 at the end.
        Dim TotalBalance As Decimal = 0.0
        Dim MyConString As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using MyConReader = New SqlConnection(MyConString)
            MyConReader.Open()

            'Load Header Ledger Details
            Dim ssql As String = ""
            ' Any CallFrom other than 0, 1 or 2 leaves ssql empty, so the command below is built
            ' with no query text.
            If CallFrom = 0 Then
                ssql = "SELECT * FROM SubPayment WHERE paymentrefno=@RefNum and compid=@CompID and year=@Year"
            ElseIf CallFrom = 1 Then
                ssql = "SELECT * FROM SubPayment WHERE PaymentID=@RefNum and compid=@CompID and year=@Year"
            ElseIf CallFrom = 2 Then
                ssql = "SELECT * FROM SubPayment WHERE entryrefno=@RefNum and compid=@CompID and year=@Year"
            End If
            Dim cmd As New SqlCommand(ssql, MyConReader)
            cmd.Parameters.AddWithValue("@RefNum", PaymentRefNum)
            cmd.Parameters.AddWithValue("@CompID", MyCompanyID)
            cmd.Parameters.AddWithValue("@Year", CurAcYear)
            Dim rsHead As SqlDataReader = cmd.ExecuteReader()
            Using rsHead
                If rsHead.HasRows Then
                    ' Only the first matching row is read; any further matches are ignored.
                    rsHead.Read()
                    With rsHead
                        ' These fields must be set before the grid queries below, because those
                        ' queries take PaymentID, LedgerID and ContractorID as parameters.
                        PaymentID = !PaymentID
                        Label1.Text = !paymentrefno
                        DateEdit1.DateTime = Format(!date, CSDateFormat)
                        TextEdit2.Text = !contractorname : TextEdit3.Text = !street : TextEdit4.Text = !area : TextEdit5.Text = !place : TextEdit6.Text = !pincode
                        ContractorID = !ContractorID
                        LedgerID = !subledgerid
                        ' Asks CurLedBalance for the ledger balance as of CSToDate. Each returned
                        ' pair overwrites Label3, so the last pair is what shows: the amount
                        ' formatted with CSGenDecNos, then its text.
                        Dim CLBalance = CurLedBalance(LedgerID, CSToDate, CurAcYear)
                        For Each kvp As KeyValuePair(Of Decimal, String) In CLBalance
                            Label3.Text = Format(kvp.Key, CSGenDecNos) & " " & kvp.Value
                        Next
                        ComboBoxEdit8.Text = !bankcashledgername
                        BankCashLedgerID = !bankcashledgerid : TextEdit1.Text = !chqddno : DateEdit2.DateTime = Format(!chqdddate, CSDateFormat)
                        TextEdit7.Text = Format(!amount, CSGenDecNos)
                        Label4.Text = "0.00"
                        ' Label4 is reset and put at a fixed left position before GetLabelAlign
                        ' places the paymentamt text against that position and the label's width.
                        Label4.Left = 679
                        Label4.Text = GetLabelAlign(Label4, Label4.Left, Label4.Width, CStr(!paymentamt))
                        ' TransRefNumber keeps entryrefno, the same column that CallFrom 2
                        ' searches.
                        ComboBoxEdit2.Text = !paytype : TransRefNumber = !entryrefno
                        TextEdit8.Text = !narration : CheckEdit2.Checked = !holdchq
                    End With
                    'move cursor to Entry date
                    DateEdit1.Focus()

                    ' After a reload the contractor name can't be edited; the unpaid bills added
                    ' below are picked by the ContractorID just loaded.
                    TextEdit2.Enabled = False 'contractorname

                    ' DataLoad stays True for the whole grid fill and is set back to False only
                    ' after the last pass, just before the total is written.
                    DataLoad = True
                    'load Sales Details 
                    Dim i As Integer = 0
                    ' The grid is cleared so that the shared index i, starting at 0, always equals
                    ' the index Rows.Add gives each new row in all four passes.
                    DataGridView1.Rows.Clear()

                    'Load PreviousYear Opbalance 
                    If CSShowPreYearEntries = False Then
                        Dim Rdr2 As SqlDataReader
                        ' First opening-balance pass: the ledger's credit opening balance for this
                        ' year that is marked paid and tied to this payment through receiptid. Its
                        ' rows carry refno "0" and bill id 0, which sets them apart from real
                        ' bills.
                        Dim cmd2 As New SqlCommand("SELECT opbalance, drcr, ispaymentrecd FROM ledgermastyear WHERE receiptid=@PaymentID and ispaymentrecd='True' and opbalance>0 and drcr='Cr' and ledgerid=@LedgerID and year=@Year and compid=@CompID", MyConReader)
                        cmd2.Parameters.AddWithValue("@PaymentID", PaymentID)
                        cmd2.Parameters.AddWithValue("@LedgerID", LedgerID)
                        cmd2.Parameters.AddWithValue("@Year", CurAcYear)
                        cmd2.Parameters.AddWithValue("@CompID", MyCompanyID)
                        Rdr2 = cmd2.ExecuteReader()
                        Using Rdr2
                            If rsHead.HasRows Then
                                Do While Rdr2.Read()
                                    With DataGridView1
                                        .Rows.Add()
                                        .Item("salesbillrefnocol", i).Value = "0"
                                        .Item("accountyearcol", i).Value = "Op.Balance"
                                        .Item("billamountcol", i).Value = Format(Rdr2!opbalance, CSGenDecNos)
                                        .Item("ispaymentrecdcol", i).Value = Rdr2!ispaymentrecd
                                        .Item("salesbillidcol", i).Value = 0
                                        .Item("curamountcol", i).Value = GetPaidCurrentOpeningPartAmt(PaymentID)
                                        .Item("partamtcol", i).Value = Format(GetPaidOpeningPartAmt() - CDec(.Item("curamountcol", i).Value), CSGenDecNos)
                                        ' Because partamt is total paid minus this payment's
                                        ' share, the balance equals the bill minus everything
                                        ' paid. For example, an opening balance of 1000 with 600
                                        ' paid, 200 of it by this payment, gives cur 200, part 400
                                        ' and balance 1000 - 400 - 200 = 400.
                                        .Item("balamtcol", i).Value = Format(CDec(.Item("billamountcol", i).Value) - CDec(.Item("partamtcol", i).Value) - CDec(.Item("curamountcol", i).Value), CSGenDecNos)
                                        .Item("isdirectcol", i).Value = "False"
                                        .Item("vtypecol", i).Value = "Opening"
                                        TotalBalance = TotalBalance + CDec(.Item("balamtcol", i).Value)
                                        i = i + 1
                                    End With
                                Loop
                            End If
                        End Using
                    End If

                    If CSShowPreYearEntries = False Then
                        Dim Rd3 As SqlDataReader
                        ' Second opening pass: the same ledger's credit opening balance not yet
                        ' marked paid. It has no receiptid filter, so it appears whichever payment
                        ' is loaded, and uses the same columns and arithmetic as the first pass.
                        Dim cmd3 As New SqlCommand("SELECT opbalance, drcr, ispaymentrecd FROM ledgermastyear WHERE ispaymentrecd='False' and opbalance>0 and drcr='Cr' and ledgerid=@LedgerID and year=@Year and compid=@CompID", MyConReader)
                        cmd3.Parameters.AddWithValue("@LedgerID", LedgerID)
                        cmd3.Parameters.AddWithValue("@Year", CurAcYear)
                        cmd3.Parameters.AddWithValue("@CompID", MyCompanyID)
                        Rd3 = cmd3.ExecuteReader()
                        Using Rd3
                            If rsHead.HasRows Then
                                Do While Rd3.Read()
                                    With DataGridView1
                                        .Rows.Add()
                                        .Item("salesbillrefnocol", i).Value = "0"
                                        .Item("accountyearcol", i).Value = "Op.Balance"
                                        .Item("billamountcol", i).Value = Format(Rd3!opbalance, CSGenDecNos)
                                        .Item("ispaymentrecdcol", i).Value = Rd3!ispaymentrecd
                                        .Item("salesbillidcol", i).Value = 0
                                        .Item("curamountcol", i).Value = GetPaidCurrentOpeningPartAmt(PaymentID)
                                        .Item("partamtcol", i).Value = Format(GetPaidOpeningPartAmt() - CDec(.Item("curamountcol", i).Value), CSGenDecNos)
                                        .Item("balamtcol", i).Value = Format(CDec(.Item("billamountcol", i).Value) - CDec(.Item("partamtcol", i).Value) - CDec(.Item("curamountcol", i).Value), CSGenDecNos)
                                        .Item("isdirectcol", i).Value = "False"
                                        .Item("vtypecol", i).Value = "Opening"
                                        TotalBalance = TotalBalance + CDec(.Item("balamtcol", i).Value)
                                        i = i + 1
                                    End With
                                Loop
                            End If
                        End Using
                    End If

                    'To Fill Datagrid with PreviousYear currentYear or CurrentYear With selected ReceiptID SubBills and Opening balance
                    Dim rsSData As SqlDataReader
                    Dim cmd12 As SqlCommand
                    Dim ssSData As String = ""
                    ' The year filter works the same way for the two bill queries. When
                    ' CSShowPreYearEntries is False, settled and unpaid bills come only from
                    ' CurAcYear. When it is True, both come from any year.
                    If CSShowPreYearEntries = True Then
                        ' Bills this payment settled, matched on both the reference number in
                        ' Label1 and PaymentID, and tagged 'True' in EntryDirectly.
                        ssSData = "SELECT CONVERT(varchar(10), subbillrefno, 103) as subbillrefno, year, subbilldate, billamount, ispaid, subbillid, partamt, 'True' as EntryDirectly, 'Sub Order' as VType  FROM subbillmain WHERE creditcash='Credit Bill' and ispaid='True' and paymentrefno=@PaymentRefNo and PaymentID=@PaymentID and compid=@CompID ORDER BY subbilldate"
                    Else
                        ssSData = "SELECT CONVERT(varchar(10), subbillrefno, 103) as subbillrefno, year, subbilldate, billamount, ispaid, subbillid, partamt, 'True' as EntryDirectly, 'Sub Order' as VType  FROM subbillmain WHERE creditcash='Credit Bill' and year=@Year and ispaid='True' and paymentrefno=@PaymentRefNo and PaymentID=@PaymentID and compid=@CompID  ORDER BY subbilldate"
                    End If
                    cmd12 = New SqlCommand(ssSData, MyConReader)
                    cmd12.Parameters.AddWithValue("@Year", CurAcYear)
                    ' Label1.Text was filled from paymentrefno above, so this is the loaded
                    ' header's own reference number, whichever key CallFrom used.
                    cmd12.Parameters.AddWithValue("@PaymentRefNo", Label1.Text)
                    cmd12.Parameters.AddWithValue("@PaymentID", PaymentID)
                    cmd12.Parameters.AddWithValue("@CompID", MyCompanyID)
                    rsSData = cmd12.ExecuteReader()
                    Using rsSData
                        If rsHead.HasRows Then
                            Do While rsSData.Read()
                                With DataGridView1
                                    .Rows.Add()
                                    .Item("salesbillrefnocol", i).Value = rsSData!subbillrefno
                                    .Item("accountyearcol", i).Value = rsSData!year
                                    .Item("salesdatecol", i).Value = Format(rsSData!SubBilldate, CSDateFormat)
                                    .Item("billamountcol", i).Value = Format(rsSData!billamount, CSGenDecNos)
                                    .Item("ispaymentrecdcol", i).Value = rsSData!ispaid
                                    .Item("salesbillidcol", i).Value = rsSData!Subbillid
                                    ' Same split as the opening rows, done per bill: this
                                    ' payment's share goes in curamountcol, and whatever else was
                                    ' received on the bill goes in partamtcol.
                                    .Item("curamountcol", i).Value = GetReceivedCurrentPartAmt(rsSData!Subbillid, PaymentID)
                                    .Item("partamtcol", i).Value = Format(GetReceivedPartAmt(rsSData!Subbillid) - CDec(.Item("curamountcol", i).Value), CSGenDecNos)
                                    .Item("balamtcol", i).Value = Format(CDec(.Item("billamountcol", i).Value) - CDec(.Item("partamtcol", i).Value) - CDec(.Item("curamountcol", i).Value), CSGenDecNos)
                                    .Item("isdirectcol", i).Value = rsSData!entrydirectly
                                    .Item("vtypecol", i).Value = rsSData!vtype
                                    TotalBalance = TotalBalance + CDec(.Item("balamtcol", i).Value)
                                    i = i + 1
                                End With
                            Loop
                        End If
                    End Using

                    'To Fill Datagrid with Previousyear,current Year pending unpaid Transactions Of selected Supplier 
                    Dim rsuData As SqlDataReader
                    Dim cmd1 As SqlCommand
                    Dim ssuData As String = ""
                    If CSShowPreYearEntries = False Then
                        ' Unpaid bills are chosen by contractor, not by payment, and tagged
                        ' 'False' in EntryDirectly, so isdirectcol tells them apart from the
                        ' settled bills above them.
                        ssuData = "SELECT CONVERT(varchar(10), subbillrefno, 103) as subbillrefno, year, subbilldate, billamount, ispaid, subbillid, partamt, 'False' as EntryDirectly, 'Sub Order' as VType FROM Subbillmain WHERE creditcash='Credit Bill' and year=@Year and ispaid='False' and ContractorID=@ContractorID and compid=@CompID ORDER BY SubBilldate"
                    Else
                        ssuData = "SELECT CONVERT(varchar(10), subbillrefno, 103) as subbillrefno, year, subbilldate, billamount, ispaid, subbillid, partamt, 'False' as EntryDirectly, 'Sub Order' as VType FROM Subbillmain WHERE creditcash='Credit Bill' and ispaid='False' and ContractorID=@ContractorID and compid=@CompID ORDER BY SubBilldate"
                    End If
                    cmd1 = New SqlCommand(ssuData, MyConReader)
                    cmd1.Parameters.AddWithValue("@Year", CurAcYear)
                    cmd1.Parameters.AddWithValue("@ContractorID", ContractorID)
                    cmd1.Parameters.AddWithValue("@CompID", MyCompanyID)
                    rsuData = cmd1.ExecuteReader()
                    Using rsuData
                        If rsuData.HasRows Then
                            Do While rsuData.Read()
                                With DataGridView1
                                    .Rows.Add()
                                    .Item("salesbillrefnocol", i).Value = rsuData!subbillrefno
                                    .Item("accountyearcol", i).Value = rsuData!year
                                    .Item("salesdatecol", i).Value = Format(rsuData!SubBilldate, CSDateFormat)
                                    .Item("billamountcol", i).Value = Format(rsuData!billamount, CSGenDecNos)
                                    .Item("ispaymentrecdcol", i).Value = rsuData!ispaid
                                    .Item("salesbillidcol", i).Value = rsuData!Subbillid
                                    .Item("curamountcol", i).Value = GetReceivedCurrentPartAmt(rsuData!Subbillid, PaymentID)
                                    .Item("partamtcol", i).Value = Format(GetReceivedPartAmt(rsuData!Subbillid) - CDec(.Item("curamountcol", i).Value), CSGenDecNos)
                                    .Item("balamtcol", i).Value = Format(CDec(.Item("billamountcol", i).Value) - CDec(.Item("partamtcol", i).Value) - CDec(.Item("curamountcol", i).Value), CSGenDecNos)
                                    .Item("isdirectcol", i).Value = rsuData!entrydirectly
                                    .Item("vtypecol", i).Value = rsuData!vtype
                                    TotalBalance = TotalBalance + CDec(.Item("balamtcol", i).Value)
                                    i = i + 1
                                End With
                            Loop
                        End If
                        ' Clears the grid's current cell after all passes, whether or not any
                        ' unpaid bill was found.
                        DataGridView1.CurrentCell = Nothing
                    End Using

                    DataLoad = False
                    ' Label2 gets the summed balance of every row added, opening rows included;
                    ' the extra True argument is passed to GetLabelAlign.
                    Label2.Text = GetLabelAlign(Label2, Label2.Left, Label2.Width, CStr(TotalBalance), True)
                End If
            End Using
        End Using
        ' Runs on every call, including when no header row was found.
        NarrationDataGridView.Visible = False
    End Function

    ''' <summary>
    ''' Tab is changed to None before the base call, so the base dialog-key handling never receives
    ''' a Tab. Escape disposes the form and calls FlushMemory, and the key is still passed on to the
    ''' base.
    ''' </summary>
    Protected Overrides Function ProcessDialogKey(ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If keyData = Keys.Tab Then
            keyData = Keys.None
        ElseIf keyData = Keys.Escape Then
            Dispose() : FlushMemory()
        End If
        Return MyBase.ProcessDialogKey(keyData)
    End Function

    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        ' Only text that holds a whole number loads anything.
        Dim SelRefno As Integer
        ' CallFrom 0 makes the number match against paymentrefno.
        If Integer.TryParse(ComboBoxEdit4.Text, SelRefno) Then LoadExData(SelRefno, 0)
    End Sub

    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        ' Toggles the payment list. Showing it sets a fixed size at the form's origin and reloads
        ' the list every time; hiding it returns focus to the entry date.
        If GroupControl7.Visible = False Then
            GroupControl7.Visible = True
            GroupControl7.Size = New Size(797, 562)
            GroupControl7.Location = New Point(0, 0)
            LoadGroupData()
        Else
            GroupControl7.Visible = False : DateEdit1.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Lists this company's payments for CurAcYear dated from DateEdit3 to DateEdit4 inclusive,
    ''' newest first, and then appends a total row.
    ''' </summary>
    Private Sub LoadGroupData()
        DataGridView3.Rows.Clear()
        Dim ssql As String
        Dim i As Integer = 0
        Dim GrandTotal, TotOutstanding As Decimal
        GrandTotal = 0.0 : TotOutstanding = 0.0
        Dim MyConString As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using MyConReader = New SqlConnection(MyConString)
            MyConReader.Open()
            Dim cmd As SqlCommand
            Dim rds As SqlDataReader

            ssql = "SELECT date, contractorname, amount, bankcashledgername, chqddno, chqdddate, paymentid, narration FROM SubPayment WHERE date>=@FromDate and date<=@ToDate and year=@Year and compid=@CompID ORDER BY date DESC"
            cmd = New SqlCommand(ssql, MyConReader)
            ' Both bounds are sent as text in month/day/year form, not as date values.
            cmd.Parameters.AddWithValue("@FromDate", Format(DateEdit3.DateTime, "MM/dd/yyyy"))
            cmd.Parameters.AddWithValue("@ToDate", Format(DateEdit4.DateTime, "MM/dd/yyyy"))
            cmd.Parameters.AddWithValue("@Year", CurAcYear)
            cmd.Parameters.AddWithValue("@CompID", MyCompanyID)
            ' With CloseConnection, closing the reader also closes its connection.
            rds = cmd.ExecuteReader(CommandBehavior.CloseConnection)
            With rds
                If .HasRows Then
                    Do While rds.Read()
                        With DataGridView3
                            .Rows.Add()
                            .Item("datecol", i).Value = Format(rds!Date, CSDateFormat)
                            .Item("customernamecol", i).Value = rds!contractorname
                            ' The column named banknamecol holds the narration; bankcashledgername
                            ' is selected but not shown.
                            .Item("banknamecol", i).Value = rds!narration
                            .Item("amountcol", i).Value = Format(rds!amount, CSGenDecNos) : GrandTotal = GrandTotal + CDec(rds!amount)
                            .Item("chqdatecol", i).Value = Format(rds!chqdddate, CSDateFormat)
                            ' receiptidcol holds the row's paymentid.
                            .Item("chqnocol", i).Value = rds!chqddno : .Item("receiptidcol", i).Value = rds!paymentid
                            i = i + 1
                        End With
                    Loop
                End If

                ' The total row is added even when no payment matched, and then shows 0 formatted
                ' with CSGenDecNos. Its index i is one past the last data row.
                With DataGridView3
                    .Rows.Add()
                    .Item("customernamecol", i).Value = "Total..."
                    .Item("amountcol", i).Style.BackColor = Color.Yellow
                    .Item("customernamecol", i).Style.Alignment = DataGridViewContentAlignment.MiddleRight
                    .Item("amountcol", i).Value = Format(GrandTotal, CSGenDecNos)
                End With
            End With
            DataGridView3.Focus()
        End Using
    End Sub
End Class
