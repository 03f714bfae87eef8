' Lets the user pick the duty, expense or income ledgers charged on a purchase return and work out
' each one's amount in the charges grid (DataGridView2). A ledger can be confirmed from the ledger
' editor (TextEdit24) or straight from the lookup grid (LedMastQueryDataGridView). Both paths
' reject a name already used on another row, store the ledger ID, and read the ledger's tax
' settings for the current accounting year and company. The amount is a percentage of the figure
' in Label2, or of a running total that GetPreRowAmtTotal builds from the rows above. The amount
' editor (TextEdit25) then accepts a positive amount and moves to the next row, and TextEdit17
' gets a round-off value derived from Label1.
Imports System.Data.SqlClient
Partial Public Class PurchaseReturn
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Up or Down hands focus to the lookup grid only when it has rows, so the user can move
    ''' through the matches with the arrow keys. Enter or Tab then does one of three things: a blank
    ''' editor offers to end charge entry, a non-blank editor takes the lookup grid's current row,
    ''' and a non-blank editor with an empty lookup is rejected.
    ''' </summary>
    Private Sub TextEdit24_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit24.KeyDown
        Dim i As Integer = 0
        If e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down Then


            If LedMastQueryDataGridView.RowCount > 0 Then
                LedMastQueryDataGridView.Focus()
            Else
                TextEdit24.Focus()
            End If
        End If
        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.Tab Then
            ' Blank text is taken as a request to end charge entry, not as a ledger name.
            If Trim(TextEdit24.Text) = "" Then

                Dim Msgresult As MsgBoxResult
                Msgresult = MsgBox("Are You FINISHED..?!", MsgBoxStyle.YesNo, "FINISH..?!")
                If Msgresult = MsgBoxResult.Yes Then
                    ' The current charge row is removed only after the user answers Yes. Clearing
                    ' CurrentCell leaves the grid with no active cell, and focus moves on to
                    ' TextEdit17.
                    DataGridView2.Rows.RemoveAt(DataGridView2.CurrentRow.Index)
                    DataGridView2.CurrentCell = Nothing
                    TextEdit17.Focus()
                    TextEdit24.Visible = False
                    LedMastQueryDataGridView.Visible = False
                Else
                    TextEdit24.Focus()
                    Exit Sub
                End If
            ElseIf LedMastQueryDataGridView.RowCount > 0 Then
                ' The lookup grid's current row wins over whatever was typed: TextEdit24 is
                ' overwritten with that row's trimmed ledger name.
                With LedMastQueryDataGridView

                    TextEdit24.Text = Trim(.Item("LedgerNamecol", .CurrentRow.Index).Value) 'to set Selected val from DGV to Ledger name field
                    ' The name goes into column 1 before the duplicate loop, so the loop compares
                    ' against the new value. If a duplicate is found, the cell is blanked and the
                    ' handler exits before any ledger ID or tax data is written.
                    DataGridView2.Item(1, DataGridView2.CurrentRow.Index).Value = TextEdit24.Text
                    ' The name just chosen is compared against every other row's ledger name. The
                    ' check runs for every row, the first included.
                    If DataGridView2.CurrentRow.Index >= 0 Then
                        For i = 0 To DataGridView2.RowCount - 1
                            ' Comparing row indexes skips the current row itself. For example,
                            ' with current row 2 in rows 0 to 3, rows 0, 1 and 3 are checked.
                            If DataGridView2.CurrentRow.Index <> DataGridView2.Item(1, i).RowIndex Then
                                If DataGridView2.Item(1, i).Value = DataGridView2.Item(1, DataGridView2.CurrentRow.Index).Value Then
                                    ToolStripStatusLabel1.Text = "Already Selected this LEDGER NAME..! Not able to Select Same Again..!!"
                                    Timer1.Enabled = True
                                    ErrorProvider1.SetError(TextEdit24, "Already Selected this LEDGER NAME..! Not able to Select Same Again..!!")
                                    MessageBox.Show("Already Selected this LEDGER NAME..! Not able to Select Same Again..!!", "WRONG  SELECTION..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                    DataGridView2.Item(1, DataGridView2.CurrentRow.Index).Value = ""
                                    TextEdit24.Text = ""
                                    TextEdit24.Focus()
                                    Exit Sub
                                End If
                            End If
                        Next
                    End If
                    ' The ledger ID is copied only once the duplicate check has passed.
                    DataGridView2.Item("LedgerIDCol1", DataGridView2.CurrentRow.Index).Value = .Item("LedgerIDCol2", .CurrentRow.Index).Value
                    Dim strconn As String = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
                    Dim conn As New SqlConnection(strconn)

                    ' The Finally block disposes the connection even when the query or a later
                    ' conversion throws.
                    Try
                        conn.Open()

                        Dim strselect As String
                        ' The inner join with the year table means a ledger matches only if it has
                        ' an entry for the current accounting year. The ID, name and company must
                        ' all match too; with no match, the tax fields are reset below.
                        strselect = "SELECT LedgerMast.DutyTaxType, LedgerMast.IsDutyTax, LedgerMast.DTTax, LedgerMast.CalcMethod, LedgerMast.IndirectAffect, LedgerMast.IndirectAffPer, LedgerMast.IndirectAffCalcFrom FROM LedgerMast INNER JOIN ledgermastyear ON ledgermast.ledgerid=ledgermastyear.ledgerid WHERE ledgermastyear.year=@CurAcYear and LedgerMast.ledgerid=@LedgerID and LedgerMast.ledgername=@LedgerName and LedgerMast.CompID =@CompID"
                        Dim cmdselect As New SqlCommand(strselect, conn)
                        ' A Nothing year is sent as an empty string, so the parameter always
                        ' carries a value.
                        cmdselect.Parameters.AddWithValue("@CurAcYear", If(CompSetModule.CurAcYear, ""))
                        cmdselect.Parameters.AddWithValue("@LedgerID", .Item("LedgerIDCol2", .CurrentRow.Index).Value)
                        cmdselect.Parameters.AddWithValue("@LedgerName", Trim(TextEdit24.Text))
                        cmdselect.Parameters.AddWithValue("@CompID", GeneralSetting.MyCompanyID)
                        Dim dr As SqlDataReader = cmdselect.ExecuteReader
                        If dr.HasRows Then
                            ' Only the first matching row is read.
                            dr.Read()
                            ' Three cases follow: a duty/tax ledger takes its own rate and tax
                            ' type, an indirect-affect ledger takes only an amount, and any other
                            ' ledger has its tax fields cleared.
                            If dr("isdutytax") = True Then
                                DataGridView2.Item("taxpercol", DataGridView2.CurrentRow.Index).Value = dr("dttax")
                                DataGridView2.Item("taxtypecol", DataGridView2.CurrentRow.Index).Value = dr("dutytaxtype")
                                ' "VAT Rate", "Surcharge On Tax" and "Tax Based On Item Rate"
                                ' leave the amount cell as it was. Any method not named here falls
                                ' to the final Else and is treated like "On Total Sales".
                                If dr("calcmethod") = "VAT Rate" Then
                                ElseIf dr("Calcmethod") = "Additional Duty" Then
                                    ' The rate comes from the tax cell that was just filled. For
                                    ' example, a Label2 value of 1000 and a dttax of 5 give 1000 /
                                    ' 100 * 5 = 50.
                                    DataGridView2.Item("amountcol1", DataGridView2.CurrentRow.Index).Value = (CDec(Label2.Text) / 100) * DataGridView2.Item("taxpercol", DataGridView2.CurrentRow.Index).Value
                                ElseIf dr("calcmethod") = "On Total Sales" Then
                                    DataGridView2.Item("amountcol1", DataGridView2.CurrentRow.Index).Value = (CDec(Label2.Text) / 100) * DataGridView2.Item("taxpercol", DataGridView2.CurrentRow.Index).Value
                                ElseIf dr("calcmethod") = "Till Previous Row" Then
                                    ' The base is the running total of the rows above rather than
                                    ' Label2. For example, a running total of 1030 at 5 percent
                                    ' gives 51.5.
                                    DataGridView2.Item("amountcol1", DataGridView2.CurrentRow.Index).Value = (GetPreRowAmtTotal(DataGridView2.CurrentRow.Index) / 100) * DataGridView2.Item("taxpercol", DataGridView2.CurrentRow.Index).Value
                                ElseIf dr("calcmethod") = "Surcharge On Tax" Then
                                ElseIf dr("calcmethod") = "Tax Based On Item Rate" Then
                                Else
                                    DataGridView2.Item("amountcol1", DataGridView2.CurrentRow.Index).Value = (CDec(Label2.Text) / 100) * DataGridView2.Item("taxpercol", DataGridView2.CurrentRow.Index).Value
                                End If
                                ' The two-decimal grid format is set in every duty/tax case,
                                ' including the cases that leave the amount unchanged.
                                DataGridView2.Item("amountcol1", DataGridView2.CurrentRow.Index).Style.Format = CurBalance.GridMask(2)
                            ElseIf dr("indirectaffect") = True Then
                                ' The percentage comes from indirectaffper, not from the tax cell.
                                ' Any calc-from value other than the two handled here leaves the
                                ' amount unchanged.
                                If dr("indirectaffcalcfrom") = "Sub Total" Then
                                    DataGridView2.Item("amountcol1", DataGridView2.CurrentRow.Index).Value = (CDec(Label2.Text) / 100) * dr("indirectaffper")
                                ElseIf dr("indirectaffcalcfrom") = "Till Previous Row" Then
                                    DataGridView2.Item("amountcol1", DataGridView2.CurrentRow.Index).Value = (GetPreRowAmtTotal(DataGridView2.CurrentRow.Index) / 100) * dr("indirectaffper")
                                End If
                                ' An indirect-affect ledger is not a duty/tax ledger, so its tax
                                ' percentage and type are cleared after the amount is set.
                                DataGridView2.Item("taxpercol", DataGridView2.CurrentRow.Index).Value = "0.00"
                                DataGridView2.Item("taxtypecol", DataGridView2.CurrentRow.Index).Value = ""
                            Else
                                DataGridView2.Item("taxpercol", DataGridView2.CurrentRow.Index).Value = "0.00"
                                DataGridView2.Item("taxtypecol", DataGridView2.CurrentRow.Index).Value = ""
                            End If
                        Else
                            DataGridView2.Item("taxpercol", DataGridView2.CurrentRow.Index).Value = "0.00"
                            DataGridView2.Item("taxtypecol", DataGridView2.CurrentRow.Index).Value = ""
                        End If
                    Finally
                        If conn IsNot Nothing Then conn.Dispose()
                    End Try
                End With
                With DataGridView2
                    ' The amount cell becomes current so the user can confirm or type the amount
                    ' next. The amount editor's mask is set to two decimals first.
                    .CurrentCell = .Item("amountcol1", .CurrentRow.Index)
                    TextEdit25.Properties.Mask.EditMask = CurBalance.TextMask(2)
                    LedMastQueryDataGridView.Visible = False
                End With
            Else
                ' Text was typed but the lookup has no rows, so nothing matched: the message is
                ' shown, and the row's name and the editor are cleared.
                ToolStripStatusLabel1.Text = "Please Select DUTY/EXPENSE/INCOME Details..!!"
                Timer1.Enabled = True
                ErrorProvider1.SetError(TextEdit24, "Please Select DUTY/EXPENSE/INCOME Details..!!")
                MessageBox.Show("Please Select DUTY/EXPENSE/INCOME Details..!!", "DUTY/EXPENSE/INCOME ..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                DataGridView2.Item(1, DataGridView2.CurrentRow.Index).Value = ""
                TextEdit24.Text = ""
                TextEdit24.Focus()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Runs the same pick, duplicate check, query and amount calculation as the TextEdit24 handler,
    ''' but from the lookup grid itself. It has no finish prompt and no no-match branch. The
    ''' CurrentRow check avoids a null reference when the lookup grid is empty.
    ''' </summary>
    Private Sub LedMastQueryDataGridView_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles LedMastQueryDataGridView.KeyDown
        If (e.KeyCode = Keys.Return Or e.KeyCode = Keys.Tab) AndAlso LedMastQueryDataGridView.CurrentRow IsNot Nothing Then
            ' Marking the key as handled stops the grid's own Enter/Tab navigation. That keeps the
            ' lookup's current row on the ledger the user picked while it is read below.
            e.Handled = True
            Dim i As Integer = 0
            With LedMastQueryDataGridView
                TextEdit24.Text = Trim(.Item("LedgerNamecol", .CurrentRow.Index).Value)
                DataGridView2.Item(1, DataGridView2.CurrentRow.Index).Value = TextEdit24.Text
                If DataGridView2.CurrentRow.Index >= 0 Then
                    For i = 0 To DataGridView2.RowCount - 1
                        If DataGridView2.CurrentRow.Index <> DataGridView2.Item(1, i).RowIndex Then
                            If DataGridView2.Item(1, i).Value = DataGridView2.Item(1, DataGridView2.CurrentRow.Index).Value Then
                                ToolStripStatusLabel1.Text = "Already Selected this LEDGER NAME..! Not able to Select Same Again..!!"
                                Timer1.Enabled = True
                                ErrorProvider1.SetError(TextEdit24, "Already Selected this LEDGER NAME..! Not able to Select Same Again..!!")
                                MessageBox.Show("Already Selected this LEDGER NAME..! Not able to Select Same Again..!!", "WRONG  SELECTION..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                DataGridView2.Item(1, DataGridView2.CurrentRow.Index).Value = ""
                                TextEdit24.Text = ""
                                TextEdit24.Focus()
                                Exit Sub
                            End If
                        End If
                    Next
                End If
                ' As in the editor path, the ledger ID is stored only after no other row is found
                ' with the same name.
                DataGridView2.Item("LedgerIDCol1", DataGridView2.CurrentRow.Index).Value = .Item("LedgerIDCol2", .CurrentRow.Index).Value
                Dim strconn As String = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
                Dim conn As New SqlConnection(strconn)

                Try
                    conn.Open()

                    Dim strselect As String
                    strselect = "SELECT LedgerMast.DutyTaxType, LedgerMast.IsDutyTax, LedgerMast.DTTax, LedgerMast.CalcMethod, LedgerMast.IndirectAffect, LedgerMast.IndirectAffPer, LedgerMast.IndirectAffCalcFrom FROM LedgerMast INNER JOIN ledgermastyear ON ledgermast.ledgerid=ledgermastyear.ledgerid WHERE ledgermastyear.year=@CurAcYear and LedgerMast.ledgerid=@LedgerID and LedgerMast.ledgername=@LedgerName and LedgerMast.CompID =@CompID"
                    Dim cmdselect As New SqlCommand(strselect, conn)
                    cmdselect.Parameters.AddWithValue("@CurAcYear", If(CompSetModule.CurAcYear, ""))
                    cmdselect.Parameters.AddWithValue("@LedgerID", .Item("LedgerIDCol2", .CurrentRow.Index).Value)
                    cmdselect.Parameters.AddWithValue("@LedgerName", Trim(TextEdit24.Text))
                    cmdselect.Parameters.AddWithValue("@CompID", GeneralSetting.MyCompanyID)
                    ' The reader is read only through its first row. The connection's disposal in
                    ' Finally ends the read.
                    Dim dr As SqlDataReader = cmdselect.ExecuteReader
                    If dr.HasRows Then
                        dr.Read()
                        If dr("isdutytax") = True Then
                            DataGridView2.Item("taxpercol", DataGridView2.CurrentRow.Index).Value = dr("dttax")
                            DataGridView2.Item("taxtypecol", DataGridView2.CurrentRow.Index).Value = dr("dutytaxtype")
                            If dr("calcmethod") = "VAT Rate" Then
                            ElseIf dr("Calcmethod") = "Additional Duty" Then
                                DataGridView2.Item("amountcol1", DataGridView2.CurrentRow.Index).Value = (CDec(Label2.Text) / 100) * DataGridView2.Item("taxpercol", DataGridView2.CurrentRow.Index).Value
                            ElseIf dr("calcmethod") = "On Total Sales" Then
                                DataGridView2.Item("amountcol1", DataGridView2.CurrentRow.Index).Value = (CDec(Label2.Text) / 100) * DataGridView2.Item("taxpercol", DataGridView2.CurrentRow.Index).Value

                            ElseIf dr("calcmethod") = "Till Previous Row" Then
                                DataGridView2.Item("amountcol1", DataGridView2.CurrentRow.Index).Value = (GetPreRowAmtTotal(DataGridView2.CurrentRow.Index) / 100) * DataGridView2.Item("taxpercol", DataGridView2.CurrentRow.Index).Value
                            ElseIf dr("calcmethod") = "Surcharge On Tax" Then
                            ElseIf dr("calcmethod") = "Tax Based On Item Rate" Then
                            Else
                                DataGridView2.Item("amountcol1", DataGridView2.CurrentRow.Index).Value = (CDec(Label2.Text) / 100) * DataGridView2.Item("taxpercol", DataGridView2.CurrentRow.Index).Value
                            End If
                            DataGridView2.Item("amountcol1", DataGridView2.CurrentRow.Index).Style.Format = CurBalance.GridMask(2)
                        ElseIf dr("indirectaffect") = True Then
                            If dr("indirectaffcalcfrom") = "Sub Total" Then
                                DataGridView2.Item("amountcol1", DataGridView2.CurrentRow.Index).Value = (CDec(Label2.Text) / 100) * dr("indirectaffper")
                            ElseIf dr("indirectaffcalcfrom") = "Till Previous Row" Then
                                DataGridView2.Item("amountcol1", DataGridView2.CurrentRow.Index).Value = (GetPreRowAmtTotal(DataGridView2.CurrentRow.Index) / 100) * dr("indirectaffper")
                            End If
                            DataGridView2.Item("taxpercol", DataGridView2.CurrentRow.Index).Value = "0.00"
                            DataGridView2.Item("taxtypecol", DataGridView2.CurrentRow.Index).Value = ""
                        Else
                            DataGridView2.Item("taxpercol", DataGridView2.CurrentRow.Index).Value = "0.00"
                            DataGridView2.Item("taxtypecol", DataGridView2.CurrentRow.Index).Value = ""
                        End If
                    Else
                        DataGridView2.Item("taxpercol", DataGridView2.CurrentRow.Index).Value = "0.00"
                        DataGridView2.Item("taxtypecol", DataGridView2.CurrentRow.Index).Value = ""
                    End If
                Finally
                    If conn IsNot Nothing Then conn.Dispose()
                End Try
            End With
            With DataGridView2
                ' Focus goes to the amount cell for the new charge, and the lookup grid is hidden
                ' until the next search.
                .CurrentCell = .Item("amountcol1", .CurrentRow.Index)
                TextEdit25.Properties.Mask.EditMask = CurBalance.TextMask(2)
                LedMastQueryDataGridView.Visible = False
            End With
        End If

    End Sub

    ''' <summary>
    ''' Returns the Label2 figure adjusted by every row above RowIndex: "Add" rows add their amount,
    ''' "Less" rows subtract it, and rows with any other value are skipped. For example, with Label2
    ''' = 1000, row 0 = Add 50 and row 1 = Less 20, RowIndex 2 gives 1000 + 50 - 20 = 1030. RowIndex
    ''' 0 returns Label2 unchanged.
    ''' </summary>
    Private Function GetPreRowAmtTotal(ByVal RowIndex As Integer) As Decimal
        ' The function name itself serves as the running total.
        GetPreRowAmtTotal = CDec(Label2.Text)
        Dim k As Integer
        With DataGridView2
            For k = 0 To RowIndex - 1
                If .Item("addlesscol", k).Value = "Add" Then
                    GetPreRowAmtTotal = GetPreRowAmtTotal + CDec(.Item("amountcol1", k).Value)
                ElseIf .Item("addlesscol", k).Value = "Less" Then
                    GetPreRowAmtTotal = GetPreRowAmtTotal - CDec(.Item("amountcol1", k).Value)
                End If

            Next
        End With
    End Function

    ''' <summary>
    ''' Enter or Tab either rejects a non-positive amount or stores it, recalculates the totals and
    ''' moves to the next row.
    ''' </summary>
    Private Sub TextEdit25_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit25.KeyDown
        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.Tab Then
            ' Val reads only the leading numeric part of the text. Empty or non-numeric input
            ' gives 0 and is rejected together with zero and negative amounts.
            If Val(TextEdit25.Text) <= 0 Then
                ToolStripStatusLabel1.Text = "Please Type " & DataGridView2.Item("detailscol", DataGridView2.CurrentRow.Index).Value & " Amount..!!"
                Timer1.Enabled = True
                MsgBox("Please Type " & DataGridView2.Item("detailscol", DataGridView2.CurrentRow.Index).Value & " Amount..!!", MsgBoxStyle.Information, "Amount..!?")
                TextEdit25.Text = ""
                TextEdit25.Focus()
            Else
                TextEdit25.Properties.Mask.EditMask = CurBalance.TextMask(2)
                ' The amount is written back to the grid before TotalCalc runs, so the totals
                ' include it.
                DataGridView2.Item("amountcol1", DataGridView2.CurrentRow.Index).Value = TextEdit25.Text
                TotalCalc()
                With DataGridView2
                    ' A new row is appended only when the current row is the last one. That
                    ' guarantees the row at Index + 1 exists for the next line.
                    If .CurrentRow.Index = .RowCount - 1 Then
                        .Rows.Add()
                    End If
                    .CurrentCell = .Item("addlesscol", .CurrentRow.Index + 1)
                    ' Stopping the timer and hiding the status label clears any earlier warning
                    ' once a valid amount is accepted.
                    Timer1.Enabled = False
                    ToolStripStatusLabel1.Visible = False
                End With

            End If
        End If

    End Sub

    ''' <summary>
    ''' Cancelling validation keeps focus in the amount editor when it loses focus by mouse or
    ''' another route, using the same positive-amount rule as the KeyDown handler.
    ''' </summary>
    Private Sub TextEdit25_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextEdit25.Validating
        If Val(TextEdit25.Text) <= 0 Then
            e.Cancel = True
            TextEdit25.Focus()
        End If
    End Sub

    ''' <summary>
    ''' On focus, fills TextEdit17 with the amount that rounds the Label1 total to a whole number.
    ''' It does this only while DGVLoad is False; otherwise the existing value is left as it is.
    ''' </summary>
    Private Sub TextEdit17_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit17.GotFocus
        If DGVLoad = False Then
            TextEdit17.Text = 0
            TextEdit17.Properties.Mask.EditMask = CurBalance.TextMask(2)
            Dim subtotal As Decimal
            Dim round As Decimal
            round = 0.0
            subtotal = 0.0
            Call TotalCalc()
            ' Multiplying by 100 turns the fractional part into whole cents. Mod 100 then isolates
            ' them: 1234.37 gives 123437 and then 37.
            subtotal = CDec(Label1.Text) * 100 ' to find the decimal portion after removing the integer portion
            round = Val(subtotal Mod 100)

            ' Fractions up to and including 50 cents round down. For example, 37 gives -0.37,
            ' taking 1234.37 to 1234.00, and exactly 50 gives -0.5. A total with no fraction gives
            ' 0.
            If round <= Val(50) Then
                TextEdit17.Text = Val(round / 100) * -1
            ElseIf round > Val(50) Then
                ' Fractions above 50 round up. For example, 1234.68 gives 68, and (100 - 68) / 100
                ' = 0.32, taking the total to 1235.00.
                TextEdit17.Text = Val(100 - round) / 100
            End If
        End If
    End Sub

    ''' <summary>
    ''' After the round-off is edited, Enter or Tab recalculates the totals and moves on to
    ''' ComboBoxEdit9.
    ''' </summary>
    Private Sub TextEdit17_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit17.KeyDown
        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.Tab Then
            Call TotalCalc()
            ComboBoxEdit9.Focus()
        End If

    End Sub

End Class
