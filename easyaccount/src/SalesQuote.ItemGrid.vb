' Gives the sales quote item grid in-place editing. Clicking or entering a cell in columns 1 to 9
' copies the cell's value into a matching floating editor, lays the editor over the cell and
' focuses it; leaving the cell writes the editor's text back and hides it. Columns 4 and 7 get
' drop-down editors listing the row's main and inner unit, and rows whose unit type is "Single"
' get no editor there. The column 1 editor also works as a search box, refilling the ItemMaster
' table through TAItemMaster and showing DGVItemMaster. A separate routine sizes the grid columns
' for the dealer option, and the shared DGVLoad flag stops editors from opening while it is set.
Imports easydll32.NumberToText
Imports DevExpress.XtraEditors
Imports System.Drawing.Printing
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports easydll32.Acc
Imports system.data.sqlclient
Partial Public Class SalesQuote
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Opens the editor for the clicked cell. Each column from 1 to 9 has its own control
    ''' (TextEdit18 to TextEdit23, TextEdit14, ComboBoxEdit4 and ComboBoxEdit5), so at most one
    ''' branch below runs for a given click.
    ''' </summary>
    Private Sub DataGridView1_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        ' While DGVLoad is set, the grid is being filled in code, and opening editors would steal
        ' focus and overlay cells during the load.
        If DGVLoad Then Exit Sub
        With DataGridView1
            ' A header click arrives with row index -1, and .Item would throw on that row.
            If e.RowIndex < 0 Then Exit Sub
            ' A "Single" unit row has no second unit to choose, so no unit drop-down opens in
            ' column 4 or 7 and the cell stays as it is.
            If .Item("unittypecol", e.RowIndex).Value = "Single" AndAlso (e.ColumnIndex = 4 Or e.ColumnIndex = 7) Then Exit Sub
            If e.ColumnIndex = 1 Then
                TextEdit18.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                ' GetCellDisplayRectangle is measured from the grid's client area, so adding the
                ' grid's Left and Top moves it into the coordinates of the grid's parent, where
                ' the editor sits. For example, a cell at (120, 44) in a grid placed at (10, 200)
                ' puts the editor at (130, 244), sized to the current cell.
                TextEdit18.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                TextEdit18.Visible = True
                TextEdit18.Focus()
            End If
            If e.ColumnIndex = 2 Then
                TextEdit19.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                TextEdit19.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                TextEdit19.Visible = True
                TextEdit19.Focus()
            End If
            If e.ColumnIndex = 3 Then
                TextEdit20.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                TextEdit20.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                TextEdit20.Visible = True
                TextEdit20.Focus()
            End If
            If e.ColumnIndex = 4 Then
                ' The unit list always holds the row's mainunitcol and innerunitcol values. Only
                ' the first text source changes: Salespercol when SalesBillID is 0, qtyunitcol
                ' when it is positive. A negative SalesBillID runs neither branch, and the combo
                ' keeps whatever items it last held.
                If SalesBillID = 0 Then
                    With ComboBoxEdit4
                        .Properties.Items.Clear()
                        .Properties.Items.Add(DataGridView1.Item("mainunitcol", DataGridView1.CurrentRow.Index).Value)
                        .Properties.Items.Add(DataGridView1.Item("innerunitcol", DataGridView1.CurrentRow.Index).Value)
                        .Text = DataGridView1.Item("Salespercol", DataGridView1.CurrentRow.Index).Value
                    End With
                ElseIf SalesBillID > 0 Then
                    With ComboBoxEdit4
                        .Properties.Items.Clear()
                        .Properties.Items.Add(DataGridView1.Item("mainunitcol", DataGridView1.CurrentRow.Index).Value)
                        .Properties.Items.Add(DataGridView1.Item("innerunitcol", DataGridView1.CurrentRow.Index).Value)
                        .Text = DataGridView1.Item("qtyunitcol", DataGridView1.CurrentRow.Index).Value
                    End With
                End If
                ' This replaces the text chosen just above with the cell's own value, so the
                ' drop-down opens showing what the cell currently holds.
                ComboBoxEdit4.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                ComboBoxEdit4.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                ComboBoxEdit4.Visible = True
                ComboBoxEdit4.Focus()
            End If
            If e.ColumnIndex = 5 Then
                TextEdit21.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                TextEdit21.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                TextEdit21.Visible = True
                TextEdit21.Focus()
            End If
            If e.ColumnIndex = 6 Then
                TextEdit22.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                TextEdit22.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                TextEdit22.Visible = True
                TextEdit22.Focus()
            End If
            ' Mirrors column 4 but fills ComboBoxEdit5, taking priceunitcol instead of qtyunitcol
            ' when SalesBillID is positive.
            If e.ColumnIndex = 7 Then
                If SalesBillID = 0 Then
                    With ComboBoxEdit5
                        .Properties.Items.Clear()
                        .Properties.Items.Add(DataGridView1.Item("mainunitcol", DataGridView1.CurrentRow.Index).Value)
                        .Properties.Items.Add(DataGridView1.Item("innerunitcol", DataGridView1.CurrentRow.Index).Value)
                        .Text = DataGridView1.Item("Salespercol", DataGridView1.CurrentRow.Index).Value
                    End With
                ElseIf SalesBillID > 0 Then
                    With ComboBoxEdit5
                        .Properties.Items.Clear()
                        .Properties.Items.Add(DataGridView1.Item("mainunitcol", DataGridView1.CurrentRow.Index).Value)
                        .Properties.Items.Add(DataGridView1.Item("innerunitcol", DataGridView1.CurrentRow.Index).Value)
                        .Text = DataGridView1.Item("priceunitcol", DataGridView1.CurrentRow.Index).Value
                    End With
                End If
                ComboBoxEdit5.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                ComboBoxEdit5.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                ComboBoxEdit5.Visible = True
                ComboBoxEdit5.Focus()
            End If
            If e.ColumnIndex = 8 Then
                TextEdit23.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                TextEdit23.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                TextEdit23.Visible = True
                TextEdit23.Focus()
            End If
            ' Column 9 uses TextEdit14, not the next number in the TextEdit18 to TextEdit23 run,
            ' so the pairing must be kept in step with CellLeave.
            If e.ColumnIndex = 9 Then
                TextEdit14.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                TextEdit14.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                TextEdit14.Visible = True
                TextEdit14.Focus()
            End If
        End With
    End Sub


    ''' <summary>
    ''' Repeats the CellClick steps so that moving into a cell with the keyboard also opens its
    ''' editor. A mouse click on a new cell raises both events, and the second run only resets the
    ''' same text and bounds on the same editor.
    ''' </summary>
    Private Sub DataGridView1_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEnter
        If DGVLoad Then Exit Sub
        With DataGridView1
            If e.RowIndex < 0 Then Exit Sub
            ' Same "Single" guard as in CellClick, so arrowing into a single-unit row's unit
            ' column does not open a drop-down.
            If .Item("unittypecol", e.RowIndex).Value = "Single" AndAlso (e.ColumnIndex = 4 Or e.ColumnIndex = 7) Then Exit Sub
            If e.ColumnIndex = 1 Then
                TextEdit18.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                TextEdit18.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                TextEdit18.Visible = True
                TextEdit18.Focus()
            End If
            If e.ColumnIndex = 2 Then
                TextEdit19.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                TextEdit19.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                TextEdit19.Visible = True
                TextEdit19.Focus()
            End If
            If e.ColumnIndex = 3 Then
                TextEdit20.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                TextEdit20.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                TextEdit20.Visible = True
                TextEdit20.Focus()
            End If
            If e.ColumnIndex = 4 Then
                If SalesBillID = 0 Then
                    With ComboBoxEdit4
                        .Properties.Items.Clear()
                        .Properties.Items.Add(DataGridView1.Item("mainunitcol", DataGridView1.CurrentRow.Index).Value)
                        .Properties.Items.Add(DataGridView1.Item("innerunitcol", DataGridView1.CurrentRow.Index).Value)
                        .Text = DataGridView1.Item("Salespercol", DataGridView1.CurrentRow.Index).Value
                    End With
                ElseIf SalesBillID > 0 Then
                    With ComboBoxEdit4
                        .Properties.Items.Clear()
                        .Properties.Items.Add(DataGridView1.Item("mainunitcol", DataGridView1.CurrentRow.Index).Value)
                        .Properties.Items.Add(DataGridView1.Item("innerunitcol", DataGridView1.CurrentRow.Index).Value)
                        .Text = DataGridView1.Item("qtyunitcol", DataGridView1.CurrentRow.Index).Value
                    End With
                End If
                ComboBoxEdit4.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                ComboBoxEdit4.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                ComboBoxEdit4.Visible = True
                ComboBoxEdit4.Focus()
            End If
            If e.ColumnIndex = 5 Then
                TextEdit21.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                TextEdit21.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                TextEdit21.Visible = True
                TextEdit21.Focus()
            End If
            If e.ColumnIndex = 6 Then
                TextEdit22.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                TextEdit22.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                TextEdit22.Visible = True
                TextEdit22.Focus()
            End If
            If e.ColumnIndex = 7 Then
                If SalesBillID = 0 Then
                    With ComboBoxEdit5
                        .Properties.Items.Clear()
                        .Properties.Items.Add(DataGridView1.Item("mainunitcol", DataGridView1.CurrentRow.Index).Value)
                        .Properties.Items.Add(DataGridView1.Item("innerunitcol", DataGridView1.CurrentRow.Index).Value)
                        .Text = DataGridView1.Item("Salespercol", DataGridView1.CurrentRow.Index).Value
                    End With
                ElseIf SalesBillID > 0 Then
                    With ComboBoxEdit5
                        .Properties.Items.Clear()
                        .Properties.Items.Add(DataGridView1.Item("mainunitcol", DataGridView1.CurrentRow.Index).Value)
                        .Properties.Items.Add(DataGridView1.Item("innerunitcol", DataGridView1.CurrentRow.Index).Value)
                        .Text = DataGridView1.Item("priceunitcol", DataGridView1.CurrentRow.Index).Value
                    End With
                End If
                ComboBoxEdit5.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                ComboBoxEdit5.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                ComboBoxEdit5.Visible = True
                ComboBoxEdit5.Focus()
            End If
            If e.ColumnIndex = 8 Then
                TextEdit23.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                TextEdit23.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                TextEdit23.Visible = True
                TextEdit23.Focus()
            End If
            If e.ColumnIndex = 9 Then
                TextEdit14.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                TextEdit14.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                TextEdit14.Visible = True
                TextEdit14.Focus()
            End If
        End With
    End Sub

    ''' <summary>
    ''' Commits an open editor back into the cell the grid is leaving and hides it. It has no
    ''' DGVLoad or row check, so it relies on the editor's visibility alone to know whether an edit
    ''' is pending.
    ''' </summary>
    Private Sub DataGridView1_CellLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellLeave
        With DataGridView1
            If e.ColumnIndex = 1 Then
                ' A hidden editor means nothing was opened for this cell, for example a "Single"
                ' row's unit column or a cell entered during loading. Exiting here keeps a stale
                ' editor text from overwriting the cell.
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
                ' The combo's Text is stored whether or not it matches one of the listed units,
                ' because the drop-down's free text is copied as typed.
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
            ' Column 9's value comes from TextEdit14, matching the editor CellClick and CellEnter
            ' open for that column.
            If e.ColumnIndex = 9 Then
                If TextEdit14.Visible = False Then Exit Sub
                .Item(e.ColumnIndex, e.RowIndex).Value = TextEdit14.Text
                TextEdit14.Visible = False
            End If
        End With
    End Sub

    ''' <summary>
    ''' Lays out the grid for the dealer option, and callers receive Nothing. When CSInvUseDealerOpt
    ''' is True, freecol and schemediscol are shown and the other columns narrowed. The visible
    ''' widths add up to 845 pixels with the option on and 855 with it off, so the grid keeps about
    ''' the same overall width either way.
    ''' </summary>
    Private Function LoadSalesGridColsType()
        If CSInvUseDealerOpt = True Then
            With DataGridView1
                .Columns("itemcodecol").Width = 100
                .Columns("itemnamecol").Width = 190
                .Columns("qtycol").Width = 75
                .Columns("qtyunitcol").Width = 60
                ' freecol and schemediscol are the only columns whose visibility changes here.
                ' Every other column is only resized and keeps its current visibility.
                .Columns("freecol").Visible = True
                .Columns("freecol").Width = 60
                .Columns("pricecol").Width = 70
                .Columns("priceunitcol").Width = 60
                .Columns("discol").Width = 65
                .Columns("schemediscol").Visible = True
                .Columns("schemediscol").Width = 70
                .Columns("amountcol").Width = 95
            End With
        Else
            With DataGridView1
                .Columns("itemcodecol").Width = 110
                .Columns("itemnamecol").Width = 220
                .Columns("qtycol").Width = 90
                .Columns("qtyunitcol").Width = 75
                ' Hidden columns keep their last width, so they need no resizing in this branch.
                .Columns("freecol").Visible = False
                .Columns("pricecol").Width = 80
                .Columns("priceunitcol").Width = 75
                .Columns("discol").Width = 85
                .Columns("schemediscol").Visible = False
                .Columns("amountcol").Width = 120
            End With
        End If
        Return Nothing
    End Function

    ''' <summary>
    ''' Shows the item lookup grid and refills EasyaccountDataSet.ItemMaster for MyCompanyID and
    ''' CurAcYear whenever the column 1 editor gains focus. CSUseItemFilter selects the FillByF
    ''' queries, which take two extra string arguments; a blank entry loads the full list, and
    ''' anything else uses the Like variant with the typed text.
    ''' </summary>
    Private Sub TextEdit18_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit18.GotFocus
        DGVItemMaster.Visible = True
        If CSUseItemFilter = False Then
            ' Trim makes a whitespace-only entry count as blank, but the Like queries below
            ' receive the text untrimmed, spaces included.
            If Trim(TextEdit18.Text) = "" Then
                Try
                    Me.TAItemMaster.FillByItemCode(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear)
                Catch ex As Exception
                    ' A failed fill is only reported. DGVItemMaster stays visible and shows
                    ' whatever rows the table held before.
                    MessageBox.Show(ex.Message)
                End Try
            Else
                Try
                    Me.TAItemMaster.FillByItemCodeLike(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, TextEdit18.Text)
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            End If
        Else
            If Trim(TextEdit18.Text) = "" Then
                Try
                    ' The two literal arguments passed here differ from the pair passed to
                    ' FillByFItemCodeLike below, so the blank and typed searches do not send the
                    ' same values.
                    Me.TAItemMaster.FillByFItemCode(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, "Proforma", "Proformat")
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            Else
                Try
                    Me.TAItemMaster.FillByFItemCodeLike(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, TextEdit18.Text, "Proforma", "Proforma")
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            End If
        End If

    End Sub


    ''' <summary>
    ''' Runs the same fill selection as GotFocus on every text change, so each keystroke sends a new
    ''' query and the lookup grid follows the typed prefix. CellClick and CellEnter assign
    ''' TextEdit18.Text before focusing it, so opening the editor on a cell with a different value
    ''' can fill once here and again in GotFocus.
    ''' </summary>
    Private Sub TextEdit18_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit18.TextChanged

        ' The lookup grid is made visible again on each change, even if it had been hidden after
        ' the last focus.
        DGVItemMaster.Visible = True
        If CSUseItemFilter = False Then
            If Trim(TextEdit18.Text) = "" Then
                Try
                    Me.TAItemMaster.FillByItemCode(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear)
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            Else
                Try
                    Me.TAItemMaster.FillByItemCodeLike(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, TextEdit18.Text)
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            End If
        Else
            ' With the item filter on, clearing the box reloads the full filtered list rather than
            ' leaving the last narrowed result in place.
            If Trim(TextEdit18.Text) = "" Then
                Try
                    Me.TAItemMaster.FillByFItemCode(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, "Proforma", "Proformat")
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            Else
                Try
                    Me.TAItemMaster.FillByFItemCodeLike(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, TextEdit18.Text, "Proforma", "Proforma")
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            End If
        End If

    End Sub
End Class
