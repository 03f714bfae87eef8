' Loads a saved purchase return into the form and drives the ledger lookup used while entering
' add/less charges. DataReload picks one header row by one of three keys. It fills the header
' controls, the supplier address and the ledger balance. Then, on the same open connection, it
' reads the detail lines, the add/less charges and the linked purchase bills into three grids.
' DGVLoad is raised for the whole fill and lowered afterwards, and modkey becomes 2 when a return
' is found. The TextEdit24 handlers use the Add/Less value of the current DataGridView2 row and
' the purchase type in ComboBoxEdit12 to choose which TALedMastQuery fill refreshes the lookup
' grid.
Imports System.Data.SqlClient
Imports System.Configuration


Partial Public Class PurchaseReturn
    Inherits System.Windows.Forms.Form

    Private Sub ComboBoxEdit1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit1.SelectedIndexChanged
        ' Passing 0 looks the return up by its reference number.
        Dim SelRefno As Integer
        ' Text that does not parse as an integer triggers no reload, so whatever return is already
        ' on the form stays shown.
        If Integer.TryParse(ComboBoxEdit1.Text, SelRefno) Then DataReload(SelRefno, 0)
    End Sub
    ''' <summary>
    ''' CallFrom chooses the matching column: 0 matches purreturnrefno, 1 matches purreturnid and 2
    ''' matches transrefno, always within the current company and year. If no header row matches,
    ''' the form is left as it was, except that DGVLoad is cleared and focus moves to DateEdit1.
    ''' </summary>
    Private Sub DataReload(ByVal PurchaseNo As Integer, ByVal CallFrom As Byte)
        Dim MyQuery As String
        ' The connection string comes from the MyConnectionString application setting. The header,
        ' party, detail, charge and bill readers all run on this one connection before the Using
        ' block disposes it.
        Dim ConString As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using MyConn As New SqlConnection(ConString)
            MyConn.Open()

            MyQuery = ""

            Dim reader As SqlDataReader
            ' Only the key value is placed in the SQL text. Company and year go in as parameters,
            ' and a Nothing CurAcYear is sent as an empty string.
            If CallFrom = 0 Then
                MyQuery = "SELECT * FROM purreturnmain WHERE purreturnrefno=" & PurchaseNo & " and CompID =@CompID and year=@Year"
            ElseIf CallFrom = 1 Then
                MyQuery = "SELECT * FROM purreturnmain WHERE purreturnid=" & PurchaseNo & " and CompID =@CompID and year=@Year"
            ElseIf CallFrom = 2 Then
                MyQuery = "SELECT * FROM purreturnmain WHERE transrefno=" & PurchaseNo & " and CompID =@CompID and year=@Year"
            End If

            Dim mycmd As New SqlCommand(MyQuery, MyConn)
            mycmd.Parameters.AddWithValue("@CompID", GeneralSetting.MyCompanyID)
            mycmd.Parameters.AddWithValue("@Year", If(CurAcYear, ""))
            reader = mycmd.ExecuteReader()
            ' Only the first matching header row is read. Any further rows with the same key are
            ' ignored.
            If reader.HasRows Then
                modkey = 2
                reader.Read()
                ' DGVLoad stays True while the controls and grids are filled below, and is set
                ' back to False only after the Using block ends.
                DGVLoad = True

                With reader
                    TransID = !transid
                    TransRefNumber = !transrefno
                    PurchaseReturnID = !purreturnid
                    Label3.Text = !purreturnrefno
                    DateEdit1.DateTime = !returndate

                    ' This must run after DateEdit1 is set, because it totals purchases for the
                    ' month of the return date just loaded.
                    LabelControl17.Text = Format(CurBalance.TotalPurchaseOfMonth(DateEdit1.DateTime), CSGenDecNos)

                    TextEdit2.Text = !suppliername
                    TextEdit2.Properties.ReadOnly = True
                    SupplierID = !supplierid
                    LedgerID = !ledgerid

                    ' The supplier address is taken from the party master by SupplierID. The
                    ' address stored on the return row is used only when the party row no longer
                    ' exists.
                    Dim myPartDetCmd As New SqlCommand("SELECT street, area, place, pincode, pricegroup, distype FROM partymast WHERE partyid=" & SupplierID, MyConn)
                    Dim PartyDetReader As SqlDataReader = myPartDetCmd.ExecuteReader(CommandBehavior.CloseConnection)
                    ' DisType and PriceGrp are updated only when the party row is found. Otherwise
                    ' they keep whatever values they already held.
                    If PartyDetReader.HasRows Then
                        PartyDetReader.Read()
                        TextEdit3.Text = PartyDetReader!street
                        TextEdit4.Text = PartyDetReader!area
                        TextEdit5.Text = PartyDetReader!place
                        TextEdit6.Text = PartyDetReader!pincode
                        DisType = PartyDetReader!distype
                        PriceGrp = PartyDetReader!pricegroup
                    Else
                        TextEdit3.Text = !street
                        TextEdit4.Text = !area
                        TextEdit5.Text = !place
                        TextEdit6.Text = !pincode
                    End If

                    ' ShowBalOnEntryDate decides the balance date: the return's own date, or
                    ' CSToDate. Each pair is written to the same label, so the label shows the
                    ' last pair enumerated, with the amount formatted by CSGenDecNos and followed
                    ' by its text.
                    If ShowBalOnEntryDate = True Then
                        Dim myMyDlg As Dictionary(Of Decimal, String) = CurBalance.CurLedBalance(LedgerID, DateEdit1.DateTime, CurAcYear)
                        For Each kvp As KeyValuePair(Of Decimal, String) In myMyDlg
                            LabelControl16.Text = Format(kvp.Key, CSGenDecNos) & " " & kvp.Value
                        Next
                    Else
                        Dim myMyDlg As Dictionary(Of Decimal, String) = CurBalance.CurLedBalance(LedgerID, CSToDate, CurAcYear)
                        For Each kvp As KeyValuePair(Of Decimal, String) In myMyDlg
                            LabelControl16.Text = Format(kvp.Key, CSGenDecNos) & " " & kvp.Value
                        Next
                    End If

                    ComboBoxEdit8.Text = !purledger
                    PurChaseLedgerID = !purledgerid

                    ComboBoxEdit12.Text = !purchasetype
                    ComboBoxEdit9.Text = !creditcash


                    ComboBoxEdit10.Text = !returntype

                    ' The raw subtotal and bill amount are passed with each label's current left
                    ' and width, so the returned text is aligned for that label.
                    Label2.Text = GeneralSetting.GetLabelAlign(Label2, Label2.Left, Label2.Width, !subtotal)
                    Label1.Text = GeneralSetting.GetLabelAlign(Label1, Label1.Left, Label1.Width, !billamount)

                    TextEdit17.Text = Format(!roff, CSGenDecNos)

                    TextEdit8.Text = !transportname
                    TextEdit9.Text = !vehicleno
                    TextEdit7.Text = !receiptno
                    ComboBoxEdit7.Text = !freight
                    TextEdit1.Text = !packingdetails


                    CashLedgerID = !cashledgerid
                    CashLedgerName = !cashledgername
                End With

                ' Rows are cleared before LoadPurGridColsType runs, and detail rows are added only
                ' after it, so every added row gets the column setup it prepares.
                DataGridView1.Rows.Clear() : LoadPurGridColsType()
                Dim k As Integer = 0

                ' Detail lines are matched on the PurchaseReturnID read from the header and on the
                ' reference number now shown in Label3, then ordered by slno so the grid keeps the
                ' saved line order.
                Dim MyQuery2 As String = "SELECT * FROM purreturndetail WHERE purreturnid=" & PurchaseReturnID & " and purreturnrefno=@RefNo and CompID =@CompID and year=@Year order by slno"

                Dim mycmd2 As New SqlCommand(MyQuery2, MyConn)
                mycmd2.Parameters.AddWithValue("@RefNo", Label3.Text)
                mycmd2.Parameters.AddWithValue("@CompID", GeneralSetting.MyCompanyID)
                mycmd2.Parameters.AddWithValue("@Year", If(CurAcYear, ""))
                Dim reader2 As SqlDataReader = mycmd2.ExecuteReader()
                If reader2.HasRows Then
                    Do While reader2.Read()

                        With DataGridView1
                            .Rows.Add()

                            ' The serial column is the grid's row count taken just after the add,
                            ' not the stored slno.
                            .Item("slnocol", k).Value = .RowCount
                            .Item("itemcodecol", k).Value = reader2!itemcode
                            .Item("itemnamecol", k).Value = reader2!itemname

                            ' Quantities in the main unit keep the item's decplace digits, while
                            ' any other unit shows no decimals. For example, 12 with decplace 3 is
                            ' shown as 12.000 in the main unit and as 12 in an inner unit.
                            If reader2!qtyunit = reader2!mainunit Then
                                .Item("qtycol", k).Value = FormatNumber(reader2!qty, reader2!decplace)
                            Else
                                .Item("qtycol", k).Value = FormatNumber(reader2!qty, 0)
                            End If


                            .Item("qtyunitcol", k).Value = reader2!qtyunit

                            ' Free quantity follows the same unit rule as qty, so both columns
                            ' always show the same number of decimals for a line.
                            If reader2!qtyunit = reader2!mainunit Then
                                .Item("freecol", k).Value = FormatNumber(reader2!free, reader2!decplace)
                            Else
                                .Item("freecol", k).Value = FormatNumber(reader2!free, 0)
                            End If


                            .Item("pricecol", k).Value = Format(reader2!price, CSGenDecNos)
                            .Item("priceunitcol", k).Value = reader2!priceunit

                            .Item("discol", k).Value = Format(reader2!dis, CSGenDecNos)
                            .Item("amountcol", k).Value = Format(reader2!amount, CSGenDecNos)
                            .Item("itemidcol", k).Value = reader2!itemid
                            .Item("mainunitcol", k).Value = reader2!mainunit
                            .Item("innerunitcol", k).Value = reader2!innerunit
                            .Item("unittypecol", k).Value = reader2!unittype
                            .Item("decplacecol", k).Value = reader2!decplace
                            .Item("unitnoscol", k).Value = reader2!unitnos
                            .Item("purpercol", k).Value = reader2!purper
                            .Item("vatpercol", k).Value = reader2!vatper
                            .Item("dutytypecol", k).Value = reader2!dutytype
                            .Item("descriptioncol", k).Value = reader2!description

                            .Item("godidcol", k).Value = reader2!godid
                            .Item("godnamecol", k).Value = reader2!godname

                            ' A second copy of the loaded item id is kept in olditemidcol,
                            ' separate from itemidcol.
                            .Item("olditemidcol", k).Value = reader2!itemid

                        End With

                        k = k + 1
                    Loop
                    ' Clearing CurrentCell leaves no cell selected once the fill ends.
                    DataGridView1.CurrentCell = Nothing
                End If


                ' k is the row index for the next grid, so it restarts at 0 because each grid is
                ' filled from its first row.
                k = 0

                DataGridView2.Rows.Clear()

                ' Add/less charges use the same return id, reference number, company and year
                ' filter as the detail lines, also ordered by slno.
                Dim MyQuery3 As String = "SELECT * FROM purreturnsub WHERE purreturnid=" & PurchaseReturnID & " and purreturnrefno=@RefNo and CompID =@CompID and year=@Year order by slno"
                Dim mycmd3 As New SqlCommand(MyQuery3, MyConn)
                mycmd3.Parameters.AddWithValue("@RefNo", Label3.Text)
                mycmd3.Parameters.AddWithValue("@CompID", GeneralSetting.MyCompanyID)
                mycmd3.Parameters.AddWithValue("@Year", If(CurAcYear, ""))
                Dim reader3 As SqlDataReader = mycmd3.ExecuteReader()
                If reader3.HasRows Then

                    Do While reader3.Read()
                        With DataGridView2
                            .Rows.Add()

                            .Item("addlesscol", k).Value = reader3!addless
                            .Item("detailscol", k).Value = reader3!ledgername
                            ' The cell format from GridMask(2) is set before the value, and the
                            ' value itself is already formatted with CSGenDecNos.
                            .Item("amountcol1", k).Style.Format = CurBalance.GridMask(2)
                            .Item("amountcol1", k).Value = Format(reader3!amount, CSGenDecNos)
                            .Item("ledgeridcol1", k).Value = reader3!ledgerid


                            .Item("taxtypecol", k).Value = reader3!taxtype
                            .Item("taxpercol", k).Value = reader3!taxper
                        End With

                        k = k + 1
                    Loop
                    DataGridView2.CurrentCell = Nothing

                End If

                k = 0

                DGVBills.Rows.Clear()

                ' Linked purchase bills come from PurReturnBills joined to PurBillMain, ordered by
                ' bill date. Each row holds the bill's full amount next to the amount returned
                ' against it.
                Dim MyQuery4 As String = "SELECT PurBillMain.PurBillID, PurBillMain.PurBillNo, PurBillMain.PurBillDate, PurBillMain.BillAmount, PurReturnBills.ReturnAmount FROM PurReturnBills INNER JOIN PurBillMain ON PurReturnBills.PurBillID = PurBillMain.PurBillID WHERE (PurReturnBills.PurReturnID = " & PurchaseReturnID & ") AND (PurReturnBills.PurReturnRefNo = @RefNo) AND (PurReturnBills.CompID = @CompID) AND (PurReturnBills.Year = @Year) ORDER BY PurBillMain.PurBillDate"

                Dim mycmd4 As New SqlCommand(MyQuery4, MyConn)
                mycmd4.Parameters.AddWithValue("@RefNo", Label3.Text)
                mycmd4.Parameters.AddWithValue("@CompID", GeneralSetting.MyCompanyID)
                mycmd4.Parameters.AddWithValue("@Year", If(CurAcYear, ""))
                Dim reader4 As SqlDataReader = mycmd4.ExecuteReader()
                If reader4.HasRows Then

                    Do While reader4.Read()

                        With DGVBills
                            .Rows.Add()

                            .Item("billnocol1", k).Value = reader4!purbillno
                            .Item("billdatecol1", k).Value = Format(reader4!purbilldate, CSDateFormat)
                            .Item("billamtcol1", k).Value = Format(reader4!billamount, CSGenDecNos)
                            .Item("returnamtcol1", k).Value = Format(reader4!returnamount, CSGenDecNos)
                            .Item("billidcol1", k).Value = reader4!purbillid

                        End With

                        k = k + 1
                    Loop
                    DGVBills.CurrentCell = Nothing
                End If

                ' Label2 is aligned again with fixed left and width arguments instead of the
                ' label's own, after every grid has been filled.
                Label2.Text = GeneralSetting.GetLabelAlign(Label2, 852, 36, Label2.Text)

                ' The timer is stopped and the status label hidden only when a return was actually
                ' loaded.
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False

            End If
        End Using
        ' This runs whether or not a return was found, so DGVLoad is always False when the method
        ' ends.
        DGVLoad = False
        DateEdit1.Focus()
    End Sub
    ''' <summary>
    ''' The row type sets three values. "Add" gives AddLess False, DebitType True and LessLike
    ''' "Credit", and "Less" gives the reverse. Any other value keeps False, False and an empty
    ''' string. DataGridView2 needs a current row here.
    ''' </summary>
    Private Sub TextEdit24_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit24.GotFocus
        LedMastQueryDataGridView.Visible = True
        Dim AddLess As Boolean = False
        Dim DebitType As Boolean = False
        Dim LessLike As String = ""
        If Me.DataGridView2.Item(0, Me.DataGridView2.CurrentRow.Index).Value = "Add" Then
            AddLess = False
            DebitType = True
            LessLike = "Credit"
        ElseIf Me.DataGridView2.Item(0, Me.DataGridView2.CurrentRow.Index).Value = "Less" Then
            AddLess = True
            DebitType = False
            LessLike = "Debit"
        End If
        ' Blank text runs the unfiltered fills. Otherwise the Like variants pass the typed text as
        ' an extra argument.
        If Trim(TextEdit24.Text) = "" Then
            Try
                Dim InTaxGrp As Boolean = False
                Dim InTaxSubGrp As Boolean = False
                ' The fill runs only when a query is registered for "Purchase Return" with this
                ' purchase type. If both group flags come back False, no branch fills, and the
                ' lookup grid is shown with its previous contents.
                If GeneralSetting.IsInQueryFound("Purchase Return", ComboBoxEdit12.Text) Then
                    InTaxSubGrp = GeneralSetting.GetInTaxSubGrpQuery(LessLike, "Purchase Return", ComboBoxEdit12.Text)
                    InTaxGrp = GeneralSetting.GetInTaxGrpQuery(LessLike, "Purchase Return", ComboBoxEdit12.Text)
                    If InTaxSubGrp And InTaxGrp Then
                        ' The flags choose among three fills. Both set means group and sub-group,
                        ' sub-group alone means InTaxSubGrp, and group alone means InTaxGrp. Each
                        ' fill writes into the LedMastQuery table of the dataset.
                        TALedMastQuery.InTaxGrpSubGrp(EasyaccountDataSet.LedMastQuery, MyCompanyID, CurAcYear, False, AddLess, ComboBoxEdit12.Text, "Purchase Return", DebitType)
                    ElseIf InTaxSubGrp And Not InTaxGrp Then
                        TALedMastQuery.InTaxSubGrp(EasyaccountDataSet.LedMastQuery, MyCompanyID, CurAcYear, False, AddLess, ComboBoxEdit12.Text, "Purchase Return", DebitType)
                    ElseIf Not InTaxSubGrp And InTaxGrp Then
                        TALedMastQuery.InTaxGrp(EasyaccountDataSet.LedMastQuery, MyCompanyID, CurAcYear, False, AddLess, ComboBoxEdit12.Text, "Purchase Return", DebitType)
                    End If
                End If
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        Else
            Try
                Dim InTaxGrp As Boolean = False
                Dim InTaxSubGrp As Boolean = False
                ' This branch makes the same flag checks as the blank case, but the fills below
                ' also receive TextEdit24.Text.
                If GeneralSetting.IsInQueryFound("Purchase Return", ComboBoxEdit12.Text) Then
                    InTaxSubGrp = GeneralSetting.GetInTaxSubGrpQuery(LessLike, "Purchase Return", ComboBoxEdit12.Text)
                    InTaxGrp = GeneralSetting.GetInTaxGrpQuery(LessLike, "Purchase Return", ComboBoxEdit12.Text)
                    If InTaxSubGrp And InTaxGrp Then
                        TALedMastQuery.InTaxGrpSubGrpLike(EasyaccountDataSet.LedMastQuery, MyCompanyID, CurAcYear, TextEdit24.Text, False, AddLess, ComboBoxEdit12.Text, "Purchase Return", DebitType)
                    ElseIf InTaxSubGrp And Not InTaxGrp Then
                        TALedMastQuery.InTaxSubGrpLike(EasyaccountDataSet.LedMastQuery, MyCompanyID, CurAcYear, TextEdit24.Text, False, AddLess, ComboBoxEdit12.Text, "Purchase Return", DebitType)
                    ElseIf Not InTaxSubGrp And InTaxGrp Then
                        TALedMastQuery.InTaxGrpLike(EasyaccountDataSet.LedMastQuery, MyCompanyID, CurAcYear, TextEdit24.Text, False, AddLess, ComboBoxEdit12.Text, "Purchase Return", DebitType)
                    End If
                End If
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        End If
    End Sub

    Private Sub TextEdit24_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit24.KeyPress
        ' Each typed character is replaced by what TCase returns for it, given the text already
        ' entered.
        e.KeyChar = CurBalance.TCase(e.KeyChar, TextEdit24.Text)
    End Sub


    ''' <summary>
    ''' The same selection logic as in GotFocus runs on every text change, so the lookup grid is
    ''' refilled on each keystroke. A change to one of the two handlers has to be made in the other
    ''' as well.
    ''' </summary>
    Private Sub TextEdit24_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit24.TextChanged
        LedMastQueryDataGridView.Visible = True
        Dim AddLess As Boolean = False
        Dim DebitType As Boolean = False
        Dim LessLike As String = ""
        If Me.DataGridView2.Item(0, Me.DataGridView2.CurrentRow.Index).Value = "Add" Then
            AddLess = False
            DebitType = True
            LessLike = "Credit"
        ElseIf Me.DataGridView2.Item(0, Me.DataGridView2.CurrentRow.Index).Value = "Less" Then
            AddLess = True
            DebitType = False
            LessLike = "Debit"
        End If
        ' Clearing the box back to blank switches from the Like fills to the unfiltered fills,
        ' with the same Add/Less values.
        If Trim(TextEdit24.Text) = "" Then
            Try
                Dim InTaxGrp As Boolean = False
                Dim InTaxSubGrp As Boolean = False
                If GeneralSetting.IsInQueryFound("Purchase Return", ComboBoxEdit12.Text) Then
                    InTaxSubGrp = GeneralSetting.GetInTaxSubGrpQuery(LessLike, "Purchase Return", ComboBoxEdit12.Text)
                    InTaxGrp = GeneralSetting.GetInTaxGrpQuery(LessLike, "Purchase Return", ComboBoxEdit12.Text)
                    If InTaxSubGrp And InTaxGrp Then
                        TALedMastQuery.InTaxGrpSubGrp(EasyaccountDataSet.LedMastQuery, MyCompanyID, CurAcYear, False, AddLess, ComboBoxEdit12.Text, "Purchase Return", DebitType)
                    ElseIf InTaxSubGrp And Not InTaxGrp Then
                        TALedMastQuery.InTaxSubGrp(EasyaccountDataSet.LedMastQuery, MyCompanyID, CurAcYear, False, AddLess, ComboBoxEdit12.Text, "Purchase Return", DebitType)
                    ElseIf Not InTaxSubGrp And InTaxGrp Then
                        TALedMastQuery.InTaxGrp(EasyaccountDataSet.LedMastQuery, MyCompanyID, CurAcYear, False, AddLess, ComboBoxEdit12.Text, "Purchase Return", DebitType)
                    End If
                End If
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        Else
            Try
                Dim InTaxGrp As Boolean = False
                Dim InTaxSubGrp As Boolean = False
                ' The typed text is passed unchanged to the Like fills, including any leading or
                ' trailing spaces that Trim ignored in the blank check.
                If GeneralSetting.IsInQueryFound("Purchase Return", ComboBoxEdit12.Text) Then
                    InTaxSubGrp = GeneralSetting.GetInTaxSubGrpQuery(LessLike, "Purchase Return", ComboBoxEdit12.Text)
                    InTaxGrp = GeneralSetting.GetInTaxGrpQuery(LessLike, "Purchase Return", ComboBoxEdit12.Text)
                    If InTaxSubGrp And InTaxGrp Then
                        TALedMastQuery.InTaxGrpSubGrpLike(EasyaccountDataSet.LedMastQuery, MyCompanyID, CurAcYear, TextEdit24.Text, False, AddLess, ComboBoxEdit12.Text, "Purchase Return", DebitType)
                    ElseIf InTaxSubGrp And Not InTaxGrp Then
                        TALedMastQuery.InTaxSubGrpLike(EasyaccountDataSet.LedMastQuery, MyCompanyID, CurAcYear, TextEdit24.Text, False, AddLess, ComboBoxEdit12.Text, "Purchase Return", DebitType)
                    ElseIf Not InTaxSubGrp And InTaxGrp Then
                        TALedMastQuery.InTaxGrpLike(EasyaccountDataSet.LedMastQuery, MyCompanyID, CurAcYear, TextEdit24.Text, False, AddLess, ComboBoxEdit12.Text, "Purchase Return", DebitType)
                    End If
                End If
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        End If
    End Sub

End Class
