' Drives the add/less grid of the sales quote, where ledgers for duties, expenses or income are
' picked per row, their amounts entered, and a rounding adjustment worked out. Pressing Enter or
' Tab in TextEdit24 or in the LedMastQueryDataGridView lookup writes the chosen ledger's name and
' ID into the current DataGridView2 row and rejects a name already used in another row. It then
' reads that ledger's tax settings for the current company and accounting year, fills the rate and
' type, and sometimes a computed amount. Focus then goes to amountcol1, where TextEdit25 takes the
' amount, calls TotalCalc and moves on to the next row. An empty ledger name ends entry and passes
' focus to TextEdit17, whose focus event computes the adjustment. "Till Previous Row" amounts
' build on the Add/Less rows above, so row order matters.
Imports System.Data.SqlClient
Partial Public Class SalesQuote
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Up or Down sends focus into the lookup grid only when it has rows, so the user can browse
    ''' matches. Enter or Tab either ends entry, when the text is blank, or takes the ledger under
    ''' the lookup grid's current row. The typed text itself is never matched against the ledger
    ''' table.
    ''' </summary>
    Private Sub TextEdit24_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit24.KeyDown
        Dim rowcnt As Integer = 0
        If e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down Then
            If LedMastQueryDataGridView.RowCount > 0 Then
                LedMastQueryDataGridView.Focus()
            Else
                TextEdit24.Focus()
            End If
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' Blank text, or text of spaces only, counts as "finished", not as a ledger to look
            ' up.
            If Trim(TextEdit24.Text) = "" Then
                Dim msgg As MsgBoxResult = MsgBox("Are You FINISHED..?!", MsgBoxStyle.YesNo, "FINISH..?!")
                If msgg = MsgBoxResult.Yes Then
                    ' On Yes the current row is removed whatever it holds. CurrentCell is cleared
                    ' so no grid cell stays selected while focus moves to TextEdit17, whose
                    ' GotFocus handler recalculates the adjustment.
                    DataGridView2.Rows.RemoveAt(DataGridView2.CurrentRow.Index)
                    DataGridView2.CurrentCell = Nothing
                    TextEdit17.Focus()
                    TextEdit24.Visible = False
                    LedMastQueryDataGridView.Visible = False
                Else
                    TextEdit24.Focus()
                End If
            Else
                ' An empty lookup grid means nothing matched, and this falls to the rejection
                ' branch further down.
                If LedMastQueryDataGridView.RowCount > 0 Then
                    With LedMastQueryDataGridView
                        ' The name comes from the lookup's highlighted row and replaces the typed
                        ' text. It goes into column 1 before the duplicate scan so the scan
                        ' compares the new value.
                        TextEdit24.Text = Trim(.Item("LedgerNamecol", .CurrentRow.Index).Value)
                        DataGridView2.Item(1, DataGridView2.CurrentRow.Index).Value = TextEdit24.Text
                        ' The duplicate check runs for every row, the first included. The
                        ' current row is skipped by index so it never matches itself. Keep this
                        ' logic in step with LedMastQueryDataGridView_KeyDown.
                        If DataGridView2.CurrentRow.Index >= 0 Then
                            For rowcnt = 0 To DataGridView2.RowCount - 1
                                If DataGridView2.CurrentRow.Index <> CInt(DataGridView2.Item(1, rowcnt).RowIndex) Then
                                    If DataGridView2.Item(1, rowcnt).Value = DataGridView2.Item(1, DataGridView2.CurrentRow.Index).Value Then
                                        ToolStripStatusLabel1.Text = "Already Selected this LEDGER NAME..! Not able to Select Same Again..!!"
                                        Timer1.Enabled = True
                                        ErrorProvider1.SetError(TextEdit24, "Already Selected this LEDGER NAME..! Not able to Select Same Again..!!")
                                        MessageBox.Show("Already Selected this LEDGER NAME..! Not able to Select Same Again..!!", "WRONG  SELECTION..?!", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                                        ' The exit comes before LedgerIDCol1 and the tax columns
                                        ' are written. Those cells keep whatever an earlier
                                        ' selection in this row left there.
                                        DataGridView2.Item(1, DataGridView2.CurrentRow.Index).Value = ""
                                        TextEdit24.Text = ""
                                        TextEdit24.Focus()
                                        Exit Sub
                                    End If
                                End If
                            Next
                        End If
                        ' The ledger ID is copied only after the duplicate check has passed, so a
                        ' rejected pick never changes it.
                        DataGridView2("LedgerIDCol1", DataGridView2.CurrentRow.Index).Value = .Item("LedgerIDCol2", .CurrentRow.Index).Value
                        Dim connetionString As String
                        Dim cnnOLEDB As SqlConnection
                        Dim cmdOLEDB As SqlCommand
                        Dim drOLEDB As SqlDataReader
                        Dim sql As String
                        ' The connection string is read from the "MyConnectionString" app setting
                        ' every time a ledger is chosen.
                        connetionString = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
                        cnnOLEDB = New SqlConnection(connetionString)
                        Try
                            cnnOLEDB.Open()
                            ' A ledger is found only when ID, name and company all match and it
                            ' has a ledgermastyear row for CurAcYear. Otherwise the no-rows branch
                            ' sets a 0.00 rate.
                            sql = "SELECT LedgerMast.DutyTaxType, LedgerMast.IsDutyTax, LedgerMast.DTTax, LedgerMast.CalcMethod, LedgerMast.IndirectAffect, LedgerMast.IndirectAffPer, LedgerMast.IndirectAffCalcFrom " & _
                                  "FROM LedgerMast INNER JOIN ledgermastyear ON ledgermast.ledgerid=ledgermastyear.ledgerid " & _
                                  "WHERE ledgermastyear.year=@year and LedgerMast.ledgerid=@ledgerid and LedgerMast.ledgername=@ledgername and LedgerMast.CompID =@compid"
                            cmdOLEDB = New SqlCommand(sql, cnnOLEDB)
                            cmdOLEDB.Parameters.AddWithValue("@year", CurAcYear)
                            cmdOLEDB.Parameters.AddWithValue("@ledgerid", .Item("LedgerIDCol2", .CurrentRow.Index).Value)
                            cmdOLEDB.Parameters.AddWithValue("@ledgername", Trim(TextEdit24.Text))
                            cmdOLEDB.Parameters.AddWithValue("@compid", MyCompanyID)
                            ' Only the first returned row is read, even if the join yields more.
                            drOLEDB = cmdOLEDB.ExecuteReader
                            If drOLEDB.HasRows = True Then
                                drOLEDB.Read()
                                ' IsDutyTax is tested before IndirectAffect, so a ledger flagged
                                ' as both is handled only as a duty.
                                If drOLEDB("isdutytax") = True Then
                                    DataGridView2.Item("taxpercol", DataGridView2.CurrentRow.Index).Value = drOLEDB("dttax")
                                    DataGridView2.Item("taxtypecol", DataGridView2.CurrentRow.Index).Value = drOLEDB("dutytaxtype")
                                    ' "VAT Rate", "Surcharge On Tax" and "Tax Based On Item Rate"
                                    ' set no amount. amountcol1 keeps its earlier value, and the
                                    ' user types the amount in TextEdit25.
                                    If drOLEDB("calcmethod") = "VAT Rate" Then

                                    ElseIf drOLEDB("Calcmethod") = "Additional Duty" Then
                                        ' The amount is Label2 as a percentage. For example,
                                        ' Label2 = 1000.00 and taxpercol = 5 gives 1000 / 100 * 5
                                        ' = 50.
                                        DataGridView2.Item("amountcol1", DataGridView2.CurrentRow.Index).Value = CDec(Label2.Text) / 100 * DataGridView2.Item("taxpercol", DataGridView2.CurrentRow.Index).Value
                                    ElseIf drOLEDB("calcmethod") = "On Total Sales" Then
                                        DataGridView2.Item("amountcol1", DataGridView2.CurrentRow.Index).Value = CDec(Label2.Text) / 100 * DataGridView2.Item("taxpercol", DataGridView2.CurrentRow.Index).Value

                                    ElseIf drOLEDB("calcmethod") = "Surcharge On Tax" Then

                                    ElseIf drOLEDB("calcmethod") = "Tax Based On Item Rate" Then

                                    ElseIf drOLEDB("calcmethod") = "Till Previous Row" Then
                                        ' The base is Label2 adjusted by the rows above. For
                                        ' example, Label2 1000, row 0 Add 50 and row 1 Less 20
                                        ' give 1030 for row 2; at 2% that makes 20.60.
                                        DataGridView2.Item("amountcol1", DataGridView2.CurrentRow.Index).Value = GetPreRowAmtTotal(DataGridView2.CurrentRow.Index) / 100 * DataGridView2.Item("taxpercol", DataGridView2.CurrentRow.Index).Value

                                    Else
                                        ' Any method not named above is also treated as a
                                        ' percentage of Label2.
                                        DataGridView2.Item("amountcol1", DataGridView2.CurrentRow.Index).Value = (CDec(Label2.Text) / 100) * DataGridView2.Item("taxpercol", DataGridView2.CurrentRow.Index).Value
                                    End If
                                    ' The two-decimal grid format is applied only on this duty
                                    ' branch, not on the indirect or zero branches.
                                    DataGridView2.Item("amountcol1", DataGridView2.CurrentRow.Index).Style.Format = CurBalance.GridMask(2)
                                ElseIf drOLEDB("indirectaffect") = True Then
                                    If drOLEDB("indirectaffcalcfrom") = "Sub Total" Then
                                        DataGridView2.Item("amountcol1", DataGridView2.CurrentRow.Index).Value = CDec(Label2.Text) / 100 * drOLEDB("indirectaffper")
                                    ElseIf drOLEDB("indirectaffcalcfrom") = "Till Previous Row" Then
                                        DataGridView2.Item("amountcol1", DataGridView2.CurrentRow.Index).Value = GetPreRowAmtTotal(DataGridView2.CurrentRow.Index) / 100 * drOLEDB("indirectaffper")
                                    End If
                                    DataGridView2.Item("taxpercol", DataGridView2.CurrentRow.Index).Value = "0.00"
                                    DataGridView2.Item("taxtypecol", DataGridView2.CurrentRow.Index).Value = ""
                                Else
                                    ' A ledger that is neither a duty nor indirect gets a zero
                                    ' rate and keeps any amount already in the row.
                                    DataGridView2.Item("taxpercol", DataGridView2.CurrentRow.Index).Value = "0.00"
                                    DataGridView2.Item("taxtypecol", DataGridView2.CurrentRow.Index).Value = ""
                                End If
                            Else
                                ' No matching ledger row for this company and year gives the same
                                ' zero rate and blank type.
                                DataGridView2.Item("taxpercol", DataGridView2.CurrentRow.Index).Value = "0.00"
                                DataGridView2.Item("taxtypecol", DataGridView2.CurrentRow.Index).Value = ""
                            End If
                        Finally
                            ' There is no Catch here, so a failed open or query escapes the
                            ' handler once the connection is disposed. The move to amountcol1
                            ' below is then skipped.
                            If Not cnnOLEDB Is Nothing Then
                                cnnOLEDB.Dispose()
                            End If
                        End Try

                        With DataGridView2
                            ' Selecting amountcol1 hands the row to the amount step. TextEdit25 is
                            ' given a two-decimal mask for it.
                            .CurrentCell = .Item("amountcol1", .CurrentRow.Index)
                        End With
                        TextEdit25.Properties.Mask.EditMask = CurBalance.TextMask(2)
                        LedMastQueryDataGridView.Visible = False
                    End With
                Else
                    ' Reached on Enter with no lookup matches. The name cell and the editor are
                    ' cleared so a fresh search can start.
                    ToolStripStatusLabel1.Text = "Please Select DUTY/EXPENSE/INCOME Details..!!"
                    Timer1.Enabled = True
                    ErrorProvider1.SetError(TextEdit24, "Please Select DUTY/EXPENSE/INCOME Details..!!")
                    MessageBox.Show("Please Select DUTY/EXPENSE/INCOME Details..!!", "DUTY/EXPENSE/INCOME ..?!", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                    DataGridView2.Item(1, DataGridView2.CurrentRow.Index).Value = ""
                    TextEdit24.Text = ""
                    TextEdit24.Focus()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Does the same work as the selecting branch of TextEdit24_KeyDown for users who moved into
    ''' the lookup grid with Up or Down. It acts only when the grid has a current row.
    ''' </summary>
    Private Sub LedMastQueryDataGridView_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles LedMastQueryDataGridView.KeyDown
        If (e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab) AndAlso LedMastQueryDataGridView.CurrentRow IsNot Nothing Then
            ' The key is marked handled before any selection work is done.
            e.Handled = True
            Dim rowcnt As Integer = 0
            With LedMastQueryDataGridView
                TextEdit24.Text = Trim(.Item("LedgerNamecol", .CurrentRow.Index).Value)
                ' As in TextEdit24_KeyDown, the name is written to column 1 first so the duplicate
                ' scan below compares the new value.
                DataGridView2.Item(1, DataGridView2.CurrentRow.Index).Value = TextEdit24.Text
                If DataGridView2.CurrentRow.Index >= 0 Then
                    For rowcnt = 0 To DataGridView2.RowCount - 1
                        If DataGridView2.CurrentRow.Index <> CInt(DataGridView2.Item(1, rowcnt).RowIndex) Then
                            If DataGridView2.Item(1, rowcnt).Value = DataGridView2.Item(1, DataGridView2.CurrentRow.Index).Value Then
                                ToolStripStatusLabel1.Text = "Already Selected this LEDGER NAME..! Not able to Select Same Again..!!"
                                Timer1.Enabled = True
                                ErrorProvider1.SetError(TextEdit24, "Already Selected this LEDGER NAME..! Not able to Select Same Again..!!")
                                MessageBox.Show("Already Selected this LEDGER NAME..! Not able to Select Same Again..!!", "WRONG  SELECTION..?!", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                                DataGridView2.Item(1, DataGridView2.CurrentRow.Index).Value = ""
                                TextEdit24.Text = ""
                                TextEdit24.Focus()
                                Exit Sub
                            End If
                        End If
                    Next
                End If
                DataGridView2("LedgerIDCol1", DataGridView2.CurrentRow.Index).Value = .Item("LedgerIDCol2", .CurrentRow.Index).Value
                Dim connetionString As String
                Dim cnnOLEDB As SqlConnection
                Dim cmdOLEDB As SqlCommand
                Dim drOLEDB As SqlDataReader
                Dim sql As String
                connetionString = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
                cnnOLEDB = New SqlConnection(connetionString)
                Try
                    cnnOLEDB.Open()
                    sql = "SELECT LedgerMast.DutyTaxType, LedgerMast.IsDutyTax, LedgerMast.DTTax, LedgerMast.CalcMethod, LedgerMast.IndirectAffect, LedgerMast.IndirectAffPer, LedgerMast.IndirectAffCalcFrom " & _
                          "FROM LedgerMast INNER JOIN ledgermastyear ON ledgermast.ledgerid=ledgermastyear.ledgerid " & _
                          "WHERE ledgermastyear.year=@year and LedgerMast.ledgerid=@ledgerid and LedgerMast.ledgername=@ledgername and LedgerMast.CompID =@compid"
                    cmdOLEDB = New SqlCommand(sql, cnnOLEDB)
                    cmdOLEDB.Parameters.AddWithValue("@year", CurAcYear)
                    cmdOLEDB.Parameters.AddWithValue("@ledgerid", .Item("LedgerIDCol2", .CurrentRow.Index).Value)
                    cmdOLEDB.Parameters.AddWithValue("@ledgername", Trim(TextEdit24.Text))
                    cmdOLEDB.Parameters.AddWithValue("@compid", MyCompanyID)
                    drOLEDB = cmdOLEDB.ExecuteReader
                    If drOLEDB.HasRows = True Then
                        drOLEDB.Read()
                        If drOLEDB("isdutytax") = True Then
                            DataGridView2.Item("taxpercol", DataGridView2.CurrentRow.Index).Value = drOLEDB("dttax")
                            DataGridView2.Item("taxtypecol", DataGridView2.CurrentRow.Index).Value = drOLEDB("dutytaxtype")
                            ' The branches are the same as in TextEdit24_KeyDown. "Till Previous
                            ' Row" and "Tax Based On Item Rate" come in the other order, but the
                            ' strings are distinct, so the results match.
                            If drOLEDB("calcmethod") = "VAT Rate" Then

                            ElseIf drOLEDB("Calcmethod") = "Additional Duty" Then
                                DataGridView2.Item("amountcol1", DataGridView2.CurrentRow.Index).Value = CDec(Label2.Text) / 100 * DataGridView2.Item("taxpercol", DataGridView2.CurrentRow.Index).Value
                            ElseIf drOLEDB("calcmethod") = "On Total Sales" Then
                                DataGridView2.Item("amountcol1", DataGridView2.CurrentRow.Index).Value = CDec(Label2.Text) / 100 * DataGridView2.Item("taxpercol", DataGridView2.CurrentRow.Index).Value

                            ElseIf drOLEDB("calcmethod") = "Surcharge On Tax" Then

                            ElseIf drOLEDB("calcmethod") = "Till Previous Row" Then
                                DataGridView2.Item("amountcol1", DataGridView2.CurrentRow.Index).Value = GetPreRowAmtTotal(DataGridView2.CurrentRow.Index) / 100 * DataGridView2.Item("taxpercol", DataGridView2.CurrentRow.Index).Value

                            ElseIf drOLEDB("calcmethod") = "Tax Based On Item Rate" Then

                            Else
                                DataGridView2.Item("amountcol1", DataGridView2.CurrentRow.Index).Value = (CDec(Label2.Text) / 100) * DataGridView2.Item("taxpercol", DataGridView2.CurrentRow.Index).Value
                            End If
                            DataGridView2.Item("amountcol1", DataGridView2.CurrentRow.Index).Style.Format = CurBalance.GridMask(2)
                        ElseIf drOLEDB("indirectaffect") = True Then
                            If drOLEDB("indirectaffcalcfrom") = "Sub Total" Then
                                DataGridView2.Item("amountcol1", DataGridView2.CurrentRow.Index).Value = CDec(Label2.Text) / 100 * drOLEDB("indirectaffper")
                            ElseIf drOLEDB("indirectaffcalcfrom") = "Till Previous Row" Then
                                DataGridView2.Item("amountcol1", DataGridView2.CurrentRow.Index).Value = GetPreRowAmtTotal(DataGridView2.CurrentRow.Index) / 100 * drOLEDB("indirectaffper")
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
                    If Not cnnOLEDB Is Nothing Then
                        cnnOLEDB.Dispose()
                    End If
                End Try

                With DataGridView2
                    .CurrentCell = .Item("amountcol1", .CurrentRow.Index)
                End With
                TextEdit25.Properties.Mask.EditMask = CurBalance.TextMask(2)
                LedMastQueryDataGridView.Visible = False
            End With
        End If
    End Sub

    ''' <summary>
    ''' Returns Label2 plus every "Add" amount and minus every "Less" amount in rows 0 to RowIndex -
    ''' 1. RowIndex 0 gives Label2 alone. Rows whose addlesscol is anything else are skipped, and
    ''' the row at RowIndex is never counted.
    ''' </summary>
    Private Function GetPreRowAmtTotal(ByVal RowIndex As Integer) As Decimal
        Dim ledgercnt As Integer
        GetPreRowAmtTotal = CDec(Label2.Text)
        With DataGridView2
            For ledgercnt = 0 To RowIndex - 1
                If .Item("addlesscol", ledgercnt).Value = "Add" Then
                    ' Each counted amount passes through CDec, so an Add or Less row above must
                    ' already hold a numeric amount.
                    GetPreRowAmtTotal = GetPreRowAmtTotal + CDec(.Item("amountcol1", ledgercnt).Value)
                ElseIf .Item("addlesscol", ledgercnt).Value = "Less" Then
                    GetPreRowAmtTotal = GetPreRowAmtTotal - CDec(.Item("amountcol1", ledgercnt).Value)
                End If
            Next
        End With
    End Function

    ''' <summary>
    ''' Accepts the amount for the current row. A value of zero or less, or one Val reads as zero
    ''' such as non-numeric text, is refused with a prompt naming the row's detailscol. An accepted
    ''' value is stored as the raw text.
    ''' </summary>
    Private Sub TextEdit25_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit25.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If Val(TextEdit25.Text) <= 0 Then
                ToolStripStatusLabel1.Text = "Please Type " & DataGridView2.Item("detailscol", DataGridView2.CurrentRow.Index).Value & " Amount..!!"
                Timer1.Enabled = True
                MsgBox("Please Type " & DataGridView2.Item("detailscol", DataGridView2.CurrentRow.Index).Value & " Amount..!!", MsgBoxStyle.Information, "Amount..!?")

                TextEdit25.Text = ""
                TextEdit25.Focus()
            Else
                TextEdit25.Properties.Mask.EditMask = CurBalance.TextMask(2)
                ' The editor's text is written as it stands. Val only gates acceptance, so "12abc"
                ' passes the check as 12 but is stored unchanged.
                DataGridView2.Item("amountcol1", DataGridView2.CurrentRow.Index).Value = TextEdit25.Text
                TotalCalc()
                With DataGridView2
                    ' A row is added only when editing the last row, so the next-row index used
                    ' just below always exists.
                    If .CurrentRow.Index = DataGridView2.RowCount - 1 Then
                        .Rows.Add()
                    End If
                    .CurrentCell = .Item("addlesscol", .CurrentRow.Index + 1)
                End With
                ' Stopping the timer and hiding the status label clear any warning left from a
                ' rejected ledger or amount.
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Cancelling the validation keeps focus in TextEdit25 until it holds a positive amount, so the
    ''' user cannot click away from a zero amount.
    ''' </summary>
    Private Sub TextEdit25_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextEdit25.Validating
        If Val(TextEdit25.Text) <= 0 Then
            e.Cancel = True
            TextEdit25.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Works out the adjustment that brings the net amount in Label1 to a whole number. Fractions
    ''' up to .50 are rounded down and fractions above .50 rounded up. It does nothing while DGVLoad
    ''' is True.
    ''' </summary>
    Private Sub TextEdit17_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit17.GotFocus
        If DGVLoad = False Then
            ' The field is zeroed before TotalCalc runs, so any use TotalCalc makes of it sees 0
            ' when Label1 is produced.
            TextEdit17.Text = 0
            TextEdit17.Properties.Mask.EditMask = CurBalance.TextMask(2)
            Dim NetAmt As Decimal = 0, Diff As Decimal = 0
            TotalCalc()
            ' The net amount is scaled to hundredths, so Mod 100 yields the fractional part. For
            ' example, 1234.30 gives 123430 and Diff 30, hence -0.30; 1234.75 gives Diff 75, hence
            ' +0.25; exactly .50 gives -0.50.
            NetAmt = CDec(Label1.Text) * 100
            Diff = Val(NetAmt Mod 100)
            ' A negative net amount makes Diff negative, which always takes this branch. For
            ' example, -12.30 gives Diff -30 and an adjustment of +0.30, landing on -12.00.
            If Diff <= Val(50) Then
                TextEdit17.Text = Val(Diff / 100) * -1
            ElseIf Diff > Val(50) Then
                TextEdit17.Text = Val(100 - Diff) / 100
            End If
        End If
    End Sub

    ''' <summary>
    ''' Enter or Tab recomputes totals with whatever adjustment is now in the field, then moves on
    ''' to ComboBoxEdit12.
    ''' </summary>
    Private Sub TextEdit17_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit17.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            TotalCalc()
            ComboBoxEdit12.Focus()
        End If
    End Sub

End Class
