' Builds the ledger lines of a cash payment voucher in DataGridView1, whose rows come in pairs: an
' entry row holding the ledger and amount, and the row below it holding that ledger's current
' balance text, amount (curamt) and Dr/Cr side (CurDrCr). Typing in TextEdit1 refilters the ledger
' suggestion grid. Enter or Tab commits the highlighted ledger, loads its tax settings and
' balance, and moves the cursor to an amount column. Enter or Tab in TextEdit2 then records the
' debit, updates the balance text and the cash totals through FindCurCashBalance, and opens the
' next pair of rows. An empty ledger name ends the entry and hands focus to the narration editor
' TextEdit4, whose Enter or Tab shows GroupControl5 and focuses SimpleButton1.
Imports System.Data.SqlClient
Imports System.Configuration
Imports easyaccount.GeneralSetting
Imports easyaccount.CompSetModule
Partial Public Class AcCashPayment
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Up or Down moves focus into the suggestion grid only when it has rows. Enter or Tab leads to
    ''' one of three cases: an empty name (finish entry), a suggestion available (commit it), or no
    ''' suggestion (warn and stay).
    ''' </summary>
    Private Sub TextEdit1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit1.KeyDown
        Dim MsKey As Byte
        Dim PreCashTotal As Decimal = 0
        Dim PreCrDr As String = ""
        If e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down Then
            If LedMastQueryDataGridView.RowCount > 0 Then
                LedMastQueryDataGridView.Focus()
            Else : TextEdit1.Focus()
            End If
        End If



        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then

            If Trim(TextEdit1.Text) = "" Then
                ' More than two rows means at least one pair has been filled, because
                ' TextEdit2_KeyDown always leaves a fresh empty pair at the end. With two or fewer
                ' rows there is nothing to finish, so focus simply stays in the editor.
                If DataGridView1.RowCount > 2 Then
                    Dim iRes As MsgBoxResult
                    iRes = MsgBox("Are You FINISH LEDGER SELECTION..!!", MsgBoxStyle.YesNo, "FINISH..?!")
                    If iRes = MsgBoxResult.Yes Then
                        ' Removes the trailing empty pair, entry row and details row, so for
                        ' example 6 rows become 4, leaving only the completed lines.
                        DataGridView1.Rows.RemoveAt(DataGridView1.RowCount - 1)
                        DataGridView1.Rows.RemoveAt(DataGridView1.RowCount - 1)
                        TextEdit1.Visible = False
                        DataGridView1.CurrentCell = Nothing
                        LedMastQueryDataGridView.Visible = False
                        NarrationDataGridView.Visible = True
                        GroupControl1.Visible = True
                        TextEdit4.Focus()
                    Else : TextEdit1.Focus() : Exit Sub
                    End If

                Else : TextEdit1.Focus() : Exit Sub
                End If

            ElseIf LedMastQueryDataGridView.RowCount > 0 Then

                With LedMastQueryDataGridView
                    ' The ledger name is taken from the highlighted suggestion row, not from what
                    ' was typed, and is written to both the editor and column 1 of the current
                    ' entry row.
                    TextEdit1.Text = Trim(.Item("QLedgerName", .CurrentRow.Index).Value)
                    DataGridView1.Item(1, DataGridView1.CurrentRow.Index).Value = TextEdit1.Text


                    Try
                        'create query
                        Dim sql As String
                        Dim myConn As String
                        Dim myReader As SqlDataReader
                        myConn = ConfigurationManager.AppSettings("MyConnectionString")
                        Using con As New SqlConnection(myConn)

                            con.Open()
                            ' Fetches the ledger's tax setup for the current accounting year; the
                            ' row must match ID, name and company, so a renamed ledger finds no
                            ' row and falls to the zero-tax branch.
                            sql = "SELECT LedgerMast.DutyTaxType, LedgerMast.IsDutyTax, LedgerMast.DTTax, LedgerMast.CalcMethod" _
                            & " FROM LedgerMast INNER JOIN ledgermastyear ON ledgermast.ledgerid=ledgermastyear.ledgerid" _
                            & " WHERE ledgermastyear.year=@Year and LedgerMast.ledgerid=@LedgerID" _
                            & " and LedgerMast.ledgername=@LedgerName and LedgerMast.CompID =@CompID"

                            'command object
                            Dim com As SqlCommand
                            com = New SqlCommand(sql, con)
                            ' If CStr yields Nothing, an empty string is sent instead.
                            com.Parameters.AddWithValue("@Year", If(CStr(CurAcYear), ""))
                            com.Parameters.AddWithValue("@LedgerID", .Item("QLedgerID", .CurrentRow.Index).Value)
                            com.Parameters.AddWithValue("@LedgerName", Trim(TextEdit1.Text))
                            com.Parameters.AddWithValue("@CompID", GeneralSetting.MyCompanyID)
                            'execute the query
                            myReader = com.ExecuteReader()

                            ' Only the first matching row is read. Tax rate and type are copied
                            ' only when isdutytax is true; the calcmethod branches do nothing, so
                            ' every method is treated the same.
                            If myReader.HasRows() Then
                                myReader.Read()
                                If myReader("isdutytax") = True Then
                                    DataGridView1.Item("taxpercol", DataGridView1.CurrentRow.Index).Value = myReader("dttax")
                                    DataGridView1.Item("taxtypecol", DataGridView1.CurrentRow.Index).Value = myReader("dutytaxtype")
                                    If myReader("calcmethod") = "VAT Rate" Then
                                    ElseIf myReader("Calcmethod") = "Additional Duty" Then
                                    ElseIf myReader("calcmethod") = "On Total Sales" Then
                                    ElseIf myReader("calcmethod") = "Surcharge On Tax" Then
                                    ElseIf myReader("calcmethod") = "Tax Based On Item Rate" Then
                                    End If
                                Else : DataGridView1.Item("taxpercol", DataGridView1.CurrentRow.Index).Value = "0.00"
                                    DataGridView1.Item("taxtypecol", DataGridView1.CurrentRow.Index).Value = ""
                                End If
                            Else : DataGridView1.Item("taxpercol", DataGridView1.CurrentRow.Index).Value = "0.00"
                                DataGridView1.Item("taxtypecol", DataGridView1.CurrentRow.Index).Value = ""
                            End If

                        End Using

                    Catch ex As Exception
                        ' Any failure ends the handler here, leaving the ledger name in the row
                        ' but without LedgerIDCol, balance or cursor move.
                        MsgBox(Err.Description & " - " & Err.Number)
                        Exit Sub
                    End Try

                    DataGridView1.Item("LedgerIDCol", DataGridView1.CurrentRow.Index).Value = .Item("QLedgerID", .CurrentRow.Index).Value

                    ' The balance date is the voucher's entry date when ShowBalOnEntryDate is set,
                    ' otherwise CSToDate. Only the last pair in the returned dictionary survives
                    ' the loop. An empty dictionary leaves PreCashTotal at 0 and PreCrDr empty.
                    If ShowBalOnEntryDate = True Then
                        Dim CurLb As Dictionary(Of Decimal, String)
                        CurLb = CurBalance.CurLedBalance(.Item("QLedgerID", .CurrentRow.Index).Value, DateEdit1.DateTime, CurAcYear)
                        Dim kvp As KeyValuePair(Of Decimal, String)
                        For Each kvp In CurLb
                            Label8.Text = Format(kvp.Key, CSGenDecNos) & " " & kvp.Value
                            ' The Decimal is formatted to CSGenDecNos and converted back, so
                            ' PreCashTotal carries the displayed rounding.
                            PreCashTotal = Format(kvp.Key, CSGenDecNos)
                            PreCrDr = kvp.Value
                        Next
                    Else
                        Dim CurLb As Dictionary(Of Decimal, String)
                        CurLb = CurBalance.CurLedBalance(.Item("QLedgerID", .CurrentRow.Index).Value, CSToDate, CurAcYear)
                        Dim kvp As KeyValuePair(Of Decimal, String)
                        For Each kvp In CurLb
                            Label8.Text = Format(kvp.Key, CSGenDecNos) & " " & kvp.Value
                            PreCashTotal = Format(kvp.Key, CSGenDecNos)
                            PreCrDr = kvp.Value
                        Next
                    End If
                    ' The balance goes to the details row below, and curamt and CurDrCr keep its
                    ' raw parts so that TextEdit2_KeyDown can work out the balance after the
                    ' payment.
                    DataGridView1.Item("Detailscol", DataGridView1.CurrentRow.Index + 1).Value = "Cur Bal : " & Format(PreCashTotal, CSGenDecNos) & " " & PreCrDr
                    DataGridView1.Item("curamt", DataGridView1.CurrentRow.Index + 1).Value = Format(PreCashTotal, CSGenDecNos)
                    DataGridView1.Item("CurDrCr", DataGridView1.CurrentRow.Index + 1).Value = PreCrDr
                    DataGridView1.Item("detailscol", DataGridView1.CurrentRow.Index + 1).Style.ForeColor = Color.DarkMagenta
                End With

                DataGridView1.Item("DetailsCol", DataGridView1.CurrentRow.Index).Value = TextEdit1.Text
                With DataGridView1
                    ' For a DrTo row the cursor moves one column right; for a CrBy row it moves
                    ' two. Any other value in column 0 leaves the cursor in place.
                    If .Item(0, .CurrentRow.Index).Value = DrTo Then
                        .CurrentCell = DataGridView1.Item(.CurrentCell.ColumnIndex + 1, DataGridView1.CurrentRow.Index)
                    ElseIf .Item(0, .CurrentRow.Index).Value = CrBy Then
                        .CurrentCell = DataGridView1.Item(.CurrentCell.ColumnIndex + 2, DataGridView1.CurrentRow.Index)
                    End If
                End With

                LedMastQueryDataGridView.Visible = False
                Timer1.Enabled = False
                ErrorProvider1.Clear()
                ToolStripStatusLabel1.Visible = False
            Else
                ' The name matches no ledger: the status text, blinking Timer1, error icon and
                ' message box all warn, and focus stays so nothing is written to the grid.
                ToolStripStatusLabel1.Text = "Please Select LEDGER NAME..!!"
                Timer1.Enabled = True
                ErrorProvider1.SetError(TextEdit1, "Please Select LEDGER NAME..!!")
                MessageBox.Show("Please Select LEDGER NAME..!!", "LEDGER NAME..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                TextEdit1.Focus()
                Exit Sub
            End If

        End If
    End Sub

    ''' <summary>
    ''' Every keystroke requeries the ledger list for the company and year: the full list when the
    ''' box is blank, otherwise the list filtered by the typed text.
    ''' </summary>
    Private Sub TextEdit1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit1.TextChanged
        LedMastQueryDataGridView.Visible = True
        If Trim(TextEdit1.Text) = "" Then
            Try
                TALedMastQuery.FillByWOutCash(EasyaccountDataSet1.LedMastQuery, MyCompanyID, True, CurAcYear)
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        Else
            Try
                TALedMastQuery.FillByWOutCashLike(EasyaccountDataSet1.LedMastQuery, MyCompanyID, True, CurAcYear, TextEdit1.Text)
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        End If
    End Sub
    Private Sub TextEdit1_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextEdit1.Validating
    End Sub

    Private Sub TextEdit2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit2.KeyDown
        ' With On Error Resume Next, a runtime error such as a failed conversion of an empty
        ' curamt cell skips just that statement, and the rest of the handler still runs.
        On Error Resume Next
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' Rejects text that is not a number and amounts of zero or less, e.g. "abc" or "0".
            If Not IsNumeric(TextEdit2.Text) OrElse Val(TextEdit2.Text) <= 0 Then
                ToolStripStatusLabel1.Text = "Please Type DEBIT AMOUNT for " & Trim(TextEdit1.Text) & "..!!"
                Timer1.Enabled = True
                ErrorProvider1.SetError(TextEdit2, "Please Type DEBIT AMOUNT for " & Trim(TextEdit1.Text) & "..!!")
                MessageBox.Show("Please Type DEBIT AMOUNT for " & Trim(TextEdit1.Text) & "..!!", "DEBIT AMOUNT..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                TextEdit2.Focus()
                Exit Sub
            End If
            ' Fixes two decimals, e.g. 1500 becomes 1,500.00 under a culture that groups digits
            ' with commas, before the value is stored in column 2.
            TextEdit2.Text = FormatNumber(TextEdit2.Text, 2)
            DataGridView1.Item(2, DataGridView1.CurrentRow.Index).Value = TextEdit2.Text
            TextEdit2.Visible = False
            ' Called for its effect on Label9 and Label8; its return value is not used.
            FindCurCashBalance()


            With DataGridView1
                ' Ledger balance after this debit. Dr balance: the amount is added, so 1000 Dr
                ' plus 250 shows 1250 Dr. Cr balance: it is reduced, so 1000 Cr minus 250 shows
                ' 750 Cr, or it flips when the amount is larger, so 1000 Cr with 1500 shows 500
                ' Dr. An equal amount shows 0 with the Cr side. An empty CurDrCr leaves the text
                ' unchanged.
                If Trim(.Item("curDrCr", .CurrentRow.Index + 1).Value) = "Dr" Then
                    .Item("Detailscol", DataGridView1.CurrentRow.Index + 1).Value = "Cur Bal : " _
                    & Format(Math.Abs(.Item("Curamt", .CurrentRow.Index + 1).Value + CDec(TextEdit2.Text)) _
                    , CSGenDecNos) & " " & .Item("curDrCr", .CurrentRow.Index + 1).Value
                ElseIf Trim(.Item("curDrCr", .CurrentRow.Index + 1).Value) = "Cr" Then
                    If .Item("curamt", .CurrentRow.Index + 1).Value > CDec(TextEdit2.Text) Then
                        .Item("Detailscol", DataGridView1.CurrentRow.Index + 1).Value = "Cur Bal : " _
                        & Format(Math.Abs(.Item("Curamt", .CurrentRow.Index + 1).Value - CDec(TextEdit2.Text)) _
                        , CSGenDecNos) & " " & .Item("curDrCr", .CurrentRow.Index + 1).Value
                    ElseIf .Item("curamt", .CurrentRow.Index + 1).Value < CDec(TextEdit2.Text) Then
                        .Item("Detailscol", DataGridView1.CurrentRow.Index + 1).Value = "Cur Bal : " _
                        & Format(Math.Abs(CDec(TextEdit2.Text) - .Item("Curamt", .CurrentRow.Index + 1).Value) _
                        , CSGenDecNos) & " Dr"
                    Else
                        .Item("Detailscol", DataGridView1.CurrentRow.Index + 1).Value = "Cur Bal : " _
                      & Format(Math.Abs(.Item("Curamt", .CurrentRow.Index + 1).Value - CDec(TextEdit2.Text)) _
                      , CSGenDecNos) & " " & .Item("curDrCr", .CurrentRow.Index + 1).Value
                    End If
                End If
            End With

            With DataGridView1
                ' Only when the cursor is on the last entry row, which is second from the end, are
                ' two rows added, and the new entry row defaults to "Dr". For example, with 4 rows
                ' and current row 2, rows 4 and 5 are added and the cursor jumps to column 1 of
                ' row 4.
                If .CurrentRow.Index = .RowCount - 2 Then
                    .Rows.Add(2)
                    .Item(0, .CurrentRow.Index + 2).Value = "Dr"
                End If
                .CurrentCell = DataGridView1.Item(1, DataGridView1.CurrentRow.Index + 2)
            End With

            Timer1.Enabled = False
            ErrorProvider1.Clear()
            ToolStripStatusLabel1.Visible = False
        End If
    End Sub

    Private Sub TextEdit2_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextEdit2.Validating
        ' Cancelling validation keeps focus in the amount box until it holds a positive number,
        ' matching the KeyDown check.
        If Not IsNumeric(TextEdit2.Text) Or Val(TextEdit2.Text) <= 0 Then
            e.Cancel = True
            TextEdit2.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Shows narration suggestions on entry: all narrations when the box is empty, otherwise those
    ''' matching the text already present.
    ''' </summary>
    Private Sub TextEdit4_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit4.GotFocus
        NarrationDataGridView.Visible = True
        If Trim(TextEdit4.Text) = "" Then
            Try
                TANarration.Fill(EasyaccountDataSet1.Narration)
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        Else
            Try
                TANarration.FillByNarrate(EasyaccountDataSet1.Narration, TextEdit4.Text)
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        End If
    End Sub

    Private Sub TextEdit4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit4.KeyDown
        If e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down Then
            If NarrationDataGridView.RowCount > 0 Then
                NarrationDataGridView.Focus()
            Else : TextEdit4.Focus()
            End If
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            GroupControl5.Visible = True
            SimpleButton1.Focus()
            NarrationDataGridView.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Requeries the narration suggestions on every change, using the same blank/filtered choice as
    ''' on focus.
    ''' </summary>
    Private Sub TextEdit4_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit4.TextChanged
        If Trim(TextEdit4.Text) = "" Then
            Try
                TANarration.Fill(EasyaccountDataSet1.Narration)
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        Else
            Try
                TANarration.FillByNarrate(EasyaccountDataSet1.Narration, TextEdit4.Text)
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        End If
    End Sub
    Private Sub AcCashPayment_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' When LoadFrom is false the form loads its settings; otherwise it starts with TextBox1
        ' hidden, no current cell and no ledger suggestions showing.
        If LoadFrom = False Then
            LoadSettings()
        Else
            TextBox1.Visible = False
            DataGridView1.CurrentCell = Nothing
            LedMastQueryDataGridView.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Lists each distinct voucher name for the type, since GROUP BY removes duplicates. With more
    ''' than one name the user may choose; with exactly one the box is disabled and that name is
    ''' preselected. With no rows the list stays empty and Enabled is left as it was.
    ''' </summary>
    Private Sub FindVouchers(ByVal VType As String)
        ComboBoxEdit5.Properties.Items.Clear()
        Dim sql As String

        Dim myConn As String
        Dim myReader As SqlDataReader
        myConn = ConfigurationManager.AppSettings("MyConnectionString")
        Using con As New SqlConnection(myConn)
            con.Open()
            sql = "SELECT VoucherName, VoucherType" _
            & " FROM VTypeStru WHERE VoucherType = @VoucherType" _
            & " GROUP BY VoucherName, VoucherType"

            'command object
            Dim com As SqlCommand
            com = New SqlCommand(sql, con)
            com.Parameters.AddWithValue("@VoucherType", If(VType, ""))

            'execute the query
            myReader = com.ExecuteReader(CommandBehavior.CloseConnection)

            With myReader
                If .HasRows Then
                    While .Read
                        ComboBoxEdit5.Properties.Items.Add(myReader.Item("Vouchername"))
                    End While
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
    Private Sub ToolStripSplitButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripSplitButton1.Click
        ' Resets the form by rebuilding it. Disposing a child control removes it from Me.Controls,
        ' so the loop shrinks the collection until it is empty; the form is then recreated and its
        ' settings reloaded.
        components.Dispose()
        Do While Me.Controls.Count > 0
            Me.Controls(0).Dispose()
        Loop
        Me.Controls.Clear()
        InitializeComponent()
        LoadSettings()
    End Sub
    ''' <summary>
    ''' Adds up debitcol over every row, with empty cells converting to 0, and shows the total in
    ''' Label9. It then sets Label8 to the cash ledger's balance net of that total. The returned
    ''' CurCash is never assigned, so it is always 0.
    ''' </summary>
    Private Function FindCurCashBalance() As Decimal
        Dim CurCash As Decimal
        Dim Totalcash As Decimal = 0
        With DataGridView1
            For i = 0 To .RowCount - 1
                Totalcash = Totalcash + CDec(.Item("debitcol", i).Value)
            Next
        End With
        Label9.Text = GetLabelAlign(Label9, Label9.Left, Label9.Width, Totalcash, True)
        If ShowBalOnEntryDate = True Then
            Dim CurLb As Dictionary(Of Decimal, String)
            CurLb = CurBalance.CurLedBalance(CashLedgerID, DateEdit1.DateTime, CurAcYear)

            Dim kvp As KeyValuePair(Of Decimal, String)
            For Each kvp In CurLb
                ' A Cr cash balance grows by the payments; a Dr balance shrinks. With PreCashTotal
                ' 0: 5000 Dr less 1200 shows 3800 Dr, 1000 Dr less 1200 shows 200 Cr, and 500 Cr
                ' plus 1200 shows 1700 Cr.
                If kvp.Value = "Cr" Then
                    Totalcash = Totalcash + kvp.Key
                    Label8.Text = Format(Totalcash - PreCashTotal, CSGenDecNos) & " Cr"
                ElseIf kvp.Key - Totalcash > 0 Then
                    Label8.Text = Format(kvp.Key - Totalcash + PreCashTotal, CSGenDecNos) & " Dr"
                ElseIf kvp.Key - Totalcash < 0 Then
                    Label8.Text = Format((Totalcash + PreCashTotal) - kvp.Key, CSGenDecNos) & " Cr"
                ElseIf kvp.Key - Totalcash = 0 Then
                    Label8.Text = "0.00 Dr"
                End If
            Next
        Else
            Dim CurLb As Dictionary(Of Decimal, String)
            ' Same calculation as above, but the cash balance is taken at CSLastDate.
            CurLb = CurBalance.CurLedBalance(CashLedgerID, CSLastDate, CurAcYear)

            Dim kvp As KeyValuePair(Of Decimal, String)
            For Each kvp In CurLb
                If kvp.Value = "Cr" Then
                    Totalcash = Totalcash + kvp.Key
                    Label8.Text = Format(Totalcash - PreCashTotal, CSGenDecNos) & " Cr"
                ElseIf kvp.Key - Totalcash > 0 Then
                    Label8.Text = Format(kvp.Key - Totalcash + PreCashTotal, CSGenDecNos) & " Dr"
                ElseIf kvp.Key - Totalcash < 0 Then
                    Label8.Text = Format((Totalcash + PreCashTotal) - kvp.Key, CSGenDecNos) & " Cr"
                ElseIf kvp.Key - Totalcash = 0 Then
                    Label8.Text = "0.00 Dr"
                End If
            Next
        End If
        Return CurCash
    End Function
    ''' <summary>
    ''' Toggles only even-indexed rows, the entry rows of each pair, and moves the amount from
    ''' column 2 to column 3 or back. Val of an empty cell is 0, so the check passes and an empty
    ''' value is moved too. Returns Nothing.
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

    ''' <summary>
    ''' Flips the current entry row between Dr and Cr.
    ''' </summary>
    Private Sub ToolStripMenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem4.Click
        ChDrCr()
    End Sub

End Class
