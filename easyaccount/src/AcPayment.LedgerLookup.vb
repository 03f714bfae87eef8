' Drives the ledger-name lookup editor used while filling the payment voucher grid DataGridView1.
' Each change in TextEdit1 refills the LedMastQuery table through TALedMastQuery, choosing an
' include or exclude group/subgroup query from the current row's Dr/To or Cr/By marker and the
' voucher type in ComboBoxEdit5. Enter or Tab takes the highlighted lookup row and rejects a name
' already used on another even row. It then reads the ledger's duty/tax settings, stores the
' ledger id and the current balance in the row beneath, and moves to the amount column. Validating
' keeps focus in the editor until a match is chosen, and TextEdit2's GotFocus totals the two
' amount columns.
Imports System.Data.SqlClient
Imports System.Configuration

Partial Public Class AcPayment
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Up/Down hand focus to the lookup grid so the user can arrow through matches. Enter/Tab
    ''' commits the lookup grid's current row into the voucher row, or asks for a selection when the
    ''' lookup is empty.
    ''' </summary>
    Private Sub TextEdit1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit1.KeyDown
        Dim II As Integer
        Dim CurrentBal As Decimal = 0
        Dim CurrentBalDrcr As String = ""
        ' With no matches there is nothing to move into, so focus stays in the editor.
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
                    ' The trimmed name is written into column 1 of the voucher row before the
                    ' duplicate scan, so the scan compares the other rows against the new value.
                    TextEdit1.Text = Trim(.Item("QLedgerName", .CurrentRow.Index).Value)
                    DataGridView1.Item(1, DataGridView1.CurrentRow.Index).Value = TextEdit1.Text
                    ' Ledger names sit on even rows and the row under each one holds its balance
                    ' line, so only even rows are compared. The check runs for the first row too.
                    If DataGridView1.CurrentRow.Index >= 0 Then   ' this checking done for already selected lednames..!
                        For II = 0 To DataGridView1.RowCount() - 1
                            If II Mod 2 = 0 Then
                                ' The current row is skipped so a ledger never matches itself. For
                                ' example, with the current row at 2 and six rows, rows 0 and 4
                                ' are compared and row 2 is skipped.
                                If DataGridView1.CurrentRow.Index <> DataGridView1.Item(1, II).RowIndex Then
                                    If DataGridView1.Item(1, II).Value = DataGridView1.Item(1, DataGridView1.CurrentRow.Index).Value Then
                                        ToolStripStatusLabel1.Text = "Already Selected this LEDGER NAME..! Not able to Select Same Again..!!"
                                        Timer1.Enabled = True
                                        ErrorProvider1.SetError(TextEdit1, "Already Selected this LEDGER NAME..! Not able to Select Same Again..!!")
                                        MessageBox.Show("Already Selected this LEDGER NAME..! Not able to Select Same Again..!!", "WRONG  SELECTION..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                        ' Clearing the cell and the editor discards the duplicate.
                                        ' Exit Sub then leaves the tax, ledger id and balance
                                        ' cells as they were.
                                        DataGridView1.Item(1, DataGridView1.CurrentRow.Index).Value = ""
                                        TextEdit1.Text = ""
                                        TextEdit1.Focus()
                                        Exit Sub
                                    End If
                                End If
                            End If
                        Next
                    End If

                    ''''''---------Is IsDutyTax Checking--------------''''''
                    Try
                        ' The connection string comes from the "MyConnectionString" app setting.
                        ' The Using block closes the connection on both the normal and the
                        ' exception path.
                        Dim SQLConString As String = ConfigurationManager.AppSettings("MyConnectionString")
                        Using conn As SqlConnection = New SqlConnection(SQLConString)
                            conn.Open()
                            ''---PREPARE SELECT QRY -------
                            Dim SERQUERY As String = "SELECT LedgerMast.DutyTaxType, LedgerMast.IsDutyTax, LedgerMast.DTTax, LedgerMast.CalcMethod FROM LedgerMast INNER JOIN ledgermastyear ON ledgermast.ledgerid=ledgermastyear.ledgerid WHERE ledgermastyear.year=@Year and LedgerMast.ledgerid=@LedgerID and LedgerMast.ledgername=@LedgerName and LedgerMast.CompID =@CompID"
                            ' The join with ledgermastyear means a row comes back only if the
                            ' ledger is opened for CurAcYear. It must also match the id, the name
                            ' and MyCompanyID.
                            Dim selqurycommand As SqlCommand = New SqlCommand(SERQUERY, conn)
                            selqurycommand.Parameters.AddWithValue("@Year", CStr(CurAcYear))
                            selqurycommand.Parameters.AddWithValue("@LedgerID", .Item("QLedgerID", .CurrentRow.Index).Value)
                            selqurycommand.Parameters.AddWithValue("@LedgerName", Trim(TextEdit1.Text))
                            selqurycommand.Parameters.AddWithValue("@CompID", MyCompanyID)
                            Dim sqlReader As SqlDataReader = selqurycommand.ExecuteReader()
                            ' Only the first returned row is read. When nothing matches, or the
                            ' ledger is not a duty/tax ledger, the row gets "0.00" as its tax
                            ' percent and an empty tax type.
                            If sqlReader.HasRows Then
                                sqlReader.Read()
                                If sqlReader.Item("isdutytax") = True Then
                                    DataGridView1.Item("taxpercol", DataGridView1.CurrentRow.Index).Value = sqlReader.Item("dttax")
                                    DataGridView1.Item("taxtypecol", DataGridView1.CurrentRow.Index).Value = sqlReader.Item("dutytaxtype")
                                    If sqlReader.Item("calcmethod") = "VAT Rate" Then

                                    ElseIf sqlReader.Item("Calcmethod") = "Additional Duty" Then

                                    ElseIf sqlReader.Item("calcmethod") = "On Total Sales" Then

                                    ElseIf sqlReader.Item("calcmethod") = "Surcharge On Tax" Then

                                    ElseIf sqlReader.Item("calcmethod") = "Tax Based On Item Rate" Then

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
                        ' Any database or cast failure reports Err.Description and Err.Number and
                        ' returns to the editor. The ledger id, balance and next-cell steps below
                        ' are then skipped, so the row keeps only the name.
                        MsgBox(Err.Description & " - " & Err.Number)
                        TextEdit1.Focus()
                        Exit Sub
                    End Try

                    ''''''---------Is IsDutyTax Checking--------------''''''
                    DataGridView1.Item("LedgerIDCol", DataGridView1.CurrentRow.Index).Value = .Item("QLedgerID", .CurrentRow.Index).Value

                    ' ShowBalOnEntryDate chooses the cut-off for the balance: the voucher date in
                    ' DateEdit1, or CSToDate otherwise. Both branches then handle the result the
                    ' same way.
                    If ShowBalOnEntryDate = True Then
                        Dim Qcollect As Dictionary(Of Decimal, String)
                        Qcollect = CurBalance.CurLedBalance(.Item("QLedgerID", .CurrentRow.Index).Value, DateEdit1.DateTime, CurAcYear)
                        ' Each pair overwrites the previous one, so if CurLedBalance returns
                        ' several entries the last one wins. An empty dictionary leaves the
                        ' balance at 0 with an empty Dr/Cr marker.
                        For Each KVPair In Qcollect
                            ' Format yields a string that is converted back to Decimal, so the
                            ' stored balance is already rounded to the CSGenDecNos pattern.
                            CurrentBal = Format(KVPair.Key, CSGenDecNos)
                            CurrentBalDrcr = KVPair.Value
                        Next
                    Else
                        Dim Qcollect As Dictionary(Of Decimal, String)
                        Qcollect = CurBalance.CurLedBalance(.Item("QLedgerID", .CurrentRow.Index).Value, CSToDate, CurAcYear)
                        For Each KVPair In Qcollect
                            CurrentBal = Format(KVPair.Key, CSGenDecNos)
                            CurrentBalDrcr = KVPair.Value
                        Next
                    End If
                    ' The balance goes into the row directly below the ledger row, so that row
                    ' must already exist. For example, a ledger chosen on row 4 with a balance of
                    ' 1500 Dr makes row 5 read "Cur Bal : 1500.00 Dr" under a two-decimal pattern.
                    DataGridView1.Item("Detailscol", DataGridView1.CurrentRow.Index + 1).Value = "Cur Bal : " & Format(CurrentBal, CSGenDecNos) & " " & CurrentBalDrcr & ""
                    DataGridView1.Item("curamt", DataGridView1.CurrentRow.Index + 1).Value = Format(CurrentBal, CSGenDecNos)
                    DataGridView1.Item("CurDrCr", DataGridView1.CurrentRow.Index + 1).Value = CurrentBalDrcr
                    DataGridView1.Item("detailscol", DataGridView1.CurrentRow.Index + 1).Style.ForeColor = Color.DarkMagenta

                    ' Keeps the amount on the side that matches the row's marker. For example, a
                    ' DrTo row holding 500 in credit column 3 gets 500 moved to debit column 2,
                    ' and column 3 is blanked. Val of an empty cell is 0, so nothing moves when
                    ' there is no amount.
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
                End With

                ' The ledger row's own Details cell also shows the chosen name.
                DataGridView1.Item("DetailsCol", DataGridView1.CurrentRow.Index).Value = TextEdit1.Text

                ''''''''-------------NEXT CELL------------------''''''''
                With DataGridView1
                    ' From the ledger column 1, DrTo rows step one cell to debit column 2 and CrBy
                    ' rows step two cells to credit column 3. Rows with any other marker keep the
                    ' current cell.
                    If .Item(0, .CurrentRow.Index).Value = DrTo Then
                        .CurrentCell = .Item(.CurrentCell.ColumnIndex + 1, DataGridView1.CurrentRow.Index)
                    ElseIf .Item(0, .CurrentRow.Index).Value = CrBy Then
                        .CurrentCell = .Item(.CurrentCell.ColumnIndex + 2, DataGridView1.CurrentRow.Index)
                    End If
                End With
                ''''''''-------------NEXT CELL------------------''''''''
                LedMastQueryDataGridView.Visible = False
                ' A successful pick stops the status timer and clears the error and status text
                ' left by an earlier failed attempt.
                Timer1.Enabled = False
                ErrorProvider1.Clear()
                ToolStripStatusLabel1.Visible = False
            Else
                ' The timer is started along with the status text, the error icon and a message
                ' box. Focus stays in the editor.
                ToolStripStatusLabel1.Text = "Please Select LEDGER NAME..!!"
                Timer1.Enabled = True
                ErrorProvider1.SetError(TextEdit1, "Please Select LEDGER NAME..!!")
                MessageBox.Show("Please Select LEDGER NAME..!!", "LEDGER NAME..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                TextEdit1.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Every keystroke makes the lookup visible and re-queries it, so the list always reflects the
    ''' current text.
    ''' </summary>
    Private Sub TextEdit1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit1.TextChanged
        LedMastQueryDataGridView.Visible = True
        Dim bDCLedger As Boolean = False
        Dim bCRLedger As Boolean = False
        Dim DCLBy As String = ""

        ' "Cr"/"By" rows look up credit-side ledgers and "Dr"/"To" rows debit-side ones. Any other
        ' marker leaves DCLBy empty and both flags False.
        If (DataGridView1.Item(0, DataGridView1.CurrentRow.Index).Value = "Cr") Or (DataGridView1.Item(0, DataGridView1.CurrentRow.Index).Value = "By") Then
            bDCLedger = False
            bCRLedger = True
            DCLBy = "Credit"
        ElseIf (DataGridView1.Item(0, DataGridView1.CurrentRow.Index).Value = "Dr") Or (DataGridView1.Item(0, DataGridView1.CurrentRow.Index).Value = "To") Then
            bDCLedger = True
            bCRLedger = False
            DCLBy = "Debit"
        End If
        ' Blank text uses the unfiltered group queries. Otherwise the Like variants narrow the
        ' list by TextEdit1.Text.
        If Trim(TextEdit1.Text) = "" Then
            Try
                ''--IS IN SUBGRP OR/AND GRP QUERY------
                Dim IsInSudGrpQ As Boolean = False
                Dim ISInGrpQ As Boolean = False
                ' Include rules for "Payment" and this voucher type take priority, and exclude
                ' rules are tried only when none exist. If neither is found, or both helpers
                ' return False, no fill runs and the lookup keeps its previous rows.
                If IsInQueryFound("Payment", ComboBoxEdit5.Text) = True Then
                    IsInSudGrpQ = GetInSubGrpQuery(DCLBy, "Payment", ComboBoxEdit5.Text)
                    ISInGrpQ = GetInGrpQuery(DCLBy, "Payment", ComboBoxEdit5.Text)
                    If IsInSudGrpQ = True And ISInGrpQ = True Then
                        Me.TALedMastQuery.InGrpSubGrp(Me.EasyaccountDataSet1.LedMastQuery, MyCompanyID, CurAcYear, False, bDCLedger, ComboBoxEdit5.Text, "Payment", bCRLedger)
                    ElseIf IsInSudGrpQ = True And ISInGrpQ = False Then
                        Me.TALedMastQuery.InSubGrp(Me.EasyaccountDataSet1.LedMastQuery, MyCompanyID, CurAcYear, False, bDCLedger, ComboBoxEdit5.Text, "Payment", bCRLedger)
                    ElseIf IsInSudGrpQ = False And ISInGrpQ = True Then
                        Me.TALedMastQuery.InGrp(Me.EasyaccountDataSet1.LedMastQuery, MyCompanyID, CurAcYear, False, bDCLedger, ComboBoxEdit5.Text, "Payment", bCRLedger)
                    End If
                    ''--IS NOT SUBGRP OR/AND GRP QUERY------
                ElseIf IsExQueryFound("Payment", ComboBoxEdit5.Text) = True Then
                    ' The exclude-rule helpers take only the side and "Payment", not the voucher
                    ' type, although the fills still receive ComboBoxEdit5.Text.
                    IsInSudGrpQ = GetExSubGrpQuery(DCLBy, "Payment")
                    ISInGrpQ = GetExGrpQuery(DCLBy, "Payment")
                    If IsInSudGrpQ = True And ISInGrpQ = True Then
                        Me.TALedMastQuery.NotGrpSubGrp(Me.EasyaccountDataSet1.LedMastQuery, MyCompanyID, CurAcYear, bDCLedger, ComboBoxEdit5.Text, "Payment", bCRLedger)
                    ElseIf IsInSudGrpQ = True And ISInGrpQ = False Then
                        Me.TALedMastQuery.NotSubGrp(Me.EasyaccountDataSet1.LedMastQuery, MyCompanyID, CurAcYear, bDCLedger, ComboBoxEdit5.Text, "Payment", bCRLedger)
                    ElseIf IsInSudGrpQ = False And ISInGrpQ = True Then
                        Me.TALedMastQuery.NotGrp(Me.EasyaccountDataSet1.LedMastQuery, MyCompanyID, CurAcYear, bDCLedger, ComboBoxEdit5.Text, "Payment", bCRLedger)
                    End If
                End If
            Catch ex As Exception
                ' A failed fill shows the exception text and leaves the lookup's earlier contents
                ' in place.
                MessageBox.Show(ex.Message)
            End Try
        Else
            Try
                ''--IS IN SUBGRP OR/AND GRP QUERY------
                Dim IsInSudGrpQ As Boolean = False
                Dim ISInGrpQ As Boolean = False
                ' The same include-then-exclude choice as the blank-text branch, with the typed
                ' text passed to each Like query.
                If IsInQueryFound("Payment", ComboBoxEdit5.Text) = True Then
                    IsInSudGrpQ = GetInSubGrpQuery(DCLBy, "Payment", ComboBoxEdit5.Text)
                    ISInGrpQ = GetInGrpQuery(DCLBy, "Payment", ComboBoxEdit5.Text)
                    If IsInSudGrpQ = True And ISInGrpQ = True Then
                        Me.TALedMastQuery.InGrpSubGrpLike(Me.EasyaccountDataSet1.LedMastQuery, MyCompanyID, CurAcYear, TextEdit1.Text, False, bDCLedger, ComboBoxEdit5.Text, "Payment", bCRLedger)
                    ElseIf IsInSudGrpQ = True And ISInGrpQ = False Then
                        Me.TALedMastQuery.InSubGrpLike(Me.EasyaccountDataSet1.LedMastQuery, MyCompanyID, CurAcYear, TextEdit1.Text, False, bDCLedger, ComboBoxEdit5.Text, "Payment", bCRLedger)
                    ElseIf IsInSudGrpQ = False And ISInGrpQ = True Then
                        Me.TALedMastQuery.InGrpLike(Me.EasyaccountDataSet1.LedMastQuery, MyCompanyID, CurAcYear, TextEdit1.Text, False, bDCLedger, ComboBoxEdit5.Text, "Payment", bCRLedger)
                    End If
                    ''--IS NOT SUBGRP OR/AND GRP QUERY------
                ElseIf IsExQueryFound("Payment", ComboBoxEdit5.Text) = True Then
                    IsInSudGrpQ = GetExSubGrpQuery(DCLBy, "Payment")
                    ISInGrpQ = GetExGrpQuery(DCLBy, "Payment")
                    If IsInSudGrpQ = True And ISInGrpQ = True Then
                        Me.TALedMastQuery.NotGrpSubGrpLike(Me.EasyaccountDataSet1.LedMastQuery, MyCompanyID, CurAcYear, TextEdit1.Text, bDCLedger, ComboBoxEdit5.Text, "Payment", bCRLedger)
                    ElseIf IsInSudGrpQ = True And ISInGrpQ = False Then
                        Me.TALedMastQuery.NotSubGrpLike(Me.EasyaccountDataSet1.LedMastQuery, MyCompanyID, CurAcYear, TextEdit1.Text, bDCLedger, ComboBoxEdit5.Text, "Payment", bCRLedger)
                    ElseIf IsInSudGrpQ = False And ISInGrpQ = True Then
                        Me.TALedMastQuery.NotGrpLike(Me.EasyaccountDataSet1.LedMastQuery, MyCompanyID, CurAcYear, TextEdit1.Text, bDCLedger, ComboBoxEdit5.Text, "Payment", bCRLedger)
                    End If
                End If
            Catch ex As Exception
                ' Same handling as the blank-text branch: the message is shown and the lookup is
                ' unchanged.
                MessageBox.Show(ex.Message)
            End Try
        End If
    End Sub

    Private Sub TextEdit1_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextEdit1.Validating
        ' Leaving the editor is cancelled when the lookup has no rows or the text is blank. The
        ' user must pick a ledger before focus can move on.
        If LedMastQueryDataGridView.RowCount <= 0 Or Trim(TextEdit1.Text) = "" Then
            e.Cancel = True
            TextEdit1.Focus()
        End If
    End Sub

    Private Sub TextEdit2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit2.GotFocus
        ' On Error Resume Next skips any cell that cannot be added, such as a blank string,
        ' instead of stopping the sum partway.
        On Error Resume Next
        Dim ii As Integer
        ' TotDbAmt and TotCrAmt are reset here so repeated focus does not add the same rows twice.
        TotDbAmt = 0
        TotCrAmt = 0
        For ii = 0 To DataGridView1.RowCount() - 1
            ' Column 2 holds debit amounts and column 3 credit amounts. Balance rows add only
            ' whatever numbers these two columns hold.
            TotDbAmt += DataGridView1.Item(2, ii).Value
        Next
        For ii = 0 To DataGridView1.RowCount() - 1
            TotCrAmt += DataGridView1.Item(3, ii).Value
        Next
        ' Only a credit excess is filled in. For example, credits of 1200 and debits of 1000 put
        ' 200 in TextEdit2. When debits are equal or larger, TextEdit2 keeps its previous text.
        If TotCrAmt > TotDbAmt Then
            TextEdit2.Text = Format((TotCrAmt - TotDbAmt), CSGenDecNos)
        End If
    End Sub

End Class
