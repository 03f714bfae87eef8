' Handles amount entry for the note's voucher grid. Each entry row is followed by a details row at
' Index + 1, and the next entry sits at Index + 2. The debit and credit editors write the typed
' amount into the current entry, which is column 2 for debits and column 3 for credits. They then
' update the balance text in the details row, re-total both columns into the form fields TotDbAmt
' and TotCrAmt, and move to the next entry, add one, or open narration once the totals match. The
' narration editor filters a list through the table adapter, and FindVouchers loads voucher names
' for a type.
Imports System.Data.SqlClient
Imports System.Configuration
Imports DevExpress.XtraEditors

Partial Public Class AcCrNote
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Enter or Tab commits the debit. Because of On Error Resume Next, a statement that fails is
    ''' skipped and the rest of the handler still runs.
    ''' </summary>
    Private Sub TextEdit2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit2.KeyDown
        On Error Resume Next
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' Val reads only leading digits and gives 0 for text such as "abc", so blank and
            ' non-numeric input land here along with zero and negatives.
            If Val(TextEdit2.Text) <= 0 Then
                ToolStripStatusLabel1.Text = "Please Type DEBIT AMOUNT for " & Trim(TextEdit1.Text) & "..!!"
                Timer1.Enabled = True
                ErrorProvider1.SetError(TextEdit2, "Please Type DEBIT AMOUNT for " & Trim(TextEdit1.Text) & "..!!")
                MessageBox.Show("Please Type DEBIT AMOUNT for " & Trim(TextEdit1.Text) & "..!!", "DEBIT AMOUNT..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                TextEdit2.Focus()
                Exit Sub
            End If
            ' Under common regional settings, 1500 becomes "1,500.00". This same text goes into
            ' the grid cell and into the totals below.
            TextEdit2.Text = FormatNumber(TextEdit2.Text, 2)
            DataGridView1.Item(2, DataGridView1.CurrentRow.Index).Value = TextEdit2.Text
            TextEdit2.Visible = False

            With DataGridView1
                ' The details row under the entry holds the ledger's balance in Curamt and
                ' curDrCr. A debit adds to a Dr balance and is netted against a Cr balance.
                ' Math.Abs keeps the figure positive, so Cr 500 less a debit of 200 shows 300. The
                ' Dr/Cr suffix is copied from curDrCr unless the debit exceeds a Cr balance, which shows Dr.
                If Trim(DataGridView1.Item("curDrCr", .CurrentRow.Index + 1).Value) = "Dr" Then
                    DataGridView1.Item("Detailscol", DataGridView1.CurrentRow.Index + 1).Value = "Cur Bal : " & Format(Math.Abs(.Item("Curamt", .CurrentRow.Index + 1).Value + CDec(TextEdit2.Text)), CSGenDecNos) & " " & .Item("curDrCr", .CurrentRow.Index + 1).Value
                ElseIf Trim(DataGridView1.Item("curDrCr", .CurrentRow.Index + 1).Value) = "Cr" Then
                    If DataGridView1.Item("curamt", .CurrentRow.Index + 1).Value > CDec(TextEdit2.Text) Then
                        DataGridView1.Item("Detailscol", DataGridView1.CurrentRow.Index + 1).Value = "Cur Bal : " & Format(Math.Abs(.Item("Curamt", .CurrentRow.Index + 1).Value - CDec(TextEdit2.Text)), CSGenDecNos) & " " & .Item("curDrCr", .CurrentRow.Index + 1).Value
                    ElseIf DataGridView1.Item("curamt", .CurrentRow.Index + 1).Value < CDec(TextEdit2.Text) Then
                        DataGridView1.Item("Detailscol", DataGridView1.CurrentRow.Index + 1).Value = "Cur Bal : " & Format(Math.Abs(CDec(TextEdit2.Text) - .Item("Curamt", .CurrentRow.Index + 1).Value), CSGenDecNos) & " " & "Dr"
                    Else
                        DataGridView1.Item("Detailscol", DataGridView1.CurrentRow.Index + 1).Value = "Cur Bal : " & Format(Math.Abs(.Item("Curamt", .CurrentRow.Index + 1).Value - CDec(TextEdit2.Text)), CSGenDecNos) & " " & .Item("curDrCr", .CurrentRow.Index + 1).Value
                    End If
                End If
            End With

            ' Both totals are form-level fields that TextEdit3_GotFocus also reads, so they are
            ' reset before each re-sum.
            TotDbAmt = 0
            TotCrAmt = 0
            ' The Integer counter covers every row in these sums.
            Dim I As Integer
            For I = 0 To DataGridView1.RowCount - 1
                ' Item(2, I).RowIndex is simply I. For the current entry the editor text is summed
                ' instead of the cell, which makes the freshly typed debit count.
                If DataGridView1.Item(2, I).RowIndex = DataGridView1.CurrentRow.Index Then
                    TotDbAmt = TotDbAmt + TextEdit2.Text
                Else
                    TotDbAmt = TotDbAmt + DataGridView1.Item(2, I).Value
                End If
            Next
            For I = 0 To DataGridView1.RowCount - 1
                TotCrAmt = TotCrAmt + DataGridView1.Item(3, I).Value
            Next

            With DataGridView1
                ' The current entry is the last one when its details row is the grid's final row,
                ' that is, when Index = RowCount - 2. Balanced totals at the last entry end amount
                ' entry and move to narration in TextEdit4.
                If TotCrAmt = TotDbAmt Then
                    If .CurrentRow.Index = .RowCount - 2 Then
                        GroupControl1.Visible = True
                        TextEdit4.Focus()
                        .CurrentCell = Nothing
                    Else
                        ' Balanced but not at the end: the cursor moves to column 1 of the next
                        ' entry, two rows down.
                        .CurrentCell = DataGridView1.Item(1, .CurrentRow.Index + 2)
                    End If
                ElseIf TotCrAmt > TotDbAmt Then
                    If .CurrentRow.Index = .RowCount - 2 Then
                        .Rows.Add(2)
                        DataGridView1.Item(0, .CurrentRow.Index + 2).Value = DrTo
                    End If
                    .CurrentCell = DataGridView1.Item(1, .CurrentRow.Index + 2)
                ElseIf TotCrAmt < TotDbAmt Then
                    If .CurrentRow.Index = .RowCount - 2 Then
                        .Rows.Add(2)
                        DataGridView1.Item(0, .CurrentRow.Index + 2).Value = CrBy
                    End If
                    .CurrentCell = DataGridView1.Item(1, .CurrentRow.Index + 2)
                End If
            End With


            ' Clears the warnings left by an earlier rejected attempt, now that a valid amount has
            ' been committed.
            Timer1.Enabled = False
            ErrorProvider1.Clear()
            ToolStripStatusLabel1.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' IsNumeric also rejects text such as "12abc", which Val alone would read as 12. Cancelling
    ''' keeps focus in the editor until the text is a positive number.
    ''' </summary>
    Private Sub TextEdit2_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextEdit2.Validating
        If Not IsNumeric(TextEdit2.Text) Or Val(TextEdit2.Text) <= 0 Then
            e.Cancel = True
            TextEdit2.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Pre-fills the credit with the amount that balances the voucher. It adds back the current
    ''' row's own credit because that credit is already in TotCrAmt. For example, debits 1,000 and
    ''' credits 600, of which 100 is this row, give 1,000 - 600 + 100 = 500.
    ''' </summary>
    Private Sub TextEdit3_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit3.GotFocus
        On Error Resume Next
        TotDbAmt = 0
        TotCrAmt = 0
        Dim I As Integer
        For I = 0 To DataGridView1.RowCount - 1
            TotDbAmt = TotDbAmt + DataGridView1.Item(2, I).Value
        Next
        For I = 0 To DataGridView1.RowCount - 1
            TotCrAmt = TotCrAmt + DataGridView1.Item(3, I).Value
        Next

        TotCrAmt = TotCrAmt 'Cr Amt
        ' When credits already equal or exceed debits, the editor's text is left as it was.
        If TotCrAmt < TotDbAmt Then
            TextEdit3.Text = FormatNumber(TotDbAmt - TotCrAmt + DataGridView1.Item(3, DataGridView1.CurrentRow.Index).Value, 2)
        End If
    End Sub

    ''' <summary>
    ''' Credit counterpart of TextEdit2_KeyDown. It writes to column 3, and its balance logic and
    ''' navigation mirror the debit side.
    ''' </summary>
    Private Sub TextEdit3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit3.KeyDown
        On Error Resume Next
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If Val(TextEdit3.Text) <= 0 Then
                ToolStripStatusLabel1.Text = "Please Type CREDIT AMOUNT for " & Trim(TextEdit1.Text) & "..!!"
                Timer1.Enabled = True
                ErrorProvider1.SetError(TextEdit3, "Please Type CREDIT AMOUNT for " & Trim(TextEdit1.Text) & "..!!")
                MessageBox.Show("Please Type CREDIT AMOUNT for " & Trim(TextEdit1.Text) & "..!!", "CREDIT AMOUNT..?!", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                TextEdit3.Focus()
                Exit Sub
            End If
            TextEdit3.Text = FormatNumber(TextEdit3.Text, 2)
            DataGridView1.Item(3, DataGridView1.CurrentRow.Index).Value = TextEdit3.Text
            TextEdit3.Visible = False

            With DataGridView1
                ' A credit adds to a Cr balance and is netted against a Dr balance. The suffix
                ' comes from curDrCr unless the credit exceeds a Dr balance, which shows Cr.
                If Trim(DataGridView1.Item("curDrCr", .CurrentRow.Index + 1).Value) = "Cr" Then
                    DataGridView1.Item("Detailscol", DataGridView1.CurrentRow.Index + 1).Value = "Cur Bal : " & Format(Math.Abs(.Item("Curamt", .CurrentRow.Index + 1).Value + CDec(TextEdit3.Text)), CSGenDecNos) & " " & .Item("curDrCr", .CurrentRow.Index + 1).Value
                ElseIf Trim(DataGridView1.Item("curDrCr", .CurrentRow.Index + 1).Value) = "Dr" Then
                    If DataGridView1.Item("curamt", .CurrentRow.Index + 1).Value > CDec(TextEdit3.Text) Then
                        DataGridView1.Item("Detailscol", DataGridView1.CurrentRow.Index + 1).Value = "Cur Bal : " & Format(Math.Abs(.Item("Curamt", .CurrentRow.Index + 1).Value - CDec(TextEdit3.Text)), CSGenDecNos) & " " & .Item("curDrCr", .CurrentRow.Index + 1).Value
                    ElseIf DataGridView1.Item("curamt", .CurrentRow.Index + 1).Value < CDec(TextEdit3.Text) Then
                        DataGridView1.Item("Detailscol", DataGridView1.CurrentRow.Index + 1).Value = "Cur Bal : " & Format(Math.Abs(CDec(TextEdit3.Text) - .Item("Curamt", .CurrentRow.Index + 1).Value), CSGenDecNos) & " " & "Cr"
                    Else
                        DataGridView1.Item("Detailscol", DataGridView1.CurrentRow.Index + 1).Value = "Cur Bal : " & Format(Math.Abs(.Item("Curamt", .CurrentRow.Index + 1).Value - CDec(TextEdit3.Text)), CSGenDecNos) & " " & .Item("curDrCr", .CurrentRow.Index + 1).Value
                    End If
                End If
            End With
            TotDbAmt = 0
            TotCrAmt = 0
            Dim I As Integer
            For I = 0 To DataGridView1.RowCount - 1
                TotDbAmt = TotDbAmt + DataGridView1.Item(2, I).Value
            Next
            For I = 0 To DataGridView1.RowCount - 1
                ' As on the debit side, the current row's credit is taken from the editor text
                ' rather than the cell.
                If DataGridView1.Item(3, I).RowIndex = DataGridView1.CurrentRow.Index Then
                    TotCrAmt = TotCrAmt + TextEdit3.Text
                Else
                    TotCrAmt = TotCrAmt + DataGridView1.Item(3, I).Value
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
                        DataGridView1.Item(0, .CurrentRow.Index + 2).Value = DrTo
                    End If
                    .CurrentCell = DataGridView1.Item(1, .CurrentRow.Index + 2)
                ElseIf TotCrAmt < TotDbAmt Then
                    If .CurrentRow.Index = .RowCount - 2 Then
                        .Rows.Add(2)
                        DataGridView1.Item(0, .CurrentRow.Index + 2).Value = CrBy
                    End If
                    .CurrentCell = DataGridView1.Item(1, .CurrentRow.Index + 2)
                End If
            End With
            Timer1.Enabled = False
            ErrorProvider1.Clear()
            ToolStripStatusLabel1.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Same rule as the debit editor: focus cannot leave until the text is numeric and above zero.
    ''' </summary>
    Private Sub TextEdit3_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextEdit3.Validating
        If Not IsNumeric(TextEdit3.Text) Or Val(TextEdit3.Text) <= 0 Then
            e.Cancel = True
            TextEdit3.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Shows the narration list each time the field is entered. Empty text loads every narration,
    ''' and otherwise FillByNarrate filters by the typed text. Load errors are shown in a message
    ''' box and are not rethrown.
    ''' </summary>
    Private Sub TextEdit4_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit4.GotFocus
        NarrationDataGridView.Visible = True
        If Trim(TextEdit4.Text) = "" Then
            Try
                Me.TANarration.Fill(Me.EasyaccountDataSet1.Narration)
            Catch ex As System.Exception
                System.Windows.Forms.MessageBox.Show(ex.Message)
            End Try
        Else
            Try
                Me.TANarration.FillByNarrate(Me.EasyaccountDataSet1.Narration, TextEdit4.Text)
            Catch ex As System.Exception
                System.Windows.Forms.MessageBox.Show(ex.Message)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Up or Down passes focus into the narration list, but only when the list has rows to pick
    ''' from.
    ''' </summary>
    Private Sub TextEdit4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit4.KeyDown
        If e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down Then
            If NarrationDataGridView.RowCount > 0 Then
                NarrationDataGridView.Focus()
            Else
                TextEdit4.Focus()
            End If
        End If

        ' Enter or Tab ends narration: the group holding SimpleButton1 is shown and focused, and
        ' the list is hidden.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            GroupControl5.Visible = True
            SimpleButton1.Focus()
            NarrationDataGridView.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Refills the list on every keystroke with the same rule as on focus, so the list follows what
    ''' has been typed so far.
    ''' </summary>
    Private Sub TextEdit4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit4.TextChanged
        If Trim(TextEdit4.Text) = "" Then
            Try
                Me.TANarration.Fill(Me.EasyaccountDataSet1.Narration)
            Catch ex As System.Exception
                System.Windows.Forms.MessageBox.Show(ex.Message)
            End Try
        Else
            Try
                Me.TANarration.FillByNarrate(Me.EasyaccountDataSet1.Narration, TextEdit4.Text)
            Catch ex As System.Exception
                System.Windows.Forms.MessageBox.Show(ex.Message)
            End Try
        End If
    End Sub

    Private Sub AcCrNote_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' LoadSettings runs only when LoadFrom is False.
        If LoadFrom = False Then
            LoadSettings()
        End If
    End Sub

    ''' <summary>
    ''' Flips the current entry between Dr and Cr and moves its amount to the matching column. For
    ''' example, an entry "Dr" with 250.00 in column 2 becomes "Cr" with 250.00 in column 3, and
    ''' column 2 is cleared. Odd-indexed rows are details rows and are left untouched. The function
    ''' returns Nothing and is used only for this effect.
    ''' </summary>
    Private Function ChDrCr()
        With DataGridView1
            If .CurrentRow.Index Mod 2 = 0 Then
                If .Item(0, .CurrentRow.Index).Value = "Dr" Then
                    .Item(0, .CurrentRow.Index).Value = "Cr"
                    If Val(.Item(2, .CurrentRow.Index).Value) >= 0 Then
                        .Item(3, .CurrentRow.Index).Value = .Item(2, .CurrentRow.Index).Value
                        .Item(2, .CurrentRow.Index).Value = Nothing
                    End If
                ElseIf DataGridView1.Item(0, .CurrentRow.Index).Value = "Cr" Then
                    .Item(0, .CurrentRow.Index).Value = "Dr"
                    If Val(.Item(3, .CurrentRow.Index).Value) >= 0 Then
                        .Item(2, .CurrentRow.Index).Value = .Item(3, .CurrentRow.Index).Value
                        .Item(3, .CurrentRow.Index).Value = Nothing
                    End If
                End If
            End If
        End With
        ChDrCr = Nothing
    End Function

    Private Sub ToolStripMenuItem4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem4.Click
        ChDrCr()
    End Sub
    Private Sub TextEdit1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit1.KeyPress
        ' Each typed character is replaced by what CurBalance.TCase returns for it, given the text
        ' already in TextEdit1.
        e.KeyChar = CurBalance.TCase(e.KeyChar, TextEdit1.Text)
    End Sub

    ''' <summary>
    ''' Tab is changed to Keys.None before the base call, so the form's own Tab focus navigation
    ''' does not run. Escape asks for confirmation, then disposes the form and calls
    ''' MemoryManagement.FlushMemory.
    ''' </summary>
    Protected Overrides Function ProcessDialogKey(ByVal keyData As Keys) As Boolean
        If keyData = Keys.Tab Then
            keyData = Keys.None
        ElseIf keyData = Keys.Escape Then
            Dim result As MsgBoxResult = DevExpress.XtraEditors.XtraMessageBox.Show("Are You Sure to EXIT..?", "Exit..?!", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If result = MsgBoxResult.Yes Then
                Me.Dispose()
                MemoryManagement.FlushMemory()
            End If
        End If
        Return MyBase.ProcessDialogKey(keyData)
    End Function

    Private Sub ComboBoxEdit3_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit3.SelectedIndexChanged
        Dim ll As LedList
        ' SelectedIndex is -1 when nothing is chosen, so SelLedID keeps its previous value.
        If ComboBoxEdit3.SelectedIndex < 0 Then Exit Sub
        ' The combo's items are LedList objects, and their ItemData becomes the selected ledger
        ' ID.
        ll = ComboBoxEdit3.Properties.Items(ComboBoxEdit3.SelectedIndex)
        SelLedID = ll.ItemData
    End Sub

#Region "Find Voucher"

    Private Sub ToolStripMenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem5.Click
        ' LedgerMast opens as a modal dialog only when the user holds the RView right for it.
        ' Otherwise a message is shown.
        If GeneralSetting.HaveRight(LedgerMast.Name, "RView") Then
            LedgerMast.ShowDialog()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Lists the voucher names defined for VType in ComboBoxEdit5. The list is cleared first, so
    ''' repeated calls replace the entries instead of appending to them.
    ''' </summary>
    Private Sub FindVouchers(ByVal VType As String)
        ComboBoxEdit5.Properties.Items.Clear()
        Dim connectionString As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using myConnection As New SqlConnection(connectionString)
            Dim sqlCmd As SqlCommand
            Dim SqlReader As SqlDataReader
            myConnection.Open()
            Dim strSQL As String
            ' GROUP BY returns each VoucherName and VoucherType pair once, even when VTypeStru
            ' holds several rows for it.
            strSQL = "SELECT VoucherName, VoucherType FROM VTypeStru WHERE VoucherType = @VType GROUP BY VoucherName, VoucherType"
            sqlCmd = New SqlCommand(strSQL, myConnection)
            ' A Nothing VType is sent as an empty string, since a Nothing parameter value would
            ' leave @VType without a value.
            sqlCmd.Parameters.AddWithValue("@VType", If(VType, ""))
            ' CloseConnection ties the connection's lifetime to the reader, and the Using block
            ' also disposes the connection when it ends.
            SqlReader = sqlCmd.ExecuteReader(CommandBehavior.CloseConnection)
            With SqlReader
                ' When the type has no rows, the combo stays empty and its Enabled state is not
                ' changed.
                If .HasRows Then
                    While .Read
                        ComboBoxEdit5.Properties.Items.Add(SqlReader("Vouchername"))
                    End While
                    ' The combo is enabled only when there is a real choice. With exactly one name
                    ' it is disabled and that single item is selected automatically.
                    If DirectCast(ComboBoxEdit5.Properties.Items, System.Collections.CollectionBase).Count > 1 Then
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
        ' Opens the drop-down as soon as the combo gets focus, so a name can be picked with the
        ' keyboard straight away.
        ComboBoxEdit5.ShowPopup()
    End Sub

    Private Sub ComboBoxEdit5_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit5.KeyDown
        ' Enter or Tab moves on to TextEdit5. Any other key is handled by the combo itself.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then TextEdit5.Focus()
    End Sub
#End Region

End Class
