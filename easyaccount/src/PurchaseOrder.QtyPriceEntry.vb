' Handles keyboard entry of purchase order lines in DataGridView1: picking an item from the popup
' item list, then the quantity, unit, free quantity, price and price unit editors for the current
' row. A pick by name copies the item into the row, rejects a duplicate, shows stock and last
' price, and loads unit, tax and default price fields from the item master. Each editor's Enter or
' Tab handler checks its value, recomputes the row amount with CurBalance.AmountCalc, calls
' FindTaxLedger and then TotalCalc, and moves the current cell to the next column. Timer1 and
' ToolStripStatusLabel1 carry the status message: a failed check turns the timer on, and a success
' turns it off and hides the label.
Imports DevExpress.XtraEditors.Controls
Imports System.Data.SqlClient
Imports System.Configuration
Partial Public Class PurchaseOrder
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Enter or Tab on the popup item list, ignored when the list has no current row.
    ''' ItemMasterGridIDX picks the mode: 1 puts the chosen code into TextEdit18 and moves to the
    ''' name cell without filling the row, 2 fills the whole row, and any other value does nothing.
    ''' </summary>
    Private Sub ItemMasterDataGridView_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ItemMasterDataGridView.KeyDown
        If (e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab) AndAlso ItemMasterDataGridView.CurrentRow IsNot Nothing Then
            If ItemMasterGridIDX = 1 Then
                TextEdit18.Text = ItemMasterDataGridView.Item("ItemCodeCol1", ItemMasterDataGridView.CurrentRow.Index).Value
                Me.DataGridView1.CurrentCell = Me.DataGridView1.Item("ItemNameCol", Me.DataGridView1.CurrentRow.Index)
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
            ElseIf ItemMasterGridIDX = 2 Then
                TextEdit19.Text = ItemMasterDataGridView.Item("ItemnameCol1", ItemMasterDataGridView.CurrentRow.Index).Value
                ' Code and name go into the row before the duplicate scan, because the scan
                ' compares every other row against these two cells of the current row.
                DataGridView1.Item("itemcodecol", DataGridView1.CurrentRow.Index).Value = ItemMasterDataGridView.Item("ItemCodeCol1", ItemMasterDataGridView.CurrentRow.Index).Value
                DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value = ItemMasterDataGridView.Item("ItemnameCol1", ItemMasterDataGridView.CurrentRow.Index).Value
                Dim i As Integer
                ' Every row is checked for duplicates. Rows are compared by
                ' their code and name cells. The current row already holds the
                ' new pick, so a match means the same item appears twice.
                If Me.DataGridView1.CurrentRow.Index >= 0 Then
                    For i = 0 To Me.DataGridView1.RowCount - 1
                        ' Item(1, i).RowIndex equals i, so this only skips the current row itself.
                        If Me.DataGridView1.CurrentRow.Index <> DataGridView1.Item(1, i).RowIndex Then
                            If DataGridView1.Item("itemcodecol", i).Value = DataGridView1.Item("itemcodecol", Me.DataGridView1.CurrentRow.Index).Value Then
                                If DataGridView1.Item("itemnamecol", i).Value = DataGridView1.Item("itemnamecol", Me.DataGridView1.CurrentRow.Index).Value Then
                                    ToolStripStatusLabel1.Text = "Already Selected this ITEM NAME..! Not able to Select Same Again..!!"
                                    Timer1.Enabled = True
                                    ErrorProvider1.SetError(TextEdit19, "Already Selected this ITEM NAME..! Not able to Select Same Again..!!")
                                    MessageBox.Show("Already Selected this ITEM NAME..! Not able to Select Same Again..!!", "WRONG  SELECTION..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                    ' Only cell 2, the name, is cleared. The item code set above stays in the
                                    ' row.
                                    DataGridView1.Item(2, Me.DataGridView1.CurrentRow.Index).Value = ""
                                    TextEdit19.Text = ""
                                    TextEdit19.Focus()
                                    ' Leaving here skips the item id, stock, price and unit steps
                                    ' below, and the item list stays visible because it is only
                                    ' hidden further down.
                                    Exit Sub
                                End If
                            End If
                        End If
                    Next
                End If
                ' The id is copied only after the duplicate check passes, so a rejected pick never
                ' writes the new item id into the row.
                DataGridView1.Item("itemidcol", DataGridView1.CurrentRow.Index).Value = ItemMasterDataGridView.Item("itemidcol1", ItemMasterDataGridView.CurrentRow.Index).Value
                ' LabelControl22 shows stock from one of two sources chosen by the setting: by
                ' item id, name and CSToDate, or by the row's name and code.
                If GeneralSetting.IsSingleStkSystem = False Then
                    LabelControl22.Text = CurStockFunctions.GetCurStock(CInt(ItemMasterDataGridView.Item("itemidcol1", ItemMasterDataGridView.CurrentRow.Index).Value), TextEdit19.Text, CSToDate, False)
                Else
                    LabelControl22.Text = SingleStock.GetSingleItemStock(DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value, DataGridView1.Item("itemcodecol", DataGridView1.CurrentRow.Index).Value, False)
                End If

                ' LabelControl35 shows the last purchase price for this item from the current
                ' SupplierID.
                LabelControl35.Text = GetLastPrice(SupplierID, DataGridView1.Item("itemidcol", DataGridView1.CurrentRow.Index).Value, "Purchase")
                ''Item Desc Begin
                If UsePurItemDesc = False Then
                    Me.DataGridView1.CurrentCell = Me.DataGridView1.Item("qtyCol", Me.DataGridView1.CurrentRow.Index)
                    Me.DataGridView1.Item("descriptioncol", Me.DataGridView1.CurrentRow.Index).Value = ""
                Else
                    Me.GroupControl10.Visible = True
                    Me.GroupControl10.Top = TextEdit19.Top
                    Me.ComboBoxEdit18.Text = Me.DataGridView1.Item("descriptioncol", Me.DataGridView1.CurrentRow.Index).Value
                    Me.ComboBoxEdit18.Focus()
                End If
                ItemMasterDataGridView.Visible = False
                Dim objConnection As String
                Dim strsql As String
                Dim RsTemp As SqlDataReader
                Dim CmdTemp As SqlCommand
                objConnection = ConfigurationManager.AppSettings("MyConnectionString")
                Using cn As New SqlConnection(objConnection)
                    cn.Open()
                    With DataGridView1
                        ' The item master row must match the row's id, code and name together for
                        ' this company; if none matches, the Else branch reports a damaged item
                        ' and sends focus back to the name cell.
                        strsql = "SELECT * FROM Itemmaster WHERE itemid=@itemid and itemcode=@itemcode and itemname=@itemname and  CompID =" & MyCompanyID
                        CmdTemp = New SqlCommand(strsql, cn)
                        CmdTemp.Parameters.AddWithValue("@itemid", CInt(.Item("itemidcol", .CurrentRow.Index).Value))
                        CmdTemp.Parameters.AddWithValue("@itemcode", Convert.ToString(.Item("itemcodecol", .CurrentRow.Index).Value))
                        CmdTemp.Parameters.AddWithValue("@itemname", Convert.ToString(.Item("itemnamecol", .CurrentRow.Index).Value))
                        RsTemp = CmdTemp.ExecuteReader
                        If RsTemp.HasRows Then
                            RsTemp.Read()
                            ' Defaults are reset only when olditemidcol differs from the new item
                            ' id, so re-picking the item a row already held keeps its entered
                            ' price, free quantity and discount, while the unit and tax fields
                            ' below are refreshed on every successful pick.
                            If .Item("olditemidcol", .CurrentRow.Index).Value <> .Item("itemidcol", .CurrentRow.Index).Value Then
                                ' Both the quantity unit and the price unit start from the item's
                                ' purper value.
                                .Item("qtyunitcol", .CurrentRow.Index).Value = RsTemp!purper
                                .Item("priceunitcol", .CurrentRow.Index).Value = RsTemp!purper
                                ' With a price group, the group's price for this item is used,
                                ' falling back to purchaserate when the group has no row for it;
                                ' without a group, the supplier's pricetype decides. For example,
                                ' a supplier whose pricetype is Sales Price gets salesrate.
                                If PriceGrp <> "" Then
                                    Dim strR As String = "SELECT price FROM purpricegroup WHERE groupname=@groupname and itemid=@itemid and itemcode=@itemcode and itemname=@itemname and  CompID =" & MyCompanyID
                                    Dim CmdR As New SqlCommand(strR, cn)
                                    CmdR.Parameters.AddWithValue("@groupname", PriceGrp)
                                    CmdR.Parameters.AddWithValue("@itemid", CInt(.Item("itemidcol", .CurrentRow.Index).Value))
                                    CmdR.Parameters.AddWithValue("@itemcode", Convert.ToString(.Item("itemcodecol", .CurrentRow.Index).Value))
                                    CmdR.Parameters.AddWithValue("@itemname", Convert.ToString(.Item("itemnamecol", .CurrentRow.Index).Value))
                                    Dim RsTempR As SqlDataReader = CmdR.ExecuteReader
                                    If RsTempR.HasRows Then
                                        RsTempR.Read()
                                        ' Prices are formatted with CSGenDecNos as the format
                                        ' string before going into the cell.
                                        .Item("pricecol", .CurrentRow.Index).Value = Format(RsTempR!price, CSGenDecNos)
                                    Else
                                        .Item("pricecol", .CurrentRow.Index).Value = Format(RsTemp!purchaserate, CSGenDecNos)
                                    End If
                                Else
                                    ' A supplier with no partymast row gets purchaserate, and a
                                    ' pricetype matching none of the three names below leaves
                                    ' pricecol as it was.
                                    Dim strPR As String = "SELECT pricetype FROM partymast WHERE partyid=" & SupplierID
                                    Dim CmdPR As New SqlCommand(strPR, cn)
                                    Dim RsTempPR As SqlDataReader = CmdPR.ExecuteReader(CommandBehavior.CloseConnection)
                                    If RsTempPR.HasRows = True Then
                                        RsTempPR.Read()
                                        If RsTempPR!pricetype = "Purchase Price" Then
                                            .Item("pricecol", .CurrentRow.Index).Value = Format(RsTemp!purchaserate, CSGenDecNos)
                                        ElseIf RsTempPR!pricetype = "Sales Price" Then
                                            .Item("pricecol", .CurrentRow.Index).Value = Format(RsTemp!salesrate, CSGenDecNos)
                                        ElseIf RsTempPR!pricetype = "MRP Price" Then
                                            .Item("pricecol", .CurrentRow.Index).Value = Format(RsTemp!mrp, CSGenDecNos)
                                        End If
                                    Else
                                        .Item("pricecol", .CurrentRow.Index).Value = Format(RsTemp!purchaserate, CSGenDecNos)
                                    End If
                                End If
                                ' A freshly picked item starts with zero free quantity.
                                .Item("freecol", .CurrentRow.Index).Value = 0
                                ' The discount is the supplier's SupDisPer when UsePartyDisPer is
                                ' set, otherwise the item's own disper.
                                If UsePartyDisPer = True Then
                                    .Item("discol", .CurrentRow.Index).Value = SupDisPer
                                Else
                                    .Item("discol", .CurrentRow.Index).Value = RsTemp!disper
                                End If
                            End If
                            ' AmountCalc in the handlers below reads these unit and decimal fields
                            ' from the row, so they must be set before any amount is computed.
                            .Item("mainunitcol", .CurrentRow.Index).Value = RsTemp!mainunit
                            .Item("innerunitcol", .CurrentRow.Index).Value = RsTemp!innerunit
                            .Item("unitnoscol", .CurrentRow.Index).Value = RsTemp!unitnos
                            .Item("decplacecol", .CurrentRow.Index).Value = RsTemp!decimal
                            .Item("unittypecol", .CurrentRow.Index).Value = RsTemp!unittype
                            .Item("purpercol", .CurrentRow.Index).Value = RsTemp!purper
                            ' Without purchase tax, the row gets a 0.00 rate and Exempt duty type
                            ' whatever the item master holds.
                            If UsePurchaseTax = True Then
                                .Item("vatpercol", .CurrentRow.Index).Value = RsTemp!vatper
                                .Item("dutytypecol", .CurrentRow.Index).Value = RsTemp!dutytype
                            Else
                                .Item("vatpercol", .CurrentRow.Index).Value = "0.00"
                                .Item("dutytypecol", .CurrentRow.Index).Value = "Exempt"
                            End If
                            ' The quantity and free editors take the item's decimal places, while
                            ' the price editors use two.
                            TextEdit20.Properties.Mask.EditMask = CurBalance.TextMask(RsTemp!decimal)
                            TextEdit21.Properties.Mask.EditMask = CurBalance.TextMask(RsTemp!decimal)
                            TextEdit22.Properties.Mask.EditMask = CurBalance.TextMask(2)
                            TextEdit23.Properties.Mask.EditMask = CurBalance.TextMask(2)
                        Else
                            MsgBox("Please RESTORE THIS ITEM AGAIN IN ITEM MASTER..!!", MsgBoxStyle.Critical, "CURREPT IN ITEM MASTER..!?")
                            Me.DataGridView1.CurrentCell = Me.DataGridView1.Item("itemnameCol", Me.DataGridView1.CurrentRow.Index)
                            Timer1.Enabled = False
                            ToolStripStatusLabel1.Visible = False
                            Exit Sub
                        End If

                    End With
                End Using
                ' Reached only after a successful fill, clearing any duplicate or status message
                ' shown earlier.
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
                ItemMasterDataGridView.Visible = False
            End If
        End If
    End Sub

#Region "QUANTITY COLUMN"
    ''' <summary>
    ''' Quantity editor. Val gives 0 for empty or non-numeric text, so such text is rejected like
    ''' zero or a negative value and focus stays in the editor.
    ''' </summary>
    Private Sub TextEdit20_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit20.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If Val(TextEdit20.Text) <= 0 Then
                ToolStripStatusLabel1.Text = "Please Type " & DataGridView1.Item("itemnamecol", Me.DataGridView1.CurrentRow.Index).Value & " QUANTITY..!!"
                Timer1.Enabled = True
                MsgBox("Please Type " & DataGridView1.Item("itemnamecol", Me.DataGridView1.CurrentRow.Index).Value & " QUANTITY..!!", MsgBoxStyle.Information, "QUANTITY..?!")
                TextEdit20.Focus()
            Else
                With DataGridView1
                    ' The quantity comes from TextEdit20's text; units, price, discount and
                    ' decimal places come from the row, and the result is shown with two decimals.
                    .Item("amountcol", .CurrentRow.Index).Value = CurBalance.AmountCalc(.Item("qtyunitcol", .CurrentRow.Index).Value, .Item("priceunitcol", .CurrentRow.Index).Value, CDec(TextEdit20.Text), .Item("pricecol", .CurrentRow.Index).Value, .Item("mainunitcol", .CurrentRow.Index).Value, .Item("innerunitcol", .CurrentRow.Index).Value, .Item("unitnoscol", .CurrentRow.Index).Value, .Item("unittypecol", .CurrentRow.Index).Value, .Item("discol", .CurrentRow.Index).Value, 0, .Item("decplacecol", .CurrentRow.Index).Value, DisType)
                    .Item("amountcol", .CurrentRow.Index).Style.Format = CurBalance.GridMask(2)
                    ' Every handler in this file that recomputes an amount calls FindTaxLedger
                    ' before TotalCalc.
                    Call FindTaxLedger()
                    Call TotalCalc()
                    ' Next cell: a Multiple unit type goes to the quantity unit, a Single one to
                    ' free quantity when the dealer option is on or to price otherwise; any other
                    ' unit type leaves the current cell unchanged.
                    If .Item("unittypecol", .CurrentRow.Index).Value = "Multiple" Then
                        .CurrentCell = .Item("qtyunitcol", .CurrentRow.Index)
                    ElseIf .Item("unittypecol", .CurrentRow.Index).Value = "Single" Then
                        If CSInvUseDealerOpt = True Then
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
#End Region

#Region "UNIT COLUMN"
    ''' <summary>
    ''' Opening the list on focus lets the unit be chosen by keyboard straight away.
    ''' </summary>
    Private Sub ComboBoxEdit4_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit4.GotFocus
        ComboBoxEdit4.ShowPopup()
    End Sub
    Private Sub ComboBoxEdit4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit4.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            With DataGridView1
                ' Choosing the inner unit drops the fraction from the quantity before the amount
                ' is recomputed; for example 2.75 becomes 2.
                If ComboBoxEdit4.Text = .Item("innerunitcol", .CurrentRow.Index).Value Then
                    .Item("qtycol", .CurrentRow.Index).Value = Int(.Item("qtycol", .CurrentRow.Index).Value)
                End If
                ' The chosen unit is passed as the quantity unit in place of qtyunitcol, together
                ' with the row's stored quantity.
                .Item("amountcol", .CurrentRow.Index).Value = CurBalance.AmountCalc(ComboBoxEdit4.Text, .Item("priceunitcol", .CurrentRow.Index).Value, CDec(.Item("qtycol", .CurrentRow.Index).Value), .Item("pricecol", .CurrentRow.Index).Value, .Item("mainunitcol", .CurrentRow.Index).Value, .Item("innerunitcol", .CurrentRow.Index).Value, .Item("unitnoscol", .CurrentRow.Index).Value, .Item("unittypecol", .CurrentRow.Index).Value, .Item("discol", .CurrentRow.Index).Value, 0, .Item("decplacecol", .CurrentRow.Index).Value, DisType)
                .Item("amountcol", .CurrentRow.Index).Style.Format = CurBalance.GridMask(2)
                Call FindTaxLedger()
                Call TotalCalc()
                ' After the unit, the cursor goes to free quantity with the dealer option, else to
                ' price.
                If CSInvUseDealerOpt = True Then
                    .CurrentCell = .Item("freecol", .CurrentRow.Index)
                Else
                    .CurrentCell = .Item("pricecol", .CurrentRow.Index)
                End If

            End With
        End If
    End Sub
