' Handles amount entry for a receipt voucher grid. Entry rows sit at even indexes, and each is
' followed by a detail row holding the ledger's current balance (curDrCr, Curamt) and a balance
' text cell (Detailscol). The debit and credit editors write a formatted amount into the current
' entry row and update the balance text on the row below. They then total both columns into the
' shared TotDbAmt and TotCrAmt fields and either move to the next entry row, add a new row pair,
' or open narration entry once the totals match. The remaining handlers cover narration lookup,
' the Dr/Cr swap, Escape-to-exit, ledger selection and loading voucher names.
Imports DevExpress.XtraEditors
Imports System.Data.SqlClient
Partial Public Class AcReceipt
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    Private Sub TextEdit2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit2.KeyDown

        ' Any runtime error, such as a missing detail row at Index + 1 or a cell that cannot be
        ' converted, jumps to the next statement, so the handler carries on with whatever updates
        ' already succeeded.
        On Error Resume Next
        ' Tab is treated like Enter here; the ProcessDialogKey override below turns Tab into
        ' Keys.None, so Tab does not move focus in the usual way.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then

            ' Val returns 0 for blank or non-numeric text, so such input is rejected the same way
            ' as zero or a negative amount.
            If Val(TextEdit2.Text) <= 0 Then
                ToolStripStatusLabel1.Text = "Please Type DEBIT AMOUNT for " & Trim(TextEdit1.Text) & "..!!"
                Timer1.Enabled = True

                ErrorProvider1.SetError(TextEdit2, "Please Type DEBIT AMOUNT for " & Trim(TextEdit1.Text) & "..!!")
                MessageBox.Show("Please Type DEBIT AMOUNT for " & Trim(TextEdit1.Text) & "..!!", "DEBIT AMOUNT..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)

                TextEdit2.Focus()
            Else

                ' The amount is normalised to two decimals before it is stored; later steps parse
                ' it back with CDec and CDbl.
                TextEdit2.Text = FormatNumber(TextEdit2.Text, 2)
                ' Column 2 holds debit amounts and column 3 holds credit amounts for each entry
                ' row.
                DataGridView1.Item(2, DataGridView1.CurrentRow.Index).Value = TextEdit2.Text
                TextEdit2.Visible = False
                With DataGridView1
                    ' A debit raises a Dr balance, so the amounts add; for example, Curamt 500 Dr
                    ' and a debit of 200 shows "Cur Bal : 700 Dr" on the detail row.
                    If Trim(.Item("curDrCr", .CurrentRow.Index + 1).Value) = "Dr" Then
                        DataGridView1.Item("Detailscol", DataGridView1.CurrentRow.Index + 1).Value = "Cur Bal : " & Format(Math.Abs(.Item("Curamt", .CurrentRow.Index + 1).Value + CDec(TextEdit2.Text)), CSGenDecNos) & " " & .Item("curDrCr", .CurrentRow.Index + 1).Value
                    ElseIf Trim(.Item("curDrCr", .CurrentRow.Index + 1).Value) = "Cr" Then
                        ' A debit lowers a Cr balance. With 500 Cr, a debit of 200 leaves 300 Cr.
                        ' A debit of 800 crosses zero and shows 300 Dr. A debit of exactly 500
                        ' shows 0 with the Cr suffix.
                        If .Item("curamt", .CurrentRow.Index + 1).Value > CDec(TextEdit2.Text) Then
                            DataGridView1.Item("Detailscol", DataGridView1.CurrentRow.Index + 1).Value = "Cur Bal : " & Format(Math.Abs(.Item("Curamt", .CurrentRow.Index + 1).Value - CDec(TextEdit2.Text)), CSGenDecNos) & " " & .Item("curDrCr", .CurrentRow.Index + 1).Value
                        ElseIf .Item("curamt", .CurrentRow.Index + 1).Value < CDec(TextEdit2.Text) Then
                            DataGridView1.Item("Detailscol", DataGridView1.CurrentRow.Index + 1).Value = "Cur Bal : " & Format(Math.Abs(CDec(TextEdit2.Text) - .Item("Curamt", .CurrentRow.Index + 1).Value), CSGenDecNos) & " Dr"
                        Else
                            DataGridView1.Item("Detailscol", DataGridView1.CurrentRow.Index + 1).Value = "Cur Bal : " & Format(Math.Abs(.Item("Curamt", .CurrentRow.Index + 1).Value - CDec(TextEdit2.Text)), CSGenDecNos) & " " & .Item("curDrCr", .CurrentRow.Index + 1).Value
                        End If
                    End If
                End With
                ' Both totals are rebuilt from scratch on every commit, so an amount edited
                ' earlier is never counted twice.
                TotDbAmt = 0
                TotCrAmt = 0
                For i As Integer = 0 To DataGridView1.RowCount - 1
                    ' For the current row the editor's value is used rather than the cell's value.
                    If DataGridView1.Item(2, i).RowIndex = DataGridView1.CurrentRow.Index Then
                        TotDbAmt += CDbl(TextEdit2.Text)
                    Else
                        TotDbAmt += DataGridView1.Item(2, i).Value
                    End If
                Next

                For i As Integer = 0 To DataGridView1.RowCount - 1
                    TotCrAmt += DataGridView1.Item(3, i).Value
                Next

                With DataGridView1
                    ' When the voucher balances, the last entry row (RowCount - 2, its detail row
                    ' being last) opens the narration group. Any earlier entry row just moves on
                    ' to the next entry row, two rows down.
                    If TotCrAmt = TotDbAmt Then
                        If .CurrentRow.Index = .RowCount - 2 Then
                            GroupControl1.Visible = True
                            TextEdit4.Focus()
                            .CurrentCell = Nothing
                        Else : .CurrentCell = DataGridView1.Item(1, .CurrentRow.Index + 2) : End If

                    ElseIf TotCrAmt > TotDbAmt Then
                        If .CurrentRow.Index = .RowCount - 2 Then
                            DataGridView1.Rows.Add(2)
                            DataGridView1.Item(0, .CurrentRow.Index + 2).Value = DrTo
                        End If
                        .CurrentCell = DataGridView1.Item(1, .CurrentRow.Index + 2)
                    ElseIf TotCrAmt < TotDbAmt Then
                        If .CurrentRow.Index = .RowCount - 2 Then
                            DataGridView1.Rows.Add(2)
                            DataGridView1.Item(0, .CurrentRow.Index + 2).Value = CrBy
                        End If
                        .CurrentCell = DataGridView1.Item(1, .CurrentRow.Index + 2)
                    End If
                End With

                ' A valid commit clears the warnings raised by the rejection branch above.
                Timer1.Enabled = False
                ErrorProvider1.Clear()
                ToolStripStatusLabel1.Visible = False
            End If
        End If

    End Sub

    ''' <summary>
    ''' Cancelling keeps focus in the debit editor until it holds a positive number. Or evaluates
    ''' both tests, which is harmless because Val accepts any string.
    ''' </summary>
    Private Sub TextEdit2_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextEdit2.Validating
        If Not IsNumeric(TextEdit2.Text) Or Val(TextEdit2.Text) <= 0 Then
            e.Cancel = True
            TextEdit2.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Prefills the credit editor with the amount that would balance the voucher. The shortfall is
    ''' added to any credit already on the current row. For example, debits of 1000 and credits of
    ''' 400, including 100 already on this row, give 600 + 100 = 700. When credits are equal to or
    ''' above debits, the text is left as it was.
    ''' </summary>
    Private Sub TextEdit3_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit3.GotFocus
        On Error Resume Next
        TotDbAmt = 0
        TotCrAmt = 0
        For i As Integer = 0 To DataGridView1.RowCount - 1
            TotDbAmt += DataGridView1.Item(2, i).Value
        Next

        For i As Integer = 0 To DataGridView1.RowCount - 1
            TotCrAmt += DataGridView1.Item(3, i).Value
        Next

        TotCrAmt = TotCrAmt

        If TotCrAmt < TotDbAmt Then
            TextEdit3.Text = Format((TotDbAmt - TotCrAmt) + DataGridView1.Item(3, DataGridView1.CurrentRow.Index).Value, CSGenDecNos)
        End If

    End Sub

    ''' <summary>
    ''' Mirrors the debit handler for the credit column. Both the balance effect and the added-row
    ''' labels follow the same total comparison.
    ''' </summary>
    Private Sub TextEdit3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit3.KeyDown

        ' Errors are skipped just as in the debit handler, so a missing detail row does not stop
        ' the totals and the focus move.
        On Error Resume Next
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then

            If Val(TextEdit3.Text) <= 0 Then
                ToolStripStatusLabel1.Text = "Please Type CREDIT AMOUNT for " & Trim(TextEdit1.Text) & "..!!"
                Timer1.Enabled = True

                ErrorProvider1.SetError(TextEdit3, "Please Type CREDIT AMOUNT for " & Trim(TextEdit1.Text) & "..!!")
                MessageBox.Show("Please Type CREDIT AMOUNT for " & Trim(TextEdit1.Text) & "..!!", "CREDIT AMOUNT..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)

                TextEdit3.Focus()
            Else

                TextEdit3.Text = FormatNumber(TextEdit3.Text, 2)
                DataGridView1.Item(3, DataGridView1.CurrentRow.Index).Value = TextEdit3.Text
                TextEdit3.Visible = False

                With DataGridView1
                    ' A credit raises a Cr balance; for example, 300 Cr plus a credit of 100 shows
                    ' 400 Cr.
                    If Trim(.Item("curDrCr", .CurrentRow.Index + 1).Value) = "Cr" Then
                        DataGridView1.Item("Detailscol", DataGridView1.CurrentRow.Index + 1).Value = "Cur Bal : " & Format(Math.Abs(.Item("Curamt", .CurrentRow.Index + 1).Value + CDec(TextEdit3.Text)), CSGenDecNos) & " " & .Item("curDrCr", .CurrentRow.Index + 1).Value
                    ElseIf Trim(.Item("curDrCr", .CurrentRow.Index + 1).Value) = "Dr" Then
                        ' A credit lowers a Dr balance. With 500 Dr, a credit of 800 crosses zero
                        ' and shows 300 Cr.
                        If .Item("curamt", .CurrentRow.Index + 1).Value > CDec(TextEdit3.Text) Then
                            DataGridView1.Item("Detailscol", DataGridView1.CurrentRow.Index + 1).Value = "Cur Bal : " & Format(Math.Abs(.Item("Curamt", .CurrentRow.Index + 1).Value - CDec(TextEdit3.Text)), CSGenDecNos) & " " & .Item("curDrCr", .CurrentRow.Index + 1).Value
                        ElseIf .Item("curamt", .CurrentRow.Index + 1).Value < CDec(TextEdit3.Text) Then
                            DataGridView1.Item("Detailscol", DataGridView1.CurrentRow.Index + 1).Value = "Cur Bal : " & Format(Math.Abs(CDec(TextEdit3.Text) - .Item("Curamt", .CurrentRow.Index + 1).Value), CSGenDecNos) & " Cr"
                        Else
                            DataGridView1.Item("Detailscol", DataGridView1.CurrentRow.Index + 1).Value = "Cur Bal : " & Format(Math.Abs(.Item("Curamt", .CurrentRow.Index + 1).Value - CDec(TextEdit3.Text)), CSGenDecNos) & " " & .Item("curDrCr", .CurrentRow.Index + 1).Value
                        End If
                    End If
                End With
                TotDbAmt = 0
                TotCrAmt = 0
                For i As Integer = 0 To DataGridView1.RowCount - 1
                    TotDbAmt += DataGridView1.Item(2, i).Value
                Next
                For i As Integer = 0 To DataGridView1.RowCount - 1
                    ' The current row takes the just-entered credit from the editor, and every
                    ' other row takes its cell value.
                    If DataGridView1.Item(3, i).RowIndex = DataGridView1.CurrentRow.Index Then
                        TotCrAmt += CDbl(TextEdit3.Text)
                    Else
                        TotCrAmt += DataGridView1.Item(3, i).Value
                    End If
                Next

                With DataGridView1
                    ' The same three-way comparison as the debit path decides whether to finish,
                    ' add a pair, or move on.
                    If TotCrAmt = TotDbAmt Then
                        If .CurrentRow.Index = .RowCount - 2 Then
                            GroupControl1.Visible = True
                            TextEdit4.Focus()
                            .CurrentCell = Nothing
                        Else : .CurrentCell = DataGridView1.Item(1, .CurrentRow.Index + 2) : End If

                    ElseIf TotCrAmt > TotDbAmt Then
                        If .CurrentRow.Index = .RowCount - 2 Then
                            DataGridView1.Rows.Add(2)
                            DataGridView1.Item(0, .CurrentRow.Index + 2).Value = DrTo
                        End If
                        .CurrentCell = DataGridView1.Item(1, .CurrentRow.Index + 2)
                    ElseIf TotCrAmt < TotDbAmt Then
                        If .CurrentRow.Index = .RowCount - 2 Then
                            DataGridView1.Rows.Add(2)
                            DataGridView1.Item(0, .CurrentRow.Index + 2).Value = CrBy
                        End If
                        .CurrentCell = DataGridView1.Item(1, .CurrentRow.Index + 2)
                    End If
                End With

                Timer1.Enabled = False
                ErrorProvider1.Clear()
                ToolStripStatusLabel1.Visible = False
            End If
        End If

    End Sub

    ''' <summary>
    ''' Keeps focus in the credit editor until the text is numeric and greater than zero.
    ''' </summary>
    Private Sub TextEdit3_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextEdit3.Validating
        If Not IsNumeric(TextEdit3.Text) Or Val(TextEdit3.Text) <= 0 Then
            e.Cancel = True
            TextEdit3.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Shows the narration list on entry. A blank box loads every narration; otherwise the list is
    ''' filtered by the typed text. Fill errors are shown to the user rather than raised.
    ''' </summary>
    Private Sub TextEdit4_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit4.GotFocus

        NarrationDataGridView.Visible = True
        If Trim(TextEdit4.Text) = "" Then
            Try
                Me.TANarration.Fill(Me.EasyaccountDataSet1.Narration)
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        Else

            Try
                Me.TANarration.FillByNarrate(Me.EasyaccountDataSet1.Narration, TextEdit4.Text)
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Up or Down moves into the narration list only when it has rows. Enter or Tab accepts the
    ''' narration, hides the list, and moves to the group with SimpleButton1.
    ''' </summary>
    Private Sub TextEdit4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit4.KeyDown
        If e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down Then
            If NarrationDataGridView.RowCount > 0 Then
                NarrationDataGridView.Focus()
            Else
                TextEdit4.Focus()
            End If
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            GroupControl5.Visible = True
            SimpleButton1.Focus()
            NarrationDataGridView.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Reloads the narration list on every keystroke using the same blank-or-filter rule as
    ''' GotFocus, so the list follows what is typed.
    ''' </summary>
    Private Sub TextEdit4_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit4.TextChanged
        If Trim(TextEdit4.Text) = "" Then
            Try
                Me.TANarration.Fill(Me.EasyaccountDataSet1.Narration)
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        Else

            Try
                Me.TANarration.FillByNarrate(Me.EasyaccountDataSet1.Narration, TextEdit4.Text)
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' LoadSettings runs on load only when LoadFrom is False.
    ''' </summary>
    Private Sub AcReceipt_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Not LoadFrom Then LoadSettings()
    End Sub

    ''' <summary>
    ''' Rebuilds the form from scratch. Disposing a control removes it from its parent's Controls
    ''' collection, so repeatedly disposing Controls(0) drains the collection and lets the loop end.
    ''' The designer layout is then recreated and settings are reloaded.
    ''' </summary>
    Private Sub ToolStripSplitButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripSplitButton1.Click
        components.Dispose()
        Do While Me.Controls.Count > 0
            Me.Controls(0).Dispose()
        Loop
        Me.Controls.Clear()
        InitializeComponent()
        LoadSettings()
    End Sub

    ''' <summary>
    ''' Runs the Dr/Cr swap for the current row.
    ''' </summary>
    Private Sub ToolStripMenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem4.Click
        ChDrCr()
    End Sub
    'Check Dr/Cr
    Private Sub ChDrCr()
        With DataGridView1
            If .CurrentRow.Index Mod 2 = 0 Then
                If .Item(0, .CurrentRow.Index).Value = "Dr" Then
                    .Item(0, .CurrentRow.Index).Value = "Cr"
                    If Val(DataGridView1.Item(2, .CurrentRow.Index).Value) >= 0 Then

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

    End Sub

    ''' <summary>
    ''' Tab is replaced with Keys.None before the base call, so the base class does not treat it as
    ''' a focus move. Escape asks for confirmation and disposes the form only on Yes.
    ''' </summary>
    Protected Overrides Function ProcessDialogKey(ByVal keyData As Keys) As Boolean
        If keyData = Keys.Tab Then
            keyData = Keys.None
        ElseIf keyData = Keys.Escape Then
            Dim cMsg As MsgBoxResult = DevExpress.XtraEditors.XtraMessageBox.Show("Are You Sure to EXIT..?", "Exit..?!", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If cMsg = MsgBoxResult.Yes Then
                Me.Dispose()
                MemoryManagement.FlushMemory()
            End If
        End If

        Return MyBase.ProcessDialogKey(keyData)
    End Function

    ''' <summary>
    ''' SelectedIndex is -1 when nothing is selected, so the cast would fail without the early exit.
    ''' Each item is a LedList whose ItemData is kept in SelLedID.
    ''' </summary>
    Private Sub ComboBoxEdit3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit3.SelectedIndexChanged
        If ComboBoxEdit3.SelectedIndex < 0 Then Exit Sub
        Dim Selected As LedList = CType(ComboBoxEdit3.Properties.Items(ComboBoxEdit3.SelectedIndex), LedList)
        SelLedID = Selected.ItemData
    End Sub


    ''' <summary>
    ''' Opens the ledger master dialog only when the user has the "RView" right for that form.
    ''' </summary>
    Private Sub ToolStripMenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem5.Click
        If GeneralSetting.HaveRight(My.Forms.LedgerMast.Name, "RView") Then
            LedgerMast.ShowDialog()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!") : Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Loads the voucher names of the given type into ComboBoxEdit7, replacing any earlier items.
    ''' </summary>
    Private Sub FindVouchers(ByVal VType As String)
        ComboBoxEdit7.Properties.Items.Clear()

        ' Retrieve the connection string stored in the .config file.
        Dim connectionString As String = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")

        ' Provide the ConnectionString to the  SqlConnection object.
        Using connection As New SqlConnection(connectionString)
            ' Open the connection to the database.
            connection.Open()

            ' Get the recordset to load the combobox.
            Dim reader As SqlDataReader
            Dim command1 As System.Data.SqlClient.SqlCommand
            ' GROUP BY on name and type returns each voucher name once for the requested type.
            Dim sqlString2 As String = "SELECT VoucherName, VoucherType FROM VTypeStru WHERE VoucherType = @VType GROUP BY VoucherName, VoucherType"
            command1 = New System.Data.SqlClient.SqlCommand(sqlString2, connection)
            ' The type is passed as a parameter, and a Nothing type is sent as an empty string.
            command1.Parameters.AddWithValue("@VType", If(VType, ""))
            'Execute the Command
            reader = command1.ExecuteReader(CommandBehavior.CloseConnection)
            With reader
                ' Iterate through the recordset.
                If .HasRows Then
                    Do While .Read()
                        ComboBoxEdit7.Properties.Items.Add(.Item("Vouchername"))
                    Loop

                    ' With several names the user must choose, so the box stays enabled. A single
                    ' name is selected automatically and the box is locked. When no rows come
                    ' back, the list stays empty and the enabled state is left unchanged.
                    If ComboBoxEdit7.Properties.Items.Count > 1 Then
                        ComboBoxEdit7.Enabled = True
                    Else : ComboBoxEdit7.Enabled = False : ComboBoxEdit7.SelectedIndex = 0
                    End If
                End If
            End With
        End Using
    End Sub

    ''' <summary>
    ''' The drop-down opens as soon as the box gets focus, so a voucher name can be picked with the
    ''' keyboard.
    ''' </summary>
    Private Sub ComboBoxEdit7_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit7.GotFocus
        ComboBoxEdit7.ShowPopup()
    End Sub

    ''' <summary>
    ''' Enter or Tab moves on to TextEdit14.
    ''' </summary>
    Private Sub ComboBoxEdit7_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit7.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            TextEdit14.Focus()
        End If
    End Sub

End Class
