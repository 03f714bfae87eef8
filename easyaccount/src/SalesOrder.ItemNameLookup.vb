' Handles item lookup while lines are entered on a sales order. TextEdit19 (item name) refills
' EasyaccountDataSet.ItemMaster through TAItemMaster and makes ItemMasterDataGridView visible;
' TextEdit18 (item code) feeds the same list. Up or Down moves focus into that list and records in
' ItemMasterGridIDX which box sent it. Enter or Tab reads the list's current row back. A name pick
' is written into DataGridView1's current row, is rejected if another row already holds it, and is
' then completed from the Itemmaster, Salespricegroup and partymast tables. All of this acts on
' DataGridView1.CurrentRow, so a current row must exist before any of these handlers runs.
Imports System.Data.SqlClient
Partial Public Class SalesOrder
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Refills the item list each time the name box gets focus, so the list matches the current
    ''' row's code and the text already typed. TextEdit19_TextChanged runs the same eight-way choice
    ''' on every edit.
    ''' </summary>
    Private Sub TextEdit19_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit19.GotFocus
        ' The list is shown before the refill, so an empty list is still visible if the query
        ' fails or finds nothing.
        ItemMasterDataGridView.Visible = True
        With DataGridView1
            ' Picks one of eight fills from three tests: the item filter flag, a blank code on the
            ' current row, and a blank name box. For example, with the filter off, code "A1" and
            ' typed text "bol", FillByItemCodeNameLike runs with "A1" and "bol".
            If CSUseItemFilter = False Then
                ' Trim turns a Nothing cell value into an empty string, so a new row with no code
                ' counts as blank here.
                If Trim(.Item("itemcodecol", .CurrentRow.Index).Value) = "" Then
                    If Trim(TextEdit19.Text) = "" Then
                        Try
                            ' With no code and no text, the fill gets only the company and the
                            ' current accounting year. Any exception is shown in a message box and
                            ' then ignored, so the list keeps whatever the table held before.
                            Me.TAItemMaster.FillByItemName(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear)
                        Catch ex As Exception
                            MessageBox.Show(ex.Message)
                        End Try
                    Else
                        Try
                            ' The typed text goes to the query as a parameter. How it is matched
                            ' is decided inside the table adapter.
                            Me.TAItemMaster.FillByItemNameLike(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, TextEdit19.Text)
                        Catch ex As Exception
                            MessageBox.Show(ex.Message)
                        End Try
                    End If
                Else
                    If Trim(TextEdit19.Text) = "" Then
                        Try
                            ' Note the argument order: this overload takes the code before
                            ' CurAcYear, while the filtered overloads below take CurAcYear first.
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
                            ' The filtered overloads add the screen name "Sales Order" twice to
                            ' the same company and year arguments.
                            Me.TAItemMaster.FillByFItemName(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, "Sales Order", "Sales Order")
                        Catch ex As Exception
                            MessageBox.Show(ex.Message)
                        End Try
                    Else
                        Try
                            Me.TAItemMaster.FillByFItemNameLike(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, TextEdit19.Text, "Sales Order", "Sales Order")
                        Catch ex As Exception
                            MessageBox.Show(ex.Message)
                        End Try
                    End If
                Else
                    If Trim(TextEdit19.Text) = "" Then
                        Try
                            Me.TAItemMaster.FillByFItemCodeItemName(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, .Item("Itemcodecol", .CurrentRow.Index).Value, "Sales Order", "Sales Order")
                        Catch ex As Exception
                            MessageBox.Show(ex.Message)
                        End Try
                    Else
                        Try
                            Me.TAItemMaster.FillByFItemCodeItemNameLike(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, .Item("Itemcodecol", .CurrentRow.Index).Value, TextEdit19.Text, "Sales Order", "Sales Order")
                        Catch ex As Exception
                            MessageBox.Show(ex.Message)
                        End Try
                    End If
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Moves between the name box and the item list, and commits or ends item entry on Enter or
    ''' Tab.
    ''' </summary>
    Private Sub TextEdit19_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit19.KeyDown
        Dim nosel As Integer = 0
        ' Focus goes to the list only when it has rows. ItemMasterGridIDX = 2 marks the name box
        ' as the source, where TextEdit18 uses 1.
        If e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down Then
            If ItemMasterDataGridView.RowCount > 0 Then
                ItemMasterGridIDX = 2
                ItemMasterDataGridView.Focus()
            Else
                TextEdit19.Focus()
            End If
        End If
        ' Enter and Tab behave the same. A blank box means finish entry, and a non-blank box means
        ' take the highlighted list row.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If Trim(TextEdit19.Text) = "" Then
                ' A grid with only one row (the row being typed) cannot be finished, so focus
                ' simply stays in the box.
                If DataGridView1.RowCount > 1 Then
                    Dim msgans As MsgBoxResult = MsgBox("Are You FINISHED ITEM SELECTION..!!", MsgBoxStyle.YesNo, "FINISH..?!")
                    If msgans = MsgBoxResult.Yes Then
                        ' Answering Yes drops the current, blank-named row. Clearing CurrentCell
                        ' afterwards keeps DataGridView1 from re-selecting a cell and pulling
                        ' focus back.
                        DataGridView1.Rows.RemoveAt(DataGridView1.CurrentRow.Index)
                        DataGridView1.CurrentCell = Nothing
                        ' DataGridView2 gets one row if it has none, so the following cell
                        ' assignment on row 0 always has a target.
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
            Else
                ' If the list is empty, Enter with text does nothing and the row is left as it
                ' was.
                If ItemMasterDataGridView.RowCount > 0 Then
                    ' Name, code and id all come from the list's current row, which is the row the
                    ' user last highlighted, or the first row if none was moved to.
                    Dim PickedName As Object = ItemMasterDataGridView.Item("ItemnameCol1", ItemMasterDataGridView.CurrentRow.Index).Value
                    Dim PickedCode As Object = ItemMasterDataGridView.Item("ItemCodeCol1", ItemMasterDataGridView.CurrentRow.Index).Value
                    Dim PickedID As Object = ItemMasterDataGridView.Item("itemidcol1", ItemMasterDataGridView.CurrentRow.Index).Value
                    ' Code and name are written before the duplicate scan because the scan
                    ' compares cells of the current row against the other rows.
                    DataGridView1.Item("itemcodecol", DataGridView1.CurrentRow.Index).Value = PickedCode
                    DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value = PickedName
                    TextEdit19.Text = PickedName
                    If DataGridView1.CurrentRow.Index >= 0 Then
                        ' A duplicate is another row whose columns 1 and 2 both match the current
                        ' row's. The check runs only after the code and name are written and
                        ' before itemidcol is set, so a rejected pick leaves the old item id on
                        ' the row.
                        For nosel = 0 To DataGridView1.RowCount - 1
                            ' Skips the current row itself. For example, if rows 0 and 2 both hold
                            ' the same values in columns 1 and 2 and row 2 is current, row 0
                            ' triggers the rejection.
                            If DataGridView1.CurrentRow.Index <> DataGridView1.Item(1, nosel).RowIndex Then
                                If DataGridView1.Item(1, nosel).Value = DataGridView1.Item(1, DataGridView1.CurrentRow.Index).Value Then
                                    If DataGridView1.Item(2, nosel).Value = DataGridView1.Item(2, DataGridView1.CurrentRow.Index).Value Then
                                        ToolStripStatusLabel1.Text = "Already Selected this ITEM NAME..! Not able to Select Same Again..!!"
                                        Timer1.Enabled = True
                                        ErrorProvider1.SetError(Me.TextEdit19, "Already Selected this ITEM NAME..! Not able to Select Same Again..!!")
                                        MessageBox.Show("Already Selected this ITEM NAME..! Not able to Select Same Again..!!", "WRONG  SELECTION..?!", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                                        ' Only column 2 and the text box are cleared. Column 1
                                        ' keeps the picked value, so the next pick on this row is
                                        ' judged against that value plus the new column 2.
                                        DataGridView1.Item(2, DataGridView1.CurrentRow.Index).Value = ""
                                        TextEdit19.Text = ""
                                        TextEdit19.Focus()
                                        Exit Sub
                                    End If
                                End If
                            End If
                        Next
                    End If
                    ' The item id is set only after the duplicate check passes. GetLastPrice below
                    ' and the Itemmaster query both read it from the row.
                    DataGridView1.Item("itemidcol", DataGridView1.CurrentRow.Index).Value = PickedID
                    ' Moving the current cell to qtyCol comes before the database reads. The reads
                    ' still address CurrentRow.Index, which the move does not change.
                    DataGridView1.CurrentCell = DataGridView1.Item("qtyCol", DataGridView1.CurrentRow.Index)
                    ' Stock is looked up by id and name in the multi-stock setup, and by the row's
                    ' name and code in the single-stock setup.
                    If IsSingleStkSystem = False Then
                        LabelControl29.Text = GetCurStock(PickedID, TextEdit19.Text, CSToDate, False)
                    Else
                        LabelControl29.Text = GetSingleItemStock(DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value, DataGridView1.Item("itemcodecol", DataGridView1.CurrentRow.Index).Value, False)
                    End If
                    ' Shows the customer's last sales price for this item next to the stock
                    ' figure.
                    LabelControl43.Text = GetLastPrice(CustomerID, DataGridView1.Item("itemidcol", DataGridView1.CurrentRow.Index).Value, "Sales")
                    ItemMasterDataGridView.Visible = False
                    ' Opens a new connection for each pick. The Using block disposes it on both
                    ' exits, the normal path and the early exit after the error message.
                    Dim conf As String = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
                    Dim sqlcmd As String
                    Dim dtr As SqlDataReader
                    Dim cmd As SqlCommand
                    Using con As New SqlConnection(conf)
                        con.Open()
                        With DataGridView1
                            ' The item must match on id, code, name and company together. A row
                            ' whose name or code no longer matches the master lands in the error
                            ' branch below.
                            sqlcmd = "SELECT * FROM Itemmaster WHERE itemid=@itemid and itemcode=@itemcode and itemname=@itemname and  CompID =@compid"
                            cmd = New SqlCommand(sqlcmd, con)
                            cmd.Parameters.AddWithValue("@itemid", .Item("itemidcol", .CurrentRow.Index).Value)
                            cmd.Parameters.AddWithValue("@itemcode", Convert.ToString(.Item("itemcodecol", .CurrentRow.Index).Value))
                            cmd.Parameters.AddWithValue("@itemname", Convert.ToString(.Item("itemnamecol", .CurrentRow.Index).Value))
                            cmd.Parameters.AddWithValue("@compid", MyCompanyID)
                            dtr = cmd.ExecuteReader()
                            If dtr.HasRows Then
                                Dim sqlcmd2, sqlcmd3 As String
                                Dim dtr2, dtr3 As SqlDataReader
                                Dim cmd2, cmd3 As SqlCommand
                                dtr.Read()
                                ' Prices, units per price, free quantity and discount are reset
                                ' only when the item differs from olditemidcol. Re-picking the
                                ' item the row already had keeps any values edited by hand.
                                If .Item("olditemidcol", .CurrentRow.Index).Value <> .Item("itemidcol", .CurrentRow.Index).Value Then
                                    .Item("qtyunitcol", .CurrentRow.Index).Value = dtr.Item("Salesper")
                                    .Item("priceunitcol", .CurrentRow.Index).Value = dtr.Item("Salesper")
                                    ' A non-blank PriceGrp takes priority. The customer's price
                                    ' type is read only when no group is set.
                                    If Not PriceGrp = "" Then
                                        sqlcmd2 = "SELECT price FROM Salespricegroup WHERE groupname=@groupname and itemid=@itemid and itemcode=@itemcode and itemname=@itemname and  CompID =@compid"
                                        cmd2 = New SqlCommand(sqlcmd2, con)
                                        cmd2.Parameters.AddWithValue("@groupname", PriceGrp)
                                        cmd2.Parameters.AddWithValue("@itemid", .Item("itemidcol", .CurrentRow.Index).Value)
                                        cmd2.Parameters.AddWithValue("@itemcode", Convert.ToString(.Item("itemcodecol", .CurrentRow.Index).Value))
                                        cmd2.Parameters.AddWithValue("@itemname", Convert.ToString(.Item("itemnamecol", .CurrentRow.Index).Value))
                                        cmd2.Parameters.AddWithValue("@compid", MyCompanyID)
                                        ' This reader runs while dtr is still open on the same
                                        ' connection, because dtr is read again for the fallback
                                        ' rate.
                                        dtr2 = cmd2.ExecuteReader()
                                        If dtr2.HasRows Then
                                            dtr2.Read()
                                            .Item("pricecol", .CurrentRow.Index).Value = Format(dtr2.Item("price"), CSGenDecNos)
                                        Else
                                            ' If the group has no price for this item, the item's
                                            ' sales rate is used.
                                            .Item("pricecol", .CurrentRow.Index).Value = Format(dtr.Item("Salesrate"), CSGenDecNos)
                                        End If
                                    Else
                                        sqlcmd3 = "SELECT pricetype FROM partymast WHERE partyid=@partyid"
                                        cmd3 = New SqlCommand(sqlcmd3, con)
                                        cmd3.Parameters.AddWithValue("@partyid", CustomerID)
                                        ' The reader is opened with CloseConnection, so closing it
                                        ' would also close con.
                                        dtr3 = cmd3.ExecuteReader(CommandBehavior.CloseConnection)
                                        If dtr3.HasRows Then
                                            dtr3.Read()
                                            ' Selects which Itemmaster rate to show. For a
                                            ' pricetype matching none of the three strings,
                                            ' pricecol keeps its previous value.
                                            If dtr3.Item("pricetype") = "Purchase Price" Then
                                                .Item("pricecol", .CurrentRow.Index).Value = Format(dtr.Item("purchaserate"), CSGenDecNos)
                                            ElseIf dtr3.Item("pricetype") = "Sales Price" Then
                                                .Item("pricecol", .CurrentRow.Index).Value = Format(dtr.Item("salesrate"), CSGenDecNos)
                                            ElseIf dtr3.Item("pricetype") = "MRP Price" Then
                                                .Item("pricecol", .CurrentRow.Index).Value = Format(dtr.Item("mrp"), CSGenDecNos)
                                            End If
                                        Else
                                            ' A customer with no partymast row gets the sales
                                            ' rate.
                                            .Item("pricecol", .CurrentRow.Index).Value = Format(dtr.Item("salesrate"), CSGenDecNos)
                                        End If
                                    End If
                                    ' The free quantity is zeroed only for a changed item. The
                                    ' discount then comes from the customer when UsePartyDisPer is
                                    ' set, and otherwise from the item's disper.
                                    .Item("freecol", .CurrentRow.Index).Value = 0
                                    If UsePartyDisPer = True Then
                                        .Item("discol", .CurrentRow.Index).Value = CustDisPer
                                    Else
                                        .Item("discol", .CurrentRow.Index).Value = dtr.Item("disper")
                                    End If
                                End If
                                ' Unit and decimal settings are copied on every successful pick,
                                ' even when the item did not change.
                                .Item("mainunitcol", .CurrentRow.Index).Value = dtr.Item("mainunit")
                                .Item("innerunitcol", .CurrentRow.Index).Value = dtr.Item("innerunit")
                                .Item("unitnoscol", .CurrentRow.Index).Value = dtr.Item("unitnos")
                                .Item("decplacecol", .CurrentRow.Index).Value = dtr.Item("decimal")
                                .Item("unittypecol", .CurrentRow.Index).Value = dtr.Item("unittype")
                                .Item("Salespercol", .CurrentRow.Index).Value = dtr.Item("Salesper")
                                ' With sales tax off, every line is forced to a 0.00 rate and the
                                ' duty type Exempt, whatever the item master holds.
                                If UseSalesTax = True Then
                                    .Item("vatpercol", .CurrentRow.Index).Value = dtr.Item("vatper")
                                    .Item("dutytypecol", .CurrentRow.Index).Value = dtr.Item("dutytype")
                                Else
                                    .Item("vatpercol", .CurrentRow.Index).Value = "0.00"
                                    .Item("dutytypecol", .CurrentRow.Index).Value = "Exempt"
                                End If
                                ' The two quantity-style boxes follow the item's decimal places.
                                ' TextEdit22 and TextEdit23 are always masked with 2.
                                TextEdit20.Properties.Mask.EditMask = TextMask(dtr.Item("decimal"))
                                TextEdit21.Properties.Mask.EditMask = TextMask(dtr.Item("decimal"))
                                TextEdit22.Properties.Mask.EditMask = TextMask(2)
                                TextEdit23.Properties.Mask.EditMask = TextMask(2)
                            Else
                                ' No matching Itemmaster row was found. Focus returns to the name
                                ' cell, while code, name and id stay on the row as picked.
                                MsgBox("Please RESTORE THIS ITEM AGAIN IN ITEM MASTER..!!", MsgBoxStyle.Critical, "CURREPT IN ITEM MASTER..!?")
                                .CurrentCell = .Item("itemnameCol", .CurrentRow.Index)
                                Timer1.Enabled = False
                                ToolStripStatusLabel1.Visible = False
                                Exit Sub
                            End If
                        End With
                    End Using
                    ' Clears any status message left by an earlier rejected pick once a pick
                    ' succeeds.
                    Timer1.Enabled = False
                    ToolStripStatusLabel1.Visible = False
                    ItemMasterDataGridView.Visible = False
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Each typed character is replaced by what TCase returns for it and the box's current text.
    ''' </summary>
    Private Sub TextEdit19_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit19.KeyPress
        e.KeyChar = TCase(e.KeyChar, TextEdit19.Text)
    End Sub

    ''' <summary>
    ''' Runs the same eight-way fill as the GotFocus handler, so the list narrows as the user types.
    ''' </summary>
    Private Sub TextEdit19_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit19.TextChanged
        ItemMasterDataGridView.Visible = True
        With DataGridView1
            If CSUseItemFilter = False Then
                If Trim(.Item("itemcodecol", .CurrentRow.Index).Value) = "" Then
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
                            Me.TAItemMaster.FillByFItemName(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, "Sales Order", "Sales Order")
                        Catch ex As Exception
                            MessageBox.Show(ex.Message)
                        End Try
                    Else
                        Try
                            Me.TAItemMaster.FillByFItemNameLike(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, TextEdit19.Text, "Sales Order", "Sales Order")
                        Catch ex As Exception
                            MessageBox.Show(ex.Message)
                        End Try
                    End If
                Else
                    If Trim(TextEdit19.Text) = "" Then
                        Try
                            Me.TAItemMaster.FillByFItemCodeItemName(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, .Item("Itemcodecol", .CurrentRow.Index).Value, "Sales Order", "Sales Order")
                        Catch ex As Exception
                            MessageBox.Show(ex.Message)
                        End Try
                    Else
                        Try
                            Me.TAItemMaster.FillByFItemCodeItemNameLike(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, .Item("Itemcodecol", .CurrentRow.Index).Value, TextEdit19.Text, "Sales Order", "Sales Order")
                        Catch ex As Exception
                            MessageBox.Show(ex.Message)
                        End Try
                    End If
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Applies the same TCase character handling to the code box as to the name box.
    ''' </summary>
    Private Sub TextEdit18_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit18.KeyPress
        e.KeyChar = TCase(e.KeyChar, TextEdit18.Text)
    End Sub

    ''' <summary>
    ''' Handles list navigation and confirmation for the code box.
    ''' </summary>
    Private Sub TextEdit18_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit18.KeyDown
        If e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down Then
            If ItemMasterDataGridView.RowCount > 0 Then
                ' Marks the code box as the source of the list focus, in contrast to 2 for the
                ' name box.
                ItemMasterGridIDX = 1
                ItemMasterDataGridView.Focus()
            Else
                TextEdit18.Focus()
            End If
        End If
        ' Both outcomes of Enter or Tab end on the row's ItemNameCol cell, so the name lookup
        ' always follows the code step.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If Trim(TextEdit18.Text) = "" Then
                ' A blank code skips straight to the name, with no check against the list.
                DataGridView1.CurrentCell = DataGridView1.Item("ItemNameCol", DataGridView1.CurrentRow.Index)
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
            Else
                If ItemMasterDataGridView.RowCount > 0 Then
                    ' Only the text box takes the list's code here; this handler does not write
                    ' itemcodecol itself.
                    TextEdit18.Text = ItemMasterDataGridView.Item("ItemCodeCol1", ItemMasterDataGridView.CurrentRow.Index).Value
                    DataGridView1.CurrentCell = DataGridView1.Item("ItemNameCol", DataGridView1.CurrentRow.Index)
                    Timer1.Enabled = False
                    ToolStripStatusLabel1.Visible = False
                Else
                    ' With no matching items, the code is cleared and focus stays in the box until
                    ' a valid code is picked or the box is left blank.
                    TextEdit18.Text = ""
                    ToolStripStatusLabel1.Text = "Please Select ITEM CODE..!!"
                    Timer1.Enabled = True
                    MsgBox("Please Select ITEM CODE..!!", MsgBoxStyle.Information, "ITEM CODE..!?")
                    TextEdit18.Focus()
                End If
            End If
        End If
    End Sub

End Class
