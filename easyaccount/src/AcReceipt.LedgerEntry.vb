' Handles the ledger-name box TextEdit1, which edits one row of the receipt grid DataGridView1,
' and the total box TextEdit2. Focusing or typing in TextEdit1 refills the LedMastQuery lookup
' table through TALedMastQuery. The query used depends on the row's Dr/Cr marker, the
' ComboBoxEdit7 value and whether any search text was typed. Return or Tab takes the selected
' lookup row, rejects a ledger already used on another ledger row, copies its tax settings from
' the database and writes its current balance into the row beneath. Ledger rows and balance rows
' alternate, so every write to Index + 1 relies on that pairing.
Imports System.ComponentModel
Imports System.Threading
Imports System.Data.SqlClient
Imports System.Configuration
Partial Public Class AcReceipt
    Inherits System.Windows.Forms.Form

    Private Sub TextEdit1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit1.GotFocus
        LedMastQueryDataGridView.Visible = True
        ' TransType, IsSalesOrPurchase and TransTypeGen keep these defaults (False, False, empty)
        ' when DrCrCol holds none of Cr, By, Dr or To. In that case the query checks below receive
        ' an empty TransTypeGen.
        Dim TransType As Boolean = False
        Dim IsSalesOrPurchase As Boolean = False
       

        Dim TransTypeGen As String = "" 'whether sales or purchase

        ' Cr and By count as the credit side, and Dr and To as the debit side. TransType is True
        ' only for the debit side and IsSalesOrPurchase only for the credit side, so the two flags
        ' are opposites whenever a marker matches.
        If (DataGridView1.Item("DrCrCol", DataGridView1.CurrentRow.Index).Value = "Cr" Or DataGridView1.Item("DrCrCol", DataGridView1.CurrentRow.Index).Value = "By") Then
            TransType = False 'for cr or by

            IsSalesOrPurchase = True

            TransTypeGen = "Credit"

        ElseIf (DataGridView1.Item("DrCrCol", DataGridView1.CurrentRow.Index).Value = "Dr" Or DataGridView1.Item("DrCrCol", DataGridView1.CurrentRow.Index).Value = "To") Then
            TransType = True 'for dr or to

            IsSalesOrPurchase = False

            TransTypeGen = "Debit"

        End If


        ' A blank box loads the list through the plain query methods. Any text switches to the
        ' Like variants, which take TextEdit1.Text as an extra argument.
        If Trim(TextEdit1.Text) = "" Then
            Try
                Dim InSubGrpQueryFound As Boolean = False
                Dim InGrpQueryFound As Boolean = False
                ' The In branch wins whenever IsInQueryFound is true, so IsExQueryFound is checked
                ' only when it is false. If neither check passes, or both flags come back False,
                ' no fill runs and LedMastQuery keeps whatever the previous fill left in it.
                If IsInQueryFound("Receipt", ComboBoxEdit7.Text) = True Then
                    InSubGrpQueryFound = GetInSubGrpQuery(TransTypeGen, "Receipt", ComboBoxEdit7.Text)
                    InGrpQueryFound = GetInGrpQuery(TransTypeGen, "Receipt", ComboBoxEdit7.Text)

                    ' The two flags pick one of three fills: both true uses InGrpSubGrp, only the
                    ' sub-group flag uses InSubGrp, and only the group flag uses InGrp. The In
                    ' methods take an extra True argument that the Not methods below do not.
                    If InSubGrpQueryFound = True And InGrpQueryFound = True Then
                        Me.TALedMastQuery.InGrpSubGrp(Me.EasyaccountDataSet1.LedMastQuery, MyCompanyID, CurAcYear, True, TransType, ComboBoxEdit7.Text, "Receipt", IsSalesOrPurchase)
                    ElseIf InSubGrpQueryFound = True And InGrpQueryFound = False Then
                        Me.TALedMastQuery.InSubGrp(Me.EasyaccountDataSet1.LedMastQuery, MyCompanyID, CurAcYear, True, TransType, ComboBoxEdit7.Text, "Receipt", IsSalesOrPurchase)
                    ElseIf InSubGrpQueryFound = False And InGrpQueryFound = True Then
                        Me.TALedMastQuery.InGrp(Me.EasyaccountDataSet1.LedMastQuery, MyCompanyID, CurAcYear, True, TransType, ComboBoxEdit7.Text, "Receipt", IsSalesOrPurchase)
                    End If
                ElseIf IsExQueryFound("Receipt", ComboBoxEdit7.Text) = True Then
                    ' Unlike the In checks, the Ex checks are not given the ComboBoxEdit7 value.
                    InSubGrpQueryFound = GetExSubGrpQuery(TransTypeGen, "Receipt")
                    InGrpQueryFound = GetExGrpQuery(TransTypeGen, "Receipt")

                    If InSubGrpQueryFound = True And InGrpQueryFound = True Then
                        Me.TALedMastQuery.NotGrpSubGrp(Me.EasyaccountDataSet1.LedMastQuery, MyCompanyID, CurAcYear, TransType, ComboBoxEdit7.Text, "Receipt", IsSalesOrPurchase)


                    ElseIf InSubGrpQueryFound = True And InGrpQueryFound = False Then
                        Me.TALedMastQuery.NotSubGrp(Me.EasyaccountDataSet1.LedMastQuery, MyCompanyID, CurAcYear, TransType, ComboBoxEdit7.Text, "Receipt", IsSalesOrPurchase)

                    ElseIf InSubGrpQueryFound = False And InGrpQueryFound = True Then
                        Me.TALedMastQuery.NotGrp(Me.EasyaccountDataSet1.LedMastQuery, MyCompanyID, CurAcYear, TransType, ComboBoxEdit7.Text, "Receipt", IsSalesOrPurchase)


                    End If
                End If
            Catch ex As Exception
                ' A failed fill shows the exception text and leaves the lookup table as it was.
                MessageBox.Show(ex.Message)
            End Try
        Else
            ' This is the same decision tree as the blank case, with each fill swapped for its
            ' Like counterpart.
            Try
                Dim InSubGrpQueryFound As Boolean = False
                Dim InGrpQueryFound As Boolean = False
                If IsInQueryFound("Receipt", ComboBoxEdit7.Text) = True Then
                    InSubGrpQueryFound = GetInSubGrpQuery(TransTypeGen, "Receipt", ComboBoxEdit7.Text)
                    InGrpQueryFound = GetInGrpQuery(TransTypeGen, "Receipt", ComboBoxEdit7.Text)

                    If InSubGrpQueryFound = True And InGrpQueryFound = True Then
                        Me.TALedMastQuery.InGrpSubGrpLike(Me.EasyaccountDataSet1.LedMastQuery, MyCompanyID, CurAcYear, TextEdit1.Text, True, TransType, ComboBoxEdit7.Text, "Receipt", IsSalesOrPurchase)

                    ElseIf InSubGrpQueryFound = True And InGrpQueryFound = False Then
                        Me.TALedMastQuery.InSubGrpLike(Me.EasyaccountDataSet1.LedMastQuery, MyCompanyID, CurAcYear, TextEdit1.Text, True, TransType, ComboBoxEdit7.Text, "Receipt", IsSalesOrPurchase)

                    ElseIf InSubGrpQueryFound = False And InGrpQueryFound = True Then
                        Me.TALedMastQuery.InGrpLike(Me.EasyaccountDataSet1.LedMastQuery, MyCompanyID, CurAcYear, TextEdit1.Text, True, TransType, ComboBoxEdit7.Text, "Receipt", IsSalesOrPurchase)
                    End If
                ElseIf IsExQueryFound("Receipt", ComboBoxEdit7.Text) = True Then
                    InSubGrpQueryFound = GetExSubGrpQuery(TransTypeGen, "Receipt")
                    InGrpQueryFound = GetExGrpQuery(TransTypeGen, "Receipt")

                    If InSubGrpQueryFound = True And InGrpQueryFound = True Then
                        Me.TALedMastQuery.NotGrpSubGrpLike(Me.EasyaccountDataSet1.LedMastQuery, MyCompanyID, CurAcYear, TextEdit1.Text, TransType, ComboBoxEdit7.Text, "Receipt", IsSalesOrPurchase)


                    ElseIf InSubGrpQueryFound = True And InGrpQueryFound = False Then
                        Me.TALedMastQuery.NotSubGrpLike(Me.EasyaccountDataSet1.LedMastQuery, MyCompanyID, CurAcYear, TextEdit1.Text, TransType, ComboBoxEdit7.Text, "Receipt", IsSalesOrPurchase)

                    ElseIf InSubGrpQueryFound = False And InGrpQueryFound = True Then
                        Me.TALedMastQuery.NotGrpLike(Me.EasyaccountDataSet1.LedMastQuery, MyCompanyID, CurAcYear, TextEdit1.Text, TransType, ComboBoxEdit7.Text, "Receipt", IsSalesOrPurchase)


                    End If
                End If
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Return or Tab commits a pick and needs the lookup grid to have a current row. It fills the
    ''' current ledger row and the row directly beneath it in this order: name, duplicate check, tax
    ''' fields, ledger id, balance, debit/credit amount, details, and finally it moves the current
    ''' cell.
    ''' </summary>
    Private Sub TextEdit1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit1.KeyDown

        Dim dgvICounter As Integer = 0
        Dim LedBalance As Decimal = 0
        Dim drcr As String = ""

        If e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down Then
            ' Up or Down moves focus to the lookup grid only when it has rows.
            If LedMastQueryDataGridView.RowCount > 0 Then
                LedMastQueryDataGridView.Focus()
            Else
                TextEdit1.Focus()
            End If
        End If
        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.Tab Then
            If LedMastQueryDataGridView.RowCount > 0 Then

                With LedMastQueryDataGridView
                    ' The trimmed name from the lookup grid's current row is written to column 1
                    ' of the receipt row before the duplicate check, so a rejected pick has to
                    ' clear that cell again.
                    TextEdit1.Text = Trim(.Item("QLedgerName", .CurrentRow.Index).Value)
                    DataGridView1.Item(1, DataGridView1.CurrentRow.Index).Value = TextEdit1.Text
                    ' Only ledger rows are checked for a repeated name. They sit at even grid
                    ' indices (0, 2, 4, …), and the odd row under each one holds that ledger's
                    ' balance details. The check runs for every current row, the first row
                    ' included.
                    If DataGridView1.CurrentRow.Index >= 0 Then
                        ' dgvICounter is an Integer, so this loop covers every row.
                        For dgvICounter = 0 To DataGridView1.RowCount - 1 Step 1
                            ' Odd rows are skipped, and the current row is excluded by index so a
                            ' row never matches itself. Example: with rows 0 to 5 and the current
                            ' row at 2, only rows 0 and 4 are compared.
                            If dgvICounter Mod 2 = 0 Then
                                If DataGridView1.CurrentRow.Index <> DataGridView1.Item(1, dgvICounter).RowIndex Then
                                    If DataGridView1.Item(1, dgvICounter).Value = DataGridView1.Item(1, DataGridView1.CurrentRow.Index).Value Then
                                        ' On a repeat, the status label, timer, error icon and
                                        ' message box all report it. Then the cell and box are
                                        ' emptied, and the handler stops before any tax or balance
                                        ' data is written.
                                        ToolStripStatusLabel1.Text = "Already Selected this LEDGER NAME..! Not able to Select Same Again..!!"
                                        Timer1.Enabled = True
                                        ErrorProvider1.SetError(TextEdit1, "Already Selected this LEDGER NAME..! Not able to Select Same Again..!!")
                                        MessageBox.Show("Already Selected this LEDGER NAME..! Not able to Select Same Again..!!", "WRONG  SELECTION..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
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
                        Dim strMyConnect As String
                        ' The connection string is read from the MyConnectionString app setting on
                        ' every pick. Using closes the connection even when the lookup throws.
                        strMyConnect = ConfigurationManager.AppSettings("MyConnectionString")
                        Using SqlConnection1 As New SqlClient.SqlConnection(
                            (strMyConnect))
                            SqlConnection1.Open()

                            Dim strCommand As String
                            ' The ledger must match on id, trimmed name and company, and must have
                            ' a ledgermastyear entry for the current year. A ledger that fails any
                            ' of these takes the zero-tax path.
                            strCommand = "SELECT LedgerMast.DutyTaxType, LedgerMast.IsDutyTax, LedgerMast.DTTax, LedgerMast.CalcMethod FROM LedgerMast INNER JOIN ledgermastyear ON ledgermast.ledgerid=ledgermastyear.ledgerid WHERE ledgermastyear.year=@Year and LedgerMast.ledgerid=@LedgerID and LedgerMast.ledgername=@LedgerName and LedgerMast.CompID =@CompID"

                            Dim dataSqlCmd = New SqlCommand(strCommand, SqlConnection1)
                            dataSqlCmd.Parameters.AddWithValue("@Year", CStr(CurAcYear))
                            dataSqlCmd.Parameters.AddWithValue("@LedgerID", .Item("QLedgerID", .CurrentRow.Index).Value)
                            dataSqlCmd.Parameters.AddWithValue("@LedgerName", Trim(TextEdit1.Text))
                            dataSqlCmd.Parameters.AddWithValue("@CompID", MyCompanyID)

                            Dim SqlDR As SqlDataReader
                            SqlDR = dataSqlCmd.ExecuteReader()
                            If SqlDR.HasRows = True Then
                                ' Only the first matching row is read.
                                SqlDR.Read()


                                ' For a duty/tax ledger, its DTTax rate goes into taxpercol and
                                ' its DutyTaxType into taxtypecol.
                                If SqlDR.Item("isdutytax") = True Then
                                    DataGridView1.Item("taxpercol", DataGridView1.CurrentRow.Index).Value = SqlDR("dttax")
                                    DataGridView1.Item("taxtypecol", DataGridView1.CurrentRow.Index).Value = SqlDR.Item("dutytaxtype")
                                    If SqlDR.Item("calcmethod") = "VAT Rate" Then

                                    ElseIf SqlDR.Item("Calcmethod") = "Additional Duty" Then

                                    ElseIf SqlDR.Item("calcmethod") = "On Total Sales" Then

                                    ElseIf SqlDR.Item("calcmethod") = "Surcharge On Tax" Then

                                    ElseIf SqlDR.Item("calcmethod") = "Tax Based On Item Rate" Then
                                    Else

                                    End If
                                Else
                                    ' A non-tax ledger gets a zero rate and an empty type, the
                                    ' same values used when no row matches.
                                    DataGridView1.Item("taxpercol", DataGridView1.CurrentRow.Index).Value = "0.00"
                                    DataGridView1.Item("taxtypecol", DataGridView1.CurrentRow.Index).Value = ""
                                End If
                            Else
                                DataGridView1.Item("taxpercol", DataGridView1.CurrentRow.Index).Value = "0.00"
                                DataGridView1.Item("taxtypecol", DataGridView1.CurrentRow.Index).Value = ""
                            End If

                        End Using
                    Catch exp As Exception
                        ' Any error in the tax lookup shows a message and then leaves the
                        ' handler. None of the steps after this one run for the row.
                        MsgBox(Err.Description + " - " + CStr(Err.Number))
                        Exit Sub
                    End Try
                    ' LedgerIDCol takes the id from the lookup row itself, not a value found by
                    ' name.
                    DataGridView1.Item("LedgerIDCol", DataGridView1.CurrentRow.Index).Value = .Item("QLedgerID", .CurrentRow.Index).Value
                    ' ShowBalOnEntryDate picks the balance date: the voucher date from DateEdit1,
                    ' or CSToDate otherwise. Each pair CurLedBalance yields overwrites the
                    ' previous one, so the last pair wins. If it yields none, the balance stays 0
                    ' and drcr stays empty.
                    If ShowBalOnEntryDate = True Then
                        For Each item2 In CurBalance.CurLedBalance(.Item("QLedgerID", .CurrentRow.Index).Value, DateEdit1.DateTime, CurAcYear)
                            ' Key is the amount and Value the Dr/Cr text. Formatting the amount
                            ' and storing it back into a Decimal rounds it to the configured
                            ' decimals: with a two-decimal format, 1234.567 becomes 1234.57.
                            LedBalance = Format(item2.Key, CSGenDecNos)
                            drcr = item2.Value
                        Next
                    Else
                        For Each item2 In CurBalance.CurLedBalance(.Item("QLedgerID", .CurrentRow.Index).Value, CSToDate, CurAcYear)
                            LedBalance = Format(item2.Key, CSGenDecNos)
                            drcr = item2.Value
                        Next

                    End If


                    ' The balance text goes into the row below the ledger row, and that row must
                    ' already exist to receive it.
                    DataGridView1.Item("Detailscol", DataGridView1.CurrentRow.Index + 1).Value = "Cur Bal : " & Format(LedBalance, CSGenDecNos) & " " & drcr

                    ' curamt and CurDrCr keep the amount and side as separate values beside the
                    ' display text in Detailscol.
                    DataGridView1.Item("curamt", DataGridView1.CurrentRow.Index + 1).Value = Format(LedBalance, CSGenDecNos)
                    DataGridView1.Item("CurDrCr", DataGridView1.CurrentRow.Index + 1).Value = drcr


                    DataGridView1.Item("detailscol", DataGridView1.CurrentRow.Index + 1).Style.ForeColor = Color.DarkMagenta

                    ' Columns 2 and 3 are the debit and credit amounts, which is how
                    ' TextEdit2_GotFocus sums them. An amount on the wrong side is moved to match
                    ' the row's marker: a DrTo row with 500 in column 3 ends with 500 in column 2
                    ' and column 3 blank.
                    If DataGridView1.Item(0, DataGridView1.CurrentRow.Index).Value = CompSetModule.DrTo Then
                        ' AndAlso keeps CDec from running on a blank cell, and CStr turns an empty
                        ' cell into an empty string first. Blank, zero or negative amounts stay
                        ' where they are.
                        If Trim(CStr(DataGridView1.Item(3, DataGridView1.CurrentRow.Index).Value)) <> "" AndAlso CDec(DataGridView1.Item(3, DataGridView1.CurrentRow.Index).Value) > 0 Then
                            DataGridView1.Item(2, DataGridView1.CurrentRow.Index).Value = DataGridView1.Item(3, DataGridView1.CurrentRow.Index).Value
                            DataGridView1.Item(3, DataGridView1.CurrentRow.Index).Value = ""

                        End If
                    ElseIf DataGridView1.Item(0, DataGridView1.CurrentRow.Index).Value = CompSetModule.CrBy Then
                        If Trim(CStr(DataGridView1.Item(2, DataGridView1.CurrentRow.Index).Value)) <> "" AndAlso CDec(DataGridView1.Item(2, DataGridView1.CurrentRow.Index).Value) > 0 Then
                            DataGridView1.Item(3, DataGridView1.CurrentRow.Index).Value = DataGridView1.Item(2, DataGridView1.CurrentRow.Index).Value
                            DataGridView1.Item(2, DataGridView1.CurrentRow.Index).Value = ""

                        End If
                    End If

                End With

                ' DetailsCol of the ledger row repeats the chosen name; the balance row below uses
                ' the same column for its balance text.
                DataGridView1.Item("DetailsCol", DataGridView1.CurrentRow.Index).Value = TextEdit1.Text

               
                With DataGridView1
                    If DataGridView1.Item(0, .CurrentRow.Index).Value = CompSetModule.DrTo Then

                        ' The move is relative to the current cell. From column 1, a DrTo row
                        ' lands on the debit column 2 and a CrBy row skips to the credit column 3.
                        ' Any other marker leaves the cell where it is.
                        .CurrentCell = DataGridView1.Item(.CurrentCell.ColumnIndex + 1, DataGridView1.CurrentRow.Index)

                    ElseIf DataGridView1.Item(0, .CurrentRow.Index).Value = CompSetModule.CrBy Then

                        .CurrentCell = DataGridView1.Item(.CurrentCell.ColumnIndex + 2, DataGridView1.CurrentRow.Index)

                    End If

                End With
                ' A completed pick hides the lookup and clears the warnings that an earlier
                ' rejected pick may have raised.
                LedMastQueryDataGridView.Visible = False
                Timer1.Enabled = False
                ErrorProvider1.Clear()
                ToolStripStatusLabel1.Visible = False
            Else
                ' An empty lookup means the text matched no ledger. The box keeps its text and
                ' focus so the user can correct it.
                ToolStripStatusLabel1.Text = "Please Select LEDGER NAME..!!"
                Timer1.Enabled = True
                ErrorProvider1.SetError(TextEdit1, "Please Select LEDGER NAME..!!")

                MessageBox.Show("Please Select LEDGER NAME..!!", "LEDGER NAME..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                TextEdit1.Focus()
            End If
        End If
    End Sub

    Private Sub TextEdit1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit1.KeyPress

        ' The character passed on is whatever CurBalance.TCase returns for the typed key and the
        ' text already in the box.
        e.KeyChar = CurBalance.TCase(e.KeyChar, TextEdit1.Text)
    End Sub

    ''' <summary>
    ''' This repeats the GotFocus selection on every edit, so the lookup follows each keystroke.
    ''' Keep the two handlers in step whenever the query choice changes.
    ''' </summary>
    Private Sub TextEdit1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit1.TextChanged
        LedMastQueryDataGridView.Visible = True
        Dim TransType As Boolean = False
        Dim IsSalesOrPurchase As Boolean = False


        Dim TransTypeGen As String = "" 'whether sales or purchase

        If (DataGridView1.Item("DrCrCol", DataGridView1.CurrentRow.Index).Value = "Cr" Or DataGridView1.Item("DrCrCol", DataGridView1.CurrentRow.Index).Value = "By") Then
            TransType = False 'for cr or by

            IsSalesOrPurchase = True

            TransTypeGen = "Credit"

        ElseIf (DataGridView1.Item("DrCrCol", DataGridView1.CurrentRow.Index).Value = "Dr" Or DataGridView1.Item("DrCrCol", DataGridView1.CurrentRow.Index).Value = "To") Then
            TransType = True 'for dr or to

            IsSalesOrPurchase = False

            TransTypeGen = "Debit"

        End If


        If Trim(TextEdit1.Text) = "" Then
            Try
                Dim InSubGrpQueryFound As Boolean = False
                Dim InGrpQueryFound As Boolean = False
                If IsInQueryFound("Receipt", ComboBoxEdit7.Text) = True Then
                    InSubGrpQueryFound = GetInSubGrpQuery(TransTypeGen, "Receipt", ComboBoxEdit7.Text)
                    InGrpQueryFound = GetInGrpQuery(TransTypeGen, "Receipt", ComboBoxEdit7.Text)

                    If InSubGrpQueryFound = True And InGrpQueryFound = True Then
                        Me.TALedMastQuery.InGrpSubGrp(Me.EasyaccountDataSet1.LedMastQuery, MyCompanyID, CurAcYear, True, TransType, ComboBoxEdit7.Text, "Receipt", IsSalesOrPurchase)
                    ElseIf InSubGrpQueryFound = True And InGrpQueryFound = False Then
                        Me.TALedMastQuery.InSubGrp(Me.EasyaccountDataSet1.LedMastQuery, MyCompanyID, CurAcYear, True, TransType, ComboBoxEdit7.Text, "Receipt", IsSalesOrPurchase)
                    ElseIf InSubGrpQueryFound = False And InGrpQueryFound = True Then
                        Me.TALedMastQuery.InGrp(Me.EasyaccountDataSet1.LedMastQuery, MyCompanyID, CurAcYear, True, TransType, ComboBoxEdit7.Text, "Receipt", IsSalesOrPurchase)
                    End If
                ElseIf IsExQueryFound("Receipt", ComboBoxEdit7.Text) = True Then
                    InSubGrpQueryFound = GetExSubGrpQuery(TransTypeGen, "Receipt")
                    InGrpQueryFound = GetExGrpQuery(TransTypeGen, "Receipt")

                    If InSubGrpQueryFound = True And InGrpQueryFound = True Then
                        Me.TALedMastQuery.NotGrpSubGrp(Me.EasyaccountDataSet1.LedMastQuery, MyCompanyID, CurAcYear, TransType, ComboBoxEdit7.Text, "Receipt", IsSalesOrPurchase)


                    ElseIf InSubGrpQueryFound = True And InGrpQueryFound = False Then
                        Me.TALedMastQuery.NotSubGrp(Me.EasyaccountDataSet1.LedMastQuery, MyCompanyID, CurAcYear, TransType, ComboBoxEdit7.Text, "Receipt", IsSalesOrPurchase)

                    ElseIf InSubGrpQueryFound = False And InGrpQueryFound = True Then
                        Me.TALedMastQuery.NotGrp(Me.EasyaccountDataSet1.LedMastQuery, MyCompanyID, CurAcYear, TransType, ComboBoxEdit7.Text, "Receipt", IsSalesOrPurchase)


                    End If
                End If
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        Else
            Try
                Dim InSubGrpQueryFound As Boolean = False
                Dim InGrpQueryFound As Boolean = False
                ' The In and Ex checks run again on every keystroke before the single fill, so a
                ' change in ComboBoxEdit7 or the row marker takes effect on the next character.
                If IsInQueryFound("Receipt", ComboBoxEdit7.Text) = True Then
                    InSubGrpQueryFound = GetInSubGrpQuery(TransTypeGen, "Receipt", ComboBoxEdit7.Text)
                    InGrpQueryFound = GetInGrpQuery(TransTypeGen, "Receipt", ComboBoxEdit7.Text)

                    If InSubGrpQueryFound = True And InGrpQueryFound = True Then
                        Me.TALedMastQuery.InGrpSubGrpLike(Me.EasyaccountDataSet1.LedMastQuery, MyCompanyID, CurAcYear, TextEdit1.Text, True, TransType, ComboBoxEdit7.Text, "Receipt", IsSalesOrPurchase)

                    ElseIf InSubGrpQueryFound = True And InGrpQueryFound = False Then
                        Me.TALedMastQuery.InSubGrpLike(Me.EasyaccountDataSet1.LedMastQuery, MyCompanyID, CurAcYear, TextEdit1.Text, True, TransType, ComboBoxEdit7.Text, "Receipt", IsSalesOrPurchase)

                    ElseIf InSubGrpQueryFound = False And InGrpQueryFound = True Then
                        Me.TALedMastQuery.InGrpLike(Me.EasyaccountDataSet1.LedMastQuery, MyCompanyID, CurAcYear, TextEdit1.Text, True, TransType, ComboBoxEdit7.Text, "Receipt", IsSalesOrPurchase)
                    End If
                ElseIf IsExQueryFound("Receipt", ComboBoxEdit7.Text) = True Then
                    InSubGrpQueryFound = GetExSubGrpQuery(TransTypeGen, "Receipt")
                    InGrpQueryFound = GetExGrpQuery(TransTypeGen, "Receipt")

                    If InSubGrpQueryFound = True And InGrpQueryFound = True Then
                        Me.TALedMastQuery.NotGrpSubGrpLike(Me.EasyaccountDataSet1.LedMastQuery, MyCompanyID, CurAcYear, TextEdit1.Text, TransType, ComboBoxEdit7.Text, "Receipt", IsSalesOrPurchase)


                    ElseIf InSubGrpQueryFound = True And InGrpQueryFound = False Then
                        Me.TALedMastQuery.NotSubGrpLike(Me.EasyaccountDataSet1.LedMastQuery, MyCompanyID, CurAcYear, TextEdit1.Text, TransType, ComboBoxEdit7.Text, "Receipt", IsSalesOrPurchase)

                    ElseIf InSubGrpQueryFound = False And InGrpQueryFound = True Then
                        Me.TALedMastQuery.NotGrpLike(Me.EasyaccountDataSet1.LedMastQuery, MyCompanyID, CurAcYear, TextEdit1.Text, TransType, ComboBoxEdit7.Text, "Receipt", IsSalesOrPurchase)


                    End If
                End If
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        End If
    End Sub

    Private Sub TextEdit1_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextEdit1.Validating
        ' A blank ledger box, or a name that matches no ledger, cancels leaving the field.
        If LedMastQueryDataGridView.RowCount <= 0 Or Trim(TextEdit1.Text) = "" Then
            ' Cancelling keeps focus in TextEdit1. Or evaluates both tests, and either one alone
            ' blocks leaving.
            e.Cancel = True
            TextEdit1.Focus()
        End If
    End Sub

    Private Sub TextEdit2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit2.GotFocus
        ' With On Error Resume Next, a cell that cannot be added, such as one holding an empty
        ' string, skips its addition and the totals carry on.
        On Error Resume Next
        Dim dgvICounter As Integer = 0
        ' TotDbAmt and TotCrAmt are form fields reset here, so each focus rebuilds them from every
        ' grid row, balance rows included.
        TotDbAmt = 0
        TotCrAmt = 0
        For dgvICounter = 0 To DataGridView1.RowCount - 1
            TotDbAmt = TotDbAmt + DataGridView1.Item(2, dgvICounter).Value
        Next
        For dgvICounter = 0 To DataGridView1.RowCount - 1
            TotCrAmt = TotCrAmt + DataGridView1.Item(3, dgvICounter).Value
        Next
        ' Only a credit surplus is shown: credits of 1500 and debits of 1000 put 500 in TextEdit2.
        ' Equal totals or a debit surplus leave its text as it was.
        If TotCrAmt > TotDbAmt Then
            TextEdit2.Text = Format(TotCrAmt - TotDbAmt, CSGenDecNos)
        End If

    End Sub

End Class
