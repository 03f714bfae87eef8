' Loads a saved purchase bill back into the form and handles the small editors that float over the
' add/less grid. Clicking ComboBoxEdit1 fills it with the bill reference numbers for the current
' company and year. Choosing one calls DataReload with CallFrom 0. DataReload reads the bill
' header into the form fields and the party address and ledger balance into their labels, then
' fills DataGridView1 with item lines and DataGridView2 with add/less lines. The shared flags
' DGVLoad and DataLoadDGV2 are raised while the grids are filled and lowered afterwards.
' SeparateCashBillNo limits both the list and the lookup to credit bills.
Imports System.Data.SqlClient
Imports System.Configuration

Partial Public Class PurchaseBill
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each of the first three columns of DataGridView2 has its own overlay editor: ComboBoxEdit6,
    ''' TextEdit24 and TextEdit25. On leaving the cell, a visible editor's text is written into that
    ''' cell and the editor is hidden. If the editor is hidden, no edit was in progress and the cell
    ''' keeps its value.
    ''' </summary>
    Private Sub DataGridView2_CellLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView2.CellLeave
        With DataGridView2
            If e.ColumnIndex = 0 Then
                ' Exit Sub is only reached for the column being left, because the three column
                ' checks cannot match together.
                If ComboBoxEdit6.Visible = False Then Exit Sub
                .Item(e.ColumnIndex, e.RowIndex).Value = ComboBoxEdit6.Text
                ComboBoxEdit6.Visible = False
            End If
            If e.ColumnIndex = 1 Then
                If TextEdit24.Visible = False Then Exit Sub
                .Item(e.ColumnIndex, e.RowIndex).Value = TextEdit24.Text
                TextEdit24.Visible = False
            End If
            If e.ColumnIndex = 2 Then
                If TextEdit25.Visible = False Then Exit Sub
                .Item(e.ColumnIndex, e.RowIndex).Value = TextEdit25.Text
                TextEdit25.Visible = False
            End If
        End With
    End Sub
    Private Sub ComboBoxEdit6_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
       ComboBoxEdit6.GotFocus
        ' Opens the dropdown as soon as the editor takes focus, so the list shows without an extra
        ' click.
        ComboBoxEdit6.ShowPopup()
    End Sub

    Private Sub ComboBoxEdit6_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit6.KeyDown
        ' Only Enter or Tab with non-blank text moves on. For example, Tab with "Freight" typed
        ' jumps to detailscol; if the current cell is column 0, CellLeave then copies "Freight"
        ' into it.
        If e.KeyCode <> Keys.Enter And e.KeyCode <> Keys.Tab Then Exit Sub
        If Trim(ComboBoxEdit6.Text) = "" Then Exit Sub
        With DataGridView2
            ' Needs a current row, since the target cell is found from CurrentRow.Index in the
            ' same row.
            .CurrentCell = .Item("detailscol", .CurrentRow.Index)
        End With
    End Sub
    ''' <summary>
    ''' Rebuilds the reference-number list on every click, highest number first, for the current
    ''' company and CurAcYear. When SeparateCashBillNo is set, only credit bills are listed, the
    ''' same filter DataReload applies, so a listed number is found again there.
    ''' </summary>
    Private Sub ComboBoxEdit1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit1.Click
        Try
            Dim MyConnectionString As String = ConfigurationManager.AppSettings("MyConnectionString")
            Dim newConnection As SqlConnection = New SqlConnection(MyConnectionString)
            newConnection.Open()
            Dim GetMaxNoSqlText As String = ""
            If SeparateCashBillNo = False Then
                GetMaxNoSqlText = "SELECT purbillrefno FROM purbillmain WHERE year=@Year" & _
                " and compid=@CompID order by purbillrefno DESC"
            Else
                GetMaxNoSqlText = "SELECT purbillrefno FROM purbillmain WHERE creditcash='Credit Bill' and year=@Year" & _
                " and compid=@CompID order by purbillrefno DESC"
            End If
            Dim GetMaxNoComm As New SqlCommand(GetMaxNoSqlText, newConnection)
            GetMaxNoComm.Parameters.AddWithValue("@Year", CurAcYear)
            GetMaxNoComm.Parameters.AddWithValue("@CompID", MyCompanyID)
            Dim MaxPurchaseReader As SqlDataReader = GetMaxNoComm.ExecuteReader
            ' The list is cleared only when rows come back, so a query with no rows leaves the
            ' previous items in place.
            If MaxPurchaseReader.HasRows Then
                ComboBoxEdit1.Properties.Items.Clear()
                Do While MaxPurchaseReader.Read
                    ComboBoxEdit1.Properties.Items.Add(MaxPurchaseReader.Item("purbillrefno"))
                Loop
            End If
            MaxPurchaseReader.Close() : newConnection.Close()
        Catch ex As Exception
            ' Err.Description and Err.Number are filled by the VB runtime from the caught
            ' exception.
            MsgBox(Err.Description & " - " & Err.Number)
        End Try
    End Sub
    Private Sub ComboBoxEdit1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit1.GotFocus
        ComboBoxEdit1.ShowPopup()
    End Sub
    Private Sub ComboBoxEdit1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit1.SelectedIndexChanged
        ' The list holds only purbillrefno values, so a selection matches CallFrom 0.
        Dim SelRefno As Integer
        ' TryParse skips text that is not a whole number, such as empty text. Text "1024" loads
        ' the bill whose purbillrefno is 1024.
        If Integer.TryParse(ComboBoxEdit1.Text, SelRefno) Then DataReload(SelRefno, 0)
    End Sub
    ''' <summary>
    ''' CallFrom chooses the key PurchaseNo is matched against: 0 is purbillrefno, 1 is purbillid, 2
    ''' is transrefno. Any other value leaves the query text empty. Every lookup is also limited to
    ''' MyCompanyID and CurAcYear.
    ''' </summary>
    Private Function DataReload(ByVal PurchaseNo As Integer, ByVal CallFrom As Byte)
        Dim MyConnectionString As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using MyConnection As New SqlConnection(MyConnectionString)
            MyConnection.Open()
            Dim LoadSaleSqlText As String = ""
            ' With SeparateCashBillNo off, any bill matches. With it on, creditcash must be
            ' 'Credit Bill' as well.
            If SeparateCashBillNo = False Then
                If CallFrom = 0 Then
                    LoadSaleSqlText = "SELECT * FROM purbillmain WHERE purbillrefno=@PurchaseNo" & _
                    " and CompID =@CompID and year=@Year"
                ElseIf CallFrom = 1 Then
                    LoadSaleSqlText = "SELECT * FROM purbillmain WHERE purbillid=@PurchaseNo" & _
                                " and CompID =@CompID and year=@Year"
                ElseIf CallFrom = 2 Then
                    LoadSaleSqlText = "SELECT * FROM purbillmain WHERE transrefno=@PurchaseNo" & _
                                " and CompID =@CompID and year=@Year"
                End If
            Else
                If CallFrom = 0 Then
                    LoadSaleSqlText = "SELECT * FROM purbillmain WHERE creditcash='Credit Bill' and purbillrefno=@PurchaseNo" & _
                    " and CompID =@CompID and year=@Year"
                ElseIf CallFrom = 1 Then
                    LoadSaleSqlText = "SELECT * FROM purbillmain WHERE creditcash='Credit Bill' and purbillid=@PurchaseNo" & _
                                " and CompID =@CompID and year=@Year"
                ElseIf CallFrom = 2 Then
                    LoadSaleSqlText = "SELECT * FROM purbillmain WHERE creditcash='Credit Bill' and transrefno=@PurchaseNo" & _
                                " and CompID =@CompID and year=@Year"
                End If
            End If
            Dim LoadPurchaseComm As New SqlCommand(LoadSaleSqlText, MyConnection)
            LoadPurchaseComm.Parameters.AddWithValue("@PurchaseNo", PurchaseNo)
            LoadPurchaseComm.Parameters.AddWithValue("@CompID", MyCompanyID)
            LoadPurchaseComm.Parameters.AddWithValue("@Year", CurAcYear)
            Dim LoadPurchaseReader As SqlDataReader = LoadPurchaseComm.ExecuteReader
            ' Only the first matching row is read. With no match the form fields stay as they
            ' were, but DGVLoad is still reset and DateEdit1 still gets focus after the Using
            ' block.
            If LoadPurchaseReader.HasRows Then
                LoadPurchaseReader.Read()
                ' DGVLoad stays True for the whole load and is set back to False after the Using
                ' block.
                DGVLoad = True
                With LoadPurchaseReader
                    TransID = .Item("transid")
                    TransRefNumber = .Item("transrefno")
                    PurchaseBillID = .Item("purbillid")
                    Label3.Text = .Item("purbillrefno")
                    ' Format turns the stored date into a string, which is then converted back to
                    ' DateTime on assignment.
                    DateEdit1.DateTime = Format(.Item("purchasedate"), CSDateFormat)
                    ' Uses DateEdit1's value set on the line above, so these two lines must stay
                    ' in this order.
                    LabelControl17.Text = Format(TotalPurchaseOfMonth(DateEdit1.DateTime), CSGenDecNos)
                    TextEdit2.Text = .Item("suppliername")
                    SupplierID = .Item("supplierid")
                    LedgerID = .Item("ledgerid")
                    ' Address Loading
                    Dim SqlText As String = "SELECT street, area, place, pincode, pricegroup, distype FROM partymast WHERE partyid=@PartyID"
                    Dim PartyAddressComm As New SqlCommand(SqlText, MyConnection)
                    PartyAddressComm.Parameters.AddWithValue("@PartyID", SupplierID)
                    ' CommandBehavior.CloseConnection makes closing this reader also close
                    ' MyConnection. The detail and sub queries below still run on that connection.
                    Dim PartyAddressReader As SqlDataReader = PartyAddressComm.ExecuteReader(CommandBehavior.CloseConnection)
                    If PartyAddressReader.HasRows Then
                        PartyAddressReader.Read()
                        TextEdit3.Text = PartyAddressReader.Item("street")
                        TextEdit4.Text = PartyAddressReader.Item("area")
                        TextEdit5.Text = PartyAddressReader.Item("place")
                        TextEdit6.Text = PartyAddressReader.Item("pincode")
                        DisType = PartyAddressReader.Item("distype")
                        PriceGrp = PartyAddressReader.Item("pricegroup")
                    Else
                        TextEdit3.Text = .Item("street")
                        TextEdit4.Text = .Item("area")
                        TextEdit5.Text = .Item("place")
                        TextEdit6.Text = .Item("pincode")
                    End If

                    ' The balance is taken either at the bill's purchase date or at CSToDate. The
                    ' label is rewritten for each pair, so the last pair wins, and an empty
                    ' dictionary leaves it unchanged.
                    If ShowBalOnEntryDate = True Then
                        Dim CurBalSqlText As Dictionary(Of Decimal, String) = CurLedBalance(LedgerID, DateEdit1.DateTime, CurAcYear)
                        For Each CurBalance As KeyValuePair(Of Decimal, String) In CurBalSqlText
                            LabelControl16.Text = Format(CurBalance.Key, CSGenDecNos) & " " & CurBalance.Value
                        Next
                    Else
                        Dim CurBalSqlText As Dictionary(Of Decimal, String) = CurLedBalance(LedgerID, CSToDate, CurAcYear)
                        For Each CurBalance As KeyValuePair(Of Decimal, String) In CurBalSqlText
                            LabelControl16.Text = Format(CurBalance.Key, CSGenDecNos) & " " & CurBalance.Value
                        Next
                    End If

                    TextEdit26.Text = .Item("purbillno")
                    DateEdit2.DateTime = Format(.Item("purbilldate"), CSDateFormat)
                    ComboBoxEdit8.Text = .Item("purledger")
                    PurChaseLedgerID = .Item("purledgerid")
                    ComboBoxEdit11.Text = .Item("purchasevname")
                    ComboBoxEdit9.Text = .Item("creditcash")
                    ComboBoxEdit10.Text = .Item("billtype")
                    CheckedComboBoxEdit1.Text = .Item("ponos")
                    CheckedComboBoxEdit1.Tag = .Item("ponosid")
                    TextEdit11.Text = .Item("podate")
                    CheckedComboBoxEdit2.Text = .Item("dcnos")
                    CheckedComboBoxEdit2.Tag = .Item("ponosid")
                    TextEdit13.Text = .Item("dcdate")
                    ' GetLabelAlign takes each label's current Left and Width along with the
                    ' stored amount.
                    Label2.Text = GetLabelAlign(Label2, Label2.Left, Label2.Width, .Item("subtotal"))
                    Label1.Text = GetLabelAlign(Label1, Label1.Left, Label1.Width, .Item("billamount"))
                    TextEdit14.Text = .Item("billamount")
                    TextEdit17.Text = Format(.Item("roff"), CSGenDecNos)
                    TextEdit8.Text = .Item("transportname")
                    TextEdit9.Text = .Item("vehicleno")
                    TextEdit7.Text = .Item("receiptno")
                    ComboBoxEdit7.Text = .Item("freight")
                    TextEdit1.Text = .Item("packingdetails")
                    CashLedgerID = .Item("cashledgerid")
                    CashLedgerName = .Item("cashledgername")
                    AgentLedgerID = .Item("agentid")
                    ComboBoxEdit12.Text = .Item("agent")
                    TextEdit15.Text = Format(.Item("agentper"), CSGenDecNos)
                    TextEdit10.Text = Format(.Item("agentamt"), CSGenDecNos)
                    ComboBoxEdit13.Text = .Item("agentcomledger")
                    AgentComLedgerID = .Item("agentcomledgerid")
                    ExJournalNumber = .Item("journalno")
                    TDSJournalNo = .Item("tdsjournalno")
                    TextEdit12.Text = .Item("remarks")
                End With

                ' The grid is cleared and its column types reset before any row is added.
                DataGridView1.Rows.Clear()
                LoadPurGridColsType()
                Dim i As Integer = 0

                ' Lines are matched on both the bill ID and the reference number just shown in
                ' Label3, in slno order.
                Dim LoadPurchaseMainSqlText As String = "SELECT * FROM purbilldetail WHERE purbillid=@PurBillID" & _
                    " and purbillrefno=@PurBillRefNo and CompID =@CompID and year=@Year" & _
                " order by slno"
                Dim LoadPurchaseMainComm As New SqlCommand(LoadPurchaseMainSqlText, MyConnection)
                LoadPurchaseMainComm.Parameters.AddWithValue("@PurBillID", PurchaseBillID)
                LoadPurchaseMainComm.Parameters.AddWithValue("@PurBillRefNo", Label3.Text)
                LoadPurchaseMainComm.Parameters.AddWithValue("@CompID", MyCompanyID)
                LoadPurchaseMainComm.Parameters.AddWithValue("@Year", CurAcYear)
                Dim LoadPurchaseMainReader As SqlDataReader = LoadPurchaseMainComm.ExecuteReader
                If LoadPurchaseMainReader.HasRows Then
                    Do While LoadPurchaseMainReader.Read
                        With DataGridView1
                            .Rows.Add()
                            ' The serial is not read from the row but taken from RowCount after
                            ' the add. So the third line read gets 3.
                            .Item("slnocol", i).Value = .RowCount
                            .Item("itemcodecol", i).Value = LoadPurchaseMainReader.Item("itemcode")
                            .Item("itemnamecol", i).Value = LoadPurchaseMainReader.Item("itemname")
                            'Look for Sale Quantity and put it to greater format
                            If LoadPurchaseMainReader.Item("qtyunit") = LoadPurchaseMainReader.Item("mainunit") Then
                                .Item("qtycol", i).Value = FormatNumber(LoadPurchaseMainReader.Item("qty"), LoadPurchaseMainReader.Item("decplace"))
                            Else
                                .Item("qtycol", i).Value = FormatNumber(LoadPurchaseMainReader.Item("qty"), 0)
                            End If
                            .Item("qtyunitcol", i).Value = LoadPurchaseMainReader.Item("qtyunit")
                            'Look for Free Quantity and put it to greater format
                            If LoadPurchaseMainReader.Item("qtyunit") = LoadPurchaseMainReader.Item("mainunit") Then
                                .Item("freecol", i).Value = FormatNumber(LoadPurchaseMainReader.Item("free"), LoadPurchaseMainReader.Item("decplace"))
                            Else
                                .Item("freecol", i).Value = FormatNumber(LoadPurchaseMainReader.Item("free"), 0)
                            End If

                            .Item("pricecol", i).Value = Format(LoadPurchaseMainReader.Item("price"), CSGenDecNos)
                            .Item("priceunitcol", i).Value = LoadPurchaseMainReader.Item("priceunit")
                            .Item("discol", i).Value = Format(LoadPurchaseMainReader.Item("dis"), CSGenDecNos)
                            .Item("amountcol", i).Value = Format(LoadPurchaseMainReader.Item("amount"), CSGenDecNos)
                            .Item("itemidcol", i).Value = LoadPurchaseMainReader.Item("itemid")
                            .Item("mainunitcol", i).Value = LoadPurchaseMainReader.Item("mainunit")
                            .Item("innerunitcol", i).Value = LoadPurchaseMainReader.Item("innerunit")
                            .Item("unittypecol", i).Value = LoadPurchaseMainReader.Item("unittype")
                            .Item("decplacecol", i).Value = LoadPurchaseMainReader.Item("decplace")
                            .Item("unitnoscol", i).Value = LoadPurchaseMainReader.Item("unitnos")
                            .Item("purpercol", i).Value = LoadPurchaseMainReader.Item("purper")
                            .Item("vatpercol", i).Value = LoadPurchaseMainReader.Item("vatper")
                            .Item("dutytypecol", i).Value = LoadPurchaseMainReader.Item("dutytype")
                            .Item("descriptioncol", i).Value = LoadPurchaseMainReader.Item("description")
                            .Item("isdescselectedcol", i).Value = LoadPurchaseMainReader.Item("isdescselected")
                            .Item("purordidcol", i).Value = LoadPurchaseMainReader.Item("purordid")
                            .Item("godidcol", i).Value = LoadPurchaseMainReader.Item("godid")
                            .Item("godnamecol", i).Value = LoadPurchaseMainReader.Item("godname")
                            ' A second copy of itemid, kept in its own column apart from
                            ' itemidcol.
                            .Item("olditemidcol", i).Value = LoadPurchaseMainReader.Item("itemid")

                        End With
                        i = i + 1
                    Loop
                    ' Leaves no cell selected once the lines are loaded.
                    DataGridView1.CurrentCell = Nothing

                End If
                ' i now indexes DataGridView2's rows, so it restarts at 0.
                i = 0
                ' DataLoadDGV2 is True only while DataGridView2 is being refilled, and is cleared
                ' right after.
                DataLoadDGV2 = True
                DataGridView2.Rows.Clear()

                ' Add/less lines are matched on the same bill ID, reference number, company and
                ' year as the item lines, in slno order.
                Dim LoadBillSqlText As String = "SELECT * FROM purbillsub WHERE purbillid=@PurBillID" & _
                " and purbillrefno=@PurBillRefNo and CompID =@CompID and year=@Year" & _
                " order by slno"
                Dim LoadBillComm As New SqlCommand(LoadBillSqlText, MyConnection)
                LoadBillComm.Parameters.AddWithValue("@PurBillID", PurchaseBillID)
                LoadBillComm.Parameters.AddWithValue("@PurBillRefNo", Label3.Text)
                LoadBillComm.Parameters.AddWithValue("@CompID", MyCompanyID)
                LoadBillComm.Parameters.AddWithValue("@Year", CurAcYear)
                Dim LoadBillReader As SqlDataReader = LoadBillComm.ExecuteReader
                If LoadBillReader.HasRows Then
                    Do While LoadBillReader.Read
                        With DataGridView2
                            .Rows.Add()
                            .Item("addlesscol", i).Value = LoadBillReader.Item("addless")
                            .Item("detailscol", i).Value = LoadBillReader.Item("ledgername")
                            ' Only the amount is formatted with CSGenDecNos; the tax fields are
                            ' copied as stored.
                            .Item("amountcol1", i).Value = Format(LoadBillReader.Item("amount"), CSGenDecNos)
                            .Item("ledgeridcol1", i).Value = LoadBillReader.Item("ledgerid")
                            .Item("taxtypecol", i).Value = LoadBillReader.Item("taxtype")
                            .Item("taxpercol", i).Value = LoadBillReader.Item("taxper")

                        End With
                        i = i + 1
                    Loop
                    DataGridView2.CurrentCell = Nothing

                End If
                DataLoadDGV2 = False

                ' Label2 is aligned again here with fixed position and width figures instead of
                ' its own Left and Width.
                Label2.Text = GetLabelAlign(Label2, 852, 36, Label2.Text)
                ' Once a bill has loaded, Timer1 is stopped and the status label is hidden.
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
            End If
        End Using
        ' Runs whether or not a bill was found, so DGVLoad is never left True after a normal
        ' return.
        DGVLoad = False
        ' Focus returns to the purchase date on every call.
        DateEdit1.Focus()
    End Function
End Class
