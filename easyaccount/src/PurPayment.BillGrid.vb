' Drives the bill grid and the adjustment grid of a purchase payment form. Overlay editors are
' placed over the clicked or entered cell: TextEdit9 and CheckEdit1 on DataGridView1, and
' ComboBoxEdit6, TextEdit24 and TextEdit25 on DataGridView2. CellLeave copies each editor's value
' back into its cell. Ticking a bill fills its current amount from its unpaid balance, capped by
' the amount in Label5. Enter or Tab on the check editor walks down the rows and then hands focus
' to DataGridView2, and Label4 shows the bill amounts less the DataGridView2 amounts. While
' DataLoad is True the grid handlers that open editors do nothing.
Imports DevExpress.XtraEditors
Imports System.Data.SqlClient
Imports easyaccount.CompSetModule
Imports System.Configuration
Partial Public Class PurPayment
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Writes one purchase bill's settled amounts in its own connection and transaction, reading
    ''' the connection string from the MyConnectionString app setting.
    ''' </summary>
    Private Sub UpdateSalesBill(ByVal ExSalesBillID As Integer, ByVal ReturnAmt As Decimal, ByVal RecdAmt As Decimal)
        ' A failure before BeginTransaction leaves SqlTran as Nothing, so the handler skips the
        ' rollback. Errors are shown in a message box and are not passed to the caller.
        On Error GoTo ErrPart
        Dim ConString As String = ConfigurationManager.AppSettings("MyConnectionString")
        Dim SelectCommand As SqlCommand
        Dim SelectConnection As SqlConnection
        SelectConnection = New SqlConnection(ConString)
        SelectConnection.Open()
        SelectCommand = New SqlCommand
        SelectCommand.Connection = SelectConnection
        Dim SqlTran As Data.SqlClient.SqlTransaction
        SqlTran = SelectConnection.BeginTransaction
        SelectCommand.Transaction = SqlTran
        'update bill amount
        SelectCommand.CommandText = "UPDATE purbillmain SET partamt=@partamt, billreturnamt=@billreturnamt WHERE purbillid=@purbillid"
        ' partamt stores returned plus received, while billreturnamt keeps only the returned part;
        ' for example ReturnAmt 200 and RecdAmt 300 store partamt 500 and billreturnamt 200.
        SelectCommand.Parameters.AddWithValue("@partamt", ReturnAmt + RecdAmt)
        SelectCommand.Parameters.AddWithValue("@billreturnamt", ReturnAmt)
        SelectCommand.Parameters.AddWithValue("@purbillid", ExSalesBillID)
        SelectCommand.ExecuteNonQuery()
        SqlTran.Commit()
        SqlTran = Nothing
        SelectCommand = Nothing
        SelectConnection.Close()
        SelectConnection.Dispose()
        Exit Sub
