' Handles the item lines of a purchase return form. An item picked from the purchase-bill lookup
' grid DGVPurBillDetail is copied into the current row of DataGridView1 with its bill price. The
' row is checked for duplicates and filled from Itemmaster with units, tax and stock. When
' UseItemDescription is on, control moves to a description box whose picks come from
' PurBillAllDetail through DGVPurBillDetailDesc; otherwise it goes straight to the quantity cell.
' Every handler acts on DataGridView1's current row, and global flags such as IsSingleStkSystem,
' UsePurchaseTax and UseSalesDescFrPurchase choose the path. Row deletion with renumbering,
' purchase ledger choice and the godown lookup are handled here as well.
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors
Imports easyaccount.GeneralSetting
Imports System.Data.SqlClient
Imports easyaccount.CompSetModule
Imports System.Configuration

Partial Public Class PurchaseReturn
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Confirms a pick in the item lookup grid. ItemMasterGridIDX chooses between two modes: mode 1
    ''' only copies the code and returns focus to the item name cell, while mode 2 fills the whole
    ''' bill line.
    ''' </summary>
    Private Sub DGVPurBillDetail_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGVPurBillDetail.KeyDown
        ' Enter and Tab both confirm. Any other key leaves the grid untouched.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If ItemMasterGridIDX = 1 Then
                ' Mode 1 reads the lookup grid's current row without checking RowCount first, and
                ' the chosen code is copied only into TextEdit18.
                TextEdit18.Text = DGVPurBillDetail.Item("ItemCodeCol2", DGVPurBillDetail.CurrentRow.Index).Value
                Me.DataGridView1.CurrentCell = Me.DataGridView1.Item("ItemNameCol", Me.DataGridView1.CurrentRow.Index)
                Me.Timer1.Enabled = False
                Me.ToolStripStatusLabel1.Visible = False
            End If
            ' Mode 2 does nothing on an empty lookup grid, so pressing Enter there leaves the
            ' current line as it was.
            If ItemMasterGridIDX = 2 Then
                If DGVPurBillDetail.RowCount > 0 Then
                    TextEdit19.Text = DGVPurBillDetail.Item("ItemnameCol2", DGVPurBillDetail.CurrentRow.Index).Value
                    ' Code and name are written into the line before the duplicate loop, because
                    ' the loop compares the current row's own cells with every other row.
                    Me.DataGridView1.Item("itemcodecol", Me.DataGridView1.CurrentRow.Index).Value = DGVPurBillDetail.Item("ItemCodeCol2", DGVPurBillDetail.CurrentRow.Index).Value
                    Me.DataGridView1.Item("itemnamecol", Me.DataGridView1.CurrentRow.Index).Value = DGVPurBillDetail.Item("ItemnameCol2", DGVPurBillDetail.CurrentRow.Index).Value
                    ' The duplicate check runs for every row, row 0 included. It compares
                    ' columns 1 and 2 by position, not by name.
                    If Me.DataGridView1.CurrentRow.Index >= 0 Then
                        For i As Integer = 0 To Me.DataGridView1.RowCount - 1
                            ' A duplicate is any other row whose columns 1 and 2 both equal the
                            ' current row's.
                            If Me.DataGridView1.CurrentRow.Index <> Me.DataGridView1.Item(1, i).RowIndex AndAlso DataGridView1.Item(1, i).Value = Me.DataGridView1.Item(1, Me.DataGridView1.CurrentRow.Index).Value AndAlso DataGridView1.Item(2, i).Value = Me.DataGridView1.Item(2, Me.DataGridView1.CurrentRow.Index).Value Then
                                Me.ToolStripStatusLabel1.Text = "Already Selected this ITEM NAME..! Not able to Select Same Again..!!"
                                Me.Timer1.Enabled = True
                                Me.ErrorProvider1.SetError(Me.TextEdit19, "Already Selected this ITEM NAME..! Not able to Select Same Again..!!")
                                MessageBox.Show("Already Selected this ITEM NAME..! Not able to Select Same Again..!!", "WRONG  SELECTION..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                ' Code and name are cleared on a duplicate. Item id and price
                                ' are copied only after this check passes.
                                Me.DataGridView1.Item(1, Me.DataGridView1.CurrentRow.Index).Value = ""
                                Me.DataGridView1.Item(2, Me.DataGridView1.CurrentRow.Index).Value = ""
                                TextEdit19.Text = ""
                                TextEdit19.Focus()
                                Exit Sub
                            End If
                        Next
                    End If
                    ' Item id, bill price and price unit come from the chosen bill line. The price
                    ' pair is written again at the end of the Itemmaster block, which overrides
                    ' the rate chosen there.
                    Me.DataGridView1.Item("itemidcol", Me.DataGridView1.CurrentRow.Index).Value = DGVPurBillDetail.Item("itemidcol2", DGVPurBillDetail.CurrentRow.Index).Value
                    Me.DataGridView1.Item("pricecol", Me.DataGridView1.CurrentRow.Index).Value = DGVPurBillDetail.Item("pricecol2", DGVPurBillDetail.CurrentRow.Index).Value
                    Me.DataGridView1.Item("priceunitcol", Me.DataGridView1.CurrentRow.Index).Value = DGVPurBillDetail.Item("priceunitcol2", DGVPurBillDetail.CurrentRow.Index).Value
                    ' The stock label comes from GetCurStock, which is given the item id, name and
                    ' CSToDate, or from GetSingleItemStock, which is given the name and code,
                    ' depending on IsSingleStkSystem.
                    If IsSingleStkSystem = False Then
                        Me.LabelControl29.Text = GetCurStock(CInt(DGVPurBillDetail.Item("itemidcol2", DGVPurBillDetail.CurrentRow.Index).Value), TextEdit19.Text, CSToDate, False)
                    Else
                        Me.LabelControl29.Text = GetSingleItemStock(DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value, CStr(DataGridView1.Item("itemcodecol", DataGridView1.CurrentRow.Index).Value), False)
                    End If
                    ' Without item descriptions, the cursor jumps to the quantity cell and any old
                    ' description on the line is blanked.
                    If Not UseItemDescription Then
                        Me.DataGridView1.CurrentCell = Me.DataGridView1.Item("qtyCol", Me.DataGridView1.CurrentRow.Index)
                        Me.DataGridView1.Item("descriptioncol", Me.DataGridView1.CurrentRow.Index).Value = ""
                    Else
                        ' The description panel is moved to the item name box's height. Focusing
                        ' TextEdit29 raises TextEdit29_GotFocus, which loads the matching
                        ' descriptions when UseSalesDescFrPurchase is set.
                        Me.GroupControl10.Visible = True
                        Me.GroupControl10.Top = Me.TextEdit19.Top
                        Me.TextEdit29.Text = Me.DataGridView1.Item("descriptioncol", Me.DataGridView1.CurrentRow.Index).Value
                        Me.TextEdit29.Focus()
                    End If

                    DGVPurBillDetail.Visible = False

                    ' The connection string is read from the MyConnectionString app setting. The
                    ' Using block closes the connection on every exit, including the Exit Sub on a
                    ' missing item.
                    Dim connectionString As String = ConfigurationManager.AppSettings("MyConnectionString")
                    Using cn As New SqlConnection(connectionString)
                        cn.Open()


                        With Me.DataGridView1
                            ' The item must match on id, code, name and company all together. If
                            ' any one of them differs, no row comes back and the "restore item"
                            ' message path runs.
                            Dim strsql As String = "SELECT * FROM Itemmaster WHERE itemid=@itemid and itemcode=@itemcode and itemname=@itemname and  CompID =@compid"
                            Dim sqlcm As New SqlCommand(strsql, cn)
                            sqlcm.Parameters.AddWithValue("@itemid", .Item("itemidcol", .CurrentRow.Index).Value)
                            sqlcm.Parameters.AddWithValue("@itemcode", .Item("itemcodecol", .CurrentRow.Index).Value & "")
                            sqlcm.Parameters.AddWithValue("@itemname", .Item("itemnamecol", .CurrentRow.Index).Value & "")
                            sqlcm.Parameters.AddWithValue("@compid", MyCompanyID)
                            ' This reader stays open for the whole block, because the later price
                            ' and unit steps read purchaserate, salesrate, mrp, disper and the
                            ' unit columns from it.
                            Dim rdr As SqlDataReader = sqlcm.ExecuteReader

                            If rdr.HasRows Then
                                rdr.Read()
                                ' Unit, godown, price and discount defaults are reset only when
                                ' the item differs from olditemidcol, so re-picking the line's
                                ' existing item keeps its entered values. Unit, tax and mask data
                                ' below are refreshed in both cases.
                                If Me.DataGridView1.Item("olditemidcol", Me.DataGridView1.CurrentRow.Index).Value <> Me.DataGridView1.Item("itemidcol", Me.DataGridView1.CurrentRow.Index).Value Then
                                    ' Quantity unit and price unit both start at the item's purper
                                    ' value.
                                    Me.DataGridView1.Item("qtyunitcol", Me.DataGridView1.CurrentRow.Index).Value = rdr("purper")
                                    Me.DataGridView1.Item("priceunitcol", Me.DataGridView1.CurrentRow.Index).Value = rdr("purper")

                                    ' A blank godown id is set to 0 with an empty name. A godown
                                    ' already chosen on the line is kept.
                                    If Trim(Me.DataGridView1.Item("godidcol", Me.DataGridView1.CurrentRow.Index).Value) = "" Then
                                        Me.DataGridView1.Item("godidcol", Me.DataGridView1.CurrentRow.Index).Value = 0
                                        Me.DataGridView1.Item("godnamecol", Me.DataGridView1.CurrentRow.Index).Value = ""
                                    End If

                                    ' Price order: a purpricegroup row for this item in PriceGrp
                                    ' wins, else purchaserate. With no group, the supplier's
                                    ' pricetype in partymast chooses purchaserate, salesrate or
                                    ' mrp. A supplier with no row falls back to purchaserate.
                                    ' The bill line's price and price unit are put back after
                                    ' this block, so the return keeps the rate of the bill.
                                    If PriceGrp <> "" Then
                                        Dim sqlcmstr As String = "SELECT price FROM purpricegroup WHERE groupname=@groupname and itemid=@itemid and itemcode=@itemcode and itemname=@itemname and  CompID =@compid"
                                        Dim sqlcmdtemp As New SqlCommand(sqlcmstr, cn)
                                        sqlcmdtemp.Parameters.AddWithValue("@groupname", PriceGrp)
                                        sqlcmdtemp.Parameters.AddWithValue("@itemid", Me.DataGridView1.Item("itemidcol", Me.DataGridView1.CurrentRow.Index).Value)
                                        sqlcmdtemp.Parameters.AddWithValue("@itemcode", Me.DataGridView1.Item("itemcodecol", Me.DataGridView1.CurrentRow.Index).Value & "")
                                        sqlcmdtemp.Parameters.AddWithValue("@itemname", Me.DataGridView1.Item("itemnamecol", Me.DataGridView1.CurrentRow.Index).Value & "")
                                        sqlcmdtemp.Parameters.AddWithValue("@compid", MyCompanyID)
                                        Dim rdrprice As SqlDataReader = sqlcmdtemp.ExecuteReader
                                        If rdrprice.HasRows Then
                                            rdrprice.Read()
                                            ' Prices are formatted with CSGenDecNos, so the grid
                                            ' holds a formatted string rather than the raw number.
                                            Me.DataGridView1.Item("pricecol", Me.DataGridView1.CurrentRow.Index).Value = Format(rdrprice("price"), CSGenDecNos)
                                        Else
                                            Me.DataGridView1.Item("pricecol", Me.DataGridView1.CurrentRow.Index).Value = Format(rdr("purchaserate"), CSGenDecNos)
                                        End If


                                    Else

                                        ' The supplier's pricetype is read by SupplierID alone,
                                        ' with no company filter.
                                        Dim sqlcmd1 As New SqlCommand("SELECT pricetype FROM partymast WHERE partyid=@partyid", cn)
                                        sqlcmd1.Parameters.AddWithValue("@partyid", SupplierID)
                                        ' With CommandBehavior.CloseConnection, closing rdr1 would
                                        ' also close cn. The Using block closes cn in any case.
                                        Dim rdr1 As SqlDataReader = sqlcmd1.ExecuteReader(CommandBehavior.CloseConnection)
                                        If rdr1.HasRows Then
                                            rdr1.Read()
                                            ' For example, a pricetype of "MRP Price" picks the
                                            ' mrp column. A value other than the three listed
                                            ' strings leaves pricecol at the bill price copied
                                            ' earlier.
                                            If rdr1("pricetype") = "Purchase Price" Then
                                                Me.DataGridView1.Item("pricecol", Me.DataGridView1.CurrentRow.Index).Value = Format(rdr("purchaserate"), CSGenDecNos)
                                            ElseIf rdr1("pricetype") = "Sales Price" Then
                                                Me.DataGridView1.Item("pricecol", Me.DataGridView1.CurrentRow.Index).Value = Format(rdr("salesrate"), CSGenDecNos)
                                            ElseIf rdr1("pricetype") = "MRP Price" Then
                                                Me.DataGridView1.Item("pricecol", Me.DataGridView1.CurrentRow.Index).Value = Format(rdr("mrp"), CSGenDecNos)
                                            End If
                                        Else
                                            Me.DataGridView1.Item("pricecol", Me.DataGridView1.CurrentRow.Index).Value = Format(rdr("purchaserate"), CSGenDecNos)
                                        End If
                                    End If

                                    ' A newly picked item always starts with a free quantity of 0.
                                    Me.DataGridView1.Item("freecol", Me.DataGridView1.CurrentRow.Index).Value = 0
                                    ' Discount comes from the supplier's SupDisPer when
                                    ' UsePartyDisPer is set, and otherwise from the item's disper
                                    ' in Itemmaster.
                                    If UsePartyDisPer Then
                                        Me.DataGridView1.Item("discol", Me.DataGridView1.CurrentRow.Index).Value = SupDisPer
                                    Else
                                        Me.DataGridView1.Item("discol", Me.DataGridView1.CurrentRow.Index).Value = rdr("disper")
                                    End If
                                    Me.DataGridView1.Item("pricecol", Me.DataGridView1.CurrentRow.Index).Value = DGVPurBillDetail.Item("pricecol2", DGVPurBillDetail.CurrentRow.Index).Value
                                    Me.DataGridView1.Item("priceunitcol", Me.DataGridView1.CurrentRow.Index).Value = DGVPurBillDetail.Item("priceunitcol2", DGVPurBillDetail.CurrentRow.Index).Value

                                End If

                                ' Unit layout, decimal places, unit type and purper are copied
                                ' from Itemmaster for both new and re-picked items, so the line
                                ' follows the current item master.
                                Me.DataGridView1.Item("mainunitcol", Me.DataGridView1.CurrentRow.Index).Value = rdr("mainunit")
                                Me.DataGridView1.Item("innerunitcol", Me.DataGridView1.CurrentRow.Index).Value = rdr("innerunit")
                                Me.DataGridView1.Item("unitnoscol", Me.DataGridView1.CurrentRow.Index).Value = rdr("unitnos")
                                Me.DataGridView1.Item("decplacecol", Me.DataGridView1.CurrentRow.Index).Value = rdr("decimal")
                                Me.DataGridView1.Item("unittypecol", Me.DataGridView1.CurrentRow.Index).Value = rdr("unittype")
                                Me.DataGridView1.Item("purpercol", Me.DataGridView1.CurrentRow.Index).Value = rdr("purper")

                                ' When purchase tax is off, each line is forced to "0.00" VAT and
                                ' the "Exempt" duty type instead of the item's own values.
                                If UsePurchaseTax Then
                                    Me.DataGridView1.Item("vatpercol", Me.DataGridView1.CurrentRow.Index).Value = rdr("vatper")
                                    Me.DataGridView1.Item("dutytypecol", Me.DataGridView1.CurrentRow.Index).Value = rdr("dutytype")
                                Else
                                    Me.DataGridView1.Item("vatpercol", Me.DataGridView1.CurrentRow.Index).Value = "0.00"
                                    Me.DataGridView1.Item("dutytypecol", Me.DataGridView1.CurrentRow.Index).Value = "Exempt"
                                End If

                                ' TextEdit20 and TextEdit21 get their masks from TextMask with the
                                ' item's decimal count. TextEdit22 and TextEdit23 always get
                                ' TextMask(2).
                                TextEdit20.Properties.Mask.EditMask = TextMask(CByte(rdr("decimal")))
                                TextEdit21.Properties.Mask.EditMask = TextMask(CByte(rdr("decimal")))
                                TextEdit22.Properties.Mask.EditMask = TextMask(2)
                                TextEdit23.Properties.Mask.EditMask = TextMask(2)

                            Else
                                ' This runs when the four-key Itemmaster lookup finds nothing. The
                                ' line keeps the code, name, id and price already copied, and
                                ' focus returns to the item name cell.
                                MsgBox("Please RESTORE THIS ITEM AGAIN IN ITEM MASTER..!!", MsgBoxStyle.Critical, "CURREPT IN ITEM MASTER..!?")
                                Me.DataGridView1.CurrentCell = Me.DataGridView1.Item("itemnameCol", Me.DataGridView1.CurrentRow.Index)
                                Me.Timer1.Enabled = False
                                Me.ToolStripStatusLabel1.Visible = False
                                Exit Sub
                            End If

                        End With
                    End Using


                    ' This runs after the connection is closed. It stops the status-label timer,
                    ' hides the status label and hides the lookup grid for a successful pick.
                    Me.Timer1.Enabled = False
                    Me.ToolStripStatusLabel1.Visible = False
                    DGVPurBillDetail.Visible = False
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Stores the chosen purchase ledger's id in PurChaseLedgerID. A cleared selection (index -1)
    ''' leaves the last id in place.
    ''' </summary>
    Private Sub ComboBoxEdit8_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit8.SelectedIndexChanged
        If ComboBoxEdit8.SelectedIndex < 0 Then Exit Sub
        ' Each combo entry is a LedList, and the ledger id is carried in its ItemData.
        Dim ledgerselected As LedList = ComboBoxEdit8.Properties.Items.Item(ComboBoxEdit8.SelectedIndex)
        PurChaseLedgerID = ledgerselected.ItemData
    End Sub

    ''' <summary>
    ''' Deletes the current bill line, then recomputes totals and serial numbers. Any runtime error
    ''' is reported as "number - description" instead of being thrown.
    ''' </summary>
    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        On Error GoTo l0
        With Me.DataGridView1
            ' A row is removed only while more than one row exists, so the grid always keeps at
            ' least one line.
            If .RowCount > 1 AndAlso .CurrentRow.Index >= 0 Then
                .Rows.RemoveAt(.CurrentRow.Index)
                ' Totals are recomputed before renumbering. Both must run after the removal, or
                ' the totals and serial numbers would still count the deleted line.
                TotalCalc()
                ArrangeGridSlNo()
            End If
        End With
        Exit Sub
l0:
        MsgBox(Err.Number & " - " & Err.Description)
    End Sub
    ''' <summary>
    ''' Rewrites slnocol as a 1-based sequence in grid order. For example, after the second of four
    ''' rows is deleted, the remaining three read 1, 2 and 3.
    ''' </summary>
    Private Sub ArrangeGridSlNo()
        With Me.DataGridView1
            For i As Integer = 0 To .RowCount - 1
                .Item("slnocol", i).Value = i + 1
            Next
        End With
    End Sub

    ''' <summary>
    ''' Blocks leaving the ledger combo while its text is empty, so focus stays there until a ledger
    ''' is entered.
    ''' </summary>
    Private Sub ComboBoxEdit8_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ComboBoxEdit8.Validating
        If ComboBoxEdit8.Text = "" Then
            e.Cancel = True
            ComboBoxEdit8.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Opens the description lookup when the description box gains focus. This only happens when
    ''' UseSalesDescFrPurchase is set.
    ''' </summary>
    Private Sub TextEdit29_GotFocus(sender As Object, e As System.EventArgs) Handles TextEdit29.GotFocus
        If UseSalesDescFrPurchase Then
            Me.DGVPurBillDetailDesc.Visible = True
            ' A blank box lists every stored description for the line's item. Otherwise,
            ' FillByItemDescLike is given the typed text, the company and the item id, in that
            ' order.
            If Trim(Me.TextEdit29.Text) = "" Then
                Try
                    ' Load errors are shown in a message box and the lookup stays visible with
                    ' whatever data it already held.
                    Me.TAPurBillAllDetail.FillByItemDesc(Me.EasyaccountDataSet1.PurBillAllDetail, DataGridView1.Item("itemidcol", DataGridView1.CurrentRow.Index).Value, MyCompanyID)
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            Else
                Try
                    Me.TAPurBillAllDetail.FillByItemDescLike(Me.EasyaccountDataSet1.PurBillAllDetail, Me.TextEdit29.Text, MyCompanyID, DataGridView1.Item("itemidcol", DataGridView1.CurrentRow.Index).Value)
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            End If
        End If
    End Sub

    ''' <summary>
    ''' Up and Down move focus into the description lookup when it has rows. Enter and Tab commit
    ''' the description and move on to quantity.
    ''' </summary>
    Private Sub TextEdit29_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit29.KeyDown
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Up Then
            If UseSalesDescFrPurchase Then
                If DGVPurBillDetailDesc.RowCount > 0 Then
                    DGVPurBillDetailDesc.Focus()
                Else
                    TextEdit29.Focus()
                End If
            End If
        End If
        ' The commit path also runs when UseSalesDescFrPurchase is off. In that case the typed
        ' text is stored with no lookup and no duplicate check.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If UseSalesDescFrPurchase Then
                If DGVPurBillDetailDesc.RowCount > 0 Then
                    With Me.DGVPurBillDetailDesc
                        ' The description comes from the lookup's current row. Changing
                        ' TextEdit29.Text here raises TextEdit29_TextChanged, which refills the
                        ' lookup from PurBillAllDetail before its quantity is read below.
                        Me.TextEdit29.Text = .Item("purdesccol", .CurrentRow.Index).Value
                        Me.DataGridView1.Item("descriptioncol", Me.DataGridView1.CurrentRow.Index).Value = Me.TextEdit29.Text
                        If Me.DataGridView1.CurrentRow.Index >= 0 Then
                            For i As Integer = 0 To Me.DataGridView1.RowCount - 1
                                ' Duplicate descriptions are found by position in column 19, for
                                ' every current row, row 0 included.
                                If Me.DataGridView1.CurrentRow.Index <> i AndAlso Me.DataGridView1.Item(19, i).Value = Me.DataGridView1.Item(19, Me.DataGridView1.CurrentRow.Index).Value Then
                                    Me.ToolStripStatusLabel1.Text = "Already Selected this DESCRIPTION..! Not able to Select Same Again..!!"
                                    Me.Timer1.Enabled = True
                                    Me.ErrorProvider1.SetError(Me.TextEdit19, "Already Selected this DESCRIPTION..! Not able to Select Same Again..!!")
                                    MessageBox.Show("Already Selected this DESCRIPTION..! Not able to Select Same Again..!!", "WRONG  SELECTION..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                    Me.DataGridView1.Item(19, Me.DataGridView1.CurrentRow.Index).Value = ""
                                    Me.TextEdit29.Text = ""
                                    Me.TextEdit29.Focus()
                                    Exit Sub
                                End If
                            Next
                        End If
                        ' The purchased quantity is copied into qtycol only when it is above zero.
                        ' Zero or a negative value leaves the quantity the user already had.
                        If CDec(.Item("purqtycol", .CurrentRow.Index).Value) > 0 Then
                            Me.DataGridView1.Item("qtycol", Me.DataGridView1.CurrentRow.Index).Value = .Item("purqtycol", .CurrentRow.Index).Value
                        End If
                    End With
                End If
            End If
            ' This runs for every commit that was not stopped as a duplicate. On a duplicate the
            ' method exits above, so the panel stays open and focus stays in TextEdit29.
            Me.DataGridView1.Item("descriptioncol", Me.DataGridView1.CurrentRow.Index).Value = Me.TextEdit29.Text
            Me.DataGridView1.CurrentCell = Me.DataGridView1.Item("qtyCol", Me.DataGridView1.CurrentRow.Index)
            Me.GroupControl10.Visible = False
            Me.DGVPurBillDetailDesc.Visible = False
            Me.Timer1.Enabled = False
            Me.ToolStripStatusLabel1.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Each typed character is replaced with what TCase returns for that character and the text
    ''' typed so far.
    ''' </summary>
    Private Sub TextEdit29_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit29.KeyPress
        e.KeyChar = TCase(e.KeyChar, Me.TextEdit29.Text)
    End Sub

    ''' <summary>
    ''' Refills the description lookup on every text change, using the same all-or-like rule as
    ''' TextEdit29_GotFocus. Clearing the box therefore lists all of the item's descriptions again.
    ''' </summary>
    Private Sub TextEdit29_TextChanged(sender As Object, e As System.EventArgs) Handles TextEdit29.TextChanged
        If UseSalesDescFrPurchase Then
            Me.DGVPurBillDetailDesc.Visible = True
            If Trim(Me.TextEdit29.Text) = "" Then
                Try
                    Me.TAPurBillAllDetail.FillByItemDesc(Me.EasyaccountDataSet1.PurBillAllDetail, DataGridView1.Item("itemidcol", DataGridView1.CurrentRow.Index).Value, MyCompanyID)
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            Else
                Try
                    Me.TAPurBillAllDetail.FillByItemDescLike(Me.EasyaccountDataSet1.PurBillAllDetail, Me.TextEdit29.Text, MyCompanyID, DataGridView1.Item("itemidcol", DataGridView1.CurrentRow.Index).Value)
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            End If
        End If
    End Sub

    ''' <summary>
    ''' Commits the highlighted description when Enter or Tab is pressed inside the lookup grid,
    ''' which is reached with Up or Down from TextEdit29. It follows the same steps as the commit
    ''' path in TextEdit29_KeyDown.
    ''' </summary>
    Private Sub DGVPurBillDetailDesc_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles DGVPurBillDetailDesc.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If UseSalesDescFrPurchase Then
                If DGVPurBillDetailDesc.RowCount > 0 Then
                    With Me.DGVPurBillDetailDesc
                        ' The description text and the line's descriptioncol are set before the
                        ' column 19 duplicate scan, so the scan compares the new value.
                        Me.TextEdit29.Text = .Item("purdesccol", .CurrentRow.Index).Value
                        Me.DataGridView1.Item("descriptioncol", Me.DataGridView1.CurrentRow.Index).Value = Me.TextEdit29.Text
                        If Me.DataGridView1.CurrentRow.Index >= 0 Then
                            For i As Integer = 0 To Me.DataGridView1.RowCount - 1
                                If Me.DataGridView1.CurrentRow.Index <> i AndAlso DataGridView1.Item(19, i).Value = Me.DataGridView1.Item(19, Me.DataGridView1.CurrentRow.Index).Value Then
                                    Me.ToolStripStatusLabel1.Text = "Already Selected this DESCRIPTION..! Not able to Select Same Again..!!"
                                    Me.Timer1.Enabled = True
                                    Me.ErrorProvider1.SetError(Me.TextEdit19, "Already Selected this DESCRIPTION..! Not able to Select Same Again..!!")
                                    MessageBox.Show("Already Selected this DESCRIPTION..! Not able to Select Same Again..!!", "WRONG  SELECTION..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                    Me.DataGridView1.Item(19, Me.DataGridView1.CurrentRow.Index).Value = ""
                                    Me.TextEdit29.Text = ""
                                    Me.TextEdit29.Focus()
                                    Exit Sub
                                End If
                            Next
                        End If
                        ' As in TextEdit29_KeyDown, only a positive purchased quantity replaces
                        ' the line's quantity.
                        If CDec(DGVPurBillDetailDesc.Item("purqtycol", DGVPurBillDetailDesc.CurrentRow.Index).Value) > 0 Then
                            Me.DataGridView1.Item("qtycol", Me.DataGridView1.CurrentRow.Index).Value = DGVPurBillDetailDesc.Item("purqtycol", DGVPurBillDetailDesc.CurrentRow.Index).Value
                        End If
                    End With
                End If
            End If
            ' Description and focus are finalised here even when the option is off or the lookup
            ' is empty, and the description panel and lookup are then hidden.
            Me.DataGridView1.Item("descriptioncol", Me.DataGridView1.CurrentRow.Index).Value = Me.TextEdit29.Text
            Me.DataGridView1.CurrentCell = Me.DataGridView1.Item("qtyCol", Me.DataGridView1.CurrentRow.Index)
            Me.GroupControl10.Visible = False
            Me.DGVPurBillDetailDesc.Visible = False
            Me.Timer1.Enabled = False
            Me.ToolStripStatusLabel1.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Shows the godown lookup whenever the godown combo gains focus, filled for the current
    ''' company.
    ''' </summary>
    Private Sub ComboBoxEdit21_GotFocus(sender As Object, e As System.EventArgs) Handles ComboBoxEdit21.GotFocus
        Me.GodownMastDataGridView.Visible = True
        ' A blank combo lists all godowns. Otherwise FillByGodownLike is given the company and
        ' then the typed text.
        If Trim(Me.ComboBoxEdit21.Text) = "" Then
            Try
                Me.TAGodownMast.FillByGodown(Me.EasyaccountDataSet1.GodownMast, MyCompanyID)
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        Else
            Try
                ' A load error is only shown in a message box, and the godown grid stays visible
                ' with its previous rows.
                Me.TAGodownMast.FillByGodownLike(Me.EasyaccountDataSet1.GodownMast, MyCompanyID, Me.ComboBoxEdit21.Text)
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End If
    End Sub
End Class
