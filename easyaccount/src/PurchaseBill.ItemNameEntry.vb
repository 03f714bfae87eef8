' Handles keystrokes in the item-name box of a purchase bill and turns a pick from a lookup grid
' into a filled line of DataGridView1. Up and Down hand focus to the lookup grid, which is
' DGVItemMaster for a "Direct Bill" and DGVPOItems otherwise. Enter or Tab on an empty box ends
' item entry and moves on to DataGridView2. On a non-empty box, the lookup's current row is copied
' into the current line, checked against the other lines for a duplicate, and completed from the
' Itemmaster table. The two bill types follow the same steps; the PO branch differs only in its
' lookup grid and in carrying the purchase-order id.
Imports System.Data.SqlClient
Imports System.Configuration
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraNavBar
Imports DevExpress.XtraTab
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Partial Public Class PurchaseBill
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Only Up, Down, Enter and Tab do anything; other keys fall through both If blocks. The
    ''' Enter/Tab path reads DataGridView1.CurrentRow throughout, so it relies on the item grid
    ''' having a current row.
    ''' </summary>
    Private Sub TextEdit19_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit19.KeyDown
        ' Up and Down move focus into the lookup grid that matches the bill type. When that grid
        ' has no rows, focus stays on the text box so typing can continue.
        If e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down Then
            ' Any text other than "Direct Bill" sends focus to DGVPOItems here, whereas the Enter
            ' branch below acts only on the exact text "PO Bill".
            If ComboBoxEdit10.Text = "Direct Bill" Then
                If DGVItemMaster.RowCount > 0 Then
                    ItemMasterGridIDX = 2 'bcoz of key down 
                    DGVItemMaster.Focus()
                Else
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
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' An empty box means the user is done picking items. The finish prompt is offered only
            ' while DataGridView1 holds more than one row; with one row or none, focus simply
            ' returns to the box.
            If Trim(TextEdit19.Text) = "" Then
                ' The row-count test leaves at least one line after the removal below. Example:
                ' three rows, one of them the blank current row, leave two item lines after a Yes
                ' answer.
                If DataGridView1.RowCount > 1 Then
                    Dim MyMsg As MsgBoxResult = MsgBox("Are You FINISHED ITEM SELECTION..!!", MsgBoxStyle.YesNo, "FINISH..?!")
                    If MyMsg = MsgBoxResult.Yes Then
                        ' The current row is the blank line the user was typing into, so it is
                        ' dropped before leaving the item grid.
                        DataGridView1.Rows.RemoveAt(DataGridView1.CurrentRow.Index)
                        ' Clearing CurrentCell leaves DataGridView1 with no selected cell once
                        ' work moves to the second grid.
                        DataGridView1.CurrentCell = Nothing
                        ' The next lines address row 0 of DataGridView2, so a row is added when
                        ' that grid is empty; without it the cell lookup would be out of range.
                        If DataGridView2.RowCount = 0 Then
                            DataGridView2.Rows.Add()
                        End If
                        DataLoadDGV2 = False
                        ' Setting CurrentCell moves the selection to the addlesscol cell of the
                        ' first row and raises that grid's cell-entry events.
                        DataGridView2.CurrentCell = DataGridView2("addlesscol", 0)
                        DGVItemMaster.Visible = False
                    Else
                        ' A No answer keeps every row and returns to the text box without touching
                        ' either grid.
                        TextEdit19.Focus()
                        Exit Sub
                    End If
                Else
                    TextEdit19.Focus()
                    Exit Sub
                End If
            Else
                ' A Direct Bill line comes from the item master lookup and belongs to no purchase
                ' order.
                If ComboBoxEdit10.Text = "Direct Bill" Then
                    ' With an empty lookup grid nothing happens, so Enter on unmatched text leaves
                    ' the line unchanged.
                    If DGVItemMaster.RowCount > 0 Then
                        ' The box text is replaced by the lookup's item name so the display
                        ' matches the picked row. Code and name are written into the current line
                        ' before the duplicate check, which compares those fresh values against
                        ' every other line.
                        TextEdit19.Text = DGVItemMaster.Item("ItemnameCol1", DGVItemMaster.CurrentRow.Index).Value
                        DataGridView1.Item("itemcodecol", DataGridView1.CurrentRow.Index).Value = DGVItemMaster.Item("ItemCodeCol1", DGVItemMaster.CurrentRow.Index).Value
                        DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value = DGVItemMaster.Item("ItemnameCol1", DGVItemMaster.CurrentRow.Index).Value

                        'CHECK SAME ITEM IS SELECTED IN 2ND COLUMN
                        If DataGridView1.CurrentRow.Index >= 0 Then
                            ' Reached for every current row, the first one included. Cells are
                            ' read by position 1 and 2, not by column name, so reordering the
                            ' grid's columns changes what counts as a duplicate.
                            For h As Integer = 0 To DataGridView1.RowCount - 1
                                If DataGridView1.CurrentRow.Index <> DataGridView1.Item(1, h).RowIndex Then
                                    ' Example: with the current row at index 3, rows 0 to 2 and 4
                                    ' onward are compared. If row 1 holds the same values at
                                    ' positions 1 and 2, the pick is rejected.
                                    If DataGridView1.Item(1, h).Value = DataGridView1.Item(1, DataGridView1.CurrentRow.Index).Value Then
                                        If DataGridView1.Item(2, h).Value = DataGridView1.Item(2, DataGridView1.CurrentRow.Index).Value Then
                                            ToolStripStatusLabel1.Text = "Already Selected this ITEM NAME..! Not able to Select Same Again..!!"
                                            ' Timer1 is started along with the status message and
                                            ' the ErrorProvider mark; the success path further
                                            ' down stops it again.
                                            Timer1.Enabled = True
                                            ErrorProvider1.SetError(TextEdit19, "Already Selected this ITEM NAME..! Not able to Select Same Again..!!")
                                            MessageBox.Show("Already Selected this ITEM NAME..! Not able to Select Same Again..!!", "WRONG  SELECTION..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                            ' Only the position-2 cell and the text box are
                                            ' cleared here. The other cells written above keep
                                            ' their values.
                                            DataGridView1.Item(2, DataGridView1.CurrentRow.Index).Value = ""
                                            TextEdit19.Text = ""
                                            TextEdit19.Focus()
                                            ' Leaving here means item id, stock, price and unit
                                            ' cells are not set for this line, and no database
                                            ' work is done.
                                            Exit Sub
                                        End If
                                    End If
                                End If
                            Next
                        End If
                        ' Item id and purchase-order id are written only after the duplicate check
                        ' passes. Direct bills put 0 in purordidcol, while the PO branch copies
                        ' the order id from its lookup.
                        DataGridView1.Item("itemidcol", DataGridView1.CurrentRow.Index).Value = DGVItemMaster.Item("itemidcol1", DGVItemMaster.CurrentRow.Index).Value
                        DataGridView1.Item("purordidcol", DataGridView1.CurrentRow.Index).Value = 0

                        ' One of two helpers fills the stock label. GetCurStock gets the item id,
                        ' name and CSToDate when IsSingleStkSystem is False; otherwise
                        ' GetSingleItemStock gets the line's name and code.
                        If IsSingleStkSystem = False Then
                            LabelControl29.Text = GetCurStock(DGVItemMaster.Item("itemidcol1", DGVItemMaster.CurrentRow.Index).Value, TextEdit19.Text, CSToDate, False)
                        Else
                            LabelControl29.Text = GetSingleItemStock(DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value, DataGridView1.Item("itemcodecol", DataGridView1.CurrentRow.Index).Value, False)
                        End If

                        ' LabelControl35 shows what GetLastPrice returns for this supplier and
                        ' item id with the "Purchase" argument.
                        LabelControl35.Text = GetLastPrice(SupplierID, DataGridView1.Item("itemidcol", DataGridView1.CurrentRow.Index).Value, "Purchase")

                        ' Without item descriptions, the cursor jumps straight to the quantity
                        ' cell and any old description is blanked. With them, GroupControl10 is
                        ' shown level with the text box, and ComboBoxEdit18 is prefilled from the
                        ' line's current description and focused.
                        If UsePurItemDesc = False Then
                            DataGridView1.CurrentCell = DataGridView1("qtyCol", DataGridView1.CurrentRow.Index)
                            DataGridView1.Item("descriptioncol", DataGridView1.CurrentRow.Index).Value = ""
                        Else
                            GroupControl10.Visible = True
                            GroupControl10.Top = TextEdit19.Top
                            ComboBoxEdit18.Text = DataGridView1.Item("descriptioncol", DataGridView1.CurrentRow.Index).Value
                            ComboBoxEdit18.Focus()
                        End If
                        DGVItemMaster.Visible = False

                        'to bring other details
                        Dim myConnectionString As String = ConfigurationManager.AppSettings("MyConnectionString")
                        Dim cn As New SqlConnection(myConnectionString)
                        Try
                            cn.Open()
                            With DataGridView1
                                ' Item id, code and name go in as parameters, turned into strings
                                ' by the "" & concatenation, while the company id is joined into
                                ' the SQL text. All four must match for the item row to be found.
                                Dim StrSql As String = _
                                "SELECT * FROM Itemmaster " & _
                                "WHERE itemid=@itemid and itemcode=@itemcode" & _
                                " and itemname=@itemname" & _
                                " and  CompID =" & MyCompanyID

                                Dim cmd As New SqlCommand(StrSql, cn)
                                cmd.Parameters.AddWithValue("@itemid", "" & .Item("itemidcol", .CurrentRow.Index).Value)
                                cmd.Parameters.AddWithValue("@itemcode", "" & .Item("itemcodecol", .CurrentRow.Index).Value)
                                cmd.Parameters.AddWithValue("@itemname", "" & .Item("itemnamecol", .CurrentRow.Index).Value)
                                Dim dr As SqlDataReader = cmd.ExecuteReader()
                                ' A missing row sends control to the Else branch, which reports a
                                ' corrupt item and exits.
                                If dr.HasRows Then
                                    dr.Read()
                                    ' Defaults for free quantity, discount, godown and price are
                                    ' applied only when the item differs from the one in
                                    ' olditemidcol. Example: olditemidcol 15 and itemidcol 15 skip
                                    ' this block and keep values the user typed, while units and
                                    ' tax below are refreshed either way.
                                    If .Item("olditemidcol", .CurrentRow.Index).Value <> .Item("itemidcol", .CurrentRow.Index).Value Then
                                        .Item("freecol", .CurrentRow.Index).Value = 0
                                        .Item("isdescselectedcol", .CurrentRow.Index).Value = "False"
                                        ' UsePartyDisPer chooses the supplier's percentage
                                        ' SupDisPer over the item's own disper.
                                        If UsePartyDisPer Then
                                            .Item("discol", .CurrentRow.Index).Value = SupDisPer
                                        Else
                                            .Item("discol", .CurrentRow.Index).Value = dr.Item("disper")
                                        End If

                                        ' A godown id that is blank after trimming becomes 0 with
                                        ' an empty name; a filled one is left as it is.
                                        If Trim(.Item("godidcol", .CurrentRow.Index).Value) = "" Then
                                            .Item("godidcol", .CurrentRow.Index).Value = 0
                                            .Item("godnamecol", .CurrentRow.Index).Value = ""
                                        End If

                                        ' With no price group, the supplier's pricetype in
                                        ' partymast picks which item-master rate becomes the line
                                        ' price.
                                        If PriceGrp = "None" Then
                                            Dim cmd1 As New SqlCommand("SELECT pricetype FROM partymast WHERE partyid=" & SupplierID, cn)
                                            ' With CommandBehavior.CloseConnection, closing this
                                            ' reader would also close cn.
                                            Dim dr1 As SqlDataReader = cmd1.ExecuteReader(CommandBehavior.CloseConnection)
                                            If dr1.HasRows Then
                                                dr1.Read()
                                                ' Only the three exact pricetype texts are matched;
                                                ' any other value leaves pricecol as it was. Each
                                                ' rate is formatted with the CSGenDecNos format
                                                ' string.
                                                If dr1.Item("pricetype") = "Purchase Price" Then
                                                    .Item("pricecol", .CurrentRow.Index).Value = Format(dr.Item("purchaserate"), CSGenDecNos)
                                                ElseIf dr1.Item("pricetype") = "Sales Price" Then
                                                    .Item("pricecol", .CurrentRow.Index).Value = Format(dr.Item("salesrate"), CSGenDecNos)
                                                ElseIf dr1.Item("pricetype") = "MRP Price" Then
                                                    .Item("pricecol", .CurrentRow.Index).Value = Format(dr.Item("mrp"), CSGenDecNos)
                                                End If
                                            Else
                                                ' A supplier with no partymast row gets the item's
                                                ' purchase rate.
                                                .Item("pricecol", .CurrentRow.Index).Value = Format(dr.Item("purchaserate"), CSGenDecNos)
                                            End If
                                        Else
                                            ' With a price group set, the price comes from
                                            ' purpricegroup for that group and item. The item's
                                            ' purchase rate is used when the group has no entry
                                            ' for it.
                                            Dim StrSql1 As String = "SELECT price FROM purpricegroup WHERE groupname=@groupname and " _
                                            & "itemid=@itemid and " _
                                            & "itemcode=@itemcode" & _
                                            " and itemname=@itemname" & _
                                            " and  CompID =" & MyCompanyID
                                            Dim cmd1 As New SqlCommand(StrSql1, cn)
                                            cmd1.Parameters.AddWithValue("@groupname", "" & PriceGrp)
                                            cmd1.Parameters.AddWithValue("@itemid", "" & .Item("itemidcol", .CurrentRow.Index).Value)
                                            cmd1.Parameters.AddWithValue("@itemcode", "" & .Item("itemcodecol", .CurrentRow.Index).Value)
                                            cmd1.Parameters.AddWithValue("@itemname", "" & .Item("itemnamecol", .CurrentRow.Index).Value)
                                            Dim dr1 As SqlDataReader = cmd1.ExecuteReader()
                                            If dr1.HasRows Then
                                                dr1.Read()
                                                .Item("pricecol", .CurrentRow.Index).Value = Format(dr1.Item("price"), CSGenDecNos)
                                            Else
                                                .Item("pricecol", .CurrentRow.Index).Value = Format(dr.Item("purchaserate"), CSGenDecNos)
                                            End If
                                        End If
                                    End If
                                    ' These unit cells are refreshed from the item master even
                                    ' when the item did not change. Both the quantity unit and the
                                    ' price unit start as purper.
                                    .Item("qtyunitcol", .CurrentRow.Index).Value = dr.Item("purper")
                                    .Item("priceunitcol", .CurrentRow.Index).Value = dr.Item("purper")
                                    .Item("mainunitcol", .CurrentRow.Index).Value = dr.Item("mainunit")
                                    .Item("innerunitcol", .CurrentRow.Index).Value = dr.Item("innerunit")
                                    .Item("unitnoscol", .CurrentRow.Index).Value = dr.Item("unitnos")
                                    .Item("decplacecol", .CurrentRow.Index).Value = dr.Item("decimal")
                                    .Item("unittypecol", .CurrentRow.Index).Value = dr.Item("unittype")
                                    .Item("purpercol", .CurrentRow.Index).Value = dr.Item("purper")
                                    ' With UsePurchaseTax off, the VAT rate is forced to "0.00"
                                    ' and the duty type to "Exempt", whatever the item's own
                                    ' values are.
                                    If UsePurchaseTax = True Then
                                        .Item("vatpercol", .CurrentRow.Index).Value = dr.Item("vatper")
                                        .Item("dutytypecol", .CurrentRow.Index).Value = dr.Item("dutytype")
                                    Else
                                        .Item("vatpercol", .CurrentRow.Index).Value = "0.00"
                                        .Item("dutytypecol", .CurrentRow.Index).Value = "Exempt"
                                    End If


                                    ' Both edit masks follow the item's decimal count through
                                    ' TextMask, so entry into TextEdit20 and TextEdit21 uses the
                                    ' item's precision.
                                    TextEdit20.Properties.Mask.EditMask = TextMask(dr.Item("decimal"))
                                    TextEdit21.Properties.Mask.EditMask = TextMask(dr.Item("decimal"))
                                Else
                                    ' An item found in the lookup but absent from Itemmaster for
                                    ' this company stops here. The cursor returns to the item name
                                    ' cell and the status message is cleared; the code and name
                                    ' already written to the line stay.
                                    MsgBox("Please RESTORE THIS ITEM AGAIN IN ITEM MASTER..!!", MsgBoxStyle.Critical, "CURREPT IN ITEM MASTER..!?")
                                    DataGridView1.CurrentCell = DataGridView1("itemnameCol", DataGridView1.CurrentRow.Index)
                                    Timer1.Enabled = False
                                    ToolStripStatusLabel1.Visible = False
                                    Exit Sub
                                End If
                            End With
                        Finally
                            If (cn IsNot Nothing) Then
                                CType(cn, IDisposable).Dispose()
                            End If
                        End Try
                        ' Reaching this point means the line was filled. The status timer is
                        ' stopped, its label hidden and the lookup grid hidden again.
                        Timer1.Enabled = False
                        ToolStripStatusLabel1.Visible = False
                        DGVItemMaster.Visible = False
                    End If
                ElseIf ComboBoxEdit10.Text = "PO Bill" Then
                    If DGVPOItems.RowCount > 0 Then
                        ' The PO branch repeats the Direct Bill steps with DGVPOItems as the
                        ' source. Code and name are copied first so the duplicate check sees them.
                        TextEdit19.Text = DGVPOItems.Item("ItemnameCol2", DGVPOItems.CurrentRow.Index).Value
                        DataGridView1.Item("itemcodecol", DataGridView1.CurrentRow.Index).Value = DGVPOItems.Item("ItemCodeCol2", DGVPOItems.CurrentRow.Index).Value
                        DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value = DGVPOItems.Item("ItemnameCol2", DGVPOItems.CurrentRow.Index).Value

                        'CHECK SAME ITEM IS SELECTED IN 2ND COLUMN
                        If DataGridView1.CurrentRow.Index >= 0 Then
                            ' This is the same positional test as in the Direct Bill branch: the
                            ' pick is rejected when another row holds equal values at positions 1
                            ' and 2.
                            For h As Integer = 0 To DataGridView1.RowCount - 1
                                If DataGridView1.CurrentRow.Index <> DataGridView1.Item(1, h).RowIndex Then
                                    If DataGridView1.Item(1, h).Value = DataGridView1.Item(1, DataGridView1.CurrentRow.Index).Value Then
                                        If DataGridView1.Item(2, h).Value = DataGridView1.Item(2, DataGridView1.CurrentRow.Index).Value Then
                                            ToolStripStatusLabel1.Text = "Already Selected this ITEM NAME..! Not able to Select Same Again..!!"
                                            Timer1.Enabled = True
                                            ErrorProvider1.SetError(TextEdit19, "Already Selected this ITEM NAME..! Not able to Select Same Again..!!")
                                            MessageBox.Show("Already Selected this ITEM NAME..! Not able to Select Same Again..!!", "WRONG  SELECTION..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                            ' As in the Direct Bill branch, only the position-2
                                            ' cell and the box are cleared on a duplicate.
                                            DataGridView1.Item(2, DataGridView1.CurrentRow.Index).Value = ""
                                            TextEdit19.Text = ""
                                            TextEdit19.Focus()
                                            Exit Sub
                                        End If
                                    End If
                                End If
                            Next
                        End If
                        DataGridView1.Item("itemidcol", DataGridView1.CurrentRow.Index).Value = DGVPOItems.Item("itemidcol2", DGVPOItems.CurrentRow.Index).Value
                        ' Unlike a direct bill, the line keeps the purchase-order id from the PO
                        ' lookup row, which ties it to that order.
                        DataGridView1.Item("purordidcol", DataGridView1.CurrentRow.Index).Value = DGVPOItems.Item("purordidcol2", DGVPOItems.CurrentRow.Index).Value

                        ' The same two stock helpers are used, with the item id taken from the PO
                        ' lookup row.
                        If IsSingleStkSystem = False Then
                            LabelControl29.Text = GetCurStock(DGVPOItems.Item("itemidcol2", DGVPOItems.CurrentRow.Index).Value, TextEdit19.Text, CSToDate, False)
                        Else
                            LabelControl29.Text = GetSingleItemStock(DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value, DataGridView1.Item("itemcodecol", DataGridView1.CurrentRow.Index).Value, False)
                        End If

                        ' The last purchase price is looked up for this supplier and item exactly
                        ' as for direct bills.
                        LabelControl35.Text = GetLastPrice(SupplierID, DataGridView1.Item("itemidcol", DataGridView1.CurrentRow.Index).Value, "Purchase")


                        ' Description handling matches the Direct Bill branch: either straight to
                        ' quantity, or the description group with ComboBoxEdit18 focused.
                        If UsePurItemDesc = False Then
                            DataGridView1.CurrentCell = DataGridView1("qtyCol", DataGridView1.CurrentRow.Index)
                            DataGridView1.Item("descriptioncol", DataGridView1.CurrentRow.Index).Value = ""
                        Else
                            GroupControl10.Visible = True
                            GroupControl10.Top = TextEdit19.Top
                            ComboBoxEdit18.Text = DataGridView1.Item("descriptioncol", DataGridView1.CurrentRow.Index).Value
                            ComboBoxEdit18.Focus()
                        End If

                        DGVPOItems.Visible = False

                        'to bring other details
                        Dim myConnectionString As String = ConfigurationManager.AppSettings("MyConnectionString")
                        ' As above, the Finally block disposes this connection, including on the
                        ' Exit Sub inside the Try.
                        Dim cn As New SqlConnection(myConnectionString)
                        Try
                            cn.Open()
                            With DataGridView1
                                ' This is the same Itemmaster lookup as for direct bills, so a PO
                                ' item must still exist in the item master for this company.
                                Dim StrSql As String = _
                                "SELECT * FROM Itemmaster " & _
                                "WHERE itemid=@itemid and itemcode=@itemcode" & _
                                " and itemname=@itemname" & _
                                " and  CompID =" & MyCompanyID

                                Dim cmd As New SqlCommand(StrSql, cn)
                                cmd.Parameters.AddWithValue("@itemid", "" & .Item("itemidcol", .CurrentRow.Index).Value)
                                cmd.Parameters.AddWithValue("@itemcode", "" & .Item("itemcodecol", .CurrentRow.Index).Value)
                                cmd.Parameters.AddWithValue("@itemname", "" & .Item("itemnamecol", .CurrentRow.Index).Value)
                                Dim dr As SqlDataReader = cmd.ExecuteReader()
                                If dr.HasRows Then
                                    dr.Read()
                                    ' The same change test guards the defaults: a line whose
                                    ' olditemidcol equals the new item id keeps its free quantity,
                                    ' discount, godown and price.
                                    If .Item("olditemidcol", .CurrentRow.Index).Value <> .Item("itemidcol", .CurrentRow.Index).Value Then
                                        .Item("freecol", .CurrentRow.Index).Value = 0
                                        .Item("isdescselectedcol", .CurrentRow.Index).Value = "False"
                                        If UsePartyDisPer Then
                                            .Item("discol", .CurrentRow.Index).Value = SupDisPer
                                        Else
                                            .Item("discol", .CurrentRow.Index).Value = dr.Item("disper")
                                        End If

                                        If Trim(.Item("godidcol", .CurrentRow.Index).Value) = "" Then
                                            .Item("godidcol", .CurrentRow.Index).Value = 0
                                            .Item("godnamecol", .CurrentRow.Index).Value = ""
                                        End If

                                        ' Price selection is identical to the Direct Bill branch;
                                        ' the order's own price in DGVPOItems is not copied here.
                                        If PriceGrp = "None" Then
                                            Dim cmd1 As New SqlCommand("SELECT pricetype FROM partymast WHERE partyid=" & SupplierID, cn)
                                            Dim dr1 As SqlDataReader = cmd1.ExecuteReader(CommandBehavior.CloseConnection)
                                            If dr1.HasRows Then
                                                dr1.Read()
                                                If dr1.Item("pricetype") = "Purchase Price" Then
                                                    .Item("pricecol", .CurrentRow.Index).Value = Format(dr.Item("purchaserate"), CSGenDecNos)
                                                ElseIf dr1.Item("pricetype") = "Sales Price" Then
                                                    .Item("pricecol", .CurrentRow.Index).Value = Format(dr.Item("salesrate"), CSGenDecNos)
                                                ElseIf dr1.Item("pricetype") = "MRP Price" Then
                                                    .Item("pricecol", .CurrentRow.Index).Value = Format(dr.Item("mrp"), CSGenDecNos)
                                                End If
                                            Else
                                                .Item("pricecol", .CurrentRow.Index).Value = Format(dr.Item("purchaserate"), CSGenDecNos)
                                            End If
                                        Else
                                            Dim StrSql1 As String = "SELECT price FROM purpricegroup WHERE groupname=@groupname and " _
                                            & "itemid=@itemid and " _
                                            & "itemcode=@itemcode" & _
                                            " and itemname=@itemname" & _
                                            " and  CompID =" & MyCompanyID
                                            Dim cmd1 As New SqlCommand(StrSql1, cn)
                                            cmd1.Parameters.AddWithValue("@groupname", "" & PriceGrp)
                                            cmd1.Parameters.AddWithValue("@itemid", "" & .Item("itemidcol", .CurrentRow.Index).Value)
                                            cmd1.Parameters.AddWithValue("@itemcode", "" & .Item("itemcodecol", .CurrentRow.Index).Value)
                                            cmd1.Parameters.AddWithValue("@itemname", "" & .Item("itemnamecol", .CurrentRow.Index).Value)
                                            Dim dr1 As SqlDataReader = cmd1.ExecuteReader()
                                            If dr1.HasRows Then
                                                dr1.Read()
                                                .Item("pricecol", .CurrentRow.Index).Value = Format(dr1.Item("price"), CSGenDecNos)
                                            Else
                                                .Item("pricecol", .CurrentRow.Index).Value = Format(dr.Item("purchaserate"), CSGenDecNos)
                                            End If
                                        End If
                                    End If
                                    ' Unit cells are refreshed on every successful pick, whether
                                    ' or not the item changed.
                                    .Item("qtyunitcol", .CurrentRow.Index).Value = dr.Item("purper")
                                    .Item("priceunitcol", .CurrentRow.Index).Value = dr.Item("purper")
                                    .Item("mainunitcol", .CurrentRow.Index).Value = dr.Item("mainunit")
                                    .Item("innerunitcol", .CurrentRow.Index).Value = dr.Item("innerunit")
                                    .Item("unitnoscol", .CurrentRow.Index).Value = dr.Item("unitnos")
                                    .Item("decplacecol", .CurrentRow.Index).Value = dr.Item("decimal")
                                    .Item("unittypecol", .CurrentRow.Index).Value = dr.Item("unittype")
                                    .Item("purpercol", .CurrentRow.Index).Value = dr.Item("purper")
                                    ' The tax switch works as in the Direct Bill branch, with
                                    ' "0.00" and "Exempt" when purchase tax is off.
                                    If UsePurchaseTax = True Then
                                        .Item("vatpercol", .CurrentRow.Index).Value = dr.Item("vatper")
                                        .Item("dutytypecol", .CurrentRow.Index).Value = dr.Item("dutytype")
                                    Else
                                        .Item("vatpercol", .CurrentRow.Index).Value = "0.00"
                                        .Item("dutytypecol", .CurrentRow.Index).Value = "Exempt"
                                    End If

                                    ' The two edit masks again follow the item's decimal count.
                                    TextEdit20.Properties.Mask.EditMask = TextMask(dr.Item("decimal"))
                                    TextEdit21.Properties.Mask.EditMask = TextMask(dr.Item("decimal"))
                                Else
                                    ' A PO item missing from Itemmaster stops here, leaving the
                                    ' code and name already copied into the line.
                                    MsgBox("Please RESTORE THIS ITEM AGAIN IN ITEM MASTER..!!", MsgBoxStyle.Critical, "CURREPT IN ITEM MASTER..!?")
                                    DataGridView1.CurrentCell = DataGridView1("itemnameCol", DataGridView1.CurrentRow.Index)
                                    Timer1.Enabled = False
                                    ToolStripStatusLabel1.Visible = False
                                    Exit Sub
                                End If
                            End With
                        Finally
                            If (cn IsNot Nothing) Then
                                CType(cn, IDisposable).Dispose()
                            End If
                        End Try

                        ' After success, the same cleanup as for direct bills runs, hiding the PO
                        ' lookup grid instead.
                        Timer1.Enabled = False
                        ToolStripStatusLabel1.Visible = False
                        DGVPOItems.Visible = False
                    End If
                End If
            End If
        End If
    End Sub

End Class
