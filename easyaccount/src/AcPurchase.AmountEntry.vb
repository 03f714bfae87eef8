' Handles keyboard entry of debit and credit amounts in a purchase voucher grid, where each entry
' row is followed by a row that shows the ledger's balance. Pressing Enter or Tab in the debit
' editor (TextEdit2) or the credit editor (TextEdit3) checks the amount and writes it into column
' 2 or 3 of the current row. It then rewrites the balance text on the row below, re-totals both
' columns and moves to the next entry row, adding rows on whichever side is short. Once the totals
' match on the last entry, focus passes to the narration box TextEdit4, whose Enter leads on to
' GroupControl5. The handlers share TotDbAmt and TotCrAmt, and each handler resets them before
' summing; tax figures pass through GetSTDetails and the abatement editor, which both end in
' GetSTCalculation.
Imports System.Data.OleDb
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Partial Public Class AcPurchase
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' On Error Resume Next makes a failing line, such as reading a balance cell on a row that does
    ''' not exist, be skipped, and the handler carries on with the next statement.
    ''' </summary>
    Private Sub TextEdit2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit2.KeyDown
        On Error Resume Next
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' Val returns 0 for text that does not start with a number, so blank or non-numeric
            ' input is rejected here along with zero and negative amounts; the editor keeps focus
            ' and the grid is left unchanged.
            If Val(TextEdit2.Text) <= 0 Then
                ToolStripStatusLabel1.Text = "Please Type DEBIT AMOUNT for " & Trim(TextEdit1.Text) & "..!!"
                Timer1.Enabled = True
                ErrorProvider1.SetError(TextEdit2, "Please Type DEBIT AMOUNT for " & Trim(TextEdit1.Text) & "..!!")
                MessageBox.Show("Please Type DEBIT AMOUNT for " & Trim(TextEdit1.Text) & "..!!", "DEBIT AMOUNT..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                TextEdit2.Focus()
                Exit Sub
            End If
            ' The cell gets the two-decimal FormatNumber text, while the balance text below uses
            ' the CSGenDecNos format.
            TextEdit2.Text = FormatNumber((TextEdit2.Text), 2)
            With DataGridView1
                .Item(2, DataGridView1.CurrentRow.Index).Value = TextEdit2.Text
                TextEdit2.Visible = False
                ' The row just below the current entry carries the ledger's balance (Curamt,
                ' curDrCr) and the Detailscol text rewritten here. A debit on a Dr balance adds to
                ' it, so 500 Dr with a debit of 200 shows 700 Dr.
                If Trim(.Item("curDrCr", .CurrentRow.Index + 1).Value) = "Dr" Then
                    .Item("Detailscol", DataGridView1.CurrentRow.Index + 1).Value = "Cur Bal : " & Format(Math.Abs(.Item("Curamt", .CurrentRow.Index + 1).Value + CDec(TextEdit2.Text)), CSGenDecNos) & " " & .Item("curDrCr", .CurrentRow.Index + 1).Value
                ElseIf Trim(.Item("curDrCr", .CurrentRow.Index + 1).Value) = "Cr" Then
                    ' On a Cr balance each branch shows the absolute gap between balance and
                    ' debit, so 500 Cr with a debit of 200 shows 300.00. The suffix is the stored
                    ' curDrCr, except that a debit larger than the balance shows Dr.
                    If .Item("curamt", .CurrentRow.Index + 1).Value > CDec(TextEdit2.Text) Then
                        .Item("Detailscol", DataGridView1.CurrentRow.Index + 1).Value = "Cur Bal : " & Format(Math.Abs(.Item("Curamt", .CurrentRow.Index + 1).Value - CDec(TextEdit2.Text)), CSGenDecNos) & " " & .Item("curDrCr", .CurrentRow.Index + 1).Value
                    ElseIf .Item("curamt", .CurrentRow.Index + 1).Value < CDec(TextEdit2.Text) Then
                        .Item("Detailscol", DataGridView1.CurrentRow.Index + 1).Value = "Cur Bal : " & Format(Math.Abs(CDec(TextEdit2.Text) - .Item("Curamt", .CurrentRow.Index + 1).Value), CSGenDecNos) & " " & "Dr"
                    Else
                        .Item("Detailscol", DataGridView1.CurrentRow.Index + 1).Value = "Cur Bal : " & Format(Math.Abs(.Item("Curamt", .CurrentRow.Index + 1).Value - CDec(TextEdit2.Text)), CSGenDecNos) & " " & .Item("curDrCr", .CurrentRow.Index + 1).Value
                    End If
                End If
            End With
            ' The current row's debit is taken from the editor text rather than the cell, so the
            ' total includes the value just accepted; credits are summed straight from column 3.
            ' For example, debits of 1,000 against credits of 600 leave TotCrAmt below TotDbAmt.
            TotDbAmt = 0 : TotCrAmt = 0
            For R As Integer = 0 To DataGridView1.RowCount - 1
                If DataGridView1.Item(2, R).RowIndex = DataGridView1.CurrentRow.Index Then
                    TotDbAmt += CDbl(TextEdit2.Text)
                Else
                    TotDbAmt = TotDbAmt + DataGridView1.Item(2, R).Value()
                End If

            Next
            For R As Integer = 0 To DataGridView1.RowCount - 1
                TotCrAmt = TotCrAmt + DataGridView1.Item(3, R).Value()
            Next
            With DataGridView1
                If TotCrAmt = TotDbAmt Then
                    ' RowCount - 2 marks the last entry row, because its balance row comes after
                    ' it; entry rows are two apart, which is why the cursor moves to
                    ' CurrentRow.Index + 2. Matching totals on the last entry clear the current
                    ' cell and open the narration group; matching totals earlier in the grid just
                    ' move down.
                    If .CurrentRow.Index = .RowCount - 2 Then
                        GroupControl1.Visible = True : TextEdit4.Focus()
                        .CurrentCell = Nothing
                    Else
                        .CurrentCell = .Item(1, .CurrentRow.Index + 2)
                    End If
                ElseIf TotCrAmt > TotDbAmt Then
                    ' When credits exceed debits on the last entry, two rows are added and the new
                    ' entry row is prefilled with DrTo, so the next line is a debit; the branch
                    ' below does the reverse with CrBy. For example, 600 of credit against 1,000
                    ' of debit adds a CrBy row.
                    If .CurrentRow.Index = .RowCount - 2 Then
                        .Rows.Add(2)
                        .Item(0, .CurrentRow.Index + 2).Value = DrTo
                    End If
                    .CurrentCell = .Item(1, .CurrentRow.Index + 2)
                ElseIf TotCrAmt < TotDbAmt Then
                    If .CurrentRow.Index = .RowCount - 2 Then
                        .Rows.Add(2)
                        .Item(0, .CurrentRow.Index + 2).Value = CrBy
                    End If
                    .CurrentCell = .Item(1, .CurrentRow.Index + 2)
                End If
            End With
            ' Once the amount is accepted, the error marker, the status message and Timer1, all
            ' set by an earlier rejection, are cleared.
            Timer1.Enabled = False
            ErrorProvider1.Clear()
            ToolStripStatusLabel1.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Stops focus leaving the debit editor, for instance by mouse, unless the text is numeric and
    ''' above zero; Or evaluates both sides, and Val of non-numeric text is 0.
    ''' </summary>
    Private Sub TextEdit2_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextEdit2.Validating
        If Not IsNumeric(TextEdit2.Text) Or Val(TextEdit2.Text) <= 0 Then e.Cancel = True : TextEdit2.Focus()
    End Sub
    ''' <summary>
    ''' Pre-fills the credit editor with the amount that would balance the voucher: the gap between
    ''' total debits and total credits, plus the credit already in the current row, since that old
    ''' value is counted in TotCrAmt. With debits of 1,000 and credits of 600, of which 200 sit on
    ''' this row, the result is 1,000 - 600 + 200 = 600. Nothing is suggested when credits already
    ''' equal or exceed debits.
    ''' </summary>
    Private Sub TextEdit3_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit3.GotFocus
        On Error Resume Next
        TotDbAmt = 0 : TotCrAmt = 0
        For R As Integer = 0 To DataGridView1.RowCount - 1
            TotDbAmt = TotDbAmt + DataGridView1.Item(2, R).Value()
        Next
        For R As Integer = 0 To DataGridView1.RowCount - 1
            TotCrAmt = TotCrAmt + DataGridView1.Item(3, R).Value()
        Next
        TotCrAmt = (TotCrAmt)
        If TotCrAmt < TotDbAmt Then
            TextEdit3.Text = Format(TotDbAmt - TotCrAmt + DataGridView1.Item(3, DataGridView1.CurrentRow.Index).Value, CSGenDecNos)
        End If
        ' For rows whose taxtypecol is Service Tax or Excise, the debit editor TextEdit2 is loaded
        ' from Label10 or Label13; if CDec fails on the label text, On Error Resume Next skips the
        ' assignment.
        If DataGridView1.Item("taxtypecol", DataGridView1.CurrentRow.Index).Value = "Service Tax" Then
            TextEdit2.Text = Format((CDec(Label10.Text)), CSGenDecNos)
        ElseIf DataGridView1.Item("taxtypecol", DataGridView1.CurrentRow.Index).Value = "Excise" Then
            TextEdit2.Text = Format((CDec(Label13.Text)), CSGenDecNos)
        End If
    End Sub
    ''' <summary>
    ''' Mirrors the debit handler with the sides swapped: the amount goes to column 3 and a Cr
    ''' balance grows by it, while a Dr balance shrinks. For example, 500 Dr with a credit of 200
    ''' shows 300 Dr, and a credit of 700 shows 200 Cr.
    ''' </summary>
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
            End If
            TextEdit3.Text = FormatNumber((TextEdit3.Text), 2)
            With DataGridView1
                .Item(3, DataGridView1.CurrentRow.Index).Value = TextEdit3.Text
                TextEdit3.Visible = False
                If Trim(.Item("curDrCr", .CurrentRow.Index + 1).Value) = "Cr" Then
                    .Item("Detailscol", DataGridView1.CurrentRow.Index + 1).Value = "Cur Bal : " & Format(Math.Abs(.Item("Curamt", .CurrentRow.Index + 1).Value + CDec(TextEdit3.Text)), CSGenDecNos) & " " & .Item("curDrCr", .CurrentRow.Index + 1).Value
                ElseIf Trim(.Item("curDrCr", .CurrentRow.Index + 1).Value) = "Dr" Then
                    If .Item("curamt", .CurrentRow.Index + 1).Value > CDec(TextEdit3.Text) Then
                        .Item("Detailscol", DataGridView1.CurrentRow.Index + 1).Value = "Cur Bal : " & Format(Math.Abs(.Item("Curamt", .CurrentRow.Index + 1).Value - CDec(TextEdit3.Text)), CSGenDecNos) & " " & .Item("curDrCr", .CurrentRow.Index + 1).Value
                    ElseIf .Item("curamt", .CurrentRow.Index + 1).Value < CDec(TextEdit3.Text) Then
                        .Item("Detailscol", DataGridView1.CurrentRow.Index + 1).Value = "Cur Bal : " & Format(Math.Abs(CDec(TextEdit3.Text) - .Item("Curamt", .CurrentRow.Index + 1).Value), CSGenDecNos) & " " & "Cr"
                    Else
                        .Item("Detailscol", DataGridView1.CurrentRow.Index + 1).Value = "Cur Bal : " & Format(Math.Abs(.Item("Curamt", .CurrentRow.Index + 1).Value - CDec(TextEdit3.Text)), CSGenDecNos) & " " & .Item("curDrCr", .CurrentRow.Index + 1).Value
                    End If
                End If
            End With

            TotDbAmt = 0 : TotCrAmt = 0
            For R As Integer = 0 To DataGridView1.RowCount - 1
                TotDbAmt = TotDbAmt + DataGridView1.Item(2, R).Value()
            Next
            ' Here the current row's credit comes from the editor and the debits come from the
            ' cells; the navigation that follows matches the debit handler.
            For R As Integer = 0 To DataGridView1.RowCount - 1
                If DataGridView1.Item(3, R).RowIndex = DataGridView1.CurrentRow.Index Then
                    TotCrAmt += CDbl(TextEdit3.Text)
                Else
                    TotCrAmt = TotCrAmt + DataGridView1.Item(3, R).Value()
                End If
            Next
            With DataGridView1
                If TotCrAmt = TotDbAmt Then
                    If .CurrentRow.Index = .RowCount - 2 Then
                        GroupControl1.Visible = True : TextEdit4.Focus()
                        .CurrentCell = Nothing
                    Else
                        .CurrentCell = .Item(1, .CurrentRow.Index + 2)
                    End If
                ElseIf TotCrAmt > TotDbAmt Then
                    If .CurrentRow.Index = .RowCount - 2 Then
                        .Rows.Add(2)
                        .Item(0, .CurrentRow.Index + 2).Value = DrTo
                    End If
                    .CurrentCell = .Item(1, .CurrentRow.Index + 2)
                ElseIf TotCrAmt < TotDbAmt Then
                    If .CurrentRow.Index = .RowCount - 2 Then
                        .Rows.Add(2)
                        .Item(0, .CurrentRow.Index + 2).Value = CrBy
                    End If
                    .CurrentCell = .Item(1, .CurrentRow.Index + 2)
                End If
            End With
            Timer1.Enabled = False
            ErrorProvider1.Clear()
            ToolStripStatusLabel1.Visible = False
        End If
    End Sub

    Private Sub TextEdit3_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextEdit3.Validating
        If Not IsNumeric(TextEdit3.Text) Or Val(TextEdit3.Text) <= 0 Then e.Cancel = True : TextEdit3.Focus()
    End Sub

    ''' <summary>
    ''' Shows the narration grid and fills it with every stored narration when the box is blank, or
    ''' with the rows FillByNarrate matches on the typed text. Load errors appear in a message box
    ''' and do not stop entry.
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
    ''' Up and Down hand focus to the narration grid only when it has rows to pick from. Enter or
    ''' Tab accepts the text, hides the grid and moves to SimpleButton1 in GroupControl5.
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
    ''' Refilling on every keystroke keeps the list in step with the typed text, using the same
    ''' blank-or-filtered choice as the focus handler.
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
    ''' Settings are loaded only when LoadFrom is False.
    ''' </summary>
    Private Sub AcPurchase_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If LoadFrom = False Then
            LoadSettings()
        End If
    End Sub

    ''' <summary>
    ''' Shows the ledger name SerLed and places SerAmt in Label4 and Label6 through GetLabelAlign,
    ''' which is given each label's left position and width, then recalculates through
    ''' GetSTCalculation. The function declares no return type and always returns Nothing, so
    ''' callers use it only for these effects.
    ''' </summary>
    Private Function GetSTDetails(ByVal SerLed As String, ByVal SerAmt As Decimal)
        LabelControl11.Text = SerLed
        Label4.Text = GetLabelAlign(Label4, Label4.Left, Label4.Width, SerAmt)
        Label6.Text = GetLabelAlign(Label6, Label6.Left, Label6.Width, SerAmt)
        GetSTCalculation()
        Return Nothing
    End Function

    ''' <summary>
    ''' Unlike the amount editors, the abatement percentage accepts zero; it rejects text that is
    ''' not numeric or is below zero. An accepted value is formatted to two decimals before
    ''' GetSTCalculation runs, and focus then moves to TextEdit6.
    ''' </summary>
    Private Sub TextEdit5_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit5.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If Not IsNumeric(TextEdit5.Text) Then
                ToolStripStatusLabel1.Text = "Please Type ABATEMENT PERCENTAGE..!!"
                Timer1.Enabled = True
                ErrorProvider1.SetError(TextEdit5, "Please Type ABATEMENT PERCENTAGE..!!")
                MessageBox.Show("Please Type ABATEMENT PERCENTAGE..!!", "ABATEMENT PERCENTAGE..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                TextEdit5.Focus()
            ElseIf Val(TextEdit5.Text) < 0 Then
                ToolStripStatusLabel1.Text = "Please Type ABATEMENT PERCENTAGE..!!"
                Timer1.Enabled = True
                ErrorProvider1.SetError(TextEdit5, "Please Type ABATEMENT PERCENTAGE..!!")
                MessageBox.Show("Please Type ABATEMENT PERCENTAGE..!!", "ABATEMENT PERCENTAGE..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                TextEdit5.Focus()
            Else
                TextEdit5.Text = FormatNumber((TextEdit5.Text), 2)
                GetSTCalculation()
                TextEdit6.Focus()
                Timer1.Enabled = True
                ErrorProvider1.Clear()
                ToolStripStatusLabel1.Visible = False
            End If
        End If
    End Sub
End Class
