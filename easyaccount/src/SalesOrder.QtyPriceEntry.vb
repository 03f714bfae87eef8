' Handles keyboard entry of one sales order line in DataGridView1: picking an item from the
' ItemMasterDataGridView popup, then the quantity, quantity unit, free quantity, price and price
' unit editors. The item pick loads the row's unit, rate, discount and tax columns from
' Itemmaster, and each later handler reads those columns back. Every later handler sends them to
' CurBalance.AmountCalc, writes amountcol, calls FindTaxLedger and then TotalCalc, and moves
' DataGridView1's current cell to the next field. The handlers share ToolStripStatusLabel1 and
' Timer1: a rejected entry sets the label text and enables the timer, and an accepted one disables
' the timer and hides the label.
Option Explicit On

Imports System.Data.SqlClient
Imports System.Configuration

Partial Public Class SalesOrder
    Inherits System.Windows.Forms.Form

#Region "Variables"
#End Region

#Region "Item Master Grid_KeyDown_20-09-2008"
    ''' <summary>
    ''' Runs on Enter or Tab in the item popup, and ItemMasterGridIDX picks the mode. In mode 1 only
    ''' the picked code is copied into TextEdit18 and focus goes to the name column. In mode 2 the
    ''' whole current line of DataGridView1 is filled from the picked item. Other ItemMasterGridIDX
    ''' values do nothing.
    ''' </summary>
    Private Sub ItemMasterDataGridView_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ItemMasterDataGridView.KeyDown
        ' The CurrentRow check covers only the popup grid. Every branch below also reads
        ' DataGridView1.CurrentRow, so DataGridView1 must already have a current row.
        If ((e.KeyCode = Keys.Enter) Or (e.KeyCode = Keys.Tab)) AndAlso ItemMasterDataGridView.CurrentRow IsNot Nothing Then
            If ItemMasterGridIDX = 1 Then
                TextEdit18.Text = CStr(ItemMasterDataGridView.Item("ItemCodeCol1", ItemMasterDataGridView.CurrentRow.Index).Value)
                DataGridView1.CurrentCell = DataGridView1.Item("ItemNameCol", DataGridView1.CurrentRow.Index)
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
            ElseIf ItemMasterGridIDX = 2 Then
                ' Name, code and id are read from the popup row before any write to DataGridView1.
                ' The code below works from these copies.
                Dim PickedName As Object = ItemMasterDataGridView.Item("ItemnameCol1", ItemMasterDataGridView.CurrentRow.Index).Value
                Dim PickedCode As Object = ItemMasterDataGridView.Item("ItemCodeCol1", ItemMasterDataGridView.CurrentRow.Index).Value
                Dim PickedID As Object = ItemMasterDataGridView.Item("itemidcol1", ItemMasterDataGridView.CurrentRow.Index).Value
                ' DataGridView column-name lookup ignores case, so "itemcodecol" here and
                ' "ItemCodeCol" elsewhere address the same column.
                DataGridView1.Item("itemcodecol", DataGridView1.CurrentRow.Index).Value = PickedCode
                DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value = PickedName
                ' TextEdit19 gets the picked name. The duplicate error is attached to it, and
                ' GetCurStock reads it in the non-single-stock branch.
                TextEdit19.Text = CStr(PickedName)

                Dim dgcounter As Integer
                ' The duplicate scan runs for every current row, so a pick on
                ' the first row is checked here too.
                If DataGridView1.CurrentRow.Index >= 0 Then
                    ' The scan covers every grid row, including the current one, which the
                    ' RowIndex test then excludes. Columns 1 and 2 are addressed by index rather
                    ' than name, so reordering grid columns changes what is compared.
                    For dgcounter = 0 To DataGridView1.RowCount - 1
                        ' A row counts as a duplicate only when both its code and name columns
                        ' match the current row's. A different row with only one of them equal is
                        ' accepted.
                        If (DataGridView1.CurrentRow.Index <> DataGridView1.Item(1, dgcounter).RowIndex) AndAlso (DataGridView1.Item(1, dgcounter).Value = DataGridView1.Item(1, DataGridView1.CurrentRow.Index).Value) AndAlso (DataGridView1.Item(2, dgcounter).Value = DataGridView1.Item(2, DataGridView1.CurrentRow.Index).Value) Then
                            'Time Interval for status label
                            ToolStripStatusLabel1.Text = "Already Selected this ITEM NAME..! Not able to Select Same Again..!!"
                            ' Enabling Timer1 goes with setting the status text, the same pairing
                            ' the other rejection paths use.
                            Timer1.Enabled = True
                            ErrorProvider1.SetError(TextEdit19, "Already Selected this ITEM NAME..! Not able to Select Same Again..!!")
                            MessageBox.Show("Already Selected this ITEM NAME..! Not able to Select Same Again..!!", "WRONG  SELECTION..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            ' Only column 2 is cleared. The other cells written above keep the
                            ' rejected item's values.
                            DataGridView1.Item(2, DataGridView1.CurrentRow.Index).Value = ""
                            ' The early Exit Sub happens before itemidcol, stock, last price and
                            ' the Itemmaster columns are written. A rejected pick therefore leaves
                            ' those cells as they were before the pick.
                            TextEdit19.Text = ""
                            TextEdit19.Focus()
                            Exit Sub
                        End If
                    Next
                End If

                ' itemidcol is written only after the duplicate scan passes. The Itemmaster query
                ' and the olditemidcol comparison below both read it.
                DataGridView1.Item("itemidcol", DataGridView1.CurrentRow.Index).Value = PickedID
                ' Focus moves to the quantity column before the database work. If the Itemmaster
                ' lookup fails, the current cell is moved back to the name column.
                DataGridView1.CurrentCell = DataGridView1.Item("qtyCol", DataGridView1.CurrentRow.Index)
                ' Stock shown in LabelControl29 comes from one of two sources. CurStockFunctions
                ' takes the id, the name from TextEdit19 and the CSToDate date, while SingleStock
                ' takes the grid's name and code.
                If GeneralSetting.IsSingleStkSystem = False Then
                    LabelControl29.Text = CurStockFunctions.GetCurStock(PickedID, TextEdit19.Text, CompSetModule.CSToDate, False)
                Else
                    LabelControl29.Text = SingleStock.GetSingleItemStock(DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value, DataGridView1.Item("itemcodecol", DataGridView1.CurrentRow.Index).Value, False)
                End If
                ' LabelControl43 shows the last "Sales" price for this CustomerID and item, using
                ' the id just written to itemidcol.
                LabelControl43.Text = CompSetModule.GetLastPrice(CustomerID, DataGridView1.Item("itemidcol", DataGridView1.CurrentRow.Index).Value, "Sales")
                ItemMasterDataGridView.Visible = False
                Dim myCon As String = ConfigurationManager.AppSettings("MyConnectionString")
                ' Using disposes the connection on every exit from this block, including the Exit
                ' Sub in the not-found branch.
                Using myConnection As New SqlConnection(myCon)
                    myConnection.Open()
                    With DataGridView1
                        ' Id, code, name and company must all match. A row whose code or name
                        ' cells disagree with Itemmaster gets no match and goes to the "RESTORE"
                        ' message.
                        Dim myQuery2 As String = "SELECT * FROM Itemmaster WHERE itemid=@itemid and itemcode=@itemcode and itemname=@itemname and  CompID =@compid"
                        Dim myCmd2 As New SqlCommand(myQuery2, myConnection)
                        myCmd2.Parameters.AddWithValue("@itemid", .Item("itemidcol", .CurrentRow.Index).Value)
                        ' Concatenating with "" turns an empty cell's Nothing into an empty
                        ' string, so the parameter always carries a string value.
                        myCmd2.Parameters.AddWithValue("@itemcode", "" & .Item("itemcodecol", .CurrentRow.Index).Value)
                        myCmd2.Parameters.AddWithValue("@itemname", "" & .Item("itemnamecol", .CurrentRow.Index).Value)
                        myCmd2.Parameters.AddWithValue("@compid", GeneralSetting.MyCompanyID)
                        Dim myReader2 As SqlDataReader = myCmd2.ExecuteReader()
                        If myReader2.HasRows Then
                            myReader2.Read()
                            ' Quantity and price units, price, free quantity and discount are
                            ' reset only when the item differs from olditemidcol. For example, if
                            ' olditemidcol is 15 and item 15 is picked again, the entered price
                            ' and discount stay, while the unit and tax columns below are still
                            ' refreshed.
                            If .Item("olditemidcol", .CurrentRow.Index).Value <> .Item("itemidcol", .CurrentRow.Index).Value Then
                                ' Both the quantity unit and the price unit start as the item's
                                ' Salesper value.
                                .Item("qtyunitcol", .CurrentRow.Index).Value = myReader2.Item("Salesper")
                                .Item("priceunitcol", .CurrentRow.Index).Value = myReader2.Item("Salesper")
                                ' A non-empty PriceGrp takes the price from Salespricegroup.
                                ' Otherwise the customer's pricetype in partymast decides which
                                ' Itemmaster rate is used.
                                If PriceGrp <> "" Then
                                    Dim myQuery1 As String = "SELECT price FROM Salespricegroup WHERE groupname=@groupname and itemid=@itemid and itemcode=@itemcode and itemname=@itemname and  CompID =@compid"
                                    Dim myCmd1 As New SqlCommand(myQuery1, myConnection)
                                    myCmd1.Parameters.AddWithValue("@groupname", PriceGrp)
                                    myCmd1.Parameters.AddWithValue("@itemid", .Item("itemidcol", .CurrentRow.Index).Value)
                                    myCmd1.Parameters.AddWithValue("@itemcode", "" & .Item("itemcodecol", .CurrentRow.Index).Value)
                                    myCmd1.Parameters.AddWithValue("@itemname", "" & .Item("itemnamecol", .CurrentRow.Index).Value)
                                    myCmd1.Parameters.AddWithValue("@compid", GeneralSetting.MyCompanyID)
                                    Dim myReader1 As SqlDataReader = myCmd1.ExecuteReader()
                                    If myReader1.HasRows Then
                                        myReader1.Read()
                                        ' The price is formatted with the CSGenDecNos format
                                        ' string before it is stored, as in every price branch
                                        ' here.
                                        .Item("pricecol", .CurrentRow.Index).Value = Format(myReader1.Item("price"), CompSetModule.CSGenDecNos)
                                    Else
                                        ' If the group has no row for this item, the price falls
                                        ' back to the item's Salesrate.
                                        .Item("pricecol", .CurrentRow.Index).Value = Format(myReader2.Item("Salesrate"), CompSetModule.CSGenDecNos)
                                    End If
                                Else
                                    Dim myCmd As New SqlCommand("SELECT pricetype FROM partymast WHERE partyid=@partyid", myConnection)
                                    myCmd.Parameters.AddWithValue("@partyid", CustomerID)
                                    ' CloseConnection ties this reader to myConnection, so closing
                                    ' the reader also closes the connection.
                                    Dim myReader As SqlDataReader = myCmd.ExecuteReader(CommandBehavior.CloseConnection)
                                    If myReader.HasRows Then
                                        myReader.Read()
                                        ' Only the three exact pricetype strings set a price. Any
                                        ' other value leaves pricecol holding whatever it held
                                        ' before the pick.
                                        If myReader.Item("pricetype") = "Purchase Price" Then
                                            .Item("pricecol", .CurrentRow.Index).Value = Format(myReader2.Item("purchaserate"), CSGenDecNos)
                                        ElseIf myReader.Item("pricetype") = "Sales Price" Then
                                            .Item("pricecol", .CurrentRow.Index).Value = Format(myReader2.Item("salesrate"), CSGenDecNos)
                                        ElseIf myReader.Item("pricetype") = "MRP Price" Then
                                            .Item("pricecol", .CurrentRow.Index).Value = Format(myReader2.Item("mrp"), CSGenDecNos)
                                        End If
                                    Else
                                        ' A CustomerID with no partymast row uses the item's sales
                                        ' rate.
                                        .Item("pricecol", .CurrentRow.Index).Value = Format(myReader2.Item("salesrate"), CSGenDecNos)
                                    End If
                                End If

                                .Item("freecol", .CurrentRow.Index).Value = 0
                                ' UsePartyDisPer takes the discount from CustDisPer. Otherwise the
                                ' item's own disper is used.
                                If CompSetModule.UsePartyDisPer = True Then
                                    .Item("discol", .CurrentRow.Index).Value = CustDisPer
                                Else
                                    .Item("discol", .CurrentRow.Index).Value = myReader2.Item("disper")
                                End If
                            End If
                            ' The unit, decimal and Salesper columns are refreshed on every
                            ' successful pick, whether or not the item changed. AmountCalc in the
                            ' later handlers reads them.
                            .Item("mainunitcol", .CurrentRow.Index).Value = myReader2.Item("mainunit")
                            .Item("innerunitcol", .CurrentRow.Index).Value = myReader2.Item("innerunit")
                            .Item("unitnoscol", .CurrentRow.Index).Value = myReader2.Item("unitnos")
                            .Item("decplacecol", .CurrentRow.Index).Value = myReader2.Item("decimal")
                            .Item("unittypecol", .CurrentRow.Index).Value = myReader2.Item("unittype")
                            .Item("Salespercol", .CurrentRow.Index).Value = myReader2.Item("Salesper")
                            ' With sales tax off, every line gets "0.00" VAT and duty type
                            ' "Exempt", whatever Itemmaster holds.
                            If CompSetModule.UseSalesTax = True Then
                                .Item("vatpercol", .CurrentRow.Index).Value = myReader2.Item("vatper")
                                .Item("dutytypecol", .CurrentRow.Index).Value = myReader2.Item("dutytype")
                            Else
                                .Item("vatpercol", .CurrentRow.Index).Value = "0.00"
                                .Item("dutytypecol", .CurrentRow.Index).Value = "Exempt"
                            End If
                            ' The quantity and free-quantity editors take their masks from the
                            ' item's decimal places. The price editor and TextEdit23 are fixed at
                            ' two.
                            TextEdit20.Properties.Mask.EditMask = CurBalance.TextMask(myReader2.Item("decimal"))
                            TextEdit21.Properties.Mask.EditMask = CurBalance.TextMask(myReader2.Item("decimal"))
                            TextEdit22.Properties.Mask.EditMask = CurBalance.TextMask(2)
                            TextEdit23.Properties.Mask.EditMask = CurBalance.TextMask(2)
                        Else
                            ' Reached when no Itemmaster row matches all four values. The cells
                            ' written above keep the picked code, name and id.
                            MsgBox("Please RESTORE THIS ITEM AGAIN IN ITEM MASTER..!!", MsgBoxStyle.Critical, "CURREPT IN ITEM MASTER..!?")
                            DataGridView1.CurrentCell = DataGridView1.Item("itemnameCol", DataGridView1.CurrentRow.Index)
                            Timer1.Enabled = False
                            ToolStripStatusLabel1.Visible = False
                            Exit Sub
                        End If
                    End With
                End Using
                ' On success the status message stops and the popup is hidden again, along with
                ' the hide done before the query.
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
                ItemMasterDataGridView.Visible = False
            End If
        End If
    End Sub
#End Region

#Region "QTY-Field KeyDown Procedure_20-09-2008 ...!"
    ''' <summary>
    ''' Validates the quantity editor on Enter or Tab, recomputes the line amount and moves on to
    ''' the next field for the item's unit type.
    ''' </summary>
    Private Sub TextEdit20_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit20.KeyDown
        If (e.KeyCode = Keys.Enter) Or (e.KeyCode = Keys.Tab) Then
            ' Val returns 0 for empty or non-numeric text, so "", "abc" and "0" are all rejected,
            ' as are negative values such as "-3".
            If Val(TextEdit20.Text) <= 0 Then
                'Time Interval for status label
                ToolStripStatusLabel1.Text = "Please Type " & DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value & " QUANTITY..!!"
                Timer1.Enabled = True
                MsgBox("Please Type " & DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value & " QUANTITY..!!", MsgBoxStyle.Information, "QUANTITY..?!")
                TextEdit20.Focus()
                Exit Sub
            Else
                With DataGridView1
                    ' The quantity is taken straight from TextEdit20.Text, not from qtycol. The
                    ' other arguments come from the row cells filled when the item was picked.
                    .Item("amountcol", .CurrentRow.Index).Value = _
                                        CurBalance.AmountCalc(.Item("qtyunitcol", .CurrentRow.Index).Value, _
                                                                  .Item("priceunitcol", .CurrentRow.Index).Value, _
                                                                  TextEdit20.Text, _
                                                                  .Item("pricecol", .CurrentRow.Index).Value, _
                                                                  .Item("mainunitcol", .CurrentRow.Index).Value, _
                                                                  .Item("innerunitcol", .CurrentRow.Index).Value, _
                                                                  .Item("unitnoscol", .CurrentRow.Index).Value, _
                                                                  .Item("unittypecol", .CurrentRow.Index).Value, _
                                                                  .Item("discol", .CurrentRow.Index).Value, _
                                                                  0, _
                                                                  .Item("decplacecol", .CurrentRow.Index).Value, _
                                                                  DisType)

                    ' The amount cell is shown with a two-decimal grid mask, whatever the item's
                    ' decimal places.
                    .Item("amountcol", .CurrentRow.Index).Style.Format = CurBalance.GridMask(2)

                    ' Every handler in this file calls FindTaxLedger before TotalCalc after
                    ' changing an amount.
                    FindTaxLedger()
                    TotalCalc()
                    ' A "Multiple" unit type goes on to the quantity-unit choice. A "Single" type
                    ' skips it and goes to the free column when the dealer option is on, or else
                    ' to price. Any other unit type leaves the current cell where it is.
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

#Region "QTY-UNIT type KeyDown Procedure_20-09-2008"
    ''' <summary>
    ''' Opens the unit list as soon as the editor gets focus, so the unit can be chosen with the
    ''' keyboard alone.
    ''' </summary>
    Private Sub ComboBoxEdit4_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit4.GotFocus
        ComboBoxEdit4.ShowPopup()
    End Sub

    ''' <summary>
    ''' Applies the chosen quantity unit, recomputes the amount with it and moves on to free
    ''' quantity or price.
    ''' </summary>
    Private Sub ComboBoxEdit4_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit4.KeyDown
        If (e.KeyCode = Keys.Enter) Or (e.KeyCode = Keys.Tab) Then
            With DataGridView1
                ' Choosing the inner unit cuts the stored quantity to a whole number with Int,
                ' e.g. 3.4 becomes 3, before the amount is computed.
                If ComboBoxEdit4.Text = .Item("innerunitcol", .CurrentRow.Index).Value Then
                    .Item("qtycol", .CurrentRow.Index).Value = Int(.Item("qtycol", .CurrentRow.Index).Value)
                End If
                ' ComboBoxEdit4.Text is passed as the quantity unit in place of qtyunitcol, and
                ' the quantity comes from qtycol.
                .Item("amountcol", .CurrentRow.Index).Value = _
                        CurBalance.AmountCalc(ComboBoxEdit4.Text, .Item("priceunitcol", .CurrentRow.Index).Value, _
                                                              .Item("qtycol", .CurrentRow.Index).Value, _
                                                              .Item("pricecol", .CurrentRow.Index).Value, _
                                                              .Item("mainunitcol", .CurrentRow.Index).Value, _
                                                              .Item("innerunitcol", .CurrentRow.Index).Value, _
                                                              .Item("unitnoscol", .CurrentRow.Index).Value, _
                                                              .Item("unittypecol", .CurrentRow.Index).Value, _
                                                              .Item("discol", .CurrentRow.Index).Value, _
                                                              0, _
                                                              .Item("decplacecol", .CurrentRow.Index).Value, _
                                                              DisType)

                .Item("amountcol", .CurrentRow.Index).Style.Format = CurBalance.GridMask(2)

                FindTaxLedger()
                TotalCalc()

                ' The next field depends on the same dealer option as the "Single" path in the
                ' quantity handler.
                If CSInvUseDealerOpt = True Then
                    .CurrentCell = .Item("freecol", .CurrentRow.Index)
                Else
                    .CurrentCell = .Item("pricecol", .CurrentRow.Index)
                End If
            End With
        End If
    End Sub
#End Region

#Region "QTY-FREE-Field KyDwn PRoc_20-09-2008"
    ''' <summary>
    ''' Validates the free-quantity editor. Unlike quantity and price, zero is accepted, and only a
    ''' negative value is rejected.
    ''' </summary>
    Private Sub TextEdit21_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit21.KeyDown
        If (e.KeyCode = Keys.Enter) Or (e.KeyCode = Keys.Tab) Then
            If (e.KeyCode = Keys.Enter) Or (e.KeyCode = Keys.Tab) Then
                ' Val gives 0 for empty text, so leaving the field blank passes this check.
                If Val(TextEdit21.Text) < 0 Then
                    'Time Interval for status label
                    ToolStripStatusLabel1.Text = "Please Type " & DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value & " FREE NOS..!!"
                    Timer1.Enabled = True
                    MsgBox("Please Type " & DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value & " FREE NOS..!!", MsgBoxStyle.Information, "FREE NOS..?!")
                    TextEdit21.Focus()
                    Exit Sub
                Else
                    With DataGridView1
                        ' When the quantity unit is the inner unit, the quantity is cut to a whole
                        ' number, e.g. 2.75 becomes 2, and amountcol and the totals are
                        ' recomputed from it.
                        If .Item("qtyunitcol", .CurrentRow.Index).Value = .Item("innerunitcol", .CurrentRow.Index).Value Then
                            .Item("qtycol", .CurrentRow.Index).Value = Int(.Item("qtycol", .CurrentRow.Index).Value)
                            .Item("amountcol", .CurrentRow.Index).Value = _
                                    CurBalance.AmountCalc(.Item("qtyunitcol", .CurrentRow.Index).Value, _
                                                          .Item("priceunitcol", .CurrentRow.Index).Value, _
                                                          .Item("qtycol", .CurrentRow.Index).Value, _
                                                          .Item("pricecol", .CurrentRow.Index).Value, _
                                                          .Item("mainunitcol", .CurrentRow.Index).Value, _
                                                          .Item("innerunitcol", .CurrentRow.Index).Value, _
                                                          .Item("unitnoscol", .CurrentRow.Index).Value, _
                                                          .Item("unittypecol", .CurrentRow.Index).Value, _
                                                          .Item("discol", .CurrentRow.Index).Value, _
                                                          0, _
                                                          .Item("decplacecol", .CurrentRow.Index).Value, _
                                                          DisType)
                            .Item("amountcol", .CurrentRow.Index).Style.Format = CurBalance.GridMask(2)
                            FindTaxLedger()
                            TotalCalc()
                        End If
                        ' Whether or not the amount was recomputed, focus always goes on to the
                        ' price column.
                        .CurrentCell = .Item("pricecol", .CurrentRow.Index)
                        Timer1.Enabled = False
                        ToolStripStatusLabel1.Visible = False
                    End With
                End If
            End If
        End If
    End Sub
#End Region

#Region "PRICE-Field KeyDown Procedure_20-09-2008"
    ''' <summary>
    ''' Ctrl+Q opens GroupControl12 with the price including VAT. Enter or Tab validates the price
    ''' and recomputes the amount.
    ''' </summary>
    Private Sub TextEdit22_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit22.KeyDown
        If e.Control = True AndAlso e.KeyCode = Keys.Q Then
            GroupControl12.Visible = True
            If Val(TextEdit22.Text) > 0 Then
                ' The gross price is price × (100 + vatper) / 100. For example, a price of 200
                ' with vatpercol 5 gives 200 × 105 / 100 = 210, formatted by FormatNumber.
                TextEdit30.Text = FormatNumber(((CDec(TextEdit22.Text)) * (100 + CDec(DataGridView1.Item("vatpercol", DataGridView1.CurrentRow.Index).Value))) / 100)
            Else
                ' A zero or non-numeric price shows "0.00" instead of running the calculation.
                TextEdit30.Text = "0.00"
            End If
            TextEdit30.Focus()

        ElseIf (e.KeyCode = Keys.Enter) Or (e.KeyCode = Keys.Tab) Then
            ' As with quantity, a zero, negative or non-numeric price is rejected and focus stays
            ' in the price editor.
            If Val(TextEdit22.Text) <= 0 Then
                'Time Interval for status label
                ToolStripStatusLabel1.Text = "Please Type " & DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value & " PRICE..!!"
                Timer1.Enabled = True
                MsgBox("Please Type " & DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value & " PRICE..!!", MsgBoxStyle.Information, "PRICE..?!")
                TextEdit22.Focus()
                Exit Sub
            Else
                With DataGridView1
                    ' The price editor mask is set back to two decimals each time a price is
                    ' accepted.
                    TextEdit22.Properties.Mask.EditMask = CurBalance.TextMask(2)
                    ' The price comes from TextEdit22.Text, and quantity and units come from the
                    ' row cells.
                    .Item("amountcol", .CurrentRow.Index).Value = _
                                        CurBalance.AmountCalc(.Item("qtyunitcol", .CurrentRow.Index).Value, _
                                                                  .Item("priceunitcol", .CurrentRow.Index).Value, _
                                                                  .Item("qtycol", .CurrentRow.Index).Value, _
                                                                  TextEdit22.Text, _
                                                                  .Item("mainunitcol", .CurrentRow.Index).Value, _
                                                                  .Item("innerunitcol", .CurrentRow.Index).Value, _
                                                                  .Item("unitnoscol", .CurrentRow.Index).Value, _
                                                                  .Item("unittypecol", .CurrentRow.Index).Value, _
                                                                  .Item("discol", .CurrentRow.Index).Value, _
                                                                  0, _
                                                                  .Item("decplacecol", .CurrentRow.Index).Value, _
                                                                  DisType)

                    .Item("amountcol", .CurrentRow.Index).Style.Format = CurBalance.GridMask(2)

                    FindTaxLedger()
                    TotalCalc()
                    ' A "Multiple" item goes on to choose the price unit. A "Single" item goes
                    ' straight to the discount.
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

#Region "PRICE Type KeyDown Procedure_20-09-2008 ...!"
    ''' <summary>
    ''' Opens the price-unit list as soon as the editor gets focus, in the same way as the
    ''' quantity-unit editor.
    ''' </summary>
    Private Sub ComboBoxEdit5_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit5.GotFocus
        ComboBoxEdit5.ShowPopup()
    End Sub

    ''' <summary>
    ''' Applies the chosen price unit, recomputes the amount and always moves on to the discount
    ''' column.
    ''' </summary>
    Private Sub ComboBoxEdit5_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit5.KeyDown
        If (e.KeyCode = Keys.Enter) Or (e.KeyCode = Keys.Tab) Then
            With DataGridView1
                ' ComboBoxEdit5.Text is passed as the price unit in place of priceunitcol. All
                ' other inputs come from the row cells.
                .Item("amountcol", .CurrentRow.Index).Value = _
                                        CurBalance.AmountCalc(.Item("qtyunitcol", .CurrentRow.Index).Value, _
                                                          ComboBoxEdit5.Text, _
                                                          .Item("qtycol", .CurrentRow.Index).Value, _
                                                          .Item("pricecol", .CurrentRow.Index).Value, _
                                                          .Item("mainunitcol", .CurrentRow.Index).Value, _
                                                          .Item("innerunitcol", .CurrentRow.Index).Value, _
                                                          .Item("unitnoscol", .CurrentRow.Index).Value, _
                                                          .Item("unittypecol", .CurrentRow.Index).Value, _
                                                          .Item("discol", .CurrentRow.Index).Value, _
                                                          0, _
                                                          .Item("decplacecol", .CurrentRow.Index).Value, _
                                                          DisType)
                .Item("amountcol", .CurrentRow.Index).Style.Format = CurBalance.GridMask(2)

                FindTaxLedger()
                TotalCalc()
                .CurrentCell = .Item("discol", .CurrentRow.Index)
            End With
        End If
    End Sub
#End Region

End Class
