' Handles the add/less ledger grid (DataGridView2) on the job bill form: the user picks a ledger
' by typing in TextEdit24 or choosing from LedMastQueryDataGridView, and then types its amount in
' TextEdit25. Picking a ledger rejects duplicates, reads the ledger's duty/tax settings for the
' current accounting year and company, and fills the row's tax percent, tax type and often its
' amount. Label2 is the base amount for percentage amounts, and GetPreRowAmtTotal adds the
' Add/Less rows above the current row to it. Each handler works on DataGridView2's current row, so
' the order is fixed: ledger, then amount, then a new row. A blank ledger name ends entry and
' moves to TextEdit17, whose GotFocus computes the round-off of the total in Label1.
Imports System.Data.SqlClient
Imports System.Configuration

Partial Public Class JobBill
    Inherits System.Windows.Forms.Form

#Region "Cell Click Events"

    ''' <summary>
    ''' Key handler for the ledger text box; Up/Down go to the lookup grid, and Return/Tab either
    ''' finish entry (blank text) or take the lookup grid's selected ledger into the current grid
    ''' row.
    ''' </summary>
    Private Sub TextEdit24_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit24.KeyDown
        Dim i As Integer = 0
        Dim msg As MsgBoxResult
        ' Focus moves to the lookup grid only when it has matches, so arrow keys never land in an
        ' empty list.
        If e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down Then
            If LedMastQueryDataGridView.RowCount > 0 Then
                LedMastQueryDataGridView.Focus()
            Else
                TextEdit24.Focus()
            End If
        End If
        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.Tab Then
            ' A blank name on Return/Tab means the user wants to stop adding ledgers, so it is
            ' confirmed rather than rejected.
            If Trim(TextEdit24.Text) = "" Then
                msg = MsgBox("Are You FINISHED..?!", MsgBoxStyle.YesNo, "FINISH..?!")
                If msg = MsgBoxResult.Yes Then
                    ' Yes drops the current, still-empty row and clears the current cell so no
                    ' grid cell stays selected; focus then goes to TextEdit17, whose GotFocus
                    ' handler computes the round-off.
                    DataGridView2.Rows.RemoveAt(DataGridView2.CurrentRow.Index)
                    DataGridView2.CurrentCell = Nothing
                    TextEdit17.Focus()
                    TextEdit24.Visible = False
                    LedMastQueryDataGridView.Visible = False
                Else
                    ' No leaves the row in place and keeps the user in the ledger box.
                    TextEdit24.Focus()
                    Exit Sub
                End If
            ElseIf LedMastQueryDataGridView.RowCount > 0 Then
                With LedMastQueryDataGridView
                    ' The name comes from the lookup grid's selected row, not from what was typed,
                    ' and is written into column 1 first because the duplicate check below reads
                    ' it from the grid.
                    TextEdit24.Text = Trim(.Item("LedgerNamecol", .CurrentRow.Index).Value)
                    DataGridView2.Item(1, DataGridView2.CurrentRow.Index).Value = TextEdit24.Text

                    ' For every row, row 0 included, every row except the
                    ' current one is compared by the name in column 1.
                    If DataGridView2.CurrentRow.Index >= 0 Then
                        For i = 0 To DataGridView2.RowCount - 1
                            ' The RowIndex of cell (1, i) is i itself, so this only skips the
                            ' current row.
                            If DataGridView2.CurrentRow.Index <> DataGridView2(1, i).RowIndex Then
                                If DataGridView2(1, i).Value = DataGridView2(1, DataGridView2.CurrentRow.Index).Value Then
                                    ToolStripStatusLabel1.Text = "Already Selected this LEDGER NAME..! Not able to Select Same Again..!!"
                                    Timer1.Enabled = True
                                    ErrorProvider1.SetError(TextEdit24, "Already Selected this LEDGER NAME..! Not able to Select Same Again..!!")
                                    MessageBox.Show("Already Selected this LEDGER NAME..! Not able to Select Same Again..!!", "WRONG  SELECTION..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                    ' On a duplicate, the cell and the text box are both cleared
                                    ' and the handler stops before the ledger ID is copied or the
                                    ' database is read.
                                    DataGridView2.Item(1, DataGridView2.CurrentRow.Index).Value = ""
                                    TextEdit24.Text = ""
                                    TextEdit24.Focus()
                                    Exit Sub
                                End If

                            End If
                        Next
                    End If

                    ' The ledger ID is copied only after the name passes the duplicate check.
                    DataGridView2.Item("LedgerIDCol1", DataGridView2.CurrentRow.Index).Value = .Item("LedgerIDCol2", .CurrentRow.Index).Value

                    'FOR ADDITIONAL DUTY ENTRY
                    Dim SQLconstr As String = ConfigurationManager.AppSettings("MyConnectionString")
                    Using SQLConn As SqlConnection = New SqlConnection(SQLconstr)
                        SQLConn.Open()
                        Dim strSql As String
                        ' Filters on accounting year, ledger ID, ledger name and company together;
                        ' only the first matching row is read.
                        strSql = "SELECT LedgerMast.DutyTaxType, LedgerMast.IsDutyTax, LedgerMast.DTTax, LedgerMast.CalcMethod, LedgerMast.IndirectAffect, LedgerMast.IndirectAffPer, " +
                                    "LedgerMast.IndirectAffCalcFrom FROM LedgerMast INNER JOIN ledgermastyear ON ledgermast.ledgerid=ledgermastyear.ledgerid " +
                                    "WHERE ledgermastyear.year=@Year and LedgerMast.ledgerid=@LedgerID and LedgerMast.ledgername=@LedgerName and LedgerMast.CompID =@CompID"
                        Dim cmd As SqlCommand = New SqlCommand(strSql, SQLConn)
                        cmd.Parameters.AddWithValue("@Year", CompSetModule.CurAcYear)
                        cmd.Parameters.AddWithValue("@LedgerID", .Item("LedgerIDCol2", .CurrentRow.Index).Value)
                        cmd.Parameters.AddWithValue("@LedgerName", Trim(TextEdit24.Text))
                        cmd.Parameters.AddWithValue("@CompID", GeneralSetting.MyCompanyID)
                        Dim dr As SqlDataReader = cmd.ExecuteReader

                        ' With no matching row the ledger is treated as plain: tax percent "0.00",
                        ' blank tax type, and the amount cell keeps its value.
                        If dr.HasRows Then
                            dr.Read()

                            ' Three cases: a duty/tax ledger (percent from DTTax), an
                            ' indirect-affect ledger (percent from IndirectAffPer), or neither.
                            If dr("isdutytax") = True Then
                                'Is Duty/Tax - True
                                DataGridView2.Item("taxpercol", DataGridView2.CurrentRow.Index).Value = dr("dttax")
                                DataGridView2.Item("taxtypecol", DataGridView2.CurrentRow.Index).Value = dr("dutytaxtype")

                                ' For this method the amount cell is not assigned here and keeps
                                ' whatever it held.
                                If dr("calcmethod") = "VAT Rate" Then
                                    'AMOUNT CALCULATION FROM TOTAL AFTER VAT RATE IS SELECT,TAX CALCULATION FROM AMOUNT
                                ElseIf dr("Calcmethod") = "Additional Duty" Then
                                    ' Additional Duty, On Total Sales and the final Else share one
                                    ' formula: Label2 as a percentage base; e.g. Label2 = 1000 and
                                    ' DTTax = 5 gives 1000 / 100 * 5 = 50.
                                    DataGridView2.Item("amountcol1", DataGridView2.CurrentRow.Index).Value = (CDec(Label2.Text) / 100) * DataGridView2.Item("taxpercol", DataGridView2.CurrentRow.Index).Value
                                ElseIf dr("calcmethod") = "On Total Sales" Then
                                    'Amount Calculation from Total Of Sales
                                    DataGridView2.Item("amountcol1", DataGridView2.CurrentRow.Index).Value = (CDec(Label2.Text) / 100) * DataGridView2.Item("taxpercol", DataGridView2.CurrentRow.Index).Value
                                ElseIf dr("calcmethod") = "Till Previous Row" Then
                                    ' Uses the running total above this row as the base; e.g.
                                    ' Label2 = 1000, row 0 Add 50, row 1 Less 20, current row 2
                                    ' gives 1030, and at 5% the amount is 51.5.
                                    DataGridView2.Item("amountcol1", DataGridView2.CurrentRow.Index).Value = (GetPreRowAmtTotal(DataGridView2.CurrentRow.Index) / 100) * DataGridView2.Item("taxpercol", DataGridView2.CurrentRow.Index).Value
                                ElseIf dr("calcmethod") = "Surcharge On Tax" Then

                                ElseIf dr("calcmethod") = "Tax Based On Item Rate" Then

                                Else
                                    'Amount of tax Calculation from Total Of Sales
                                    DataGridView2.Item("amountcol1", DataGridView2.CurrentRow.Index).Value = (CDec(Label2.Text) / 100) * DataGridView2.Item("taxpercol", DataGridView2.CurrentRow.Index).Value

                                End If
                                ' Surcharge On Tax and Tax Based On Item Rate, like VAT Rate, set
                                ' no amount; the two-decimal grid format is still applied in every
                                ' duty/tax case.
                                DataGridView2.Item("amountcol1", DataGridView2.CurrentRow.Index).Style.Format = CurBalance.GridMask(2)
                            ElseIf dr("indirectaffect") = True Then
                                'Is Duty/Tax - False =
                                If dr("indirectaffcalcfrom") = "Sub Total" Then
                                    ' Same percentage rule as above but with IndirectAffPer; any
                                    ' IndirectAffCalcFrom other than these two leaves the amount
                                    ' unchanged.
                                    DataGridView2.Item("amountcol1", DataGridView2.CurrentRow.Index).Value = (CDec(Label2.Text) / 100) * dr("indirectaffper")
                                ElseIf dr("indirectaffcalcfrom") = "Till Previous Row" Then
                                    DataGridView2.Item("amountcol1", DataGridView2.CurrentRow.Index).Value = (GetPreRowAmtTotal(DataGridView2.CurrentRow.Index) / 100) * dr("indirectaffper")
                                End If
                                ' Non-duty ledgers always show a zero tax percent and blank tax
                                ' type, even when an amount was computed just above.
                                DataGridView2.Item("taxpercol", DataGridView2.CurrentRow.Index).Value = "0.00"
                                DataGridView2.Item("taxtypecol", DataGridView2.CurrentRow.Index).Value = ""
                            Else
                                DataGridView2.Item("taxpercol", DataGridView2.CurrentRow.Index).Value = "0.00"
                                DataGridView2.Item("taxtypecol", DataGridView2.CurrentRow.Index).Value = ""
                            End If
                        Else
                            'Is Duty/Tax - False =
                            DataGridView2.Item("taxpercol", DataGridView2.CurrentRow.Index).Value = "0.00"
                            DataGridView2.Item("taxtypecol", DataGridView2.CurrentRow.Index).Value = ""
                        End If
                    End Using
                    'FOR ADDITIONAL DUTY ENTRY - END


                    With DataGridView2
                        ' Moves the grid to the amount column so the next step, entering the
                        ' amount in TextEdit25, applies to this row.
                        .CurrentCell = .Item("amountcol1", .CurrentRow.Index)
                    End With
                    TextEdit25.Properties.Mask.EditMask = CurBalance.TextMask(2)
                    ' Hiding the lookup grid ends the selection; TextEdit24 stays visible for the
                    ' next row.
                    LedMastQueryDataGridView.Visible = False
                End With
            Else
                ' The lookup grid is empty, so the typed text matched no ledger; the message goes
                ' to the status label, the error provider and a message box together.
                ToolStripStatusLabel1.Text = "Please Select DUTY/EXPENSE/INCOME Details..!!"
                Timer1.Enabled = True
                ErrorProvider1.SetError(TextEdit24, "Please Select DUTY/EXPENSE/INCOME Details..!!")
                MessageBox.Show("Please Select DUTY/EXPENSE/INCOME Details..!!", "DUTY/EXPENSE/INCOME ..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ' Clears the partly typed name from both the grid cell and the text box so the row
                ' never keeps an unmatched ledger.
                DataGridView2.Item(1, DataGridView2.CurrentRow.Index).Value = ""
                TextEdit24.Text = ""
                TextEdit24.Focus()
            End If
        End If
    End Sub



    ''' <summary>
    ''' Same selection steps as the Return/Tab path of TextEdit24_KeyDown, started from the lookup
    ''' grid itself; a change to one path has to be made in the other too.
    ''' </summary>
    Private Sub LedMastQueryDataGridView_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles LedMastQueryDataGridView.KeyDown
        ' The CurrentRow check keeps the Item reads below from failing when the lookup grid has no
        ' selected row.
        If (e.KeyCode = Keys.Return Or e.KeyCode = Keys.Tab) AndAlso LedMastQueryDataGridView.CurrentRow IsNot Nothing Then
            ' Marks the key as handled so the grid does not also act on Enter/Tab while its
            ' selected row is being read.
            e.Handled = True
            Dim i As Integer = 0
            With LedMastQueryDataGridView
                TextEdit24.Text = Trim(.Item("LedgerNamecol", .CurrentRow.Index).Value)
                DataGridView2.Item(1, DataGridView2.CurrentRow.Index).Value = TextEdit24.Text

                If DataGridView2.CurrentRow.Index >= 0 Then
                    For i = 0 To DataGridView2.RowCount - 1
                        If DataGridView2.CurrentRow.Index <> DataGridView2(1, i).RowIndex Then
                            If DataGridView2(1, i).Value = DataGridView2(1, DataGridView2.CurrentRow.Index).Value Then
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

                DataGridView2.Item("LedgerIDCol1", DataGridView2.CurrentRow.Index).Value = .Item("LedgerIDCol2", .CurrentRow.Index).Value
                'FOR ADDITIONAL DUTY ENTRY
                Dim SQLconstr As String = ConfigurationManager.AppSettings("MyConnectionString")
                Using SQLConn As SqlConnection = New SqlConnection(SQLconstr)
                    SQLConn.Open()
                    Dim strSql As String
                    strSql = "SELECT LedgerMast.DutyTaxType, LedgerMast.IsDutyTax, LedgerMast.DTTax, LedgerMast.CalcMethod, LedgerMast.IndirectAffect, LedgerMast.IndirectAffPer, " +
                                "LedgerMast.IndirectAffCalcFrom FROM LedgerMast INNER JOIN ledgermastyear ON ledgermast.ledgerid=ledgermastyear.ledgerid " +
                                "WHERE ledgermastyear.year=@Year and LedgerMast.ledgerid=@LedgerID and LedgerMast.ledgername=@LedgerName and LedgerMast.CompID =@CompID"
                    Dim cmd As SqlCommand = New SqlCommand(strSql, SQLConn)
                    cmd.Parameters.AddWithValue("@Year", CompSetModule.CurAcYear)
                    cmd.Parameters.AddWithValue("@LedgerID", .Item("LedgerIDCol2", .CurrentRow.Index).Value)
                    cmd.Parameters.AddWithValue("@LedgerName", Trim(TextEdit24.Text))
                    cmd.Parameters.AddWithValue("@CompID", GeneralSetting.MyCompanyID)
                    Dim dr As SqlDataReader = cmd.ExecuteReader

                    If dr.HasRows Then
                        dr.Read()

                        If dr("isdutytax") = True Then
                            'Is Duty/Tax - True
                            DataGridView2.Item("taxpercol", DataGridView2.CurrentRow.Index).Value = dr("dttax")
                            DataGridView2.Item("taxtypecol", DataGridView2.CurrentRow.Index).Value = dr("dutytaxtype")

                            ' The branches come in a different order than in TextEdit24_KeyDown,
                            ' but each calc method gets the same formula, so the two paths give
                            ' the same result.
                            If dr("calcmethod") = "VAT Rate" Then
                                'AMOUNT CALCULATION FROM TOTAL AFTER VAT RATE IS SELECT,TAX CALCULATION FROM AMOUNT
                            ElseIf dr("Calcmethod") = "Additional Duty" Then
                                DataGridView2.Item("amountcol1", DataGridView2.CurrentRow.Index).Value = (CDec(Label2.Text) / 100) * DataGridView2.Item("taxpercol", DataGridView2.CurrentRow.Index).Value
                            ElseIf dr("calcmethod") = "On Total Sales" Then
                                'Amount Calculation from Total Of Sales
                                DataGridView2.Item("amountcol1", DataGridView2.CurrentRow.Index).Value = (CDec(Label2.Text) / 100) * DataGridView2.Item("taxpercol", DataGridView2.CurrentRow.Index).Value
                            ElseIf dr("calcmethod") = "Surcharge On Tax" Then

                            ElseIf dr("calcmethod") = "Till Previous Row" Then
                                ' Running-total base as in the text-box path: GetPreRowAmtTotal of
                                ' the current row, divided by 100, times the tax percent.
                                DataGridView2.Item("amountcol1", DataGridView2.CurrentRow.Index).Value = (GetPreRowAmtTotal(DataGridView2.CurrentRow.Index) / 100) * DataGridView2.Item("taxpercol", DataGridView2.CurrentRow.Index).Value
                            ElseIf dr("calcmethod") = "Tax Based On Item Rate" Then

                            Else
                                'Amount of tax Calculation from Total Of Sales
                                DataGridView2.Item("amountcol1", DataGridView2.CurrentRow.Index).Value = (CDec(Label2.Text) / 100) * DataGridView2.Item("taxpercol", DataGridView2.CurrentRow.Index).Value
                            End If
                            DataGridView2.Item("amountcol1", DataGridView2.CurrentRow.Index).Style.Format = CurBalance.GridMask(2)
                        ElseIf dr("indirectaffect") = True Then
                            'Is Duty/Tax - False =
                            If dr("indirectaffcalcfrom") = "Sub Total" Then
                                ' Indirect-affect amount from Label2 and IndirectAffPer, as in the
                                ' text-box path.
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
                        'Is Duty/Tax - False =
                        DataGridView2.Item("taxpercol", DataGridView2.CurrentRow.Index).Value = "0.00"
                        DataGridView2.Item("taxtypecol", DataGridView2.CurrentRow.Index).Value = ""
                    End If
                End Using
                'FOR ADDITIONAL DUTY ENTRY - END

                With DataGridView2
                    ' Focus ends on the amount column of the same row, ready for TextEdit25.
                    .CurrentCell = .Item("amountcol1", .CurrentRow.Index)
                End With
                TextEdit25.Properties.Mask.EditMask = CurBalance.TextMask(2)
                LedMastQueryDataGridView.Visible = False
            End With
        End If
    End Sub

    ''' <summary>
    ''' Returns Label2's value plus each Add amount minus each Less amount in the rows above
    ''' RowIndex, the base for the "Till Previous Row" methods.
    ''' </summary>
    Private Function GetPreRowAmtTotal(ByVal RowIndex As Integer) As Decimal
        ' The label text is converted to Decimal implicitly, so Label2 must hold a number.
        Dim GetAmt As Decimal = Label2.Text
        Dim j As Integer
        With DataGridView2
            ' For RowIndex 0 the loop does not run and the result is Label2's value alone.
            For j = 0 To RowIndex - 1
                ' Rows whose add/less cell holds neither "Add" nor "Less" are skipped and do not
                ' change the total.
                If .Item("addlesscol", j).Value = "Add" Then
                    GetAmt = GetAmt + CDec(.Item("amountcol1", j).Value)
                ElseIf .Item("addlesscol", j).Value = "Less" Then
                    GetAmt = GetAmt - CDec(.Item("amountcol1", j).Value)
                End If
            Next
        End With
        ' E.g. Label2 = 500, row 0 Add 100, row 1 Less 40, RowIndex 2 gives 500 + 100 - 40 = 560.
        Return GetAmt
    End Function
#End Region

#Region "KeyDown Events"
    ''' <summary>
    ''' Commits the typed amount to the current grid row and moves to the add/less column of the
    ''' next row, adding a row if needed.
    ''' </summary>
    Private Sub TextEdit25_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit25.KeyDown
        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.Tab Then
            ' Val returns 0 for text that does not start with a number, so non-numeric, zero and
            ' negative amounts are all rejected; the message names the row's details text.
            If Val(TextEdit25.Text) <= 0 Then
                ToolStripStatusLabel1.Text = "Please Type " & DataGridView2.Item("detailscol", DataGridView2.CurrentRow.Index).Value & " Amount..!!"
                Timer1.Enabled = True
                MsgBox("Please Type " & DataGridView2.Item("detailscol", DataGridView2.CurrentRow.Index).Value & " Amount..!!", MsgBoxStyle.Information, "Amount..!?")
                TextEdit25.Text = ""
                TextEdit25.Focus()
            Else
                TextEdit25.Properties.Mask.EditMask = CurBalance.TextMask(2)
                ' The amount is stored before TotalCalc runs, so the recalculation includes this
                ' row.
                DataGridView2.Item("amountcol1", DataGridView2.CurrentRow.Index).Value = TextEdit25.Text
                TotalCalc()
                With DataGridView2
                    ' A row is added only when the current row is the last one, so the row at
                    ' CurrentRow.Index + 1 always exists when the current cell moves there.
                    If .CurrentRow.Index = .RowCount - 1 Then
                        .Rows.Add()
                    End If
                    .CurrentCell = .Item("addlesscol", .CurrentRow.Index + 1)
                    ' A valid entry stops the message timer and hides any status message left from
                    ' earlier errors.
                    Timer1.Enabled = False
                    ToolStripStatusLabel1.Visible = False
                End With
            End If
        End If
    End Sub

    ''' <summary>
    ''' Return/Tab in the round-off box recalculates totals and moves on to TextEdit8.
    ''' </summary>
    Private Sub TextEdit17_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit17.KeyDown
        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.Tab Then
            TotalCalc()
            TextEdit8.Focus()
        End If
    End Sub

