' Reloads a saved cash purchase bill from SQL Server into the form and drives the ledger lookup
' for its add/less grid. DataReload reads one purbillmain header chosen by reference number, bill
' id or transaction reference, then fills the supplier, balance and header controls, the item
' lines from purbilldetail into DataGridView1 and the add/less lines from purbillsub into
' DataGridView2. Every query is scoped to MyCompanyID and CurAcYear on one connection. The flags
' DGVLoad and DataLoadDGV2 are raised while the grids are filled. The TextEdit24 handlers use the
' current DataGridView2 row's Add/Less value and ComboBoxEdit11 to choose which TALedMastQuery
' fill refreshes LedMastQueryDataGridView.
Imports System.Data.SqlClient
Imports System.Configuration

Partial Public Class PurchaseBillCash
    Inherits System.Windows.Forms.Form

#Region "Public Function"

    'Manages the existing data loading into form
    Private Function DataReload(ByVal PurchaseNo As Integer, ByVal CallFrom As Byte)
        ' The connection string comes from the MyConnectionString app setting, and the Using block
        ' closes the connection however the method exits.
        Dim strCon As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using con As New SqlConnection(strCon)
            con.Open()
            Dim CText As String = ""
            Dim reader As SqlDataReader
            'for cash bill
            If SeparateCashBillNo = False Then
                ' CallFrom picks the key that PurchaseNo is matched against: 0 matches
                ' purbillrefno, 1 matches purbillid and 2 matches transrefno. Only these three
                ' values give a query.
                If CallFrom = 0 Then
                    CText = "SELECT * FROM purbillmain WHERE isotherbill=@isotherbill and purbillrefno=@purchaseno and CompID =@compid and year=@year"
                ElseIf CallFrom = 1 Then
                    CText = "SELECT * FROM purbillmain WHERE isotherbill=@isotherbill and purbillid=@purchaseno and CompID =@compid and year=@year"
                ElseIf CallFrom = 2 Then
                    CText = "SELECT * FROM purbillmain WHERE isotherbill=@isotherbill and transrefno=@purchaseno and CompID =@compid and year=@year"
                End If
            Else
                ' With SeparateCashBillNo set, the same three lookups also require creditcash to
                ' be 'Cash Bill', so a bill of any other type with the same number is not found.
                If CallFrom = 0 Then
                    CText = "SELECT * FROM purbillmain WHERE isotherbill=@isotherbill and creditcash='Cash Bill'" & " and purbillrefno=@purchaseno and CompID =@compid and year=@year"
                ElseIf CallFrom = 1 Then
                    CText = "SELECT * FROM purbillmain WHERE isotherbill=@isotherbill and creditcash='Cash Bill'" & " and purbillid=@purchaseno and CompID =@compid and year=@year"
                ElseIf CallFrom = 2 Then
                    CText = "SELECT * FROM purbillmain WHERE isotherbill=@isotherbill and creditcash='Cash Bill'" & " and transrefno=@purchaseno and CompID =@compid and year=@year"
                End If
            End If
            Dim cmd As New SqlCommand(CText, con)
            ' IsDummyBill is sent as a string to match isotherbill, and the loaded row later
            ' overwrites IsDummyBill with its own stored value.
            cmd.Parameters.AddWithValue("@isotherbill", CStr(IsDummyBill))
            cmd.Parameters.AddWithValue("@purchaseno", PurchaseNo)
            cmd.Parameters.AddWithValue("@compid", MyCompanyID)
            cmd.Parameters.AddWithValue("@year", CurAcYear)
            reader = cmd.ExecuteReader
            ' Only the first matching row is used. When nothing matches, no control is touched,
            ' but DGVLoad is still cleared and DateEdit1 still gets focus after the Using block.
            If reader.HasRows Then
                reader.Read()
                ' DGVLoad stays True for the whole reload and is reset only after the Using block
                ' ends.
                DGVLoad = True
                With reader
                    TransID = .Item("transid")
                    TransRefNumber = .Item("transrefno")
                    ' PurchaseBillID is the key that the purbilldetail and purbillsub queries
                    ' below use, so it must be set before they run.
                    PurchaseBillID = .Item("purbillid")
                    Label3.Text = .Item("purbillrefno")
                    Me.DateEdit1.DateTime = Format(.Item("purchasedate"), CSDateFormat)
                    ' The monthly purchase total is worked out for the bill's own date, which was
                    ' just loaded into DateEdit1.
                    LabelControl17.Text = Format(CurBalance.TotalPurchaseOfMonth(DateEdit1.DateTime), CSGenDecNos)
                    TextEdit2.Text = .Item("suppliername")
                    SupplierID = .Item("supplierid")
                    LedgerID = .Item("ledgerid")
                    'Load supplier's info
                    Dim cmd10 As New SqlCommand("SELECT street, area, place, pincode, pricegroup, distype FROM partymast WHERE partyid=@partyid", con)
                    cmd10.Parameters.AddWithValue("@partyid", SupplierID)
                    ' Supplier address and pricing come from the current party master record when
                    ' it still exists.
                    Dim reader10 As SqlDataReader = cmd10.ExecuteReader(CommandBehavior.CloseConnection)
                    If reader10.HasRows Then
                        reader10.Read()
                        TextEdit3.Text = reader10.Item("street")
                        TextEdit4.Text = reader10.Item("area")
                        TextEdit5.Text = reader10.Item("place")
                        TextEdit6.Text = reader10.Item("pincode")
                        DisType = reader10.Item("distype")
                        PriceGrp = reader10.Item("pricegroup")
                    Else
                        TextEdit3.Text = .Item("street")
                        TextEdit4.Text = .Item("area")
                        TextEdit5.Text = .Item("place")
                        TextEdit6.Text = .Item("pincode")
                    End If
                    'Load Current Ledger Balance
                    If ShowBalOnEntryDate = True Then
                        ' ShowBalOnEntryDate picks the balance date: the bill's entry date here,
                        ' CSToDate in the other branch.
                        Dim dicresult As Dictionary(Of Decimal, String) = CurBalance.CurLedBalance(LedgerID, DateEdit1.DateTime, CurAcYear)
                        ' The label is overwritten on each pass, so it ends up showing the last
                        ' pair in the dictionary, formatted as the amount followed by its text.
                        For Each kvp As KeyValuePair(Of Decimal, String) In dicresult
                            LabelControl16.Text = Format(kvp.Key, CSGenDecNos) & " " & kvp.Value
                        Next
                    Else
                        Dim dicresult As Dictionary(Of Decimal, String) = CurBalance.CurLedBalance(LedgerID, CSToDate, CurAcYear)
                        For Each kvp As KeyValuePair(Of Decimal, String) In dicresult
                            LabelControl16.Text = Format(kvp.Key, CSGenDecNos) & " " & kvp.Value
                        Next
                    End If
                    TextEdit26.Text = .Item("purbillno")
                    Me.DateEdit2.DateTime = Format(.Item("purbilldate"), CSDateFormat)
                    Me.ComboBoxEdit8.Text = .Item("purledger")
                    PurChaseLedgerID = .Item("purledgerid")
                    Me.ComboBoxEdit11.Text = .Item("purchasevname")
                    ' Label2 and Label1 get the subtotal and bill amount as text aligned by
                    ' GetLabelAlign to each label's current position and width.
                    Me.Label2.Text = GetLabelAlign(Label2, Label2.Left, Label2.Width, CStr(.Item("subtotal")))
                    Me.Label1.Text = GetLabelAlign(Label1, Label1.Left, Label1.Width, CStr(.Item("billamount")))
                    Me.TextEdit10.Text = .Item("billamount")
                    Me.TextEdit17.Text = Format(.Item("roff"), CSGenDecNos)
                    Me.TextEdit8.Text = .Item("transportname")
                    Me.TextEdit9.Text = .Item("vehicleno")
                    Me.TextEdit7.Text = .Item("receiptno")
                    Me.ComboBoxEdit7.Text = .Item("freight")
                    Me.TextEdit1.Text = .Item("packingdetails")
                    ' The cash ledger, its name and the TDS journal number are kept in form fields
                    ' rather than shown in controls.
                    Me.CashLedgerID = .Item("cashledgerid")
                    Me.CashLedgerName = .Item("cashledgername")
                    Me.TDSJournalNo = .Item("tdsjournalno")
                    Me.IsDummyBill = .Item("isotherbill")
                End With
                ' The grid is cleared first, so LineCount always indexes the row that the Add just
                ' created.
                DataGridView1.Rows.Clear()
                LoadPurGridColsType()
                Dim LineCount As Integer = 0
                Dim CText1 As String = "SELECT * FROM purbilldetail WHERE purbillid=@purbillid and CompID =@compid and year=@year order by slno"
                Dim cmd1 As New SqlCommand(CText1, con)
                cmd1.Parameters.AddWithValue("@purbillid", PurchaseBillID)
                cmd1.Parameters.AddWithValue("@compid", MyCompanyID)
                cmd1.Parameters.AddWithValue("@year", CurAcYear)
                Dim reader1 As SqlDataReader
                reader1 = cmd1.ExecuteReader
                If reader1.HasRows Then
                    Do While reader1.Read
                        With DataGridView1
                            .Rows.Add()
                            ' Line numbers come from the grid's row count after each Add, not from
                            ' the stored slno, which only sets the order of the rows.
                            .Item("slnocol", LineCount).Value = .RowCount
                            .Item("itemcodecol", LineCount).Value = reader1.Item("itemcode")
                            .Item("itemnamecol", LineCount).Value = reader1.Item("itemname")

                            ' A quantity in the item's main unit is shown with decplace decimals
                            ' and any other unit with none. For example, qty 12 with decplace 2
                            ' shows as 12.00 in the main unit and as 12 otherwise.
                            If reader1.Item("qtyunit") = reader1.Item("mainunit") Then
                                .Item("qtycol", LineCount).Value = FormatNumber(reader1.Item("qty"), reader1.Item("decplace"))
                            Else
                                .Item("qtycol", LineCount).Value = FormatNumber(reader1.Item("qty"), 0)
                            End If
                            .Item("qtyunitcol", LineCount).Value = reader1.Item("qtyunit")

                            ' The free quantity follows the same main-unit rule as qty.
                            If reader1.Item("qtyunit") = reader1.Item("mainunit") Then
                                .Item("freecol", LineCount).Value = FormatNumber(reader1.Item("free"), reader1.Item("decplace"))
                            Else
                                .Item("freecol", LineCount).Value = FormatNumber(reader1.Item("free"), 0)
                            End If

                            .Item("pricecol", LineCount).Value = Format(reader1.Item("price"), CSGenDecNos)
                            .Item("priceunitcol", LineCount).Value = reader1.Item("priceunit")

                            .Item("discol", LineCount).Value = Format(reader1.Item("dis"), CSGenDecNos)
                            .Item("amountcol", LineCount).Value = Format(reader1.Item("amount"), CSGenDecNos)

                            ' The columns from itemid down hold the unit, tax, description, order
                            ' and godown data for each line alongside the visible values.
                            .Item("itemidcol", LineCount).Value = reader1.Item("itemid")
                            .Item("mainunitcol", LineCount).Value = reader1.Item("mainunit")
                            .Item("innerunitcol", LineCount).Value = reader1.Item("innerunit")
                            .Item("unittypecol", LineCount).Value = reader1.Item("unittype")
                            .Item("decplacecol", LineCount).Value = reader1.Item("decplace")
                            .Item("unitnoscol", LineCount).Value = reader1.Item("unitnos")
                            .Item("purpercol", LineCount).Value = reader1.Item("purper")
                            .Item("vatpercol", LineCount).Value = reader1.Item("vatper")
                            .Item("dutytypecol", LineCount).Value = reader1.Item("dutytype")
                            .Item("descriptioncol", LineCount).Value = reader1.Item("description")
                            .Item("isdescselectedcol", LineCount).Value = reader1.Item("isdescselected")
                            .Item("purordidcol", LineCount).Value = reader1.Item("purordid")
                            .Item("godidcol", LineCount).Value = reader1.Item("godid")
                            .Item("godnamecol", LineCount).Value = reader1.Item("godname")

                            ' A second copy of the stored item id is kept in olditemidcol, apart
                            ' from itemidcol.
                            .Item("olditemidcol", LineCount).Value = reader1.Item("itemid")

                            LineCount = LineCount + 1
                        End With
                    Loop
                    ' Clearing CurrentCell leaves no cell selected after the fill.
                    DataGridView1.CurrentCell = Nothing
                End If
                'Loads data into DataGridView2
                DataLoadDGV2 = True
                LineCount = 0
                DataGridView2.Rows.Clear()
                Dim CText2 As String = "SELECT * FROM purbillsub WHERE purbillid=@purbillid and CompID =@compid and year=@year order by slno"
                Dim cmd2 As New SqlCommand(CText2, con)
                cmd2.Parameters.AddWithValue("@purbillid", PurchaseBillID)
                cmd2.Parameters.AddWithValue("@compid", MyCompanyID)
                cmd2.Parameters.AddWithValue("@year", CurAcYear)
                Dim reader2 As SqlDataReader
                reader2 = cmd2.ExecuteReader
                If reader2.HasRows Then
                    Do While reader2.Read
                        With DataGridView2
                            .Rows.Add()
                            ' addless holds the Add or Less marker that the TextEdit24 handlers
                            ' read from the first column of the current row.
                            .Item("addlesscol", LineCount).Value = reader2.Item("addless")
                            .Item("detailscol", LineCount).Value = reader2.Item("ledgername")
                            .Item("amountcol1", LineCount).Value = Format(reader2.Item("amount"), CSGenDecNos)
                            .Item("ledgeridcol1", LineCount).Value = reader2.Item("ledgerid")
                            .Item("taxtypecol", LineCount).Value = reader2.Item("taxtype")
                            .Item("taxpercol", LineCount).Value = reader2.Item("taxper")

                            LineCount = LineCount + 1
                        End With
                    Loop
                    DataGridView2.CurrentCell = Nothing
                End If
                DataLoadDGV2 = False
                ' Label2 is aligned again with fixed values 852 and 36, applied to the text it
                ' already holds.
                Me.Label2.Text = GetLabelAlign(Label2, 852, 36, Label2.Text)
                ' The timer and the status label are turned off only when a bill was actually
                ' found and loaded.
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
            End If
        End Using
        'this is to make dgv in non edit mode
        DGVLoad = False
        Me.DateEdit1.Focus()
        ' The function always returns Nothing. Callers get the bill only through the form's
        ' controls and fields.
        Return Nothing
    End Function

