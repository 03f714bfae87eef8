' Drives the ledger picker for the Add/Less rows of a purchase bill. When the editor TextEdit24
' gains focus or its text changes, the LedMastQuery table is refilled with candidate ledgers. The
' candidates depend on the row's Add or Less mark and the ComboBoxEdit11 entry. Up or Down hands
' focus to the result grid, and Enter or Tab either ends entry when the editor is empty or copies
' the highlighted ledger into DataGridView2. After a duplicate check, the ledger's duty settings
' are read from LedgerMast and fill the row's tax percent, tax type and amount, based on Label2's
' value or on GetPreRowAmtTotal's running total of earlier rows.
Imports System.Data.SqlClient
Imports System.Configuration
Partial Public Class PurchaseBill
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Loads the candidate list as soon as the editor is entered, so it is ready before any key is
    ''' typed; TextChanged repeats the same steps on each edit.
    ''' </summary>
    Private Sub TextEdit24_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit24.GotFocus
        LedMastQueryDataGridView.Visible = True

        Dim Balancingmethod As Boolean = False
        Dim LorR As Boolean = False
        Dim SearchText As String = ""

        ' Column 0 of the current DataGridView2 row holds Add or Less. Less selects Credit with
        ' Balancingmethod False and LorR True, and Add selects Debit with both flags reversed. Any
        ' other value leaves SearchText empty and both flags False.
        If DataGridView2.Item(0, DataGridView2.CurrentRow.Index).Value = "Less" Then
            Balancingmethod = False
            LorR = True
            SearchText = "Credit"

        ElseIf DataGridView2.Item(0, DataGridView2.CurrentRow.Index).Value = "Add" Then
            Balancingmethod = True
            LorR = False
            SearchText = "Debit"

        End If

        ' A blank editor loads the full list through the non-Like queries; otherwise the Like
        ' variants also receive the typed text as a filter.
        If Trim(TextEdit24.Text) = "" Then
            Try

                Dim InTaxSubGrp As Boolean = False
                Dim InTaxGrp As Boolean = False

                ' Nothing is loaded unless IsInQueryFound reports a match for Purchase with the
                ' selected ComboBoxEdit11 entry; the two flags then pick one of three queries.
                ' When both flags are False no query runs, so the grid keeps whatever rows it last
                ' held.
                If IsInQueryFound("Purchase", ComboBoxEdit11.Text) Then

                    InTaxSubGrp = GetInTaxSubGrpQuery(SearchText, "Purchase", ComboBoxEdit11.Text)
                    InTaxGrp = GetInTaxGrpQuery(SearchText, "Purchase", ComboBoxEdit11.Text)

                    If InTaxSubGrp And InTaxGrp Then
                        TALedMastQuery.InTaxGrpSubGrp(EasyaccountDataSet.LedMastQuery, GeneralSetting.MyCompanyID, CurAcYear, False, Balancingmethod, ComboBoxEdit11.Text, "Purchase", LorR)
                    ElseIf InTaxSubGrp And Not InTaxGrp Then
                        TALedMastQuery.InTaxSubGrp(EasyaccountDataSet.LedMastQuery, GeneralSetting.MyCompanyID, CurAcYear, False, Balancingmethod, ComboBoxEdit11.Text, "Purchase", LorR)
                    ElseIf Not InTaxSubGrp And InTaxGrp Then
                        TALedMastQuery.InTaxGrp(EasyaccountDataSet.LedMastQuery, GeneralSetting.MyCompanyID, CurAcYear, False, Balancingmethod, ComboBoxEdit11.Text, "Purchase", LorR)
                    End If

                End If

            Catch ex As Exception
                ' Load errors are only shown to the user and not rethrown, so focus handling
                ' carries on.
                MessageBox.Show(ex.Message)
            End Try
        Else
            Try
                Dim InTaxSubGrp As Boolean = False
                Dim InTaxGrp As Boolean = False
                If IsInQueryFound("Purchase", ComboBoxEdit11.Text) Then
                    InTaxSubGrp = GetInTaxSubGrpQuery(SearchText, "Purchase", ComboBoxEdit11.Text)
                    InTaxGrp = GetInTaxGrpQuery(SearchText, "Purchase", ComboBoxEdit11.Text)

                    If InTaxSubGrp And InTaxGrp Then
                        TALedMastQuery.InTaxGrpSubGrpLike(EasyaccountDataSet.LedMastQuery, GeneralSetting.MyCompanyID, CurAcYear, TextEdit24.Text, False, Balancingmethod, ComboBoxEdit11.Text, "Purchase", LorR)
                    ElseIf InTaxSubGrp And Not InTaxGrp Then
                        TALedMastQuery.InTaxSubGrpLike(EasyaccountDataSet.LedMastQuery, GeneralSetting.MyCompanyID, CurAcYear, TextEdit24.Text, False, Balancingmethod, ComboBoxEdit11.Text, "Purchase", LorR)
                    ElseIf Not InTaxSubGrp And InTaxGrp Then
                        TALedMastQuery.InTaxGrpLike(EasyaccountDataSet.LedMastQuery, GeneralSetting.MyCompanyID, CurAcYear, TextEdit24.Text, False, Balancingmethod, ComboBoxEdit11.Text, "Purchase", LorR)
                    End If

                End If
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        End If
    End Sub

    Private Sub TextEdit24_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit24.KeyPress
        ' Each typed character is replaced by the one TCase returns for it, given the current
        ' editor text.
        e.KeyChar = TCase(e.KeyChar, TextEdit24.Text)


    End Sub

    ''' <summary>
    ''' Runs on every text change, including the changes KeyDown makes when it writes the chosen
    ''' ledger name or clears the editor.
    ''' </summary>
    Private Sub TextEdit24_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit24.TextChanged
        LedMastQueryDataGridView.Visible = True

        Dim Balancingmethod As Boolean = False
        Dim LorR As Boolean = False
        Dim SearchText As String = ""


        If DataGridView2.Item(0, DataGridView2.CurrentRow.Index).Value = "Less" Then
            Balancingmethod = False
            LorR = True
            SearchText = "Credit"

        ElseIf DataGridView2.Item(0, DataGridView2.CurrentRow.Index).Value = "Add" Then
            Balancingmethod = True
            LorR = False
            SearchText = "Debit"

        End If

        If Trim(TextEdit24.Text) = "" Then
            Try

                Dim InTaxSubGrp As Boolean = False
                Dim InTaxGrp As Boolean = False
                If IsInQueryFound("Purchase", ComboBoxEdit11.Text) Then
                    InTaxSubGrp = GetInTaxSubGrpQuery(SearchText, "Purchase", ComboBoxEdit11.Text)
                    InTaxGrp = GetInTaxGrpQuery(SearchText, "Purchase", ComboBoxEdit11.Text)

                    If InTaxSubGrp And InTaxGrp Then
                        TALedMastQuery.InTaxGrpSubGrp(EasyaccountDataSet.LedMastQuery, GeneralSetting.MyCompanyID, CurAcYear, False, Balancingmethod, ComboBoxEdit11.Text, "Purchase", LorR)
                    ElseIf InTaxSubGrp And Not InTaxGrp Then
                        TALedMastQuery.InTaxSubGrp(EasyaccountDataSet.LedMastQuery, GeneralSetting.MyCompanyID, CurAcYear, False, Balancingmethod, ComboBoxEdit11.Text, "Purchase", LorR)
                    ElseIf Not InTaxSubGrp And InTaxGrp Then
                        TALedMastQuery.InTaxGrp(EasyaccountDataSet.LedMastQuery, GeneralSetting.MyCompanyID, CurAcYear, False, Balancingmethod, ComboBoxEdit11.Text, "Purchase", LorR)
                    End If

                End If

            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        Else
            Try
                Dim InTaxSubGrp As Boolean = False
                Dim InTaxGrp As Boolean = False
                If IsInQueryFound("Purchase", ComboBoxEdit11.Text) Then
                    InTaxSubGrp = GetInTaxSubGrpQuery(SearchText, "Purchase", ComboBoxEdit11.Text)
                    InTaxGrp = GetInTaxGrpQuery(SearchText, "Purchase", ComboBoxEdit11.Text)

                    If InTaxSubGrp And InTaxGrp Then
                        TALedMastQuery.InTaxGrpSubGrpLike(EasyaccountDataSet.LedMastQuery, GeneralSetting.MyCompanyID, CurAcYear, TextEdit24.Text, False, Balancingmethod, ComboBoxEdit11.Text, "Purchase", LorR)
                    ElseIf InTaxSubGrp And Not InTaxGrp Then

                        TALedMastQuery.InTaxSubGrpLike(EasyaccountDataSet.LedMastQuery, GeneralSetting.MyCompanyID, CurAcYear, TextEdit24.Text, False, Balancingmethod, ComboBoxEdit11.Text, "Purchase", LorR)

                    ElseIf Not InTaxSubGrp And InTaxGrp Then
                        TALedMastQuery.InTaxGrpLike(EasyaccountDataSet.LedMastQuery, GeneralSetting.MyCompanyID, CurAcYear, TextEdit24.Text, False, Balancingmethod, ComboBoxEdit11.Text, "Purchase", LorR)
                    End If

                End If
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try

        End If
    End Sub

    Private Sub TextEdit24_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit24.KeyDown
        Dim i As Integer = 0
        ' Up or Down moves focus into the result grid so the user can browse it; with an empty
        ' list focus stays in the editor.
        If (e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down) Then
            If LedMastQueryDataGridView.RowCount > 0 Then
                LedMastQueryDataGridView.Focus()
            Else
                TextEdit24.Focus()
            End If
        End If

        ' Enter or Tab with a blank editor signals that Add/Less entry is over; with text in the
        ' editor it confirms the highlighted ledger.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If Trim(TextEdit24.Text) = "" Then
                Dim MsgAns As MsgBoxResult
                MsgAns = MsgBox("Are You FINISHED..?!", MsgBoxStyle.YesNo, "FINISH..?!")
                If MsgAns = MsgBoxResult.Yes Then
                    ' Answering Yes removes the unfinished current row, clears the current cell so
                    ' no row stays selected, and hands focus to TextEdit17 with the editor and
                    ' list hidden. Answering No keeps the row and returns to the editor.
                    DataGridView2.Rows.RemoveAt(DataGridView2.CurrentRow.Index)
                    DataGridView2.CurrentCell = Nothing
                    TextEdit17.Focus()
                    TextEdit24.Visible = False
                    LedMastQueryDataGridView.Visible = False
                Else
                    TextEdit24.Focus()
                    Exit Sub
                End If

            Else
                If LedMastQueryDataGridView.RowCount > 0 Then
                    With LedMastQueryDataGridView
                        ' The ledger ID is read from the result grid's current row before
                        ' TextEdit24.Text is assigned, because that assignment raises TextChanged,
                        ' which refills LedMastQuery.
                        Dim SelLedgerID As Object = .Item("LedgerIDCol2", .CurrentRow.Index).Value
                        TextEdit24.Text = Trim(.Item("LedgerNamecol", .CurrentRow.Index).Value)
                        ' The name is written into column 1 first so that the loop below can
                        ' compare it with the other rows' names.
                        DataGridView2.Item(1, DataGridView2.CurrentRow.Index).Value = TextEdit24.Text
                        ' The duplicate check runs for every row, row 0 included.
                        If DataGridView2.CurrentRow.Index >= 0 Then
                            For i = 0 To DataGridView2.RowCount - 1
                                ' A clash is any other row whose column 1 holds the same name. For
                                ' example, picking a ledger already on row 0 while editing row 2
                                ' is rejected, the name cell and editor are cleared, and focus
                                ' returns for another choice.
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

                        ' The ledger ID is stored only after the name passes the duplicate check,
                        ' so a rejected pick leaves LedgerIDCol1 as it was.
                        DataGridView2.Item("LedgerIDCol1", DataGridView2.CurrentRow.Index).Value = SelLedgerID

                        ''For Duty/Expenses
                        Dim _connectionString As String = ConfigurationManager.AppSettings("MyConnectionString")
                        ' The connection string is read from appSettings under MyConnectionString.
                        Dim Con As New SqlConnection(_connectionString)

                        'For Duty/Expense
                        Dim strSQLFormulaType As String

                        Try
                            Con.Open()
                            ' The row must match the current accounting year, the ledger ID, the
                            ' exact trimmed name and the company; only the first matching row is
                            ' read.
                            strSQLFormulaType = "SELECT LedgerMast.DutyTaxType, LedgerMast.IsDutyTax, LedgerMast.DTTax, LedgerMast.CalcMethod, " & _
                                                "LedgerMast.IndirectAffect, LedgerMast.IndirectAffPer, LedgerMast.IndirectAffCalcFrom " & _
                                                "FROM LedgerMast INNER JOIN ledgermastyear ON ledgermast.ledgerid=ledgermastyear.ledgerid " & _
                                                "WHERE ledgermastyear.year=@Year and LedgerMast.ledgerid=@LedgerID and LedgerMast.ledgername=@LedgerName and LedgerMast.CompID =@CompID"
                            Dim cmdFormulaType As New SqlCommand(strSQLFormulaType, Con)
                            cmdFormulaType.Parameters.AddWithValue("@Year", CStr(CurAcYear))
                            cmdFormulaType.Parameters.AddWithValue("@LedgerID", SelLedgerID)
                            cmdFormulaType.Parameters.AddWithValue("@LedgerName", Trim(TextEdit24.Text))
                            cmdFormulaType.Parameters.AddWithValue("@CompID", GeneralSetting.MyCompanyID)
                            Dim drFormulaType As SqlDataReader
                            drFormulaType = cmdFormulaType.ExecuteReader

                            If drFormulaType.HasRows Then
                                drFormulaType.Read()

                                ' A duty/tax ledger copies its DTTax percent and DutyTaxType into
                                ' the row and then derives the amount from CalcMethod.
                                If drFormulaType("isdutytax") = True Then
                                    DataGridView2.Item("taxpercol", DataGridView2.CurrentRow.Index).Value = drFormulaType("dttax")
                                    DataGridView2.Item("taxtypecol", DataGridView2.CurrentRow.Index).Value = drFormulaType("dutytaxtype")


                                    ' VAT Rate, Surcharge On Tax and Tax Based On Item Rate leave
                                    ' amountcol1 as it was. Additional Duty, On Total Sales and
                                    ' any unlisted method take the percent of Label2's value; for
                                    ' example, 5 on 2000 gives (2000 / 100) * 5 = 100. Till
                                    ' Previous Row applies the percent to GetPreRowAmtTotal
                                    ' instead.
                                    If drFormulaType("calcmethod") = "VAT Rate" Then

                                    ElseIf drFormulaType("Calcmethod") = "Additional Duty" Then
                                        DataGridView2.Item("amountcol1", DataGridView2.CurrentRow.Index).Value = (CDec(Label2.Text) / 100) * DataGridView2.Item("taxpercol", DataGridView2.CurrentRow.Index).Value
                                    ElseIf drFormulaType("calcmethod") = "On Total Sales" Then
                                        DataGridView2.Item("amountcol1", DataGridView2.CurrentRow.Index).Value = (CDec(Label2.Text) / 100) * DataGridView2.Item("taxpercol", DataGridView2.CurrentRow.Index).Value
                                    ElseIf drFormulaType("calcmethod") = "Surcharge On Tax" Then

                                    ElseIf drFormulaType("calcmethod") = "Tax Based On Item Rate" Then

                                    ElseIf drFormulaType("calcmethod") = "Till Previous Row" Then
                                        DataGridView2.Item("amountcol1", DataGridView2.CurrentRow.Index).Value = (GetPreRowAmtTotal(DataGridView2.CurrentRow.Index) / 100) * DataGridView2.Item("taxpercol", DataGridView2.CurrentRow.Index).Value
                                    Else
                                        ' CDec throws when Label2 holds text that is not a number.
                                        ' The Try has no Catch, so the exception leaves the
                                        ' handler after Finally disposes the connection.
                                        DataGridView2.Item("amountcol1", DataGridView2.CurrentRow.Index).Value = (CDec(Label2.Text) / 100) * DataGridView2.Item("taxpercol", DataGridView2.CurrentRow.Index).Value
                                    End If

                                    ' The two-place format is applied only for duty/tax ledgers;
                                    ' the other branches leave the cell's format unchanged.
                                    DataGridView2.Item("amountcol1", DataGridView2.CurrentRow.Index).Style.Format = GridMask(2)
                                ElseIf drFormulaType("indirectaffect") = True Then
                                    ' A ledger that is not duty/tax but has IndirectAffect takes
                                    ' IndirectAffPer percent of Label2's value for Sub Total, or
                                    ' of GetPreRowAmtTotal for Till Previous Row; for example, 2
                                    ' on 1500 gives 30. Any other source leaves the amount as it
                                    ' was, and the tax columns are reset either way.
                                    If drFormulaType("indirectaffcalcfrom") = "Sub Total" Then
                                        DataGridView2.Item("amountcol1", DataGridView2.CurrentRow.Index).Value = (CDec(Label2.Text) / 100) * drFormulaType("indirectaffper")
                                    ElseIf drFormulaType("indirectaffcalcfrom") = "Till Previous Row" Then
                                        DataGridView2.Item("amountcol1", DataGridView2.CurrentRow.Index).Value = (GetPreRowAmtTotal(DataGridView2.CurrentRow.Index) / 100) * drFormulaType("indirectaffper")
                                    End If
                                    DataGridView2.Item("taxpercol", DataGridView2.CurrentRow.Index).Value = "0.00"
                                    DataGridView2.Item("taxtypecol", DataGridView2.CurrentRow.Index).Value = ""
                                Else
                                    ' A plain ledger, like a ledger with no matching LedgerMast
                                    ' row, only resets the tax percent and type; the amount cell
                                    ' is left untouched.
                                    DataGridView2.Item("taxpercol", DataGridView2.CurrentRow.Index).Value = "0.00"
                                    DataGridView2.Item("taxtypecol", DataGridView2.CurrentRow.Index).Value = ""
                                End If
                            Else
                                DataGridView2.Item("taxpercol", DataGridView2.CurrentRow.Index).Value = "0.00"
                                DataGridView2.Item("taxtypecol", DataGridView2.CurrentRow.Index).Value = ""
                            End If

                        Finally
                            ' Disposing in Finally closes the connection even when the query or a
                            ' conversion throws.
                            If (Not Con Is Nothing) Then
                                DirectCast(Con, IDisposable).Dispose()
                            End If
                        End Try

                        With DataGridView2

                            ' Moving the current cell to amountcol1 leaves the row ready for the
                            ' amount to be checked or typed.
                            .CurrentCell = DataGridView2.Item("amountcol1", DataGridView2.CurrentRow.Index)

                        End With
                        ' TextEdit25 gets its edit mask from TextMask with the same argument 2
                        ' that GridMask received for the amount cell.
                        TextEdit25.Properties.Mask.EditMask = TextMask(2)

                        LedMastQueryDataGridView.Visible = False

                    End With
                Else
                    ' Enter or Tab with text in the editor but an empty result list is rejected,
                    ' and the name cell and editor are cleared.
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
        End If
    End Sub

    ''' <summary>
    ''' Returns Label2's value adjusted by the amounts of the rows above RowIndex: Add rows are
    ''' added, Less rows subtracted, and rows with any other mark ignored. With Label2 at 1000, row
    ''' 0 Add 50 and row 1 Less 20, RowIndex 2 gives 1000 + 50 - 20 = 1030, and RowIndex 0 returns
    ''' 1000 unchanged.
    ''' </summary>
    Private Function GetPreRowAmtTotal(ByVal RowIndex As Integer) As Decimal
        Dim i As Integer
        Dim rValue As Decimal
        rValue = CDec(Label2.Text)
        With DataGridView2
            ' Only rows strictly before RowIndex count, so the row being priced never includes its
            ' own amount.
            For i = 0 To RowIndex - 1
                If .Item("addlesscol", i).Value = "Add" Then
                    rValue = rValue + CDec(.Item("amountcol1", i).Value)
                ElseIf .Item("addlesscol", i).Value = "Less" Then
                    rValue = rValue - CDec(.Item("amountcol1", i).Value)
                End If
            Next
        End With
        Return rValue
    End Function
End Class
