' Runs the add/less ledger grid (DataGridView2) of the sale bill, using TextEdit24 as the
' ledger-name editor and LedMastQueryDataGridView as a pick list under it. GotFocus and
' TextChanged refill the pick list through TALedMastQuery. The query variant depends on whether
' the current bill row says "Add" or "Less", and on which variants IsInQueryFound,
' GetInTaxSubGrpQuery and GetInTaxGrpQuery report for the ComboBoxEdit11 text. Enter or Tab,
' pressed in either the editor or the pick list, commits the pick list's current row to the bill
' row and rejects a ledger already used on another row. It then reads that ledger's duty/tax
' settings from LedgerMast for CurAcYear and MyCompanyID, and fills the rate, type and amount
' cells. Both commit paths carry the same logic, so a change to the duplicate rule or the amount
' rules has to be made in both handlers.
Imports DevExpress.XtraPrinting
Imports System.Drawing.Printing
Imports System.Data.SqlClient
Imports RobinAttributs
Imports System.Threading
Imports System.Configuration

Partial Public Class SaleBill
    Inherits System.Windows.Forms.Form

#Region "Shortcut Keys"
    ''' <summary>
    ''' Up/Down moves focus into the pick list only when it has rows, so the user can choose with
    ''' the arrow keys. Enter/Tab either finishes entry, when the editor is empty, or commits the
    ''' pick list's current row to the current DataGridView2 row.
    ''' </summary>
    Private Sub TextEdit24_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit24.KeyDown
        ' Loop index for the duplicate scan below.
        Dim RowT As Integer = 0
        If (e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down) Then
            If LedMastQueryDataGridView.RowCount > 0 Then
                LedMastQueryDataGridView.Focus()
            Else
                TextEdit24.Focus()
            End If
        End If
        If (e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab) Then
            ' Empty text means the user is done. Yes removes the current (blank) bill row, clears
            ' the grid's current cell, hides the editor and pick list, and sends focus to
            ' TextEdit17. No keeps focus here so a ledger can still be chosen.
            If Trim(TextEdit24.Text) = "" Then
                Dim result As MsgBoxResult = MsgBox("Are You FINISHED..?!", MsgBoxStyle.YesNo, "FINISH..?!")
                If result = MsgBoxResult.Yes Then
                    ' Relies on DataGridView2.CurrentRow still being set. Clearing CurrentCell
                    ' right after leaves no row current once the row is gone.
                    Me.DataGridView2.Rows.RemoveAt(DataGridView2.CurrentRow.Index)
                    DataGridView2.CurrentCell = Nothing
                    Me.TextEdit17.Focus()
                    TextEdit24.Visible = False
                    LedMastQueryDataGridView.Visible = False
                Else
                    TextEdit24.Focus()
                End If
            Else
                ' The name written to the bill comes from the pick list's current row, not from
                ' the typed text. A partial entry such as the first few letters is therefore
                ' replaced by the full ledger name.
                If LedMastQueryDataGridView.RowCount > 0 Then
                    With LedMastQueryDataGridView
                        ' The name goes into column 1 of the bill row before the duplicate scan,
                        ' so the scan compares every other row against this new value.
                        TextEdit24.Text = Trim(.Item("LedgerNamecol", .CurrentRow.Index).Value)
                        Me.DataGridView2.Item(1, DataGridView2.CurrentRow.Index).Value = TextEdit24.Text

                        'Check the duplicate value entered in the Datagrid....
                        If DataGridView2.CurrentRow.Index >= 0 Then
                            For RowT = 0 To DataGridView2.RowCount - 1
                                ' Item(1, RowT).RowIndex equals RowT, so this skips the current
                                ' row itself.
                                If DataGridView2.CurrentRow.Index <> DataGridView2.Item(1, RowT).RowIndex Then
                                    If (DataGridView2.Item(1, RowT).Value = DataGridView2.Item(1, DataGridView2.CurrentRow.Index).Value) Then
                                        ToolStripStatusLabel1.Text = "Already Selected this LEDGER NAME..! Not able to Select Same Again..!!"
                                        ' Timer1 is started together with each status-bar message
                                        ' set in this file.
                                        Timer1.Enabled = True
                                        ErrorProvider1.SetError(TextEdit24, "Already Selected this LEDGER NAME..! Not able to Select Same Again..!!")
                                        MessageBox.Show("Already Selected this LEDGER NAME..! Not able to Select Same Again..!!", "WRONG  SELECTION..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)

                                        ' The ID column is written only after the scan passes, so
                                        ' on rejection LedgerIDCol1 keeps whatever it held before.
                                        DataGridView2.Item(1, DataGridView2.CurrentRow.Index).Value = ""
                                        TextEdit24.Text = ""
                                        TextEdit24.Focus()
                                        Exit Sub
                                    End If
                                End If
                            Next
                        End If


                        ' The ID comes from the same pick-list row as the name, and the query
                        ' below filters on both. Both values must come from one row, or the query
                        ' returns nothing.
                        Me.DataGridView2.Item("LedgerIDCol1", DataGridView2.CurrentRow.Index).Value = .Item("LedgerIDCol2", .CurrentRow.Index).Value
                        ' Connection string comes from the MyConnectionString app setting; the
                        ' Using block closes the connection when the lookup finishes.
                        Dim consString As String = ConfigurationManager.AppSettings("MyConnectionString")
                        Using consql As New System.Data.SqlClient.SqlConnection(consString)
                            consql.Open()
                            ' Returns the settings only when the ledger has a ledgermastyear row
                            ' for the given year and its ID, name and company all match. Any
                            ' mismatch yields no rows, and the bill row then gets a zero rate.
                            Dim sql As String = "SELECT LedgerMast.DutyTaxType, LedgerMast.IsDutyTax, LedgerMast.DTTax, LedgerMast.CalcMethod, LedgerMast.IndirectAffect, LedgerMast.IndirectAffPer, LedgerMast.IndirectAffCalcFrom FROM LedgerMast INNER JOIN ledgermastyear ON ledgermast.ledgerid=ledgermastyear.ledgerid WHERE ledgermastyear.year=@Year and LedgerMast.ledgerid=@LedgerID and LedgerMast.ledgername=@LedgerName and LedgerMast.CompID =@CompID"
                            Dim com As New SqlCommand(sql, consql)
                            ' An empty string replaces a Nothing CurAcYear so the parameter always
                            ' carries a value.
                            com.Parameters.AddWithValue("@Year", If(CurAcYear, ""))
                            com.Parameters.AddWithValue("@LedgerID", .Item("LedgerIDCol2", .CurrentRow.Index).Value)
                            com.Parameters.AddWithValue("@LedgerName", Trim(TextEdit24.Text))
                            com.Parameters.AddWithValue("@CompID", MyCompanyID)
                            Dim dtR As SqlDataReader = com.ExecuteReader
                            ' Only the first matching row is read.
                            If dtR.HasRows = True Then
                                dtR.Read()
                                ' Three outcomes. A duty/tax ledger takes its rate from DTTax and
                                ' its amount from CalcMethod. An indirect-affect ledger takes
                                ' IndirectAffPer with IndirectAffCalcFrom, and its rate shows as
                                ' 0.00. Any other ledger gets rate 0.00 and a blank type, with the
                                ' amount cell left as it was.
                                If dtR("isdutytax") = True Then
                                    Me.DataGridView2.Item("taxpercol", DataGridView2.CurrentRow.Index).Value = dtR("dttax")
                                    Me.DataGridView2.Item("taxtypecol", DataGridView2.CurrentRow.Index).Value = dtR("dutytaxtype")
                                    If dtR("calcmethod") = "VAT Rate" Then
                                    ElseIf dtR("Calcmethod") = "Additional Duty" Then
                                        ' Base is the value shown in Label2, divided by 100 and
                                        ' multiplied by the rate just stored. Example: Label2
                                        ' showing 2500 with a DTTax of 12 gives 2500 / 100 * 12 =
                                        ' 300.
                                        Me.DataGridView2.Item("amountcol1", DataGridView2.CurrentRow.Index).Value = ((CDec(Label2.Text) / 100) * Me.DataGridView2.Item("taxpercol", DataGridView2.CurrentRow.Index).Value)
                                    ElseIf dtR("calcmethod") = "On Total Sales" Then
                                        Me.DataGridView2.Item("amountcol1", DataGridView2.CurrentRow.Index).Value = ((CDec(Label2.Text) / 100) * Me.DataGridView2.Item("taxpercol", DataGridView2.CurrentRow.Index).Value)
                                    ElseIf dtR("calcmethod") = "Till Previous Row" Then
                                        ' Base here is GetPreRowAmtTotal for the current row index
                                        ' instead of Label2. Example: a base of 400 at rate 5
                                        ' gives 400 / 100 * 5 = 20.
                                        Me.DataGridView2.Item("amountcol1", DataGridView2.CurrentRow.Index).Value = ((GetPreRowAmtTotal(DataGridView2.CurrentRow.Index, 0) / 100) * Me.DataGridView2.Item("taxpercol", DataGridView2.CurrentRow.Index).Value)
                                    ElseIf dtR("calcmethod") = "Surcharge On Tax" Then
                                    ElseIf dtR("calcmethod") = "Tax Based On Item Rate" Then
                                    Else
                                        ' Any CalcMethod not named above falls back to the
                                        ' Label2-based calculation.
                                        Me.DataGridView2.Item("amountcol1", DataGridView2.CurrentRow.Index).Value = ((CDec(Label2.Text) / 100) * Me.DataGridView2.Item("taxpercol", DataGridView2.CurrentRow.Index).Value)
                                    End If
                                    ' The amount display format is set only for duty/tax ledgers,
                                    ' using CurBalance.GridMask(2).
                                    Me.DataGridView2.Item("amountcol1", DataGridView2.CurrentRow.Index).Style.Format = CurBalance.GridMask(2)
                                ElseIf dtR("indirectaffect") = True Then
                                    ' "Sub Total" uses Label2's value and "Till Previous Row" uses
                                    ' GetPreRowAmtTotal. Example: IndirectAffPer 2 on a base of
                                    ' 1000 gives 20. Any other IndirectAffCalcFrom leaves the
                                    ' amount cell unchanged.
                                    If dtR("indirectaffcalcfrom") = "Sub Total" Then
                                        Me.DataGridView2.Item("amountcol1", DataGridView2.CurrentRow.Index).Value = ((CDec(Label2.Text) / 100) * dtR("indirectaffper"))
                                    ElseIf dtR("indirectaffcalcfrom") = "Till Previous Row" Then
                                        Me.DataGridView2.Item("amountcol1", DataGridView2.CurrentRow.Index).Value = ((GetPreRowAmtTotal(DataGridView2.CurrentRow.Index, 0) / 100) * dtR("indirectaffper"))
                                    End If
                                    ' The percentage is not copied into the row's rate column; the
                                    ' rate shows "0.00" and the type is blank.
                                    Me.DataGridView2.Item("taxpercol", DataGridView2.CurrentRow.Index).Value = "0.00"
                                    Me.DataGridView2.Item("taxtypecol", DataGridView2.CurrentRow.Index).Value = ""
                                Else
                                    Me.DataGridView2.Item("taxpercol", DataGridView2.CurrentRow.Index).Value = "0.00"
                                    Me.DataGridView2.Item("taxtypecol", DataGridView2.CurrentRow.Index).Value = ""
                                End If
                            Else
                                Me.DataGridView2.Item("taxpercol", DataGridView2.CurrentRow.Index).Value = "0.00"
                                Me.DataGridView2.Item("taxtypecol", DataGridView2.CurrentRow.Index).Value = ""
                            End If
                        End Using

                        ' Moves the grid's current cell to the amount column, so the computed
                        ' value can be checked or changed next. TextEdit25's edit mask is then set
                        ' from CurBalance.TextMask(2).
                        Me.DataGridView2.CurrentCell = Me.DataGridView2.Item("amountcol1", Me.DataGridView2.CurrentRow.Index)
                        TextEdit25.Properties.Mask.EditMask = CurBalance.TextMask(2)
                        LedMastQueryDataGridView.Visible = False
                    End With
                Else
                    ' Text was typed but the pick list is empty, so no ledger can match. The name
                    ' cell and editor are cleared and focus stays here for another try.
                    ToolStripStatusLabel1.Text = "Please Select DUTY/EXPENSE/INCOME Details..!!"
                    Timer1.Enabled = True
                    ErrorProvider1.SetError(TextEdit24, "Please Select DUTY/EXPENSE/INCOME Details..!!")
                    MessageBox.Show("Please Select DUTY/EXPENSE/INCOME Details..!!", "DUTY/EXPENSE/INCOME ..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Me.DataGridView2.Item(1, DataGridView2.CurrentRow.Index).Value = ""
                    TextEdit24.Text = ""
                    TextEdit24.Focus()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Commits the pick list's current row on Enter/Tab, running the same steps as the non-empty
    ''' branch of TextEdit24_KeyDown. The CurrentRow check keeps an empty or unselected list from
    ''' being read.
    ''' </summary>
    Private Sub LedMastQueryDataGridView_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles LedMastQueryDataGridView.KeyDown
        If (e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab) AndAlso LedMastQueryDataGridView.CurrentRow IsNot Nothing Then
            ' Marks the key as handled so the pick list's own key processing can be skipped for
            ' this commit.
            e.Handled = True
            Dim RowT As Integer = 0
            With LedMastQueryDataGridView
                ' Overwrites whatever was typed in the editor with the full ledger name from the
                ' selected row.
                TextEdit24.Text = Trim(.Item("LedgerNamecol", .CurrentRow.Index).Value)
                Me.DataGridView2.Item(1, DataGridView2.CurrentRow.Index).Value = TextEdit24.Text

                'Check the duplicate value entered in the Datagrid....
                If DataGridView2.CurrentRow.Index >= 0 Then
                    For RowT = 0 To DataGridView2.RowCount - 1
                        If DataGridView2.CurrentRow.Index <> DataGridView2.Item(1, RowT).RowIndex Then
                            If (DataGridView2.Item(1, RowT).Value = DataGridView2.Item(1, DataGridView2.CurrentRow.Index).Value) Then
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


                ' Written only after the duplicate scan passes; also used as the @LedgerID filter
                ' below.
                Me.DataGridView2.Item("LedgerIDCol1", DataGridView2.CurrentRow.Index).Value = .Item("LedgerIDCol2", .CurrentRow.Index).Value
                Dim consString As String = ConfigurationManager.AppSettings("MyConnectionString")
                ' Same settings lookup as in TextEdit24_KeyDown; the connection closes when the
                ' block ends.
                Using consql As New System.Data.SqlClient.SqlConnection(consString)
                    consql.Open()
                    Dim sql As String = "SELECT LedgerMast.DutyTaxType, LedgerMast.IsDutyTax, LedgerMast.DTTax, LedgerMast.CalcMethod, LedgerMast.IndirectAffect, LedgerMast.IndirectAffPer, LedgerMast.IndirectAffCalcFrom FROM LedgerMast INNER JOIN ledgermastyear ON ledgermast.ledgerid=ledgermastyear.ledgerid WHERE ledgermastyear.year=@Year and LedgerMast.ledgerid=@LedgerID and LedgerMast.ledgername=@LedgerName and LedgerMast.CompID =@CompID"
                    Dim com As New SqlCommand(sql, consql)
                    com.Parameters.AddWithValue("@Year", If(CurAcYear, ""))
                    com.Parameters.AddWithValue("@LedgerID", .Item("LedgerIDCol2", .CurrentRow.Index).Value)
                    com.Parameters.AddWithValue("@LedgerName", Trim(TextEdit24.Text))
                    com.Parameters.AddWithValue("@CompID", MyCompanyID)
                    Dim dtR As SqlDataReader = com.ExecuteReader
                    If dtR.HasRows = True Then
                        dtR.Read()
                        ' Duty/tax, indirect-affect and plain ledgers are handled exactly as in
                        ' TextEdit24_KeyDown, including the Label2 and GetPreRowAmtTotal bases.
                        If dtR("isdutytax") = True Then
                            Me.DataGridView2.Item("taxpercol", DataGridView2.CurrentRow.Index).Value = dtR("dttax")
                            Me.DataGridView2.Item("taxtypecol", DataGridView2.CurrentRow.Index).Value = dtR("dutytaxtype")
                            If dtR("calcmethod") = "VAT Rate" Then
                            ElseIf dtR("Calcmethod") = "Additional Duty" Then
                                Me.DataGridView2.Item("amountcol1", DataGridView2.CurrentRow.Index).Value = ((CDec(Label2.Text) / 100) * Me.DataGridView2.Item("taxpercol", DataGridView2.CurrentRow.Index).Value)
                            ElseIf dtR("calcmethod") = "On Total Sales" Then
                                Me.DataGridView2.Item("amountcol1", DataGridView2.CurrentRow.Index).Value = ((CDec(Label2.Text) / 100) * Me.DataGridView2.Item("taxpercol", DataGridView2.CurrentRow.Index).Value)
                            ElseIf dtR("calcmethod") = "Till Previous Row" Then
                                Me.DataGridView2.Item("amountcol1", DataGridView2.CurrentRow.Index).Value = ((GetPreRowAmtTotal(DataGridView2.CurrentRow.Index, 0) / 100) * Me.DataGridView2.Item("taxpercol", DataGridView2.CurrentRow.Index).Value)
                            ElseIf dtR("calcmethod") = "Surcharge On Tax" Then
                            ElseIf dtR("calcmethod") = "Tax Based On Item Rate" Then
                            Else
                                Me.DataGridView2.Item("amountcol1", DataGridView2.CurrentRow.Index).Value = ((CDec(Label2.Text) / 100) * Me.DataGridView2.Item("taxpercol", DataGridView2.CurrentRow.Index).Value)
                            End If
                            Me.DataGridView2.Item("amountcol1", DataGridView2.CurrentRow.Index).Style.Format = CurBalance.GridMask(2)
                        ElseIf dtR("indirectaffect") = True Then
                            ' "Sub Total" takes Label2 as the base and "Till Previous Row" takes
                            ' GetPreRowAmtTotal; other values leave the amount cell untouched.
                            If dtR("indirectaffcalcfrom") = "Sub Total" Then
                                Me.DataGridView2.Item("amountcol1", DataGridView2.CurrentRow.Index).Value = ((CDec(Label2.Text) / 100) * dtR("indirectaffper"))
                            ElseIf dtR("indirectaffcalcfrom") = "Till Previous Row" Then
                                Me.DataGridView2.Item("amountcol1", DataGridView2.CurrentRow.Index).Value = ((GetPreRowAmtTotal(DataGridView2.CurrentRow.Index, 0) / 100) * dtR("indirectaffper"))
                            End If
                            Me.DataGridView2.Item("taxpercol", DataGridView2.CurrentRow.Index).Value = "0.00"
                            Me.DataGridView2.Item("taxtypecol", DataGridView2.CurrentRow.Index).Value = ""
                        Else
                            Me.DataGridView2.Item("taxpercol", DataGridView2.CurrentRow.Index).Value = "0.00"
                            Me.DataGridView2.Item("taxtypecol", DataGridView2.CurrentRow.Index).Value = ""
                        End If
                    Else
                        Me.DataGridView2.Item("taxpercol", DataGridView2.CurrentRow.Index).Value = "0.00"
                        Me.DataGridView2.Item("taxtypecol", DataGridView2.CurrentRow.Index).Value = ""
                    End If
                End Using
                ' Ends like the editor path: the amount cell becomes current, TextEdit25's mask is
                ' set, and the pick list is hidden.
                Me.DataGridView2.CurrentCell = Me.DataGridView2.Item("amountcol1", Me.DataGridView2.CurrentRow.Index)
                TextEdit25.Properties.Mask.EditMask = CurBalance.TextMask(2)
                LedMastQueryDataGridView.Visible = False
            End With
        End If
    End Sub
