' Handles keys pressed in the item-name box of the sale bill form. It moves the user between that
' box, the item picker grids and the bill grid, and fills the current bill row from the picked
' item. Arrow keys hand focus to the picker that matches the bill type in ComboBoxEdit10. Enter or
' Tab on an empty box asks whether item selection is finished and, if so, moves to the add/less
' grid. Otherwise Enter or Tab copies code and name from the picker's current row and rejects a
' code-and-name pair already on the bill. It then reads the Itemmaster row for units, tax,
' discount and price, taking price from the numbered price list in ComboBoxEdit19, then the price
' group in PriceGrp, then the party's price type applied to the item master rates.
Imports easyaccount.CurBalance
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports easyaccount.CompSetModule
Imports easyaccount.CurStockFunctions
Imports easyaccount.SingleStock
Imports easyaccount.RetailModule
Imports System.Data.SqlClient
Imports System.Configuration

Partial Public Class SaleBill
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Only one branch acts per press, because the arrow branch and the Enter/Tab branch test
    ''' different keys. The picker's current row must already point at the wanted item before Enter
    ''' or Tab is pressed, since every value copied into DataGridView1 is read from
    ''' DGVItemMaster.CurrentRow or DGVPOItems.CurrentRow. The bill row written to is always
    ''' DataGridView1.CurrentRow, and it is assumed to exist. CustomerID, PriceGrp, MyCompanyID and
    ''' the Use* flags are read from form or module state and are not set here.
    ''' </summary>
    Private Sub TextEdit19_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit19.KeyDown

        ' The picker is chosen by the exact text of ComboBoxEdit10. Any text other than "Direct
        ' Bill" sends focus to the PO picker, even when no bill type has been chosen yet.
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Up Then
            If ComboBoxEdit10.Text = "Direct Bill" Then
                If DGVItemMaster.RowCount > 0 Then
                    ItemMasterGridIDX = 2
                    DGVItemMaster.Focus()
                Else
                    ' With an empty picker there is nothing to move into, so focus is put back in
                    ' the box and the arrow key has no visible effect.
                    TextEdit19.Focus()
                End If
            Else
                If DGVPOItems.RowCount > 0 Then
                    ItemMasterGridIDX = 2
                    DGVPOItems.Focus()
                Else
                    TextEdit19.Focus()
                End If
            End If
        End If

        ' Enter and Tab share one path. An empty box finishes item entry, and a non-empty box
        ' commits the picker's current item into the bill row that is current in DataGridView1.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' Trim makes a box holding only spaces count as empty, so it takes the finish path
            ' rather than a lookup.
            If Trim(TextEdit19.Text) = "" Then
                ' The prompt appears only when the bill grid has more than one row. For example,
                ' two items plus the blank entry row give RowCount 3 and the prompt shows. A lone
                ' row gives RowCount 1, so focus simply returns to the box.
                If DataGridView1.RowCount > 1 Then
                    Dim result As MsgBoxResult = MsgBox("Are You FINISHED ITEM SELECTION..!!", MsgBoxStyle.YesNo, "FINISH..?!")
                    If result = MsgBoxResult.Yes Then
                        ' Yes removes the current row, the one the empty box was entering, so the
                        ' finished bill holds no blank line. CurrentCell is then cleared so the
                        ' bill grid keeps no selected cell.
                        DataGridView1.Rows.RemoveAt(DataGridView1.CurrentRow.Index)
                        DataGridView1.CurrentCell = Nothing
                        ' The next step puts the cursor in row 0 of DataGridView2. On a grid with
                        ' no rows that lookup would throw, so one row is added first.
                        If DataGridView2.RowCount = 0 Then
                            DataGridView2.Rows.Add()
                        End If
                        DataGridView2.CurrentCell = DataGridView2.Item("addlesscol", 0)
                        ' Both pickers are hidden whatever the bill type, since item selection is
                        ' over.
                        DGVItemMaster.Visible = False
                        DGVPOItems.Visible = False
                    Else
                        TextEdit19.Focus()
                        Exit Sub
                    End If
                Else
                    TextEdit19.Focus()
                    Exit Sub
                End If
            Else
                ' Direct bills pick from the item master list. When that picker has no rows, Enter
                ' or Tab does nothing at all here, not even moving focus.
                If ComboBoxEdit10.Text = "Direct Bill" Then
                    If DGVItemMaster.RowCount > 0 Then
                        Dim I As Int32
                        ' Code and name are written into the bill row first. The duplicate check
                        ' below compares columns 1 and 2 by index, so it only sees this selection
                        ' if those are the cells just filled.
                        TextEdit19.Text = DGVItemMaster.Item("ItemnameCol1", DGVItemMaster.CurrentRow.Index).Value
                        DataGridView1.Item("itemcodecol", DataGridView1.CurrentRow.Index).Value = DGVItemMaster.Item("ItemCodeCol1", DGVItemMaster.CurrentRow.Index).Value
                        DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value = DGVItemMaster.Item("ItemnameCol1", DGVItemMaster.CurrentRow.Index).Value
                        ' The check runs for every current row, row 0 included, so a selection made
                        ' on the first row is compared with other rows too.
                        If DataGridView1.CurrentRow.Index >= 0 Then
                            For I = 0 To DataGridView1.RowCount - 1
                                ' This skips the current row itself. A row counts as a duplicate
                                ' only when both column 1 and column 2 match.
                                If DataGridView1.CurrentRow.Index <> DataGridView1(1, I).RowIndex Then
                                    ' Example: rows 0 and 1 hold code A1 with name Pen. Picking A1
                                    ' / Pen again on row 2 matches row 0 at I = 0 and is rejected,
                                    ' while A1 with name Pencil matches no row and passes.
                                    If DataGridView1(1, I).Value = DataGridView1.Item(1, DataGridView1.CurrentRow.Index).Value Then
                                        If DataGridView1(2, I).Value = DataGridView1.Item(2, DataGridView1.CurrentRow.Index).Value Then
                                            ' The status label, the timer, the error icon and a
                                            ' message box all flag the rejection. The timer and
                                            ' label are switched off again only when a later
                                            ' commit succeeds or finds the item missing.
                                            ToolStripStatusLabel1.Text = "Already Selected this ITEM NAME..! Not able to Select Same Again..!!"
                                            Timer1.Enabled = True
                                            ErrorProvider1.SetError(TextEdit19, "Already Selected this ITEM NAME..! Not able to Select Same Again..!!")
                                            MessageBox.Show("Already Selected this ITEM NAME..! Not able to Select Same Again..!!", "WRONG  SELECTION..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                            ' On a duplicate, columns 1 and 2 and the box are
                                            ' cleared. The id, price and unit columns are written
                                            ' after this loop, so a rejected pick never reaches
                                            ' them.
                                            DataGridView1.Item(1, DataGridView1.CurrentRow.Index).Value = ""
                                            DataGridView1.Item(2, DataGridView1.CurrentRow.Index).Value = ""
                                            TextEdit19.Text = ""
                                            TextEdit19.Focus()
                                            Exit Sub
                                        End If
                                    End If
                                End If
                            Next
                        End If

                        ' The id, sales order id and purchase price are written only after the
                        ' duplicate check passes. Direct bills get sales order id 0, while PO
                        ' bills copy it from the PO picker. GetPurchasePrice reads the item id
                        ' back from the cell just filled, together with the bill date, so
                        ' itemidcol must be set before this call.
                        DataGridView1.Item("itemidcol", DataGridView1.CurrentRow.Index).Value = DGVItemMaster.Item("itemidcol1", DGVItemMaster.CurrentRow.Index).Value
                        DataGridView1.Item("salesordidcol", DataGridView1.CurrentRow.Index).Value = 0
                        DataGridView1.Item("purpricecol", DataGridView1.CurrentRow.Index).Value = GetPurchasePrice(CInt(DataGridView1.Item("itemidcol", DataGridView1.CurrentRow.Index).Value), DateEdit1.DateTime)
                        ' With descriptions off, the cursor goes to the quantity cell, or to the
                        ' sub-unit cell when sub units are used, and any old description is
                        ' blanked. With descriptions on, the description panel is shown level with
                        ' the box and preloaded with the row's current description for editing.
                        If UseItemDescription = False Then
                            If UseSubUnit = False Then
                                DataGridView1.CurrentCell = DataGridView1.Item("qtyCol", DataGridView1.CurrentRow.Index)
                            Else
                                DataGridView1.CurrentCell = DataGridView1.Item("subunitCol", DataGridView1.CurrentRow.Index)
                            End If
                            DataGridView1.Item("descriptioncol", DataGridView1.CurrentRow.Index).Value = ""
                        Else
                            GroupControl10.Visible = True
                            GroupControl10.Top = TextEdit19.Top
                            TextEdit29.Text = DataGridView1.Item("descriptioncol", DataGridView1.CurrentRow.Index).Value
                            TextEdit29.Focus()
                        End If
                        'check single item stock
                        If IsSingleStkSystem = False Then
                            ' The stock label comes from one of two functions. The per-item one
                            ' takes the picker's id and the box text up to CSToDate. The
                            ' single-stock one takes name and code from the bill row.
                            LabelControl29.Text = GetCurStock(CInt(DGVItemMaster.Item("itemidcol1", DGVItemMaster.CurrentRow.Index).Value), TextEdit19.Text, CSToDate, False)
                        Else
                            LabelControl29.Text = GetSingleItemStock(DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value, DataGridView1.Item("itemcodecol", DataGridView1.CurrentRow.Index).Value, False)
                        End If
                        ' LabelControl43 shows the result of GetLastPrice for this customer and
                        ' the id just stored in the bill row, with "Sales" passed as the third
                        ' argument.
                        LabelControl43.Text = GetLastPrice(CustomerID, CInt(DataGridView1.Item("itemidcol", DataGridView1.CurrentRow.Index).Value), "Sales")
                        DGVItemMaster.Visible = False
                        Dim cn1 As SqlClient.SqlConnection
                        Dim cm1 As SqlClient.SqlCommand
                        Dim dr1 As SqlClient.SqlDataReader
                        Dim sql As String
                        ' The connection string is read from the MyConnectionString app setting on
                        ' every commit. One connection serves every query below and is disposed in
                        ' the Finally block, whether the lookup succeeds, exits early or throws.
                        Dim MyConnectionString As String = ConfigurationManager.AppSettings("MyConnectionString")

                        cn1 = New SqlClient.SqlConnection(MyConnectionString)
                        Try
                            cn1.Open()
                            With DataGridView1
                                ' The item master row must match id, code and name together,
                                ' within the current company. If any of them differs, the item is
                                ' treated as missing. Appending "" turns a Nothing cell into an
                                ' empty string, so the parameter always gets a string value.
                                sql = "SELECT * FROM Itemmaster WHERE itemid=@itemid and itemcode=@itemcode and itemname=@itemname and  CompID =" & MyCompanyID
                                cm1 = New SqlClient.SqlCommand(sql, cn1)
                                cm1.Parameters.AddWithValue("@itemid", .Item("itemidcol", .CurrentRow.Index).Value)
                                cm1.Parameters.AddWithValue("@itemcode", .Item("itemcodecol", .CurrentRow.Index).Value & "")
                                cm1.Parameters.AddWithValue("@itemname", .Item("itemnamecol", .CurrentRow.Index).Value & "")
                                dr1 = cm1.ExecuteReader()
                                ' An empty result goes to the Else branch below, which asks the
                                ' user to restore the item and leaves the handler.
                                If dr1.HasRows = True Then
                                    dr1.Read()
                                    ' Price, units of quantity and price, godidcol defaults,
                                    ' purchase price label, free quantity and discounts are set
                                    ' only when olditemidcol differs from the new id. When they
                                    ' are equal, those cells keep whatever they already hold. The
                                    ' unit, decimal and tax fields after this block are refreshed
                                    ' in either case.
                                    If .Item("olditemidcol", .CurrentRow.Index).Value <> .Item("itemidcol", .CurrentRow.Index).Value Then
                                        ' In a direct bill both the quantity unit and the price
                                        ' unit start from the item's Salesper value.
                                        .Item("qtyunitcol", .CurrentRow.Index).Value = dr1("Salesper")
                                        .Item("priceunitcol", .CurrentRow.Index).Value = dr1("Salesper")
                                        ' A blank godidcol gets id 0 and an empty godnamecol. A
                                        ' value already in the cell is kept as it is.
                                        If Trim(.Item("godidcol", .CurrentRow.Index).Value) = "" Then
                                            .Item("godidcol", .CurrentRow.Index).Value = 0
                                            .Item("godnamecol", .CurrentRow.Index).Value = ""
                                        End If
                                        'get purchase price
                                        If dr1("purchaserate") > 0 Then
                                            LabelControl51.Text = FormatNumber(dr1("purchaserate"), 2)
                                        Else
                                            Dim cm As SqlClient.SqlCommand
                                            Dim dr As SqlClient.SqlDataReader
                                            Dim Sql1 As String = "SELECT TOP 1 PurBillDetail.Price FROM PurBillDetail INNER JOIN PurBillMain ON " _
                                               & "PurBillDetail.PurBillID = PurBillMain.PurBillID WHERE (PurBillDetail.CompID = " & MyCompanyID _
                                                & ") AND (PurBillDetail.ItemID =@itemid" _
                                                & ") ORDER BY PurBillMain.PurchaseDate DESC"
                                            cm = New SqlClient.SqlCommand(Sql1, cn1)
                                            cm.Parameters.AddWithValue("@itemid", .Item("itemidcol", .CurrentRow.Index).Value)
                                            dr = cm.ExecuteReader(CommandBehavior.CloseConnection)
                                            With dr
                                                If .HasRows = True Then
                                                    .Read()
                                                    LabelControl51.Text = FormatNumber(dr("price"), 2)
                                                End If
                                            End With
                                        End If
                                        'update price from price list
                                        If Val(ComboBoxEdit19.Text) > 0 Then
                                            Dim cm2 As SqlClient.SqlCommand
                                            Dim cm3 As SqlClient.SqlCommand
                                            Dim dr2 As SqlClient.SqlDataReader
                                            Dim dr3 As SqlClient.SqlDataReader
                                            cm2 = New SqlClient.SqlCommand("SELECT price, mrp FROM pricelist where pricelistno=" & CInt(ComboBoxEdit19.Text) & " and compid=" & MyCompanyID & " and itemid=" & CInt(.Item("itemidcol", .CurrentRow.Index).Value), cn1)
                                            dr2 = cm2.ExecuteReader(CommandBehavior.CloseConnection)
                                            ' A price list row sets the price only through the
                                            ' party's price type: "Sales Price" takes the list
                                            ' price and "MRP Price" the list MRP. Any other type,
                                            ' or a missing party row, leaves pricecol as it was.
                                            ' Without a price list row for this item, the item
                                            ' master Salesrate is used.
                                            If dr2.HasRows = True Then
                                                dr2.Read()
                                                cm3 = New SqlClient.SqlCommand("SELECT pricetype FROM partymast WHERE partyid=" & CustomerID, cn1)
                                                dr3 = cm3.ExecuteReader(CommandBehavior.CloseConnection)
                                                If dr3.HasRows = True Then
                                                    dr3.Read()
                                                    If dr3("pricetype") = "Sales Price" Then
                                                        .Item("pricecol", .CurrentRow.Index).Value = Format(dr2("price"), CSGenDecNos)
                                                    ElseIf dr3("pricetype") = "MRP Price" Then
                                                        .Item("pricecol", .CurrentRow.Index).Value = Format(dr2("mrp"), CSGenDecNos)
                                                    End If
                                                End If
                                            Else
                                                .Item("pricecol", .CurrentRow.Index).Value = Format(dr1("Salesrate"), CSGenDecNos)
                                            End If
                                        Else
                                            'get sales price from Price Group
                                            If PriceGrp <> "None" Then
                                                sql = "SELECT price FROM Salespricegroup WHERE groupname=@groupname and itemid=@itemid and itemcode=@itemcode and itemname=@itemname and  CompID =" & MyCompanyID
                                                Dim cm As New SqlClient.SqlCommand(sql, cn1)
                                                cm.Parameters.AddWithValue("@groupname", If(PriceGrp, ""))
                                                cm.Parameters.AddWithValue("@itemid", .Item("itemidcol", .CurrentRow.Index).Value)
                                                cm.Parameters.AddWithValue("@itemcode", .Item("itemcodecol", .CurrentRow.Index).Value & "")
                                                cm.Parameters.AddWithValue("@itemname", .Item("itemnamecol", .CurrentRow.Index).Value & "")
                                                Dim dr As SqlClient.SqlDataReader = cm.ExecuteReader()
                                                If dr.HasRows = True Then
                                                    dr.Read()
                                                    .Item("pricecol", .CurrentRow.Index).Value = Format(dr("price"), CSGenDecNos)
                                                Else
                                                    .Item("pricecol", .CurrentRow.Index).Value = Format(dr1("Salesrate"), CSGenDecNos)
                                                End If
                                            Else
                                                ' With neither price list nor group, the party's
                                                ' price type chooses the item master rate. "Purchase
                                                ' Price" takes purchaserate, "Sales Price" takes
                                                ' salesrate and "MRP Price" takes mrp. An
                                                ' unrecognised type leaves pricecol untouched, and a
                                                ' party with no row falls back to salesrate. Every
                                                ' price is passed through Format with CSGenDecNos.
                                                Dim cm3 As New SqlClient.SqlCommand("SELECT pricetype FROM partymast WHERE partyid=" & CustomerID, cn1)
                                                Dim dr3 As SqlClient.SqlDataReader = cm3.ExecuteReader(CommandBehavior.CloseConnection)
                                                If dr3.HasRows = True Then
                                                    dr3.Read()
                                                    If dr3("pricetype") = "Purchase Price" Then
                                                        .Item("pricecol", .CurrentRow.Index).Value = Format(dr1("purchaserate"), CSGenDecNos)
                                                    ElseIf dr3("pricetype") = "Sales Price" Then
                                                        .Item("pricecol", .CurrentRow.Index).Value = Format(dr1("salesrate"), CSGenDecNos)
                                                    ElseIf dr3("pricetype") = "MRP Price" Then
                                                        .Item("pricecol", .CurrentRow.Index).Value = Format(dr1("mrp"), CSGenDecNos)
                                                    End If
                                                Else
                                                    .Item("pricecol", .CurrentRow.Index).Value = Format(dr1("salesrate"), CSGenDecNos)
                                                End If
                                            End If
                                        End If
                                        ' Free quantity starts at 0. The discount percent is the
                                        ' customer's CustDisPer when UsePartyDisPer is on,
                                        ' otherwise the item's disper. Scheme discount starts at
                                        ' the text "0.00".
                                        .Item("freecol", .CurrentRow.Index).Value = 0
                                        If UsePartyDisPer = True Then
                                            .Item("discol", .CurrentRow.Index).Value = CustDisPer
                                        Else
                                            .Item("discol", .CurrentRow.Index).Value = dr1("disper")
                                        End If
                                        .Item("schemediscol", .CurrentRow.Index).Value = "0.00"
                                    End If
                                    ' These unit, decimal and type fields are copied on every
                                    ' successful commit, even when olditemidcol matched, so they
                                    ' always follow the current item master row.
                                    .Item("mainunitcol", .CurrentRow.Index).Value = dr1("mainunit")
                                    .Item("innerunitcol", .CurrentRow.Index).Value = dr1("innerunit")
                                    .Item("unitnoscol", .CurrentRow.Index).Value = dr1("unitnos")
                                    .Item("decplacecol", .CurrentRow.Index).Value = dr1("decimal")
                                    .Item("unittypecol", .CurrentRow.Index).Value = dr1("unittype")
                                    .Item("Salespercol", .CurrentRow.Index).Value = dr1("Salesper")
                                    ' With sales tax off, every item is stored at "0.00" percent
                                    ' with duty type "Exempt", whatever the item master holds.
                                    If UseSalesTax = True Then
                                        .Item("vatpercol", .CurrentRow.Index).Value = dr1("vatper")
                                        .Item("dutytypecol", .CurrentRow.Index).Value = dr1("dutytype")
                                    Else
                                        .Item("vatpercol", .CurrentRow.Index).Value = "0.00"
                                        .Item("dutytypecol", .CurrentRow.Index).Value = "Exempt"
                                    End If
                                    ' TextEdit20 and TextEdit21 get an edit mask built from the
                                    ' item's decimal places, read back from the cell just filled,
                                    ' while TextEdit22 and TextEdit23 always get two decimals.
                                    ' CByte throws if the stored decimal count is outside 0 to
                                    ' 255.
                                    TextEdit20.Properties.Mask.EditMask = CurBalance.TextMask(CByte(.Item("decplacecol", .CurrentRow.Index).Value))
                                    TextEdit21.Properties.Mask.EditMask = CurBalance.TextMask(CByte(.Item("decplacecol", .CurrentRow.Index).Value))
                                    TextEdit22.Properties.Mask.EditMask = CurBalance.TextMask(2)
                                    TextEdit23.Properties.Mask.EditMask = CurBalance.TextMask(2)
                                Else
                                    ' When no item master row matches, the user is told to restore
                                    ' the item, the cursor goes back to the name cell and the
                                    ' warning timer and label are cleared. Code, name, id and
                                    ' purchase price already written to the row stay in place. The
                                    ' Finally block still disposes the connection.
                                    MsgBox("Please RESTORE THIS ITEM AGAIN IN ITEM MASTER..!!", MsgBoxStyle.Critical, "CURREPT IN ITEM MASTER..!?")
                                    DataGridView1.CurrentCell = DataGridView1.Item("itemnameCol", DataGridView1.CurrentRow.Index)
                                    Timer1.Enabled = False
                                    ToolStripStatusLabel1.Visible = False
                                    Exit Sub
                                End If
                            End With
                        Finally
                            If Not cn1 Is Nothing Then cn1.Dispose()
                        End Try

                        ' On success the duplicate warning is cleared and the picker is hidden.
                        ' Focus stays where it was set earlier, either the quantity or sub-unit
                        ' cell or the description box.
                        Timer1.Enabled = False
                        ToolStripStatusLabel1.Visible = False
                        DGVItemMaster.Visible = False
                    End If
                Else
                    'PO bill format
                    If ComboBoxEdit10.Text = "PO Bill" Then
                        If DGVPOItems.RowCount > 0 Then
                            Dim I As Int32
                            ' These are the same steps as for a direct bill, but they read the PO
                            ' picker's columns that carry the 2 suffix.
                            TextEdit19.Text = DGVPOItems.Item("ItemnameCol2", DGVPOItems.CurrentRow.Index).Value
                            DataGridView1.Item("itemcodecol", DataGridView1.CurrentRow.Index).Value = DGVPOItems.Item("ItemCodeCol2", DGVPOItems.CurrentRow.Index).Value
                            DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value = DGVPOItems.Item("ItemnameCol2", DGVPOItems.CurrentRow.Index).Value
                            ' This is the same duplicate rule as for direct bills. Row 0 is
                            ' checked too, and a match needs both column 1 and column 2.
                            If DataGridView1.CurrentRow.Index >= 0 Then
                                For I = 0 To DataGridView1.RowCount - 1
                                    If DataGridView1.CurrentRow.Index <> DataGridView1(1, I).RowIndex Then
                                        If DataGridView1(1, I).Value = DataGridView1.Item(1, DataGridView1.CurrentRow.Index).Value Then
                                            If DataGridView1(2, I).Value = DataGridView1.Item(2, DataGridView1.CurrentRow.Index).Value Then
                                                ToolStripStatusLabel1.Text = "Already Selected this ITEM NAME..! Not able to Select Same Again..!!"
                                                Timer1.Enabled = True
                                                ErrorProvider1.SetError(TextEdit19, "Already Selected this ITEM NAME..! Not able to Select Same Again..!!")
                                                MessageBox.Show("Already Selected this ITEM NAME..! Not able to Select Same Again..!!", "WRONG  SELECTION..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                                DataGridView1.Item(1, DataGridView1.CurrentRow.Index).Value = ""
                                                DataGridView1.Item(2, DataGridView1.CurrentRow.Index).Value = ""
                                                TextEdit19.Text = ""
                                                TextEdit19.Focus()
                                                Exit Sub
                                            End If
                                        End If
                                    End If
                                Next
                            End If

                            ' Unlike a direct bill, the sales order id is copied from the PO
                            ' picker row, so the bill line keeps the id of the order it came from.
                            DataGridView1.Item("itemidcol", DataGridView1.CurrentRow.Index).Value = DGVPOItems.Item("itemidcol2", DGVPOItems.CurrentRow.Index).Value
                            DataGridView1.Item("salesordidcol", DataGridView1.CurrentRow.Index).Value = DGVPOItems.Item("SalesOrdIDCol2", DGVPOItems.CurrentRow.Index).Value
                            ' As for direct bills, the purchase price is looked up from the item
                            ' id just stored and the bill date.
                            DataGridView1.Item("purpricecol", DataGridView1.CurrentRow.Index).Value = GetPurchasePrice(CInt(DataGridView1.Item("itemidcol", DataGridView1.CurrentRow.Index).Value), DateEdit1.DateTime)
                            'check single item stock
                            If IsSingleStkSystem = False Then
                                ' Here stock and last price are shown before the cursor moves.
                                ' Both still run before the item master lookup, as in the direct
                                ' bill path.
                                LabelControl29.Text = GetCurStock(CInt(DGVPOItems.Item("itemidcol2", DGVPOItems.CurrentRow.Index).Value), TextEdit19.Text, CSToDate, False)
                            Else
                                LabelControl29.Text = GetSingleItemStock(DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value, DataGridView1.Item("itemcodecol", DataGridView1.CurrentRow.Index).Value, False)
                            End If
                            LabelControl43.Text = GetLastPrice(CustomerID, CInt(DataGridView1.Item("itemidcol", DataGridView1.CurrentRow.Index).Value), "Sales")

                            ' The cursor and description panel follow the same rules as for direct
                            ' bills: quantity or sub-unit cell when descriptions are off, the
                            ' preloaded description panel when they are on.
                            If UseItemDescription = False Then
                                If UseSubUnit = False Then
                                    DataGridView1.CurrentCell = DataGridView1.Item("qtyCol", DataGridView1.CurrentRow.Index)
                                Else
                                    DataGridView1.CurrentCell = DataGridView1.Item("subunitCol", DataGridView1.CurrentRow.Index)
                                End If
                                DataGridView1.Item("descriptioncol", DataGridView1.CurrentRow.Index).Value = ""
                            Else
                                GroupControl10.Visible = True
                                GroupControl10.Top = TextEdit19.Top
                                TextEdit29.Text = DataGridView1.Item("descriptioncol", DataGridView1.CurrentRow.Index).Value
                                TextEdit29.Focus()
                            End If
                            ' The PO picker is hidden before the item master lookup and again
                            ' after it succeeds.
                            DGVPOItems.Visible = False
                            Dim cn1 As SqlClient.SqlConnection
                            Dim cm1 As SqlClient.SqlCommand
                            Dim dr1 As SqlClient.SqlDataReader
                            Dim sql As String
                            Dim MyConnectionString As String = ConfigurationManager.AppSettings("MyConnectionString")

                            cn1 = New SqlClient.SqlConnection(MyConnectionString)
                            Try
                                cn1.Open()
                                With DataGridView1
                                    ' The item master lookup is the same as for direct bills,
                                    ' keyed on id, code, name and company.
                                    sql = "SELECT * FROM Itemmaster WHERE itemid=@itemid and itemcode=@itemcode and itemname=@itemname and  CompID =" & MyCompanyID
                                    cm1 = New SqlClient.SqlCommand(sql, cn1)
                                    cm1.Parameters.AddWithValue("@itemid", .Item("itemidcol", .CurrentRow.Index).Value)
                                    cm1.Parameters.AddWithValue("@itemcode", .Item("itemcodecol", .CurrentRow.Index).Value & "")
                                    cm1.Parameters.AddWithValue("@itemname", .Item("itemnamecol", .CurrentRow.Index).Value & "")
                                    dr1 = cm1.ExecuteReader()
                                    If dr1.HasRows = True Then
                                        dr1.Read()
                                        ' On an id change, the quantity and price units here start
                                        ' from the item's purper value, where direct bills use
                                        ' Salesper, and free quantity is reset. Scheme discount is
                                        ' not set on this path.
                                        If .Item("olditemidcol", .CurrentRow.Index).Value <> .Item("itemidcol", .CurrentRow.Index).Value Then
                                            .Item("qtyunitcol", .CurrentRow.Index).Value = dr1("purper")
                                            .Item("priceunitcol", .CurrentRow.Index).Value = dr1("purper")
                                            If Trim(.Item("godidcol", .CurrentRow.Index).Value) = "" Then
                                                .Item("godidcol", .CurrentRow.Index).Value = 0
                                                .Item("godnamecol", .CurrentRow.Index).Value = ""
                                            End If
                                            .Item("freecol", .CurrentRow.Index).Value = 0

                                            'get purchase price
                                            If dr1("purchaserate") > 0 Then
                                                LabelControl51.Text = FormatNumber(dr1("purchaserate"), 2)
                                            Else
                                                Dim cm As SqlClient.SqlCommand
                                                Dim dr As SqlClient.SqlDataReader
                                                Dim Sql1 As String = "SELECT TOP 1 PurBillDetail.Price FROM PurBillDetail INNER JOIN PurBillMain ON " _
                                                   & "PurBillDetail.PurBillID = PurBillMain.PurBillID WHERE (PurBillDetail.CompID = " & MyCompanyID _
                                                    & ") AND (PurBillDetail.ItemID =@itemid" _
                                                    & ") ORDER BY PurBillMain.PurchaseDate DESC"
                                                cm = New SqlClient.SqlCommand(Sql1, cn1)
                                                cm.Parameters.AddWithValue("@itemid", .Item("itemidcol", .CurrentRow.Index).Value)
                                                dr = cm.ExecuteReader(CommandBehavior.CloseConnection)
                                                With dr
                                                    If .HasRows = True Then
                                                        .Read()
                                                        LabelControl51.Text = FormatNumber(dr("price"), 2)
                                                    End If
                                                End With
                                            End If
                                            'update price from price list
                                            If Val(ComboBoxEdit19.Text) > 0 Then
                                                Dim cm2 As SqlClient.SqlCommand
                                                Dim cm3 As SqlClient.SqlCommand
                                                Dim dr2 As SqlClient.SqlDataReader
                                                Dim dr3 As SqlClient.SqlDataReader
                                                cm2 = New SqlClient.SqlCommand("SELECT price, mrp FROM pricelist where pricelistno=" & CInt(ComboBoxEdit19.Text) & " and compid=" & MyCompanyID & " and itemid=" & CInt(.Item("itemidcol", .CurrentRow.Index).Value), cn1)
                                                dr2 = cm2.ExecuteReader(CommandBehavior.CloseConnection)
                                                If dr2.HasRows = True Then
                                                    dr2.Read()
                                                    cm3 = New SqlClient.SqlCommand("SELECT pricetype FROM partymast WHERE partyid=" & CustomerID, cn1)
                                                    dr3 = cm3.ExecuteReader(CommandBehavior.CloseConnection)
                                                    If dr3.HasRows = True Then
                                                        dr3.Read()
                                                        If dr3("pricetype") = "Sales Price" Then
                                                            .Item("pricecol", .CurrentRow.Index).Value = Format(dr2("price"), CSGenDecNos)
                                                        ElseIf dr3("pricetype") = "MRP Price" Then
                                                            .Item("pricecol", .CurrentRow.Index).Value = Format(dr2("mrp"), CSGenDecNos)
                                                        End If
                                                    End If
                                                Else
                                                    .Item("pricecol", .CurrentRow.Index).Value = Format(dr1("Salesrate"), CSGenDecNos)
                                                End If
                                            Else
                                                'get sales price from Price Group
                                                If PriceGrp <> "None" Then
                                                    sql = "SELECT price FROM Salespricegroup WHERE groupname=@groupname and itemid=@itemid and itemcode=@itemcode and itemname=@itemname and  CompID =" & MyCompanyID
                                                    Dim cm As New SqlClient.SqlCommand(sql, cn1)
                                                    cm.Parameters.AddWithValue("@groupname", If(PriceGrp, ""))
                                                    cm.Parameters.AddWithValue("@itemid", .Item("itemidcol", .CurrentRow.Index).Value)
                                                    cm.Parameters.AddWithValue("@itemcode", .Item("itemcodecol", .CurrentRow.Index).Value & "")
                                                    cm.Parameters.AddWithValue("@itemname", .Item("itemnamecol", .CurrentRow.Index).Value & "")
                                                    Dim dr As SqlClient.SqlDataReader = cm.ExecuteReader()
                                                    If dr.HasRows = True Then
                                                        dr.Read()
                                                        .Item("pricecol", .CurrentRow.Index).Value = Format(dr("price"), CSGenDecNos)
                                                    Else
                                                        .Item("pricecol", .CurrentRow.Index).Value = Format(dr1("Salesrate"), CSGenDecNos)
                                                    End If
                                                Else
                                                    Dim cm3 As New SqlClient.SqlCommand("SELECT pricetype FROM partymast WHERE partyid=" & CustomerID, cn1)
                                                    Dim dr3 As SqlClient.SqlDataReader = cm3.ExecuteReader(CommandBehavior.CloseConnection)
                                                    If dr3.HasRows = True Then
                                                        dr3.Read()
                                                        If dr3("pricetype") = "Purchase Price" Then
                                                            .Item("pricecol", .CurrentRow.Index).Value = Format(dr1("purchaserate"), CSGenDecNos)
                                                        ElseIf dr3("pricetype") = "Sales Price" Then
                                                            .Item("pricecol", .CurrentRow.Index).Value = Format(dr1("salesrate"), CSGenDecNos)
                                                        ElseIf dr3("pricetype") = "MRP Price" Then
                                                            .Item("pricecol", .CurrentRow.Index).Value = Format(dr1("mrp"), CSGenDecNos)
                                                        End If
                                                    Else
                                                        .Item("pricecol", .CurrentRow.Index).Value = Format(dr1("salesrate"), CSGenDecNos)
                                                    End If
                                                End If
                                            End If
                                        End If
                                        ' As on the direct path, units, decimals and unit type are
                                        ' copied on every successful commit.
                                        .Item("mainunitcol", .CurrentRow.Index).Value = dr1("mainunit")
                                        .Item("innerunitcol", .CurrentRow.Index).Value = dr1("innerunit")
                                        .Item("unitnoscol", .CurrentRow.Index).Value = dr1("unitnos")
                                        .Item("decplacecol", .CurrentRow.Index).Value = dr1("decimal")
                                        .Item("unittypecol", .CurrentRow.Index).Value = dr1("unittype")
                                        ' salespercol still takes the item's salesper, even though
                                        ' the unit columns above used purper.
                                        .Item("salespercol", .CurrentRow.Index).Value = dr1("salesper")
                                        ' Tax follows the same rule as for direct bills: item
                                        ' values when sales tax is on, "0.00" and "Exempt" when it
                                        ' is off.
                                        If UseSalesTax = True Then
                                            .Item("vatpercol", .CurrentRow.Index).Value = dr1("vatper")
                                            .Item("dutytypecol", .CurrentRow.Index).Value = dr1("dutytype")
                                        Else
                                            .Item("vatpercol", .CurrentRow.Index).Value = "0.00"
                                            .Item("dutytypecol", .CurrentRow.Index).Value = "Exempt"
                                        End If
                                        ' Discount is set outside the id-change block on this
                                        ' path, so it is rewritten on every successful commit,
                                        ' even when olditemidcol matched.
                                        If UsePartyDisPer = True Then
                                            .Item("discol", .CurrentRow.Index).Value = CustDisPer
                                        Else
                                            .Item("discol", .CurrentRow.Index).Value = dr1("disper")
                                        End If

                                        ' The masks here take the decimal count straight from the
                                        ' reader rather than from the cell. TextEdit22 and
                                        ' TextEdit23 are not changed on PO bills.
                                        TextEdit20.Properties.Mask.EditMask = CurBalance.TextMask(CByte(dr1("decimal")))
                                        TextEdit21.Properties.Mask.EditMask = CurBalance.TextMask(CByte(dr1("decimal")))

                                    Else
                                        ' As for direct bills, a missing item master row leaves
                                        ' the copied code, name and id in the row and returns the
                                        ' cursor to the name cell.
                                        MsgBox("Please RESTORE THIS ITEM AGAIN IN ITEM MASTER..!!", MsgBoxStyle.Critical, "CURREPT IN ITEM MASTER..!?")
                                        DataGridView1.CurrentCell = DataGridView1.Item("itemnameCol", DataGridView1.CurrentRow.Index)
                                        Timer1.Enabled = False
                                        ToolStripStatusLabel1.Visible = False
                                        Exit Sub
                                    End If
                                End With
                            Finally
                                If Not cn1 Is Nothing Then cn1.Dispose()
                            End Try
                            ' On success the duplicate warning is cleared, and the PO picker is
                            ' hidden again.
                            Timer1.Enabled = False
                            ToolStripStatusLabel1.Visible = False
                            DGVPOItems.Visible = False
                        End If

                    End If
                End If
            End If
        End If
    End Sub

End Class