#End Region

#Region "UTILITY CODES"

#Region "Validating Events"

    ''' <summary>
    ''' Keeps focus in the amount box while its value is zero, negative or non-numeric, including
    ''' when the user leaves it by mouse rather than by key.
    ''' </summary>
    Private Sub TextEdit25_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextEdit25.Validating
        If Val(TextEdit25.Text) <= 0 Then
            e.Cancel = True
            TextEdit25.Focus()
        End If
    End Sub

#End Region

#Region "Getfocus Events"

    ''' <summary>
    ''' Each time the box gets focus, except while DataLoad is True, it is refilled with the
    ''' round-off needed to bring Label1's total to a whole number.
    ''' </summary>
    Private Sub TextEdit17_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit17.GotFocus
        If DataLoad = False Then
            ' The round-off is reset to 0 before TotalCalc, so Label1 is read after a
            ' recalculation made with no round-off.
            TextEdit17.Text = 0
            TextEdit17.Properties.Mask.EditMask = CurBalance.TextMask(2)
            TotalCalc()
            Dim temp As Decimal = 0
            Dim temp2 As Decimal = 0

            'TOTAL AMOUNT ROUND OFF PRINT
            temp = CDec(Label1.Text) * 100
            ' Temp2 is the fractional part of the total in hundredths; e.g. Label1 = 1234.37 gives
            ' temp = 123437 and temp2 = 37.
            temp2 = Val(temp Mod 100)
            ' A fraction of 50 or less is rounded down: 37 gives -0.37, and exactly 50 gives
            ' -0.50.
            If Convert.ToDouble(temp2) <= Val(50) Then
                TextEdit17.Text = Val(temp2 / 100) * -1
            ElseIf Convert.ToDouble(temp2) > Val(50) Then
                ' A fraction above 50 is rounded up: 1234.62 gives temp2 = 62 and a round-off of
                ' (100 - 62) / 100 = 0.38.
                TextEdit17.Text = Val(100 - temp2) / 100
            End If
        End If
    End Sub

#End Region

#End Region
End Class
