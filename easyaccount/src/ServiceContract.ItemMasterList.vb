' Handles keyboard entry of service-contract line items. Picking an item in the lookup grid copies
' it into the current row of DataGridView1, and focus then moves through the quantity, unit, free,
' price and discount editors. The lookup handler rejects an item that is already on another row.
' It loads unit, tax and decimal data from Itemmaster, and takes the price from a sales price
' group, from the customer's price type, or from the item's sales rate. Each value editor
' recomputes the row amount with CurBalance.AmountCalc, putting its own text in place of one cell,
' and then calls FindTaxLedger and TotalCalc. All handlers share the current row of DataGridView1,
' Timer1 and the status label, and the editors rely on the lookup having filled the unit and
' decimal cells first.
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports DevExpress.XtraEditors
Imports System.Configuration
Imports System.Data.OleDb
Partial Public Class ServiceContract
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Do Selection of Data in Itemmaster Display Grid
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub ItemMasterDataGridView_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGVItemMaster.KeyDown
        ' Enter and Tab both confirm the choice, and nothing happens while the lookup grid has no
        ' current row.
        If (e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab) AndAlso DGVItemMaster.CurrentRow IsNot Nothing Then
            ' ItemMasterGridIDX sets the lookup mode. Mode 1 only copies the code into TextEdit18
            ' and moves to the item-name cell, mode 2 fills the whole line, and any other value
            ' does nothing.
            If ItemMasterGridIDX = 1 Then
                TextEdit18.Text = DGVItemMaster.Item("ItemCodeCol1", DGVItemMaster.CurrentRow.Index).Value
                DataGridView1.CurrentCell = DataGridView1.Item("ItemNameCol", DataGridView1.CurrentRow.Index)
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
            ElseIf ItemMasterGridIDX = 2 Then
                ' The values are kept as Object so they are written into the line grid unchanged.
                Dim selName As Object = DGVItemMaster.Item("ItemnameCol1", DGVItemMaster.CurrentRow.Index).Value
                Dim selCode As Object = DGVItemMaster.Item("ItemCodeCol1", DGVItemMaster.CurrentRow.Index).Value
                Dim selId As Object = DGVItemMaster.Item("itemidcol1", DGVItemMaster.CurrentRow.Index).Value
                TextEdit19.Text = selName
                ' Code and name go into the current line before the duplicate check, because that
                ' check compares the current row's own cells with every other row.
                DataGridView1.Item("itemcodecol", DataGridView1.CurrentRow.Index).Value = selCode
                DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value = selName
                ' The duplicate check runs for every current row, the first included.
                If DataGridView1.CurrentRow.Index >= 0 Then
                    Dim rowIndex As Integer
                    For rowIndex = 0 To DataGridView1.RowCount - 1
                        ' Rows are compared by row index, so the current row is never matched
                        ' against itself.
                        If DataGridView1.CurrentRow.Index <> DataGridView1.Item(1, rowIndex).RowIndex Then
                            ' A row counts as a duplicate only when both column 1 and column 2
                            ' match the current row. These columns are read by position, so
                            ' reordering grid columns changes what is compared.
                            If DataGridView1.Item(1, rowIndex).Value = DataGridView1.Item(1, DataGridView1.CurrentRow.Index).Value Then
                                If DataGridView1.Item(2, rowIndex).Value = DataGridView1.Item(2, DataGridView1.CurrentRow.Index).Value Then
                                    ToolStripStatusLabel1.Text = "Already Selected this ITEM NAME..! Not able to Select Same Again..!!"
                                    ' On rejection Timer1 is enabled together with the status
                                    ' text; every success path below disables it and hides the
                                    ' label again.
                                    Timer1.Enabled = True
                                    ErrorProvider1.SetError(TextEdit19, "Already Selected this ITEM NAME..! Not able to Select Same Again..!!")
                                    MessageBox.Show("Already Selected this ITEM NAME..! Not able to Select Same Again..!!", "WRONG  SELECTION..?!", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                                    ' Only the column 2 cell and the name editor are cleared.
                                    ' Because the sub exits here, the item id, prices and units
                                    ' for the rejected item are never written.
                                    DataGridView1.Item(2, DataGridView1.CurrentRow.Index).Value = ""
                                    TextEdit19.Text = ""
                                    TextEdit19.Focus()
                                    Exit Sub
                                End If
                            End If
                        End If
                    Next
                End If
                ' The item id is written only after the duplicate check passes. The sales order id
                ' and purchase price are reset to 0 so the row keeps nothing from a previous item.
                DataGridView1.Item("itemidcol", DataGridView1.CurrentRow.Index).Value = selId
                DataGridView1.Item("salesordidcol", DataGridView1.CurrentRow.Index).Value = 0
                DataGridView1.Item("purpricecol", DataGridView1.CurrentRow.Index).Value = 0

                ' Without item descriptions, focus goes to the quantity cell and the description
                ' is blanked. With them, GroupControl10 is shown level with the name editor and
                ' preloaded with the row's current description.
                If UseItemDescription = False Then
                    DataGridView1.CurrentCell = DataGridView1.Item("qtyCol", DataGridView1.CurrentRow.Index)
                    DataGridView1.Item("descriptioncol", DataGridView1.CurrentRow.Index).Value = ""
                Else
                    GroupControl10.Visible = True
                    GroupControl10.Top = TextEdit19.Top
                    TextEdit29.Text = DataGridView1.Item("descriptioncol", DataGridView1.CurrentRow.Index).Value
                    TextEdit29.Focus()
                End If

                ' GetLastPrice receives the customer, the item id just written and the text
                ' "Service", and its result is shown in LabelControl43.
                LabelControl43.Text = GetLastPrice(CustomerID, DataGridView1.Item("itemidcol", DataGridView1.CurrentRow.Index).Value, "Service")

                ' The same description branch runs again once GetLastPrice has returned.
                If UseItemDescription = False Then
                    DataGridView1.CurrentCell = DataGridView1.Item("qtyCol", DataGridView1.CurrentRow.Index)
                    DataGridView1.Item("descriptioncol", DataGridView1.CurrentRow.Index).Value = ""
                Else
                    GroupControl10.Visible = True
                    GroupControl10.Top = TextEdit19.Top
                    TextEdit29.Text = DataGridView1.Item("descriptioncol", DataGridView1.CurrentRow.Index).Value
                    TextEdit29.Focus()
                End If

                DGVItemMaster.Visible = False
                ' One connection serves the item query and the price queries. The Finally block
                ' disposes it on every exit, including the Exit Sub taken for a missing item.
                Dim strConnectionString As String = ConfigurationManager.AppSettings("MyConnectionString")
                Dim cn As New SqlConnection(strConnectionString)
                Dim dr, drP As SqlDataReader
                Dim sql, SqlPrice As String
                Try
                    cn.Open()
                    With DataGridView1
                        ' The item row must match id, code, name and company together. If any of
                        ' them differs from the database, no row comes back and the else branch
                        ' reports the item as corrupt.
                        sql = "SELECT * FROM Itemmaster WHERE itemid=@itemid and itemcode=@itemcode and itemname=@itemname and  CompID =@compid"
                        With New SqlCommand(sql, cn)
                            .Parameters.AddWithValue("@itemid", DataGridView1.Item("itemidcol", DataGridView1.CurrentRow.Index).Value)
                            .Parameters.AddWithValue("@itemcode", DataGridView1.Item("itemcodecol", DataGridView1.CurrentRow.Index).Value)
                            .Parameters.AddWithValue("@itemname", DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value)
                            .Parameters.AddWithValue("@compid", GeneralSetting.MyCompanyID)
                            dr = .ExecuteReader()
                        End With
                        ' Only the first matching row is read.
                        If dr.HasRows Then
                            dr.Read()
                            ' Price, unit and discount defaults are rewritten only when
                            ' olditemidcol differs from the chosen id. For example, with
                            ' olditemidcol 7, choosing item 7 again keeps the row's price and
                            ' discounts, while choosing item 9 reloads the price and resets free
                            ' and discounts. The unit, decimal and tax cells below are refreshed
                            ' in both cases.
                            If .Item("olditemidcol", .CurrentRow.Index).Value <> .Item("itemidcol", .CurrentRow.Index).Value Then
                                ' The quantity unit and price unit both start as the item's
                                ' Salesper value.
                                .Item("qtyunitcol", .CurrentRow.Index).Value = dr.Item("Salesper")
                                .Item("priceunitcol", .CurrentRow.Index).Value = dr.Item("Salesper")
                                'Checking Price Group
                                If PriceGrp <> "" Then
                                    SqlPrice = "SELECT price FROM Salespricegroup WHERE groupname=@groupname and itemid=@itemid and itemcode=@itemcode and itemname=@itemname and  CompID =@compid"
                                    With New SqlCommand(SqlPrice, cn)
                                        .Parameters.AddWithValue("@groupname", PriceGrp)
                                        .Parameters.AddWithValue("@itemid", DataGridView1.Item("itemidcol", DataGridView1.CurrentRow.Index).Value)
                                        .Parameters.AddWithValue("@itemcode", DataGridView1.Item("itemcodecol", DataGridView1.CurrentRow.Index).Value)
                                        .Parameters.AddWithValue("@itemname", DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value)
                                        .Parameters.AddWithValue("@compid", GeneralSetting.MyCompanyID)
                                        drP = .ExecuteReader()
                                    End With
                                    If drP.HasRows Then
                                        drP.Read()
                                        ' Prices are formatted with CSGenDecNos before they are
                                        ' stored, so the price cell holds text rather than a
                                        ' number.
                                        .Item("pricecol", .CurrentRow.Index).Value = Format(drP.Item("price"), CSGenDecNos)
                                    Else
                                        .Item("pricecol", .CurrentRow.Index).Value = Format(dr.Item("Salesrate"), CSGenDecNos)
                                    End If
                                Else : Dim drT As SqlDataReader
                                    ' This reader uses CommandBehavior.CloseConnection, so closing
                                    ' it also closes the shared connection cn.
                                    With New SqlCommand("SELECT pricetype FROM partymast WHERE partyid=@partyid", cn) : .Parameters.AddWithValue("@partyid", CustomerID) : drT = .ExecuteReader(CommandBehavior.CloseConnection) : End With
                                    If drT.HasRows Then
                                        drT.Read()
                                        ' The types "Purchase Price", "Sales Price" and "MRP
                                        ' Price" map to purchaserate, salesrate and mrp. Any other
                                        ' text leaves pricecol as it was, and a customer with no
                                        ' partymast row gets salesrate.
                                        If drT.Item("pricetype") = "Purchase Price" Then
                                            .Item("pricecol", .CurrentRow.Index).Value = Format(dr.Item("purchaserate"), CSGenDecNos)
                                        ElseIf drT.Item("pricetype") = "Sales Price" Then
                                            .Item("pricecol", .CurrentRow.Index).Value = Format(dr.Item("salesrate"), CSGenDecNos)
                                        ElseIf drT.Item("pricetype") = "MRP Price" Then
                                            .Item("pricecol", .CurrentRow.Index).Value = Format(dr.Item("mrp"), CSGenDecNos)
                                        End If
                                    Else
                                        .Item("pricecol", .CurrentRow.Index).Value = Format(dr.Item("salesrate"), CSGenDecNos)
                                    End If
                                End If
                                'End Checking Price Group
                                .Item("freecol", .CurrentRow.Index).Value = 0
                                .Item("discol", .CurrentRow.Index).Value = "0.00"
                                .Item("schemediscol", .CurrentRow.Index).Value = "0.00"
                            End If
                            ' These unit and decimal cells are what the GotFocus masks and
                            ' AmountCalc read later, so they must be filled before the value
                            ' editors are used.
                            .Item("mainunitcol", .CurrentRow.Index).Value = dr.Item("mainunit")
                            .Item("innerunitcol", .CurrentRow.Index).Value = dr.Item("innerunit")
                            .Item("unitnoscol", .CurrentRow.Index).Value = dr.Item("unitnos")
                            .Item("decplacecol", .CurrentRow.Index).Value = dr.Item("decimal")
                            .Item("unittypecol", .CurrentRow.Index).Value = dr.Item("unittype")
                            .Item("Salespercol", .CurrentRow.Index).Value = dr.Item("Salesper")
                            ' When UseSalesTax is off, the row gets 0.00 VAT and duty type
                            ' "Exempt", whatever the item master holds.
                            If UseSalesTax Then
                                .Item("vatpercol", .CurrentRow.Index).Value = dr.Item("vatper")
                                .Item("dutytypecol", .CurrentRow.Index).Value = dr.Item("dutytype")
                            Else
                                .Item("vatpercol", .CurrentRow.Index).Value = "0.00"
                                .Item("dutytypecol", .CurrentRow.Index).Value = "Exempt"
                            End If
                            ' The quantity and free editors follow the item's decimal places,
                            ' while the price and scheme-discount editors are fixed at two.
                            TextEdit20.Properties.Mask.EditMask = CurBalance.TextMask(dr.Item("decimal"))
                            TextEdit21.Properties.Mask.EditMask = CurBalance.TextMask(dr.Item("decimal"))
                            TextEdit22.Properties.Mask.EditMask = CurBalance.TextMask(2)
                            TextEdit23.Properties.Mask.EditMask = CurBalance.TextMask(2)
                        Else
                            ' When the item row is missing, focus returns to the item-name cell
                            ' and the sub exits. Cells already written above stay on the row.
                            MsgBox("Please RESTORE THIS ITEM AGAIN IN ITEM MASTER..!!", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "CURREPT IN ITEM MASTER..!?")
                            DataGridView1.CurrentCell = DataGridView1.Item("itemnameCol", DataGridView1.CurrentRow.Index)
                            Timer1.Enabled = False
                            ToolStripStatusLabel1.Visible = False
                            Exit Sub
                        End If
                    End With
                Finally
                    If cn IsNot Nothing Then cn.Dispose()
                End Try
                ' These lines run only after a successful load and stop the status timer, hide the
                ' label and close the lookup grid.
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
                DGVItemMaster.Visible = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' The quantity mask uses the row's decplacecol, so a quantity accepts as many decimals as the
    ''' item allows. A current row must exist.
    ''' </summary>
    Private Sub TextEdit20_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit20.GotFocus 'QTY
        With DataGridView1
            TextEdit20.Properties.Mask.EditMask = CurBalance.TextMask(.Item("decplacecol", .CurrentRow.Index).Value)
        End With
    End Sub

    Private Sub TextEdit20_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit20.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' Val returns 0 for blank or non-numeric text, so blank, zero and negative quantities
            ' all keep focus here with a message.
            If Val(TextEdit20.Text) <= 0 Then
                ToolStripStatusLabel1.Text = "Please Type " & DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value & " QUANTITY..!!"
                Timer1.Enabled = True
                MsgBox("Please Type " & DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value & " QUANTITY..!!", MsgBoxStyle.OkOnly + MsgBoxStyle.Information, "QUANTITY..?!")
                TextEdit20.Focus()
            Else
                With DataGridView1
                    ' The editor text fills the quantity slot of AmountCalc, and qtycol itself is
                    ' not written here. The arguments are quantity unit, price unit, quantity,
                    ' price, main unit, inner unit, unit count, unit type, discount, scheme
                    ' discount, decimals and DisType.
                    .Item("amountcol", .CurrentRow.Index).Value = CurBalance.AmountCalc(.Item("qtyunitcol", .CurrentRow.Index).Value, .Item("priceunitcol", .CurrentRow.Index).Value, TextEdit20.Text, .Item("pricecol", .CurrentRow.Index).Value, .Item("mainunitcol", .CurrentRow.Index).Value, .Item("innerunitcol", .CurrentRow.Index).Value, .Item("unitnoscol", .CurrentRow.Index).Value, .Item("unittypecol", .CurrentRow.Index).Value, .Item("discol", .CurrentRow.Index).Value, .Item("schemediscol", .CurrentRow.Index).Value, .Item("decplacecol", .CurrentRow.Index).Value, DisType)
                    .Item("amountcol", .CurrentRow.Index).Style.Format = CurBalance.GridMask(2)
                    ' FindTaxLedger runs before TotalCalc, so the totals see the new amount.
                    FindTaxLedger()
                    TotalCalc()
                    ' Items of type "Multiple" go next to the quantity-unit cell. Items of type
                    ' "Single" go to free when CSInvUseDealerOpt is set and to price otherwise.
                    ' Any other unit type leaves the current cell unchanged.
                    If .Item("unittypecol", .CurrentRow.Index).Value = "Multiple" Then
                        .CurrentCell = .Item("qtyunitcol", .CurrentRow.Index)
                    ElseIf .Item("unittypecol", .CurrentRow.Index).Value = "Single" Then
                        If CSInvUseDealerOpt Then
                            .CurrentCell = .Item("freecol", .CurrentRow.Index)
                        Else
                            .CurrentCell = .Item("pricecol", .CurrentRow.Index)
                        End If
                    End If
                    Timer1.Enabled = False
                    ToolStripStatusLabel1.Visible = False
                End With
            End If
        End If
    End Sub

    Private Sub ComboBoxEdit4_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit4.GotFocus
        ' The popup opens on focus so the unit list is visible at once.
        ComboBoxEdit4.ShowPopup()
    End Sub

    Private Sub ComboBoxEdit4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit4.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            With DataGridView1
                ' When the chosen unit is the item's inner unit, Int drops the fraction from the
                ' quantity, so 2.75 becomes 2.
                If ComboBoxEdit4.Text = .Item("innerunitcol", .CurrentRow.Index).Value Then .Item("qtycol", .CurrentRow.Index).Value = Int(.Item("qtycol", .CurrentRow.Index).Value)
                ' The combo text fills the quantity-unit slot of AmountCalc, and qtyunitcol itself
                ' is not updated here.
                .Item("amountcol", .CurrentRow.Index).Value = CurBalance.AmountCalc(ComboBoxEdit4.Text, .Item("priceunitcol", .CurrentRow.Index).Value, .Item("qtycol", .CurrentRow.Index).Value, .Item("pricecol", .CurrentRow.Index).Value, .Item("mainunitcol", .CurrentRow.Index).Value, .Item("innerunitcol", .CurrentRow.Index).Value, .Item("unitnoscol", .CurrentRow.Index).Value, .Item("unittypecol", .CurrentRow.Index).Value, .Item("discol", .CurrentRow.Index).Value, .Item("schemediscol", .CurrentRow.Index).Value, .Item("decplacecol", .CurrentRow.Index).Value, DisType)
                .Item("amountcol", .CurrentRow.Index).Style.Format = CurBalance.GridMask(2)
                FindTaxLedger()
                TotalCalc()
                If CSInvUseDealerOpt Then
                    .CurrentCell = .Item("freecol", .CurrentRow.Index)
                Else
                    .CurrentCell = .Item("pricecol", .CurrentRow.Index)
                End If
            End With
        End If
    End Sub

    Private Sub TextEdit21_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit21.GotFocus 'FREE
        With DataGridView1
            ' This uses the same decimal rule as the quantity editor.
            TextEdit21.Properties.Mask.EditMask = CurBalance.TextMask(.Item("decplacecol", .CurrentRow.Index).Value)
        End With
    End Sub

    Private Sub TextEdit21_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit21.KeyDown
        ' And binds tighter than Or, so this condition reduces to Enter or Tab.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab And e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' Zero free items is allowed and only a negative value is rejected. The free value is
            ' not passed to AmountCalc here.
            If Val(TextEdit21.Text) < 0 Then
                ToolStripStatusLabel1.Text = "Please Type " & DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value & " FREE NOS..!!"
                Timer1.Enabled = True
                MsgBox("Please Type " & DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value & " FREE NOS..!!", MsgBoxStyle.OkOnly + MsgBoxStyle.Information, "FREE NOS..?!")
                TextEdit21.Focus()
            Else
                With DataGridView1
                    .CurrentCell = .Item("pricecol", .CurrentRow.Index)
                    Timer1.Enabled = False
                    ToolStripStatusLabel1.Visible = False
                End With
            End If
        End If
    End Sub

    Private Sub TextEdit22_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit22.KeyDown
        ' Ctrl+Q opens GroupControl12 and moves focus to TextEdit30 without validating the price.
        If e.Control = True And e.KeyCode = Keys.Q Then   'VIEW BILL PRICE
            GroupControl12.Visible = True
            TextEdit30.Focus()
            Exit Sub
        ElseIf e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' The service price must be greater than zero, and blank text counts as zero.
            If Val(TextEdit22.Text) <= 0 Then
                ToolStripStatusLabel1.Text = "Please Type " & DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value & " SERVICE PRICE..!!"
                Timer1.Enabled = True
                MsgBox("Please Type " & DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value & " SERVICE PRICE..!!", MsgBoxStyle.OkOnly + MsgBoxStyle.Information, "PRICE..?!")
                TextEdit22.Focus()
            Else
                With DataGridView1
                    ' The editor mask is reset to two decimals before the amount is computed.
                    TextEdit22.Properties.Mask.EditMask = CurBalance.TextMask(2)
                    ' The editor text fills the price slot of AmountCalc, and pricecol itself is
                    ' not written here.
                    .Item("amountcol", .CurrentRow.Index).Value = CurBalance.AmountCalc(.Item("qtyunitcol", .CurrentRow.Index).Value, .Item("priceunitcol", .CurrentRow.Index).Value, .Item("qtycol", .CurrentRow.Index).Value, TextEdit22.Text, .Item("mainunitcol", .CurrentRow.Index).Value, .Item("innerunitcol", .CurrentRow.Index).Value, .Item("unitnoscol", .CurrentRow.Index).Value, .Item("unittypecol", .CurrentRow.Index).Value, .Item("discol", .CurrentRow.Index).Value, .Item("schemediscol", .CurrentRow.Index).Value, .Item("decplacecol", .CurrentRow.Index).Value, DisType)
                    .Item("amountcol", .CurrentRow.Index).Style.Format = CurBalance.GridMask(2)
                    FindTaxLedger()
                    TotalCalc()
                    ' Items of type "Multiple" go next to the price-unit cell and items of type
                    ' "Single" go to the discount cell.
                    If .Item("unittypecol", .CurrentRow.Index).Value = "Multiple" Then
                        .CurrentCell = .Item("priceunitcol", .CurrentRow.Index)
                    ElseIf .Item("unittypecol", .CurrentRow.Index).Value = "Single" Then
                        .CurrentCell = .Item("discol", .CurrentRow.Index)
                    End If
                    Timer1.Enabled = False
                    ToolStripStatusLabel1.Visible = False
                End With
            End If
        End If
    End Sub

    Private Sub ComboBoxEdit5_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit5.GotFocus
        ' The popup opens on focus so the price units are listed at once.
        ComboBoxEdit5.ShowPopup()
    End Sub

    Private Sub ComboBoxEdit5_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit5.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            With DataGridView1
                ' The combo text fills the price-unit slot of AmountCalc, and focus then always
                ' moves to the discount cell.
                .Item("amountcol", .CurrentRow.Index).Value = CurBalance.AmountCalc(.Item("qtyunitcol", .CurrentRow.Index).Value, ComboBoxEdit5.Text, .Item("qtycol", .CurrentRow.Index).Value, .Item("pricecol", .CurrentRow.Index).Value, .Item("mainunitcol", .CurrentRow.Index).Value, .Item("innerunitcol", .CurrentRow.Index).Value, .Item("unitnoscol", .CurrentRow.Index).Value, .Item("unittypecol", .CurrentRow.Index).Value, .Item("discol", .CurrentRow.Index).Value, .Item("schemediscol", .CurrentRow.Index).Value, .Item("decplacecol", .CurrentRow.Index).Value, DisType)
                .Item("amountcol", .CurrentRow.Index).Style.Format = CurBalance.GridMask(2)
                FindTaxLedger()
                TotalCalc()
                .CurrentCell = .Item("discol", .CurrentRow.Index)
            End With
        End If
    End Sub

    Private Sub TextEdit23_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit23.GotFocus 'SCHEMEDISC
        ' The scheme-discount editor always takes two decimals, whatever the item's decimal
        ' places.
        TextEdit23.Properties.Mask.EditMask = CurBalance.TextMask(2)
    End Sub

End Class
