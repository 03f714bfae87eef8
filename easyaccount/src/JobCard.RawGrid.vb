' Gives the raw material grid DGVRaw in-place editing by laying a separate editor over the active
' cell. TextEdit10, TextEdit22, TextEdit7 and TextEdit23 serve columns 1 to 4, and ComboBoxEdit6
' serves the unit in column 5. CellClick and CellEnter fill, place and focus the editor, and
' CellLeave writes its text back into the cell and hides it, so an editor being visible is what
' marks an edit as still open. The item code and item name editors also show DGVItemMaster as a
' lookup list, refilled through TAItemMaster for MyCompanyID and CurAcYear, and the filtered
' FillByF queries are used when CSUseItemFilter is set. While DataLoad is true, no editor is
' opened, so loading rows into the grid leaves the editors hidden.
Partial Public Class JobCard
    Inherits DevExpress.XtraEditors.XtraForm

#Region "RAW MATERIAL GRID EVENT"
    ''' <summary>
    ''' Has the same body as DGVRaw_CellClick's partner DGVRaw_CellEnter, so clicking a cell that is
    ''' already current, which raises no CellEnter, still opens its editor.
    ''' </summary>
    Private Sub DGVRaw_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVRaw.CellClick
        ' Returns at once while DataLoad is set, so filling the grid from code does not pop up
        ' editors.
        If DataLoad Then Exit Sub
        With DGVRaw
            ' Header clicks arrive with RowIndex -1 and must be skipped before any row is read.
            If e.RowIndex >= 0 Then
                ' Rows whose unittypecol2 is "Single" keep their unit fixed, so column 5 gets no
                ' combo there; DGVRaw_CellLeave then also leaves that cell untouched because the
                ' combo stays hidden.
                If .Item("unittypecol2", e.RowIndex).Value = "Single" AndAlso e.ColumnIndex = 5 Then Exit Sub
                If e.ColumnIndex = 1 Then
                    ' Setting the text can raise TextEdit10_TextChanged, which refills the item
                    ' list from the cell's current code before the editor gets focus.
                    TextEdit10.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    ' GetCellDisplayRectangle is relative to the grid, so the grid's Left and Top
                    ' are added to move it into the parent's coordinates; a cell at (120, 40) in a
                    ' grid at (10, 200) puts the editor at (130, 240). The size is taken from
                    ' CurrentCell, which matches the clicked cell only when that cell has become
                    ' current.
                    TextEdit10.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit10.Visible = True
                    TextEdit10.Focus()
                End If
                If e.ColumnIndex = 2 Then
                    TextEdit22.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit22.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit22.Visible = True
                    TextEdit22.Focus()
                End If
                If e.ColumnIndex = 3 Then
                    TextEdit7.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit7.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit7.Visible = True
                    TextEdit7.Focus()
                End If
                If e.ColumnIndex = 4 Then
                    TextEdit23.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit23.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit23.Visible = True
                    TextEdit23.Focus()
                End If
                If e.ColumnIndex = 5 Then
                    ' A new job card (JobCardID 0) defaults to the item's main unit, while a saved
                    ' one (JobCardID above 0) defaults to its stored qtyunitcol2. In both cases
                    ' the list holds two entries, main unit then inner unit. A negative JobCardID
                    ' matches neither branch and leaves the combo's items and text from the
                    ' previous cell.
                    If JobCardID = 0 Then
                        With ComboBoxEdit6
                            .Properties.Items.Clear()
                            .Properties.Items.Add(DGVRaw.Item("mainunitcol2", DGVRaw.CurrentRow.Index).Value)
                            .Properties.Items.Add(DGVRaw.Item("innerunitcol2", DGVRaw.CurrentRow.Index).Value)
                            .Text = DGVRaw.Item("mainunitcol2", DGVRaw.CurrentRow.Index).Value
                        End With
                    ElseIf JobCardID > 0 Then
                        With ComboBoxEdit6
                            .Properties.Items.Clear()
                            .Properties.Items.Add(DGVRaw.Item("mainunitcol2", DGVRaw.CurrentRow.Index).Value)
                            .Properties.Items.Add(DGVRaw.Item("innerunitcol2", DGVRaw.CurrentRow.Index).Value)
                            .Text = DGVRaw.Item("qtyunitcol2", DGVRaw.CurrentRow.Index).Value
                        End With
                    End If
                    ' The editor finally shows the cell's own value when it has one.
                    If Trim(.Item(e.ColumnIndex, e.RowIndex).Value & "") <> "" Then ComboBoxEdit6.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    ' The combo is placed with the same grid-to-parent offset as the text editors.
                    ComboBoxEdit6.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    ComboBoxEdit6.Visible = True
                    ComboBoxEdit6.Focus()
                End If
            End If
        End With
    End Sub
    ''' <summary>
    ''' Opens the editor for the cell that becomes current by keyboard or code, for instance the
    ''' CurrentCell assignments in TextEdit10_KeyDown. The steps and rules are those of
    ''' DGVRaw_CellClick.
    ''' </summary>
    Private Sub DGVRaw_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVRaw.CellEnter
        If DataLoad Then Exit Sub
        With DGVRaw
            If e.RowIndex >= 0 Then
                ' Like the click handler, a "Single" unit row gets no unit editor.
                If .Item("unittypecol2", e.RowIndex).Value = "Single" AndAlso e.ColumnIndex = 5 Then Exit Sub
                If e.ColumnIndex = 1 Then
                    TextEdit10.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit10.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit10.Visible = True
                    TextEdit10.Focus()
                End If
                If e.ColumnIndex = 2 Then
                    TextEdit22.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit22.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit22.Visible = True
                    TextEdit22.Focus()
                End If
                If e.ColumnIndex = 3 Then
                    TextEdit7.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit7.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit7.Visible = True
                    TextEdit7.Focus()
                End If
                If e.ColumnIndex = 4 Then
                    TextEdit23.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit23.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit23.Visible = True
                    TextEdit23.Focus()
                End If
                ' The unit defaults follow the JobCardID rule described in DGVRaw_CellClick.
                If e.ColumnIndex = 5 Then
                    If JobCardID = 0 Then
                        With ComboBoxEdit6
                            .Properties.Items.Clear()
                            .Properties.Items.Add(DGVRaw.Item("mainunitcol2", DGVRaw.CurrentRow.Index).Value)
                            .Properties.Items.Add(DGVRaw.Item("innerunitcol2", DGVRaw.CurrentRow.Index).Value)
                            .Text = DGVRaw.Item("mainunitcol2", DGVRaw.CurrentRow.Index).Value
                        End With
                    ElseIf JobCardID > 0 Then
                        With ComboBoxEdit6
                            .Properties.Items.Clear()
                            .Properties.Items.Add(DGVRaw.Item("mainunitcol2", DGVRaw.CurrentRow.Index).Value)
                            .Properties.Items.Add(DGVRaw.Item("innerunitcol2", DGVRaw.CurrentRow.Index).Value)
                            .Text = DGVRaw.Item("qtyunitcol2", DGVRaw.CurrentRow.Index).Value
                        End With
                    End If
                    ' Appending an empty string lets an empty cell compare as blank, so only a
                    ' real stored unit replaces the default chosen above.
                    If Trim(.Item(e.ColumnIndex, e.RowIndex).Value & "") <> "" Then ComboBoxEdit6.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    ComboBoxEdit6.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    ComboBoxEdit6.Visible = True
                    ComboBoxEdit6.Focus()
                End If
            End If
        End With
    End Sub
    ''' <summary>
    ''' Commits whichever editor belongs to the column being left and hides it. A hidden editor
    ''' means nothing was opened for this cell, for example during DataLoad or on a "Single" unit
    ''' cell, and the early exit keeps stale editor text out of the grid.
    ''' </summary>
    Private Sub DGVRaw_CellLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVRaw.CellLeave
        With DGVRaw
            If e.ColumnIndex = 1 Then
                If TextEdit10.Visible = False Then Exit Sub
                ' Fires before the grid moves on, so the value is stored in the row and column
                ' being left and not the new ones.
                .Item(e.ColumnIndex, e.RowIndex).Value = TextEdit10.Text
                TextEdit10.Visible = False
            End If
            If e.ColumnIndex = 2 Then
                If TextEdit22.Visible = False Then Exit Sub
                .Item(e.ColumnIndex, e.RowIndex).Value = TextEdit22.Text
                TextEdit22.Visible = False
            End If
            If e.ColumnIndex = 3 Then
                If TextEdit7.Visible = False Then Exit Sub
                .Item(e.ColumnIndex, e.RowIndex).Value = TextEdit7.Text
                TextEdit7.Visible = False
            End If
            If e.ColumnIndex = 4 Then
                If TextEdit23.Visible = False Then Exit Sub
                .Item(e.ColumnIndex, e.RowIndex).Value = TextEdit23.Text
                TextEdit23.Visible = False
            End If
            If e.ColumnIndex = 5 Then
                If ComboBoxEdit6.Visible = False Then Exit Sub
                ' Whatever text the combo shows becomes the unit value of the cell.
                .Item(e.ColumnIndex, e.RowIndex).Value = ComboBoxEdit6.Text
                ComboBoxEdit6.Visible = False
            End If
        End With
    End Sub