#End Region

#Region "Free QUANTITY COLUMN"
    ''' <summary>
    ''' Free quantity editor. Unlike quantity and price, zero is accepted and only a negative value
    ''' is rejected; the amount is not recomputed here.
    ''' </summary>
    Private Sub TextEdit21_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit21.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
                If Val(TextEdit21.Text) < 0 Then
                    ToolStripStatusLabel1.Text = "Please Type " & DataGridView1.Item("itemnamecol", Me.DataGridView1.CurrentRow.Index).Value & " FREE NOS..!!"
                    Timer1.Enabled = True
                    MsgBox("Please Type " & DataGridView1.Item("itemnamecol", Me.DataGridView1.CurrentRow.Index).Value & " FREE NOS..!!", MsgBoxStyle.Information, "FREE NOS..?!")
                    TextEdit21.Focus()
                Else
                    With DataGridView1
                        ' When the row's quantity unit is the inner unit, the free count is cut to
                        ' a whole number, for example 1.5 becomes 1.
                        If .Item("qtyunitcol", .CurrentRow.Index).Value = .Item("innerunitcol", .CurrentRow.Index).Value Then
                            .Item("freecol", .CurrentRow.Index).Value = Int(.Item("freecol", .CurrentRow.Index).Value)
                        End If
                        ' Free quantity always leads on to the price cell.
                        .CurrentCell = .Item("pricecol", .CurrentRow.Index)
                        Timer1.Enabled = False
                        ToolStripStatusLabel1.Visible = False
                    End With
                End If
            End If
        End If
    End Sub
