' Handles amount entry and voucher navigation for a payment voucher grid in which each entry row
' is followed by a detail row that holds the ledger's current balance (Curamt, curDrCr) and a "Cur
' Bal" text in Detailscol. Entering a debit or credit amount writes it into grid column 2 or 3 and
' recalculates the detail row's balance. It then totals both columns to decide whether to add a
' new entry pair labelled DrTo or CrBy, or, once the totals match on the last pair, to open the
' narration step. The narration box filters the Narration table as the user types. Other handlers
' load voucher names, swap a row's Dr/Cr side, reset the form and handle Tab and Escape.
Imports easyaccount.CompSetModule
Imports System.Data.SqlClient
Imports System.Configuration
Imports easyGen.clsGenFunc
Imports easydll32
Partial Public Class AcPayment
    Inherits System.Windows.Forms.Form

    Private Sub TextEdit2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit2.KeyDown
        ' Any statement that raises an error is skipped and the handler carries on with the next
        ' one.
        On Error Resume Next
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' Val gives 0 for empty or non-numeric text, so these inputs fall into this branch and
            ' keep the focus on the debit box.
            If Val(TextEdit2.Text) <= 0 Then
                ToolStripStatusLabel1.Text = "Please Type DEBIT AMOUNT for " & Trim(TextEdit1.Text) & "..!!"
                Timer1.Enabled = True
                ErrorProvider1.SetError(TextEdit2, "Please Type DEBIT AMOUNT for " & Trim(TextEdit1.Text) & "..!!")
                MessageBox.Show("Please Type DEBIT AMOUNT for " & Trim(TextEdit1.Text) & "..!!", "DEBIT AMOUNT..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                TextEdit2.Focus()
                Exit Sub
            Else
                TextEdit2.Text = FormatNumber(TextEdit2.Text, 2)
            End If
            ' Column 2 is the debit column of the current entry row; the detail row for this entry
            ' is always the next row (index + 1).
            DataGridView1.Item(2, DataGridView1.CurrentRow.Index).Value = TextEdit2.Text
            TextEdit2.Visible = False
            With DataGridView1
                ' When the ledger's balance is already Dr, a debit adds to it: 500 Dr with a 200
                ' debit shows "Cur Bal : 700 Dr".
                If Trim(.Item("curDrCr", .CurrentRow.Index + 1).Value) = "Dr" Then
                    .Item("Detailscol", DataGridView1.CurrentRow.Index + 1).Value = "Cur Bal : " & Format(Math.Abs(.Item("Curamt", .CurrentRow.Index + 1).Value + CDec(TextEdit2.Text)), CSGenDecNos) & " " & .Item("curDrCr", .CurrentRow.Index + 1).Value
                ElseIf Trim(.Item("curDrCr", .CurrentRow.Index + 1).Value) = "Cr" Then
                    ' A Cr balance is reduced by the debit and keeps its side while it stays
                    ' larger: 500 Cr with a 200 debit gives 300 Cr.
                    If .Item("curamt", .CurrentRow.Index + 1).Value > CDec(TextEdit2.Text) Then
                        .Item("Detailscol", DataGridView1.CurrentRow.Index + 1).Value = "Cur Bal : " & Format(Math.Abs(.Item("Curamt", .CurrentRow.Index + 1).Value - CDec(TextEdit2.Text)), CSGenDecNos) & " " & .Item("curDrCr", .CurrentRow.Index + 1).Value

                    ' When the debit exceeds the Cr balance the side flips: 500 Cr with a 700
                    ' debit gives 200 Dr.
                    ElseIf .Item("curamt", .CurrentRow.Index + 1).Value < CDec(TextEdit2.Text) Then
                        .Item("Detailscol", DataGridView1.CurrentRow.Index + 1).Value = "Cur Bal : " & Format(Math.Abs(CDec(TextEdit2.Text) - .Item("Curamt", .CurrentRow.Index + 1).Value), CSGenDecNos) & " Dr"

                    Else
                        ' Equal amounts give a zero balance that keeps the Cr label.
                        .Item("Detailscol", DataGridView1.CurrentRow.Index + 1).Value = "Cur Bal : " & Format(Math.Abs(.Item("Curamt", .CurrentRow.Index + 1).Value - CDec(TextEdit2.Text)), CSGenDecNos) & " " & .Item("curDrCr", .CurrentRow.Index + 1).Value
                    End If
                End If
            End With
            TotDbAmt = 0
            TotCrAmt = 0
            ' The Integer counter covers every row in these loops.
            For i As Integer = 0 To DataGridView1.RowCount - 1
                ' The current row's debit is taken from the edit box rather than the cell, so the
                ' total reflects the value just typed.
                If DataGridView1.Item(2, i).RowIndex = DataGridView1.CurrentRow.Index Then
                    TotDbAmt += CType(TextEdit2.Text, Double)
                Else
                    TotDbAmt += DataGridView1.Item(2, i).Value
                End If
            Next
            For i As Integer = 0 To DataGridView1.RowCount - 1
                TotCrAmt += DataGridView1.Item(3, i).Value
            Next
            ' Entry pairs occupy two rows, so RowCount - 2 is the last entry row and + 2 moves to
            ' the next entry row's column 1.
            With DataGridView1
                If TotCrAmt = TotDbAmt Then
                    ' Balanced totals on the last pair end amount entry: the narration group
                    ' appears and grid selection is cleared.
                    If .CurrentRow.Index = .RowCount - 2 Then
                        GroupControl1.Visible = True
                        TextEdit4.Focus()
                        .CurrentCell = Nothing
                    Else
                        .CurrentCell = DataGridView1.Item(1, .CurrentRow.Index + 2)
                    End If
                ElseIf TotCrAmt > TotDbAmt Then
                    ' More credit than debit means a debit line is still needed, so a new row pair
                    ' is appended with the DrTo value in column 0.
                    If .CurrentRow.Index = .RowCount - 2 Then
                        .Rows.Add(2)
                        .Item(0, .CurrentRow.Index + 2).Value = DrTo
                    End If
                    .CurrentCell = DataGridView1.Item(1, .CurrentRow.Index + 2)
                ElseIf TotCrAmt < TotDbAmt Then
                    ' More debit than credit appends a pair labelled with the CrBy value so the
                    ' next line can carry the credit.
                    If .CurrentRow.Index = .RowCount - 2 Then
                        .Rows.Add(2)
                        .Item(0, .CurrentRow.Index + 2).Value = CrBy
                    End If
                    .CurrentCell = DataGridView1.Item(1, .CurrentRow.Index + 2)
                End If
            End With
            ' Clears the warning state that the empty-amount branch set up.
            Timer1.Enabled = False
            ErrorProvider1.Clear()
            ToolStripStatusLabel1.Visible = False
        End If
    End Sub

    Private Sub TextEdit2_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextEdit2.Validating
        ' Blocks leaving the box until the text is numeric and greater than zero; Or evaluates
        ' both tests.
        If Not IsNumeric(TextEdit2.Text) Or Val(TextEdit2.Text) <= 0 Then
            e.Cancel = True
            TextEdit2.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Pre-fills the credit box with the amount that would balance the voucher.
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
            ' The current row's own credit is added back because it is already inside TotCrAmt:
            ' debits 1000, credits 300 of which this row holds 100, suggests 1000 - 300 + 100 =
            ' 800. Nothing is suggested when credits already equal or exceed debits.
            TextEdit3.Text = Format((TotDbAmt - TotCrAmt) + DataGridView1.Item(3, DataGridView1.CurrentRow.Index).Value, CSGenDecNos)
        End If
    End Sub

    Private Sub TextEdit3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit3.KeyDown
        On Error Resume Next
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If Val(TextEdit3.Text) <= 0 Then
                ToolStripStatusLabel1.Text = "Please Type CREDIT AMOUNT for " & Trim(TextEdit1.Text) & "..!!"
                Timer1.Enabled = True
                ErrorProvider1.SetError(TextEdit3, "Please Type CREDIT AMOUNT for " & Trim(TextEdit1.Text) & "..!!")
                MessageBox.Show("Please Type CREDIT AMOUNT for " & Trim(TextEdit1.Text) & "..!!", "CREDIT AMOUNT..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                TextEdit3.Focus()
                Exit Sub
            Else
                TextEdit3.Text = FormatNumber(TextEdit3.Text, 2)
            End If
            ' Column 3 is the credit column; the rest of this handler mirrors the debit handler
            ' with the sides reversed.
            DataGridView1.Item(3, DataGridView1.CurrentRow.Index).Value = TextEdit3.Text
            TextEdit3.Visible = False
            With DataGridView1
                ' A credit adds to an existing Cr balance: 500 Cr plus 200 shows 700 Cr.
                If Trim(.Item("curDrCr", .CurrentRow.Index + 1).Value) = "Cr" Then
                    .Item("Detailscol", DataGridView1.CurrentRow.Index + 1).Value = "Cur Bal : " & Format(Math.Abs(.Item("Curamt", .CurrentRow.Index + 1).Value + CDec(TextEdit3.Text)), CSGenDecNos) & " " & .Item("curDrCr", .CurrentRow.Index + 1).Value
                ElseIf Trim(.Item("curDrCr", .CurrentRow.Index + 1).Value) = "Dr" Then
                    ' A credit reduces a Dr balance: 500 Dr less 200 gives 300 Dr; a credit of 700
                    ' flips it to 200 Cr.
                    If .Item("curamt", .CurrentRow.Index + 1).Value > CDec(TextEdit3.Text) Then
                        .Item("Detailscol", DataGridView1.CurrentRow.Index + 1).Value = "Cur Bal : " & Format(Math.Abs(.Item("Curamt", .CurrentRow.Index + 1).Value - CDec(TextEdit3.Text)), CSGenDecNos) & " " & .Item("curDrCr", .CurrentRow.Index + 1).Value
                    ElseIf .Item("curamt", .CurrentRow.Index + 1).Value < CDec(TextEdit3.Text) Then
                        .Item("Detailscol", DataGridView1.CurrentRow.Index + 1).Value = "Cur Bal : " & Format(Math.Abs(CDec(TextEdit3.Text) - .Item("Curamt", .CurrentRow.Index + 1).Value), CSGenDecNos) & " Cr"
                    Else
                        .Item("Detailscol", DataGridView1.CurrentRow.Index + 1).Value = "Cur Bal : " & Format(Math.Abs(.Item("Curamt", .CurrentRow.Index + 1).Value - CDec(TextEdit3.Text)), CSGenDecNos) & " " & .Item("curDrCr", .CurrentRow.Index + 1).Value
                    End If
                End If
            End With
            TotDbAmt = 0
            TotCrAmt = 0
            For i As Integer = 0 To DataGridView1.RowCount - 1
                TotDbAmt += DataGridView1.Item(2, i).Value
            Next
            For i As Integer = 0 To DataGridView1.RowCount - 1
                ' The current row's credit comes from the edit box, not the cell.
                If DataGridView1.Item(3, i).RowIndex = DataGridView1.CurrentRow.Index Then
                    TotCrAmt += CDbl(TextEdit3.Text)
                Else
                    TotCrAmt += DataGridView1.Item(3, i).Value
                End If
            Next
            With DataGridView1
                If TotCrAmt = TotDbAmt Then
                    If .CurrentRow.Index = .RowCount - 2 Then
                        GroupControl1.Visible = True
                        TextEdit4.Focus()
                        .CurrentCell = Nothing
                    Else
                        .CurrentCell = DataGridView1.Item(1, .CurrentRow.Index + 2)
                    End If
                ElseIf TotCrAmt > TotDbAmt Then
                    If .CurrentRow.Index = .RowCount - 2 Then
                        .Rows.Add(2)
                        .Item(0, .CurrentRow.Index + 2).Value = DrTo
                    End If
                    .CurrentCell = DataGridView1.Item(1, .CurrentRow.Index + 2)
                ElseIf TotCrAmt < TotDbAmt Then
                    If .CurrentRow.Index = .RowCount - 2 Then
                        .Rows.Add(2)
                        .Item(0, .CurrentRow.Index + 2).Value = CrBy
                    End If
                    .CurrentCell = DataGridView1.Item(1, .CurrentRow.Index + 2)
                End If
            End With
            Timer1.Enabled = False
            ErrorProvider1.Clear()
            ToolStripStatusLabel1.Visible = False
        End If
    End Sub

    Private Sub TextEdit3_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextEdit3.Validating
        ' Same rule as the debit box: the credit must be numeric and positive before focus can
        ' leave.
        If Not IsNumeric(TextEdit3.Text) Or Val(TextEdit3.Text) <= 0 Then
            e.Cancel = True
            TextEdit3.Focus()
        End If
    End Sub
    Private Sub TextEdit4_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit4.GotFocus
        ' Shows the narration list and loads it: all rows when the box is blank, otherwise the
        ' rows that FillByNarrate returns for the typed text.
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

    Private Sub TextEdit4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit4.KeyDown
        ' Arrow keys hand focus to the narration list only when it has rows, so the user can pick
        ' a stored narration.
        If e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down Then
            If NarrationDataGridView.RowCount > 0 Then
                NarrationDataGridView.Focus()
            Else
                TextEdit4.Focus()
            End If
        End If
        ' Enter or Tab finishes the narration and moves on to the group holding SimpleButton1.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            GroupControl5.Visible = True
            SimpleButton1.Focus()
            NarrationDataGridView.Visible = False
        End If
    End Sub

    Private Sub TextEdit4_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit4.TextChanged
        ' Refreshes the narration list on every keystroke, using the same blank-or-filter rule as
        ' on focus.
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

    Private Sub AcPayment_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Settings are loaded here only when LoadFrom is false.
        If Not Me.LoadFrom Then
            LoadSettings()
        End If


    End Sub

    ''' <summary>
    ''' Resets the form by rebuilding it from scratch: dispose all components and child controls,
    ''' re-run InitializeComponent, then reload voucher names for "Payment" and the settings.
    ''' </summary>
    Private Sub ToolStripSplitButton1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripSplitButton1.Click
        components.Dispose()
        ' Disposing a child removes it from Controls, so index 0 always refers to the next
        ' remaining control until the count reaches zero.
        Do While Me.Controls.Count > 0
            Me.Controls(0).Dispose()
        Loop
        Me.Controls.Clear()
        InitializeComponent()
        FindVouchers("Payment")
        LoadSettings()
    End Sub
    Private Sub ToolStripMenuItem4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem4.Click
        ChDrCr()
    End Sub

    ''' <summary>
    ''' Swaps the current entry row between Dr and Cr and moves its amount to the matching column;
    ''' only even-indexed rows, the entry rows, are changed.
    ''' </summary>
    Private Function ChDrCr()
        With DataGridView1
            If .CurrentRow.Index Mod 2 = 0 Then
                If .Item(0, .CurrentRow.Index).Value = "Dr" Then
                    .Item(0, .CurrentRow.Index).Value = "Cr"
                    ' An empty amount has a Val of 0, so it is still moved and the source cell is
                    ' cleared.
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
        Return Nothing
    End Function

    Private Sub TextEdit1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit1.KeyPress
        ' Each typed character is replaced by what CurBalance.TCase returns for it, given the text
        ' typed so far.
        e.KeyChar = CurBalance.TCase(e.KeyChar, TextEdit1.Text)
    End Sub
    Protected Overrides Function ProcessDialogKey(ByVal keyData As System.Windows.Forms.Keys) As Boolean
        ' Tab is turned into no key, so the base class does not move focus; the KeyDown handlers
        ' decide where Tab goes.
        If keyData = Keys.Tab Then
            keyData = Keys.None
        ElseIf keyData = Keys.Escape Then
            ' Escape asks for confirmation and, on Yes, disposes the form and calls
            ' MemoryManagement.FlushMemory.
            Dim MsgResult As MsgBoxResult
            MsgResult = DevExpress.XtraEditors.XtraMessageBox.Show("Are You Sure to EXIT..?", "Exit..?!", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If MsgResult = MsgBoxResult.Yes Then
                Me.Dispose()
                MemoryManagement.FlushMemory()
            End If
        End If
        Return MyBase.ProcessDialogKey(keyData)
    End Function

    Private Sub ComboBoxEdit3_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit3.SelectedIndexChanged
        ' A negative index means nothing is selected, so SelLedID keeps its previous value.
        If ComboBoxEdit3.SelectedIndex < 0 Then Exit Sub
        Dim li As LedList = ComboBoxEdit3.Properties.Items(ComboBoxEdit3.SelectedIndex)
        SelLedID = li.ItemData
    End Sub

    Private Sub ToolStripMenuItem5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem5.Click
        ' The ledger master dialog opens only when GeneralSetting.HaveRight reports the RView
        ' right for that form.
        If GeneralSetting.HaveRight(LedgerMast.Name, "RView") Then
            LedgerMast.ShowDialog()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
        End If
    End Sub

    ''' <summary>
    ''' Fills ComboBoxEdit5 with each voucher name defined for the given voucher type; GROUP BY
    ''' returns each name once.
    ''' </summary>
    Private Sub FindVouchers(ByVal VType As String)
        ComboBoxEdit5.Properties.Items.Clear()
        Dim MyConnectionString As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using Conn As New SqlConnection(MyConnectionString)
            Conn.Open()
            Dim Comm As SqlCommand
            Dim Rs As SqlDataReader
            Dim Sql As String
            Sql = "SELECT VoucherName, VoucherType FROM VTypeStru WHERE VoucherType = @VType GROUP BY VoucherName, VoucherType"
            Comm = New SqlCommand(Sql, Conn)
            ' A Nothing type is sent as an empty string so the parameter always has a value.
            Comm.Parameters.AddWithValue("@VType", If(VType, String.Empty))
            ' CloseConnection closes the connection when the reader closes; the Using block also
            ' disposes it on exit.
            Rs = Comm.ExecuteReader(CommandBehavior.CloseConnection)
            With Rs
                If .HasRows Then
                    While .Read
                        ComboBoxEdit5.Properties.Items.Add(.Item("Vouchername"))
                    End While
                    ' With several names the user must choose one; with exactly one the box is
                    ' locked and preselected. With no rows the list stays empty and the Enabled
                    ' state is not changed.
                    If ComboBoxEdit5.Properties.Items.Count > 1 Then
                        ComboBoxEdit5.Enabled = True
                    Else
                        ComboBoxEdit5.Enabled = False
                        ComboBoxEdit5.SelectedIndex = 0
                    End If
                End If
            End With
        End Using

    End Sub

    Private Sub ComboBoxEdit5_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit5.GotFocus
        ' Opens the drop-down as soon as the voucher box receives focus, so the list is visible
        ' without a click.
        ComboBoxEdit5.ShowPopup()
    End Sub

    Private Sub ComboBoxEdit5_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit5.KeyDown
        ' Enter or Tab moves on from the voucher name to TextEdit5.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            TextEdit5.Focus()
        End If
    End Sub

    Private Sub ToolStripButton6_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click
        ' Reloads the "Payment" group data through LoadGroupData and hides GroupControl4.
        LoadGroupData("Payment")
        GroupControl4.Visible = False
    End Sub
End Class
