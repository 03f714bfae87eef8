' Handles keyboard-driven item entry on a sale bill grid. When the user confirms a pick in the
' lookup grid DGVItemMaster, the code copies the item's code or name into the current
' DataGridView1 row and refuses a code and name pair already used on another row. It then reads
' the item master record to fill the row's units, tax, discount and price, with the price taken
' from a price list, a sales price group or the customer's price type. The quantity editor
' TextEdit20 checks the typed quantity, writes the line amount, then calls FindTaxLedger and
' TotalCalc and moves focus on, and the inner-unit combo does the same after a unit change. Every
' handler works on DataGridView1.CurrentRow, so the grid's current row must be the line being
' edited.
#Region " Imports "

Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.DXErrorProvider
Imports easyaccount.CurBalance
Imports easyaccount.CurStockFunctions
Imports easyaccount.SingleStock
Imports easyaccount.CompSetModule
Imports easyaccount.GeneralSetting
Imports easyaccount.ShowButtonsFunctions
Imports easyaccount.ShowButtonsFunctions2

Imports System.Data.SqlClient
Imports System.Math
Imports System.Configuration

#End Region

Partial Public Class SaleBill
    Inherits System.Windows.Forms.Form

#Region " Controls "

#End Region

#Region " Variable "


#End Region

#Region "ITEM MASTER(Item Name & Item Code DGV)"

