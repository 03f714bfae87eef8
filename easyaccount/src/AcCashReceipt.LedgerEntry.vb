' Runs the ledger-entry part of a cash receipt form. A ledger name typed in TextEdit1 filters a
' lookup grid. Enter or Tab copies the chosen ledger into DataGridView1, reads its tax settings
' from LedgerMast and writes its current balance into the row below. TextEdit2 takes the credit
' amount, refreshes the cash totals through FindCurCashBalance and adds the next row pair.
' DataGridView1 holds each ledger as two rows: an entry row for the ledger and amount, then a
' detail row for the balance text, so many handlers reach CurrentRow.Index + 1 or + 2.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports EasyaccountReport
Imports System.Math

Partial Public Class AcCashReceipt
    Inherits System.Windows.Forms.Form

    Private Sub ToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem3.Click
        ' Routes the menu command through ToolStripButton3's Click handler, so both run the same
        ' action.
        ToolStripButton3.PerformClick()
    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        ' Disposing the form closes it and releases its controls.
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Refreshes the ledger lookup each time the name box gains focus. A blank box loads the full
    ''' list for the company, a True flag and the current year, and typed text loads the narrower
    ''' list from FillByWOutCashLike.
    ''' </summary>
    Private Sub TextEdit1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit1.GotFocus
        LedMastQueryDataGridView.Visible = True
        If Trim(TextEdit1.Text) = "" Then
            Try
                Me.TALedMastQuery.FillByWOutCash(Me.EasyaccountDataSet1.LedMastQuery, GeneralSetting.MyCompanyID, True, CurAcYear)
            Catch ex As System.Exception
                MessageBox.Show(ex.Message)
            End Try
        Else
            Try
                Me.TALedMastQuery.FillByWOutCashLike(Me.EasyaccountDataSet1.LedMastQuery, GeneralSetting.MyCompanyID, True, CurAcYear, TextEdit1.Text)
            Catch ex As System.Exception
                MessageBox.Show(ex.Message)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Drives ledger selection: Up/Down hands focus to the lookup grid, and Enter (13) or Tab (9)
    ''' either finishes the ledger list or commits the highlighted ledger into the current entry
    ''' row.
    ''' </summary>
    Private Sub TextEdit1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit1.KeyDown
        Dim confirm As MsgBoxResult
        Dim tcurBal As Decimal = 0.0
        Dim tcrdr As String = ""
        If e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down Then
            If LedMastQueryDataGridView.RowCount > 0 Then
                LedMastQueryDataGridView.Focus()
            Else
                TextEdit1.Focus()
            End If
        End If
        If e.KeyCode = 13 Or e.KeyCode = 9 Then
            If Trim(TextEdit1.Text) = "" Then

                ' More than two rows means at least one ledger was entered besides the blank pair
                ' being edited. With only that pair, a blank Enter just keeps focus here.
                If DataGridView1.RowCount > 2 Then
                    confirm = MsgBox("Are You FINISH LEDGER SELECTION..!!", MsgBoxStyle.YesNo, "FINISH..?!")
                    If confirm = vbYes Then
                        ' Removes the trailing blank entry row and its detail row, so only filled
                        ' pairs stay before moving on to narration.
                        DataGridView1.Rows.RemoveAt(DataGridView1.RowCount - 1)
                        DataGridView1.Rows.RemoveAt(DataGridView1.RowCount - 1)
                        TextEdit1.Visible = False
                        DataGridView1.CurrentCell = Nothing
                        LedMastQueryDataGridView.Visible = False
                        NarrationDataGridView.Visible = True
                        GroupControl1.Visible = True
                        TextEdit4.Focus()
                    Else
                        TextEdit1.Focus()
                        Exit Sub
                    End If
                Else
                    TextEdit1.Focus()
                    Exit Sub
                End If
            Else
                ' Commits only when the lookup has rows. The name comes from the lookup's current
                ' row, not from what was typed, so partial text resolves to a real ledger name.
                If LedMastQueryDataGridView.RowCount > 0 Then
                    With LedMastQueryDataGridView
                        TextEdit1.Text = Trim(.Item("QLedgerName", .CurrentRow.Index).Value)
                        DataGridView1.Item(1, DataGridView1.CurrentRow.Index).Value = TextEdit1.Text
                        'CD set
                        Dim dr As SqlDataReader

                        Try

                            Dim result As String
                            Dim [conSt] As String
                            [conSt] = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
                            Using Sqlcon As New SqlClient.SqlConnection([conSt])

                                Sqlcon.Open()
                                ' Matches on ledger id, name, company and year together, so a
                                ' ledger with no row for the current year returns nothing and gets
                                ' the zero-tax defaults below.
                                result = "SELECT LedgerMast.DutyTaxType, LedgerMast.IsDutyTax, LedgerMast.DTTax, LedgerMast.CalcMethod " & _
                                                   "FROM LedgerMast INNER JOIN " & _
                                                 "ledgermastyear ON ledgermast.ledgerid=ledgermastyear.ledgerid " & _
                                           "WHERE ledgermastyear.year=@year and LedgerMast.ledgerid=@ledgerid and LedgerMast.ledgername=@ledgername and LedgerMast.CompID =@compid"
                                Dim comm As New SqlClient.SqlCommand(result, Sqlcon)
                                comm.Parameters.AddWithValue("@year", CurAcYear)
                                comm.Parameters.AddWithValue("@ledgerid", .Item("QLedgerID", .CurrentRow.Index).Value)
                                comm.Parameters.AddWithValue("@ledgername", Trim(TextEdit1.Text))
                                comm.Parameters.AddWithValue("@compid", GeneralSetting.MyCompanyID)
                                dr = comm.ExecuteReader

                                If dr.HasRows Then
                                    dr.Read()

                                    ' Only duty/tax ledgers copy their rate and type into the
                                    ' hidden tax columns. All other cases store "0.00" and an
                                    ' empty type, so those cells always hold a value.
                                    If dr.Item("isdutytax") = True Then
                                        DataGridView1.Item("taxpercol", DataGridView1.CurrentRow.Index).Value = dr.Item("dttax")
                                        DataGridView1.Item("taxtypecol", DataGridView1.CurrentRow.Index).Value = dr.Item("dutytaxtype")

                                        If dr.Item("calcmethod") = "VAT Rate" Then
                                        ElseIf dr.Item("Calcmethod") = "Additional Duty" Then
                                        ElseIf dr.Item("calcmethod") = "On Total Sales" Then
                                        ElseIf dr.Item("calcmethod") = "Surcharge On Tax" Then
                                        ElseIf dr.Item("calcmethod") = "Tax Based On Item Rate" Then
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
                            ' Any database failure leaves the ledger name in the row but skips the
                            ' id, balance and cursor move below.
                            MsgBox(Err.Description & " - " & Err.Number)
                            Exit Sub
                        End Try

                        'CD set end
                        DataGridView1.Item("LedgerIDCol", DataGridView1.CurrentRow.Index).Value = .Item("QLedgerID", .CurrentRow.Index).Value
                        ' The balance is taken at the voucher date when ShowBalOnEntryDate is set,
                        ' otherwise at CSToDate. The loop keeps the last key/value pair, with the
                        ' amount as the key and "Dr"/"Cr" as the value.
                        If ShowBalOnEntryDate = True Then

                            Dim da As Dictionary(Of Decimal, String)
                            da = CurBalance.CurLedBalance(.Item("QLedgerID", .CurrentRow.Index).Value, DateEdit1.DateTime, CurAcYear)
                            For Each kvp As KeyValuePair(Of Decimal, String) In da
                                tcurBal = CDec(Format(kvp.Key, CSGenDecNos))
                                tcrdr = kvp.Value
                            Next

                        Else
                            Dim da As Dictionary(Of Decimal, String)
                            da = CurBalance.CurLedBalance(.Item("QLedgerID", .CurrentRow.Index).Value, CSToDate, CurAcYear)
                            For Each kvp As KeyValuePair(Of Decimal, String) In da
                                tcurBal = CDec(Format(kvp.Key, CSGenDecNos))
                                tcrdr = kvp.Value
                            Next
                        End If

                        ' The balance goes into the detail row below the entry. The raw amount and
                        ' side are kept in curamt and CurDrCr, so TextEdit2_KeyDown can later show
                        ' the balance after this receipt.
                        DataGridView1.Item("Detailscol", DataGridView1.CurrentRow.Index + 1).Value = "Cur Bal : " & Format(tcurBal, CSGenDecNos) & " " & tcrdr
                        DataGridView1.Item("curamt", DataGridView1.CurrentRow.Index + 1).Value = Format(tcurBal, CSGenDecNos)
                        DataGridView1.Item("CurDrCr", DataGridView1.CurrentRow.Index + 1).Value = tcrdr
                        DataGridView1.Item("detailscol", DataGridView1.CurrentRow.Index + 1).Style.ForeColor = Color.DarkMagenta
                    End With

                    DataGridView1.Item("DetailsCol", DataGridView1.CurrentRow.Index).Value = TextEdit1.Text
                    With DataGridView1
                        ' Moves the cursor to the amount column for the row's side: one column
                        ' right for a DrTo row, two for a CrBy row, which is the credit column
                        ' used by TextEdit2.
                        If DataGridView1.Item(0, .CurrentRow.Index).Value = DrTo Then

                            .CurrentCell = DataGridView1(.CurrentCell.ColumnIndex + 1, DataGridView1.CurrentRow.Index)
                        ElseIf DataGridView1.Item(0, .CurrentRow.Index).Value = CrBy Then
                            .CurrentCell = DataGridView1(.CurrentCell.ColumnIndex + 2, DataGridView1.CurrentRow.Index)
                        End If
                    End With

                    LedMastQueryDataGridView.Visible = False
                    Timer1.Enabled = False
                    ErrorProvider1.Clear()
                    ToolStripStatusLabel1.Visible = False
                Else
                    ' With no matching ledger, the status label, the error icon and a message box
                    ' all report it, and focus stays in the name box.
                    ToolStripStatusLabel1.Text = "Please Select LEDGER NAME..!!"
                    Timer1.Enabled = True
                    ErrorProvider1.SetError(TextEdit1, "Please Select LEDGER NAME..!!")
                    MessageBox.Show("Please Select LEDGER NAME..!!", "LEDGER NAME..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    TextEdit1.Focus()
                    Exit Sub
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Refilters the lookup on every keystroke, the same way as on focus.
    ''' </summary>
    Private Sub TextEdit1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit1.TextChanged
        LedMastQueryDataGridView.Visible = True
        If Trim(TextEdit1.Text) = "" Then
            Try
                Me.TALedMastQuery.FillByWOutCash(Me.EasyaccountDataSet1.LedMastQuery, GeneralSetting.MyCompanyID, True, CurAcYear)
            Catch ex As System.Exception
                MessageBox.Show(ex.Message)
            End Try
        Else
            Try
                Me.TALedMastQuery.FillByWOutCashLike(Me.EasyaccountDataSet1.LedMastQuery, GeneralSetting.MyCompanyID, True, CurAcYear, TextEdit1.Text)
            Catch ex As System.Exception
                MessageBox.Show(ex.Message)
            End Try
        End If
    End Sub

    Private Sub TextEdit1_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextEdit1.Validating

    End Sub

    ''' <summary>
    ''' Commits the credit amount for the current ledger. On Error Resume Next makes any runtime
    ''' error fall through to the next statement, so later steps still run after a failed conversion
    ''' or a missing cell.
    ''' </summary>
    Private Sub TextEdit2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit2.KeyDown
        On Error Resume Next
        If e.KeyCode = 13 Or e.KeyCode = 9 Then
            ' Blank or non-numeric text, and amounts of zero or less, are rejected here.
            If Not IsNumeric(TextEdit2.Text) Or Val(TextEdit2.Text) <= 0 Then
                ToolStripStatusLabel1.Text = "Please Type CREDIT AMOUNT for " & Trim(TextEdit1.Text) & "..!!"
                Timer1.Enabled = True
                ErrorProvider1.SetError(TextEdit2, "Please Type CREDIT AMOUNT for " & Trim(TextEdit1.Text) & "..!!")
                MessageBox.Show("Please Type CREDIT AMOUNT for " & Trim(TextEdit1.Text) & "..!!", "CREDIT AMOUNT..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                TextEdit2.Focus()
                Exit Sub
            End If
            ' Rounds to two decimals before storing in column 3, the credit column that
            ' FindCurCashBalance adds up.
            TextEdit2.Text = FormatNumber(TextEdit2.Text, 2)
            DataGridView1.Item(3, DataGridView1.CurrentRow.Index).Value = TextEdit2.Text
            TextEdit2.Visible = False
            ' Refreshes the cash and credit totals now that the new amount is in the grid.
            FindCurCashBalance()
            With DataGridView1
                ' Shows the ledger's balance after the credit. A Cr balance grows: 500 Cr plus 200
                ' gives 500 + 200 = 700 Cr. A Dr balance shrinks: 500 Dr less 200 gives 300 Dr.
                If Trim(.Item("curDrCr", .CurrentRow.Index + 1).Value) = "Cr" Then
                    DataGridView1.Item("Detailscol", DataGridView1.CurrentRow.Index + 1).Value = "Cur Bal : " & Format(Abs(DataGridView1.Item("Curamt", .CurrentRow.Index + 1).Value + CDec(TextEdit2.Text)), CSGenDecNos) & " " & DataGridView1.Item("curDrCr", .CurrentRow.Index + 1).Value
                ElseIf Trim(.Item("curDrCr", .CurrentRow.Index + 1).Value) = "Dr" Then
                    If CDec(DataGridView1.Item("curamt", .CurrentRow.Index + 1).Value) > CDec(TextEdit2.Text) Then

                        DataGridView1.Item("Detailscol", DataGridView1.CurrentRow.Index + 1).Value = "Cur Bal : " & Format(Abs(DataGridView1.Item("Curamt", .CurrentRow.Index + 1).Value - CDec(TextEdit2.Text)), CSGenDecNos) & " " & DataGridView1.Item("curDrCr", .CurrentRow.Index + 1).Value
                    ElseIf CDec(DataGridView1.Item("curamt", .CurrentRow.Index + 1).Value) < CDec(TextEdit2.Text) Then
                        ' A credit larger than the Dr balance flips the side: 500 Dr with 800
                        ' credited gives 800 − 500 = 300 Cr.
                        DataGridView1.Item("Detailscol", DataGridView1.CurrentRow.Index + 1).Value = "Cur Bal : " & Format(Abs(CDec(TextEdit2.Text) - DataGridView1.Item("Curamt", .CurrentRow.Index + 1).Value), CSGenDecNos) & " Cr"
                    Else
                        ' An equal amount shows 0 and keeps the Dr label.
                        DataGridView1.Item("Detailscol", DataGridView1.CurrentRow.Index + 1).Value = "Cur Bal : " & Format(Abs(DataGridView1.Item("Curamt", .CurrentRow.Index + 1).Value - CDec(TextEdit2.Text)), CSGenDecNos) & " " & DataGridView1.Item("curDrCr", .CurrentRow.Index + 1).Value
                    End If
                End If
                ' Adds a new pair only when the current entry row is the second-to-last row,
                ' meaning its detail row is the last one. The new entry row is marked CrBy, and
                ' the cursor always jumps two rows down to its ledger column.
                If .CurrentRow.Index = .RowCount - 2 Then

                    .Rows.Add(2)
                    DataGridView1.Item(0, .CurrentRow.Index + 2).Value = CrBy
                End If
                .CurrentCell = DataGridView1(1, .CurrentRow.Index + 2)
            End With
            Timer1.Enabled = False
            ErrorProvider1.Clear()
            ToolStripStatusLabel1.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Keeps focus in the amount box until it holds a number above zero, matching the check in
    ''' TextEdit2_KeyDown.
    ''' </summary>
    Private Sub TextEdit2_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextEdit2.Validating
        If Not IsNumeric(TextEdit2.Text) = True Or Val(TextEdit2.Text) <= 0 Then
            e.Cancel = True
            TextEdit2.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Loads narrations for the lookup on focus: all of them when the box is blank, otherwise the
    ''' set from FillByNarrate for the typed text.
    ''' </summary>
    Private Sub TextEdit4_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit4.GotFocus
        NarrationDataGridView.Visible = True
        If Trim(TextEdit4.Text) = "" Then
            Try
                Me.TANarration.Fill(Me.EasyaccountDataSet1.Narration)
            Catch ex As System.Exception
                MessageBox.Show(ex.Message)
            End Try
        Else
            Try
                Me.TANarration.FillByNarrate(Me.EasyaccountDataSet1.Narration, TextEdit4.Text)
            Catch ex As System.Exception
                MessageBox.Show(ex.Message)
            End Try
        End If
    End Sub

    Private Sub TextEdit4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit4.KeyDown
        If e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down Then
            If NarrationDataGridView.RowCount > 0 Then
                NarrationDataGridView.Focus()
            Else
                TextEdit4.Focus()
            End If
        End If
        ' Enter or Tab ends narration entry. It shows GroupControl5 and moves focus to
        ' SimpleButton1.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            GroupControl5.Visible = True
            SimpleButton1.Focus()
            NarrationDataGridView.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Refilters narrations on each keystroke, without making the grid visible as the focus handler
    ''' does.
    ''' </summary>
    Private Sub TextEdit4_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit4.TextChanged
        If Trim(TextEdit4.Text) = "" Then
            Try
                Me.TANarration.Fill(Me.EasyaccountDataSet1.Narration)
            Catch ex As System.Exception
                MessageBox.Show(ex.Message)
            End Try
        Else
            Try
                Me.TANarration.FillByNarrate(Me.EasyaccountDataSet1.Narration, TextEdit4.Text)
            Catch ex As System.Exception
                MessageBox.Show(ex.Message)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' LoadSettings runs only when LoadFrom is False. Otherwise the form only hides the ledger text
    ''' box and lookup and clears the grid cursor.
    ''' </summary>
    Private Sub AcCashReceipt_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If LoadFrom = False Then
            LoadSettings()
        Else
            TextBox1.Visible = False
            DataGridView1.CurrentCell = Nothing
            LedMastQueryDataGridView.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Resets the form: it disposes every child control and the components container, then rebuilds
    ''' the designer layout and settings. Disposing Controls(0) in the loop removes it from the
    ''' collection, which is why the loop ends.
    ''' </summary>
    Private Sub ToolStripSplitButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripSplitButton1.Click
        components.Dispose()
        Do While Controls.Count > 0
            Controls(0).Dispose()
        Loop
        Controls.Clear()
        InitializeComponent()
        LoadSettings()

    End Sub
    ''' <summary>
    ''' Adds up every row's creditcol, including detail rows, where an empty cell converts to 0. It
    ''' shows the total on Label9, then combines it with the cash ledger's balance and PreCashTotal
    ''' to show the cash position on Label8.
    ''' </summary>
    Private Function FindCurCashBalance() As Decimal
        Dim CrTotal As Decimal = 0.0
        Dim RowIndex As Integer
        With DataGridView1
            For RowIndex = 0 To .RowCount - 1
                CrTotal += CDec(.Item("creditcol", RowIndex).Value)
            Next
        End With
        Label9.Text = GetLabelAlign(Label9, Label9.Left, Label9.Width, CrTotal, True)
        If ShowBalOnEntryDate = True Then
            Dim da As Dictionary(Of Decimal, String)
            da = CurBalance.CurLedBalance(CashLedgerID, DateEdit1.DateTime, CurAcYear)
            For Each kvp As KeyValuePair(Of Decimal, String) In da
                ' Any side other than "Cr" falls through to the Dr branches. With PreCashTotal 0:
                ' 400 Cr and credits of 300 give "700.00 Cr"; 1000 Dr and 300 give "700.00 Dr";
                ' 200 Dr and 300 give "100.00 Cr"; equal amounts give "0.00 Dr".
                If kvp.Value = "Cr" Then
                    CrTotal += kvp.Key
                    Label8.Text = Format(CrTotal - PreCashTotal, CSGenDecNos) & " Cr"
                ElseIf (kvp.Key - CrTotal) > 0 Then
                    Label8.Text = Format(CDec(kvp.Key - CrTotal + PreCashTotal), CSGenDecNos) & " Dr"
                ElseIf (kvp.Key - CrTotal) < 0 Then
                    Label8.Text = Format(CDec(CrTotal + PreCashTotal - kvp.Key), CSGenDecNos) & " Cr"
                ElseIf (kvp.Key - CrTotal) = 0 Then
                    Label8.Text = "0.00 Dr"
                End If

            Next
        Else
            Dim da As Dictionary(Of Decimal, String)
            ' Same calculation as above, but it takes the cash balance at CSLastDate instead of at
            ' the voucher date.
            da = CurBalance.CurLedBalance(CashLedgerID, CSLastDate, CurAcYear)
            For Each kvp As KeyValuePair(Of Decimal, String) In da
                If kvp.Value = "Cr" Then
                    CrTotal += kvp.Key
                    Label8.Text = Format(CrTotal - PreCashTotal, CSGenDecNos) & " Cr"
                ElseIf (kvp.Key - CrTotal) > 0 Then
                    Label8.Text = Format(CDec(kvp.Key - CrTotal + PreCashTotal), CSGenDecNos) & " Dr"
                ElseIf (kvp.Key - CrTotal) < 0 Then
                    Label8.Text = Format(CDec(CrTotal + PreCashTotal - kvp.Key), CSGenDecNos) & " Cr"
                ElseIf (kvp.Key - CrTotal) = 0 Then
                    Label8.Text = "0.00 Dr"
                End If
            Next
        End If
        Return (FindCurCashBalance)
    End Function
    ''' <summary>
    ''' Swaps the current entry between Dr and Cr and moves its amount across: column 2 to column 3
    ''' for Dr→Cr, column 3 to column 2 for Cr→Dr.
    ''' </summary>
    Private Function ChDrCr()
        With DataGridView1

            ' Acts only on even row indices, the entry rows, so detail rows are never flipped.
            If .CurrentRow.Index Mod 2 = 0 Then
                If .Item(0, .CurrentRow.Index).Value = "Dr" Then
                    .Item(0, .CurrentRow.Index).Value = "Cr"
                    ' Val of an empty cell is 0, which passes this test, so the amount cells are
                    ' swapped even when blank.
                    If Val(.Item(2, .CurrentRow.Index).Value) >= 0.0 Then
                        .Item(3, .CurrentRow.Index).Value = .Item(2, .CurrentRow.Index).Value
                        .Item(2, .CurrentRow.Index).Value = Nothing
                    End If
                ElseIf .Item(0, .CurrentRow.Index).Value = "Cr" Then
                    .Item(0, .CurrentRow.Index).Value = "Dr"
                    If Val(.Item(3, .CurrentRow.Index).Value) >= 0.0 Then
                        .Item(2, .CurrentRow.Index).Value = .Item(3, .CurrentRow.Index).Value
                        .Item(3, .CurrentRow.Index).Value = Nothing
                    End If
                End If
            End If

        End With
        Return (Nothing)
    End Function

    ''' <summary>
    ''' Menu command that flips the side of the current entry.
    ''' </summary>
    Private Sub ToolStripMenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem4.Click
        ChDrCr()
    End Sub
End Class
