' Drives in-place editing of the purchase return item grid: on cell entry a DevExpress editor is
' laid over the cell, loaded with the cell's value and focused, and on cell leave its text is
' written back and the editor hidden. Each editor serves one column, so its Visible flag is the
' state the two grid handlers share, marking a pending edit. The item code editor also feeds a
' lookup list as the user types. It draws from the item master when DGVBills is empty and from the
' supplier's purchase bill lines otherwise. A separate routine sets column widths and shows or
' hides the free-quantity column.
Imports DevExpress.XtraNavBar
Imports DevExpress.XtraEditors

Partial Public Class PurchaseReturn
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Opens the editor that belongs to the entered column. Columns 1-3, 5, 6 and 8 get a text
    ''' editor and columns 4 and 7 get a unit combo box. Later, CellLeave reads the same editor
    ''' back.
    ''' </summary>
    Private Sub DataGridView1_CellEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEnter
        ' While the grid is loading, entering cells shows no editor, so CellLeave later finds the
        ' editor hidden and writes nothing back.
        If DGVLoad = True Then Exit Sub
        With DataGridView1
            ' A negative row index is the header row, which has no cell to edit.
            If e.RowIndex >= 0 Then

                ' Items with a single unit have nothing to choose in the two unit columns (4 and
                ' 7), so no combo box opens and the cell keeps its value.
                If .Item("unittypecol", e.RowIndex).Value = "Single" AndAlso (e.ColumnIndex = 4 Or _
                e.ColumnIndex = 7) Then
                    Exit Sub
                End If
                If e.ColumnIndex = 1 Then

                    ' Setting the text here raises TextEdit18's TextChanged when the text actually
                    ' changes, which runs the item lookup once before Focus below runs it again
                    ' through GotFocus.
                    TextEdit18.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    ' The cell rectangle is relative to the grid, so adding the grid's Left and
                    ' Top moves it into the grid's container coordinates; e.g. a cell at (40, 22)
                    ' in a grid placed at (10, 100) puts the editor at (50, 122). Passing False
                    ' asks for the full cell even when part of it is scrolled out of view.
                    TextEdit18.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + _
                    .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + _
                    .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit18.Visible = True
                    TextEdit18.Focus()
                End If
                If e.ColumnIndex = 2 Then
                    TextEdit19.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit19.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + _
                    .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + _
                    .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit19.Visible = True
                    TextEdit19.Focus()
                End If
                If e.ColumnIndex = 3 Then
                    TextEdit20.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit20.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + _
                    .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + _
                    .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit20.Visible = True
                    TextEdit20.Focus()
                End If

                If e.ColumnIndex = 4 Then
                    ' The drop-down always offers the current row's main unit and inner unit.
                    ' modkey only picks which column seeds the text: purpercol for 1 and
                    ' qtyunitcol for 2. Any other modkey leaves the items from the previously
                    ' edited row in the list.
                    If modkey = 1 Then
                        With ComboBoxEdit4
                            .Properties.Items.Clear()
                            .Properties.Items.Add(DataGridView1.Item("mainunitcol", DataGridView1.CurrentRow.Index).Value)
                            .Properties.Items.Add(DataGridView1.Item("innerunitcol", DataGridView1.CurrentRow.Index).Value)
                            .Text = DataGridView1.Item("purpercol", DataGridView1.CurrentRow.Index).Value
                        End With

                    ElseIf modkey = 2 Then
                        With ComboBoxEdit4
                            .Properties.Items.Clear()
                            .Properties.Items.Add(DataGridView1.Item("mainunitcol", DataGridView1.CurrentRow.Index).Value)
                            .Properties.Items.Add(DataGridView1.Item("innerunitcol", DataGridView1.CurrentRow.Index).Value)
                            .Text = DataGridView1.Item("qtyunitcol", DataGridView1.CurrentRow.Index).Value
                        End With
                    End If

                    ' Whatever text the modkey branch set, the cell's own value is what the editor
                    ' finally shows.
                    ComboBoxEdit4.Text = .Item(e.ColumnIndex, e.RowIndex).Value

                    ComboBoxEdit4.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + _
                    .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + _
                    .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    ComboBoxEdit4.Visible = True
                    ComboBoxEdit4.Focus()
                End If

                If e.ColumnIndex = 5 Then
                    TextEdit21.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit21.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + _
                    .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + _
                    .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit21.Visible = True
                    TextEdit21.Focus()
                End If
                If e.ColumnIndex = 6 Then
                    TextEdit22.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit22.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + _
                    .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + _
                    .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit22.Visible = True
                    TextEdit22.Focus()
                End If
                If e.ColumnIndex = 7 Then
                    ' Works like column 4, except that with modkey 2 the price unit column seeds
                    ' the text instead of the quantity unit column.
                    If modkey = 1 Then
                        With ComboBoxEdit5
                            .Properties.Items.Clear()
                            .Properties.Items.Add(DataGridView1.Item("mainunitcol", DataGridView1.CurrentRow.Index).Value)
                            .Properties.Items.Add(DataGridView1.Item("innerunitcol", DataGridView1.CurrentRow.Index).Value)
                            .Text = DataGridView1.Item("purpercol", DataGridView1.CurrentRow.Index).Value
                        End With

                    ElseIf modkey = 2 Then
                        With ComboBoxEdit5
                            .Properties.Items.Clear()
                            .Properties.Items.Add(DataGridView1.Item("mainunitcol", DataGridView1.CurrentRow.Index).Value)
                            .Properties.Items.Add(DataGridView1.Item("innerunitcol", DataGridView1.CurrentRow.Index).Value)
                            .Text = DataGridView1.Item("priceunitcol", DataGridView1.CurrentRow.Index).Value
                        End With
                    End If

                    ComboBoxEdit5.Text = .Item(e.ColumnIndex, e.RowIndex).Value

                    ComboBoxEdit5.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + _
                    .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + _
                    .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    ComboBoxEdit5.Visible = True
                    ComboBoxEdit5.Focus()
                End If
                If e.ColumnIndex = 8 Then
                    TextEdit23.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit23.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + _
                    .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + _
                    .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit23.Visible = True
                    TextEdit23.Focus()
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Commits the open editor's text to the cell that was just left and hides the editor, closing
    ''' the edit CellEnter opened.
    ''' </summary>
    Private Sub DataGridView1_CellLeave(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellLeave
        With DataGridView1
            If e.ColumnIndex = 1 Then
                ' A hidden editor means CellEnter skipped this cell (grid loading, single-unit
                ' item) or the edit was already committed, so the cell keeps its value. Exiting
                ' the whole Sub is harmless because only one column branch can match.
                If TextEdit18.Visible = False Then Exit Sub
                .Item(e.ColumnIndex, e.RowIndex).Value = TextEdit18.Text
                TextEdit18.Visible = False
            End If
            If e.ColumnIndex = 2 Then
                If TextEdit19.Visible = False Then Exit Sub
                .Item(e.ColumnIndex, e.RowIndex).Value = TextEdit19.Text
                TextEdit19.Visible = False
            End If
            If e.ColumnIndex = 3 Then
                If TextEdit20.Visible = False Then Exit Sub
                .Item(e.ColumnIndex, e.RowIndex).Value = TextEdit20.Text
                TextEdit20.Visible = False
            End If

            If e.ColumnIndex = 4 Then
                If ComboBoxEdit4.Visible = False Then Exit Sub
                ' The unit is stored as the combo box's text, not as an index into its items.
                .Item(e.ColumnIndex, e.RowIndex).Value = ComboBoxEdit4.Text
                ComboBoxEdit4.Visible = False
            End If
            If e.ColumnIndex = 5 Then
                If TextEdit21.Visible = False Then Exit Sub
                .Item(e.ColumnIndex, e.RowIndex).Value = TextEdit21.Text
                TextEdit21.Visible = False
            End If
            If e.ColumnIndex = 6 Then
                If TextEdit22.Visible = False Then Exit Sub
                .Item(e.ColumnIndex, e.RowIndex).Value = TextEdit22.Text
                TextEdit22.Visible = False
            End If
            If e.ColumnIndex = 7 Then
                If ComboBoxEdit5.Visible = False Then Exit Sub
                .Item(e.ColumnIndex, e.RowIndex).Value = ComboBoxEdit5.Text
                ComboBoxEdit5.Visible = False
            End If
            If e.ColumnIndex = 8 Then
                If TextEdit23.Visible = False Then Exit Sub
                .Item(e.ColumnIndex, e.RowIndex).Value = TextEdit23.Text
                TextEdit23.Visible = False
            End If
        End With

    End Sub
    ''' <summary>
    ''' Sets the grid layout for the dealer option. With the option on, the free column appears 60
    ''' wide and the item code and name columns each shrink by 30. Both layouts therefore add up to
    ''' 845: 100+200+75+80+60+75+80+75+100 against 130+230+75+80+75+80+75+100. Returns Nothing, so
    ''' callers get no result.
    ''' </summary>
    Private Function LoadPurGridColsType()

        If CSInvUseDealerOpt = True Then

            With DataGridView1

                .Columns("itemcodecol").Width = 100
                .Columns("itemnamecol").Width = 200
                .Columns("qtycol").Width = 75
                .Columns("qtyunitcol").Width = 80
                .Columns("freecol").Visible = True
                .Columns("freecol").Width = 60
                .Columns("pricecol").Width = 75
                .Columns("priceunitcol").Width = 80
                .Columns("discol").Width = 75
                .Columns("amountcol").Width = 100
            End With
        Else
            With DataGridView1
                .Columns("itemcodecol").Width = 130
                .Columns("itemnamecol").Width = 230
                .Columns("qtycol").Width = 75
                .Columns("qtyunitcol").Width = 80
                .Columns("freecol").Visible = False
                .Columns("pricecol").Width = 75
                .Columns("priceunitcol").Width = 80
                .Columns("discol").Width = 75
                .Columns("amountcol").Width = 100
            End With
        End If


        Return Nothing
    End Function
    ''' <summary>
    ''' Loads the lookup list behind the item code editor when it takes focus. When DGVBills has
    ''' rows, the source switches from the item master to the purchase bill lines.
    ''' </summary>
    Private Sub TextEdit18_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit18.GotFocus
        If DGVBills.RowCount <= 0 Then
            DGVItemMaster.Visible = True

            ' With the item filter on, the item master query also takes the ComboBoxEdit12 text
            ' and the fixed name "Purchase Return" as arguments.
            If CSUseItemFilter = False Then
                ' A blank or whitespace-only code loads every item for the company and year.
                ' Otherwise the Like query gets the text as typed, not trimmed.
                If Trim(TextEdit18.Text) = "" Then
                    Try
                        Me.TAItemMaster.FillByItemCode(Me.EasyaccountDataSet.ItemMaster, _
                        GeneralSetting.MyCompanyID, CurAcYear)
                    Catch ex As System.Exception
                        ' A failed fill is only shown in a message box and not rethrown, so focus
                        ' handling and typing carry on.
                        System.Windows.Forms.MessageBox.Show(ex.Message)
                    End Try
                Else
                    Try
                        TAItemMaster.FillByItemCodeLike(EasyaccountDataSet.ItemMaster, GeneralSetting.MyCompanyID, CurAcYear, _
                        TextEdit18.Text)
                    Catch ex As System.Exception
                        System.Windows.Forms.MessageBox.Show(ex.Message)
                    End Try
                End If
            Else

                If Trim(TextEdit18.Text) = "" Then
                    Try
                        Me.TAItemMaster.FillByFItemCode(Me.EasyaccountDataSet.ItemMaster, _
                        GeneralSetting.MyCompanyID, CurAcYear, _
                        ComboBoxEdit12.Text, "Purchase Return")
                    Catch ex As System.Exception
                        System.Windows.Forms.MessageBox.Show(ex.Message)
                    End Try
                Else
                    Try
                        TAItemMaster.FillByFItemCodeLike(EasyaccountDataSet.ItemMaster, GeneralSetting.MyCompanyID, CurAcYear, _
                        TextEdit18.Text, ComboBoxEdit12.Text, "Purchase Return")
                    Catch ex As System.Exception
                        System.Windows.Forms.MessageBox.Show(ex.Message)
                    End Try
                End If
            End If

        Else
            ' SupplierID is passed as a filter, so only that supplier's purchase bill lines are
            ' listed, narrowed by the typed code when there is one.
            DGVPurBillDetail.Visible = True
            If Trim(TextEdit18.Text) = "" Then
                Try
                    TAPurBillDetail.FillByItemCode(EasyaccountDataSet1.PurBillDetail, _
                    GeneralSetting.MyCompanyID, CurAcYear, SupplierID)
                Catch ex As System.Exception
                    System.Windows.Forms.MessageBox.Show(ex.Message)
                End Try
            Else
                Try
                    TAPurBillDetail.FillByItemCodeLike(EasyaccountDataSet1.PurBillDetail, _
                    GeneralSetting.MyCompanyID, CurAcYear, _
                    SupplierID, TextEdit18.Text)
                Catch ex As System.Exception
                    System.Windows.Forms.MessageBox.Show(ex.Message)
                End Try
            End If
        End If

    End Sub
    ''' <summary>
    ''' Repeats the GotFocus lookup on every text change so the list narrows as each character is
    ''' typed, issuing one query per change. The two handlers hold the same branches, so a change to
    ''' the data source or the filters has to be made in both.
    ''' </summary>
    Private Sub TextEdit18_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit18.TextChanged

        ' The same switch as in GotFocus: an empty DGVBills means no bill is being returned
        ' against, so items come from the item master.
        If DGVBills.RowCount <= 0 Then
            DGVItemMaster.Visible = True

            If CSUseItemFilter = False Then
                If Trim(TextEdit18.Text) = "" Then
                    Try
                        Me.TAItemMaster.FillByItemCode(Me.EasyaccountDataSet.ItemMaster, _
                        GeneralSetting.MyCompanyID, CurAcYear)
                    Catch ex As System.Exception
                        System.Windows.Forms.MessageBox.Show(ex.Message)
                    End Try
                Else
                    Try
                        TAItemMaster.FillByItemCodeLike(EasyaccountDataSet.ItemMaster, GeneralSetting.MyCompanyID, CurAcYear, _
                        TextEdit18.Text)
                    Catch ex As System.Exception
                        System.Windows.Forms.MessageBox.Show(ex.Message)
                    End Try
                End If
            Else
                If Trim(TextEdit18.Text) = "" Then
                    Try
                        Me.TAItemMaster.FillByFItemCode(Me.EasyaccountDataSet.ItemMaster, _
                        GeneralSetting.MyCompanyID, CurAcYear, _
                        ComboBoxEdit12.Text, "Purchase Return")
                    Catch ex As System.Exception
                        System.Windows.Forms.MessageBox.Show(ex.Message)
                    End Try
                Else
                    Try
                        TAItemMaster.FillByFItemCodeLike(EasyaccountDataSet.ItemMaster, GeneralSetting.MyCompanyID, CurAcYear, _
                        TextEdit18.Text, ComboBoxEdit12.Text, "Purchase Return")
                    Catch ex As System.Exception
                        System.Windows.Forms.MessageBox.Show(ex.Message)
                    End Try
                End If
            End If

        Else
            ' With bills listed, typing searches only the purchase bill lines of SupplierID.
            DGVPurBillDetail.Visible = True
            If Trim(TextEdit18.Text) = "" Then
                Try
                    TAPurBillDetail.FillByItemCode(EasyaccountDataSet1.PurBillDetail, _
                    GeneralSetting.MyCompanyID, CurAcYear, SupplierID)
                Catch ex As System.Exception
                    System.Windows.Forms.MessageBox.Show(ex.Message)
                End Try
            Else
                Try
                    TAPurBillDetail.FillByItemCodeLike(EasyaccountDataSet1.PurBillDetail, _
                    GeneralSetting.MyCompanyID, CurAcYear, _
                    SupplierID, TextEdit18.Text)
                Catch ex As System.Exception
                    System.Windows.Forms.MessageBox.Show(ex.Message)
                End Try
            End If
        End If
    End Sub

End Class