#End Region

    ''' <summary>
    ''' Focusing TextEdit24 shows the ledger lookup grid and fills it with ledgers suited to the
    ''' current add/less row and the purchase type in ComboBoxEdit11.
    ''' </summary>
    Private Sub TextEdit24_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit24.GotFocus
        LedMastQueryDataGridView.Visible = True
        Dim TypeOf_ As Boolean = False
        Dim CrOrDr As Boolean = False
        Dim TypeOf1 As String = ""
        ' This needs DataGridView2 to have a current row, and it is read outside the Try. "Less"
        ' gives TypeOf_ False, CrOrDr True and "Credit", while "Add" gives the reverse and
        ' "Debit". Any other value leaves all three at their defaults.
        If DataGridView2.Item(0, DataGridView2.CurrentRow.Index).Value = "Less" Then
            TypeOf_ = False
            CrOrDr = True
            TypeOf1 = "Credit"
        ElseIf DataGridView2.Item(0, DataGridView2.CurrentRow.Index).Value = "Add" Then
            TypeOf_ = True
            CrOrDr = False
            TypeOf1 = "Debit"
        End If

        ' Blank or space-only text uses the unfiltered fill methods, and any other text uses the
        ' Like variants with the typed text as the filter.
        If Trim(TextEdit24.Text) = "" Then
            Try
                Dim InTaxobj As Boolean = False
                Dim InTaxSubgObj As Boolean = False
                ' The lookup grid is refilled only when IsInQueryFound reports a query for
                ' Purchase and the selected purchase type.
                If IsInQueryFound("Purchase", ComboBoxEdit11.Text) = True Then

                    ' InTaxobj receives the sub-group check and InTaxSubgObj the group check, and
                    ' the pair picks the fill method. If both are True the combined group and
                    ' sub-group query is used, and if both are False nothing is refilled and the
                    ' grid keeps its previous rows.
                    InTaxobj = GetInTaxSubGrpQuery(TypeOf1, "Purchase", ComboBoxEdit11.Text)
                    InTaxSubgObj = GetInTaxGrpQuery(TypeOf1, "Purchase", ComboBoxEdit11.Text)

                    If InTaxobj = True And InTaxSubgObj = True Then
                        TALedMastQuery.InTaxGrpSubGrp(EasyaccountDataSet.LedMastQuery, MyCompanyID, CurAcYear, False, TypeOf_, ComboBoxEdit11.Text, "Purchase", CrOrDr)
                    ElseIf InTaxobj = True And InTaxSubgObj = False Then
                        TALedMastQuery.InTaxSubGrp(EasyaccountDataSet.LedMastQuery, MyCompanyID, CurAcYear, False, TypeOf_, ComboBoxEdit11.Text, "Purchase", CrOrDr)
                    ElseIf InTaxobj = False And InTaxSubgObj = True Then
                        TALedMastQuery.InTaxGrp(EasyaccountDataSet.LedMastQuery, MyCompanyID, CurAcYear, False, TypeOf_, ComboBoxEdit11.Text, "Purchase", CrOrDr)
                    End If

                End If
            Catch ex As Exception
                ' Any failure in the checks or the fill is shown in a message box and not
                ' rethrown.
                MessageBox.Show(ex.Message)
            End Try
        Else
            Try
                Dim InTaxobj1 As Boolean = False
                Dim InTaxSubgObj1 As Boolean = False
                If IsInQueryFound("Purchase", ComboBoxEdit11.Text) = True Then
                    InTaxobj1 = GetInTaxSubGrpQuery(TypeOf1, "Purchase", ComboBoxEdit11.Text)
                    InTaxSubgObj1 = GetInTaxGrpQuery(TypeOf1, "Purchase", ComboBoxEdit11.Text)
                    If InTaxobj1 = True And InTaxSubgObj1 = True Then
                        ' The filter is the raw TextEdit24 text, untrimmed, while the blank test
                        ' above trims it.
                        TALedMastQuery.InTaxGrpSubGrpLike(EasyaccountDataSet.LedMastQuery, MyCompanyID, CurAcYear, TextEdit24.Text, False, TypeOf_, ComboBoxEdit11.Text, "Purchase", CrOrDr)
                    ElseIf InTaxobj1 = True And InTaxSubgObj1 = False Then
                        TALedMastQuery.InTaxSubGrpLike(EasyaccountDataSet.LedMastQuery, MyCompanyID, CurAcYear, TextEdit24.Text, False, TypeOf_, ComboBoxEdit11.Text, "Purchase", CrOrDr)
                    ElseIf InTaxobj1 = False And InTaxSubgObj1 = True Then
                        TALedMastQuery.InTaxGrpLike(EasyaccountDataSet.LedMastQuery, MyCompanyID, CurAcYear, TextEdit24.Text, False, TypeOf_, ComboBoxEdit11.Text, "Purchase", CrOrDr)
                    End If
                End If
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Each typed character is replaced by what CurBalance.TCase returns for it, given the text
    ''' already in the box.
    ''' </summary>
    Private Sub TextEdit24_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit24.KeyPress
        e.KeyChar = CurBalance.TCase(e.KeyChar, TextEdit24.Text)
    End Sub

    ''' <summary>
    ''' Runs the same selection as the focus handler on every text change, so the lookup grid is
    ''' refiltered as the user types.
    ''' </summary>
    Private Sub TextEdit24_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit24.TextChanged
        LedMastQueryDataGridView.Visible = True
        Dim TypeOf_ As Boolean = False
        Dim CrOrDr As Boolean = False
        Dim TypeOf1 As String = ""
        ' The same current-row requirement applies as on focus: DataGridView2 must have a current
        ' row, read outside the Try, and "Less" maps to Credit while "Add" maps to Debit.
        If DataGridView2.Item(0, DataGridView2.CurrentRow.Index).Value = "Less" Then
            TypeOf_ = False
            CrOrDr = True
            TypeOf1 = "Credit"
        ElseIf DataGridView2.Item(0, DataGridView2.CurrentRow.Index).Value = "Add" Then
            TypeOf_ = True
            CrOrDr = False
            TypeOf1 = "Debit"
        End If

        ' Clearing the box back to blank switches to the unfiltered fill, so the full list for the
        ' chosen side comes back.
        If Trim(TextEdit24.Text) = "" Then
            Try
                Dim InTaxobj As Boolean = False
                Dim InTaxSubgObj As Boolean = False
                If IsInQueryFound("Purchase", ComboBoxEdit11.Text) = True Then

                    InTaxobj = GetInTaxSubGrpQuery(TypeOf1, "Purchase", ComboBoxEdit11.Text)
                    InTaxSubgObj = GetInTaxGrpQuery(TypeOf1, "Purchase", ComboBoxEdit11.Text)

                    ' If neither check returns True, no fill runs and the lookup grid keeps
                    ' whatever the last call loaded.
                    If InTaxobj = True And InTaxSubgObj = True Then
                        TALedMastQuery.InTaxGrpSubGrp(EasyaccountDataSet.LedMastQuery, MyCompanyID, CurAcYear, False, TypeOf_, ComboBoxEdit11.Text, "Purchase", CrOrDr)
                    ElseIf InTaxobj = True And InTaxSubgObj = False Then
                        TALedMastQuery.InTaxSubGrp(EasyaccountDataSet.LedMastQuery, MyCompanyID, CurAcYear, False, TypeOf_, ComboBoxEdit11.Text, "Purchase", CrOrDr)
                    ElseIf InTaxobj = False And InTaxSubgObj = True Then
                        TALedMastQuery.InTaxGrp(EasyaccountDataSet.LedMastQuery, MyCompanyID, CurAcYear, False, TypeOf_, ComboBoxEdit11.Text, "Purchase", CrOrDr)
                    End If

                End If
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        Else
            Try
                Dim InTaxobj1 As Boolean = False
                Dim InTaxSubgObj1 As Boolean = False
                If IsInQueryFound("Purchase", ComboBoxEdit11.Text) = True Then
                    InTaxobj1 = GetInTaxSubGrpQuery(TypeOf1, "Purchase", ComboBoxEdit11.Text)
                    InTaxSubgObj1 = GetInTaxGrpQuery(TypeOf1, "Purchase", ComboBoxEdit11.Text)
                    ' The Like fills take the untrimmed text, so leading or trailing spaces typed
                    ' by the user reach the query.
                    If InTaxobj1 = True And InTaxSubgObj1 = True Then
                        TALedMastQuery.InTaxGrpSubGrpLike(EasyaccountDataSet.LedMastQuery, MyCompanyID, CurAcYear, TextEdit24.Text, False, TypeOf_, ComboBoxEdit11.Text, "Purchase", CrOrDr)
                    ElseIf InTaxobj1 = True And InTaxSubgObj1 = False Then
                        TALedMastQuery.InTaxSubGrpLike(EasyaccountDataSet.LedMastQuery, MyCompanyID, CurAcYear, TextEdit24.Text, False, TypeOf_, ComboBoxEdit11.Text, "Purchase", CrOrDr)
                    ElseIf InTaxobj1 = False And InTaxSubgObj1 = True Then
                        TALedMastQuery.InTaxGrpLike(EasyaccountDataSet.LedMastQuery, MyCompanyID, CurAcYear, TextEdit24.Text, False, TypeOf_, ComboBoxEdit11.Text, "Purchase", CrOrDr)
                    End If
                End If
            Catch ex As Exception
                ' Errors during typing are reported in a message box each time the text changes.
                MessageBox.Show(ex.Message)
            End Try
        End If
    End Sub

End Class
