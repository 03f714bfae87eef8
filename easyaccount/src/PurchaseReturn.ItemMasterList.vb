' Handles item entry on the purchase return form: it looks up items by code or name in a popup
' grid, filters that grid as text is typed, and copies the chosen item into the current row of
' DataGridView1. Typing in TextEdit19 refills either the item master list or, when DGVBills has
' rows, the supplier's bill-detail list. Arrow keys in TextEdit18 move focus into the list and set
' ItemMasterGridIDX to 1. Enter or Tab in DGVItemMaster then acts on that index: 1 takes the code,
' and 2 takes the name, checks for duplicates and reads stock, price, units and tax from the
' Itemmaster table. TextEdit20 and TextEdit21 get an edit mask from the item's decimal places,
' while TextEdit22 and TextEdit23 always get two.
Imports easyaccount.accountsdb
Imports DevExpress.XtraEditors
Imports System.Data.SqlClient
Imports System.Windows.Forms.RichTextBox
Imports System.Configuration

Partial Public Class PurchaseReturn
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Confirms a pick from DGVItemMaster. ItemMasterGridIDX decides what the pick means: at 1 only
    ''' the code is returned, and at 2 the whole row of DataGridView1 is filled. Any other value
    ''' does nothing.
    ''' </summary>
    Private Sub ItemMasterDataGridView_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGVItemMaster.KeyDown
        ' Only Enter or Tab with a highlighted list row is handled. Other keys keep the grid's
        ' default behaviour.
        If (e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab) AndAlso DGVItemMaster.CurrentRow IsNot Nothing Then
            If ItemMasterGridIDX = 1 Then
                TextEdit18.Text = DGVItemMaster("ItemCodeCol1", DGVItemMaster.CurrentRow.Index).Value
                ' In code mode the cursor moves on to the item name cell, where the name lookup
                ' happens next.
                DataGridView1.CurrentCell = DataGridView1("ItemNameCol", DataGridView1.CurrentRow.Index)
                ' Stopping Timer1 and hiding the status label clears any warning left from an
                ' earlier bad pick. The same pair recurs on every success path below.
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False

            ElseIf ItemMasterGridIDX = 2 Then

                ' The code and name are written into the row before the duplicate check, so the
                ' loop below compares the new values against the other rows.
                TextEdit19.Text = DGVItemMaster("ItemnameCol1", DGVItemMaster.CurrentRow.Index).Value
                DataGridView1("itemcodecol", DataGridView1.CurrentRow.Index).Value = DGVItemMaster("ItemCodeCol1", DGVItemMaster.CurrentRow.Index).Value
                DataGridView1("itemnamecol", DataGridView1.CurrentRow.Index).Value = DGVItemMaster("ItemnameCol1", DGVItemMaster.CurrentRow.Index).Value

                'CODE FOR DON,T SELECT SAME ITEM AGAIN AND AGAIN

                If DataGridView1.CurrentRow.Index >= 0 Then
                    ' The check runs for every row, the first included, against all other rows.
                    ' Columns 1 and 2 are compared by position, so reordering
                    ' the grid columns changes what counts as the same item.
                    For CX As Integer = 0 To DataGridView1.RowCount - 1

                        ' Rows are skipped by index, not by content. If rows 0 and 2 both hold
                        ' code A1 and name Bolt and row 2 is current, CX=0 matches both columns
                        ' and the pick is undone, while CX=2 is skipped. The same name under a
                        ' different code passes, because both columns must match.
                        If Not DataGridView1.CurrentRow.Index = DataGridView1(1, CX).RowIndex Then

                            If DataGridView1(1, CX).Value = DataGridView1(1, DataGridView1.CurrentRow.Index).Value Then
                                If DataGridView1(2, CX).Value = DataGridView1(2, DataGridView1.CurrentRow.Index).Value Then
                                    ' The warning goes to three places: the status label with
                                    ' Timer1 running, an ErrorProvider mark on TextEdit19, and a
                                    ' modal box.
                                    ToolStripStatusLabel1.Text = "Already Selected this ITEM NAME..! Not able to Select Same Again..!!"
                                    Timer1.Enabled = True
                                    ErrorProvider1.SetError(TextEdit19, "Already Selected this ITEM NAME..! Not able to Select Same Again..!!")
                                    MessageBox.Show("Already Selected this ITEM NAME..! Not able to Select Same Again..!!", "WRONG  SELECTION..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)

                                    ' The item ID is not yet written at this point, so clearing
                                    ' the code and name and leaving the sub keeps a duplicate from
                                    ' getting an ID, price or stock.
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

                ' The ID is written only after the duplicate check has passed.
                DataGridView1("itemidcol", DataGridView1.CurrentRow.Index).Value = DGVItemMaster("itemidcol1", DGVItemMaster.CurrentRow.Index).Value

                'FILL CURRENT STOCK

                If Not IsSingleStkSystem Then
                    ' The stock goes into LabelControl29. The multi-stock path keys on item ID,
                    ' the name in TextEdit19 and CSToDate. The single-stock path keys on the name
                    ' and code now in the row.
                    LabelControl29.Text = CurStockFunctions.GetCurStock(DGVItemMaster("itemidcol1", DGVItemMaster.CurrentRow.Index).Value, TextEdit19.Text, CSToDate, False)
                Else
                    LabelControl29.Text = SingleStock.GetSingleItemStock(CStr(DataGridView1("itemnamecol", DataGridView1.CurrentRow.Index).Value), CStr(DataGridView1("itemcodecol", DataGridView1.CurrentRow.Index).Value), False)
                End If

                'CODE FOR ITEM DESCRIPTION

                If Not CompSetModule.UseItemDescription Then
                    ' Without item descriptions, focus goes straight to the quantity cell. Any
                    ' description from an earlier item on this row is cleared so it does not carry
                    ' over.
                    DataGridView1.CurrentCell = DataGridView1("qtyCol", DataGridView1.CurrentRow.Index)
                    DataGridView1("descriptioncol", DataGridView1.CurrentRow.Index).Value = ""
                Else
                    ' With descriptions, the description panel is lined up with TextEdit19 and
                    ' pre-filled with the row's current description for editing.
                    GroupControl10.Visible = True
                    GroupControl10.Top = TextEdit19.Top
                    TextEdit29.Text = DataGridView1("descriptioncol", DataGridView1.CurrentRow.Index).Value
                    TextEdit29.Focus()
                End If

                ' The list is hidden before the database read, so it is also hidden when the
                ' lookup below fails and exits early.
                DGVItemMaster.Visible = False

                'FILL DETAILS FROM ITEMMASTER TO GRIDVIEW

                Dim connetionString As String = ConfigurationManager.AppSettings("MyConnectionString")
                Dim cnn As New SqlConnection(connetionString)

                Try
                    cnn.Open()
                    With DataGridView1

                        ' ID, code, name and company must all match. If the master record's code
                        ' or name no longer matches what the list showed, no row comes back and
                        ' the restore message below appears.
                        Dim sql = "SELECT * FROM Itemmaster WHERE itemid=@itemid and itemcode=@itemcode and itemname=@itemname and  CompID =@compid"
                        Dim cmd As New SqlCommand(sql, cnn)
                        cmd.Parameters.AddWithValue("@itemid", Convert.ToString(.Item("itemidcol", .CurrentRow.Index).Value))
                        cmd.Parameters.AddWithValue("@itemcode", Convert.ToString(.Item("itemcodecol", .CurrentRow.Index).Value))
                        cmd.Parameters.AddWithValue("@itemname", Convert.ToString(.Item("itemnamecol", .CurrentRow.Index).Value))
                        cmd.Parameters.AddWithValue("@compid", MyCompanyID)
                        Dim reader As SqlDataReader
                        reader = cmd.ExecuteReader()
                        If reader.HasRows() Then

                            reader.Read()
                            ' Pricing, unit quantities, godown defaults, free quantity and
                            ' discount are reset only when the ID differs from olditemidcol.
                            ' Picking the same item again keeps the values already typed on the
                            ' row, and only the unit and tax data below are refreshed.
                            If .Item("olditemidcol", .CurrentRow.Index).Value <> .Item("itemidcol", .CurrentRow.Index).Value Then

                                ' The quantity unit and price unit both start from the item's
                                ' purper value.
                                .Item("qtyunitcol", .CurrentRow.Index).Value = reader.Item("purper")
                                .Item("priceunitcol", .CurrentRow.Index).Value = reader.Item("purper")

                                ' A blank godown becomes ID 0 with an empty name. A godown already
                                ' chosen on the row is left alone.
                                If Trim(.Item("godidcol", .CurrentRow.Index).Value) = "" Then
                                    .Item("godidcol", .CurrentRow.Index).Value = 0

                                    .Item("godnamecol", .CurrentRow.Index).Value = ""
                                End If

                                ' Price precedence: a purpricegroup price for PriceGrp when one
                                ' exists, otherwise the item's purchaserate. Without a price
                                ' group, the supplier's pricetype picks the rate.
                                If PriceGrp <> "" Then
                                    Dim sql1 = "SELECT price FROM purpricegroup WHERE groupname=@groupname and itemid=@itemid and itemcode=@itemcode and itemname=@itemname and  CompID =@compid"
                                    Dim cmd1 As New SqlCommand(sql1, cnn)
                                    cmd1.Parameters.AddWithValue("@groupname", PriceGrp)
                                    cmd1.Parameters.AddWithValue("@itemid", Convert.ToString(.Item("itemidcol", .CurrentRow.Index).Value))
                                    cmd1.Parameters.AddWithValue("@itemcode", Convert.ToString(.Item("itemcodecol", .CurrentRow.Index).Value))
                                    cmd1.Parameters.AddWithValue("@itemname", Convert.ToString(.Item("itemnamecol", .CurrentRow.Index).Value))
                                    cmd1.Parameters.AddWithValue("@compid", MyCompanyID)
                                    Dim reader1 As SqlDataReader
                                    reader1 = cmd1.ExecuteReader()
                                    If reader1.HasRows() Then
                                        reader1.Read()
                                        .Item("pricecol", .CurrentRow.Index).Value = Format(reader1.Item("price"), CSGenDecNos)

                                    Else
                                        ' The group has no price for this item, so the item
                                        ' master's purchase rate is used.
                                        .Item("pricecol", .CurrentRow.Index).Value = Format(reader.Item("purchaserate"), CSGenDecNos)
                                    End If

                                Else
                                    Dim cmd3 As New SqlCommand("SELECT pricetype FROM partymast WHERE partyid=@partyid", cnn)
                                    cmd3.Parameters.AddWithValue("@partyid", SupplierID)
                                    Dim reader3 As SqlDataReader
                                    ' CommandBehavior.CloseConnection ties cnn to reader3. The
                                    ' Finally block disposes cnn in any case.
                                    reader3 = cmd3.ExecuteReader(CommandBehavior.CloseConnection)
                                    If reader3.HasRows() Then
                                        reader3.Read()
                                        ' For example, a supplier with pricetype "MRP Price" gets
                                        ' the item's mrp formatted with CSGenDecNos. A pricetype
                                        ' other than these three leaves pricecol unchanged.
                                        If reader3.Item("pricetype") = "Purchase Price" Then
                                            .Item("pricecol", .CurrentRow.Index).Value = Format(reader.Item("purchaserate"), CSGenDecNos)
                                        ElseIf reader3.Item("pricetype") = "Sales Price" Then
                                            .Item("pricecol", .CurrentRow.Index).Value = Format(reader.Item("salesrate"), CSGenDecNos)
                                        ElseIf reader3.Item("pricetype") = "MRP Price" Then
                                            .Item("pricecol", .CurrentRow.Index).Value = Format(reader.Item("mrp"), CSGenDecNos)
                                        End If
                                    Else

                                        ' An unknown SupplierID falls back to the purchase rate.
                                        .Item("pricecol", .CurrentRow.Index).Value = Format(reader.Item("purchaserate"), CSGenDecNos)
                                    End If
                                End If

                                ' Free quantity restarts at 0. The discount comes from the
                                ' supplier's SupDisPer when UsePartyDisPer is set, otherwise from
                                ' the item's disper.
                                .Item("freecol", .CurrentRow.Index).Value = 0
                                If UsePartyDisPer Then
                                    .Item("discol", .CurrentRow.Index).Value = SupDisPer
                                Else
                                    .Item("discol", .CurrentRow.Index).Value = reader.Item("disper")
                                End If
                            End If

                            ' These columns are refreshed on every successful lookup, changed item
                            ' or not, so the unit and decimal data always follow the master
                            ' record.
                            .Item("mainunitcol", .CurrentRow.Index).Value = reader.Item("mainunit")
                            .Item("innerunitcol", .CurrentRow.Index).Value = reader.Item("innerunit")
                            .Item("unitnoscol", .CurrentRow.Index).Value = reader.Item("unitnos")
                            .Item("decplacecol", .CurrentRow.Index).Value = reader.Item("decimal")
                            .Item("unittypecol", .CurrentRow.Index).Value = reader.Item("unittype")
                            .Item("purpercol", .CurrentRow.Index).Value = reader.Item("purper")
                            ' Without purchase tax, the row gets rate "0.00" and duty type
                            ' "Exempt" whatever the master holds.
                            If UsePurchaseTax Then
                                .Item("vatpercol", .CurrentRow.Index).Value = reader.Item("vatper")
                                .Item("dutytypecol", .CurrentRow.Index).Value = reader.Item("dutytype")
                            Else
                                .Item("vatpercol", .CurrentRow.Index).Value = "0.00"
                                .Item("dutytypecol", .CurrentRow.Index).Value = "Exempt"
                            End If
                            ' For example, an item with decimal 3 gets TextMask(3) on TextEdit20
                            ' and TextEdit21, while TextEdit22 and TextEdit23 stay at TextMask(2).
                            ' TextEdit20_GotFocus reapplies the same masks from decplacecol.
                            TextEdit20.Properties.Mask.EditMask = TextMask(reader.Item("decimal"))
                            TextEdit21.Properties.Mask.EditMask = TextMask(reader.Item("decimal"))
                            TextEdit22.Properties.Mask.EditMask = TextMask(2)
                            TextEdit23.Properties.Mask.EditMask = TextMask(2)

                        Else

                            ' No matching master row: the cursor goes back to the name cell. The
                            ' row keeps the code, name and ID written above. Exit Sub still runs
                            ' the Finally block.
                            MsgBox("Please RESTORE THIS ITEM AGAIN IN ITEM MASTER..!!", vbCritical, "CURREPT IN ITEM MASTER..!?")
                            DataGridView1.CurrentCell = DataGridView1("itemnameCol", DataGridView1.CurrentRow.Index)
                            Timer1.Enabled = False
                            ToolStripStatusLabel1.Visible = False
                            Exit Sub
                        End If

                    End With

                Finally

                    ' The Finally block runs on success, on the early Exit Sub and on any
                    ' exception. Exceptions are not caught here, so they reach the caller after
                    ' cnn is disposed.
                    If (Not cnn Is Nothing) Then
                        cnn.Dispose()
                    End If
                End Try

                ' Success path: the warning state is cleared and the list is hidden.
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
                DGVItemMaster.Visible = False
            End If
        End If

    End Sub

    ''' <summary>
    ''' Refills the popup list on each change of TextEdit19, so the list narrows as the user types a
    ''' name.
    ''' </summary>
    Private Sub TextEdit19_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit19.TextChanged

        'FILTER ITEMS TO TEXTEDIT19 VALUE WHEN TYPING

        If Not DGVBills.RowCount > 0 Then
            ' With no rows in DGVBills the list comes from the item master. Otherwise it comes
            ' from the supplier's purchase bill details.
            DGVItemMaster.Visible = True
            With DataGridView1
                ' Without CSUseItemFilter the plain fills use only company and CurAcYear. With it,
                ' the F variants also pass ComboBoxEdit12.Text and "Purchase Return".
                If Not CSUseItemFilter Then
                    ' A blank code on the row lists by name alone. A code already entered
                    ' restricts the list to that code. An empty TextEdit19 loads the full set, and
                    ' typed text uses the Like variant.
                    If Trim(.Item("itemcodecol", .CurrentRow.Index).Value) = "" Then
                        If Trim(TextEdit19.Text) = "" Then
                            Try
                                TAItemMaster.FillByItemName(EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear)
                            Catch ex As Exception
                                ' A failed fill is reported in a message box. Typing can continue,
                                ' and the list stays visible.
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
                                TAItemMaster.FillByFItemName(EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, ComboBoxEdit12.Text, "Purchase Return")
                            Catch ex As Exception
                                MessageBox.Show(ex.Message)
                            End Try
                        Else
                            Try
                                TAItemMaster.FillByFItemNameLike(EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, TextEdit19.Text, ComboBoxEdit12.Text, "Purchase Return")
                            Catch ex As Exception
                                MessageBox.Show(ex.Message)
                            End Try
                        End If
                    Else
                        If Trim(TextEdit19.Text) = "" Then
                            Try
                                TAItemMaster.FillByFItemCodeItemName(EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, .Item("Itemcodecol", .CurrentRow.Index).Value, ComboBoxEdit12.Text, "Purchase Return")
                            Catch ex As Exception
                                MessageBox.Show(ex.Message)
                            End Try
                        Else
                            Try
                                TAItemMaster.FillByFItemCodeItemNameLike(EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, .Item("Itemcodecol", .CurrentRow.Index).Value, TextEdit19.Text, ComboBoxEdit12.Text, "Purchase Return")
                            Catch ex As Exception
                                MessageBox.Show(ex.Message)
                            End Try
                        End If
                    End If
                End If
            End With

        Else
            ' The bill-detail list is further limited to SupplierID and follows the same
            ' blank-code and blank-text choices as the item master branch.
            DGVPurBillDetail.Visible = True
            With DataGridView1
                If Trim(.Item("itemcodecol", .CurrentRow.Index).Value) = "" Then

                    If Trim(TextEdit19.Text) = "" Then
                        Try
                            TAPurBillDetail.FillByItemName(EasyaccountDataSet1.PurBillDetail, MyCompanyID, CurAcYear, SupplierID)
                        Catch ex As Exception
                            MessageBox.Show(ex.Message)
                        End Try
                    Else
                        Try
                            TAPurBillDetail.FillByItemNameLike(EasyaccountDataSet1.PurBillDetail, MyCompanyID, CurAcYear, SupplierID, TextEdit19.Text)
                        Catch ex As Exception
                            MessageBox.Show(ex.Message)
                        End Try
                    End If
                Else
                    If Trim(TextEdit19.Text) = "" Then
                        Try
                            TAPurBillDetail.FillByItemCodeName(EasyaccountDataSet1.PurBillDetail, MyCompanyID, CurAcYear, SupplierID, .Item("Itemcodecol", .CurrentRow.Index).Value)
                        Catch ex As Exception
                            MessageBox.Show(ex.Message)
                        End Try
                    Else
                        Try
                            TAPurBillDetail.FillByItemCodeNameLike(EasyaccountDataSet1.PurBillDetail, MyCompanyID, CurAcYear, SupplierID, .Item("itemcodecol", .CurrentRow.Index).Value, TextEdit19.Text)
                        Catch ex As Exception
                            MessageBox.Show(ex.Message)
                        End Try
                    End If
                End If

            End With

        End If
    End Sub

    ''' <summary>
    ''' Each typed character is passed to CurBalance.TCase with the current text, and the returned
    ''' character replaces it.
    ''' </summary>
    Private Sub TextEdit18_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit18.KeyPress
        e.KeyChar = CurBalance.TCase(e.KeyChar, TextEdit18.Text)
    End Sub

    ''' <summary>
    ''' Handles the item code box: arrow keys enter the lookup list, and Enter or Tab confirm the
    ''' code.
    ''' </summary>
    Private Sub TextEdit18_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit18.KeyDown
        If e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down Then
            If DGVBills.RowCount > 0 Then
                If DGVPurBillDetail.RowCount > 0 Then
                    ' Setting index 1 makes a later Enter in the list return only the item code.
                    ItemMasterGridIDX = 1
                    DGVPurBillDetail.Focus()
                Else
                    ' With an empty list, focus stays in the box.
                    TextEdit18.Focus()
                End If
            Else
                If DGVItemMaster.RowCount > 0 Then
                    ItemMasterGridIDX = 1
                    DGVItemMaster.Focus()
                Else
                    TextEdit18.Focus()
                End If

            End If
        End If

        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If Trim(TextEdit18.Text) = "" Then
                ' A blank code skips the lookup and moves straight to the item name cell.
                DataGridView1.CurrentCell = DataGridView1("ItemNameCol", DataGridView1.CurrentRow.Index)
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False

            Else

                If Not DGVBills.RowCount > 0 Then

                    If DGVItemMaster.RowCount > 0 Then
                        ' The code from the list's current row replaces whatever was typed. For
                        ' example, typing "BO" while the current row holds "BOLT01" leaves
                        ' "BOLT01" in the box.
                        TextEdit18.Text = DGVItemMaster("ItemCodeCol1", DGVItemMaster.CurrentRow.Index).Value
                        DataGridView1.CurrentCell = DataGridView1("ItemNameCol", DataGridView1.CurrentRow.Index)
                        Timer1.Enabled = False
                        ToolStripStatusLabel1.Visible = False

                    Else
                        ' An empty list means no valid code. The box is cleared, a warning is
                        ' shown, and focus stays so the user must retry.
                        TextEdit18.Text = ""
                        ToolStripStatusLabel1.Text = "Please Select ITEM CODE..!!"
                        Timer1.Enabled = True
                        MsgBox("Please Select ITEM CODE..!!", MsgBoxStyle.Information, "ITEM CODE..!?")
                        TextEdit18.Focus()
                    End If
                Else
                    If DGVPurBillDetail.RowCount > 0 Then
                        ' The bill-detail list carries its code in ItemCodeCol2, not ItemCodeCol1.
                        TextEdit18.Text = DGVPurBillDetail("ItemCodeCol2", DGVPurBillDetail.CurrentRow.Index).Value
                        DataGridView1.CurrentCell = DataGridView1("ItemNameCol", DataGridView1.CurrentRow.Index)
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

        End If
    End Sub

    ''' <summary>
    ''' Reapplies the edit masks from the row's decplacecol each time TextEdit20 gains focus. The
    ''' masks then follow whichever row is current, even if another row changed them.
    ''' </summary>
    Private Sub TextEdit20_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit20.GotFocus
        With DataGridView1
            TextEdit20.Properties.Mask.EditMask = TextMask(.Item("decplacecol", .CurrentRow.Index).Value)
            TextEdit21.Properties.Mask.EditMask = TextMask(.Item("decplacecol", .CurrentRow.Index).Value)
            TextEdit22.Properties.Mask.EditMask = TextMask(2)
            TextEdit23.Properties.Mask.EditMask = TextMask(2)

        End With
    End Sub

End Class
