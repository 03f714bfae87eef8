' Lets the user pick a ledger for the current row of DataGridView1 by typing into TextEdit1 while
' a filtered ledger list is shown in LedMastQueryDataGridView. Focusing or editing the box refills
' EasyaccountDataSet1.LedMastQuery through TALedMastQuery, choosing the query from the row's side
' in column 0 and from the "Debit Note" settings for the type chosen in ComboBoxEdit5. Enter or
' Tab then takes the highlighted ledger, refuses a name already used, loads its tax settings,
' writes its ID and balance into the grid, and moves the cursor to the amount cell for that side.
' Validating keeps focus in the box until a name is typed and the list has rows. Focusing
' TextEdit2 proposes an amount from the grid's credit and debit totals, kept in the form fields
' TotDbAmt and TotCrAmt.
#Region "Imports"
Imports System.Data.SqlClient
Imports DevExpress.LookAndFeel
Imports System.Configuration
#End Region

Partial Public Class AcDBNote
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shows the lookup list and fills it for the current row. The side written in column 0 of that
    ''' row decides which ledgers are offered, so column 0 must be set before the ledger cell gets
    ''' focus.
    ''' </summary>
    Private Sub TextEdit1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit1.GotFocus
        LedMastQueryDataGridView.Visible = True
        Dim colCrBy As Boolean = False
        Dim crby As Boolean = False
        Dim colDrTo As String = ""

        ' "Cr" or "By" gives colDrTo "Credit" with crby True and colCrBy False. "Dr" or "To" gives
        ' the reverse with "Debit". For any other value both flags stay False and colDrTo stays
        ' empty.
        If DataGridView1.Item(0, DataGridView1.CurrentRow.Index).Value = "Cr" Or DataGridView1.Item(0, DataGridView1.CurrentRow.Index).Value = "By" Then
            colCrBy = False
            crby = True
            colDrTo = "Credit"

        ElseIf DataGridView1.Item(0, DataGridView1.CurrentRow.Index).Value = "Dr" Or DataGridView1.Item(0, DataGridView1.CurrentRow.Index).Value = "To" Then
            colCrBy = True
            crby = False
            colDrTo = "Debit"
        End If


        ' Blank or all-space text runs the unfiltered queries. Any other text runs the "Like"
        ' variants, which receive TextEdit1.Text untrimmed even though the blank test trims it.
        If Trim(TextEdit1.Text) = "" Then

            ' The include settings are checked first; the exclude settings are read only when no
            ' include setting exists for this voucher type.
            Try

                Dim InSub As Boolean = False
                Dim InGrp As Boolean = False

                ''''''' If "IN" Condition is found to retrive the data----------------------------------------
                If GeneralSetting.IsInQueryFound("Debit Note", ComboBoxEdit5.Text) Then

                    ' The two flags pick one of three fills. When both are False no fill runs, and
                    ' the list keeps whatever rows it already held.
                    InSub = GeneralSetting.GetInSubGrpQuery(colDrTo, "Debit Note", ComboBoxEdit5.Text)
                    InGrp = GeneralSetting.GetInGrpQuery(colDrTo, "Debit Note", ComboBoxEdit5.Text)

                    If InSub = True And InGrp = True Then
                        ' The include queries take an extra False argument that the exclude
                        ' queries below do not take.
                        Me.TALedMastQuery.InGrpSubGrp(Me.EasyaccountDataSet1.LedMastQuery, GeneralSetting.MyCompanyID, CurAcYear, False, colCrBy, ComboBoxEdit5.Text, "Debit Note", crby)
                    ElseIf InSub = True And InGrp = False Then
                        Me.TALedMastQuery.InSubGrp(Me.EasyaccountDataSet1.LedMastQuery, GeneralSetting.MyCompanyID, CurAcYear, False, colCrBy, ComboBoxEdit5.Text, "Debit Note", crby)
                    ElseIf InSub = False And InGrp = True Then
                        Me.TALedMastQuery.InGrp(Me.EasyaccountDataSet1.LedMastQuery, GeneralSetting.MyCompanyID, CurAcYear, False, colCrBy, ComboBoxEdit5.Text, "Debit Note", crby)
                    End If

                    ''''''' If "NOT In" Condition is found to retrive the data----------------------------------------
                ElseIf GeneralSetting.IsExQueryFound("Debit Note", ComboBoxEdit5.Text) Then

                    ' Unlike the include lookups, the exclude lookups are not given
                    ' ComboBoxEdit5.Text, so they depend only on the side and the voucher type.
                    InSub = GeneralSetting.GetExSubGrpQuery(colDrTo, "Debit Note")
                    InGrp = GeneralSetting.GetExGrpQuery(colDrTo, "Debit Note")

                    If InSub = True And InGrp = True Then
                        Me.TALedMastQuery.NotGrpSubGrp(Me.EasyaccountDataSet1.LedMastQuery, GeneralSetting.MyCompanyID, CurAcYear, colCrBy, ComboBoxEdit5.Text, "Debit Note", crby)
                    ElseIf InSub = True And InGrp = False Then
                        Me.TALedMastQuery.NotSubGrp(Me.EasyaccountDataSet1.LedMastQuery, GeneralSetting.MyCompanyID, CurAcYear, colCrBy, ComboBoxEdit5.Text, "Debit Note", crby)
                    ElseIf InSub = False And InGrp = True Then
                        Me.TALedMastQuery.NotGrp(Me.EasyaccountDataSet1.LedMastQuery, GeneralSetting.MyCompanyID, CurAcYear, colCrBy, ComboBoxEdit5.Text, "Debit Note", crby)
                    End If
                End If

            Catch ex As Exception
                ' A failed lookup only shows the message; the list keeps its previous rows and
                ' focus stays in the box.
                MessageBox.Show(ex.Message)
            End Try
        Else
            Try

                Dim InSub As Boolean = False
                Dim InGrp As Boolean = False


                ''''''' If "IN" Condition is found to retrive the data----------------------------------------
                If GeneralSetting.IsInQueryFound("Debit Note", ComboBoxEdit5.Text) Then

                    InSub = GeneralSetting.GetInSubGrpQuery(colDrTo, "Debit Note", ComboBoxEdit5.Text)
                    InGrp = GeneralSetting.GetInGrpQuery(colDrTo, "Debit Note", ComboBoxEdit5.Text)

                    If InSub = True And InGrp = True Then
                        Me.TALedMastQuery.InGrpSubGrpLike(Me.EasyaccountDataSet1.LedMastQuery, GeneralSetting.MyCompanyID, CurAcYear, TextEdit1.Text, False, colCrBy, ComboBoxEdit5.Text, "Debit Note", crby)
                    ElseIf InSub = True And InGrp = False Then
                        Me.TALedMastQuery.InSubGrpLike(Me.EasyaccountDataSet1.LedMastQuery, GeneralSetting.MyCompanyID, CurAcYear, TextEdit1.Text, False, colCrBy, ComboBoxEdit5.Text, "Debit Note", crby)
                    ElseIf InSub = False And InGrp = True Then
                        Me.TALedMastQuery.InGrpLike(Me.EasyaccountDataSet1.LedMastQuery, GeneralSetting.MyCompanyID, CurAcYear, TextEdit1.Text, False, colCrBy, ComboBoxEdit5.Text, "Debit Note", crby)
                    End If

                    ''''''' If "NOT In" Condition is found to retrive the data----------------------------------------
                ElseIf GeneralSetting.IsExQueryFound("Debit Note", ComboBoxEdit5.Text) Then

                    InSub = GeneralSetting.GetExSubGrpQuery(colDrTo, "Debit Note")
                    InGrp = GeneralSetting.GetExGrpQuery(colDrTo, "Debit Note")

                    If InSub = True And InGrp = True Then
                        Me.TALedMastQuery.NotGrpSubGrpLike(Me.EasyaccountDataSet1.LedMastQuery, GeneralSetting.MyCompanyID, CurAcYear, TextEdit1.Text, colCrBy, ComboBoxEdit5.Text, "Debit Note", crby)
                    ElseIf InSub = True And InGrp = False Then
                        Me.TALedMastQuery.NotSubGrpLike(Me.EasyaccountDataSet1.LedMastQuery, GeneralSetting.MyCompanyID, CurAcYear, TextEdit1.Text, colCrBy, ComboBoxEdit5.Text, "Debit Note", crby)
                    ElseIf InSub = False And InGrp = True Then
                        Me.TALedMastQuery.NotGrpLike(Me.EasyaccountDataSet1.LedMastQuery, GeneralSetting.MyCompanyID, CurAcYear, TextEdit1.Text, colCrBy, ComboBoxEdit5.Text, "Debit Note", crby)
                    End If
                End If
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Handles both moving into the lookup list and confirming a choice from it. Confirmation only
    ''' succeeds when the list has at least one row.
    ''' </summary>
    Private Sub TextEdit1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit1.KeyDown
        Dim ctr As Integer
        ctr = 0
        Dim CurBalDec As Decimal = 0
        Dim CurBalDrCr As String = ""
        ' Up or Down sends focus into the lookup list so the user can pick a row with the arrows.
        ' With an empty list, focus stays in the text box.
        If e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down Then
            If LedMastQueryDataGridView.RowCount > 0 Then
                LedMastQueryDataGridView.Focus()
            Else
                TextEdit1.Focus()
            End If
        End If

        ' Enter and Tab both confirm the highlighted lookup row.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If LedMastQueryDataGridView.RowCount > 0 Then

                With LedMastQueryDataGridView
                    ' The chosen name is written to column 1 before the duplicate check, so the
                    ' check compares the new name; if it is rejected, the cell and the box are
                    ' cleared again.
                    TextEdit1.Text = Trim(.Item("QLedgerName", .CurrentRow.Index).Value)
                    DataGridView1.Item(1, DataGridView1.CurrentRow.Index).Value = TextEdit1.Text
                    ' The check runs for every row, the first row included, so a ledger already
                    ' used in another row is rejected.
                    If DataGridView1.CurrentRow.Index >= 0 Then
                        ' The comparison only looks at even-indexed rows (ctr Mod 2 = 0) and skips
                        ' the current row. For example, with rows 0 to 5 and the cursor on row 2,
                        ' only rows 0 and 4 are compared.
                        For ctr = 0 To DataGridView1.RowCount - 1
                            If ctr Mod 2 = 0 Then
                                If DataGridView1.CurrentRow.Index <> DataGridView1.Item(1, ctr).RowIndex Then
                                    If DataGridView1.Item(1, ctr).Value = DataGridView1.Item(1, DataGridView1.CurrentRow.Index).Value Then
                                        ToolStripStatusLabel1.Text = "Already Selected this LEDGER NAME..! Not able to Select Same Again..!!"
                                        ' The status text, the timer and the error icon set here
                                        ' are the signals that a successful pick clears at the end
                                        ' of this handler.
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

                        ' The connection string is read from the appSettings key
                        ' MyConnectionString. The Using block closes the connection even when the
                        ' query throws.
                        Dim strConnString As String = ConfigurationManager.AppSettings("MyConnectionString")

                        Using con As New SqlConnection(strConnString)
                            con.Open()

                            ' The ledger must match on ID, trimmed name and company, and must also
                            ' have a ledgermastyear row for the current year. Otherwise no row
                            ' comes back and the tax cells are reset below.
                            Dim strsql As String = "SELECT LedgerMast.DutyTaxType, LedgerMast.IsDutyTax, LedgerMast.DTTax, LedgerMast.CalcMethod " _
                                                    & "FROM LedgerMast INNER JOIN ledgermastyear ON ledgermast.ledgerid=ledgermastyear.ledgerid " _
                                                    & "WHERE ledgermastyear.year=@year and LedgerMast.ledgerid=@ledgerid and LedgerMast.ledgername=@ledgername and LedgerMast.CompID =@compid"

                            Dim sqlComm As New SqlCommand(strsql, con)
                            ' The year is passed as a string, and the ledger ID comes from the
                            ' QLedgerID column of the highlighted lookup row.
                            sqlComm.Parameters.AddWithValue("@year", CStr(CurAcYear))
                            sqlComm.Parameters.AddWithValue("@ledgerid", .Item("QLedgerID", .CurrentRow.Index).Value)
                            sqlComm.Parameters.AddWithValue("@ledgername", Trim(TextEdit1.Text))
                            sqlComm.Parameters.AddWithValue("@compid", MyCompanyID)
                            Dim reader As SqlDataReader = sqlComm.ExecuteReader()

                            If (reader.HasRows) Then
                                reader.Read()
                                ' A duty/tax ledger copies its rate and tax type into the row. The
                                ' calculation method is read but none of its branches changes the
                                ' grid.
                                If reader("isdutytax") = True Then
                                    DataGridView1.Item("taxpercol", DataGridView1.CurrentRow.Index).Value = reader("dttax")
                                    DataGridView1.Item("taxtypecol", DataGridView1.CurrentRow.Index).Value = reader("dutytaxtype")

                                    If reader("calcmethod") = "VAT Rate" Then

                                    ElseIf reader("Calcmethod") = "Additional Duty" Then

                                    ElseIf reader("calcmethod") = "On Total Sales" Then

                                    ElseIf reader("calcmethod") = "Surcharge On Tax" Then

                                    ElseIf reader("calcmethod") = "Tax Based On Item Rate" Then

                                    End If

                                Else
                                    ' A ledger without duty/tax, and a ledger not found for this
                                    ' year, both leave taxpercol as the text "0.00" and taxtypecol
                                    ' empty.
                                    DataGridView1.Item("taxpercol", DataGridView1.CurrentRow.Index).Value = "0.00"
                                    DataGridView1.Item("taxtypecol", DataGridView1.CurrentRow.Index).Value = ""
                                End If
                            Else
                                DataGridView1.Item("taxpercol", DataGridView1.CurrentRow.Index).Value = "0.00"
                                DataGridView1.Item("taxtypecol", DataGridView1.CurrentRow.Index).Value = ""
                            End If

                        End Using
                    Catch ex As Exception
                        ' If the lookup fails, the message is shown and the method leaves before
                        ' the ledger ID, balance and cursor move are written. The name already
                        ' placed in column 1 stays in the grid.
                        MsgBox(Err.Description & " " & "-" & " " & Err.Number)
                        TextEdit1.Focus()
                        Exit Sub
                    End Try


                    ' The ledger ID is written only after the tax lookup has finished, so a failed
                    ' lookup leaves LedgerIDCol as it was.
                    DataGridView1.Item("LedgerIDCol", DataGridView1.CurrentRow.Index).Value = .Item("QLedgerID", .CurrentRow.Index).Value
                    ' ShowBalOnEntryDate chooses the balance date: the voucher date in DateEdit1,
                    ' or CSToDate otherwise.
                    If ShowBalOnEntryDate = True Then
                        Dim dictData As Dictionary(Of Decimal, String)
                        dictData = CurBalance.CurLedBalance(CInt(.Item("QLedgerID", .CurrentRow.Index).Value), DateEdit1.DateTime, CurAcYear)
                        ' Each pair overwrites the previous one, so the last entry returned wins.
                        ' An empty dictionary leaves the balance at 0 with an empty side.
                        For Each pair As KeyValuePair(Of Decimal, String) In dictData

                            CurBalDec = Format(pair.Key, CSGenDecNos)
                            CurBalDrCr = (pair.Value)
                        Next
                    Else
                        Dim dictData As Dictionary(Of Decimal, String)
                        dictData = CurBalance.CurLedBalance(CInt(.Item("QLedgerID", .CurrentRow.Index).Value), CSToDate, CurAcYear)
                        For Each pair As KeyValuePair(Of Decimal, String) In dictData

                            CurBalDec = Format(pair.Key, CSGenDecNos)
                            CurBalDrCr = (pair.Value)
                        Next
                    End If

                    ' The balance text, amount and side go into the row below the ledger row, so a
                    ' row after the current one must exist when a ledger is confirmed.
                    DataGridView1.Item("Detailscol", DataGridView1.CurrentRow.Index + 1).Value = "Cur Bal : " & Format(CurBalDec, CSGenDecNos) & " " & CurBalDrCr
                    DataGridView1.Item("curamt", DataGridView1.CurrentRow.Index + 1).Value = Format(CurBalDec, CSGenDecNos)
                    DataGridView1.Item("CurDrCr", DataGridView1.CurrentRow.Index + 1).Value = CurBalDrCr
                    DataGridView1.Item("detailscol", DataGridView1.CurrentRow.Index + 1).Style.ForeColor = System.Drawing.Color.DarkMagenta


                    ' Moves an amount typed in the wrong column to the row's side. For example, a
                    ' DrTo row holding "500" in column 3 ends with "500" in column 2 and column 3
                    ' blank. Text that Val reads as 0 or less is not moved.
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

                ' DetailsCol of the ledger row also shows the ledger name, while the row below
                ' holds the balance.
                DataGridView1.Item("DetailsCol", DataGridView1.CurrentRow.Index).Value = TextEdit1.Text

                With DataGridView1
                    ' From the current column c, a DrTo row moves to c+1 and a CrBy row to c+2.
                    ' From the ledger column 1 these are columns 2 and 3, the same columns the
                    ' amount was moved between above.
                    If DataGridView1.Item(0, .CurrentRow.Index).Value = DrTo Then
                        .CurrentCell = DataGridView1.Item(.CurrentCell.ColumnIndex + 1, DataGridView1.CurrentRow.Index)
                    ElseIf DataGridView1.Item(0, .CurrentRow.Index).Value = CrBy Then
                        .CurrentCell = DataGridView1.Item(.CurrentCell.ColumnIndex + 2, DataGridView1.CurrentRow.Index)
                    End If
                End With


                ' Hides the list and removes the timer, error icon and status text that a failed
                ' pick would have set.
                LedMastQueryDataGridView.Visible = False
                Timer1.Enabled = False
                ErrorProvider1.Clear()
                ToolStripStatusLabel1.Visible = False
            Else
                ' A confirm with an empty list raises the same signals as a duplicate name and
                ' keeps the cursor in the box.
                ToolStripStatusLabel1.Text = "Please Select LEDGER NAME..!!"
                Timer1.Enabled = True
                ErrorProvider1.SetError(TextEdit1, "Please Select LEDGER NAME..!!")
                MessageBox.Show("Please Select LEDGER NAME..!!", "LEDGER NAME..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                TextEdit1.Focus()
            End If
        End If

    End Sub

    Private Sub TextEdit1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit1.KeyPress
        ' Each typed character is passed to TCase together with the current text, and the
        ' character TCase returns is typed instead.
        e.KeyChar = TCase(e.KeyChar, TextEdit1.Text)
    End Sub

    ''' <summary>
    ''' Repeats the GotFocus lookup step by step, so the list refreshes on each keystroke. Any
    ''' change to the query choice must be made in both handlers to keep them in step.
    ''' </summary>
    Private Sub TextEdit1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit1.TextChanged
        LedMastQueryDataGridView.Visible = True
        Dim colCrBy As Boolean = False
        Dim crby As Boolean = False
        Dim colDrTo As String = ""

        ' Same side mapping as in GotFocus: "Cr"/"By" is credit and "Dr"/"To" is debit. Any other
        ' value leaves both flags False and colDrTo empty.
        If DataGridView1.Item(0, DataGridView1.CurrentRow.Index).Value = "Cr" Or DataGridView1.Item(0, DataGridView1.CurrentRow.Index).Value = "By" Then
            colCrBy = False
            crby = True
            colDrTo = "Credit"

        ElseIf DataGridView1.Item(0, DataGridView1.CurrentRow.Index).Value = "Dr" Or DataGridView1.Item(0, DataGridView1.CurrentRow.Index).Value = "To" Then
            colCrBy = True
            crby = False
            colDrTo = "Debit"
        End If


        ' Blank text lists ledgers without a name filter, as on focus. Typed text goes untrimmed
        ' to the "Like" queries.
        If Trim(TextEdit1.Text) = "" Then

            Try

                Dim InSub As Boolean = False
                Dim InGrp As Boolean = False

                ''''''' If "IN" Condition is found to retrive the data----------------------------------------
                If GeneralSetting.IsInQueryFound("Debit Note", ComboBoxEdit5.Text) Then

                    ' Include settings take priority over exclude settings. When neither flag is
                    ' True no fill runs and the previous rows stay in the list.
                    InSub = GeneralSetting.GetInSubGrpQuery(colDrTo, "Debit Note", ComboBoxEdit5.Text)
                    InGrp = GeneralSetting.GetInGrpQuery(colDrTo, "Debit Note", ComboBoxEdit5.Text)

                    If InSub = True And InGrp = True Then
                        Me.TALedMastQuery.InGrpSubGrp(Me.EasyaccountDataSet1.LedMastQuery, GeneralSetting.MyCompanyID, CurAcYear, False, colCrBy, ComboBoxEdit5.Text, "Debit Note", crby)
                    ElseIf InSub = True And InGrp = False Then
                        Me.TALedMastQuery.InSubGrp(Me.EasyaccountDataSet1.LedMastQuery, GeneralSetting.MyCompanyID, CurAcYear, False, colCrBy, ComboBoxEdit5.Text, "Debit Note", crby)
                    ElseIf InSub = False And InGrp = True Then
                        Me.TALedMastQuery.InGrp(Me.EasyaccountDataSet1.LedMastQuery, GeneralSetting.MyCompanyID, CurAcYear, False, colCrBy, ComboBoxEdit5.Text, "Debit Note", crby)
                    End If

                    ''''''' If "NOT In" Condition is found to retrive the data----------------------------------------
                ElseIf GeneralSetting.IsExQueryFound("Debit Note", ComboBoxEdit5.Text) Then

                    ' As in GotFocus, the exclude lookups ignore ComboBoxEdit5.Text.
                    InSub = GeneralSetting.GetExSubGrpQuery(colDrTo, "Debit Note")
                    InGrp = GeneralSetting.GetExGrpQuery(colDrTo, "Debit Note")

                    If InSub = True And InGrp = True Then
                        Me.TALedMastQuery.NotGrpSubGrp(Me.EasyaccountDataSet1.LedMastQuery, GeneralSetting.MyCompanyID, CurAcYear, colCrBy, ComboBoxEdit5.Text, "Debit Note", crby)
                    ElseIf InSub = True And InGrp = False Then
                        Me.TALedMastQuery.NotSubGrp(Me.EasyaccountDataSet1.LedMastQuery, GeneralSetting.MyCompanyID, CurAcYear, colCrBy, ComboBoxEdit5.Text, "Debit Note", crby)
                    ElseIf InSub = False And InGrp = True Then
                        Me.TALedMastQuery.NotGrp(Me.EasyaccountDataSet1.LedMastQuery, GeneralSetting.MyCompanyID, CurAcYear, colCrBy, ComboBoxEdit5.Text, "Debit Note", crby)
                    End If
                End If

            Catch ex As Exception
                ' Errors while typing are shown as a message and the list keeps its previous rows.
                MessageBox.Show(ex.Message)
            End Try
        Else
            Try

                Dim InSub As Boolean = False
                Dim InGrp As Boolean = False


                ''''''' If "IN" Condition is found to retrive the data----------------------------------------
                If GeneralSetting.IsInQueryFound("Debit Note", ComboBoxEdit5.Text) Then

                    InSub = GeneralSetting.GetInSubGrpQuery(colDrTo, "Debit Note", ComboBoxEdit5.Text)
                    InGrp = GeneralSetting.GetInGrpQuery(colDrTo, "Debit Note", ComboBoxEdit5.Text)

                    If InSub = True And InGrp = True Then
                        Me.TALedMastQuery.InGrpSubGrpLike(Me.EasyaccountDataSet1.LedMastQuery, GeneralSetting.MyCompanyID, CurAcYear, TextEdit1.Text, False, colCrBy, ComboBoxEdit5.Text, "Debit Note", crby)
                    ElseIf InSub = True And InGrp = False Then
                        Me.TALedMastQuery.InSubGrpLike(Me.EasyaccountDataSet1.LedMastQuery, GeneralSetting.MyCompanyID, CurAcYear, TextEdit1.Text, False, colCrBy, ComboBoxEdit5.Text, "Debit Note", crby)
                    ElseIf InSub = False And InGrp = True Then
                        Me.TALedMastQuery.InGrpLike(Me.EasyaccountDataSet1.LedMastQuery, GeneralSetting.MyCompanyID, CurAcYear, TextEdit1.Text, False, colCrBy, ComboBoxEdit5.Text, "Debit Note", crby)
                    End If

                    ''''''' If "NOT In" Condition is found to retrive the data----------------------------------------
                ElseIf GeneralSetting.IsExQueryFound("Debit Note", ComboBoxEdit5.Text) Then

                    InSub = GeneralSetting.GetExSubGrpQuery(colDrTo, "Debit Note")
                    InGrp = GeneralSetting.GetExGrpQuery(colDrTo, "Debit Note")

                    If InSub = True And InGrp = True Then
                        Me.TALedMastQuery.NotGrpSubGrpLike(Me.EasyaccountDataSet1.LedMastQuery, GeneralSetting.MyCompanyID, CurAcYear, TextEdit1.Text, colCrBy, ComboBoxEdit5.Text, "Debit Note", crby)
                    ElseIf InSub = True And InGrp = False Then
                        Me.TALedMastQuery.NotSubGrpLike(Me.EasyaccountDataSet1.LedMastQuery, GeneralSetting.MyCompanyID, CurAcYear, TextEdit1.Text, colCrBy, ComboBoxEdit5.Text, "Debit Note", crby)
                    ElseIf InSub = False And InGrp = True Then
                        Me.TALedMastQuery.NotGrpLike(Me.EasyaccountDataSet1.LedMastQuery, GeneralSetting.MyCompanyID, CurAcYear, TextEdit1.Text, colCrBy, ComboBoxEdit5.Text, "Debit Note", crby)
                    End If
                End If
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        End If
    End Sub

    Private Sub TextEdit1_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextEdit1.Validating
        ' Leaving the box is refused while the lookup list is empty or the text is blank, so the
        ' user cannot move on without a name that the list can match.
        If LedMastQueryDataGridView.RowCount <= 0 Or Trim(TextEdit1.Text) = "" Then
            e.Cancel = True
            TextEdit1.Focus()
        End If
    End Sub

    Private Sub TextEdit2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit2.GotFocus
        ' Any addition that fails is skipped by On Error Resume Next and the loop goes on, so a
        ' cell that cannot be added counts as nothing. Empty cells therefore do not stop the
        ' totals.
        On Error Resume Next
        ' The totals are form fields that are rebuilt from zero on each focus, so values from an
        ' earlier visit never carry over.
        TotDbAmt = 0.0
        TotCrAmt = 0.0

        For ctr As Integer = 0 To DataGridView1.RowCount - 1
            TotDbAmt = TotDbAmt + DataGridView1.Item(2, ctr).Value
        Next

        For ctr As Integer = 0 To DataGridView1.RowCount - 1
            TotCrAmt = TotCrAmt + DataGridView1.Item(3, ctr).Value
        Next

        ' The current row's own debit is taken out of the debit total, so the proposal balances
        ' the other rows only.
        TotDbAmt = TotDbAmt - DataGridView1.Item(2, DataGridView1.CurrentRow.Index).Value
        ' For example, credits of 1000 and debits of 700, of which 200 are in the current row,
        ' give 1000 > 500, so TextEdit2 shows "500.00". When credits do not exceed the remaining
        ' debits, TextEdit2 is left as it was.
        If TotCrAmt > TotDbAmt Then
            TextEdit2.Text = FormatNumber(TotCrAmt - TotDbAmt, 2)
        End If
    End Sub
End Class
