' Handles keyboard entry for a voucher grid in which each entry row (column 0 side label, column 2
' debit, column 3 credit) is followed by a detail row holding the account's current amount and
' side (Curamt, curDrCr) and a Detailscol text. The TextEdit2 and TextEdit3 editors write the
' debit or credit amount into the current row, write the projected balance into the detail row
' below, and recompute the form-level TotDbAmt and TotCrAmt totals. If debits and credits differ,
' focus moves to the next pair of rows, and a new pair labelled DrTo or CrBy is added when needed.
' If they are equal on the last pair, the narration editor TextEdit4 opens, backed by the
' TANarration lookup. Other handlers swap a row's side, pick a ledger, load voucher names and
' intercept Tab and Escape at form level.
Partial Public Class AcDBNote
    Inherits System.Windows.Forms.Form

    Private Sub TextEdit2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit2.KeyDown
        ' With Resume Next, any failing statement is skipped and the next one runs. For example,
        ' if no detail row exists at CurrentRow.Index + 1, the balance text is not written and no
        ' message appears.
        On Error Resume Next
        Dim I As Integer
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' Val gives 0 for empty or non-numeric text, so both blank and negative amounts are
            ' refused here. The row stays unchanged and focus stays in the editor.
            If Val(Me.TextEdit2.Text) <= 0 Then
                ToolStripStatusLabel1.Text = "Please Type DEBIT AMOUNT for " & Trim(TextEdit1.Text) & "..!!"
                Me.Timer1.Enabled = True
                Me.ErrorProvider1.SetError(Me.TextEdit2, "Please Type DEBIT AMOUNT for " & Trim(TextEdit1.Text) & "..!!")
                MessageBox.Show("Please Type DEBIT AMOUNT for " & Trim(TextEdit1.Text) & "..!!", "DEBIT AMOUNT..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Me.TextEdit2.Focus()
                Exit Sub
            Else
                ' The amount is rounded to two decimals before it is stored. The grid cell and the
                ' total below both use this formatted text.
                Me.TextEdit2.Text = FormatNumber(Me.TextEdit2.Text, 2)
                Me.DataGridView1.Item(2, Me.DataGridView1.CurrentRow.Index).Value = Me.TextEdit2.Text
                Me.TextEdit2.Visible = False
                With DataGridView1
                    ' The projected balance is the account's current amount moved by this debit.
                    ' For a Dr balance of 500 and a debit of 200, the text is Cur Bal : 700 Dr, in
                    ' CSGenDecNos format.
                    If Trim(.Item("curDrCr", .CurrentRow.Index + 1).Value) = "Dr" Then
                        DataGridView1.Item("Detailscol", DataGridView1.CurrentRow.Index + 1).Value = "Cur Bal : " & Format(Math.Abs(.Item("Curamt", .CurrentRow.Index + 1).Value + CDec(Me.TextEdit2.Text)), CSGenDecNos) & " " & .Item("curDrCr", .CurrentRow.Index + 1).Value
                    ElseIf Trim(.Item("curDrCr", .CurrentRow.Index + 1).Value) = "Cr" Then
                        ' Against a Cr balance, the debit reduces it. With a balance of 500, a
                        ' debit of 200 leaves 300 Cr and a debit of 800 flips it to 300 Dr. An
                        ' equal debit shows 0 with the original Cr side.
                        If .Item("curamt", .CurrentRow.Index + 1).Value > CDec(Me.TextEdit2.Text) Then
                            DataGridView1.Item("Detailscol", DataGridView1.CurrentRow.Index + 1).Value = "Cur Bal : " & Format(Math.Abs(.Item("Curamt", .CurrentRow.Index + 1).Value - CDec(Me.TextEdit2.Text)), CSGenDecNos) & " " & .Item("curDrCr", .CurrentRow.Index + 1).Value
                        ElseIf .Item("curamt", .CurrentRow.Index + 1).Value < CDec(Me.TextEdit2.Text) Then
                            DataGridView1.Item("Detailscol", DataGridView1.CurrentRow.Index + 1).Value = "Cur Bal : " & Format(Math.Abs(CDec(Me.TextEdit2.Text) - .Item("Curamt", .CurrentRow.Index + 1).Value), CSGenDecNos) & " " & "Dr"
                        Else
                            DataGridView1.Item("Detailscol", DataGridView1.CurrentRow.Index + 1).Value = "Cur Bal : " & Format(Math.Abs(.Item("Curamt", .CurrentRow.Index + 1).Value - CDec(Me.TextEdit2.Text)), CSGenDecNos) & " " & .Item("curDrCr", .CurrentRow.Index + 1).Value
                        End If
                    End If
                End With

                TotDbAmt = 0 : TotCrAmt = 0
                For I = 0 To Me.DataGridView1.RowCount - 1
                    ' For the row being edited, the editor's text is summed rather than the cell
                    ' value, so the total reflects the amount just confirmed.
                    If Me.DataGridView1.Item(2, I).RowIndex = Me.DataGridView1.CurrentRow.Index Then
                        TotDbAmt = TotDbAmt + Me.TextEdit2.Text
                    Else
                        TotDbAmt = TotDbAmt + Me.DataGridView1.Item(2, I).Value
                    End If
                Next
                For I = 0 To Me.DataGridView1.RowCount - 1
                    TotCrAmt = TotCrAmt + Me.DataGridView1.Item(3, I).Value
                Next

                With Me.DataGridView1
                    If TotCrAmt = TotDbAmt Then
                        ' RowCount - 2 means the current row is the entry row of the last pair.
                        ' Only there does a balanced voucher end entry and open the narration
                        ' group.
                        If .CurrentRow.Index = .RowCount - 2 Then
                            Me.GroupControl1.Visible = True
                            Me.TextEdit4.Focus()
                            ' Clearing the current cell stops the grid from holding focus on a row
                            ' while the narration is typed.
                            .CurrentCell = Nothing
                        Else
                            ' Balanced but not on the last pair, so focus moves to column 1 of the
                            ' next entry row, two rows down.
                            .CurrentCell = Me.DataGridView1.Item(1, .CurrentRow.Index + 2)
                        End If
                    ElseIf TotCrAmt > TotDbAmt Then
                        If .CurrentRow.Index = .RowCount - 2 Then
                            .Rows.Add(2)
                            Me.DataGridView1.Item(0, .CurrentRow.Index + 2).Value = DrTo
                        End If
                        .CurrentCell = Me.DataGridView1.Item(1, .CurrentRow.Index + 2)
                    ElseIf TotCrAmt < TotDbAmt Then
                        If .CurrentRow.Index = .RowCount - 2 Then
                            .Rows.Add(2)
                            Me.DataGridView1.Item(0, .CurrentRow.Index + 2).Value = CrBy
                        End If
                        .CurrentCell = Me.DataGridView1.Item(1, .CurrentRow.Index + 2)
                    End If
                End With
                ' Clears the blinking status, error icon and status label that the invalid-amount
                ' branch turns on.
                Me.Timer1.Enabled = False
                Me.ErrorProvider1.Clear()
                Me.ToolStripStatusLabel1.Visible = False
            End If
        End If
    End Sub

    Private Sub TextEdit2_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextEdit2.Validating
        ' Cancelling validation keeps focus in the editor until it holds a positive number. Text
        ' such as abc fails IsNumeric, and 0 fails the Val test.
        If Not IsNumeric(Me.TextEdit2.Text) Or Val(Me.TextEdit2.Text) <= 0 Then
            e.Cancel = True
            Me.TextEdit2.Focus()
        End If
    End Sub


    Private Sub TextEdit3_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit3.GotFocus
        On Error Resume Next
        Dim I As Integer

        ' Totals here read every cell value, including the current row's stored credit.
        TotDbAmt = 0 : TotCrAmt = 0
        For I = 0 To Me.DataGridView1.RowCount - 1
            TotDbAmt = TotDbAmt + Me.DataGridView1.Item(2, I).Value
        Next
        For I = 0 To Me.DataGridView1.RowCount - 1
            TotCrAmt = TotCrAmt + Me.DataGridView1.Item(3, I).Value
        Next

        Me.TotCrAmt = Me.TotCrAmt
        ' Only when credits fall short does the editor get a suggestion. The suggestion is the
        ' shortfall plus the credit already on this row. With debits of 1000 and credits of 400,
        ' including 100 on this row, it suggests 700, which would balance the voucher.
        If Me.TotCrAmt < Me.TotDbAmt Then
            Me.TextEdit3.Text = Format(Me.TotDbAmt - Me.TotCrAmt + Me.DataGridView1.Item(3, DataGridView1.CurrentRow.Index).Value, CSGenDecNos)
        End If

    End Sub

    ''' <summary>
    ''' Mirrors the debit handler with the sides swapped. The amount goes to column 3, and a Cr
    ''' balance grows while a Dr balance shrinks.
    ''' </summary>
    Private Sub TextEdit3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit3.KeyDown
        On Error Resume Next
        Dim I As Integer
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If Val(Me.TextEdit3.Text) <= 0 Then
                ToolStripStatusLabel1.Text = "Please Type CREDIT AMOUNT for " & Trim(TextEdit1.Text) & "..!!"
                Me.Timer1.Enabled = True
                Me.ErrorProvider1.SetError(Me.TextEdit3, "Please Type CREDIT AMOUNT for " & Trim(TextEdit1.Text) & "..!!")
                MessageBox.Show("Please Type CREDIT AMOUNT for " & Trim(TextEdit1.Text) & "..!!", "CREDIT AMOUNT..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Me.TextEdit3.Focus()
                Exit Sub
            Else
                TextEdit3.Text = FormatNumber(TextEdit3.Text, 2)
                Me.DataGridView1.Item(3, Me.DataGridView1.CurrentRow.Index).Value = Me.TextEdit3.Text
                Me.TextEdit3.Visible = False
                With DataGridView1
                    If Trim(.Item("curDrCr", .CurrentRow.Index + 1).Value) = "Cr" Then
                        DataGridView1.Item("Detailscol", DataGridView1.CurrentRow.Index + 1).Value = "Cur Bal : " & Format(Math.Abs(.Item("Curamt", .CurrentRow.Index + 1).Value + CDec(Me.TextEdit3.Text)), CSGenDecNos) & " " & .Item("curDrCr", .CurrentRow.Index + 1).Value
                    ElseIf Trim(.Item("curDrCr", .CurrentRow.Index + 1).Value) = "Dr" Then
                        ' For a Dr balance of 500, a credit of 200 leaves 300 Dr, while a credit
                        ' of 800 flips it to 300 Cr.
                        If .Item("curamt", .CurrentRow.Index + 1).Value > CDec(Me.TextEdit3.Text) Then
                            DataGridView1.Item("Detailscol", DataGridView1.CurrentRow.Index + 1).Value = "Cur Bal : " & Format(Math.Abs(.Item("Curamt", .CurrentRow.Index + 1).Value - CDec(Me.TextEdit3.Text)), CSGenDecNos) & " " & .Item("curDrCr", .CurrentRow.Index + 1).Value
                        ElseIf .Item("curamt", .CurrentRow.Index + 1).Value < CDec(Me.TextEdit3.Text) Then
                            DataGridView1.Item("Detailscol", DataGridView1.CurrentRow.Index + 1).Value = "Cur Bal : " & Format(Math.Abs(CDec(Me.TextEdit3.Text) - .Item("Curamt", .CurrentRow.Index + 1).Value), CSGenDecNos) & " " & "Cr"
                        Else
                            DataGridView1.Item("Detailscol", DataGridView1.CurrentRow.Index + 1).Value = "Cur Bal : " & Format(Math.Abs(.Item("Curamt", .CurrentRow.Index + 1).Value - CDec(Me.TextEdit3.Text)), CSGenDecNos) & " " & .Item("curDrCr", .CurrentRow.Index + 1).Value
                        End If
                    End If
                End With

                TotDbAmt = 0 : TotCrAmt = 0
                For I = 0 To Me.DataGridView1.RowCount - 1
                    TotDbAmt = TotDbAmt + Me.DataGridView1.Item(2, I).Value
                Next
                For I = 0 To Me.DataGridView1.RowCount - 1
                    ' As in the debit handler, the current row's credit is taken from the editor
                    ' text rather than the grid cell.
                    If Me.DataGridView1.Item(3, I).RowIndex = Me.DataGridView1.CurrentRow.Index Then
                        TotCrAmt = TotCrAmt + Me.TextEdit3.Text
                    Else
                        TotCrAmt = TotCrAmt + Me.DataGridView1.Item(3, I).Value
                    End If
                Next

                With DataGridView1
                    ' The same navigation rules as the debit handler apply. Balanced on the last
                    ' pair opens the narration group, and an imbalance adds a DrTo or CrBy pair
                    ' when at the end.
                    If TotCrAmt = TotDbAmt Then
                        If .CurrentRow.Index = .RowCount - 2 Then
                            Me.GroupControl1.Visible = True
                            Me.TextEdit4.Focus()
                            .CurrentCell = Nothing
                        Else
                            .CurrentCell = Me.DataGridView1.Item(1, .CurrentRow.Index + 2)
                        End If
                    ElseIf TotCrAmt > TotDbAmt Then
                        If .CurrentRow.Index = .RowCount - 2 Then
                            .Rows.Add(2)
                            Me.DataGridView1.Item(0, .CurrentRow.Index + 2).Value = DrTo
                        End If
                        .CurrentCell = Me.DataGridView1.Item(1, .CurrentRow.Index + 2)
                    ElseIf TotCrAmt < TotDbAmt Then
                        If .CurrentRow.Index = .RowCount - 2 Then
                            .Rows.Add(2)
                            Me.DataGridView1.Item(0, .CurrentRow.Index + 2).Value = CrBy
                        End If
                        .CurrentCell = Me.DataGridView1.Item(1, .CurrentRow.Index + 2)
                    End If
                End With
                Me.Timer1.Enabled = False
                Me.ErrorProvider1.Clear()
                Me.ToolStripStatusLabel1.Visible = False
            End If
        End If

    End Sub

    Private Sub TextEdit3_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextEdit3.Validating
        If Not IsNumeric(Me.TextEdit3.Text) Or Val(Me.TextEdit3.Text) <= 0 Then
            e.Cancel = True
            Me.TextEdit3.Focus()
        End If
    End Sub

    Private Sub TextEdit4_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit4.GotFocus
        ' The narration list is shown and filled each time the editor gains focus. An empty editor
        ' loads all narrations, and otherwise the list is filtered by the text typed.
        Me.NarrationDataGridView.Visible = True
        If Trim(Me.TextEdit4.Text) = "" Then
            Try
                Me.TANarration.Fill(Me.EasyaccountDataSet1.Narration)
            Catch exp As Exception
                MessageBox.Show(exp.Message)
            End Try
        Else
            Try
                Me.TANarration.FillByNarrate(Me.EasyaccountDataSet1.Narration, Me.TextEdit4.Text)
            Catch exp As Exception
                MessageBox.Show(exp.Message)
            End Try
        End If
    End Sub

    Private Sub TextEdit4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit4.KeyDown
        ' Up and Down hand focus to the narration list only when it has rows. Otherwise focus
        ' stays in the editor.
        If e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down Then
            If Me.NarrationDataGridView.RowCount > 0 Then Me.NarrationDataGridView.Focus() Else Me.TextEdit4.Focus()
        End If
        ' Enter or Tab finishes the narration. It reveals GroupControl5, focuses SimpleButton1 and
        ' hides the lookup list.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            Me.GroupControl5.Visible = True
            Me.SimpleButton1.Focus()
            Me.NarrationDataGridView.Visible = False
        End If

    End Sub

    Private Sub TextEdit4_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit4.TextChanged
        ' Refreshes the narration list on every keystroke, using the same empty-or-filtered rule
        ' as the GotFocus handler.
        If Trim(Me.TextEdit4.Text) = "" Then
            Try
                Me.TANarration.Fill(Me.EasyaccountDataSet1.Narration)
            Catch exp As Exception
                MessageBox.Show(exp.Message)
            End Try
        Else
            Try
                Me.TANarration.FillByNarrate(Me.EasyaccountDataSet1.Narration, Me.TextEdit4.Text)
            Catch exp As Exception
                MessageBox.Show(exp.Message)
            End Try
        End If
    End Sub

    Private Sub AcDbNote_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Settings are loaded only when LoadFrom is False.
        If LoadFrom = False Then LoadSettings()
    End Sub

    Private Sub ToolStripMenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem4.Click
        ChDrCr()
    End Sub

    ''' <summary>
    ''' Swaps the side of the current entry row and moves its amount to the other column. A Dr row
    ''' with 250 in column 2 becomes Cr with 250 in column 3 and column 2 cleared.
    ''' </summary>
    Private Function ChDrCr()
        With DataGridView1
            ' Only even rows are acted on, matching the entry rows of the two-row layout. Detail
            ' rows are left unchanged.
            If .CurrentRow.Index Mod 2 = 0 Then
                If .Item(0, .CurrentRow.Index).Value = "Dr" Then
                    .Item(0, .CurrentRow.Index).Value = "Cr"
                    If Val(.Item(2, .CurrentRow.Index).Value) >= 0 Then
                        .Item(3, .CurrentRow.Index).Value = .Item(2, .CurrentRow.Index).Value
                        .Item(2, .CurrentRow.Index).Value = Nothing
                    End If
                ElseIf .Item(0, .CurrentRow.Index).Value = "Cr" Then
                    .Item(0, .CurrentRow.Index).Value = "Dr"
                    If Val(.Item(3, .CurrentRow.Index).Value) >= 0 Then
                        .Item(2, .CurrentRow.Index).Value = .Item(3, .CurrentRow.Index).Value
                        .Item(3, .CurrentRow.Index).Value = Nothing
                    End If
                End If
            End If
        End With
        ' The function has no declared type and always returns Nothing. Callers use it only for
        ' its effect on the grid.
        Return Nothing
    End Function

    Protected Overloads Overrides Function ProcessDialogKey(ByVal keyData As System.Windows.Forms.Keys) As Boolean
        ' Tab is replaced with Keys.None before the base call, so the form does not move focus
        ' itself. The editors' KeyDown handlers decide where Tab goes instead.
        If keyData = Keys.Tab Then
            keyData = Keys.None
        ElseIf keyData = Keys.Escape Then
            ' Escape asks for confirmation. Only Yes disposes the form and calls FlushMemory, and
            ' No leaves the form open.
            Dim ret As MsgBoxResult = DevExpress.XtraEditors.XtraMessageBox.Show("Are You Sure to EXIT..?", "Exit..?!", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If ret = MsgBoxResult.Yes Then
                Me.Dispose() : FlushMemory()
            End If
        End If
        Return MyBase.ProcessDialogKey(keyData)
    End Function

    Private Sub ComboBoxEdit3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit3.SelectedIndexChanged
        ' A negative index means nothing is selected, so SelLedID keeps its previous value.
        If Me.ComboBoxEdit3.SelectedIndex < 0 Then Exit Sub
        ' Items in this combo are LedList objects. Their ItemData becomes the selected ledger id.
        Dim LList As LedList = Me.ComboBoxEdit3.Properties.Items(Me.ComboBoxEdit3.SelectedIndex)
        SelLedID = LList.ItemData
    End Sub

    Private Sub ToolStripMenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem5.Click
        ' The ledger form opens as a modal dialog only if HaveRight grants RView on it. Otherwise
        ' a message is shown.
        If HaveRight(LedgerMast.Name, "RView") Then LedgerMast.ShowDialog() Else MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
    End Sub


    ''' <summary>
    ''' Fills ComboBoxEdit5 with the distinct voucher names for one voucher type. The list is
    ''' cleared first, so repeated calls never accumulate entries.
    ''' </summary>
    Private Sub FindVouchers(ByVal VType As String)

        Me.ComboBoxEdit5.Properties.Items.Clear()
        ' The connection string is read from the MyConnectionString application setting.
        Dim connectionString As String = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Using sqlConnection1 As New System.Data.SqlClient.SqlConnection(connectionString)
            sqlConnection1.Open()
            Dim sqlReader As System.Data.SqlClient.SqlDataReader
            Dim sqlCmd As System.Data.SqlClient.SqlCommand
            Dim str As String = "SELECT VoucherName, VoucherType FROM VTypeStru WHERE VoucherType = @VType GROUP BY VoucherName, VoucherType"
            sqlCmd = New System.Data.SqlClient.SqlCommand(str, sqlConnection1)
            ' The type is passed as a parameter, and a Nothing type is sent as an empty string.
            sqlCmd.Parameters.AddWithValue("@VType", If(VType, String.Empty))
            ' CloseConnection makes closing the reader close the connection too. The Using block
            ' also disposes the connection when the method exits.
            sqlReader = sqlCmd.ExecuteReader(CommandBehavior.CloseConnection)

            With sqlReader
                If .HasRows Then
                    Do While .Read
                        Me.ComboBoxEdit5.Properties.Items.Add(sqlReader("Vouchername"))
                    Loop

                    ' A single-line If treats everything after Else as the Else branch. So with
                    ' exactly one name, the combo is disabled and that name is preselected, while
                    ' two or more names leave it enabled with no selection. With no rows, the
                    ' combo stays empty and its Enabled state is unchanged.
                    If Me.ComboBoxEdit5.Properties.Items.Count > 1 Then Me.ComboBoxEdit5.Enabled = True Else Me.ComboBoxEdit5.Enabled = False : Me.ComboBoxEdit5.SelectedIndex = 0
                End If
            End With
        End Using

    End Sub
    Private Sub ComboBoxEdit5_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit5.GotFocus
        ' Opens the dropdown as soon as the combo gets focus, so a voucher name can be picked
        ' straight from the keyboard.
        Me.ComboBoxEdit5.ShowPopup()
    End Sub

    Private Sub ComboBoxEdit5_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit5.KeyDown
        ' Enter or Tab moves on to TextEdit5. This works with ProcessDialogKey, which suppresses
        ' the form's own Tab handling.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then Me.TextEdit5.Focus()
    End Sub

End Class