#End Region

#Region "ITEM NAME"
    ''' <summary>
    ''' Shows the lookup grid at the top of the form and fills ItemMaster by item code. An empty
    ''' editor lists every code and typed text narrows the list with the Like query. With
    ''' CSUseItemFilter set, the FillByF variants run instead, each taking "Sub Order" twice. A
    ''' failed query only shows its message, and the editor stays open.
    ''' </summary>
    Private Sub TextEdit10_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit10.GotFocus
        DGVItemMaster.Visible = True
        DGVItemMaster.Top = 4
        If CSUseItemFilter = False Then
            If Trim(TextEdit10.Text) = "" Then
                Try
                    TAItemMaster.FillByItemCode(EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear)
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            Else
                Try
                    TAItemMaster.FillByItemCodeLike(EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, TextEdit10.Text)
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
    ''' Up or Down sends focus into the lookup list only when it has rows; with an empty list focus
    ''' stays in the editor. ItemMasterGridIDX is set before the focus moves.
    ''' </summary>
    Private Sub TextEdit10_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit10.KeyDown
        If e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down Then
            If DGVItemMaster.RowCount > 0 Then
                ItemMasterGridIDX = 3
                DGVItemMaster.Focus()
            Else
                TextEdit10.Focus()
            End If
        End If
        ' Enter or Tab confirms the code. An empty editor is accepted and the cursor moves to the
        ' row's ItemNameCol2 cell. Otherwise the code of the highlighted lookup row replaces the
        ' typed text, so typing "AB" with "AB100" highlighted stores "AB100". Moving CurrentCell
        ' raises DGVRaw_CellLeave, which writes this editor's text into column 1, and then
        ' DGVRaw_CellEnter for the name cell.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If Trim(TextEdit10.Text) = "" Then
                DGVRaw.CurrentCell = DGVRaw.Item("ItemNameCol2", DGVRaw.CurrentRow.Index)
                ' Timer1 and the status label are switched off whenever a code is accepted,
                ' undoing the warning state set below.
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
            Else
                If DGVItemMaster.RowCount > 0 Then
                    TextEdit10.Text = DGVItemMaster.Item("ItemCodeCol1", DGVItemMaster.CurrentRow.Index).Value
                    DGVRaw.CurrentCell = DGVRaw.Item("ItemNameCol2", DGVRaw.CurrentRow.Index)
                    Timer1.Enabled = False
                    ToolStripStatusLabel1.Visible = False
                Else
                    TextEdit10.Text = ""
                    ToolStripStatusLabel1.Text = "Please Select ITEM CODE..!!"
                    Timer1.Enabled = True
                    MsgBox("Please Select ITEM CODE..!!", MsgBoxStyle.Information, "ITEM CODE..!?")
                    TextEdit10.Focus()
                End If
            End If
        End If
    End Sub
    Private Sub TextEdit10_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit10.KeyPress
        ' Each typed character is passed to TCase with the current text, and its result replaces
        ' the key that was pressed.
        e.KeyChar = TCase(e.KeyChar, TextEdit10.Text)
    End Sub
    ''' <summary>
    ''' Reruns the same four-way query choice as TextEdit10_GotFocus on every text change, so the
    ''' list narrows as the user types; each keystroke costs one database query. Assigning the text
    ''' in DGVRaw_CellClick, DGVRaw_CellEnter or TextEdit10_KeyDown also lands here.
    ''' </summary>
    Private Sub TextEdit10_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit10.TextChanged
        DGVItemMaster.Visible = True
        If CSUseItemFilter = False Then
            If Trim(TextEdit10.Text) = "" Then
                Try
                    TAItemMaster.FillByItemCode(EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear)
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            Else
                Try
                    TAItemMaster.FillByItemCodeLike(EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, TextEdit10.Text)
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
    ''' Fills the lookup by item name, choosing among eight queries. If the row already has an item
    ''' code, names are limited to that code; non-empty editor text narrows by name; and
    ''' CSUseItemFilter switches to the FillByF queries with the two "Sub Order" arguments.
    ''' </summary>
    Private Sub TextEdit22_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit22.GotFocus
        DGVItemMaster.Visible = True
        DGVItemMaster.Top = 4
        With DGVRaw
            If CSUseItemFilter = False Then
                ' A blank or all-space code counts as no code, so the unrestricted name search is
                ' used.
                If Trim(.Item("itemcodecol2", .CurrentRow.Index).Value) = "" Then
                    If Trim(TextEdit22.Text) = "" Then
                        Try
                            TAItemMaster.FillByItemName(EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear)
                        Catch ex As Exception
                            MessageBox.Show(ex.Message)
                        End Try
                    Else
                        Try
                            TAItemMaster.FillByItemNameLike(EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, TextEdit22.Text)
                        Catch ex As Exception
                            MessageBox.Show(ex.Message)
                        End Try
                    End If
                Else
                    If Trim(TextEdit22.Text) = "" Then
                        Try
                            ' The plain code-and-name queries take the item code before CurAcYear,
                            ' while the filtered ones at the end of this method take it after.
                            ' Each call has to keep the argument order of its own query.
                            TAItemMaster.FillByItemCodeName(EasyaccountDataSet.ItemMaster, MyCompanyID, .Item("Itemcodecol2", .CurrentRow.Index).Value, CurAcYear)
                        Catch ex As Exception
                            MessageBox.Show(ex.Message)
                        End Try
                    Else
                        Try
                            TAItemMaster.FillByItemCodeNameLike(EasyaccountDataSet.ItemMaster, MyCompanyID, .Item("itemcodecol2", .CurrentRow.Index).Value, CurAcYear, TextEdit22.Text)
                        Catch ex As Exception
                            MessageBox.Show(ex.Message)
                        End Try
                    End If
                End If
            Else
                ' Same code check as above, now choosing among the filtered queries.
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
                            ' This is the narrowest search, limited by company, year, item code,
                            ' typed name and the "Sub Order" arguments all at once.
                            TAItemMaster.FillByFItemCodeItemNameLike(EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, .Item("itemcodecol2", .CurrentRow.Index).Value, TextEdit22.Text, "Sub Order", "Sub Order")
                        Catch ex As Exception
                            MessageBox.Show(ex.Message)
                        End Try
                    End If

                End If
            End If
        End With
    End Sub
#End Region

End Class
