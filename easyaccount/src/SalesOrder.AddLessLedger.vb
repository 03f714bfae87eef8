' Runs ledger entry for the Add/Less rows of DataGridView2. TextEdit24 edits the current row's
' ledger name, and LedMastQueryDataGridView lists matching ledgers from the LedMastQuery table,
' which TALedMastQuery refills on focus and typing. Enter or Tab in either control copies the
' chosen ledger's name and ID into the row and rejects a name already used in another row. It then
' reads LedgerMast to set the tax percent, the tax type and, for some methods, the amount. Focus
' then moves to the amount cell, where TextEdit25 stores the amount, calls TotalCalc and moves on
' to the next row.
Imports System.Data.SqlClient
Imports System.Configuration
Partial Public Class SalesOrder
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Refills the ledger lookup when the name box gets focus, so the list is ready before anything
    ''' is typed. The body matches TextEdit24_TextChanged step for step, so a change to the
    ''' filtering must be made in both handlers.
    ''' </summary>
    Private Sub TextEdit24_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit24.GotFocus
        ' The lookup is shown before the query runs, so it stays visible even when the fill fails
        ' or no branch below fills it.
        Me.LedMastQueryDataGridView.Visible = True
        Dim IsDebit As Boolean = False
        Dim IsCredit As Boolean = False
        Dim DrCrStatus As String = ""

        IsDebit = False
        IsCredit = False
        DrCrStatus = ""
        ' Column 0 of the current row chooses the side of the ledger list: "Add" asks for credit
        ' ledgers and "Less" for debit ledgers. Any other value, or no current row, leaves both
        ' flags False and DrCrStatus empty.
        If Me.DataGridView2.CurrentRow IsNot Nothing AndAlso Me.DataGridView2.Item(0, Me.DataGridView2.CurrentRow.Index).Value = "Add" Then
            IsDebit = False
            IsCredit = True
            DrCrStatus = "Credit"
        ElseIf Me.DataGridView2.CurrentRow IsNot Nothing AndAlso Me.DataGridView2.Item(0, Me.DataGridView2.CurrentRow.Index).Value = "Less" Then
            IsDebit = True
            IsCredit = False
            DrCrStatus = "Debit"
        End If
        ' A blank box lists every ledger the group queries allow, while typed text goes to the
        ' "Like" variants as an extra filter.
        If Trim(Me.TextEdit24.Text) = "" Then
            Try
                Dim InQuery As Boolean = False
                Dim InsubGrp As Boolean = False
                Dim InGrp As Boolean = False

                InQuery = False
                InsubGrp = False
                InGrp = False

                ' Nothing is fetched unless IsInQueryFound reports a query for the "Sales"/"Sales"
                ' pair.
                If IsInQueryFound("Sales", "Sales") = True Then
                    InsubGrp = GetInTaxSubGrpQuery(DrCrStatus, "Sales", "Sales")
                    InGrp = GetInTaxGrpQuery(DrCrStatus, "Sales", "Sales")
                    ' The group and subgroup checks pick one of three fills, one for both, one for
                    ' subgroup only and one for group only. If both checks are False, no fill runs
                    ' and LedMastQuery keeps whatever rows it last held.
                    If InsubGrp = True And InGrp = True Then
                        Me.TALedMastQuery.InTaxGrpSubGrp(Me.EasyaccountDataSet.LedMastQuery, MyCompanyID, CurAcYear, True, IsDebit, "Sales", "Sales", IsCredit)
                    ElseIf InsubGrp = True And InGrp = False Then
                        Me.TALedMastQuery.InTaxSubGrp(Me.EasyaccountDataSet.LedMastQuery, MyCompanyID, CurAcYear, True, IsDebit, "Sales", "Sales", IsCredit)
                    ElseIf InsubGrp = False And InGrp = True Then
                        Me.TALedMastQuery.InTaxGrp(Me.EasyaccountDataSet.LedMastQuery, MyCompanyID, CurAcYear, True, IsDebit, "Sales", "Sales", IsCredit)
                    End If
                End If
            Catch ex As Exception
                ' A failed lookup is only reported, so the form stays open with the previous list.
                MessageBox.Show(ex.Message)
            End Try
        Else
            Try
                Dim InQuery As Boolean = False
                Dim InsubGrp As Boolean = False
                Dim InGrp As Boolean = False

                InQuery = False
                InsubGrp = False
                InGrp = False

                If IsInQueryFound("Sales", "Sales") = True Then
                    InsubGrp = GetInTaxSubGrpQuery(DrCrStatus, "Sales", "Sales")
                    InGrp = GetInTaxGrpQuery(DrCrStatus, "Sales", "Sales")
                    If InsubGrp = True And InGrp = True Then
                        Me.TALedMastQuery.InTaxGrpSubGrpLike(Me.EasyaccountDataSet.LedMastQuery, MyCompanyID, CurAcYear, Me.TextEdit24.Text, True, IsDebit, "Sales", "Sales", IsCredit)
                    ElseIf InsubGrp = True And InGrp = False Then
                        Me.TALedMastQuery.InTaxSubGrpLike(Me.EasyaccountDataSet.LedMastQuery, MyCompanyID, CurAcYear, Me.TextEdit24.Text, True, IsDebit, "Sales", "Sales", IsCredit)
                    ElseIf InsubGrp = False And InGrp = True Then
                        Me.TALedMastQuery.InTaxGrpLike(Me.EasyaccountDataSet.LedMastQuery, MyCompanyID, CurAcYear, Me.TextEdit24.Text, True, IsDebit, "Sales", "Sales", IsCredit)
                    End If
                End If
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Each typed character is replaced by what TCase returns for that character and the text
    ''' already in the box.
    ''' </summary>
    Private Sub TextEdit24_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit24.KeyPress
        e.KeyChar = TCase(e.KeyChar, Me.TextEdit24.Text)
    End Sub

    ''' <summary>
    ''' Re-runs the lookup on every text change, including changes made by code, such as the ledger
    ''' name written on selection or the box cleared after a rejection. The branches are the same as
    ''' in TextEdit24_GotFocus.
    ''' </summary>
    Private Sub TextEdit24_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit24.TextChanged
        Me.LedMastQueryDataGridView.Visible = True
        Dim IsDebit As Boolean = False
        Dim IsCredit As Boolean = False
        Dim DrCrStatus As String = ""

        IsDebit = False
        IsCredit = False
        DrCrStatus = ""
        If Me.DataGridView2.CurrentRow IsNot Nothing AndAlso Me.DataGridView2.Item(0, Me.DataGridView2.CurrentRow.Index).Value = "Add" Then
            IsDebit = False
            IsCredit = True
            DrCrStatus = "Credit"
        ElseIf Me.DataGridView2.CurrentRow IsNot Nothing AndAlso Me.DataGridView2.Item(0, Me.DataGridView2.CurrentRow.Index).Value = "Less" Then
            IsDebit = True
            IsCredit = False
            DrCrStatus = "Debit"
        End If
        ' Clearing the box brings back the unfiltered list rather than an empty one.
        If Trim(Me.TextEdit24.Text) = "" Then
            Try
                Dim InQuery As Boolean = False
                Dim InsubGrp As Boolean = False
                Dim InGrp As Boolean = False

                InQuery = False
                InsubGrp = False
                InGrp = False

                If IsInQueryFound("Sales", "Sales") = True Then
                    InsubGrp = GetInTaxSubGrpQuery(DrCrStatus, "Sales", "Sales")
                    InGrp = GetInTaxGrpQuery(DrCrStatus, "Sales", "Sales")
                    If InsubGrp = True And InGrp = True Then
                        Me.TALedMastQuery.InTaxGrpSubGrp(Me.EasyaccountDataSet.LedMastQuery, MyCompanyID, CurAcYear, True, IsDebit, "Sales", "Sales", IsCredit)
                    ElseIf InsubGrp = True And InGrp = False Then
                        Me.TALedMastQuery.InTaxSubGrp(Me.EasyaccountDataSet.LedMastQuery, MyCompanyID, CurAcYear, True, IsDebit, "Sales", "Sales", IsCredit)
                    ElseIf InsubGrp = False And InGrp = True Then
                        Me.TALedMastQuery.InTaxGrp(Me.EasyaccountDataSet.LedMastQuery, MyCompanyID, CurAcYear, True, IsDebit, "Sales", "Sales", IsCredit)
                    End If
                End If
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        Else
            Try
                Dim InQuery As Boolean = False
                Dim InsubGrp As Boolean = False
                Dim InGrp As Boolean = False

                InQuery = False
                InsubGrp = False
                InGrp = False

                If IsInQueryFound("Sales", "Sales") = True Then
                    InsubGrp = GetInTaxSubGrpQuery(DrCrStatus, "Sales", "Sales")
                    InGrp = GetInTaxGrpQuery(DrCrStatus, "Sales", "Sales")
                    If InsubGrp = True And InGrp = True Then
                        Me.TALedMastQuery.InTaxGrpSubGrpLike(Me.EasyaccountDataSet.LedMastQuery, MyCompanyID, CurAcYear, Me.TextEdit24.Text, True, IsDebit, "Sales", "Sales", IsCredit)
                    ElseIf InsubGrp = True And InGrp = False Then
                        Me.TALedMastQuery.InTaxSubGrpLike(Me.EasyaccountDataSet.LedMastQuery, MyCompanyID, CurAcYear, Me.TextEdit24.Text, True, IsDebit, "Sales", "Sales", IsCredit)
                    ElseIf InsubGrp = False And InGrp = True Then
                        Me.TALedMastQuery.InTaxGrpLike(Me.EasyaccountDataSet.LedMastQuery, MyCompanyID, CurAcYear, Me.TextEdit24.Text, True, IsDebit, "Sales", "Sales", IsCredit)
                    End If
                End If
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Drives keyboard entry in the ledger name box. Up or Down hands focus to the lookup. Enter or
    ''' Tab on empty text ends the Add/Less entry, and Enter or Tab with lookup rows takes the
    ''' lookup's current row as the chosen ledger.
    ''' </summary>
    Private Sub TextEdit24_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit24.KeyDown
        Dim i As Integer = 0
        ' The lookup only takes focus when it has rows; otherwise focus stays in the name box.
        If e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down Then
            If Me.LedMastQueryDataGridView.RowCount > 0 Then
                Me.LedMastQueryDataGridView.Focus()
            Else
                Me.TextEdit24.Focus()
            End If
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' An empty name on Enter or Tab is read as a request to finish, so the user is asked
            ' before the unfinished row is dropped.
            If Trim(Me.TextEdit24.Text) = "" Then
                Dim r As MsgBoxResult = MsgBox("Are You FINISHED..?!", MsgBoxStyle.YesNo, "FINISH..?!")
                If r = MsgBoxResult.Yes Then
                    ' The current row is removed and the current cell cleared before focus moves
                    ' to TextEdit17, so no half-filled Add/Less row is left behind.
                    Me.DataGridView2.Rows.RemoveAt(Me.DataGridView2.CurrentRow.Index)
                    Me.DataGridView2.CurrentCell = Nothing
                    Me.TextEdit17.Focus()
                    Me.TextEdit24.Visible = False
                    Me.LedMastQueryDataGridView.Visible = False
                    Exit Sub
                Else
                    Me.TextEdit24.Focus()
                    Exit Sub
                End If
            End If
            ' The chosen ledger is whatever row is current in the lookup. This is the top row
            ' unless the user moved in it, so Enter with a partial name takes the first match.
            If Me.LedMastQueryDataGridView.RowCount > 0 Then
                Dim dgv As DataGridView = Me.LedMastQueryDataGridView
                ' Setting the text raises TextChanged, which re-runs the "Like" lookup with the
                ' full ledger name before the ledger ID is read from the lookup's current row
                ' further down.
                Me.TextEdit24.Text = Trim(dgv.Item("LedgerNamecol", dgv.CurrentRow.Index).Value)
                Me.DataGridView2.Item(1, Me.DataGridView2.CurrentRow.Index).Value = Me.TextEdit24.Text
                ' The duplicate scan runs for every row, the first included. It
                ' compares ledger names in column 1, not ledger IDs, and skips the current row
                ' itself.
                If Me.DataGridView2.CurrentRow.Index >= 0 Then
                    For i = 0 To Me.DataGridView2.RowCount - 1
                        If Me.DataGridView2.CurrentRow.Index = Me.DataGridView2.Item(1, i).RowIndex Then
                            Continue For
                        End If
                        If Me.DataGridView2.Item(1, i).Value = Me.DataGridView2.Item(1, Me.DataGridView2.CurrentRow.Index).Value Then
                            Me.ToolStripStatusLabel1.Text = "Already Selected this LEDGER NAME..! Not able to Select Same Again..!!"
                            Me.Timer1.Enabled = True
                            Me.ErrorProvider1.SetError(Me.TextEdit24, "Already Selected this LEDGER NAME..! Not able to Select Same Again..!!")
                            MessageBox.Show("Already Selected this LEDGER NAME..! Not able to Select Same Again..!!", "WRONG  SELECTION..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            Me.DataGridView2.Item(1, Me.DataGridView2.CurrentRow.Index).Value = ""
                            Me.TextEdit24.Text = ""
                            Me.TextEdit24.Focus()
                            Exit Sub
                        End If
                    Next
                End If
                ' The ID is copied only after the name passes the duplicate scan, so a rejected
                ' pick leaves the previous ID in the row.
                Me.DataGridView2.Item("LedgerIDCol1", Me.DataGridView2.CurrentRow.Index).Value = dgv.Item("LedgerIDCol2", dgv.CurrentRow.Index).Value
                Dim connectionString As String = ConfigurationManager.AppSettings("MyConnectionString")
                Using connection As New SqlConnection(connectionString)
                    connection.Open()
                    ' The row must match on ledger ID, ledger name and company all together; if it
                    ' doesn't, the no-row branch below sets the tax fields to zero and empty.
                    Dim commandString As String = "SELECT dutytaxtype, IsDutyTax, DTTax, CalcMethod, LedgerMast.IndirectAffect, LedgerMast.IndirectAffPer, LedgerMast.IndirectAffCalcFrom FROM LedgerMast WHERE ledgerid=@LedgerID and ledgername=@LedgerName and CompID =@CompID"
                    Dim txncmd As New SqlCommand(commandString, connection)
                    txncmd.Parameters.AddWithValue("@LedgerID", dgv.Item("LedgerIDCol2", dgv.CurrentRow.Index).Value)
                    txncmd.Parameters.AddWithValue("@LedgerName", Trim(Me.TextEdit24.Text))
                    txncmd.Parameters.AddWithValue("@CompID", MyCompanyID)
                    Dim txnreader As SqlDataReader = txncmd.ExecuteReader()
                    If txnreader.HasRows Then
                        txnreader.Read()
                        ' Duty/tax ledgers take their rate and type from LedgerMast, and the
                        ' amount depends on CalcMethod. For example, with Label2 at 1000 and DTTax
                        ' at 5, "On Total Sales" gives (1000 / 100) * 5 = 50.
                        If txnreader.Item("isdutytax") = True Then
                            Me.DataGridView2.Item("taxpercol", Me.DataGridView2.CurrentRow.Index).Value = txnreader.Item("dttax")
                            Me.DataGridView2.Item("taxtypecol", Me.DataGridView2.CurrentRow.Index).Value = txnreader.Item("dutytaxtype")
                            ' "VAT Rate" sets the rate and type but leaves the amount cell as it
                            ' was.
                            If txnreader.Item("calcmethod") = "VAT Rate" Then

                            ElseIf txnreader.Item("Calcmethod") = "Additional Duty" Then
                                Me.DataGridView2.Item("amountcol1", Me.DataGridView2.CurrentRow.Index).Value = (CDec(Me.Label2.Text) / 100) * Me.DataGridView2.Item("taxpercol", Me.DataGridView2.CurrentRow.Index).Value
                            ElseIf txnreader.Item("calcmethod") = "On Total Sales" Then
                                Me.DataGridView2.Item("amountcol1", Me.DataGridView2.CurrentRow.Index).Value = (CDec(Me.Label2.Text) / 100) * Me.DataGridView2.Item("taxpercol", Me.DataGridView2.CurrentRow.Index).Value
                            ElseIf txnreader.Item("calcmethod") = "Till Previous Row" Then
                                ' "Till Previous Row" applies the rate to Label2 adjusted by the
                                ' rows above. With a running total of 1030 and a rate of 5, the
                                ' amount is 51.5.
                                Me.DataGridView2.Item("amountcol1", Me.DataGridView2.CurrentRow.Index).Value = (GetPreRowAmtTotal(Me.DataGridView2.CurrentRow.Index) / 100) * Me.DataGridView2.Item("taxpercol", Me.DataGridView2.CurrentRow.Index).Value
                            ElseIf txnreader.Item("calcmethod") = "Surcharge On Tax" Then

                            ElseIf txnreader.Item("calcmethod") = "Tax Based On Item Rate" Then

                            Else
                                ' Any calculation method not named above is treated like "On Total
                                ' Sales".
                                Me.DataGridView2.Item("amountcol1", Me.DataGridView2.CurrentRow.Index).Value = (CDec(Me.Label2.Text) / 100) * Me.DataGridView2.Item("taxpercol", Me.DataGridView2.CurrentRow.Index).Value
                            End If
                            ' The two-decimal grid format is applied to every duty/tax row,
                            ' including those whose amount was not computed here.
                            Me.DataGridView2.Item("amountcol1", Me.DataGridView2.CurrentRow.Index).Style.Format = GridMask(2)
                        Else
                            ' Ledgers that are not duty/tax but have IndirectAffect get an amount
                            ' from IndirectAffPer; the rate is not stored in taxpercol. For
                            ' example, "Sub Total" with Label2 at 2000 and a percent of 2 gives
                            ' 40. Any other IndirectAffCalcFrom value leaves the amount unchanged.
                            If txnreader.Item("indirectaffect") = True Then
                                If txnreader.Item("indirectaffcalcfrom") = "Sub Total" Then
                                    Me.DataGridView2.Item("amountcol1", Me.DataGridView2.CurrentRow.Index).Value = (CDec(Me.Label2.Text) / 100) * txnreader.Item("indirectaffper")
                                ElseIf txnreader.Item("indirectaffcalcfrom") = "Till Previous Row" Then
                                    Me.DataGridView2.Item("amountcol1", Me.DataGridView2.CurrentRow.Index).Value = (GetPreRowAmtTotal(Me.DataGridView2.CurrentRow.Index) / 100) * txnreader.Item("indirectaffper")
                                End If
                                ' Every non-duty ledger ends with a tax percent of "0.00" and an
                                ' empty tax type, whether or not it has an indirect effect.
                                Me.DataGridView2.Item("taxpercol", Me.DataGridView2.CurrentRow.Index).Value = "0.00"
                                Me.DataGridView2.Item("taxtypecol", Me.DataGridView2.CurrentRow.Index).Value = ""
                            Else
                                Me.DataGridView2.Item("taxpercol", Me.DataGridView2.CurrentRow.Index).Value = "0.00"
                                Me.DataGridView2.Item("taxtypecol", Me.DataGridView2.CurrentRow.Index).Value = ""
                            End If
                        End If
                    Else
                        Me.DataGridView2.Item("taxpercol", Me.DataGridView2.CurrentRow.Index).Value = "0.00"
                        Me.DataGridView2.Item("taxtypecol", Me.DataGridView2.CurrentRow.Index).Value = ""
                    End If


                End Using
                ' Moving the current cell to the amount column hands entry to TextEdit25, whose
                ' two-decimal mask is set here, and the lookup is hidden.
                With Me.DataGridView2
                    .CurrentCell = .Item("amountcol1", .CurrentRow.Index)
                    Me.TextEdit25.Properties.Mask.EditMask = TextMask(2)
                    Me.LedMastQueryDataGridView.Visible = False
                End With
            Else
                ' Enter or Tab with text that matches no ledger is refused: the row's name is
                ' cleared and focus returns to the box.
                Me.ToolStripStatusLabel1.Text = "Please Select DUTY/EXPENSE/INCOME Details..!!"
                Me.Timer1.Enabled = True
                Me.ErrorProvider1.SetError(Me.TextEdit24, "Please Select DUTY/EXPENSE/INCOME Details..!!")
                MessageBox.Show("Please Select DUTY/EXPENSE/INCOME Details..!!", "DUTY/EXPENSE/INCOME ..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Me.DataGridView2.Item(1, Me.DataGridView2.CurrentRow.Index).Value = ""
                Me.TextEdit24.Text = ""
                Me.TextEdit24.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Handles the same selection as Enter or Tab in TextEdit24_KeyDown, but from the lookup grid
    ''' itself after the user has moved through it. It runs only when the lookup has a current row,
    ''' and any change to the duplicate scan or the tax lookup should be made in both places.
    ''' </summary>
    Private Sub LedMastQueryDataGridView_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles LedMastQueryDataGridView.KeyDown
        If (e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab) AndAlso LedMastQueryDataGridView.CurrentRow IsNot Nothing Then
            ' The key is marked handled before any work, so the selection below is not followed by
            ' the grid's own handling of Enter or Tab.
            e.Handled = True

            Dim i As Integer = 0

            Dim dgv As DataGridView = Me.LedMastQueryDataGridView
            Me.TextEdit24.Text = Trim(dgv.Item("LedgerNamecol", dgv.CurrentRow.Index).Value)
            Me.DataGridView2.Item(1, Me.DataGridView2.CurrentRow.Index).Value = Me.TextEdit24.Text
            If Me.DataGridView2.CurrentRow.Index >= 0 Then
                For i = 0 To Me.DataGridView2.RowCount - 1
                    If Me.DataGridView2.CurrentRow.Index = Me.DataGridView2.Item(1, i).RowIndex Then
                        Continue For
                    End If
                    ' As in the name box, the match is on ledger name text, and the current row is
                    ' skipped so the new pick is not compared with itself.
                    If Me.DataGridView2.Item(1, i).Value = Me.DataGridView2.Item(1, Me.DataGridView2.CurrentRow.Index).Value Then
                        Me.ToolStripStatusLabel1.Text = "Already Selected this LEDGER NAME..! Not able to Select Same Again..!!"
                        Me.Timer1.Enabled = True
                        Me.ErrorProvider1.SetError(Me.TextEdit24, "Already Selected this LEDGER NAME..! Not able to Select Same Again..!!")
                        MessageBox.Show("Already Selected this LEDGER NAME..! Not able to Select Same Again..!!", "WRONG  SELECTION..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Me.DataGridView2.Item(1, Me.DataGridView2.CurrentRow.Index).Value = ""
                        Me.TextEdit24.Text = ""
                        Me.TextEdit24.Focus()
                        Exit Sub
                    End If
                Next
            End If
            Me.DataGridView2.Item("LedgerIDCol1", Me.DataGridView2.CurrentRow.Index).Value = dgv.Item("LedgerIDCol2", dgv.CurrentRow.Index).Value

            Dim connectionString As String = ConfigurationManager.AppSettings("MyConnectionString")
            Using connection As New SqlConnection(connectionString)
                connection.Open()
                Dim commandString As String = "SELECT dutytaxtype, IsDutyTax, DTTax, CalcMethod, LedgerMast.IndirectAffect, LedgerMast.IndirectAffPer, LedgerMast.IndirectAffCalcFrom FROM LedgerMast WHERE ledgerid=@LedgerID and ledgername=@LedgerName and CompID =@CompID"
                Dim txncmd As New SqlCommand(commandString, connection)
                txncmd.Parameters.AddWithValue("@LedgerID", dgv.Item("LedgerIDCol2", dgv.CurrentRow.Index).Value)
                txncmd.Parameters.AddWithValue("@LedgerName", Trim(Me.TextEdit24.Text))
                txncmd.Parameters.AddWithValue("@CompID", MyCompanyID)
                Dim txnreader As SqlDataReader = txncmd.ExecuteReader()
                ' The branches below set the same tax percent, type and amount as in
                ' TextEdit24_KeyDown, including the cases that leave the amount unchanged.
                If txnreader.HasRows Then
                    txnreader.Read()
                    If txnreader.Item("isdutytax") = True Then
                        Me.DataGridView2.Item("taxpercol", Me.DataGridView2.CurrentRow.Index).Value = txnreader.Item("dttax")
                        Me.DataGridView2.Item("taxtypecol", Me.DataGridView2.CurrentRow.Index).Value = txnreader.Item("dutytaxtype")
                        If txnreader.Item("calcmethod") = "VAT Rate" Then

                        ElseIf txnreader.Item("Calcmethod") = "Additional Duty" Then
                            Me.DataGridView2.Item("amountcol1", Me.DataGridView2.CurrentRow.Index).Value = (CDec(Me.Label2.Text) / 100) * Me.DataGridView2.Item("taxpercol", Me.DataGridView2.CurrentRow.Index).Value
                        ElseIf txnreader.Item("calcmethod") = "On Total Sales" Then
                            Me.DataGridView2.Item("amountcol1", Me.DataGridView2.CurrentRow.Index).Value = (CDec(Me.Label2.Text) / 100) * Me.DataGridView2.Item("taxpercol", Me.DataGridView2.CurrentRow.Index).Value
                        ElseIf txnreader.Item("calcmethod") = "Till Previous Row" Then
                            Me.DataGridView2.Item("amountcol1", Me.DataGridView2.CurrentRow.Index).Value = (GetPreRowAmtTotal(Me.DataGridView2.CurrentRow.Index) / 100) * Me.DataGridView2.Item("taxpercol", Me.DataGridView2.CurrentRow.Index).Value
                        ElseIf txnreader.Item("calcmethod") = "Surcharge On Tax" Then

                        ElseIf txnreader.Item("calcmethod") = "Tax Based On Item Rate" Then

                        Else
                            Me.DataGridView2.Item("amountcol1", Me.DataGridView2.CurrentRow.Index).Value = (CDec(Me.Label2.Text) / 100) * Me.DataGridView2.Item("taxpercol", Me.DataGridView2.CurrentRow.Index).Value
                        End If
                        Me.DataGridView2.Item("amountcol1", Me.DataGridView2.CurrentRow.Index).Style.Format = GridMask(2)
                    Else
                        If txnreader.Item("indirectaffect") = True Then
                            If txnreader.Item("indirectaffcalcfrom") = "Sub Total" Then
                                Me.DataGridView2.Item("amountcol1", Me.DataGridView2.CurrentRow.Index).Value = (CDec(Me.Label2.Text) / 100) * txnreader.Item("indirectaffper")
                            ElseIf txnreader.Item("indirectaffcalcfrom") = "Till Previous Row" Then
                                Me.DataGridView2.Item("amountcol1", Me.DataGridView2.CurrentRow.Index).Value = (GetPreRowAmtTotal(Me.DataGridView2.CurrentRow.Index) / 100) * txnreader.Item("indirectaffper")
                            End If
                            Me.DataGridView2.Item("taxpercol", Me.DataGridView2.CurrentRow.Index).Value = "0.00"
                            Me.DataGridView2.Item("taxtypecol", Me.DataGridView2.CurrentRow.Index).Value = ""
                        Else
                            Me.DataGridView2.Item("taxpercol", Me.DataGridView2.CurrentRow.Index).Value = "0.00"
                            Me.DataGridView2.Item("taxtypecol", Me.DataGridView2.CurrentRow.Index).Value = ""
                        End If
                    End If
                Else
                    Me.DataGridView2.Item("taxpercol", Me.DataGridView2.CurrentRow.Index).Value = "0.00"
                    Me.DataGridView2.Item("taxtypecol", Me.DataGridView2.CurrentRow.Index).Value = ""
                End If

            End Using
            With Me.DataGridView2
                .CurrentCell = .Item("amountcol1", .CurrentRow.Index)
                Me.TextEdit25.Properties.Mask.EditMask = TextMask(2)
                Me.LedMastQueryDataGridView.Visible = False
            End With
        End If
    End Sub

    ''' <summary>
    ''' Returns Label2's amount plus every "Add" amount and minus every "Less" amount in the rows
    ''' above RowIndex, and serves as the base for "Till Previous Row". For example, Label2 at 1000
    ''' with row 0 "Add" 50 and row 1 "Less" 20 gives 1030 for RowIndex 2. RowIndex 0 returns the
    ''' Label2 value alone.
    ''' </summary>
    Private Function GetPreRowAmtTotal(ByVal RowIndex As Integer) As Decimal
        Dim i As Integer
        ' The running total starts from Label2's text, converted to Decimal on assignment, so
        ' Label2 must hold a number.
        GetPreRowAmtTotal = Me.Label2.Text
        With Me.DataGridView2
            For i = 0 To RowIndex - 1
                ' Rows whose add/less cell is neither "Add" nor "Less" are skipped. Each Add or
                ' Less row above must hold an amount that CDec can convert.
                If .Item("addlesscol", i).Value = "Add" Then
                    GetPreRowAmtTotal = GetPreRowAmtTotal + CDec(.Item("amountcol1", i).Value)
                ElseIf .Item("addlesscol", i).Value = "Less" Then
                    GetPreRowAmtTotal = GetPreRowAmtTotal - CDec(.Item("amountcol1", i).Value)
                End If
            Next i
        End With
    End Function

    ''' <summary>
    ''' Accepts the amount for the current Add/Less row on Enter or Tab, refreshes totals through
    ''' TotalCalc and moves entry to the add/less cell of the next row.
    ''' </summary>
    Private Sub TextEdit25_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit25.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' Val reads the leading number, so empty text, letters, "0.00" and negatives all give
            ' 0 or less and are refused. For example, "-5" gives -5 and is refused, while "12abc"
            ' gives 12 and is accepted.
            If Val(Me.TextEdit25.Text) <= 0 Then
                Me.ToolStripStatusLabel1.Text = "Please Type " & Me.DataGridView2.Item("detailscol", Me.DataGridView2.CurrentRow.Index).Value & " Amount..!!"
                Me.Timer1.Enabled = True
                MsgBox("Please Type " & Me.DataGridView2.Item("detailscol", Me.DataGridView2.CurrentRow.Index).Value & " Amount..!!", MsgBoxStyle.Information, "Amount..!?")
                Me.TextEdit25.Text = ""
                Me.TextEdit25.Focus()
                Exit Sub
            End If
            Me.TextEdit25.Properties.Mask.EditMask = TextMask(2)
            ' The amount is stored as the box's text and becomes a number later, for example
            ' through CDec in GetPreRowAmtTotal.
            Me.DataGridView2.Item("amountcol1", Me.DataGridView2.CurrentRow.Index).Value = Me.TextEdit25.Text
            ' TotalCalc runs after the amount is stored, so the new row is part of the
            ' recalculated totals.
            Call TotalCalc()
            With Me.DataGridView2
                ' A new row is added only when the current row is last, which guarantees the next
                ' row exists when the current cell moves down one row.
                If .CurrentRow.Index = .RowCount - 1 Then
                    .Rows.Add()
                End If
                .CurrentCell = .Item("addlesscol", .CurrentRow.Index + 1)
                ' Accepting an amount ends the status message shown by the earlier prompts: Timer1
                ' is disabled and the status label hidden.
                Me.Timer1.Enabled = False
                Me.ToolStripStatusLabel1.Visible = False
            End With
        End If
    End Sub

End Class
