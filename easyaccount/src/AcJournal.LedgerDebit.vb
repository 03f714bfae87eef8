' Handles the ledger and amount editors of a journal voucher grid, in which each entry sits on an
' even row and the row beneath it holds that ledger's balance text. Typing in TextEdit1 filters a
' ledger lookup grid. Enter or Tab copies the picked ledger into the entry row, rejects a ledger
' already used on another entry row, loads its tax settings and balance, and moves to the amount
' column that matches the row's label. TextEdit2 and TextEdit3 propose a balancing debit or credit
' when they gain focus. Enter or Tab in TextEdit2 stores the debit and then either adds an entry
' pair for the opposite side or, once totals match on the last entry, opens GroupControl1.
' TotDbAmt and TotCrAmt are shared totals that each handler rebuilds from columns 2 and 3 before
' using them.
Imports DevExpress.XtraEditors
Imports DevExpress.LookAndFeel
Imports System.Data.SqlClient
Imports System.ComponentModel
Imports System.Configuration
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Drawing.Printing

Partial Public Class AcJournal
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Proposes a debit that balances the voucher, and only when credits exceed the debits of the
    ''' other rows. Example: other debits 300, this row 200, credits 800 gives 500 - 200 = 300 other
    ''' debits, so 800 - 300 = 500 is proposed. When credits do not exceed that figure, the editor
    ''' keeps its text.
    ''' </summary>
    Private Sub TextEdit2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit2.GotFocus
        ' A cell value that cannot be added raises an error. Resume Next then carries on with the
        ' next statement, so the loop moves on and that row adds nothing.
        On Error Resume Next
        Dim I As Integer
        TotDbAmt = 0
        TotCrAmt = 0
        ' Column 2 holds debits and column 3 holds credits, summed over every grid row, balance
        ' rows included.
        For I = 0 To DataGridView1.RowCount - 1
            TotDbAmt = TotDbAmt + DataGridView1.Item(2, I).Value
        Next
        For I = 0 To DataGridView1.RowCount - 1
            TotCrAmt = TotCrAmt + DataGridView1.Item(3, I).Value
        Next
        ' This row's own debit is taken out of TotDbAmt, so the proposal is the full amount that
        ' balances the entry.
        TotDbAmt = TotDbAmt - DataGridView1.Item(2, DataGridView1.CurrentRow.Index).Value
        If TotCrAmt > TotDbAmt Then
            TextEdit2.Text = Format(TotCrAmt - TotDbAmt, CSGenDecNos)
        End If
    End Sub

    Private Sub TextEdit2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit2.KeyDown
        On Error Resume Next
        ' Enter and Tab commit the amount. Other keys fall through to normal editing.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' Val of non-numeric text is 0, so blank or non-numeric input is rejected here along
            ' with zero and negative amounts.
            If Val(TextEdit2.Text) <= 0 Then
                ToolStripStatusLabel1.Text = "Please Type DEBIT AMOUNT for " & Trim(TextEdit1.Text) & "..!!"
                Timer1.Enabled = True
                ErrorProvider1.SetError(TextEdit2, "Please Type DEBIT AMOUNT for " & Trim(TextEdit1.Text) & "..!!")
                MessageBox.Show("Please Type DEBIT AMOUNT for " & Trim(TextEdit1.Text) & "..!!", "DEBIT AMOUNT..?!", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                TextEdit2.Focus()
                Exit Sub
            End If
            ' The amount is normalised to two decimals before it is stored in the debit cell.
            ' Later arithmetic reads it back from this text.
            TextEdit2.Text = FormatNumber(TextEdit2.Text, 2)
            DataGridView1.Item(2, DataGridView1.CurrentRow.Index).Value = TextEdit2.Text
            TextEdit2.Visible = False
            Dim I As Integer
            ' Refreshes the balance text in the row below, treating this debit as applied to the
            ' ledger's current balance.
            With DataGridView1
                ' A Dr balance simply grows: 400 Dr with a debit of 100 shows 500 Dr.
                If Trim(.Item("curDrCr", .CurrentRow.Index + 1).Value) = "Dr" Then
                    .Item("Detailscol", DataGridView1.CurrentRow.Index + 1).Value = "Cur Bal : " & Format(Math.Abs(.Item("Curamt", .CurrentRow.Index + 1).Value + CDec(TextEdit2.Text)), CSGenDecNos) & " " & .Item("curDrCr", .CurrentRow.Index + 1).Value
                ElseIf Trim(.Item("curDrCr", .CurrentRow.Index + 1).Value) = "Cr" Then
                    ' A Cr balance shrinks and can flip side. Cr 1000 with a debit of 300 shows
                    ' 700 Cr, and a debit of 1200 shows 200 Dr.
                    If .Item("curamt", .CurrentRow.Index + 1).Value > CDec(TextEdit2.Text) Then
                        .Item("Detailscol", DataGridView1.CurrentRow.Index + 1).Value = "Cur Bal : " & Format(Math.Abs(.Item("Curamt", .CurrentRow.Index + 1).Value - CDec(TextEdit2.Text)), CSGenDecNos) & " " & .Item("curDrCr", .CurrentRow.Index + 1).Value
                    ElseIf .Item("curamt", .CurrentRow.Index + 1).Value < CDec(TextEdit2.Text) Then
                        .Item("Detailscol", DataGridView1.CurrentRow.Index + 1).Value = "Cur Bal : " & Format(Math.Abs(CDec(TextEdit2.Text) - .Item("Curamt", .CurrentRow.Index + 1).Value), CSGenDecNos) & " " & "Dr"
                    Else
                        ' Only reached when the debit equals the Cr balance, which shows 0 with
                        ' the Cr label.
                        .Item("Detailscol", DataGridView1.CurrentRow.Index + 1).Value = "Cur Bal : " & Format(Math.Abs(.Item("Curamt", .CurrentRow.Index + 1).Value - CDec(TextEdit2.Text)), CSGenDecNos) & " " & .Item("curDrCr", .CurrentRow.Index + 1).Value
                    End If
                End If
            End With

            ' Totals are rebuilt with the editor's text standing in for the current row's debit,
            ' so the new amount counts even if the cell has not yet taken it.
            TotDbAmt = 0
            TotCrAmt = 0
            For I = 0 To DataGridView1.RowCount - 1
                If DataGridView1.Item(2, I).RowIndex = DataGridView1.CurrentRow.Index Then
                    TotDbAmt = TotDbAmt + TextEdit2.Text
                Else
                    TotDbAmt = TotDbAmt + DataGridView1.Item(2, I).Value
                End If
            Next

            For I = 0 To DataGridView1.RowCount - 1
                TotCrAmt = TotCrAmt + DataGridView1.Item(3, I).Value
            Next

            ' Decides where entry goes next. CurrentRow.Index = RowCount - 2 means the current
            ' entry is the last pair in the grid.
            With DataGridView1
                If TotCrAmt = TotDbAmt Then
                    ' Balanced on the last entry: no further rows are needed, so GroupControl1 is
                    ' shown, focus goes to TextEdit4, and the grid loses its current cell.
                    If .CurrentRow.Index = .RowCount - 2 Then
                        GroupControl1.Visible = True
                        TextEdit4.Focus()
                        .CurrentCell = Nothing
                    Else
                        ' Balanced but not last: moves to the ledger column of the next entry row,
                        ' two rows down.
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
                    ' Adding rows does not change CurrentRow, so Index + 2 is the new entry row
                    ' either way.
                    .CurrentCell = DataGridView1.Item(1, .CurrentRow.Index + 2)
                End If
            End With
            ' Input was accepted, so the pending error state from an earlier rejection is cleared.
            Timer1.Enabled = False
            ErrorProvider1.Clear()
            ToolStripStatusLabel1.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Holds focus in TextEdit2 while its text is non-numeric, zero or negative. KeyDown's own
    ''' check shows the message.
    ''' </summary>
    Private Sub TextEdit2_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextEdit2.Validating
        If Not IsNumeric(TextEdit2.Text) Or Val(TextEdit2.Text) <= 0 Then
            e.Cancel = True
            TextEdit2.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Proposes the credit that balances the voucher when total debits exceed total credits. The
    ''' current row's own credit is added back so it is replaced, not double counted. Example:
    ''' debits 1000, credits 300 plus this row's 200 gives 1000 - 500 + 200 = 700.
    ''' </summary>
    Private Sub TextEdit3_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit3.GotFocus
        On Error Resume Next
        Dim I As Integer
        TotDbAmt = 0
        TotCrAmt = 0
        For I = 0 To DataGridView1.RowCount - 1
            TotDbAmt = TotDbAmt + DataGridView1.Item(2, I).Value
        Next
        For I = 0 To DataGridView1.RowCount - 1
            TotCrAmt = TotCrAmt + DataGridView1.Item(3, I).Value
        Next
        TotCrAmt = TotCrAmt
        If TotCrAmt < TotDbAmt Then
            TextEdit3.Text = Format(TotDbAmt - TotCrAmt + DataGridView1.Item(3, DataGridView1.CurrentRow.Index).Value, CSGenDecNos)
        End If
    End Sub

    ''' <summary>
    ''' Refreshes the ledger lookup as the name is typed. Blank text loads every ledger for the
    ''' company and year, and other text runs the Like query. Either label group runs the same pair
    ''' of queries, and a row labelled with none of the four leaves the lookup as it was.
    ''' </summary>
    Private Sub TextEdit1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit1.TextChanged
        LedMastQueryDataGridView.Visible = True
        If DataGridView1.Item(0, DataGridView1.CurrentRow.Index).Value = "Cr" Or DataGridView1.Item(0, DataGridView1.CurrentRow.Index).Value = "By" Then
            If Trim(TextEdit1.Text) = "" Then
                Try
                    Me.TALedMastQuery.FillByAllLedger(Me.EasyaccountDataSet1.LedMastQuery, GeneralSetting.MyCompanyID, True, CurAcYear)
                Catch ex As System.Exception
                    System.Windows.Forms.MessageBox.Show(ex.Message)
                End Try
            Else
                Try
                    Me.TALedMastQuery.FillByAllLedgerLike(Me.EasyaccountDataSet1.LedMastQuery, GeneralSetting.MyCompanyID, True, Me.TextEdit1.Text, CurAcYear)
                Catch ex As System.Exception
                    System.Windows.Forms.MessageBox.Show(ex.Message)
                End Try
            End If
        ElseIf DataGridView1.Item(0, DataGridView1.CurrentRow.Index).Value = "Dr" Or DataGridView1.Item(0, DataGridView1.CurrentRow.Index).Value = "To" Then
            If Trim(TextEdit1.Text) = "" Then
                Try
                    Me.TALedMastQuery.FillByAllLedger(Me.EasyaccountDataSet1.LedMastQuery, GeneralSetting.MyCompanyID, True, CurAcYear)
                Catch ex As System.Exception
                    System.Windows.Forms.MessageBox.Show(ex.Message)
                End Try
            Else
                Try
                    Me.TALedMastQuery.FillByAllLedgerLike(Me.EasyaccountDataSet1.LedMastQuery, GeneralSetting.MyCompanyID, True, Me.TextEdit1.Text, CurAcYear)
                Catch ex As System.Exception
                    System.Windows.Forms.MessageBox.Show(ex.Message)
                End Try
            End If
        End If
    End Sub

    ''' <summary>
    ''' Keeps focus in TextEdit1 until the lookup has a row and some text was typed.
    ''' </summary>
    Private Sub TextEdit1_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextEdit1.Validating
        If LedMastQueryDataGridView.RowCount <= 0 Or Trim(TextEdit1.Text) = "" Then
            e.Cancel = True
            TextEdit1.Focus()
        End If
    End Sub

    Private Sub TextEdit1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit1.KeyDown
        Dim I As Integer
        Dim curBal As Decimal = 0
        Dim curDrCrText As String = ""

        ' Up and Down hand focus to the lookup grid so a ledger can be picked from it. With no
        ' rows, focus stays put.
        If e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down Then
            If LedMastQueryDataGridView.RowCount > 0 Then
                LedMastQueryDataGridView.Focus()
            Else
                TextEdit1.Focus()
            End If
        End If

        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If LedMastQueryDataGridView.RowCount > 0 Then
                With LedMastQueryDataGridView
                    ' The picked ledger comes from the lookup's current row, not from the typed
                    ' text.
                    TextEdit1.Text = Trim(.Item("QLedgerName", .CurrentRow.Index).Value)
                    DataGridView1.Item(1, DataGridView1.CurrentRow.Index).Value = TextEdit1.Text
                    ' The duplicate check runs for every entry row, the first included.
                    If DataGridView1.CurrentRow.Index >= 0 Then
                        ' Only even rows are compared because those are entry rows. Odd rows hold
                        ' balance text in column 1's neighbours. A match clears the name and
                        ' leaves before tax, ID or balance are written.
                        For I = 0 To DataGridView1.RowCount - 1
                            If I Mod 2 = 0 Then
                                If Not DataGridView1.CurrentRow.Index = DataGridView1.Item(1, I).RowIndex Then
                                    If DataGridView1.Item(1, I).Value = DataGridView1.Item(1, DataGridView1.CurrentRow.Index).Value Then
                                        ToolStripStatusLabel1.Text = "Already Selected this LEDGER NAME..! Not able to Select Same Again..!!"
                                        Timer1.Enabled = True
                                        ErrorProvider1.SetError(TextEdit1, "Already Selected this LEDGER NAME..! Not able to Select Same Again..!!")
                                        MessageBox.Show("Already Selected this LEDGER NAME..! Not able to Select Same Again..!!", "WRONG  SELECTION..?!", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                                        DataGridView1.Item(1, DataGridView1.CurrentRow.Index).Value = ""
                                        TextEdit1.Text = ""
                                        TextEdit1.Focus()
                                        Exit Sub
                                    End If
                                End If
                            End If
                        Next
                    End If

                    '----------------- To get TAX Details
                    Try
                        ' Each parameter is bound separately, so ledger names with quotes do not
                        ' change the query text. The row must match year, ID, name and company all
                        ' at once.
                        Dim connectionString As String = ConfigurationManager.AppSettings("MyConnectionString")
                        Using connection As New SqlConnection(connectionString)
                            connection.Open()
                            Dim MyQuery As String = "SELECT LedgerMast.DutyTaxType, LedgerMast.IsDutyTax, LedgerMast.DTTax, " & _
                            "LedgerMast.CalcMethod FROM LedgerMast INNER JOIN ledgermastyear ON ledgermast.ledgerid=" & _
                            "ledgermastyear.ledgerid WHERE ledgermastyear.year=@Year and LedgerMast.ledgerid=@LedgerID" & _
                            " and LedgerMast.ledgername=@LedgerName and LedgerMast.CompID =@CompID"
                            Dim MyCommand As New SqlCommand(MyQuery, connection)
                            MyCommand.Parameters.AddWithValue("@Year", CStr(CurAcYear))
                            MyCommand.Parameters.AddWithValue("@LedgerID", .Item("QLedgerID", .CurrentRow.Index).Value)
                            MyCommand.Parameters.AddWithValue("@LedgerName", Trim(TextEdit1.Text))
                            MyCommand.Parameters.AddWithValue("@CompID", GeneralSetting.MyCompanyID)
                            Dim MyReader As SqlDataReader = MyCommand.ExecuteReader()
                            If MyReader.HasRows Then
                                MyReader.Read()
                                ' Only ledgers flagged as duty or tax get a rate and type. Any
                                ' other ledger, or no matching row, gets 0.00 and a blank type, so
                                ' stale values from an earlier pick are overwritten.
                                If MyReader("isdutytax") = True Then
                                    DataGridView1.Item("taxpercol", DataGridView1.CurrentRow.Index).Value = MyReader("dttax")
                                    DataGridView1.Item("taxtypecol", DataGridView1.CurrentRow.Index).Value = MyReader("dutytaxtype")
                                    If MyReader("calcmethod") = "VAT Rate" Then
                                    ElseIf MyReader("Calcmethod") = "Additional Duty" Then
                                    ElseIf MyReader("calcmethod") = "On Total Sales" Then
                                    ElseIf MyReader("calcmethod") = "Surcharge On Tax" Then
                                    ElseIf MyReader("calcmethod") = "Tax Based On Item Rate" Then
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
                    Catch ex As System.Exception
                        ' On a database error the handler leaves before LedgerIDCol is set. The
                        ' entry row then keeps the name from the lookup but no ledger ID.
                        MsgBox(Err.Description & " - " & Err.Number)
                        Exit Sub
                    End Try
                    DataGridView1.Item("LedgerIDCol", DataGridView1.CurrentRow.Index).Value = .Item("QLedgerID", .CurrentRow.Index).Value
                    ' The balance is taken as of the entry date in DateEdit1 or as of CSToDate,
                    ' depending on ShowBalOnEntryDate.
                    If ShowBalOnEntryDate = True Then
                        Dim dic As Dictionary(Of Decimal, String)
                        dic = CurBalance.CurLedBalance(.Item("QLedgerID", .CurrentRow.Index).Value, DateEdit1.DateTime, CurAcYear)
                        ' CurLedBalance returns amount to Dr/Cr text pairs. The loop keeps the
                        ' last pair, and an empty result leaves 0 with blank text.
                        For Each kvp As KeyValuePair(Of Decimal, String) In dic
                            curBal = Format(kvp.Key, CSGenDecNos)
                            curDrCrText = kvp.Value
                        Next
                    Else
                        Dim dic1 As Dictionary(Of Decimal, String)
                        dic1 = CurBalance.CurLedBalance(.Item("QLedgerID", .CurrentRow.Index).Value, CSToDate, CurAcYear)
                        For Each kvp As KeyValuePair(Of Decimal, String) In dic1
                            curBal = Format(kvp.Key, CSGenDecNos)
                            curDrCrText = kvp.Value
                        Next
                    End If
                    ' The balance goes into the row below. curamt and CurDrCr keep the raw figures
                    ' that TextEdit2's KeyDown later adjusts.
                    DataGridView1.Item("Detailscol", DataGridView1.CurrentRow.Index + 1).Value = "Cur Bal : " & Format(curBal, CSGenDecNos) & " " & curDrCrText
                    DataGridView1.Item("curamt", DataGridView1.CurrentRow.Index + 1).Value = Format(curBal, CSGenDecNos)
                    DataGridView1.Item("CurDrCr", DataGridView1.CurrentRow.Index + 1).Value = curDrCrText
                    DataGridView1.Item("detailscol", DataGridView1.CurrentRow.Index + 1).Style.ForeColor = Color.DarkMagenta

                    ' When an entry's label changes side, an amount already in the wrong column
                    ' moves across. A DrTo row moves its credit into the debit column, and a CrBy
                    ' row does the reverse.
                    If DataGridView1.Item(0, DataGridView1.CurrentRow.Index).Value = DrTo Then
                        If Val(DataGridView1.Item(3, DataGridView1.CurrentRow.Index).Value) > 0 Then
                            DataGridView1.Item(2, DataGridView1.CurrentRow.Index).Value = DataGridView1.Item(3, DataGridView1.CurrentRow.Index).Value 'Convert  TO ->
                            DataGridView1.Item(3, DataGridView1.CurrentRow.Index).Value = "" '<- BY Cell
                        End If
                    ElseIf DataGridView1.Item(0, DataGridView1.CurrentRow.Index).Value = CrBy Then
                        If Val(DataGridView1.Item(2, DataGridView1.CurrentRow.Index).Value) > 0 Then
                            DataGridView1.Item(3, DataGridView1.CurrentRow.Index).Value = DataGridView1.Item(2, DataGridView1.CurrentRow.Index).Value
                            DataGridView1.Item(2, DataGridView1.CurrentRow.Index).Value = ""
                        End If
                    End If
                End With
                ' The entry row's details column shows the ledger name, while the row below shows
                ' its balance.
                DataGridView1.Item("DetailsCol", DataGridView1.CurrentRow.Index).Value = TextEdit1.Text
                With DataGridView1
                    ' Moves on from the ledger column to the amount column for the label: one
                    ' column right for DrTo and two for CrBy.
                    If .Item(0, .CurrentRow.Index).Value = DrTo Then
                        .CurrentCell = DataGridView1.Item(.CurrentCell.ColumnIndex + 1, DataGridView1.CurrentRow.Index)
                    ElseIf .Item(0, .CurrentRow.Index).Value = CrBy Then
                        .CurrentCell = DataGridView1.Item(.CurrentCell.ColumnIndex + 2, DataGridView1.CurrentRow.Index)
                    End If
                End With

                ' Selection done, so the lookup is hidden and any earlier error is cleared.
                LedMastQueryDataGridView.Visible = False
                Timer1.Enabled = False
                ErrorProvider1.Clear()
                ToolStripStatusLabel1.Visible = False
            Else
                ' Enter or Tab with an empty lookup means nothing can be selected, so the ledger
                ' name is asked for again.
                ToolStripStatusLabel1.Text = "Please Select LEDGER NAME..!!"
                Timer1.Enabled = True
                ErrorProvider1.SetError(TextEdit1, "Please Select LEDGER NAME..!!")
                MessageBox.Show("Please Select LEDGER NAME..!!", "LEDGER NAME..?!", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                TextEdit1.Focus()
            End If
        End If
    End Sub

End Class
