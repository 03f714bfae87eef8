' Runs the charges part of a cash bill, where each row of DataGridView2 names a duty, expense or
' income ledger and holds an Add or Less amount. A ledger is chosen from LedMastQueryDataGridView,
' either from TextEdit24 or from the lookup grid itself. The same duplicate check and LedgerMast
' lookup then fill the row's ID, tax percent, tax type and a computed amount. TextEdit25 takes the
' amount and moves on to a new row. TextEdit17 works out the round-off: its GotFocus rebuilds the
' subtotal in Label2 and the net total in Label1, and its KeyDown applies an edited round-off and
' leaves the charges section.
Imports System.Data.SqlClient
Imports System.Configuration

Partial Public Class CashBill
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Handles keys in the ledger-name box of the current charges row. Up or Down only moves focus
    ''' into the lookup grid when it has rows. Enter or Tab either ends charge entry or commits a
    ''' ledger taken from the lookup grid's current row, not from the typed text.
    ''' </summary>
    Private Sub TextEdit24_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit24.KeyDown
        Dim RowCount As Integer = 0
        If e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down Then
            If LedMastQueryDataGridView.RowCount > 0 Then
                LedMastQueryDataGridView.Focus()
            Else
                TextEdit24.Focus()
            End If
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' A blank name on Enter or Tab means charge entry may be over. Yes deletes the current
            ' row, which is still empty, and hides the lookup and name box. Focus then goes to
            ' TextEdit17, whose GotFocus works out the round-off and totals. No leaves the user in
            ' the name box.
            If Trim(TextEdit24.Text) = "" Then
                Dim MSG As MsgBoxResult
                MSG = MsgBox("Are You FINISHED..?!", MsgBoxStyle.YesNo, "FINISH..?!")
                If MSG = MsgBoxResult.Yes Then
                    DataGridView2.Rows.RemoveAt(DataGridView2.CurrentRow.Index)
                    ' Clearing CurrentCell after the removal leaves no cell selected, so the
                    ' deleted row's editor is not reopened on another row.
                    DataGridView2.CurrentCell = Nothing
                    TextEdit17.Focus()
                    LedMastQueryDataGridView.Visible = False
                    TextEdit24.Visible = False
                    Exit Sub
                Else
                    TextEdit24.Focus()
                    Exit Sub
                End If
            End If
            ' With no lookup rows there is nothing to commit, so the Else branch clears column 1
            ' and keeps focus on the name box.
            If LedMastQueryDataGridView.RowCount > 0 Then
                With LedMastQueryDataGridView
                    TextEdit24.Text = Trim(.Item("LedgerNamecol", .CurrentRow.Index).Value)
                    DataGridView2.Item(1, DataGridView2.CurrentRow.Index).Value = TextEdit24.Text
                    ' The duplicate check runs for every row, the first included.
                    If DataGridView2.CurrentRow.Index >= 0 Then
                        For RowCount = 0 To DataGridView2.RowCount - 1
                            ' The cell's RowIndex equals RowCount, so this skips only the current
                            ' row when comparing names.
                            If DataGridView2.CurrentRow.Index <> DataGridView2.Item(1, RowCount).RowIndex Then
                                ' A match rejects the choice and exits before the ledger ID, tax
                                ' fields or amount are written. Those cells keep whatever values
                                ' they had.
                                If DataGridView2.Item(1, RowCount).Value = DataGridView2.Item(1, DataGridView2.CurrentRow.Index).Value Then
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
                    ' The ID comes from the lookup grid's current row, the same row the name came
                    ' from, so the pair always matches the query filter below.
                    DataGridView2.Item("LedgerIDCol1", DataGridView2.CurrentRow.Index).Value = .Item("LedgerIDCol2", .CurrentRow.Index).Value
                    Dim MyConnectionString As String = ConfigurationManager.AppSettings("MyConnectionString")
                    Using thisConnection As New SqlConnection(MyConnectionString)
                        thisConnection.Open()
                        Dim SqlString As String
                        ' The ledger must match on ID, name and company, and must have a
                        ' LedgerMastYear row for CurAcYear. If any of these fails, the query
                        ' returns nothing and the row gets a zero percent.
                        SqlString = "SELECT LedgerMast.DutyTaxType, LedgerMast.IsDutyTax, LedgerMast.DTTax, LedgerMast.CalcMethod, LedgerMast.IndirectAffect, LedgerMast.IndirectAffPer, LedgerMast.IndirectAffCalcFrom FROM LedgerMast INNER JOIN ledgermastyear ON ledgermast.ledgerid=ledgermastyear.ledgerid WHERE ledgermastyear.year=@AcYear and LedgerMast.ledgerid=@LedgerID and LedgerMast.ledgername=@LedgerName and LedgerMast.CompID =@CompID"
                        Dim thisCommand As New SqlCommand(SqlString, thisConnection)
                        thisCommand.Parameters.AddWithValue("@AcYear", CurAcYear)
                        thisCommand.Parameters.AddWithValue("@LedgerID", .Item("LedgerIDCol2", .CurrentRow.Index).Value)
                        thisCommand.Parameters.AddWithValue("@LedgerName", Trim(TextEdit24.Text))
                        thisCommand.Parameters.AddWithValue("@CompID", MyCompanyID)
                        Dim thisReader As SqlDataReader = thisCommand.ExecuteReader()
                        If thisReader.HasRows Then
                            ' Only the first returned row is read. Its flags decide the branch:
                            ' duty/tax settings first, then indirect-effect settings, then none.
                            thisReader.Read()
                            If thisReader.Item("isdutytax") = True Then
                                DataGridView2.Item("taxpercol", DataGridView2.CurrentRow.Index).Value = thisReader.Item("dttax")
                                DataGridView2.Item("taxtypecol", DataGridView2.CurrentRow.Index).Value = thisReader.Item("dutytaxtype")
                                ' Most methods apply taxpercol to a base amount. For example, a
                                ' subtotal of 1000.00 at 5 gives 1000 / 100 * 5 = 50.00. "VAT
                                ' Rate", "Surcharge On Tax" and "Tax Based On Item Rate" leave
                                ' amountcol1 as it was. Any method not listed uses the subtotal
                                ' base.
                                If thisReader.Item("calcmethod") = "VAT Rate" Then
                                ElseIf thisReader.Item("Calcmethod") = "Additional Duty" Then
                                    DataGridView2.Item("amountcol1", DataGridView2.CurrentRow.Index).Value = (CDec(Label2.Text) / 100) * DataGridView2.Item("taxpercol", DataGridView2.CurrentRow.Index).Value
                                ElseIf thisReader.Item("calcmethod") = "On Total Sales" Then
                                    DataGridView2.Item("amountcol1", DataGridView2.CurrentRow.Index).Value = (CDec(Label2.Text) / 100) * DataGridView2.Item("taxpercol", DataGridView2.CurrentRow.Index).Value
                                ElseIf thisReader.Item("calcmethod") = "Surcharge On Tax" Then
                                ElseIf thisReader.Item("calcmethod") = "Tax Based On Item Rate" Then
                                ElseIf thisReader.Item("calcmethod") = "Till Previous Row" Then
                                    ' "Till Previous Row" takes as its base the subtotal plus the
                                    ' signed amounts of the rows above. With a subtotal of 1000,
                                    ' Add 50 and Less 20 above, 5% gives 1030 / 100 * 5 = 51.50.
                                    DataGridView2.Item("amountcol1", DataGridView2.CurrentRow.Index).Value = (GetPreRowAmtTotal(DataGridView2.CurrentRow.Index) / 100) * DataGridView2.Item("taxpercol", DataGridView2.CurrentRow.Index).Value
                                Else
                                    DataGridView2.Item("amountcol1", DataGridView2.CurrentRow.Index).Value = (CDec(Label2.Text) / 100) * DataGridView2.Item("taxpercol", DataGridView2.CurrentRow.Index).Value
                                End If
                                ' The display format is set in the duty/tax branch only. The
                                ' indirect branch below does not change it.
                                DataGridView2.Item("amountcol1", DataGridView2.CurrentRow.Index).Style.Format = GridMask(2)
                            ElseIf thisReader.Item("indirectaffect") = True Then
                                ' Indirect ledgers use indirectaffper from the database rather
                                ' than a stored percent. For example, 2 on a Sub Total of 1000
                                ' gives 20.00. Any other calcfrom value leaves the amount
                                ' untouched. In every case taxpercol is then zeroed and the tax
                                ' type blanked.
                                If thisReader.Item("indirectaffcalcfrom") = "Sub Total" Then
                                    DataGridView2.Item("amountcol1", DataGridView2.CurrentRow.Index).Value = (CDec(Label2.Text) / 100) * thisReader.Item("indirectaffper")
                                ElseIf thisReader.Item("indirectaffcalcfrom") = "Till Previous Row" Then
                                    DataGridView2.Item("amountcol1", DataGridView2.CurrentRow.Index).Value = (GetPreRowAmtTotal(DataGridView2.CurrentRow.Index) / 100) * thisReader.Item("indirectaffper")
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
                    End Using
                End With
                With DataGridView2
                    ' Moving the current cell to amountcol1 lets the user check or type the amount
                    ' next, with TextEdit25 using the two-decimal mask.
                    .CurrentCell = .Item("amountcol1", .CurrentRow.Index)
                    TextEdit25.Properties.Mask.EditMask = TextMask(2)
                End With
            Else
                ToolStripStatusLabel1.Text = "Please Select DUTY/EXPENSE/INCOME Details..!!"
                Timer1.Enabled = True
                ErrorProvider1.SetError(TextEdit24, "Please Select DUTY/EXPENSE/INCOME Details..!!")
                MessageBox.Show("Please Select DUTY/EXPENSE/INCOME Details..!!", "DUTY/EXPENSE/INCOME ..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                DataGridView2.Item(1, DataGridView2.CurrentRow.Index).Value = ""
                TextEdit24.Text = ""
                TextEdit24.Focus()
                Exit Sub
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns the base used by "Till Previous Row". It starts from the subtotal parsed from
    ''' Label2, then adds "Add" rows and subtracts "Less" rows for every index below RowIndex. Rows
    ''' with any other addlesscol value are skipped. A RowIndex of 0 returns the subtotal alone.
    ''' </summary>
    Private Function GetPreRowAmtTotal(ByVal RowIndex As Integer) As Decimal
        Dim sum As Decimal = 0
        sum = CDec(Label2.Text)
        With DataGridView2
            Dim J As Integer
            For J = 0 To RowIndex - 1
                If .Item("addlesscol", J).Value = "Add" Then
                    sum = sum + CDec(.Item("amountcol1", J).Value)
                ElseIf .Item("addlesscol", J).Value = "Less" Then
                    sum = sum - CDec(.Item("amountcol1", J).Value)
                End If
            Next
        End With
        Return sum
    End Function

    ''' <summary>
    ''' Same commit as pressing Enter or Tab in TextEdit24, but started from the lookup grid. A
    ''' current row is required, so there is no empty or "no rows" path here.
    ''' </summary>
    Private Sub LedMastQueryDataGridView_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles LedMastQueryDataGridView.KeyDown
        If (e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab) AndAlso LedMastQueryDataGridView.CurrentRow IsNot Nothing Then
            ' Marking the key handled stops the grid from also acting on Enter or Tab, such as
            ' moving to its next row, after the selection is committed.
            e.Handled = True
            Dim RowCount As Integer = 0
            With LedMastQueryDataGridView
                TextEdit24.Text = Trim(.Item("LedgerNamecol", .CurrentRow.Index).Value)
                DataGridView2.Item(1, DataGridView2.CurrentRow.Index).Value = TextEdit24.Text
                If DataGridView2.CurrentRow.Index >= 0 Then
                    For RowCount = 0 To DataGridView2.RowCount - 1
                        If DataGridView2.CurrentRow.Index <> DataGridView2.Item(1, RowCount).RowIndex Then
                            If DataGridView2.Item(1, RowCount).Value = DataGridView2.Item(1, DataGridView2.CurrentRow.Index).Value Then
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
                Dim MyConnectionString As String = ConfigurationManager.AppSettings("MyConnectionString")
                Using thisConnection As New SqlConnection(MyConnectionString)
                    thisConnection.Open()
                    Dim SqlString As String
                    SqlString = "SELECT LedgerMast.DutyTaxType, LedgerMast.IsDutyTax, LedgerMast.DTTax, LedgerMast.CalcMethod, LedgerMast.IndirectAffect, LedgerMast.IndirectAffPer, LedgerMast.IndirectAffCalcFrom FROM LedgerMast INNER JOIN ledgermastyear ON ledgermast.ledgerid=ledgermastyear.ledgerid WHERE ledgermastyear.year=@AcYear and LedgerMast.ledgerid=@LedgerID and LedgerMast.ledgername=@LedgerName and LedgerMast.CompID =@CompID"
                    Dim thisCommand As New SqlCommand(SqlString, thisConnection)
                    thisCommand.Parameters.AddWithValue("@AcYear", CurAcYear)
                    thisCommand.Parameters.AddWithValue("@LedgerID", .Item("LedgerIDCol2", .CurrentRow.Index).Value)
                    thisCommand.Parameters.AddWithValue("@LedgerName", Trim(TextEdit24.Text))
                    thisCommand.Parameters.AddWithValue("@CompID", MyCompanyID)
                    Dim thisReader As SqlDataReader = thisCommand.ExecuteReader()
                    If thisReader.HasRows Then
                        thisReader.Read()
                        If thisReader.Item("isdutytax") = True Then
                            DataGridView2.Item("taxpercol", DataGridView2.CurrentRow.Index).Value = thisReader.Item("dttax")
                            DataGridView2.Item("taxtypecol", DataGridView2.CurrentRow.Index).Value = thisReader.Item("dutytaxtype")
                            ' These branches are the same methods as in TextEdit24_KeyDown listed
                            ' in a different order. The names are distinct, so the result is the
                            ' same.
                            If thisReader.Item("calcmethod") = "VAT Rate" Then
                            ElseIf thisReader.Item("Calcmethod") = "Additional Duty" Then
                                DataGridView2.Item("amountcol1", DataGridView2.CurrentRow.Index).Value = (CDec(Label2.Text) / 100) * DataGridView2.Item("taxpercol", DataGridView2.CurrentRow.Index).Value
                            ElseIf thisReader.Item("calcmethod") = "On Total Sales" Then
                                DataGridView2.Item("amountcol1", DataGridView2.CurrentRow.Index).Value = (CDec(Label2.Text) / 100) * DataGridView2.Item("taxpercol", DataGridView2.CurrentRow.Index).Value
                            ElseIf thisReader.Item("calcmethod") = "Surcharge On Tax" Then
                            ElseIf thisReader.Item("calcmethod") = "Till Previous Row" Then
                                DataGridView2.Item("amountcol1", DataGridView2.CurrentRow.Index).Value = (GetPreRowAmtTotal(DataGridView2.CurrentRow.Index) / 100) * DataGridView2.Item("taxpercol", DataGridView2.CurrentRow.Index).Value
                            ElseIf thisReader.Item("calcmethod") = "Tax Based On Item Rate" Then
                            Else
                                DataGridView2.Item("amountcol1", DataGridView2.CurrentRow.Index).Value = (CDec(Label2.Text) / 100) * DataGridView2.Item("taxpercol", DataGridView2.CurrentRow.Index).Value
                            End If
                            DataGridView2.Item("amountcol1", DataGridView2.CurrentRow.Index).Style.Format = GridMask(2)
                        ElseIf thisReader.Item("indirectaffect") = True Then
                            If thisReader.Item("indirectaffcalcfrom") = "Sub Total" Then
                                DataGridView2.Item("amountcol1", DataGridView2.CurrentRow.Index).Value = (CDec(Label2.Text) / 100) * thisReader.Item("indirectaffper")
                            ElseIf thisReader.Item("indirectaffcalcfrom") = "Till Previous Row" Then
                                DataGridView2.Item("amountcol1", DataGridView2.CurrentRow.Index).Value = (GetPreRowAmtTotal(DataGridView2.CurrentRow.Index) / 100) * thisReader.Item("indirectaffper")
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
                End Using
            End With
            With DataGridView2
                .CurrentCell = .Item("amountcol1", .CurrentRow.Index)
                TextEdit25.Properties.Mask.EditMask = TextMask(2)
            End With
        End If
    End Sub

    ''' <summary>
    ''' Commits the typed amount of the current charges row, then recalculates through TotalCalc and
    ''' moves to the Add/Less cell of the next row.
    ''' </summary>
    Private Sub TextEdit25_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit25.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' Val gives 0 for blank or non-numeric text, so blank, zero, negative and non-numeric
            ' entries are all refused. The message names the row's detailscol value.
            If Val(TextEdit25.Text) <= 0 Then
                ToolStripStatusLabel1.Text = "Please Type " & DataGridView2.Item("detailscol", DataGridView2.CurrentRow.Index).Value & " Amount..!!"
                Timer1.Enabled = True
                MsgBox("Please Type " & DataGridView2.Item("detailscol", DataGridView2.CurrentRow.Index).Value & " Amount..!!", MsgBoxStyle.Information, "Amount..!?")
                TextEdit25.Text = ""
                TextEdit25.Focus()
                Exit Sub
            End If

            TextEdit25.Properties.Mask.EditMask = TextMask(2)
            ' The raw text is written to amountcol1 before TotalCalc, so the recalculation sees
            ' the new amount.
            DataGridView2.Item("amountcol1", DataGridView2.CurrentRow.Index).Value = TextEdit25.Text

            TotalCalc()

            With DataGridView2
                ' A new row is added only when the last row was being edited. This makes sure row
                ' Index + 1 exists for the CurrentCell move.
                If .CurrentRow.Index = .RowCount - 1 Then
                    .Rows.Add()
                End If
                .CurrentCell = .Item("addlesscol", .CurrentRow.Index + 1)
            End With
            ' Stopping Timer1 and hiding the status label clears any warning left from this row's
            ' entry.
            Timer1.Enabled = False
            ToolStripStatusLabel1.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Cancelling validation keeps focus in TextEdit25 until a positive amount is typed. It is the
    ''' same test KeyDown uses, applied when focus tries to leave by other means.
    ''' </summary>
    Private Sub TextEdit25_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextEdit25.Validating
        If Val(TextEdit25.Text) <= 0 Then
            e.Cancel = True
            TextEdit25.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Does nothing while DataLoad is True, so a round-off already in TextEdit17 is kept. Otherwise
    ''' it rebuilds the totals and proposes a new round-off.
    ''' </summary>
    Private Sub TextEdit17_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit17.GotFocus
        If DataLoad = False Then
            TextEdit17.Text = 0
            TextEdit17.Properties.Mask.EditMask = TextMask(2)
            Dim rowcount As Integer = 0
            Dim gridsum As Decimal = 0
            Dim gridsum1 As Decimal = 0
            ' The item grid's amountcol total becomes the subtotal in Label2. Charge amounts
            ' computed later by GetPreRowAmtTotal and the subtotal cases read this label.
            For rowcount = 0 To DataGridView1.RowCount - 1
                gridsum = gridsum + DataGridView1.Item("amountcol", rowcount).Value
            Next
            Label2.Text = GetLabelAlign(Label2, Label2.Left, Label2.Width, CStr(gridsum))
            If DataGridView2.RowCount > 0 Then
                ' Charges are summed with a sign taken from addlesscol. Rows with neither "Add"
                ' nor "Less" add nothing.
                For rowcount = 0 To DataGridView2.RowCount - 1
                    If DataGridView2.Item("addlessCol", rowcount).Value = "Add" Then
                        gridsum1 = gridsum1 + CDec(DataGridView2.Item("amountcol1", rowcount).Value)
                    ElseIf DataGridView2.Item("addlesscol", rowcount).Value = "Less" Then
                        gridsum1 = gridsum1 - CDec(DataGridView2.Item("amountcol1", rowcount).Value)
                    End If
                Next
            End If
            Label1.Text = GetLabelAlign(Label1, Label1.Left, Label1.Width, CStr((gridsum + gridsum1)))
            Dim tdsamt As Decimal = 0
            Dim temp As Decimal = 0
            ' Multiplying by 100 and taking Mod 100 isolates the paise part of the net total. For
            ' example, 1234.37 gives 123437 Mod 100 = 37.
            temp = (gridsum + gridsum1) * 100
            tdsamt = temp Mod 100
            ' Up to 50 rounds down: 37 becomes -0.37, giving 1234.00. Above 50 rounds up: 68
            ' becomes (100 - 68) / 100 = 0.32, so 1234.68 becomes 1235.00. Exactly 50 rounds down.
            If tdsamt <= Val(50) Then
                TextEdit17.Text = FormatNumber(CDec((tdsamt / 100) * (-1)), 2)
            ElseIf tdsamt > Val(50) Then
                TextEdit17.Text = FormatNumber(CDec((100 - tdsamt) / 100), 2)
            End If
            ' Label1 is rewritten with the round-off included. The earlier assignment showed the
            ' total before rounding.
            Label1.Text = GetLabelAlign(Label1, Label1.Left, Label1.Width, CStr((gridsum + gridsum1 + CDec(TextEdit17.Text))))
        End If
    End Sub

    ''' <summary>
    ''' Enter or Tab accepts the round-off now in TextEdit17, which may have been edited, without
    ''' working it out again. It rebuilds the subtotal and net total with that value, then returns
    ''' to tab page 0 and TextEdit28.
    ''' </summary>
    Private Sub TextEdit17_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit17.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            Dim rowcount As Integer = 0
            Dim gridsum As Decimal = 0
            Dim gridsum1 As Decimal = 0
            For rowcount = 0 To DataGridView1.RowCount - 1
                gridsum = gridsum + DataGridView1.Item("amountcol", rowcount).Value
            Next
            Label2.Text = GetLabelAlign(Label2, Label2.Left, Label2.Width, CStr(gridsum))
            If DataGridView2.RowCount > 0 Then
                For rowcount = 0 To DataGridView2.RowCount - 1
                    If DataGridView2.Item("addlessCol", rowcount).Value = "Add" Then
                        gridsum1 = gridsum1 + CDec(DataGridView2.Item("amountcol1", rowcount).Value)
                    ElseIf DataGridView2.Item("addlesscol", rowcount).Value = "Less" Then
                        gridsum1 = gridsum1 - CDec(DataGridView2.Item("amountcol1", rowcount).Value)
                    End If
                Next
            End If
            ' The round-off is taken from TextEdit17's text as typed, so an edited value replaces
            ' the one proposed in GotFocus.
            Label1.Text = GetLabelAlign(Label1, Label1.Left, Label1.Width, CStr(gridsum + gridsum1 + CDec(TextEdit17.Text)))
            XtraTabControl1.SelectedTabPageIndex = 0
            TextEdit28.Focus()
        End If
    End Sub

End Class
