' Loads a saved supplier payment back into the form so it can be viewed or changed. LoadExData
' finds one supplierpayment row and fills the header controls from it. It then rebuilds
' DataGridView1 with opening-balance rows, bills already settled by this payment and bills still
' open, summing each row's balance into Label2. Last it rebuilds DataGridView2 from the payment's
' transdata lines. All of these queries share one connection opened at the start, and DataLoad is
' held True while the grids are written. SimpleButton1 loads by the typed reference number,
' ToolStripButton5 toggles the GroupControl7 panel, and ProcessDialogKey swallows Tab and closes
' the form on Escape.
Imports System.Data.SqlClient
Imports easyaccount.CompSetModule
Imports easyaccount.easyGeneral
Imports System.Configuration

Partial Public Class PurPayment
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' CallFrom picks the lookup column: 0 matches paymentrefno, 1 matches PaymentID and 2 matches
    ''' entryrefno. Any other value leaves the query text empty. The result comes only from filling
    ''' form fields and grids, and the function always returns Nothing. If no row matches, nothing
    ''' is filled and only the narration grid is hidden.
    ''' </summary>
    Private Function LoadExData(ByVal PaymentRefNum As Integer, ByVal CallFrom As Byte)
        ' Running total of the balamtcol values of every DataGridView1 row added below, shown in
        ' Label2 at the end.
        Dim TotalBalance As Decimal = 0
        Dim MyConnectionString As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using MyConn As New SqlClient.SqlConnection(MyConnectionString)
            MyConn.Open()
            Dim MySql As String = "", MyReader As SqlDataReader, RowIndex As Integer, MyCmd As SqlClient.SqlCommand
            If CallFrom = 0 Then
                MySql = "SELECT * FROM supplierpayment WHERE paymentrefno=@refnum and compid=@compid and year=@year"
            ElseIf CallFrom = 1 Then
                MySql = "SELECT * FROM supplierpayment WHERE PaymentID=@refnum and compid=@compid and year=@year"
            ElseIf CallFrom = 2 Then
                MySql = "SELECT * FROM supplierpayment WHERE entryrefno=@refnum and compid=@compid and year=@year"
            End If
            Dim UserCmd As New SqlClient.SqlCommand(MySql, MyConn)
            UserCmd.Parameters.AddWithValue("@refnum", PaymentRefNum)
            ' The company id is passed through Val here, while the later queries pass MyCompanyID
            ' unchanged.
            UserCmd.Parameters.AddWithValue("@compid", Val(MyCompanyID))
            ' When CurAcYear is Nothing an empty string is sent instead, so the @year parameter
            ' always carries a value.
            UserCmd.Parameters.AddWithValue("@year", If(CurAcYear, ""))
            MyReader = UserCmd.ExecuteReader
            Using MyReader
                If MyReader.HasRows = True Then
                    ' Only the first matching row is read, even if the key matches several.
                    MyReader.Read()
                    With MyReader
                        PaymentID = .Item("PaymentID")
                        Label1.Text = .Item("paymentrefno")
                        ' The date is formatted to a CSDateFormat string and that string is
                        ' converted back into DateTime.
                        DateEdit1.DateTime = Format(.Item("date"), CSDateFormat)
                        TextEdit2.Text = .Item("suppliername")
                        TextEdit3.Text = .Item("street")
                        TextEdit4.Text = .Item("area")
                        TextEdit5.Text = .Item("place")
                        TextEdit6.Text = .Item("pincode")
                        SupplierID = .Item("SupplierID")
                        LedgerID = .Item("supledgerid")
                        ' Label3 is rewritten for every pair the dictionary returns, so it ends up
                        ' showing the last pair: its key formatted with CSGenDecNos, then a space,
                        ' then its value.
                        Dim CurLedDic As Dictionary(Of Decimal, String) = CurBalance.CurLedBalance(LedgerID, CSToDate, CurAcYear)
                        For Each CurLedItem As KeyValuePair(Of Decimal, String) In CurLedDic
                            Label3.Text = Format(CurLedItem.Key, CSGenDecNos) + " " + CurLedItem.Value
                        Next
                        ComboBoxEdit8.Text = .Item("bankcashledgername")
                        BankCashLedgerID = .Item("bankcashledgerid")
                        TextEdit1.Text = .Item("chqddno")
                        DateEdit2.DateTime = Format(.Item("chqdddate"), CSDateFormat)
                        TextEdit7.Text = Format(.Item("amount"), CSGenDecNos)
                        ' Label4 is reset to a known text and a fixed Left before aligning. This
                        ' keeps GetLabelAlign from starting at whatever position the previous load
                        ' left behind.
                        Label4.Text = "0.00"
                        Label4.Left = 679
                        Label4.Text = GetLabelAlign(Label4, Label4.Left, Label4.Width, .Item("paymentamt"))
                        ComboBoxEdit2.Text = .Item("paytype")
                        ' Kept for the DataGridView2 query below, which finds this payment's
                        ' deduction lines through entryrefno.
                        TransRefNumber = .Item("entryrefno")
                        TextEdit8.Text = .Item("narration")
                        CheckEdit2.Checked = .Item("holdchq")
                    End With
                    DateEdit1.Focus()
                    ' The supplier is fixed once an existing payment is loaded.
                    TextEdit2.Enabled = False
                    ' Raised while both grids are filled and lowered only after DataGridView2 is
                    ' done; it stays untouched when no record is found.
                    DataLoad = True
                    ' RowIndex always points at the row just appended. This holds only because the
                    ' grid is cleared first and Rows.Add always appends at the end.
                    RowIndex = 0
                    DataGridView1.Rows.Clear()
                    If CSShowPreYearEntries = False Then
                        ' Picks up this ledger's credit opening balances already marked as paid by
                        ' this payment, where receiptid equals PaymentID. This query and the next
                        ' run only when earlier years are not shown.
                        MySql = "SELECT opbalance, drcr, ispaymentrecd FROM ledgermastyear WHERE receiptid=@paymentid and ispaymentrecd='True' and opbalance>0 and drcr='Cr' and ledgerid=@ledgerid and year=@year and compid=@compid"
                        MyCmd = New SqlClient.SqlCommand(MySql, MyConn)
                        MyCmd.Parameters.AddWithValue("@paymentid", PaymentID)
                        MyCmd.Parameters.AddWithValue("@ledgerid", LedgerID)
                        MyCmd.Parameters.AddWithValue("@year", If(CurAcYear, ""))
                        MyCmd.Parameters.AddWithValue("@compid", MyCompanyID)
                        Dim MyReader6 As SqlDataReader = MyCmd.ExecuteReader
                        Using MyReader6
                            If MyReader.HasRows = True Then
                                While MyReader6.Read
                                    With DataGridView1
                                        .Rows.Add()
                                        ' Opening rows have no bill, so they use "0" as the
                                        ' reference, "Op.Balance" as the year and 0 as the bill
                                        ' id. These placeholder values set them apart from real
                                        ' bills.
                                        .Item("salesbillrefnocol", RowIndex).Value = "0"
                                        .Item("accountyearcol", RowIndex).Value = "Op.Balance"
                                        .Item("billamountcol", RowIndex).Value = Format(MyReader6.Item("opbalance"), CSGenDecNos)
                                        .Item("ispaymentrecdcol", RowIndex).Value = MyReader6.Item("ispaymentrecd")
                                        .Item("salesbillidcol", RowIndex).Value = 0
                                        ' This payment's share goes in curamountcol. partamtcol
                                        ' gets the total paid against the opening balance minus
                                        ' that share, and balamtcol gets what remains. For
                                        ' example, opbalance 1000, total paid 600 and this
                                        ' payment's share 250 give partamt 350 and balance 1000 -
                                        ' 350 - 250 = 400.
                                        .Item("curamountcol", RowIndex).Value = GetPaidCurrentOpeningPartAmt(PaymentID)
                                        .Item("partamtcol", RowIndex).Value = Format(GetPaidOpeningPartAmt() - CDec(.Item("curamountcol", RowIndex).Value), CSGenDecNos)
                                        .Item("balamtcol", RowIndex).Value = Format(CDec(.Item("billamountcol", RowIndex).Value) - CDec(.Item("partamtcol", RowIndex).Value) - CDec(.Item("curamountcol", RowIndex).Value), CSGenDecNos)
                                        .Item("isdirectcol", RowIndex).Value = "False"
                                        .Item("vtypecol", RowIndex).Value = "Opening"
                                        TotalBalance = TotalBalance + CDec(.Item("balamtcol", RowIndex).Value)
                                        RowIndex = RowIndex + 1
                                    End With
                                End While
                            End If
                        End Using
                    End If
                    If CSShowPreYearEntries = False Then
                        ' Adds credit opening balances not yet marked paid, with each amount split
                        ' the same way as the paid ones above.
                        MySql = "SELECT opbalance, drcr, ispaymentrecd FROM ledgermastyear WHERE ispaymentrecd='False' and opbalance>0 and drcr='Cr' and ledgerid=@ledgerid and year=@year and compid=@compid"
                        MyCmd = New SqlClient.SqlCommand(MySql, MyConn)
                        MyCmd.Parameters.AddWithValue("@ledgerid", LedgerID)
                        MyCmd.Parameters.AddWithValue("@year", If(CurAcYear, ""))
                        MyCmd.Parameters.AddWithValue("@compid", MyCompanyID)
                        Dim MyReader9 As SqlDataReader = MyCmd.ExecuteReader
                        Using MyReader9
                            If MyReader.HasRows = True Then
                                While MyReader9.Read
                                    With DataGridView1
                                        .Rows.Add()
                                        .Item("salesbillrefnocol", RowIndex).Value = "0"
                                        .Item("accountyearcol", RowIndex).Value = "Op.Balance"
                                        .Item("billamountcol", RowIndex).Value = Format(MyReader9.Item("opbalance"), CSGenDecNos)
                                        .Item("ispaymentrecdcol", RowIndex).Value = MyReader9.Item("ispaymentrecd")
                                        .Item("salesbillidcol", RowIndex).Value = 0
                                        .Item("curamountcol", RowIndex).Value = GetPaidCurrentOpeningPartAmt(PaymentID)
                                        .Item("partamtcol", RowIndex).Value = Format(GetPaidOpeningPartAmt() - CDec(.Item("curamountcol", RowIndex).Value), CSGenDecNos)
                                        .Item("balamtcol", RowIndex).Value = Format(CDec(.Item("billamountcol", RowIndex).Value) - CDec(.Item("partamtcol", RowIndex).Value) - CDec(.Item("curamountcol", RowIndex).Value), CSGenDecNos)
                                        .Item("isdirectcol", RowIndex).Value = "False"
                                        .Item("vtypecol", RowIndex).Value = "Opening"
                                        TotalBalance = TotalBalance + CDec(.Item("balamtcol", RowIndex).Value)
                                        RowIndex = RowIndex + 1
                                    End With
                                End While
                            End If
                        End Using
                    End If
                    Dim MySql1 As String = ""
                    ' With CSShowPreYearEntries False, the settled-bill query filters by the current
                    ' year. With it True, the query has no year filter. The open-bill query below
                    ' applies the filters the same way.
                    If CSShowPreYearEntries = True Then
                        ' Joins purchase credit bills settled by this payment, matched by both
                        ' reference number and PaymentID, with direct credit transdata entries
                        ' selected for this payment. VType tells the two sources apart and ORDER
                        ' BY sorts them by date.
                        MySql1 = "SELECT CONVERT(varchar(10), purbillrefno, 103) as purbillrefno, year, purchasedate, billamount, ispaid, purbillid, partamt, 'True' as EntryDirectly, 'Purchase' as VType  FROM purbillmain WHERE creditcash='Credit Bill' and ispaid='True' and paymentrefno=@paymentrefno and PaymentID=@paymentid and compid=@compid UNION SELECT refno as purbillrefno, year, date as purchasedate, credit as billamount, isselected as ispaid, transid as purbillid, 0 as partamt, entrydirectly, 'Accounts' as VType from TransData WHERE selid=@paymentid and selvtype='Payment' and drcr='Cr' and entrydirectly='True' and isselected='True' and ledgerid=@ledgerid and compid=@compid ORDER BY purchasedate"
                    Else
                        MySql1 = "SELECT CONVERT(varchar(10), purbillrefno, 103) as purbillrefno, year, purchasedate, billamount, ispaid, purbillid, partamt, 'True' as EntryDirectly, 'Purchase' as VType  FROM purbillmain WHERE creditcash='Credit Bill' and year=@year and ispaid='True' and paymentrefno=@paymentrefno and PaymentID=@paymentid and compid=@compid UNION SELECT refno as purbillrefno, year, date as purchasedate, credit as billamount, isselected as ispaid, transid as purbillid, 0 as partamt, entrydirectly, 'Accounts' as VType from TransData WHERE year=@year and selid=@paymentid and selvtype='Payment' and drcr='Cr' and entrydirectly='True' and isselected='True' and ledgerid=@ledgerid and compid=@compid ORDER BY purchasedate"
                    End If
                    MyCmd = New SqlClient.SqlCommand(MySql1, MyConn)
                    MyCmd.Parameters.AddWithValue("@year", If(CurAcYear, ""))
                    ' Label1 was filled from this record's paymentrefno above, so this binds the
                    ' loaded reference number.
                    MyCmd.Parameters.AddWithValue("@paymentrefno", Label1.Text)
                    MyCmd.Parameters.AddWithValue("@paymentid", PaymentID)
                    MyCmd.Parameters.AddWithValue("@compid", MyCompanyID)
                    MyCmd.Parameters.AddWithValue("@ledgerid", LedgerID)
                    Dim MyReader4 As SqlDataReader = MyCmd.ExecuteReader
                    Using MyReader4
                        If MyReader.HasRows = True Then
                            While MyReader4.Read
                                With DataGridView1
                                    .Rows.Add()
                                    .Item("salesbillrefnocol", RowIndex).Value = MyReader4.Item("purbillrefno")
                                    .Item("accountyearcol", RowIndex).Value = MyReader4.Item("year")
                                    .Item("salesdatecol", RowIndex).Value = Format(MyReader4.Item("purchasedate"), CSDateFormat)
                                    .Item("billamountcol", RowIndex).Value = Format(MyReader4.Item("billamount"), CSGenDecNos)
                                    .Item("ispaymentrecdcol", RowIndex).Value = MyReader4.Item("ispaid")
                                    .Item("salesbillidcol", RowIndex).Value = MyReader4.Item("purbillid")
                                    ' For Purchase rows the part amount also includes
                                    ' GetSalesReturnAmount, while Accounts rows add 0. For
                                    ' example, bill 5000, returns 200 and received 1800 (this
                                    ' payment's 1000 included) give partamt 200 + 1800 - 1000 =
                                    ' 1000 and balance 5000 - 1000 - 1000 = 3000.
                                    .Item("curamountcol", RowIndex).Value = GetReceivedCurrentPartAmt(MyReader4.Item("purbillid"), PaymentID, CStr(MyReader4.Item("vtype")))
                                    .Item("partamtcol", RowIndex).Value = Format(If(CStr(MyReader4.Item("vtype")) = "Purchase", GetSalesReturnAmount(MyReader4.Item("purbillid")), 0D) + GetReceivedPartAmt(MyReader4.Item("purbillid"), CStr(MyReader4.Item("vtype"))) - CDec(.Item("curamountcol", RowIndex).Value), CSGenDecNos)
                                    .Item("balamtcol", RowIndex).Value = Format(CDec(.Item("billamountcol", RowIndex).Value) - CDec(.Item("partamtcol", RowIndex).Value) - CDec(.Item("curamountcol", RowIndex).Value), CSGenDecNos)
                                    ' Purchase rows from this query carry 'True' from the SELECT.
                                    ' The open-bill query below sets 'False' for its Purchase
                                    ' rows, so for bills this column separates rows settled by
                                    ' this payment from open ones.
                                    .Item("isdirectcol", RowIndex).Value = MyReader4.Item("entrydirectly")
                                    .Item("vtypecol", RowIndex).Value = MyReader4.Item("vtype")
                                    TotalBalance = TotalBalance + CDec(.Item("balamtcol", RowIndex).Value)
                                    RowIndex = RowIndex + 1
                                End With
                            End While
                        End If
                    End Using
                    Dim MySql2 As String = "", MyReader2_1 As SqlDataReader
                    If CSShowPreYearEntries = False Then
                        ' Open items: unpaid purchase credit bills found by supplier rather than
                        ' by payment, plus direct credit transdata entries on the ledger not yet
                        ' selected. They are added after the settled rows, so settled rows come
                        ' first in the grid.
                        MySql2 = "SELECT CONVERT(varchar(10), purbillrefno, 103) as purbillrefno, year, purchasedate, billamount, ispaid, purbillid, partamt, 'False' as EntryDirectly, 'Purchase' as VType FROM purbillmain WHERE creditcash='Credit Bill' and year=@year and ispaid='False' and SupplierID=@supplierid and compid=@compid UNION SELECT refno as purbillrefno, year, date as purchasedate, credit as billamount, isselected as ispaid, transid as purbillid, 0 as partamt, entrydirectly, 'Accounts' as VType from TransData WHERE year=@year and drcr='Cr' and entrydirectly='True' and isselected='False' and ledgerid=@ledgerid and compid=@compid ORDER BY purchasedate"
                    Else
                        MySql2 = "SELECT CONVERT(varchar(10), purbillrefno, 103) as purbillrefno, year, purchasedate, billamount, ispaid, purbillid, partamt, 'False' as EntryDirectly, 'Purchase' as VType FROM purbillmain WHERE creditcash='Credit Bill' and ispaid='False' and SupplierID=@supplierid and compid=@compid UNION SELECT refno as purbillrefno, year, date as purchasedate, credit as billamount, isselected as ispaid, transid as purbillid, 0 as partamt, entrydirectly, 'Accounts' as VType from TransData WHERE drcr='Cr' and entrydirectly='True' and isselected='False' and ledgerid=@ledgerid and compid=@compid ORDER BY purchasedate"
                    End If
                    MyCmd = New SqlClient.SqlCommand(MySql2, MyConn)
                    MyCmd.Parameters.AddWithValue("@year", If(CurAcYear, ""))
                    MyCmd.Parameters.AddWithValue("@supplierid", SupplierID)
                    MyCmd.Parameters.AddWithValue("@compid", MyCompanyID)
                    MyCmd.Parameters.AddWithValue("@ledgerid", LedgerID)
                    MyReader2_1 = MyCmd.ExecuteReader
                    Using MyReader2_1
                        If MyReader2_1.HasRows = True Then
                            While MyReader2_1.Read
                                With DataGridView1
                                    .Rows.Add()
                                    .Item("salesbillrefnocol", RowIndex).Value = MyReader2_1.Item("purbillrefno")
                                    .Item("accountyearcol", RowIndex).Value = MyReader2_1.Item("year")
                                    .Item("salesdatecol", RowIndex).Value = Format(MyReader2_1.Item("purchasedate"), CSDateFormat)
                                    .Item("billamountcol", RowIndex).Value = Format(MyReader2_1.Item("billamount"), CSGenDecNos)
                                    .Item("ispaymentrecdcol", RowIndex).Value = MyReader2_1.Item("ispaid")
                                    .Item("salesbillidcol", RowIndex).Value = MyReader2_1.Item("purbillid")
                                    .Item("curamountcol", RowIndex).Value = GetReceivedCurrentPartAmt(MyReader2_1.Item("purbillid"), PaymentID, CStr(MyReader2_1.Item("vtype")))
                                    ' Same part and balance arithmetic as the settled rows, so the
                                    ' open and settled rows can be compared directly.
                                    .Item("partamtcol", RowIndex).Value = Format(If(CStr(MyReader2_1.Item("vtype")) = "Purchase", GetSalesReturnAmount(MyReader2_1.Item("purbillid")), 0D) + GetReceivedPartAmt(MyReader2_1.Item("purbillid"), CStr(MyReader2_1.Item("vtype"))) - CDec(.Item("curamountcol", RowIndex).Value), CSGenDecNos)
                                    .Item("balamtcol", RowIndex).Value = Format(CDec(.Item("billamountcol", RowIndex).Value) - CDec(.Item("partamtcol", RowIndex).Value) - CDec(.Item("curamountcol", RowIndex).Value), CSGenDecNos)
                                    .Item("isdirectcol", RowIndex).Value = MyReader2_1.Item("entrydirectly")
                                    .Item("vtypecol", RowIndex).Value = MyReader2_1.Item("vtype")
                                    TotalBalance = TotalBalance + CDec(.Item("balamtcol", RowIndex).Value)
                                    RowIndex = RowIndex + 1
                                End With
                            End While
                        End If
                        ' Leaves no cell selected once loading is done.
                        DataGridView1.CurrentCell = Nothing
                    End Using
                    ' RowIndex is reused from 0 for DataGridView2, which is cleared first so
                    ' indexes again match appended rows.
                    RowIndex = 0
                    DataGridView2.Rows.Clear()
                    Dim MyReader5 As SqlDataReader
                    ' Reads this payment's non-direct Payment voucher lines in slno order,
                    ' skipping slno 1.
                    MySql = "SELECT * FROM transdata WHERE entryrefno=@entryrefno and vouchertype='Payment' and Vouchername='Payment' and EntryDirectly='False' and year=@year and compid=@compid and slno>=2 ORDER BY slno"
                    Dim UserCmd5 As New SqlClient.SqlCommand(MySql, MyConn)
                    UserCmd5.Parameters.AddWithValue("@entryrefno", TransRefNumber)
                    UserCmd5.Parameters.AddWithValue("@year", If(CurAcYear, ""))
                    UserCmd5.Parameters.AddWithValue("@compid", MyCompanyID)
                    ' CloseConnection makes closing this reader also close the shared connection.
                    ' That is why this is the last query in the method.
                    MyReader5 = UserCmd5.ExecuteReader(CommandBehavior.CloseConnection)
                    If MyReader5.HasRows = True Then
                        While MyReader5.Read
                            With DataGridView2
                                .Rows.Add()
                                ' Every line is shown as a "Less" deduction with its credit amount
                                ' and ledger id.
                                .Item("lesscol", RowIndex).Value = "Less"
                                .Item("detailscol", RowIndex).Value = MyReader5.Item("ledgername")
                                .Item("amountcol1", RowIndex).Value = Format(MyReader5.Item("credit"), CSGenDecNos)
                                .Item("ledgeridcol1", RowIndex).Value = MyReader5.Item("ledgerid")
                                RowIndex = RowIndex + 1
                            End With
                        End While
                        DataGridView2.CurrentCell = Nothing
                    End If
                    DataLoad = False
                    ' Called with an extra True argument, unlike the Label4 call, to place the
                    ' summed balance of all DataGridView1 rows.
                    Label2.Text = GetLabelAlign(Label2, Label2.Left, Label2.Width, TotalBalance, True)
                End If
            End Using
        End Using
        ' Runs whether or not a payment was found.
        NarrationDataGridView.Visible = False
        Return Nothing
    End Function

    ''' <summary>
    ''' Tab is changed to Keys.None before the base call, so the base never sees a Tab key. Escape
    ''' disposes the form, calls FlushMemory, and then still passes the key to the base.
    ''' </summary>
    Protected Overrides Function ProcessDialogKey(ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If keyData = Keys.Tab Then
            keyData = Keys.None
        ElseIf keyData = Keys.Escape Then
            Me.Dispose()
            Call MemoryManagement.FlushMemory()
        End If
        Return MyBase.ProcessDialogKey(keyData)
    End Function

    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        ' Only text that holds a whole number loads anything.
        Dim SelRefno As Integer
        ' CallFrom 0 treats the typed text as a paymentrefno.
        If Integer.TryParse(ComboBoxEdit4.Text, SelRefno) Then LoadExData(SelRefno, 0)
    End Sub

    ''' <summary>
    ''' Toggles GroupControl7. Showing it sizes it to 797 by 562 at the form's origin and reloads
    ''' its data through LoadGroupData each time. Hiding it returns focus to the payment date.
    ''' </summary>
    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        If GroupControl7.Visible = False Then
            GroupControl7.Visible = True
            GroupControl7.Size = New Size(797, 562)
            GroupControl7.Location = New Point(0, 0)
            Call LoadGroupData()
        Else
            GroupControl7.Visible = False
            DateEdit1.Focus()
        End If
    End Sub
End Class
