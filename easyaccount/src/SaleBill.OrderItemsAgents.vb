' Handles picking an item from a pop-up item grid into the current row of the sale bill grid. It
' fills that row with the item's ids, units, tax, discount and a price chosen by price list, price
' group or the customer's price type, and shows stock and recent prices, all read from SQL Server
' for the current company. It also drives the agent section: agent, agent-commission and bank
' ledgers are loaded into combo boxes for the current company and accounting year. Picking an
' agent stores its ledger id in AgentLedgerID, and the commission amount is worked out from a
' percentage. Shared form state (ItemMasterGridIDX, AgentLedgerID, CustomerID, MyCompanyID,
' CurAcYear, SalesBillID) decides which branch runs, and an agent can be picked only after
' LoadAgents has filled ComboBoxEdit12.
Imports System.Data
Imports System.Data.SqlClient
Imports System.Configuration
Imports System.Math
Imports CrystalDecisions.Shared
Imports DevExpress.XtraEditors


Partial Public Class SaleBill
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Reacts only to Enter or Tab. When ItemMasterGridIDX is 1, only the highlighted item code is
    ''' copied to TextEdit18. When it is 2, the highlighted item goes into the current row of
    ''' DataGridView1, repeats are rejected, and then Itemmaster is read to complete the row. Any
    ''' other ItemMasterGridIDX value does nothing.
    ''' </summary>
    Private Sub DGVPOItems_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGVPOItems.KeyDown

        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then

            If ItemMasterGridIDX = 1 Then
                ' Sends the user back to the item name cell of the bill grid, then stops Timer1
                ' and hides the status message.
                If DGVPOItems.CurrentRow IsNot Nothing Then TextEdit18.Text = DGVPOItems.Item("ItemCodeCol2", DGVPOItems.CurrentRow.Index).Value
                DataGridView1.CurrentCell = DataGridView1("ItemNameCol", DataGridView1.CurrentRow.Index)
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
            ElseIf ItemMasterGridIDX = 2 Then
                ' An empty picker grid does nothing. Otherwise the picker's current row is read as
                ' the chosen item.
                If DGVPOItems.RowCount > 0 Then
                    TextEdit19.Text = DGVPOItems.Item("ItemnameCol2", DGVPOItems.CurrentRow.Index).Value
                    DataGridView1.Item("itemcodecol", DataGridView1.CurrentRow.Index).Value = DGVPOItems.Item("ItemCodeCol2", DGVPOItems.CurrentRow.Index).Value
                    DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value = DGVPOItems.Item("ItemnameCol2", DGVPOItems.CurrentRow.Index).Value

                    'below code will make to check if we select same item again mistakely, if yes than clear it'
                    If DataGridView1.CurrentRow.Index >= 0 Then
                        ' Checks every bill row against the current one. The current row itself is
                        ' skipped because a cell's RowIndex equals r. Example: if the current row
                        ' is 3 with code A01 and name Bolt, and row 1 also holds A01 and Bolt, the
                        ' selection is undone.
                        For r As Integer = 0 To DataGridView1.RowCount - 1
                            If Not DataGridView1.CurrentRow.Index = DataGridView1.Item(1, r).RowIndex Then ' if current row not equal to compare row than ok
                                ' Columns 1 and 2 are item code and item name; a row counts as a
                                ' repeat only when both match another row.
                                If DataGridView1.Item(1, r).Value = DataGridView1.Item(1, DataGridView1.CurrentRow.Index).Value Then 'if item code equal then check item name
                                    If DataGridView1.Item(2, r).Value = DataGridView1.Item(2, DataGridView1.CurrentRow.Index).Value Then ' if item name equal then show msg same item id detect
                                        ToolStripStatusLabel1.Text = "Already Selected this ITEM NAME..! Not able to Select Same Again..!!"
                                        ' Timer1 is switched on together with the status text, and
                                        ' every normal exit of this handler switches it off again.
                                        Timer1.Enabled = True
                                        ErrorProvider1.SetError(TextEdit19, "Already Selected this ITEM NAME..! Not able to Select Same Again..!!")
                                        MessageBox.Show("Already Selected this ITEM NAME..! Not able to Select Same Again..!!", "WRONG  SELECTION..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                        ' The code and name copied above are cleared again.
                                        DataGridView1.Item(1, DataGridView1.CurrentRow.Index).Value = ""
                                        DataGridView1.Item(2, DataGridView1.CurrentRow.Index).Value = ""
                                        TextEdit19.Text = ""
                                        TextEdit19.Focus()
                                        ' Leaving here means itemidcol and all later columns keep
                                        ' whatever they held before this selection.
                                        Exit Sub
                                    End If
                                End If
                            End If
                        Next
                    End If
                    '-----------------------'

                    DataGridView1.Item("itemidcol", DataGridView1.CurrentRow.Index).Value = DGVPOItems.Item("itemidcol2", DGVPOItems.CurrentRow.Index).Value
                    ' Links the bill line to the sales order row it was picked from.
                    DataGridView1.Item("salesordidcol", DataGridView1.CurrentRow.Index).Value = DGVPOItems.Item("SalesOrdIDCol2", DGVPOItems.CurrentRow.Index).Value
                    ' The purchase price is looked up for the new item id as of the bill date in
                    ' DateEdit1.
                    DataGridView1.Item("purpricecol", DataGridView1.CurrentRow.Index).Value = GetPurchasePrice(DataGridView1.Item("itemidcol", DataGridView1.CurrentRow.Index).Value, DateEdit1.DateTime)

                    ' The multi-stock path passes item id, name and CSToDate, while the
                    ' single-stock path passes item name and code. Either result is shown as text
                    ' in LabelControl29.
                    If GeneralSetting.IsSingleStkSystem = False Then
                        LabelControl29.Text = CurStockFunctions.GetCurStock(DGVPOItems.Item("itemidcol2", DGVPOItems.CurrentRow.Index).Value, TextEdit19.Text, CompSetModule.CSToDate, False)
                    Else
                        LabelControl29.Text = SingleStock.GetSingleItemStock(DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value, DataGridView1.Item("itemcodecol", DataGridView1.CurrentRow.Index).Value, False)
                    End If

                    ' Shows this customer's last sales price for the item.
                    LabelControl43.Text = GetLastPrice(CustomerID, DataGridView1.Item("itemidcol", DataGridView1.CurrentRow.Index).Value, "Sales")

                    ' Without item descriptions, focus goes to the quantity cell, or the sub-unit
                    ' cell when sub units are used, and the description is cleared. With
                    ' descriptions, panel GroupControl10 is lined up with TextEdit19 and starts
                    ' with the row's current description.
                    If CompSetModule.UseItemDescription = False Then
                        If UseSubUnit = False Then
                            DataGridView1.CurrentCell = DataGridView1("qtyCol", DataGridView1.CurrentRow.Index)
                        Else
                            DataGridView1.CurrentCell = DataGridView1("subunitCol", DataGridView1.CurrentRow.Index)
                        End If
                        DataGridView1.Item("descriptioncol", DataGridView1.CurrentRow.Index).Value = ""
                    Else
                        GroupControl10.Visible = True
                        GroupControl10.Top = TextEdit19.Top
                        TextEdit29.Text = DataGridView1.Item("descriptioncol", DataGridView1.CurrentRow.Index).Value
                        TextEdit29.Focus()
                    End If


                    ' Makes the same decision again. With UseSubUnit True the focus set above on
                    ' subunitCol is left as is, so the outcome matches the first block.
                    If CompSetModule.UseItemDescription = False Then
                        If UseSubUnit = False Then DataGridView1.CurrentCell = DataGridView1("qtyCol", DataGridView1.CurrentRow.Index)
                        DataGridView1.Item("descriptioncol", DataGridView1.CurrentRow.Index).Value = ""
                    Else
                        GroupControl10.Visible = True
                        GroupControl10.Top = TextEdit19.Top

                        TextEdit29.Text = DataGridView1.Item("descriptioncol", DataGridView1.CurrentRow.Index).Value
                        TextEdit29.Focus()
                    End If

                    ' The picker is hidden before the database read, so it stays hidden even when
                    ' the item lookup below fails.
                    DGVPOItems.Visible = False
                    Dim connectionString As String = ConfigurationManager.AppSettings("MyConnectionString")
                    Using cn As SqlConnection = New SqlConnection(connectionString)
                        cn.Open()


                        With DataGridView1
                            ' The item must match on id, code and name together for this company.
                            ' A mismatch in any of them returns no row and takes the error branch
                            ' further down.
                            Dim sSQL As String = "SELECT * FROM Itemmaster WHERE itemid=@itemid and itemcode=@itemcode and itemname=@itemname and  CompID =" & MyCompanyID

                            Dim objCmd As New SqlCommand(sSQL, cn)
                            objCmd.Parameters.AddWithValue("@itemid", .Item("itemidcol", .CurrentRow.Index).Value)
                            objCmd.Parameters.AddWithValue("@itemcode", .Item("itemcodecol", .CurrentRow.Index).Value & "")
                            objCmd.Parameters.AddWithValue("@itemname", .Item("itemnamecol", .CurrentRow.Index).Value & "")
                            Dim dr As SqlDataReader = objCmd.ExecuteReader()
                            If dr.HasRows Then
                                dr.Read()

                                ' Defaults are reset only when the item differs from olditemidcol.
                                ' Example: old id 12 and new id 15 resets units, godown, free qty,
                                ' discount and price, while picking 12 again keeps the rate
                                ' already typed. The unit and tax columns after this block are
                                ' refreshed in both cases.
                                If .Item("olditemidcol", .CurrentRow.Index).Value <> .Item("itemidcol", .CurrentRow.Index).Value Then 'if change of item than set default rate etc else skip for same item rate
                                    ' The quantity unit and the price unit both start from the
                                    ' item's purper value.
                                    .Item("qtyunitcol", .CurrentRow.Index).Value = dr.Item("purper")
                                    .Item("priceunitcol", .CurrentRow.Index).Value = dr.Item("purper")
                                    ' A blank godown becomes id 0 with an empty name, and a godown
                                    ' already chosen on the row is kept.
                                    If Trim(.Item("godidcol", .CurrentRow.Index).Value) = "" Then
                                        .Item("godidcol", .CurrentRow.Index).Value = 0
                                        .Item("godnamecol", .CurrentRow.Index).Value = ""
                                    End If
                                    .Item("freecol", .CurrentRow.Index).Value = 0

                                    'PRICE entry by label -- THIS IS LAST PURCHASE  PRICE getting here ..SAME AS ITEM MASTER SET PURCHASE RATE AS LAST RATE.
                                    If dr.Item("purchaserate") > 0 Then
                                        ' A positive purchaserate in Itemmaster is shown with 2
                                        ' decimals. Otherwise the price from the newest purchase
                                        ' bill (by PurchaseDate) is used, and with no purchase
                                        ' bill the label keeps its old text.
                                        LabelControl51.Text = FormatNumber(dr.Item("purchaserate"), 2)
                                    Else
                                        Dim cmd As New SqlClient.SqlCommand("SELECT TOP 1 PurBillDetail.Price " & _
                                                                               "FROM PurBillDetail INNER JOIN " & _
                                                                               "PurBillMain ON PurBillDetail.PurBillID = PurBillMain.PurBillID " & _
                                                                               "WHERE (PurBillDetail.CompID = " & MyCompanyID & ") AND (PurBillDetail.ItemID =@itemid) ORDER BY PurBillMain.PurchaseDate DESC", cn)
                                        cmd.Parameters.AddWithValue("@itemid", .Item("itemidcol", .CurrentRow.Index).Value)
                                        Dim rd As SqlClient.SqlDataReader = cmd.ExecuteReader(CommandBehavior.CloseConnection)
                                        With rd
                                            If .HasRows = True Then
                                                .Read()
                                                LabelControl51.Text = FormatNumber(rd.Item("price"), 2)
                                            End If
                                        End With
                                    End If


                                    '-------------

                                    If CompSetModule.UsePartyDisPer = True Then
                                        ' The party's discount CustDisPer overrides the item's
                                        ' disper when UsePartyDisPer is on.
                                        .Item("discol", .CurrentRow.Index).Value = CustDisPer
                                    Else
                                        .Item("discol", .CurrentRow.Index).Value = dr.Item("disper")
                                    End If

                                    ' Price sources are tried in order: the price list number in
                                    ' ComboBoxEdit19 when above 0, then PriceGrp when not "None",
                                    ' then the customer's price type. Example: with list 2 and a
                                    ' row found, a customer of type "Sales Price" gets price and
                                    ' one of type "MRP Price" gets mrp. Any other type leaves
                                    ' pricecol unchanged, and with no list row the item's
                                    ' Salesrate is used.
                                    If Val(ComboBoxEdit19.Text) > 0 Then
                                        Dim cmd As New SqlClient.SqlCommand("SELECT price, mrp FROM pricelist where pricelistno=" & CInt(ComboBoxEdit19.Text) & " and compid=" & MyCompanyID & " and itemid=" & CInt(.Item("itemidcol", .CurrentRow.Index).Value), cn)
                                        Dim rd As SqlClient.SqlDataReader = cmd.ExecuteReader(CommandBehavior.CloseConnection)
                                        If rd.HasRows = True Then
                                            rd.Read()
                                            Dim cmd2 As New SqlClient.SqlCommand("SELECT pricetype FROM partymast WHERE partyid=" & CustomerID, cn)
                                            Dim rd2 As SqlClient.SqlDataReader = cmd2.ExecuteReader(CommandBehavior.CloseConnection)
                                            If rd2.HasRows = True Then
                                                rd2.Read()
                                                If rd2.Item("pricetype") = "Sales Price" Then
                                                    .Item("pricecol", .CurrentRow.Index).Value = Format(rd.Item("price"), CSGenDecNos)
                                                ElseIf rd2.Item("pricetype") = "MRP Price" Then
                                                    .Item("pricecol", .CurrentRow.Index).Value = Format(rd.Item("mrp"), CSGenDecNos)
                                                End If
                                            End If
                                        Else
                                            .Item("pricecol", .CurrentRow.Index).Value = Format(dr.Item("Salesrate"), CSGenDecNos)
                                        End If
                                    ElseIf PriceGrp <> "None" Then

                                        ' The sales price group row must match the group name plus
                                        ' item id, code and name. With no match the item's
                                        ' Salesrate is used.
                                        Dim sSQL2 As String = "SELECT price FROM Salespricegroup WHERE groupname=@groupname" & " and itemid=@itemid and itemcode=@itemcode and itemname=@itemname and  CompID =" & MyCompanyID
                                        Dim objCmd2 As New SqlCommand(sSQL2, cn)
                                        objCmd2.Parameters.AddWithValue("@groupname", PriceGrp & "")
                                        objCmd2.Parameters.AddWithValue("@itemid", .Item("itemidcol", .CurrentRow.Index).Value)
                                        objCmd2.Parameters.AddWithValue("@itemcode", .Item("itemcodecol", .CurrentRow.Index).Value & "")
                                        objCmd2.Parameters.AddWithValue("@itemname", .Item("itemnamecol", .CurrentRow.Index).Value & "")
                                        Dim dr2 As SqlDataReader = objCmd2.ExecuteReader()
                                        If dr2.HasRows Then
                                            dr2.Read()
                                            .Item("pricecol", .CurrentRow.Index).Value = Format(dr2.Item("price"), CSGenDecNos)
                                        Else
                                            .Item("pricecol", .CurrentRow.Index).Value = Format(dr.Item("Salesrate"), CSGenDecNos)
                                        End If
                                    Else
                                        ' Without a price list or price group, the customer's
                                        ' pricetype maps to purchaserate, salesrate or mrp. A type
                                        ' not listed leaves pricecol unchanged, and a missing
                                        ' party row falls back to salesrate.
                                        Dim cmd2 As New SqlClient.SqlCommand("SELECT pricetype FROM partymast WHERE partyid=" & CustomerID, cn)
                                        Dim rd2 As SqlClient.SqlDataReader = cmd2.ExecuteReader(CommandBehavior.CloseConnection)
                                        If rd2.HasRows = True Then
                                            rd2.Read()
                                            If rd2.Item("pricetype") = "Purchase Price" Then
                                                .Item("pricecol", .CurrentRow.Index).Value = Format(dr.Item("purchaserate"), CSGenDecNos)
                                            ElseIf rd2.Item("pricetype") = "Sales Price" Then
                                                .Item("pricecol", .CurrentRow.Index).Value = Format(dr.Item("salesrate"), CSGenDecNos)
                                            ElseIf rd2.Item("pricetype") = "MRP Price" Then
                                                .Item("pricecol", .CurrentRow.Index).Value = Format(dr.Item("mrp"), CSGenDecNos)
                                            End If
                                        Else
                                            .Item("pricecol", .CurrentRow.Index).Value = Format(dr.Item("salesrate"), CSGenDecNos)
                                        End If
                                    End If
                                End If
                                ' Unit, decimal and unit-type columns are refreshed on every
                                ' selection, including reselecting the same item.
                                .Item("mainunitcol", .CurrentRow.Index).Value = dr.Item("mainunit")
                                .Item("innerunitcol", .CurrentRow.Index).Value = dr.Item("innerunit")
                                .Item("unitnoscol", .CurrentRow.Index).Value = dr.Item("unitnos")
                                .Item("decplacecol", .CurrentRow.Index).Value = dr.Item("decimal")
                                .Item("unittypecol", .CurrentRow.Index).Value = dr.Item("unittype")
                                '--- option ---'
                                .Item("salespercol", .CurrentRow.Index).Value = dr.Item("salesper")
                                ' With sales tax switched off the row gets VAT 0.00 and duty type
                                ' Exempt, whatever the item master holds.
                                If CompSetModule.UseSalesTax = True Then
                                    .Item("vatpercol", .CurrentRow.Index).Value = dr.Item("vatper")
                                    .Item("dutytypecol", .CurrentRow.Index).Value = dr.Item("dutytype")
                                Else
                                    .Item("vatpercol", .CurrentRow.Index).Value = "0.00"
                                    .Item("dutytypecol", .CurrentRow.Index).Value = "Exempt"
                                End If
                                '--- option ---'
                                TextEdit20.Properties.Mask.EditMask = CurBalance.TextMask(dr.Item("decimal"))
                                ' The entry masks of both TextEdit20 and TextEdit21 follow the
                                ' item's decimal places through CurBalance.TextMask.
                                TextEdit21.Properties.Mask.EditMask = CurBalance.TextMask(dr.Item("decimal"))

                            Else
                                ' Runs when no Itemmaster row matches. The user is sent back to
                                ' the item name cell, and the code, name and ids already written
                                ' to the row stay there.
                                MsgBox("Please RESTORE THIS ITEM AGAIN IN ITEM MASTER..!!", MsgBoxStyle.Critical, "CURREPT IN ITEM MASTER..!?")
                                DataGridView1.CurrentCell = DataGridView1("itemnameCol", DataGridView1.CurrentRow.Index)
                                Timer1.Enabled = False
                                ToolStripStatusLabel1.Visible = False
                                Exit Sub
                            End If
                        End With
                    End Using
                    ' Normal end of a successful pick: stops the timer, hides the status text and
                    ' keeps the picker hidden.
                    Timer1.Enabled = False
                    ToolStripStatusLabel1.Visible = False
                    DGVPOItems.Visible = False
                End If
            End If
        End If
    End Sub




    ''' <summary>
    ''' Clears the four combo boxes 13 to 16. ComboBoxEdit13 is the one focused when GroupControl9
    ''' is shown for a different sales company.
    ''' </summary>
    Private Sub SimpleButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton5.Click
        ComboBoxEdit13.Text = ""
        ComboBoxEdit14.Text = ""
        ComboBoxEdit15.Text = ""
        ComboBoxEdit16.Text = ""
    End Sub

    Private Sub ComboBoxEdit12_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit12.GotFocus
        ' Opens the agent list as soon as the box gets focus.
        ComboBoxEdit12.ShowPopup()
    End Sub

    Private Sub ComboBoxEdit12_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit12.KeyDown

        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then

            ' Enter or Tab moves on from the agent to the commission percentage.
            TextEdit15.Focus()

        End If
    End Sub

    Private Sub ComboBoxEdit12_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit12.SelectedIndexChanged

        Dim LL As LedList
        ' A cleared selection exits early, so AgentLedgerID keeps its previous value.
        If ComboBoxEdit12.SelectedIndex < 0 Then Exit Sub
        LL = ComboBoxEdit12.Properties.Items(ComboBoxEdit12.SelectedIndex)
        ' Each entry is a LedList added by LoadAgents, and its ItemData holds the ledger id.
        AgentLedgerID = LL.ItemData


    End Sub

    ''' <summary>
    ''' With an agent chosen (AgentLedgerID above 0), the commission percentage is checked and the
    ''' amount worked out. With no agent, the commission fields are skipped and focus moves to the
    ''' next section of the bill.
    ''' </summary>
    Private Sub TextEdit15_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit15.KeyDown

        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If AgentLedgerID > 0 Then
                ' A negative percentage is rejected and reset to 0.00. Zero is accepted.
                If Val(TextEdit15.Text) < 0 Then
                    ToolStripStatusLabel1.Text = "Please Type AGENT COMMISSION PERCENTAGE..!!"
                    Timer1.Enabled = True
                    XtraMessageBox.Show("Please Type AGENT COMMISSION PERCENTAGE..!!", "AGENT COMMISSION..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    TextEdit15.Text = "0.00"
                    TextEdit15.Focus()
                    Exit Sub
                Else

                    ' The percentage is normalised to 2 decimals before it is used in the
                    ' calculation.
                    TextEdit15.Text = FormatNumber(Val(TextEdit15.Text), 2)

                    ' The amount is computed only for a new bill (SalesBillID 0), so editing a
                    ' saved bill keeps its stored commission. Example: 2.50 percent of 10000 in
                    ' Label1 gives 250, formatted with CSGenDecNos.
                    If SalesBillID = 0 Then
                        TextEdit16.Text = Format(((CDec(TextEdit15.Text) * CDec(Label1.Text)) / 100), CSGenDecNos)
                    End If

                    TextEdit16.Focus()
                    Timer1.Enabled = False
                    ToolStripStatusLabel1.Visible = False
                    Exit Sub

                End If

            Else

                ' Focus routing without an agent: when XtraTabPage1 is visible, the third tab is
                ' selected and TextEdit8 is focused. Otherwise an Excise bill opens GroupControl6,
                ' a different sales company opens GroupControl9, and anything else opens
                ' GroupControl5 with SimpleButton1 focused.
                If XtraTabPage1.PageVisible = True Then
                    'Yes
                    XtraTabControl1.SelectedTabPageIndex = 2
                    TextEdit8.Focus()
                    Exit Sub
                Else
                    If ComboBoxEdit11.Text = "Excise" Then
                        GroupControl6.Visible = True
                        DateEdit2.Focus()
                        Exit Sub
                    Else
                        If CSUseDiffSalesCompany = True Then
                            GroupControl9.Visible = True
                            ComboBoxEdit13.Focus()
                        Else
                            GroupControl9.Visible = False
                            GroupControl5.Visible = True
                            SimpleButton1.Focus()
                        End If
                    End If

                End If
            End If

        End If

    End Sub


    ''' <summary>
    ''' Fills ComboBoxEdit12 with active ledgers of group Agents under subgroup Sundry Payable for
    ''' this company. A ledger is listed only if it has a LedgerMastYear row for CurAcYear, and the
    ''' list is sorted by name.
    ''' </summary>
    Private Sub LoadAgents()
        Dim connectionString As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using cn As SqlConnection = New SqlConnection(connectionString)
            cn.Open()

            Dim cmdstring As String = "SELECT LedgerMast.LedgerName, GrpMast.SubGroup," & _
                                      " LedgerMast.LedgerID FROM LedgerMast INNER JOIN GrpMast" & _
                                      " ON LedgerMast.GroupID = GrpMast.GroupID INNER JOIN LedgerMastYear ON" & _
                                      " LedgerMast.LedgerID = LedgerMastYear.LedgerID WHERE (GrpMast.SubGroup IN" & _
                                      " ('Sundry Payable')) AND (GrpMast.GroupName IN ('Agents')) AND (LedgerMast.Active" & _
                                      " = 'True') AND (LedgerMast.CompID = " & MyCompanyID & ") and (LedgerMastYear.Year = @year) ORDER BY LedgerMast.LedgerName"

            Dim cmd1 As New SqlClient.SqlCommand(cmdstring, cn)
            ' The accounting year is passed as a string parameter.
            cmd1.Parameters.AddWithValue("@year", CurAcYear & "")


            Dim dr1 As SqlClient.SqlDataReader = cmd1.ExecuteReader
            ' The list is cleared first so repeated loads do not duplicate entries. A query with
            ' no rows leaves the combo empty.
            ComboBoxEdit12.Properties.Items.Clear()
            With dr1
                If .HasRows = True Then
                    Dim LL As LedList
                    Do While dr1.Read
                        ' Each entry pairs the ledger name shown to the user with its ledger id,
                        ' which selection handlers read back as ItemData.
                        LL = New LedList(dr1.Item("ledgername"), dr1.Item("ledgerid"))
                        ComboBoxEdit12.Properties.Items.Add(LL)
                    Loop
                End If
            End With
        End Using
    End Sub

    ''' <summary>
    ''' Same pattern as LoadAgents, but it fills ComboBoxEdit17 with Agent Commission ledgers under
    ''' Indirect Expenses.
    ''' </summary>
    Private Sub LoadAgentCommissionLedgers()
        Dim connectionString As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using cn As SqlConnection = New SqlConnection(connectionString)
            cn.Open()

            Dim cmdstring As String = "SELECT LedgerMast.LedgerName, GrpMast.SubGroup," & _
                                      " LedgerMast.LedgerID FROM LedgerMast INNER JOIN GrpMast" & _
                                      " ON LedgerMast.GroupID = GrpMast.GroupID INNER JOIN LedgerMastYear ON" & _
                                      " LedgerMast.LedgerID = LedgerMastYear.LedgerID WHERE (GrpMast.SubGroup IN" & _
                                      " ('Indirect Expenses')) AND (GrpMast.GroupName IN" & _
                                      " ('Agent Commission')) AND (LedgerMast.Active" & _
                                      " = 'True') AND (LedgerMast.CompID = " & MyCompanyID & ") AND (LedgerMastYear.Year = @year) ORDER BY LedgerMast.LedgerName"

            Dim cmd1 As New SqlClient.SqlCommand(cmdstring, cn)
            cmd1.Parameters.AddWithValue("@year", CurAcYear & "")


            Dim dr1 As SqlClient.SqlDataReader = cmd1.ExecuteReader
            ComboBoxEdit17.Properties.Items.Clear()
            With dr1
                If .HasRows = True Then
                    Dim LL As LedList
                    Do While dr1.Read
                        LL = New LedList(dr1.Item("ledgername"), dr1.Item("ledgerid"))
                        ComboBoxEdit17.Properties.Items.Add(LL)
                    Loop
                End If
            End With
        End Using
    End Sub


    ''' <summary>
    ''' Fills ComboBoxEdit18 with active ledgers of subgroup Bank Accounts for this company and
    ''' year. Unlike the agent queries there is no group-name filter, so every group under that
    ''' subgroup is included.
    ''' </summary>
    Private Sub LoadBankNames()
        Dim connectionString As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using cn As SqlConnection = New SqlConnection(connectionString)
            cn.Open()

            Dim cmdstring As String = "SELECT LedgerMast.LedgerName, GrpMast.SubGroup," & _
                                      " LedgerMast.LedgerID FROM LedgerMast INNER JOIN GrpMast" & _
                                      " ON LedgerMast.GroupID = GrpMast.GroupID INNER JOIN LedgerMastYear ON" & _
                                      " LedgerMast.LedgerID = LedgerMastYear.LedgerID WHERE" & _
                                      " (GrpMast.SubGroup IN ('Bank Accounts')) AND (LedgerMast.Active" & _
                                      " = 'True') AND (LedgerMast.CompID = " & MyCompanyID & ") AND (LedgerMastYear.Year = @year) ORDER BY LedgerMast.LedgerName"

            Dim cmd1 As New SqlClient.SqlCommand(cmdstring, cn)
            cmd1.Parameters.AddWithValue("@year", CurAcYear & "")


            Dim dr1 As SqlClient.SqlDataReader = cmd1.ExecuteReader
            ComboBoxEdit18.Properties.Items.Clear()
            With dr1
                If .HasRows = True Then
                    Dim LL As LedList
                    Do While dr1.Read
                        LL = New LedList(dr1.Item("ledgername"), dr1.Item("ledgerid"))
                        ComboBoxEdit18.Properties.Items.Add(LL)
                    Loop
                End If
            End With
        End Using
    End Sub


    ''' <summary>
    ''' Opens the commission ledger list as soon as the box gets focus.
    ''' </summary>
    Private Sub ComboBoxEdit17_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit17.GotFocus
        ComboBoxEdit17.ShowPopup()
    End Sub

End Class
