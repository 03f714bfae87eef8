' Drives item selection for one line of a purchase bill. Typing in TextEdit19 refills a lookup
' grid, DGVItemMaster in "Direct Bill" mode or DGVPOItems in "PO Bill" mode, through a table
' adapter query. The query is picked by three things: whether the current DataGridView1 row
' already holds an item code, whether the search text is blank, and whether CSUseItemFilter is on.
' Key handling on TextEdit18 either moves focus into the lookup grid or copies the highlighted
' code back, and ItemMasterGridIDX tells the grid's KeyDown handler which editor the pick is for.
' A name pick (value 2) writes code, name and id into the row, rejects a repeated code/name pair,
' then reads the matching ItemMaster record to fill price, discount, unit and tax columns, whose
' decimal-place value later sets TextEdit20's mask.
Imports System.Configuration
Imports System.Data.SqlClient

Partial Public Class PurchaseBill
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each typed character is replaced by whatever TCase returns for it, given the text already in
    ''' the box.
    ''' </summary>
    Private Sub TextEdit19_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit19.KeyPress
        e.KeyChar = TCase(e.KeyChar, TextEdit19.Text)
    End Sub

    ''' <summary>
    ''' Runs on every text change, so each keystroke requeries the database. Direct Bill has eight
    ''' branches (filter flag × code present × text blank) and PO Bill has four. For example, Direct
    ''' Bill with the filter off, row code "A1" and text "bo" calls FillByItemCodeNameLike with "A1"
    ''' and "bo".
    ''' </summary>
    Private Sub TextEdit19_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit19.TextChanged
        ' Only these two exact mode strings act; any other ComboBoxEdit10 text leaves both grids'
        ' visibility and data as they were.
        If ComboBoxEdit10.Text = "Direct Bill" Then
            DGVItemMaster.Visible = True
            DGVPOItems.Visible = False
            With DataGridView1
                ' With CSUseItemFilter on, every query also receives ComboBoxEdit11.Text and the
                ' fixed argument "Purchase".
                If CSUseItemFilter = False Then
                    ' Needs DataGridView1 to have a current row, since this read sits outside the
                    ' Try blocks. A blank code cell searches all items, while a filled one narrows
                    ' the lookup to that code.
                    If Trim(.Item("itemcodecol", .CurrentRow.Index).Value) = "" Then
                        If Trim(TextEdit19.Text) = "" Then
                            Try
                                ' Fill errors are only shown in a message box and are not
                                ' rethrown, so typing can continue.
                                Me.TAItemMaster.FillByItemName(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear)
                            Catch ex As Exception
                                MessageBox.Show(ex.Message)
                            End Try
                        Else
                            Try
                                ' The untrimmed text is passed as the search value; Trim only
                                ' decides which query runs.
                                Me.TAItemMaster.FillByItemNameLike(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, TextEdit19.Text)
                            Catch ex As Exception
                                MessageBox.Show(ex.Message)
                            End Try
                        End If
                    Else
                        If Trim(TextEdit19.Text) = "" Then
                            Try
                                ' The unfiltered code queries take the code before CurAcYear,
                                ' whereas the filtered ones below take CurAcYear first, so keep
                                ' the argument order when editing either.
                                Me.TAItemMaster.FillByItemCodeName(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, .Item("Itemcodecol", .CurrentRow.Index).Value, CurAcYear)
                            Catch ex As Exception
                                MessageBox.Show(ex.Message)
                            End Try
                        Else
                            Try
                                Me.TAItemMaster.FillByItemCodeNameLike(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, .Item("itemcodecol", .CurrentRow.Index).Value, CurAcYear, TextEdit19.Text)
                            Catch ex As Exception
                                MessageBox.Show(ex.Message)
                            End Try
                        End If
                    End If
                Else
                    If Trim(.Item("itemcodecol", .CurrentRow.Index).Value) = "" Then
                        If Trim(TextEdit19.Text) = "" Then
                            Try
                                Me.TAItemMaster.FillByFItemName(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, ComboBoxEdit11.Text, "Purchase")
                            Catch ex As Exception
                                MessageBox.Show(ex.Message)
                            End Try
                        Else
                            Try
                                Me.TAItemMaster.FillByFItemNameLike(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, TextEdit19.Text, ComboBoxEdit11.Text, "Purchase")
                            Catch ex As Exception
                                MessageBox.Show(ex.Message)
                            End Try
                        End If
                    Else
                        If Trim(TextEdit19.Text) = "" Then
                            Try
                                Me.TAItemMaster.FillByFItemCodeItemName(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, .Item("Itemcodecol", .CurrentRow.Index).Value, ComboBoxEdit11.Text, "Purchase")
                            Catch ex As Exception
                                MessageBox.Show(ex.Message)
                            End Try
                        Else
                            Try
                                Me.TAItemMaster.FillByFItemCodeItemNameLike(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, .Item("Itemcodecol", .CurrentRow.Index).Value, TextEdit19.Text, ComboBoxEdit11.Text, "Purchase")
                            Catch ex As Exception
                                MessageBox.Show(ex.Message)
                            End Try
                        End If

                    End If
                End If
            End With
        ElseIf ComboBoxEdit10.Text = "PO Bill" Then
            ' PO Bill lookups fill EasyaccountDataSet1.PurOrderSelDetail, are always scoped to
            ' SupplierID, and ignore CSUseItemFilter.
            DGVPOItems.Visible = True
            DGVItemMaster.Visible = False
            With DataGridView1
                If Trim(.Item("itemcodecol", .CurrentRow.Index).Value) = "" Then
                    If Trim(TextEdit19.Text) = "" Then
                        Try
                            Me.TAPurOrderSelDetail.FillByItemName(Me.EasyaccountDataSet1.PurOrderSelDetail, MyCompanyID, SupplierID, CurAcYear)
                        Catch ex As Exception
                            MessageBox.Show(ex.Message)
                        End Try
                    Else
                        Try
                            ' Here the search text comes before CurAcYear, unlike the Direct Bill
                            ' FillByItemNameLike, which takes CurAcYear first.
                            Me.TAPurOrderSelDetail.FillByItemNameLike(Me.EasyaccountDataSet1.PurOrderSelDetail, MyCompanyID, SupplierID, TextEdit19.Text, CurAcYear)
                        Catch ex As Exception
                            MessageBox.Show(ex.Message)
                        End Try
                    End If
                Else
                    If Trim(TextEdit19.Text) = "" Then
                        Try
                            Me.TAPurOrderSelDetail.FillByItemCodeName(Me.EasyaccountDataSet1.PurOrderSelDetail, MyCompanyID, SupplierID, .Item("Itemcodecol", .CurrentRow.Index).Value, CurAcYear)
                        Catch ex As Exception
                            MessageBox.Show(ex.Message)
                        End Try
                    Else
                        Try
                            Me.TAPurOrderSelDetail.FillByItemCodeNameLike(Me.EasyaccountDataSet1.PurOrderSelDetail, MyCompanyID, SupplierID, .Item("itemcodecol", .CurrentRow.Index).Value, TextEdit19.Text, CurAcYear)
                        Catch ex As Exception
                            MessageBox.Show(ex.Message)
                        End Try
                    End If
                End If
            End With
        End If
    End Sub

    Private Sub TextEdit18_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit18.KeyPress
        ' Same TCase conversion as the name editor, applied to the code editor.
        e.KeyChar = TCase(e.KeyChar, TextEdit18.Text)
    End Sub

    ''' <summary>
    ''' Up/Down hands focus to the lookup grid. Enter/Tab accepts the highlighted code or, when the
    ''' box is blank, lets the user skip to the name column.
    ''' </summary>
    Private Sub TextEdit18_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit18.KeyDown
        If e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down Then
            If ComboBoxEdit10.Text = "Direct Bill" Then
                If DGVItemMaster.RowCount > 0 Then
                    ' Marks the pick as being for the code editor, so Enter/Tab in the grid copies
                    ' only the code back.
                    ItemMasterGridIDX = 1
                    DGVItemMaster.Focus()
                Else
                    TextEdit18.Focus()
                End If
            ElseIf DGVPOItems.RowCount > 0 Then
                ItemMasterGridIDX = 1
                DGVPOItems.Focus()
            Else
                TextEdit18.Focus()
            End If
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' A blank code is allowed; focus moves on to the name cell without any lookup.
            If Trim(TextEdit18.Text) = "" Then
                DataGridView1.CurrentCell = DataGridView1.Item("ItemNameCol", DataGridView1.CurrentRow.Index)
                ' On each success path Timer1 is disabled and the status label hidden, while each
                ' failure path sets the label text and enables Timer1, so keep that pair in step
                ' when adding branches.
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
            ElseIf ComboBoxEdit10.Text = "Direct Bill" Then
                If DGVItemMaster.RowCount > 0 Then
                    ' Takes the code from the lookup grid's current row, not from what was typed;
                    ' typing "A" with "A10" highlighted yields "A10".
                    TextEdit18.Text = DGVItemMaster.Item("ItemCodeCol1", DGVItemMaster.CurrentRow.Index).Value
                    DataGridView1.CurrentCell = DataGridView1.Item("ItemNameCol", DataGridView1.CurrentRow.Index)
                    Timer1.Enabled = False
                    ToolStripStatusLabel1.Visible = False
                Else
                    ' With no match the typed code is cleared and focus returns here, so the user
                    ' must type again.
                    TextEdit18.Text = ""
                    ToolStripStatusLabel1.Text = "Please Select ITEM CODE..!!"
                    Timer1.Enabled = True
                    MsgBox("Please Select ITEM CODE..!!", MsgBoxStyle.Information, "ITEM CODE..!?")
                    TextEdit18.Focus()
                End If
            ElseIf ComboBoxEdit10.Text = "PO Bill" Then
                ' Unlike the Up/Down branch, the mode is matched exactly; if text is present and
                ' the mode is neither string, Enter/Tab does nothing.
                If DGVPOItems.RowCount > 0 Then
                    TextEdit18.Text = DGVPOItems.Item("ItemCodeCol2", DGVPOItems.CurrentRow.Index).Value
                    DataGridView1.CurrentCell = DataGridView1.Item("ItemNameCol", DataGridView1.CurrentRow.Index)
                    Timer1.Enabled = False
                    ToolStripStatusLabel1.Visible = False
                Else
                    TextEdit18.Text = ""
                    ToolStripStatusLabel1.Text = "Please Select ITEM CODE..!!"
                    Timer1.Enabled = True
                    MsgBox("Please Select ITEM CODE..!!", MsgBoxStyle.Information, "ITEM CODE..!?")
                    TextEdit18.Focus()
                End If

            End If
        End If
    End Sub

    ''' <summary>
    ''' Acts on Enter/Tab only when the grid has a current row. ItemMasterGridIDX 1 returns just the
    ''' code to TextEdit18, 2 completes the bill line, and any other value ignores the key.
    ''' </summary>
    Private Sub ItemMasterDataGridView_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGVItemMaster.KeyDown
        If (e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab) AndAlso DGVItemMaster.CurrentRow IsNot Nothing Then
            If ItemMasterGridIDX = 1 Then
                TextEdit18.Text = DGVItemMaster.Item("ItemCodeCol1", DGVItemMaster.CurrentRow.Index).Value
                DataGridView1.CurrentCell = DataGridView1.Item("ItemNameCol", DataGridView1.CurrentRow.Index)
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
            ElseIf ItemMasterGridIDX = 2 Then
                ' Code and name are written into the bill row before the duplicate scan, so the
                ' scan compares the row's new values against every other row.
                TextEdit19.Text = DGVItemMaster.Item("ItemnameCol1", DGVItemMaster.CurrentRow.Index).Value
                DataGridView1.Item("itemcodecol", DataGridView1.CurrentRow.Index).Value = DGVItemMaster.Item("ItemCodeCol1", DGVItemMaster.CurrentRow.Index).Value
                DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value = DGVItemMaster.Item("ItemnameCol1", DGVItemMaster.CurrentRow.Index).Value
                '************************************** checking repeat item name and code in rows starts
                If DataGridView1.CurrentRow.Index >= 0 Then
                    ' Columns are addressed by index 1 and 2 in this scan, so reordering
                    ' DataGridView1's columns changes what gets compared.
                    For intI As Integer = 0 To DataGridView1.RowCount - 1
                        ' Skips the current row so it is not matched against itself.
                        If Not DataGridView1.CurrentRow.Index = DataGridView1.Item(1, intI).RowIndex Then
                            ' A line counts as a duplicate only when both column 1 and column 2
                            ' match another row. The same name under a different code is accepted.
                            If DataGridView1.Item(1, intI).Value = DataGridView1.Item(1, DataGridView1.CurrentRow.Index).Value Then
                                If DataGridView1.Item(2, intI).Value = DataGridView1.Item(2, DataGridView1.CurrentRow.Index).Value Then
                                    ToolStripStatusLabel1.Text = "Already Selected this ITEM NAME..! Not able to Select Same Again..!!"
                                    Timer1.Enabled = True
                                    ErrorProvider1.SetError(TextEdit19, "Already Selected this ITEM NAME..! Not able to Select Same Again..!!")
                                    MessageBox.Show("Already Selected this ITEM NAME..! Not able to Select Same Again..!!", "WRONG  SELECTION..?!", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                                    ' On a repeat, only column 2 of the current row and the name
                                    ' editor are cleared. The exit happens before itemidcol, price
                                    ' or units are written, so those keep their earlier values.
                                    DataGridView1.Item(2, DataGridView1.CurrentRow.Index).Value = ""
                                    TextEdit19.Text = ""
                                    TextEdit19.Focus()
                                    Exit Sub
                                End If
                            End If
                        End If
                    Next
                End If
                '************************************** checking repeat item name and code in rows ends
                DataGridView1.Item("itemidcol", DataGridView1.CurrentRow.Index).Value = DGVItemMaster.Item("itemidcol1", DGVItemMaster.CurrentRow.Index).Value
                ' Items picked from DGVItemMaster always get purordidcol 0.
                DataGridView1.Item("purordidcol", DataGridView1.CurrentRow.Index).Value = 0
                ' UsePurItemDesc picks the next stop. With it off, focus goes to the quantity cell
                ' and the description is cleared. With it on, the GroupControl10 panel is placed
                ' level with the name editor and ComboBoxEdit18 is prefilled with the row's
                ' current description.
                If UsePurItemDesc = False Then
                    DataGridView1.CurrentCell = DataGridView1.Item("qtyCol", DataGridView1.CurrentRow.Index)
                    DataGridView1.Item("descriptioncol", DataGridView1.CurrentRow.Index).Value = ""
                Else
                    GroupControl10.Visible = True
                    GroupControl10.Top = TextEdit19.Top
                    ComboBoxEdit18.Text = DataGridView1.Item("descriptioncol", DataGridView1.CurrentRow.Index).Value
                    ComboBoxEdit18.Focus()
                End If

                ' IsSingleStkSystem chooses how stock is shown: GetCurStock by item id and name up
                ' to CSToDate, or GetSingleItemStock by the row's name and code.
                If IsSingleStkSystem = False Then
                    LabelControl29.Text = GetCurStock(DGVItemMaster.Item("itemidcol1", DGVItemMaster.CurrentRow.Index).Value, TextEdit19.Text, CSToDate, False)
                Else
                    LabelControl29.Text = GetSingleItemStock(DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value, DataGridView1.Item("itemcodecol", DataGridView1.CurrentRow.Index).Value, False)
                End If
                ' Shows the supplier's last purchase price for this item id, read from the row's
                ' itemidcol set just above.
                LabelControl35.Text = GetLastPrice(SupplierID, DataGridView1.Item("itemidcol", DataGridView1.CurrentRow.Index).Value, "Purchase")
                DGVItemMaster.Visible = False
                ' The Using block closes the connection on every exit, including the Exit Sub in
                ' the not-found branch.
                Dim mybalconstr As String = ConfigurationManager.AppSettings("MyConnectionString")
                Using mybalconnection As New SqlConnection(mybalconstr)
                    mybalconnection.Open()
                    With DataGridView1

                        ' Matches id, code, name and company together, so if any of the row's
                        ' values differs from ItemMaster the else branch reports the item and
                        ' stops.
                        Dim mybalquery As String = "SELECT * FROM Itemmaster WHERE itemid=@itemid and itemcode=@itemcode and itemname=@itemname and  CompID =@compid"
                        Dim mybalcmd As New SqlCommand(mybalquery, mybalconnection)
                        mybalcmd.Parameters.AddWithValue("@itemid", .Item("itemidcol", .CurrentRow.Index).Value)
                        mybalcmd.Parameters.AddWithValue("@itemcode", Convert.ToString(.Item("itemcodecol", .CurrentRow.Index).Value))
                        mybalcmd.Parameters.AddWithValue("@itemname", Convert.ToString(.Item("itemnamecol", .CurrentRow.Index).Value))
                        mybalcmd.Parameters.AddWithValue("@compid", MyCompanyID)
                        Dim mybalreader As SqlDataReader = mybalcmd.ExecuteReader
                        If mybalreader.HasRows = True Then
                            mybalreader.Read()
                            ' Price, discount, free quantity and the description flag are reset
                            ' only when the item differs from olditemidcol. Re-picking the same
                            ' item keeps an edited price and discount, while the unit and tax
                            ' columns below are refreshed every time.
                            If .Item("olditemidcol", .CurrentRow.Index).Value <> .Item("itemidcol", .CurrentRow.Index).Value Then
                                .Item("freecol", .CurrentRow.Index).Value = 0
                                .Item("isdescselectedcol", .CurrentRow.Index).Value = "False"
                                If UsePartyDisPer Then
                                    ' When UsePartyDisPer is set, the supplier discount SupDisPer
                                    ' replaces the item's own disper.
                                    .Item("discol", .CurrentRow.Index).Value = SupDisPer
                                Else
                                    .Item("discol", .CurrentRow.Index).Value = mybalreader.Item("disper")
                                End If
                                ' A blank godown id becomes 0 with an empty name; a godown already
                                ' chosen is kept.
                                If Trim(.Item("godidcol", .CurrentRow.Index).Value) = "" Then
                                    .Item("godidcol", .CurrentRow.Index).Value = 0
                                    .Item("godnamecol", .CurrentRow.Index).Value = ""
                                End If

                                ' Price source order: the PriceGrp group price when PriceGrp is
                                ' not "None", falling back to purchaserate. Otherwise the
                                ' supplier's pricetype in partymast picks purchaserate, salesrate
                                ' or mrp. For example, pricetype "MRP Price" with mrp 120 puts
                                ' 120, formatted with CSGenDecNos, into pricecol.
                                If Not PriceGrp = "None" Then
                                    Dim myqrystr As String = "SELECT price FROM purpricegroup WHERE groupname=@groupname and itemid=@itemid and itemcode=@itemcode and itemname=@itemname and  CompID =@compid"
                                    Dim CMD As New SqlCommand(myqrystr, mybalconnection)
                                    ' Sends an empty group name when PriceGrp is Nothing.
                                    CMD.Parameters.AddWithValue("@groupname", If(PriceGrp, ""))
                                    CMD.Parameters.AddWithValue("@itemid", .Item("itemidcol", .CurrentRow.Index).Value)
                                    CMD.Parameters.AddWithValue("@itemcode", Convert.ToString(.Item("itemcodecol", .CurrentRow.Index).Value))
                                    CMD.Parameters.AddWithValue("@itemname", Convert.ToString(.Item("itemnamecol", .CurrentRow.Index).Value))
                                    CMD.Parameters.AddWithValue("@compid", MyCompanyID)
                                    Dim reader As SqlDataReader = CMD.ExecuteReader
                                    If reader.HasRows = True Then
                                        reader.Read()
                                        .Item("pricecol", .CurrentRow.Index).Value = Format(reader.Item("price"), CSGenDecNos)
                                    Else
                                        ' No price-group row for this item falls back to the
                                        ' item's purchaserate.
                                        .Item("pricecol", .CurrentRow.Index).Value = Format(mybalreader.Item("purchaserate"), CSGenDecNos)
                                    End If
                                Else
                                    Dim mybalcmd1 As New SqlCommand("SELECT pricetype FROM partymast WHERE partyid=" & SupplierID, mybalconnection)
                                    Dim mybalreader1 As SqlDataReader = mybalcmd1.ExecuteReader(CommandBehavior.CloseConnection)
                                    If mybalreader1.HasRows = True Then
                                        mybalreader1.Read()
                                        ' A pricetype other than these three strings leaves
                                        ' pricecol unchanged.
                                        If mybalreader1.Item("pricetype") = "Purchase Price" Then
                                            .Item("pricecol", .CurrentRow.Index).Value = Format(mybalreader.Item("purchaserate"), CSGenDecNos)
                                        ElseIf mybalreader1.Item("pricetype") = "Sales Price" Then
                                            .Item("pricecol", .CurrentRow.Index).Value = Format(mybalreader.Item("salesrate"), CSGenDecNos)
                                        ElseIf mybalreader1.Item("pricetype") = "MRP Price" Then
                                            .Item("pricecol", .CurrentRow.Index).Value = Format(mybalreader.Item("mrp"), CSGenDecNos)
                                        End If
                                    Else
                                        ' A supplier with no partymast row gets the purchase rate.
                                        .Item("pricecol", .CurrentRow.Index).Value = Format(mybalreader.Item("purchaserate"), CSGenDecNos)
                                    End If
                                End If
                            End If
                            ' The item's purper value fills the quantity unit, price unit and
                            ' purpercol alike.
                            .Item("qtyunitcol", .CurrentRow.Index).Value = mybalreader.Item("purper")
                            .Item("priceunitcol", .CurrentRow.Index).Value = mybalreader.Item("purper")

                            .Item("mainunitcol", .CurrentRow.Index).Value = mybalreader.Item("mainunit")
                            .Item("innerunitcol", .CurrentRow.Index).Value = mybalreader.Item("innerunit")
                            .Item("unitnoscol", .CurrentRow.Index).Value = mybalreader.Item("unitnos")
                            .Item("decplacecol", .CurrentRow.Index).Value = mybalreader.Item("decimal")
                            .Item("unittypecol", .CurrentRow.Index).Value = mybalreader.Item("unittype")
                            .Item("purpercol", .CurrentRow.Index).Value = mybalreader.Item("purper")

                            ' With UsePurchaseTax off, every line gets VAT "0.00" and duty type
                            ' "Exempt", whatever the item says.
                            If UsePurchaseTax = True Then
                                .Item("vatpercol", .CurrentRow.Index).Value = mybalreader.Item("vatper")
                                .Item("dutytypecol", .CurrentRow.Index).Value = mybalreader.Item("dutytype")
                            Else
                                .Item("vatpercol", .CurrentRow.Index).Value = "0.00"
                                .Item("dutytypecol", .CurrentRow.Index).Value = "Exempt"
                            End If
                            ' Both quantity-related editors take a mask built by TextMask from the
                            ' item's decimal count.
                            TextEdit20.Properties.Mask.EditMask = TextMask(mybalreader.Item("decimal"))
                            TextEdit21.Properties.Mask.EditMask = TextMask(mybalreader.Item("decimal"))
                        Else
                            ' Shown when no ItemMaster row matches all four keys; focus returns to
                            ' the name cell and the rest of the fill is skipped.
                            MsgBox("Please RESTORE THIS ITEM AGAIN IN ITEM MASTER..!!", MsgBoxStyle.Critical, "CURREPT IN ITEM MASTER..!?")
                            DataGridView1.CurrentCell = DataGridView1.Item("itemnameCol", DataGridView1.CurrentRow.Index)
                            Timer1.Enabled = False
                            ToolStripStatusLabel1.Visible = False
                            Exit Sub
                        End If
                    End With
                End Using
                ' Reached only after a successful fill, clearing the status message and keeping
                ' the lookup grid hidden.
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
                DGVItemMaster.Visible = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Reapplies the mask whenever TextEdit20 gains focus, using the current row's decplacecol, so
    ''' rows with different decimal places each get their own mask. It relies on decplacecol having
    ''' been filled by an item pick.
    ''' </summary>
    Private Sub TextEdit20_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit20.GotFocus
        With DataGridView1
            TextEdit20.Properties.Mask.EditMask = TextMask(.Item("decplacecol", .CurrentRow.Index).Value)
        End With
    End Sub
End Class
