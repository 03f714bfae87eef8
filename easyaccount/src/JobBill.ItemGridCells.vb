' Gives the item grid of the job bill in-place editing: clicking or entering a cell lays a
' free-standing text or combo editor over it, loaded with the cell's value, and leaving the cell
' writes the editor's text back and hides the editor. The editor's visibility is the only link
' between opening and closing, so CellLeave stores a value only for an editor that CellClick or
' CellEnter actually showed. DataLoad, modkey and the bill type in ComboBoxEdit10 are form state
' that decide which cells open editors and what the unit combos list. The quantity editor's key
' handler checks the typed quantity, recalculates the row amount, taxes and totals, then moves
' focus to the godown picker or to the next cell.
Partial Public Class JobBill
    Inherits System.Windows.Forms.Form

#Region "Grid Users Defined"

#Region "Grid Functions"

    ''' <summary>
    ''' Opens the editor that belongs to the clicked column, for data rows only; header clicks give
    ''' RowIndex -1 and are ignored.
    ''' </summary>
    Private Sub DataGridView1_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        ' While DataLoad is True, no cell opens an editor, so filling the grid does not pop
        ' editors up.
        If DataLoad = True Then Exit Sub
        With DataGridView1
            If e.RowIndex >= 0 Then

                ' On a DC Bill, columns 1 and 2 stay read-only because their editors are never
                ' shown, and CellLeave then leaves those cells unchanged.
                If ComboBoxEdit10.Text = "DC Bill" Then
                    If e.ColumnIndex = 1 Or e.ColumnIndex = 2 Then Exit Sub
                End If

                ' Single-unit rows have only one unit, so the unit columns (4 and 6) open no
                ' editor.
                If (.Item("unittypecol", e.RowIndex).Value = "Single") Then
                    If (e.ColumnIndex = 4 Or e.ColumnIndex = 6) Then Exit Sub
                End If
                If e.ColumnIndex = 1 Then
                    TextEdit18.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    ' Adding the grid's Left and Top moves the cell rectangle from grid
                    ' coordinates into the coordinates of the grid's container, so the editor
                    ' covers the cell when both share that container; for example, a cell at X 120
                    ' in a grid at Left 10 puts the editor at X 130. The size is taken from
                    ' CurrentCell, not from the clicked cell.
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
                    ' The unit combo is rebuilt from the current row's main and inner unit names;
                    ' when modkey is neither 1 nor 2 the list is not rebuilt and keeps the items
                    ' loaded for an earlier row.
                    If (modkey = 1) Then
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
                    ' This replaces any Text set in the modkey block above, so the combo opens
                    ' showing the cell's own value, and that text is what CellLeave writes back.
                    ComboBoxEdit4.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    ComboBoxEdit4.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    ComboBoxEdit4.Visible = True
                    ComboBoxEdit4.Focus()
                End If
                If e.ColumnIndex = 5 Then
                    TextEdit22.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit22.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit22.Visible = True
                    TextEdit22.Focus()
                End If
                ' Column 6 follows the same steps as column 4, but with ComboBoxEdit5, and with
                ' priceunitcol instead of qtyunitcol in the modkey 2 case.
                If e.ColumnIndex = 6 Then
                    If (modkey = 1) Then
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
                    ComboBoxEdit5.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    ComboBoxEdit5.Visible = True
                    ComboBoxEdit5.Focus()
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Performs the same steps as CellClick, so an editor also opens when a cell is reached by
    ''' keyboard or by code setting CurrentCell. A mouse click can raise both events; the second run
    ''' sets the same text and bounds again.
    ''' </summary>
    Private Sub DataGridView1_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEnter
        If DataLoad = True Then Exit Sub
        With DataGridView1
            If e.RowIndex >= 0 Then
                If ComboBoxEdit10.Text = "DC Bill" Then
                    If e.ColumnIndex = 1 Or e.ColumnIndex = 2 Then Exit Sub
                End If
                ' The same guards as in CellClick apply here, so a cell that cannot be edited by
                ' click cannot be edited by navigation either.
                If (.Item("unittypecol", e.RowIndex).Value = "Single") Then
                    If (e.ColumnIndex = 4 Or e.ColumnIndex = 6) Then Exit Sub
                End If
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
                    If (modkey = 1) Then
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
                    ComboBoxEdit4.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    ComboBoxEdit4.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    ComboBoxEdit4.Visible = True
                    ComboBoxEdit4.Focus()
                End If
                If e.ColumnIndex = 5 Then
                    TextEdit22.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit22.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit22.Visible = True
                    TextEdit22.Focus()
                End If
                If e.ColumnIndex = 6 Then
                    If (modkey = 1) Then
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
                    ComboBoxEdit5.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    ComboBoxEdit5.Visible = True
                    ComboBoxEdit5.Focus()
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Commits the editor of the cell being left into that cell and hides the editor. An editor
    ''' that is not visible means no edit is open, so the cell keeps its value.
    ''' </summary>
    Private Sub DataGridView1_CellLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellLeave
        With DataGridView1
            If e.ColumnIndex = 1 Then
                If TextEdit18.Visible = False Then Exit Sub
                ' The editor's text is stored as the cell value with no check; the quantity is
                ' checked in TextEdit20_KeyDown, not here.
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
                .Item(e.ColumnIndex, e.RowIndex).Value = ComboBoxEdit4.Text
                ComboBoxEdit4.Visible = False
            End If
            If e.ColumnIndex = 5 Then
                If TextEdit22.Visible = False Then Exit Sub
                .Item(e.ColumnIndex, e.RowIndex).Value = TextEdit22.Text
                TextEdit22.Visible = False
            End If
            If e.ColumnIndex = 6 Then
                If ComboBoxEdit5.Visible = False Then Exit Sub
                .Item(e.ColumnIndex, e.RowIndex).Value = ComboBoxEdit5.Text
                ComboBoxEdit5.Visible = False
            End If
        End With
    End Sub

    ''' <summary>
    ''' The edit mask is taken from TextMask applied to the current row's decplacecol. It is set
    ''' each time the quantity editor gets focus, so it follows whichever row is current.
    ''' </summary>
    Private Sub TextEdit20_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit20.GotFocus
        With DataGridView1
            TextEdit20.Properties.Mask.EditMask = TextMask(.Item("decplacecol", .CurrentRow.Index).Value)
        End With
    End Sub

    Private Sub TextEdit20_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit20.KeyDown
        ' Key code 13 is Enter. Any other key only edits the text, and nothing is recalculated
        ' until Enter or Tab is pressed.
        If e.KeyCode = 13 Or e.KeyCode = Keys.Tab Then
            ' Val gives 0 for empty or non-numeric text, so blank input is rejected here along
            ' with zero and negative quantities, before CDec below could fail on it.
            If Val(TextEdit20.Text) <= 0 Then
                ToolStripStatusLabel1.Text = "Please Type " & DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value & " QUANTITY..!!"
                ' Timer1 is switched on together with the status message; the accepted path below
                ' switches it off and hides the label.
                Timer1.Enabled = True
                MsgBox("Please Type " & DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value & " QUANTITY..!!", MsgBoxStyle.Information, "QUANTITY..?!")
                TextEdit20.Focus()
                Exit Sub
            Else

                With DataGridView1
                    If (.Item("unittypecol", .CurrentRow.Index).Value = "Multiple") Then
                        Dim sum As Decimal = 0
                        ' This runs only when the quantity is in the main unit. The value taken
                        ' from TextEdit20 must stay below unitnoscol. Otherwise TextEdit20 is
                        ' reset to 0 and focused, and the amount, taxes and totals are not
                        ' recalculated.
                        If .Item("mainunitcol", .CurrentRow.Index).Value = .Item("qtyunitcol", .CurrentRow.Index).Value Then
                            ' CDec raises an exception if TextEdit20 is empty or not numeric.
                            sum = DecExtract(CDec(TextEdit20.Text), 0)
                            ' sum is what DecExtract returns for the typed quantity with 0 as its
                            ' second argument, and it is compared with unitnoscol after CInt
                            ' rounding. For example, with unitnoscol 12, a result of 12 is
                            ' rejected and 11 passes.
                            If sum >= CInt(.Item("unitnoscol", .CurrentRow.Index).Value) Then
                                TextEdit20.Text = "0"
                                ToolStripStatusLabel1.Text = "Please Type EXACT QUANTITY..!!"
                                Timer1.Enabled = True
                                MsgBox("Please Type EXACT QUANTITY..!!", MsgBoxStyle.Information, "WRONG QUANTITY..!?")
                                TextEdit20.Focus()
                                Exit Sub
                            End If
                        End If
                    End If
                    ' The row amount is taken from AmountCalc, using the row's quantity and price
                    ' units, the typed quantity, the price, both unit names, unitnoscol, the unit
                    ' type, two zero arguments, the decimal places and DisType. CDec on pricecol
                    ' raises an exception if that cell is empty or not numeric.
                    .Item("amountcol", .CurrentRow.Index).Value = AmountCalc(.Item("qtyunitcol", .CurrentRow.Index).Value, .Item("priceunitcol", .CurrentRow.Index).Value, CDec(TextEdit20.Text), CDec(.Item("pricecol", .CurrentRow.Index).Value), .Item("mainunitcol", .CurrentRow.Index).Value, .Item("innerunitcol", .CurrentRow.Index).Value, CInt(.Item("unitnoscol", .CurrentRow.Index).Value), .Item("unittypecol", .CurrentRow.Index).Value, 0, 0, .Item("decplacecol", .CurrentRow.Index).Value, DisType)
                    .Item("amountcol", .CurrentRow.Index).Style.Format = CurBalance.GridMask(2)
                    ' Tax lookup and totals run only after the new amount is stored, and they
                    ' never run on the rejected paths above, so taxes and totals change only for
                    ' an accepted quantity.
                    FindTaxLedger()
                    TotalCalc()
                    ' With multiple godowns in use, focus goes to the godown picker instead of the
                    ' next cell. The picker is placed at the quantity editor's height and shows
                    ' the row's current godown name when godidcol is above 0, or blank otherwise.
                    If CSInvUseMultiGodown = True Then
                        GroupControl8.Visible = True
                        GroupControl8.Top = TextEdit20.Top
                        If CInt(.Item("godidcol", .CurrentRow.Index).Value) > 0 Then
                            ComboBoxEdit21.Text = .Item("godnamecol", .CurrentRow.Index).Value
                        Else
                            ComboBoxEdit21.Text = ""
                        End If
                        ComboBoxEdit21.Focus()
                    Else
                        ' Setting CurrentCell raises CellLeave for the quantity cell, which stores
                        ' TextEdit20's text and hides it, and CellEnter for the target cell, which
                        ' opens that cell's editor if its column is one handled there. Single-unit
                        ' rows skip the unit column and go straight to price. A row whose unit
                        ' type is neither value keeps its current cell.
                        If (.Item("unittypecol", .CurrentRow.Index).Value = "Multiple") Then
                            .CurrentCell = .Item("qtyunitcol", .CurrentRow.Index)
                        ElseIf (.Item("unittypecol", .CurrentRow.Index).Value = "Single") Then
                            .CurrentCell = .Item("pricecol", .CurrentRow.Index)
                        End If
                    End If
                    ' The status message is cleared only on the accepted path; a rejected quantity
                    ' leaves it showing.
                    Timer1.Enabled = False : ToolStripStatusLabel1.Visible = False
                End With
            End If
        End If
    End Sub

#End Region

#End Region

End Class
