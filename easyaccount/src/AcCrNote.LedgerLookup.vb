' Drives the ledger-name lookup for the credit-note entry grid and fills the picked ledger's tax
' settings and current balance into that grid. Getting focus or typing in TextEdit1 reloads
' LedMastQuery from the current row's Dr/Cr side and the voucher setting in ComboBoxEdit5.
' Pressing Enter or Tab takes the highlighted lookup row and checks for a repeated ledger. It then
' copies the ledger's name, ID, tax rate and tax type into the current row, and writes its balance
' into the row below. Validating keeps focus in TextEdit1 until a match exists, and TextEdit2's
' focus handler derives the credit-minus-debit figure from the grid's amount columns.
#Region "Referenced NameSpace"
Imports DevExpress.XtraEditors
Imports System.Data.SqlClient
Imports System.Configuration
Imports easyGen

#End Region

Partial Public Class AcCrNote
    Inherits System.Windows.Forms.Form

#Region "LEDGER NAME AUTOFILLED & AUTOCOMPLETE FILTER"

    ''' <summary>
    ''' Fills the lookup grid when TextEdit1 gains focus, so a list is ready before any typing.
    ''' Empty text loads the full allowed list, and non-empty text loads the matching "Like" list.
    ''' </summary>
    Private Sub TextEdit1_GotFocus(sender As Object, e As System.EventArgs) Handles TextEdit1.GotFocus
        LedMastQueryDataGridView.Visible = True
        ' Column 0 of the current row picks the side. "Cr"/"By" gives CrDr True, AcCrBy False and
        ' CrDrFind "Credit", while "Dr"/"To" gives the reverse with "Debit". Any other value
        ' leaves both flags False and CrDrFind empty.
        Dim AcCrBy As Boolean = False
        Dim CrDr As Boolean = False
        Dim CrDrFind As String = ""
        If DataGridView1.Item(0, DataGridView1.CurrentRow.Index).Value = "Cr" Or DataGridView1.Item(0, DataGridView1.CurrentRow.Index).Value = "By" Then
            AcCrBy = False
            CrDr = True
            CrDrFind = "Credit"
        ElseIf DataGridView1.Item(0, DataGridView1.CurrentRow.Index).Value = "Dr" Or DataGridView1.Item(0, DataGridView1.CurrentRow.Index).Value = "To" Then
            AcCrBy = True
            CrDr = False
            CrDrFind = "Debit"

        End If
        If Trim(TextEdit1.Text) = "" Then

            Try
                Dim IsSubGrp As Boolean = False
                Dim IsNS As Boolean = False

                ' The inclusion setting is tested first. The exclusion setting is consulted only
                ' when no inclusion entry exists for "Credit Note" and the ComboBoxEdit5 text.
                If GeneralSetting.IsInQueryFound("Credit Note", ComboBoxEdit5.Text) = True Then
                    IsSubGrp = GeneralSetting.GetInSubGrpQuery(CrDrFind, "Credit Note", ComboBoxEdit5.Text)
                    IsNS = GeneralSetting.GetInGrpQuery(CrDrFind, "Credit Note", ComboBoxEdit5.Text)

                    ' When IsSubGrp and IsNS are both False, none of the three queries runs and
                    ' LedMastQuery keeps whatever rows it held before.
                    If IsSubGrp = True And IsNS = True Then
                        Me.TALedMastQuery.InGrpSubGrp(Me.EasyaccountDataSet1.LedMastQuery, MyCompanyID, CurAcYear, True, AcCrBy, ComboBoxEdit5.Text, "Credit Note", CrDr)
                    ElseIf IsSubGrp = True And IsNS = False Then
                        Me.TALedMastQuery.InSubGrp(Me.EasyaccountDataSet1.LedMastQuery, MyCompanyID, CurAcYear, True, AcCrBy, ComboBoxEdit5.Text, "Credit Note", CrDr)
                    ElseIf IsSubGrp = False And IsNS = True Then
                        Me.TALedMastQuery.InGrp(Me.EasyaccountDataSet1.LedMastQuery, MyCompanyID, CurAcYear, True, AcCrBy, ComboBoxEdit5.Text, "Credit Note", CrDr)
                    End If

                ElseIf GeneralSetting.IsExQueryFound("Credit Note", ComboBoxEdit5.Text) = True Then
                    ' Unlike the inclusion lookups, the exclusion lookups take only the side and
                    ' the voucher type, not the ComboBoxEdit5 text.
                    IsSubGrp = GeneralSetting.GetExSubGrpQuery(CrDrFind, "Credit Note")
                    IsNS = GeneralSetting.GetExGrpQuery(CrDrFind, "Credit Note")

                    If IsSubGrp = True And IsNS = True Then
                        ' The exclusion ("Not") adapter methods take one argument fewer than the
                        ' inclusion ones: they omit the literal True passed after CurAcYear.
                        Me.TALedMastQuery.NotGrpSubGrp(Me.EasyaccountDataSet1.LedMastQuery, MyCompanyID, CurAcYear, AcCrBy, ComboBoxEdit5.Text, "Credit Note", CrDr)
                    ElseIf IsSubGrp = True And IsNS = False Then
                        Me.TALedMastQuery.NotSubGrp(Me.EasyaccountDataSet1.LedMastQuery, MyCompanyID, CurAcYear, AcCrBy, ComboBoxEdit5.Text, "Credit Note", CrDr)
                    ElseIf IsSubGrp = False And IsNS = True Then
                        Me.TALedMastQuery.NotGrp(Me.EasyaccountDataSet1.LedMastQuery, MyCompanyID, CurAcYear, AcCrBy, ComboBoxEdit5.Text, "Credit Note", CrDr)
                    End If
                End If

            Catch ex As Exception
                ' A failing adapter fill shows only the exception text and leaves the lookup grid
                ' visible with its previous contents.
                MessageBox.Show(ex.Message)
            End Try
        Else
            Try
                Dim IsSubGrp As Boolean = False
                Dim IsNS As Boolean = False

                If GeneralSetting.IsInQueryFound("Credit Note", ComboBoxEdit5.Text) = True Then
                    IsSubGrp = GeneralSetting.GetInSubGrpQuery(CrDrFind, "Credit Note", ComboBoxEdit5.Text)
                    IsNS = GeneralSetting.GetInGrpQuery(CrDrFind, "Credit Note", ComboBoxEdit5.Text)


                    If IsSubGrp = True And IsNS = True Then
                        ' The "Like" variants insert TextEdit1.Text after CurAcYear as the filter.
                        ' Otherwise the branch choice mirrors the empty-text case above.
                        Me.TALedMastQuery.InGrpSubGrpLike(Me.EasyaccountDataSet1.LedMastQuery, MyCompanyID, CurAcYear, TextEdit1.Text, True, AcCrBy, ComboBoxEdit5.Text, "Credit Note", CrDr)
                    ElseIf IsSubGrp = True And IsNS = False Then
                        Me.TALedMastQuery.InSubGrpLike(Me.EasyaccountDataSet1.LedMastQuery, MyCompanyID, CurAcYear, TextEdit1.Text, True, AcCrBy, ComboBoxEdit5.Text, "Credit Note", CrDr)
                    ElseIf IsSubGrp = False And IsNS = True Then
                        Me.TALedMastQuery.InGrpLike(Me.EasyaccountDataSet1.LedMastQuery, MyCompanyID, CurAcYear, TextEdit1.Text, True, AcCrBy, ComboBoxEdit5.Text, "Credit Note", CrDr)
                    End If

                ElseIf GeneralSetting.IsExQueryFound("Credit Note", ComboBoxEdit5.Text) = True Then
                    IsSubGrp = GeneralSetting.GetExSubGrpQuery(CrDrFind, "Credit Note")
                    IsNS = GeneralSetting.GetExGrpQuery(CrDrFind, "Credit Note")

                    If IsSubGrp = True And IsNS = True Then
                        Me.TALedMastQuery.NotGrpSubGrpLike(Me.EasyaccountDataSet1.LedMastQuery, MyCompanyID, CurAcYear, TextEdit1.Text, AcCrBy, ComboBoxEdit5.Text, "Credit Note", CrDr)
                    ElseIf IsSubGrp = True And IsNS = False Then
                        Me.TALedMastQuery.NotSubGrpLike(Me.EasyaccountDataSet1.LedMastQuery, MyCompanyID, CurAcYear, TextEdit1.Text, AcCrBy, ComboBoxEdit5.Text, "Credit Note", CrDr)
                    ElseIf IsSubGrp = False And IsNS = True Then
                        Me.TALedMastQuery.NotGrpLike(Me.EasyaccountDataSet1.LedMastQuery, MyCompanyID, CurAcYear, TextEdit1.Text, AcCrBy, ComboBoxEdit5.Text, "Credit Note", CrDr)
                    End If
                End If

            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        End If

    End Sub

    ''' <summary>
    ''' Handles keyboard navigation out of TextEdit1 and commits the highlighted ledger to the
    ''' current entry row on Enter or Tab.
    ''' </summary>
    Private Sub TextEdit1_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles TextEdit1.KeyDown

        Dim I As Integer = 0
        Dim dec As Decimal = 0.0
        Dim DrCr As String = ""

        ' Up or Down moves focus into the lookup list only when it has rows. Otherwise focus stays
        ' in TextEdit1.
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
                    ' The trimmed name from the lookup row's QLedgerName cell becomes both the
                    ' editor text and column 1 of the current entry row.
                    TextEdit1.Text = Trim(.Item("QLedgerName", .CurrentRow.Index).Value)
                    DataGridView1.Item(1, DataGridView1.CurrentRow.Index).Value = TextEdit1.Text
                End With
                ' The duplicate check runs for every row of the grid, including the first.
                If DataGridView1.CurrentRow.Index >= 0 Then
                    ' Only even-indexed rows are compared, because each ledger row is followed by
                    ' a row that receives its balance text. For example, picking the same ledger
                    ' on row 2 that row 0 already holds shows the warning, blanks row 2's column 1
                    ' and TextEdit1, and exits before any tax or balance lookup.
                    For I = 0 To DataGridView1.RowCount - 1
                        If I Mod 2 = 0 Then
                            If (DataGridView1.CurrentRow.Index <> DataGridView1.Item(1, I).RowIndex AndAlso DataGridView1.Item(1, I).Value = DataGridView1.Item(1, DataGridView1.CurrentRow.Index).Value) Then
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
                    Next
                End If

                Try

                    ' The connection string comes from the "MyConnectionString" app setting. The
                    ' Using block closes the connection even when the reader throws.
                    Dim MyConnectionString As String = ConfigurationManager.AppSettings("MyConnectionString")

                    Using MyDBConnection As New SqlConnection(MyConnectionString)
                        MyDBConnection.Open()

                        Dim SqlConnectionString As String
                        Dim cmd As SqlCommand
                        Dim MyDataReader As SqlDataReader


                        ' The query is parameterised and needs all four parameters to match:
                        ' ledger ID and name from the lookup row, the current company, and a
                        ' ledgermastyear row for CurAcYear.
                        SqlConnectionString = "SELECT LedgerMast.DutyTaxType, LedgerMast.IsDutyTax, LedgerMast.DTTax, LedgerMast.CalcMethod" & " FROM LedgerMast INNER JOIN ledgermastyear ON ledgermast.ledgerid=ledgermastyear.ledgerid WHERE ledgermastyear.year=@Year and LedgerMast.ledgerid=@LedgerID and LedgerMast.ledgername=@LedgerName and LedgerMast.CompID =@CompID"

                        cmd = New SqlCommand(SqlConnectionString, MyDBConnection)
                        cmd.Parameters.AddWithValue("@Year", CStr(CurAcYear))
                        cmd.Parameters.AddWithValue("@LedgerID", LedMastQueryDataGridView.Item("QLedgerID", LedMastQueryDataGridView.CurrentRow.Index).Value)
                        cmd.Parameters.AddWithValue("@LedgerName", Trim(TextEdit1.Text))
                        cmd.Parameters.AddWithValue("@CompID", MyCompanyID)
                        MyDataReader = cmd.ExecuteReader()

                        ' A missing ledger/year row is treated like a non-duty ledger, so
                        ' taxpercol gets "0.00" and taxtypecol is cleared.
                        If MyDataReader.HasRows Then
                            MyDataReader.Read()

                            ' Only ledgers flagged isdutytax copy their rate and tax type. Other
                            ' ledgers get "0.00" and an empty taxtypecol.
                            If MyDataReader("isdutytax") = True Then
                                ' For a duty/tax ledger, the stored rate and tax type are copied
                                ' straight from the reader into the current row. The calcmethod
                                ' comparisons below assign nothing.
                                DataGridView1("taxpercol", DataGridView1.CurrentRow.Index).Value = MyDataReader("dttax")
                                DataGridView1("taxtypecol", DataGridView1.CurrentRow.Index).Value = MyDataReader("dutytaxtype")
                                If MyDataReader("calcmethod") = "VAT Rate" Then
                                ElseIf MyDataReader("Calcmethod") = "Additional Duty" Then
                                ElseIf MyDataReader("calcmethod") = "On Total Sales" Then
                                ElseIf MyDataReader("calcmethod") = "Surcharge On Tax" Then
                                ElseIf MyDataReader("calcmethod") = "Tax Based On Item Rate" Then
                                Else
                                End If
                            Else
                                DataGridView1("taxpercol", DataGridView1.CurrentRow.Index).Value = "0.00"
                                DataGridView1("taxtypecol", DataGridView1.CurrentRow.Index).Value = ""

                            End If
                        Else
                            DataGridView1("taxpercol", DataGridView1.CurrentRow.Index).Value = "0.00"
                            DataGridView1("taxtypecol", DataGridView1.CurrentRow.Index).Value = ""
                        End If

                    End Using

                Catch ex As Exception
                    ' Any database error shows the VB Err description and number, then leaves the
                    ' handler. LedgerIDCol, the balance row and the amount columns are not
                    ' written, and the lookup grid stays visible.
                    MsgBox(Err.Description & " - " & Err.Number)
                    Exit Sub

                End Try
                ' The ledger ID is written only after the tax lookup succeeds.
                DataGridView1("LedgerIDCol", DataGridView1.CurrentRow.Index).Value = LedMastQueryDataGridView.Item("QLedgerID", LedMastQueryDataGridView.CurrentRow.Index).Value

                ' The balance date is the voucher date in DateEdit1 when ShowBalOnEntryDate is
                ' set, otherwise CSToDate. Both use CurAcYear.
                If ShowBalOnEntryDate Then
                    Dim BBal As Dictionary(Of Decimal, String) = CurBalance.CurLedBalance(LedMastQueryDataGridView.Item("QLedgerID", LedMastQueryDataGridView.CurrentRow.Index).Value, DateEdit1.DateTime, CurAcYear)
                    ' Only the last key/value pair survives the loop. An empty dictionary leaves
                    ' dec at 0 and DrCr empty, so the row shows a zero balance with no side.
                    For Each kvp As KeyValuePair(Of Decimal, String) In BBal
                        dec = Format(kvp.Key, CSGenDecNos)
                        DrCr = kvp.Value
                    Next
                Else
                    Dim BBal As Dictionary(Of Decimal, String) = CurBalance.CurLedBalance(LedMastQueryDataGridView.Item("QLedgerID", LedMastQueryDataGridView.CurrentRow.Index).Value, CSToDate, CurAcYear)
                    For Each kvp As KeyValuePair(Of Decimal, String) In BBal
                        dec = Format(kvp.Key, CSGenDecNos)
                        DrCr = kvp.Value
                    Next
                End If
                ' The balance goes into the row directly below the current one, so a row must
                ' exist at CurrentRow.Index + 1 or this indexing fails.
                DataGridView1("Detailscol", DataGridView1.CurrentRow.Index + 1).Value = "Cur Bal : " & Format(dec, CSGenDecNos) & " " & DrCr
                DataGridView1("curamt", DataGridView1.CurrentRow.Index + 1).Value = Format(dec, CSGenDecNos)
                DataGridView1("CurDrCr", DataGridView1.CurrentRow.Index + 1).Value = DrCr
                DataGridView1.Item("detailscol", DataGridView1.CurrentRow.Index + 1).Style.ForeColor = System.Drawing.Color.DarkMagenta
                With DataGridView1
                    ' The amount column must match the side: column 2 is debit and column 3 is
                    ' credit, as TextEdit2's totals also assume. For example, a Dr/To row holding
                    ' "500" in column 3 ends with 500 in column 2 and column 3 blank, and a Cr/By
                    ' row moves column 2 into column 3.
                    If DataGridView1.Item(0, .CurrentRow.Index).Value = DrTo Then
                        If Val(DataGridView1.Item(3, .CurrentRow.Index).Value) > 0 Then
                            DataGridView1.Item(2, .CurrentRow.Index).Value = DataGridView1.Item(3, .CurrentRow.Index).Value
                            DataGridView1.Item(3, .CurrentRow.Index).Value = ""
                        End If

                    ElseIf DataGridView1.Item(0, .CurrentRow.Index).Value = CrBy Then
                        If Val(DataGridView1.Item(2, .CurrentRow.Index).Value) > 0 Then
                            DataGridView1.Item(3, .CurrentRow.Index).Value = DataGridView1.Item(2, .CurrentRow.Index).Value
                            DataGridView1.Item(2, .CurrentRow.Index).Value = ""
                        End If

                    End If
                End With

                ' The ledger name also goes into the current row's DetailsCol.
                DataGridView1("DetailsCol", DataGridView1.CurrentRow.Index).Value = TextEdit1.Text
                With DataGridView1
                    If DataGridView1.Item(0, .CurrentRow.Index).Value = DrTo Then
                        ' Starting from the ledger column (1), a Dr/To row moves to column 2
                        ' (debit) and a Cr/By row to column 3 (credit). A row matching neither
                        ' keeps its current cell.
                        .CurrentCell = DataGridView1.Item(.CurrentCell.ColumnIndex + 1, DataGridView1.CurrentRow.Index)

                    ElseIf DataGridView1.Item(0, .CurrentRow.Index).Value = CrBy Then
                        .CurrentCell = DataGridView1.Item(.CurrentCell.ColumnIndex + 2, DataGridView1.CurrentRow.Index)

                    End If
                End With
                ' A committed selection hides the lookup list and clears the status timer, error
                ' marker and status label that earlier warnings may have set.
                LedMastQueryDataGridView.Visible = False
                Timer1.Enabled = False
                ErrorProvider1.Clear()
                ToolStripStatusLabel1.Visible = False
            Else
                ' Enter or Tab with an empty lookup list commits nothing. It raises the status
                ' text, error marker and message box, then returns focus to TextEdit1.
                ToolStripStatusLabel1.Text = "Please Select LEDGER NAME..!!"
                Timer1.Enabled = True
                ErrorProvider1.SetError(TextEdit1, "Please Select LEDGER NAME..!!")
                MessageBox.Show("Please Select LEDGER NAME..!!", "LEDGER NAME..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                TextEdit1.Focus()
            End If

        End If
    End Sub

    ''' <summary>
    ''' Reruns the same query selection as the focus handler on every text change, so the lookup
    ''' list refilters with each keystroke. Clearing the text reloads the unfiltered list.
    ''' </summary>
    Private Sub TextEdit1_TextChanged(sender As Object, e As System.EventArgs) Handles TextEdit1.TextChanged
        LedMastQueryDataGridView.Visible = True

        ' The side mapping is identical to the focus handler: "Cr"/"By" gives the Credit query
        ' side and "Dr"/"To" the Debit side.
        Dim AcCrBy As Boolean = False
        Dim CrDr As Boolean = False
        Dim CrDrFind As String = ""
        If DataGridView1.Item(0, DataGridView1.CurrentRow.Index).Value = "Cr" Or DataGridView1.Item(0, DataGridView1.CurrentRow.Index).Value = "By" Then
            AcCrBy = False
            CrDr = True
            CrDrFind = "Credit"
        ElseIf DataGridView1.Item(0, DataGridView1.CurrentRow.Index).Value = "Dr" Or DataGridView1.Item(0, DataGridView1.CurrentRow.Index).Value = "To" Then
            AcCrBy = True
            CrDr = False
            CrDrFind = "Debit"

        End If
        If Trim(TextEdit1.Text) = "" Then

            Try
                Dim IsSubGrp As Boolean = False
                Dim IsNS As Boolean = False

                ' Inclusion settings again take precedence over exclusion settings. The branches
                ' match the focus handler's.
                If GeneralSetting.IsInQueryFound("Credit Note", ComboBoxEdit5.Text) = True Then
                    IsSubGrp = GeneralSetting.GetInSubGrpQuery(CrDrFind, "Credit Note", ComboBoxEdit5.Text)
                    IsNS = GeneralSetting.GetInGrpQuery(CrDrFind, "Credit Note", ComboBoxEdit5.Text)

                    If IsSubGrp = True And IsNS = True Then
                        Me.TALedMastQuery.InGrpSubGrp(Me.EasyaccountDataSet1.LedMastQuery, MyCompanyID, CurAcYear, True, AcCrBy, ComboBoxEdit5.Text, "Credit Note", CrDr)
                    ElseIf IsSubGrp = True And IsNS = False Then
                        Me.TALedMastQuery.InSubGrp(Me.EasyaccountDataSet1.LedMastQuery, MyCompanyID, CurAcYear, True, AcCrBy, ComboBoxEdit5.Text, "Credit Note", CrDr)
                    ElseIf IsSubGrp = False And IsNS = True Then
                        Me.TALedMastQuery.InGrp(Me.EasyaccountDataSet1.LedMastQuery, MyCompanyID, CurAcYear, True, AcCrBy, ComboBoxEdit5.Text, "Credit Note", CrDr)
                    End If

                ElseIf GeneralSetting.IsExQueryFound("Credit Note", ComboBoxEdit5.Text) = True Then
                    IsSubGrp = GeneralSetting.GetExSubGrpQuery(CrDrFind, "Credit Note")
                    IsNS = GeneralSetting.GetExGrpQuery(CrDrFind, "Credit Note")

                    If IsSubGrp = True And IsNS = True Then
                        Me.TALedMastQuery.NotGrpSubGrp(Me.EasyaccountDataSet1.LedMastQuery, MyCompanyID, CurAcYear, AcCrBy, ComboBoxEdit5.Text, "Credit Note", CrDr)
                    ElseIf IsSubGrp = True And IsNS = False Then
                        Me.TALedMastQuery.NotSubGrp(Me.EasyaccountDataSet1.LedMastQuery, MyCompanyID, CurAcYear, AcCrBy, ComboBoxEdit5.Text, "Credit Note", CrDr)
                    ElseIf IsSubGrp = False And IsNS = True Then
                        Me.TALedMastQuery.NotGrp(Me.EasyaccountDataSet1.LedMastQuery, MyCompanyID, CurAcYear, AcCrBy, ComboBoxEdit5.Text, "Credit Note", CrDr)
                    End If
                End If

            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        Else
            Try
                Dim IsSubGrp As Boolean = False
                Dim IsNS As Boolean = False

                If GeneralSetting.IsInQueryFound("Credit Note", ComboBoxEdit5.Text) = True Then
                    IsSubGrp = GeneralSetting.GetInSubGrpQuery(CrDrFind, "Credit Note", ComboBoxEdit5.Text)
                    IsNS = GeneralSetting.GetInGrpQuery(CrDrFind, "Credit Note", ComboBoxEdit5.Text)


                    If IsSubGrp = True And IsNS = True Then
                        ' Each keystroke passes the raw, untrimmed text as the filter, while the
                        ' empty check above uses Trim.
                        Me.TALedMastQuery.InGrpSubGrpLike(Me.EasyaccountDataSet1.LedMastQuery, MyCompanyID, CurAcYear, TextEdit1.Text, True, AcCrBy, ComboBoxEdit5.Text, "Credit Note", CrDr)
                    ElseIf IsSubGrp = True And IsNS = False Then
                        Me.TALedMastQuery.InSubGrpLike(Me.EasyaccountDataSet1.LedMastQuery, MyCompanyID, CurAcYear, TextEdit1.Text, True, AcCrBy, ComboBoxEdit5.Text, "Credit Note", CrDr)
                    ElseIf IsSubGrp = False And IsNS = True Then
                        Me.TALedMastQuery.InGrpLike(Me.EasyaccountDataSet1.LedMastQuery, MyCompanyID, CurAcYear, TextEdit1.Text, True, AcCrBy, ComboBoxEdit5.Text, "Credit Note", CrDr)
                    End If

                ElseIf GeneralSetting.IsExQueryFound("Credit Note", ComboBoxEdit5.Text) = True Then
                    IsSubGrp = GeneralSetting.GetExSubGrpQuery(CrDrFind, "Credit Note")
                    IsNS = GeneralSetting.GetExGrpQuery(CrDrFind, "Credit Note")

                    If IsSubGrp = True And IsNS = True Then
                        Me.TALedMastQuery.NotGrpSubGrpLike(Me.EasyaccountDataSet1.LedMastQuery, MyCompanyID, CurAcYear, TextEdit1.Text, AcCrBy, ComboBoxEdit5.Text, "Credit Note", CrDr)
                    ElseIf IsSubGrp = True And IsNS = False Then
                        Me.TALedMastQuery.NotSubGrpLike(Me.EasyaccountDataSet1.LedMastQuery, MyCompanyID, CurAcYear, TextEdit1.Text, AcCrBy, ComboBoxEdit5.Text, "Credit Note", CrDr)
                    ElseIf IsSubGrp = False And IsNS = True Then
                        Me.TALedMastQuery.NotGrpLike(Me.EasyaccountDataSet1.LedMastQuery, MyCompanyID, CurAcYear, TextEdit1.Text, AcCrBy, ComboBoxEdit5.Text, "Credit Note", CrDr)
                    End If
                End If

            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        End If

    End Sub

    ''' <summary>
    ''' Blocks leaving TextEdit1 while it is blank or the lookup list is empty, so focus returns to
    ''' the editor until a matching ledger can be chosen.
    ''' </summary>
    Private Sub TextEdit1_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles TextEdit1.Validating

        ' Or evaluates both conditions. Either one alone cancels validation, for example text that
        ' matches no ledger yields zero rows.
        If LedMastQueryDataGridView.RowCount <= 0 Or Trim(TextEdit1.Text) = "" Then
            e.Cancel = True
            TextEdit1.Focus()

        End If

    End Sub

#End Region

    ''' <summary>
    ''' Totals the grid's debit (column 2) and credit (column 3) amounts into the shared TotDbAmt
    ''' and TotCrAmt fields. It fills TextEdit2 with the excess of credits over debits.
    ''' </summary>
    Private Sub TextEdit2_GotFocus(sender As Object, e As System.EventArgs) Handles TextEdit2.GotFocus
        ' With Resume Next, a cell value that cannot be added (such as a blank string) makes its
        ' += statement be skipped, and the loop continues with the next row.
        On Error Resume Next


        ' Both totals are reset on each focus, so repeated visits recompute from the grid instead
        ' of accumulating.
        TotDbAmt = 0
        TotCrAmt = 0
        Dim i As Integer
        For i = 0 To DataGridView1.RowCount - 1
            TotDbAmt += DataGridView1.Item(2, i).Value
        Next
        For i = 0 To DataGridView1.RowCount - 1
            TotCrAmt += DataGridView1.Item(3, i).Value
        Next
        ' TextEdit2 changes only when credits exceed debits. For example, debits 300 and credits
        ' 500 give "200.00" with two decimals, while equal totals or a larger debit leave its
        ' earlier text in place.
        If TotCrAmt > TotDbAmt Then
            TextEdit2.Text = FormatNumber(TotCrAmt - TotDbAmt, 2)
        End If
    End Sub

End Class
