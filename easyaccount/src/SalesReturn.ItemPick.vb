' Handles keys pressed in the item-name box of a sales return entry. Up or Down moves focus into a
' pick list. Enter or Tab either ends item selection or copies the highlighted pick into the
' current row of DataGridView1. The pick list is DGVSalesBillDetail when DGVBills has rows and
' ISSalesReturnAllItems is False, and DGVItemMaster otherwise. A pick has its code and name
' written, is checked against the other rows for a repeat, and then gets its id, a stock figure,
' and fields read from Itemmaster for the form's company. The three pick paths repeat these steps,
' so a change to one path normally belongs in all three.
Imports System.Data.Sql
Imports System.Data.SqlClient
Imports System.Data
Imports System.Configuration
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports easyaccount.DateConvertor

Partial Public Class SalesReturn
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs for every key pressed in TextEdit19, but only Up, Down, Enter and Tab do anything. Any
    ''' other key passes both If blocks without effect.
    ''' </summary>
    Private Sub TextEdit19_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit19.KeyDown
        ' Up or Down selects the same list that Enter would copy from, so the user can arrow into
        ' it. When that list has no rows, focus is put back on the text box instead.
        If e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down Then
            If DGVBills.RowCount > 0 Then
                ' With bills listed and ISSalesReturnAllItems False, lines come from the selected
                ' bill's detail list. With all items allowed, the whole item master is offered.
                If ISSalesReturnAllItems = False Then

                    If (DGVSalesBillDetail.RowCount > 0) Then
                        ' This handler only writes ItemMasterGridIDX. It sets it to 2 just before
                        ' focus enters either pick list.
                        ItemMasterGridIDX = 2

                        DGVSalesBillDetail.Focus()
                    Else
                        TextEdit19.Focus()
                    End If
                Else
                    If (DGVItemMaster.RowCount > 0) Then
                        ItemMasterGridIDX = 2

                        DGVItemMaster.Focus()
                    Else
                        TextEdit19.Focus()
                    End If
                End If
            Else
                ' When no bills are listed, the item master is the only source, whatever
                ' ISSalesReturnAllItems holds.
                If (DGVItemMaster.RowCount > 0) Then
                    ItemMasterGridIDX = 2

                    DGVItemMaster.Focus()
                Else
                    TextEdit19.Focus()
                End If
            End If
        End If

        ' Tab is handled exactly like Enter, so leaving the box with Tab also commits the
        ' highlighted pick or asks to finish.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' A blank box means the user wants to stop adding items rather than pick one. Trim
            ' makes a box holding only spaces count as blank.
            If Trim(TextEdit19.Text) = "" Then
                ' The finish question is asked only when DataGridView1 has more than one row. With
                ' one row or none, focus simply stays in the box.
                If DataGridView1.RowCount > 1 Then
                    Dim resmsg As MsgBoxResult
                    resmsg = MsgBox("Are You FINISHED ITEM SELECTION..!!", MsgBoxStyle.YesNo, "FINISH..?!")
                    If resmsg = vbYes Then
                        ' On Yes, the current row of DataGridView1 is removed and its current cell
                        ' cleared, so no cell there stays selected while focus moves on to
                        ' DataGridView2.
                        DataGridView1.Rows.RemoveAt(DataGridView1.CurrentRow.Index)
                        DataGridView1.CurrentCell = Nothing
                        ' DataGridView2 needs at least one row so that its addlesscol cell in row
                        ' 0 can become the current cell. A row is added only when it has none.
                        If DataGridView2.RowCount = 0 Then
                            DataGridView2.Rows.Add()
                        End If
                        DataGridView2.CurrentCell = DataGridView2.Item("addlesscol", 0)
                        ' Both pick lists are hidden, whichever one was in use.
                        DGVItemMaster.Visible = False
                        DGVSalesBillDetail.Visible = False
                    Else
                        ' On No, focus returns to the box and nothing in either grid changes.
                        TextEdit19.Focus()
                        Exit Sub
                    End If
                Else
                    TextEdit19.Focus()
                    Exit Sub
                End If
            Else
                ' Uses the same source choice as Up and Down: bill detail when bills are listed
                ' and ISSalesReturnAllItems is False, otherwise the item master.
                If DGVBills.RowCount > 0 Then
                    If ISSalesReturnAllItems = False Then
                        ' If the bill detail list is empty, nothing is copied and the handler ends
                        ' without a message.
                        If (DGVSalesBillDetail.RowCount > 0) Then

                            ' The picked name goes into the box as well as into the row. The
                            ' non-single-stock branch below passes TextEdit19.Text to GetCurStock,
                            ' so this assignment must come first.
                            TextEdit19.Text = DGVSalesBillDetail.Item("ItemnameCol2", DGVSalesBillDetail.CurrentRow.Index).Value
                            ' Values are written here by column name, but the check below reads
                            ' cells by index 1 and 2. Reordering the columns of DataGridView1
                            ' would therefore change what the check compares.
                            DataGridView1.Item("itemcodecol", DataGridView1.CurrentRow.Index).Value = (DGVSalesBillDetail.Item("ItemCodeCol2", DGVSalesBillDetail.CurrentRow.Index).Value)
                            DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value = DGVSalesBillDetail.Item("ItemnameCol2", DGVSalesBillDetail.CurrentRow.Index).Value
                            ' The duplicate check runs on every row, the first included. It runs after
                            ' the picked code and name have been written into this row, and it
                            ' compares cells 1 and 2 (code and name), by position, against every other row. The
                            ' current row is excluded by its RowIndex.
                            If DataGridView1.CurrentRow.Index >= 0 Then
                                For i As Integer = 0 To DataGridView1.RowCount - 1
                                    ' Example: with four rows and row 2 current, i runs from 0 to
                                    ' 3. i=2 is skipped because that cell's RowIndex is 2, and a
                                    ' match on both cells in row 0, 1 or 3 stops the pick.
                                    If DataGridView1.CurrentRow.Index <> DataGridView1.Item(1, i).RowIndex Then
                                        ' Cell values are compared as Object with =, so VB late
                                        ' binding decides the comparison. Both cells must match,
                                        ' so the same code under another name, or the same name
                                        ' under another code, is let through.
                                        If DataGridView1.Item(1, i).Value = DataGridView1.Item(1, DataGridView1.CurrentRow.Index).Value Then
                                            If DataGridView1.Item(2, i).Value = DataGridView1.Item(2, DataGridView1.CurrentRow.Index).Value Then
                                                ' The repeat is reported four ways: status text,
                                                ' Timer1, an error icon on TextEdit19 and a message
                                                ' box. The success path further down turns Timer1
                                                ' off and hides the status label again.
                                                ToolStripStatusLabel1.Text = "Already Selected this ITEM NAME..! Not able to Select Same Again..!!"
                                                Timer1.Enabled = True
                                                ErrorProvider1.SetError(TextEdit19, "Already Selected this ITEM NAME..! Not able to Select Same Again..!!")
                                                MessageBox.Show("Already Selected this ITEM NAME..! Not able to Select Same Again..!!", "WRONG  SELECTION..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                                ' On a duplicate, cells 1 and 2 and the text box are
                                                ' cleared and the handler exits before itemidcol is
                                                ' written, so itemidcol keeps whatever it held
                                                ' before.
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
                            ' The id is written only after the duplicate check passes. The
                            ' Itemmaster query below matches on this id together with code and
                            ' name, so all three must come from the same pick row.
                            DataGridView1.Item("itemidcol", DataGridView1.CurrentRow.Index).Value = (DGVSalesBillDetail.Item("itemidcol2", DGVSalesBillDetail.CurrentRow.Index).Value)

                            ' Price and price unit are copied from the sold bill line, and put
                            ' back after the defaults below, so the return keeps the bill's rate.
                            DataGridView1.Item("pricecol", DataGridView1.CurrentRow.Index).Value = DGVSalesBillDetail.Item("pricecol2", DGVSalesBillDetail.CurrentRow.Index).Value
                            DataGridView1.Item("priceunitcol", DataGridView1.CurrentRow.Index).Value = DGVSalesBillDetail.Item("priceunitcol2", DGVSalesBillDetail.CurrentRow.Index).Value
                            ' The stock shown in LabelControl29 comes from GetCurStock when
                            ' IsSingleStkSystem is False, using the item id, the picked name and
                            ' CSToDate. Otherwise it comes from GetSingleItemStock, using the
                            ' row's name and code.
                            If IsSingleStkSystem = False Then
                                ' CInt needs the id cell to hold a whole number. A non-numeric id
                                ' throws here, before any database read.
                                LabelControl29.Text = CurStockFunctions.GetCurStock(CInt(DGVSalesBillDetail.Item("itemidcol2", DGVSalesBillDetail.CurrentRow.Index).Value), TextEdit19.Text, CSToDate, False)
                            Else
                                LabelControl29.Text = SingleStock.GetSingleItemStock(DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value, DataGridView1.Item("itemcodecol", DataGridView1.CurrentRow.Index).Value, False)
                            End If
                            ' Without item descriptions, focus jumps to the quantity cell and any
                            ' old description is cleared. With descriptions, GroupControl10 is
                            ' lined up with the text box, and ComboBoxEdit18 is loaded with the
                            ' row's current description and focused, so description entry comes
                            ' before quantity.
                            If UsePurItemDesc = False Then
                                DataGridView1.CurrentCell = DataGridView1.Item("qtyCol", DataGridView1.CurrentRow.Index)
                                DataGridView1.Item("descriptioncol", DataGridView1.CurrentRow.Index).Value = ""
                            Else
                                GroupControl10.Visible = True
                                GroupControl10.Top = TextEdit19.Top
                                ComboBoxEdit18.Text = DataGridView1.Item("descriptioncol", DataGridView1.CurrentRow.Index).Value
                                ComboBoxEdit18.Focus()
                            End If
                            ' The pick list is hidden here and again after the Using block. The
                            ' early exit for a missing Itemmaster row depends on this first hide,
                            ' because it skips the second one.
                            DGVSalesBillDetail.Visible = False
                            ' The connection string is read from the MyConnectionString app
                            ' setting on each pick. The Using block disposes the connection on
                            ' every way out of it, including the Exit Sub below and any exception.
                            Dim MyConnectionString As String = ConfigurationManager.AppSettings("MyConnectionString")
                            Using cn As New SqlConnection(MyConnectionString)
                                Dim item_query As String
                                cn.Open()
                                With DataGridView1
                                    ' Id, code and name are passed as parameters, while the
                                    ' company id is joined into the query text. Only Itemmaster
                                    ' rows of the company in MyCompanyID can match.
                                    item_query = "SELECT * FROM Itemmaster WHERE itemid=@itemid and itemcode=@itemcode and itemname=@itemname and  CompID =" & MyCompanyID
                                End With

                                Dim cmditem As New SqlCommand(item_query, cn)
                                cmditem.Parameters.AddWithValue("@itemid", DataGridView1.Item("itemidcol", DataGridView1.CurrentRow.Index).Value)
                                cmditem.Parameters.AddWithValue("@itemcode", DataGridView1.Item("itemcodecol", DataGridView1.CurrentRow.Index).Value)
                                cmditem.Parameters.AddWithValue("@itemname", DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value)
                                Dim dbitem As SqlDataReader
                                dbitem = cmditem.ExecuteReader()
                                ' Only the first matching row is read. If none matches, the else
                                ' branch treats the item as missing from the master and stops the
                                ' pick.
                                If dbitem.HasRows = True Then
                                    dbitem.Read()
                                    With DataGridView1
                                        ' Defaults are reset only when the picked id differs from
                                        ' olditemidcol. A row re-picked with the item it already
                                        ' had keeps its units, godown, free quantity and discounts
                                        ' as they were. The unit and tax fields after this block
                                        ' are refreshed either way.
                                        If .Item("olditemidcol", .CurrentRow.Index).Value <> .Item("itemidcol", .CurrentRow.Index).Value Then
                                            ' Quantity and price are both set to the item's
                                            ' Salesper unit.
                                            .Item("qtyunitcol", .CurrentRow.Index).Value = dbitem.Item("Salesper")
                                            .Item("priceunitcol", .CurrentRow.Index).Value = dbitem.Item("Salesper")
                                            ' A blank godown is set to id 0 with an empty name,
                                            ' and a godown already chosen is kept. Trim of a cell
                                            ' holding Nothing returns an empty string, so an unset
                                            ' cell also counts as blank.
                                            If Trim(.Item("godidcol", .CurrentRow.Index).Value) = "" Then
                                                .Item("godidcol", .CurrentRow.Index).Value = 0
                                                .Item("godnamecol", .CurrentRow.Index).Value = ""
                                            End If

                                            ' A non-empty PriceGrp looks up the item's price in
                                            ' Salespricegroup for that group and falls back to
                                            ' Salesrate when there is no entry. With no group, the
                                            ' customer's pricetype in partymast decides which item
                                            ' rate is used.
                                            If Not PriceGrp = "" Then
                                                Dim sqlstr As String = "SELECT price FROM Salespricegroup WHERE groupname=@groupname and itemid=@itemid and itemcode=@itemcode and itemname=@itemname and  CompID =" & MyCompanyID
                                                Dim cmd As New SqlCommand(sqlstr, cn)
                                                cmd.Parameters.AddWithValue("@groupname", PriceGrp)
                                                cmd.Parameters.AddWithValue("@itemid", .Item("itemidcol", .CurrentRow.Index).Value)
                                                cmd.Parameters.AddWithValue("@itemcode", .Item("itemcodecol", .CurrentRow.Index).Value)
                                                cmd.Parameters.AddWithValue("@itemname", .Item("itemnamecol", .CurrentRow.Index).Value)
                                                Dim dbr As SqlDataReader
                                                dbr = cmd.ExecuteReader
                                                If dbr.HasRows = True Then
                                                    dbr.Read()
                                                    ' Prices are passed through Format with CSGenDecNos
                                                    ' before being stored, so the cell receives a
                                                    ' string.
                                                    .Item("pricecol", .CurrentRow.Index).Value = Format(dbr.Item("price"), CSGenDecNos)
                                                Else
                                                    .Item("pricecol", .CurrentRow.Index).Value = Format(dbitem.Item("Salesrate"), CSGenDecNos)
                                                End If
                                            Else
                                                ' CustomerID is joined into the query text. Because
                                                ' this reader uses CommandBehavior.CloseConnection,
                                                ' closing it would also close cn.
                                                Dim cmd As New SqlCommand("SELECT pricetype FROM partymast WHERE partyid=" & CustomerID, cn)
                                                Dim dbr As SqlDataReader = cmd.ExecuteReader(CommandBehavior.CloseConnection)
                                                If dbr.HasRows = True Then
                                                    dbr.Read()
                                                    ' Example: a pricetype of "MRP Price" stores
                                                    ' Format(mrp, CSGenDecNos). A pricetype that matches
                                                    ' none of the three names leaves pricecol unchanged,
                                                    ' which here is still the bill price copied above.
                                                    If dbr.Item("pricetype") = "Purchase Price" Then
                                                        .Item("pricecol", .CurrentRow.Index).Value = Format(dbitem.Item("purchaserate"), CSGenDecNos)
                                                    ElseIf dbr.Item("pricetype") = "Sales Price" Then
                                                        .Item("pricecol", .CurrentRow.Index).Value = Format(dbitem.Item("salesrate"), CSGenDecNos)
                                                    ElseIf dbr.Item("pricetype") = "MRP Price" Then
                                                        .Item("pricecol", .CurrentRow.Index).Value = Format(dbitem.Item("mrp"), CSGenDecNos)
                                                    End If
                                                Else
                                                    ' When partymast has no row for CustomerID, the
                                                    ' item's sales rate is used.
                                                    .Item("pricecol", .CurrentRow.Index).Value = Format(dbitem.Item("salesrate"), CSGenDecNos)
                                                End If
                                            End If
                                            ' A newly picked item starts with a free quantity of
                                            ' 0.
                                            .Item("freecol", .CurrentRow.Index).Value = 0

                                            ' The discount comes from CustDisPer when
                                            ' UsePartyDisPer is True, otherwise from the item's
                                            ' disper.
                                            If UsePartyDisPer = True Then
                                                .Item("discol", .CurrentRow.Index).Value = CustDisPer
                                            Else
                                                .Item("discol", .CurrentRow.Index).Value = dbitem.Item("disper")
                                            End If
                                            ' The scheme discount and the description flag are
                                            ' reset, both stored as strings.
                                            .Item("schemediscol", .CurrentRow.Index).Value = "0.00"
                                            .Item("isdescselectedcol", .CurrentRow.Index).Value = "False"
                                            ' The copy made before the stock lookup already set
                                            ' these two cells. The row therefore ends with the
                                            ' bill's price and price unit whether this block runs
                                            ' or is skipped.
                                            .Item("pricecol", .CurrentRow.Index).Value = DGVSalesBillDetail.Item("pricecol2", DGVSalesBillDetail.CurrentRow.Index).Value
                                            .Item("priceunitcol", .CurrentRow.Index).Value = DGVSalesBillDetail.Item("priceunitcol2", DGVSalesBillDetail.CurrentRow.Index).Value
                                        End If
                                        ' These unit and decimal fields are copied on every
                                        ' successful pick, whether or not the item changed, so the
                                        ' row follows the item master's current unit setup.
                                        .Item("mainunitcol", .CurrentRow.Index).Value = dbitem.Item("mainunit")
                                        .Item("innerunitcol", .CurrentRow.Index).Value = dbitem.Item("innerunit")
                                        .Item("unitnoscol", .CurrentRow.Index).Value = dbitem.Item("unitnos")
                                        .Item("decplacecol", .CurrentRow.Index).Value = dbitem.Item("decimal")
                                        .Item("unittypecol", .CurrentRow.Index).Value = dbitem.Item("unittype")
                                        .Item("Salespercol", .CurrentRow.Index).Value = dbitem.Item("Salesper")
                                        ' Without sales tax, the row gets a zero rate and duty
                                        ' type Exempt instead of the item's own values.
                                        If UseSalesTax = True Then
                                            .Item("vatpercol", .CurrentRow.Index).Value = dbitem.Item("vatper")
                                            .Item("dutytypecol", .CurrentRow.Index).Value = dbitem.Item("dutytype")
                                        Else
                                            .Item("vatpercol", .CurrentRow.Index).Value = "0.00"
                                            .Item("dutytypecol", .CurrentRow.Index).Value = "Exempt"
                                        End If
                                        ' The first two edit masks follow the item's decimal
                                        ' places from the row just read. The other two are fixed
                                        ' at 2 decimals.
                                        TextEdit20.Properties.Mask.EditMask = TextMask(dbitem.Item("decimal"))
                                        TextEdit21.Properties.Mask.EditMask = TextMask(dbitem.Item("decimal"))
                                        TextEdit22.Properties.Mask.EditMask = TextMask(2)
                                        TextEdit23.Properties.Mask.EditMask = TextMask(2)
                                    End With


                                Else
                                    ' When this branch exits, the id, code, name and price already
                                    ' written stay in the row. Only the current cell moves back to
                                    ' the name column, and Timer1 and the status label are reset.
                                    MsgBox("Please RESTORE THIS ITEM AGAIN IN ITEM MASTER..!!", MsgBoxStyle.Critical, "CURREPT IN ITEM MASTER..!?")
                                    DataGridView1.CurrentCell = DataGridView1.Item("itemnameCol", DataGridView1.CurrentRow.Index)
                                    Timer1.Enabled = False
                                    ToolStripStatusLabel1.Visible = False
                                    Exit Sub
                                End If

                            End Using
                            ' Reached only after a successful Itemmaster read. It clears any
                            ' status display that a duplicate warning earlier in the session may
                            ' have started.
                            Timer1.Enabled = False
                            ToolStripStatusLabel1.Visible = False
                            DGVSalesBillDetail.Visible = False

                        End If
                    Else
                        ' The item master path follows the same steps as the bill path, but reads
                        ' DGVItemMaster's columns ending in 1. No bill price is copied, so the
                        ' final price is whatever the defaults below set.
                        If (DGVItemMaster.RowCount > 0) Then
                            TextEdit19.Text = DGVItemMaster.Item("ItemnameCol1", DGVItemMaster.CurrentRow.Index).Value
                            DataGridView1.Item("itemcodecol", DataGridView1.CurrentRow.Index).Value = DGVItemMaster.Item("ItemCodeCol1", DGVItemMaster.CurrentRow.Index).Value
                            ' As in the bill path, cells 1 and 2 are filled here by name before
                            ' the positional check reads them.
                            DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value = DGVItemMaster.Item("ItemnameCol1", DGVItemMaster.CurrentRow.Index).Value
                            ' Same duplicate rule as in the bill branch: every row is checked,
                            ' and cells 1 and 2 are compared by position.
                            If DataGridView1.CurrentRow.Index >= 0 Then
                                For i As Integer = 0 To DataGridView1.RowCount - 1
                                    If DataGridView1.CurrentRow.Index <> DataGridView1.Item(1, i).RowIndex Then
                                        If DataGridView1.Item(1, i).Value = DataGridView1.Item(1, DataGridView1.CurrentRow.Index).Value Then
                                            If DataGridView1.Item(2, i).Value = DataGridView1.Item(2, DataGridView1.CurrentRow.Index).Value Then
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
                            ' Unlike the bill path, no price or price unit is copied here.
                            ' pricecol is set only inside the changed-item block below.
                            DataGridView1.Item("itemidcol", DataGridView1.CurrentRow.Index).Value = DGVItemMaster.Item("itemidcol1", DGVItemMaster.CurrentRow.Index).Value
                            If IsSingleStkSystem = False Then
                                ' CInt again requires a whole-number id from the pick row, or the
                                ' call throws before any database read.
                                LabelControl29.Text = CurStockFunctions.GetCurStock(CInt(DGVItemMaster.Item("itemidcol1", DGVItemMaster.CurrentRow.Index).Value), TextEdit19.Text, CSToDate, False)
                            Else
                                LabelControl29.Text = SingleStock.GetSingleItemStock(DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value, DataGridView1.Item("itemcodecol", DataGridView1.CurrentRow.Index).Value, False)
                            End If
                            ' The same description choice as in the bill path decides whether
                            ' focus goes to the quantity cell or to ComboBoxEdit18.
                            If UsePurItemDesc = False Then
                                DataGridView1.CurrentCell = DataGridView1.Item("qtyCol", DataGridView1.CurrentRow.Index)
                                DataGridView1.Item("descriptioncol", DataGridView1.CurrentRow.Index).Value = ""
                            Else
                                GroupControl10.Visible = True
                                GroupControl10.Top = TextEdit19.Top
                                ComboBoxEdit18.Text = DataGridView1.Item("descriptioncol", DataGridView1.CurrentRow.Index).Value
                                ComboBoxEdit18.Focus()
                            End If

                            DGVItemMaster.Visible = False
                            Dim MyConnectionString As String = ConfigurationManager.AppSettings("MyConnectionString")
                            ' The Using block disposes the connection on every way out, including
                            ' the Exit Sub in the not-found branch.
                            Using cn As New SqlConnection(MyConnectionString)
                                Dim item_query As String
                                cn.Open()
                                With DataGridView1
                                    item_query = "SELECT * FROM Itemmaster WHERE itemid=@itemid and itemcode=@itemcode and itemname=@itemname and  CompID =" & MyCompanyID
                                End With

                                Dim cmditem As New SqlCommand(item_query, cn)
                                cmditem.Parameters.AddWithValue("@itemid", DataGridView1.Item("itemidcol", DataGridView1.CurrentRow.Index).Value)
                                cmditem.Parameters.AddWithValue("@itemcode", DataGridView1.Item("itemcodecol", DataGridView1.CurrentRow.Index).Value)
                                cmditem.Parameters.AddWithValue("@itemname", DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value)
                                Dim dbitem As SqlDataReader
                                dbitem = cmditem.ExecuteReader()
                                ' A missing Itemmaster row goes to the else branch below. It keeps
                                ' the id, code and name already written and stops the pick.
                                If dbitem.HasRows = True Then
                                    dbitem.Read()
                                    With DataGridView1
                                        ' As in the bill path, defaults apply only when the id
                                        ' differs from olditemidcol. Here nothing restores a bill
                                        ' price afterwards, so the price group, pricetype or sales
                                        ' rate result is the final price.
                                        If .Item("olditemidcol", .CurrentRow.Index).Value <> .Item("itemidcol", .CurrentRow.Index).Value Then
                                            .Item("qtyunitcol", .CurrentRow.Index).Value = dbitem.Item("Salesper")
                                            .Item("priceunitcol", .CurrentRow.Index).Value = dbitem.Item("Salesper")
                                            If Trim(.Item("godidcol", .CurrentRow.Index).Value) = "" Then
                                                .Item("godidcol", .CurrentRow.Index).Value = 0
                                                .Item("godnamecol", .CurrentRow.Index).Value = ""
                                            End If

                                            ' Price lookup order: group price, then Salesrate when
                                            ' the group has no entry for this item. Without a
                                            ' group, the party's pricetype decides.
                                            If Not PriceGrp = "" Then
                                                Dim sqlstr As String = "SELECT price FROM Salespricegroup WHERE groupname=@groupname and itemid=@itemid and itemcode=@itemcode and itemname=@itemname and  CompID =" & MyCompanyID
                                                Dim cmd As New SqlCommand(sqlstr, cn)
                                                cmd.Parameters.AddWithValue("@groupname", PriceGrp)
                                                cmd.Parameters.AddWithValue("@itemid", .Item("itemidcol", .CurrentRow.Index).Value)
                                                cmd.Parameters.AddWithValue("@itemcode", .Item("itemcodecol", .CurrentRow.Index).Value)
                                                cmd.Parameters.AddWithValue("@itemname", .Item("itemnamecol", .CurrentRow.Index).Value)
                                                Dim dbr As SqlDataReader
                                                dbr = cmd.ExecuteReader
                                                If dbr.HasRows = True Then
                                                    dbr.Read()
                                                    .Item("pricecol", .CurrentRow.Index).Value = Format(dbr.Item("price"), CSGenDecNos)
                                                Else
                                                    .Item("pricecol", .CurrentRow.Index).Value = Format(dbitem.Item("Salesrate"), CSGenDecNos)
                                                End If
                                            Else
                                                ' With CommandBehavior.CloseConnection, closing this
                                                ' reader would also close cn.
                                                Dim cmd As New SqlCommand("SELECT pricetype FROM partymast WHERE partyid=" & CustomerID, cn)
                                                Dim dbr As SqlDataReader = cmd.ExecuteReader(CommandBehavior.CloseConnection)
                                                If dbr.HasRows = True Then
                                                    dbr.Read()
                                                    ' Example: pricetype "Purchase Price" stores
                                                    ' Format(purchaserate, CSGenDecNos). An unmatched
                                                    ' pricetype leaves pricecol holding whatever it had
                                                    ' before this pick.
                                                    If dbr.Item("pricetype") = "Purchase Price" Then
                                                        .Item("pricecol", .CurrentRow.Index).Value = Format(dbitem.Item("purchaserate"), CSGenDecNos)
                                                    ElseIf dbr.Item("pricetype") = "Sales Price" Then
                                                        .Item("pricecol", .CurrentRow.Index).Value = Format(dbitem.Item("salesrate"), CSGenDecNos)
                                                    ElseIf dbr.Item("pricetype") = "MRP Price" Then
                                                        .Item("pricecol", .CurrentRow.Index).Value = Format(dbitem.Item("mrp"), CSGenDecNos)
                                                    End If
                                                Else
                                                    .Item("pricecol", .CurrentRow.Index).Value = Format(dbitem.Item("salesrate"), CSGenDecNos)
                                                End If
                                            End If
                                            .Item("freecol", .CurrentRow.Index).Value = 0
                                            If UsePartyDisPer = True Then
                                                .Item("discol", .CurrentRow.Index).Value = CustDisPer
                                            Else
                                                .Item("discol", .CurrentRow.Index).Value = dbitem.Item("disper")
                                            End If
                                            .Item("schemediscol", .CurrentRow.Index).Value = "0.00"
                                            .Item("isdescselectedcol", .CurrentRow.Index).Value = "False"
                                        End If
                                        ' Unit, decimal and tax fields are refreshed on every
                                        ' successful pick, whether or not the defaults above ran.
                                        .Item("mainunitcol", .CurrentRow.Index).Value = dbitem.Item("mainunit")
                                        .Item("innerunitcol", .CurrentRow.Index).Value = dbitem.Item("innerunit")
                                        .Item("unitnoscol", .CurrentRow.Index).Value = dbitem.Item("unitnos")
                                        .Item("decplacecol", .CurrentRow.Index).Value = dbitem.Item("decimal")
                                        .Item("unittypecol", .CurrentRow.Index).Value = dbitem.Item("unittype")
                                        .Item("Salespercol", .CurrentRow.Index).Value = dbitem.Item("Salesper")
                                        If UseSalesTax = True Then
                                            .Item("vatpercol", .CurrentRow.Index).Value = dbitem.Item("vatper")
                                            .Item("dutytypecol", .CurrentRow.Index).Value = dbitem.Item("dutytype")
                                        Else
                                            .Item("vatpercol", .CurrentRow.Index).Value = "0.00"
                                            .Item("dutytypecol", .CurrentRow.Index).Value = "Exempt"
                                        End If
                                        ' The masks for the first two edits follow the item's
                                        ' decimal places. The other two are always set to 2.
                                        TextEdit20.Properties.Mask.EditMask = TextMask(dbitem.Item("decimal"))
                                        TextEdit21.Properties.Mask.EditMask = TextMask(dbitem.Item("decimal"))
                                        TextEdit22.Properties.Mask.EditMask = TextMask(2)
                                        TextEdit23.Properties.Mask.EditMask = TextMask(2)
                                    End With


                                Else
                                    ' The id, code and name already written stay in the row after
                                    ' this exit. Only the current cell, Timer1 and the status
                                    ' label are reset.
                                    MsgBox("Please RESTORE THIS ITEM AGAIN IN ITEM MASTER..!!", MsgBoxStyle.Critical, "CURREPT IN ITEM MASTER..!?")
                                    DataGridView1.CurrentCell = DataGridView1.Item("itemnameCol", DataGridView1.CurrentRow.Index)
                                    Timer1.Enabled = False
                                    ToolStripStatusLabel1.Visible = False
                                    Exit Sub
                                End If

                            End Using
                            ' The success path clears the status display and hides the item master
                            ' list once more.
                            Timer1.Enabled = False
                            ToolStripStatusLabel1.Visible = False
                            DGVItemMaster.Visible = False

                        End If
                    End If


                Else
                    ' With no bills listed, these are the same steps as the item master path
                    ' above, reached whatever ISSalesReturnAllItems holds.
                    If (DGVItemMaster.RowCount > 0) Then
                        TextEdit19.Text = DGVItemMaster.Item("ItemnameCol1", DGVItemMaster.CurrentRow.Index).Value
                        DataGridView1.Item("itemcodecol", DataGridView1.CurrentRow.Index).Value = DGVItemMaster.Item("ItemCodeCol1", DGVItemMaster.CurrentRow.Index).Value
                        DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value = DGVItemMaster.Item("ItemnameCol1", DGVItemMaster.CurrentRow.Index).Value
                        ' The duplicate check runs on every row and compares cells 1 and 2 of
                        ' every other row.
                        If DataGridView1.CurrentRow.Index >= 0 Then
                            For i As Integer = 0 To DataGridView1.RowCount - 1
                                If DataGridView1.CurrentRow.Index <> DataGridView1.Item(1, i).RowIndex Then
                                    If DataGridView1.Item(1, i).Value = DataGridView1.Item(1, DataGridView1.CurrentRow.Index).Value Then
                                        If DataGridView1.Item(2, i).Value = DataGridView1.Item(2, DataGridView1.CurrentRow.Index).Value Then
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
                        ' The id is taken from DGVItemMaster only after the duplicate check lets
                        ' the pick through.
                        DataGridView1.Item("itemidcol", DataGridView1.CurrentRow.Index).Value = DGVItemMaster.Item("itemidcol1", DGVItemMaster.CurrentRow.Index).Value
                        If IsSingleStkSystem = False Then
                            ' CInt requires the pick row's id to be a whole number.
                            LabelControl29.Text = CurStockFunctions.GetCurStock(CInt(DGVItemMaster.Item("itemidcol1", DGVItemMaster.CurrentRow.Index).Value), TextEdit19.Text, CSToDate, False)
                        Else
                            LabelControl29.Text = SingleStock.GetSingleItemStock(DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value, DataGridView1.Item("itemcodecol", DataGridView1.CurrentRow.Index).Value, False)
                        End If
                        ' Without descriptions, the quantity cell becomes current. With them,
                        ' ComboBoxEdit18 takes focus first.
                        If UsePurItemDesc = False Then
                            DataGridView1.CurrentCell = DataGridView1.Item("qtyCol", DataGridView1.CurrentRow.Index)
                            DataGridView1.Item("descriptioncol", DataGridView1.CurrentRow.Index).Value = ""
                        Else
                            GroupControl10.Visible = True
                            GroupControl10.Top = TextEdit19.Top
                            ComboBoxEdit18.Text = DataGridView1.Item("descriptioncol", DataGridView1.CurrentRow.Index).Value
                            ComboBoxEdit18.Focus()
                        End If

                        DGVItemMaster.Visible = False
                        Dim MyConnectionString As String = ConfigurationManager.AppSettings("MyConnectionString")
                        ' Each pick opens its own connection, and the Using block disposes it on
                        ' every way out.
                        Using cn As New SqlConnection(MyConnectionString)
                            Dim item_query As String
                            cn.Open()
                            With DataGridView1
                                item_query = "SELECT * FROM Itemmaster WHERE itemid=@itemid and itemcode=@itemcode and itemname=@itemname and  CompID =" & MyCompanyID
                            End With

                            Dim cmditem As New SqlCommand(item_query, cn)
                            cmditem.Parameters.AddWithValue("@itemid", DataGridView1.Item("itemidcol", DataGridView1.CurrentRow.Index).Value)
                            cmditem.Parameters.AddWithValue("@itemcode", DataGridView1.Item("itemcodecol", DataGridView1.CurrentRow.Index).Value)
                            cmditem.Parameters.AddWithValue("@itemname", DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value)
                            Dim dbitem As SqlDataReader
                            dbitem = cmditem.ExecuteReader()
                            If dbitem.HasRows = True Then
                                dbitem.Read()
                                With DataGridView1
                                    ' Defaults run only when the item differs from olditemidcol,
                                    ' so re-picking the same item keeps the row's own price, units
                                    ' and discount.
                                    If .Item("olditemidcol", .CurrentRow.Index).Value <> .Item("itemidcol", .CurrentRow.Index).Value Then
                                        .Item("qtyunitcol", .CurrentRow.Index).Value = dbitem.Item("Salesper")
                                        .Item("priceunitcol", .CurrentRow.Index).Value = dbitem.Item("Salesper")
                                        If Trim(.Item("godidcol", .CurrentRow.Index).Value) = "" Then
                                            .Item("godidcol", .CurrentRow.Index).Value = 0
                                            .Item("godnamecol", .CurrentRow.Index).Value = ""
                                        End If

                                        ' A non-empty PriceGrp looks up the group price with a
                                        ' fallback to Salesrate. Otherwise the customer's
                                        ' pricetype chooses purchaserate, salesrate or mrp.
                                        If Not PriceGrp = "" Then
                                            Dim sqlstr As String = "SELECT price FROM Salespricegroup WHERE groupname=@groupname and itemid=@itemid and itemcode=@itemcode and itemname=@itemname and  CompID =" & MyCompanyID
                                            Dim cmd As New SqlCommand(sqlstr, cn)
                                            cmd.Parameters.AddWithValue("@groupname", PriceGrp)
                                            cmd.Parameters.AddWithValue("@itemid", .Item("itemidcol", .CurrentRow.Index).Value)
                                            cmd.Parameters.AddWithValue("@itemcode", .Item("itemcodecol", .CurrentRow.Index).Value)
                                            cmd.Parameters.AddWithValue("@itemname", .Item("itemnamecol", .CurrentRow.Index).Value)
                                            Dim dbr As SqlDataReader
                                            dbr = cmd.ExecuteReader
                                            If dbr.HasRows = True Then
                                                dbr.Read()
                                                .Item("pricecol", .CurrentRow.Index).Value = Format(dbr.Item("price"), CSGenDecNos)
                                            Else
                                                .Item("pricecol", .CurrentRow.Index).Value = Format(dbitem.Item("Salesrate"), CSGenDecNos)
                                            End If
                                        Else
                                            ' CustomerID is joined into the query text. With
                                            ' CommandBehavior.CloseConnection, closing this reader
                                            ' would also close cn.
                                            Dim cmd As New SqlCommand("SELECT pricetype FROM partymast WHERE partyid=" & CustomerID, cn)
                                            Dim dbr As SqlDataReader = cmd.ExecuteReader(CommandBehavior.CloseConnection)
                                            If dbr.HasRows = True Then
                                                dbr.Read()
                                                If dbr.Item("pricetype") = "Purchase Price" Then
                                                    .Item("pricecol", .CurrentRow.Index).Value = Format(dbitem.Item("purchaserate"), CSGenDecNos)
                                                ElseIf dbr.Item("pricetype") = "Sales Price" Then
                                                    .Item("pricecol", .CurrentRow.Index).Value = Format(dbitem.Item("salesrate"), CSGenDecNos)
                                                ElseIf dbr.Item("pricetype") = "MRP Price" Then
                                                    .Item("pricecol", .CurrentRow.Index).Value = Format(dbitem.Item("mrp"), CSGenDecNos)
                                                End If
                                            Else
                                                ' When partymast has no row for the customer, the
                                                ' item's sales rate is used.
                                                .Item("pricecol", .CurrentRow.Index).Value = Format(dbitem.Item("salesrate"), CSGenDecNos)
                                            End If
                                        End If
                                        .Item("freecol", .CurrentRow.Index).Value = 0
                                        If UsePartyDisPer = True Then
                                            .Item("discol", .CurrentRow.Index).Value = CustDisPer
                                        Else
                                            .Item("discol", .CurrentRow.Index).Value = dbitem.Item("disper")
                                        End If
                                        .Item("schemediscol", .CurrentRow.Index).Value = "0.00"
                                        .Item("isdescselectedcol", .CurrentRow.Index).Value = "False"
                                    End If
                                    ' The unit and decimal columns are copied from Itemmaster on
                                    ' every successful pick.
                                    .Item("mainunitcol", .CurrentRow.Index).Value = dbitem.Item("mainunit")
                                    .Item("innerunitcol", .CurrentRow.Index).Value = dbitem.Item("innerunit")
                                    .Item("unitnoscol", .CurrentRow.Index).Value = dbitem.Item("unitnos")
                                    .Item("decplacecol", .CurrentRow.Index).Value = dbitem.Item("decimal")
                                    .Item("unittypecol", .CurrentRow.Index).Value = dbitem.Item("unittype")
                                    .Item("Salespercol", .CurrentRow.Index).Value = dbitem.Item("Salesper")
                                    ' Without sales tax, the row gets a zero rate and duty type
                                    ' Exempt.
                                    If UseSalesTax = True Then
                                        .Item("vatpercol", .CurrentRow.Index).Value = dbitem.Item("vatper")
                                        .Item("dutytypecol", .CurrentRow.Index).Value = dbitem.Item("dutytype")
                                    Else
                                        .Item("vatpercol", .CurrentRow.Index).Value = "0.00"
                                        .Item("dutytypecol", .CurrentRow.Index).Value = "Exempt"
                                    End If
                                    TextEdit20.Properties.Mask.EditMask = TextMask(dbitem.Item("decimal"))
                                    TextEdit21.Properties.Mask.EditMask = TextMask(dbitem.Item("decimal"))
                                    TextEdit22.Properties.Mask.EditMask = TextMask(2)
                                    TextEdit23.Properties.Mask.EditMask = TextMask(2)
                                End With
                            Else
                                ' The row keeps the partly written pick after this exit. Only the
                                ' current cell moves back to the name column.
                                MsgBox("Please RESTORE THIS ITEM AGAIN IN ITEM MASTER..!!", MsgBoxStyle.Critical, "CURREPT IN ITEM MASTER..!?")
                                DataGridView1.CurrentCell = DataGridView1.Item("itemnameCol", DataGridView1.CurrentRow.Index)
                                Timer1.Enabled = False
                                ToolStripStatusLabel1.Visible = False
                                Exit Sub
                            End If

                        End Using
                        ' Clears any duplicate warning state and hides the item master list after
                        ' a complete pick.
                        Timer1.Enabled = False
                        ToolStripStatusLabel1.Visible = False
                        DGVItemMaster.Visible = False

                    End If
                End If


            End If
        End If
    End Sub


End Class
