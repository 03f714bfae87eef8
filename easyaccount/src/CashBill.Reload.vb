' Reloads a saved cash or dummy sales bill into the CashBill form and drives some of its lookup
' controls. DataReload finds the bill header for the reference number typed in ComboBoxEdit3. Over
' one connection it then fills the party details, the cash ledger balance, the item lines in
' DataGridView1 and the add/less lines in DataGridView2. The DataLoad and DataLoadDGV2 flags are
' raised while those controls are filled and lowered at the end. The TextEdit24 handlers fill the
' ledger lookup list for the add/less grid, choosing credit or debit ledgers from the current row
' and narrowing by the typed text.
Imports System.Math
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Configuration
Imports DevExpress.XtraEditors

Partial Public Class CashBill
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Opening the drop-down as soon as the editor gets focus lets the user pick from the list
    ''' without a click.
    ''' </summary>
    Private Sub ComboBoxEdit6_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit6.GotFocus
        ComboBoxEdit6.ShowPopup()
    End Sub

    Private Sub ComboBoxEdit6_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit6.KeyDown
        ' On Enter or Tab with a non-blank entry, input moves into the details column of the
        ' add/less grid's current row. A blank or whitespace-only entry leaves the current cell
        ' where it is. DataGridView2 needs a current row here, since CurrentRow.Index is read.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If Trim(ComboBoxEdit6.Text) = "" Then Exit Sub
            With DataGridView2
                .CurrentCell = .Item("detailscol", .CurrentRow.Index)
            End With
        End If
    End Sub

    ''' <summary>
    ''' Fills the whole form from one saved bill. The lookup key is the text of ComboBoxEdit3 passed
    ''' through Val, so text with no leading number becomes 0. The bill must also match the current
    ''' company and accounting year. When no header row matches, no control or field is changed and
    ''' only the final focus call runs. No value is returned.
    ''' </summary>
    Private Function DataReload(ByVal SalesNo As Integer, ByVal CallFrom As Byte, ByVal VName As String)
        Dim ConString As String = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Using MyConn As New SqlConnection(ConString)
            MyConn.Open()
            Dim MyCmdReload As SqlCommand
            Dim SqlReload As String = ""

            ' A dummy bill is looked up among rows with isotherbill 'True', any other bill among
            ' the 'False' rows. With SeparateCashBillNo set, the search is further limited to
            ' creditcash 'Cash Bill', so a credit bill with the same reference number is not
            ' matched.
            If IsDummyBill = False Then
                If Not SeparateCashBillNo Then
                    SqlReload = "SELECT * FROM Salesbillmain WHERE isotherbill='False' and Salesbillrefno=@refno and CompID =@compid and  year=@year"
                Else
                    SqlReload = "SELECT * FROM Salesbillmain WHERE creditcash='Cash Bill' and isotherbill='False' and Salesbillrefno=@refno and CompID =@compid and  year=@year"
                End If
            Else
                SqlReload = "SELECT * FROM Salesbillmain WHERE isotherbill='True' and Salesbillrefno=@refno and CompID =@compid and  year=@year"
            End If
            MyCmdReload = New SqlCommand(SqlReload, MyConn)
            MyCmdReload.Parameters.AddWithValue("@refno", Val(ComboBoxEdit3.Text))
            MyCmdReload.Parameters.AddWithValue("@compid", GeneralSetting.MyCompanyID)
            ' The two-argument If() passes an empty string when CurAcYear is Nothing, so the
            ' parameter always receives a string.
            MyCmdReload.Parameters.AddWithValue("@year", If(CompSetModule.CurAcYear, ""))
            Dim RdCashBill As SqlDataReader = MyCmdReload.ExecuteReader()
            Dim dtCurBalance As Dictionary(Of Decimal, String)
            Dim drCurBalance As KeyValuePair(Of Decimal, String)
            ' Only the first matching header row is read. Any further matches are ignored.
            If RdCashBill.HasRows Then
                GroupControl7.Visible = False
                RdCashBill.Read()
                ' DataLoad stays True until the end of this block, marking the span in which
                ' controls are being filled from stored data.
                DataLoad = True
                With RdCashBill
                    ' The bill's ids and reference numbers are kept in form-level fields.
                    ' SalesBillID is later the key for the detail and sub queries.
                    IsDummyBill = .Item("isotherbill")
                    TransID = .Item("transid")
                    ExTransRefNumber = .Item("transrefno")
                    SalesBillID = .Item("Salesbillid")
                    TextEdit26.Text = .Item("Salesbillrefno")
                    ExRefNo = .Item("salesbillrefno")
                    ' The loaded bill's reference number is shown but can't be edited in this box.
                    TextEdit26.Enabled = False
                    DateEdit1.DateTime = .Item("Salesdate")
                    ' Shows the sales total for the month of the bill date, from
                    ' CurBalance.TotalSalesOfMonth, formatted with CSGenDecNos.
                    LabelControl25.Text = Format(CurBalance.TotalSalesOfMonth(DateEdit1.DateTime), CSGenDecNos)
                    CustomerID = .Item("CustomerID")
                    CashLedgerID = .Item("cashledgerid")
                    CashLedgerName = .Item("cashledgername")
                    TextEdit2.Text = .Item("Customername")

                    ' Address, price group and discount type come from the party master row of the
                    ' bill's customer.
                    Dim MyCmdDet As New SqlCommand("SELECT street, area, place, pincode, pricegroup, distype FROM partymast WHERE partyid=" & CustomerID, MyConn)
                    Dim RdDet As SqlDataReader = MyCmdDet.ExecuteReader(CommandBehavior.CloseConnection)
                    If RdDet.HasRows Then
                        RdDet.Read()
                        TextEdit3.Text = RdDet!street
                        TextEdit4.Text = RdDet!area
                        TextEdit5.Text = RdDet!place
                        TextEdit6.Text = RdDet!pincode
                        DisType = RdDet!distype
                        PriceGrp = RdDet!pricegroup
                    Else
                        TextEdit3.Text = .Item("street")
                        TextEdit4.Text = .Item("area")
                        TextEdit5.Text = .Item("place")
                        TextEdit6.Text = .Item("pincode")
                    End If

                    ' With ShowBalOnEntryDate set, the cash ledger balance is computed as of the
                    ' bill date. Otherwise it is computed as of CSToDate.
                    If CompSetModule.ShowBalOnEntryDate = True Then
                        dtCurBalance = CurBalance.CurLedBalance(CashLedgerID, DateEdit1.DateTime, CurAcYear)
                    Else
                        dtCurBalance = CurBalance.CurLedBalance(CashLedgerID, CSToDate, CurAcYear)
                    End If
                    ' Each pair overwrites the label, so it ends up showing the last amount and
                    ' text the dictionary yields. An empty dictionary leaves the label's old text
                    ' in place.
                    For Each drCurBalance In dtCurBalance
                        LabelControl24.Text = Format(drCurBalance.Key, CSGenDecNos) & " " & drCurBalance.Value
                    Next

                    ComboBoxEdit8.Text = .Item("Salesledger")
                    SalesLedgerID = .Item("Salesledgerid")
                    ComboBoxEdit11.Text = .Item("SalesVName")
                    ' GetLabelAlign receives the label, its own left and width, and the stored
                    ' subtotal or bill amount. Its result becomes the label text.
                    Label2.Text = GetLabelAlign(Label2, Label2.Left, Label2.Width, .Item("subtotal"))
                    Label1.Text = GetLabelAlign(Label1, Label1.Left, Label1.Width, .Item("billamount"))

                    ' Round-off and the agent percentage and amount are formatted with
                    ' CSGenDecNos, like the other money fields.
                    TextEdit17.Text = Format(.Item("roff"), CSGenDecNos)
                    IsPaid = .Item("ispaymentrecd")
                    ComboBoxEdit19.Text = .Item("pricelistno")
                    TextEdit28.Text = .Item("remarks")
                    IsDummyBill = .Item("isotherbill")
                    ComboBoxEdit12.Text = .Item("agent")
                    AgentLedgerID = .Item("agentid")
                    TextEdit15.Text = Format(.Item("agentper"), CSGenDecNos)
                    TextEdit16.Text = Format(.Item("agentamt"), CSGenDecNos)
                    ComboBoxEdit17.Text = .Item("agentcomledger")
                    AgentComLedgerID = .Item("agentcomledgerid")
                    ExJournalNumber = .Item("journalno")

                End With

                ' The item grid is emptied and its column types are set by LoadSalesGridColsType
                ' before any row is added.
                DataGridView1.Rows.Clear()
                LoadSalesGridColsType()
                Dim RdRow As SqlDataReader
                Dim i As Integer = 0
                Dim sql As String
                ' Detail rows must match the bill id, the reference number now in TextEdit26, the
                ' company and the year. They are ordered by slno so they appear in their saved
                ' order.
                sql = "SELECT * FROM Salesbilldetail WHERE Salesbillid=@billid and Salesbillrefno=@refno and CompID =@compid and  year=@year order by slno"
                Dim MyCmdRow As SqlCommand = New SqlCommand(sql, MyConn)
                MyCmdRow.Parameters.AddWithValue("@billid", SalesBillID)
                MyCmdRow.Parameters.AddWithValue("@refno", TextEdit26.Text)
                MyCmdRow.Parameters.AddWithValue("@compid", GeneralSetting.MyCompanyID)
                MyCmdRow.Parameters.AddWithValue("@year", If(CompSetModule.CurAcYear, ""))
                RdRow = MyCmdRow.ExecuteReader()
                If RdRow.HasRows Then
                    ' The grid was just cleared and i starts at 0, so row i is always the row just
                    ' added by Rows.Add.
                    While RdRow.Read
                        With DataGridView1
                            .Rows.Add()
                            ' The serial number is the grid's RowCount right after the add, so it
                            ' rises by one with each record read.
                            .Item("slnocol", i).Value = .RowCount
                            .Item("itemcodecol", i).Value = RdRow.Item("itemcode")
                            .Item("itemnamecol", i).Value = RdRow.Item("itemname")
                            ' A quantity in the item's main unit shows the item's stored decimal
                            ' places; for example, qty 1.5 with decplace 3 shows as 1.500. In any
                            ' other unit it shows with no decimals. The free quantity below
                            ' follows the same rule.
                            If RdRow.Item("qtyunit") = RdRow.Item("mainunit") Then
                                .Item("qtycol", i).Value = FormatNumber(RdRow.Item("qty"), RdRow.Item("decplace"))
                            Else
                                .Item("qtycol", i).Value = FormatNumber(RdRow.Item("qty"), 0)
                            End If
                            .Item("qtyunitcol", i).Value = RdRow.Item("qtyunit")
                            If RdRow.Item("qtyunit") = RdRow.Item("mainunit") Then
                                .Item("freecol", i).Value = FormatNumber(RdRow.Item("free"), RdRow.Item("decplace"))
                            Else
                                .Item("freecol", i).Value = FormatNumber(RdRow.Item("free"), 0)
                            End If

                            .Item("pricecol", i).Value = Format(RdRow.Item("price"), CSGenDecNos)
                            .Item("priceunitcol", i).Value = RdRow.Item("priceunit")

                            .Item("discol", i).Value = Format(RdRow.Item("dis"), CSGenDecNos)
                            .Item("schemediscol", i).Value = Format(RdRow.Item("sdis"), CSGenDecNos)
                            .Item("amountcol", i).Value = Format(RdRow.Item("amount"), CSGenDecNos)
                            ' The remaining columns copy the item id, unit data, rates, duty type,
                            ' description, purchase price and godown straight from the detail
                            ' record.
                            .Item("itemidcol", i).Value = RdRow.Item("itemid")
                            .Item("mainunitcol", i).Value = RdRow.Item("mainunit")
                            .Item("innerunitcol", i).Value = RdRow.Item("innerunit")
                            .Item("unittypecol", i).Value = RdRow.Item("unittype")
                            .Item("decplacecol", i).Value = RdRow.Item("decplace")
                            .Item("unitnoscol", i).Value = RdRow.Item("unitnos")
                            .Item("Salespercol", i).Value = RdRow.Item("Salesper")
                            .Item("vatpercol", i).Value = RdRow.Item("vatper")
                            .Item("dutytypecol", i).Value = RdRow.Item("dutytype")
                            .Item("descriptioncol", i).Value = RdRow.Item("description")
                            .Item("purpricecol", i).Value = RdRow.Item("purprice")
                            .Item("godnamecol", i).Value = RdRow.Item("godname")
                            .Item("godidcol", i).Value = RdRow.Item("godid")
                            ' The item id is written a second time into olditemidcol, separate
                            ' from itemidcol. The id as loaded is therefore still held there if
                            ' itemidcol later changes.
                            .Item("olditemidcol", i).Value = RdRow.Item("itemid")
                            i += 1
                        End With
                    End While
                    ' Clearing CurrentCell leaves no item cell selected once the rows are in.
                    DataGridView1.CurrentCell = Nothing
                End If
                ' i is reset because it now indexes rows of the add/less grid.
                i = 0
                DataGridView2.Rows.Clear()
                ' DataLoadDGV2 is True only while the add/less grid is being filled, and is set
                ' back to False once the fill ends.
                DataLoadDGV2 = True
                sql = "SELECT * FROM Salesbillsub WHERE Salesbillid=@billid and Salesbillrefno=@refno and CompID =@compid and  year=@year order by slno"

                Dim CMD3 As New SqlCommand(sql, MyConn)
                CMD3.Parameters.AddWithValue("@billid", SalesBillID)
                CMD3.Parameters.AddWithValue("@refno", TextEdit26.Text)
                CMD3.Parameters.AddWithValue("@compid", GeneralSetting.MyCompanyID)
                CMD3.Parameters.AddWithValue("@year", If(CompSetModule.CurAcYear, ""))
                Dim RS3 As SqlDataReader = CMD3.ExecuteReader()
                If RS3.HasRows Then
                    While RS3.Read
                        With DataGridView2
                            .Rows.Add()
                            .Item("addlesscol", i).Value = RS3.Item("addless")
                            .Item("detailscol", i).Value = RS3.Item("ledgername")
                            ' Each amount cell gets its display format from CurBalance.GridMask(2)
                            ' before the formatted value is stored.
                            .Item("amountcol1", i).Style.Format = CurBalance.GridMask(2)
                            .Item("amountcol1", i).Value = Format(RS3.Item("amount"), CSGenDecNos)
                            .Item("ledgeridcol1", i).Value = RS3.Item("ledgerid")
                            .Item("taxtypecol", i).Value = RS3.Item("taxtype")
                            .Item("taxpercol", i).Value = RS3.Item("taxper")
                            ' Each new row's amount cell becomes current in turn. After the loop,
                            ' the selection is cleared.
                            .CurrentCell = .Item("amountcol1", i)
                            i += 1
                        End With
                    End While
                    DataGridView2.CurrentCell = Nothing
                End If
                DataLoadDGV2 = False
                ' Label2 is aligned a second time with a fixed left of 852 and width of 36,
                ' reusing the text already placed in it from the subtotal.
                Label2.Text = GetLabelAlign(Label2, 852, 36, Label2.Text)
                ' Timer1 is stopped and the status label hidden only when a bill was loaded.
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
                DataLoad = False
            End If
        End Using
        ' Runs whether or not a bill was found, after the connection has been disposed.
        DateEdit1.Focus()
    End Function

    ''' <summary>
    ''' Fills the ledger lookup list shown in LedMastQueryDataGridView for the add/less grid. Column
    ''' 0 of the current add/less row decides the side: "Add" asks for credit ledgers and "Less" for
    ''' debit ledgers. Any other value leaves both flags False and DrCr empty. DataGridView2 needs a
    ''' current row here.
    ''' </summary>
    Private Sub TextEdit24_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit24.GotFocus
        LedMastQueryDataGridView.Visible = True
        Dim IsDr As Boolean = False
        Dim IsCr As Boolean = False
        Dim DrCr As String = ""
        If DataGridView2.Item(0, DataGridView2.CurrentRow.Index).Value = "Add" Then
            IsDr = False
            IsCr = True
            DrCr = "Credit"
        ElseIf DataGridView2.Item(0, DataGridView2.CurrentRow.Index).Value = "Less" Then
            IsDr = True
            IsCr = False
            DrCr = "Debit"
        End If

        ' Blank or whitespace-only text loads the full list for the chosen side. Otherwise the
        ' Like variants below pass the typed text as a filter.
        If Trim(TextEdit24.Text) = "" Then
            Try
                Dim InTaxSubGrpFound As Boolean = False
                Dim InTaxGrpFound As Boolean = False
                ' The list is loaded only when IsInQueryFound reports a query for the Sales
                ' voucher named in ComboBoxEdit11. The two checks then pick the TableAdapter
                ' method: both found uses the group-and-subgroup query, and only one found uses
                ' that one's own query. When neither is found, no fill call is made.
                If IsInQueryFound("Sales", ComboBoxEdit11.Text) Then
                    InTaxSubGrpFound = GetInTaxSubGrpQuery(DrCr, "Sales", ComboBoxEdit11.Text)
                    InTaxGrpFound = GetInTaxGrpQuery(DrCr, "Sales", ComboBoxEdit11.Text)
                    If InTaxSubGrpFound = True And InTaxGrpFound = True Then
                        TALedMastQuery.InTaxGrpSubGrp(Me.EasyaccountDataSet.LedMastQuery, GeneralSetting.MyCompanyID, CurAcYear, True, IsDr, ComboBoxEdit11.Text, "Sales", IsCr)
                    ElseIf InTaxSubGrpFound = True And InTaxGrpFound = False Then
                        TALedMastQuery.InTaxSubGrp(Me.EasyaccountDataSet.LedMastQuery, GeneralSetting.MyCompanyID, CurAcYear, True, IsDr, ComboBoxEdit11.Text, "Sales", IsCr)
                    ElseIf InTaxSubGrpFound = False And InTaxGrpFound = True Then
                        TALedMastQuery.InTaxGrp(Me.EasyaccountDataSet.LedMastQuery, GeneralSetting.MyCompanyID, CurAcYear, True, IsDr, ComboBoxEdit11.Text, "Sales", IsCr)
                    End If
                End If
            Catch ex As Exception
                ' Any error from the checks or the fill is shown in a message box and the handler
                ' ends.
                MessageBox.Show(ex.Message)
            End Try
            Exit Sub
        End If
        ' The same three-way choice as above, but each call also passes the box's text so only
        ' matching ledgers are loaded.
        Try
            Dim InTaxSubGrpFound As Boolean = False
            Dim InTaxGrpFound As Boolean = False
            If IsInQueryFound("Sales", ComboBoxEdit11.Text) Then
                InTaxSubGrpFound = GetInTaxSubGrpQuery(DrCr, "Sales", ComboBoxEdit11.Text)
                InTaxGrpFound = GetInTaxGrpQuery(DrCr, "Sales", ComboBoxEdit11.Text)
                If InTaxSubGrpFound = True And InTaxGrpFound = True Then
                    TALedMastQuery.InTaxGrpSubGrpLike(Me.EasyaccountDataSet.LedMastQuery, GeneralSetting.MyCompanyID, CurAcYear, TextEdit24.Text, True, IsDr, ComboBoxEdit11.Text, "Sales", IsCr)
                ElseIf InTaxSubGrpFound = True And InTaxGrpFound = False Then
                    TALedMastQuery.InTaxSubGrpLike(Me.EasyaccountDataSet.LedMastQuery, GeneralSetting.MyCompanyID, CurAcYear, TextEdit24.Text, True, IsDr, ComboBoxEdit11.Text, "Sales", IsCr)
                ElseIf InTaxSubGrpFound = False And InTaxGrpFound = True Then
                    TALedMastQuery.InTaxGrpLike(Me.EasyaccountDataSet.LedMastQuery, GeneralSetting.MyCompanyID, CurAcYear, TextEdit24.Text, True, IsDr, ComboBoxEdit11.Text, "Sales", IsCr)
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Each typed character is replaced by what CurBalance.TCase returns for that character and the
    ''' text already in the box.
    ''' </summary>
    Private Sub TextEdit24_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit24.KeyPress
        e.KeyChar = CurBalance.TCase(e.KeyChar, TextEdit24.Text)
    End Sub

    ''' <summary>
    ''' Repeats the side selection and query choice of the focus handler on every text change, so
    ''' the list follows what is typed. Setting Text from code also runs it, and it too needs a
    ''' current row in DataGridView2.
    ''' </summary>
    Private Sub TextEdit24_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit24.TextChanged
        LedMastQueryDataGridView.Visible = True
        Dim IsDr As Boolean = False
        Dim IsCr As Boolean = False
        Dim DrCr As String = ""
        If DataGridView2.Item(0, DataGridView2.CurrentRow.Index).Value = "Add" Then
            IsDr = False
            IsCr = True
            DrCr = "Credit"
        ElseIf DataGridView2.Item(0, DataGridView2.CurrentRow.Index).Value = "Less" Then
            IsDr = True
            IsCr = False
            DrCr = "Debit"
        End If

        ' Clearing or blanking the box switches back to the unfiltered queries for the chosen
        ' side.
        If Trim(TextEdit24.Text) = "" Then
            Try
                Dim InTaxSubGrpFound As Boolean = False
                Dim InTaxGrpFound As Boolean = False
                If IsInQueryFound("Sales", ComboBoxEdit11.Text) Then
                    InTaxSubGrpFound = GetInTaxSubGrpQuery(DrCr, "Sales", ComboBoxEdit11.Text)
                    InTaxGrpFound = GetInTaxGrpQuery(DrCr, "Sales", ComboBoxEdit11.Text)
                    If InTaxSubGrpFound = True And InTaxGrpFound = True Then
                        TALedMastQuery.InTaxGrpSubGrp(Me.EasyaccountDataSet.LedMastQuery, GeneralSetting.MyCompanyID, CurAcYear, True, IsDr, ComboBoxEdit11.Text, "Sales", IsCr)
                    ElseIf InTaxSubGrpFound = True And InTaxGrpFound = False Then
                        TALedMastQuery.InTaxSubGrp(Me.EasyaccountDataSet.LedMastQuery, GeneralSetting.MyCompanyID, CurAcYear, True, IsDr, ComboBoxEdit11.Text, "Sales", IsCr)
                    ElseIf InTaxSubGrpFound = False And InTaxGrpFound = True Then
                        TALedMastQuery.InTaxGrp(Me.EasyaccountDataSet.LedMastQuery, GeneralSetting.MyCompanyID, CurAcYear, True, IsDr, ComboBoxEdit11.Text, "Sales", IsCr)
                    End If
                End If
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
            Exit Sub
        End If
        Try
            Dim InTaxSubGrpFound As Boolean = False
            Dim InTaxGrpFound As Boolean = False
            ' Filtered reload on each change. As in the focus handler, nothing is fetched when the
            ' Sales voucher has no query or neither group check succeeds.
            If IsInQueryFound("Sales", ComboBoxEdit11.Text) Then
                InTaxSubGrpFound = GetInTaxSubGrpQuery(DrCr, "Sales", ComboBoxEdit11.Text)
                InTaxGrpFound = GetInTaxGrpQuery(DrCr, "Sales", ComboBoxEdit11.Text)
                If InTaxSubGrpFound = True And InTaxGrpFound = True Then
                    TALedMastQuery.InTaxGrpSubGrpLike(Me.EasyaccountDataSet.LedMastQuery, GeneralSetting.MyCompanyID, CurAcYear, TextEdit24.Text, True, IsDr, ComboBoxEdit11.Text, "Sales", IsCr)
                ElseIf InTaxSubGrpFound = True And InTaxGrpFound = False Then
                    TALedMastQuery.InTaxSubGrpLike(Me.EasyaccountDataSet.LedMastQuery, GeneralSetting.MyCompanyID, CurAcYear, TextEdit24.Text, True, IsDr, ComboBoxEdit11.Text, "Sales", IsCr)
                ElseIf InTaxSubGrpFound = False And InTaxGrpFound = True Then
                    TALedMastQuery.InTaxGrpLike(Me.EasyaccountDataSet.LedMastQuery, GeneralSetting.MyCompanyID, CurAcYear, TextEdit24.Text, True, IsDr, ComboBoxEdit11.Text, "Sales", IsCr)
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
End Class