#End Region

#Region "PRICE COLUMN"
    ''' <summary>
    ''' Price editor. Zero, negative or non-numeric text is rejected; otherwise the amount uses the
    ''' typed price with the row's stored quantity.
    ''' </summary>
    Private Sub TextEdit22_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit22.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If Val(TextEdit22.Text) <= 0 Then
                ToolStripStatusLabel1.Text = "Please Type " & DataGridView1.Item("itemnamecol", Me.DataGridView1.CurrentRow.Index).Value & " PRICE..!!"
                Timer1.Enabled = True
                MsgBox("Please Type " & DataGridView1.Item("itemnamecol", Me.DataGridView1.CurrentRow.Index).Value & " PRICE..!!", MsgBoxStyle.Information, "PRICE..?!")
                TextEdit22.Focus()
            Else
                With DataGridView1
                    ' The mask is set back to two decimals before the typed text is read.
                    TextEdit22.Properties.Mask.EditMask = CurBalance.TextMask(2)
                    .Item("amountcol", .CurrentRow.Index).Value = CurBalance.AmountCalc(.Item("qtyunitcol", .CurrentRow.Index).Value, .Item("priceunitcol", .CurrentRow.Index).Value, CDec(.Item("qtycol", .CurrentRow.Index).Value), CDec(TextEdit22.Text), .Item("mainunitcol", .CurrentRow.Index).Value, .Item("innerunitcol", .CurrentRow.Index).Value, .Item("unitnoscol", .CurrentRow.Index).Value, .Item("unittypecol", .CurrentRow.Index).Value, .Item("discol", .CurrentRow.Index).Value, 0, .Item("decplacecol", .CurrentRow.Index).Value, DisType)
                    .Item("amountcol", .CurrentRow.Index).Style.Format = CurBalance.GridMask(2)
                    Call FindTaxLedger()
                    Call TotalCalc()
                    ' A Multiple unit type moves on to the price unit, a Single one to the
                    ' discount.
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
#End Region

