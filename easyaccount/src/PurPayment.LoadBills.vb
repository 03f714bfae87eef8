' Supports a supplier payment form. The user types a supplier name and the party list refills on
' each keystroke. Picking a row with Enter or Tab stores SupplierID and LedgerID, loads that
' party's open items into DataGridView1 and shows the ledger balance. Open items are an unpaid
' credit opening balance, unpaid credit purchase bills and directly entered credit vouchers;
' helper queries sum returns and payment lines to give each row its settled part. Key handlers
' move focus from date to supplier, cash/bank ledger, TextEdit1, second date and amount, and each
' query opens its own connection from the MyConnectionString app setting, scoped by
' GeneralSetting.MyCompanyID.
#Region "Imports"
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Data.SqlClient.SqlConnection
Imports System.Data.SqlClient.SqlException
Imports System.Configuration
Imports System.Runtime.InteropServices
Imports System.Drawing.Printing
Imports System.ComponentModel.Design
#End Region
Partial Public Class PurPayment
    Inherits DevExpress.XtraEditors.XtraForm

    'Required by the Windows Form Designer

#Region "Fill Supplier"
    ''' <summary>
    ''' Refills EasyaccountDataSet.PartyMastQuery on every keystroke. UseCustSupList chooses between
    ''' suppliers only and parties of type Customer or Supplier. An empty box lists every party of
    ''' the chosen types; otherwise the typed text is passed to the name-matching fill. Errors are
    ''' shown in a message box and not rethrown, so the previous list contents may remain.
    ''' </summary>
    Private Sub TextEdit2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit2.TextChanged
        If UseCustSupList = False Then
            If Trim(TextEdit2.Text) = "" Then
                Try
                    Me.TAPartyMastQuery.FillByPartyName(EasyaccountDataSet.PartyMastQuery, GeneralSetting.MyCompanyID, "Supplier", CurAcYear)
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            Else
                Try
                    Me.TAPartyMastQuery.FillByPartyNameLike(EasyaccountDataSet.PartyMastQuery, GeneralSetting.MyCompanyID, TextEdit2.Text, "Supplier", CurAcYear)
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            End If
        Else
            If Trim(TextEdit2.Text) = "" Then
                Try
                    Me.TAPartyMastQuery.FillByTwoPartyName(EasyaccountDataSet.PartyMastQuery, GeneralSetting.MyCompanyID, "Customer", CurAcYear, "Supplier")
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            Else
                Try
                    Me.TAPartyMastQuery.FillByTwoPartyNameLike(EasyaccountDataSet.PartyMastQuery, GeneralSetting.MyCompanyID, TextEdit2.Text, "Customer", CurAcYear, "Supplier")
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            End If
        End If
    End Sub

    Private Sub TextEdit2_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextEdit2.Validating
        ' Keeps focus in the supplier box until the text is non-empty and the party grid has at
        ' least one row. A name with no matches cannot be left behind.
        If PartyMastQueryDataGridView.RowCount <= 0 Or Trim(TextEdit2.Text) = "" Then
            e.Cancel = True
            TextEdit2.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Enter or Tab on the party grid commits the highlighted party. Every field LoadingBills and
    ''' the balance lookup rely on is filled here.
    ''' </summary>
    Private Sub PartyMastQueryDataGridView_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles PartyMastQueryDataGridView.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            With PartyMastQueryDataGridView
                TextEdit3.Text = .Item("streetcol", .CurrentRow.Index).Value
                TextEdit4.Text = .Item("areacol", .CurrentRow.Index).Value
                TextEdit5.Text = .Item("placecol", .CurrentRow.Index).Value
                TextEdit6.Text = .Item("pincodecol", .CurrentRow.Index).Value
                ' SupplierID and LedgerID must be set before LoadingBills and CurLedBalance run,
                ' because both use them as query parameters.
                SupplierID = .Item("partyidcol", .CurrentRow.Index).Value
                LedgerID = .Item("ledgeridcol", .CurrentRow.Index).Value
                ' The name is written after all other cells are read. Assigning TextEdit2.Text
                ' raises TextChanged, which refills PartyMastQuery with the chosen name as filter.
                TextEdit2.Text = .Item("namecol", .CurrentRow.Index).Value
                LoadingBills()
                ComboBoxEdit8.Focus()
                ' ShowBalOnEntryDate picks the balance date: the payment date in DateEdit1, or
                ' CSToDate. The ledger and year are the same either way.
                If ShowBalOnEntryDate Then
                    Dim dic As Dictionary(Of Decimal, String)
                    dic = CurBalance.CurLedBalance(LedgerID, DateEdit1.DateTime, CurAcYear)

                    ' Each pair in the returned dictionary overwrites Label3, so the last pair is
                    ' what shows. With a single entry such as 2500 and "Cr", the label reads the
                    ' amount formatted by CSGenDecNos followed by " Cr".
                    For Each keyValue As KeyValuePair(Of Decimal, String) In dic
                        Label3.Text = Format(keyValue.Key, CSGenDecNos) + " " + keyValue.Value
                    Next
                Else
                    Dim dic As Dictionary(Of Decimal, String)
                    dic = CurBalance.CurLedBalance(LedgerID, CSToDate, CurAcYear)

                    For Each keyValue As KeyValuePair(Of Decimal, String) In dic
                        Label3.Text = Format(keyValue.Key, CSGenDecNos) + " " + keyValue.Value
                    Next

                End If

                ' Hides the pick list and stops the status-label timer, since a supplier is now
                ' chosen.
                PartyMastQueryDataGridView.Visible = False
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
            End With

        End If
    End Sub
