' Drives keyboard entry of raw-material rows in the DGVRaw grid on the SubOrder form, using
' TextEdit10 for the item code, TextEdit22 for the item name, TextEdit23 for quantity and
' ComboBoxEdit6 for the unit. Typing in the code or name editor refills
' EasyaccountDataSet.ItemMaster through TAItemMaster, and DGVItemMaster shows that list for
' picking. CSUseItemFilter chooses between plain queries and the "F" queries that also take "Sub
' Order" twice. Enter or Tab moves the entry from code to name to quantity, and then either to the
' unit cell or to the next row's code cell. Picking a name copies the item into the row and
' reloads its unit data from the Itemmaster table by SQL.
Imports System.Data.SqlClient
Imports System.Configuration
Partial Public Class SubOrder
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Up or Down hands focus to the lookup grid, and Enter or Tab commits the code and moves on to
    ''' the name cell of the same row.
    ''' </summary>
    Private Sub TextEdit10_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit10.KeyDown
        If e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down Then
            If DGVItemMaster.RowCount > 0 Then
                ' ItemMasterGridIDX records which editor sent focus to the lookup grid: 3 for the
                ' code editor here, 4 for the name editor.
                ItemMasterGridIDX = 3
                DGVItemMaster.Focus()
            Else
                TextEdit10.Focus()
            End If
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' A blank code is allowed: the row moves on to the name cell without a code, so the
            ' name lookup later searches all names.
            If Trim(TextEdit10.Text) = "" Then
                DGVRaw.CurrentCell = DGVRaw.Item("ItemNameCol2", DGVRaw.CurrentRow.Index)
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
                Exit Sub
            Else
                If DGVItemMaster.RowCount > 0 Then
                    ' The highlighted lookup row's code replaces whatever partial text was typed.
                    ' For example, typing "AB" with "AB100" highlighted commits "AB100".
                    TextEdit10.Text = DGVItemMaster.Item("ItemCodeCol1", DGVItemMaster.CurrentRow.Index).Value
                    DGVRaw.CurrentCell = DGVRaw.Item("ItemNameCol2", DGVRaw.CurrentRow.Index)
                    Timer1.Enabled = False
                    ToolStripStatusLabel1.Visible = False
                    Exit Sub
                Else
                    ' Non-blank text with an empty lookup list means no item code matched, so the
                    ' text is cleared and the cursor stays in the editor.
                    TextEdit10.Text = ""
                    ToolStripStatusLabel1.Text = "Please Select ITEM CODE..!!"
                    ' Timer1 is enabled whenever a status message is raised, and the accepting
                    ' branches disable it and hide the label again.
                    Timer1.Enabled = True
                    MsgBox("Please Select ITEM CODE..!!", MsgBoxStyle.Information, "ITEM CODE..!?")
                    TextEdit10.Focus()
                    Exit Sub
                End If
            End If
        End If
    End Sub

    Private Sub TextEdit10_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit10.KeyPress
        ' Each typed character is replaced by what TCase returns for it, given the text already in
        ' the editor.
        e.KeyChar = TCase(e.KeyChar, TextEdit10.Text)
    End Sub

    ''' <summary>
    ''' Refills the lookup list on every keystroke. Empty text loads the full code list for
    ''' MyCompanyID and CurAcYear, and any other text uses the matching "Like" variant. Errors are
    ''' only shown in a message box.
    ''' </summary>
    Private Sub TextEdit10_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit10.TextChanged
        DGVItemMaster.Visible = True
        ' With the item filter on, the "F" variants are used instead, with "Sub Order" passed as
        ' both of their extra arguments.
        If CSUseItemFilter = False Then
            If Trim(TextEdit10.Text) = "" Then
                Try
                    Me.TAItemMaster.FillByItemCode(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear)
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            Else
                Try
                    Me.TAItemMaster.FillByItemCodeLike(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, TextEdit10.Text)
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            End If
        Else
            If Trim(TextEdit10.Text) = "" Then
                Try
                    TAItemMaster.FillByFItemCode(EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, "Sub Order", "Sub Order")
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            Else
                Try
                    TAItemMaster.FillByFItemCodeLike(EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, TextEdit10.Text, "Sub Order", "Sub Order")
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            End If
        End If


    End Sub

    ''' <summary>
    ''' Fills the lookup list as soon as the name editor gets focus, so the list is ready before
    ''' anything is typed. It uses the same eight-way choice as TextEdit22_TextChanged.
    ''' </summary>
    Private Sub TextEdit22_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit22.GotFocus
        DGVItemMaster.Visible = True
        ' Top is set to 4 here, so the lookup grid sits near the top of its container while names
        ' are being picked.
        DGVItemMaster.Top = 4
        With DGVRaw
            If CSUseItemFilter = False Then
                ' When the row already holds a code, the name lookup is narrowed to that code.
                ' With no code, all names are searched.
                If Trim(.Item("itemcodecol2", .CurrentRow.Index).Value) = "" Then
                    If Trim(TextEdit22.Text) = "" Then
                        Try
                            Me.TAItemMaster.FillByItemName(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear)
                        Catch ex As Exception
                            MessageBox.Show(ex.Message)
                        End Try
                    Else
                        Try
                            Me.TAItemMaster.FillByItemNameLike(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, TextEdit22.Text)
                        Catch ex As Exception
                            MessageBox.Show(ex.Message)
                        End Try
                    End If
                Else
                    If Trim(TextEdit22.Text) = "" Then
                        Try
                            Me.TAItemMaster.FillByItemCodeName(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, .Item("Itemcodecol2", .CurrentRow.Index).Value, CurAcYear)
                        Catch ex As Exception
                            MessageBox.Show(ex.Message)
                        End Try
                    Else
                        Try
                            Me.TAItemMaster.FillByItemCodeNameLike(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, .Item("itemcodecol2", .CurrentRow.Index).Value, CurAcYear, TextEdit22.Text)
                        Catch ex As Exception
                            MessageBox.Show(ex.Message)
                        End Try
                    End If
                End If
            Else
                ' Same code-present and name-present split as above, but through the filtered "F"
                ' queries.
                If Trim(.Item("itemcodecol2", .CurrentRow.Index).Value) = "" Then
                    If Trim(TextEdit22.Text) = "" Then
                        Try
                            TAItemMaster.FillByFItemName(EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, "Sub Order", "Sub Order")
                        Catch ex As Exception
                            MessageBox.Show(ex.Message)
                        End Try
                    Else
                        Try
                            TAItemMaster.FillByFItemNameLike(EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, TextEdit22.Text, "Sub Order", "Sub Order")
                        Catch ex As Exception
                            MessageBox.Show(ex.Message)
                        End Try
                    End If
                Else
                    If Trim(TextEdit22.Text) = "" Then
                        
                        Try
                            TAItemMaster.FillByFItemCodeItemName(EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, .Item("Itemcodecol2", .CurrentRow.Index).Value, "Sub Order", "Sub Order")
                        Catch ex As Exception
                            MessageBox.Show(ex.Message)
                        End Try
                    Else
                        Try
                            TAItemMaster.FillByFItemCodeItemNameLike(EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, .Item("itemcodecol2", .CurrentRow.Index).Value, TextEdit22.Text, "Sub Order", "Sub Order")
                        Catch ex As Exception
                            MessageBox.Show(ex.Message)
                        End Try
                    End If
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Repeats the GotFocus query choice on every keystroke. The choice depends on CSUseItemFilter,
    ''' on whether the row's code cell is blank, and on whether the name text is blank, which gives
    ''' eight adapter calls in all.
    ''' </summary>
    Private Sub TextEdit22_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit22.TextChanged
        DGVItemMaster.Visible = True
        With DGVRaw
            If CSUseItemFilter = False Then
                If Trim(.Item("itemcodecol2", .CurrentRow.Index).Value) = "" Then
                    If Trim(TextEdit22.Text) = "" Then
                        Try
                            Me.TAItemMaster.FillByItemName(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear)
                        Catch ex As Exception
                            MessageBox.Show(ex.Message)
                        End Try
                    Else
                        Try
                            Me.TAItemMaster.FillByItemNameLike(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, TextEdit22.Text)
                        Catch ex As Exception
                            MessageBox.Show(ex.Message)
                        End Try
                    End If
                Else
                    If Trim(TextEdit22.Text) = "" Then
                        Try
                            Me.TAItemMaster.FillByItemCodeName(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, .Item("Itemcodecol2", .CurrentRow.Index).Value, CurAcYear)
                        Catch ex As Exception
                            MessageBox.Show(ex.Message)
                        End Try
                    Else
                        Try
                            Me.TAItemMaster.FillByItemCodeNameLike(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, .Item("itemcodecol2", .CurrentRow.Index).Value, CurAcYear, TextEdit22.Text)
                        Catch ex As Exception
                            MessageBox.Show(ex.Message)
                        End Try
                    End If
                End If
            Else
                If Trim(.Item("itemcodecol2", .CurrentRow.Index).Value) = "" Then
                    If Trim(TextEdit22.Text) = "" Then
                        Try
                            TAItemMaster.FillByFItemName(EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, "Sub Order", "Sub Order")
                        Catch ex As Exception
                            MessageBox.Show(ex.Message)
                        End Try
                    Else
                        Try
                            TAItemMaster.FillByFItemNameLike(EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, TextEdit22.Text, "Sub Order", "Sub Order")
                        Catch ex As Exception
                            MessageBox.Show(ex.Message)
                        End Try
                    End If
                Else
                    If Trim(TextEdit22.Text) = "" Then

                        Try
                            TAItemMaster.FillByFItemCodeItemName(EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, .Item("Itemcodecol2", .CurrentRow.Index).Value, "Sub Order", "Sub Order")
                        Catch ex As Exception
                            MessageBox.Show(ex.Message)
                        End Try
                    Else
                        Try
                            TAItemMaster.FillByFItemCodeItemNameLike(EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, .Item("itemcodecol2", .CurrentRow.Index).Value, TextEdit22.Text, "Sub Order", "Sub Order")
                        Catch ex As Exception
                            MessageBox.Show(ex.Message)
                        End Try
                    End If
                End If
            End If
        End With
    End Sub

    Private Sub TextEdit22_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit22.KeyPress
        e.KeyChar = TCase(e.KeyChar, TextEdit22.Text)
    End Sub

    ''' <summary>
    ''' Handles the name editor's keys. A blank name can end item entry. A non-blank name with a
    ''' lookup row commits that item, rejects duplicates, and loads unit data from the database.
    ''' </summary>
    Private Sub TextEdit22_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit22.KeyDown
        Dim I As Integer
        If e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down Then
            If DGVItemMaster.RowCount > 0 Then
                ' Marks the name editor as the source when focus moves to the lookup grid.
                ItemMasterGridIDX = 4
                DGVItemMaster.Focus()
            Else
                TextEdit22.Focus()
            End If
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If Trim(TextEdit22.Text) = "" Then
                ' Finishing needs at least one row besides the current one. With a single row, a
                ' blank name just keeps focus in the editor.
                If DGVRaw.RowCount > 1 Then
                    Dim msg As MsgBoxResult = MsgBox("Are You FINISHED ITEM SELECTION..!!", MsgBoxStyle.YesNo, "FINISH..?!")
                    If msg = MsgBoxResult.Yes Then
                        ' The current row, which has a blank name, is removed so that no empty
                        ' trailing row remains. Focus then leaves the grid for TextEdit21.
                        DGVRaw.Rows.RemoveAt(DGVRaw.CurrentRow.Index)
                        DGVRaw.CurrentCell = Nothing
                        TextEdit21.Focus() : TextEdit22.Visible = False
                        DGVItemMaster.Visible = False
                    Else
                        TextEdit22.Focus()
                        Exit Sub
                    End If
                Else
                    TextEdit22.Focus()
                    Exit Sub
                End If
            Else
                ' If the typed name matches nothing in the lookup list, Enter does nothing and no
                ' message is shown.
                If DGVItemMaster.RowCount > 0 Then


                    TextEdit22.Text = DGVItemMaster.Item("ItemnameCol1", DGVItemMaster.CurrentRow.Index).Value
                    ' The code and name are written into the row before the duplicate scan below,
                    ' so the scan compares against the newly picked item.
                    DGVRaw.Item("itemcodecol2", DGVRaw.CurrentRow.Index).Value = DGVItemMaster.Item("ItemCodeCol1", DGVItemMaster.CurrentRow.Index).Value
                    DGVRaw.Item("itemnamecol2", DGVRaw.CurrentRow.Index).Value = DGVItemMaster.Item("ItemnameCol1", DGVItemMaster.CurrentRow.Index).Value

                    ' The duplicate scan runs when the current row is the first row too.
                    If DGVRaw.CurrentRow.Index >= 0 Then
                        For I = 0 To DGVRaw.RowCount - 1
                            ' The current row is skipped so it never matches itself. A duplicate
                            ' needs both column 1 and column 2 equal in another row.
                            If DGVRaw.CurrentRow.Index <> DGVRaw.Item(1, I).RowIndex Then
                                If DGVRaw.Item(1, I).Value = DGVRaw.Item(1, DGVRaw.CurrentRow.Index).Value Then
                                    If DGVRaw.Item(2, I).Value = DGVRaw.Item(2, DGVRaw.CurrentRow.Index).Value Then
                                        ToolStripStatusLabel1.Text = "Already Selected this ITEM NAME..! Not able to Select Same Again..!!"
                                        Timer1.Enabled = True
                                        ErrorProvider1.SetError(TextEdit19, "Already Selected this ITEM NAME..! Not able to Select Same Again..!!")
                                        MessageBox.Show("Already Selected this ITEM NAME..! Not able to Select Same Again..!!", "WRONG  SELECTION..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                        ' The code cell and column 2 of the row are cleared and focus
                                        ' returns to the name editor for another pick.
                                        DGVRaw.Item("itemcodecol2", DGVRaw.CurrentRow.Index).Value = ""
                                        DGVRaw.Item(2, DGVRaw.CurrentRow.Index).Value = ""

                                        TextEdit22.Text = ""
                                        TextEdit22.Focus()
                                        Exit Sub
                                    End If
                                End If
                            Else
                                Continue For
                            End If
                        Next
                    End If

                    ' The item id is stored only after the duplicate check passes, so a rejected
                    ' pick never gets an id written into the row.
                    DGVRaw.Item("itemidcol2", DGVRaw.CurrentRow.Index).Value = DGVItemMaster.Item("itemidcol1", DGVItemMaster.CurrentRow.Index).Value
                    ' Moving the current cell stays within the same row, so the later reads
                    ' through CurrentRow.Index still address the row being filled.
                    DGVRaw.CurrentCell = DGVRaw.Item("qtyCol2", DGVRaw.CurrentRow.Index)
                    ' The stock figure comes from GetCurStock for the picked item id and name up
                    ' to CSToDate, and it is shown in LabelControl29.
                    LabelControl29.Text = GetCurStock(DGVItemMaster.Item("itemidcol1", DGVItemMaster.CurrentRow.Index).Value, TextEdit22.Text, CSToDate, False)
                    DGVItemMaster.Visible = False

                    ' The connection string is read from the AppSettings key MyConnectionString.
                    Dim myConnectionString As String = ConfigurationManager.AppSettings("MyConnectionString")
                    Dim myConnection As New SqlConnection(myConnectionString)
                    Dim mySelectQuery As String
                    Dim myCommand As SqlCommand
                    Dim myReader As SqlDataReader

                    Try
                        myConnection.Open()
                        With DGVRaw
                            ' All four parameters must match one Itemmaster row. If the row's id,
                            ' code and name no longer agree with the database, the lookup finds no
                            ' rows.
                            mySelectQuery = "SELECT * FROM Itemmaster WHERE itemid=@itemid and itemcode=@itemcode and itemname=@itemname and  CompID =@CompID"
                            myCommand = New SqlCommand(mySelectQuery, myConnection)
                            myCommand.Parameters.AddWithValue("@itemid", .Item("itemidcol2", .CurrentRow.Index).Value)
                            ' Concatenating with "" passes a String even when the cell value is
                            ' Nothing.
                            myCommand.Parameters.AddWithValue("@itemcode", "" & .Item("itemcodecol2", .CurrentRow.Index).Value)
                            myCommand.Parameters.AddWithValue("@itemname", "" & .Item("itemnamecol2", .CurrentRow.Index).Value)
                            myCommand.Parameters.AddWithValue("@CompID", MyCompanyID)
                            myReader = myCommand.ExecuteReader()

                            ' Only the first matching row is read.
                            If myReader.HasRows Then
                                myReader.Read()
                                ' olditemidcol holds the item id the row had before. It is 0 on
                                ' rows added by the quantity and unit handlers, so a fresh row
                                ' always gets Salesper as its unit. Re-picking the same item keeps
                                ' the unit the user had already chosen.
                                If .Item("olditemidcol", .CurrentRow.Index).Value <> .Item("itemidcol2", .CurrentRow.Index).Value Then
                                    .Item("qtyunitcol2", .CurrentRow.Index).Value = myReader.Item("Salesper")
                                End If
                                ' The unit names, unit count, decimal places and unit type copied
                                ' here drive the quantity mask and the choice between the Single
                                ' and Multiple paths in TextEdit23_KeyDown.
                                .Item("mainunitcol2", .CurrentRow.Index).Value = myReader.Item("mainunit")
                                .Item("innerunitcol2", .CurrentRow.Index).Value = myReader.Item("innerunit")
                                .Item("unitnoscol2", .CurrentRow.Index).Value = myReader.Item("unitnos")
                                .Item("decplacecol2", .CurrentRow.Index).Value = myReader.Item("decimal")
                                .Item("unittypecol2", .CurrentRow.Index).Value = myReader.Item("unittype")
                                ' TextEdit20's mask is set from the item's decimal count through
                                ' TextMask.
                                TextEdit20.Properties.Mask.EditMask = TextMask(myReader.Item("decimal"))
                            Else
                                ' No matching master row leads to this message. The cursor returns
                                ' to the name cell, and the Finally block below still disposes the
                                ' connection.
                                MsgBox("Please RESTORE THIS ITEM AGAIN IN ITEM MASTER..!!", MsgBoxStyle.Critical, "CURREPT IN ITEM MASTER..!?")
                                DGVRaw.CurrentCell = DGVRaw.Item("itemnameCol2", DGVRaw.CurrentRow.Index)
                                Timer1.Enabled = False
                                ToolStripStatusLabel1.Visible = False
                                Exit Sub
                            End If
                        End With
                    Finally
                        ' Disposing the connection also closes it, including on the early Exit Sub
                        ' path.
                        If (myConnection IsNot Nothing) Then
                            myConnection.Dispose()
                        End If
                    End Try

                    Timer1.Enabled = False
                    ToolStripStatusLabel1.Visible = False
                    DGVItemMaster.Visible = False
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Before quantity entry, the editor's mask is set from the decimal places that
    ''' TextEdit22_KeyDown stored in the row.
    ''' </summary>
    Private Sub TextEdit23_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit23.GotFocus
        With DGVRaw
            TextEdit23.Properties.Mask.EditMask = TextMask(.Item("decplacecol2", .CurrentRow.Index).Value)
        End With
    End Sub

    Private Sub TextEdit23_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit23.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' Val reads the leading number of the text, so a blank or non-numeric entry gives 0
            ' and is refused in the same way as a negative one.
            If Val(TextEdit23.Text) <= 0 Then
                ToolStripStatusLabel1.Text = "Please Type " & DGVRaw.Item("itemnamecol2", DGVRaw.CurrentRow.Index).Value & " QUANTITY..!!"
                Timer1.Enabled = True
                MsgBox("Please Type " & DGVRaw.Item("itemnamecol2", DGVRaw.CurrentRow.Index).Value & " QUANTITY..!!", MsgBoxStyle.Information, "QUANTITY..?!")
                TextEdit23.Focus()
            Else
                With DGVRaw
                    ' A "Multiple" item goes on to unit selection in qtyunitcol2. A "Single" item
                    ' goes straight to the next row. Any other unit type leaves the cursor where
                    ' it is.
                    If .Item("unittypecol2", .CurrentRow.Index).Value = "Multiple" Then
                        .CurrentCell = .Item("qtyunitcol2", .CurrentRow.Index)
                    ElseIf .Item("unittypecol2", .CurrentRow.Index).Value = "Single" Then
                        ' A new row is added only when the cursor is on the last row. Its
                        ' olditemidcol is set to 0 so the Salesper default in TextEdit22_KeyDown
                        ' applies to it.
                        If .CurrentRow.Index = .RowCount - 1 Then
                            .Rows.Add()
                            .Item("olditemidcol", .CurrentRow.Index + 1).Value = 0
                        End If
                        ' After the cursor moves, CurrentRow is the next row, so the serial number
                        ' on the next line is written to that row. For example, moving from row
                        ' index 0 to row index 1 sets its slnocol2 to 2.
                        .CurrentCell = .Item("itemcodecol2", .CurrentRow.Index + 1)
                        .Item("slnocol2", .CurrentRow.Index).Value = .CurrentRow.Index + 1

                    End If
                End With
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
            End If

        End If
    End Sub

    ''' <summary>
    ''' Opens the unit drop-down as soon as it gets focus, so the unit can be picked with the
    ''' keyboard.
    ''' </summary>
    Private Sub ComboBoxEdit6_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit6.GotFocus
        ComboBoxEdit6.ShowPopup()
    End Sub

    Private Sub ComboBoxEdit6_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit6.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            With DGVRaw
                ' Choosing the inner unit forces a whole quantity: Int truncates 2.75 to 2.
                If ComboBoxEdit6.Text = .Item("innerunitcol2", .CurrentRow.Index).Value Then
                    .Item("qtycol2", .CurrentRow.Index).Value = Int(.Item("qtycol2", .CurrentRow.Index).Value)
                End If

                ' Ends the row in the same way as the "Single" path of TextEdit23_KeyDown: it adds
                ' a row if needed, moves to the next code cell and numbers that row.
                If .CurrentRow.Index = .RowCount - 1 Then
                    .Rows.Add()
                    .Item("olditemidcol", .CurrentRow.Index + 1).Value = 0
                End If
                .CurrentCell = .Item("itemcodecol2", .CurrentRow.Index + 1)
                .Item("slnocol2", .CurrentRow.Index).Value = .CurrentRow.Index + 1
            End With
        End If
    End Sub


    ''' <summary>
    ''' Enter or Tab on a row of DataGridView3 loads that order through DataReload with its
    ''' orderidcol value and 1, then hides GroupControl7.
    ''' </summary>
    Private Sub DataGridView3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView3.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' Setting Handled stops the grid's own Enter handling, so the current row stays on the
            ' one being loaded.
            e.Handled = True
            DataReload(DataGridView3.Item("orderidcol", DataGridView3.CurrentRow.Index).Value, 1)
            GroupControl7.Visible = False
        End If
    End Sub

    Private Sub ToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem3.Click
        ' LedgerMast opens as a modal dialog only when HaveRight allows "RView" for its form name.
        If HaveRight(My.Forms.LedgerMast.Name, "RView") = True Then
            My.Forms.LedgerMast.ShowDialog()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
        End If
    End Sub

    ''' <summary>
    ''' Opens the ComboBoxEdit5 drop-down on focus, in the same way as the unit combo.
    ''' </summary>
    Private Sub ComboBoxEdit5_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit5.GotFocus
        ComboBoxEdit5.ShowPopup()
    End Sub

End Class
