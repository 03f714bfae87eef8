' Handles keyboard and grid editing for a sales return's item lines and its add/less adjustment
' lines, and keeps the displayed totals current. Confirming a discount in TextEdit23 recalculates
' the current item row's amount, refreshes tax ledgers and totals, then moves the cursor on to the
' next entry cell. The second grid is edited through floating controls: entering or clicking a
' cell lays an editor over it, and leaving the cell writes the editor's text back and hides it.
' The grid-entry handlers and TotalCalc do nothing while the shared DataLoad flag is True.
Imports CrystalDecisions.CrystalReports.Engine
Partial Public Class SalesReturn
    Inherits System.Windows.Forms.Form

#Region "Control"
    ''' <summary>
    ''' Acts only on Enter or Tab; any other key leaves the row untouched.
    ''' </summary>
    Private Sub TextEdit23_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit23.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
                ' Val reads the leading number of the text, so "-5" is rejected here, while an
                ' empty box reads as 0 and passes as no discount. The status bar and a message box
                ' both name the item, and focus returns to the editor without recalculating.
                If Val(TextEdit23.Text) < 0 Then
                    Me.ToolStripStatusLabel1.Text = "Please Type " & DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value & " DISCOUNT %..!!"
                    Me.Timer1.Enabled = True
                    MsgBox("Please Type " & DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value & " DISCOUNT %..!!", MsgBoxStyle.Information, "DISCOUNT %..?!")
                    TextEdit23.Focus()
                    Return
                End If
                With DataGridView1
                    TextEdit23.Properties.Mask.EditMask = CurBalance.TextMask(2)
                    ' The amount is rebuilt from the row's quantity, price, unit, scheme discount
                    ' and decimal-place columns together with the typed discount and DisType. The
                    ' editor's mask is set to two decimals just before.
                    .Item("amountcol", .CurrentRow.Index).Value = CurBalance.AmountCalc(.Item("qtyunitcol", .CurrentRow.Index).Value, .Item("priceunitcol", .CurrentRow.Index).Value, .Item("qtycol", .CurrentRow.Index).Value, _
                                                                                   .Item("pricecol", .CurrentRow.Index).Value, .Item("mainunitcol", .CurrentRow.Index).Value, .Item("innerunitcol", .CurrentRow.Index).Value, _
                                                                                   .Item("unitnoscol", .CurrentRow.Index).Value, .Item("unittypecol", .CurrentRow.Index).Value, TextEdit23.Text, .Item("schemediscol", .CurrentRow.Index).Value, .Item("decplacecol", .CurrentRow.Index).Value, DisType)
                    .Item("amountcol", .CurrentRow.Index).Style.Format = CurBalance.GridMask(2)
                    ' FindTaxLedger runs first, then TotalCalc re-sums both grids, so the labels
                    ' reflect the row's new amount.
                    FindTaxLedger()
                    TotalCalc()
                    ' With the dealer option on, the cursor stays on this row and goes to its
                    ' scheme discount cell instead of the next row.
                    If CompSetModule.CSInvUseDealerOpt = True Then
                        .CurrentCell = .Item("schemediscol", .CurrentRow.Index)
                    Else
                        ' Only when the current row is the last one is a new row appended, and its
                        ' olditemidcol starts at 0.
                        If .CurrentRow.Index = .RowCount - 1 Then
                            .Rows.Add()
                            .Item("olditemidcol", .CurrentRow.Index + 1).Value = 0
                        End If
                        .CurrentCell = .Item("itemcodecol", .CurrentRow.Index + 1)
                        ' After the move, CurrentRow is the next row, so the serial number is
                        ' written there. For example, leaving the last of three rows (index 2)
                        ' adds index 3 and writes 4.
                        .Item("slnocol", .CurrentRow.Index).Value = .CurrentRow.Index + 1
                    End If
                    ' Stops the timer and hides the status text left by an earlier rejected entry.
                    Me.Timer1.Enabled = False
                    Me.ToolStripStatusLabel1.Visible = False
                End With
            End If
        End If
    End Sub
    ''' <summary>
    ''' Sums amountcol over every item row into the subtotal shown in Label2. It then nets the
    ''' adjustment rows: "Add" adds amountcol1, "Less" subtracts it, and any other value is skipped.
    ''' Label1 shows subtotal plus adjustments plus the number in TextEdit17. Example: items 100 and
    ''' 50, an Add of 20, a Less of 5 and TextEdit17 "2" give Label2 150 and Label1 167. No value is
    ''' returned.
    ''' </summary>
    Private Function TotalCalc()
        ' Nothing is recomputed while DataLoad is set, so both labels keep their previous text.
        If DataLoad = False Then
            Dim RowIdx As Integer = 0
            Dim VatTotal, FlTotal As Decimal
            VatTotal = 0 : FlTotal = 0
            For RowIdx = 0 To DataGridView1.RowCount - 1
                VatTotal = VatTotal + DataGridView1.Item("amountcol", RowIdx).Value
            Next
            Label2.Text = GeneralSetting.GetLabelAlign(Me.Label2, Me.Label2.Left, Me.Label2.Width, VatTotal)
            If DataGridView2.RowCount > 0 Then
                For RowIdx = 0 To DataGridView2.RowCount - 1
                    If DataGridView2.Item("addlessCol", RowIdx).Value = "Add" Then
                        FlTotal = FlTotal + CDec(DataGridView2.Item("amountcol1", RowIdx).Value)
                    ElseIf DataGridView2.Item("addlesscol", RowIdx).Value = "Less" Then
                        FlTotal = FlTotal - CDec(DataGridView2.Item("amountcol1", RowIdx).Value)
                    End If
                Next
            End If
            ' TextEdit17 must hold text CDec can convert; its value is added directly to the grand
            ' total.
            Label1.Text = GeneralSetting.GetLabelAlign(Me.Label1, Me.Label1.Left, Me.Label1.Width, VatTotal + FlTotal + CDec(Me.TextEdit17.Text))
        End If
    End Function
    ''' <summary>
    ''' Overlays an editor on the clicked cell. Column 0 gets the Add/Less combo, and columns 1 and
    ''' 2 get TextEdit24 and TextEdit25 filled with the cell's value. Other columns and header
    ''' clicks (row -1) do nothing.
    ''' </summary>
    Private Sub DataGridView2_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView2.CellClick
        If DataLoad = True Then Exit Sub
        With Me.DataGridView2
            If e.RowIndex >= 0 Then
                If e.ColumnIndex = 0 Then
                    Me.ComboBoxEdit6.Properties.Items.Clear()
                    Me.ComboBoxEdit6.Properties.Items.Add("Add")
                    Me.ComboBoxEdit6.Properties.Items.Add("Less")
                    ' A row with a positive amount shows its stored Add/Less choice, read through
                    ' the current row; otherwise the combo defaults to Add.
                    If CDec(.Item("amountcol1", e.RowIndex).Value) > 0 Then
                        Me.ComboBoxEdit6.Text = DataGridView2.Item("addlesscol", DataGridView2.CurrentRow.Index).Value
                    Else
                        Me.ComboBoxEdit6.Text = "Add"
                    End If
                    ' The cell rectangle is relative to the grid, so adding the grid's Left and
                    ' Top places the editor in the grid's parent coordinates; it takes the current
                    ' cell's size.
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
    ''' Repeats CellClick step for step so that cells reached by keyboard or code also get their
    ''' editor; the two must be changed together.
    ''' </summary>
    Private Sub DataGridView2_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView2.CellEnter
        If DataLoad = True Then Exit Sub
        With Me.DataGridView2
            If e.RowIndex >= 0 Then
                If e.ColumnIndex = 0 Then
                    Me.ComboBoxEdit6.Properties.Items.Clear()
                    Me.ComboBoxEdit6.Properties.Items.Add("Add")
                    Me.ComboBoxEdit6.Properties.Items.Add("Less")
                    If CDec(.Item("amountcol1", e.RowIndex).Value) > 0 Then
                        Me.ComboBoxEdit6.Text = DataGridView2.Item("addlesscol", DataGridView2.CurrentRow.Index).Value
                    Else
                        Me.ComboBoxEdit6.Text = "Add"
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
    ''' Commits an overlay editor's text into the cell being left and hides that editor. Unlike the
    ''' entry handlers, it runs even while DataLoad is set.
    ''' </summary>
    Private Sub DataGridView2_CellLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView2.CellLeave
        With Me.DataGridView2
            If e.ColumnIndex = 0 Then
                ' A hidden editor was not opened for this cell, so its old text is not written
                ' over the cell value.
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
    ''' <summary>
    ''' Opens the Add/Less list as soon as the combo receives focus, so the choice can be made with
    ''' keys alone.
    ''' </summary>
    Private Sub ComboBoxEdit6_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit6.GotFocus
        Me.ComboBoxEdit6.ShowPopup()
    End Sub
    Private Sub ComboBoxEdit6_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit6.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' A blank choice keeps focus in the combo.
            If Trim(Me.ComboBoxEdit6.Text) = "" Then Exit Sub
            With Me.DataGridView2
                ' Moving to the details cell of the same row raises CellLeave for column 0, which
                ' stores the combo text in the row and hides the combo.
                .CurrentCell = .Item("detailscol", .CurrentRow.Index)
            End With
        End If
    End Sub

#End Region
End Class
