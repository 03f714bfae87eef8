' Handles the item code and item name editors used to fill lines of the purchase order grid,
' DataGridView1, together with a lookup grid of item master rows, ItemMasterDataGridView. Typing
' in the name editor reloads the lookup through the item master table adapter. Arrow keys move
' focus into the lookup, and Enter or Tab commits the lookup's current row into the current line.
' Committing first rejects a code-and-name pair already on another line. It then reads the item
' master row and, when the line's item changed, sets price, discount and units from the supplier's
' price group or price type. A blank name on Enter can end item entry and move to the add/less
' grid, DataGridView2.
Imports System.Data.SqlClient
Imports System.Configuration
Partial Public Class PurchaseOrder
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Key codes 38 and 40 are Up and Down arrow; 13 and 9 are Enter and Tab. Setting
    ''' ItemMasterGridIDX to 2 records that the name editor sent focus to the lookup, whereas the
    ''' code editor sets 1. With an empty lookup, focus stays in the editor.
    ''' </summary>
    Private Sub TextEdit19_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit19.KeyDown
        Dim i As Integer = 0
        If e.KeyCode = 38 Or e.KeyCode = 40 Then
            If ItemMasterDataGridView.RowCount > 0 Then
                ItemMasterGridIDX = 2
                ItemMasterDataGridView.Focus()
            Else
                TextEdit19.Focus()
            End If
        End If
        If e.KeyCode = 13 Or e.KeyCode = 9 Then
            If Trim(TextEdit19.Text) = "" Then
                ' RowCount > 1 means there is at least one line besides the current one. With a
                ' single row, a blank name just keeps focus here. On Yes, the current row is
                ' removed and focus moves to addlesscol in row 0 of DataGridView2, which gets a
                ' row first because an empty grid has no cell to select.
                If DataGridView1.RowCount > 1 Then
                    Dim ans As MsgBoxResult = MsgBox("Are You FINISHED ITEM SELECTION..!!", MsgBoxStyle.YesNo, "FINISH..?!")
                    If ans = vbYes Then
                        DataGridView1.Rows.RemoveAt(DataGridView1.CurrentRow.Index)
                        DataGridView1.CurrentCell = Nothing
                        If DataGridView2.RowCount = 0 Then
                            DataGridView2.Rows.Add()
                        End If
                        DataGridView2.CurrentCell = DataGridView2.Item("addlesscol", 0)
                        ItemMasterDataGridView.Visible = False
                    Else
                        TextEdit19.Focus()
                        Exit Sub
                    End If
                Else
                    TextEdit19.Focus()
                    Exit Sub
                End If
                Exit Sub
            End If


            ' When the lookup has no rows, a non-blank name stays as typed and nothing is
            ' committed to the line.
            If ItemMasterDataGridView.RowCount > 0 Then
                ' Name and code come from the lookup's current row, not from the typed text, so a
                ' partial name in the editor is replaced by the chosen item's full name.
                TextEdit19.Text = ItemMasterDataGridView.Item("ItemnameCol1", ItemMasterDataGridView.CurrentRow.Index).Value
                DataGridView1.Item("itemcodecol", DataGridView1.CurrentRow.Index).Value = ItemMasterDataGridView.Item("ItemCodeCol1", ItemMasterDataGridView.CurrentRow.Index).Value
                DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value = ItemMasterDataGridView.Item("ItemnameCol1", ItemMasterDataGridView.CurrentRow.Index).Value

                ' Lines are compared by their code and name columns. The test runs for every
                ' line, the first row included.
                If DataGridView1.CurrentRow.Index >= 0 Then
                    ' Column 1's RowIndex at row i is i, so only the current row is skipped. A
                    ' clash needs both code and name to match: the same code with a different name
                    ' passes. Because itemidcol is written only after this check, a rejected pick
                    ' keeps the line's previous item id, while its code and name cells already
                    ' hold the new values.
                    For i = 0 To DataGridView1.RowCount - 1
                        If DataGridView1.CurrentRow.Index <> DataGridView1.Item(1, i).RowIndex Then
                            If DataGridView1.Item("itemcodecol", i).Value = DataGridView1.Item("itemcodecol", DataGridView1.CurrentRow.Index).Value Then
                                If DataGridView1.Item("itemnamecol", i).Value = DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value Then
                                    ToolStripStatusLabel1.Text = "Already Selected this ITEM NAME..! Not able to Select Same Again..!!"
                                    Timer1.Enabled = True
                                    ErrorProvider1.SetError(TextEdit19, "Already Selected this ITEM NAME..! Not able to Select Same Again..!!")
                                    MessageBox.Show(ToolStripStatusLabel1.Text, "WRONG  SELECTION..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                    DataGridView1.Item(2, DataGridView1.CurrentRow.Index).Value = ""
                                    TextEdit19.Text = ""
                                    TextEdit19.Focus()
                                    Exit Sub
                                End If
                            End If
                        End If
                    Next
                End If

                ' Stock shown in LabelControl22 comes from GetCurStock (item id, name, CSToDate)
                ' or, when IsSingleStkSystem is set, from GetSingleItemStock (name and code).
                ' LabelControl35 shows GetLastPrice for this supplier and item with "Purchase".
                DataGridView1.Item("itemidcol", DataGridView1.CurrentRow.Index).Value = ItemMasterDataGridView.Item("itemidcol1", ItemMasterDataGridView.CurrentRow.Index).Value
                If Not IsSingleStkSystem Then
                    LabelControl22.Text = GetCurStock(ItemMasterDataGridView.Item("itemidcol1", ItemMasterDataGridView.CurrentRow.Index).Value, TextEdit19.Text, CSToDate, False)
                Else
                    LabelControl22.Text = GetSingleItemStock(DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value, DataGridView1.Item("itemcodecol", DataGridView1.CurrentRow.Index).Value, False)
                End If
                LabelControl35.Text = GetLastPrice(SupplierID, DataGridView1.Item("itemidcol", DataGridView1.CurrentRow.Index).Value, "Purchase")

                ' Without purchase item descriptions, focus goes straight to the quantity cell and
                ' any earlier description is cleared. With them, panel GroupControl10 is shown
                ' level with the editor, and ComboBoxEdit18 is preloaded with the line's current
                ' description.
                If UsePurItemDesc = False Then
                    DataGridView1.CurrentCell = DataGridView1.Item("qtyCol", DataGridView1.CurrentRow.Index)
                    DataGridView1.Item("descriptioncol", DataGridView1.CurrentRow.Index).Value = ""
                Else
                    GroupControl10.Visible = True
                    GroupControl10.Top = TextEdit19.Top
                    ComboBoxEdit18.Text = DataGridView1.Item("descriptioncol", DataGridView1.CurrentRow.Index).Value
                    ComboBoxEdit18.Focus()
                End If

                ItemMasterDataGridView.Visible = False

                'to change price as selected supplier price group
                Dim connectionString As String = ConfigurationManager.AppSettings("MyConnectionString")
                ' The Using block disposes the connection on every exit, including the Exit Sub
                ' for a missing row. The row must match id, code, name and company together; if
                ' any of these no longer agrees, the error branch below is taken.
                Using cn As New SqlConnection(connectionString)
                    cn.Open()
                    Dim selstr As String = "SELECT * FROM Itemmaster WHERE itemid=@itemid and itemcode=@itemcode and itemname=@itemname and  CompID =@compid"
                    Dim cmdsel As New SqlCommand(selstr, cn)
                    cmdsel.Parameters.AddWithValue("@itemid", DataGridView1.Item("itemidcol", DataGridView1.CurrentRow.Index).Value)
                    cmdsel.Parameters.AddWithValue("@itemcode", Convert.ToString(DataGridView1.Item("itemcodecol", DataGridView1.CurrentRow.Index).Value))
                    cmdsel.Parameters.AddWithValue("@itemname", Convert.ToString(DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value))
                    cmdsel.Parameters.AddWithValue("@compid", MyCompanyID)
                    Dim drsel As SqlDataReader = cmdsel.ExecuteReader
                    If drsel.HasRows = True Then
                        drsel.Read()
                        ' The two ids differ only when the line now holds a different item than
                        ' before. Re-picking the same item keeps the existing quantity unit, price
                        ' unit, price, free quantity and discount, and refreshes only the unit and
                        ' tax fields further down.
                        If DataGridView1.Item("olditemidcol", DataGridView1.CurrentRow.Index).Value <> DataGridView1.Item("itemidcol", DataGridView1.CurrentRow.Index).Value Then
                            DataGridView1.Item("qtyunitcol", DataGridView1.CurrentRow.Index).Value = drsel.Item("purper")
                            DataGridView1.Item("priceunitcol", DataGridView1.CurrentRow.Index).Value = drsel.Item("purper")

                            ' Price source: a non-empty PriceGrp uses that group's price for the
                            ' item and falls back to the item's purchaserate. Otherwise the
                            ' supplier's pricetype in partymast picks purchaserate, salesrate or
                            ' mrp. Each price is formatted with CSGenDecNos.
                            If Not PriceGrp = "" Then
                                'Supplier or Cusotmer Price Group
                                Dim selstr1 As String = "SELECT price FROM purpricegroup WHERE groupname=@groupname and itemid=@itemid and itemcode=@itemcode and itemname=@itemname and  CompID =@compid"
                                Dim cmdsel1 As New SqlCommand(selstr1, cn)
                                cmdsel1.Parameters.AddWithValue("@groupname", Convert.ToString(PriceGrp))
                                cmdsel1.Parameters.AddWithValue("@itemid", Me.DataGridView1.Item("itemidcol", Me.DataGridView1.CurrentRow.Index).Value)
                                cmdsel1.Parameters.AddWithValue("@itemcode", Convert.ToString(Me.DataGridView1.Item("itemcodecol", Me.DataGridView1.CurrentRow.Index).Value))
                                cmdsel1.Parameters.AddWithValue("@itemname", Convert.ToString(Me.DataGridView1.Item("itemnamecol", Me.DataGridView1.CurrentRow.Index).Value))
                                cmdsel1.Parameters.AddWithValue("@compid", MyCompanyID)
                                Dim drsel1 As SqlDataReader = cmdsel1.ExecuteReader
                                If drsel1.HasRows = True Then
                                    drsel1.Read()
                                    DataGridView1.Item("pricecol", DataGridView1.CurrentRow.Index).Value = Format(drsel1.Item("price"), CSGenDecNos)
                                Else
                                    DataGridView1.Item("pricecol", DataGridView1.CurrentRow.Index).Value = Format(drsel.Item("purchaserate"), CSGenDecNos)
                                End If
                            Else

                                ' This command and the price group query run on cn while drsel is
                                ' still open, because drsel is read again after them.
                                ' CloseConnection ties the closing of cn to the closing of this
                                ' reader.
                                Dim pricestr As String = "SELECT pricetype FROM partymast WHERE partyid=" & SupplierID & ""
                                Dim pricecmd3 As New SqlCommand(pricestr, cn)
                                Dim pricedr3 As SqlDataReader = pricecmd3.ExecuteReader(CommandBehavior.CloseConnection)
                                If pricedr3.HasRows = True Then
                                    pricedr3.Read()
                                    ' A pricetype other than the three listed leaves pricecol
                                    ' unchanged. A supplier with no partymast row gets
                                    ' purchaserate.
                                    If pricedr3.Item("pricetype") = "Purchase Price" Then
                                        DataGridView1.Item("pricecol", DataGridView1.CurrentRow.Index).Value = Format(drsel.Item("purchaserate"), CSGenDecNos)
                                    ElseIf pricedr3.Item("pricetype") = "Sales Price" Then
                                        DataGridView1.Item("pricecol", DataGridView1.CurrentRow.Index).Value = Format(drsel.Item("salesrate"), CSGenDecNos)
                                    ElseIf pricedr3.Item("pricetype") = "MRP Price" Then
                                        DataGridView1.Item("pricecol", DataGridView1.CurrentRow.Index).Value = Format(drsel.Item("mrp"), CSGenDecNos)
                                    End If
                                Else
                                    DataGridView1.Item("pricecol", DataGridView1.CurrentRow.Index).Value = Format(drsel.Item("purchaserate"), CSGenDecNos)
                                End If
                            End If
                            ' A new item starts with zero free quantity. Its discount is the
                            ' supplier's SupDisPer when UsePartyDisPer is set, otherwise the
                            ' item's own disper.
                            DataGridView1.Item("freecol", DataGridView1.CurrentRow.Index).Value = 0
                            If UsePartyDisPer = True Then
                                DataGridView1.Item("discol", DataGridView1.CurrentRow.Index).Value = SupDisPer
                            Else
                                DataGridView1.Item("discol", DataGridView1.CurrentRow.Index).Value = drsel.Item("disper")
                            End If

                        End If

                        ' These unit, decimal and tax fields are refreshed on every successful
                        ' commit, whether or not the item changed.
                        DataGridView1.Item("mainunitcol", DataGridView1.CurrentRow.Index).Value = drsel.Item("mainunit")
                        DataGridView1.Item("innerunitcol", DataGridView1.CurrentRow.Index).Value = drsel.Item("innerunit")
                        DataGridView1.Item("unitnoscol", DataGridView1.CurrentRow.Index).Value = drsel.Item("unitnos")
                        DataGridView1.Item("decplacecol", DataGridView1.CurrentRow.Index).Value = drsel.Item("decimal")
                        DataGridView1.Item("unittypecol", DataGridView1.CurrentRow.Index).Value = drsel.Item("unittype")
                        DataGridView1.Item("purpercol", DataGridView1.CurrentRow.Index).Value = drsel.Item("purper")
                        ' With purchase tax off, the line is forced to "0.00" VAT and an "Exempt"
                        ' duty type, whatever the item master holds.
                        If UsePurchaseTax = True Then
                            DataGridView1.Item("vatpercol", DataGridView1.CurrentRow.Index).Value = drsel.Item("vatper")
                            DataGridView1.Item("dutytypecol", DataGridView1.CurrentRow.Index).Value = drsel.Item("dutytype")
                        Else
                            DataGridView1.Item("vatpercol", DataGridView1.CurrentRow.Index).Value = "0.00"
                            DataGridView1.Item("dutytypecol", DataGridView1.CurrentRow.Index).Value = "Exempt"
                        End If

                        ' The masks on TextEdit20 and TextEdit21 follow the item's decimal places
                        ' through TextMask, while TextEdit22 and TextEdit23 are fixed at 2.
                        TextEdit20.Properties.Mask.EditMask = TextMask(drsel.Item("decimal"))
                        TextEdit21.Properties.Mask.EditMask = TextMask(drsel.Item("decimal"))
                        TextEdit22.Properties.Mask.EditMask = TextMask(2)
                        TextEdit23.Properties.Mask.EditMask = TextMask(2)
                    Else
                        ' With no matching item master row, focus returns to the line's item name
                        ' cell and Timer1 and the status label are shut off before leaving. The
                        ' code, name and id already written stay on the line.
                        MsgBox("Please RESTORE THIS ITEM AGAIN IN ITEM MASTER..!!", MsgBoxStyle.Critical, "CURREPT IN ITEM MASTER..!?")
                        DataGridView1.CurrentCell = DataGridView1.Item("itemnameCol", DataGridView1.CurrentRow.Index)
                        Timer1.Enabled = False
                        ToolStripStatusLabel1.Visible = False
                        Exit Sub
                    End If
                End Using

                ' Reached only after a successful commit; it turns off Timer1 and the status
                ' label, which the duplicate branch may have left on.
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
                ItemMasterDataGridView.Visible = False
            End If
        End If
    End Sub
    ''' <summary>
    ''' Each typed character is replaced by what TCase returns for that character and the editor's
    ''' current text.
    ''' </summary>
    Private Sub TextEdit19_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit19.KeyPress
        e.KeyChar = TCase(e.KeyChar, TextEdit19.Text)
    End Sub
    ''' <summary>
    ''' Every text change shows the lookup and reloads EasyaccountDataSet.ItemMaster for MyCompanyID
    ''' and CurAcYear. The query comes from three tests. CSUseItemFilter selects the FillByF
    ''' variants, which also pass "Purchase Order" twice. A non-blank item code on the current line
    ''' restricts results to that code. Non-blank text selects the Like variant that takes the text.
    ''' Example: filter off, code blank, "bol" typed: FillByItemNameLike with "bol". A failed fill
    ''' only shows its message.
    ''' </summary>
    Private Sub TextEdit19_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit19.TextChanged
        ItemMasterDataGridView.Visible = True
        With DataGridView1
            If CSUseItemFilter = False Then
                ' Trim turns an empty code cell into "", so a line with no code yet uses the
                ' name-only queries.
                If Trim(.Item("itemcodecol", .CurrentRow.Index).Value) = "" Then
                    If Trim(TextEdit19.Text) = "" Then
                        Try
                            Me.TAItemMaster.FillByItemName(EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear)
                        Catch ex As Exception
                            MessageBox.Show(ex.Message)
                        End Try
                    Else
                        Try
                            Me.TAItemMaster.FillByItemNameLike(EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, TextEdit19.Text)
                        Catch ex As Exception
                            MessageBox.Show(ex.Message)
                        End Try
                    End If
                Else
                    If Trim(TextEdit19.Text) = "" Then
                        Try
                            Me.TAItemMaster.FillByItemCodeName(EasyaccountDataSet.ItemMaster, MyCompanyID, .Item("Itemcodecol", .CurrentRow.Index).Value, CurAcYear)
                        Catch ex As Exception
                            MessageBox.Show(ex.Message)
                        End Try
                    Else
                        Try
                            Me.TAItemMaster.FillByItemCodeNameLike(EasyaccountDataSet.ItemMaster, MyCompanyID, .Item("itemcodecol", .CurrentRow.Index).Value, CurAcYear, TextEdit19.Text)
                        Catch ex As Exception
                            MessageBox.Show(ex.Message)
                        End Try
                    End If
                End If
            Else
                If Trim(.Item("itemcodecol", .CurrentRow.Index).Value) = "" Then
                    If Trim(TextEdit19.Text) = "" Then
                        Try
                            Me.TAItemMaster.FillByFItemName(EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, "Purchase Order", "Purchase Order")
                        Catch ex As Exception
                            MessageBox.Show(ex.Message)
                        End Try
                    Else
                        Try
                            Me.TAItemMaster.FillByFItemNameLike(EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, TextEdit19.Text, "Purchase Order", "Purchase Order")
                        Catch ex As Exception
                            MessageBox.Show(ex.Message)
                        End Try
                    End If
                Else
                    If Trim(TextEdit19.Text) = "" Then
                        Try
                            Me.TAItemMaster.FillByFItemCodeItemName(EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, .Item("Itemcodecol", .CurrentRow.Index).Value, "Purchase Order", "Purchase Order")
                        Catch ex As Exception
                            MessageBox.Show(ex.Message)
                        End Try
                    Else
                        Try
                            Me.TAItemMaster.FillByFItemCodeItemNameLike(EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, .Item("Itemcodecol", .CurrentRow.Index).Value, TextEdit19.Text, "Purchase Order", "Purchase Order")
                        Catch ex As Exception
                            MessageBox.Show(ex.Message)
                        End Try
                    End If
                End If
            End If
        End With
    End Sub
    ''' <summary>
    ''' Each typed character is replaced by what TCase returns for that character and the code
    ''' editor's text.
    ''' </summary>
    Private Sub TextEdit18_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit18.KeyPress
        e.KeyChar = TCase(e.KeyChar, TextEdit18.Text)
    End Sub
    ''' <summary>
    ''' Up and Down set ItemMasterGridIDX to 1 and move into the lookup when it has rows. On Enter
    ''' or Tab, a blank code moves on to the line's item name cell without any check. A non-blank
    ''' code is taken from the lookup's current row. An empty lookup clears the editor, shows the
    ''' status message with Timer1 running and keeps focus here.
    ''' </summary>
    Private Sub TextEdit18_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit18.KeyDown
        If e.KeyCode = 38 Or e.KeyCode = 40 Then
            If ItemMasterDataGridView.RowCount > 0 Then
                ItemMasterGridIDX = 1
                ItemMasterDataGridView.Focus()
            Else
                TextEdit18.Focus()
            End If
        End If
        If e.KeyCode = 13 Or e.KeyCode = 9 Then
            If Trim(TextEdit18.Text) = "" Then
                DataGridView1.CurrentCell = DataGridView1.Item("ItemNameCol", DataGridView1.CurrentRow.Index)
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
                Exit Sub
            End If
            If ItemMasterDataGridView.RowCount > 0 Then
                ' The code comes from the lookup's current row, so a partial code typed here is
                ' replaced by the selected item's full code before moving to the name cell.
                TextEdit18.Text = ItemMasterDataGridView.Item("ItemCodeCol1", ItemMasterDataGridView.CurrentRow.Index).Value
                DataGridView1.CurrentCell = DataGridView1.Item("ItemNameCol", DataGridView1.CurrentRow.Index)
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
            Else
                TextEdit18.Text = ""
                ToolStripStatusLabel1.Text = "Please Select ITEM CODE..!!"
                Timer1.Enabled = True
                MsgBox(ToolStripStatusLabel1.Text, MsgBoxStyle.Information, "ITEM CODE..!?")
                TextEdit18.Focus()
            End If
        End If
    End Sub
End Class
