' Item selection for the purchase bill's line grid (DataGridView1) runs through two editors:
' TextEdit18 takes the item code and TextEdit19 the item name, while DGVItemMaster shows the
' matching item master rows. Each change to the name text refills the ItemMaster table of
' EasyaccountDataSet, with the query chosen from the item filter setting, the code already on the
' current line, and whether any text was typed. Up or Down in either editor moves focus into the
' lookup grid and records which editor sent it in ItemMasterGridIDX. Enter or Tab on the code
' copies the highlighted code and moves to the name column. Enter or Tab on the name writes the
' highlighted item into the current line, refuses a duplicate, shows stock and last price, then
' reads Itemmaster to fill price, units and tax; a blank name can instead end item entry and move
' to DataGridView2.
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports System.Configuration

Partial Public Class PurchaseBillCash
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Name editor keys: Up or Down hands focus to the lookup grid only when it has rows, and
    ''' stores 2 where the code editor stores 1, so the two senders can be told apart.
    ''' </summary>
    Private Sub TextEdit19_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit19.KeyDown
        If e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down Then
            If DGVItemMaster.RowCount > 0 Then
                ItemMasterGridIDX = 2
                DGVItemMaster.Focus()
            Else
                TextEdit19.Focus()
            End If
        End If

        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' A blank name on Enter or Tab is the way to finish item entry. It is offered only
            ' when the grid has more than one row, so a bill with no other line can't be closed
            ' this way.
            If Trim(TextEdit19.Text) = "" Then
                If DataGridView1.RowCount > 1 Then

                    Dim Ans As MsgBoxResult = MsgBox("Are You FINISHED ITEM SELECTION..!!", MsgBoxStyle.YesNo, "FINISH..?!")
                    If Ans = MsgBoxResult.Yes Then

                        ' On Yes the current line, whose name was left blank, is removed. For
                        ' example, with three rows the grid is left with two.
                        DataGridView1.Rows.RemoveAt(DataGridView1.CurrentRow.Index)
                        ' Clearing the current cell keeps focus and editing off the line grid
                        ' before moving on to the add/less grid.
                        DataGridView1.CurrentCell = Nothing

                        ' Row 0 must exist before its addlesscol cell is made current two steps
                        ' below; on an empty DataGridView2 that lookup would throw.
                        If DataGridView2.RowCount = 0 Then
                            DataGridView2.Rows.Add()
                        End If

                        ' The flag is cleared before the current cell moves, so anything that
                        ' reacts to that move sees False.
                        DataLoadDGV2 = False
                        DataGridView2.CurrentCell = DataGridView2.Item("addlesscol", 0)

                        DGVItemMaster.Visible = False
                    Else
                        TextEdit19.Focus()
                        Exit Sub

                    End If
                Else
                    TextEdit19.Focus()
                    Exit Sub

                End If

            ElseIf DGVItemMaster.RowCount > 0 Then

                ' The editor takes the highlighted lookup name, not the partial text typed. The
                ' line's old code and name are saved first so a rejected duplicate can be put
                ' back.
                TextEdit19.Text = DGVItemMaster.Item("ItemnameCol1", DGVItemMaster.CurrentRow.Index).Value
                Dim PrevItemCode As Object = DataGridView1.Item("itemcodecol", DataGridView1.CurrentRow.Index).Value
                Dim PrevItemName As Object = DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value
                DataGridView1.Item("itemcodecol", DataGridView1.CurrentRow.Index).Value = DGVItemMaster.Item("ItemCodeCol1", DGVItemMaster.CurrentRow.Index).Value
                DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value = DGVItemMaster.Item("ItemnameCol1", DGVItemMaster.CurrentRow.Index).Value

                ' The duplicate check runs only when the grid holds more than one line. Lines
                ' match when both the item code and the item name agree. On a match, the line gets
                ' back its code and name and the handler returns before itemidcol, stock or price are
                ' filled in.
                If DataGridView1.RowCount > 1 Then
                    For i As Integer = 0 To DataGridView1.RowCount - 1
                        ' The column-1 cell of row i has RowIndex i, so this skips only the
                        ' current line. The values are compared as Object with =, so VB late
                        ' binding does the comparison.
                        If DataGridView1.CurrentRow.Index <> DataGridView1.Item(1, i).RowIndex Then
                            If DataGridView1.Item("itemcodecol", i).Value = DataGridView1.Item("itemcodecol", DataGridView1.CurrentRow.Index).Value Then
                                If DataGridView1.Item("itemnamecol", i).Value = DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value Then
                                    ToolStripStatusLabel1.Text = "Already Selected this ITEM NAME..! Not able to Select Same Again..!!"
                                    Timer1.Enabled = True
                                    ErrorProvider1.SetError(TextEdit19, "Already Selected this ITEM NAME..! Not able to Select Same Again..!!")
                                    MessageBox.Show("Already Selected this ITEM NAME..! Not able to Select Same Again..!!", "WRONG  SELECTION..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                    DataGridView1.Item("itemcodecol", DataGridView1.CurrentRow.Index).Value = PrevItemCode
                                    DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value = PrevItemName
                                    TextEdit19.Text = ""
                                    TextEdit19.Focus()
                                    Exit Sub
                                End If
                            End If
                        End If
                    Next
                End If

                ' The item id is written only after the duplicate check has passed. A zero
                ' purchase-order id marks the line as not drawn from an order.
                DataGridView1.Item("itemidcol", DataGridView1.CurrentRow.Index).Value = DGVItemMaster.Item("itemidcol1", DGVItemMaster.CurrentRow.Index).Value
                DataGridView1.Item("purordidcol", DataGridView1.CurrentRow.Index).Value = 0
                ' Stock comes from one of two lookups. The multi-stock path passes the item id,
                ' the chosen name and CSToDate; the single-stock path passes the line's name and
                ' code.
                If Not IsSingleStkSystem Then
                    LabelControl29.Text = GetCurStock(DGVItemMaster.Item("itemidcol1", DGVItemMaster.CurrentRow.Index).Value, TextEdit19.Text, CSToDate, False)
                Else
                    LabelControl29.Text = GetSingleItemStock(DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value, DataGridView1.Item("itemcodecol", DataGridView1.CurrentRow.Index).Value, False)
                End If
                ' The last price shown is looked up for the current SupplierID and the new item
                ' id, with the "Purchase" type.
                LabelControl35.Text = GetLastPrice(SupplierID, DataGridView1.Item("itemidcol", DataGridView1.CurrentRow.Index).Value, "Purchase")
                '---- Changes code for description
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

                ' The Using block closes the connection on every way out, including the Exit Sub
                ' taken when the item is not found.
                Dim MyConString As String = ConfigurationManager.AppSettings("MyConnectionString")
                Using MyCon As New SqlClient.SqlConnection(MyConString)
                    MyCon.Open()

                    With DataGridView1
                        ' The row must match id, code, name and company together. Any mismatch
                        ' falls through to the item-master error below instead of loading a
                        ' partial match.
                        Dim SearchStr As String = "SELECT * FROM Itemmaster WHERE itemid=@itemid and itemcode=@itemcode and itemname=@itemname and  CompID =@compid"
                        Dim command As New SqlClient.SqlCommand(SearchStr, MyCon)
                        command.Parameters.AddWithValue("@itemid", .Item("itemidcol", .CurrentRow.Index).Value)
                        command.Parameters.AddWithValue("@itemcode", .Item("itemcodecol", .CurrentRow.Index).Value)
                        command.Parameters.AddWithValue("@itemname", .Item("itemnamecol", .CurrentRow.Index).Value)
                        command.Parameters.AddWithValue("@compid", MyCompanyID)
                        Dim reader As SqlClient.SqlDataReader = command.ExecuteReader

                        If reader.HasRows Then
                            reader.Read()

                            ' Free quantity, discount, godown and price are reset only when the
                            ' item id differs from olditemidcol. For example, olditemidcol 15 and
                            ' a new itemid 15 skip this block, so user-edited price and discount
                            ' survive, while units and tax below are still refreshed.
                            If .Item("olditemidcol", .CurrentRow.Index).Value <> .Item("itemidcol", .CurrentRow.Index).Value Then
                                .Item("freecol", .CurrentRow.Index).Value = 0
                                .Item("isdescselectedcol", .CurrentRow.Index).Value = "False"
                                ' The discount is the supplier-wide SupDisPer when party discounts
                                ' are in use; otherwise it is the item's own disper.
                                If UsePartyDisPer Then
                                    .Item("discol", .CurrentRow.Index).Value = SupDisPer
                                Else
                                    .Item("discol", .CurrentRow.Index).Value = reader.Item("disper")
                                End If

                                ' A blank godown becomes id 0 with an empty name. A godown already
                                ' chosen is kept even when the item changes.
                                If Trim(.Item("godidcol", .CurrentRow.Index).Value) = "" Then
                                    .Item("godidcol", .CurrentRow.Index).Value = 0
                                    .Item("godnamecol", .CurrentRow.Index).Value = ""
                                End If

                                ' A price group other than "None" takes the group's price from
                                ' purpricegroup and falls back to the item's purchaserate when the
                                ' group has no row for the item.
                                If PriceGrp <> "None" Then
                                    Dim cmdstring As String = "SELECT price FROM purpricegroup WHERE groupname=@groupname and itemid=@itemid and itemcode=@itemcode and itemname=@itemname and  CompID =@compid"
                                    Dim cmd As New SqlClient.SqlCommand(cmdstring, MyCon)
                                    cmd.Parameters.AddWithValue("@groupname", PriceGrp)
                                    cmd.Parameters.AddWithValue("@itemid", .Item("itemidcol", .CurrentRow.Index).Value)
                                    cmd.Parameters.AddWithValue("@itemcode", .Item("itemcodecol", .CurrentRow.Index).Value)
                                    cmd.Parameters.AddWithValue("@itemname", .Item("itemnamecol", .CurrentRow.Index).Value)
                                    cmd.Parameters.AddWithValue("@compid", MyCompanyID)
                                    Dim rd As SqlClient.SqlDataReader = cmd.ExecuteReader

                                    If rd.HasRows Then
                                        rd.Read()
                                        ' Prices are stored as text formatted with CSGenDecNos,
                                        ' not as numbers.
                                        .Item("pricecol", .CurrentRow.Index).Value = Format(rd.Item("price"), CSGenDecNos)
                                    Else
                                        .Item("pricecol", .CurrentRow.Index).Value = Format(reader.Item("purchaserate"), CSGenDecNos)
                                    End If
                                Else
                                    ' Without a price group, the supplier's pricetype in partymast
                                    ' picks purchaserate, salesrate or mrp from the item row. A
                                    ' missing party row means purchaserate. Any other pricetype
                                    ' value leaves pricecol unchanged.
                                    Dim cmdpt As New SqlClient.SqlCommand("SELECT pricetype FROM partymast WHERE partyid=" & SupplierID, MyCon)
                                    ' CommandBehavior.CloseConnection ties MyCon's lifetime to
                                    ' this reader, so closing the reader also closes the
                                    ' connection.
                                    Dim rdpt As SqlClient.SqlDataReader = cmdpt.ExecuteReader(CommandBehavior.CloseConnection)
                                    If rdpt.HasRows Then
                                        rdpt.Read()
                                        If rdpt.Item("pricetype") = "Purchase Price" Then
                                            .Item("pricecol", .CurrentRow.Index).Value = Format(reader.Item("purchaserate"), CSGenDecNos)
                                        ElseIf rdpt.Item("pricetype") = "Sales Price" Then
                                            .Item("pricecol", .CurrentRow.Index).Value = Format(reader.Item("salesrate"), CSGenDecNos)
                                        ElseIf rdpt.Item("pricetype") = "MRP Price" Then
                                            .Item("pricecol", .CurrentRow.Index).Value = Format(reader.Item("mrp"), CSGenDecNos)
                                        End If
                                    Else
                                        .Item("pricecol", .CurrentRow.Index).Value = Format(reader.Item("purchaserate"), CSGenDecNos)
                                    End If
                                End If
                            End If

                            ' Unit fields are refreshed on every selection, even for the same
                            ' item. purper feeds the quantity unit, the price unit and purpercol
                            ' alike.
                            .Item("qtyunitcol", .CurrentRow.Index).Value = reader.Item("purper")
                            .Item("priceunitcol", .CurrentRow.Index).Value = reader.Item("purper")
                            .Item("mainunitcol", .CurrentRow.Index).Value = reader.Item("mainunit")
                            .Item("innerunitcol", .CurrentRow.Index).Value = reader.Item("innerunit")
                            .Item("unitnoscol", .CurrentRow.Index).Value = reader.Item("unitnos")
                            .Item("decplacecol", .CurrentRow.Index).Value = reader.Item("decimal")
                            .Item("unittypecol", .CurrentRow.Index).Value = reader.Item("unittype")
                            .Item("purpercol", .CurrentRow.Index).Value = reader.Item("purper")
                            ' With purchase tax off, every line gets VAT "0.00" and duty type
                            ' "Exempt", whatever the item master holds.
                            If UsePurchaseTax = True Then
                                .Item("vatpercol", .CurrentRow.Index).Value = reader.Item("vatper")
                                .Item("dutytypecol", .CurrentRow.Index).Value = reader.Item("dutytype")
                            Else
                                .Item("vatpercol", .CurrentRow.Index).Value = "0.00"
                                .Item("dutytypecol", .CurrentRow.Index).Value = "Exempt"
                            End If

                            ' Both entry editors take their edit mask from the item's decimal
                            ' places via TextMask, so their precision follows the selected item.
                            TextEdit20.Properties.Mask.EditMask = TextMask(reader.Item("decimal"))
                            TextEdit21.Properties.Mask.EditMask = TextMask(reader.Item("decimal"))
                        Else
                            ' With no matching Itemmaster row, the user is told to restore the
                            ' item and the cursor goes back to the name cell. The code, name and
                            ' id already written to the line stay in place.
                            MsgBox("Please RESTORE THIS ITEM AGAIN IN ITEM MASTER..!!", MsgBoxStyle.Critical, "CURREPT IN ITEM MASTER..!?")
                            DataGridView1.CurrentCell = DataGridView1.Item("itemnameCol", DataGridView1.CurrentRow.Index)
                            Timer1.Enabled = False
                            ToolStripStatusLabel1.Visible = False
                            Exit Sub
                        End If
                    End With
                End Using

                ' Timer1 runs while a status message is shown, so it is stopped together with
                ' hiding the label once the line is filled.
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False

                DGVItemMaster.Visible = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Each typed character is replaced by what TCase returns for it, given the text already in the
    ''' editor.
    ''' </summary>
    Private Sub TextEdit19_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit19.KeyPress
        e.KeyChar = TCase(e.KeyChar, TextEdit19.Text)
    End Sub

    ''' <summary>
    ''' Any name text change shows the lookup grid and refills ItemMaster through one of eight
    ''' adapter queries. With the item filter on, ComboBoxEdit11's text and "Purchase" are added. An
    ''' empty code on the line searches by name only; a code narrows to that code. Empty text loads
    ''' the full list; otherwise the "Like" variant uses the text. Column names differ in case,
    ''' which the grid's name lookup ignores.
    ''' </summary>
    Private Sub TextEdit19_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit19.TextChanged
        DGVItemMaster.Visible = True
        With DataGridView1
            If CSUseItemFilter = False Then
                If Trim(.Item("itemcodecol", .CurrentRow.Index).Value) = "" Then
                    If Trim(TextEdit19.Text) = "" Then
                        Try
                            TAItemMaster.FillByItemName(EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear)
                        Catch ex As Exception
                            ' A failed fill is only shown as a message; no state is changed, so
                            ' the user can keep typing.
                            MessageBox.Show(ex.Message)
                        End Try
                    Else
                        Try
                            TAItemMaster.FillByItemNameLike(EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, TextEdit19.Text)
                        Catch ex As Exception
                            MessageBox.Show(ex.Message)
                        End Try
                    End If
                Else
                    If Trim(TextEdit19.Text) = "" Then
                        Try
                            TAItemMaster.FillByItemCodeName(EasyaccountDataSet.ItemMaster, MyCompanyID, .Item("Itemcodecol", .CurrentRow.Index).Value, CurAcYear)
                        Catch ex As Exception
                            MessageBox.Show(ex.Message)
                        End Try
                    Else
                        Try
                            TAItemMaster.FillByItemCodeNameLike(EasyaccountDataSet.ItemMaster, MyCompanyID, .Item("itemcodecol", .CurrentRow.Index).Value, CurAcYear, TextEdit19.Text)
                        Catch ex As Exception
                            MessageBox.Show(ex.Message)
                        End Try
                    End If
                End If
            Else
                If Trim(.Item("itemcodecol", .CurrentRow.Index).Value) = "" Then
                    If Trim(TextEdit19.Text) = "" Then
                        Try
                            TAItemMaster.FillByFItemName(EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, ComboBoxEdit11.Text, "Purchase")
                        Catch ex As Exception
                            MessageBox.Show(ex.Message)
                        End Try
                    Else
                        Try
                            TAItemMaster.FillByFItemNameLike(EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, TextEdit19.Text, ComboBoxEdit11.Text, "Purchase")
                        Catch ex As Exception
                            MessageBox.Show(ex.Message)
                        End Try
                    End If
                Else
                    If Trim(TextEdit19.Text) = "" Then
                        Try
                            TAItemMaster.FillByFItemCodeItemName(EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, .Item("Itemcodecol", .CurrentRow.Index).Value, ComboBoxEdit11.Text, "Purchase")
                        Catch ex As Exception
                            MessageBox.Show(ex.Message)
                        End Try
                    Else
                        Try
                            TAItemMaster.FillByFItemCodeItemNameLike(EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, .Item("Itemcodecol", .CurrentRow.Index).Value, TextEdit19.Text, ComboBoxEdit11.Text, "Purchase")
                        Catch ex As Exception
                            MessageBox.Show(ex.Message)
                        End Try
                    End If
                End If
            End If
        End With
    End Sub


    '=============

    Private Sub TextEdit18_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit18.KeyPress
        ' Same character handling as the name editor, using TCase on the code text.
        e.KeyChar = TCase(e.KeyChar, TextEdit18.Text)
    End Sub


    ''' <summary>
    ''' Code editor keys: Up or Down stores 1 in ItemMasterGridIDX before handing focus to a
    ''' non-empty lookup grid.
    ''' </summary>
    Private Sub TextEdit18_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit18.KeyDown
        If e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down Then
            If DGVItemMaster.RowCount > 0 Then
                ItemMasterGridIDX = 1
                DGVItemMaster.Focus()
            Else
                TextEdit18.Focus()
            End If
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' A blank code is allowed: focus moves to the name column with no code, and the name
            ' search then runs without a code filter.
            If Trim(TextEdit18.Text) = "" Then
                DataGridView1.CurrentCell = DataGridView1.Item("ItemNameCol", DataGridView1.CurrentRow.Index)
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
            ElseIf DGVItemMaster.RowCount > 0 Then
                ' The code comes from the highlighted lookup row, not the typed text. For example,
                ' typing "AB" with "AB12" highlighted sets the editor to "AB12".
                TextEdit18.Text = DGVItemMaster.Item("ItemCodeCol1", DGVItemMaster.CurrentRow.Index).Value
                DataGridView1.CurrentCell = DataGridView1.Item("ItemNameCol", DataGridView1.CurrentRow.Index)
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
            Else
                ' A code typed with no lookup matches is cleared and reported in three ways: the
                ' status label (with the timer started), a message box, and focus kept on the code
                ' editor.
                TextEdit18.Text = ""
                ToolStripStatusLabel1.Text = "Please Select ITEM CODE..!!"
                Timer1.Enabled = True
                MsgBox("Please Select ITEM CODE..!!", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "ITEM CODE..!?")
                TextEdit18.Focus()
                Exit Sub

            End If
        End If
    End Sub

End Class
