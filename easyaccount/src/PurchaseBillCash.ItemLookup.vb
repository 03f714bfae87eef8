' Handles keyboard entry for the line items of a purchase bill: choosing an item from the
' DGVItemMaster lookup grid, then committing quantity, unit, free count and price from editor
' controls into the current row of DataGridView1. An Enter or Tab on the lookup grid fills that
' row from the Itemmaster table, a price group or the supplier's price type, and moves focus on to
' the next editor or panel. Each later editor validates its value, recomputes the row amount
' through AmountCalc, refreshes totals with FindTaxLedger and TotalCalc, and sets the next current
' cell. The current row of DataGridView1 is the state every handler reads and writes, so each one
' needs CurrentRow to be set. ItemMasterGridIDX decides whether the lookup fills only the code
' editor or builds the whole line.
Imports System.Configuration
Partial Public Class PurchaseBillCash
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Only Enter or Tab does anything, and only when the lookup grid has a current row.
    ''' ItemMasterGridIDX 1 copies just the item code into TextEdit18 and sends focus back to the
    ''' name column. ItemMasterGridIDX 2 builds the full line. Any other value ignores the key.
    ''' </summary>
    Private Sub ItemMasterDataGridView_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGVItemMaster.KeyDown
        If (e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab) AndAlso DGVItemMaster.CurrentRow IsNot Nothing Then
            If ItemMasterGridIDX = 1 Then
                TextEdit18.Text = DGVItemMaster.Item("ItemCodeCol1", DGVItemMaster.CurrentRow.Index).Value
                DataGridView1.CurrentCell = DataGridView1.Item("ItemNameCol", DataGridView1.CurrentRow.Index)
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
            ElseIf ItemMasterGridIDX = 2 Then
                TextEdit19.Text = DGVItemMaster.Item("ItemnameCol1", DGVItemMaster.CurrentRow.Index).Value
                'chkitem code is exist or not?
                Dim PrevItemCode As Object = DataGridView1.Item("itemcodecol", DataGridView1.CurrentRow.Index).Value
                Dim PrevItemName As Object = DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value
                ' The new code and name go into the current row before the scan, because the scan
                ' compares every other row against these current-row cells.
                DataGridView1.Item("itemcodecol", DataGridView1.CurrentRow.Index).Value = DGVItemMaster.Item("ItemCodeCol1", DGVItemMaster.CurrentRow.Index).Value
                DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value = DGVItemMaster.Item("ItemnameCol1", DGVItemMaster.CurrentRow.Index).Value
                ' The duplicate check runs only when the grid holds more than one row.
                If DataGridView1.RowCount > 1 Then
                    Dim i As Integer
                    For i = 0 To DataGridView1.RowCount - 1
                        ' The RowIndex of the column-1 cell in row i is i itself, so this skips
                        ' only the row being edited.
                        If DataGridView1.CurrentRow.Index <> DataGridView1.Item(1, i).RowIndex Then
                            ' Lines match when both the item code and the item name agree.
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
                ' The item id is copied only after the duplicate scan passes. purordidcol is set
                ' to 0 for a line entered directly.
                DataGridView1.Item("itemidcol", DataGridView1.CurrentRow.Index).Value = DGVItemMaster.Item("itemidcol1", DGVItemMaster.CurrentRow.Index).Value
                DataGridView1.Item("purordidcol", DataGridView1.CurrentRow.Index).Value = 0
                ' UsePurItemDesc picks the next stop. When it is off, focus goes to the quantity
                ' cell and the description is cleared. When it is on, panel GroupControl10 opens
                ' level with TextEdit19, prefilled with the row's current description.
                If UsePurItemDesc = False Then
                    DataGridView1.CurrentCell = DataGridView1.Item("qtyCol", DataGridView1.CurrentRow.Index)
                    DataGridView1.Item("descriptioncol", DataGridView1.CurrentRow.Index).Value = ""
                Else
                    GroupControl10.Visible = True
                    GroupControl10.Top = TextEdit19.Top
                    ComboBoxEdit18.Text = DataGridView1.Item("descriptioncol", DataGridView1.CurrentRow.Index).Value
                    ComboBoxEdit18.Focus()
                End If

                ' When GeneralSetting.IsSingleStkSystem is off, LabelControl29 shows GetCurStock
                ' for the item id, name and CSToDate. Otherwise it shows GetSingleItemStock for
                ' the row's name and code. LabelControl35 then shows GetLastPrice for SupplierID
                ' and the item id.
                If GeneralSetting.IsSingleStkSystem = False Then
                    LabelControl29.Text = GetCurStock(DGVItemMaster.Item("itemidcol1", DGVItemMaster.CurrentRow.Index).Value, TextEdit19.Text, CSToDate, False)
                Else
                    LabelControl29.Text = GetSingleItemStock(DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value, DataGridView1.Item("itemcodecol", DataGridView1.CurrentRow.Index).Value, False)
                End If
                LabelControl35.Text = GetLastPrice(SupplierID, DataGridView1.Item("itemidcol", DataGridView1.CurrentRow.Index).Value, "Purchase")
                'IN DGVITEM MASTR BRNG this CODE FOR hidden OTHER COL
                DGVItemMaster.Visible = False

                'get grid item details
                Dim myStr As String = ConfigurationManager.AppSettings("MyConnectionString")
                ' The connection comes from the MyConnectionString app setting and is disposed
                ' when the Using block ends, including on the early Exit Sub in the Else branch.
                Using Con As New SqlClient.SqlConnection(myStr)
                    Con.Open()
                    With DataGridView1
                        ' The item is looked up by id, code, name and company id together. If no
                        ' row matches all four, the Else branch shows the restore message and
                        ' sends focus back to the name column, leaving the code, name and id
                        ' already written into the row.
                        Dim sqlg As String = "SELECT * FROM Itemmaster WHERE itemid=@itemid and itemcode=@itemcode and itemname=@itemname and  CompID =@compid"

                        Dim cmdg As New SqlClient.SqlCommand(sqlg, Con)
                        cmdg.Parameters.AddWithValue("@itemid", .Item("itemidcol", .CurrentRow.Index).Value)
                        cmdg.Parameters.AddWithValue("@itemcode", .Item("itemcodecol", .CurrentRow.Index).Value)
                        cmdg.Parameters.AddWithValue("@itemname", .Item("itemnamecol", .CurrentRow.Index).Value)
                        cmdg.Parameters.AddWithValue("@compid", GeneralSetting.MyCompanyID)
                        Dim itmreader As SqlClient.SqlDataReader = cmdg.ExecuteReader

                        If itmreader.HasRows = True Then
                            itmreader.Read()
                            ' Discount, free count, the description flag, godown and price are
                            ' reset only when the chosen item differs from olditemidcol. Picking
                            ' the same item again keeps the values already typed for it. The unit
                            ' fields below are refreshed either way.
                            If .Item("olditemidcol", .CurrentRow.Index).Value <> .Item("itemidcol", .CurrentRow.Index).Value Then
                                .Item("freecol", .CurrentRow.Index).Value = 0
                                .Item("isdescselectedcol", .CurrentRow.Index).Value = "False"
                                ' With UsePartyDisPer on, the discount is the supplier's
                                ' SupDisPer. Otherwise it is the item's own disper from
                                ' Itemmaster.
                                If UsePartyDisPer = True Then
                                    .Item("discol", .CurrentRow.Index).Value = SupDisPer
                                Else
                                    .Item("discol", .CurrentRow.Index).Value = itmreader.Item("disper")
                                End If

                                'chk godown name exist or not..
                                If Trim(.Item("godidcol", .CurrentRow.Index).Value) = "" Then
                                    .Item("godidcol", .CurrentRow.Index).Value = 0
                                    .Item("godnamecol", .CurrentRow.Index).Value = ""
                                End If

                                'check purchase group is not none
                                If PriceGrp <> "None" Then
                                    Dim sql2 As String = "SELECT price FROM purpricegroup WHERE groupname=@groupname and itemid=@itemid" & _
                                    " and itemcode=@itemcode and itemname=@itemname" & _
                                    " and  CompID =@compid"

                                    Dim cmdgrp As New SqlClient.SqlCommand(sql2, Con)
                                    cmdgrp.Parameters.AddWithValue("@groupname", PriceGrp)
                                    cmdgrp.Parameters.AddWithValue("@itemid", .Item("itemidcol", .CurrentRow.Index).Value)
                                    cmdgrp.Parameters.AddWithValue("@itemcode", .Item("itemcodecol", .CurrentRow.Index).Value)
                                    cmdgrp.Parameters.AddWithValue("@itemname", .Item("itemnamecol", .CurrentRow.Index).Value)
                                    cmdgrp.Parameters.AddWithValue("@compid", GeneralSetting.MyCompanyID)
                                    Dim itmreadergrp As SqlClient.SqlDataReader = cmdgrp.ExecuteReader
                                    If itmreadergrp.HasRows = True Then
                                        itmreadergrp.Read()
                                        .Item("pricecol", .CurrentRow.Index).Value = Format(itmreadergrp.Item("price"), CSGenDecNos)
                                    Else
                                        .Item("pricecol", .CurrentRow.Index).Value = Format((itmreader.Item("purchaserate")), CSGenDecNos)
                                    End If
                                Else
                                    ' get price for given item
                                    Dim pricecmd As New SqlClient.SqlCommand("SELECT pricetype FROM partymast WHERE partyid=" & SupplierID, Con)
                                    ' CommandBehavior.CloseConnection closes Con when this reader
                                    ' is closed. The pricetype text must match one of the three
                                    ' strings exactly. Any other value leaves the price cell as it
                                    ' was, while a missing party row falls back to purchaserate.
                                    Dim pricereader As SqlClient.SqlDataReader = pricecmd.ExecuteReader(CommandBehavior.CloseConnection)
                                    If pricereader.HasRows = True Then
                                        pricereader.Read()
                                        If pricereader.Item("pricetype") = "Purchase Price" Then
                                            .Item("pricecol", .CurrentRow.Index).Value = Format((itmreader.Item("purchaserate")), CSGenDecNos)
                                        ElseIf pricereader.Item("pricetype") = "Sales Price" Then
                                            .Item("pricecol", .CurrentRow.Index).Value = Format((itmreader.Item("salesrate")), CSGenDecNos)
                                        ElseIf pricereader.Item("pricetype") = "MRP Price" Then
                                            .Item("pricecol", .CurrentRow.Index).Value = Format((itmreader.Item("mrp")), CSGenDecNos)
                                        End If
                                    Else
                                        .Item("pricecol", .CurrentRow.Index).Value = Format((itmreader.Item("purchaserate")), CSGenDecNos)
                                    End If

                                End If
                            End If
                            ' Both the quantity unit and the price unit start at the item's purper
                            ' unit. Main unit, inner unit, unit count, decimal places and unit
                            ' type are stored on the row for AmountCalc and the edit masks.
                            .Item("qtyunitcol", .CurrentRow.Index).Value = itmreader.Item("purper")
                            .Item("priceunitcol", .CurrentRow.Index).Value = itmreader.Item("purper")
                            .Item("mainunitcol", .CurrentRow.Index).Value = itmreader.Item("mainunit")
                            .Item("innerunitcol", .CurrentRow.Index).Value = itmreader.Item("innerunit")
                            .Item("unitnoscol", .CurrentRow.Index).Value = itmreader.Item("unitnos")
                            .Item("decplacecol", .CurrentRow.Index).Value = itmreader.Item("decimal")
                            .Item("unittypecol", .CurrentRow.Index).Value = itmreader.Item("unittype")
                            .Item("purpercol", .CurrentRow.Index).Value = itmreader.Item("purper")

                            ' With UsePurchaseTax off, every line gets VAT "0.00" and duty type
                            ' "Exempt" whatever the item master says.
                            If UsePurchaseTax = True Then
                                .Item("vatpercol", .CurrentRow.Index).Value = itmreader.Item("vatper")
                                .Item("dutytypecol", .CurrentRow.Index).Value = itmreader.Item("dutytype")
                            Else
                                .Item("vatpercol", .CurrentRow.Index).Value = "0.00"
                                .Item("dutytypecol", .CurrentRow.Index).Value = "Exempt"
                            End If

                            ' The quantity and free editors get masks built from the item's
                            ' decimal places. Their GotFocus handlers rebuild the same masks from
                            ' decplacecol.
                            TextEdit20.Properties.Mask.EditMask = TextMask(itmreader.Item("decimal"))
                            TextEdit21.Properties.Mask.EditMask = TextMask(itmreader.Item("decimal"))
                        Else
                            MsgBox("Please RESTORE THIS ITEM AGAIN IN ITEM MASTER..!!", MsgBoxStyle.Critical, "CURREPT IN ITEM MASTER..!?")
                            DataGridView1.CurrentCell = DataGridView1.Item("itemnameCol", DataGridView1.CurrentRow.Index)
                            Timer1.Enabled = False
                            ToolStripStatusLabel1.Visible = False
                            Exit Sub
                        End If
                    End With
                End Using
                ' This success path clears the status message and hides the lookup grid. The
                ' lookup grid was also hidden earlier, before the database read.
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
                DGVItemMaster.Visible = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' The mask is rebuilt from the current row's decplacecol every time the editor gains focus, so
    ''' it follows whichever row is current. CByte fails if that cell is empty or not numeric.
    ''' </summary>
    Private Sub TextEdit20_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit20.GotFocus
        With DataGridView1
            TextEdit20.Properties.Mask.EditMask = TextMask(CByte(.Item("decplacecol", .CurrentRow.Index).Value))
        End With
    End Sub

    ''' <summary>
    ''' Val returns 0 for empty or non-numeric text, so a blank, zero or negative quantity is
    ''' rejected and focus stays on TextEdit20.
    ''' </summary>
    Private Sub TextEdit20_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit20.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If Val(TextEdit20.Text) <= 0 Then
                ToolStripStatusLabel1.Text = "Please Type " & DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value & " QUANTITY..!!"
                Timer1.Enabled = True
                MsgBox("Please Type " & DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value & " QUANTITY..!!", MsgBoxStyle.Information, "QUANTITY..?!")
                TextEdit20.Focus()
            Else
                With DataGridView1
                    If .Item("unittypecol", .CurrentRow.Index).Value = "Multiple" Then
                        If .Item("mainunitcol", .CurrentRow.Index).Value = .Item("qtyunitcol", .CurrentRow.Index).Value Then
                            ' This check applies only to a Multiple-unit item entered in its main
                            ' unit. If the value DecExtract returns for the quantity reaches
                            ' unitnoscol, the quantity is reset to "0" and the handler stops
                            ' before any amount or total is computed. For example, with unitnoscol
                            ' 12, a DecExtract result of 12 or more is rejected.
                            If DecExtract(CDec(TextEdit20.Text), 0) >= CInt(.Item("unitnoscol", .CurrentRow.Index).Value) Then
                                TextEdit20.Text = "0"
                                ToolStripStatusLabel1.Text = "Please Type EXACT QUANTITY..!!"
                                Timer1.Enabled = True
                                MsgBox("Please Type EXACT QUANTITY..!!", MsgBoxStyle.Information, "WRONG QUANTITY..!?")
                                TextEdit20.Focus()
                                Exit Sub
                            End If
                        End If
                    End If
                    ' The amount is computed from the row's units, the typed quantity, price,
                    ' discount, decimal places and DisType, with 0D as the tenth argument. It is
                    ' stored before FindTaxLedger and TotalCalc run, so the totals include it.
                    .Item("amountcol", .CurrentRow.Index).Value = AmountCalc(.Item("qtyunitcol", .CurrentRow.Index).Value, .Item("priceunitcol", .CurrentRow.Index).Value, TextEdit20.Text, .Item("pricecol", .CurrentRow.Index).Value, .Item("mainunitcol", .CurrentRow.Index).Value, .Item("innerunitcol", .CurrentRow.Index).Value, CDec(.Item("unitnoscol", .CurrentRow.Index).Value), .Item("unittypecol", .CurrentRow.Index).Value, .Item("discol", .CurrentRow.Index).Value, 0D, CDec(.Item("decplacecol", .CurrentRow.Index).Value), DisType)
                    .Item("amountcol", .CurrentRow.Index).Style.Format = GridMask(2)

                    FindTaxLedger()
                    TotalCalc()
                    ' With CSInvUseMultiGodown on, the godown panel GroupControl8 opens level with
                    ' TextEdit20, prefilled when a godown is already set. Otherwise a Multiple
                    ' item moves to the quantity unit cell, and a Single item moves to the free
                    ' cell or the price cell depending on CSInvUseDealerOpt. Any other unit type
                    ' leaves the current cell where it is.
                    If CSInvUseMultiGodown = True Then
                        GroupControl8.Visible = True
                        GroupControl8.Top = TextEdit20.Top
                        If CInt(.Item("godidcol", .CurrentRow.Index).Value) > 0 Then
                            ComboBoxEdit21.Text = .Item("godnamecol", .CurrentRow.Index).Value
                        Else
                            ComboBoxEdit21.Text = ""
                        End If
                        ComboBoxEdit21.Focus()
                    Else
                        If .Item("unittypecol", .CurrentRow.Index).Value = "Multiple" Then
                            .CurrentCell = .Item("qtyunitcol", .CurrentRow.Index)
                        ElseIf .Item("unittypecol", .CurrentRow.Index).Value = "Single" Then
                            If CSInvUseDealerOpt = True Then
                                .CurrentCell = .Item("freecol", .CurrentRow.Index)
                            Else
                                .CurrentCell = .Item("pricecol", .CurrentRow.Index)
                            End If
                        End If
                    End If

                End With
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Opening the popup on focus shows the unit choices at once for keyboard entry.
    ''' </summary>
    Private Sub ComboBoxEdit4_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit4.GotFocus
        ComboBoxEdit4.ShowPopup()
    End Sub

    ''' <summary>
    ''' If the chosen unit is the inner unit, the quantity is cut to a whole number with Int, for
    ''' example 2.5 becomes 2. The amount is then recomputed using the combo's text as the quantity
    ''' unit.
    ''' </summary>
    Private Sub ComboBoxEdit4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit4.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            With DataGridView1
                If ComboBoxEdit4.Text = .Item("innerunitcol", .CurrentRow.Index).Value Then
                    .Item("qtycol", .CurrentRow.Index).Value = Int(.Item("qtycol", .CurrentRow.Index).Value)
                End If
                ' The combo text goes straight into AmountCalc in the quantity-unit position. This
                ' handler does not write it into qtyunitcol.
                .Item("amountcol", .CurrentRow.Index).Value = AmountCalc(ComboBoxEdit4.Text, .Item("priceunitcol", .CurrentRow.Index).Value, .Item("qtycol", .CurrentRow.Index).Value, .Item("pricecol", .CurrentRow.Index).Value, .Item("mainunitcol", .CurrentRow.Index).Value, .Item("innerunitcol", .CurrentRow.Index).Value, .Item("unitnoscol", .CurrentRow.Index).Value, .Item("unittypecol", .CurrentRow.Index).Value, .Item("discol", .CurrentRow.Index).Value, 0D, .Item("decplacecol", .CurrentRow.Index).Value, DisType)
                .Item("amountcol", .CurrentRow.Index).Style.Format = GridMask(2)

                FindTaxLedger()
                TotalCalc()
                ' After the unit, focus goes to the free cell when CSInvUseDealerOpt is on,
                ' otherwise to the price cell, the same split the Single branch of the quantity
                ' handler uses.
                If CSInvUseDealerOpt = True Then
                    .CurrentCell = .Item("freecol", .CurrentRow.Index)
                Else
                    .CurrentCell = .Item("pricecol", .CurrentRow.Index)
                End If
            End With
        End If
    End Sub

    ''' <summary>
    ''' The free editor's mask follows the current row's decimal places, as the quantity editor's
    ''' does.
    ''' </summary>
    Private Sub TextEdit21_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit21.GotFocus
        With DataGridView1
            TextEdit21.Properties.Mask.EditMask = TextMask(CByte(.Item("decplacecol", .CurrentRow.Index).Value))
        End With
    End Sub

    Private Sub TextEdit21_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit21.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
                ' A free count of zero is accepted here, unlike quantity and price, which must be
                ' positive. Only a negative value is rejected.
                If Val(TextEdit21.Text) < 0 Then
                    ToolStripStatusLabel1.Text = "Please Type " & DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value & " FREE NOS..!!"
                    Timer1.Enabled = True
                    MsgBox("Please Type " & DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value & " FREE NOS..!!", MsgBoxStyle.Information, "FREE NOS..?!")
                    TextEdit21.Focus()
                Else
                    With DataGridView1
                        ' When the quantity unit is the inner unit, the free count is cut to a
                        ' whole number, for example 3.7 becomes 3. This reads the freecol cell,
                        ' not TextEdit21. The amount is not recomputed here, and focus moves to
                        ' the price cell.
                        If .Item("qtyunitcol", .CurrentRow.Index).Value = .Item("innerunitcol", .CurrentRow.Index).Value Then
                            .Item("freecol", .CurrentRow.Index).Value = Int(.Item("freecol", .CurrentRow.Index).Value)
                        End If
                        .CurrentCell = .Item("pricecol", .CurrentRow.Index)
                    End With
                    Timer1.Enabled = False
                    ToolStripStatusLabel1.Visible = False
                End If
            End If
        End If
    End Sub

    Private Sub TextEdit22_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit22.GotFocus
        ' Price always uses two decimal places, unlike quantity and free count, which take theirs
        ' from the row's decplacecol.
        TextEdit22.Properties.Mask.EditMask = TextMask(2)
    End Sub

    Private Sub TextEdit22_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit22.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' As with quantity, Val makes blank or non-numeric text 0, so only a positive price is
            ' accepted.
            If Val(TextEdit22.Text) <= 0 Then
                ToolStripStatusLabel1.Text = "Please Type " & DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value & " PRICE..!!"
                Timer1.Enabled = True
                MsgBox("Please Type " & DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value & " PRICE..!!", MsgBoxStyle.Information, "PRICE..?!")
                TextEdit22.Focus()
            Else
                With DataGridView1
                    TextEdit22.Properties.Mask.EditMask = TextMask(2)

                    ' Here the price comes from TextEdit22's text, while the quantity, units and
                    ' discount come from the row's cells. Totals are refreshed right after the new
                    ' amount is stored.
                    .Item("amountcol", .CurrentRow.Index).Value = AmountCalc(.Item("qtyunitcol", .CurrentRow.Index).Value, .Item("priceunitcol", .CurrentRow.Index).Value, .Item("qtycol", .CurrentRow.Index).Value, TextEdit22.Text, .Item("mainunitcol", .CurrentRow.Index).Value, .Item("innerunitcol", .CurrentRow.Index).Value, .Item("unitnoscol", .CurrentRow.Index).Value, .Item("unittypecol", .CurrentRow.Index).Value, .Item("discol", .CurrentRow.Index).Value, 0D, .Item("decplacecol", .CurrentRow.Index).Value, DisType)
                    .Item("amountcol", .CurrentRow.Index).Style.Format = GridMask(2)

                    FindTaxLedger()
                    TotalCalc()

                    ' A Multiple item goes on to the price unit cell. A Single item skips straight
                    ' to the discount cell.
                    If .Item("unittypecol", .CurrentRow.Index).Value = "Multiple" Then
                        .CurrentCell = .Item("priceunitcol", .CurrentRow.Index)
                    ElseIf .Item("unittypecol", .CurrentRow.Index).Value = "Single" Then
                        .CurrentCell = .Item("discol", .CurrentRow.Index)
                    End If
                End With
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
            End If
        End If
    End Sub

    Private Sub ComboBoxEdit5_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit5.GotFocus
        ' As with the unit combo, the dropdown opens as soon as the control gains focus.
        ComboBoxEdit5.ShowPopup()
    End Sub

End Class
