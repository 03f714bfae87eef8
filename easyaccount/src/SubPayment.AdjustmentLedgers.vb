' Handles keyboard-driven entry of adjustment lines, narration and bill payments on the SubPayment
' form. A ledger name typed in TextEdit24 is searched through TALedMastQuery and chosen from
' LedMastQueryDataGridView. It is then checked against the other rows of DataGridView2 for repeats
' and given an amount, either typed in TextEdit25 or, for ledgers set in LedgerMast to derive from
' "Sub Total", taken as a percentage of Label4. Each adjustment row's first column ("Add" or
' "Less") decides the flags and the "Debit"/"Credit" string used in that search. TextEdit9 records
' the amount paid against the current bill row of DataGridView1, caps it at the unpaid balance and
' hands focus to the adjustment grid after the last bill, while TextEdit8 and
' NarrationDataGridView pick a narration before focus moves to SimpleButton3.
Imports DevExpress.XtraEditors
Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports System.Configuration
Imports DevExpress.Utils

Partial Public Class SubPayment
    Inherits XtraForm

    ''' <summary>
    ''' Refills EasyaccountDataSet.LedMastQuery every time the ledger search text changes. The
    ''' settings pick the query family: when an include query is configured for "Sub Payment" the
    ''' In* methods run, otherwise, when an exclude query is configured, the Not* methods run.
    ''' Within a family the group and sub-group flags choose one of three methods; when both flags
    ''' are False, or neither query is configured, no method is called and the table keeps its
    ''' previous rows.
    ''' </summary>
    Private Sub TextEdit24_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit24.TextChanged
        LedMastQueryDataGridView.Visible = True
        Dim LessFourString As String
        ' SetAdd and SetLess both stay False, and LessFourString stays empty, when column 0 of the
        ' current adjustment row holds neither "Add" nor "Less".
        Dim SetAdd As Boolean = False
        Dim SetLess As Boolean = False

        SetAdd = False
        SetLess = False

        LessFourString = ""
        ' A "Less" row searches with "Credit" and an "Add" row with "Debit"; the string goes to
        ' the GeneralSetting group lookups and the two flags go to every adapter method below.
        If DataGridView2.Item(0, DataGridView2.CurrentRow.Index).Value = "Less" Then
            SetAdd = False
            SetLess = True
            LessFourString = "Credit"
        ElseIf DataGridView2.Item(0, DataGridView2.CurrentRow.Index).Value = "Add" Then
            SetAdd = True
            SetLess = False
            LessFourString = "Debit"
        End If

        ' Empty search text loads the full list with the non-Like methods and returns; any other
        ' text falls through to the *Like variants further down.
        If Trim(TextEdit24.Text) = "" Then
            Try
                Dim InSubGroup = False
                Dim InGroup = False
                InSubGroup = False
                InGroup = False
                If GeneralSetting.IsInQueryFound("Sub Payment", "Sub Payment") = True Then 'For Executing IN QUERY
                    InSubGroup = GeneralSetting.GetInSubGrpQuery(LessFourString, "Sub Payment", "Sub Payment")
                    InGroup = GeneralSetting.GetInGrpQuery(LessFourString, "Sub Payment", "Sub Payment")
                    ' Example: with both flags True the combined group-and-sub-group method runs;
                    ' with only InSubGroup True, the sub-group-only method runs.
                    If InSubGroup = True And InGroup = True Then
                        TALedMastQuery.InGrpSubGrp(EasyaccountDataSet.LedMastQuery, GeneralSetting.MyCompanyID, CompSetModule.CurAcYear, True, SetAdd, "Sub Payment", "Sub Payment", SetLess)
                    ElseIf InSubGroup = True And InGroup = False Then
                        TALedMastQuery.InSubGrp(EasyaccountDataSet.LedMastQuery, GeneralSetting.MyCompanyID, CompSetModule.CurAcYear, True, SetAdd, "Sub Payment", "Sub Payment", SetLess)
                    ElseIf InSubGroup = False And InGroup = True Then
                        TALedMastQuery.InGrp(EasyaccountDataSet.LedMastQuery, GeneralSetting.MyCompanyID, CompSetModule.CurAcYear, True, SetAdd, "Sub Payment", "Sub Payment", SetLess)
                    End If
                ElseIf GeneralSetting.IsExQueryFound("Sub Payment", "Sub Payment") = True Then 'For Executing Ex. Query
                    InSubGroup = GeneralSetting.GetExSubGrpQuery(LessFourString, "Sub Payment")
                    InGroup = GeneralSetting.GetExGrpQuery(LessFourString, "Sub Payment")
                    If InSubGroup = True And InGroup = True Then
                        TALedMastQuery.NotGrpSubGrp(EasyaccountDataSet.LedMastQuery, GeneralSetting.MyCompanyID, CompSetModule.CurAcYear, SetAdd, "Sub Payment", "Sub Payment", SetLess)
                    ElseIf InSubGroup = True And InGroup = False Then
                        TALedMastQuery.NotSubGrp(EasyaccountDataSet.LedMastQuery, GeneralSetting.MyCompanyID, CompSetModule.CurAcYear, SetAdd, "Sub Payment", "Sub Payment", SetLess)
                    ElseIf InSubGroup = False And InGroup = True Then
                        TALedMastQuery.NotGrp(EasyaccountDataSet.LedMastQuery, GeneralSetting.MyCompanyID, CompSetModule.CurAcYear, SetAdd, "Sub Payment", "Sub Payment", SetLess)
                    End If
                End If
            Catch exq As Exception
                ' A failing settings lookup or query is shown in a message box and otherwise
                ' ignored, so the list keeps whatever it held.
                MessageBox.Show(exq.Message)
            End Try
            Exit Sub
        End If
        ' Same selection as the empty-text branch, but each *Like method also receives
        ' TextEdit24.Text as typed, without trimming.
        Try
            Dim InSubGroup = False
            Dim InGroup = False
            InSubGroup = False
            InGroup = False
            If GeneralSetting.IsInQueryFound("Sub Payment", "Sub Payment") = True Then 'For Executing IN QUERY
                InSubGroup = GeneralSetting.GetInSubGrpQuery(LessFourString, "Sub Payment", "Sub Payment")
                InGroup = GeneralSetting.GetInGrpQuery(LessFourString, "Sub Payment", "Sub Payment")
                If InSubGroup = True And InGroup = True Then
                    TALedMastQuery.InGrpSubGrpLike(EasyaccountDataSet.LedMastQuery, GeneralSetting.MyCompanyID, CompSetModule.CurAcYear, TextEdit24.Text, True, SetAdd, "Sub Payment", "Sub Payment", SetLess)
                ElseIf InSubGroup = True And InGroup = False Then
                    TALedMastQuery.InSubGrpLike(EasyaccountDataSet.LedMastQuery, GeneralSetting.MyCompanyID, CompSetModule.CurAcYear, TextEdit24.Text, True, SetAdd, "Sub Payment", "Sub Payment", SetLess)
                ElseIf InSubGroup = False And InGroup = True Then
                    TALedMastQuery.InGrpLike(EasyaccountDataSet.LedMastQuery, GeneralSetting.MyCompanyID, CompSetModule.CurAcYear, TextEdit24.Text, True, SetAdd, "Sub Payment", "Sub Payment", SetLess)
                End If
            ElseIf GeneralSetting.IsExQueryFound("Sub Payment", "Sub Payment") = True Then 'For Executing Ex. Query
                InSubGroup = GeneralSetting.GetExSubGrpQuery(LessFourString, "Sub Payment")
                InGroup = GeneralSetting.GetExGrpQuery(LessFourString, "Sub Payment")
                If InSubGroup = True And InGroup = True Then
                    TALedMastQuery.NotGrpSubGrpLike(EasyaccountDataSet.LedMastQuery, GeneralSetting.MyCompanyID, CompSetModule.CurAcYear, TextEdit24.Text, SetAdd, "Sub Payment", "Sub Payment", SetLess)
                ElseIf InSubGroup = True And InGroup = False Then
                    TALedMastQuery.NotSubGrpLike(EasyaccountDataSet.LedMastQuery, GeneralSetting.MyCompanyID, CompSetModule.CurAcYear, TextEdit24.Text, SetAdd, "Sub Payment", "Sub Payment", SetLess)
                ElseIf InSubGroup = False And InGroup = True Then
                    TALedMastQuery.NotGrpLike(EasyaccountDataSet.LedMastQuery, GeneralSetting.MyCompanyID, CompSetModule.CurAcYear, TextEdit24.Text, SetAdd, "Sub Payment", "Sub Payment", SetLess)
                End If
            End If
        Catch exq As Exception
            MessageBox.Show(exq.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Accepts the amount for the current adjustment row on Enter or Tab. Val reads only the
    ''' leading number of the text, so empty text, zero, a negative value or text not starting with
    ''' a digit is rejected, the field cleared and focus kept here. Otherwise the amount is stored
    ''' in amountcol1, GetTotSelAmount1 recomputes the adjustment total, and the cursor moves to
    ''' lesscol of the next row.
    ''' </summary>
    Private Sub TextEdit25_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit25.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If Val(TextEdit25.Text) <= 0 Then
                ToolStripStatusLabel1.Text = "Please Type " & DataGridView2.Item("detailscol", DataGridView2.CurrentRow.Index).Value & " Amount..!!"
                ' Timer1 is enabled whenever a status message is posted and disabled again once
                ' the step succeeds.
                Timer1.Enabled = True
                MsgBox("Please Type " & DataGridView2.Item("detailscol", DataGridView2.CurrentRow.Index).Value & " Amount..!!", MsgBoxStyle.Information, "Amount..!?")
                TextEdit25.Text = ""
                TextEdit25.Focus()
                Exit Sub
            End If

            TextEdit25.Properties.Mask.EditMask = CurBalance.TextMask(2)


            DataGridView2.Item("amountcol1", DataGridView2.CurrentRow.Index).Value = TextEdit25.Text
            GetTotSelAmount1()
            With DataGridView2
                ' Example: with three rows and the cursor on row 2, the last one, a fourth row is
                ' added so that row index 3 exists for the move below; without it the Item lookup
                ' would be out of range.
                If .CurrentRow.Index = .RowCount - 1 Then
                    .Rows.Add()
                End If
                .CurrentCell = .Item("lesscol", .CurrentRow.Index + 1)
            End With
            Timer1.Enabled = False
            ToolStripStatusLabel1.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Up or Down hands focus to the lookup list when it has rows. Enter or Tab ends adjustment
    ''' entry when the text is empty, takes the lookup's current row as the ledger when the list has
    ''' rows, and otherwise asks for a ledger. The selection path matches
    ''' LedMastQueryDataGridView_KeyDown, so a change to one needs the same change in the other.
    ''' </summary>
    Private Sub TextEdit24_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit24.KeyDown
        If e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down Then
            If LedMastQueryDataGridView.RowCount > 0 Then
                LedMastQueryDataGridView.Focus()
            Else
                TextEdit24.Focus()
            End If
        End If

        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' Empty text on Enter is the way out of the adjustment grid: Yes removes the current
            ' row, clears the cell selection, hides the search box and list, and moves to the
            ' narration field TextEdit8; No keeps focus here.
            If Trim(TextEdit24.Text) = "" Then
                Dim Msg As MsgBoxResult
                Msg = MsgBox("Are You FINISHED..?!", MsgBoxStyle.YesNo, "FINISH..?!")
                If Msg = MsgBoxResult.Yes Then
                    DataGridView2.Rows.RemoveAt(DataGridView2.CurrentRow.Index)
                    DataGridView2.CurrentCell = Nothing
                    TextEdit8.Focus()
                    TextEdit24.Visible = False
                    LedMastQueryDataGridView.Visible = False
                Else
                    TextEdit24.Focus()
                    Exit Sub
                End If
            ElseIf LedMastQueryDataGridView.RowCount > 0 Then
                With LedMastQueryDataGridView
                    ' Assigning TextEdit24.Text fires TextEdit24_TextChanged when the text
                    ' differs, which reruns the ledger query with the chosen name and shows the
                    ' list again; the list is hidden at the end of this path.
                    TextEdit24.Text = Trim(.Item("LedgerNameCol2", LedMastQueryDataGridView.CurrentRow.Index).Value)
                    ' The name is written to column 1 before the duplicate check, because the loop
                    ' compares every other row against this cell's value; on a repeat the cell is
                    ' blanked again.
                    DataGridView2.Item(1, DataGridView2.CurrentRow.Index).Value = TextEdit24.Text
                    If DataGridView2.CurrentRow.Index >= 0 Then
                        For i2 As Integer = 0 To DataGridView2.RowCount - 1
                            ' A repeated ledger name is checked against every other row, the
                            ' first row included.
                            If DataGridView2.CurrentRow.Index <> DataGridView2.Item(1, i2).RowIndex Then
                                If DataGridView2.Item(1, i2).Value = DataGridView2.Item(1, DataGridView2.CurrentRow.Index).Value Then
                                    ToolStripStatusLabel1.Text = "Already Selected this LEDGER NAME..! Not able to Select Same Again..!!"
                                    Timer1.Enabled = True
                                    ErrorProvider1.SetError(TextEdit1, "Already Selected this LEDGER NAME..! Not able to Select Same Again..!!")
                                    MessageBox.Show("Already Selected this LEDGER NAME..! Not able to Select Same Again..!!", "WRONG  SELECTION..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                    DataGridView2.Item(1, DataGridView2.CurrentRow.Index).Value = ""
                                    TextEdit24.Text = ""
                                    TextEdit24.Focus()
                                    Exit Sub
                                End If
                            End If
                        Next
                    End If
                    ' The ledger ID is copied only after the name has passed the duplicate check.
                    DataGridView2.Item("LedgerIDCol1", DataGridView2.CurrentRow.Index).Value = .Item("LedgerIDCol2", LedMastQueryDataGridView.CurrentRow.Index).Value
                    Dim connectionString As String = ConfigurationManager.AppSettings("MyConnectionString")
                    ' A separate connection built from the MyConnectionString app setting serves
                    ' this single-row lookup and is closed when the Using block ends.
                    Using Con3 As New SqlConnection(connectionString)
                        Con3.Open()
                        ' The row must match year, ledger ID, ledger name and company together;
                        ' when nothing matches, amountcol1 is left as it was.
                        Dim q = "SELECT LedgerMast.IndirectAffect, LedgerMast.IndirectAffPer, " & _
                                "LedgerMast.IndirectAffCalcFrom  FROM LedgerMast INNER JOIN ledgermastyear ON ledgermast.ledgerid=ledgermastyear.ledgerid " & _
                                "WHERE ledgermastyear.year=@Year and LedgerMast.ledgerid=@LedgerID and LedgerMast.ledgername=@LedgerName and LedgerMast.CompID =@CompID"
                        Dim c As New SqlCommand(q, Con3)
                        c.Parameters.AddWithValue("@Year", CompSetModule.CurAcYear)
                        c.Parameters.AddWithValue("@LedgerID", .Item("LedgerIDCol2", LedMastQueryDataGridView.CurrentRow.Index).Value)
                        c.Parameters.AddWithValue("@LedgerName", Trim(TextEdit24.Text))
                        c.Parameters.AddWithValue("@CompID", GeneralSetting.MyCompanyID)
                        Dim ir3 As SqlDataReader
                        ir3 = c.ExecuteReader
                        If ir3.HasRows Then
                            ir3.Read()
                            ' For a ledger whose IndirectAffect is True and whose
                            ' IndirectAffCalcFrom is "Sub Total", the amount is IndirectAffPer
                            ' percent of the value shown in Label4. Example: Label4 showing 5000
                            ' with IndirectAffPer 2 gives 5000 / 100 * 2 = 100. Any other
                            ' combination leaves amountcol1 unchanged.
                            If ir3.Item("indirectaffect") = True Then 'DIRECT EXPENSES
                                If ir3.Item("indirectaffcalcfrom") = "Sub Total" Then
                                    DataGridView2.Item("amountcol1", DataGridView2.CurrentRow.Index).Value = CDec(Label4.Text) / 100 * ir3.Item("indirectaffper")
                                End If
                            End If
                        End If
                    End Using
                End With
                With DataGridView2
                    ' Moving the current cell to amountcol1 puts the row into its amount step; the
                    ' resets that follow clear any warning left by an earlier duplicate or empty
                    ' selection.
                    .CurrentCell = .Item("amountcol1", .CurrentRow.Index)
                End With
                TextEdit25.Properties.Mask.EditMask = CurBalance.TextMask(2)
                LedMastQueryDataGridView.Visible = False
                Timer1.Enabled = False
                ErrorProvider1.Clear()
                ToolStripStatusLabel1.Visible = False
            Else
                ' Reached with non-empty search text but an empty lookup list; the error icon goes
                ' on TextEdit1 and focus stays in the search box.
                ToolStripStatusLabel1.Text = "Please Select LEDGER NAME..!!"
                Timer1.Enabled = True
                ErrorProvider1.SetError(TextEdit1, "Please Select LEDGER NAME..!!")
                MessageBox.Show("Please Select LEDGER NAME..!!", "LEDGER NAME..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                TextEdit24.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Each typed character is replaced by whatever CurBalance.TCase returns for that character and
    ''' the current text.
    ''' </summary>
    Private Sub TextEdit24_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit24.KeyPress
        e.KeyChar = CurBalance.TCase(e.KeyChar, TextEdit24.Text)
    End Sub

    ''' <summary>
    ''' Entering the narration field shows the narration list and loads it: the whole Narration
    ''' table for empty text, otherwise the rows FillByNarrate returns for the current text.
    ''' TextEdit8_TextChanged repeats this on every edit, so both handlers must change together.
    ''' </summary>
    Private Sub TextEdit8_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit8.GotFocus
        NarrationDataGridView.Visible = True
        If Trim(TextEdit8.Text) = "" Then
            Try
                TANarration.Fill(EasyaccountDataSet1.Narration)
            Catch exp As Exception
                MessageBox.Show(exp.Message)
            End Try
            Exit Sub
        End If
        Try
            TANarration.FillByNarrate(EasyaccountDataSet1.Narration, TextEdit8.Text)
        Catch exp As Exception
            MessageBox.Show(exp.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Up or Down moves into the narration list when it has rows. Enter or Tab accepts the current
    ''' text as narration, shows GroupControl5, puts focus on SimpleButton3 and hides the list;
    ''' empty narration is not checked.
    ''' </summary>
    Private Sub TextEdit8_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit8.KeyDown
        If e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down Then
            If NarrationDataGridView.RowCount > 0 Then
                NarrationDataGridView.Focus()
            Else
                TextEdit8.Focus()
            End If
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            GroupControl5.Visible = True
            SimpleButton3.Focus()
            NarrationDataGridView.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Refilters the narration list on every edit, the same way TextEdit8_GotFocus loads it on
    ''' entry.
    ''' </summary>
    Private Sub TextEdit8_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit8.TextChanged
        NarrationDataGridView.Visible = True
        If Trim(TextEdit8.Text) = "" Then
            Try
                TANarration.Fill(EasyaccountDataSet1.Narration)
            Catch exp As Exception
                MessageBox.Show(exp.Message)
            End Try
            Exit Sub
        End If
        Try
            TANarration.FillByNarrate(EasyaccountDataSet1.Narration, TextEdit8.Text)
        Catch exp As Exception
            MessageBox.Show(exp.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Enter or Tab copies the chosen narration into TextEdit8. That assignment fires
    ''' TextEdit8_TextChanged when the text differs, which refilters the list by the chosen text;
    ''' focus then returns to TextEdit8 with the caret after the text, so typing continues at its
    ''' end.
    ''' </summary>
    Private Sub NarrationDataGridView_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles NarrationDataGridView.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If NarrationDataGridView.RowCount > 0 Then
                TextEdit8.Text = NarrationDataGridView.Item("colnarration", NarrationDataGridView.CurrentRow.Index).Value
                TextEdit8.Focus()
                TextEdit8.SelectionStart = Len(TextEdit8.Text) + 1
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same ledger selection as the Enter path of TextEdit24_KeyDown, used when Enter or Tab is
    ''' pressed inside the lookup list itself. The CurrentRow check stops an empty list from being
    ''' read; the duplicate test, ledger ID copy, percentage lookup and move to amountcol1 follow
    ''' the same order and rules.
    ''' </summary>
    Private Sub LedMastQueryDataGridView_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles LedMastQueryDataGridView.KeyDown
        If (e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab) AndAlso LedMastQueryDataGridView.CurrentRow IsNot Nothing Then
            With LedMastQueryDataGridView
                ' This assignment also fires TextEdit24_TextChanged when the text differs,
                ' rerunning the ledger query with the chosen name.
                TextEdit24.Text = Trim(.Item("LedgerNameCol2", LedMastQueryDataGridView.CurrentRow.Index).Value)
                DataGridView2.Item(1, DataGridView2.CurrentRow.Index).Value = TextEdit24.Text
                If DataGridView2.CurrentRow.Index >= 0 Then
                    For i3 As Integer = 0 To DataGridView2.RowCount - 1
                        ' Same duplicate rule as in TextEdit24_KeyDown: every other row is
                        ' compared, the first row included.
                        If DataGridView2.CurrentRow.Index <> DataGridView2.Item(1, i3).RowIndex Then
                            If DataGridView2.Item(1, i3).Value = DataGridView2.Item(1, DataGridView2.CurrentRow.Index).Value Then
                                ToolStripStatusLabel1.Text = "Already Selected this LEDGER NAME..! Not able to Select Same Again..!!"
                                Timer1.Enabled = True
                                ErrorProvider1.SetError(TextEdit1, "Already Selected this LEDGER NAME..! Not able to Select Same Again..!!")
                                MessageBox.Show("Already Selected this LEDGER NAME..! Not able to Select Same Again..!!", "WRONG  SELECTION..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                DataGridView2.Item(1, DataGridView2.CurrentRow.Index).Value = ""
                                TextEdit24.Text = ""
                                TextEdit24.Focus()
                                Exit Sub
                            End If
                        End If
                    Next
                End If
                DataGridView2.Item("LedgerIDCol1", DataGridView2.CurrentRow.Index).Value = .Item("LedgerIDCol2", LedMastQueryDataGridView.CurrentRow.Index).Value
                Dim connectionString As String = ConfigurationManager.AppSettings("MyConnectionString")
                Using Con3 As New SqlConnection(connectionString)
                    Con3.Open()
                    Dim q = "SELECT LedgerMast.IndirectAffect, LedgerMast.IndirectAffPer, " & _
                            "LedgerMast.IndirectAffCalcFrom  FROM LedgerMast INNER JOIN ledgermastyear ON ledgermast.ledgerid=ledgermastyear.ledgerid " & _
                            "WHERE ledgermastyear.year=@Year and LedgerMast.ledgerid=@LedgerID and LedgerMast.ledgername=@LedgerName and LedgerMast.CompID =@CompID"
                    Dim c As New SqlCommand(q, Con3)
                    c.Parameters.AddWithValue("@Year", CompSetModule.CurAcYear)
                    c.Parameters.AddWithValue("@LedgerID", .Item("LedgerIDCol2", LedMastQueryDataGridView.CurrentRow.Index).Value)
                    c.Parameters.AddWithValue("@LedgerName", Trim(TextEdit24.Text))
                    c.Parameters.AddWithValue("@CompID", GeneralSetting.MyCompanyID)
                    Dim ir3 As SqlDataReader
                    ir3 = c.ExecuteReader
                    If ir3.HasRows Then
                        ir3.Read()
                        ' Same "Sub Total" percentage rule as in TextEdit24_KeyDown; for example,
                        ' Label4 showing 2000 with IndirectAffPer 5 stores 2000 / 100 * 5 = 100.
                        If ir3.Item("indirectaffect") = True Then 'DIRECT EXPENSES
                            If ir3.Item("indirectaffcalcfrom") = "Sub Total" Then
                                DataGridView2.Item("amountcol1", DataGridView2.CurrentRow.Index).Value = CDec(Label4.Text) / 100 * ir3.Item("indirectaffper")
                            End If
                        End If
                    End If
                End Using
            End With
            With DataGridView2
                .CurrentCell = .Item("amountcol1", .CurrentRow.Index)
            End With
            TextEdit25.Properties.Mask.EditMask = CurBalance.TextMask(2)
            LedMastQueryDataGridView.Visible = False
            Timer1.Enabled = False
            ErrorProvider1.Clear()
            ToolStripStatusLabel1.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Records the amount currently paid for the current bill row of DataGridView1 on Enter or Tab.
    ''' A negative value is rejected and reset to "0.00", and an empty field becomes 0. The stored
    ''' amount is capped at the unpaid balance, billamountcol minus partamtcol, and ispaymentrecdcol
    ''' is set when the bill is fully paid and cleared when it is not. After the last bill,
    ''' ComboBoxEdit2 decides how focus passes to the adjustment grid.
    ''' </summary>
    Private Sub TextEdit9_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit9.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If Val(TextEdit9.Text) < 0 Then
                ToolStripStatusLabel1.Text = "Please Type CURRENTLY PAID AMOUNT..!!"
                Timer1.Enabled = True
                XtraMessageBox.Show("Please Type CURRENTLY PAID AMOUNT..!!", "AMOUNT..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                TextEdit9.Text = "0.00"
                TextEdit9.Focus()
            Else
                If Trim(TextEdit9.Text) = "" Then TextEdit9.Text = "0"
                TextEdit9.Text = FormatNumber(TextEdit9.Text, 2)
                ' CalcBalPaidAmt runs here on the typed value and, on most paths, again after the
                ' checks below, once the value may have been capped.
                CalcBalPaidAmt()
                Dim i As Integer
                With DataGridView1
                    .Item("curamountcol", .CurrentRow.Index).Value = FormatNumber(TextEdit9.Text, 2)
                    GetTotSelAmount()
                    ' Example: a bill of 1000 with 400 already paid leaves 600 open. Typing 700
                    ' caps both the field and curamountcol to 600, formatted with
                    ' CompSetModule.CSGenDecNos, and marks the bill paid. Typing 600 hits the
                    ' equality branch and marks it paid. Typing 300 leaves 300 open, so a paid
                    ' flag set earlier is cleared.
                    If CDec(.Item("curamountcol", .CurrentRow.Index).Value) > CDec(.Item("billamountcol", .CurrentRow.Index).Value) - CDec(.Item("partamtcol", .CurrentRow.Index).Value) Then
                        TextEdit9.Text = Format(CDec(.Item("billamountcol", .CurrentRow.Index).Value) - CDec(.Item("partamtcol", .CurrentRow.Index).Value), CompSetModule.CSGenDecNos)
                        .Item("curamountcol", .CurrentRow.Index).Value = Format(CDec(.Item("billamountcol", .CurrentRow.Index).Value) - CDec(.Item("partamtcol", .CurrentRow.Index).Value), CompSetModule.CSGenDecNos)
                        .Item("ispaymentrecdcol", .CurrentRow.Index).Value = True
                    ElseIf CDec(.Item("curamountcol", .CurrentRow.Index).Value) + CDec(.Item("partamtcol", .CurrentRow.Index).Value) = CDec(.Item("billamountcol", .CurrentRow.Index).Value) Then
                        If Not CBool(.Item("ispaymentrecdcol", .CurrentRow.Index).Value) Then
                            .Item("ispaymentrecdcol", .CurrentRow.Index).Value = True
                        End If
                    ElseIf CBool(.Item("ispaymentrecdcol", .CurrentRow.Index).Value) Then
                        .Item("ispaymentrecdcol", .CurrentRow.Index).Value = False
                    End If
                    ' Before the last bill, the cursor moves to the next bill's ispaymentrecdcol
                    ' cell and the balance is recalculated.
                    If .CurrentRow.Index < .RowCount - 1 Then
                        .CurrentCell = .Item("ispaymentrecdcol", .CurrentRow.Index + 1)
                        CalcBalPaidAmt()
                    Else
                        ' After the last bill, "By Total" goes straight to the first adjustment
                        ' row, adding one if the grid is empty, and clears DataGridView1's current
                        ' cell.
                        If ComboBoxEdit2.Text = "By Total" Then
                            If DataGridView2.RowCount = 0 Then
                                DataGridView2.Rows.Add()
                            End If
                            DataGridView2.CurrentCell = DataGridView2.Item("LessCol", 0)
                            .CurrentCell = Nothing
                        ElseIf ComboBoxEdit2.Text = "Billwise" Then
                            ' For "Billwise", at least one bill must have ispaymentrecdcol equal
                            ' to "True". The first such row ends the scan: the last bill's flag is
                            ' set from CheckEdit1, CheckEdit1 is hidden and focus goes to the
                            ' first adjustment row. When the scan reaches the last row without a
                            ' match, the user is told and the handler returns before the final
                            ' CalcBalPaidAmt.
                            For i = 0 To DataGridView1.RowCount - 1
                                If .Item("ispaymentrecdcol", i).Value = "True" Then
                                    .Item("ispaymentrecdcol", .CurrentRow.Index).Value = CheckEdit1.Checked
                                    .CurrentCell = Nothing
                                    CheckEdit1.Visible = False
                                    If DataGridView2.RowCount = 0 Then
                                        DataGridView2.Rows.Add()
                                    End If
                                    DataGridView2.CurrentCell = DataGridView2.Item("Lesscol", 0)
                                    .CurrentCell = Nothing
                                    Exit For
                                Else
                                    If i = DataGridView1.RowCount - 1 Then
                                        ToolStripStatusLabel1.Text = "NO SINGLE PURCHASE BILL SELECTED FOR THIS PAYMENT..! PLEASE SELECT AT LEAST ONE PURCHASE BILL..!!"
                                        Timer1.Enabled = True
                                        MsgBox("NO SINGLE PURCHASE BILL SELECTED FOR THIS PAYMENT..! PLEASE SELECT AT LEAST ONE PURCHASE BILL..!!", MsgBoxStyle.Information, "NO SELECTION..!?")
                                        Exit Sub
                                    End If
                                End If
                            Next
                        End If
                        ' Also runs when ComboBoxEdit2 holds neither mode text, in which case the
                        ' current cell stays on the last bill.
                        CalcBalPaidAmt()
                    End If
                End With
            End If
        End If
    End Sub
    ''' <summary>
    ''' The print command first checks the "RPrint" right under this form's Name; without it the
    ''' user is told and the handler returns.
    ''' </summary>
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        If GeneralSetting.HaveRight(Name, "RPrint") = False Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If
    End Sub
End Class