#Region " Execute Item Name "

    ''' <summary>
    ''' Acts only on Enter or Tab while the lookup grid has a current row. ItemMasterGridIDX decides
    ''' what the pick means: 1 fills the code, 2 fills the name and loads the whole line, and any
    ''' other value does nothing. DataGridView1 must also have a current row, since both branches
    ''' index it.
    ''' </summary>
    Private Sub ItemMasterDataGridView_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGVItemMaster.KeyDown
        If (e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab) AndAlso DGVItemMaster.CurrentRow IsNot Nothing Then

            ' The code pick only fills TextEdit18 and moves focus to the name cell, so all
            ' database loading waits for the name pick in the branch below.
            If ItemMasterGridIDX = 1 Then
                'execute itemcodecol
                TextEdit18.Text = DGVItemMaster("ItemCodeCol1", DGVItemMaster.CurrentRow.Index).Value

                DataGridView1.CurrentCell = DataGridView1("ItemNameCol", DataGridView1.CurrentRow.Index)

                ' Turning Timer1 off and hiding ToolStripStatusLabel1 ends the status message that
                ' a failed entry starts; every successful path closes with this same pair.
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False

            ElseIf ItemMasterGridIDX = 2 Then
                'execute itemnamecol
                TextEdit19.Text = DGVItemMaster("ItemnameCol1", DGVItemMaster.CurrentRow.Index).Value

                ' Code and name go into the row before the scan, because the scan compares columns
                ' 1 and 2 of the current row with every other row; a rejected pick blanks them
                ' again.
                DataGridView1("itemcodecol", DataGridView1.CurrentRow.Index).Value = DGVItemMaster("ItemCodeCol1", DGVItemMaster.CurrentRow.Index).Value
                DataGridView1("itemnamecol", DataGridView1.CurrentRow.Index).Value = DGVItemMaster("ItemnameCol1", DGVItemMaster.CurrentRow.Index).Value

                'Checking for same item existence in datagridview
                If DataGridView1.CurrentRow.Index >= 0 Then
                    ' The scan runs for every current row, so a pick on the
                    ' first row is compared with later rows too. It matches on the code and
                    ' name columns by position, so reordering the columns changes what counts as a
                    ' duplicate.
                    Dim RowIdx As Integer
                    For RowIdx = 0 To DataGridView1.RowCount - 1
                        ' Item(1, RowIdx).RowIndex is simply RowIdx, so this test only skips the
                        ' current row itself.
                        If DataGridView1.CurrentRow.Index = DataGridView1.Item(1, RowIdx).RowIndex Then
                            'no need cheking for itself the same item

                        ElseIf DataGridView1.Item(1, RowIdx).Value = DataGridView1.Item(1, DataGridView1.CurrentRow.Index).Value AndAlso DataGridView1.Item(2, RowIdx).Value = DataGridView1.Item(2, DataGridView1.CurrentRow.Index).Value Then

                            ' On a duplicate the same text goes to the status bar, an error icon
                            ' on TextEdit19 and a modal box, and only the two key cells and
                            ' TextEdit19 are cleared, so the rest of the row is untouched.
                            ' DGVItemMaster stays visible. Example: rows 0 and 2 both hold code
                            ' A01 and name Soap, with row 2 current; at RowIdx 0 both columns
                            ' match, so the pick on row 2 is undone.
                            ToolStripStatusLabel1.Text = "Already Selected this ITEM NAME..! Not able to Select Same Again..!!"
                            Timer1.Enabled = True

                            ErrorProvider1.SetError(TextEdit19, "Already Selected this ITEM NAME..! Not able to Select Same Again..!!")
                            MessageBox.Show("Already Selected this ITEM NAME..! Not able to Select Same Again..!!", "WRONG  SELECTION..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)


                            DataGridView1.Item(1, DataGridView1.CurrentRow.Index).Value = ""
                            DataGridView1.Item(2, DataGridView1.CurrentRow.Index).Value = ""
                            TextEdit19.Text = ""
                            TextEdit19.Focus()
                            Exit Sub
                        End If

                    Next
                End If

                ' The item id has to be in the row before the purchase price, stock, last-price
                ' and master lookups, because they read it back from itemidcol. salesordidcol is
                ' set to 0 for every line picked here.
                DataGridView1("itemidcol", DataGridView1.CurrentRow.Index).Value = DGVItemMaster("itemidcol1", DGVItemMaster.CurrentRow.Index).Value
                DataGridView1("salesordidcol", DataGridView1.CurrentRow.Index).Value = 0

                ' purpricecol takes what GetPurchasePrice returns for this item id and the bill
                ' date in DateEdit1.
                DataGridView1("purpricecol", DataGridView1.CurrentRow.Index).Value = GetPurchasePrice(DataGridView1("itemidcol", DataGridView1.CurrentRow.Index).Value, DateEdit1.DateTime)

                ' Without item descriptions, focus jumps to the quantity cell, or to the sub-unit
                ' cell when UseSubUnit is on, and the description is cleared. With descriptions,
                ' GroupControl10 is shown level with TextEdit19 and TextEdit29 is loaded with the
                ' row's current description for editing.
                If UseItemDescription = False Then

                    If UseSubUnit = False Then
                        DataGridView1.CurrentCell = DataGridView1("qtyCol", DataGridView1.CurrentRow.Index)

                    Else
                        DataGridView1.CurrentCell = DataGridView1("subunitCol", DataGridView1.CurrentRow.Index)
                    End If


                    DataGridView1("descriptioncol", DataGridView1.CurrentRow.Index).Value = ""

                Else
                    GroupControl10.Visible = True
                    GroupControl10.Top = TextEdit19.Top
                    TextEdit29.Text = DataGridView1("descriptioncol", DataGridView1.CurrentRow.Index).Value
                    TextEdit29.Focus()
                End If


                'show current stock
                If IsSingleStkSystem = False Then
                    ' The stock label is filled one of two ways. In multi-stock mode it uses the
                    ' lookup item id, the picked name and CSToDate; in single-stock mode it uses
                    ' the row's name and code. Both calls pass False as the last argument.
                    LabelControl29.Text = GetCurStock(DGVItemMaster("itemidcol1", DGVItemMaster.CurrentRow.Index).Value, TextEdit19.Text, CSToDate, False)
                Else
                    LabelControl29.Text = GetSingleItemStock(DataGridView1("itemnamecol", DataGridView1.CurrentRow.Index).Value, DataGridView1("itemcodecol", DataGridView1.CurrentRow.Index).Value, False)
                End If


                ' Show Last price of this item to this party
                LabelControl43.Text = GetLastPrice(CustomerID, DataGridView1("itemidcol", DataGridView1.CurrentRow.Index).Value, "Sales")


                ' This repeats the description/focus branch above, after the stock and last-price
                ' lookups. Its focus choice, qtyCol or subunitCol by UseSubUnit, is the one that stands.
                If UseItemDescription = False Then
                    If UseSubUnit = False Then
                        DataGridView1.CurrentCell = DataGridView1("qtyCol", DataGridView1.CurrentRow.Index)
                    Else
                        DataGridView1.CurrentCell = DataGridView1("subunitCol", DataGridView1.CurrentRow.Index)
                    End If
                    DataGridView1("descriptioncol", DataGridView1.CurrentRow.Index).Value = ""
                Else
                    GroupControl10.Visible = True
                    GroupControl10.Top = TextEdit19.Top
                    TextEdit29.Text = DataGridView1("descriptioncol", DataGridView1.CurrentRow.Index).Value
                    TextEdit29.Focus()
                End If

                ' The lookup grid is hidden before the database read, so it stays hidden even if
                ' the read below throws.
                DGVItemMaster.Visible = False

                ' A single connection serves every command in this block. The Finally disposes it
                ' on every exit, including the Exit Sub when the item is missing.
                Dim myConnectionString As String = ConfigurationManager.AppSettings("MyConnectionString")
                ' Get the connection string from the App.Config file.
                Dim myConnection As New SqlConnection(myConnectionString)

                Try
                    myConnection.Open()

                    With DataGridView1

                        ' Create the SqlCommand object and execute the query.
                        Dim sqlString As String = Nothing
                        ' The master row must match id, code, name and company together. Code and
                        ' name are sent as parameters, while the id and MyCompanyID are joined
                        ' into the text. No match leads to the restore message in the Else branch.
                        sqlString = "SELECT * FROM Itemmaster WHERE itemid=" & .Item("itemidcol", .CurrentRow.Index).Value & " and itemcode=@itemcode and itemname=@itemname and  CompID =" & MyCompanyID
                        Dim myCommand As New SqlCommand(sqlString, myConnection)
                        myCommand.Parameters.AddWithValue("@itemcode", Convert.ToString(.Item("itemcodecol", .CurrentRow.Index).Value))
                        myCommand.Parameters.AddWithValue("@itemname", Convert.ToString(.Item("itemnamecol", .CurrentRow.Index).Value))
                        Dim myreader As SqlDataReader = myCommand.ExecuteReader()
                        If myreader.HasRows = True Then
                            myreader.Read()

                            ' Price, unit, godown and discount defaults are reset only when the
                            ' row's item id differs from olditemidcol. Example: olditemidcol 15
                            ' and itemidcol 15 skip this block, so a re-picked item keeps the
                            ' user's price and discount. The unit and tax fields after the block
                            ' are refreshed on every pick.
                            If .Item("olditemidcol", .CurrentRow.Index).Value <> .Item("itemidcol", .CurrentRow.Index).Value Then

                                ' Both the quantity unit and the price unit start as the item's
                                ' Salesper unit.
                                .Item("qtyunitcol", .CurrentRow.Index).Value = myreader.Item("Salesper")
                                .Item("priceunitcol", .CurrentRow.Index).Value = myreader.Item("Salesper")

                                ' A blank or missing godown id becomes 0 with an empty name, so
                                ' the quantity handler's CInt of godidcol reads 0 instead of text.
                                If Trim(.Item("godidcol", .CurrentRow.Index).Value) = "" Then
                                    .Item("godidcol", .CurrentRow.Index).Value = 0
                                    .Item("godnamecol", .CurrentRow.Index).Value = ""
                                End If

                                ' LabelControl51 shows the master purchaserate when it is above 0.
                                ' Otherwise it shows the price on the purchase bill with the
                                ' latest PurchaseDate for this item and company, and if there is
                                ' no such bill the label keeps its earlier text.
                                If myreader.Item("purchaserate") > 0 Then
                                    LabelControl51.Text = FormatNumber(myreader.Item("purchaserate"), 2)
                                Else
                                    Dim GetLastPricecmd As SqlCommand
                                    Dim GetLastPricereader As SqlDataReader
                                    GetLastPricecmd = New SqlCommand("SELECT TOP 1 PurBillDetail.Price FROM PurBillDetail INNER JOIN PurBillMain ON PurBillDetail.PurBillID = PurBillMain.PurBillID WHERE (PurBillDetail.CompID = " & MyCompanyID & ") AND (PurBillDetail.ItemID =" & .Item("itemidcol", .CurrentRow.Index).Value & ") ORDER BY PurBillMain.PurchaseDate DESC", myConnection)
                                    GetLastPricereader = GetLastPricecmd.ExecuteReader(CommandBehavior.CloseConnection)

                                    With GetLastPricereader

                                        If .HasRows = True Then
                                            .Read()
                                            LabelControl51.Text = FormatNumber(GetLastPricereader("price"), 2)

                                        End If

                                    End With
                                End If

                                ' Price sources are tried in order: first a price list number in
                                ' ComboBoxEdit19 whose Val is above 0, then a PriceGrp other than
                                ' "None", and last the customer's pricetype. Non-numeric text
                                ' gives Val 0 and skips the price list, and each source falls back
                                ' to the master Salesrate.
                                If Val(ComboBoxEdit19.Text) > 0 Then
                                    'If pricelist then 

                                    Dim command As SqlCommand
                                    Dim reader As SqlDataReader
                                    command = New SqlCommand("SELECT price, mrp FROM pricelist where pricelistno=" & CInt(ComboBoxEdit19.Text) & " and compid=" & MyCompanyID & " and itemid=" & CInt(.Item("itemidcol", .CurrentRow.Index).Value), myConnection)
                                    reader = command.ExecuteReader(CommandBehavior.CloseConnection)
                                    If reader.HasRows = True Then
                                        reader.Read()

                                        Dim command1 As SqlCommand
                                        Dim reader1 As SqlDataReader
                                        command1 = New SqlCommand("SELECT pricetype FROM partymast WHERE partyid=" & CustomerID, myConnection)
                                        reader1 = command1.ExecuteReader(CommandBehavior.CloseConnection)
                                        If reader1.HasRows = True Then
                                            reader1.Read()

                                            ' With a matching price-list row, the party's
                                            ' pricetype picks the list's price or mrp. Any other
                                            ' type, or no party row, leaves pricecol as it was.
                                            If reader1.Item("pricetype") = "Sales Price" Then
                                                .Item("pricecol", .CurrentRow.Index).Value = Format(reader.Item("price"), CSGenDecNos)
                                            ElseIf reader1.Item("pricetype") = "MRP Price" Then
                                                .Item("pricecol", .CurrentRow.Index).Value = Format(reader.Item("mrp"), CSGenDecNos)
                                            End If
                                        End If

                                    Else

                                        .Item("pricecol", .CurrentRow.Index).Value = Format(myreader.Item("Salesrate"), CSGenDecNos)

                                    End If

                                ElseIf PriceGrp <> "None" Then
                                    'Else If Price group HAS then

                                    Dim command As SqlCommand
                                    Dim reader As SqlDataReader
                                    command = New SqlCommand("SELECT price FROM Salespricegroup WHERE groupname=@groupname and itemid=" & .Item("itemidcol", .CurrentRow.Index).Value & " and itemcode=@itemcode and itemname=@itemname and  CompID =" & MyCompanyID, myConnection)
                                    ' In VB a Nothing PriceGrp compares unequal to "None", so it
                                    ' still reaches this branch; If(PriceGrp, "") then sends an
                                    ' empty group name.
                                    command.Parameters.AddWithValue("@groupname", If(PriceGrp, ""))
                                    command.Parameters.AddWithValue("@itemcode", Convert.ToString(.Item("itemcodecol", .CurrentRow.Index).Value))
                                    command.Parameters.AddWithValue("@itemname", Convert.ToString(.Item("itemnamecol", .CurrentRow.Index).Value))
                                    reader = command.ExecuteReader()
                                    If reader.HasRows = True Then
                                        reader.Read()

                                        .Item("pricecol", .CurrentRow.Index).Value = Format(reader.Item("price"), CSGenDecNos)

                                    Else
                                        .Item("pricecol", .CurrentRow.Index).Value = Format(myreader.Item("Salesrate"), CSGenDecNos)


                                    End If

                                Else
                                    'Else IF No PriceGrp Then

                                    Dim command As SqlCommand
                                    Dim reader As SqlDataReader
                                    command = New SqlCommand("SELECT pricetype FROM partymast WHERE partyid=" & CustomerID, myConnection)
                                    reader = command.ExecuteReader(CommandBehavior.CloseConnection)
                                    If reader.HasRows = True Then
                                        reader.Read()

                                        ' Without a price list or group, the party's pricetype
                                        ' picks a master column: Purchase Price takes
                                        ' purchaserate, Sales Price takes salesrate and MRP Price
                                        ' takes mrp. An unknown type leaves pricecol as it was,
                                        ' and a missing party row falls back to salesrate; every
                                        ' value is formatted with CSGenDecNos.
                                        If reader.Item("pricetype") = "Purchase Price" Then
                                            .Item("pricecol", .CurrentRow.Index).Value = Format(myreader.Item("purchaserate"), CSGenDecNos)
                                        ElseIf reader.Item("pricetype") = "Sales Price" Then
                                            .Item("pricecol", .CurrentRow.Index).Value = Format(myreader.Item("salesrate"), CSGenDecNos)
                                        ElseIf reader.Item("pricetype") = "MRP Price" Then
                                            .Item("pricecol", .CurrentRow.Index).Value = Format(myreader.Item("mrp"), CSGenDecNos)
                                        End If

                                    Else
                                        .Item("pricecol", .CurrentRow.Index).Value = Format(myreader.Item("salesrate"), CSGenDecNos)
                                    End If
                                End If


                                ' A new item starts with free quantity 0 and scheme discount
                                ' "0.00". Its discount is the customer's CustDisPer when
                                ' UsePartyDisPer is on, or the master disper otherwise.
                                .Item("freecol", .CurrentRow.Index).Value = 0

                                If UsePartyDisPer = True Then
                                    .Item("discol", .CurrentRow.Index).Value = CustDisPer
                                Else
                                    .Item("discol", .CurrentRow.Index).Value = myreader.Item("disper")
                                End If

                                .Item("schemediscol", .CurrentRow.Index).Value = "0.00"

                            End If


                            ' These fields are rewritten on every pick. AmountCalc reads them in
                            ' the quantity and unit handlers, and decplacecol sets the edit masks
                            ' in the GotFocus handlers.
                            .Item("mainunitcol", .CurrentRow.Index).Value = myreader.Item("mainunit")
                            .Item("innerunitcol", .CurrentRow.Index).Value = myreader.Item("innerunit")
                            .Item("unitnoscol", .CurrentRow.Index).Value = myreader.Item("unitnos")
                            .Item("decplacecol", .CurrentRow.Index).Value = myreader.Item("decimal")


                            .Item("unittypecol", .CurrentRow.Index).Value = myreader.Item("unittype")

                            .Item("Salespercol", .CurrentRow.Index).Value = myreader.Item("Salesper")

                            ' With sales tax off, every line gets VAT "0.00" and duty type
                            ' "Exempt" whatever the master holds.
                            If UseSalesTax = True Then
                                .Item("vatpercol", .CurrentRow.Index).Value = myreader.Item("vatper")
                                .Item("dutytypecol", .CurrentRow.Index).Value = myreader.Item("dutytype")
                            Else
                                .Item("vatpercol", .CurrentRow.Index).Value = "0.00"
                                .Item("dutytypecol", .CurrentRow.Index).Value = "Exempt"
                            End If

                            ' The quantity and free quantity editors follow the item's decimal
                            ' setting, while TextEdit22 and TextEdit23 stay at two places.
                            TextEdit20.Properties.Mask.EditMask = TextMask(myreader.Item("decimal"))
                            TextEdit21.Properties.Mask.EditMask = TextMask(myreader.Item("decimal"))

                            TextEdit22.Properties.Mask.EditMask = TextMask(2)
                            TextEdit23.Properties.Mask.EditMask = TextMask(2)

                        Else
                            'No Newly added This item in Items Database
                            MsgBox("Please RESTORE THIS ITEM AGAIN IN ITEM MASTER..!!", MsgBoxStyle.Critical, "CURREPT IN ITEM MASTER..!?")

                            ' When the master row is missing, focus goes back to the name cell and
                            ' the status message is cleared. The code, name and id already written
                            ' stay in the row.
                            DataGridView1.CurrentCell = DataGridView1("itemnameCol", DataGridView1.CurrentRow.Index)

                            Timer1.Enabled = False
                            ToolStripStatusLabel1.Visible = False

                            Exit Sub
                        End If


                    End With
                Finally
                    If (myConnection IsNot Nothing) Then
                        myConnection.Dispose()
                    End If

                End Try

                ' Final cleanup on success, ending the status message as on the other exits.
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
                DGVItemMaster.Visible = False

            End If
        End If
    End Sub


#End Region


#End Region

#Region " GOT FOCUS - SELECT SQTY "

    ''' <summary>
    ''' The mask is rebuilt from the current row's decplacecol each time focus arrives, so moving
    ''' between items with different decimal settings gives each its own mask.
    ''' </summary>
    Private Sub TextEdit20_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit20.GotFocus

        With DataGridView1
            TextEdit20.Properties.Mask.EditMask = TextMask(.Item("decplacecol", .CurrentRow.Index).Value)
        End With

    End Sub

#End Region

#Region " QTY "

    ''' <summary>
    ''' Checks the typed quantity, rejects bad values before anything is written, then computes the
    ''' line amount and sends focus to the next field the settings call for.
    ''' </summary>
    Private Sub TextEdit20_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit20.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then

            ' Val returns 0 for empty or non-numeric text, so blank, zero, negative and
            ' non-numeric input all get the prompt and focus stays in TextEdit20.
            If Val(TextEdit20.Text) <= 0 Then
                ToolStripStatusLabel1.Text = "Please Type " & DataGridView1("itemnamecol", DataGridView1.CurrentRow.Index).Value & " QUANTITY..!!"
                Timer1.Enabled = True

                MsgBox("Please Type " & DataGridView1("itemnamecol", DataGridView1.CurrentRow.Index).Value & " QUANTITY..!!", MsgBoxStyle.Information, "QUANTITY..?!")
                TextEdit20.Focus()
                Exit Sub
            End If

            With DataGridView1

                ' The check applies only to a Multiple-unit item whose quantity unit is its main
                ' unit. There, the value DecExtract returns for the typed quantity must stay below
                ' unitnoscol, or the field is reset to 0 and the user types it again.
                If .Item("unittypecol", .CurrentRow.Index).Value = "Multiple" AndAlso .Item("mainunitcol", .CurrentRow.Index).Value = .Item("qtyunitcol", .CurrentRow.Index).Value AndAlso DecExtract(CDec(TextEdit20.Text), 0) >= CInt(.Item("unitnoscol", .CurrentRow.Index).Value) Then

                    TextEdit20.Text = "0"
                    ToolStripStatusLabel1.Text = "Please Type EXACT QUANTITY..!!"
                    Timer1.Enabled = True

                    MsgBox("Please Type EXACT QUANTITY..!!", MsgBoxStyle.Information, "WRONG QUANTITY..!?")
                    TextEdit20.Focus()
                    Exit Sub

                End If

                ' The quantity comes from TextEdit20, not from qtycol. FindTaxLedger and TotalCalc
                ' run only after the new amount is in amountcol, so both see it.
                .Item("amountcol", .CurrentRow.Index).Value = AmountCalc(.Item("qtyunitcol", .CurrentRow.Index).Value, .Item("priceunitcol", .CurrentRow.Index).Value, CDec(TextEdit20.Text), CDec(.Item("pricecol", .CurrentRow.Index).Value), .Item("mainunitcol", .CurrentRow.Index).Value, .Item("innerunitcol", .CurrentRow.Index).Value, CInt(.Item("unitnoscol", .CurrentRow.Index).Value), CStr(.Item("unittypecol", .CurrentRow.Index).Value), CDec(.Item("discol", .CurrentRow.Index).Value), CDec(.Item("schemediscol", .CurrentRow.Index).Value), CByte(.Item("decplacecol", .CurrentRow.Index).Value), DisType)

                .Item("amountcol", .CurrentRow.Index).Style.Format = GridMask(2)

                FindTaxLedger()

                TotalCalc()


                ' With multi-godown on, ComboBoxEdit21 is shown level with TextEdit20 and preset
                ' to the row's godown when its id is above 0. Otherwise a Multiple item moves to
                ' its unit cell, and a Single item moves to free quantity under the dealer option
                ' or to price. Any other unittype leaves the current cell where it is.
                If CSInvUseMultiGodown = True Then
                    GroupControl4.Visible = True
                    GroupControl4.Top = TextEdit20.Top

                    If CInt(DataGridView1("godidcol", DataGridView1.CurrentRow.Index).Value) > 0 Then
                        ComboBoxEdit21.Text = DataGridView1("godnamecol", DataGridView1.CurrentRow.Index).Value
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
    End Sub

#End Region

#Region "INNER UNIT TYPE "

    ''' <summary>
    ''' Opening the list on focus lets the unit be chosen by keyboard without a separate open key.
    ''' </summary>
    Private Sub ComboBoxEdit4_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit4.GotFocus

        ComboBoxEdit4.ShowPopup()

    End Sub

    ''' <summary>
    ''' When the chosen unit equals the item's inner unit, qtycol is cut to a whole number first.
    ''' Example: 2.7 becomes 2 through Int before the amount is computed. The chosen text goes to
    ''' AmountCalc directly as the quantity unit; qtyunitcol is not written in this handler.
    ''' </summary>
    Private Sub ComboBoxEdit4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit4.KeyDown

        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then

            With DataGridView1

                If ComboBoxEdit4.Text = .Item("innerunitcol", .CurrentRow.Index).Value Then
                    .Item("qtycol", .CurrentRow.Index).Value = Int(.Item("qtycol", .CurrentRow.Index).Value)
                End If

                .Item("amountcol", .CurrentRow.Index).Value = AmountCalc(ComboBoxEdit4.Text, .Item("priceunitcol", .CurrentRow.Index).Value, CDec(.Item("qtycol", .CurrentRow.Index).Value), CDec(.Item("pricecol", .CurrentRow.Index).Value), .Item("mainunitcol", .CurrentRow.Index).Value, .Item("innerunitcol", .CurrentRow.Index).Value, CInt(.Item("unitnoscol", .CurrentRow.Index).Value), CStr(.Item("unittypecol", .CurrentRow.Index).Value), CDec(.Item("discol", .CurrentRow.Index).Value), CDec(.Item("schemediscol", .CurrentRow.Index).Value), CByte(.Item("decplacecol", .CurrentRow.Index).Value), DisType)

                .Item("amountcol", .CurrentRow.Index).Style.Format = GridMask(2)

                FindTaxLedger()

                TotalCalc()


                ' After a unit change focus goes to free quantity under the dealer option, or to
                ' price otherwise, as in the Single-unit path of the quantity handler.
                If CSInvUseDealerOpt = True Then
                    .CurrentCell = .Item("freecol", .CurrentRow.Index)
                Else

                    .CurrentCell = .Item("pricecol", .CurrentRow.Index)

                End If

            End With

        End If
    End Sub

#End Region

#Region " GOT FOCUS - SELECT FREE QTY "


    ''' <summary>
    ''' The free quantity editor uses the same rule as the quantity editor, with decimal places
    ''' taken from the current row's decplacecol each time it gets focus.
    ''' </summary>
    Private Sub TextEdit21_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit21.GotFocus

        With DataGridView1
            TextEdit21.Properties.Mask.EditMask = TextMask(.Item("decplacecol", .CurrentRow.Index).Value)
        End With

    End Sub

#End Region
End Class
