' Manages bill selection on a payment form: DataGridView1 lists bills with a paid flag and a
' current amount, and DataGridView2 holds deduction rows. A floating CheckEdit1 toggles a bill.
' Checking it allocates the bill's outstanding amount, capped at the amount in Label5, and Enter
' or Tab moves to the next bill or hands focus to the first deduction row. Deduction cells are
' edited through controls laid over the cell on click or enter and written back on leave, with the
' editor's visibility marking an open edit. After each change GetTotSelAmount recomputes the net
' total in Label4, usually followed by CalcBalPaidAmt, and while DataLoad is True no editor pops
' up.
Partial Public Class SubPayment
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub CheckEdit1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CheckEdit1.KeyDown
        Dim i As Integer = 0
        ' Only Enter and Tab commit the check box; its state is copied into the current bill row
        ' before the handler decides where focus goes next.
        If (e.KeyCode = Keys.Enter) Or (e.KeyCode = Keys.Tab) Then
            With DataGridView1
                .Item("ispaymentrecdcol", .CurrentRow.Index).Value = CheckEdit1.Checked
                If .CurrentRow.Index < (.RowCount - 1) Then
                    ' Label5 is the amount still available to allocate, as
                    ' CheckEdit1_CheckedChanged compares against it. At zero or less no later bill
                    ' can take money, so selection stops early and focus jumps to the deduction
                    ' grid instead of the next bill.
                    If Val(Label5.Text) <= 0 Then
                        ' A cell of DataGridView2 can only become current if a row exists, so an
                        ' empty grid first gets one blank row.
                        If DataGridView2.RowCount = 0 Then
                            DataGridView2.Rows.Add()
                        End If
                        DataGridView2.CurrentCell = DataGridView2.Item("Lesscol", 0)
                        .CurrentCell = Nothing
                        GetTotSelAmount()
                        CalcBalPaidAmt()
                    Else
                        .CurrentCell = .Item("ispaymentrecdcol", .CurrentRow.Index + 1)
                    End If
                Else
                    ' On the last bill the next step depends on the mode in ComboBoxEdit2; text
                    ' other than "By Total" or "Billwise" leaves focus where it is.
                    If ComboBoxEdit2.Text = "By Total" Then
                        If DataGridView2.RowCount = 0 Then
                            DataGridView2.Rows.Add()
                        End If
                        DataGridView2.CurrentCell = DataGridView2.Item("lesscol", 0)
                        .CurrentCell = Nothing
                        GetTotSelAmount()
                    ElseIf ComboBoxEdit2.Text = "Billwise" Then
                        ' A checked last row in Billwise mode hides the check box and then, like
                        ' an unchecked row that passes the scan below, continues to the deduction
                        ' grid.
                        If CheckEdit1.Checked = True Then
                            .Item("ispaymentrecdcol", .CurrentRow.Index).Value = CheckEdit1.Checked
                            .CurrentCell = Nothing
                            CheckEdit1.Visible = False
                            GetTotSelAmount()
                        Else
                            ' Scans for any bill that is flagged or carries a positive current
                            ' amount, and the first hit ends the loop. Reaching the final index
                            ' without a hit means nothing is selected: with two rows both
                            ' unflagged at amount 0, the warning appears at i = 1 and the handler
                            ' exits without moving focus.
                            For i = 0 To (DataGridView1.RowCount - 1)
                                If CBool(.Item("ispaymentrecdcol", i).Value) Or CDec(.Item("curamountcol", i).Value) > 0 Then
                                    Exit For
                                End If
                                If i = (DataGridView1.RowCount - 1) Then
                                    ToolStripStatusLabel1.Text = "NO SINGLE SUB ORDER BILL SELECTED FOR THIS PAYMENT..! " & _
                                                                 "PLEASE SELECT AT LEAST ONE SUB ORDER BILL..!!"
                                    ' Timer1 runs alongside the status warning;
                                    ' CheckEdit1_CheckedChanged disables it and hides the label
                                    ' again.
                                    Timer1.Enabled = True
                                    MsgBox("NO SINGLE SUB ORDER BILL SELECTED FOR THIS PAYMENT..! " & _
                                           "PLEASE SELECT AT LEAST ONE PURCHASE BILL..!!", MsgBoxStyle.Information, "NO SELECTION..!?")
                                    Exit Sub
                                End If
                            Next
                        End If
                        If DataGridView2.RowCount = 0 Then
                            DataGridView2.Rows.Add()
                        End If
                        DataGridView2.CurrentCell = DataGridView2.Item("Lesscol", 0)
                        .CurrentCell = Nothing
                        GetTotSelAmount()
                        CalcBalPaidAmt()
                    End If
                End If
            End With
        End If
    End Sub

    ''' <summary>
    ''' Clicking a deduction cell opens the matching editor over it: column 0 uses ComboBoxEdit6,
    ''' column 1 TextEdit24 and column 2 TextEdit25. Header clicks (row -1) are ignored.
    ''' </summary>
    Private Sub DataGridView2_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView2.CellClick
        If DataLoad = True Then Exit Sub
        With DataGridView2
            If e.RowIndex >= 0 Then
                If e.ColumnIndex = 0 Then
                    ' A new payment (PaymentID 0) shows only "Add". A saved payment shows the
                    ' row's stored lesscol value, or "Add" when that is blank. A negative
                    ' PaymentID skips both branches, and the combo keeps its previous items.
                    If PaymentID = 0 Then
                        With ComboBoxEdit6
                            .Properties.Items.Clear()
                            .Properties.Items.Add("Add")
                            .Text = "Add"
                        End With
                    ElseIf PaymentID > 0 Then
                        With ComboBoxEdit6
                            .Properties.Items.Clear()
                            .Properties.Items.Add("Add")
                            ' This reads CurrentRow rather than e.RowIndex, so it relies on the
                            ' clicked row already being current.
                            .Text = DataGridView2.Item("lesscol", DataGridView2.CurrentRow.Index).Value
                            If .Text = "" Then
                                .Text = "Add"
                            End If
                        End With
                    End If
                    ' GetCellDisplayRectangle is relative to the grid, so adding the grid's Left
                    ' and Top places the editor in the coordinates of the grid's parent; the
                    ' editor must share that parent to line up. The size is taken from the current
                    ' cell.
                    ComboBoxEdit6.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    ComboBoxEdit6.Visible = True
                    ComboBoxEdit6.Focus()
                End If
                If e.ColumnIndex = 1 Then
                    TextEdit24.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit24.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit24.Visible = True
                    TextEdit24.Focus()
                End If
                If e.ColumnIndex = 2 Then
                    TextEdit25.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit25.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit25.Visible = True
                    TextEdit25.Focus()
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Repeats the CellClick logic so keyboard moves, such as the focus changes made in
    ''' CheckEdit1_KeyDown, open the same editors; keep the two handlers in step when changing
    ''' either.
    ''' </summary>
    Private Sub DataGridView2_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView2.CellEnter
        If DataLoad = True Then Exit Sub
        With DataGridView2
            If e.RowIndex >= 0 Then
                If e.ColumnIndex = 0 Then
                    If PaymentID = 0 Then
                        With ComboBoxEdit6
                            .Properties.Items.Clear()
                            .Properties.Items.Add("Add")
                            .Text = "Add"
                        End With
                    ElseIf PaymentID > 0 Then
                        With ComboBoxEdit6
                            .Properties.Items.Clear()
                            .Properties.Items.Add("Add")
                            .Text = DataGridView2.Item("lesscol", DataGridView2.CurrentRow.Index).Value
                            If .Text = "" Then
                                .Text = "Add"
                            End If
                        End With
                    End If
                    ComboBoxEdit6.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    ComboBoxEdit6.Visible = True
                    ComboBoxEdit6.Focus()
                End If
                If e.ColumnIndex = 1 Then
                    TextEdit24.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit24.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit24.Visible = True
                    TextEdit24.Focus()
                End If
                If e.ColumnIndex = 2 Then
                    TextEdit25.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit25.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit25.Visible = True
                    TextEdit25.Focus()
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Writes the editor's text back into the cell being left and hides the editor. A hidden editor
    ''' means no edit is open, so nothing is written. Unlike the opening handlers, this one is not
    ''' guarded by DataLoad.
    ''' </summary>
    Private Sub DataGridView2_CellLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView2.CellLeave
        With DataGridView2
            If e.ColumnIndex = 0 Then
                If Not ComboBoxEdit6.Visible = True Then Exit Sub
                .Item(e.ColumnIndex, e.RowIndex).Value = ComboBoxEdit6.Text
                ComboBoxEdit6.Visible = False
            End If
            If e.ColumnIndex = 1 Then
                If Not TextEdit24.Visible = True Then Exit Sub
                .Item(e.ColumnIndex, e.RowIndex).Value = TextEdit24.Text
                TextEdit24.Visible = False
            End If
            If e.ColumnIndex = 2 Then
                If Not TextEdit25.Visible = True Then Exit Sub
                .Item(e.ColumnIndex, e.RowIndex).Value = TextEdit25.Text
                TextEdit25.Visible = False
            End If
        End With
    End Sub

    ''' <summary>
    ''' Closes the GroupControl5 panel and returns focus to DateEdit1.
    ''' </summary>
    Private Sub SimpleButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton2.Click
        DateEdit1.Focus()
        GroupControl5.Visible = False
    End Sub

    ''' <summary>
    ''' Checking assigns the outstanding amount (billamountcol minus partamtcol) to curamountcol
    ''' when Label5 covers it; otherwise it assigns only Label5 and unchecks the box. For a bill of
    ''' 1000 with 400 already paid: Label5 of 800 gives 600 and the box stays checked, while Label5
    ''' of 500 gives 500 and the box is unchecked.
    ''' </summary>
    Private Sub CheckEdit1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckEdit1.CheckedChanged
        GetTotSelAmount()
        With DataGridView1
            If CheckEdit1.Checked = True Then
                If CDec(.Item("billamountcol", .CurrentRow.Index).Value) - CDec(.Item("partamtcol", .CurrentRow.Index).Value) <= CDec(Label5.Text) Then
                    .Item("curamountcol", .CurrentRow.Index).Value = Format((CDec(.Item("billamountcol", .CurrentRow.Index).Value) - CDec(.Item("partamtcol", .CurrentRow.Index).Value)), CSGenDecNos)
                Else
                    .Item("curamountcol", .CurrentRow.Index).Value = Format(CDec(Label5.Text), CSGenDecNos)
                    ' Setting Checked raises this handler again. In that nested call the Else
                    ' branch sees 500 < 600 and leaves the box unchecked, so the re-entry goes
                    ' only one level deep.
                    CheckEdit1.Checked = False
                End If
            Else
                ' Unchecking a row whose current amount already covers its outstanding balance
                ' re-checks it, which re-enters this handler and recomputes curamountcol against
                ' Label5.
                If CDec(.Item("curamountcol", .CurrentRow.Index).Value) >= CDec(.Item("billamountcol", .CurrentRow.Index).Value) - CDec(.Item("partamtcol", .CurrentRow.Index).Value) Then
                    CheckEdit1.Checked = True
                End If
            End If
            GetTotSelAmount()
            CalcBalPaidAmt()
        End With
        ' Any change to the check box dismisses the "no bill selected" warning raised in
        ' CheckEdit1_KeyDown.
        Timer1.Enabled = False
        ToolStripStatusLabel1.Visible = False
    End Sub
    ''' <summary>
    ''' The net total is the sum of curamountcol over all bills minus amountcol1 over all
    ''' deductions; bills of 600 and 400 with a 50 deduction show 950. Label4 is reset to "0.00" at
    ''' Left 679 before GeneralSetting.GetLabelAlign computes its text from that position and width,
    ''' so each call starts from the same state.
    ''' </summary>
    Private Sub GetTotSelAmount()
        Dim i As Integer = 0
        Dim AmtTot As Decimal = 0
        With DataGridView1
            For i = 0 To (.RowCount - 1)
                AmtTot = AmtTot + CDec(.Item("curamountcol", i).Value)
            Next
        End With
        With DataGridView2
            For i = 0 To (.RowCount - 1)
                AmtTot = AmtTot - .Item("amountcol1", i).Value
            Next
        End With
        Label4.Text = "0.00"
        Label4.Left = 679
        Label4.Text = GeneralSetting.GetLabelAlign(Label4, Label4.Left, Label4.Width, AmtTot)
    End Sub
    ''' <summary>
    ''' Computes the same net total as GetTotSelAmount, but adds bill amounts without CDec, leaving
    ''' the conversion to Visual Basic's late-bound arithmetic on the cells' Object values.
    ''' </summary>
    Private Sub GetTotSelAmount1()
        Dim i As Integer = 0
        Dim AmtTot As Decimal = 0
        With DataGridView1
            For i = 0 To (.RowCount - 1)
                AmtTot = AmtTot + .Item("curamountcol", i).Value
            Next
        End With
        With DataGridView2
            For i = 0 To (.RowCount - 1)
                AmtTot = AmtTot - .Item("amountcol1", i).Value
            Next
        End With
        Label4.Text = "0.00"
        Label4.Left = 679
        Label4.Text = GeneralSetting.GetLabelAlign(Label4, Label4.Left, Label4.Width, AmtTot)
    End Sub
End Class
