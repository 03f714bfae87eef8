' Lets the user pick an item for the current line of the sales-quote grid DataGridView1 by typing
' its name into TextEdit19 and choosing from the lookup grid DGVItemMaster. Gaining focus and
' every text change refill the ItemMaster table of the dataset through TAItemMaster, so the lookup
' grid tracks what has been typed. Up or Down hands focus to the lookup grid, and Enter or Tab
' commits the highlighted lookup row into the current line. Committing rejects a repeated item,
' then reads the item master row to fill units, price, discount and tax columns. Enter or Tab on
' an empty box instead ends item entry and moves on to DataGridView2.
Imports System.Configuration
Imports System.Data.SqlClient
Partial Public Class SalesQuote
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shows the lookup grid and loads it before any typing, using the same eight-way query choice
    ''' as the text-changed handler, so the list is ready as soon as the box is entered.
    ''' </summary>
    Private Sub TextEdit19_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit19.GotFocus
        DGVItemMaster.Visible = True
        With DataGridView1
            ' With CSUseItemFilter off, the plain FillBy queries run; with it on, the FillByF
            ' variants run with two extra "Proforma" arguments. Either way the next two tests pick
            ' one of four queries.
            If CSUseItemFilter = False Then
                ' An empty item code on the current line means no code limits the list; a
                ' non-empty code selects the CodeName queries, which receive that code.
                If Trim(.Item("itemcodecol", .CurrentRow.Index).Value) = "" Then
                    ' Empty or all-blank text loads the whole list; any other text selects a Like
                    ' query that receives the untrimmed box text.
                    If Trim(TextEdit19.Text) = "" Then
                        Try
                            ' A failing fill is shown in a message box and swallowed, so focus
                            ' handling carries on with whatever rows the table already held.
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
                ' Same four-way choice as the unfiltered branch, but using the FillByF queries,
                ' which also receive the two "Proforma" values.
                If Trim(.Item("itemcodecol", .CurrentRow.Index).Value) = "" Then
                    If Trim(TextEdit19.Text) = "" Then
                        Try
                            Me.TAItemMaster.FillByFItemName(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, "Proforma", "Proforma")
                        Catch ex As Exception
                            MessageBox.Show(ex.Message)
                        End Try
                    Else
                        Try
                            Me.TAItemMaster.FillByFItemNameLike(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, TextEdit19.Text, "Proforma", "Proforma")
                        Catch ex As Exception
                            MessageBox.Show(ex.Message)
                        End Try
                    End If
                Else
                    If Trim(TextEdit19.Text) = "" Then
                        Try
                            Me.TAItemMaster.FillByFItemCodeItemName(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, .Item("Itemcodecol", .CurrentRow.Index).Value, "Proforma", "Proforma")
                        Catch ex As Exception
                            MessageBox.Show(ex.Message)
                        End Try
                    Else
                        Try
                            Me.TAItemMaster.FillByFItemCodeItemNameLike(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, .Item("Itemcodecol", .CurrentRow.Index).Value, TextEdit19.Text, "Proforma", "Proforma")
                        Catch ex As Exception
                            MessageBox.Show(ex.Message)
                        End Try
                    End If
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Arrow keys pass control to the lookup grid, and Enter or Tab either finishes item entry or
    ''' commits the picked item into the current line. All other keys fall through untouched.
    ''' </summary>
    Private Sub TextEdit19_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit19.KeyDown
        If e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down Then
            ' Focus moves to the lookup grid only if it has rows; with an empty list focus stays
            ' in the text box. ItemMasterGridIDX is set to 2 before the handover.
            If DGVItemMaster.RowCount > 0 Then
                ItemMasterGridIDX = 2
                DGVItemMaster.Focus()
            Else
                TextEdit19.Focus()
            End If
        End If
        ' Enter and Tab behave the same way. With an empty box the current line is treated as a
        ' blank entry line; otherwise the highlighted lookup row is committed.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If Trim(TextEdit19.Text) = "" Then
                ' Finishing is offered only when the grid has more than one row, so removing the
                ' current line still leaves at least one. With one row, or if the user answers No,
                ' focus returns to the box and nothing changes.
                If DataGridView1.RowCount > 1 Then
                    Dim ans As MsgBoxResult = MsgBox("Are You FINISHED ITEM SELECTION..!!", MsgBoxStyle.YesNo, "FINISH..?!")
                    If ans = MsgBoxResult.Yes Then
                        ' The blank line being typed into is deleted, and the current cell is
                        ' cleared so no line of the item grid stays selected.
                        DataGridView1.Rows.RemoveAt(DataGridView1.CurrentRow.Index)
                        DataGridView1.CurrentCell = Nothing
                        ' DataGridView2 gets a row if it has none, so the following move to
                        ' addlesscol in row 0 always has a cell to land on.
                        If DataGridView2.RowCount = 0 Then
                            DataGridView2.Rows.Add()
                        End If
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
            Else
                ' Nothing happens when the lookup grid is empty. Name, code and id are all read
                ' from the highlighted lookup row before anything is written.
                If DGVItemMaster.RowCount > 0 Then
                    Dim PickedName As Object = DGVItemMaster.Item("ItemnameCol1", DGVItemMaster.CurrentRow.Index).Value
                    Dim PickedCode As Object = DGVItemMaster.Item("ItemCodeCol1", DGVItemMaster.CurrentRow.Index).Value
                    Dim PickedID As Object = DGVItemMaster.Item("itemidcol1", DGVItemMaster.CurrentRow.Index).Value
                    ' Code and name go into the line before the duplicate check, so the check
                    ' compares the new values. The id is held back until the check passes, so a
                    ' rejected pick leaves the line's previous itemidcol in place.
                    DataGridView1.Item("itemcodecol", DataGridView1.CurrentRow.Index).Value = PickedCode
                    DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value = PickedName
                    TextEdit19.Text = PickedName
                    ' The duplicate check runs on every row, the first included. For any row, a
                    ' rejection needs both the code and name columns to match another row. It
                    ' clears column 2 of this row and stops before itemidcol and the prices are
                    ' written.
                    If DataGridView1.CurrentRow.Index >= 0 Then
                        Dim I As Integer
                        For I = 0 To DataGridView1.RowCount - 1
                            ' The row index is compared rather than the values, so the current
                            ' line never matches itself. For example, if rows 0 and 1 hold the
                            ' same values in columns 1 and 2 and the current row is 1, the pass at
                            ' row 0 rejects the pick.
                            If DataGridView1.CurrentRow.Index <> DataGridView1.Item(1, I).RowIndex Then
                                If DataGridView1.Item(1, I).Value = DataGridView1.Item(1, DataGridView1.CurrentRow.Index).Value Then
                                    If DataGridView1.Item(2, I).Value = DataGridView1.Item(2, DataGridView1.CurrentRow.Index).Value Then
                                        ToolStripStatusLabel1.Text = "Already Selected this ITEM NAME..! Not able to Select Same Again..!!"
                                        Timer1.Enabled = True
                                        ErrorProvider1.SetError(TextEdit19, "Already Selected this ITEM NAME..! Not able to Select Same Again..!!")
                                        MessageBox.Show("Already Selected this ITEM NAME..! Not able to Select Same Again..!!", "WRONG  SELECTION..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                        ' Blanking the text box runs the text-changed handler
                                        ' again, which reloads the lookup list for an empty entry
                                        ' before focus returns.
                                        DataGridView1.Item(2, DataGridView1.CurrentRow.Index).Value = ""
                                        TextEdit19.Text = ""
                                        TextEdit19.Focus()
                                        Exit Sub
                                    End If
                                End If
                            End If
                        Next
                    End If
                    ' Purchase price is looked up from the newly stored item id and the quote date
                    ' in DateEdit1.
                    DataGridView1.Item("itemidcol", DataGridView1.CurrentRow.Index).Value = PickedID
                    DataGridView1.Item("purpricecol", DataGridView1.CurrentRow.Index).Value = GetPurchasePrice(DataGridView1.Item("itemidcol", DataGridView1.CurrentRow.Index).Value, DateEdit1.DateTime)

                    ' Without item descriptions, entry jumps straight to the quantity cell and any
                    ' old description is wiped. With them, GroupControl10 is shown level with the
                    ' name box, loaded with the line's existing description, and given focus.
                    If UseItemDescription = False Then
                        DataGridView1.CurrentCell = DataGridView1.Item("qtyCol", DataGridView1.CurrentRow.Index)
                        DataGridView1.Item("descriptioncol", DataGridView1.CurrentRow.Index).Value = ""
                    Else
                        GroupControl10.Visible = True
                        GroupControl10.Top = TextEdit19.Top
                        TextEdit29.Text = DataGridView1.Item("descriptioncol", DataGridView1.CurrentRow.Index).Value
                        TextEdit29.Focus()
                    End If

                    ' Stock is shown by item id, name and CompSetModule.CSToDate in the normal
                    ' mode, and by item name and code when IsSingleStkSystem is on.
                    If IsSingleStkSystem = False Then
                        LabelControl29.Text = GetCurStock(PickedID, TextEdit19.Text, CompSetModule.CSToDate, False)
                    Else
                        LabelControl29.Text = GetSingleItemStock(DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value, DataGridView1.Item("itemcodecol", DataGridView1.CurrentRow.Index).Value, False)
                    End If
                    ' Shows the last price for this customer and item, passing the kind "Sales".
                    LabelControl43.Text = GetLastPrice(CustomerID, DataGridView1.Item("itemidcol", DataGridView1.CurrentRow.Index).Value, "Sales")

                    DGVItemMaster.Visible = False
                    ' The connection string comes from the MyConnectionString app setting. The
                    ' Using block disposes the connection on every exit, including the early Exit
                    ' Sub for a missing item.
                    Dim Connect As String = (ConfigurationManager.AppSettings("MyConnectionString"))
                    Using SQLConnection As New SqlConnection(Connect)
                        SQLConnection.Open()

                        With DataGridView1
                            ' All four of id, code, name and company must match, so an item whose
                            ' code or name was changed in the master since it was listed is
                            ' reported as missing.
                            Dim Readrec As String = "SELECT * FROM Itemmaster WHERE itemid=@itemid" & _
                                                    " and itemcode=@itemcode" & _
                                                    " and itemname=@itemname" & _
                                                    " and  CompID =@compid"
                            Dim Readcmd As New SqlCommand(Readrec, SQLConnection)
                            Readcmd.Parameters.AddWithValue("@itemid", .Item("itemidcol", .CurrentRow.Index).Value)
                            Readcmd.Parameters.AddWithValue("@itemcode", Convert.ToString(.Item("itemcodecol", .CurrentRow.Index).Value))
                            Readcmd.Parameters.AddWithValue("@itemname", Convert.ToString(.Item("itemnamecol", .CurrentRow.Index).Value))
                            Readcmd.Parameters.AddWithValue("@compid", MyCompanyID)
                            Dim Myreader As SqlDataReader = Readcmd.ExecuteReader
                            If Myreader.HasRows Then
                                ' no need to clear datagrid
                                Myreader.Read()
                                ' Quantity unit, price unit, price, free quantity and discounts
                                ' are reset only when the item differs from olditemidcol.
                                ' Re-picking the same item keeps whatever the user already entered
                                ' for those fields, while the unit and tax columns below are
                                ' always refreshed.
                                If .Item("olditemidcol", .CurrentRow.Index).Value <> .Item("itemidcol", .CurrentRow.Index).Value Then
                                    .Item("qtyunitcol", .CurrentRow.Index).Value = Myreader("Salesper")
                                    .Item("priceunitcol", .CurrentRow.Index).Value = Myreader("Salesper")
                                    ' Price source precedence: a price list number greater than
                                    ' zero in ComboBoxEdit19, then the customer's price group
                                    ' PriceGrp, then the customer's price type. For example, text
                                    ' "3" gives Val 3 and the pricelist table is searched for list
                                    ' 3; empty text gives 0 and falls through to the price group.
                                    If Val(ComboBoxEdit19.Text) > 0 Then
                                        'we have got Pricelist from combobox search for that.
                                        Dim readsale1 As New SqlCommand("SELECT price FROM pricelist where pricelistno=@pricelistno and compid=" & MyCompanyID & " and itemid=" & CInt(.Item("itemidcol", .CurrentRow.Index).Value), SQLConnection)
                                        readsale1.Parameters.AddWithValue("@pricelistno", Val(ComboBoxEdit19.Text))
                                        Dim myreader1 As SqlDataReader = readsale1.ExecuteReader(CommandBehavior.CloseConnection)
                                        If myreader1.HasRows Then
                                            myreader1.Read()
                                            ' Prices are formatted with the CSGenDecNos format
                                            ' string. When the chosen list has no entry for the
                                            ' item, the item's Salesrate is used instead.
                                            .Item("pricecol", .CurrentRow.Index).Value = Format(myreader1("price"), CSGenDecNos)
                                        Else
                                            .Item("pricecol", .CurrentRow.Index).Value = Format(Myreader("Salesrate"), CSGenDecNos)
                                        End If
                                    Else
                                        ' The price group lookup is keyed on the group name plus
                                        ' the same id, code, name and company filter as the item
                                        ' read. Falling back to Salesrate keeps the line priced
                                        ' when the group has no entry.
                                        If PriceGrp <> "" Then
                                            Dim readsale1 As New SqlCommand("SELECT price FROM Salespricegroup WHERE groupname=@groupname and itemid=@itemid" _
                                            & " and itemcode=@itemcode" & _
                                            " and itemname=@itemname" & _
                                            " and  CompID =@compid", SQLConnection)
                                            readsale1.Parameters.AddWithValue("@groupname", PriceGrp)
                                            readsale1.Parameters.AddWithValue("@itemid", .Item("itemidcol", .CurrentRow.Index).Value)
                                            readsale1.Parameters.AddWithValue("@itemcode", Convert.ToString(.Item("itemcodecol", .CurrentRow.Index).Value))
                                            readsale1.Parameters.AddWithValue("@itemname", Convert.ToString(.Item("itemnamecol", .CurrentRow.Index).Value))
                                            readsale1.Parameters.AddWithValue("@compid", MyCompanyID)
                                            Dim myreader1 As SqlDataReader = readsale1.ExecuteReader
                                            If myreader1.HasRows Then
                                                myreader1.Read()
                                                .Item("pricecol", .CurrentRow.Index).Value = Format(myreader1("price"), CSGenDecNos)
                                            Else
                                                .Item("pricecol", .CurrentRow.Index).Value = Format(Myreader("Salesrate"), CSGenDecNos)
                                            End If
                                        Else
                                            ' The customer's pricetype picks which item-master
                                            ' rate becomes the price. An unknown customer gets
                                            ' salesrate, and a pricetype other than the three
                                            ' listed leaves pricecol as it was.
                                            Dim read1 As New SqlCommand("SELECT pricetype FROM partymast WHERE partyid=" & CustomerID, SQLConnection)
                                            Dim reader1 As SqlDataReader = read1.ExecuteReader(CommandBehavior.CloseConnection)
                                            If reader1.HasRows Then
                                                reader1.Read()
                                                If reader1("pricetype") = "Purchase Price" Then
                                                    .Item("pricecol", .CurrentRow.Index).Value = Format(Myreader("purchaserate"), CSGenDecNos)
                                                ElseIf reader1("pricetype") = "Sales Price" Then
                                                    .Item("pricecol", .CurrentRow.Index).Value = Format(Myreader("salesrate"), CSGenDecNos)
                                                ElseIf reader1("pricetype") = "MRP Price" Then
                                                    .Item("pricecol", .CurrentRow.Index).Value = Format(Myreader("mrp"), CSGenDecNos)
                                                End If
                                            Else
                                                .Item("pricecol", .CurrentRow.Index).Value = Format(Myreader("salesrate"), CSGenDecNos)
                                            End If
                                        End If
                                    End If
                                    ' Free quantity starts at 0 and the scheme discount at "0.00".
                                    ' The line discount is the customer's CustDisPer when
                                    ' UsePartyDisPer is on, otherwise the item's own disper.
                                    .Item("freecol", .CurrentRow.Index).Value = 0
                                    If UsePartyDisPer = True Then
                                        .Item("discol", .CurrentRow.Index).Value = CustDisPer
                                    Else
                                        .Item("discol", .CurrentRow.Index).Value = Myreader("disper")
                                    End If
                                    .Item("schemediscol", .CurrentRow.Index).Value = "0.00"
                                End If
                                ' Unit, decimal-place and Salesper columns are copied from the
                                ' item master on every commit, whether or not the item changed.
                                .Item("mainunitcol", .CurrentRow.Index).Value = Myreader("mainunit")
                                .Item("innerunitcol", .CurrentRow.Index).Value = Myreader("innerunit")
                                .Item("unitnoscol", .CurrentRow.Index).Value = Myreader("unitnos")
                                .Item("decplacecol", .CurrentRow.Index).Value = Myreader("decimal")
                                .Item("unittypecol", .CurrentRow.Index).Value = Myreader("unittype")
                                .Item("Salespercol", .CurrentRow.Index).Value = Myreader("Salesper")
                                ' With sales tax off, the item's tax settings are replaced by a
                                ' zero rate and the duty type "Exempt".
                                If UseSalesTax = True Then
                                    .Item("vatpercol", .CurrentRow.Index).Value = Myreader("vatper")
                                    .Item("dutytypecol", .CurrentRow.Index).Value = Myreader("dutytype")
                                Else
                                    .Item("vatpercol", .CurrentRow.Index).Value = "0.00"
                                    .Item("dutytypecol", .CurrentRow.Index).Value = "Exempt"
                                End If
                                ' The two edit boxes TextEdit20 and TextEdit21 get masks built by
                                ' TextMask from the item's decimal count, while TextEdit22 and
                                ' TextEdit23 always use 2 places.
                                TextEdit20.Properties.Mask.EditMask = TextMask(.Item("decplacecol", .CurrentRow.Index).Value)
                                TextEdit21.Properties.Mask.EditMask = TextMask(.Item("decplacecol", .CurrentRow.Index).Value)
                                TextEdit22.Properties.Mask.EditMask = TextMask(2)
                                TextEdit23.Properties.Mask.EditMask = TextMask(2)
                            Else
                                ' The item was listed but its master row could not be found with
                                ' matching id, code, name and company. The user is warned, put
                                ' back on the item name cell, and the status timer and label are
                                ' switched off before leaving.
                                MsgBox("Please RESTORE THIS ITEM AGAIN IN ITEM MASTER..!!", MsgBoxStyle.Critical, Title:="CURREPT IN ITEM MASTER..!?")
                                DataGridView1.CurrentCell = DataGridView1.Item("itemnameCol", DataGridView1.CurrentRow.Index)

                                Timer1.Enabled = False
                                ToolStripStatusLabel1.Visible = False
                                Exit Sub
                            End If
                        End With
                    End Using
                    ' A successful commit clears the status message left by an earlier duplicate
                    ' warning and hides the lookup grid.
                    Timer1.Enabled = False
                    ToolStripStatusLabel1.Visible = False
                    DGVItemMaster.Visible = False
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Each typed character is replaced by what TCase returns for that character and the text typed
    ''' so far.
    ''' </summary>
    Private Sub TextEdit19_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit19.KeyPress
        e.KeyChar = TCase(e.KeyChar, TextEdit19.Text)
    End Sub

    ''' <summary>
    ''' Reruns the same query choice as the focus handler on every change, so each keystroke
    ''' requeries the database and the lookup list narrows as the user types.
    ''' </summary>
    Private Sub TextEdit19_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit19.TextChanged
        DGVItemMaster.Visible = True
        With DataGridView1
            ' CSUseItemFilter chooses between the plain queries and the FillByF ones with the two
            ' "Proforma" values. Within each, the current line's item code and the box text pick
            ' one of four queries.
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
                            Me.TAItemMaster.FillByFItemName(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, "Proforma", "Proforma")
                        Catch ex As Exception
                            MessageBox.Show(ex.Message)
                        End Try
                    Else
                        Try
                            Me.TAItemMaster.FillByFItemNameLike(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, TextEdit19.Text, "Proforma", "Proforma")
                        Catch ex As Exception
                            MessageBox.Show(ex.Message)
                        End Try
                    End If
                Else
                    If Trim(TextEdit19.Text) = "" Then
                        Try
                            Me.TAItemMaster.FillByFItemCodeItemName(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, .Item("Itemcodecol", .CurrentRow.Index).Value, "Proforma", "Proforma")
                        Catch ex As Exception
                            MessageBox.Show(ex.Message)
                        End Try
                    Else
                        Try
                            Me.TAItemMaster.FillByFItemCodeItemNameLike(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, .Item("Itemcodecol", .CurrentRow.Index).Value, TextEdit19.Text, "Proforma", "Proforma")
                        Catch ex As Exception
                            MessageBox.Show(ex.Message)
                        End Try
                    End If
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' TextEdit18 applies the same TCase character conversion as the item name box.
    ''' </summary>
    Private Sub TextEdit18_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit18.KeyPress
        e.KeyChar = TCase(e.KeyChar, TextEdit18.Text)
    End Sub
End Class
