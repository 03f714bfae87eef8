' Handles item-name entry for the line grid DataGridView1: typing in TextEdit19 refills a pick
' list, the Up and Down keys move into it, and Enter or Tab copies the picked item into the
' current grid row. The text in ComboBoxEdit6 chooses the source. "Direct DC" reads the item
' master through DGVAllItemMaster, and "Order DC" reads order sub-items for ContractorID through
' DGVItemMaster. After a pick, the row is checked for duplicates, stock is shown, and the item
' master row is read to fill the unit and decimal columns. An Enter on a blank box, with rows
' present, ends item selection.
Imports System.Data.SqlClient
Imports System.Configuration
Partial Class SubOutDC
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Enter or Tab commits the highlighted pick-list row into the current grid row, and Up or Down
    ''' moves into the pick list. Any mode text other than "Direct DC" sends the arrow keys to
    ''' DGVItemMaster. Enter and Tab act only when the text is "Direct DC" or "Order DC" and do
    ''' nothing for any other value.
    ''' </summary>
    Private Sub TextEdit19_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit19.KeyDown
        ' i is an Integer, so the duplicate scans below cover every row of the grid.
        Dim i As Integer = 0
        If e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down Then
            ' Up and Down hand focus to the pick list of the current mode whenever it has rows.
            ' With no rows, focus stays in the search box.
            If ComboBoxEdit6.Text = "Direct DC" And DGVAllItemMaster.RowCount > 0 Then
                AllItemGridIDX = 3
                DGVAllItemMaster.Focus()
            ElseIf ComboBoxEdit6.Text <> "Direct DC" And DGVItemMaster.RowCount > 0 Then
                ItemMasterGridIDX = 2
                DGVItemMaster.Focus()
            Else
                TextEdit19.Focus()
            End If
        End If
        ' Tab is handled exactly like Enter, so tabbing out of the box commits the selection the
        ' same way.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If ComboBoxEdit6.Text = "Direct DC" Then
                ' An empty search box means the user is done. If the grid has more than one row,
                ' the user is asked to confirm finishing. If RowCount is 1 there is nothing to
                ' finish, and focus stays in the box.
                If Trim(TextEdit19.Text) = "" Then
                    If DataGridView1.RowCount > 1 Then
                        Dim str1 As MsgBoxResult = MsgBox("Are You FINISHED ITEM SELECTION..!!", MsgBoxStyle.YesNo, "FINISH..?!")
                        If str1 = MsgBoxResult.Yes Then
                            ' On Yes the current row is removed, so a grid with RowCount 3 is left
                            ' with 2 rows. Clearing the current cell leaves no row selected, and
                            ' focus then moves to CheckEdit1 with the pick list hidden.
                            DataGridView1.Rows.RemoveAt(DataGridView1.CurrentRow.Index)
                            DataGridView1.CurrentCell = Nothing
                            CheckEdit1.Focus()
                            DGVAllItemMaster.Visible = False
                        Else
                            TextEdit19.Focus()
                            Exit Sub
                        End If
                    Else
                        TextEdit19.Focus()
                        Exit Sub
                    End If
                Else
                    ' If the pick list is empty, a non-empty search text commits nothing and
                    ' nothing else in the row changes.
                    If DGVAllItemMaster.RowCount > 0 Then
                        ' The pick list's current row supplies the name shown in the box and the
                        ' code and name written into the grid row. The duplicate scan below reads
                        ' these values back from the grid, so they must be written before it runs.
                        TextEdit19.Text = Me.DGVAllItemMaster.Item("ItemnameCol2", Me.DGVAllItemMaster.CurrentRow.Index).Value
                        DataGridView1.Item("itemcodecol", DataGridView1.CurrentRow.Index).Value = Me.DGVAllItemMaster.Item("ItemCodeCol2", Me.DGVAllItemMaster.CurrentRow.Index).Value
                        DataGridView1.Item("itemnamecol", Me.DataGridView1.CurrentRow.Index).Value = Me.DGVAllItemMaster.Item("ItemnameCol2", Me.DGVAllItemMaster.CurrentRow.Index).Value
                        ' The duplicate scan runs for every row, row 0 included. Each other row
                        ' is compared on the item code and name, and both must match the current
                        ' row to count as a duplicate.
                        If DataGridView1.CurrentRow.Index >= 0 Then
                            For i = 0 To DataGridView1.RowCount - 1
                                ' DataGridView1(1, i).RowIndex equals i, so this test skips only
                                ' the row being edited.
                                If DataGridView1.CurrentRow.Index <> DataGridView1(1, i).RowIndex Then
                                    If DataGridView1("itemcodecol", i).Value = DataGridView1("itemcodecol", Me.DataGridView1.CurrentRow.Index).Value Then
                                        If DataGridView1("itemnamecol", i).Value = DataGridView1("itemnamecol", Me.DataGridView1.CurrentRow.Index).Value Then
                                            ToolStripStatusLabel1.Text = "Already Selected this ITEM NAME..! Not able to Select Same Again..!!"
                                            ' Timer1 is started along with the status text. Both
                                            ' the success path and the not-found path below stop
                                            ' it again and hide the label.
                                            Timer1.Enabled = True
                                            ErrorProvider1.SetError(TextEdit19, "Already Selected this ITEM NAME..! Not able to Select Same Again..!!")
                                            MessageBox.Show("Already Selected this ITEM NAME..! Not able to Select Same Again..!!", "WRONG  SELECTION..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                            ' On a duplicate, the cell in column index 1 of the
                                            ' current row and the search box are cleared, and the
                                            ' handler stops before the item id is copied. For
                                            ' example, if row 0 holds code A1 and name Bolt and
                                            ' the user picks A1 Bolt again in row 2, the scan hits
                                            ' row 0 and stops here.
                                            DataGridView1(1, Me.DataGridView1.CurrentRow.Index).Value = ""
                                            TextEdit19.Text = ""
                                            TextEdit19.Focus()
                                            Exit Sub
                                        End If
                                    End If
                                End If
                            Next
                        End If
                        ' The item id is copied only after the scan passes. The lookup below
                        ' filters on this id together with the code and name.
                        DataGridView1.Item("itemidcol", DataGridView1.CurrentRow.Index).Value = Me.DGVAllItemMaster.Item("itemidcol2", Me.DGVAllItemMaster.CurrentRow.Index).Value

                        ' When GeneralSetting.IsSingleStkSystem is False, LabelControl29 shows
                        ' GetCurStock for the picked item id and name as of CSToDate. Otherwise it
                        ' shows GetSingleItemStock for the row's name and code. Both calls receive
                        ' False as their last argument.
                        If GeneralSetting.IsSingleStkSystem = False Then
                            'displaying current stock
                            LabelControl29.Text = GetCurStock(DGVAllItemMaster.Item("itemidcol2", Me.DGVAllItemMaster.CurrentRow.Index).Value, TextEdit19.Text, CSToDate, False)
                        Else
                            LabelControl29.Text = GetSingleItemStock(DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value, DataGridView1.Item("itemcodecol", DataGridView1.CurrentRow.Index).Value, False)
                        End If

                        ' When descriptions are not used, the cursor moves on to the lot number
                        ' cell and any old description is blanked. When they are used,
                        ' GroupControl10 is shown level with the search box, and TextEdit29 is
                        ' preloaded with the row's current description for editing.
                        If CompSetModule.UseItemDescription = False Then
                            DataGridView1.CurrentCell = DataGridView1.Item("lotnoCol", DataGridView1.CurrentRow.Index)
                            DataGridView1.Item("descriptioncol", DataGridView1.CurrentRow.Index).Value = ""
                        Else
                            GroupControl10.Visible = True
                            GroupControl10.Top = TextEdit19.Top
                            TextEdit29.Text = DataGridView1.Item("descriptioncol", DataGridView1.CurrentRow.Index).Value
                            TextEdit29.Focus()
                        End If
                        ' The list is hidden before the database lookup, so it also stays hidden
                        ' on the not-found exit.
                        DGVAllItemMaster.Visible = False
                        ' The connection string comes from the MyConnectionString app setting. The
                        ' Using block closes the connection on every way out, including the Exit
                        ' Sub in the not-found branch.
                        Dim MyConString As String = ConfigurationManager.AppSettings("MyConnectionString")
                        Using MyConnection As New SqlConnection(MyConString)
                            MyConnection.Open()
                            With DataGridView1
                                ' All four filters must match. A list row whose id, code and name
                                ' no longer match a master row for MyCompanyID returns nothing and
                                ' takes the not-found branch.
                                Dim myCMD5 As String = "SELECT * FROM Itemmaster WHERE itemid=@itemid and itemcode=@itemcode and itemname=@itemname and  CompID =@CompID"
                                Dim myCOMMAND5 As New SqlCommand(myCMD5, MyConnection)
                                myCOMMAND5.Parameters.AddWithValue("@itemid", .Item("itemidcol", .CurrentRow.Index).Value)
                                ' The code and name go through Convert.ToString, so an empty cell
                                ' is sent as an empty string. The item id is passed as the raw
                                ' cell value.
                                myCOMMAND5.Parameters.AddWithValue("@itemcode", Convert.ToString(.Item("itemcodecol", .CurrentRow.Index).Value))
                                myCOMMAND5.Parameters.AddWithValue("@itemname", Convert.ToString(.Item("itemnamecol", .CurrentRow.Index).Value))
                                myCOMMAND5.Parameters.AddWithValue("@CompID", MyCompanyID)
                                Dim mYCmdReader As SqlDataReader = myCOMMAND5.ExecuteReader
                                ' Only the first matching row is read.
                                If mYCmdReader.HasRows = True Then
                                    mYCmdReader.Read()

                                    ' When olditemidcol equals the newly copied item id, the
                                    ' quantity unit, godown and lot are left as they are.
                                    ' Otherwise the quantity unit is reset from Salesper and the
                                    ' lot number becomes 0.
                                    If Me.DataGridView1.Item("olditemidcol", Me.DataGridView1.CurrentRow.Index).Value = Me.DataGridView1.Item("itemidcol", Me.DataGridView1.CurrentRow.Index).Value Then
                                    Else
                                        .Item("qtyunitcol", .CurrentRow.Index).Value = mYCmdReader.Item("Salesper")
                                        If Trim(.Item("godidcol", .CurrentRow.Index).Value) = "" Then
                                            ' Trim treats an empty godown id cell as blank, so 0
                                            ' and an empty godown name are written only when no
                                            ' godown is set. A godown already chosen on the row
                                            ' survives a change of item.
                                            .Item("godidcol", .CurrentRow.Index).Value = 0
                                            .Item("godnamecol", .CurrentRow.Index).Value = ""
                                        End If
                                        .Item("lotnocol", .CurrentRow.Index).Value = 0
                                    End If
                                    ' The unit, unit count, decimal places and unit type are
                                    ' refreshed on every successful pick, whether or not the item
                                    ' changed.
                                    .Item("mainunitcol", .CurrentRow.Index).Value = mYCmdReader.Item("mainunit")
                                    .Item("innerunitcol", .CurrentRow.Index).Value = mYCmdReader.Item("innerunit")
                                    .Item("unitnoscol", .CurrentRow.Index).Value = mYCmdReader.Item("unitnos")
                                    .Item("decplacecol", .CurrentRow.Index).Value = mYCmdReader.Item("decimal")
                                    .Item("unittypecol", .CurrentRow.Index).Value = mYCmdReader.Item("unittype")
                                    ' The decimal column also sets TextEdit20's edit mask through
                                    ' CurBalance.TextMask, so that box follows the picked item's
                                    ' decimal places.
                                    TextEdit20.Properties.Mask.EditMask = CurBalance.TextMask(mYCmdReader.Item("decimal"))
                                Else
                                    ' The code, name and id already written to the row stay in
                                    ' place. The current cell goes back to the item name column,
                                    ' and the status timer and label are turned off before
                                    ' leaving.
                                    MsgBox("Please RESTORE THIS ITEM AGAIN IN ITEM MASTER..!!", MsgBoxStyle.Critical, "CURREPT IN ITEM MASTER..!?")
                                    DataGridView1.CurrentCell = DataGridView1.Item("itemnameCol", DataGridView1.CurrentRow.Index)
                                    Timer1.Enabled = False
                                    ToolStripStatusLabel1.Visible = False
                                    Exit Sub
                                End If
                            End With
                        End Using
                        ' The success path ends with the same cleanup as the not-found path and
                        ' hides the list once more.
                        Timer1.Enabled = False
                        ToolStripStatusLabel1.Visible = False
                        DGVAllItemMaster.Visible = False
                    End If
                End If
            ElseIf ComboBoxEdit6.Text = "Order DC" Then
                ' Order DC mode repeats the Direct DC flow step for step. It reads DGVItemMaster
                ' and its columns suffixed 1 instead of DGVAllItemMaster and suffix 2, so a change
                ' to one flow needs the matching change in the other.
                If Trim(TextEdit19.Text) = "" Then
                    If DataGridView1.RowCount > 1 Then
                        Dim str1 As MsgBoxResult = MsgBox("Are You FINISHED ITEM SELECTION..!!", MsgBoxStyle.YesNo, "FINISH..?!")
                        If str1 = MsgBoxResult.Yes Then
                            DataGridView1.Rows.RemoveAt(DataGridView1.CurrentRow.Index)
                            DataGridView1.CurrentCell = Nothing
                            CheckEdit1.Focus()
                            DGVItemMaster.Visible = False
                        Else
                            TextEdit19.Focus()
                            Exit Sub
                        End If
                    Else
                        TextEdit19.Focus()
                        Exit Sub
                    End If
                Else
                    ' As in the direct flow, an empty order list means a typed name is not
                    ' committed.
                    If DGVItemMaster.RowCount > 0 Then
                        TextEdit19.Text = Me.DGVItemMaster.Item("ItemnameCol1", Me.DGVItemMaster.CurrentRow.Index).Value
                        DataGridView1.Item("itemcodecol", DataGridView1.CurrentRow.Index).Value = Me.DGVItemMaster.Item("ItemCodeCol1", Me.DGVItemMaster.CurrentRow.Index).Value
                        DataGridView1.Item("itemnamecol", Me.DataGridView1.CurrentRow.Index).Value = Me.DGVItemMaster.Item("ItemnameCol1", Me.DGVItemMaster.CurrentRow.Index).Value
                        ' Row 0 is checked for duplicates here too.
                        If DataGridView1.CurrentRow.Index >= 0 Then
                            For i = 0 To DataGridView1.RowCount - 1
                                If DataGridView1.CurrentRow.Index <> DataGridView1(1, i).RowIndex Then
                                    If DataGridView1("itemcodecol", i).Value = DataGridView1("itemcodecol", Me.DataGridView1.CurrentRow.Index).Value Then
                                        If DataGridView1("itemnamecol", i).Value = DataGridView1("itemnamecol", Me.DataGridView1.CurrentRow.Index).Value Then
                                            ToolStripStatusLabel1.Text = "Already Selected this ITEM NAME..! Not able to Select Same Again..!!"
                                            Timer1.Enabled = True
                                            ErrorProvider1.SetError(TextEdit19, "Already Selected this ITEM NAME..! Not able to Select Same Again..!!")
                                            MessageBox.Show("Already Selected this ITEM NAME..! Not able to Select Same Again..!!", "WRONG  SELECTION..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                            DataGridView1(1, Me.DataGridView1.CurrentRow.Index).Value = ""
                                            TextEdit19.Text = ""
                                            TextEdit19.Focus()
                                            Exit Sub
                                        End If
                                    End If
                                End If
                            Next
                        End If
                        ' The order list carries the item id in itemidcol1. It is copied only
                        ' after the duplicate scan passes, and the master lookup then uses it.
                        DataGridView1.Item("itemidcol", DataGridView1.CurrentRow.Index).Value = Me.DGVItemMaster.Item("itemidcol1", Me.DGVItemMaster.CurrentRow.Index).Value

                        If GeneralSetting.IsSingleStkSystem = False Then
                            'displaying current stock
                            LabelControl29.Text = GetCurStock(DGVItemMaster.Item("itemidcol1", Me.DGVItemMaster.CurrentRow.Index).Value, TextEdit19.Text, CSToDate, False)
                        Else
                            LabelControl29.Text = GetSingleItemStock(DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value, DataGridView1.Item("itemcodecol", DataGridView1.CurrentRow.Index).Value, False)
                        End If

                        If CompSetModule.UseItemDescription = False Then
                            DataGridView1.CurrentCell = DataGridView1.Item("lotnoCol", DataGridView1.CurrentRow.Index)
                            DataGridView1.Item("descriptioncol", DataGridView1.CurrentRow.Index).Value = ""
                        Else
                            GroupControl10.Visible = True
                            GroupControl10.Top = TextEdit19.Top
                            TextEdit29.Text = DataGridView1.Item("descriptioncol", DataGridView1.CurrentRow.Index).Value
                            TextEdit29.Focus()
                        End If
                        DGVItemMaster.Visible = False
                        Dim MyConString As String = ConfigurationManager.AppSettings("MyConnectionString")
                        Using MyConnection As New SqlConnection(MyConString)
                            MyConnection.Open()
                            With DataGridView1
                                Dim myCMD5 As String = "SELECT * FROM Itemmaster WHERE itemid=@itemid and itemcode=@itemcode and itemname=@itemname and  CompID =@CompID"
                                Dim myCOMMAND5 As New SqlCommand(myCMD5, MyConnection)
                                myCOMMAND5.Parameters.AddWithValue("@itemid", .Item("itemidcol", .CurrentRow.Index).Value)
                                myCOMMAND5.Parameters.AddWithValue("@itemcode", Convert.ToString(.Item("itemcodecol", .CurrentRow.Index).Value))
                                myCOMMAND5.Parameters.AddWithValue("@itemname", Convert.ToString(.Item("itemnamecol", .CurrentRow.Index).Value))
                                myCOMMAND5.Parameters.AddWithValue("@CompID", MyCompanyID)
                                Dim mYCmdReader As SqlDataReader = myCOMMAND5.ExecuteReader
                                If mYCmdReader.HasRows = True Then
                                    mYCmdReader.Read()

                                    ' The same keep-or-reset rule applies here: a matching
                                    ' olditemidcol keeps the quantity unit, godown and lot, and
                                    ' any other id resets them.
                                    If Me.DataGridView1.Item("olditemidcol", Me.DataGridView1.CurrentRow.Index).Value = Me.DataGridView1.Item("itemidcol", Me.DataGridView1.CurrentRow.Index).Value Then
                                    Else
                                        .Item("qtyunitcol", .CurrentRow.Index).Value = mYCmdReader.Item("Salesper")
                                        If Trim(.Item("godidcol", .CurrentRow.Index).Value) = "" Then
                                            .Item("godidcol", .CurrentRow.Index).Value = 0
                                            .Item("godnamecol", .CurrentRow.Index).Value = ""
                                        End If
                                        .Item("lotnocol", .CurrentRow.Index).Value = 0
                                    End If
                                    .Item("mainunitcol", .CurrentRow.Index).Value = mYCmdReader.Item("mainunit")
                                    .Item("innerunitcol", .CurrentRow.Index).Value = mYCmdReader.Item("innerunit")
                                    .Item("unitnoscol", .CurrentRow.Index).Value = mYCmdReader.Item("unitnos")
                                    .Item("decplacecol", .CurrentRow.Index).Value = mYCmdReader.Item("decimal")
                                    .Item("unittypecol", .CurrentRow.Index).Value = mYCmdReader.Item("unittype")
                                    TextEdit20.Properties.Mask.EditMask = CurBalance.TextMask(mYCmdReader.Item("decimal"))
                                Else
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
            End If
        End If
    End Sub

    ''' <summary>
    ''' Each typed character is replaced by whatever CurBalance.TCase returns for that character and
    ''' the box's current text, before it reaches TextEdit19.
    ''' </summary>
    Private Sub TextEdit19_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit19.KeyPress
        e.KeyChar = CurBalance.TCase(e.KeyChar, TextEdit19.Text)
    End Sub

    ''' <summary>
    ''' Every edit to the search box refills the pick list for the current mode, so the list follows
    ''' the text as it is typed. The query depends on whether the current grid row already holds an
    ''' item code and whether the search text is blank. DataGridView1 must have a current row,
    ''' because its code cell is read directly.
    ''' </summary>
    Private Sub TextEdit19_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit19.TextChanged
        If ComboBoxEdit6.Text = "Direct DC" Then
            DGVAllItemMaster.Visible = True
            ' The full item list is moved to a fixed point each time it is shown. The order list
            ' is only made visible and is not repositioned here.
            DGVAllItemMaster.Location = New Point(437, 4)

            With DataGridView1
                ' A row without a code gets the by-name queries, and a row with a code passes that
                ' trimmed code to the code-and-name queries. For example, code A1 in the row and
                ' the text "bo" call FillByItemCodeNameLike with A1 and "bo".
                If Trim(.Item("itemcodecol", .CurrentRow.Index).Value) = "" Then
                    If Trim(TextEdit19.Text) = "" Then

                        ' A failed fill only shows the exception message, and the handler carries
                        ' on without rethrowing.
                        Try
                            Me.TAItemMaster.FillByItemName(EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear)
                        Catch exp As Exception
                            MsgBox(exp.Message)
                        End Try
                    Else
                        Try
                            Me.TAItemMaster.FillByItemNameLike(EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, TextEdit19.Text)
                        Catch exp As Exception
                            MsgBox(exp.Message)
                        End Try
                    End If
                Else
                    If Trim(TextEdit19.Text) = "" Then
                        Try
                            Me.TAItemMaster.FillByItemCodeName(EasyaccountDataSet.ItemMaster, MyCompanyID, Trim(.Item("itemcodecol", .CurrentRow.Index).Value), CurAcYear)
                        Catch exp As Exception
                            MsgBox(exp.Message)
                        End Try
                    Else
                        Try
                            Me.TAItemMaster.FillByItemCodeNameLike(EasyaccountDataSet.ItemMaster, MyCompanyID, Trim(.Item("itemcodecol", .CurrentRow.Index).Value), CurAcYear, TextEdit19.Text)
                        Catch exp As Exception
                            MsgBox(exp.Message)
                        End Try
                    End If
                End If
            End With
        ElseIf ComboBoxEdit6.Text = "Order DC" Then
            ' Order mode fills the sub-item table through TASubOrderSubItem and adds ContractorID
            ' to every query. Its arguments come in a different order from TAItemMaster: the year
            ' comes before the contractor and the code.
            DGVItemMaster.Visible = True
            With DataGridView1
                If Trim(.Item("itemcodecol", .CurrentRow.Index).Value) = "" Then
                    If Trim(TextEdit19.Text) = "" Then

                        Try
                            Me.TASubOrderSubItem.FillByItemName(EasyaccountDataSet1.SubOrderSubItem, MyCompanyID, CurAcYear, ContractorID)
                        Catch exp As Exception
                            MessageBox.Show(exp.Message)
                        End Try
                    Else
                        Try
                            Me.TASubOrderSubItem.FillByItemNameLike(EasyaccountDataSet1.SubOrderSubItem, MyCompanyID, CurAcYear, ContractorID, TextEdit19.Text)
                        Catch exp As Exception
                            MessageBox.Show(exp.Message)
                        End Try
                    End If
                Else
                    If Trim(TextEdit19.Text) = "" Then

                        Try
                            ' The code is taken straight from the cell without Trim, whereas the
                            ' Direct DC branch trims it first.
                            Me.TASubOrderSubItem.FillByItemCodeName(EasyaccountDataSet1.SubOrderSubItem, MyCompanyID, CurAcYear, ContractorID, .Item("Itemcodecol", .CurrentRow.Index).Value)
                        Catch exp As Exception
                            MessageBox.Show(exp.Message)
                        End Try
                    Else
                        Try
                            Me.TASubOrderSubItem.FillByItemCodeNameLike(EasyaccountDataSet1.SubOrderSubItem, MyCompanyID, CurAcYear, ContractorID, .Item("itemcodecol", .CurrentRow.Index).Value, TextEdit19.Text)
                        Catch exp As Exception
                            MessageBox.Show(exp.Message)
                        End Try
                    End If
                End If
            End With
        End If
    End Sub

    ''' <summary>
    ''' TextEdit18 gets the same per-character replacement through CurBalance.TCase as the item
    ''' search box.
    ''' </summary>
    Private Sub TextEdit18_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit18.KeyPress
        e.KeyChar = CurBalance.TCase(e.KeyChar, TextEdit18.Text)
    End Sub
End Class
