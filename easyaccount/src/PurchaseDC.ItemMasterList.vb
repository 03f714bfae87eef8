' Drives item lookup and selection for the purchase DC entry grid DataGridView1. Typing in the
' name box TextEdit19 refills a pick list: DGVItemMaster from the item master when ComboBoxEdit6
' reads "Direct DC", or DGVPOItems from purchase-order lines when it reads "DC for POs". Arrow
' keys in the code box TextEdit18 move focus into the active list, and Enter or Tab in
' DGVItemMaster copies the highlighted item into DataGridView1's current row. The item is then
' read again from the Itemmaster table to load its units, tax and price, and the quantity box
' TextEdit20 checks the amount and chooses the next cell. Timer1 and ToolStripStatusLabel1 are
' switched on together to show a prompt and off together to clear it.
Imports System.Data.SqlClient
Imports System.Configuration
Partial Public Class PurchaseDC
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Chooses one of twelve table-adapter fills from three tests: the mode in ComboBoxEdit6,
    ''' whether the current row already has an item code, and whether TextEdit19 is blank. If
    ''' ComboBoxEdit6 holds any other text, nothing is filled and neither list's visibility changes.
    ''' Any fill error is only shown in a message box.
    ''' </summary>
    Private Sub TextEdit19_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit19.TextChanged
        ' Direct DC picks from the item master, so the purchase-order list is hidden and the
        ' item-master list shown.
        If ComboBoxEdit6.Text = "Direct DC" Then
            DGVItemMaster.Visible = True
            DGVPOItems.Visible = False
            With DataGridView1
                ' When CSUseItemFilter is False the plain FillBy* queries are used; when True the
                ' FillByF* variants run instead, each taking two extra "Purchase DC" arguments.
                If CSUseItemFilter = False Then
                    ' With no item code on the current row the list is narrowed by name only; once
                    ' a code is set, that code is passed as well, so the list matches both code
                    ' and name.
                    If Trim(DataGridView1.Item("itemcodecol", DataGridView1.CurrentRow.Index).Value) = "" Then
                        If Trim(TextEdit19.Text) = "" Then
                            Try
                                ' Example: code cell blank and TextEdit19 blank gives
                                ' FillByItemName with only the company and the accounting year,
                                ' the widest list in this mode.
                                Me.TAItemMaster.FillByItemName(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear)
                            Catch ex As Exception
                                MessageBox.Show(ex.Message)
                            End Try
                        Else
                            Try
                                ' The typed text is passed untrimmed, so leading or trailing
                                ' spaces reach the query even though the blank test above trims
                                ' them.
                                Me.TAItemMaster.FillByItemNameLike(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, TextEdit19.Text)
                            Catch ex As Exception
                                MessageBox.Show(ex.Message)
                            End Try
                        End If
                    Else
                        If Trim(TextEdit19.Text) = "" Then
                            Try
                                ' Here the item code comes before CurAcYear, while the FillByF*
                                ' calls below take CurAcYear first; check each adapter's parameter
                                ' order before editing these calls.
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
                    ' Same four cases as above, routed to the filtered FillByF* queries.
                    If Trim(.Item("itemcodecol", .CurrentRow.Index).Value) = "" Then
                        If Trim(TextEdit19.Text) = "" Then
                            Try
                                ' Both "Purchase DC" arguments are literal strings sent to the
                                ' filtered query on every call.
                                Me.TAItemMaster.FillByFItemName(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, "Purchase DC", "Purchase DC")
                            Catch ex As Exception
                                MessageBox.Show(ex.Message)
                            End Try
                        Else
                            Try
                                Me.TAItemMaster.FillByFItemNameLike(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, TextEdit19.Text, "Purchase DC", "Purchase DC")
                            Catch ex As Exception
                                MessageBox.Show(ex.Message)
                            End Try
                        End If
                    Else
                        If Trim(TextEdit19.Text) = "" Then
                            Try
                                ' Argument order here is company, year, code, then the two
                                ' literals; the Like variant below inserts the typed text after
                                ' the code.
                                Me.TAItemMaster.FillByFItemCodeItemName(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, .Item("Itemcodecol", .CurrentRow.Index).Value, "Purchase DC", "Purchase DC")
                            Catch ex As Exception
                                MessageBox.Show(ex.Message)
                            End Try
                        Else
                            Try
                                Me.TAItemMaster.FillByFItemCodeItemNameLike(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, .Item("Itemcodecol", .CurrentRow.Index).Value, TextEdit19.Text, "Purchase DC", "Purchase DC")
                            Catch ex As Exception
                                MessageBox.Show(ex.Message)
                            End Try
                        End If
                    End If
                End If
            End With
        ElseIf ComboBoxEdit6.Text = "DC for POs" Then
            ' DC for POs lists purchase-order lines restricted by SupplierID, so SupplierID must
            ' hold the chosen supplier before typing; CSUseItemFilter plays no part in this mode.
            DGVPOItems.Visible = True
            DGVItemMaster.Visible = False
            With DataGridView1
                If Trim(.Item("itemcodecol", .CurrentRow.Index).Value) = "" Then
                    If Trim(TextEdit19.Text) = "" Then
                        Try
                            Me.TAPurOrderSelDetail.FillByItemName(Me.EasyaccountDataSet1.PurOrderSelDetail, MyCompanyID, SupplierID, CurAcYear)
                        Catch ex As Exception
                            MessageBox.Show(ex.Message)
                        End Try
                    Else
                        Try
                            ' In this adapter the typed text comes before CurAcYear, the reverse
                            ' of the item-master Like call.
                            Me.TAPurOrderSelDetail.FillByItemNameLike(Me.EasyaccountDataSet1.PurOrderSelDetail, MyCompanyID, SupplierID, TextEdit19.Text, CurAcYear)
                        Catch ex As Exception
                            MessageBox.Show(ex.Message)
                        End Try
                    End If
                Else
                    If Trim(TextEdit19.Text) = "" Then
                        Try
                            ' Code cell filled and name blank lists the supplier's lines for that
                            ' code only.
                            Me.TAPurOrderSelDetail.FillByItemCodeName(Me.EasyaccountDataSet1.PurOrderSelDetail, MyCompanyID, SupplierID, .Item("Itemcodecol", .CurrentRow.Index).Value, CurAcYear)
                        Catch ex As Exception
                            MessageBox.Show(ex.Message)
                        End Try
                    Else
                        Try
                            Me.TAPurOrderSelDetail.FillByItemCodeNameLike(Me.EasyaccountDataSet1.PurOrderSelDetail, MyCompanyID, SupplierID, .Item("itemcodecol", .CurrentRow.Index).Value, TextEdit19.Text, CurAcYear)
                        Catch ex As Exception
                            MessageBox.Show(ex.Message)
                        End Try
                    End If
                End If
            End With
        End If
    End Sub

    ''' <summary>
    ''' Each keystroke is passed to TCase along with the current text, and whatever character TCase
    ''' returns replaces the one typed.
    ''' </summary>
    Private Sub TextEdit18_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit18.KeyPress
        e.KeyChar = TCase(e.KeyChar, TextEdit18.Text)
    End Sub
    Private Sub TextEdit18_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit18.KeyDown
        ' Up or Down hands focus to the active list when it has rows; setting ItemMasterGridIDX to
        ' 1 tells the list's Enter handler to fill the code box. With an empty list focus stays in
        ' TextEdit18.
        If e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down Then
            If ComboBoxEdit6.Text = "Direct DC" Then
                If DGVItemMaster.RowCount > 0 Then
                    ItemMasterGridIDX = 1
                    DGVItemMaster.Focus()
                Else
                    TextEdit18.Focus()
                End If
            ElseIf DGVPOItems.RowCount > 0 Then
                ItemMasterGridIDX = 1
                DGVPOItems.Focus()
            Else
                TextEdit18.Focus()
            End If
        End If
        ' Enter or Tab with a blank code moves on to the name cell with no code set; otherwise the
        ' code under the active list's current row is copied into TextEdit18.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If Trim(TextEdit18.Text) = "" Then
                DataGridView1.CurrentCell = DataGridView1.Item("ItemNameCol", Me.DataGridView1.CurrentRow.Index)
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
            ElseIf ComboBoxEdit6.Text = "Direct DC" Then
                If DGVItemMaster.RowCount > 0 Then
                    ' Only TextEdit18 receives the code here; this handler writes no cell of
                    ' DataGridView1's current row.
                    TextEdit18.Text = Me.DGVItemMaster.Item("ItemCodeCol1", Me.DGVItemMaster.CurrentRow.Index).Value
                    DataGridView1.CurrentCell = Me.DataGridView1.Item("ItemNameCol", Me.DataGridView1.CurrentRow.Index)
                    Timer1.Enabled = False
                    ToolStripStatusLabel1.Visible = False
                Else
                    ' An empty list clears the code, turns the status prompt on through Timer1 and
                    ' keeps focus in TextEdit18 until an item is chosen.
                    TextEdit18.Text = ""
                    ToolStripStatusLabel1.Text = "Please Select ITEM CODE..!!"
                    Timer1.Enabled = True
                    MsgBox("Please Select ITEM CODE..!!", MsgBoxStyle.Information, "ITEM CODE..!?")
                    TextEdit18.Focus()
                End If
            ElseIf ComboBoxEdit6.Text = "DC for POs" Then
                If DGVPOItems.RowCount > 0 Then
                    TextEdit18.Text = Me.DGVPOItems.Item("ItemCodeCol2", Me.DGVPOItems.CurrentRow.Index).Value
                    DataGridView1.CurrentCell = Me.DataGridView1.Item("ItemNameCol", Me.DataGridView1.CurrentRow.Index)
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
    End Sub
    ''' <summary>
    ''' Enter or Tab commits the highlighted item-master row, and only when the list has a current
    ''' row. ItemMasterGridIDX chooses the target: 1 fills only TextEdit18 with the code, 2 fills
    ''' the name box and the current row's code, name, id, units and price. Any other value does
    ''' nothing.
    ''' </summary>
    Private Sub ItemMasterDataGridView_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGVItemMaster.KeyDown
        If (e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab) AndAlso DGVItemMaster.CurrentRow IsNot Nothing Then
            If ItemMasterGridIDX = 1 Then
                TextEdit18.Text = Me.DGVItemMaster.Item("ItemCodeCol1", Me.DGVItemMaster.CurrentRow.Index).Value
                DataGridView1.CurrentCell = Me.DataGridView1.Item("ItemNameCol", Me.DataGridView1.CurrentRow.Index)
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
            ElseIf ItemMasterGridIDX = 2 Then
                ' Code and name are written into the row before the duplicate scan, because the
                ' scan compares those two cells.
                TextEdit19.Text = Me.DGVItemMaster.Item("ItemnameCol1", Me.DGVItemMaster.CurrentRow.Index).Value
                Me.DataGridView1.Item("itemcodecol", Me.DataGridView1.CurrentRow.Index).Value = Me.DGVItemMaster.Item("ItemCodeCol1", Me.DGVItemMaster.CurrentRow.Index).Value
                Me.DataGridView1.Item("itemnamecol", Me.DataGridView1.CurrentRow.Index).Value = Me.DGVItemMaster.Item("ItemnameCol1", Me.DGVItemMaster.CurrentRow.Index).Value

                ' The duplicate scan runs for every row, the first one included.
                If Me.DataGridView1.CurrentRow.Index >= 0 Then
                    For i As Integer = 0 To Me.DataGridView1.RowCount - 1
                        ' A line is a duplicate only when both its item code and item name
                        ' match another row. Comparing against Item(1, i).RowIndex, which equals
                        ' i, skips the current row.
                        If Me.DataGridView1.CurrentRow.Index <> DataGridView1.Item(1, i).RowIndex Then
                            ' Example: rows 0 and 2 both hold code A1 and name Bolt, and the
                            ' current row is 2. At i = 0 both cells match, so the warning shows
                            ' and the handler exits before itemidcol, stock and price are set.
                            If Me.DataGridView1.Item("itemcodecol", i).Value = Me.DataGridView1.Item("itemcodecol", Me.DataGridView1.CurrentRow.Index).Value Then
                                If Me.DataGridView1.Item("itemnamecol", i).Value = Me.DataGridView1.Item("itemnamecol", Me.DataGridView1.CurrentRow.Index).Value Then
                                    ToolStripStatusLabel1.Text = "Already Selected this ITEM NAME..! Not able to Select Same Again..!!"
                                    Timer1.Enabled = True
                                    ErrorProvider1.SetError(TextEdit19, "Already Selected this ITEM NAME..! Not able to Select Same Again..!!")
                                    MessageBox.Show("Already Selected this ITEM NAME..! Not able to Select Same Again..!!", "WRONG  SELECTION..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                    ' The cell at column index 1 of the current row is cleared and
                                    ' the name box emptied so another name can be typed.
                                    Me.DataGridView1.Item(1, Me.DataGridView1.CurrentRow.Index).Value = ""
                                    TextEdit19.Text = ""
                                    TextEdit19.Focus()
                                    Exit Sub
                                End If
                            End If
                        End If
                    Next
                End If
                ' A pick from the item-master list always stores 0 in purordidcol.
                Me.DataGridView1.Item("itemidcol", Me.DataGridView1.CurrentRow.Index).Value = Me.DGVItemMaster.Item("itemidcol1", Me.DGVItemMaster.CurrentRow.Index).Value
                Me.DataGridView1.Item("purordidcol", Me.DataGridView1.CurrentRow.Index).Value = 0

                ' IsSingleStkSystem chooses the stock helper for LabelControl12: GetCurStock by
                ' item id, name and CSToDate, or GetSingleItemStock by the row's name and code.
                If IsSingleStkSystem = False Then
                    LabelControl12.Text = GetCurStock(Me.DGVItemMaster.Item("itemidcol1", Me.DGVItemMaster.CurrentRow.Index).Value, TextEdit19.Text, CSToDate, False)
                Else
                    LabelControl12.Text = GetSingleItemStock(DataGridView1.Item("itemnamecol", Me.DataGridView1.CurrentRow.Index).Value, DataGridView1.Item("itemcodecol", Me.DataGridView1.CurrentRow.Index).Value, False)
                End If
                ' The cursor moves to the quantity cell before the database lookup, so an early
                ' exit below must set the cell again itself.
                DataGridView1.CurrentCell = Me.DataGridView1.Item("qtyCol", Me.DataGridView1.CurrentRow.Index)

                Me.DGVItemMaster.Visible = False

                ' The connection string is read from the MyConnectionString app setting on every
                ' pick.
                Dim mysetting_ConnectionString As String = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
                Dim mysetting_SqlDataReader As SqlDataReader
                Dim setting_Cmd As SqlCommand
                Dim setting_SQL As String
                Dim setting_SQL2 As String
                Dim mysetting_SqlDataReader2 As SqlDataReader
                Dim setting_Cmd2 As SqlCommand
                Dim mysetting_SqlDataReader3 As SqlDataReader
                Dim setting_Cmd3 As SqlCommand

                ' The Using block disposes the connection on every exit from it, including the
                ' Exit Sub taken when the item is missing.
                Using mysetting_SQLConn As SqlConnection = New SqlConnection(mysetting_ConnectionString)
                    mysetting_SQLConn.Open()

                    With DataGridView1
                        ' The item is matched on id, code, name and company together; if any of
                        ' them no longer matches the master, no row comes back and the error
                        ' branch runs.
                        setting_SQL = "SELECT * FROM Itemmaster WHERE itemid=@itemid and itemcode=@itemcode and itemname=@itemname and  CompID =@compid"
                        setting_Cmd = New SqlCommand(setting_SQL, mysetting_SQLConn)
                        setting_Cmd.Parameters.AddWithValue("@itemid", .Item("itemidcol", Me.DataGridView1.CurrentRow.Index).Value)
                        ' Appending "" turns a Nothing cell into an empty string so the parameter
                        ' always has a value.
                        setting_Cmd.Parameters.AddWithValue("@itemcode", .Item("itemcodecol", Me.DataGridView1.CurrentRow.Index).Value & "")
                        setting_Cmd.Parameters.AddWithValue("@itemname", .Item("itemnamecol", Me.DataGridView1.CurrentRow.Index).Value & "")
                        setting_Cmd.Parameters.AddWithValue("@compid", MyCompanyID)
                        mysetting_SqlDataReader = setting_Cmd.ExecuteReader()
                        If mysetting_SqlDataReader.HasRows Then
                            mysetting_SqlDataReader.Read()
                            ' Units, free quantity, godown and price are reset only when the item
                            ' id differs from olditemidcol, so picking the same item again keeps
                            ' what the user typed. The unit and tax columns further down are
                            ' refreshed in either case.
                            If .Item("olditemidcol", Me.DataGridView1.CurrentRow.Index).Value <> .Item("itemidcol", Me.DataGridView1.CurrentRow.Index).Value Then
                                ' Both qtyunitcol and priceunitcol start from the item's purper
                                ' value.
                                .Item("qtyunitcol", Me.DataGridView1.CurrentRow.Index).Value = mysetting_SqlDataReader("purper")
                                .Item("priceunitcol", Me.DataGridView1.CurrentRow.Index).Value = mysetting_SqlDataReader("purper")
                                .Item("freecol", Me.DataGridView1.CurrentRow.Index).Value = 0
                                ' A godown already chosen is kept; only a blank godown id is set
                                ' to 0 with an empty name.
                                If Trim(.Item("godidcol", Me.DataGridView1.CurrentRow.Index).Value) = "" Then
                                    .Item("godidcol", Me.DataGridView1.CurrentRow.Index).Value = 0
                                    .Item("godnamecol", Me.DataGridView1.CurrentRow.Index).Value = ""
                                End If


                                ' Price source: a PriceGrp entry in purpricegroup when PriceGrp is
                                ' not empty, falling back to the item's purchaserate. Otherwise
                                ' the supplier's pricetype in partymast chooses purchaserate,
                                ' salesrate or mrp, and purchaserate is used when no supplier row
                                ' is found.
                                If PriceGrp <> "" Then
                                    setting_SQL2 = "SELECT price FROM purpricegroup WHERE groupname=@groupname and itemid=@itemid and itemcode=@itemcode and itemname=@itemname and  CompID =@compid"
                                    setting_Cmd2 = New SqlCommand(setting_SQL2, mysetting_SQLConn)
                                    setting_Cmd2.Parameters.AddWithValue("@groupname", PriceGrp)
                                    setting_Cmd2.Parameters.AddWithValue("@itemid", .Item("itemidcol", Me.DataGridView1.CurrentRow.Index).Value)
                                    setting_Cmd2.Parameters.AddWithValue("@itemcode", .Item("itemcodecol", Me.DataGridView1.CurrentRow.Index).Value & "")
                                    setting_Cmd2.Parameters.AddWithValue("@itemname", .Item("itemnamecol", Me.DataGridView1.CurrentRow.Index).Value & "")
                                    setting_Cmd2.Parameters.AddWithValue("@compid", MyCompanyID)
                                    mysetting_SqlDataReader2 = setting_Cmd2.ExecuteReader()
                                    If mysetting_SqlDataReader2.HasRows Then
                                        mysetting_SqlDataReader2.Read()
                                        ' Format applies the CSGenDecNos pattern, so pricecol
                                        ' holds formatted text rather than a raw number.
                                        .Item("pricecol", Me.DataGridView1.CurrentRow.Index).Value = Format(mysetting_SqlDataReader2("price"), CSGenDecNos)
                                    Else
                                        ' The fallback reads from the first reader, which is still
                                        ' positioned on the item row.
                                        .Item("pricecol", Me.DataGridView1.CurrentRow.Index).Value = Format(mysetting_SqlDataReader("purchaserate"), CSGenDecNos)
                                    End If
                                Else
                                    setting_Cmd3 = New SqlCommand("SELECT pricetype FROM partymast WHERE partyid=" & SupplierID, mysetting_SQLConn)
                                    mysetting_SqlDataReader3 = setting_Cmd3.ExecuteReader(CommandBehavior.CloseConnection)

                                    If mysetting_SqlDataReader3.HasRows Then
                                        mysetting_SqlDataReader3.Read()
                                        ' If pricetype matches none of the three strings, pricecol
                                        ' keeps whatever value it had.
                                        If mysetting_SqlDataReader3("pricetype") = "Purchase Price" Then
                                            .Item("pricecol", Me.DataGridView1.CurrentRow.Index).Value = Format(mysetting_SqlDataReader("purchaserate"), CSGenDecNos)
                                        ElseIf mysetting_SqlDataReader3("pricetype") = "Sales Price" Then
                                            .Item("pricecol", Me.DataGridView1.CurrentRow.Index).Value = Format(mysetting_SqlDataReader("salesrate"), CSGenDecNos)
                                        ElseIf mysetting_SqlDataReader3("pricetype") = "MRP Price" Then
                                            .Item("pricecol", Me.DataGridView1.CurrentRow.Index).Value = Format(mysetting_SqlDataReader("mrp"), CSGenDecNos)
                                        End If
                                    Else
                                        .Item("pricecol", Me.DataGridView1.CurrentRow.Index).Value = Format(mysetting_SqlDataReader("purchaserate"), CSGenDecNos)
                                    End If
                                End If
                            End If
                            ' These unit columns are copied from the item row on every successful
                            ' lookup, whether or not the item changed.
                            .Item("mainunitcol", Me.DataGridView1.CurrentRow.Index).Value = mysetting_SqlDataReader("mainunit")
                            .Item("innerunitcol", Me.DataGridView1.CurrentRow.Index).Value = mysetting_SqlDataReader("innerunit")
                            .Item("unitnoscol", Me.DataGridView1.CurrentRow.Index).Value = mysetting_SqlDataReader("unitnos")
                            .Item("decplacecol", Me.DataGridView1.CurrentRow.Index).Value = mysetting_SqlDataReader("decimal")
                            .Item("unittypecol", Me.DataGridView1.CurrentRow.Index).Value = mysetting_SqlDataReader("unittype")
                            .Item("purpercol", Me.DataGridView1.CurrentRow.Index).Value = mysetting_SqlDataReader("purper")
                            ' With UsePurchaseTax off, every line gets VAT "0.00" and duty type
                            ' "Exempt", whatever the item's own values are.
                            If UsePurchaseTax = True Then
                                .Item("vatpercol", Me.DataGridView1.CurrentRow.Index).Value = mysetting_SqlDataReader("vatper")
                                .Item("dutytypecol", Me.DataGridView1.CurrentRow.Index).Value = mysetting_SqlDataReader("dutytype")
                            Else
                                .Item("vatpercol", Me.DataGridView1.CurrentRow.Index).Value = "0.00"
                                .Item("dutytypecol", Me.DataGridView1.CurrentRow.Index).Value = "Exempt"
                            End If
                            ' Both quantity editors take their mask from the item's decimal
                            ' setting through TextMask.
                            TextEdit20.Properties.Mask.EditMask = TextMask(mysetting_SqlDataReader("decimal"))
                            TextEdit21.Properties.Mask.EditMask = TextMask(mysetting_SqlDataReader("decimal"))
                        Else
                            ' With no matching master row, the code, name, itemidcol and stock
                            ' label written above remain, and the cursor goes back to the name
                            ' cell.
                            MsgBox("Please RESTORE THIS ITEM AGAIN IN ITEM MASTER..!!", MsgBoxStyle.Critical, "CURREPT IN ITEM MASTER..!?")
                            DataGridView1.CurrentCell = Me.DataGridView1.Item("itemnameCol", Me.DataGridView1.CurrentRow.Index)
                            Timer1.Enabled = False
                            ToolStripStatusLabel1.Visible = False
                            Exit Sub
                        End If
                    End With
                End Using
                ' Reached only after a successful lookup; the status prompt is cleared and the
                ' list hidden.
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
                Me.DGVItemMaster.Visible = False
            End If
        End If
    End Sub
    ''' <summary>
    ''' Enter or Tab checks the quantity. Val reads the leading number, so blank or non-numeric text
    ''' counts as 0 and is refused with a prompt. Example: "", "0" and "-2" are refused, while "2.5"
    ''' passes.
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
                    ' With multi-godown on, the godown panel GroupControl6 is shown level with the
                    ' quantity box and focus goes to ComboBoxEdit21. The combo is prefilled with
                    ' the row's godown name only when godidcol is above 0.
                    If CSInvUseMultiGodown = True Then
                        GroupControl6.Visible = True
                        GroupControl6.Top = TextEdit20.Top
                        If CInt(DataGridView1.Item("godidcol", Me.DataGridView1.CurrentRow.Index).Value) > 0 Then
                            ComboBoxEdit21.Text = DataGridView1.Item("godnamecol", Me.DataGridView1.CurrentRow.Index).Value
                        Else
                            ComboBoxEdit21.Text = ""
                        End If
                        ComboBoxEdit21.Focus()
                    Else
                        ' Otherwise unittypecol decides the next cell: "Multiple" goes to
                        ' qtyunitcol, and "Single" goes to freecol when CSInvUseDealerOpt is on,
                        ' else to pricecol. Any other unit type leaves the current cell where it
                        ' is.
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

                    ' The status prompt is cleared on every accepted quantity, whichever path was
                    ' taken.
                    Timer1.Enabled = False
                    ToolStripStatusLabel1.Visible = False
                End With
            End If
        End If
    End Sub

    ''' <summary>
    ''' The drop-down opens as soon as ComboBoxEdit4 receives focus, so the choices appear without a
    ''' click.
    ''' </summary>
    Private Sub ComboBoxEdit4_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit4.GotFocus
        ComboBoxEdit4.ShowPopup()
    End Sub
End Class