#End Region

    ''' <summary>
    ''' Rebuilds the form in place to start a fresh entry. It releases designer components, then
    ''' disposes child controls one at a time; disposing a WinForms control removes it from its
    ''' parent, so Controls(0) moves to the next one each pass. InitializeComponent recreates the
    ''' controls and LoadSettings applies the starting state again.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        components.Dispose()
        Do While Me.Controls.Count > 0
            Me.Controls(0).Dispose()
        Loop
        Me.Controls.Clear()
        InitializeComponent()
        LoadSettings()
    End Sub

    ''' <summary>
    ''' Finds the next payment reference number for the current company and year as the highest
    ''' paymentrefno plus one. For example, a top value of 57 gives 58, and a year with no payments
    ''' yet gives 1.
    ''' </summary>
    Private Function NextReceiptNo() As Integer
        Dim NxtReceiptNo As Integer = 0
        Dim RefNoCommand As SqlCommand
        Dim RefNoReader As SqlDataReader
        Dim MyString As String
        Dim InvNoSql As String

        MyString = ConfigurationManager.AppSettings("MyConnectionString")
        Using MyConnection As New SqlConnection(MyString)
            MyConnection.Open()

            InvNoSql = "SELECT TOP 1 paymentrefno FROM supplierpayment WHERE CompID =@CompID and year=@Year ORDER BY paymentrefno DESC"
            RefNoCommand = New SqlCommand(InvNoSql, MyConnection)
            RefNoCommand.Parameters.AddWithValue("@CompID", GeneralSetting.MyCompanyID)
            ' A Nothing CurAcYear is sent as an empty string, because AddWithValue cannot infer a
            ' type from Nothing.
            RefNoCommand.Parameters.AddWithValue("@Year", If(CurAcYear, ""))
            RefNoReader = RefNoCommand.ExecuteReader()

            If RefNoReader.HasRows Then
                RefNoReader.Read()
                NxtReceiptNo = RefNoReader("paymentrefno") + 1
            Else
                NxtReceiptNo = 1
            End If
        End Using

        Return NxtReceiptNo

    End Function