ErrPart:
        If SqlTran IsNot Nothing Then SqlTran.Rollback()
        If SelectConnection IsNot Nothing Then SelectConnection.Dispose()
        MsgBox(Err.Number & " - " & Err.Description)
    End Sub
    ''' <summary>
    ''' Opens an overlay editor only for data rows in columns 6 (text) and 7 (check).
    ''' </summary>
    Private Sub DataGridView1_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        If DataLoad = True Then Exit Sub
        With DataGridView1
            If e.RowIndex < 0 OrElse (e.ColumnIndex < 6 Or e.ColumnIndex > 7) Then Exit Sub

            If e.ColumnIndex = 6 Then
                TextEdit9.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                ' The cell rectangle is relative to the grid, so the grid's Left and Top are added
                ' to place the editor in the grid's parent. The size comes from CurrentCell, which
                ' the click has already moved to this cell.
                TextEdit9.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, _
                    e.RowIndex, False).X + .Left, .GetCellDisplayRectangle( _
                    e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, _
                    .CurrentCell.Size.Height)

                TextEdit9.Visible = True
                TextEdit9.Focus()
            End If
            If e.ColumnIndex = 7 Then
                ' Assigning Checked can raise CheckEdit1_CheckedChanged when the value differs.
                ' That handler recalculates curamountcol for the current row.
                CheckEdit1.Checked = .Item(e.ColumnIndex, e.RowIndex).Value
                CheckEdit1.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, _
                    e.RowIndex, False).X + .Left, .GetCellDisplayRectangle( _
                    e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, _
                    .CurrentCell.Size.Height)

                CheckEdit1.Visible = True
                CheckEdit1.Focus()
            End If
        End With
    End Sub

    ''' <summary>
    ''' Does the same as CellClick, so that keyboard navigation into columns 6 or 7 also opens the
    ''' overlay. Setting CurrentCell from code raises this event too.
    ''' </summary>
    Private Sub DataGridView1_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEnter
        If DataLoad = True Then Exit Sub
        With DataGridView1
            If e.RowIndex >= 0 AndAlso (e.ColumnIndex < 6 Or e.ColumnIndex > 7) Then Exit Sub

            If e.ColumnIndex = 6 Then
                TextEdit9.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                TextEdit9.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, _
                    e.RowIndex, False).X + .Left, .GetCellDisplayRectangle( _
                    e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, _
                    .CurrentCell.Size.Height)

                TextEdit9.Visible = True
                TextEdit9.Focus()
            End If
            If e.ColumnIndex = 7 Then
                CheckEdit1.Checked = .Item(e.ColumnIndex, e.RowIndex).Value
                CheckEdit1.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, _
                    e.RowIndex, False).X + .Left, .GetCellDisplayRectangle( _
                    e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, _
                    .CurrentCell.Size.Height)

                CheckEdit1.Visible = True
                CheckEdit1.Focus()
            End If
        End With
    End Sub

    Private Sub DataGridView1_CellLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellLeave
        With DataGridView1
            If e.ColumnIndex = 6 Then
                ' The Visible test stops a closed editor from writing old text over a cell it was
                ' never opened on.
                If TextEdit9.Visible = False Then Exit Sub
                .Item(e.ColumnIndex, e.RowIndex).Value = TextEdit9.Text
                TextEdit9.Visible = False
            End If
            If e.ColumnIndex = 7 Then
                If CheckEdit1.Visible = False Then Exit Sub
                .Item(e.ColumnIndex, e.RowIndex).Value = CheckEdit1.Checked
                CheckEdit1.Visible = False
            End If
        End With
    End Sub
    ''' <summary>
    ''' Enter or Tab on the mode combo skips straight to CheckEdit2.
    ''' </summary>
    Private Sub ComboBoxEdit2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit2.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            CheckEdit2.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Keyboard flow for the check editor. It commits the tick, then moves either to the next bill
    ''' or to the first row of DataGridView2.
    ''' </summary>
    Private Sub CheckEdit1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CheckEdit1.KeyDown
        Dim I As Integer = 0
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            With DataGridView1
                .Item("ispaymentrecdcol", .CurrentRow.Index).Value = CheckEdit1.Checked
                If .CurrentRow.Index < (.RowCount - 1) Then
                    ' Val reads only the leading number of Label5. Once that amount is used up
                    ' (zero or below), the remaining bills are skipped and focus jumps to
                    ' DataGridView2.
                    If Val(Label5.Text) <= 0 Then
                        If DataGridView2.RowCount = 0 Then
                            DataGridView2.Rows.Add()
                        End If
                        DataGridView2.CurrentCell = DataGridView2.Item("Lesscol", 0)
                        ' Clearing CurrentCell raises DataGridView1_CellLeave, which writes the
                        ' editor's value into its cell and hides the editor.
                        .CurrentCell = Nothing
                        GetTotSelAmount()
                        CalcBalPaidAmt()
                    Else
                        ' Moving to the next row raises CellLeave and CellEnter, which reopen
                        ' CheckEdit1 there when this column is index 7.
                        .CurrentCell = .Item("ispaymentrecdcol", .CurrentRow.Index + 1)
                    End If
                Else

                    ' On the last bill, the next step depends on the mode text in ComboBoxEdit2.
                    ' Any text other than "By Total" or "Billwise" leaves focus where it is.
                    If ComboBoxEdit2.Text = "By Total" Then
                        If DataGridView2.RowCount = 0 Then
                            DataGridView2.Rows.Add()
                        End If
                        DataGridView2.CurrentCell = DataGridView2.Item("lesscol", 0)
                        .CurrentCell = Nothing

                        GetTotSelAmount()
                    ElseIf ComboBoxEdit2.Text = "Billwise" Then
                        ' In Billwise mode a ticked last bill is committed and the editor closed,
                        ' but focus still moves on to DataGridView2 below.
                        If CheckEdit1.Checked = True Then
                            .Item("ispaymentrecdcol", .CurrentRow.Index).Value = CheckEdit1.Checked
                            .CurrentCell = Nothing
                            CheckEdit1.Visible = False
                            GetTotSelAmount()
                        Else
                            For I = 0 To DataGridView1.RowCount - 1
                                If CBool(.Item("ispaymentrecdcol", I).Value) Or CDec(.Item("curamountcol", I).Value) > 0 Then Exit For
                                If I = DataGridView1.RowCount - 1 Then
                                    ToolStripStatusLabel1.Text = "NO SINGLE PURCHASE BILL SELECTED FOR THIS PAYMENT..! PLEASE SELECT AT LEAST ONE PURCHASE BILL..!!"
                                    ' Timer1 is started with the status text.
                                    ' CheckEdit1_CheckedChanged later disables it and hides the
                                    ' label.
                                    Timer1.Enabled = True
                                    MsgBox("NO SINGLE PURCHASE BILL SELECTED FOR THIS PAYMENT..! PLEASE SELECT AT LEAST ONE PURCHASE BILL..!!", MsgBoxStyle.Information, "NO SELECTION..!?")
                                    Exit Sub
                                End If
                            Next
                        End If
                        ' DataGridView2 gets a row if it is empty, so the Lesscol cell at index 0
                        ' exists before it becomes current. Entering it raises
                        ' DataGridView2_CellEnter, which opens ComboBoxEdit6.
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
    ''' Opens the matching overlay for columns 0 to 2 of a data row.
    ''' </summary>
    Private Sub DataGridView2_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView2.CellClick
        If DataLoad = True Then Exit Sub
        With DataGridView2
            If e.RowIndex >= 0 Then
                If e.ColumnIndex = 0 Then

                    ' The combo always holds the single item "Add". When PaymentID is 0 it shows
                    ' "Add". When PaymentID is positive it shows the row's saved lesscol value, or
                    ' "Add" if that is blank. Any other PaymentID keeps the combo's existing text.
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
                            ' This reads the row from CurrentRow rather than e.RowIndex, so it
                            ' depends on the click having already made this row current.
                            .Text = DataGridView2.Item("lesscol", DataGridView2.CurrentRow.Index).Value
                            If .Text = "" Then .Text = "Add"
                        End With
                    End If
                    ComboBoxEdit6.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, _
                        e.RowIndex, False).X + .Left, .GetCellDisplayRectangle( _
                        e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, _
                        .CurrentCell.Size.Height)

                    ComboBoxEdit6.Visible = True
                    ComboBoxEdit6.Focus()
                End If


                If e.ColumnIndex = 1 Then
                    TextEdit24.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit24.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, _
                        e.RowIndex, False).X + .Left, .GetCellDisplayRectangle( _
                        e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, _
                        .CurrentCell.Size.Height)

                    TextEdit24.Visible = True
                    TextEdit24.Focus()
                End If
                If e.ColumnIndex = 2 Then
                    TextEdit25.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit25.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, _
                        e.RowIndex, False).X + .Left, .GetCellDisplayRectangle( _
                        e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, _
                        .CurrentCell.Size.Height)

                    TextEdit25.Visible = True
                    TextEdit25.Focus()
                End If

            End If
        End With
    End Sub

    ''' <summary>
    ''' Does the same as CellClick for DataGridView2, so that entering a cell from code or the
    ''' keyboard opens the same editors. This includes the move into Lesscol from
    ''' CheckEdit1_KeyDown.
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
                            If .Text = "" Then .Text = "Add"
                        End With
                    End If
                    ComboBoxEdit6.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, _
                        e.RowIndex, False).X + .Left, .GetCellDisplayRectangle( _
                        e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, _
                        .CurrentCell.Size.Height)

                    ComboBoxEdit6.Visible = True
                    ComboBoxEdit6.Focus()
                End If


                If e.ColumnIndex = 1 Then
                    TextEdit24.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit24.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, _
                        e.RowIndex, False).X + .Left, .GetCellDisplayRectangle( _
                        e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, _
                        .CurrentCell.Size.Height)

                    TextEdit24.Visible = True
                    TextEdit24.Focus()
                End If
                If e.ColumnIndex = 2 Then
                    TextEdit25.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit25.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, _
                        e.RowIndex, False).X + .Left, .GetCellDisplayRectangle( _
                        e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, _
                        .CurrentCell.Size.Height)

                    TextEdit25.Visible = True
                    TextEdit25.Focus()
                End If

            End If
        End With
    End Sub

    ''' <summary>
    ''' Writes each visible overlay back into its column and hides it. An editor that is already
    ''' hidden is ignored.
    ''' </summary>
    Private Sub DataGridView2_CellLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView2.CellLeave
        With DataGridView2
            If e.ColumnIndex = 0 Then
                If ComboBoxEdit6.Visible = False Then Exit Sub
                .Item(e.ColumnIndex, e.RowIndex).Value = ComboBoxEdit6.Text
                ComboBoxEdit6.Visible = False
            End If
            If e.ColumnIndex = 1 Then
                If TextEdit24.Visible = False Then Exit Sub
                .Item(e.ColumnIndex, e.RowIndex).Value = TextEdit24.Text
                TextEdit24.Visible = False
            End If
            If e.ColumnIndex = 2 Then
                If TextEdit25.Visible = False Then Exit Sub
                .Item(e.ColumnIndex, e.RowIndex).Value = TextEdit25.Text
                TextEdit25.Visible = False
            End If
        End With
    End Sub
    ''' <summary>
    ''' Focus moves to DateEdit1 before GroupControl5 is hidden, so it does not stay on a control
    ''' that is about to disappear.
    ''' </summary>
    Private Sub SimpleButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton2.Click
        DateEdit1.Focus()
        GroupControl5.Visible = False
    End Sub

    ''' <summary>
    ''' Keeps the tick and the current amount consistent. A bill stays ticked only when its whole
    ''' unpaid balance fits within the Label5 amount.
    ''' </summary>
    Private Sub CheckEdit1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckEdit1.CheckedChanged

        With DataGridView1
            If CheckEdit1.Checked = True Then
                ' Unpaid balance is billamountcol minus partamtcol. For example, a bill of 1000
                ' with 400 already paid has a balance of 600. If Label5 shows 800, the current
                ' amount becomes 600 and the bill stays ticked.
                If CDec(.Item("billamountcol", .CurrentRow.Index).Value) - CDec(.Item("partamtcol", .CurrentRow.Index).Value) <= CDec(Label5.Text) Then
                    .Item("curamountcol", .CurrentRow.Index).Value = Format(CDec(.Item("billamountcol", .CurrentRow.Index).Value) - CDec(.Item("partamtcol", .CurrentRow.Index).Value), CSGenDecNos)
                Else
                    .Item("curamountcol", .CurrentRow.Index).Value = Format(CDec(Label5.Text), CSGenDecNos)
                    ' With Label5 at 500, the bill takes 500 and is unticked. That raises this
                    ' handler again, and because 500 is less than 600 the tick stays off.
                    CheckEdit1.Checked = False
                End If
            Else
                ' Unticking does not clear curamountcol. If the amount still covers the balance,
                ' the tick is put back, which re-enters the checked branch above.
                If CDec(.Item("curamountcol", .CurrentRow.Index).Value) >= (CDec(.Item("billamountcol", .CurrentRow.Index).Value) - CDec(.Item("partamtcol", .CurrentRow.Index).Value)) Then
                    CheckEdit1.Checked = True
                End If
            End If
            ' Because the handler re-enters itself, these recalculations can run twice for one
            ' user change.
            CalcBalPaidAmt()
            GetTotSelAmount()
        End With
        ' Any change to the tick stops Timer1 and hides the "no bill selected" status message.
        Timer1.Enabled = False
        ToolStripStatusLabel1.Visible = False
    End Sub
    ''' <summary>
    ''' Label4 shows the sum of curamountcol less the sum of amountcol1. For example, bills at 600
    ''' and 400 with one DataGridView2 row at 150 give 850. An empty grid contributes 0.
    ''' </summary>
    Private Sub GetTotSelAmount()
        Dim I As Integer = 0
        Dim TotSalesAmount As Decimal = 0
        With DataGridView1
            For I = 0 To DataGridView1.RowCount - 1
                TotSalesAmount = TotSalesAmount + CDec(.Item("curamountcol", I).Value)
            Next
        End With
        With DataGridView2
            For I = 0 To DataGridView2.RowCount - 1
                ' amountcol1 is subtracted by late binding, without CDec.
                TotSalesAmount = TotSalesAmount - .Item("amountcol1", I).Value
            Next
        End With
        ' Label4's text and Left are reset to fixed values so that GeneralSetting.GetLabelAlign
        ' starts from the same base on every call.
        Label4.Text = "0.00"
        Label4.Left = 679
        Label4.Text = GeneralSetting.GetLabelAlign(Label4, Label4.Left, Label4.Width, TotSalesAmount)
    End Sub
    ''' <summary>
    ''' Gives the same result as GetTotSelAmount, except that curamountcol is also added by late
    ''' binding instead of through CDec.
    ''' </summary>
    Private Sub GetTotSelAmount1()
        Dim I As Integer = 0
        Dim TotSalesAmount As Decimal = 0
        With DataGridView1
            For I = 0 To DataGridView1.RowCount - 1
                TotSalesAmount = TotSalesAmount + .Item("curamountcol", I).Value
            Next
        End With
        With DataGridView2
            For I = 0 To DataGridView2.RowCount - 1
                TotSalesAmount = TotSalesAmount - .Item("amountcol1", I).Value
            Next
        End With
        Label4.Text = "0.00"
        Label4.Left = 679
        Label4.Text = GeneralSetting.GetLabelAlign(Label4, Label4.Left, Label4.Width, TotSalesAmount)
    End Sub

End Class
