' Handles keys in TextEdit19, the item-name editor that fills the current row of DataGridView1.
' ComboBoxEdit6 chooses whether items come from the DGVItemMaster list ("Direct DC") or the
' DGVPOItems list ("DC for POs"). Arrow keys hand focus to a pick list, and Enter or Tab on empty
' text offers to end item entry. Enter or Tab on text copies the highlighted pick-list row into
' the grid, refuses it if another row already has that item code and name, then writes the id, a
' stock figure and Itemmaster units, price and tax to the row before moving to qtyCol. Each typed
' character first passes through TCase.
Imports System.Data.SqlClient
Imports System.Configuration

Partial Public Class PurchaseDC
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every path that changes the grid acts on DataGridView1.CurrentRow, so a current row must
    ''' exist when Enter or Tab arrives with text. The same holds for the current row of whichever
    ''' pick list is in use.
    ''' </summary>
    Private Sub TextEdit19_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit19.KeyDown
        ' Ctr is an Integer, so the duplicate scan below covers every row of the grid.
        Dim Ctr As Integer = 0

        ' Up or Down moves into a pick list so the user can highlight an item. Any ComboBoxEdit6
        ' text other than "Direct DC" sends focus to DGVPOItems. With an empty list, focus stays
        ' on TextEdit19.
        If e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down Then
            If ComboBoxEdit6.Text = "Direct DC" Then
                If DGVItemMaster.RowCount > 0 Then
                    ' ItemMasterGridIDX is form-level state. It is set to the same value, 2,
                    ' before focus is handed to either pick list.
                    ItemMasterGridIDX = 2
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

        ' Enter and Tab are handled alike. Blank text (after Trim) means the user wants to stop
        ' adding items; any other text means the highlighted pick-list row should be taken.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If Trim(TextEdit19.Text) = "" Then
                ' The finish prompt appears only when the grid has more than one row. With a
                ' single row, as on the first item, a blank Enter or Tab just keeps focus here.
                If DataGridView1.RowCount > 1 Then
                    Dim Result As MsgBoxResult = MsgBox("Are You FINISHED ITEM SELECTION..!!", MsgBoxStyle.YesNo, "FINISH..?!")
                    If Result = MsgBoxResult.Yes Then
                        ' On Yes, the row being typed into is removed and CurrentCell is cleared
                        ' so no row stays selected. Focus then jumps to TextEdit25 and both pick
                        ' lists are hidden. On No, nothing in the grid changes.
                        DataGridView1.Rows.RemoveAt(Me.DataGridView1.CurrentRow.Index)
                        DataGridView1.CurrentCell = Nothing
                        TextEdit25.Focus()
                        DGVItemMaster.Visible = False
                        DGVPOItems.Visible = False
                    Else
                        TextEdit19.Focus()
                    End If
                Else
                    TextEdit19.Focus()
                End If
            Else
                ' Only "Direct DC" and "DC for POs" lead to a pick. With any other ComboBoxEdit6
                ' text, or with an empty pick list, Enter or Tab on non-blank text changes
                ' nothing.
                If ComboBoxEdit6.Text = "Direct DC" Then
                    If DGVItemMaster.RowCount > 0 Then
                        ' The typed text is replaced by the full name from the highlighted
                        ' DGVItemMaster row. Its code and name are written into the current row
                        ' before the duplicate scan, because the scan compares the current row's
                        ' cells against every other row.
                        TextEdit19.Text = DGVItemMaster.Item("ItemnameCol1", DGVItemMaster.CurrentRow.Index).Value
                        DataGridView1.Item("itemcodecol", DataGridView1.CurrentRow.Index).Value = DGVItemMaster.Item("ItemCodeCol1", DGVItemMaster.CurrentRow.Index).Value
                        DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value = DGVItemMaster.Item("ItemnameCol1", DGVItemMaster.CurrentRow.Index).Value

                        ' Every row, row 0 included, goes through the duplicate scan.
                        If Me.DataGridView1.CurrentRow.Index >= 0 Then
                            For Ctr = 0 To Me.DataGridView1.RowCount - 1
                                ' The current row is skipped so it is not matched against itself;
                                ' DataGridView1(1, Ctr).RowIndex is just Ctr. Example: with rows 0
                                ' to 3 and row 2 current, rows 0, 1 and 3 are compared, and a same
                                ' code and name in row 0 rejects the pick.
                                If Me.DataGridView1.CurrentRow.Index <> Me.DataGridView1(1, Ctr).RowIndex Then
                                    ' A duplicate means equal item code and item name.
                                    If Me.DataGridView1("itemcodecol", Ctr).Value = Me.DataGridView1("itemcodecol", Me.DataGridView1.CurrentRow.Index).Value Then
                                        If Me.DataGridView1("itemnamecol", Ctr).Value = Me.DataGridView1("itemnamecol", Me.DataGridView1.CurrentRow.Index).Value Then
                                            ' On a duplicate, the warning goes to the status
                                            ' label, to ErrorProvider1 beside TextEdit19 and to a
                                            ' message box, and Timer1 is started. Column index 1
                                            ' of the row and the editor text are emptied, and the
                                            ' method returns before the item id, stock or
                                            ' Itemmaster data are written.
                                            ToolStripStatusLabel1.Text = "Already Selected this ITEM NAME..! Not able to Select Same Again..!!"
                                            Timer1.Enabled = True
                                            Me.ErrorProvider1.SetError(TextEdit19, "Already Selected this ITEM NAME..! Not able to Select Same Again..!!")
                                            MessageBox.Show("Already Selected this ITEM NAME..! Not able to Select Same Again..!!", "WRONG  SELECTION..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                            Me.DataGridView1(1, Me.DataGridView1.CurrentRow.Index).Value = ""
                                            TextEdit19.Text = ""
                                            TextEdit19.Focus()
                                            Exit Sub
                                        End If
                                    End If
                                End If
                            Next
                        End If

                        ' Direct picks carry no order, so purordidcol is set to 0. The PO branch
                        ' copies the order id from its pick list instead.
                        DataGridView1.Item("itemidcol", DataGridView1.CurrentRow.Index).Value = DGVItemMaster.Item("itemidcol1", DGVItemMaster.CurrentRow.Index).Value
                        DataGridView1.Item("purordidcol", DataGridView1.CurrentRow.Index).Value = 0
                        ' The stock shown in LabelControl12 comes from GetCurStock (by item id,
                        ' name and CSToDate). When IsSingleStkSystem is set, GetSingleItemStock is
                        ' asked instead, by the row's name and code.
                        If IsSingleStkSystem = False Then
                            Me.LabelControl12.Text = GetCurStock(DGVItemMaster.Item("itemidcol1", DGVItemMaster.CurrentRow.Index).Value, TextEdit19.Text, CSToDate, False)
                        Else
                            Me.LabelControl12.Text = GetSingleItemStock(DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value, DataGridView1.Item("itemcodecol", DataGridView1.CurrentRow.Index).Value, False)
                        End If
                        ' Moving CurrentCell to qtyCol puts the next input on the quantity of the
                        ' row just filled. The pick list is hidden because the choice is done.
                        DataGridView1.CurrentCell = DataGridView1.Item("qtyCol", DataGridView1.CurrentRow.Index)
                        DGVItemMaster.Visible = False

                        ' The connection string is read from the MyConnectionString app setting.
                        ' The Using block disposes the connection however the block is left,
                        ' including the early Exit Sub below.
                        Dim connectionString As String = ConfigurationManager.AppSettings("MyConnectionString")
                        Using con As New SqlConnection(connectionString)
                            con.Open()
                            With DataGridView1
                                ' The item must match on id, code, name and company all at once.
                                ' Each grid value goes through Convert.ToString, so an empty cell
                                ' is sent as an empty string rather than Nothing.
                                Dim GetItemCmd As String = "SELECT * FROM Itemmaster WHERE itemid=@itemid and itemcode=@itemcode and itemname=@itemname and  CompID =@compid"
                                Dim GetItemCommand As SqlCommand = New SqlCommand(GetItemCmd, con)
                                GetItemCommand.Parameters.AddWithValue("@itemid", Convert.ToString(.Item("itemidcol", .CurrentRow.Index).Value))
                                GetItemCommand.Parameters.AddWithValue("@itemcode", Convert.ToString(.Item("itemcodecol", .CurrentRow.Index).Value))
                                GetItemCommand.Parameters.AddWithValue("@itemname", Convert.ToString(.Item("itemnamecol", .CurrentRow.Index).Value))
                                GetItemCommand.Parameters.AddWithValue("@compid", MyCompanyID)
                                ' GetItemReader stays on its single row through the price lookups
                                ' below, which take purchaserate, salesrate or mrp from it, and
                                ' through the unit and tax copies after them.
                                Dim GetItemReader As SqlDataReader = GetItemCommand.ExecuteReader()
                                ' When no Itemmaster row matches, the user is told, the cursor
                                ' returns to itemnameCol of this row, Timer1 and the status label
                                ' are turned off, and the method ends. The code, name, id and
                                ' stock written earlier stay as they are.
                                If GetItemReader.HasRows = True Then
                                    GetItemReader.Read()
                                    ' Units, free quantity, godidcol defaults and price are reset
                                    ' only when the chosen itemidcol differs from the row's
                                    ' olditemidcol. Example: olditemidcol 15 with a pick of id 22
                                    ' resets them. Picking id 15 again keeps the quantity unit,
                                    ' price unit, free and price the row already has.
                                    If .Item("olditemidcol", .CurrentRow.Index).Value <> .Item("itemidcol", .CurrentRow.Index).Value Then
                                        ' Both the quantity unit and the price unit start at the
                                        ' item's purper value, and the free quantity starts at 0.
                                        .Item("qtyunitcol", .CurrentRow.Index).Value = GetItemReader.Item("purper")
                                        .Item("priceunitcol", .CurrentRow.Index).Value = GetItemReader.Item("purper")
                                        .Item("freecol", .CurrentRow.Index).Value = 0

                                        ' godidcol and godnamecol are defaulted only when godidcol
                                        ' is blank, so a value already chosen on the row is kept.
                                        If Trim(.Item("godidcol", .CurrentRow.Index).Value) = "" Then
                                            .Item("godidcol", .CurrentRow.Index).Value = 0
                                            .Item("godnamecol", .CurrentRow.Index).Value = ""
                                        End If

                                        ' With a non-empty PriceGrp, the purpricegroup price for
                                        ' this group and item wins, formatted with CSGenDecNos. If
                                        ' the group has no price for the item, the item's
                                        ' purchaserate is used instead.
                                        If PriceGrp <> "" Then
                                            Dim GetPriceCommand As SqlCommand = New SqlCommand("SELECT price FROM purpricegroup WHERE groupname=@groupname and itemid=@itemid and itemcode=@itemcode and itemname=@itemname and  CompID =@compid", con)
                                            GetPriceCommand.Parameters.AddWithValue("@groupname", PriceGrp)
                                            GetPriceCommand.Parameters.AddWithValue("@itemid", Convert.ToString(.Item("itemidcol", .CurrentRow.Index).Value))
                                            GetPriceCommand.Parameters.AddWithValue("@itemcode", Convert.ToString(.Item("itemcodecol", .CurrentRow.Index).Value))
                                            GetPriceCommand.Parameters.AddWithValue("@itemname", Convert.ToString(.Item("itemnamecol", .CurrentRow.Index).Value))
                                            GetPriceCommand.Parameters.AddWithValue("@compid", MyCompanyID)
                                            Dim GetPriceReader As SqlDataReader = GetPriceCommand.ExecuteReader
                                            If GetPriceReader.HasRows = True Then
                                                GetPriceReader.Read()
                                                .Item("pricecol", .CurrentRow.Index).Value = Format(GetPriceReader.Item("price"), CSGenDecNos)
                                            Else
                                                .Item("pricecol", .CurrentRow.Index).Value = Format(GetItemReader.Item("purchaserate"), CSGenDecNos)
                                            End If
                                        Else
                                            ' With no PriceGrp, the supplier's pricetype in
                                            ' partymast picks the Itemmaster column: "Purchase
                                            ' Price" gives purchaserate, "Sales Price" gives
                                            ' salesrate and "MRP Price" gives mrp. Any other
                                            ' pricetype text leaves pricecol as it was. When
                                            ' SupplierID has no partymast row, the price falls
                                            ' back to purchaserate.
                                            Dim GetPriceCommand As SqlCommand = New SqlCommand("SELECT pricetype FROM partymast WHERE partyid=@partyid", con)
                                            GetPriceCommand.Parameters.AddWithValue("@partyid", SupplierID)
                                            ' CommandBehavior.CloseConnection means that closing
                                            ' this reader also closes the connection. The Using
                                            ' block still disposes the connection at its end.
                                            Dim GetPriceReader As SqlDataReader = GetPriceCommand.ExecuteReader(CommandBehavior.CloseConnection)
                                            If GetPriceReader.HasRows = True Then
                                                GetPriceReader.Read()
                                                If GetPriceReader.Item("pricetype") = "Purchase Price" Then
                                                    .Item("pricecol", .CurrentRow.Index).Value = Format(GetItemReader.Item("purchaserate"), CSGenDecNos)
                                                ElseIf GetPriceReader.Item("pricetype") = "Sales Price" Then
                                                    .Item("pricecol", .CurrentRow.Index).Value = Format(GetItemReader.Item("salesrate"), CSGenDecNos)
                                                ElseIf GetPriceReader.Item("pricetype") = "MRP Price" Then
                                                    .Item("pricecol", .CurrentRow.Index).Value = Format(GetItemReader.Item("mrp"), CSGenDecNos)
                                                End If
                                            Else
                                                .Item("pricecol", .CurrentRow.Index).Value = Format(GetItemReader.Item("purchaserate"), CSGenDecNos)
                                            End If
                                        End If
                                    End If
                                    ' These unit fields are copied on every successful lookup,
                                    ' even when the item id did not change, so the row carries the
                                    ' Itemmaster unit set and purper of the picked item.
                                    .Item("mainunitcol", .CurrentRow.Index).Value = GetItemReader.Item("mainunit")
                                    .Item("innerunitcol", .CurrentRow.Index).Value = GetItemReader.Item("innerunit")
                                    .Item("unitnoscol", .CurrentRow.Index).Value = GetItemReader.Item("unitnos")
                                    .Item("decplacecol", .CurrentRow.Index).Value = GetItemReader.Item("decimal")
                                    .Item("unittypecol", .CurrentRow.Index).Value = GetItemReader.Item("unittype")
                                    .Item("purpercol", .CurrentRow.Index).Value = GetItemReader.Item("purper")

                                    ' With UsePurchaseTax off, every picked item gets the string
                                    ' "0.00" as its VAT percent and "Exempt" as its duty type,
                                    ' whatever Itemmaster holds.
                                    If UsePurchaseTax = True Then
                                        .Item("vatpercol", .CurrentRow.Index).Value = GetItemReader.Item("vatper")
                                        .Item("dutytypecol", .CurrentRow.Index).Value = GetItemReader.Item("dutytype")
                                    Else
                                        .Item("vatpercol", .CurrentRow.Index).Value = "0.00"
                                        .Item("dutytypecol", .CurrentRow.Index).Value = "Exempt"
                                    End If

                                    ' TextEdit20 and TextEdit21 get the edit mask that TextMask
                                    ' builds from the same decimal value stored in decplacecol, so
                                    ' both editors follow the picked item.
                                    TextEdit20.Properties.Mask.EditMask = TextMask(GetItemReader.Item("decimal"))
                                    TextEdit21.Properties.Mask.EditMask = TextMask(GetItemReader.Item("decimal"))
                                Else
                                    MsgBox("Please RESTORE THIS ITEM AGAIN IN ITEM MASTER..!!", MsgBoxStyle.Critical, "CURREPT IN ITEM MASTER..!?")
                                    DataGridView1.CurrentCell = DataGridView1.Item("itemnameCol", DataGridView1.CurrentRow.Index)
                                    Timer1.Enabled = False
                                    ToolStripStatusLabel1.Visible = False
                                    Exit Sub
                                End If
                            End With
                        End Using

                        ' After a complete fill, Timer1 and the status label that an earlier
                        ' duplicate warning may have turned on are switched off.
                        Timer1.Enabled = False
                        ToolStripStatusLabel1.Visible = False
                        DGVItemMaster.Visible = False
                    End If
                ElseIf ComboBoxEdit6.Text = "DC for POs" Then
                    If DGVPOItems.RowCount > 0 Then
                        ' Text, code and name come from the highlighted DGVPOItems row. They are
                        ' written before the duplicate scan for the same reason as in the direct
                        ' branch.
                        TextEdit19.Text = DGVPOItems.Item("ItemnameCol2", DGVPOItems.CurrentRow.Index).Value
                        DataGridView1.Item("itemcodecol", DataGridView1.CurrentRow.Index).Value = DGVPOItems.Item("ItemCodeCol2", DGVPOItems.CurrentRow.Index).Value
                        DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value = DGVPOItems.Item("ItemnameCol2", DGVPOItems.CurrentRow.Index).Value

                        If Me.DataGridView1.CurrentRow.Index >= 0 Then
                            For Ctr = 0 To Me.DataGridView1.RowCount - 1
                                ' The scan ignores purordidcol, so the same item code and name is
                                ' refused even when it comes from a different order line.
                                If Me.DataGridView1.CurrentRow.Index <> Me.DataGridView1(1, Ctr).RowIndex Then
                                    If Me.DataGridView1("itemcodecol", Ctr).Value = Me.DataGridView1("itemcodecol", Me.DataGridView1.CurrentRow.Index).Value Then
                                        If Me.DataGridView1("itemnamecol", Ctr).Value = Me.DataGridView1("itemnamecol", Me.DataGridView1.CurrentRow.Index).Value Then
                                            ToolStripStatusLabel1.Text = "Already Selected this ITEM NAME..! Not able to Select Same Again..!!"
                                            Timer1.Enabled = True
                                            Me.ErrorProvider1.SetError(TextEdit19, "Already Selected this ITEM NAME..! Not able to Select Same Again..!!")
                                            MessageBox.Show("Already Selected this ITEM NAME..! Not able to Select Same Again..!!", "WRONG  SELECTION..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                            Me.DataGridView1(1, Me.DataGridView1.CurrentRow.Index).Value = ""
                                            TextEdit19.Text = ""
                                            TextEdit19.Focus()
                                            Exit Sub
                                        End If
                                    End If
                                End If
                            Next
                        End If

                        DataGridView1.Item("itemidcol", DataGridView1.CurrentRow.Index).Value = DGVPOItems.Item("itemidcol2", DGVPOItems.CurrentRow.Index).Value
                        ' purordidcol takes purordidcol2 of the picked line, which ties the row to
                        ' that order, where the direct branch stores 0.
                        DataGridView1.Item("purordidcol", DataGridView1.CurrentRow.Index).Value = DGVPOItems.Item("purordidcol2", DGVPOItems.CurrentRow.Index).Value
                        If IsSingleStkSystem = False Then
                            Me.LabelControl12.Text = GetCurStock(DGVPOItems.Item("itemidcol2", DGVPOItems.CurrentRow.Index).Value, TextEdit19.Text, CSToDate, False)
                        Else
                            Me.LabelControl12.Text = GetSingleItemStock(DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value, DataGridView1.Item("itemcodecol", DataGridView1.CurrentRow.Index).Value, False)
                        End If
                        DataGridView1.CurrentCell = DataGridView1.Item("qtyCol", DataGridView1.CurrentRow.Index)
                        DGVPOItems.Visible = False

                        Dim connectionString As String = ConfigurationManager.AppSettings("MyConnectionString")
                        Using con As New SqlConnection(connectionString)
                            con.Open()
                            With DataGridView1
                                Dim GetItemCmd As String = "SELECT * FROM Itemmaster WHERE itemid=@itemid and itemcode=@itemcode and itemname=@itemname and  CompID =@compid"
                                Dim GetItemCommand As SqlCommand = New SqlCommand(GetItemCmd, con)
                                GetItemCommand.Parameters.AddWithValue("@itemid", Convert.ToString(.Item("itemidcol", .CurrentRow.Index).Value))
                                GetItemCommand.Parameters.AddWithValue("@itemcode", Convert.ToString(.Item("itemcodecol", .CurrentRow.Index).Value))
                                GetItemCommand.Parameters.AddWithValue("@itemname", Convert.ToString(.Item("itemnamecol", .CurrentRow.Index).Value))
                                GetItemCommand.Parameters.AddWithValue("@compid", MyCompanyID)
                                Dim GetItemReader As SqlDataReader = GetItemCommand.ExecuteReader()
                                If GetItemReader.HasRows = True Then
                                    GetItemReader.Read()
                                    ' The same reset rule applies here: defaults and price change
                                    ' only when itemidcol differs from olditemidcol.
                                    If .Item("olditemidcol", .CurrentRow.Index).Value <> .Item("itemidcol", .CurrentRow.Index).Value Then
                                        .Item("qtyunitcol", .CurrentRow.Index).Value = GetItemReader.Item("purper")
                                        .Item("priceunitcol", .CurrentRow.Index).Value = GetItemReader.Item("purper")
                                        .Item("freecol", .CurrentRow.Index).Value = 0

                                        If Trim(.Item("godidcol", .CurrentRow.Index).Value) = "" Then
                                            .Item("godidcol", .CurrentRow.Index).Value = 0
                                            .Item("godnamecol", .CurrentRow.Index).Value = ""
                                        End If

                                        If PriceGrp <> "" Then
                                            Dim GetPriceCommand As SqlCommand = New SqlCommand("SELECT price FROM purpricegroup WHERE groupname=@groupname and itemid=@itemid and itemcode=@itemcode and itemname=@itemname and  CompID =@compid", con)
                                            GetPriceCommand.Parameters.AddWithValue("@groupname", PriceGrp)
                                            GetPriceCommand.Parameters.AddWithValue("@itemid", Convert.ToString(.Item("itemidcol", .CurrentRow.Index).Value))
                                            GetPriceCommand.Parameters.AddWithValue("@itemcode", Convert.ToString(.Item("itemcodecol", .CurrentRow.Index).Value))
                                            GetPriceCommand.Parameters.AddWithValue("@itemname", Convert.ToString(.Item("itemnamecol", .CurrentRow.Index).Value))
                                            GetPriceCommand.Parameters.AddWithValue("@compid", MyCompanyID)
                                            Dim GetPriceReader As SqlDataReader = GetPriceCommand.ExecuteReader
                                            If GetPriceReader.HasRows = True Then
                                                GetPriceReader.Read()
                                                .Item("pricecol", .CurrentRow.Index).Value = Format(GetPriceReader.Item("price"), CSGenDecNos)
                                            Else
                                                .Item("pricecol", .CurrentRow.Index).Value = Format(GetItemReader.Item("purchaserate"), CSGenDecNos)
                                            End If
                                        Else
                                            ' The supplier pricetype is mapped to purchaserate,
                                            ' salesrate or mrp exactly as in the direct branch,
                                            ' and any other text leaves pricecol unchanged.
                                            Dim GetPriceCommand As SqlCommand = New SqlCommand("SELECT pricetype FROM partymast WHERE partyid=@partyid", con)
                                            GetPriceCommand.Parameters.AddWithValue("@partyid", SupplierID)
                                            Dim GetPriceReader As SqlDataReader = GetPriceCommand.ExecuteReader(CommandBehavior.CloseConnection)
                                            If GetPriceReader.HasRows = True Then
                                                GetPriceReader.Read()
                                                If GetPriceReader.Item("pricetype") = "Purchase Price" Then
                                                    .Item("pricecol", .CurrentRow.Index).Value = Format(GetItemReader.Item("purchaserate"), CSGenDecNos)
                                                ElseIf GetPriceReader.Item("pricetype") = "Sales Price" Then
                                                    .Item("pricecol", .CurrentRow.Index).Value = Format(GetItemReader.Item("salesrate"), CSGenDecNos)
                                                ElseIf GetPriceReader.Item("pricetype") = "MRP Price" Then
                                                    .Item("pricecol", .CurrentRow.Index).Value = Format(GetItemReader.Item("mrp"), CSGenDecNos)
                                                End If
                                            Else
                                                ' When the first partymast query returns no row, the
                                                ' same query for SupplierID runs a second time and
                                                ' its pricetype is mapped the same way. Only when
                                                ' that query also has no row does pricecol fall back
                                                ' to purchaserate.
                                                Dim GetPriceCommand2 As SqlCommand = New SqlCommand("SELECT pricetype FROM partymast WHERE partyid=@partyid", con)
                                                GetPriceCommand2.Parameters.AddWithValue("@partyid", SupplierID)
                                                Dim GetPriceReader2 As SqlDataReader = GetPriceCommand2.ExecuteReader(CommandBehavior.CloseConnection)
                                                If GetPriceReader2.HasRows = True Then
                                                    GetPriceReader2.Read()
                                                    If GetPriceReader2.Item("pricetype") = "Purchase Price" Then
                                                        .Item("pricecol", .CurrentRow.Index).Value = Format(GetItemReader.Item("purchaserate"), CSGenDecNos)
                                                    ElseIf GetPriceReader2.Item("pricetype") = "Sales Price" Then
                                                        .Item("pricecol", .CurrentRow.Index).Value = Format(GetItemReader.Item("salesrate"), CSGenDecNos)
                                                    ElseIf GetPriceReader2.Item("pricetype") = "MRP Price" Then
                                                        .Item("pricecol", .CurrentRow.Index).Value = Format(GetItemReader.Item("mrp"), CSGenDecNos)
                                                    End If
                                                Else
                                                    .Item("pricecol", .CurrentRow.Index).Value = Format(GetItemReader.Item("purchaserate"), CSGenDecNos)
                                                End If
                                            End If
                                        End If
                                    End If
                                    ' The unit and purper columns are refreshed on every
                                    ' successful lookup, as in the direct branch.
                                    .Item("mainunitcol", .CurrentRow.Index).Value = GetItemReader.Item("mainunit")
                                    .Item("innerunitcol", .CurrentRow.Index).Value = GetItemReader.Item("innerunit")
                                    .Item("unitnoscol", .CurrentRow.Index).Value = GetItemReader.Item("unitnos")
                                    .Item("decplacecol", .CurrentRow.Index).Value = GetItemReader.Item("decimal")
                                    .Item("unittypecol", .CurrentRow.Index).Value = GetItemReader.Item("unittype")
                                    .Item("purpercol", .CurrentRow.Index).Value = GetItemReader.Item("purper")

                                    If UsePurchaseTax = True Then
                                        .Item("vatpercol", .CurrentRow.Index).Value = GetItemReader.Item("vatper")
                                        .Item("dutytypecol", .CurrentRow.Index).Value = GetItemReader.Item("dutytype")
                                    Else
                                        .Item("vatpercol", .CurrentRow.Index).Value = "0.00"
                                        .Item("dutytypecol", .CurrentRow.Index).Value = "Exempt"
                                    End If

                                    TextEdit20.Properties.Mask.EditMask = TextMask(GetItemReader.Item("decimal"))
                                    TextEdit21.Properties.Mask.EditMask = TextMask(GetItemReader.Item("decimal"))
                                Else
                                    ' On a missing Itemmaster row, the PO branch also stops with
                                    ' the cursor back on itemnameCol and the timer and status
                                    ' label off.
                                    MsgBox("Please RESTORE THIS ITEM AGAIN IN ITEM MASTER..!!", MsgBoxStyle.Critical, "CURREPT IN ITEM MASTER..!?")
                                    DataGridView1.CurrentCell = DataGridView1.Item("itemnameCol", DataGridView1.CurrentRow.Index)
                                    Timer1.Enabled = False
                                    ToolStripStatusLabel1.Visible = False
                                    Exit Sub
                                End If
                            End With
                        End Using

                        ' Once the row is filled, Timer1 is stopped and the status label hidden,
                        ' ending any earlier duplicate warning.
                        Timer1.Enabled = False
                        ToolStripStatusLabel1.Visible = False
                        DGVPOItems.Visible = False
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Each typed character is replaced by what TCase returns for that character and the current
    ''' text of TextEdit19, so the inserted character can differ from the key pressed.
    ''' </summary>
    Private Sub TextEdit19_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit19.KeyPress
        e.KeyChar = TCase(e.KeyChar, TextEdit19.Text)
    End Sub
End Class