#Region "Cash/Bank/CardLedger"
    ''' <summary>
    ''' Fills ComboBoxEdit8 with active ledgers of the current company whose group sub-group is Bank
    ''' Accounts or Cash on Hand, sorted by name. It always returns Nothing; the result is the combo
    ''' contents.
    ''' </summary>
    Private Function FindCashBankLedgers()
        ComboBoxEdit8.Properties.Items.Clear()
        Dim BankGrpCommand As SqlCommand
        Dim MyString As String
        Dim Sql As String
        Dim RowCnt As Byte = 0

        MyString = ConfigurationManager.AppSettings("MyConnectionString")
        Using MyConnection As New SqlConnection(MyString)
            MyConnection.Open()

            Sql = "SELECT GrpMast.SubGroup, LedgerMast.LedgerID, LedgerMast.LedgerName FROM LedgerMast INNER JOIN GrpMast ON LedgerMast.GroupID = GrpMast.GroupID WHERE (GrpMast.SubGroup IN ('Bank Accounts') OR GrpMast.SubGroup IN ('Cash on Hand')) AND (LedgerMast.Active = 'True') AND (LedgerMast.CompID = @CompID) ORDER BY LedgerMast.LedgerName"

            Dim CashRefNoReader As SqlDataReader
            BankGrpCommand = New SqlCommand(Sql, MyConnection)
            BankGrpCommand.Parameters.AddWithValue("@CompID", GeneralSetting.MyCompanyID)
            CashRefNoReader = BankGrpCommand.ExecuteReader()

            If CashRefNoReader.HasRows = True Then
                Do While CashRefNoReader.Read
                    ComboBoxEdit8.Properties.Items.Add(New LedList(CashRefNoReader("ledgername"), CashRefNoReader("ledgerid")))
                Loop
                ' Selecting index 0 raises SelectedIndexChanged, which sets BankCashLedgerID to
                ' the first ledger unless IsDataLoading is set. When no ledger matches, nothing is
                ' selected and BankCashLedgerID is left as it was.
                ComboBoxEdit8.SelectedIndex = 0
            End If
        End Using

        Return Nothing
    End Function

    Private Sub ComboBoxEdit8_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit8.GotFocus
        ' The list is rebuilt on every focus, so the selection returns to the first ledger each
        ' time, except that an existing payment keeps its ledger.
        Dim savedLedgerID = BankCashLedgerID
        FindCashBankLedgers()
        If PaymentID > 0 Then SelectLedger(ComboBoxEdit8, savedLedgerID)
        ComboBoxEdit8.ShowPopup()
    End Sub

    Private Sub ComboBoxEdit8_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit8.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            TextEdit1.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Copies the chosen entry's ItemData into BankCashLedgerID. The IsDataLoading guard stops the
    ''' copy while the form is being filled programmatically.
    ''' </summary>
    Private Sub ComboBoxEdit8_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit8.SelectedIndexChanged
        If IsDataLoading = False Then
            ' An index of -1 means an empty or cleared list, so indexing Items would fail.
            If ComboBoxEdit8.SelectedIndex < 0 Then Exit Sub
            Dim selectedCurrency As LedList = ComboBoxEdit8.Properties.Items(ComboBoxEdit8.SelectedIndex)
            Dim ItemData As Integer = selectedCurrency.ItemData
            BankCashLedgerID = ItemData
        End If
    End Sub
#End Region

    ''' <summary>
    ''' When the whole date text is selected, the selection is dropped so the next keystroke does
    ''' not overwrite all of it.
    ''' </summary>
    Private Sub DateEdit1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DateEdit1.KeyDown
        If DateEdit1.SelectionLength = DateEdit1.Text.Length Then DateEdit1.SelectionLength = 0
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' For a new payment (PaymentID 0), the second date starts equal to the payment date.
            ' An existing payment keeps its own.
            If PaymentID = 0 Then DateEdit2.DateTime = DateEdit1.DateTime
            ' An existing payment already has its supplier, so focus skips the supplier box and
            ' goes to the ledger combo.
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
        If DateEdit2.SelectionLength = DateEdit2.Text.Length Then DateEdit2.SelectionLength = 0
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            TextEdit7.Focus()
        End If
    End Sub

    Private Sub PurPayment_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' LoadFrom tells whether the form was opened on its own, which runs LoadSettings, or from
        ' a purchase or sales tab. In the second case the caller is left to prepare the form, and
        ' only ComboBoxEdit6 is hidden and the DataGridView2 selection cleared.
        If LoadFrom = False Then ' This is for open this form not from pur or sales tab
            LoadSettings()
        Else ' This is for open this form from pur or sales tab
            ComboBoxEdit6.Visible = False
            DataGridView2.CurrentCell = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Shows in Label5 how much of the typed payment is not yet spread over the rows. It subtracts
    ''' the sum of curamountcol over all DataGridView1 rows from TextEdit7. For example, 1000.00
    ''' typed with row amounts 300 and 250 shows 450.00.
    ''' </summary>
    Private Sub CalcBalPaidAmt()
        Dim PaidAmt As Decimal = 0
        With DataGridView1
            For i = 0 To .RowCount - 1
                PaidAmt = PaidAmt + CDec(.Item("curamountcol", i).Value)
            Next
        End With

        Label5.Text = FormatNumber(CDec(TextEdit7.Text) - PaidAmt, 2)
    End Sub

    Private Sub TextEdit7_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit7.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' Val reads the leading number, so empty or non-numeric text counts as 0 and is
            ' rejected here. The box is reset to 0.00 and focus stays on it.
            If Val(TextEdit7.Text) <= 0 Then
                ToolStripStatusLabel1.Text = "Please Type SUPPLIER PAYMENT..!!"
                Timer1.Enabled = True
                MsgBox("Please Type SUPPLIER PAYMENT..!!", vbInformation, "SUPPLIER PAYMENT..?!")
                TextEdit7.Text = "0.00"
                TextEdit7.Focus()
            Else
                ' A positive amount is shown with two decimals and the unallocated balance is
                ' recomputed before focus moves on.
                TextEdit7.Text = FormatNumber(TextEdit7.Text, 2)
                CalcBalPaidAmt()
                ComboBoxEdit2.Focus()
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Keeps focus in the amount box while Val of its text is zero or negative.
    ''' </summary>
    Private Sub TextEdit7_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextEdit7.Validating
        If Val(TextEdit7.Text) <= 0 Then
            e.Cancel = True
            TextEdit7.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds DataGridView1 with the party's open items. When CSShowPreYearEntries is off, an
    ''' unpaid credit opening balance row comes first, followed by purchase and accounts rows
    ''' ordered by date. Each row's bill amount, settled part and balance are filled in. Topay
    ''' accumulates the balances and is shown in Label2.
    ''' </summary>
    Private Sub LoadingBills()
        DataGridView1.Rows.Clear()
        ' i tracks the index of the row just appended. It runs on from the opening rows into the
        ' bill rows, because Rows.Add appends at the end of a cleared grid.
        Dim i As Integer = 0
        Dim Topay As Decimal = 0
        Dim AssignSaleBillCommand As SqlCommand
        Dim MyString As String
        Dim ASBSql As String

        MyString = ConfigurationManager.AppSettings("MyConnectionString")
        Using MyConnection As New SqlConnection(MyString)
            MyConnection.Open()

            Dim OpeningOSSql As String
            Dim OpeningOSCommand As SqlCommand
            With DataGridView1
                If Not CSShowPreYearEntries Then
                    ' Only an opening credit balance above zero that is not yet marked as paid is
                    ' offered, for this ledger, year and company.
                    OpeningOSSql = "SELECT opbalance, drcr, ispaymentrecd FROM ledgermastyear WHERE ispaymentrecd='False' and opbalance>0 and drcr='Cr' and ledgerid=@LedgerID and year=@Year and compid=@CompID"
                    OpeningOSCommand = New SqlCommand(OpeningOSSql, MyConnection)
                    OpeningOSCommand.Parameters.AddWithValue("@LedgerID", LedgerID)
                    OpeningOSCommand.Parameters.AddWithValue("@Year", If(CurAcYear, ""))
                    OpeningOSCommand.Parameters.AddWithValue("@CompID", GeneralSetting.MyCompanyID)
                    Dim OpeningOSReader As SqlDataReader = OpeningOSCommand.ExecuteReader()
                    Try
                        If OpeningOSReader.HasRows Then
                            While OpeningOSReader.Read
                                .Rows.Add()
                                .Item("salesbillrefnocol", i).Value = "0"
                                .Item("accountyearcol", i).Value = "Op.Balance"
                                .Item("billamountcol", i).Value = Format(OpeningOSReader("opbalance"), CSGenDecNos)
                                .Item("ispaymentrecdcol", i).Value = OpeningOSReader("ispaymentrecd")
                                .Item("salesbillidcol", i).Value = 0
                                ' curamountcol holds what the payment currently being edited put
                                ' against the opening balance. partamtcol holds what all other
                                ' payments this year put against it.
                                .Item("curamountcol", i).Value = GetPaidCurrentOpeningPartAmt(PaymentID)
                                .Item("partamtcol", i).Value = Format(GetPaidOpeningPartAmt() - CDec(.Item("curamountcol", i).Value), CSGenDecNos)
                                ' balance = opening - other payments - this payment. For example,
                                ' an opening of 5000 with 2000 paid in total, 500 of it by this
                                ' payment, gives cur 500, part 1500 and balance 3000.
                                .Item("balamtcol", i).Value = Format(CDec(.Item("billamountcol", i).Value) - CDec(.Item("partamtcol", i).Value) - CDec(.Item("curamountcol", i).Value), CSGenDecNos)
                                .Item("isdirectcol", i).Value = "False"
                                .Item("vtypecol", i).Value = "Opening"
                                Topay = Topay + CDec(.Item("balamtcol", i).Value)
                                i = i + 1
                            End While
                        End If
                    Finally
                        If OpeningOSReader IsNot Nothing Then
                            OpeningOSReader.Dispose()
                        End If
                    End Try

                End If

                Dim CashRefNoReader As SqlDataReader
                ASBSql = ""
                ' With CSShowPreYearEntries off, both halves of the union are limited to CurAcYear
                ' and the opening row above is added. With it on, unpaid items from every year are
                ' listed and no opening row is added.
                If Not CSShowPreYearEntries Then
                    ' The first half takes unpaid credit purchase bills of the supplier, tagged
                    ' Purchase. The second half takes credit TransData entries made directly and
                    ' not yet selected for this ledger, tagged Accounts. Both map to the same
                    ' column names so the loop can read them alike.
                    ASBSql = "SELECT CONVERT(varchar(10), purbillrefno, 103) as purbillrefno, year, purchasedate, billamount, ispaid, purbillid, partamt, 'False' as EntryDirectly, 'Purchase' as VType  FROM purbillmain WHERE creditcash='Credit Bill' and year=@Year and ispaid='False' and supplierid=@SupplierID and compid=@CompID UNION SELECT refno as purbillrefno, year, date as purchasedate, credit as billamount, isselected as ispaid, transid as purbillid, partamt, entrydirectly, 'Accounts' as VType from TransData WHERE year=@Year and drcr='Cr' and entrydirectly='True' and isselected='False' and ledgerid=@LedgerID and compid=@CompID ORDER BY purchasedate"
                Else
                    ASBSql = "SELECT CONVERT(varchar(10), purbillrefno, 103) as purbillrefno, year, purchasedate, billamount, ispaid, purbillid, partamt, 'False' as EntryDirectly, 'Purchase' as VType  FROM purbillmain WHERE creditcash='Credit Bill' and ispaid='False' and supplierid=@SupplierID and compid=@CompID UNION SELECT refno as purbillrefno, year, date as purchasedate, credit as billamount, isselected as ispaid, transid as purbillid, partamt, entrydirectly, 'Accounts' as VType from TransData WHERE drcr='Cr' and entrydirectly='True' and isselected='False' and ledgerid=@LedgerID and compid=@CompID ORDER BY purchasedate"
                End If

                AssignSaleBillCommand = New SqlCommand(ASBSql, MyConnection)
                AssignSaleBillCommand.Parameters.AddWithValue("@Year", If(CurAcYear, ""))
                AssignSaleBillCommand.Parameters.AddWithValue("@SupplierID", SupplierID)
                AssignSaleBillCommand.Parameters.AddWithValue("@LedgerID", LedgerID)
                AssignSaleBillCommand.Parameters.AddWithValue("@CompID", GeneralSetting.MyCompanyID)
                CashRefNoReader = AssignSaleBillCommand.ExecuteReader()
                If CashRefNoReader.HasRows = True Then
                    Do While CashRefNoReader.Read
                        .Rows.Add()
                        .Item("salesbillrefnocol", i).Value = CashRefNoReader("purbillrefno")
                        .Item("accountyearcol", i).Value = CashRefNoReader("year")
                        .Item("salesdatecol", i).Value = Format(CashRefNoReader("purchasedate"), CSDateFormat)
                        .Item("billamountcol", i).Value = Format(CashRefNoReader("billamount"), CSGenDecNos)
                        ' The id passed here is purbillid for purchase rows and transid for
                        ' accounts rows; returns count for purchase rows only, and payments are
                        ' matched by that id and the row's type. Purchase and
                        ' accounts rows never set curamountcol, so it stays empty.
                        .Item("partamtcol", i).Value = Format(If(CStr(CashRefNoReader("vtype")) = "Purchase", GetSalesReturnAmount(CashRefNoReader("purbillid")), 0D) + GetReceivedPartAmt(CashRefNoReader("purbillid"), CStr(CashRefNoReader("vtype"))), CSGenDecNos)
                        .Item("balamtcol", i).Value = Format(CDec(.Item("billamountcol", i).Value) - CDec(.Item("partamtcol", i).Value), CSGenDecNos)
                        Topay = Topay + CDec(.Item("balamtcol", i).Value)
                        .Item("ispaymentrecdcol", i).Value = CashRefNoReader("ispaid")
                        .Item("salesbillidcol", i).Value = CashRefNoReader("purbillid")
                        .Item("isdirectcol", i).Value = CashRefNoReader("entrydirectly")
                        .Item("vtypecol", i).Value = CashRefNoReader("vtype")

                        i = i + 1
                    Loop
                End If

                ' Clears the current cell so no row starts highlighted, and later key handling
                ' does not act on an arbitrary row.
                DataGridView1.CurrentCell = Nothing
                ' The total still payable across all listed rows is handed to GetLabelAlign
                ' together with Label2's position and width to produce the label text.
                Label2.Text = GetLabelAlign(Label2, Label2.Left, Label2.Width, Topay, True)
            End With
        End Using
    End Sub

    ''' <summary>
    ''' Sums what one payment put against the opening balance. It matches sub-lines tagged Opening
    ''' with bill id 0 and ref no 0, for the current year, supplier ledger and company. The payment
    ''' id sent to the query is the form's PaymentID field.
    ''' </summary>
    Private Function GetPaidCurrentOpeningPartAmt(ByVal ExPaymentID As Integer) As Decimal
        Dim RcptCommand As SqlCommand
        Dim RcptReader As SqlDataReader
        Dim MyString As String

        MyString = ConfigurationManager.AppSettings("MyConnectionString")

        Dim RAmt As Decimal

        Using MyConnection As New SqlConnection(MyString)
            MyConnection.Open()

            RcptCommand = New SqlCommand("SELECT sum(SupplierPaymentSub.PaidAmt) as RAmt FROM SupplierPaymentSub INNER JOIN SupplierPayment ON SupplierPayment.Paymentid=SupplierPaymentSub.Paymentid WHERE supplierpaymentsub.paymentid=@PaymentID and supplierpaymentsub.vtype='Opening' and supplierpayment.year=@Year and SupplierPayment.supledgerid=@LedgerID and SupplierPaymentSub.purchasebillid=0 and SupplierPaymentSub.purBillrefno=0 and SupplierPaymentSub.compid=@CompID", MyConnection)
            RcptCommand.Parameters.AddWithValue("@PaymentID", PaymentID)
            RcptCommand.Parameters.AddWithValue("@Year", If(CurAcYear, ""))
            RcptCommand.Parameters.AddWithValue("@LedgerID", LedgerID)
            RcptCommand.Parameters.AddWithValue("@CompID", GeneralSetting.MyCompanyID)
            ' CloseConnection ties the connection's lifetime to the reader. The Using block also
            ' disposes the connection when the method exits.
            RcptReader = RcptCommand.ExecuteReader(CommandBehavior.CloseConnection)

            With RcptReader
                ' SUM without GROUP BY always returns one row, and it is NULL when nothing
                ' matches, so the DBNull branch is what yields 0. A new payment (PaymentID 0)
                ' normally gets 0 here.
                If .HasRows Then
                    .Read()
                    If Not IsDBNull(RcptReader("ramt")) Then
                        RAmt = RcptReader("ramt")
                    Else
                        RAmt = 0
                    End If
                End If
            End With
        End Using
        Return RAmt
    End Function

    ''' <summary>
    ''' Sums every payment line against the opening balance for this ledger, year and company,
    ''' across all payments. The result includes the current payment's share, which LoadingBills
    ''' subtracts to get the part paid by others.
    ''' </summary>
    Private Function GetPaidOpeningPartAmt() As Decimal
        Dim RcptCommand As SqlCommand
        Dim RcptReader As SqlDataReader
        Dim MyString As String

        MyString = ConfigurationManager.AppSettings("MyConnectionString")

        Dim RAmt As Decimal

        Using MyConnection As New SqlConnection(MyString)
            MyConnection.Open()

            RcptCommand = New SqlCommand("SELECT sum(SupplierPaymentSub.PaidAmt) as RAmt FROM SupplierPaymentSub INNER JOIN SupplierPayment ON SupplierPayment.Paymentid=SupplierPaymentSub.Paymentid WHERE supplierpayment.year=@Year and SupplierPayment.supledgerid=@LedgerID and SupplierPaymentSub.purchasebillid=0 and SupplierPaymentSub.purBillrefno=0 and SupplierPaymentSub.compid=@CompID", MyConnection)
            RcptCommand.Parameters.AddWithValue("@Year", If(CurAcYear, ""))
            RcptCommand.Parameters.AddWithValue("@LedgerID", LedgerID)
            RcptCommand.Parameters.AddWithValue("@CompID", GeneralSetting.MyCompanyID)
            RcptReader = RcptCommand.ExecuteReader(CommandBehavior.CloseConnection)

            With RcptReader
                If .HasRows Then
                    .Read()
                    If Not IsDBNull(RcptReader("ramt")) Then
                        RAmt = RcptReader("ramt")
                    Else
                        RAmt = 0
                    End If
                End If
            End With
        End Using

        Return RAmt
    End Function

    ''' <summary>
    ''' Totals returned amounts recorded against one purchase bill id. It is filtered by that id
    ''' only, and gives 0 when the bill has no returns.
    ''' </summary>
    Private Function GetSalesReturnAmount(ByVal ExSalesBillID As Integer) As Decimal
        Dim RcptCommand As SqlCommand
        Dim RcptReader As SqlDataReader
        Dim MyString As String

        MyString = ConfigurationManager.AppSettings("MyConnectionString")

        Dim RAmt As Decimal

        Using MyConnection As New SqlConnection(MyString)
            MyConnection.Open()

            RcptCommand = New SqlCommand("SELECT sum(returnamount) as RAmt FROM purreturnbills where purbillid=@PurBillID", MyConnection)
            RcptCommand.Parameters.AddWithValue("@PurBillID", ExSalesBillID)
            RcptReader = RcptCommand.ExecuteReader(CommandBehavior.CloseConnection)

            With RcptReader
                If .HasRows Then
                    .Read()
                    If Not IsDBNull(RcptReader("ramt")) Then
                        RAmt = RcptReader("ramt")
                    Else
                        RAmt = 0
                    End If
                End If
            End With
        End Using

        Return RAmt
    End Function

    ''' <summary>
    ''' The vtype filter keeps apart a purchase bill id and an accounts transid that happen to share
    ''' a number.
    ''' </summary>
    Private Function GetReceivedPartAmt(ByVal ExSalesBillID As Integer, ByVal ExVType As String) As Decimal
        Dim RcptCommand As SqlCommand
        Dim RcptReader As SqlDataReader
        Dim MyString As String

        MyString = ConfigurationManager.AppSettings("MyConnectionString")

        Dim RAmt As Decimal

        Using MyConnection As New SqlConnection(MyString)
            MyConnection.Open()

            ' Totals payments against this id and type across all payments, with no year or company
            ' filter.
            RcptCommand = New SqlCommand("SELECT sum(paidamt) as RAmt FROM supplierpaymentSub WHERE purchasebillid=@PurBillID and vtype=@VType", MyConnection)
            RcptCommand.Parameters.AddWithValue("@PurBillID", ExSalesBillID)
            RcptCommand.Parameters.AddWithValue("@VType", ExVType)
            RcptReader = RcptCommand.ExecuteReader(CommandBehavior.CloseConnection)

            With RcptReader
                If .HasRows Then
                    .Read()
                    If Not IsDBNull(RcptReader("ramt")) Then
                        RAmt = RcptReader("ramt")
                    Else
                        RAmt = 0
                    End If
                End If
            End With
        End Using
        Return RAmt
    End Function

    ''' <summary>
    ''' Same total as GetReceivedPartAmt, narrowed to one payment id. Subtracting this from
    ''' GetReceivedPartAmt for the same id and type leaves what other payments paid.
    ''' </summary>
    Private Function GetReceivedCurrentPartAmt(ByVal ExSalesBillID As Integer, ByVal ExReceiptID As Integer, ByVal ExVType As String) As Decimal
        Dim RcptCommand As SqlCommand
        Dim RcptReader As SqlDataReader
        Dim MyString As String

        MyString = ConfigurationManager.AppSettings("MyConnectionString")

        Dim RAmt As Decimal

        Using MyConnection As New SqlConnection(MyString)
            MyConnection.Open()

            RcptCommand = New SqlCommand("SELECT sum(paidamt) as RAmt FROM supplierpaymentsub WHERE paymentid=@PaymentID and purchasebillid=@PurBillID and vtype=@VType", MyConnection)
            RcptCommand.Parameters.AddWithValue("@PaymentID", ExReceiptID)
            RcptCommand.Parameters.AddWithValue("@PurBillID", ExSalesBillID)
            RcptCommand.Parameters.AddWithValue("@VType", ExVType)
            ' As with the other totals, a NULL sum for no matching lines becomes 0.
            RcptReader = RcptCommand.ExecuteReader(CommandBehavior.CloseConnection)

            With RcptReader
                If .HasRows Then
                    .Read()
                    If Not IsDBNull(RcptReader("ramt")) Then
                        RAmt = RcptReader("ramt")
                    Else
                        RAmt = 0
                    End If
                End If
            End With
        End Using
        Return RAmt
    End Function
End Class