#End Region


#Region "TextEdit24 GotFocus evetns"
    ''' <summary>
    ''' Shows and refills the pick list each time the editor gains focus. The current row's first
    ''' column decides the flags. "Add" gives IsTaxAffect False, IsAddrSelected True and "Credit".
    ''' "Less" gives IsTaxAffect True, IsAddrSelected False and "Debit". Any other value keeps the
    ''' defaults False, True and an empty condition.
    ''' </summary>
    Private Sub TextEdit24_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit24.GotFocus
        LedMastQueryDataGridView.Visible = True
        Dim IsTaxAffect As Boolean = False, DataGridCondn As String = ""
        Dim IsAddrSelected As Boolean = True, IsTaxSubGrp As Boolean = False
        Dim IsTaxGrp As Boolean = False
        If Me.DataGridView2(0, DataGridView2.CurrentRow.Index).Value = "Add" Then
            IsTaxAffect = False : IsAddrSelected = True : DataGridCondn = "Credit"
        ElseIf Me.DataGridView2(0, DataGridView2.CurrentRow.Index).Value = "Less" Then
            IsTaxAffect = True : IsAddrSelected = False : DataGridCondn = "Debit"
        End If
        ' Empty text uses the unfiltered query variants; otherwise the Like variants receive the
        ' typed text as an extra filter.
        If Trim(TextEdit24.Text) = "" Then
            Try
                ' When IsInQueryFound is False for "Sales" and the ComboBoxEdit11 text, no fill
                ' runs and the pick list keeps its previous rows.
                If IsInQueryFound("Sales", ComboBoxEdit11.Text) = True Then
                    IsTaxSubGrp = GetInTaxSubGrpQuery(DataGridCondn, "Sales", ComboBoxEdit11.Text)
                    IsTaxGrp = GetInTaxGrpQuery(DataGridCondn, "Sales", ComboBoxEdit11.Text)
                    ' The two flags choose one of three fill methods. When both are False, nothing
                    ' is filled and the pick list keeps its previous contents.
                    If (IsTaxSubGrp = True And IsTaxGrp = True) Then
                        Me.TALedMastQuery.InTaxGrpSubGrp(Me.EasyaccountDataSet.LedMastQuery, MyCompanyID, CurAcYear, True, IsTaxAffect, ComboBoxEdit11.Text, "Sales", IsAddrSelected)
                    ElseIf IsTaxSubGrp = True And IsTaxGrp = False Then
                        Me.TALedMastQuery.InTaxSubGrp(Me.EasyaccountDataSet.LedMastQuery, MyCompanyID, CurAcYear, True, IsTaxAffect, ComboBoxEdit11.Text, "Sales", IsAddrSelected)
                    ElseIf IsTaxSubGrp = False And IsTaxGrp = True Then
                        Me.TALedMastQuery.InTaxGrp(Me.EasyaccountDataSet.LedMastQuery, MyCompanyID, CurAcYear, True, IsTaxAffect, ComboBoxEdit11.Text, "Sales", IsAddrSelected)
                    End If
                End If
            Catch ex As Exception
                ' Fill errors are reported in a message box instead of escaping the focus event.
                MessageBox.Show(ex.Message)
            End Try
        Else
            Try
                If IsInQueryFound("Sales", ComboBoxEdit11.Text) = True Then
                    IsTaxSubGrp = GetInTaxSubGrpQuery(DataGridCondn, "Sales", ComboBoxEdit11.Text)
                    IsTaxGrp = GetInTaxGrpQuery(DataGridCondn, "Sales", ComboBoxEdit11.Text)
                    If (IsTaxSubGrp = True And IsTaxGrp = True) Then
                        ' Same choice of method as the empty-text branch, but the Like variants
                        ' also take TextEdit24.Text.
                        Me.TALedMastQuery.InTaxGrpSubGrpLike(Me.EasyaccountDataSet.LedMastQuery, MyCompanyID, CurAcYear, TextEdit24.Text, True, IsTaxAffect, ComboBoxEdit11.Text, "Sales", IsAddrSelected)
                    ElseIf IsTaxSubGrp = True And IsTaxGrp = False Then
                        Me.TALedMastQuery.InTaxSubGrpLike(Me.EasyaccountDataSet.LedMastQuery, MyCompanyID, CurAcYear, TextEdit24.Text, True, IsTaxAffect, ComboBoxEdit11.Text, "Sales", IsAddrSelected)
                    ElseIf IsTaxSubGrp = False And IsTaxGrp = True Then
                        Me.TALedMastQuery.InTaxGrpLike(Me.EasyaccountDataSet.LedMastQuery, MyCompanyID, CurAcYear, TextEdit24.Text, True, IsTaxAffect, ComboBoxEdit11.Text, "Sales", IsAddrSelected)
                    End If
                End If
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Each typed character is passed to CurBalance.TCase along with the current text, and the
    ''' returned character replaces the one typed.
    ''' </summary>
    Private Sub TextEdit24_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit24.KeyPress
        e.KeyChar = CurBalance.TCase(e.KeyChar, TextEdit24.Text)
    End Sub
    ''' <summary>
    ''' Repeats the GotFocus logic whenever the editor's text changes, so the pick list is
    ''' re-queried with the Like variants on each edit. It switches to the unfiltered variants once
    ''' the text is cleared.
    ''' </summary>
    Private Sub TextEdit24_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit24.TextChanged
        LedMastQueryDataGridView.Visible = True
        Dim IsTaxAffect As Boolean = False, DataGridCondn As String = ""
        Dim IsAddrSelected As Boolean = True, IsTaxSubGrp As Boolean = False
        Dim IsTaxGrp As Boolean = False
        ' Same Add/Less flag mapping as in GotFocus; a row with neither value keeps the defaults.
        If Me.DataGridView2(0, DataGridView2.CurrentRow.Index).Value = "Add" Then
            IsTaxAffect = False : IsAddrSelected = True : DataGridCondn = "Credit"
        ElseIf Me.DataGridView2(0, DataGridView2.CurrentRow.Index).Value = "Less" Then
            IsTaxAffect = True : IsAddrSelected = False : DataGridCondn = "Debit"
        End If

        ' Clearing the text brings back the full list for the current Add/Less side.
        If Trim(TextEdit24.Text) = "" Then
            Try
                If IsInQueryFound("Sales", ComboBoxEdit11.Text) = True Then
                    IsTaxSubGrp = GetInTaxSubGrpQuery(DataGridCondn, "Sales", ComboBoxEdit11.Text)
                    IsTaxGrp = GetInTaxGrpQuery(DataGridCondn, "Sales", ComboBoxEdit11.Text)
                    If (IsTaxSubGrp = True And IsTaxGrp = True) Then
                        Me.TALedMastQuery.InTaxGrpSubGrp(Me.EasyaccountDataSet.LedMastQuery, MyCompanyID, CurAcYear, True, IsTaxAffect, ComboBoxEdit11.Text, "Sales", IsAddrSelected)
                    ElseIf IsTaxSubGrp = True And IsTaxGrp = False Then
                        Me.TALedMastQuery.InTaxSubGrp(Me.EasyaccountDataSet.LedMastQuery, MyCompanyID, CurAcYear, True, IsTaxAffect, ComboBoxEdit11.Text, "Sales", IsAddrSelected)
                    ElseIf IsTaxSubGrp = False And IsTaxGrp = True Then
                        Me.TALedMastQuery.InTaxGrp(Me.EasyaccountDataSet.LedMastQuery, MyCompanyID, CurAcYear, True, IsTaxAffect, ComboBoxEdit11.Text, "Sales", IsAddrSelected)
                    End If
                End If
            Catch ex As Exception
                ' Errors from the fill show as a message instead of propagating out of the event.
                MessageBox.Show(ex.Message)
            End Try
        Else
            Try
                ' Filtered refill; as in the empty branch, the pick list keeps its old rows when
                ' IsInQueryFound is False or both flags are False.
                If IsInQueryFound("Sales", ComboBoxEdit11.Text) = True Then
                    IsTaxSubGrp = GetInTaxSubGrpQuery(DataGridCondn, "Sales", ComboBoxEdit11.Text)
                    IsTaxGrp = GetInTaxGrpQuery(DataGridCondn, "Sales", ComboBoxEdit11.Text)
                    If (IsTaxSubGrp = True And IsTaxGrp = True) Then
                        Me.TALedMastQuery.InTaxGrpSubGrpLike(Me.EasyaccountDataSet.LedMastQuery, MyCompanyID, CurAcYear, TextEdit24.Text, True, IsTaxAffect, ComboBoxEdit11.Text, "Sales", IsAddrSelected)
                    ElseIf IsTaxSubGrp = True And IsTaxGrp = False Then
                        Me.TALedMastQuery.InTaxSubGrpLike(Me.EasyaccountDataSet.LedMastQuery, MyCompanyID, CurAcYear, TextEdit24.Text, True, IsTaxAffect, ComboBoxEdit11.Text, "Sales", IsAddrSelected)
                    ElseIf IsTaxSubGrp = False And IsTaxGrp = True Then
                        Me.TALedMastQuery.InTaxGrpLike(Me.EasyaccountDataSet.LedMastQuery, MyCompanyID, CurAcYear, TextEdit24.Text, True, IsTaxAffect, ComboBoxEdit11.Text, "Sales", IsAddrSelected)
                    End If
                End If
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        End If

    End Sub
#End Region
End Class
