' Handles the keys of the item-name box on the purchase return form, where each press of Enter or
' Tab either ends item entry or puts the highlighted picker row onto the current line of
' DataGridView1. The picker is DGVItemMaster when DGVBills is empty, and the lines of the chosen
' bill in DGVPurBillDetail otherwise. A pick copies code and name, refuses a code and name already
' on another line, shows stock in LabelControl29, then reads the matching Itemmaster row to fill
' units, tax and masks. Price, discount and godown defaults are reloaded only when the item
' differs from olditemidcol, and a bill pick then puts back the bill's price. Form fields shared
' with the rest of the class steer the choices: PriceGrp, SupplierID, MyCompanyID and the Use… and
' IsSingleStkSystem flags.
Imports System.Data.SqlClient
Imports System.Configuration
Partial Public Class PurchaseReturn
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The arrow block and the Enter/Tab block are checked one after the other with no exit between
    ''' them; since one key cannot match both, at most one of them acts per press.
    ''' </summary>
    Private Sub TextEdit19_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit19.KeyDown
        ' DGVBills decides which picker grid the arrows enter, just as it does for Enter below. If
        ' that grid is empty, focus simply stays in the box, so the arrows never move into an
        ' empty grid; on both focus paths ItemMasterGridIDX is set to 2 before the grid takes
        ' focus.
        If e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down Then
            If DGVBills.RowCount > 0 Then
                If DGVPurBillDetail.RowCount > 0 Then
                    ItemMasterGridIDX = 2
                    DGVPurBillDetail.Focus()
                Else
                    TextEdit19.Focus()
                End If
            ElseIf DGVItemMaster.RowCount > 0 Then
                ItemMasterGridIDX = 2
                DGVItemMaster.Focus()
            Else
                TextEdit19.Focus()
            End If
        End If

        ' Enter and Tab are treated the same, so tabbing out of the box commits a pick just as
        ' Enter does.
        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.Tab Then
            ' Trim makes a box of only spaces count as blank, which is read as the end of item
            ' entry.
            If Trim(TextEdit19.Text) = "" Then
                ' More than one row means there is at least one line besides the current one. With
                ' only the current row there is nothing to finish, so focus returns to the box and
                ' nothing changes.
                If DataGridView1.RowCount > 1 Then
                    Dim OBJ As MsgBoxResult
                    OBJ = MsgBox("Are You FINISHED ITEM SELECTION..!!", MsgBoxStyle.YesNo, "FINISH..?!")
                    If OBJ = MsgBoxResult.Yes Then
                        ' The current row, whose item name is still blank, is dropped so only
                        ' picked lines remain; clearing CurrentCell afterwards leaves no cell of
                        ' DataGridView1 current.
                        DataGridView1.Rows.RemoveAt(DataGridView1.CurrentRow.Index)
                        DataGridView1.CurrentCell = Nothing
                        ' DataGridView2 must have a row 0 before its addlesscol cell can be made
                        ' current below, so an empty grid gets one row added first; DGVLoad is set
                        ' False ahead of that move.
                        If DataGridView2.RowCount = 0 Then
                            DataGridView2.Rows.Add()
                        End If
                        DGVLoad = False
                        DataGridView2.CurrentCell = DataGridView2("addlesscol", 0)
                        ' Both picker grids are hidden when entry ends, whichever one was in use.
                        DGVItemMaster.Visible = False
                        DGVPurBillDetail.Visible = False
                    Else : TextEdit19.Focus() : Exit Sub
                    End If
                Else
                    TextEdit19.Focus() : Exit Sub
                End If
            Else
                ' With DGVBills empty, the item comes from the current row of DGVItemMaster; with
                ' any bill rows it comes from the current row of DGVPurBillDetail instead.
                If DGVBills.RowCount <= 0 Then
                    ' An empty item master grid makes the key press do nothing: no cell is written
                    ' and focus does not move.
                    If DGVItemMaster.RowCount > 0 Then
                        ' The box is overwritten with the picked name, so partial typing becomes
                        ' the master's full name. Code and name are written to the line before the
                        ' duplicate scan because the scan compares the current row's own cells.
                        TextEdit19.Text = DGVItemMaster.Item("ItemnameCol1", DGVItemMaster.CurrentRow.Index).Value
                        DataGridView1.Item("itemcodecol", DataGridView1.CurrentRow.Index).Value = DGVItemMaster.Item("ItemCodeCol1", DGVItemMaster.CurrentRow.Index).Value
                        DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value = DGVItemMaster.Item("ItemnameCol1", DGVItemMaster.CurrentRow.Index).Value
                        ' The duplicate scan matches code in column 1 and name in column 2 against
                        ' every other line. It runs for every line, the first one included.
                        If DataGridView1.CurrentRow.Index >= 0 Then
                            For RW As Integer = 0 To DataGridView1.RowCount - 1
                                ' DataGridView1(1, RW).RowIndex is simply RW, so this skips only
                                ' the current row.
                                If DataGridView1.CurrentRow.Index <> DataGridView1(1, RW).RowIndex Then
                                    ' For example, with rows 0 and 1 holding code A1 and name
                                    ' BOLT, picking A1 and BOLT again on row 2 is stopped at RW =
                                    ' 0, while A1 with a different name passes.
                                    If DataGridView1(1, RW).Value = DataGridView1(1, DataGridView1.CurrentRow.Index).Value Then
                                        If DataGridView1(2, RW).Value = DataGridView1(2, DataGridView1.CurrentRow.Index).Value Then
                                            ToolStripStatusLabel1.Text = "Already Selected this ITEM NAME..! Not able to Select Same Again..!!"
                                            Timer1.Enabled = True
                                            ErrorProvider1.SetError(TextEdit19, "Already Selected this ITEM NAME..! Not able to Select Same Again..!!")
                                            ' On this path Timer1 is left running and the status
                                            ' text stays set; only the end of a successful pick
                                            ' turns them off again.
                                            MessageBox.Show("Already Selected this ITEM NAME..! Not able to Select Same Again..!!", "WRONG  SELECTION..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                            ' On a duplicate, the code and name cells are blanked.
                                            ' The item id is not yet written, so itemidcol keeps
                                            ' its earlier value.
                                            DataGridView1(1, DataGridView1.CurrentRow.Index).Value = ""
                                            DataGridView1(2, DataGridView1.CurrentRow.Index).Value = ""
                                            ' Clearing the box and refocusing it lets the user
                                            ' type another item for the same row.
                                            TextEdit19.Text = ""
                                            TextEdit19.Focus()
                                            Exit Sub
                                        End If
                                    End If
                                End If
                            Next
                        End If
                        ' After this write, itemidcol differs from olditemidcol whenever a
                        ' different item was picked; the Itemmaster read below uses that
                        ' difference to decide whether defaults are reloaded.
                        DataGridView1.Item("itemidcol", DataGridView1.CurrentRow.Index).Value = DGVItemMaster.Item("itemidcol1", DGVItemMaster.CurrentRow.Index).Value

                        ' LabelControl29 shows what GetCurStock returns for the picked item id and
                        ' name up to CSToDate, unless IsSingleStkSystem is True; then
                        ' GetSingleItemStock is asked by the line's name and code instead.
                        If Not IsSingleStkSystem Then
                            LabelControl29.Text = GetCurStock(DGVItemMaster.Item("itemidcol1", DGVItemMaster.CurrentRow.Index).Value, TextEdit19.Text, CSToDate, False)
                        Else
                            LabelControl29.Text = GetSingleItemStock(DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value, DataGridView1.Item("itemcodecol", DataGridView1.CurrentRow.Index).Value, False)
                        End If


                        ' Without descriptions, the cursor moves straight to qtyCol and any old
                        ' description on the line is wiped. With them, GroupControl10 appears
                        ' level with the box, TextEdit29 is filled with the line's current
                        ' description and takes focus, and the grid's current cell does not move.
                        If UseItemDescription = False Then
                            DataGridView1.CurrentCell = DataGridView1("qtyCol", DataGridView1.CurrentRow.Index)
                            DataGridView1.Item("descriptioncol", DataGridView1.CurrentRow.Index).Value = ""
                        Else
                            GroupControl10.Visible = True
                            GroupControl10.Top = TextEdit19.Top
                            TextEdit29.Text = DataGridView1.Item("descriptioncol", DataGridView1.CurrentRow.Index).Value
                            TextEdit29.Focus()
                        End If

                        DGVItemMaster.Visible = False
                        ' The connection string is read from the MyConnectionString app setting;
                        ' the Finally block disposes the connection on every exit from the Try,
                        ' including the Exit Sub for a missing item and any exception.
                        Dim myConnection As New SqlConnection(ConfigurationManager.AppSettings("MyConnectionString"))
                        Try
                            myConnection.Open()
                            With DataGridView1
                                ' The item must match on id, code, name and company at once; a row
                                ' with a changed code or name, or one from another company, finds
                                ' nothing and ends at the restore message below.
                                Dim SelCmdStr As String = "SELECT * FROM Itemmaster WHERE itemid=@itemid and itemcode=@itemcode and itemname=@itemname and  CompID =@compid"
                                Dim myCommand As New SqlCommand(SelCmdStr, myConnection)
                                myCommand.Parameters.AddWithValue("@itemid", Convert.ToString(.Item("itemidcol", .CurrentRow.Index).Value))
                                myCommand.Parameters.AddWithValue("@itemcode", Convert.ToString(.Item("itemcodecol", .CurrentRow.Index).Value))
                                myCommand.Parameters.AddWithValue("@itemname", Convert.ToString(.Item("itemnamecol", .CurrentRow.Index).Value))
                                myCommand.Parameters.AddWithValue("@compid", MyCompanyID)
                                Dim myReader As SqlDataReader = myCommand.ExecuteReader()
                                ' If several rows match, only the first is read, and every later
                                ' field comes from it.
                                If myReader.HasRows Then
                                    myReader.Read()
                                    ' Price, quantity and price units, godown, free quantity and
                                    ' discount are reset only for a changed item. Example: a line
                                    ' loaded with item 15 keeps its edited price and discount if
                                    ' 15 is picked again, while picking item 22 reloads them from
                                    ' the master.
                                    If .Item("olditemidcol", .CurrentRow.Index).Value <> .Item("itemidcol", .CurrentRow.Index).Value Then
                                        ' Both the quantity unit and the price unit start at the
                                        ' item's purper value.
                                        .Item("qtyunitcol", .CurrentRow.Index).Value = myReader("purper")
                                        .Item("priceunitcol", .CurrentRow.Index).Value = myReader("purper")
                                        ' A godown already on the line is kept; only a blank
                                        ' godidcol, after Trim, becomes 0 with an empty name.
                                        If Trim(.Item("godidcol", .CurrentRow.Index).Value) = "" Then
                                            .Item("godidcol", .CurrentRow.Index).Value = 0
                                            .Item("godnamecol", .CurrentRow.Index).Value = ""
                                        End If
                                        ' With a price group set, the group's price for this exact
                                        ' item and company wins, and an item with no row in that
                                        ' group falls back to its purchaserate. Example: PriceGrp
                                        ' "A" with no purpricegroup row for the item gives
                                        ' purchaserate.
                                        If PriceGrp <> "" Then
                                            Dim CmdStr As String = "SELECT price FROM purpricegroup WHERE groupname=@groupname and itemid=@itemid and itemcode=@itemcode and itemname=@itemname and  CompID =@compid"
                                            Dim cmd As New SqlCommand(CmdStr, myConnection)
                                            cmd.Parameters.AddWithValue("@groupname", Convert.ToString(PriceGrp))
                                            cmd.Parameters.AddWithValue("@itemid", Convert.ToString(.Item("itemidcol", .CurrentRow.Index).Value))
                                            cmd.Parameters.AddWithValue("@itemcode", Convert.ToString(.Item("itemcodecol", .CurrentRow.Index).Value))
                                            cmd.Parameters.AddWithValue("@itemname", Convert.ToString(.Item("itemnamecol", .CurrentRow.Index).Value))
                                            cmd.Parameters.AddWithValue("@compid", MyCompanyID)
                                            Dim dr As SqlDataReader = cmd.ExecuteReader
                                            If dr.HasRows Then
                                                dr.Read()
                                                .Item("pricecol", .CurrentRow.Index).Value = Format(dr("price"), CSGenDecNos)
                                            Else
                                                .Item("pricecol", .CurrentRow.Index).Value = Format(myReader("purchaserate"), CSGenDecNos)
                                            End If
                                        Else
                                            ' Without a price group, the supplier's pricetype
                                            ' picks purchaserate, salesrate or mrp from the item
                                            ' row, and a supplier with no partymast row gets
                                            ' purchaserate. A pricetype that matches none of the
                                            ' three strings leaves pricecol as it was. Every price
                                            ' set here is formatted with CSGenDecNos.
                                            Dim cmd As New SqlCommand("SELECT pricetype FROM partymast WHERE partyid=@partyid", myConnection)
                                            cmd.Parameters.AddWithValue("@partyid", SupplierID)
                                            Dim dr As SqlDataReader = cmd.ExecuteReader(CommandBehavior.CloseConnection)
                                            If dr.HasRows Then
                                                dr.Read()
                                                If dr("pricetype") = "Purchase Price" Then
                                                    .Item("pricecol", .CurrentRow.Index).Value = Format(myReader("purchaserate"), CSGenDecNos)
                                                ElseIf dr("pricetype") = "Sales Price" Then
                                                    .Item("pricecol", .CurrentRow.Index).Value = Format(myReader("salesrate"), CSGenDecNos)
                                                ElseIf dr("pricetype") = "MRP Price" Then
                                                    .Item("pricecol", .CurrentRow.Index).Value = Format(myReader("mrp"), CSGenDecNos)
                                                End If
                                            Else
                                                .Item("pricecol", .CurrentRow.Index).Value = Format(myReader("purchaserate"), CSGenDecNos)
                                            End If
                                        End If
                                        ' A changed item starts with no free quantity; its
                                        ' discount is SupDisPer when UsePartyDisPer is True,
                                        ' otherwise the item's own disper.
                                        .Item("freecol", .CurrentRow.Index).Value = 0
                                        If UsePartyDisPer = True Then
                                            .Item("discol", .CurrentRow.Index).Value = SupDisPer
                                        Else
                                            .Item("discol", .CurrentRow.Index).Value = myReader("disper")
                                        End If
                                    End If
                                    ' These unit and decimal fields are refreshed on every found
                                    ' item, changed or not, so they always follow the current
                                    ' master row.
                                    .Item("mainunitcol", .CurrentRow.Index).Value = myReader("mainunit")
                                    .Item("innerunitcol", .CurrentRow.Index).Value = myReader("innerunit")
                                    .Item("unitnoscol", .CurrentRow.Index).Value = myReader("unitnos")
                                    .Item("decplacecol", .CurrentRow.Index).Value = myReader("decimal")
                                    .Item("unittypecol", .CurrentRow.Index).Value = myReader("unittype")
                                    .Item("purpercol", .CurrentRow.Index).Value = myReader("purper")
                                    ' With UsePurchaseTax off, the line gets rate "0.00" and duty
                                    ' type "Exempt", whatever the master row holds.
                                    If UsePurchaseTax = True Then
                                        .Item("vatpercol", .CurrentRow.Index).Value = myReader("vatper")
                                        .Item("dutytypecol", .CurrentRow.Index).Value = myReader("dutytype")
                                    Else
                                        .Item("vatpercol", .CurrentRow.Index).Value = "0.00"
                                        .Item("dutytypecol", .CurrentRow.Index).Value = "Exempt"
                                    End If
                                    ' TextEdit20 and TextEdit21 get the mask TextMask builds from
                                    ' the item's decimal count, while TextEdit22 and TextEdit23
                                    ' always get the one for 2.
                                    TextEdit20.Properties.Mask.EditMask = TextMask(myReader("decimal"))
                                    TextEdit21.Properties.Mask.EditMask = TextMask(myReader("decimal"))
                                    TextEdit22.Properties.Mask.EditMask = TextMask(2)
                                    TextEdit23.Properties.Mask.EditMask = TextMask(2)
                                Else
                                    ' Reached when no Itemmaster row matches. The code, name and
                                    ' id already written stay on the line, the cursor goes back to
                                    ' itemnameCol, and the status timer and label are turned off
                                    ' before leaving.
                                    MsgBox("Please RESTORE THIS ITEM AGAIN IN ITEM MASTER..!!", MsgBoxStyle.Critical, "CURREPT IN ITEM MASTER..!?")
                                    DataGridView1.CurrentCell = DataGridView1("itemnameCol", DataGridView1.CurrentRow.Index)
                                    Timer1.Enabled = False
                                    ToolStripStatusLabel1.Visible = False
                                    Exit Sub
                                End If
                            End With
                        Finally
                            If myConnection IsNot Nothing Then
                                DirectCast(myConnection, IDisposable).Dispose()
                            End If

                        End Try
                        ' A completed pick stops Timer1 and hides the status label that a
                        ' duplicate warning may have shown.
                        Timer1.Enabled = False
                        ToolStripStatusLabel1.Visible = False
                        DGVItemMaster.Visible = False
                    End If
                Else
                    ' An empty bill-detail grid makes the key press do nothing, as with the item
                    ' master grid.
                    If DGVPurBillDetail.RowCount > 0 Then
                        ' Code, name, and later id, price and price unit come from the picked bill
                        ' line, not from DGVItemMaster.
                        TextEdit19.Text = DGVPurBillDetail.Item("ItemnameCol2", DGVPurBillDetail.CurrentRow.Index).Value
                        DataGridView1.Item("itemcodecol", DataGridView1.CurrentRow.Index).Value = DGVPurBillDetail.Item("ItemCodeCol2", DGVPurBillDetail.CurrentRow.Index).Value
                        DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value = DGVPurBillDetail.Item("ItemnameCol2", DGVPurBillDetail.CurrentRow.Index).Value
                        If DataGridView1.CurrentRow.Index >= 0 Then
                            ' Same scan as in the item master branch: a code and name already on
                            ' another line is refused, and the current line's code and name are
                            ' blanked.
                            For RW As Integer = 0 To DataGridView1.RowCount - 1
                                If DataGridView1.CurrentRow.Index <> DataGridView1(1, RW).RowIndex Then
                                    If DataGridView1(1, RW).Value = DataGridView1(1, DataGridView1.CurrentRow.Index).Value Then
                                        If DataGridView1(2, RW).Value = DataGridView1(2, DataGridView1.CurrentRow.Index).Value Then
                                            ToolStripStatusLabel1.Text = "Already Selected this ITEM NAME..! Not able to Select Same Again..!!"
                                            Timer1.Enabled = True
                                            ErrorProvider1.SetError(TextEdit19, "Already Selected this ITEM NAME..! Not able to Select Same Again..!!")
                                            MessageBox.Show("Already Selected this ITEM NAME..! Not able to Select Same Again..!!", "WRONG  SELECTION..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                            DataGridView1(1, DataGridView1.CurrentRow.Index).Value = ""
                                            DataGridView1(2, DataGridView1.CurrentRow.Index).Value = ""
                                            TextEdit19.Text = ""
                                            TextEdit19.Focus()
                                            Exit Sub
                                        End If
                                    End If
                                End If
                            Next
                        End If

                        ' This bill price is copied here and put back after the default block
                        ' below, so the return keeps the rate and price unit of the bill line.
                        DataGridView1.Item("pricecol", DataGridView1.CurrentRow.Index).Value = DGVPurBillDetail.Item("pricecol2", DGVPurBillDetail.CurrentRow.Index).Value
                        DataGridView1.Item("priceunitcol", DataGridView1.CurrentRow.Index).Value = DGVPurBillDetail.Item("priceunitcol2", DGVPurBillDetail.CurrentRow.Index).Value
                        ' The id comes from the bill line, and its difference from olditemidcol
                        ' again decides whether the default block below runs.
                        DataGridView1.Item("itemidcol", DataGridView1.CurrentRow.Index).Value = DGVPurBillDetail.Item("itemidcol2", DGVPurBillDetail.CurrentRow.Index).Value

                        ' Stock is asked for with the bill line's item id and the name now in the
                        ' box, or by name and code when IsSingleStkSystem is True.
                        If Not IsSingleStkSystem Then
                            LabelControl29.Text = GetCurStock(DGVPurBillDetail.Item("itemidcol2", DGVPurBillDetail.CurrentRow.Index).Value, TextEdit19.Text, CSToDate, False)
                        Else
                            LabelControl29.Text = GetSingleItemStock(DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value, DataGridView1.Item("itemcodecol", DataGridView1.CurrentRow.Index).Value, False)
                        End If

                        ' The description choice is the same as for a master pick: straight to
                        ' qtyCol, or the description panel when UseItemDescription is True.
                        If UseItemDescription = False Then
                            DataGridView1.CurrentCell = DataGridView1("qtyCol", DataGridView1.CurrentRow.Index)
                            DataGridView1.Item("descriptioncol", DataGridView1.CurrentRow.Index).Value = ""
                        Else
                            GroupControl10.Visible = True
                            GroupControl10.Top = TextEdit19.Top
                            TextEdit29.Text = DataGridView1.Item("descriptioncol", DataGridView1.CurrentRow.Index).Value
                            TextEdit29.Focus()
                        End If

                        DGVPurBillDetail.Visible = False
                        Dim myConnection As New SqlConnection(ConfigurationManager.AppSettings("MyConnectionString"))
                        Try
                            myConnection.Open()
                            With DataGridView1
                                ' Itemmaster is still read for a bill pick, because units,
                                ' decimals, purper and tax come only from the master row.
                                Dim SelCmdStr As String = "SELECT * FROM Itemmaster WHERE itemid=@itemid and itemcode=@itemcode and itemname=@itemname and  CompID =@compid"
                                Dim myCommand As New SqlCommand(SelCmdStr, myConnection)
                                myCommand.Parameters.AddWithValue("@itemid", Convert.ToString(.Item("itemidcol", .CurrentRow.Index).Value))
                                myCommand.Parameters.AddWithValue("@itemcode", Convert.ToString(.Item("itemcodecol", .CurrentRow.Index).Value))
                                myCommand.Parameters.AddWithValue("@itemname", Convert.ToString(.Item("itemnamecol", .CurrentRow.Index).Value))
                                myCommand.Parameters.AddWithValue("@compid", MyCompanyID)
                                Dim myReader As SqlDataReader = myCommand.ExecuteReader()
                                If myReader.HasRows Then
                                    myReader.Read()
                                    ' Example: a new line picks a bill line priced 120; the block
                                    ' may set pricecol to 110 from the group or supplier rule,
                                    ' then the end of the block puts 120 back. When the item is
                                    ' unchanged the block is skipped and the 120 copied earlier
                                    ' stays.
                                    If .Item("olditemidcol", .CurrentRow.Index).Value <> .Item("itemidcol", .CurrentRow.Index).Value Then
                                        .Item("qtyunitcol", .CurrentRow.Index).Value = myReader("purper")
                                        .Item("priceunitcol", .CurrentRow.Index).Value = myReader("purper")
                                        If Trim(.Item("godidcol", .CurrentRow.Index).Value) = "" Then
                                            .Item("godidcol", .CurrentRow.Index).Value = 0
                                            .Item("godnamecol", .CurrentRow.Index).Value = ""
                                        End If
                                        ' Same price order as the item master branch; the bill
                                        ' price is put back after this block.
                                        If PriceGrp <> "" Then
                                            Dim CmdStr As String = "SELECT price FROM purpricegroup WHERE groupname=@groupname and itemid=@itemid and itemcode=@itemcode and itemname=@itemname and  CompID =@compid"
                                            Dim cmd As New SqlCommand(CmdStr, myConnection)
                                            cmd.Parameters.AddWithValue("@groupname", Convert.ToString(PriceGrp))
                                            cmd.Parameters.AddWithValue("@itemid", Convert.ToString(.Item("itemidcol", .CurrentRow.Index).Value))
                                            cmd.Parameters.AddWithValue("@itemcode", Convert.ToString(.Item("itemcodecol", .CurrentRow.Index).Value))
                                            cmd.Parameters.AddWithValue("@itemname", Convert.ToString(.Item("itemnamecol", .CurrentRow.Index).Value))
                                            cmd.Parameters.AddWithValue("@compid", MyCompanyID)
                                            Dim dr As SqlDataReader = cmd.ExecuteReader
                                            If dr.HasRows Then
                                                dr.Read()
                                                .Item("pricecol", .CurrentRow.Index).Value = Format(dr("price"), CSGenDecNos)
                                            Else
                                                .Item("pricecol", .CurrentRow.Index).Value = Format(myReader("purchaserate"), CSGenDecNos)
                                            End If
                                        Else
                                            Dim cmd As New SqlCommand("SELECT pricetype FROM partymast WHERE partyid=@partyid", myConnection)
                                            cmd.Parameters.AddWithValue("@partyid", SupplierID)
                                            Dim dr As SqlDataReader = cmd.ExecuteReader(CommandBehavior.CloseConnection)
                                            If dr.HasRows Then
                                                dr.Read()
                                                If dr("pricetype") = "Purchase Price" Then
                                                    .Item("pricecol", .CurrentRow.Index).Value = Format(myReader("purchaserate"), CSGenDecNos)
                                                ElseIf dr("pricetype") = "Sales Price" Then
                                                    .Item("pricecol", .CurrentRow.Index).Value = Format(myReader("salesrate"), CSGenDecNos)
                                                ElseIf dr("pricetype") = "MRP Price" Then
                                                    .Item("pricecol", .CurrentRow.Index).Value = Format(myReader("mrp"), CSGenDecNos)
                                                End If
                                            Else
                                                .Item("pricecol", .CurrentRow.Index).Value = Format(myReader("purchaserate"), CSGenDecNos)
                                            End If
                                        End If
                                        .Item("freecol", .CurrentRow.Index).Value = 0
                                        If UsePartyDisPer = True Then
                                            .Item("discol", .CurrentRow.Index).Value = SupDisPer
                                        Else
                                            .Item("discol", .CurrentRow.Index).Value = myReader("disper")
                                        End If
                                        .Item("pricecol", .CurrentRow.Index).Value = DGVPurBillDetail.Item("pricecol2", DGVPurBillDetail.CurrentRow.Index).Value
                                        ' Only the price unit is taken from the bill; qtyunitcol
                                        ' keeps the purper value from the master.
                                        .Item("priceunitcol", .CurrentRow.Index).Value = DGVPurBillDetail.Item("priceunitcol2", DGVPurBillDetail.CurrentRow.Index).Value
                                    End If
                                    ' As in the item master branch, these fields are refreshed on
                                    ' every found item, whether or not it changed.
                                    .Item("mainunitcol", .CurrentRow.Index).Value = myReader("mainunit")
                                    .Item("innerunitcol", .CurrentRow.Index).Value = myReader("innerunit")
                                    .Item("unitnoscol", .CurrentRow.Index).Value = myReader("unitnos")
                                    .Item("decplacecol", .CurrentRow.Index).Value = myReader("decimal")
                                    .Item("unittypecol", .CurrentRow.Index).Value = myReader("unittype")
                                    .Item("purpercol", .CurrentRow.Index).Value = myReader("purper")

                                    ' The tax rule is the same as for a master pick: master rate
                                    ' and duty type only when UsePurchaseTax is True.
                                    If UsePurchaseTax = True Then
                                        .Item("vatpercol", .CurrentRow.Index).Value = myReader("vatper")
                                        .Item("dutytypecol", .CurrentRow.Index).Value = myReader("dutytype")
                                    Else
                                        .Item("vatpercol", .CurrentRow.Index).Value = "0.00"
                                        .Item("dutytypecol", .CurrentRow.Index).Value = "Exempt"
                                    End If
                                    ' Masks follow the item's decimal count for TextEdit20 and
                                    ' TextEdit21 and stay at 2 for TextEdit22 and TextEdit23.
                                    TextEdit20.Properties.Mask.EditMask = TextMask(myReader("decimal"))
                                    TextEdit21.Properties.Mask.EditMask = TextMask(myReader("decimal"))
                                    TextEdit22.Properties.Mask.EditMask = TextMask(2)
                                    TextEdit23.Properties.Mask.EditMask = TextMask(2)
                                Else
                                    ' A bill line with no matching Itemmaster row ends here,
                                    ' leaving the copied code, name, id and price on the line.
                                    MsgBox("Please RESTORE THIS ITEM AGAIN IN ITEM MASTER..!!", MsgBoxStyle.Critical, "CURREPT IN ITEM MASTER..!?")
                                    DataGridView1.CurrentCell = DataGridView1("itemnameCol", DataGridView1.CurrentRow.Index)
                                    Timer1.Enabled = False
                                    ToolStripStatusLabel1.Visible = False
                                    Exit Sub
                                End If
                            End With
                        Finally
                            If myConnection IsNot Nothing Then
                                DirectCast(myConnection, IDisposable).Dispose()
                            End If

                        End Try
                        ' The status timer and label are turned off and the bill-detail picker
                        ' hidden, as at the end of a master pick.
                        Timer1.Enabled = False
                        ToolStripStatusLabel1.Visible = False
                        DGVPurBillDetail.Visible = False
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Each typed character is replaced by what TCase returns for it, given the box's text as it
    ''' stands before the character is added.
    ''' </summary>
    Private Sub TextEdit19_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit19.KeyPress
        e.KeyChar = TCase(e.KeyChar, TextEdit19.Text)
    End Sub
End Class
