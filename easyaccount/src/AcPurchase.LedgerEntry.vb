' Handles the ledger-name editor used inside the purchase voucher grid (DataGridView1). Typing in
' TextEdit1 refills a lookup list (LedMastQueryDataGridView) through TALedMastQuery. That list is
' filtered by the row's debit or credit side and by the inclusion or exclusion rules for the type
' chosen in ComboBoxEdit7. Up or Down moves into the list, and Enter or Tab commits the
' highlighted ledger: it rejects duplicates, reads the ledger's duty and tax settings for the
' current year and company, writes its balance on the row below, and sends focus to the amount
' cell or a tax panel. PurchaseTax, set here, and TotDbAmt and TotCrAmt, set when TextEdit2 gets
' focus, are form-level state shared with other members.
Imports System.Data.SqlClient
Imports System.Configuration


Partial Public Class AcPurchase
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Commits a ledger choice from the lookup list. The order matters: the duplicate check runs
    ''' before any database read, so a rejected pick only blanks column 1 and leaves the tax, ID,
    ''' balance and amount cells as they were; the ledger ID, balance and amount side are written
    ''' only after the tax lookup succeeds.
    ''' </summary>
    Private Sub TextEdit1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit1.KeyDown
        Dim I As Integer
        Dim curbalamtKey1 As Decimal
        curbalamtKey1 = 0
        Dim curbaldescKey1 As String = ""

        ' Arrow keys hand focus to the lookup list only when it has rows, so a candidate can be
        ' highlighted there; with an empty list focus stays in the editor.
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
                    ' The name comes from the lookup's highlighted row, not from what was typed,
                    ' so a partial entry becomes the full ledger name before it is copied into
                    ' column 1 of the current voucher row.
                    TextEdit1.Text = Trim(.Item("QLedgerName", .CurrentRow.Index).Value)
                    DataGridView1.Item(1, DataGridView1.CurrentRow.Index).Value = TextEdit1.Text
                    ' Every pick, row 0 included, is checked. Picks
                    ' are compared against every other ledger row, including rows further down.
                    If DataGridView1.CurrentRow.Index >= 0 Then
                        ' Only rows with an even index take part in the comparison, and the
                        ' current row is skipped; with the cursor on row 4, rows 0, 2, 6 and so on
                        ' are compared with its column 1 value, while odd rows are never examined.
                        For I = 0 To (DataGridView1.RowCount - 1)
                            If I Mod 2 = 0 Then
                                If DataGridView1.CurrentRow.Index <> DataGridView1.Item(1, I).RowIndex Then
                                    If DataGridView1.Item(1, I).Value = DataGridView1.Item(1, DataGridView1.CurrentRow.Index).Value Then
                                        ToolStripStatusLabel1.Text = "Already Selected this LEDGER NAME..! Not able to Select Same Again..!!"
                                        Timer1.Enabled = True
                                        ErrorProvider1.SetError(TextEdit1, "Already Selected this LEDGER NAME..! Not able to Select Same Again..!!")
                                        MessageBox.Show("Already Selected this LEDGER NAME..! Not able to Select Same Again..!!", "WRONG  SELECTION..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                        ' On a duplicate, column 1 and the editor are both blanked
                                        ' and the handler exits, so the status text, error icon
                                        ' and Timer1 stay active until a later successful pick
                                        ' clears them near the end of this handler.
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
                        ' The connection string is read from the MyConnectionString app setting;
                        ' the Using block closes the connection even when the query throws.
                        Dim Connection As String = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
                        Using myConnection As New SqlConnection(Connection)
                            myConnection.Open()
                            ' The join on ledgermastyear limits matches to ledgers carried into
                            ' CurAcYear, and ID, name and company must all agree; when nothing
                            ' matches, the tax columns are reset exactly as for a ledger that is
                            ' not a duty or tax ledger.
                            Dim StrQuery As String = _
                                "SELECT LedgerMast.DutyTaxType, LedgerMast.IsDutyTax, LedgerMast.DTTax, LedgerMast.CalcMethod " & _
                                 "FROM LedgerMast INNER JOIN ledgermastyear ON ledgermast.ledgerid=ledgermastyear.ledgerid " & _
                                 "WHERE ledgermastyear.year=@Year" & _
                                 " and LedgerMast.ledgerid=@LedgerID" & _
                                 " and LedgerMast.ledgername=@LedgerName and LedgerMast.CompID =@CompID"
                            Dim cmd As SqlCommand = New SqlCommand(StrQuery, myConnection)
                            cmd.Parameters.AddWithValue("@Year", CurAcYear)
                            cmd.Parameters.AddWithValue("@LedgerID", .Item("QLedgerID", .CurrentRow.Index).Value)
                            cmd.Parameters.AddWithValue("@LedgerName", Trim(TextEdit1.Text))
                            cmd.Parameters.AddWithValue("@CompID", MyCompanyID)
                            ' Only the first row of the result is read, even if several match.
                            Dim myReader As SqlDataReader = cmd.ExecuteReader

                            If myReader.HasRows Then
                                myReader.Read()
                                If myReader("isdutytax") = True Then
                                    DataGridView1.Item("taxpercol", DataGridView1.CurrentRow.Index).Value = myReader("dttax")
                                    DataGridView1.Item("taxtypecol", DataGridView1.CurrentRow.Index).Value = myReader("dutytaxtype")
                                    ' PurchaseTax is overwritten only by a non-empty type, and
                                    ' nothing here resets it, so a blank type or a non-tax ledger
                                    ' leaves the value from an earlier pick in place; that value
                                    ' then decides the tax-panel branch further down.
                                    If myReader("dutytaxtype") <> "" Then
                                        PurchaseTax = myReader("dutytaxtype")
                                    End If
                                    If myReader("calcmethod") = "VAT Rate" Then
                                    ElseIf myReader("Calcmethod") = "Additional Duty" Then
                                    ElseIf myReader("calcmethod") = "On Total Sales" Then
                                    ElseIf myReader("calcmethod") = "Surcharge On Tax" Then
                                    ElseIf myReader("calcmethod") = "Tax Based On Item Rate" Then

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
                        ' Any failure in the lookup shows the Err description and number and
                        ' leaves the handler before the ledger ID, balance and amount side are
                        ' written, so only the name already placed in column 1 remains.
                        MsgBox(Err.Description & " - " & Err.Number)
                        Exit Sub
                    End Try

                    DataGridView1.Item("LedgerIDCol", DataGridView1.CurrentRow.Index).Value = .Item("QLedgerID", .CurrentRow.Index).Value

                    ' ShowBalOnEntryDate chooses the balance date: the voucher date from
                    ' DateEdit1, or CSToDate otherwise.
                    If ShowBalOnEntryDate Then
                        Dim dic As Dictionary(Of Decimal, String) = CurBalance.CurLedBalance(.Item("QLedgerID", .CurrentRow.Index).Value, DateEdit1.DateTime, CurAcYear)
                        ' Each pass overwrites both variables, so only the last pair enumerated
                        ' survives, and an empty dictionary leaves the amount 0 and the
                        ' description blank. The amount passes through the CSGenDecNos text format
                        ' before being stored back as Decimal.
                        For Each pair As KeyValuePair(Of Decimal, String) In dic
                            curbalamtKey1 = Format(pair.Key, CSGenDecNos)
                            curbaldescKey1 = pair.Value
                        Next
                    Else
                        Dim dic As Dictionary(Of Decimal, String) = CurBalance.CurLedBalance(.Item("QLedgerID", .CurrentRow.Index).Value, CSToDate, CurAcYear)
                        For Each pair As KeyValuePair(Of Decimal, String) In dic
                            curbalamtKey1 = Format(pair.Key, CSGenDecNos)
                            curbaldescKey1 = pair.Value
                        Next
                    End If

                    ' The balance goes on the row below the ledger (CurrentRow.Index + 1), so that
                    ' row must already exist. Its details cell shows "Cur Bal : " with the
                    ' formatted amount and description in dark magenta, while curamt and CurDrCr
                    ' keep the two parts separately.
                    DataGridView1.Item("Detailscol", DataGridView1.CurrentRow.Index + 1).Value = "Cur Bal : " & Format(curbalamtKey1, CSGenDecNos) & " " & curbaldescKey1
                    DataGridView1.Item("curamt", DataGridView1.CurrentRow.Index + 1).Value = Format(curbalamtKey1, CSGenDecNos)
                    DataGridView1.Item("CurDrCr", DataGridView1.CurrentRow.Index + 1).Value = curbaldescKey1
                    DataGridView1.Item("detailscol", DataGridView1.CurrentRow.Index + 1).Style.ForeColor = Drawing.Color.DarkMagenta

                    ' Amounts follow the row's side: a DrTo row keeps its amount in column 2 and a
                    ' CrBy row in column 3. For example, a DrTo row holding 500 in column 3 ends
                    ' with 500 in column 2 and column 3 blank. The blank test comes first, and
                    ' AndAlso keeps CDec away from an empty cell; zero or negative amounts are not
                    ' moved.
                    If DataGridView1.Item(0, DataGridView1.CurrentRow.Index).Value = DrTo Then
                        If (DataGridView1.Item(3, DataGridView1.CurrentRow.Index).Value & "") <> "" AndAlso CDec(DataGridView1.Item(3, DataGridView1.CurrentRow.Index).Value) > 0 Then
                            DataGridView1.Item(2, DataGridView1.CurrentRow.Index).Value = DataGridView1.Item(3, DataGridView1.CurrentRow.Index).Value
                            DataGridView1.Item(3, DataGridView1.CurrentRow.Index).Value = ""
                        End If
                    ElseIf DataGridView1.Item(0, DataGridView1.CurrentRow.Index).Value = CrBy Then
                        If (DataGridView1.Item(2, DataGridView1.CurrentRow.Index).Value & "") <> "" AndAlso CDec(DataGridView1.Item(2, DataGridView1.CurrentRow.Index).Value) > 0 Then
                            DataGridView1.Item(3, DataGridView1.CurrentRow.Index).Value = DataGridView1.Item(2, DataGridView1.CurrentRow.Index).Value
                            DataGridView1.Item(2, DataGridView1.CurrentRow.Index).Value = ""
                        End If
                    End If
                End With

                DataGridView1.Item("DetailsCol", DataGridView1.CurrentRow.Index).Value = TextEdit1.Text
                ' A tax panel opens only when PurchaseTax is Service Tax or Excise and the ledger
                ' sits on row 4; both panels take row 2's values as input. Every other case moves
                ' the cursor from the name cell to the amount cell: one column right for DrTo, and
                ' two for CrBy, skipping column 2. This matches where the amount was placed above.
                If PurchaseTax = "Service Tax" Then
                    If DataGridView1.CurrentRow.Index = 4 Then
                        ' The Service Tax panel opens at a fixed spot, is filled by GetSTDetails
                        ' from row 2's detailscol and debitcol, and TextEdit5 takes focus.
                        GroupControl3.Visible = True
                        GroupControl3.Location = New Point(141, 81)
                        GetSTDetails(DataGridView1.Item("detailscol", 2).Value, DataGridView1.Item("debitcol", 2).Value)
                        TextEdit5.Focus()
                    Else
                        With DataGridView1
                            If .Item(0, .CurrentRow.Index).Value = DrTo Then
                                .CurrentCell = .Item(.CurrentCell.ColumnIndex + 1, DataGridView1.CurrentRow.Index)
                            ElseIf .Item(0, .CurrentRow.Index).Value = CrBy Then
                                .CurrentCell = .Item(.CurrentCell.ColumnIndex + 2, DataGridView1.CurrentRow.Index)
                            End If
                        End With
                    End If
                ElseIf PurchaseTax = "Excise" Then
                    If DataGridView1.CurrentRow.Index = 4 Then
                        ' The Excise panel opens at the same spot, Label14 gets GetLabelAlign's
                        ' text for row 2's debitcol, GetExciseCalculation runs, and ComboBoxEdit2
                        ' takes focus.
                        GroupControl4.Visible = True
                        GroupControl4.Location = New Point(141, 81)
                        Label14.Text = GetLabelAlign(Label14, Label14.Left, Label14.Width, DataGridView1.Item("debitcol", 2).Value)
                        GetExciseCalculation()
                        ComboBoxEdit2.Focus()
                    Else
                        With DataGridView1
                            If .Item(0, .CurrentRow.Index).Value = DrTo Then
                                .CurrentCell = .Item(.CurrentCell.ColumnIndex + 1, DataGridView1.CurrentRow.Index)
                            ElseIf .Item(0, .CurrentRow.Index).Value = CrBy Then
                                .CurrentCell = .Item(.CurrentCell.ColumnIndex + 2, DataGridView1.CurrentRow.Index)
                            End If
                        End With
                    End If
                Else
                    With DataGridView1
                        If .Item(0, .CurrentRow.Index).Value = DrTo Then
                            .CurrentCell = .Item(.CurrentCell.ColumnIndex + 1, DataGridView1.CurrentRow.Index)
                        ElseIf .Item(0, .CurrentRow.Index).Value = CrBy Then
                            .CurrentCell = .Item(.CurrentCell.ColumnIndex + 2, DataGridView1.CurrentRow.Index)
                        End If
                    End With
                End If


                ' On success the list is hidden, and the timer, error icon and status label left
                ' by an earlier failed attempt are cleared.
                LedMastQueryDataGridView.Visible = False
                Timer1.Enabled = False
                ErrorProvider1.Clear()
                ToolStripStatusLabel1.Visible = False
            Else
                ' Enter or Tab with an empty lookup list leaves the grid unchanged, warns three
                ' ways (status label, error icon and message box) and keeps focus in the editor.
                ToolStripStatusLabel1.Text = "Please Select LEDGER NAME..!!"
                Timer1.Enabled = True
                ErrorProvider1.SetError(TextEdit1, "Please Select LEDGER NAME..!!")
                MessageBox.Show("Please Select LEDGER NAME..!!", "LEDGER NAME..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                TextEdit1.Focus()
            End If
        End If


    End Sub

    ''' <summary>
    ''' Each typed character is replaced by whatever CurBalance.TCase returns for that character,
    ''' given the text already in the editor.
    ''' </summary>
    Private Sub TextEdit1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit1.KeyPress
        e.KeyChar = CurBalance.TCase(e.KeyChar, TextEdit1.Text)
    End Sub

    ''' <summary>
    ''' Refills the lookup list on every text change, including when the text is cleared. The side
    ''' comes from the literal in column 0: "Cr" or "By" means credit, and "Dr" or "To" means debit.
    ''' If column 0 holds none of these, both flags stay False and DrCr stays empty for the rule
    ''' checks.
    ''' </summary>
    Private Sub TextEdit1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit1.TextChanged
        LedMastQueryDataGridView.Visible = True
        Dim cDrCr As Boolean = False
        Dim cCrDr As Boolean = False
        Dim DrCr As String = ""
        If DataGridView1.Item(0, DataGridView1.CurrentRow.Index).Value = "Cr" _
        Or DataGridView1.Item(0, DataGridView1.CurrentRow.Index).Value = "By" Then
            cDrCr = False
            cCrDr = True
            DrCr = "Credit"
        ElseIf DataGridView1.Item(0, DataGridView1.CurrentRow.Index).Value = "Dr" _
        Or DataGridView1.Item(0, DataGridView1.CurrentRow.Index).Value = "To" Then
            cDrCr = True
            cCrDr = False
            DrCr = "Debit"
        End If

        ' Blank text loads every ledger the rules allow; otherwise the Like variants below receive
        ' TextEdit1.Text as the match text.
        If Trim(TextEdit1.Text) = "" Then
            Try
                Dim CmbInSubGrpFound As Boolean = False
                Dim CmbInGrpFound As Boolean = False

                ' Inclusion rules for ComboBoxEdit7's type take precedence over exclusion rules.
                ' Within either, the two found flags choose between the group-plus-subgroup,
                ' subgroup-only and group-only queries. When both flags are False, no fill runs
                ' and the list keeps its previous rows; the exclusion checks do not receive the
                ' combo text.
                If IsInQueryFound("Purchase", ComboBoxEdit7.Text) Then
                    CmbInSubGrpFound = GetInSubGrpQueryALL(DrCr, "Purchase", ComboBoxEdit7.Text)
                    CmbInGrpFound = GetInGrpQueryALL(DrCr, "Purchase", ComboBoxEdit7.Text)
                    If CmbInSubGrpFound = True And CmbInGrpFound = True Then
                        TALedMastQuery.InGrpSubGrp(EasyaccountDataSet1.LedMastQuery, MyCompanyID, CurAcYear, False, cDrCr, ComboBoxEdit7.Text, "Purchase", cCrDr)
                    ElseIf CmbInSubGrpFound = True And CmbInGrpFound = False Then
                        TALedMastQuery.InSubGrp(EasyaccountDataSet1.LedMastQuery, MyCompanyID, CurAcYear, False, cDrCr, ComboBoxEdit7.Text, "Purchase", cCrDr)
                    ElseIf CmbInSubGrpFound = False And CmbInGrpFound = True Then
                        TALedMastQuery.InGrp(EasyaccountDataSet1.LedMastQuery, MyCompanyID, CurAcYear, False, cDrCr, ComboBoxEdit7.Text, "Purchase", cCrDr)
                    End If

                ElseIf IsExQueryFound("Purchase", ComboBoxEdit7.Text) Then
                    CmbInSubGrpFound = GetExSubGrpQuery(DrCr, "Purchase")
                    CmbInGrpFound = GetExGrpQuery(DrCr, "Purchase")
                    If CmbInSubGrpFound = True And CmbInGrpFound = True Then
                        TALedMastQuery.NotGrpSubGrp(EasyaccountDataSet1.LedMastQuery, MyCompanyID, CurAcYear, cDrCr, ComboBoxEdit7.Text, "Purchase", cCrDr)
                    ElseIf CmbInSubGrpFound = True And CmbInGrpFound = False Then
                        TALedMastQuery.NotSubGrp(EasyaccountDataSet1.LedMastQuery, MyCompanyID, CurAcYear, cDrCr, ComboBoxEdit7.Text, "Purchase", cCrDr)
                    ElseIf CmbInSubGrpFound = False And CmbInGrpFound = True Then
                        TALedMastQuery.NotGrp(EasyaccountDataSet1.LedMastQuery, MyCompanyID, CurAcYear, cDrCr, ComboBoxEdit7.Text, "Purchase", cCrDr)
                    End If
                End If
            Catch ex As Exception
                ' A failed fill is reported, and the list keeps whatever rows it held before.
                MessageBox.Show(ex.Message)
            End Try

        Else
            Try
                Dim CmbInSubGrpFound As Boolean = False
                Dim CmbInGrpFound As Boolean = False

                ' Same branch selection as for blank text, using the Like variants, which also
                ' take the typed text.
                If IsInQueryFound("Purchase", ComboBoxEdit7.Text) Then
                    CmbInSubGrpFound = GetInSubGrpQueryALL(DrCr, "Purchase", ComboBoxEdit7.Text)
                    CmbInGrpFound = GetInGrpQueryALL(DrCr, "Purchase", ComboBoxEdit7.Text)
                    If CmbInSubGrpFound = True And CmbInGrpFound = True Then
                        TALedMastQuery.InGrpSubGrpLike(EasyaccountDataSet1.LedMastQuery, MyCompanyID, CurAcYear, TextEdit1.Text, False, cDrCr, ComboBoxEdit7.Text, "Purchase", cCrDr)
                    ElseIf CmbInSubGrpFound = True And CmbInGrpFound = False Then
                        TALedMastQuery.InSubGrpLike(EasyaccountDataSet1.LedMastQuery, MyCompanyID, CurAcYear, TextEdit1.Text, False, cDrCr, ComboBoxEdit7.Text, "Purchase", cCrDr)
                    ElseIf CmbInSubGrpFound = False And CmbInGrpFound = True Then
                        TALedMastQuery.InGrpLike(EasyaccountDataSet1.LedMastQuery, MyCompanyID, CurAcYear, TextEdit1.Text, False, cDrCr, ComboBoxEdit7.Text, "Purchase", cCrDr)
                    End If

                ElseIf IsExQueryFound("Purchase", ComboBoxEdit7.Text) Then
                    CmbInSubGrpFound = GetExSubGrpQuery(DrCr, "Purchase")
                    CmbInGrpFound = GetExGrpQuery(DrCr, "Purchase")
                    If CmbInSubGrpFound = True And CmbInGrpFound = True Then
                        TALedMastQuery.NotGrpSubGrpLike(EasyaccountDataSet1.LedMastQuery, MyCompanyID, CurAcYear, TextEdit1.Text, cDrCr, ComboBoxEdit7.Text, "Purchase", cCrDr)
                    ElseIf CmbInSubGrpFound = True And CmbInGrpFound = False Then
                        TALedMastQuery.NotSubGrpLike(EasyaccountDataSet1.LedMastQuery, MyCompanyID, CurAcYear, TextEdit1.Text, cDrCr, ComboBoxEdit7.Text, "Purchase", cCrDr)
                    ElseIf CmbInSubGrpFound = False And CmbInGrpFound = True Then
                        TALedMastQuery.NotGrpLike(EasyaccountDataSet1.LedMastQuery, MyCompanyID, CurAcYear, TextEdit1.Text, cDrCr, ComboBoxEdit7.Text, "Purchase", cCrDr)
                    End If
                End If
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        End If
    End Sub

    Private Sub TextEdit1_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextEdit1.Validating
        ' Leaving the editor is blocked while the lookup list is empty or the text is blank, so a
        ' committed row always has a name drawn from a candidate list.
        If LedMastQueryDataGridView.RowCount <= 0 Or Trim(TextEdit1.Text) = "" Then
            e.Cancel = True
            TextEdit1.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Recomputes both totals over all rows each time TextEdit2 gets focus. Under On Error Resume
    ''' Next, a cell that cannot be added, such as a blank one, raises an error that skips only that
    ''' addition, so that row adds nothing to the total.
    ''' </summary>
    Private Sub TextEdit2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit2.GotFocus
        On Error Resume Next
        TotDbAmt = 0
        TotCrAmt = 0
        Dim i As Integer
        For i = 0 To (DataGridView1.RowCount - 1)
            TotDbAmt = TotDbAmt + DataGridView1.Item(2, i).Value
        Next
        For i = 0 To (DataGridView1.RowCount - 1)
            TotCrAmt = TotCrAmt + DataGridView1.Item(3, i).Value
        Next
        ' A balancing amount is suggested only when credits exceed debits: with credits of 1200
        ' and debits of 1000, TextEdit2 receives 200 in CSGenDecNos format. Otherwise its existing
        ' text stays.
        If TotCrAmt > TotDbAmt Then
            TextEdit2.Text = Format(TotCrAmt - TotDbAmt, CSGenDecNos)
        End If
        ' A tax row replaces that figure with its panel's result: Label10 for Service Tax and
        ' Label13 for Excise. If the label text is not numeric, CDec fails and the error handling
        ' skips the assignment.
        If DataGridView1.Item("taxtypecol", DataGridView1.CurrentRow.Index).Value = "Service Tax" Then
            TextEdit2.Text = Format(CDec(Label10.Text), CSGenDecNos)
        ElseIf DataGridView1.Item("taxtypecol", DataGridView1.CurrentRow.Index).Value = "Excise" Then
            TextEdit2.Text = Format(CDec(Label13.Text), CSGenDecNos)
        End If

    End Sub
End Class
