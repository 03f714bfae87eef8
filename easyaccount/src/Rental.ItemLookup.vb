' Drives item lookup for the rental form's line-item grid DataGridView1. Typing in the name editor
' TextEdit19 refills either the item-master list or the sales-order item list, chosen by the bill
' type in ComboBoxEdit10, and keys in the code editor TextEdit18 move focus into that list or take
' its current code. Enter or Tab on the item-master list then writes the chosen item into the
' grid's current row. In the name path it rejects a code-and-name pair already on another row,
' reads the item again from Itemmaster, and fills units, tax and a price taken from a price group,
' the party's price type or the sales rate. ItemMasterGridIDX carries the active path between
' handlers, and each handler works on DataGridView1.CurrentRow, so a current row must exist.
Imports DevExpress.XtraEditors
Imports System.Configuration
Imports System.Data.SqlClient
Partial Public Class Rental
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set to 1 when arrow keys in the code editor hand focus to a pick list. The item list's
    ''' Enter/Tab handler reads it: 1 fills only the code editor and 2 completes the whole row. As a
    ''' Byte it starts at 0, and with 0 Enter/Tab on the list does nothing.
    ''' </summary>
    Dim ItemMasterGridIDX As Byte

    ''' <summary>
    ''' Marks TextEdit19 with the duplicate-item message when a pick is rejected.
    ''' </summary>
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
    Friend WithEvents ItemNameCol As System.Windows.Forms.DataGridViewTextBoxColumn

    ''' <summary>
    ''' Each typed character is replaced by what CurBalance.TCase returns for that character and the
    ''' text typed so far.
    ''' </summary>
    Private Sub TextEdit19_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit19.KeyPress
        e.KeyChar = CurBalance.TCase(e.KeyChar, TextEdit19.Text)
    End Sub

    ''' <summary>
    ''' Refills one of two pick lists on every edit of the name text. Direct Bill uses the item
    ''' master and PO Bill uses the customer's sales-order items, while any other bill type leaves
    ''' both lists untouched. Within each type, four queries cover a blank or filled row code
    ''' combined with blank or filled name text. Query errors are only shown in a message box, so
    ''' editing carries on.
    ''' </summary>
    Private Sub TextEdit19_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit19.TextChanged
        If ComboBoxEdit10.Text = "Direct Bill" Then

            With DataGridView1
                DGVItemMaster.Visible = True
                DGVPOItems.Visible = False
                ' With the item filter setting on, the FillByF queries also pass ComboBoxEdit11's
                ' text and the fixed text "Rental". With the setting off, neither value is passed.
                If CompSetModule.CSUseItemFilter = False Then

                    ' When the grid row has no code yet, the lookup goes by name alone. Otherwise
                    ' the row's code is passed as an extra query argument.
                    If Trim(.Item("itemcodecol", .CurrentRow.Index).Value) = "" Then
                        If Trim(TextEdit19.Text) = "" Then
                            Try
                                ' With blank name text no name argument is passed, only the
                                ' company and the accounting year.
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

                ElseIf CompSetModule.CSUseItemFilter = True Then
                    If Trim(.Item("itemcodecol", .CurrentRow.Index).Value) = "" Then
                        If Trim(TextEdit19.Text) = "" Then
                            Try
                                Me.TAItemMaster.FillByFItemName(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, ComboBoxEdit11.Text, "Rental")
                            Catch ex As Exception
                                MessageBox.Show(ex.Message)
                            End Try
                        Else
                            Try
                                Me.TAItemMaster.FillByFItemNameLike(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, TextEdit19.Text, ComboBoxEdit11.Text, "Rental")
                            Catch ex As Exception
                                MessageBox.Show(ex.Message)
                            End Try
                        End If

                    Else
                        If Trim(TextEdit19.Text) = "" Then
                            Try
                                Me.TAItemMaster.FillByFItemCodeItemName(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, .Item("Itemcodecol", .CurrentRow.Index).Value, ComboBoxEdit11.Text, "Rental")
                            Catch ex As Exception
                                MessageBox.Show(ex.Message)
                            End Try
                        Else
                            Try
                                Me.TAItemMaster.FillByFItemCodeItemNameLike(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, .Item("Itemcodecol", .CurrentRow.Index).Value, TextEdit19.Text, ComboBoxEdit11.Text, "Rental")
                            Catch ex As Exception
                                MessageBox.Show(ex.Message)
                            End Try
                        End If
                    End If

                End If 'CompSetModule.CSUseItemFilter = False
            End With

        ElseIf ComboBoxEdit10.Text = "PO Bill" Then
            ' PO Bill queries always pass CustomerID and ignore the item filter setting, and their
            ' rows land in SalesOrderSelDetail rather than ItemMaster.
            With DataGridView1
                DGVPOItems.Visible = True
                DGVItemMaster.Visible = False
                If Trim(.Item("itemcodecol", .CurrentRow.Index).Value) = "" Then
                    If Trim(TextEdit19.Text) = "" Then
                        Try
                            Me.TASalesOrderSelDetail.FillByItemName(Me.EasyaccountDataSet1.SalesOrderSelDetail, MyCompanyID, CurAcYear, CustomerID)
                        Catch ex As Exception
                            MessageBox.Show(ex.Message)
                        End Try
                    Else
                        Try
                            Me.TASalesOrderSelDetail.FillByItemNameLike(Me.EasyaccountDataSet1.SalesOrderSelDetail, MyCompanyID, CurAcYear, CustomerID, TextEdit19.Text)
                        Catch ex As Exception
                            MessageBox.Show(ex.Message)
                        End Try
                    End If

                Else
                    If Trim(TextEdit19.Text) = "" Then
                        Try
                            Me.TASalesOrderSelDetail.FillByItemCodeName(Me.EasyaccountDataSet1.SalesOrderSelDetail, MyCompanyID, CurAcYear, CustomerID, .Item("Itemcodecol", .CurrentRow.Index).Value)
                        Catch ex As Exception
                            MessageBox.Show(ex.Message)
                        End Try
                    Else
                        Try
                            Me.TASalesOrderSelDetail.FillByItemCodeNameLike(Me.EasyaccountDataSet1.SalesOrderSelDetail, MyCompanyID, CurAcYear, CustomerID, .Item("itemcodecol", .CurrentRow.Index).Value, TextEdit19.Text)
                        Catch ex As Exception
                            MessageBox.Show(ex.Message)
                        End Try
                    End If
                End If
            End With
        End If


    End Sub
    Private Sub TextEdit18_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit18.KeyPress
        e.KeyChar = CurBalance.TCase(e.KeyChar, TextEdit18.Text)
    End Sub

    ''' <summary>
    ''' Arrow keys hand focus to a pick list and Enter/Tab commit a code. Up or Down sets
    ''' ItemMasterGridIDX to 1 so that the list's Enter/Tab handler later fills only the code
    ''' editor, and an empty list keeps focus here. For the arrow keys, any bill type other than
    ''' Direct Bill is treated as PO Bill, but a non-blank code is committed only for the two named
    ''' types.
    ''' </summary>
    Private Sub TextEdit18_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit18.KeyDown
        If e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down Then
            If ComboBoxEdit10.Text = "Direct Bill" Then
                If DGVItemMaster.RowCount > 0 Then
                    ItemMasterGridIDX = 1
                    DGVItemMaster.Focus()
                Else
                    TextEdit18.Focus()
                End If
            Else
                If DGVPOItems.RowCount > 0 Then
                    ItemMasterGridIDX = 1
                    DGVPOItems.Focus()
                Else
                    TextEdit18.Focus()
                End If
            End If
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' A blank code is accepted: the cursor moves on to the name column so the item can be
            ' found by name instead.
            If Trim(TextEdit18.Text) = "" Then
                DataGridView1.CurrentCell = DataGridView1.Item("ItemNameCol", DataGridView1.CurrentRow.Index)
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
                Exit Sub
            Else
                If ComboBoxEdit10.Text = "Direct Bill" Then
                    If DGVItemMaster.RowCount > 0 Then
                        ' The list's current row wins over what was typed, so a partial code is
                        ' replaced by the full code of the highlighted item.
                        TextEdit18.Text = DGVItemMaster.Item("ItemCodeCol1", DGVItemMaster.CurrentRow.Index).Value
                        DataGridView1.CurrentCell = DataGridView1.Item("ItemNameCol", DataGridView1.CurrentRow.Index)
                        Timer1.Enabled = False
                        ToolStripStatusLabel1.Visible = False
                        Exit Sub
                    Else
                        ' With nothing in the list, the typed code is rejected and cleared. Timer1
                        ' is switched on together with the status text, while each success path in
                        ' this handler switches it off and hides the label.
                        TextEdit18.Text = ""
                        ToolStripStatusLabel1.Text = "Please Select ITEM CODE..!!"
                        Timer1.Enabled = True
                        MsgBox("Please Select ITEM CODE..!!", MsgBoxStyle.Information, "ITEM CODE..!?")
                        TextEdit18.Focus()
                        Exit Sub

                    End If
                ElseIf ComboBoxEdit10.Text = "PO Bill" Then
                    If DGVPOItems.RowCount > 0 Then
                        ' PO items are read from ItemCodeCol2, the code column of DGVPOItems.
                        TextEdit18.Text = DGVPOItems.Item("ItemCodeCol2", DGVPOItems.CurrentRow.Index).Value
                        DataGridView1.CurrentCell = DataGridView1.Item("ItemNameCol", DataGridView1.CurrentRow.Index)
                        Timer1.Enabled = False
                        ToolStripStatusLabel1.Visible = False
                        Exit Sub
                    Else
                        TextEdit18.Text = ""
                        ToolStripStatusLabel1.Text = "Please Select ITEM CODE..!!"
                        Timer1.Enabled = True
                        MsgBox("Please Select ITEM CODE..!!", MsgBoxStyle.Information, "ITEM CODE..!?")
                        TextEdit18.Focus()
                        Exit Sub

                    End If
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Commits the highlighted item-master row according to ItemMasterGridIDX: 1 only copies the
    ''' code and moves to the name column, and 2 completes the grid row. With any other value, or
    ''' without a current row in the list, the keys do nothing.
    ''' </summary>
    Private Sub ItemMasterDataGridView_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGVItemMaster.KeyDown
        If (e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab) AndAlso DGVItemMaster.CurrentRow IsNot Nothing Then
            If ItemMasterGridIDX = 1 Then
                TextEdit18.Text = DGVItemMaster.Item("ItemCodeCol1", DGVItemMaster.CurrentRow.Index).Value
                DataGridView1.CurrentCell = DataGridView1.Item("ItemNameCol", DataGridView1.CurrentRow.Index)
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
            ElseIf ItemMasterGridIDX = 2 Then
                ' Assigning TextEdit19.Text raises TextEdit19_TextChanged, which refills the item
                ' list with this name as the filter before the next lines read the list's current
                ' row.
                TextEdit19.Text = DGVItemMaster.Item("ItemnameCol1", DGVItemMaster.CurrentRow.Index).Value
                ' Code and name go into the grid row before the duplicate check, because that
                ' check compares the current row's cells with every other row.
                DataGridView1.Item("itemcodecol", DataGridView1.CurrentRow.Index).Value = DGVItemMaster.Item("ItemCodeCol1", DGVItemMaster.CurrentRow.Index).Value
                DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value = DGVItemMaster.Item("ItemnameCol1", DGVItemMaster.CurrentRow.Index).Value
                With DataGridView1
                    ' The duplicate check runs for every row, the first included. A
                    ' duplicate clears the name and exits before the item id, price or units are
                    ' written.
                    If .CurrentRow.Index >= 0 Then
                        Dim i As Integer
                        ' Example: row 0 holds code A1 and name Pen, and Pen is picked again on
                        ' row 2. Row 0 matches, so row 2's name cell and the name editor are
                        ' cleared, while row 2's code cell keeps A1.
                        For i = 0 To .RowCount - 1
                            If .CurrentRow.Index <> .Item(1, i).RowIndex Then
                                ' Columns 1 and 2 (code and name) are compared by position. A row counts as a
                                ' duplicate only when both values match, and reordering the grid's
                                ' columns changes what is compared.
                                If .Item(1, i).Value = .Item(1, .CurrentRow.Index).Value AndAlso .Item(2, i).Value = .Item(2, .CurrentRow.Index).Value Then
                                    ToolStripStatusLabel1.Text = "Already Selected this ITEM NAME..! Not able to Select Same Again..!!"
                                    Timer1.Enabled = True
                                    ErrorProvider1.SetError(TextEdit19, "Already Selected this ITEM NAME..! Not able to Select Same Again..!!")
                                    MessageBox.Show("Already Selected this ITEM NAME..! Not able to Select Same Again..!!", "WRONG  SELECTION..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)

                                    .Item(2, .CurrentRow.Index).Value = ""
                                    TextEdit19.Text = ""
                                    TextEdit19.Focus()
                                    Exit Sub
                                End If
                            End If
                        Next
                    End If
                    ' Once the pick is unique, the item id is stored and salesordidcol is set to 0
                    ' for a direct item-master pick. The purchase price is then looked up for that
                    ' item as of the date in DateEdit1.
                    .Item("itemidcol", .CurrentRow.Index).Value = DGVItemMaster.Item("itemidcol1", DGVItemMaster.CurrentRow.Index).Value
                    .Item("salesordidcol", .CurrentRow.Index).Value = 0
                    .Item("purpricecol", .CurrentRow.Index).Value = GetPurchasePrice(.Item("itemidcol", .CurrentRow.Index).Value, DateEdit1.DateTime)

                    ' Without item descriptions, the cursor jumps to quantity and the description
                    ' is cleared. With them, the panel GroupControl10 is moved level with the name
                    ' editor, and TextEdit29 takes focus preloaded with the row's current
                    ' description.
                    If CompSetModule.UseItemDescription = False Then
                        DataGridView1.CurrentCell = DataGridView1.Item("qtyCol", DataGridView1.CurrentRow.Index)
                        .Item("descriptioncol", .CurrentRow.Index).Value = ""
                    Else
                        GroupControl10.Visible = True
                        GroupControl10.Top = TextEdit19.Top

                        TextEdit29.Text = .Item("descriptioncol", .CurrentRow.Index).Value
                        TextEdit29.Focus()
                    End If

                    ' LabelControl29 shows stock from GetCurStock, keyed by item id and name up to
                    ' CSToDate. When the single-stock setting is on, it uses GetSingleItemStock,
                    ' keyed by name and code.
                    If GeneralSetting.IsSingleStkSystem = False Then
                        LabelControl29.Text = GetCurStock(DGVItemMaster.Item("itemidcol1", DGVItemMaster.CurrentRow.Index).Value, TextEdit19.Text, CSToDate, False)
                    Else
                        LabelControl29.Text = GetSingleItemStock(.Item("itemnamecol", .CurrentRow.Index).Value, .Item("itemcodecol", .CurrentRow.Index).Value, False)
                    End If


                    ' LabelControl43 shows the last sales price recorded for this customer and
                    ' item.
                    LabelControl43.Text = GetLastPrice(CustomerID, .Item("itemidcol", .CurrentRow.Index).Value, "Sales")
                    If CompSetModule.UseItemDescription = False Then
                        DataGridView1.CurrentCell = DataGridView1.Item("qtyCol", DataGridView1.CurrentRow.Index)
                        .Item("descriptioncol", .CurrentRow.Index).Value = ""
                    Else
                        GroupControl10.Visible = True
                        GroupControl10.Top = TextEdit19.Top

                        TextEdit29.Text = .Item("descriptioncol", .CurrentRow.Index).Value
                        TextEdit29.Focus()
                    End If
                    DGVItemMaster.Visible = False

                    ' The item is read again from Itemmaster by id, code, name and company, so
                    ' units, rates and tax are taken from the stored master row.
                    Dim ConnectionString As String = ConfigurationManager.AppSettings("MyConnectionString")
                    Dim SelectString As String
                    Dim MyConnection As New SqlConnection(ConnectionString)
                    Try
                        MyConnection.Open()
                        SelectString = "SELECT * FROM Itemmaster WHERE itemid=@itemid and itemcode=@itemcode and itemname=@itemname and  CompID =@compid"
                        Dim MyCommand As New SqlCommand(SelectString, MyConnection)
                        MyCommand.Parameters.AddWithValue("@itemid", .Item("itemidcol", .CurrentRow.Index).Value)
                        MyCommand.Parameters.AddWithValue("@itemcode", Convert.ToString(.Item("itemcodecol", .CurrentRow.Index).Value))
                        MyCommand.Parameters.AddWithValue("@itemname", Convert.ToString(.Item("itemnamecol", .CurrentRow.Index).Value))
                        MyCommand.Parameters.AddWithValue("@compid", MyCompanyID)
                        Dim MyReader As SqlDataReader
                        MyReader = MyCommand.ExecuteReader()
                        ' If no row matches, the user is sent back to the name column with a
                        ' message, and the code, name and id already written to the grid row stay
                        ' in place.
                        If MyReader.HasRows = True Then
                            MyReader.Read()


                            ' Units, godown, price and discounts are reset only when the row's
                            ' item differs from olditemidcol. Picking the same item again
                            ' therefore keeps what the user entered, while the unit and tax
                            ' columns below are refreshed on every successful pick.
                            If .Item("olditemidcol", .CurrentRow.Index).Value <> .Item("itemidcol", .CurrentRow.Index).Value Then
                                .Item("qtyunitcol", .CurrentRow.Index).Value = MyReader.Item("Salesper")
                                .Item("priceunitcol", .CurrentRow.Index).Value = MyReader.Item("Salesper")

                                ' A blank godown becomes id 0 with an empty name, and a godown
                                ' already chosen on the row is kept.
                                If Trim(.Item("godidcol", .CurrentRow.Index).Value) = "" Then
                                    .Item("godidcol", .CurrentRow.Index).Value = 0
                                    .Item("godnamecol", .CurrentRow.Index).Value = ""
                                End If

                                ' With a price group set, the group's price for this item from
                                ' Salespricegroup is used, or the item's sales rate when the group
                                ' has no entry. Without a price group, the price depends on the
                                ' party's pricetype, and a customer with no partymast row gets the
                                ' sales rate.
                                If PriceGrp <> "" Then

                                    Dim PriceGroup As String = "SELECT price FROM Salespricegroup WHERE groupname=@groupname and itemid=@itemid and itemcode=@itemcode and itemname=@itemname and  CompID =@compid"
                                    Dim MyCommand3 As New SqlCommand(PriceGroup, MyConnection)
                                    MyCommand3.Parameters.AddWithValue("@groupname", PriceGrp)
                                    MyCommand3.Parameters.AddWithValue("@itemid", .Item("itemidcol", .CurrentRow.Index).Value)
                                    MyCommand3.Parameters.AddWithValue("@itemcode", Convert.ToString(.Item("itemcodecol", .CurrentRow.Index).Value))
                                    MyCommand3.Parameters.AddWithValue("@itemname", Convert.ToString(.Item("itemnamecol", .CurrentRow.Index).Value))
                                    MyCommand3.Parameters.AddWithValue("@compid", MyCompanyID)
                                    Dim MyReader3 As SqlDataReader
                                    MyReader3 = MyCommand3.ExecuteReader()
                                    If MyReader3.HasRows = True Then
                                        MyReader3.Read()
                                        .Item("pricecol", .CurrentRow.Index).Value = Format(MyReader3.Item("price"), CSGenDecNos)
                                    Else
                                        .Item("pricecol", .CurrentRow.Index).Value = Format(MyReader.Item("Salesrate"), CSGenDecNos)
                                    End If

                                Else
                                    Dim SelectStringbt1 As String = "SELECT pricetype FROM partymast WHERE partyid=@partyid"
                                    Dim MyCommandBt1 As New SqlCommand(SelectStringbt1, MyConnection)
                                    MyCommandBt1.Parameters.AddWithValue("@partyid", CustomerID)
                                    Dim MyReaderBt1 As SqlDataReader
                                    MyReaderBt1 = MyCommandBt1.ExecuteReader(CommandBehavior.CloseConnection)
                                    If MyReaderBt1.HasRows = True Then
                                        MyReaderBt1.Read()


                                        ' Example: with PriceGrp blank and pricetype "MRP Price",
                                        ' the item's mrp, formatted with CSGenDecNos, goes into
                                        ' pricecol. A pricetype other than the three named texts
                                        ' leaves pricecol as it was.
                                        If MyReaderBt1.Item("pricetype") = "Purchase Price" Then
                                            .Item("pricecol", .CurrentRow.Index).Value = Format(MyReader.Item("purchaserate"), CSGenDecNos)
                                        ElseIf MyReaderBt1.Item("pricetype") = "Sales Price" Then
                                            .Item("pricecol", .CurrentRow.Index).Value = Format(MyReader.Item("salesrate"), CSGenDecNos)
                                        ElseIf MyReaderBt1.Item("pricetype") = "MRP Price" Then
                                            .Item("pricecol", .CurrentRow.Index).Value = Format(MyReader.Item("mrp"), CSGenDecNos)
                                        End If
                                    Else
                                        .Item("pricecol", .CurrentRow.Index).Value = Format(MyReader.Item("salesrate"), CSGenDecNos)
                                    End If
                                End If

                                ' A changed item also starts with zero free quantity, the form's
                                ' DisPer discount and a 0.00 scheme discount.
                                .Item("freecol", .CurrentRow.Index).Value = 0
                                .Item("discol", .CurrentRow.Index).Value = DisPer
                                .Item("schemediscol", .CurrentRow.Index).Value = "0.00"
                            End If
                            .Item("mainunitcol", .CurrentRow.Index).Value = MyReader.Item("mainunit")
                            .Item("innerunitcol", .CurrentRow.Index).Value = MyReader.Item("innerunit")
                            .Item("unitnoscol", .CurrentRow.Index).Value = MyReader.Item("unitnos")
                            .Item("decplacecol", .CurrentRow.Index).Value = MyReader.Item("decimal")
                            .Item("unittypecol", .CurrentRow.Index).Value = MyReader.Item("unittype")
                            .Item("Salespercol", .CurrentRow.Index).Value = MyReader.Item("Salesper")

                            ' With sales tax off, every item is written with 0.00 VAT and the
                            ' Exempt duty type, whatever its master values are.
                            If CompSetModule.UseSalesTax = True Then
                                .Item("vatpercol", .CurrentRow.Index).Value = MyReader.Item("vatper")
                                .Item("dutytypecol", .CurrentRow.Index).Value = MyReader.Item("dutytype")
                            Else
                                .Item("vatpercol", .CurrentRow.Index).Value = "0.00"
                                .Item("dutytypecol", .CurrentRow.Index).Value = "Exempt"
                            End If
                            ' TextEdit20 and TextEdit21 take the item's decimal places as their
                            ' mask, while TextEdit22 and TextEdit23 are fixed at two decimals.
                            TextEdit20.Properties.Mask.EditMask = CurBalance.TextMask(CByte(MyReader.Item("decimal")))
                            TextEdit21.Properties.Mask.EditMask = CurBalance.TextMask(CByte(MyReader.Item("decimal")))
                            TextEdit22.Properties.Mask.EditMask = CurBalance.TextMask(2)
                            TextEdit23.Properties.Mask.EditMask = CurBalance.TextMask(2)
                        Else

                            MsgBox("Please RESTORE THIS ITEM AGAIN IN ITEM MASTER..!!", MsgBoxStyle.Critical, "CURREPT IN ITEM MASTER..!?")
                            DataGridView1.CurrentCell = DataGridView1.Item("itemnameCol", DataGridView1.CurrentRow.Index)
                            Timer1.Enabled = False
                            ToolStripStatusLabel1.Visible = False
                            Exit Sub

                        End If
                    Finally
                        ' Finally also runs on the Exit Sub in the not-found path, so the
                        ' connection is disposed on every route out of the Try.
                        MyConnection.Dispose()
                    End Try
                    ' Reached only when the item was found: the status timer is stopped, the label
                    ' hidden and the pick list hidden.
                    Timer1.Enabled = False
                    ToolStripStatusLabel1.Visible = False
                    DGVItemMaster.Visible = False
                End With
            End If
        End If
    End Sub

    ''' <summary>
    ''' Reapplies the mask from the current row's decplacecol each time the editor gains focus, so a
    ''' row holding a different item uses that item's decimal places. decplacecol must convert to a
    ''' Byte from 0 to 255, or CByte throws.
    ''' </summary>
    Private Sub TextEdit20_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit20.GotFocus
        With DataGridView1
            TextEdit20.Properties.Mask.EditMask = CurBalance.TextMask(CByte(.Item("decplacecol", .CurrentRow.Index).Value))
        End With
    End Sub

End Class
