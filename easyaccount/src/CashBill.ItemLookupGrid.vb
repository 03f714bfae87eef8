' Runs the cash bill's item picker. Two edit boxes over the bill grid, TextEdit18 for the code and
' TextEdit19 for the name, feed a lookup list, ItemMasterDataGridView, which is filled from the
' item master table adapter. Typing in the name box refills the list. Arrow keys in the code box
' move focus into the list, and Enter or Tab in the list writes the choice back to the box that
' ItemMasterGridIDX names. When a name is chosen, the current DataGridView1 row is checked for
' duplicates and then filled from the item master row: ids, units, tax, default discount and a
' sale price taken from a price list, a price group or the party's price type. Error messages go
' to ToolStripStatusLabel1 together with Timer1, and both are switched off once a selection
' succeeds.
Imports System.Data.SqlClient
Imports System.Configuration
Imports DevExpress.XtraEditors
Partial Public Class CashBill
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Refills EasyaccountDataSet.ItemMaster through TAItemMaster on each change of the name box.
    ''' It picks one of eight fill queries from three tests: whether CSUseItemFilter is on, whether
    ''' the current bill row already has an item code, and whether the box is blank after trimming.
    ''' A code narrows the list to that code, and non-blank text adds a name match. Fill errors are
    ''' shown in a message box and not rethrown, so typing can go on. DataGridView1 must have a
    ''' current row.
    ''' </summary>
    Private Sub TextEdit19_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit19.TextChanged
        ' The list is made visible before any query, so it shows even when a fill fails; the
        ' name-selection path hides it again later.
        ItemMasterDataGridView.Visible = True
        If CSUseItemFilter = False Then
            With DataGridView1
                ' Trim makes a code cell of spaces count as no code. For example, code "  " with
                ' text "pen" takes FillByItemNameLike, while code "A1" with text "pen" takes
                ' FillByItemCodeNameLike.
                If Trim(CStr(.Item("itemcodecol", .CurrentRow.Index).Value)) = "" Then
                    If Trim(TextEdit19.Text) = "" Then
                        Try
                            Me.TAItemMaster.FillByItemName(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear)
                        Catch ex As Exception
                            MessageBox.Show(ex.Message)
                        End Try
                    Else
                        Try
                            Me.TAItemMaster.FillByItemNameLike(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, TextEdit19.Text)
                        Catch ex As Exception
                            MessageBox.Show(ex.Message)
                        End Try
                    End If
                Else
                    If Trim(TextEdit19.Text) = "" Then
                        Try
                            Me.TAItemMaster.FillByItemCodeName(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CStr(.Item("Itemcodecol", .CurrentRow.Index).Value), CurAcYear)
                        Catch ex As Exception
                            MessageBox.Show(ex.Message)
                        End Try
                    Else
                        Try
                            Me.TAItemMaster.FillByItemCodeNameLike(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CStr(.Item("itemcodecol", .CurrentRow.Index).Value), CurAcYear, TextEdit19.Text)
                        Catch ex As Exception
                            MessageBox.Show(ex.Message)
                        End Try
                    End If
                End If
            End With
        Else
            ' Covers the same four cases through the F-prefixed queries, which also pass
            ' ComboBoxEdit11's text and the fixed "Sales" value. Their argument order differs from
            ' the unfiltered set: CurAcYear comes before the item code, not after it.
            With DataGridView1
                If Trim(CStr(.Item("itemcodecol", .CurrentRow.Index).Value)) = "" Then
                    If Trim(TextEdit19.Text) = "" Then
                        Try
                            Me.TAItemMaster.FillByFItemName(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, ComboBoxEdit11.Text, "Sales")
                        Catch ex As Exception
                            MessageBox.Show(ex.Message)
                        End Try
                    Else
                        Try
                            Me.TAItemMaster.FillByFItemNameLike(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, TextEdit19.Text, ComboBoxEdit11.Text, "Sales")
                        Catch ex As Exception
                            MessageBox.Show(ex.Message)
                        End Try
                    End If
                Else
                    If Trim(TextEdit19.Text) = "" Then
                        Try
                            Me.TAItemMaster.FillByFItemCodeItemName(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, CStr(.Item("Itemcodecol", .CurrentRow.Index).Value), ComboBoxEdit11.Text, "Sales")
                        Catch ex As Exception
                            MessageBox.Show(ex.Message)
                        End Try
                    Else
                        Try
                            Me.TAItemMaster.FillByFItemCodeItemNameLike(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, CStr(.Item("Itemcodecol", .CurrentRow.Index).Value), TextEdit19.Text, ComboBoxEdit11.Text, "Sales")
                        Catch ex As Exception
                            MessageBox.Show(ex.Message)
                        End Try
                    End If
                End If
            End With
        End If
    End Sub

    ''' <summary>
    ''' Each typed character is replaced by whatever TCase returns for it given the box's current
    ''' text, so the change applies before the character lands.
    ''' </summary>
    Private Sub TextEdit18_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit18.KeyPress
        e.KeyChar = TCase(e.KeyChar, TextEdit18.Text)
    End Sub

    ''' <summary>
    ''' Up or Down hands keyboard control to the lookup list and sets ItemMasterGridIDX to 1, so the
    ''' list's Enter handler writes back a code and not a name. Enter or Tab accepts the code and
    ''' moves the bill grid on to the item name cell.
    ''' </summary>
    Private Sub TextEdit18_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit18.KeyDown
        If e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down Then
            If ItemMasterDataGridView.RowCount > 0 Then
                ItemMasterGridIDX = 1
                ItemMasterDataGridView.Focus()
            Else : TextEdit18.Focus()
            End If
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' A blank code is allowed: the cursor moves on to the name cell, where the name lookup
            ' can still pick the item.
            If Trim(TextEdit18.Text) = "" Then
                DataGridView1.CurrentCell = DataGridView1.Item("ItemNameCol", DataGridView1.CurrentRow.Index)
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
            Else
                ' The code comes from the lookup list's current row, not from what was typed, so a
                ' partial entry such as "A" becomes the full code of whichever row is current.
                If ItemMasterDataGridView.RowCount > 0 Then
                    TextEdit18.Text = CStr(ItemMasterDataGridView.Item("ItemCodeCol1", ItemMasterDataGridView.CurrentRow.Index).Value)
                    DataGridView1.CurrentCell = DataGridView1.Item("ItemNameCol", DataGridView1.CurrentRow.Index)
                    Timer1.Enabled = False
                    ToolStripStatusLabel1.Visible = False
                Else
                    ' With no listed rows the typed code is cleared and focus returns to the box,
                    ' so the user stays there until a listed code or a blank is given.
                    TextEdit18.Text = ""
                    ToolStripStatusLabel1.Text = "Please Select ITEM CODE..!!"
                    Timer1.Enabled = True
                    MsgBox("Please Select ITEM CODE..!!", MsgBoxStyle.Information, "ITEM CODE..!?")
                    TextEdit18.Focus()
                    Exit Sub
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Accepts the lookup list's current row on Enter or Tab and ignores the key when no row is
    ''' current. ItemMasterGridIDX picks the target: 1 copies only the code into TextEdit18; 2
    ''' writes code and name into the current bill row, rejects duplicates, and then loads the
    ''' item's id, purchase price, stock, last price and master data into that row.
    ''' </summary>
    Private Sub ItemMasterDataGridView_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ItemMasterDataGridView.KeyDown
        Dim i As Integer
        If (e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab) AndAlso ItemMasterDataGridView.CurrentRow IsNot Nothing Then
            If ItemMasterGridIDX = 1 Then
                TextEdit18.Text = CStr(ItemMasterDataGridView.Item("ItemCodeCol1", ItemMasterDataGridView.CurrentRow.Index).Value)
                DataGridView1.CurrentCell = DataGridView1.Item("ItemNameCol", DataGridView1.CurrentRow.Index)
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
            ElseIf ItemMasterGridIDX = 2 Then
                ' Setting the name box raises TextEdit19_TextChanged whenever the text differs,
                ' which reruns the lookup fill and shows the list again; the later lines that hide
                ' the list undo this.
                TextEdit19.Text = CStr(ItemMasterDataGridView.Item("ItemnameCol1", ItemMasterDataGridView.CurrentRow.Index).Value)
                ' The row's code and name are saved before they are overwritten, so the duplicate
                ' branch can restore them.
                Dim PrevItemCode As Object = DataGridView1.Item("itemcodecol", DataGridView1.CurrentRow.Index).Value
                Dim PrevItemName As Object = DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value
                DataGridView1.Item("itemcodecol", DataGridView1.CurrentRow.Index).Value = ItemMasterDataGridView.Item("ItemCodeCol1", ItemMasterDataGridView.CurrentRow.Index).Value
                DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value = ItemMasterDataGridView.Item("ItemnameCol1", ItemMasterDataGridView.CurrentRow.Index).Value
                ' Every bill row, the first included, is checked for duplicates. The check compares columns 0
                ' and 1 by position, so reordering the grid's columns changes what counts as the
                ' same item.
                If DataGridView1.CurrentRow.Index >= 0 Then
                    ' Example: rows 0 and 2 both end up with code "A1" and name "Pen" while row 2
                    ' is current. At i = 0 the row index differs and both columns match, so the
                    ' choice is undone. At i = 2 the row is skipped because it is the current row.
                    For i = 0 To DataGridView1.RowCount - 1
                        If DataGridView1.CurrentRow.Index <> DataGridView1.Item(1, i).RowIndex AndAlso _
                                        DataGridView1.Item(0, i).Value = DataGridView1.Item(0, DataGridView1.CurrentRow.Index).Value AndAlso _
                                        DataGridView1.Item(1, i).Value = DataGridView1.Item(1, DataGridView1.CurrentRow.Index).Value Then
                            ToolStripStatusLabel1.Text = "Already Selected this ITEM NAME..! Not able to Select Same Again..!!"
                            Timer1.Enabled = True
                            ErrorProvider1.SetError(TextEdit19, "Already Selected this ITEM NAME..! Not able to Select Same Again..!!")
                            MessageBox.Show("Already Selected this ITEM NAME..! Not able to Select Same Again..!!", "WRONG  SELECTION..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            ' The row gets back its code and name and the name box is blanked, so the user picks again.
                            DataGridView1.Item("itemcodecol", DataGridView1.CurrentRow.Index).Value = PrevItemCode
                            DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value = PrevItemName
                            TextEdit19.Text = ""
                            TextEdit19.Focus()
                            Exit Sub
                        End If
                    Next
                End If
                ' The item id must be stored first, because the purchase price, last price and
                ' item master queries below each read it back from itemidcol. The purchase price
                ' is looked up as of the bill date in DateEdit1.
                DataGridView1.Item("itemidcol", DataGridView1.CurrentRow.Index).Value = ItemMasterDataGridView.Item("itemidcol1", ItemMasterDataGridView.CurrentRow.Index).Value
                DataGridView1.Item("purpricecol", DataGridView1.CurrentRow.Index).Value = GetPurchasePrice(CInt(DataGridView1.Item("itemidcol", DataGridView1.CurrentRow.Index).Value), DateEdit1.DateTime)
                ' Without item descriptions the cursor goes straight to quantity. With them,
                ' GroupControl10 is shown level with the name box, and ComboBoxEdit18 is preloaded
                ' with the row's current description for editing.
                If UseItemDescription = False Then
                    DataGridView1.CurrentCell = DataGridView1.Item("qtyCol", DataGridView1.CurrentRow.Index)
                Else
                    GroupControl10.Visible = True
                    GroupControl10.Top = TextEdit19.Top
                    ComboBoxEdit18.Text = CStr(DataGridView1.Item("descriptioncol", DataGridView1.CurrentRow.Index).Value)
                    ComboBoxEdit18.Focus()
                End If
                ' The stock label comes from one of two stock systems. The running-stock function
                ' takes the item id from the lookup list, the chosen name and CSToDate; the
                ' single-stock function takes the name and code from the bill row.
                If IsSingleStkSystem = False Then
                    LabelControl29.Text = CurStockFunctions.GetCurStock(CInt(ItemMasterDataGridView.Item("itemidcol1", ItemMasterDataGridView.CurrentRow.Index).Value), TextEdit19.Text, CSToDate, False)
                Else
                    LabelControl29.Text = SingleStock.GetSingleItemStock(CStr(DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value), CStr(DataGridView1.Item("itemcodecol", DataGridView1.CurrentRow.Index).Value), False)
                End If
                ' LabelControl43 shows whatever GetLastPrice returns for CustomerID and this item
                ' under "Sales".
                LabelControl43.Text = GetLastPrice(CustomerID, CInt(DataGridView1.Item("itemidcol", DataGridView1.CurrentRow.Index).Value), "Sales")
                ItemMasterDataGridView.Visible = False
                ' The connection comes from the MyConnectionString app setting. It is disposed in
                ' the Finally block, which also runs when the corrupt-item branch leaves through
                ' Exit Sub.
                Dim myConnString As String = ConfigurationManager.AppSettings("MyConnectionString")
                Dim ItemMstrCon As New SqlConnection(myConnString)
                Try
                    ItemMstrCon.Open()
                    With DataGridView1
                        ' The item must match on id, code and name together within the company. If
                        ' any of the three differs from the master, no row comes back and the else
                        ' branch below asks for the item to be restored.
                        Dim selcmd5 As New SqlCommand("SELECT * FROM Itemmaster WHERE itemid=@itemid and itemcode=@itemcode and itemname=@itemname and  CompID =" & MyCompanyID, ItemMstrCon)
                        selcmd5.Parameters.AddWithValue("@itemid", .Item("itemidcol", .CurrentRow.Index).Value)
                        selcmd5.Parameters.AddWithValue("@itemcode", "" & .Item("itemcodecol", .CurrentRow.Index).Value)
                        selcmd5.Parameters.AddWithValue("@itemname", "" & .Item("itemnamecol", .CurrentRow.Index).Value)
                        Dim ItemRdr As SqlDataReader = selcmd5.ExecuteReader()
                        If ItemRdr.HasRows = True Then
                            ItemRdr.Read()
                            ' Defaults are reset only when the row's item has changed, that is,
                            ' when olditemidcol differs from itemidcol. Picking the same item
                            ' again keeps the row's units, godown, free quantity, discounts and
                            ' price. Quantity and price units both start at the item's Salesper
                            ' value.
                            If .Item("olditemidcol", .CurrentRow.Index).Value <> .Item("itemidcol", .CurrentRow.Index).Value Then
                                .Item("qtyunitcol", .CurrentRow.Index).Value = ItemRdr("Salesper")
                                .Item("priceunitcol", .CurrentRow.Index).Value = ItemRdr("Salesper")
                                ' A godown already chosen on the row is kept; only a blank one is
                                ' set to id 0 with an empty name.
                                If Trim(CStr(.Item("godidcol", .CurrentRow.Index).Value)) = "" Then
                                    .Item("godidcol", .CurrentRow.Index).Value = 0
                                    .Item("godnamecol", .CurrentRow.Index).Value = ""
                                End If
                                .Item("freecol", .CurrentRow.Index).Value = 0
                                ' The discount comes from the customer's percentage when
                                ' UsePartyDisPer is on, otherwise from the item's own disper.
                                If UsePartyDisPer = True Then
                                    .Item("discol", .CurrentRow.Index).Value = CustDisPer
                                Else
                                    .Item("discol", .CurrentRow.Index).Value = ItemRdr("disper")
                                End If
                                .Item("schemediscol", .CurrentRow.Index).Value = "0.00"

                                ' LabelControl8 shows a purchase rate: the item's own purchaserate
                                ' when it is positive, otherwise the price on the latest purchase
                                ' bill line for the item in this company, ordered by PurchaseDate.
                                ' If no such line exists, the label keeps its previous text.
                                If ItemRdr("purchaserate") > 0 Then
                                    LabelControl8.Text = FormatNumber(ItemRdr("purchaserate"), 2)
                                Else
                                    Dim selcmdlast As New SqlCommand("SELECT TOP 1 PurBillDetail.Price FROM PurBillDetail INNER JOIN PurBillMain ON PurBillDetail.PurBillID = PurBillMain.PurBillID WHERE (PurBillDetail.CompID = " + CStr(MyCompanyID) + ") AND (PurBillDetail.ItemID =@itemid) ORDER BY PurBillMain.PurchaseDate DESC", ItemMstrCon)
                                    selcmdlast.Parameters.AddWithValue("@itemid", .Item("itemidcol", .CurrentRow.Index).Value)
                                    Dim LastRdr As SqlDataReader = selcmdlast.ExecuteReader(CommandBehavior.CloseConnection)
                                    If LastRdr.HasRows = True Then
                                        LastRdr.Read()
                                        LabelControl8.Text = FormatNumber(LastRdr("price"), 2)
                                    End If
                                End If
                                ' The sale price follows a fixed order: first a price list number
                                ' above zero in ComboBoxEdit19, then a price group other than
                                ' "None", then the customer's price type. Each step falls back to
                                ' CashPriceOption, reading the item master's salesrate or mrp,
                                ' when its own row is missing.
                                If Val(ComboBoxEdit19.Text) > 0 Then
                                    Dim selcmd4 As New SqlCommand("SELECT price, mrp FROM pricelist where pricelistno=" & CInt(ComboBoxEdit19.Text) & " and compid=" & MyCompanyID & " and itemid=" & CInt(.Item("itemidcol", .CurrentRow.Index).Value), ItemMstrCon)
                                    Dim ItmPrcRdr As SqlDataReader = selcmd4.ExecuteReader(CommandBehavior.CloseConnection)
                                    ' Example: price list 3 holds price 90 and mrp 100 for the
                                    ' item. A party with pricetype "MRP Price" gets 100, one with
                                    ' "Sales Price" gets 90, and any other type leaves pricecol
                                    ' untouched. With no party row, CashPriceOption chooses
                                    ' between the same two list values.
                                    If ItmPrcRdr.HasRows = True Then
                                        ItmPrcRdr.Read()
                                        Dim selcmd5x As New SqlCommand("SELECT pricetype FROM partymast WHERE partyid=" + CStr(CustomerID), ItemMstrCon)
                                        Dim PartyRdr As SqlDataReader = selcmd5x.ExecuteReader(CommandBehavior.CloseConnection)
                                        If PartyRdr.HasRows = True Then
                                            PartyRdr.Read()
                                            If PartyRdr("pricetype") = "Sales Price" Then
                                                .Item("pricecol", .CurrentRow.Index).Value = Format(ItmPrcRdr("price"), CSGenDecNos)
                                            ElseIf PartyRdr("pricetype") = "MRP Price" Then
                                                .Item("pricecol", .CurrentRow.Index).Value = Format(ItmPrcRdr("mrp"), CSGenDecNos)
                                            End If
                                        Else
                                            If CashPriceOption = "Sales Rate" Then
                                                .Item("pricecol", .CurrentRow.Index).Value = Format(ItmPrcRdr("price"), CSGenDecNos)
                                            ElseIf CashPriceOption = "MRP Rate" Then
                                                .Item("pricecol", .CurrentRow.Index).Value = Format(ItmPrcRdr("mrp"), CSGenDecNos)
                                            End If
                                        End If
                                    Else
                                        ' With no price list row for the item, the fallback reads
                                        ' the item master's rates, not the list's.
                                        If CashPriceOption = "Sales Rate" Then
                                            .Item("pricecol", .CurrentRow.Index).Value = Format(ItemRdr("salesrate"), CSGenDecNos)
                                        ElseIf CashPriceOption = "MRP Rate" Then
                                            .Item("pricecol", .CurrentRow.Index).Value = Format(ItemRdr("mrp"), CSGenDecNos)
                                        End If
                                    End If
                                ElseIf PriceGrp <> "None" Then
                                    ' A price group price must match the group name and the item's
                                    ' id, code and name; a missing entry falls back to
                                    ' CashPriceOption.
                                    Dim selcmd4 As New SqlCommand("SELECT price FROM Salespricegroup WHERE groupname=@groupname and itemid=@itemid and itemcode=@itemcode and itemname=@itemname and  CompID =" & MyCompanyID, ItemMstrCon)
                                    selcmd4.Parameters.AddWithValue("@groupname", "" & PriceGrp)
                                    selcmd4.Parameters.AddWithValue("@itemid", .Item("itemidcol", .CurrentRow.Index).Value)
                                    selcmd4.Parameters.AddWithValue("@itemcode", "" & .Item("itemcodecol", .CurrentRow.Index).Value)
                                    selcmd4.Parameters.AddWithValue("@itemname", "" & .Item("itemnamecol", .CurrentRow.Index).Value)
                                    Dim ItmPrcRdr As SqlDataReader = selcmd4.ExecuteReader()
                                    If ItmPrcRdr.HasRows = True Then
                                        ItmPrcRdr.Read()
                                        .Item("pricecol", .CurrentRow.Index).Value = Format(ItmPrcRdr("price"), CSGenDecNos)
                                    Else
                                        If CashPriceOption = "Sales Rate" Then
                                            .Item("pricecol", .CurrentRow.Index).Value = Format(ItemRdr("salesrate"), CSGenDecNos)
                                        ElseIf CashPriceOption = "MRP Rate" Then
                                            .Item("pricecol", .CurrentRow.Index).Value = Format(ItemRdr("mrp"), CSGenDecNos)
                                        End If
                                    End If
                                Else
                                    ' Without a price list or group, the party's price type
                                    ' chooses among the item's purchase, sales and MRP rates; this
                                    ' is the only branch that can put the purchase rate on the
                                    ' bill. Price types or CashPriceOption values other than those
                                    ' listed leave the price unchanged.
                                    Dim selcmd5x As New SqlCommand("SELECT pricetype FROM partymast WHERE partyid=" + CStr(CustomerID), ItemMstrCon)
                                    Dim PartyRdr As SqlDataReader = selcmd5x.ExecuteReader(CommandBehavior.CloseConnection)
                                    If PartyRdr.HasRows = True Then
                                        PartyRdr.Read()
                                        If PartyRdr("pricetype") = "Purchase Price" Then
                                            .Item("pricecol", .CurrentRow.Index).Value = Format(ItemRdr("purchaserate"), CSGenDecNos)
                                        ElseIf PartyRdr("pricetype") = "Sales Price" Then
                                            .Item("pricecol", .CurrentRow.Index).Value = Format(ItemRdr("salesrate"), CSGenDecNos)
                                        ElseIf PartyRdr("pricetype") = "MRP Price" Then
                                            .Item("pricecol", .CurrentRow.Index).Value = Format(ItemRdr("mrp"), CSGenDecNos)
                                        End If
                                    Else
                                        If CashPriceOption = "Sales Rate" Then
                                            .Item("pricecol", .CurrentRow.Index).Value = Format(ItemRdr("salesrate"), CSGenDecNos)
                                        ElseIf CashPriceOption = "MRP Rate" Then
                                            .Item("pricecol", .CurrentRow.Index).Value = Format(ItemRdr("mrp"), CSGenDecNos)
                                        End If
                                    End If
                                End If
                            End If
                            ' Units, decimal places and Salesper are copied on every successful
                            ' lookup, even when the item is unchanged, so they always match the
                            ' master row.
                            .Item("mainunitcol", .CurrentRow.Index).Value = ItemRdr("mainunit")
                            .Item("innerunitcol", .CurrentRow.Index).Value = ItemRdr("innerunit")
                            .Item("unitnoscol", .CurrentRow.Index).Value = ItemRdr("unitnos")
                            .Item("decplacecol", .CurrentRow.Index).Value = ItemRdr("decimal")
                            .Item("unittypecol", .CurrentRow.Index).Value = ItemRdr("unittype")
                            .Item("Salespercol", .CurrentRow.Index).Value = ItemRdr("Salesper")
                            ' With sales tax off, every line is stored as 0.00 VAT with duty type
                            ' "Exempt", whatever the item master holds.
                            If UseSalesTax = True Then
                                .Item("vatpercol", .CurrentRow.Index).Value = ItemRdr("vatper")
                                .Item("dutytypecol", .CurrentRow.Index).Value = ItemRdr("dutytype")
                            Else
                                .Item("vatpercol", .CurrentRow.Index).Value = "0.00"
                                .Item("dutytypecol", .CurrentRow.Index).Value = "Exempt"
                            End If
                            ' TextEdit20 and TextEdit21 get a mask built by TextMask from the
                            ' item's decimal count; TextEdit22 and TextEdit23 always use two
                            ' places.
                            TextEdit20.Properties.Mask.EditMask = TextMask(ItemRdr("decimal"))
                            TextEdit21.Properties.Mask.EditMask = TextMask(ItemRdr("decimal"))
                            TextEdit22.Properties.Mask.EditMask = TextMask(2)
                            TextEdit23.Properties.Mask.EditMask = TextMask(2)
                        Else
                            ' No master row matched. The code, name, id and prices already written
                            ' above stay in the row, and the user is sent back to the name cell to
                            ' choose again.
                            MsgBox("Please RESTORE THIS ITEM AGAIN IN ITEM MASTER..!!", MsgBoxStyle.Critical, "CURREPT IN ITEM MASTER..!?")
                            DataGridView1.CurrentCell = DataGridView1.Item("itemnameCol", DataGridView1.CurrentRow.Index)
                            Timer1.Enabled = False
                            ToolStripStatusLabel1.Visible = False
                            Exit Sub
                        End If
                    End With
                Finally
                    If ItemMstrCon IsNot Nothing Then
                        ItemMstrCon.Dispose()
                    End If
                End Try
                ' After a successful fill, the status message and its timer, which the error paths
                ' turn on, are switched off. The lookup list, shown again by the name box's
                ' TextChanged, is hidden.
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
                ItemMasterDataGridView.Visible = False
            End If
        End If
    End Sub

End Class
