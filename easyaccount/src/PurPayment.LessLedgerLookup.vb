' Handles typing and key presses for a purchase payment form's adjustments grid (DataGridView2),
' its ledger lookup list, the narration box and the bill-wise paid amount box. Typing in
' TextEdit24 refills LedMastQueryDataGridView through table-adapter queries. The query is chosen
' by the current row's Less/Add value and by the stored include or exclude group settings for
' "Payment". Enter or Tab, pressed in the box or in the lookup grid, copies the chosen ledger into
' DataGridView2, rejects a ledger already used on another row, and may prefill the amount as a
' percentage of the sub total shown in Label4. TextEdit25 then stores the amount and opens the
' next row; confirming an empty ledger box ends the list and moves focus to the narration box
' TextEdit8. TextEdit9 records the current payment for each bill row of DataGridView1 and, after
' the last row, hands focus to DataGridView2.
Imports System.Configuration
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors
Partial Public Class PurPayment
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Refills the ledger lookup list on every change of the search text. The Less/Add value picks
    ''' the group nature and the two flags passed to each query. An include setting for "Payment" is
    ''' checked first, and the exclude setting is used only when no include setting exists. Empty
    ''' text loads all matching ledgers; otherwise the Like variants filter by the typed text.
    ''' </summary>
    Private Sub TextEdit24_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit24.TextChanged
        LedMastQueryDataGridView.Visible = True

        Dim mInSub As Boolean = False
        Dim mInGrp As Boolean = False
        Dim mIsInGrpSubGrp, mAffCurBal As Boolean
        Dim mGrpNature As String = ""

        mIsInGrpSubGrp = False
        mAffCurBal = False
        mGrpNature = ""
        ' Less means "Credit" with the current-balance flag on; Add means "Debit" with the
        ' group/subgroup flag on. Any other cell value keeps the defaults set above: both flags
        ' False and an empty nature string.
        If DataGridView2(0, DataGridView2.CurrentRow.Index).Value = "Less" Then
            mIsInGrpSubGrp = False
            mAffCurBal = True
            mGrpNature = "Credit"
        ElseIf DataGridView2(0, DataGridView2.CurrentRow.Index).Value = "Add" Then
            mIsInGrpSubGrp = True
            mAffCurBal = False
            mGrpNature = "Debit"
        End If

        If Trim(TextEdit24.Text) = "" Then
            Try
                If GeneralSetting.IsInQueryFound("Payment", "Payment") = True Then
                    mInSub = GeneralSetting.GetInSubGrpQuery(mGrpNature, "Payment", "Payment")
                    mInGrp = GeneralSetting.GetInGrpQuery(mGrpNature, "Payment", "Payment")
                    ' The two stored flags pick one of three fills. When both are False, no fill
                    ' runs and the grid keeps the rows it already held.
                    If mInSub = True And mInGrp = True Then
                        Me.TALedMastQuery.InGrpSubGrp(Me.EasyaccountDataSet.LedMastQuery, GeneralSetting.MyCompanyID, CurAcYear, True, mIsInGrpSubGrp, "Payment", "Payment", mAffCurBal)
                    ElseIf mInSub = True And mInGrp = False Then
                        Me.TALedMastQuery.InSubGrp(Me.EasyaccountDataSet.LedMastQuery, GeneralSetting.MyCompanyID, CurAcYear, True, mIsInGrpSubGrp, "Payment", "Payment", mAffCurBal)
                    ElseIf mInSub = False And mInGrp = True Then
                        Me.TALedMastQuery.InGrp(Me.EasyaccountDataSet.LedMastQuery, GeneralSetting.MyCompanyID, CurAcYear, True, mIsInGrpSubGrp, "Payment", "Payment", mAffCurBal)
                    End If
                ElseIf GeneralSetting.IsExQueryFound("Payment", "Payment") = True Then
                    mInSub = GeneralSetting.GetExSubGrpQuery(mGrpNature, "Payment")
                    mInGrp = GeneralSetting.GetExGrpQuery(mGrpNature, "Payment")
                    ' The exclude fills take the same arguments as the include fills, except for
                    ' the extra True value that only the include queries receive.
                    If mInSub = True And mInGrp = True Then
                        Me.TALedMastQuery.NotGrpSubGrp(Me.EasyaccountDataSet.LedMastQuery, GeneralSetting.MyCompanyID, CurAcYear, mIsInGrpSubGrp, "Payment", "Payment", mAffCurBal)
                    ElseIf mInSub = True And mInGrp = False Then
                        Me.TALedMastQuery.NotSubGrp(Me.EasyaccountDataSet.LedMastQuery, GeneralSetting.MyCompanyID, CurAcYear, mIsInGrpSubGrp, "Payment", "Payment", mAffCurBal)
                    ElseIf mInSub = False And mInGrp = True Then
                        Me.TALedMastQuery.NotGrp(Me.EasyaccountDataSet.LedMastQuery, GeneralSetting.MyCompanyID, CurAcYear, mIsInGrpSubGrp, "Payment", "Payment", mAffCurBal)
                    End If
                End If
            Catch ex As Exception
                ' A failed query is only reported to the user; the lookup grid is left with its
                ' previous contents.
                MessageBox.Show(ex.Message)
            End Try
        Else
            ' Same choice of query as the empty-text branch, but each Like variant also receives
            ' the unmodified TextEdit24.Text as its search argument.
            Try
                If GeneralSetting.IsInQueryFound("Payment", "Payment") = True Then
                    mInSub = GeneralSetting.GetInSubGrpQuery(mGrpNature, "Payment", "Payment")
                    mInGrp = GeneralSetting.GetInGrpQuery(mGrpNature, "Payment", "Payment")
                    If mInSub = True And mInGrp = True Then
                        Me.TALedMastQuery.InGrpSubGrpLike(Me.EasyaccountDataSet.LedMastQuery, GeneralSetting.MyCompanyID, CurAcYear, TextEdit24.Text, True, mIsInGrpSubGrp, "Payment", "Payment", mAffCurBal)
                    ElseIf mInSub = True And mInGrp = False Then
                        Me.TALedMastQuery.InSubGrpLike(Me.EasyaccountDataSet.LedMastQuery, GeneralSetting.MyCompanyID, CurAcYear, TextEdit24.Text, True, mIsInGrpSubGrp, "Payment", "Payment", mAffCurBal)
                    ElseIf mInSub = False And mInGrp = True Then
                        Me.TALedMastQuery.InGrpLike(Me.EasyaccountDataSet.LedMastQuery, GeneralSetting.MyCompanyID, CurAcYear, TextEdit24.Text, True, mIsInGrpSubGrp, "Payment", "Payment", mAffCurBal)
                    End If
                ElseIf GeneralSetting.IsExQueryFound("Payment", "Payment") = True Then
                    mInSub = GeneralSetting.GetExSubGrpQuery(mGrpNature, "Payment")
                    mInGrp = GeneralSetting.GetExGrpQuery(mGrpNature, "Payment")
                    If mInSub = True And mInGrp = True Then
                        Me.TALedMastQuery.NotGrpSubGrpLike(Me.EasyaccountDataSet.LedMastQuery, GeneralSetting.MyCompanyID, CurAcYear, TextEdit24.Text, mIsInGrpSubGrp, "Payment", "Payment", mAffCurBal)
                    ElseIf mInSub = True And mInGrp = False Then
                        Me.TALedMastQuery.NotSubGrpLike(Me.EasyaccountDataSet.LedMastQuery, GeneralSetting.MyCompanyID, CurAcYear, TextEdit24.Text, mIsInGrpSubGrp, "Payment", "Payment", mAffCurBal)
                    ElseIf mInSub = False And mInGrp = True Then
                        Me.TALedMastQuery.NotGrpLike(Me.EasyaccountDataSet.LedMastQuery, GeneralSetting.MyCompanyID, CurAcYear, TextEdit24.Text, mIsInGrpSubGrp, "Payment", "Payment", mAffCurBal)
                    End If
                End If
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Commits the typed amount to the current adjustments row. Val returns 0 for text that does
    ''' not begin with a number, so zero, negative and non-numeric entries are all refused: a status
    ''' message and a message box are shown, and the box is cleared and refocused.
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
                ' The two-decimal edit mask is reapplied before the text is copied into
                ' amountcol1.
                TextEdit25.Properties.Mask.EditMask = TextMask(2)
                DataGridView2.Item("amountcol1", DataGridView2.CurrentRow.Index).Value = TextEdit25.Text
                ' The total is recomputed only after amountcol1 holds the new value, so it
                ' includes this row.
                GetTotSelAmount1()
                With Me.DataGridView2
                    ' On the last row a blank row is appended first, so CurrentRow.Index + 1
                    ' always points at an existing row when the next Less/Add cell is selected.
                    If .CurrentRow.Index = .RowCount - 1 Then
                        .Rows.Add()
                    End If
                    .CurrentCell = .Item("lesscol", .CurrentRow.Index + 1)
                End With
                ' Stops the warning timer and hides any status message left by an earlier refused
                ' entry.
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Up/Down moves into the lookup list only when it has rows. Enter/Tab on an empty box asks
    ''' whether entry is finished; with text, it takes the lookup grid's current row, following the
    ''' same steps as LedMastQueryDataGridView_KeyDown.
    ''' </summary>
    Private Sub TextEdit24_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit24.KeyDown
        Dim reply As Integer

        If e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down Then
            If LedMastQueryDataGridView.RowCount > 0 Then
                LedMastQueryDataGridView.Focus()
            Else
                TextEdit24.Focus()
            End If
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If Trim(TextEdit24.Text) = "" Then
                reply = MsgBox("Are You FINISHED..?!", MsgBoxStyle.YesNo, "FINISH..?!")
                If reply = MsgBoxResult.Yes Then
                    ' Yes discards the current, unfilled row and clears the grid's current cell.
                    ' Focus then goes to the narration box, and the ledger box and lookup list are
                    ' hidden.
                    DataGridView2.Rows.RemoveAt(DataGridView2.CurrentRow.Index)
                    DataGridView2.CurrentCell = Nothing
                    TextEdit8.Focus()
                    TextEdit24.Visible = False
                    LedMastQueryDataGridView.Visible = False
                Else
                    TextEdit24.Focus()
                End If
            Else
                ' With no lookup rows nothing can be chosen, so the Else branch asks for a ledger
                ' name and keeps focus in the box.
                If LedMastQueryDataGridView.RowCount > 0 Then
                    With LedMastQueryDataGridView
                        ' The ID is read now but written to LedgerIDCol1 only after the duplicate
                        ' check passes.
                        Dim mLedgerID As Object = .Item("LedgerIDCol2", .CurrentRow.Index).Value
                        TextEdit24.Text = Trim(.Item("LedgerNameCol2", .CurrentRow.Index).Value)
                        ' The name goes into column 1 of the current row before the check, because
                        ' the loop compares the other rows against this cell.
                        DataGridView2.Item(1, DataGridView2.CurrentRow.Index).Value = TextEdit24.Text
                        ' The duplicate check runs for every row being edited, row 0 included.
                        If DataGridView2.CurrentRow.Index >= 0 Then
                            Dim j As Integer
                            For j = 0 To DataGridView2.RowCount - 1
                                ' Every row of DataGridView2 is compared except the row being
                                ' edited. A ledger counts as a duplicate only
                                ' when it matches the name in one of those rows.
                                    If DataGridView2.CurrentRow.Index <> DataGridView2.Item(1, j).RowIndex Then
                                        ' Example: rows 0 and 1 already hold ledgers "A" and "B",
                                        ' and "A" is chosen on row 2. Row 0 matches, so the cell
                                        ' and box are cleared and the sub exits before
                                        ' LedgerIDCol1 is set or the database is read.
                                        If DataGridView2.Item(1, j).Value = DataGridView2.Item(1, DataGridView2.CurrentRow.Index).Value Then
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
                            Next j
                        End If

                        ' The ID is stored only for a ledger that passed the duplicate check.
                        DataGridView2.Item("LedgerIDCol1", DataGridView2.CurrentRow.Index).Value = mLedgerID

                        Dim MyConnectionString As String
                        Dim queryString As String

                        ' Retrieve the connection string stored in the application's .config file.
                        MyConnectionString = ConfigurationManager.AppSettings("MyConnectionString")
                        ' The Using block closes the connection when it ends, including when the
                        ' amount prefill is skipped.
                        Using MyConnection As New SqlConnection(MyConnectionString)
                            MyConnection.Open()

                            ' Reads the ledger's indirect-effect settings, matched by accounting
                            ' year, ID, trimmed name and company; every value is passed as a
                            ' parameter.
                            queryString = "SELECT LedgerMast.IndirectAffect, LedgerMast.IndirectAffPer, LedgerMast.IndirectAffCalcFrom  FROM LedgerMast " & _
                            "INNER JOIN ledgermastyear ON ledgermast.ledgerid=ledgermastyear.ledgerid " & _
                            "WHERE ledgermastyear.year=@Year and LedgerMast.ledgerid=@LedgerID and LedgerMast.ledgername=@LedgerName and LedgerMast.CompID =@CompID"

                            Dim myCommand As SqlCommand = New SqlCommand(queryString, MyConnection)
                            myCommand.Parameters.AddWithValue("@Year", CurAcYear)
                            myCommand.Parameters.AddWithValue("@LedgerID", mLedgerID)
                            myCommand.Parameters.AddWithValue("@LedgerName", Trim(TextEdit24.Text))
                            myCommand.Parameters.AddWithValue("@CompID", GeneralSetting.MyCompanyID)
                            Dim myDataReader As SqlDataReader = myCommand.ExecuteReader()
                            ' Only the first returned row is used. When indirect effect is on and
                            ' its base is "Sub Total", the amount becomes that percentage of
                            ' Label4. For example, 5000 in Label4 and an IndirectAffPer of 2 give
                            ' 5000 / 100 * 2 = 100. In every other case the amount cell keeps its
                            ' value.
                            If myDataReader.HasRows Then
                                myDataReader.Read()
                                If myDataReader("indirectaffect") = True Then
                                    If myDataReader("indirectaffcalcfrom") = "Sub Total" Then
                                        DataGridView2.Item("amountcol1", DataGridView2.CurrentRow.Index).Value = CDec(Label4.Text) / 100 * myDataReader("indirectaffper")
                                    End If
                                End If
                            End If
                        End Using
                        With DataGridView2
                            ' The amount cell of the same row becomes current, so the amount is
                            ' entered next.
                            .CurrentCell = .Item("amountcol1", .CurrentRow.Index)
                        End With
                        TextEdit25.Properties.Mask.EditMask = TextMask(2)
                        LedMastQueryDataGridView.Visible = False
                    End With
                    ' Clears the timer, the error marker on TextEdit1 and the status label, which
                    ' an earlier refused selection may have set.
                    Timer1.Enabled = False
                    ErrorProvider1.Clear()
                    ToolStripStatusLabel1.Visible = False
                Else
                    ToolStripStatusLabel1.Text = "Please Select LEDGER NAME..!!"
                    Timer1.Enabled = True
                    ErrorProvider1.SetError(TextEdit1, "Please Select LEDGER NAME..!!")
                    MessageBox.Show("Please Select LEDGER NAME..!!", "LEDGER NAME..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    TextEdit24.Focus()
                End If
            End If
        End If
    End Sub

    Private Sub TextEdit24_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit24.KeyPress
        ' Every typed character is replaced by what TCase returns for it and the text already in
        ' the box.
        e.KeyChar = TCase(e.KeyChar, TextEdit24.Text)
    End Sub

    ''' <summary>
    ''' Loads the narration list when the box gains focus: all narrations when it is empty,
    ''' otherwise what FillByNarrate returns for the text. TextEdit8_TextChanged repeats this, so
    ''' the list stays current both on entry and while typing.
    ''' </summary>
    Private Sub TextEdit8_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit8.GotFocus
        NarrationDataGridView.Visible = True
        If Trim(TextEdit8.Text) = "" Then
            Try
                Me.TANarration.Fill(Me.EasyaccountDataSet1.Narration)
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        Else
            Try
                Me.TANarration.FillByNarrate(Me.EasyaccountDataSet1.Narration, TextEdit8.Text)
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Up/Down moves into the narration list only when it has rows. Enter or Tab ends narration
    ''' entry by showing GroupControl5, focusing SimpleButton3 and hiding the list.
    ''' </summary>
    Private Sub TextEdit8_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit8.KeyDown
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
    ''' Refilters the narration list on each edit, using the same empty-or-filtered choice as the
    ''' GotFocus handler.
    ''' </summary>
    Private Sub TextEdit8_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit8.TextChanged
        NarrationDataGridView.Visible = True
        If Trim(TextEdit8.Text) = "" Then
            Try
                Me.TANarration.Fill(Me.EasyaccountDataSet1.Narration)
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        Else
            Try
                Me.TANarration.FillByNarrate(Me.EasyaccountDataSet1.Narration, TextEdit8.Text)
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Copies the chosen narration into TextEdit8 and returns focus there. Setting the text raises
    ''' TextEdit8_TextChanged, which refills the list filtered by that narration.
    ''' </summary>
    Private Sub NarrationDataGridView_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles NarrationDataGridView.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If NarrationDataGridView.RowCount > 0 Then
                TextEdit8.Text = NarrationDataGridView.Item("colnarration", NarrationDataGridView.CurrentRow.Index).Value
                TextEdit8.Focus()
                ' The selection start is placed beyond the copied text, so further typing
                ' continues after the narration.
                TextEdit8.SelectionStart = Len(TextEdit8.Text) + 1
            End If
        End If
    End Sub

    ''' <summary>
    ''' Runs the same selection, duplicate check and percentage prefill as the text branch of
    ''' TextEdit24_KeyDown, for a row confirmed inside the lookup grid itself. The CurrentRow test
    ''' skips everything when the grid has no current row.
    ''' </summary>
    Private Sub LedMastQueryDataGridView_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles LedMastQueryDataGridView.KeyDown
        If (e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab) AndAlso LedMastQueryDataGridView.CurrentRow IsNot Nothing Then
            With LedMastQueryDataGridView
                Dim mLedgerID As Object = .Item("LedgerIDCol2", .CurrentRow.Index).Value
                TextEdit24.Text = Trim(.Item("LedgerNameCol2", .CurrentRow.Index).Value)
                DataGridView2.Item(1, DataGridView2.CurrentRow.Index).Value = TextEdit24.Text
                If DataGridView2.CurrentRow.Index >= 0 Then
                    Dim j As Integer
                    For j = 0 To DataGridView2.RowCount - 1
                            ' Only other rows count; the row being edited always matches itself,
                            ' so it is skipped.
                            If DataGridView2.CurrentRow.Index <> DataGridView2.Item(1, j).RowIndex Then
                                If DataGridView2.Item(1, j).Value = DataGridView2.Item(1, DataGridView2.CurrentRow.Index).Value Then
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
                    Next j
                End If

                ' The ID is written only after no other row was found with the same ledger name.
                DataGridView2.Item("LedgerIDCol1", DataGridView2.CurrentRow.Index).Value = mLedgerID

                Dim MyConnectionString As String
                Dim queryString As String

                ' Retrieve the connection string stored in the application's .config file.
                MyConnectionString = ConfigurationManager.AppSettings("MyConnectionString")
                Using MyConnection As New SqlConnection(MyConnectionString)
                    MyConnection.Open()

                    ' Same parameterised lookup as in TextEdit24_KeyDown, keyed by year, ledger
                    ' ID, trimmed name and company.
                    queryString = "SELECT LedgerMast.IndirectAffect, LedgerMast.IndirectAffPer, LedgerMast.IndirectAffCalcFrom  FROM LedgerMast " & _
                    "INNER JOIN ledgermastyear ON ledgermast.ledgerid=ledgermastyear.ledgerid " & _
                    "WHERE ledgermastyear.year=@Year and LedgerMast.ledgerid=@LedgerID and LedgerMast.ledgername=@LedgerName and LedgerMast.CompID =@CompID"

                    Dim myCommand As SqlCommand = New SqlCommand(queryString, MyConnection)
                    myCommand.Parameters.AddWithValue("@Year", CurAcYear)
                    myCommand.Parameters.AddWithValue("@LedgerID", mLedgerID)
                    myCommand.Parameters.AddWithValue("@LedgerName", Trim(TextEdit24.Text))
                    myCommand.Parameters.AddWithValue("@CompID", GeneralSetting.MyCompanyID)
                    Dim myDataReader As SqlDataReader = myCommand.ExecuteReader()
                    If myDataReader.HasRows Then
                        myDataReader.Read()
                        ' The prefill applies only to ledgers with indirect effect on and a "Sub
                        ' Total" base. Otherwise the amount is left for TextEdit25 to supply.
                        If myDataReader("indirectaffect") = True Then
                            If myDataReader("indirectaffcalcfrom") = "Sub Total" Then
                                DataGridView2.Item("amountcol1", DataGridView2.CurrentRow.Index).Value = CDec(Label4.Text) / 100 * myDataReader("indirectaffper")
                            End If
                        End If
                    End If
                End Using
                With DataGridView2
                    .CurrentCell = .Item("amountcol1", .CurrentRow.Index)
                End With
                TextEdit25.Properties.Mask.EditMask = TextMask(2)
                LedMastQueryDataGridView.Visible = False
            End With
            ' Clears any warning state left by an earlier refused selection.
            Timer1.Enabled = False
            ErrorProvider1.Clear()
            ToolStripStatusLabel1.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Takes the currently paid amount for the current bill row of DataGridView1. Only a negative
    ''' value is refused, and the box is reset to "0.00"; zero is accepted. An accepted value is
    ''' formatted to two decimals, stored in curamountcol, checked against the outstanding balance,
    ''' and then focus moves on.
    ''' </summary>
    Private Sub TextEdit9_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit9.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If Val(TextEdit9.Text) < 0 Then
                ToolStripStatusLabel1.Text = "Please Type CURRENTLY PAID AMOUNT..!!"
                Timer1.Enabled = True
                XtraMessageBox.Show("Please Type CURRENTLY PAID AMOUNT..!!", "AMOUNT..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                TextEdit9.Text = "0.00"
                TextEdit9.Focus()
            Else
                TextEdit9.Text = FormatNumber(TextEdit9.Text, 2)
                ' The paid balance is recalculated as soon as the box holds the formatted amount,
                ' before the grid cell is updated.
                CalcBalPaidAmt()

                With DataGridView1
                    .Item("curamountcol", .CurrentRow.Index).Value = FormatNumber(TextEdit9.Text, 2)
                    GetTotSelAmount()
                    ' Outstanding is billamountcol minus partamtcol. For example, with a bill of
                    ' 1000, 400 already paid and 700 typed, 700 exceeds 600, so the box and the
                    ' cell both become 600 formatted with CSGenDecNos and the bill is marked paid.
                    If CDec(.Item("curamountcol", .CurrentRow.Index).Value) > CDec(CDec(.Item("billamountcol", .CurrentRow.Index).Value) - CDec(.Item("partamtcol", .CurrentRow.Index).Value)) Then
                        TextEdit9.Text = Format(CDec(.Item("billamountcol", .CurrentRow.Index).Value) - CDec(.Item("partamtcol", .CurrentRow.Index).Value), CSGenDecNos)
                        .Item("curamountcol", .CurrentRow.Index).Value = Format(CDec(.Item("billamountcol", .CurrentRow.Index).Value) - CDec(.Item("partamtcol", .CurrentRow.Index).Value), CSGenDecNos)
                        .Item("ispaymentrecdcol", .CurrentRow.Index).Value = True
                    ElseIf CDec(.Item("curamountcol", .CurrentRow.Index).Value) + CDec(.Item("partamtcol", .CurrentRow.Index).Value) = CDec(.Item("billamountcol", .CurrentRow.Index).Value) Then
                        If Not CBool(.Item("ispaymentrecdcol", .CurrentRow.Index).Value) Then
                            .Item("ispaymentrecdcol", .CurrentRow.Index).Value = True
                        End If
                    Else
                        If CBool(.Item("ispaymentrecdcol", .CurrentRow.Index).Value) Then
                            .Item("ispaymentrecdcol", .CurrentRow.Index).Value = False
                        End If

                    End If
                    ' When this is not the last bill row, focus goes to the next row's paid check
                    ' cell and the balance is recalculated there.
                    If .CurrentRow.Index < .RowCount - 1 Then
                        .CurrentCell = .Item("ispaymentrecdcol", .CurrentRow.Index + 1)
                        CalcBalPaidAmt()
                    Else
                        ' After the last bill, "By Total" goes straight to the first adjustments
                        ' row, creating one if the grid is empty.
                        If ComboBoxEdit2.Text = "By Total" Then
                            If DataGridView2.RowCount = 0 Then
                                DataGridView2.Rows.Add()
                            End If
                            DataGridView2.CurrentCell = DataGridView2.Item("LessCol", 0)
                            .CurrentCell = Nothing
                        ElseIf ComboBoxEdit2.Text = "Billwise" Then
                            Dim i As Integer
                            For i = 0 To DataGridView1.RowCount - 1
                                If DataGridView1.Item("ispaymentrecdcol", i).Value = "True" Then
                                    DataGridView1.Item("ispaymentrecdcol", DataGridView1.CurrentRow.Index).Value = CheckEdit1.Checked
                                    .CurrentCell = Nothing
                                    CheckEdit1.Visible = False
                                    If DataGridView2.RowCount = 0 Then
                                        DataGridView2.Rows.Add()
                                    End If
                                    DataGridView2.CurrentCell = DataGridView2.Item("Lesscol", 0)
                                    .CurrentCell = Nothing
                                    Exit For
                                ElseIf i = DataGridView1.RowCount - 1 Then
                                    ToolStripStatusLabel1.Text = "NO SINGLE PURCHASE BILL SELECTED FOR THIS PAYMENT..! PLEASE SELECT AT LEAST ONE PURCHASE BILL..!!"
                                    Timer1.Enabled = True
                                    MsgBox("NO SINGLE PURCHASE BILL SELECTED FOR THIS PAYMENT..! PLEASE SELECT AT LEAST ONE PURCHASE BILL..!!", MsgBoxStyle.Information, "NO SELECTION..!?")
                                    Exit Sub
                                End If
                            Next i
                        End If
                        ' The balance is recalculated after leaving the bill grid, whatever
                        ' ComboBoxEdit2 holds.
                        CalcBalPaidAmt()
                    End If
                End With
            End If
        End If
    End Sub

End Class
