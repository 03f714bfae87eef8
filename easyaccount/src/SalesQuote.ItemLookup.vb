' Handles keyboard entry of one item line on a sales quote: an item-code box and a lookup grid let
' the user pick an item, which is written into the current row of DataGridView1, and quantity,
' unit and free-quantity editors then complete that row. ItemMasterGridIDX is shared state that
' decides what a pick in the lookup grid does: mode 1 returns only the code to the code box, and
' mode 2 fills the whole line. When a line is filled, the item master row is read again from SQL
' Server to set units, tax and price. After a quantity or unit change, the amount is recomputed
' through CurBalance.AmountCalc, then FindTaxLedger and TotalCalc run in that order, and focus
' moves to the next cell. Timer1 and ToolStripStatusLabel1 are switched on together while a prompt
' is pending and off once input is accepted.
Imports System.Configuration
Imports System.Data.SqlClient

Partial Public Class SalesQuote
    Inherits System.Windows.Forms.Form

#Region "ITEM MASTER FOR GRID"

    ''' <summary>
    ''' Up or Down hands focus to the lookup grid only when it has rows. Enter or Tab accepts the
    ''' entry: a blank box skips to the name cell, and any other text is accepted only when the
    ''' lookup grid shows at least one row.
    ''' </summary>
    Private Sub TextEdit18_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit18.KeyDown
        If e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down Then
            If DGVItemMaster.RowCount > 0 Then
                ' Mode 1 makes Enter in the lookup grid copy just the code back into this box
                ' instead of filling the line.
                ItemMasterGridIDX = 1
                DGVItemMaster.Focus()
            Else
                TextEdit18.Focus()
            End If
        End If

        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If Trim(TextEdit18.Text) = "" Then
                ' A blank code is allowed, because the item can still be picked by name from the
                ' name cell.
                DataGridView1.CurrentCell = DataGridView1("ItemNameCol", DataGridView1.CurrentRow.Index)
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False

            Else
                If DGVItemMaster.RowCount > 0 Then
                    ' The typed text is replaced by the code of the highlighted lookup row, so a
                    ' partial entry is completed to whichever row is current.
                    TextEdit18.Text = DGVItemMaster("ItemCodeCol1", DGVItemMaster.CurrentRow.Index).Value
                    DataGridView1.CurrentCell = DataGridView1("ItemNameCol", DataGridView1.CurrentRow.Index)
                    Timer1.Enabled = False
                    ToolStripStatusLabel1.Visible = False
                Else
                    ' With no lookup rows, the text is cleared, the status message starts, and
                    ' focus stays here until a code is chosen.
                    TextEdit18.Text = ""
                    ToolStripStatusLabel1.Text = "Please Select ITEM CODE..!!"
                    Timer1.Enabled = True
                    MsgBox("Please Select ITEM CODE..!!", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "ITEM CODE..!?")
                    TextEdit18.Focus()
                End If

            End If
        End If
    End Sub

    ''' <summary>
    ''' Enter or Tab in the lookup grid commits the highlighted row, and the CurrentRow check stops
    ''' an empty grid from being read. In mode 2 the pick is written to the current quote line and
    ''' checked against the other lines. Stock and last price are then shown, and units, tax and
    ''' price are loaded from the item master. ItemMasterGridIDX values other than 1 and 2 do
    ''' nothing.
    ''' </summary>
    Private Sub ItemMasterDataGridView_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGVItemMaster.KeyDown
        If (e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab) AndAlso DGVItemMaster.CurrentRow IsNot Nothing Then
            If ItemMasterGridIDX = 1 Then
                TextEdit18.Text = DGVItemMaster("ItemCodeCol1", DGVItemMaster.CurrentRow.Index).Value
                DataGridView1.CurrentCell = DataGridView1("ItemNameCol", DataGridView1.CurrentRow.Index)
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
            ElseIf ItemMasterGridIDX = 2 Then
                ' The name, code and id are all read before anything is written to DataGridView1,
                ' so they come from the same lookup row.
                Dim PickedName As Object = DGVItemMaster("ItemnameCol1", DGVItemMaster.CurrentRow.Index).Value
                Dim PickedCode As Object = DGVItemMaster("ItemCodeCol1", DGVItemMaster.CurrentRow.Index).Value
                Dim PickedID As Object = DGVItemMaster("itemidcol1", DGVItemMaster.CurrentRow.Index).Value
                TextEdit19.Text = PickedName
                ' Code and name go into the line before the scan below, so the scan compares the
                ' other rows against the values just picked.
                DataGridView1("itemcodecol", DataGridView1.CurrentRow.Index).Value = PickedCode
                DataGridView1("itemnamecol", DataGridView1.CurrentRow.Index).Value = PickedName
                ' The duplicate scan runs for every current row, the first included.
                If DataGridView1.CurrentRow.Index >= 0 Then
                    For I As Integer = 0 To DataGridView1.RowCount - 1
                        ' Item(1, I).RowIndex equals I, so only the current row itself is skipped.
                        If DataGridView1.CurrentRow.Index <> DataGridView1.Item(1, I).RowIndex Then
                            ' A row counts as a duplicate only when both column 1 and column 2
                            ' equal the current row's values.
                            If DataGridView1.Item(1, I).Value = DataGridView1.Item(1, DataGridView1.CurrentRow.Index).Value Then
                                If DataGridView1.Item(2, I).Value = DataGridView1.Item(2, DataGridView1.CurrentRow.Index).Value Then
                                    ToolStripStatusLabel1.Text = "Already Selected this ITEM NAME..! Not able to Select Same Again..!!"
                                    Timer1.Enabled = True
                                    ErrorProvider1.SetError(TextEdit19, "Already Selected this ITEM NAME..! Not able to Select Same Again..!!")
                                    MessageBox.Show("Already Selected this ITEM NAME..! Not able to Select Same Again..!!", "WRONG  SELECTION..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                    ' Clearing column 2 and the name box forces a new pick. Exit
                                    ' Sub returns before the item id, prices or units are written
                                    ' to the line.
                                    DataGridView1.Item(2, DataGridView1.CurrentRow.Index).Value = ""
                                    TextEdit19.Text = ""
                                    TextEdit19.Focus()
                                    Exit Sub
                                End If
                            End If
                        End If
                    Next
                End If

                ' The item id is written only after the duplicate scan passes. The purchase price
                ' is then looked up for that id as of the quote date, and CInt needs the id cell
                ' to hold a number.
                DataGridView1("itemidcol", DataGridView1.CurrentRow.Index).Value = PickedID
                DataGridView1("purpricecol", DataGridView1.CurrentRow.Index).Value = GetPurchasePrice(CInt(DataGridView1("itemidcol", DataGridView1.CurrentRow.Index).Value), DateEdit1.DateTime)


                ' Without descriptions, focus goes straight to the quantity cell and any old
                ' description is cleared. With descriptions, GroupControl10 is shown level with
                ' TextEdit19, and the line's current description is loaded for editing.
                If UseItemDescription = False Then
                    DataGridView1.CurrentCell = DataGridView1("qtyCol", DataGridView1.CurrentRow.Index)
                    DataGridView1("descriptioncol", DataGridView1.CurrentRow.Index).Value = ""
                Else
                    GroupControl10.Visible = True
                    GroupControl10.Top = TextEdit19.Top
                    TextEdit29.Text = DataGridView1("descriptioncol", DataGridView1.CurrentRow.Index).Value
                    TextEdit29.Focus()
                End If

                ' In multi-stock mode the stock label is looked up by item id, name and CSToDate.
                ' In single-stock mode it is looked up by the line's name and code.
                If IsSingleStkSystem = False Then
                    LabelControl29.Text = GetCurStock(PickedID, TextEdit19.Text, CSToDate, False)
                Else : LabelControl29.Text = GetSingleItemStock(DataGridView1("itemnamecol", DataGridView1.CurrentRow.Index).Value, DataGridView1("itemcodecol", DataGridView1.CurrentRow.Index).Value, False)
                End If

                ' Shows the last sales price this customer paid for the item, using the id already
                ' stored on the line.
                LabelControl43.Text = GetLastPrice(CustomerID, DataGridView1("itemidcol", DataGridView1.CurrentRow.Index).Value, "Sales")

                If UseItemDescription = False Then
                    DataGridView1.CurrentCell = DataGridView1("qtyCol", DataGridView1.CurrentRow.Index)
                    DataGridView1("descriptioncol", DataGridView1.CurrentRow.Index).Value = ""
                Else
                    GroupControl10.Visible = True
                    GroupControl10.Top = TextEdit19.Top
                    TextEdit29.Text = DataGridView1("descriptioncol", DataGridView1.CurrentRow.Index).Value
                    TextEdit29.Focus()
                End If

                ' The lookup grid is hidden as soon as a pick is committed.
                DGVItemMaster.Visible = False

                ' The Using block closes the connection at its end, and also on the Exit Sub taken
                ' when the item row is not found.
                Dim con1 As String = ConfigurationManager.AppSettings("MyConnectionString")
                Using con As SqlClient.SqlConnection = New SqlClient.SqlConnection(con1)
                    con.Open()
                    With DataGridView1
                        ' The row must match id, code, name and company together. Appending "" to
                        ' the code and name turns an empty cell into an empty string before it is
                        ' passed as a parameter.
                        Dim str1NameS1 As String = "SELECT * FROM Itemmaster WHERE itemid=@itemid and itemcode=@itemcode and itemname=@itemname and  CompID =@compid"
                        Dim cmd1 = New SqlClient.SqlCommand(str1NameS1, con)
                        cmd1.Parameters.AddWithValue("@itemid", .Item("itemidcol", .CurrentRow.Index).Value)
                        cmd1.Parameters.AddWithValue("@itemcode", .Item("itemcodecol", .CurrentRow.Index).Value & "")
                        cmd1.Parameters.AddWithValue("@itemname", .Item("itemnamecol", .CurrentRow.Index).Value & "")
                        cmd1.Parameters.AddWithValue("@compid", MyCompanyID)
                        Dim reader1 As SqlDataReader = cmd1.ExecuteReader
                        If reader1.HasRows = True Then
                            reader1.Read()
                            ' Units, price, free quantity and discounts are reset only when the
                            ' picked item differs from olditemidcol, so picking the same item
                            ' again on an existing line keeps its pricing. The unit, decimal and
                            ' tax fields after this block are refreshed on every pick.
                            If .Item("olditemidcol", .CurrentRow.Index).Value <> .Item("itemidcol", .CurrentRow.Index).Value Then
                                ' Both the quantity unit and the price unit start from the item's
                                ' Salesper value.
                                .Item("qtyunitcol", .CurrentRow.Index).Value = reader1("Salesper")
                                .Item("priceunitcol", .CurrentRow.Index).Value = reader1("Salesper")
                                ' Price order: a price list number in ComboBoxEdit19 comes first,
                                ' then a non-empty PriceGrp, then the customer's price type.
                                ' Val("3") gives 3, so price list 3 is used, while Val of blank or
                                ' non-numeric text gives 0 and skips the price list. Each lookup
                                ' that finds no row falls back to the item's Salesrate.
                                If Val(ComboBoxEdit19.Text) > 0.0 Then
                                    Dim str1qty As String = "SELECT price FROM pricelist where pricelistno=@pricelistno and compid=@compid and itemid=@itemid"
                                    Dim cmd1qty = New SqlClient.SqlCommand(str1qty, con)
                                    cmd1qty.Parameters.AddWithValue("@pricelistno", Val(ComboBoxEdit19.Text))
                                    cmd1qty.Parameters.AddWithValue("@compid", MyCompanyID)
                                    cmd1qty.Parameters.AddWithValue("@itemid", CInt(.Item("itemidcol", .CurrentRow.Index).Value))
                                    Dim reader1qty As SqlDataReader = cmd1qty.ExecuteReader(CommandBehavior.CloseConnection)
                                    If reader1qty.HasRows = True Then
                                        reader1qty.Read()
                                        ' Prices are stored as text formatted with the CSGenDecNos
                                        ' pattern.
                                        .Item("pricecol", .CurrentRow.Index).Value = Format(reader1qty("price"), CSGenDecNos)
                                    Else
                                        .Item("pricecol", .CurrentRow.Index).Value = Format(reader1("Salesrate"), CSGenDecNos)
                                    End If
                                Else
                                    If Not PriceGrp = "" Then
                                        ' A group price counts only when its group name matches
                                        ' and it carries the same item id, code, name and company
                                        ' as the line.
                                        Dim str1qty As String = "SELECT price FROM Salespricegroup WHERE groupname=@groupname and itemid=@itemid and itemcode=@itemcode and itemname=@itemname and  CompID =@compid"
                                        Dim cmd1qty = New SqlClient.SqlCommand(str1qty, con)
                                        cmd1qty.Parameters.AddWithValue("@groupname", PriceGrp)
                                        cmd1qty.Parameters.AddWithValue("@itemid", .Item("itemidcol", .CurrentRow.Index).Value)
                                        cmd1qty.Parameters.AddWithValue("@itemcode", .Item("itemcodecol", .CurrentRow.Index).Value & "")
                                        cmd1qty.Parameters.AddWithValue("@itemname", .Item("itemnamecol", .CurrentRow.Index).Value & "")
                                        cmd1qty.Parameters.AddWithValue("@compid", MyCompanyID)
                                        Dim reader1qty As SqlDataReader = cmd1qty.ExecuteReader
                                        If reader1qty.HasRows = True Then
                                            reader1qty.Read()
                                            .Item("pricecol", .CurrentRow.Index).Value = Format(reader1qty("price"), CSGenDecNos)
                                        Else : .Item("pricecol", .CurrentRow.Index).Value = Format(reader1("Salesrate"), CSGenDecNos)
                                        End If
                                    Else
                                        ' The customer's pricetype chooses purchaserate, salesrate
                                        ' or mrp from the item row. Any other pricetype leaves
                                        ' pricecol as it was, and a customer with no partymast row
                                        ' gets salesrate.
                                        Dim vatstr1Name1 As String = "SELECT pricetype FROM partymast WHERE partyid=@partyid"
                                        Dim cmdvat = New SqlClient.SqlCommand(vatstr1Name1, con)
                                        cmdvat.Parameters.AddWithValue("@partyid", CustomerID)
                                        Dim readervat As SqlDataReader = cmdvat.ExecuteReader(CommandBehavior.CloseConnection)
                                        If readervat.HasRows = True Then
                                            readervat.Read()
                                            If readervat("pricetype") = "Purchase Price" Then
                                                .Item("pricecol", .CurrentRow.Index).Value = Format(reader1("purchaserate"), CSGenDecNos)
                                            ElseIf readervat("pricetype") = "Sales Price" Then
                                                .Item("pricecol", .CurrentRow.Index).Value = Format(reader1("salesrate"), CSGenDecNos)
                                            ElseIf readervat("pricetype") = "MRP Price" Then
                                                .Item("pricecol", .CurrentRow.Index).Value = Format(reader1("mrp"), CSGenDecNos)
                                            End If
                                        Else
                                            .Item("pricecol", .CurrentRow.Index).Value = Format(reader1("salesrate"), CSGenDecNos)
                                        End If
                                    End If
                                End If
                                ' The free quantity starts at 0, and the scheme discount starts at
                                ' "0.00". The discount is CustDisPer when UsePartyDisPer is set,
                                ' otherwise the item's own disper.
                                .Item("freecol", .CurrentRow.Index).Value = 0
                                If UsePartyDisPer = True Then
                                    .Item("discol", .CurrentRow.Index).Value = CustDisPer
                                Else : .Item("discol", .CurrentRow.Index).Value = reader1("disper")
                                End If
                                .Item("schemediscol", .CurrentRow.Index).Value = "0.00"
                            End If
                            ' These unit, decimal and unit-type cells are the inputs AmountCalc
                            ' reads later in the quantity and unit handlers.
                            .Item("mainunitcol", .CurrentRow.Index).Value = reader1("mainunit")
                            .Item("innerunitcol", .CurrentRow.Index).Value = reader1("innerunit")
                            .Item("unitnoscol", .CurrentRow.Index).Value = reader1("unitnos")
                            .Item("decplacecol", .CurrentRow.Index).Value = reader1("decimal")
                            .Item("unittypecol", .CurrentRow.Index).Value = reader1("unittype")
                            .Item("Salespercol", .CurrentRow.Index).Value = reader1("Salesper")
                            ' With sales tax off, every line gets 0.00 and "Exempt", whatever the
                            ' item's vatper and dutytype hold.
                            If UseSalesTax = True Then
                                .Item("vatpercol", .CurrentRow.Index).Value = reader1("vatper")
                                .Item("dutytypecol", .CurrentRow.Index).Value = reader1("dutytype")
                            Else
                                .Item("vatpercol", .CurrentRow.Index).Value = "0.00"
                                .Item("dutytypecol", .CurrentRow.Index).Value = "Exempt"
                            End If

                            ' The quantity and free-quantity boxes take the item's decimal count,
                            ' which CByte needs to fit from 0 to 255. TextEdit22 and TextEdit23
                            ' are fixed at 2 places.
                            TextEdit20.Properties.Mask.EditMask = CurBalance.TextMask(CByte(reader1("decimal")))
                            TextEdit21.Properties.Mask.EditMask = CurBalance.TextMask(CByte(reader1("decimal")))
                            TextEdit22.Properties.Mask.EditMask = CurBalance.TextMask(2)
                            TextEdit23.Properties.Mask.EditMask = CurBalance.TextMask(2)
                        Else
                            ' No matching item row: focus returns to the name cell and the handler
                            ' exits. The item id and purchase price written earlier stay on the
                            ' line.
                            MsgBox("Please RESTORE THIS ITEM AGAIN IN ITEM MASTER..!!", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "CURREPT IN ITEM MASTER..!?")
                            DataGridView1.CurrentCell = DataGridView1("itemnameCol", DataGridView1.CurrentRow.Index)
                            Timer1.Enabled = False
                            ToolStripStatusLabel1.Visible = False
                            Exit Sub
                        End If
                    End With
                End Using

                ' Success path: the status prompt is switched off.
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False

                DGVItemMaster.Visible = False

            End If
        End If

    End Sub
#End Region

#Region " QUANTITY "
    ''' <summary>
    ''' The mask follows the current line's decplacecol, so an item with 3 decimal places is typed
    ''' with a 3-place mask.
    ''' </summary>
    Private Sub TextEdit20_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit20.GotFocus
        With DataGridView1
            TextEdit20.Properties.Mask.EditMask = CurBalance.TextMask(CByte(.Item("decplacecol", .CurrentRow.Index).Value))
        End With
    End Sub

    ''' <summary>
    ''' The quantity must be above zero. Val treats blank or non-numeric text as 0, so such text is
    ''' refused as well.
    ''' </summary>
    Private Sub TextEdit20_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit20.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If Val(TextEdit20.Text) <= 0.0 Then
                ToolStripStatusLabel1.Text = "Please Type " & DataGridView1("itemnamecol", DataGridView1.CurrentRow.Index).Value & " QUANTITY..!!"
                Timer1.Enabled = True
                MsgBox("Please Type " & DataGridView1("itemnamecol", DataGridView1.CurrentRow.Index).Value & " QUANTITY..!!", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "QUANTITY..?!")
                TextEdit20.Focus()
            Else
                With DataGridView1
                    ' Quantity unit, price unit, quantity, price, the unit set, unit type, both
                    ' discounts, decimal places and DisType all go to AmountCalc, and the result
                    ' is shown with a 2-place grid format.
                    .Item("amountcol", .CurrentRow.Index).Value = CurBalance.AmountCalc(.Item("qtyunitcol", .CurrentRow.Index).Value, .Item("priceunitcol", .CurrentRow.Index).Value, CDec(TextEdit20.Text), CDec(.Item("pricecol", .CurrentRow.Index).Value), .Item("mainunitcol", .CurrentRow.Index).Value, .Item("innerunitcol", .CurrentRow.Index).Value, .Item("unitnoscol", .CurrentRow.Index).Value, .Item("unittypecol", .CurrentRow.Index).Value, .Item("discol", .CurrentRow.Index).Value, .Item("schemediscol", .CurrentRow.Index).Value, .Item("decplacecol", .CurrentRow.Index).Value, DisType)
                    .Item("amountcol", .CurrentRow.Index).Style.Format = CurBalance.GridMask(2)

                    ' Tax ledger lookup and totals run after the amount is stored, so the totals
                    ' include this line's new amount.
                    Call FindTaxLedger()
                    Call TotalCalc()

                    ' Multiple-unit items go next to the unit cell. Single-unit items go to the
                    ' free cell when the dealer option is on, otherwise to the price cell. Any
                    ' other unittype leaves the current cell unchanged.
                    If .Item("unittypecol", .CurrentRow.Index).Value = "Multiple" Then
                        .CurrentCell = .Item("qtyunitcol", .CurrentRow.Index)
                    ElseIf .Item("unittypecol", .CurrentRow.Index).Value = "Single" Then
                        If CSInvUseDealerOpt = True Then
                            .CurrentCell = .Item("freecol", .CurrentRow.Index)
                        Else
                            .CurrentCell = .Item("pricecol", .CurrentRow.Index)
                        End If
                    End If
                End With

                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
            End If
        End If
    End Sub
#End Region

#Region " UNIT2 "
    ''' <summary>
    ''' The dropdown opens on focus, so a unit can be chosen without an extra key press.
    ''' </summary>
    Private Sub ComboBoxEdit4_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit4.GotFocus
        ComboBoxEdit4.ShowPopup()
    End Sub

    ''' <summary>
    ''' Enter or Tab commits the unit. If the inner unit is chosen, Int truncates the quantity, so
    ''' 2.75 becomes 2. The amount is then recomputed with the chosen unit as the quantity unit,
    ''' totals are refreshed, and focus goes to the free or price cell.
    ''' </summary>
    Private Sub ComboBoxEdit4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit4.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            With DataGridView1
                If ComboBoxEdit4.Text = .Item("innerunitcol", .CurrentRow.Index).Value Then
                    .Item("qtycol", .CurrentRow.Index).Value = Int(.Item("qtycol", .CurrentRow.Index).Value)
                End If

                .Item("amountcol", .CurrentRow.Index).Value = CurBalance.AmountCalc(ComboBoxEdit4.Text, .Item("priceunitcol", .CurrentRow.Index).Value, CDec(.Item("qtycol", .CurrentRow.Index).Value), CDec(.Item("pricecol", .CurrentRow.Index).Value), .Item("mainunitcol", .CurrentRow.Index).Value, .Item("innerunitcol", .CurrentRow.Index).Value, .Item("unitnoscol", .CurrentRow.Index).Value, .Item("unittypecol", .CurrentRow.Index).Value, .Item("discol", .CurrentRow.Index).Value, .Item("schemediscol", .CurrentRow.Index).Value, .Item("decplacecol", .CurrentRow.Index).Value, DisType)
                .Item("amountcol", .CurrentRow.Index).Style.Format = CurBalance.GridMask(2)

                Call FindTaxLedger()
                Call TotalCalc()

                If CSInvUseDealerOpt = True Then
                    .CurrentCell = .Item("freecol", .CurrentRow.Index)
                Else
                    .CurrentCell = .Item("pricecol", .CurrentRow.Index)
                End If
            End With
        End If
    End Sub
#End Region

#Region " FREE "

    ''' <summary>
    ''' Same mask rule as the quantity box: the decimal places come from the current line.
    ''' </summary>
    Private Sub TextEdit21_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit21.GotFocus
        With DataGridView1
            TextEdit21.Properties.Mask.EditMask = CurBalance.TextMask(CByte(.Item("decplacecol", .CurrentRow.Index).Value))
        End With
    End Sub

    ''' <summary>
    ''' The free quantity may be zero but not negative. An accepted entry moves focus to the price
    ''' cell.
    ''' </summary>
    Private Sub TextEdit21_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit21.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
                If Val(TextEdit21.Text) < 0.0 Then
                    ToolStripStatusLabel1.Text = "Please Type " & DataGridView1("itemnamecol", DataGridView1.CurrentRow.Index).Value & " FREE NOS..!!"
                    Timer1.Enabled = True
                    MsgBox("Please Type " & DataGridView1("itemnamecol", DataGridView1.CurrentRow.Index).Value & " FREE NOS..!!", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "FREE NOS..?!")
                    TextEdit21.Focus()
                Else
                    With DataGridView1
                        .CurrentCell = .Item("pricecol", .CurrentRow.Index)
                    End With
                    Timer1.Enabled = False
                    ToolStripStatusLabel1.Visible = False
                End If
            End If
        End If
    End Sub

#End Region

End Class
