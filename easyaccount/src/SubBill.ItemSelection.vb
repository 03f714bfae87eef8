' Lets the user pick bill items for DataGridView1 from the DGVItemMaster lookup list, then fills
' the chosen row from the Itemmaster table. TextEdit19_KeyDown and DGVItemMaster_KeyDown share the
' field ItemMasterGridIDX. Under "Direct Bill", an arrow key in TextEdit19 sets it to 2 and moves
' focus into the lookup. An Enter or Tab there, or in TextEdit19 itself, copies the lookup's
' current code and name into the row, rejects a duplicate, and then loads stock, last price,
' units, tax and price. Pricing depends on the form state PriceGrp, ContractorID, MyCompanyID,
' UsePurchaseTax and UsePurItemDesc. An empty name on Enter ends item entry and moves to
' DataGridView2, and a menu item opens the item master when the user has view rights.
Imports System.Configuration
Imports System.Data.SqlClient
Partial Public Class SubBill
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Drives the item-name editor for the current row of DataGridView1. Arrow keys hand focus to
    ''' the lookup grid, and Enter or Tab either ends item entry (empty text) or commits the lookup
    ''' grid's current row into the bill row. Only "Direct Bill" mode commits an item from here; in
    ''' any other mode, non-empty text on Enter or Tab does nothing.
    ''' </summary>
    Private Sub TextEdit19_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit19.KeyDown
        ' Arrow keys move into the lookup list only in Direct Bill mode and only when it has rows.
        ' Setting ItemMasterGridIDX to 2 tells DGVItemMaster_KeyDown that a later Enter there
        ' fills the item name, not the item code.
        If e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down Then
            If ComboBoxEdit10.Text = "Direct Bill" Then
                If DGVItemMaster.RowCount > 0 Then
                    ItemMasterGridIDX = 2
                    DGVItemMaster.Focus()
                Else

                    ' With an empty lookup list focus stays on the editor, so the arrow press has
                    ' no visible effect.
                    TextEdit19.Focus()
                End If
            End If

        End If

        ' Enter and Tab are handled the same way. Because Or does not short-circuit, both key
        ' comparisons are always evaluated, which is harmless here.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' Empty text on Enter or Tab is the signal to end item entry. Trim means text made
            ' only of spaces also counts as empty.
            If Trim(TextEdit19.Text) = "" Then
                ' Finishing needs more than one row in DataGridView1, that is, at least one row
                ' besides the one being typed in. With one row or none, focus simply returns to
                ' the editor and nothing is removed.
                If DataGridView1.RowCount > 1 Then
                    Dim result As MsgBoxResult = MsgBox("Are You FINISHED ITEM SELECTION..!!", MsgBoxStyle.YesNo, "FINISH..?!")

                    If result = MsgBoxResult.Yes Then
                        ' Deleting Misc Row
                        DataGridView1.Rows.RemoveAt(DataGridView1.CurrentRow.Index)
                        ' Once the current row is removed, clearing CurrentCell leaves no cell
                        ' selected in the item grid before focus moves to the add/less grid.
                        DataGridView1.CurrentCell = Nothing
                        ' DataGrid2 Add Row
                        If DataGridView2.RowCount = 0 Then
                            ' A first row is added only when DataGridView2 is empty, so an
                            ' existing add/less entry is kept. Row 0 must exist for the next line
                            ' to place the cursor in "addlesscol".
                            DataGridView2.Rows.Add()
                        End If
                        DataGridView2.CurrentCell = DataGridView2("addlesscol", 0)

                        DGVItemMaster.Visible = False
                    Else
                        ' On No the editor keeps focus and nothing is removed, so the user can
                        ' carry on entering items.
                        TextEdit19.Focus()

                        Exit Sub
                    End If
                Else
                    TextEdit19.Focus()
                    Exit Sub
                End If
            Else
                ' Non-empty text commits an item only in Direct Bill mode. The typed text is not
                ' searched here: the lookup grid's current row decides which item is taken.
                If ComboBoxEdit10.Text = "Direct Bill" Then
                    ' With no lookup rows, the else branch reports that no item was chosen and
                    ' returns the cursor to the item-name cell.
                    If DGVItemMaster.RowCount > 0 Then
                        TextEdit19.Text = DGVItemMaster.Item("ItemnameCol1", DGVItemMaster.CurrentRow.Index).Value
                        ' The row's previous code and name are kept so they can be put back if the
                        ' duplicate check below rejects the new item.
                        Dim PrevItemCode As Object = DataGridView1.Item("itemcodecol", DataGridView1.CurrentRow.Index).Value
                        Dim PrevItemName As Object = DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value
                        ' The new code and name are written into the row before the check, because
                        ' the check compares grid cells with each other rather than with the
                        ' lookup values.
                        DataGridView1.Item("itemcodecol", DataGridView1.CurrentRow.Index).Value = DGVItemMaster.Item("ItemCodeCol1", DGVItemMaster.CurrentRow.Index).Value
                        DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value = DGVItemMaster.Item("ItemnameCol1", DGVItemMaster.CurrentRow.Index).Value

                        'Check Same Item

                        If DataGridView1.CurrentRow.Index >= 0 Then
                            ' Every other row's cells at column positions 1 and 2 are compared
                            ' with the current row's, and a row matching on both counts as a
                            ' duplicate. Example: row 0 holds "A1"/"Soap"; choosing "A1"/"Soap" on
                            ' row 2 is rejected, while "A1"/"Soap Bar" passes. The positions are
                            ' fixed, so moving grid columns changes which fields are compared.
                            For i As Integer = 0 To DataGridView1.RowCount - 1
                                If Not DataGridView1.CurrentRow.Index = DataGridView1.Item(1, i).RowIndex Then
                                    If (DataGridView1.Item(1, i).Value = DataGridView1.Item(1, DataGridView1.CurrentRow.Index).Value) AndAlso (DataGridView1.Item(2, i).Value = DataGridView1.Item(2, DataGridView1.CurrentRow.Index).Value) Then
                                        ' On a duplicate, the status-bar text (with Timer1), an
                                        ' error icon on the editor and a message box all report
                                        ' it. The row's old code and name are then restored and
                                        ' the editor cleared. Item id, stock and prices are
                                        ' untouched because they are set only after this loop.
                                        Me.ToolStripStatusLabel1.Text = "Already Selected this ITEM NAME..! Not able to Select Same Again..!!"
                                        Me.Timer1.Enabled = True
                                        Me.ErrorProvider1.SetError(TextEdit19, "Already Selected this ITEM NAME..! Not able to Select Same Again..!!")
                                        MessageBox.Show("Already Selected this ITEM NAME..! Not able to Select Same Again..!!", "WRONG  SELECTION..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                        DataGridView1.Item("itemcodecol", DataGridView1.CurrentRow.Index).Value = PrevItemCode
                                        DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value = PrevItemName
                                        TextEdit19.Text = ""
                                        TextEdit19.Focus()

                                        Exit Sub
                                    End If
                                End If
                            Next
                        End If
                        ' The item id is written only after the duplicate check passes. Further
                        ' down, olditemidcol is compared with this value to decide whether unit
                        ' and price get reset.
                        DataGridView1.Item("itemidcol", DataGridView1.CurrentRow.Index).Value = DGVItemMaster.Item("itemidcol1", DGVItemMaster.CurrentRow.Index).Value
                        ' Multi-stock setups call GetCurStock with the item id, the typed name and
                        ' CSToDate. Single-stock setups call GetSingleItemStock with the row's
                        ' name and code. Either result is shown as text in LabelControl29.
                        If GeneralSetting.IsSingleStkSystem = False Then
                            LabelControl29.Text = GetCurStock(CInt(DGVItemMaster.Item("itemidcol1", DGVItemMaster.CurrentRow.Index).Value), TextEdit19.Text, CSToDate, False)
                        Else
                            LabelControl29.Text = GetSingleItemStock(CStr(DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value), CStr(DataGridView1.Item("itemcodecol", DataGridView1.CurrentRow.Index).Value), False)
                        End If

                        ' LabelControl43 shows GetLastPrice for the current party (ContractorID)
                        ' and this item, using the "Sales" kind.
                        LabelControl43.Text = GetLastPrice(ContractorID, CInt(DataGridView1.Item("itemidcol", DataGridView1.CurrentRow.Index).Value), "Sales")
                        ' Without UsePurItemDesc the cursor jumps to the quantity cell and any old
                        ' description is cleared. With it, GroupControl10 is shown level with the
                        ' editor, and ComboBoxEdit18 is loaded with the row's existing description
                        ' for editing.
                        If Not UsePurItemDesc Then
                            DataGridView1.CurrentCell = DataGridView1("qtyCol", DataGridView1.CurrentRow.Index)
                            DataGridView1.Item("descriptioncol", DataGridView1.CurrentRow.Index).Value = ""
                        Else
                            GroupControl10.Visible = True
                            GroupControl10.Top = TextEdit19.Top
                            ComboBoxEdit18.Text = DataGridView1.Item("descriptioncol", DataGridView1.CurrentRow.Index).Value
                            ComboBoxEdit18.Focus()
                        End If
                        ' Hiding the lookup here means it is already closed if the database steps
                        ' below return early.
                        DGVItemMaster.Visible = False
                        ' Finding Item Details
                        Dim SqlConnectionstring As String = ConfigurationManager.AppSettings("MyConnectionString")
                        Using SQLServer As New SqlClient.SqlConnection(SqlConnectionstring)
                            SQLServer.Open()
                            ' The item is matched on id, code, name and company together.
                            ' Appending "" turns a cell holding Nothing into an empty string
                            ' parameter.
                            Dim STRSQL As String = "SELECT * FROM Itemmaster WHERE itemid=@itemid and itemcode=@itemcode and itemname=@itemname and  CompID =@compid"
                            Dim Cmd As New SqlClient.SqlCommand(STRSQL, SQLServer)
                            Cmd.Parameters.AddWithValue("@itemid", DataGridView1.Item("itemidcol", DataGridView1.CurrentRow.Index).Value)
                            Cmd.Parameters.AddWithValue("@itemcode", DataGridView1.Item("itemcodecol", DataGridView1.CurrentRow.Index).Value & "")
                            Cmd.Parameters.AddWithValue("@itemname", DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value & "")
                            Cmd.Parameters.AddWithValue("@compid", MyCompanyID)
                            Dim Reader As SqlClient.SqlDataReader = Cmd.ExecuteReader
                            ' If no row matches, the grid's item no longer agrees with the item
                            ' master. The user is told and sent back to the name cell, and the
                            ' status message is stopped and hidden.
                            If Reader.HasRows = True Then
                                Reader.Read()
                                With DataGridView1
                                    ' Unit, godown and price are reset only when olditemidcol
                                    ' differs from the new id, so reselecting the item the row
                                    ' already held keeps any edited unit and price. Example: old
                                    ' 15 and new 15 keeps the price; old 15 and new 22 replaces
                                    ' it. The unit details further down are refreshed in both
                                    ' cases.
                                    If .Item("olditemidcol", .CurrentRow.Index).Value <> .Item("itemidcol", .CurrentRow.Index).Value Then
                                        ' The quantity unit and the price unit both start at the
                                        ' item's Salesper value.
                                        .Item("qtyunitcol", .CurrentRow.Index).Value = Reader("Salesper")
                                        .Item("priceunitcol", .CurrentRow.Index).Value = Reader("Salesper")

                                        'goddowncol   godidcol  godnamecol
                                        If Trim(.Item("godidcol", .CurrentRow.Index).Value) = "" Then
                                            .Item("godidcol", .CurrentRow.Index).Value = 0
                                            .Item("godnamecol", .CurrentRow.Index).Value = ""
                                        End If
                                        'pricecol
                                        If Not PriceGrp = "" Then
                                            Dim SqlString As String = "SELECT price FROM Salespricegroup WHERE groupname=@groupname and itemid=@itemid and itemcode=@itemcode and itemname=@itemname and  CompID =@compid"
                                            Dim SqlCmd As New SqlClient.SqlCommand(SqlString, SQLServer)
                                            SqlCmd.Parameters.AddWithValue("@groupname", PriceGrp)
                                            SqlCmd.Parameters.AddWithValue("@itemid", .Item("itemidcol", .CurrentRow.Index).Value)
                                            SqlCmd.Parameters.AddWithValue("@itemcode", .Item("itemcodecol", .CurrentRow.Index).Value & "")
                                            SqlCmd.Parameters.AddWithValue("@itemname", .Item("itemnamecol", .CurrentRow.Index).Value & "")
                                            SqlCmd.Parameters.AddWithValue("@compid", MyCompanyID)
                                            Dim SqlRead As SqlClient.SqlDataReader = SqlCmd.ExecuteReader
                                            If SqlRead.HasRows = True Then
                                                SqlRead.Read()
                                                .Item("pricecol", .CurrentRow.Index).Value = Format(SqlRead("price"), CSGenDecNos)
                                            Else
                                                .Item("pricecol", .CurrentRow.Index).Value = Format(Reader("Salesrate"), CSGenDecNos)
                                            End If


                                        Else
                                            'get pricetype
                                            Dim partycmd As New SqlCommand("SELECT pricetype FROM partymast WHERE partyid=@partyid", SQLServer)
                                            partycmd.Parameters.AddWithValue("@partyid", ContractorID)
                                            ' This reader is opened with CloseConnection, so
                                            ' closing it would also close SQLServer.
                                            Dim partyread As SqlDataReader = partycmd.ExecuteReader(CommandBehavior.CloseConnection)
                                            ' A missing party row falls back to salesrate. A
                                            ' pricetype other than the three listed strings leaves
                                            ' pricecol as it was.
                                            If partyread.HasRows = True Then
                                                partyread.Read()
                                                If partyread("pricetype") = "Purchase Price" Then
                                                    .Item("pricecol", .CurrentRow.Index).Value = Format(Reader("purchaserate"), CSGenDecNos)
                                                ElseIf partyread("pricetype") = "Sales Price" Then
                                                    .Item("pricecol", .CurrentRow.Index).Value = Format(Reader("salesrate"), CSGenDecNos)
                                                ElseIf partyread("pricetype") = "MRP Price" Then
                                                    .Item("pricecol", .CurrentRow.Index).Value = Format(Reader("mrp"), CSGenDecNos)
                                                End If
                                            Else
                                                .Item("pricecol", .CurrentRow.Index).Value = Format(Reader("salesrate"), CSGenDecNos)
                                            End If
                                        End If

                                    End If

                                    ' Unit fields are copied on every successful lookup, whether
                                    ' or not the item changed, so they always reflect the item
                                    ' master.
                                    .Item("mainunitcol", .CurrentRow.Index).Value = Reader("mainunit")
                                    .Item("innerunitcol", .CurrentRow.Index).Value = Reader("innerunit")
                                    .Item("unitnoscol", .CurrentRow.Index).Value = Reader("unitnos")
                                    .Item("decplacecol", .CurrentRow.Index).Value = Reader("decimal")
                                    .Item("unittypecol", .CurrentRow.Index).Value = Reader("unittype")
                                    .Item("purpercol", .CurrentRow.Index).Value = Reader("purper")

                                    ' With UsePurchaseTax off, the row gets "0.00" and "Exempt",
                                    ' so it carries no tax; otherwise the VAT rate and duty type
                                    ' come from the item master.
                                    If UsePurchaseTax Then
                                        .Item("vatpercol", .CurrentRow.Index).Value = Reader("vatper")
                                        .Item("dutytypecol", .CurrentRow.Index).Value = Reader("dutytype")
                                    Else
                                        .Item("vatpercol", .CurrentRow.Index).Value = "0.00"
                                        .Item("dutytypecol", .CurrentRow.Index).Value = "Exempt"
                                    End If

                                    ' TextEdit20's mask follows the item's decimal places through
                                    ' TextMask, and CByte needs that value to fit 0 to 255.
                                    ' TextEdit22 is fixed at 2 decimals.
                                    TextEdit20.Properties.Mask.EditMask = TextMask(CByte(.Item("decplacecol", .CurrentRow.Index).Value))
                                    TextEdit22.Properties.Mask.EditMask = TextMask(2)
                                End With
                            Else
                                MsgBox("Please RESTORE THIS ITEM AGAIN IN ITEM MASTER..!!", MsgBoxStyle.Critical, "CURREPT IN ITEM MASTER..!?")
                                DataGridView1.CurrentCell = DataGridView1("itemnameCol", DataGridView1.CurrentRow.Index)
                                Timer1.Enabled = False
                                ToolStripStatusLabel1.Visible = False
                                Exit Sub
                            End If
                        End Using
                        ' After a successful commit the status timer is stopped and the label
                        ' hidden, which also clears any earlier duplicate warning.
                        Timer1.Enabled = False
                        ToolStripStatusLabel1.Visible = False
                        DGVItemMaster.Visible = False
                    Else

                        ' Reached when Enter or Tab is pressed with text in the editor but the
                        ' lookup list is empty.
                        MsgBox("Please Select ITEM NAME..!!", MsgBoxStyle.Critical, "ITEM NAME..!?")
                        DataGridView1.CurrentCell = DataGridView1("itemnameCol", DataGridView1.CurrentRow.Index)
                        Timer1.Enabled = False
                        ToolStripStatusLabel1.Visible = False
                        Exit Sub
                    End If

                End If
            End If

        End If
    End Sub

    ''' <summary>
    ''' Handles Enter or Tab inside the lookup grid, and acts only when a row is current.
    ''' ItemMasterGridIDX tells which editor opened the lookup: 1 copies the item code into
    ''' TextEdit18 and moves DataGridView1's cursor to ItemNameCol, 2 commits the full item. Any
    ''' other value does nothing.
    ''' </summary>
    Private Sub DGVItemMaster_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGVItemMaster.KeyDown
        If (e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab) AndAlso DGVItemMaster.CurrentRow IsNot Nothing Then
            If ItemMasterGridIDX = 1 Then
                ' In code mode only the code is filled in; there is no duplicate check, stock or
                ' price lookup.
                TextEdit18.Text = DGVItemMaster.Item("ItemCodeCol1", DGVItemMaster.CurrentRow.Index).Value
                DataGridView1.CurrentCell = DataGridView1("ItemNameCol", DataGridView1.CurrentRow.Index)
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
            End If

            ' This branch repeats the Direct Bill commit from TextEdit19_KeyDown step for step,
            ' but without checking the bill type. Changes to duplicate, pricing or tax handling
            ' must be made in both places to keep the two keyboard paths alike.
            If ItemMasterGridIDX = 2 Then
                TextEdit19.Text = DGVItemMaster.Item("ItemnameCol1", DGVItemMaster.CurrentRow.Index).Value
                ' The previous code and name are saved so a rejected duplicate can be undone.
                Dim PrevItemCode As Object = DataGridView1.Item("itemcodecol", DataGridView1.CurrentRow.Index).Value
                Dim PrevItemName As Object = DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value
                DataGridView1.Item("itemcodecol", DataGridView1.CurrentRow.Index).Value = DGVItemMaster.Item("ItemCodeCol1", DGVItemMaster.CurrentRow.Index).Value
                DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value = DGVItemMaster.Item("ItemnameCol1", DGVItemMaster.CurrentRow.Index).Value

                'Check Same Item

                If DataGridView1.CurrentRow.Index >= 0 Then
                    ' Same duplicate rule as the editor path: positions 1 and 2 must both match on
                    ' another row for the choice to be refused.
                    For i As Integer = 0 To DataGridView1.RowCount - 1
                        If Not DataGridView1.CurrentRow.Index = DataGridView1.Item(1, i).RowIndex Then
                            If (DataGridView1.Item(1, i).Value = DataGridView1.Item(1, DataGridView1.CurrentRow.Index).Value) AndAlso (DataGridView1.Item(2, i).Value = DataGridView1.Item(2, DataGridView1.CurrentRow.Index).Value) Then
                                Me.ToolStripStatusLabel1.Text = "Already Selected this ITEM NAME..! Not able to Select Same Again..!!"
                                Me.Timer1.Enabled = True
                                Me.ErrorProvider1.SetError(TextEdit19, "Already Selected this ITEM NAME..! Not able to Select Same Again..!!")
                                MessageBox.Show("Already Selected this ITEM NAME..! Not able to Select Same Again..!!", "WRONG  SELECTION..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                DataGridView1.Item("itemcodecol", DataGridView1.CurrentRow.Index).Value = PrevItemCode
                                DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value = PrevItemName
                                TextEdit19.Text = ""
                                TextEdit19.Focus()

                                Exit Sub
                            End If
                        End If
                    Next
                End If
                ' The id is set only after the duplicate check; olditemidcol is compared with it
                ' below.
                DataGridView1.Item("itemidcol", DataGridView1.CurrentRow.Index).Value = DGVItemMaster.Item("itemidcol1", DGVItemMaster.CurrentRow.Index).Value
                If GeneralSetting.IsSingleStkSystem = False Then
                    LabelControl29.Text = GetCurStock(CInt(DGVItemMaster.Item("itemidcol1", DGVItemMaster.CurrentRow.Index).Value), TextEdit19.Text, CSToDate, False)
                Else
                    LabelControl29.Text = GetSingleItemStock(CStr(DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value), CStr(DataGridView1.Item("itemcodecol", DataGridView1.CurrentRow.Index).Value), False)
                End If

                LabelControl43.Text = GetLastPrice(ContractorID, CInt(DataGridView1.Item("itemidcol", DataGridView1.CurrentRow.Index).Value), "Sales")
                ' Same description handling as the editor path: go straight to quantity, or open
                ' GroupControl10 with ComboBoxEdit18 for a description.
                If Not UsePurItemDesc Then
                    DataGridView1.CurrentCell = DataGridView1("qtyCol", DataGridView1.CurrentRow.Index)
                    DataGridView1.Item("descriptioncol", DataGridView1.CurrentRow.Index).Value = ""
                Else
                    GroupControl10.Visible = True
                    GroupControl10.Top = TextEdit19.Top
                    ComboBoxEdit18.Text = DataGridView1.Item("descriptioncol", DataGridView1.CurrentRow.Index).Value
                    ComboBoxEdit18.Focus()
                End If
                DGVItemMaster.Visible = False
                ' Finding Item Details
                Dim SqlConnectionstring As String = ConfigurationManager.AppSettings("MyConnectionString")
                ' The Using block closes the connection on leaving, including the Exit Sub in the
                ' not-found branch.
                Using SQLServer As New SqlClient.SqlConnection(SqlConnectionstring)
                    SQLServer.Open()
                    Dim STRSQL As String = "SELECT * FROM Itemmaster WHERE itemid=@itemid and itemcode=@itemcode and itemname=@itemname and  CompID =@compid"
                    Dim Cmd As New SqlClient.SqlCommand(STRSQL, SQLServer)
                    Cmd.Parameters.AddWithValue("@itemid", DataGridView1.Item("itemidcol", DataGridView1.CurrentRow.Index).Value)
                    Cmd.Parameters.AddWithValue("@itemcode", DataGridView1.Item("itemcodecol", DataGridView1.CurrentRow.Index).Value & "")
                    Cmd.Parameters.AddWithValue("@itemname", DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value & "")
                    Cmd.Parameters.AddWithValue("@compid", MyCompanyID)
                    Dim Reader As SqlClient.SqlDataReader = Cmd.ExecuteReader
                    If Reader.HasRows = True Then
                        Reader.Read()
                        With DataGridView1
                            ' Unit, godown and price are reset only when the item id changed from
                            ' olditemidcol; the unit details further down are refreshed
                            ' regardless.
                            If .Item("olditemidcol", .CurrentRow.Index).Value <> .Item("itemidcol", .CurrentRow.Index).Value Then
                                .Item("qtyunitcol", .CurrentRow.Index).Value = Reader("Salesper")
                                .Item("priceunitcol", .CurrentRow.Index).Value = Reader("Salesper")

                                'goddowncol   godidcol  godnamecol
                                If Trim(.Item("godidcol", .CurrentRow.Index).Value) = "" Then
                                    .Item("godidcol", .CurrentRow.Index).Value = 0
                                    .Item("godnamecol", .CurrentRow.Index).Value = ""
                                End If
                                'pricecol
                                If Not PriceGrp = "" Then
                                    Dim SqlString As String = "SELECT price FROM Salespricegroup WHERE groupname=@groupname and itemid=@itemid and itemcode=@itemcode and itemname=@itemname and  CompID =@compid"
                                    Dim SqlCmd As New SqlClient.SqlCommand(SqlString, SQLServer)
                                    SqlCmd.Parameters.AddWithValue("@groupname", PriceGrp)
                                    SqlCmd.Parameters.AddWithValue("@itemid", .Item("itemidcol", .CurrentRow.Index).Value)
                                    SqlCmd.Parameters.AddWithValue("@itemcode", .Item("itemcodecol", .CurrentRow.Index).Value & "")
                                    SqlCmd.Parameters.AddWithValue("@itemname", .Item("itemnamecol", .CurrentRow.Index).Value & "")
                                    SqlCmd.Parameters.AddWithValue("@compid", MyCompanyID)
                                    Dim SqlRead As SqlClient.SqlDataReader = SqlCmd.ExecuteReader
                                    If SqlRead.HasRows = True Then
                                        SqlRead.Read()
                                        .Item("pricecol", .CurrentRow.Index).Value = Format(SqlRead("price"), CSGenDecNos)
                                    Else
                                        .Item("pricecol", .CurrentRow.Index).Value = Format(Reader("Salesrate"), CSGenDecNos)
                                    End If


                                Else
                                    'get pricetype
                                    Dim partycmd As New SqlCommand("SELECT pricetype FROM partymast WHERE partyid=@partyid", SQLServer)
                                    partycmd.Parameters.AddWithValue("@partyid", ContractorID)
                                    ' CloseConnection ties this reader's closing to SQLServer as
                                    ' well.
                                    Dim partyread As SqlDataReader = partycmd.ExecuteReader(CommandBehavior.CloseConnection)
                                    If partyread.HasRows = True Then
                                        partyread.Read()
                                        If partyread("pricetype") = "Purchase Price" Then
                                            .Item("pricecol", .CurrentRow.Index).Value = Format(Reader("purchaserate"), CSGenDecNos)
                                        ElseIf partyread("pricetype") = "Sales Price" Then
                                            .Item("pricecol", .CurrentRow.Index).Value = Format(Reader("salesrate"), CSGenDecNos)
                                        ElseIf partyread("pricetype") = "MRP Price" Then
                                            .Item("pricecol", .CurrentRow.Index).Value = Format(Reader("mrp"), CSGenDecNos)
                                        End If
                                    Else
                                        .Item("pricecol", .CurrentRow.Index).Value = Format(Reader("salesrate"), CSGenDecNos)
                                    End If
                                End If

                            End If

                            .Item("mainunitcol", .CurrentRow.Index).Value = Reader("mainunit")
                            .Item("innerunitcol", .CurrentRow.Index).Value = Reader("innerunit")
                            .Item("unitnoscol", .CurrentRow.Index).Value = Reader("unitnos")
                            .Item("decplacecol", .CurrentRow.Index).Value = Reader("decimal")
                            .Item("unittypecol", .CurrentRow.Index).Value = Reader("unittype")
                            .Item("purpercol", .CurrentRow.Index).Value = Reader("purper")

                            ' With UsePurchaseTax off, the row's tax is forced to "0.00" and
                            ' "Exempt".
                            If UsePurchaseTax Then
                                .Item("vatpercol", .CurrentRow.Index).Value = Reader("vatper")
                                .Item("dutytypecol", .CurrentRow.Index).Value = Reader("dutytype")
                            Else
                                .Item("vatpercol", .CurrentRow.Index).Value = "0.00"
                                .Item("dutytypecol", .CurrentRow.Index).Value = "Exempt"
                            End If

                            TextEdit20.Properties.Mask.EditMask = TextMask(CByte(.Item("decplacecol", .CurrentRow.Index).Value))
                            TextEdit22.Properties.Mask.EditMask = TextMask(2)
                        End With
                    Else
                        ' No item-master row matched, so the row's item details are not filled and
                        ' the user is sent back to the name cell.
                        MsgBox("Please RESTORE THIS ITEM AGAIN IN ITEM MASTER..!!", MsgBoxStyle.Critical, "CURREPT IN ITEM MASTER..!?")
                        DataGridView1.CurrentCell = DataGridView1("itemnameCol", DataGridView1.CurrentRow.Index)
                        Timer1.Enabled = False
                        ToolStripStatusLabel1.Visible = False
                        Exit Sub
                    End If
                End Using
                ' A successful commit ends by stopping the status timer, hiding its label and
                ' closing the lookup.
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
                DGVItemMaster.Visible = False
            End If

        End If
    End Sub

    ''' <summary>
    ''' Opens ItemMaster as a modal dialog only when HaveRight grants "RView" for that form's name.
    ''' Without the right, a message is shown and nothing opens.
    ''' </summary>
    Private Sub ToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem3.Click
        If HaveRight(ItemMaster.Name, "RView") = True Then
            ItemMaster.ShowDialog()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If
    End Sub

End Class
