' Handles keyboard-driven entry of item lines in DataGridView1 and reloads a saved challan from
' the subindcmain and subindcsub tables. The lookup grid DGVItemMaster fills the current detail
' row, and ItemMasterGridIDX decides whether it supplies order fields (2) or item fields (3). Item
' fields also pull units and decimal places from Itemmaster, after which the quantity, unit,
' godown and damage-quantity steps move focus along the row. Clicking ComboBoxEdit1 lists saved
' dcrefno values, and choosing one runs DataReload to fill the header controls and rebuild the
' grid. Warnings set ToolStripStatusLabel1 and start Timer1, and each successful step stops Timer1
' and hides the label again.
Imports DevExpress.XtraEditors.Repository
Imports System.Data.SqlClient
Imports System.Configuration
Imports CrystalDecisions.CrystalReports.Engine

Partial Public Class SubInDC
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Up or Down hands focus to the lookup grid only when it has rows, and Enter or Tab accepts
    ''' the lookup grid's current item code or refuses to move on when the grid is empty.
    ''' </summary>
    Private Sub TextEdit18_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit18.KeyDown
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Up Then
            If DGVItemMaster.RowCount > 0 Then
                DGVItemMaster.Focus()
                ' Mode 2 makes the lookup grid's Enter handler copy order number and order id into
                ' the detail row instead of item data.
                ItemMasterGridIDX = 2
            Else
                TextEdit18.Focus()
            End If
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If DGVItemMaster.RowCount > 0 Then
                ' Takes the code from the lookup row, then moves the detail grid to the item name
                ' cell so the next step is choosing the item name.
                TextEdit18.Text = DGVItemMaster.Item("ItemCodeCol1", DGVItemMaster.CurrentRow.Index).Value
                DataGridView1.CurrentCell = DataGridView1.Item("ItemNameCol", DataGridView1.CurrentRow.Index)
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
            Else
                ' With no lookup rows the code box is cleared and focus stays here, so entry
                ' cannot go past an empty item code.
                TextEdit18.Text = ""
                ToolStripStatusLabel1.Text = "Please Select ITEM CODE..!!"
                Timer1.Enabled = True
                MsgBox("Please Select ITEM CODE..!!", MsgBoxStyle.Information, "ITEM CODE..!?")
                TextEdit18.Focus()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Enter or Tab in the lookup grid copies its current row into the current DataGridView1 row,
    ''' and what is copied depends on ItemMasterGridIDX. Nothing happens when the grid has no
    ''' current row or the mode is not handled.
    ''' </summary>
    Private Sub ItemMasterDataGridView_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGVItemMaster.KeyDown
        If (e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab) AndAlso DGVItemMaster.CurrentRow IsNot Nothing Then
            If ItemMasterGridIDX = 2 Then
                With DGVItemMaster
                    ' Order number goes both to TextEdit15 and to the detail row, and the order id
                    ' goes only to the row, before focus returns to the item code cell.
                    TextEdit15.Text = .Item("ordernocol1", .CurrentRow.Index).Value
                    DataGridView1.Item("ordernocol", DataGridView1.CurrentRow.Index).Value = .Item("ordernocol1", .CurrentRow.Index).Value
                    DataGridView1.Item("orderidcol", DataGridView1.CurrentRow.Index).Value = .Item("orderidcol1", .CurrentRow.Index).Value
                End With
                With DataGridView1
                    .CurrentCell = .Item("itemcodecol", .CurrentRow.Index)
                End With
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
            ElseIf ItemMasterGridIDX = 2 Then
                TextEdit18.Text = DGVItemMaster.Item("ItemCodeCol1", DGVItemMaster.CurrentRow.Index).Value
                DataGridView1.CurrentCell = DataGridView1.Item("ItemNameCol", DataGridView1.CurrentRow.Index)
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
            ElseIf ItemMasterGridIDX = 3 Then
                ' Code and name are written into the detail row before the duplicate check, so
                ' that check compares the newly chosen values against the other rows.
                TextEdit19.Text = DGVItemMaster.Item("ItemnameCol1", DGVItemMaster.CurrentRow.Index).Value
                DataGridView1.Item("itemcodecol", DataGridView1.CurrentRow.Index).Value = DGVItemMaster.Item("ItemCodeCol1", DGVItemMaster.CurrentRow.Index).Value
                DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value = DGVItemMaster.Item("ItemnameCol1", DGVItemMaster.CurrentRow.Index).Value

                'Checking Repeating Item
                If DataGridView1.CurrentRow.Index > 0 Then
                    ' Runs only when the current row is not the first. A row counts as a duplicate
                    ' when columns 0, 1 and 2 all equal the current row's values. Example: row 0
                    ' holds A, B, C and the current row 1 is given A, B, C, so the rejection path
                    ' runs.
                    For i As Integer = 0 To DataGridView1.RowCount - 1
                        ' RowIndex of the cell in column 1 of row i equals i, so this skips
                        ' comparing the current row with itself.
                        If Not DataGridView1.CurrentRow.Index = DataGridView1(1, i).RowIndex Then
                            If DataGridView1(0, i).Value = DataGridView1(0, DataGridView1.CurrentRow.Index).Value Then
                                If DataGridView1(1, i).Value = DataGridView1(1, DataGridView1.CurrentRow.Index).Value Then
                                    If DataGridView1(2, i).Value = DataGridView1(2, DataGridView1.CurrentRow.Index).Value Then
                                        ToolStripStatusLabel1.Text = "Already Selected this ITEM NAME..! Not able to Select Same Again..!!"
                                        Timer1.Enabled = True
                                        ErrorProvider1.SetError(TextEdit19, "Already Selected this ITEM NAME..! Not able to Select Same Again..!!")
                                        MessageBox.Show("Already Selected this ITEM NAME..! Not able to Select Same Again..!!", "WRONG  SELECTION..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                        ' Blanking column 1 of the current row keeps the rejected
                                        ' item from staying in the grid. The early Exit Sub means
                                        ' item id, stock and units are never written for it.
                                        DataGridView1(1, DataGridView1.CurrentRow.Index).Value = ""
                                        TextEdit19.Text = ""
                                        TextEdit19.Focus()
                                        Exit Sub

                                    End If
                                End If
                            End If
                        End If
                    Next
                End If

                ' Item id is stored only after the duplicate check passes, and the Itemmaster
                ' query below reads it back from this cell.
                DataGridView1.Item("itemidcol", DataGridView1.CurrentRow.Index).Value = DGVItemMaster.Item("itemidcol1", DGVItemMaster.CurrentRow.Index).Value
                ' IsSingleStkSystem chooses the stock lookup: GetCurStock uses item id, name and
                ' CSToDate, and GetSingleItemStock uses the row's name and code. Either result is
                ' shown in LabelControl12.
                If IsSingleStkSystem = False Then
                    LabelControl12.Text = GetCurStock(DGVItemMaster.Item("itemidcol1", DGVItemMaster.CurrentRow.Index).Value, _
                                                       (TextEdit19.Text), CSToDate, False)
                Else
                    LabelControl12.Text = GetSingleItemStock(DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value, DataGridView1.Item("itemcodecol", DataGridView1.CurrentRow.Index).Value, False)
                End If
                LabelControl12.Text = GetCurStock(DGVItemMaster.Item("itemidcol1", DGVItemMaster.CurrentRow.Index).Value, _
                                                       (TextEdit19.Text), CSToDate, False)
                ' Without UsePurItemDesc entry moves straight to the quantity cell with an empty
                ' description. With it, the description panel GroupControl10 opens beside
                ' TextEdit19, preloaded with the row's current description.
                If UsePurItemDesc = False Then
                    DataGridView1.CurrentCell = DataGridView1.Item("qtyCol", DataGridView1.CurrentRow.Index)
                    DataGridView1.Item("descriptioncol", DataGridView1.CurrentRow.Index).Value = ""
                Else
                    GroupControl10.Visible = True
                    GroupControl10.Top = TextEdit19.Top
                    ComboBoxEdit18.Text = DataGridView1.Item("descriptioncol", DataGridView1.CurrentRow.Index).Value
                    ComboBoxEdit18.Focus()
                End If
                DGVItemMaster.Visible = False
                Dim MyConnectionString As String = ConfigurationManager.AppSettings("MyConnectionString")

                Using MyConnection As SqlConnection = New SqlConnection(MyConnectionString)
                    MyConnection.Open()
                    With DataGridView1
                        Dim DC_SQL As String
                        ' Matches the row's item id, code and name plus the company id.
                        ' Convert.ToString turns an empty cell value into an empty string
                        ' parameter rather than failing.
                        DC_SQL = "SELECT * FROM Itemmaster WHERE itemid=@itemid" & _
                                         " and itemcode=@itemcode" & _
                                         " and itemname=@itemname and " & _
                                         " CompID =" & MyCompanyID
                        Dim DC_SQLcmd As SqlCommand
                        DC_SQLcmd = New SqlCommand(DC_SQL, MyConnection)
                        DC_SQLcmd.Parameters.AddWithValue("@itemid", Convert.ToString(.Item("itemidcol", .CurrentRow.Index).Value))
                        DC_SQLcmd.Parameters.AddWithValue("@itemcode", Convert.ToString(.Item("itemcodecol", .CurrentRow.Index).Value))
                        DC_SQLcmd.Parameters.AddWithValue("@itemname", Convert.ToString(.Item("itemnamecol", .CurrentRow.Index).Value))


                        Dim DC_Reader As SqlDataReader
                        DC_Reader = DC_SQLcmd.ExecuteReader()
                        If DC_Reader.HasRows Then
                            DC_Reader.Read()
                            ' Quantity units, godown and the description flag are reset only when
                            ' the item differs from olditemidcol, which DataReload sets to the
                            ' saved item id. Example: a reloaded row with item 5 picked again as 5
                            ' keeps its saved units, but changing it to 7 sets both units to the
                            ' master's purper.
                            If .Item("olditemidcol", .CurrentRow.Index).Value <> .Item("itemidcol", .CurrentRow.Index).Value Then
                                .Item("qtyunitcol", .CurrentRow.Index).Value = DC_Reader("purper")
                                .Item("damageunitcol", .CurrentRow.Index).Value = DC_Reader("purper")

                                ' A godown already on the row is kept, and a blank godown id
                                ' becomes 0 with an empty name, which the quantity step treats as
                                ' no godown chosen.
                                If Not Trim(.Item("godidcol", .CurrentRow.Index).Value) = "" Then
                                Else
                                    .Item("godidcol", .CurrentRow.Index).Value = 0
                                    .Item("godnamecol", .CurrentRow.Index).Value = ""
                                End If
                                .Item("isdescselectedcol", .CurrentRow.Index).Value = "False"
                            End If
                            ' Unit columns and decimal places are refreshed from the master on
                            ' every selection, and the same decimal count sets the edit masks of
                            ' TextEdit20 and TextEdit16 through CurBalance.TextMask.
                            .Item("mainunitcol", .CurrentRow.Index).Value = DC_Reader("mainunit")
                            .Item("innerunitcol", .CurrentRow.Index).Value = DC_Reader("innerunit")
                            .Item("unitnoscol", .CurrentRow.Index).Value = DC_Reader("unitnos")
                            .Item("decplacecol", .CurrentRow.Index).Value = DC_Reader("decimal")
                            .Item("unittypecol", .CurrentRow.Index).Value = DC_Reader("unittype")
                            TextEdit20.Properties.Mask.EditMask = CurBalance.TextMask(DC_Reader("decimal"))
                            TextEdit16.Properties.Mask.EditMask = CurBalance.TextMask(DC_Reader("decimal"))
                        Else
                            ' No matching master row means the selection is abandoned: focus goes
                            ' back to the item name cell, and Exit Sub leaves the Using block,
                            ' which still disposes the connection.
                            MsgBox("Please RESTORE THIS ITEM AGAIN IN ITEM MASTER..!!", MsgBoxStyle.Critical, "CURREPT IN ITEM MASTER..!?")
                            DataGridView1.CurrentCell = DataGridView1.Item("itemnameCol", DataGridView1.CurrentRow.Index)
                            Timer1.Enabled = False
                            ToolStripStatusLabel1.Visible = False
                            Exit Sub
                        End If
                    End With
                End Using
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False

                DGVItemMaster.Visible = False

            End If
        End If
    End Sub
    ''' <summary>
    ''' Quantity must be above zero as read by Val. Text with no leading number gives 0 and is
    ''' rejected, while "12abc" passes as 12.
    ''' </summary>
    Private Sub TextEdit20_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit20.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If Val(TextEdit20.Text) <= 0 Then
                ToolStripStatusLabel1.Text = "Please Type " & DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value & " OK QUANTITY..!!"
                Timer1.Enabled = True
                MsgBox("Please Type " & DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value & " OK QUANTITY..!!", MsgBoxStyle.Information, "OK QUANTITY..?!")
                TextEdit20.Focus()
            Else
                With DataGridView1
                    ' With multiple godowns the godown panel opens first. A godown id above 0
                    ' preselects the row's godown name, and 0 leaves the box empty.
                    If CSInvUseMultiGodown = True Then
                        GroupControl8.Visible = True
                        GroupControl8.Top = TextEdit20.Top
                        If CInt(DataGridView1.Item("godidcol", DataGridView1.CurrentRow.Index).Value) > 0 Then
                            ComboBoxEdit21.Text = DataGridView1.Item("godnamecol", DataGridView1.CurrentRow.Index).Value
                        Else
                            ComboBoxEdit21.Text = ""
                        End If
                        ComboBoxEdit21.Focus()
                    Else
                        ' Multiple-unit items go to the unit cell so a unit can be chosen.
                        ' Single-unit items copy the quantity into qtycol and skip to damage
                        ' quantity. Any other unit type leaves the current cell unchanged.
                        If .Item("unittypecol", .CurrentRow.Index).Value = "Multiple" Then
                            .CurrentCell = .Item("qtyunitcol", .CurrentRow.Index)
                        ElseIf .Item("unittypecol", .CurrentRow.Index).Value = "Single" Then
                            .Item("qtycol", .CurrentRow.Index).Value = TextEdit20.Text
                            .CurrentCell = .Item("damageqtycol", .CurrentRow.Index)
                        End If
                    End If
                    Timer1.Enabled = False
                    ToolStripStatusLabel1.Visible = False
                End With
            End If
        End If
    End Sub
    ''' <summary>
    ''' Opening the popup on focus lets the unit be chosen straight from the keyboard.
    ''' </summary>
    Private Sub ComboBoxEdit4_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit4.GotFocus
        ComboBoxEdit4.ShowPopup()
    End Sub
    Private Sub ComboBoxEdit4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit4.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            With DataGridView1
                ' Choosing the inner unit truncates the quantity with Int, so 3.75 becomes 3. This
                ' matches DataReload showing non-main-unit quantities with no decimals.
                If ComboBoxEdit4.Text = .Item("innerunitcol", .CurrentRow.Index).Value Then
                    .Item("qtycol", .CurrentRow.Index).Value = Int(.Item("qtycol", .CurrentRow.Index).Value)
                End If
                .Item("qtyunitcol", .CurrentRow.Index).Value = ComboBoxEdit4.Text
                .CurrentCell = .Item("damageqtycol", .CurrentRow.Index)
            End With
        End If
    End Sub
    ''' <summary>
    ''' Fills ComboBoxEdit1 with the dcrefno values for the current year and company, highest first.
    ''' The list is cleared only when rows come back, so an empty result leaves the earlier items in
    ''' place.
    ''' </summary>
    Private Sub ComboBoxEdit1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit1.Click
        Try
            Dim MyConnectionString As String = ConfigurationManager.AppSettings("MyConnectionString")

            Dim MyConnection As SqlConnection
            MyConnection = New SqlConnection(MyConnectionString)
            MyConnection.Open()
            Dim DC_SQL As String
            DC_SQL = "SELECT dcrefno FROM subindcmain WHERE year=@year and compid=" & MyCompanyID & " order by dcrefno DESC"
            Dim DC_SQLcmd As SqlCommand
            DC_SQLcmd = New SqlCommand(DC_SQL, MyConnection)
            DC_SQLcmd.Parameters.AddWithValue("@year", If(CurAcYear, ""))


            Dim DC_Reader As SqlDataReader
            DC_Reader = DC_SQLcmd.ExecuteReader()
            If DC_Reader.HasRows Then
                ComboBoxEdit1.Properties.Items.Clear()
                While DC_Reader.Read
                    ComboBoxEdit1.Properties.Items.Add(DC_Reader("dcrefno"))
                End While
            End If
        Catch ex As Exception
            ' Any failure is reported with Err.Description and Err.Number and leaves the combo
            ' list as it was.
            MsgBox(Err.Description + " - " + CStr(Err.Number))
        End Try
    End Sub
    Private Sub ComboBoxEdit1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit1.GotFocus
        ComboBoxEdit1.ShowPopup()
    End Sub
    ''' <summary>
    ''' Reloads whenever the selection changes. DataReload itself takes the challan number from
    ''' ComboBoxEdit1.Text.
    ''' </summary>
    Private Sub ComboBoxEdit1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit1.SelectedIndexChanged
        DataReload(ComboBoxEdit1.SelectedIndex)
    End Sub

    ''' <summary>
    ''' Reads the header row first, because the detail query needs the SubInDCID and the TextEdit7
    ''' dcno that the header sets. Then it rebuilds DataGridView1 from subindcsub. If the header is
    ''' not found, the controls and grid keep their earlier contents.
    ''' </summary>
    Private Function DataReload(ByVal PurchaseNo As Integer)
        Dim i As Integer = 0
        Dim MyConnectionString As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using MyConnection As New SqlConnection(MyConnectionString)
            MyConnection.Open()

            Dim DC_SQLMain As String
            ' Val turns the combo text into the number used in the query, so "105" becomes 105 and
            ' text with no leading number gives 0.
            DC_SQLMain = "SELECT * FROM subindcmain WHERE dcrefno=" & Val(ComboBoxEdit1.Text) & " and CompID =" & MyCompanyID & " and year=@year"
            Dim DC_SQLMaincmd As SqlCommand
            DC_SQLMaincmd = New SqlCommand(DC_SQLMain, MyConnection)
            DC_SQLMaincmd.Parameters.AddWithValue("@year", If(CurAcYear, ""))

            Dim DC_ReaderMain As SqlDataReader
            DC_ReaderMain = DC_SQLMaincmd.ExecuteReader()
            If DC_ReaderMain.HasRows Then
                DC_ReaderMain.Read()
                With DC_ReaderMain
                    Label3.Text = .Item("dcrefno")
                    SubInDCNumber = .Item("dcrefno")
                    SubInDCID = .Item("subdcid")
                    ' The stored dates are formatted with CSDateFormat and then assigned back as
                    ' DateTime values.
                    DateEdit1.DateTime = Format(.Item("dcrefdate"), CSDateFormat)
                    TextEdit2.Text = .Item("contractorname")
                    ' A reloaded challan keeps its contractor and dcno read-only so the header
                    ' keys of its detail rows stay the same.
                    TextEdit2.Properties.ReadOnly = True
                    TextEdit3.Text = .Item("street")
                    TextEdit4.Text = .Item("area")
                    TextEdit5.Text = .Item("place")
                    TextEdit6.Text = .Item("pincode")
                    LedgerID = .Item("ledgerid")
                    ContractorID = .Item("contractorid")
                    TextEdit7.Text = .Item("dcno")
                    TextEdit7.Properties.ReadOnly = True
                    DateEdit2.DateTime = Format(.Item("dcdate"), CSDateFormat)
                    TextEdit8.Text = .Item("transportname")
                    TextEdit9.Text = .Item("vehicleno")
                    TextEdit24.Text = .Item("receiptno")
                    ComboBoxEdit5.Text = .Item("freight")
                    TextEdit25.Text = .Item("packingdetails")
                    TextEdit10.Text = .Item("remarks")
                    TextEdit11.Text = .Item("dcby")
                    IsBilled = .Item("isbilled")
                    TextEdit7.Properties.ReadOnly = True

                    TextEdit2.Properties.ReadOnly = True
                End With
                ' DataLoad is True only while the grid is cleared and refilled, and it is set back
                ' to False once the rows are loaded.
                DataLoad = True
                ' After the grid is cleared, the counter i tracks the index of each row that
                ' Rows.Add appends.
                DataGridView1.Rows.Clear()

                Dim DC_SQL As String
                ' Detail rows must match subdcid, dcrefno, dcno, company and year, and their order
                ' follows the stored slno.
                DC_SQL = "SELECT * FROM subindcsub WHERE subdcid=" & SubInDCID & " and dcrefno=@dcrefno" & _
                                                            " and dcno=@dcno and" & _
                                                            " CompID =" & MyCompanyID & " and year=@year order by slno"
                Dim DC_SQLcmd As SqlCommand
                DC_SQLcmd = New SqlCommand(DC_SQL, MyConnection)
                DC_SQLcmd.Parameters.AddWithValue("@dcrefno", ComboBoxEdit1.Text)
                DC_SQLcmd.Parameters.AddWithValue("@dcno", Trim(TextEdit7.Text))
                DC_SQLcmd.Parameters.AddWithValue("@year", If(CurAcYear, ""))
                Dim DC_Reader As SqlDataReader
                DC_Reader = DC_SQLcmd.ExecuteReader()
                If DC_Reader.HasRows Then
                    While DC_Reader.Read
                        With DataGridView1
                            .Rows.Add()
                            ' The serial number comes from RowCount right after the add, not from
                            ' the stored slno, so the numbering follows the grid.
                            .Item("slnocol", i).Value = .RowCount
                            .Item("ordernocol", i).Value = DC_Reader("orderno")
                            .Item("orderidcol", i).Value = DC_Reader("orderid")
                            .Item("itemcodecol", i).Value = DC_Reader("itemcode")
                            .Item("itemnamecol", i).Value = DC_Reader("itemname")
                            ' Quantities in the main unit use the item's decimal places, and any
                            ' other unit shows no decimals. Example: with 3 decimals, 2.5 in the
                            ' main unit shows as 2.500, and 12 in the inner unit shows as 12.
                            If DC_Reader("qtyunit") = DC_Reader("mainunit") Then
                                .Item("qtycol", i).Value = FormatNumber(DC_Reader("qty"), DC_Reader("decimal"))
                            Else
                                .Item("qtycol", i).Value = FormatNumber(DC_Reader("qty"), 0)
                            End If
                            .Item("qtyunitcol", i).Value = DC_Reader("qtyunit")
                            If DC_Reader("damageunit") = DC_Reader("mainunit") Then
                                .Item("damageqtycol", i).Value = FormatNumber(DC_Reader("damageqty"), DC_Reader("decimal"))
                            Else
                                .Item("damageqtycol", i).Value = FormatNumber(DC_Reader("damageqty"), 0)
                            End If
                            .Item("damageunitcol", i).Value = DC_Reader("damageunit")
                            .Item("ordcompcol", i).Value = DC_Reader("ordcomplete")
                            .Item("itemidcol", i).Value = DC_Reader("itemid")
                            .Item("mainunitcol", i).Value = DC_Reader("mainunit")
                            .Item("innerunitcol", i).Value = DC_Reader("innerunit")
                            .Item("unittypecol", i).Value = DC_Reader("unittype")
                            .Item("decplacecol", i).Value = DC_Reader("decimal")
                            .Item("unitnoscol", i).Value = DC_Reader("unitnos")
                            .Item("descriptioncol", i).Value = DC_Reader("description")
                            .Item("isdescselectedcol", i).Value = DC_Reader("isdescselected")
                            .Item("godidcol", i).Value = DC_Reader("godid")
                            .Item("godnamecol", i).Value = DC_Reader("godname")
                            ' The saved item id is kept in olditemidcol so the lookup handler can
                            ' tell whether the item on this row was changed.
                            .Item("olditemidcol", i).Value = DC_Reader("itemid")
                            i = i + 1
                        End With
                    End While

                    ' Clearing the current cell leaves no row selected after loading, so no cell
                    ' is in edit position until the user picks one.
                    DataGridView1.CurrentCell = Nothing
                End If
                DataLoad = False
            End If
        End Using
        ' Focus moves to the challan date whether or not a challan was found, and the function
        ' always returns Nothing.
        DateEdit1.Focus()
        Return Nothing
    End Function

    ''' <summary>
    ''' Enter or Tab moves on to TextEdit11, the last field before the save controls.
    ''' </summary>
    Private Sub TextEdit10_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit10.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            TextEdit11.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Each typed character is passed through TCase along with the text already in the box, and its
    ''' result replaces the character.
    ''' </summary>
    Private Sub TextEdit10_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit10.KeyPress
        e.KeyChar = TCase(e.KeyChar, TextEdit10.Text)
    End Sub
    ''' <summary>
    ''' Enter or Tab shows GroupControl5 and focuses SimpleButton1, ending the keyboard chain
    ''' through the header fields.
    ''' </summary>
    Private Sub TextEdit11_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit11.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            GroupControl5.Visible = True
            SimpleButton1.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Applies the same TCase character handling as TextEdit10, using this box's own text.
    ''' </summary>
    Private Sub TextEdit11_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit11.KeyPress
        e.KeyChar = TCase(e.KeyChar, TextEdit11.Text)
    End Sub
End Class
