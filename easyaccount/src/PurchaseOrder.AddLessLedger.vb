' Drives the add/less ledger picker for the purchase order's second grid, DataGridView2, whose
' first column holds "Add" or "Less". When the ledger name editor gains focus or its text changes,
' the lookup grid is refilled through one of three table adapter queries chosen from general
' settings, filtered by the typed text when there is any. Pressing Enter or Tab in the editor or
' in the lookup grid copies the highlighted ledger into the current row and rejects a name already
' used in another row. It then reads the ledger's duty/tax settings from LedgerMast to fill the
' tax percent, tax type and amount columns, basing amounts on Label2's value or on
' GetPreRowAmtTotal's running subtotal.
Imports System.Configuration
Partial Public Class PurchaseOrder
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shows the lookup grid and reloads it for the current row's Add/Less choice. "Less" maps to
    ''' the Less flag and the "Credit" leg, and "Add" maps to the Add flag and the "Debit" leg.
    ''' Column 0 is read outside the Try, so DataGridView2 must have a current row when focus
    ''' arrives.
    ''' </summary>
    Private Sub TextEdit24_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit24.GotFocus
        Me.LedMastQueryDataGridView.Visible = True

        Dim AggrGrpAdd As Boolean = False, AggrGrpLess As Boolean = False
        Dim AggrGrpBothLeg As String = ""
        If Me.DataGridView2(0, Me.DataGridView2.CurrentRow.Index).Value = "Less" Then
            AggrGrpAdd = False
            AggrGrpLess = True
            AggrGrpBothLeg = "Credit"
        ElseIf Me.DataGridView2(0, Me.DataGridView2.CurrentRow.Index).Value = "Add" Then
            AggrGrpAdd = True
            AggrGrpLess = False
            AggrGrpBothLeg = "Debit"
        End If

        ' Blank or all-space text loads the unfiltered query variants, and any other text loads
        ' the Like variants. For example, "  " trims to blank, so it is treated as no filter.
        If Trim(TextEdit24.Text) = "" Then
            Try
                Dim InTaxSubGrpQuery As Boolean = False, InTaxGrpQuery As Boolean = False
                ' When no query setting is found for Purchase, no fill runs and the lookup keeps
                ' whatever rows it already held.
                If GeneralSetting.IsInQueryFound("Purchase", "Purchase") Then
                    InTaxSubGrpQuery = GeneralSetting.GetInTaxSubGrpQuery(AggrGrpBothLeg, "Purchase", "Purchase")
                    InTaxGrpQuery = GeneralSetting.GetInTaxGrpQuery(AggrGrpBothLeg, "Purchase", "Purchase")

                    ' Only three of the four flag combinations load data. When both settings come
                    ' back False, the lookup table is left unchanged.
                    If InTaxSubGrpQuery = True And InTaxGrpQuery = True Then
                        Me.TALedMastQuery.InTaxGrpSubGrp(Me.EasyaccountDataSet.LedMastQuery, MyCompanyID, CurAcYear, False, AggrGrpAdd, "Purchase", "Purchase", AggrGrpLess)

                    ElseIf InTaxSubGrpQuery = True And InTaxGrpQuery = False Then
                        Me.TALedMastQuery.InTaxSubGrp(Me.EasyaccountDataSet.LedMastQuery, MyCompanyID, CurAcYear, False, AggrGrpAdd, "Purchase", "Purchase", AggrGrpLess)

                    ElseIf InTaxSubGrpQuery = False And InTaxGrpQuery = True Then
                        Me.TALedMastQuery.InTaxGrp(Me.EasyaccountDataSet.LedMastQuery, MyCompanyID, CurAcYear, False, AggrGrpAdd, "Purchase", "Purchase", AggrGrpLess)

                    End If
                End If

            Catch ex As Exception
                ' Errors from the settings lookups or the fill are shown to the user, and the
                ' handler then returns normally without changing the lookup.
                MessageBox.Show(ex.Message)
            End Try
        Else
            ' Same selection as the blank-text branch, except that each Like query also receives
            ' the editor's untrimmed text as its filter.
            Try
                Dim InTaxSubGrpQuery As Boolean = False, InTaxGrpQuery As Boolean = False
                If GeneralSetting.IsInQueryFound("Purchase", "Purchase") Then
                    InTaxSubGrpQuery = GeneralSetting.GetInTaxSubGrpQuery(AggrGrpBothLeg, "Purchase", "Purchase")
                    InTaxGrpQuery = GeneralSetting.GetInTaxGrpQuery(AggrGrpBothLeg, "Purchase", "Purchase")

                    If InTaxSubGrpQuery = True And InTaxGrpQuery = True Then
                        Me.TALedMastQuery.InTaxGrpSubGrpLike(Me.EasyaccountDataSet.LedMastQuery, MyCompanyID, CurAcYear, Me.TextEdit24.Text, False, AggrGrpAdd, "Purchase", "Purchase", AggrGrpLess)

                    ElseIf InTaxSubGrpQuery = True And InTaxGrpQuery = False Then
                        Me.TALedMastQuery.InTaxSubGrpLike(Me.EasyaccountDataSet.LedMastQuery, MyCompanyID, CurAcYear, Me.TextEdit24.Text, False, AggrGrpAdd, "Purchase", "Purchase", AggrGrpLess)

                    ElseIf InTaxSubGrpQuery = False And InTaxGrpQuery = True Then
                        Me.TALedMastQuery.InTaxGrpLike(Me.EasyaccountDataSet.LedMastQuery, MyCompanyID, CurAcYear, Me.TextEdit24.Text, False, AggrGrpAdd, "Purchase", "Purchase", AggrGrpLess)

                    End If
                End If

            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Each typed character is replaced by what TCase returns for it and the current text, before
    ''' the editor inserts it.
    ''' </summary>
    Private Sub TextEdit24_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit24.KeyPress
        e.KeyChar = TCase(e.KeyChar, Me.TextEdit24.Text)
    End Sub
    ''' <summary>
    ''' Repeats the GotFocus reload on every edit so the lookup narrows as the user types. The two
    ''' handlers carry the same query selection and must be changed together.
    ''' </summary>
    Private Sub TextEdit24_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit24.TextChanged

        Me.LedMastQueryDataGridView.Visible = True

        Dim AggrGrpAdd As Boolean = False, AggrGrpLess As Boolean = False
        Dim AggrGrpBothLeg As String = ""
        ' The same Add/Less to Debit/Credit mapping as in GotFocus, and it also needs a current
        ' row in DataGridView2.
        If Me.DataGridView2(0, Me.DataGridView2.CurrentRow.Index).Value = "Less" Then
            AggrGrpAdd = False
            AggrGrpLess = True
            AggrGrpBothLeg = "Credit"
        ElseIf Me.DataGridView2(0, Me.DataGridView2.CurrentRow.Index).Value = "Add" Then
            AggrGrpAdd = True
            AggrGrpLess = False
            AggrGrpBothLeg = "Debit"
        End If

        If Trim(TextEdit24.Text) = "" Then
            Try
                Dim InTaxSubGrpQuery As Boolean = False, InTaxGrpQuery As Boolean = False
                If GeneralSetting.IsInQueryFound("Purchase", "Purchase") Then
                    InTaxSubGrpQuery = GeneralSetting.GetInTaxSubGrpQuery(AggrGrpBothLeg, "Purchase", "Purchase")
                    InTaxGrpQuery = GeneralSetting.GetInTaxGrpQuery(AggrGrpBothLeg, "Purchase", "Purchase")

                    If InTaxSubGrpQuery = True And InTaxGrpQuery = True Then
                        Me.TALedMastQuery.InTaxGrpSubGrp(Me.EasyaccountDataSet.LedMastQuery, MyCompanyID, CurAcYear, False, AggrGrpAdd, "Purchase", "Purchase", AggrGrpLess)

                    ElseIf InTaxSubGrpQuery = True And InTaxGrpQuery = False Then
                        Me.TALedMastQuery.InTaxSubGrp(Me.EasyaccountDataSet.LedMastQuery, MyCompanyID, CurAcYear, False, AggrGrpAdd, "Purchase", "Purchase", AggrGrpLess)

                    ElseIf InTaxSubGrpQuery = False And InTaxGrpQuery = True Then
                        Me.TALedMastQuery.InTaxGrp(Me.EasyaccountDataSet.LedMastQuery, MyCompanyID, CurAcYear, False, AggrGrpAdd, "Purchase", "Purchase", AggrGrpLess)

                    End If
                End If

            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        Else
            ' Passes the text untrimmed, so leading or trailing spaces reach the Like query even
            ' though the blank test trims them.
            Try
                Dim InTaxSubGrpQuery As Boolean = False, InTaxGrpQuery As Boolean = False
                If GeneralSetting.IsInQueryFound("Purchase", "Purchase") Then
                    InTaxSubGrpQuery = GeneralSetting.GetInTaxSubGrpQuery(AggrGrpBothLeg, "Purchase", "Purchase")
                    InTaxGrpQuery = GeneralSetting.GetInTaxGrpQuery(AggrGrpBothLeg, "Purchase", "Purchase")

                    If InTaxSubGrpQuery = True And InTaxGrpQuery = True Then
                        Me.TALedMastQuery.InTaxGrpSubGrpLike(Me.EasyaccountDataSet.LedMastQuery, MyCompanyID, CurAcYear, Me.TextEdit24.Text, False, AggrGrpAdd, "Purchase", "Purchase", AggrGrpLess)

                    ElseIf InTaxSubGrpQuery = True And InTaxGrpQuery = False Then
                        Me.TALedMastQuery.InTaxSubGrpLike(Me.EasyaccountDataSet.LedMastQuery, MyCompanyID, CurAcYear, Me.TextEdit24.Text, False, AggrGrpAdd, "Purchase", "Purchase", AggrGrpLess)

                    ElseIf InTaxSubGrpQuery = False And InTaxGrpQuery = True Then
                        Me.TALedMastQuery.InTaxGrpLike(Me.EasyaccountDataSet.LedMastQuery, MyCompanyID, CurAcYear, Me.TextEdit24.Text, False, AggrGrpAdd, "Purchase", "Purchase", AggrGrpLess)

                    End If
                End If

            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Arrow keys hand control to the lookup grid, and Enter or Tab commits the typed or
    ''' highlighted ledger to the current DataGridView2 row.
    ''' </summary>
    Private Sub TextEdit24_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit24.KeyDown
        Dim i As Integer = 0
        ' Up or Down moves focus into the lookup grid only when it has rows, so the arrows browse
        ' matches there. With no rows, focus stays in the editor.
        If e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down Then
            If LedMastQueryDataGridView.RowCount > 0 Then
                LedMastQueryDataGridView.Focus()

            Else
                TextEdit24.Focus()
            End If

        End If

        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then

            Dim ans As MsgBoxResult
            ' An empty name on Enter or Tab is taken as a request to stop adding rows. Yes deletes
            ' the current row, hides the editor and lookup, and moves on to TextEdit17, while No
            ' leaves everything as it is.
            If Trim(Me.TextEdit24.Text) = "" Then
                ans = MsgBox("Are You FINISHED..?!", vbYesNo, "FINISH..?!")
                If ans = MsgBoxResult.Yes Then
                    ' The row is removed while CurrentRow still exists. Clearing CurrentCell
                    ' afterwards leaves DataGridView2 with no current row, so the two steps cannot
                    ' be swapped.
                    Me.DataGridView2.Rows.RemoveAt(Me.DataGridView2.CurrentRow.Index)
                    Me.DataGridView2.CurrentCell = Nothing
                    Me.TextEdit17.Focus()
                    Me.TextEdit24.Visible = False
                    Me.LedMastQueryDataGridView.Visible = False
                Else
                    TextEdit24.Focus()
                    Exit Sub
                End If
            Else
                ' A non-blank name is accepted only if the lookup holds at least one row. The
                ' highlighted row's name replaces whatever partial text was typed.
                If Me.LedMastQueryDataGridView.RowCount > 0 Then
                    With Me.LedMastQueryDataGridView
                        Me.TextEdit24.Text = Trim(.Item("LedgerNamecol", .CurrentRow.Index).Value)
                        ' Column 1 receives the name before the duplicate scan, because the scan
                        ' compares every other row against this cell.
                        Me.DataGridView2(1, Me.DataGridView2.CurrentRow.Index).Value = Me.TextEdit24.Text

                        ' The duplicate scan runs for every row, the first included.
                        ' It compares ledger names in column 1, not ledger ids.
                        If Me.DataGridView2.CurrentRow.Index >= 0 Then
                            For i = 0 To Me.DataGridView2.RowCount - 1
                                ' A cell's RowIndex equals i, so this only skips the current row
                                ' itself. For example, with "Freight" in row 0 and "Freight"
                                ' picked for row 1, row 0 matches and row 1's name is cleared.
                                If Me.DataGridView2.CurrentRow.Index <> Me.DataGridView2(1, i).RowIndex Then
                                    If Me.DataGridView2(1, i).Value = Me.DataGridView2(1, Me.DataGridView2.CurrentRow.Index).Value Then
                                        Me.ToolStripStatusLabel1.Text = "Already Selected this LEDGER NAME..! Not able to Select Same Again..!!"
                                        Me.Timer1.Enabled = True
                                        Me.ErrorProvider1.SetError(Me.TextEdit24, "Already Selected this LEDGER NAME..! Not able to Select Same Again..!!")
                                        MessageBox.Show("Already Selected this LEDGER NAME..! Not able to Select Same Again..!!", "WRONG  SELECTION..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                        Me.DataGridView2(1, Me.DataGridView2.CurrentRow.Index).Value = ""
                                        Me.TextEdit24.Text = ""
                                        Me.TextEdit24.Focus()
                                        Exit Sub
                                    End If
                                End If
                            Next
                        End If

                        ' The ledger id is written only after the duplicate check passes, so a
                        ' rejected pick leaves LedgerIDCol1 as it was.
                        Me.DataGridView2("LedgerIDCol1", Me.DataGridView2.CurrentRow.Index).Value = .Item("LedgerIDCol2", .CurrentRow.Index).Value

                        Dim SQLQuery As String
                        Dim MyConnectionString As String
                        ' The connection string comes from the "MyConnectionString" appSettings
                        ' key. The Using block closes the connection when the lookup ends.
                        MyConnectionString = ConfigurationManager.AppSettings("MyConnectionString")

                        Using MyConnection As New SqlClient.SqlConnection(MyConnectionString)
                            MyConnection.Open()

                            ' Matches on id, trimmed name and company together. The values are
                            ' sent as parameters, so the name text is never spliced into the SQL.
                            SQLQuery = "SELECT dutytaxtype, IsDutyTax, DTTax, CalcMethod, LedgerMast.IndirectAffect, LedgerMast.IndirectAffPer, LedgerMast.IndirectAffCalcFrom FROM LedgerMast" _
                                    & " WHERE ledgerid=@LedgerID" _
                                    & " and ledgername=@LedgerName and CompID =@CompID"
                            Dim SQLcmd As SqlClient.SqlCommand = New SqlClient.SqlCommand(SQLQuery, MyConnection)
                            SQLcmd.Parameters.AddWithValue("@LedgerID", .Item("LedgerIDCol2", .CurrentRow.Index).Value)
                            SQLcmd.Parameters.AddWithValue("@LedgerName", Trim(Me.TextEdit24.Text))
                            SQLcmd.Parameters.AddWithValue("@CompID", MyCompanyID)
                            Dim myReader As SqlClient.SqlDataReader = SQLcmd.ExecuteReader
                            ' When no LedgerMast row matches, the tax percent is reset to "0.00"
                            ' and the tax type to empty, and the amount is left untouched.
                            If myReader.HasRows = True Then
                                myReader.Read()
                                ' For a duty/tax ledger, the stored rate and type are copied into
                                ' the row first, because the amount formulas below read taxpercol
                                ' back.
                                If myReader("isdutytax") = True Then
                                    Me.DataGridView2("taxpercol", Me.DataGridView2.CurrentRow.Index).Value = myReader("dttax")
                                    Me.DataGridView2("taxtypecol", Me.DataGridView2.CurrentRow.Index).Value = myReader("dutytaxtype")
                                    ' "VAT Rate", "Surcharge On Tax" and "Tax Based On Item Rate"
                                    ' compute nothing here, so amountcol1 keeps its previous
                                    ' value. For example, with Label2 at 1000 and a rate of 5,
                                    ' "Additional Duty" gives 1000 / 100 * 5 = 50.
                                    If myReader("calcmethod") = "VAT Rate" Then
                                    ElseIf myReader("Calcmethod") = "Additional Duty" Then
                                        Me.DataGridView2("amountcol1", Me.DataGridView2.CurrentRow.Index).Value = CDec(Me.Label2.Text) / 100 * Me.DataGridView2("taxpercol", Me.DataGridView2.CurrentRow.Index).Value
                                    ElseIf myReader("calcmethod") = "On Total Sales" Then
                                        Me.DataGridView2("amountcol1", Me.DataGridView2.CurrentRow.Index).Value = CDec(Me.Label2.Text) / 100 * Me.DataGridView2("taxpercol", Me.DataGridView2.CurrentRow.Index).Value
                                    ElseIf myReader("calcmethod") = "Till Previous Row" Then
                                        ' The base is the running subtotal of the rows above. For
                                        ' example, with Label2 at 1000, an earlier Add row of 50
                                        ' and a rate of 10, the amount is 1050 / 100 * 10 = 105.
                                        Me.DataGridView2("amountcol1", Me.DataGridView2.CurrentRow.Index).Value = CDec(GetPreRowAmtTotal(Me.DataGridView2.CurrentRow.Index) / 100) * Me.DataGridView2("taxpercol", Me.DataGridView2.CurrentRow.Index).Value
                                    ElseIf myReader("calcmethod") = "Surcharge On Tax" Then
                                    ElseIf myReader("calcmethod") = "Tax Based On Item Rate" Then
                                    Else
                                        ' Any calculation method not named above falls back to a
                                        ' percentage of Label2's value.
                                        Me.DataGridView2("amountcol1", Me.DataGridView2.CurrentRow.Index).Value = CDec(Me.Label2.Text) / 100 * Me.DataGridView2("taxpercol", Me.DataGridView2.CurrentRow.Index).Value
                                    End If
                                    ' The two-place grid format is applied only in the duty/tax
                                    ' branch. The indirect branch and the zero branches leave the
                                    ' cell's format alone.
                                    Me.DataGridView2("amountcol1", Me.DataGridView2.CurrentRow.Index).Style.Format = GridMask(2)
                                ElseIf myReader("indirectaffect") = True Then
                                    If myReader("indirectaffcalcfrom") = "Sub Total" Then
                                        Me.DataGridView2("amountcol1", Me.DataGridView2.CurrentRow.Index).Value = CDec(Me.Label2.Text) / 100 * myReader("indirectaffper")
                                    ElseIf myReader("indirectaffcalcfrom") = "Till Previous Row" Then
                                        Me.DataGridView2("amountcol1", Me.DataGridView2.CurrentRow.Index).Value = CDec(GetPreRowAmtTotal(Me.DataGridView2.CurrentRow.Index) / 100) * myReader("indirectaffper")
                                    End If
                                    Me.DataGridView2("taxpercol", Me.DataGridView2.CurrentRow.Index).Value = "0.00"
                                    Me.DataGridView2("taxtypecol", Me.DataGridView2.CurrentRow.Index).Value = ""

                                Else
                                    ' A ledger that is neither duty/tax nor indirect-affect gets a
                                    ' zero rate and no tax type, and its amount is left as it was.
                                    Me.DataGridView2("taxpercol", Me.DataGridView2.CurrentRow.Index).Value = "0.00"
                                    Me.DataGridView2("taxtypecol", Me.DataGridView2.CurrentRow.Index).Value = ""
                                End If
                            Else
                                Me.DataGridView2("taxpercol", Me.DataGridView2.CurrentRow.Index).Value = "0.00"
                                Me.DataGridView2("taxtypecol", Me.DataGridView2.CurrentRow.Index).Value = ""
                            End If
                        End Using

                        ' Focus within the grid moves to this row's amount cell, and TextEdit25
                        ' receives the two-place mask from TextMask(2) before the lookup is
                        ' hidden.
                        Me.DataGridView2.CurrentCell = Me.DataGridView2("amountcol1", Me.DataGridView2.CurrentRow.Index)
                        Me.TextEdit25.Properties.Mask.EditMask = TextMask(2)
                        Me.LedMastQueryDataGridView.Visible = False
                    End With
                Else
                    ' No lookup match for the typed text means the entry is rejected. The name
                    ' cell and the editor are cleared, and focus stays in the editor for another
                    ' try.
                    Me.ToolStripStatusLabel1.Text = "Please Select DUTY/EXPENSE/INCOME Details..!!"
                    Me.Timer1.Enabled = True
                    Me.ErrorProvider1.SetError(Me.TextEdit24, "Please Select DUTY/EXPENSE/INCOME Details..!!")
                    MessageBox.Show("Please Select DUTY/EXPENSE/INCOME Details..!!", "DUTY/EXPENSE/INCOME ..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Me.DataGridView2(1, Me.DataGridView2.CurrentRow.Index).Value = ""
                    Me.TextEdit24.Text = ""
                    Me.TextEdit24.Focus()
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Returns Label2's value plus every earlier "Add" row's amount minus every earlier "Less"
    ''' row's amount, for rows 0 to RowIndex - 1. For example, Label2 1000, row 0 Add 50, row 1 Less
    ''' 20 and RowIndex 2 give 1030. RowIndex 0 returns Label2's value unchanged.
    ''' </summary>
    Private Function GetPreRowAmtTotal(ByVal RowIndex As Integer) As Decimal
        ' Label2 must hold text that CDec can convert, or the conversion throws before any row is
        ' read.
        Dim PreRowAmtTotal As Decimal = CDec(Label2.Text)
        Dim RowEntryCount As Integer
        With Me.DataGridView2
            For RowEntryCount = 0 To RowIndex - 1
                ' Rows whose first column is neither "Add" nor "Less" are skipped. Each earlier
                ' "Add" or "Less" row must hold an amount that CDec can convert.
                If .Item("addlesscol", RowEntryCount).Value = "Add" Then
                    PreRowAmtTotal = PreRowAmtTotal + CDec(.Item("amountcol1", RowEntryCount).Value)

                ElseIf .Item("addlesscol", RowEntryCount).Value = "Less" Then
                    PreRowAmtTotal = PreRowAmtTotal - CDec(.Item("amountcol1", RowEntryCount).Value)

                End If
            Next
        End With
        GetPreRowAmtTotal = PreRowAmtTotal
    End Function
    ''' <summary>
    ''' Commits the lookup's highlighted ledger when Enter or Tab is pressed inside the lookup grid
    ''' itself. It runs only when the grid has a current row, and it repeats the editor path's
    ''' duplicate check and LedgerMast lookup.
    ''' </summary>
    Private Sub LedMastQueryDataGridView_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles LedMastQueryDataGridView.KeyDown
        If (e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab) AndAlso LedMastQueryDataGridView.CurrentRow IsNot Nothing Then
            ' Marks the key as consumed by this handler before the selection is copied.
            e.Handled = True
            Dim i As Integer = 0
            With Me.LedMastQueryDataGridView
                Me.TextEdit24.Text = Trim(.Item("LedgerNamecol", .CurrentRow.Index).Value)
                Me.DataGridView2(1, Me.DataGridView2.CurrentRow.Index).Value = Me.TextEdit24.Text

                ' CurrentRow.Index is never negative for an existing row, so the duplicate scan
                ' runs whenever DataGridView2 has a current row.
                If Me.DataGridView2.CurrentRow.Index >= 0 Then
                    For i = 0 To Me.DataGridView2.RowCount - 1
                        If Me.DataGridView2.CurrentRow.Index <> Me.DataGridView2(1, i).RowIndex Then
                            If Me.DataGridView2(1, i).Value = Me.DataGridView2(1, Me.DataGridView2.CurrentRow.Index).Value Then
                                Me.ToolStripStatusLabel1.Text = "Already Selected this LEDGER NAME..! Not able to Select Same Again..!!"
                                Me.Timer1.Enabled = True
                                Me.ErrorProvider1.SetError(Me.TextEdit24, "Already Selected this LEDGER NAME..! Not able to Select Same Again..!!")
                                MessageBox.Show("Already Selected this LEDGER NAME..! Not able to Select Same Again..!!", "WRONG  SELECTION..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                Me.DataGridView2(1, Me.DataGridView2.CurrentRow.Index).Value = ""
                                Me.TextEdit24.Text = ""
                                Me.TextEdit24.Focus()
                                Exit Sub
                            End If
                        End If
                    Next
                End If

                ' As in the editor path, the id is copied only once the name is known to be unique
                ' among the rows.
                Me.DataGridView2("LedgerIDCol1", Me.DataGridView2.CurrentRow.Index).Value = .Item("LedgerIDCol2", .CurrentRow.Index).Value

                Dim SQLQuery As String
                Dim MyConnectionString As String
                MyConnectionString = ConfigurationManager.AppSettings("MyConnectionString")

                Using MyConnection As New SqlClient.SqlConnection(MyConnectionString)
                    MyConnection.Open()

                    SQLQuery = "SELECT dutytaxtype, IsDutyTax, DTTax, CalcMethod, LedgerMast.IndirectAffect, LedgerMast.IndirectAffPer, LedgerMast.IndirectAffCalcFrom FROM LedgerMast" _
                            & " WHERE ledgerid=@LedgerID" _
                            & " and ledgername=@LedgerName and CompID =@CompID"
                    Dim SQLcmd As SqlClient.SqlCommand = New SqlClient.SqlCommand(SQLQuery, MyConnection)
                    SQLcmd.Parameters.AddWithValue("@LedgerID", .Item("LedgerIDCol2", .CurrentRow.Index).Value)
                    SQLcmd.Parameters.AddWithValue("@LedgerName", Trim(Me.TextEdit24.Text))
                    SQLcmd.Parameters.AddWithValue("@CompID", MyCompanyID)
                    ' From here the branches mirror the editor path. "Surcharge On Tax" is tested
                    ' before "Till Previous Row" here, but the method strings are distinct, so
                    ' each maps to the same result either way.
                    Dim myReader As SqlClient.SqlDataReader = SQLcmd.ExecuteReader
                    If myReader.HasRows = True Then
                        myReader.Read()
                        If myReader("isdutytax") = True Then
                            Me.DataGridView2("taxpercol", Me.DataGridView2.CurrentRow.Index).Value = myReader("dttax")
                            Me.DataGridView2("taxtypecol", Me.DataGridView2.CurrentRow.Index).Value = myReader("dutytaxtype")
                            If myReader("calcmethod") = "VAT Rate" Then
                            ElseIf myReader("Calcmethod") = "Additional Duty" Then
                                Me.DataGridView2("amountcol1", Me.DataGridView2.CurrentRow.Index).Value = CDec(Me.Label2.Text) / 100 * Me.DataGridView2("taxpercol", Me.DataGridView2.CurrentRow.Index).Value
                            ElseIf myReader("calcmethod") = "On Total Sales" Then
                                Me.DataGridView2("amountcol1", Me.DataGridView2.CurrentRow.Index).Value = CDec(Me.Label2.Text) / 100 * Me.DataGridView2("taxpercol", Me.DataGridView2.CurrentRow.Index).Value
                            ElseIf myReader("calcmethod") = "Surcharge On Tax" Then
                            ElseIf myReader("calcmethod") = "Till Previous Row" Then
                                ' The running subtotal covers only rows above the current one, so
                                ' the order of rows in DataGridView2 changes this amount.
                                Me.DataGridView2("amountcol1", Me.DataGridView2.CurrentRow.Index).Value = CDec(GetPreRowAmtTotal(Me.DataGridView2.CurrentRow.Index) / 100) * Me.DataGridView2("taxpercol", Me.DataGridView2.CurrentRow.Index).Value
                            ElseIf myReader("calcmethod") = "Tax Based On Item Rate" Then
                            Else
                                Me.DataGridView2("amountcol1", Me.DataGridView2.CurrentRow.Index).Value = CDec(Me.Label2.Text) / 100 * Me.DataGridView2("taxpercol", Me.DataGridView2.CurrentRow.Index).Value
                            End If
                            Me.DataGridView2("amountcol1", Me.DataGridView2.CurrentRow.Index).Style.Format = GridMask(2)
                        ElseIf myReader("indirectaffect") = True Then
                            If myReader("indirectaffcalcfrom") = "Sub Total" Then
                                Me.DataGridView2("amountcol1", Me.DataGridView2.CurrentRow.Index).Value = CDec(Me.Label2.Text) / 100 * myReader("indirectaffper")
                            ElseIf myReader("indirectaffcalcfrom") = "Till Previous Row" Then
                                ' Uses the same running subtotal, scaled by IndirectAffPer instead
                                ' of the duty rate.
                                Me.DataGridView2("amountcol1", Me.DataGridView2.CurrentRow.Index).Value = CDec(GetPreRowAmtTotal(Me.DataGridView2.CurrentRow.Index) / 100) * myReader("indirectaffper")
                            End If
                            Me.DataGridView2("taxpercol", Me.DataGridView2.CurrentRow.Index).Value = "0.00"
                            Me.DataGridView2("taxtypecol", Me.DataGridView2.CurrentRow.Index).Value = ""

                        Else
                            Me.DataGridView2("taxpercol", Me.DataGridView2.CurrentRow.Index).Value = "0.00"
                            Me.DataGridView2("taxtypecol", Me.DataGridView2.CurrentRow.Index).Value = ""
                        End If
                    Else
                        Me.DataGridView2("taxpercol", Me.DataGridView2.CurrentRow.Index).Value = "0.00"
                        Me.DataGridView2("taxtypecol", Me.DataGridView2.CurrentRow.Index).Value = ""
                    End If
                End Using

                ' Ends like the editor path. Focus goes to the amount cell, TextEdit25 gets its
                ' mask, and the lookup is hidden.
                Me.DataGridView2.CurrentCell = Me.DataGridView2("amountcol1", Me.DataGridView2.CurrentRow.Index)
                Me.TextEdit25.Properties.Mask.EditMask = TextMask(2)
                Me.LedMastQueryDataGridView.Visible = False
            End With
        End If
    End Sub
End Class
