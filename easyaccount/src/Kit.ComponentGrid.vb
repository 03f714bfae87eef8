' Provides in-place editing for the kit component grid. Clicking or entering a cell in columns 1
' to 6 lays a separate text or combo editor over that cell, and leaving the cell writes the
' editor's text back and hides the editor. Typing in the code or name editor refills the
' ItemMaster table of the dataset as a filtered lookup, and the arrow keys hand focus to
' ItemMasterDataGridView, with GridPos recording which editor started the lookup. Picking a lookup
' row with Enter or Tab fills the row's item fields; a name pick also reads units, decimals and
' purchase rate from itemmaster. Each pick ends by moving CurrentCell, which raises CellLeave and
' CellEnter so that the next editor opens.
Imports System.Configuration
Imports System.Data.SqlClient

Partial Public Class Kit
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' When a click moves to a new cell, CellEnter has already run the same steps, so the editor is
    ''' placed and focused twice. The two handlers have identical bodies and must be kept in step
    ''' when either is changed.
    ''' </summary>
    Private Sub DataGridView1_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        ' No editor is opened while GridDataLoad is True.
        If GridDataLoad = True Then Exit Sub
        With DataGridView1
            ' Header clicks arrive with RowIndex -1 and open nothing.
            If e.RowIndex >= 0 Then

                ' Rows whose unittypecol text is Single get no combo editor on the unit columns 4
                ' and 6, so those cells keep their value. Any other unit type text lets the combos
                ' open.
                If .Item("unittypecol", e.RowIndex).Value = "Single" AndAlso (e.ColumnIndex = 4 Or e.ColumnIndex = 6) Then Exit Sub

                If e.ColumnIndex = 1 Then
                    TextEdit5.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    ' GetCellDisplayRectangle is relative to the grid's client area, and adding
                    ' the grid's Left and Top moves it into the coordinates of the grid's
                    ' container. For example, a cell at (120, 44) in a grid at (12, 80) puts the
                    ' editor at (132, 124). The editor's size comes from CurrentCell, not from the
                    ' rectangle.
                    TextEdit5.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit5.Visible = True
                    ' Focus is moved so that keystrokes go to the overlay editor and not to the
                    ' grid.
                    TextEdit5.Focus()
                End If

                If e.ColumnIndex = 2 Then
                    TextEdit6.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit6.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit6.Visible = True
                    TextEdit6.Focus()
                End If

                If e.ColumnIndex = 3 Then
                    TextEdit7.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit7.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit7.Visible = True
                    TextEdit7.Focus()
                End If

                If e.ColumnIndex = 4 Then
                    ' KitID picks the default unit text: 0 takes purpercol and a positive id takes
                    ' qtyunitcol. A negative KitID rebuilds no list at all.
                    If KitID = 0 Then
                        With ComboBoxEdit1
                            ' The list is cleared first so that choices from the previously edited
                            ' row do not pile up. Afterwards it holds the row's main unit followed
                            ' by its inner unit.
                            .Properties.Items.Clear()
                            .Properties.Items.Add(DataGridView1.Item("mainunitcol", DataGridView1.CurrentRow.Index).Value)
                            .Properties.Items.Add(DataGridView1.Item("innerunitcol", DataGridView1.CurrentRow.Index).Value)
                            .Text = DataGridView1.Item("purpercol", DataGridView1.CurrentRow.Index).Value
                        End With
                    ElseIf KitID > 0 Then
                        With ComboBoxEdit1
                            .Properties.Items.Clear()
                            .Properties.Items.Add(DataGridView1.Item("mainunitcol", DataGridView1.CurrentRow.Index).Value)
                            .Properties.Items.Add(DataGridView1.Item("innerunitcol", DataGridView1.CurrentRow.Index).Value)
                            .Text = DataGridView1.Item("qtyunitcol", DataGridView1.CurrentRow.Index).Value
                        End With
                    End If

                    ' This assignment runs after the KitID branch, so the combo's text ends up as
                    ' the cell's own value and the branch only sets the list items.
                    ComboBoxEdit1.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    ComboBoxEdit1.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    ComboBoxEdit1.Visible = True
                    ComboBoxEdit1.Focus()
                End If

                If e.ColumnIndex = 5 Then
                    TextEdit8.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit8.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit8.Visible = True
                    TextEdit8.Focus()
                End If

                If e.ColumnIndex = 6 Then
                    ' Works the same way as column 4, except that a positive KitID defaults to
                    ' priceunitcol instead of qtyunitcol.
                    If KitID = 0 Then
                        With ComboBoxEdit2
                            .Properties.Items.Clear()
                            .Properties.Items.Add(DataGridView1.Item("mainunitcol", DataGridView1.CurrentRow.Index).Value)
                            .Properties.Items.Add(DataGridView1.Item("innerunitcol", DataGridView1.CurrentRow.Index).Value)
                            .Text = DataGridView1.Item("purpercol", DataGridView1.CurrentRow.Index).Value
                        End With
                    ElseIf KitID > 0 Then
                        With ComboBoxEdit2
                            .Properties.Items.Clear()
                            .Properties.Items.Add(DataGridView1.Item("mainunitcol", DataGridView1.CurrentRow.Index).Value)
                            .Properties.Items.Add(DataGridView1.Item("innerunitcol", DataGridView1.CurrentRow.Index).Value)
                            .Text = DataGridView1.Item("priceunitcol", DataGridView1.CurrentRow.Index).Value
                        End With
                    End If

                    ComboBoxEdit2.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    ComboBoxEdit2.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    ComboBoxEdit2.Visible = True
                    ComboBoxEdit2.Focus()
                End If

            End If
        End With
    End Sub
    ''' <summary>
    ''' Runs on every change of the current cell, including the ones the key handlers below make by
    ''' setting CurrentCell; that is how the next editor opens on its own after a lookup pick.
    ''' </summary>
    Private Sub DataGridView1_CellEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEnter
        If GridDataLoad = True Then Exit Sub
        With DataGridView1
            If e.RowIndex >= 0 Then

                If .Item("unittypecol", e.RowIndex).Value = "Single" AndAlso (e.ColumnIndex = 4 Or e.ColumnIndex = 6) Then Exit Sub

                If e.ColumnIndex = 1 Then
                    TextEdit5.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit5.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit5.Visible = True
                    TextEdit5.Focus()
                End If

                If e.ColumnIndex = 2 Then
                    TextEdit6.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit6.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit6.Visible = True
                    TextEdit6.Focus()
                End If

                If e.ColumnIndex = 3 Then
                    TextEdit7.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit7.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit7.Visible = True
                    TextEdit7.Focus()
                End If

                If e.ColumnIndex = 4 Then
                    If KitID = 0 Then
                        With ComboBoxEdit1
                            .Properties.Items.Clear()
                            .Properties.Items.Add(DataGridView1.Item("mainunitcol", DataGridView1.CurrentRow.Index).Value)
                            .Properties.Items.Add(DataGridView1.Item("innerunitcol", DataGridView1.CurrentRow.Index).Value)
                            .Text = DataGridView1.Item("purpercol", DataGridView1.CurrentRow.Index).Value
                        End With
                    ElseIf KitID > 0 Then
                        With ComboBoxEdit1
                            .Properties.Items.Clear()
                            .Properties.Items.Add(DataGridView1.Item("mainunitcol", DataGridView1.CurrentRow.Index).Value)
                            .Properties.Items.Add(DataGridView1.Item("innerunitcol", DataGridView1.CurrentRow.Index).Value)
                            .Text = DataGridView1.Item("qtyunitcol", DataGridView1.CurrentRow.Index).Value
                        End With
                    End If

                    ComboBoxEdit1.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    ComboBoxEdit1.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    ComboBoxEdit1.Visible = True
                    ComboBoxEdit1.Focus()
                End If

                If e.ColumnIndex = 5 Then
                    TextEdit8.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit8.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit8.Visible = True
                    TextEdit8.Focus()
                End If

                If e.ColumnIndex = 6 Then
                    If KitID = 0 Then
                        With ComboBoxEdit2
                            .Properties.Items.Clear()
                            .Properties.Items.Add(DataGridView1.Item("mainunitcol", DataGridView1.CurrentRow.Index).Value)
                            .Properties.Items.Add(DataGridView1.Item("innerunitcol", DataGridView1.CurrentRow.Index).Value)
                            .Text = DataGridView1.Item("purpercol", DataGridView1.CurrentRow.Index).Value
                        End With
                    ElseIf KitID > 0 Then
                        With ComboBoxEdit2
                            .Properties.Items.Clear()
                            .Properties.Items.Add(DataGridView1.Item("mainunitcol", DataGridView1.CurrentRow.Index).Value)
                            .Properties.Items.Add(DataGridView1.Item("innerunitcol", DataGridView1.CurrentRow.Index).Value)
                            .Text = DataGridView1.Item("priceunitcol", DataGridView1.CurrentRow.Index).Value
                        End With
                    End If

                    ComboBoxEdit2.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    ComboBoxEdit2.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    ComboBoxEdit2.Visible = True
                    ComboBoxEdit2.Focus()
                End If

            End If
        End With
    End Sub

    ''' <summary>
    ''' Commits an overlay editor. If the editor over the column being left is visible, its text is
    ''' written into that cell and the editor is hidden. A cell left without its editor ever
    ''' opening, such as a unit column on a Single row, keeps its value.
    ''' </summary>
    Private Sub DataGridView1_CellLeave(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellLeave
        With DataGridView1
            If e.ColumnIndex = 1 Then
                If TextEdit5.Visible = True Then
                    .Item(e.ColumnIndex, e.RowIndex).Value = TextEdit5.Text
                    TextEdit5.Visible = False
                Else
                    ' Exit Sub skips the remaining column tests; since at most one column test can
                    ' match, this has the same effect as falling through.
                    Exit Sub
                End If
            End If
            If e.ColumnIndex = 2 Then
                If TextEdit6.Visible = True Then
                    .Item(e.ColumnIndex, e.RowIndex).Value = TextEdit6.Text
                    TextEdit6.Visible = False
                Else
                    Exit Sub
                End If
            End If
            If e.ColumnIndex = 3 Then
                If TextEdit7.Visible = True Then
                    .Item(e.ColumnIndex, e.RowIndex).Value = TextEdit7.Text
                    TextEdit7.Visible = False
                Else
                    Exit Sub
                End If
            End If
            If e.ColumnIndex = 4 Then
                If ComboBoxEdit1.Visible = True Then
                    .Item(e.ColumnIndex, e.RowIndex).Value = ComboBoxEdit1.Text
                    ComboBoxEdit1.Visible = False
                Else
                    Exit Sub
                End If
            End If
            If e.ColumnIndex = 5 Then
                If TextEdit8.Visible = True Then
                    .Item(e.ColumnIndex, e.RowIndex).Value = TextEdit8.Text
                    TextEdit8.Visible = False
                Else
                    Exit Sub
                End If
            End If
            If e.ColumnIndex = 6 Then
                If ComboBoxEdit2.Visible = True Then
                    .Item(e.ColumnIndex, e.RowIndex).Value = ComboBoxEdit2.Text
                    ComboBoxEdit2.Visible = False
                Else
                    Exit Sub
                End If
            End If

        End With
    End Sub

    ''' <summary>
    ''' Removes the row that holds the current cell, so a current row must exist. The menu is shown
    ''' by the right-click handler for column 0 below.
    ''' </summary>
    Private Sub DeleteCurrentRowToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DeleteCurrentRowToolStripMenuItem.Click
        With DataGridView1
            .Rows.RemoveAt(.CurrentRow.Index)
        End With
    End Sub

    Private Sub DataGridView1_CellMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DataGridView1.CellMouseClick
        If e.ColumnIndex = 0 Then
            If e.Button = Windows.Forms.MouseButtons.Right Then
                ' e.X and e.Y are relative to the cell, so adding the cell's display origin gives
                ' the point in grid coordinates that Show expects with DataGridView1 as the owner.
                ' For example, a click at 10,5 inside a cell at (0, 44) shows the menu at (10,
                ' 49).
                Me.ContextMenuStrip1.Show(DataGridView1, New Point(DataGridView1.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + e.X, DataGridView1.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + e.Y))
            End If
        End If
    End Sub

    ''' <summary>
    ''' Every text change requeries the ItemMaster table for the company and the current accounting
    ''' year. Blank text loads the unfiltered code list; anything else goes untrimmed to
    ''' FillByItemCodeLike. Assigning TextEdit5.Text from the key handlers also lands here. Fill
    ''' errors are shown in a message box and not rethrown.
    ''' </summary>
    Private Sub TextEdit5_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit5.TextChanged
        If Trim(TextEdit5.Text) = "" Then
            Try
                Me.TAItemMaster.FillByItemCode(Me.EasyaccountDataSet.ItemMaster, GeneralSetting.MyCompanyID, CompSetModule.CurAcYear)
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        Else
            Try
                Me.TAItemMaster.FillByItemCodeLike(Me.EasyaccountDataSet.ItemMaster, GeneralSetting.MyCompanyID, CompSetModule.CurAcYear, TextEdit5.Text)
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        End If

    End Sub

    Private Sub TextEdit5_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit5.KeyDown
        ' Up or Down hands focus to the lookup grid only when the last fill returned rows. GridPos
        ' 1 tells ItemMasterDataGridView_KeyDown that the pick belongs to the code editor.
        If e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down Then
            If ItemMasterDataGridView.RowCount > 0 Then
                ItemMasterDataGridView.Focus()
                GridPos = 1
            Else
                TextEdit5.Focus()
            End If
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' An empty code is accepted and focus moves straight to the name cell. Enter or Tab
            ' also stops Timer1 and hides the status prompt on both accepting paths.
            If Trim(TextEdit5.Text) = "" Then
                With DataGridView1
                    .CurrentCell = .Item("itemnamecol", .CurrentRow.Index)
                End With
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
            Else
                If ItemMasterDataGridView.RowCount > 0 Then
                    With DataGridView1
                        ' With matches present, the code of the lookup grid's current row replaces
                        ' the typed text even if the user never moved into the lookup, so a
                        ' partial code is completed to that row's code. The text must be set
                        ' before CurrentCell moves, because the move raises CellLeave, which
                        ' copies TextEdit5.Text into the cell being left.
                        TextEdit5.Text = ItemMasterDataGridView.Item("itemcodecol1", ItemMasterDataGridView.CurrentRow.Index).Value
                        .CurrentCell = .Item("itemnamecol", .CurrentRow.Index)
                        Timer1.Enabled = False
                        ToolStripStatusLabel1.Visible = False
                    End With
                Else
                    ' When nothing matches, a prompt appears in the status label and Timer1
                    ' starts. Clearing the text then refills the full code list through
                    ' TextChanged before focus returns to the editor.
                    ToolStripStatusLabel1.Text = "Please Select ITEM/GROUP CODE..!!"
                    Timer1.Enabled = True
                    MsgBox("Please Select ITEM/GROUP CODE..!!", MsgBoxStyle.Information, "ITEM/GROUP CODE..?!")
                    TextEdit5.Text = ""
                    TextEdit5.Focus()
                End If
            End If
        End If
    End Sub

    Private Sub ItemMasterDataGridView_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ItemMasterDataGridView.KeyDown
        ' Enter or Tab in the lookup grid completes a pick, and nothing happens without a current
        ' row. GridPos decides whether the pick fills the code editor (1) or the name fields (2).
        If (e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab) AndAlso ItemMasterDataGridView.CurrentRow IsNot Nothing Then
            ' A code pick has the same effect as pressing Enter in TextEdit5 while matches exist.
            ' The lookup grid stays visible on this path.
            If GridPos = 1 Then
                With DataGridView1
                    TextEdit5.Text = ItemMasterDataGridView.Item("itemcodecol1", ItemMasterDataGridView.CurrentRow.Index).Value
                    .CurrentCell = .Item("itemnamecol", .CurrentRow.Index)
                    Timer1.Enabled = False
                    ToolStripStatusLabel1.Visible = False
                End With
            End If
            If GridPos = 2 Then
                With DataGridView1
                    ' The code cell is written before TextEdit6.Text changes, so the TextChanged
                    ' lookup that the next line triggers is already restricted to this code.
                    .Item("itemcodecol", .CurrentRow.Index).Value = ItemMasterDataGridView.Item("itemcodecol1", ItemMasterDataGridView.CurrentRow.Index).Value
                    ' The name goes into TextEdit6 and not into the cell. CellLeave copies it into
                    ' the cell when CurrentCell moves to qtycol at the end.
                    TextEdit6.Text = ItemMasterDataGridView.Item("itemnamecol1", ItemMasterDataGridView.CurrentRow.Index).Value
                    .Item("itemidcol", .CurrentRow.Index).Value = ItemMasterDataGridView.Item("itemidcol1", ItemMasterDataGridView.CurrentRow.Index).Value

                    Dim strcon As String = ConfigurationManager.AppSettings("MyConnectionString")
                    Using ConMain As New SqlClient.SqlConnection(strcon)
                        ConMain.Open()
                        ' The query matches on item id, trimmed name and company together. If no
                        ' row matches, the unit columns and prices stay as they were, but focus
                        ' still moves to qtycol.
                        Dim StrQry1 As String = "SELECT purchaserate, mainunit, innerunit, unitnos, unittype, decimal, purper FROM itemmaster WHERE itemid=@itemid and itemname=@itemname and compid=@compid"
                        Dim CMD As New SqlClient.SqlCommand(StrQry1, ConMain)
                        CMD.Parameters.AddWithValue("@itemid", .Item("itemidcol", .CurrentRow.Index).Value)
                        CMD.Parameters.AddWithValue("@itemname", Trim(TextEdit6.Text))
                        CMD.Parameters.AddWithValue("@compid", GeneralSetting.MyCompanyID)
                        Dim DR As SqlDataReader = CMD.ExecuteReader
                        If DR.HasRows = True Then
                            DR.Read()
                            .Item("mainunitcol", .CurrentRow.Index).Value = DR("mainunit")
                            .Item("innerunitcol", .CurrentRow.Index).Value = DR("innerunit")
                            .Item("unitnoscol", .CurrentRow.Index).Value = DR("unitnos")
                            .Item("unittypecol", .CurrentRow.Index).Value = DR("unittype")
                            .Item("decimalcol", .CurrentRow.Index).Value = DR("decimal")
                            .Item("purpercol", .CurrentRow.Index).Value = DR("purper")
                            ' Both the quantity unit and the price unit start as the item's purper
                            ' value. The combos on columns 4 and 6 later offer the main and inner
                            ' units as alternatives.
                            .Item("qtyunitcol", .CurrentRow.Index).Value = DR("purper")
                            .Item("priceunitcol", .CurrentRow.Index).Value = DR("purper")

                            ' TextEdit7's mask follows the item's decimal count, while TextEdit8
                            ' is fixed at 2. Both masks are built by CurBalance.TextMask.
                            TextEdit7.Properties.Mask.EditMask = CurBalance.TextMask(DR("decimal"))
                            TextEdit8.Properties.Mask.EditMask = CurBalance.TextMask(2)

                            ' Quantity, price and amount are reset only when the picked item
                            ' differs from olditemidcol, so picking the same item again keeps what
                            ' was entered. For example, olditemidcol 5 and a new itemidcol 7 give
                            ' qty 0, amount 0 and a price from purchaserate formatted with
                            ' CSGenDecNos; with both at 7, nothing is reset.
                            If .Item("olditemidcol", .CurrentRow.Index).Value <> .Item("itemidcol", .CurrentRow.Index).Value Then
                                .Item("qtycol", .CurrentRow.Index).Value = 0
                                .Item("pricecol", .CurrentRow.Index).Value = Format(DR("purchaserate"), CSGenDecNos)
                                .Item("amountcol", .CurrentRow.Index).Value = 0
                            End If

                        End If
                    End Using

                    ' Moving to qtycol raises CellLeave on the name cell, which commits TextEdit6,
                    ' and then CellEnter on qtycol, which opens that column's editor if qtycol is
                    ' one of columns 1 to 6.
                    .CurrentCell = .Item("qtycol", .CurrentRow.Index)
                    Timer1.Enabled = False
                    ToolStripStatusLabel1.Visible = False
                    ' Only the name path hides the lookup grid here.
                    ItemMasterDataGridView.Visible = False
                End With
            End If
        End If
    End Sub

    ''' <summary>
    ''' The name lookup depends on the row's code cell. With no code, names are searched across the
    ''' company and year, and blank text loads them all. With a code, the search is limited to that
    ''' code, and non-blank text narrows it further by name.
    ''' </summary>
    Private Sub TextEdit6_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit6.TextChanged
        With DataGridView1
            ' The code cell is trimmed before the blank test, so a code made only of spaces counts
            ' as no code.
            If Trim(.Item("itemcodecol", .CurrentRow.Index).Value) = "" Then
                If Trim(TextEdit6.Text) = "" Then
                    Try
                        Me.TAItemMaster.FillByItemName(Me.EasyaccountDataSet.ItemMaster, GeneralSetting.MyCompanyID, CompSetModule.CurAcYear)
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try
                Else
                    Try
                        Me.TAItemMaster.FillByItemNameLike(Me.EasyaccountDataSet.ItemMaster, GeneralSetting.MyCompanyID, CompSetModule.CurAcYear, TextEdit6.Text)
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try
                End If
            Else
                If Trim(TextEdit6.Text) = "" Then
                    Try
                        ' In the code-restricted fills the code argument comes before CurAcYear,
                        ' while the name-only fills take the year directly after the company.
                        Me.TAItemMaster.FillByItemCodeName(Me.EasyaccountDataSet.ItemMaster, GeneralSetting.MyCompanyID, .Item("Itemcodecol", .CurrentRow.Index).Value, CompSetModule.CurAcYear)
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try
                Else
                    Try
                        ' Errors are shown and not rethrown, as in the code lookup, so a failed
                        ' fill does not stop typing.
                        Me.TAItemMaster.FillByItemCodeNameLike(Me.EasyaccountDataSet.ItemMaster, GeneralSetting.MyCompanyID, .Item("itemcodecol", .CurrentRow.Index).Value, CompSetModule.CurAcYear, TextEdit6.Text)
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try
                End If
            End If
        End With
    End Sub

End Class