#Region "PRICE UNIT COLUMN"
    ''' <summary>
    ''' Opening the list on focus lets the price unit be chosen by keyboard straight away.
    ''' </summary>
    Private Sub ComboBoxEdit5_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit5.GotFocus
        ComboBoxEdit5.ShowPopup()
    End Sub
    ''' <summary>
    ''' Price unit editor. The chosen unit is passed as the price unit in place of priceunitcol,
    ''' with discount and decimal places converted to Decimal and Byte, and the cursor then goes to
    ''' the discount cell.
    ''' </summary>
    Private Sub ComboBoxEdit5_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit5.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            With DataGridView1
                .Item("amountcol", .CurrentRow.Index).Value = CurBalance.AmountCalc(.Item("qtyunitcol", .CurrentRow.Index).Value, ComboBoxEdit5.Text, CDec(.Item("qtycol", .CurrentRow.Index).Value), (.Item("pricecol", .CurrentRow.Index).Value), .Item("mainunitcol", .CurrentRow.Index).Value, .Item("innerunitcol", .CurrentRow.Index).Value, .Item("unitnoscol", .CurrentRow.Index).Value, .Item("unittypecol", .CurrentRow.Index).Value, CDec(.Item("discol", .CurrentRow.Index).Value), 0, CByte(.Item("decplacecol", .CurrentRow.Index).Value), DisType)
                .Item("amountcol", .CurrentRow.Index).Style.Format = CurBalance.GridMask(2)
                Call FindTaxLedger()
                Call TotalCalc()
                .CurrentCell = .Item("discol", .CurrentRow.Index)
            End With
        End If
    End Sub
#End Region

End Class
