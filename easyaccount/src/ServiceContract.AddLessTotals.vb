' Handles keyboard and cell events on a service contract form that has an item grid and an
' add/less grid, and it recomputes the form's totals from both. Confirming a discount in
' TextEdit23 recalculates the current item row's amount through CurBalance.AmountCalc. It then
' refreshes the tax ledger and the totals, and moves input either to the scheme column or to the
' next item row. In the second grid, the first three columns are edited through floating controls
' that are placed over the cell when it is entered or clicked, and their text is written back when
' the cell is left. The DGVLoad and DataLoadDGV2 flags suppress this work while set.
Partial Public Class ServiceContract
    Inherits System.Windows.Forms.Form

    Private Sub TextEdit23_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit23.KeyDown
        If (e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab) Then
            If (e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab) Then
                ' A negative discount is rejected: the status label and a message box name the
                ' current row's item, Timer1 is started, and focus returns to the editor without
                ' changing the row.
                If Val(Me.TextEdit23.Text) < 0 Then
                    ToolStripStatusLabel1.Text = "Please Type " & Me.DataGridView1("itemnamecol", Me.DataGridView1.CurrentRow.Index).Value & " DISCOUNT %..!!"
                    Me.Timer1.Enabled = True
                    MsgBox("Please Type " & Me.DataGridView1("itemnamecol", Me.DataGridView1.CurrentRow.Index).Value & " DISCOUNT %..!!", MsgBoxStyle.Information, "DISCOUNT %..?!")
                    Me.TextEdit23.Focus()
                    Exit Sub
                End If
                With DataGridView1
                    ' An empty entry is stored as 0.00, so AmountCalc receives a numeric discount
                    ' rather than blank text.
                    If Trim(Me.TextEdit23.Text) = "" Then Me.TextEdit23.Text = "0.00"
                    Me.TextEdit23.Properties.Mask.EditMask = CurBalance.TextMask(2)
                    ' The row amount is rebuilt from the row's quantity, price, unit, scheme and
                    ' decimal-place columns, with the typed text as the discount and the form's
                    ' DisType choosing how it applies. TotalCalc reads this cell afterwards, so it
                    ' must be set before the totals are refreshed.
                    .Item("amountcol", .CurrentRow.Index).Value = CurBalance.AmountCalc(.Item("qtyunitcol", .CurrentRow.Index).Value, .Item("priceunitcol", .CurrentRow.Index).Value, .Item("qtycol", .CurrentRow.Index).Value, .Item("pricecol", .CurrentRow.Index).Value, .Item("mainunitcol", .CurrentRow.Index).Value, _
                                        .Item("innerunitcol", .CurrentRow.Index).Value, .Item("unitnoscol", .CurrentRow.Index).Value, .Item("unittypecol", .CurrentRow.Index).Value, Me.TextEdit23.Text, .Item("schemediscol", .CurrentRow.Index).Value, .Item("decplacecol", .CurrentRow.Index).Value, DisType)
                    .Item("amountcol", .CurrentRow.Index).Style.Format = CurBalance.GridMask(2)
                    FindTaxLedger()
                    TotalCalc()
                    ' With the dealer option on, entry continues to the scheme discount cell of
                    ' the same row; otherwise it moves to the item code of the next row.
                    If CompSetModule.CSInvUseDealerOpt = True Then
                        .CurrentCell = .Item("schemediscol", .CurrentRow.Index)
                        Me.Timer1.Enabled = False : Me.ToolStripStatusLabel1.Visible = False
                    Else
                        ' On the last row a blank row is appended first, with olditemidcol set to
                        ' 0, so there is a next row to move into.
                        If .CurrentRow.Index = .RowCount - 1 Then
                            .Rows.Add()
                            .Item("olditemidcol", .CurrentRow.Index + 1).Value = 0
                        End If
                        .CurrentCell = .Item("itemcodecol", .CurrentRow.Index + 1)
                        ' CurrentCell already points at the next row here, so this numbers that
                        ' row; for example, moving into row index 3 gives it serial number 4.
                        .Item("slnocol", .CurrentRow.Index).Value = .CurrentRow.Index + 1
                        ' Stopping the timer and hiding the label clears any warning left from an
                        ' earlier rejected entry.
                        Me.Timer1.Enabled = False : Me.ToolStripStatusLabel1.Visible = False
                    End If
                End With
            End If
        End If
    End Sub
    ''' <summary>
    ''' Writes the item total to Label2 and the net total to Label1; it does nothing while DGVLoad
    ''' is True.
    ''' </summary>
    Private Function TotalCalc()
        If DGVLoad = False Then
            Dim i As Integer = 0
            Dim TotlAmt As Decimal = 0
            Dim OtherAmt As Decimal = 0
            For i = 0 To Me.DataGridView1.RowCount - 1
                TotlAmt = TotlAmt + Me.DataGridView1.Item("amountcol", i).Value
            Next
            Me.Label2.Text = GetLabelAlign(Me.Label2, Me.Label2.Left, Me.Label2.Width, TotlAmt)
            ' Rows marked Add increase the adjustment and rows marked Less decrease it; rows with
            ' any other value are ignored.
            If Me.DataGridView2.RowCount > 0 Then
                For i = 0 To Me.DataGridView2.RowCount - 1
                    If Me.DataGridView2.Item("addlessCol", i).Value = "Add" Then
                        OtherAmt = OtherAmt + CDec(Me.DataGridView2.Item("amountcol1", i).Value)
                    ElseIf Me.DataGridView2.Item("addlesscol", i).Value = "Less" Then
                        OtherAmt = OtherAmt - CDec(Me.DataGridView2.Item("amountcol1", i).Value)
                    End If
                Next
            End If
            ' Net total = item total + adjustments + TextEdit17. For example, items of 100 and 50,
            ' an Add of 20, a Less of 5 and 10 in TextEdit17 give 150 + 15 + 10 = 175.
            Me.Label1.Text = GetLabelAlign(Me.Label1, Me.Label1.Left, Me.Label1.Width, TotlAmt + OtherAmt + CDec(Me.TextEdit17.Text))
        End If
    End Function

    ''' <summary>
    ''' Shows the floating editor that belongs to the clicked cell's column; this is ignored while
    ''' DataLoadDGV2 is True and for header clicks, where the row index is -1.
    ''' </summary>
    Private Sub DataGridView2_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView2.CellClick
        If DataLoadDGV2 = True Then Exit Sub
        With Me.DataGridView2
            If e.RowIndex >= 0 Then
                If e.ColumnIndex = 0 Then
                    Me.ComboBoxEdit6.Properties.Items.Clear()
                    Me.ComboBoxEdit6.Properties.Items.Add("Add")
                    Me.ComboBoxEdit6.Properties.Items.Add("Less")
                    ' A row that already has a positive amount shows its stored Add/Less choice; a
                    ' row with a zero or negative amount defaults to Add.
                    If CDec(.Item("amountcol1", e.RowIndex).Value) > 0 Then
                        Me.ComboBoxEdit6.Text = Me.DataGridView2.Item("addlesscol", Me.DataGridView2.CurrentRow.Index).Value
                    Else : Me.ComboBoxEdit6.Text = "Add"
                    End If
                    ' The cell's display rectangle is relative to the grid, so the grid's Left and
                    ' Top are added to place the editor over the cell within the grid's container.
                    Me.ComboBoxEdit6.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    Me.ComboBoxEdit6.Visible = True
                    Me.ComboBoxEdit6.Focus()
                End If
                If e.ColumnIndex = 1 Then
                    Me.TextEdit24.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    Me.TextEdit24.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    Me.TextEdit24.Visible = True
                    Me.TextEdit24.Focus()
                End If
                If e.ColumnIndex = 2 Then
                    Me.TextEdit25.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    Me.TextEdit25.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    Me.TextEdit25.Visible = True
                    Me.TextEdit25.Focus()
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Repeats the CellClick logic so the editor also appears when the cell is reached by keyboard
    ''' navigation, not only by a mouse click.
    ''' </summary>
    Private Sub DataGridView2_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView2.CellEnter
        If DataLoadDGV2 = True Then Exit Sub
        With Me.DataGridView2
            If e.RowIndex >= 0 Then
                If e.ColumnIndex = 0 Then
                    Me.ComboBoxEdit6.Properties.Items.Clear()
                    Me.ComboBoxEdit6.Properties.Items.Add("Add")
                    Me.ComboBoxEdit6.Properties.Items.Add("Less")

                    If CDec(.Item("amountcol1", e.RowIndex).Value) > 0 Then
                        Me.ComboBoxEdit6.Text = Me.DataGridView2.Item("addlesscol", Me.DataGridView2.CurrentRow.Index).Value
                    Else : Me.ComboBoxEdit6.Text = "Add"
                    End If
                    Me.ComboBoxEdit6.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    Me.ComboBoxEdit6.Visible = True
                    Me.ComboBoxEdit6.Focus()
                End If
                If e.ColumnIndex = 1 Then
                    Me.TextEdit24.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    Me.TextEdit24.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    Me.TextEdit24.Visible = True
                    Me.TextEdit24.Focus()
                End If
                If e.ColumnIndex = 2 Then
                    Me.TextEdit25.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    Me.TextEdit25.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    Me.TextEdit25.Visible = True
                    Me.TextEdit25.Focus()
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Commits the floating editor's text into the cell being left and hides the editor. If that
    ''' column's editor is already hidden, the cell is left unchanged. Unlike the entry handlers,
    ''' this runs even while DataLoadDGV2 is True.
    ''' </summary>
    Private Sub DataGridView2_CellLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView2.CellLeave
        With DataGridView2
            If e.ColumnIndex = 0 Then
                If Me.ComboBoxEdit6.Visible = False Then Exit Sub
                .Item(e.ColumnIndex, e.RowIndex).Value = Me.ComboBoxEdit6.Text
                Me.ComboBoxEdit6.Visible = False
            End If
            If e.ColumnIndex = 1 Then
                If Me.TextEdit24.Visible = False Then Exit Sub
                .Item(e.ColumnIndex, e.RowIndex).Value = Me.TextEdit24.Text
                Me.TextEdit24.Visible = False
            End If
            If e.ColumnIndex = 2 Then
                If Me.TextEdit25.Visible = False Then Exit Sub
                .Item(e.ColumnIndex, e.RowIndex).Value = Me.TextEdit25.Text
                Me.TextEdit25.Visible = False
            End If
        End With
    End Sub

    Private Sub ComboBoxEdit6_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit6.GotFocus
        ' Dropping the list down on focus lets the user pick Add or Less as soon as CellClick or
        ' CellEnter focuses the combo.
        ComboBoxEdit6.ShowPopup()
    End Sub

    Private Sub ComboBoxEdit6_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit6.KeyDown
        ' Enter or Tab with a choice made moves to the details cell of the same row. That change
        ' of current cell raises CellLeave, which writes the choice into the grid and hides the
        ' combo. A blank choice keeps focus in the combo.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If Trim(Me.ComboBoxEdit6.Text) = "" Then Exit Sub
            With Me.DataGridView2
                .CurrentCell = .Item("detailscol", .CurrentRow.Index)
            End With
        End If
    End Sub
End Class
