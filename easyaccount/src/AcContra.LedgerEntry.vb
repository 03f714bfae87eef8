' Drives the ledger and amount entry of a voucher grid on the form, in which each entry row holds
' a Dr/Cr marker in column 0, a ledger name in column 1, a debit in column 2 and a credit in
' column 3, and the row below it carries that ledger's balance details. TextEdit1 chooses a ledger
' from a lookup grid that is refilled as the user types, then fetches its tax settings and current
' balance. TextEdit2 takes a debit amount and updates the balance line. TextEdit3 is prefilled
' with a credit amount. Every amount handler first recomputes the shared TotDbAmt and TotCrAmt
' totals, and the side that is short decides which marker the next entry row gets.
Option Strict Off
Imports System.Configuration
Imports System.Threading
Imports System.Data.SqlClient

Partial Public Class AcContra
    Inherits System.Windows.Forms.Form

    Private Sub TextEdit1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit1.KeyDown
        ' J is an Integer, so this loop covers every row index.
        Dim J As Integer
        Dim QBalance As Decimal = 0.0
        Dim QBalanceDrCr As String = ""

        ' Up/Down moves into the lookup grid only when it has rows, so the arrow keys scroll the
        ' suggestions and never land on an empty grid.
        If ((e.KeyCode = Keys.Up) Or (e.KeyCode = Keys.Down)) Then
            If LedMastQueryDataGridView.RowCount > 0 Then
                LedMastQueryDataGridView.Focus()
            Else
                TextEdit1.Focus()
            End If
        End If

        If ((e.KeyCode = Keys.Enter) Or (e.KeyCode = Keys.Tab)) Then
            With LedMastQueryDataGridView
                If LedMastQueryDataGridView.RowCount > 0 Then
                    ' The name is taken from the lookup grid's highlighted row rather than from
                    ' the typed text, so a partial entry becomes the full ledger name.
                    TextEdit1.Text = Trim(.Item("QLedgerName", .CurrentRow.Index).Value)
                    DataGridView1.Item(1, DataGridView1.CurrentRow.Index).Value = TextEdit1.Text

                    ' The duplicate check runs for every entry row, the first included.
                    If DataGridView1.CurrentRow.Index >= 0 Then
                        For J = 0 To DataGridView1.RowCount - 1 Step 1
                            ' Only even row indices are compared, because entry rows sit at even
                            ' indices and each odd row below holds balance details that would
                            ' otherwise be checked too.
                            If J Mod 2 = 0 Then
                                If DataGridView1.CurrentRow.Index <> DataGridView1.Item(1, J).RowIndex Then
                                    If DataGridView1.Item(1, J).Value = DataGridView1.Item(1, DataGridView1.CurrentRow.Index).Value Then
                                        ToolStripStatusLabel1.Text = "Already Selected this LEDGER NAME..! Not able to Select Same Again..!!"
                                        Timer1.Enabled = True
                                        ErrorProvider1.SetError(TextEdit1, "Already Selected this LEDGER NAME..! Not able to Select Same Again..!!")
                                        MessageBox.Show("Already Selected this LEDGER NAME..! Not able to Select Same Again..!!", "WRONG  SELECTION..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                        ' On a duplicate, the cell and the editor are both cleared
                                        ' and the handler exits, so the tax, balance and ID steps
                                        ' below never run for the rejected ledger.
                                        DataGridView1.Item(1, DataGridView1.CurrentRow.Index).Value = ""
                                        TextEdit1.Text = ""
                                        TextEdit1.Focus()
                                        Exit Sub
                                    End If
                                End If
                            End If
                        Next
                    End If

                    Try

                        Dim mycon As String = ConfigurationManager.AppSettings("MyConnectionString")
                        Using con As SqlConnection = New SqlConnection(mycon)
                            con.Open()
                            ' The join limits the match to ledgers that have a row for the current
                            ' accounting year, matched on ID, name and company together.
                            Dim sql As String = "SELECT LedgerMast.DutyTaxType, LedgerMast.IsDutyTax, LedgerMast.DTTax, LedgerMast.CalcMethod FROM LedgerMast " & "INNER JOIN ledgermastyear ON ledgermast.ledgerid=ledgermastyear.ledgerid " & "WHERE ledgermastyear.year=@year and LedgerMast.ledgerid=@ledgerid and LedgerMast.ledgername=@ledgername and LedgerMast.CompID =@compid"
                            Dim cmdLog As SqlCommand = New SqlCommand(sql, con)
                            ' The tax settings are read from the first matching row only.
                            cmdLog.Parameters.AddWithValue("@year", If(CStr(CurAcYear), ""))
                            cmdLog.Parameters.AddWithValue("@ledgerid", .Item("QLedgerID", .CurrentRow.Index).Value)
                            cmdLog.Parameters.AddWithValue("@ledgername", Trim(TextEdit1.Text))
                            cmdLog.Parameters.AddWithValue("@compid", MyCompanyID)
                            Dim ReadLog As SqlDataReader = cmdLog.ExecuteReader()

                            If ReadLog.HasRows = True Then
                                ReadLog.Read()
                                If ReadLog("isdutytax") = True Then
                                    ' Tax rate and type are copied only when the ledger is flagged
                                    ' as a duty/tax ledger. In every other case, including no
                                    ' matching row, the row gets "0.00" and an empty type.
                                    DataGridView1.Item("taxpercol", DataGridView1.CurrentRow.Index).Value = ReadLog("dttax")
                                    DataGridView1.Item("taxtypecol", DataGridView1.CurrentRow.Index).Value = ReadLog("dutytaxtype")

                                    If ReadLog("calcmethod") = "VAT Rate" Then
                                    ElseIf ReadLog("Calcmethod") = "Additional Duty" Then
                                    ElseIf ReadLog("calcmethod") = "On Total Sales" Then
                                    ElseIf ReadLog("calcmethod") = "Surcharge On Tax" Then
                                    ElseIf ReadLog("calcmethod") = "Tax Based On Item Rate" Then
                                    Else
                                    End If
                                Else
                                    DataGridView1.Item("taxpercol", DataGridView1.CurrentRow.Index).Value = "0.00"
                                    DataGridView1.Item("taxtypecol", DataGridView1.CurrentRow.Index).Value = ""
                                End If
                            Else
                                DataGridView1.Item("taxpercol", DataGridView1.CurrentRow.Index).Value = "0.00"
                                DataGridView1.Item("taxtypecol", DataGridView1.CurrentRow.Index).Value = ""
                            End If
                        End Using

                    Catch ex As Exception
                        ' Any database failure exits before LedgerIDCol and the balance are set,
                        ' so the row keeps its name but has no ledger ID.
                        MsgBox(Err.Description + " - " + CStr(Err.Number))
                        Exit Sub
                    End Try

                    DataGridView1.Item("LedgerIDCol", DataGridView1.CurrentRow.Index).Value = .Item("QLedgerID", .CurrentRow.Index).Value
                    If ShowBalOnEntryDate Then
                        ' The balance is taken at the voucher date when ShowBalOnEntryDate is set,
                        ' and otherwise at CSToDate. If the dictionary has several pairs, the loop
                        ' keeps only the last one.
                        Dim LedDic As Dictionary(Of Decimal, String) = CurLedBalance(.Item("QLedgerID", .CurrentRow.Index).Value, DateEdit1.DateTime, CurAcYear)
                        For Each pair As KeyValuePair(Of Decimal, String) In LedDic
                            QBalance = Format(pair.Key, CSGenDecNos)
                            QBalanceDrCr = pair.Value
                        Next
                    Else
                        Dim LedDic As Dictionary(Of Decimal, String) = CurLedBalance(.Item("QLedgerID", .CurrentRow.Index).Value, CSToDate, CurAcYear)
                        For Each pair As KeyValuePair(Of Decimal, String) In LedDic
                            QBalance = Format(pair.Key, CSGenDecNos)
                            QBalanceDrCr = pair.Value
                        Next
                    End If
                    ' Balance, amount and Dr/Cr are written to the detail row below the entry.
                    ' TextEdit2_KeyDown later reads curamt and CurDrCr from that row to recompute
                    ' the running balance.
                    DataGridView1.Item("Detailscol", DataGridView1.CurrentRow.Index + 1).Value = "Cur Bal : " & Format(QBalance, CSGenDecNos) & " " & QBalanceDrCr
                    DataGridView1.Item("curamt", DataGridView1.CurrentRow.Index + 1).Value = Format(QBalance, CSGenDecNos)
                    DataGridView1.Item("CurDrCr", DataGridView1.CurrentRow.Index + 1).Value = QBalanceDrCr
                    DataGridView1.Item("detailscol", DataGridView1.CurrentRow.Index + 1).Style.ForeColor = Color.DarkMagenta

                    ' Any amount already typed in the wrong column is moved to match the row's
                    ' marker. For example, 500 in the credit column of a DrTo row moves to the
                    ' debit column, and the credit cell is cleared.
                    If DataGridView1.Item(0, DataGridView1.CurrentRow.Index).Value = DrTo Then
                        If Val(DataGridView1.Item(3, DataGridView1.CurrentRow.Index).Value) > 0 Then
                            DataGridView1.Item(2, DataGridView1.CurrentRow.Index).Value = DataGridView1.Item(3, DataGridView1.CurrentRow.Index).Value
                            DataGridView1.Item(3, DataGridView1.CurrentRow.Index).Value = ""
                        End If
                    ElseIf DataGridView1.Item(0, DataGridView1.CurrentRow.Index).Value = CrBy Then
                        If Val(DataGridView1.Item(2, DataGridView1.CurrentRow.Index).Value) > 0 Then
                            DataGridView1.Item(3, DataGridView1.CurrentRow.Index).Value = DataGridView1.Item(2, DataGridView1.CurrentRow.Index).Value
                            DataGridView1.Item(2, DataGridView1.CurrentRow.Index).Value = ""
                        End If
                    End If
                    LedMastQueryDataGridView.Visible = False
                    With DataGridView1
                        DataGridView1.Item("DetailsCol", .CurrentRow.Index).Value = TextEdit1.Text
                        ' The cursor moves from the ledger column to the amount column that
                        ' matches the marker: one column to the right (debit) for DrTo, two
                        ' columns (credit) for CrBy.
                        If DataGridView1.Item(0, .CurrentRow.Index).Value = DrTo Then
                            .CurrentCell = DataGridView1.Item(.CurrentCell.ColumnIndex + 1, DataGridView1.CurrentRow.Index)
                        ElseIf DataGridView1.Item(0, .CurrentRow.Index).Value = CrBy Then
                            .CurrentCell = DataGridView1.Item(.CurrentCell.ColumnIndex + 2, DataGridView1.CurrentRow.Index)
                        End If
                    End With
                    Timer1.Enabled = False
                    ErrorProvider1.Clear()
                    ToolStripStatusLabel1.Visible = False
                Else
                    ToolStripStatusLabel1.Text = "Please Select LEDGER NAME..!!"
                    Timer1.Enabled = True
                    ErrorProvider1.SetError(TextEdit1, "Please Select LEDGER NAME..!!")
                    MessageBox.Show("Please Select LEDGER NAME..!!", "LEDGER NAME..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    TextEdit1.Focus()
                End If
            End With
        End If
    End Sub

    ''' <summary>
    ''' The lookup grid is shown again on every keystroke. A blank box refills the lookup table with
    ''' the full list, and any other text is passed to the Like query as the filter.
    ''' </summary>
    Private Sub TextEdit1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit1.TextChanged
        LedMastQueryDataGridView.Visible = True
        If Trim(TextEdit1.Text) = "" Then
            Try
                Me.TALedMastQuery.FillByBankCash(Me.EasyaccountDataSet1.LedMastQuery, CurAcYear, True, MyCompanyID)
            Catch ex As System.Exception
                System.Windows.Forms.MessageBox.Show(ex.Message)
            End Try
        Else
            Try
                Me.TALedMastQuery.FillByBankCashLike(Me.EasyaccountDataSet1.LedMastQuery, True, MyCompanyID, TextEdit1.Text, CurAcYear)
            Catch ex As System.Exception
                System.Windows.Forms.MessageBox.Show(ex.Message)
            End Try
        End If
    End Sub

    Private Sub TextEdit1_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextEdit1.Validating
        ' Leaving the ledger box is blocked while it is blank or the lookup grid has no rows,
        ' which forces the user to pick an existing ledger.
        If LedMastQueryDataGridView.RowCount <= 0 Or ((Trim(TextEdit1.Text)) = "") Then
            e.Cancel = True
            TextEdit1.Focus()
        End If
    End Sub

    Private Sub TextEdit2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit2.GotFocus
        ' Cells that cannot be added as numbers, such as empty strings, raise errors that On Error
        ' Resume Next skips, so those rows simply add nothing to the totals.
        On Error Resume Next
        Dim I As Integer
        TotDbAmt = 0
        TotCrAmt = 0
        For I = 0 To DataGridView1.RowCount - 1
            TotDbAmt = TotDbAmt + (DataGridView1.Item(2, I).Value)
        Next
        For I = 0 To DataGridView1.RowCount - 1
            TotCrAmt = TotCrAmt + (DataGridView1.Item(3, I).Value)
        Next
        ' The box is prefilled only when credits exceed debits, and only with the shortfall. For
        ' example, credits of 1500 against debits of 1000 give "500.00".
        If TotCrAmt > TotDbAmt Then
            TextEdit2.Text = FormatNumber(TotCrAmt - TotDbAmt, 2)
        End If
    End Sub

    Private Sub TextEdit2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit2.KeyDown
        On Error Resume Next
        Dim I As Integer
        If ((e.KeyCode = Keys.Enter) Or (e.KeyCode = Keys.Tab)) Then
            ' Val treats non-numeric text as 0, so text that is not a number is rejected here the
            ' same way as a zero amount.
            If Val(TextEdit2.Text) <= 0 Then
                ToolStripStatusLabel1.Text = "Please Type DEBIT AMOUNT for " & Trim(TextEdit1.Text) & "..!!"
                Timer1.Enabled = True
                ErrorProvider1.SetError(TextEdit2, "Please Type DEBIT AMOUNT for " & Trim(TextEdit1.Text) & "..!!")
                MessageBox.Show("Please Type DEBIT AMOUNT for " & Trim(TextEdit1.Text) & "..!!", "DEBIT AMOUNT..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                TextEdit2.Focus()
                Exit Sub
            End If

            ' FormatNumber rounds the amount to two decimals before it is stored in the debit
            ' column, so the grid and the totals use the same value.
            TextEdit2.Text = FormatNumber(TextEdit2.Text, 2)
            DataGridView1.Item(2, DataGridView1.CurrentRow.Index).Value = TextEdit2.Text
            TextEdit2.Visible = False
            With DataGridView1
                ' The debit is applied to the balance from the detail row. A Dr balance grows. For
                ' a Cr balance, a smaller debit reduces it: 800 Cr with a debit of 300 shows 500
                ' Cr. A larger debit flips it to Dr: 800 Cr with a debit of 1000 shows 200 Dr. An
                ' equal debit shows 0 Cr.
                If Trim(DataGridView1.Item("curDrCr", .CurrentRow.Index + 1).Value) = "Dr" Then
                    DataGridView1.Item("Detailscol", DataGridView1.CurrentRow.Index + 1).Value = "Cur Bal : " & Format(Math.Abs(.Item("Curamt", .CurrentRow.Index + 1).Value + CDec(TextEdit2.Text)), CSGenDecNos) & " " & .Item("curDrCr", .CurrentRow.Index + 1).Value
                ElseIf Trim(DataGridView1.Item("curDrCr", .CurrentRow.Index + 1).Value) = "Cr" Then
                    If CDec(DataGridView1.Item("curamt", .CurrentRow.Index + 1).Value) > CDec(TextEdit2.Text) Then
                        DataGridView1.Item("Detailscol", DataGridView1.CurrentRow.Index + 1).Value = "Cur Bal : " & Format(Math.Abs((.Item("Curamt", .CurrentRow.Index + 1).Value - CDec(TextEdit2.Text))), CSGenDecNos) & " " & .Item("curDrCr", .CurrentRow.Index + 1).Value
                    ElseIf CDec(DataGridView1.Item("curamt", .CurrentRow.Index + 1).Value) < CDec(TextEdit2.Text) Then
                        DataGridView1.Item("Detailscol", DataGridView1.CurrentRow.Index + 1).Value = "Cur Bal : " & Format(Math.Abs((CDec(TextEdit2.Text) - .Item("Curamt", .CurrentRow.Index + 1).Value)), CSGenDecNos) & " Dr"
                    Else
                        DataGridView1.Item("Detailscol", DataGridView1.CurrentRow.Index + 1).Value = "Cur Bal : " & Format(Math.Abs(.Item("Curamt", .CurrentRow.Index + 1).Value - CDec(TextEdit2.Text)), CSGenDecNos) & " " & .Item("curDrCr", .CurrentRow.Index + 1).Value
                    End If
                End If
            End With
            TotDbAmt = 0
            TotCrAmt = 0
            For I = 0 To DataGridView1.RowCount - 1
                ' The current row's debit is taken from the editor text, because the value just
                ' written to the grid is also available there.
                If DataGridView1.Item(2, I).RowIndex = DataGridView1.CurrentRow.Index Then
                    TotDbAmt = TotDbAmt + TextEdit2.Text
                Else
                    TotDbAmt = TotDbAmt + (DataGridView1.Item(2, I).Value)
                End If
            Next
            For I = 0 To DataGridView1.RowCount - 1
                TotCrAmt = TotCrAmt + (DataGridView1.Item(3, I).Value)
            Next
            With DataGridView1
                ' When the voucher balances and the current row is the last entry (the final row
                ' is its detail row), the grid is left and the footer group opens at TextEdit4.
                ' Otherwise the cursor moves to the next entry's ledger cell.
                If TotCrAmt = TotDbAmt Then
                    If .CurrentRow.Index = .RowCount - 2 Then
                        GroupControl1.Visible = True
                        TextEdit4.Focus()
                        .CurrentCell = Nothing
                    Else
                        .CurrentCell = DataGridView1.Item(1, .CurrentRow.Index + 2)
                    End If
                ElseIf TotCrAmt > TotDbAmt Then
                    ' When credits still exceed debits, a new entry and detail pair is added if
                    ' needed and marked DrTo. The DrTo branch in TextEdit1_KeyDown then moves the
                    ' cursor to the debit column.
                    If .CurrentRow.Index = .RowCount - 2 Then
                        .Rows.Add(2)
                        DataGridView1.Item(0, .CurrentRow.Index + 2).Value = DrTo
                    End If
                    .CurrentCell = DataGridView1.Item(1, .CurrentRow.Index + 2)
                ElseIf TotCrAmt < TotDbAmt Then
                    ' When debits exceed credits, the new entry is marked CrBy, so the next amount
                    ' is entered in the credit column.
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

    Private Sub TextEdit2_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextEdit2.Validating
        ' Both checks are needed: IsNumeric rejects text that Val would partly read, and Val
        ' rejects zero and negative amounts.
        If (Not IsNumeric(TextEdit2.Text)) Or Val(TextEdit2.Text) <= 0 Then
            e.Cancel = True
            TextEdit2.Focus()
        End If
    End Sub

    Private Sub TextEdit3_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit3.GotFocus
        On Error Resume Next
        Dim I As Integer
        TotDbAmt = 0
        TotCrAmt = 0
        For I = 0 To DataGridView1.RowCount - 1
            TotDbAmt = TotDbAmt + (DataGridView1.Item(2, I).Value)
        Next
        For I = 0 To DataGridView1.RowCount - 1
            TotCrAmt = TotCrAmt + (DataGridView1.Item(3, I).Value)
        Next
        TotCrAmt = TotCrAmt
        ' The current row's own credit is added back, because it is already counted in TotCrAmt.
        ' For example, with debits of 1000, credits of 300 and 200 of that in this row, the
        ' prefill is 700 + 200 = 900, and replacing 200 with 900 makes credits total 1000.
        If TotCrAmt < TotDbAmt Then
            TextEdit3.Text = FormatNumber((TotDbAmt - TotCrAmt) + DataGridView1.Item(3, DataGridView1.CurrentRow.Index).Value, 2)
        End If
    End Sub
End Class
