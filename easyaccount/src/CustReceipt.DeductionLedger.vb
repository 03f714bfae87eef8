' Handles keyboard and text events on the receipt form for two grids: DataGridView1, where
' received amounts are applied to bills, and DataGridView2, where each deduction row picks an
' Add/Less ledger and an amount. Typing in TextEdit24 refills the LedMastQuery lookup list
' according to the current deduction row's Add/Less value and the form's include/exclude settings.
' Enter in TextEdit24 or in the list confirms a ledger: duplicates are rejected, the ID is stored,
' and the amount may be preset from the ledger's percentage settings. Focus then moves to the
' amount cell, and Enter in TextEdit25 commits the amount and advances to the next row. All
' handlers work on DataGridView2.CurrentRow and share the status label, Timer1 and ErrorProvider1
' for warnings; TextEdit8 and its narration list close the entry.
Imports DevExpress.Utils
Imports DevExpress.XtraNavBar
Imports DevExpress.XtraEditors
Imports Microsoft.Office.Interop.Excel
Imports easyaccount.ConnectionString
Imports easyaccount.GeneralSetting
Partial Public Class CustReceipt
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Refills the ledger lookup on every text change. The current deduction row's column 0 sets
    ''' the direction: "Add" gives IsByDr and CrDr "Credit", "Less" gives IsByCr and CrDr "Debit".
    ''' Any other value leaves both flags False and CrDr empty.
    ''' </summary>
    Private Sub TextEdit24_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit24.TextChanged
        LedMastQueryDataGridView.Visible = True

        Dim IsByCr As Boolean = False
        Dim IsByDr As Boolean = False
        Dim CrDr As String = ""
        If (DataGridView2.Item(0, DataGridView2.CurrentRow.Index).Value = "Add") Then
            IsByCr = False
            IsByDr = True
            CrDr = "Credit"
        ElseIf (DataGridView2.Item(0, DataGridView2.CurrentRow.Index).Value = "Less") Then
            IsByCr = True
            IsByDr = False
            CrDr = "Debit"
        End If

        ' With empty text the unfiltered fill methods run; otherwise the matching *Like method is
        ' called with the trimmed text as an extra filter argument.
        If Trim(TextEdit24.Text) = "" Then

            Try

                Dim Temp1 As Boolean = False
                Dim Temp2 As Boolean = False

                ' Include settings take precedence: the exclude ("Ex") lookup is consulted only
                ' when no include setting exists for this form's caption and "Receipt". The two
                ' flags choose group plus subgroup, subgroup only, or group only. When both flags
                ' are False, or neither setting is found, nothing is filled and the table keeps
                ' its previous rows.
                If GeneralSetting.IsInQueryFound(Me.Text, "Receipt") = True Then
                    Temp1 = GeneralSetting.GetInSubGrpQuery(CrDr, Me.Text, "Receipt")
                    Temp2 = GeneralSetting.GetInGrpQuery(CrDr, Me.Text, "Receipt")
                    If Temp1 = True And Temp2 = True Then
                        TALedMastQuery.InGrpSubGrp(EasyaccountDataSet.LedMastQuery, GeneralSetting.MyCompanyID, CurAcYear, True, IsByCr, Me.Text, "Receipt", IsByDr)
                    ElseIf Temp1 = True And Temp2 = False Then
                        TALedMastQuery.InSubGrp(EasyaccountDataSet.LedMastQuery, GeneralSetting.MyCompanyID, CurAcYear, True, IsByCr, Me.Text, "Receipt", IsByDr)
                    ElseIf Temp1 = False And Temp2 = True Then
                        TALedMastQuery.InGrp(EasyaccountDataSet.LedMastQuery, GeneralSetting.MyCompanyID, CurAcYear, True, IsByCr, Me.Text, "Receipt", IsByDr)
                    End If
                ElseIf GeneralSetting.IsExQueryFound(Me.Text, "Receipt") = True Then
                    Temp1 = GeneralSetting.GetExSubGrpQuery(CrDr, Me.Text)
                    Temp2 = GeneralSetting.GetExGrpQuery(CrDr, Me.Text)
                    If Temp1 = True And Temp2 = True Then
                        TALedMastQuery.NotGrpSubGrp(EasyaccountDataSet.LedMastQuery, GeneralSetting.MyCompanyID, CurAcYear, IsByCr, Me.Text, "Receipt", IsByDr)
                    ElseIf Temp1 = True And Temp2 = False Then
                        TALedMastQuery.NotSubGrp(EasyaccountDataSet.LedMastQuery, GeneralSetting.MyCompanyID, CurAcYear, IsByCr, Me.Text, "Receipt", IsByDr)
                    ElseIf Temp1 = False And Temp2 = True Then
                        TALedMastQuery.NotGrp(EasyaccountDataSet.LedMastQuery, GeneralSetting.MyCompanyID, CurAcYear, IsByCr, Me.Text, "Receipt", IsByDr)
                    End If

                End If

            Catch ex As Exception
                ' Failures in the settings lookup or the fill are shown and swallowed, so the list
                ' keeps whatever it last held.
                MessageBox.Show(ex.Message)
            End Try


        Else

            ' Same branch selection as above, but each call passes the trimmed search text so the
            ' list narrows as the user types.
            Try

                Dim Temp1 As Boolean = False
                Dim Temp2 As Boolean = False

                If GeneralSetting.IsInQueryFound(Me.Text, "Receipt") = True Then
                    Temp1 = GeneralSetting.GetInSubGrpQuery(CrDr, Me.Text, "Receipt")
                    Temp2 = GeneralSetting.GetInGrpQuery(CrDr, Me.Text, "Receipt")
                    If Temp1 = True And Temp2 = True Then
                        TALedMastQuery.InGrpSubGrpLike(EasyaccountDataSet.LedMastQuery, GeneralSetting.MyCompanyID, CurAcYear, Trim(Me.TextEdit24.Text), True, IsByCr, Me.Text, "Receipt", IsByDr)
                    ElseIf Temp1 = True And Temp2 = False Then
                        TALedMastQuery.InSubGrpLike(EasyaccountDataSet.LedMastQuery, GeneralSetting.MyCompanyID, CurAcYear, Trim(Me.TextEdit24.Text), True, IsByCr, Me.Text, "Receipt", IsByDr)
                    ElseIf Temp1 = False And Temp2 = True Then
                        TALedMastQuery.InGrpLike(EasyaccountDataSet.LedMastQuery, GeneralSetting.MyCompanyID, CurAcYear, Trim(Me.TextEdit24.Text), True, IsByCr, Me.Text, "Receipt", IsByDr)
                    End If
                ElseIf GeneralSetting.IsExQueryFound(Me.Text, "Receipt") = True Then
                    Temp1 = GeneralSetting.GetExSubGrpQuery(CrDr, Me.Text)
                    Temp2 = GeneralSetting.GetExGrpQuery(CrDr, Me.Text)
                    If Temp1 = True And Temp2 = True Then
                        TALedMastQuery.NotGrpSubGrpLike(EasyaccountDataSet.LedMastQuery, GeneralSetting.MyCompanyID, CurAcYear, Trim(Me.TextEdit24.Text), IsByCr, Me.Text, "Receipt", IsByDr)
                    ElseIf Temp1 = True And Temp2 = False Then
                        TALedMastQuery.NotSubGrpLike(EasyaccountDataSet.LedMastQuery, GeneralSetting.MyCompanyID, CurAcYear, Trim(Me.TextEdit24.Text), IsByCr, Me.Text, "Receipt", IsByDr)
                    ElseIf Temp1 = False And Temp2 = True Then
                        TALedMastQuery.NotGrpLike(EasyaccountDataSet.LedMastQuery, GeneralSetting.MyCompanyID, CurAcYear, Trim(Me.TextEdit24.Text), IsByCr, Me.Text, "Receipt", IsByDr)
                    End If
                End If


            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try


        End If

    End Sub

    ''' <summary>
    ''' Enter/Tab commits the typed amount to the current deduction row. Val yields 0 for blank or
    ''' non-numeric text, so blank, zero, negative and non-numeric input are all rejected. The
    ''' prompt names the row's detailscol value.
    ''' </summary>
    Private Sub TextEdit25_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit25.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then

            If Val(TextEdit25.Text) <= 0 Then
                ToolStripStatusLabel1.Text = "Please Type " & DataGridView2.Item("detailscol", DataGridView2.CurrentRow.Index).Value & " Amount..!!"
                Timer1.Enabled = True
                MsgBox("Please Type " & DataGridView2.Item("detailscol", DataGridView2.CurrentRow.Index).Value & " Amount..!!", MsgBoxStyle.Information, "Amount..!?")
                TextEdit25.Text = ""
                TextEdit25.Focus()
                Exit Sub
            End If
            TextEdit25.Properties.Mask.EditMask = CurBalance.TextMask(2)
            DataGridView2.Item("amountcol1", DataGridView2.CurrentRow.Index).Value = TextEdit25.Text
            ' Called after the cell is written so the recomputed total includes the new amount.
            GetTotSelAmount1()
            With DataGridView2
                ' On the last row a blank row is appended first, so the move to index + 1 always
                ' finds a row. For example, with 3 rows and the current index 2, row 3 is added
                ' and focus goes to its lesscol cell.
                If .CurrentRow.Index = .RowCount - 1 Then
                    .Rows.Add()
                End If
                .CurrentCell = .Item("lesscol", .CurrentRow.Index + 1)
            End With
            Timer1.Enabled = False
            Me.ToolStripStatusLabel1.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Up/Down hands focus to the lookup list only when it has rows. Enter/Tab either ends
    ''' deduction entry (empty text) or confirms the list's current ledger for the current deduction
    ''' row.
    ''' </summary>
    Private Sub TextEdit24_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit24.KeyDown
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Up Then
            If LedMastQueryDataGridView.RowCount > 0 Then
                LedMastQueryDataGridView.Focus()
            Else
                TextEdit24.Focus()
            End If
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If Trim(TextEdit24.Text) = "" Then
                Dim ReturnValue As MsgBoxResult
                ReturnValue = MsgBox("Are You FINISHED..?!", MsgBoxStyle.YesNo, "FINISH..?!")
                If ReturnValue = vbYes Then
                    ' Answering Yes removes the current deduction row, which is the one left
                    ' without a ledger, then clears the grid's current cell and moves on to the
                    ' narration box.
                    DataGridView2.Rows.RemoveAt(DataGridView2.CurrentRow.Index)
                    DataGridView2.CurrentCell = Nothing
                    TextEdit8.Focus()
                    TextEdit24.Visible = False
                    LedMastQueryDataGridView.Visible = False

                    Exit Sub
                Else
                    TextEdit24.Focus()
                    Exit Sub
                End If
            End If
            If (LedMastQueryDataGridView.RowCount > 0) Then
                With LedMastQueryDataGridView
                    ' Assigning TextEdit24.Text raises TextEdit24_TextChanged, which refills the
                    ' lookup list filtered by the chosen name before the ID is read from the
                    ' list's current row below.
                    TextEdit24.Text = Trim(.Item("LedgerNameCol2", .CurrentRow.Index).Value)

                    ' The name is written into column 1 before the scan because the scan compares
                    ' every other row's column 1 with this cell. Matching is on ledger name text,
                    ' not ID.
                    DataGridView2.Item(1, DataGridView2.CurrentRow.Index).Value = TextEdit24.Text
                    If (DataGridView2.CurrentRow.Index >= 0) Then
                        Dim I As Integer
                        For I = 0 To DataGridView2.RowCount - 1
                            ' Every other row is compared against the current row. A
                            ' match blanks the name and sends focus back to the search box before
                            ' the ledger ID is stored.
                            If I >= 0 Then
                                If (DataGridView2.CurrentRow.Index <> DataGridView2.Item(1, I).RowIndex) Then
                                    If DataGridView2.Item(1, I).Value = DataGridView2.Item(1, DataGridView2.CurrentRow.Index).Value Then

                                        Me.ToolStripStatusLabel1.Text = "Already Selected this LEDGER NAME..! Not able to Select Same Again..!!"
                                        Timer1.Enabled = True

                                        Me.ErrorProvider1.SetError(Me.TextEdit1, "Already Selected this LEDGER NAME..! Not able to Select Same Again..!!")

                                        MessageBox.Show("Already Selected this LEDGER NAME..! Not able to Select Same Again..!!", "WRONG  SELECTION..?!", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                                        DataGridView2.Item(1, DataGridView2.CurrentRow.Index).Value = ""
                                        TextEdit24.Text = ""
                                        TextEdit24.Focus()
                                        Exit Sub
                                    End If
                                End If
                            End If


                        Next
                    End If
                    ' The ID is stored only after the duplicate scan passes, so a rejected pick
                    ' leaves LedgerIDCol1 unchanged.
                    DataGridView2.Item("LedgerIDCol1", DataGridView2.CurrentRow.Index).Value = .Item("LedgerIDCol2", .CurrentRow.Index).Value
                    Dim myConnectionString As String = Configuration.ConfigurationManager.AppSettings("MyConnectionString")

                    'Creating and Opening Connection
                    Using con As New System.Data.SqlClient.SqlConnection(myConnectionString)
                        con.Open()
                        Dim sqlquery As String
                        ' Fetches the chosen ledger's indirect-affect settings, matched on year,
                        ' ledger ID, name and company. All four values are passed as parameters.
                        sqlquery = "SELECT LedgerMast.IndirectAffect, LedgerMast.IndirectAffPer, LedgerMast.IndirectAffCalcFrom  FROM LedgerMast INNER JOIN ledgermastyear ON ledgermast.ledgerid=ledgermastyear.ledgerid WHERE ledgermastyear.year=@Year and LedgerMast.ledgerid=@LedgerID and LedgerMast.ledgername=@LedgerName and LedgerMast.CompID =@CompID"

                        Dim cmd As New SqlClient.SqlCommand(sqlquery, con)
                        cmd.Parameters.AddWithValue("@Year", CurAcYear & "")
                        cmd.Parameters.AddWithValue("@LedgerID", .Item("LedgerIDCol2", .CurrentRow.Index).Value)
                        cmd.Parameters.AddWithValue("@LedgerName", Trim(TextEdit24.Text))
                        cmd.Parameters.AddWithValue("@CompID", MyCompanyID)
                        Dim dr As SqlClient.SqlDataReader = cmd.ExecuteReader
                        ' Only the first returned row is read. When IndirectAffect is True and the
                        ' calc-from value is exactly "Sub Total", the amount becomes that
                        ' percentage of Label4's value. For example, Label4 "2000.00" with
                        ' IndirectAffPer 5 gives 2000 / 100 * 5 = 100. In every other case the
                        ' amount cell is left as it was.
                        If dr.HasRows Then
                            dr.Read()
                            If dr.Item("indirectaffect") = True Then
                                If dr.Item("indirectaffcalcfrom") = "Sub Total" Then
                                    DataGridView2.Item("amountcol1", DataGridView2.CurrentRow.Index).Value = (CDec(Label4.Text) / 100) * dr.Item("indirectaffper")
                                End If
                            End If
                        End If
                    End Using

                End With
                With DataGridView2
                    ' Moving to the amount cell hands the row over to amount entry, which
                    ' TextEdit25_KeyDown completes.
                    .CurrentCell = .Item("amountcol1", .CurrentRow.Index)
                End With
                TextEdit25.Properties.Mask.EditMask = CurBalance.TextMask(2)
                LedMastQueryDataGridView.Visible = False
                Timer1.Enabled = False
                ErrorProvider1.Clear()
                ToolStripStatusLabel1.Visible = False
            Else
                ' Enter/Tab with text typed but an empty lookup list leaves the row unchanged and
                ' keeps focus in the search box.
                ToolStripStatusLabel1.Text = "Please Select LEDGER NAME..!!"
                Timer1.Enabled = True

                Me.ErrorProvider1.SetError(Me.TextEdit1, "Please Select LEDGER NAME..!!")
                MessageBox.Show("Please Select LEDGER NAME..!!", "LEDGER NAME..?!", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)

                TextEdit24.Focus()
                Exit Sub
            End If
        End If 'ENTER PRESSED
    End Sub

    Private Sub TextEdit24_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit24.KeyPress
        ' Each typed character is replaced by TCase's result, which takes the character and the
        ' box's current text.
        e.KeyChar = TCase(e.KeyChar, TextEdit24.Text)
    End Sub

    ''' <summary>
    ''' Entering the narration box shows and fills its list: all narrations when the box is blank,
    ''' otherwise FillByNarrate with the untrimmed text. The emptiness check itself uses trimmed
    ''' text.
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

    Private Sub TextEdit8_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit8.KeyDown
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Up Then
            If NarrationDataGridView.RowCount > 0 Then
                NarrationDataGridView.Focus()
            Else
                TextEdit8.Focus()
            End If
        End If
        ' Enter/Tab closes narration entry by showing GroupControl5, focusing SimpleButton3 and
        ' hiding the list.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            GroupControl5.Visible = True
            SimpleButton3.Focus()
            NarrationDataGridView.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Keeps the narration list in step with typing, using the same blank/filtered choice as on
    ''' focus.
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

    Private Sub NarrationDataGridView_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles NarrationDataGridView.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If NarrationDataGridView.RowCount > 0 Then
                ' Setting the text raises TextEdit8_TextChanged, which refills the list filtered
                ' by the chosen narration. The caret is then placed after the text.
                TextEdit8.Text = NarrationDataGridView.Item("colnarration", NarrationDataGridView.CurrentRow.Index).Value
                TextEdit8.Focus()
                TextEdit8.SelectionStart = Len(TextEdit8.Text) + 1
            End If
        End If

    End Sub

    ''' <summary>
    ''' Confirms a ledger picked directly in the lookup list, using the same duplicate scan, ID
    ''' store and percentage preset as TextEdit24's Enter path. It requires a current list row but
    ''' has no empty-text finish prompt and no "Please Select" warning.
    ''' </summary>
    Private Sub LedMastQueryDataGridView_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles LedMastQueryDataGridView.KeyDown

        If (e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab) AndAlso LedMastQueryDataGridView.CurrentRow IsNot Nothing Then

            With LedMastQueryDataGridView
                ' As in the TextEdit24 path, this assignment triggers a filtered refill of this
                ' list before LedgerIDCol2 is read below.
                TextEdit24.Text = Trim(.Item("LedgerNameCol2", .CurrentRow.Index).Value)

                DataGridView2.Item(1, DataGridView2.CurrentRow.Index).Value = TextEdit24.Text
                If (DataGridView2.CurrentRow.Index >= 0) Then
                    Dim I As Integer
                    For I = 0 To DataGridView2.RowCount - 1
                        If I >= 0 Then
                            If (DataGridView2.CurrentRow.Index <> DataGridView2.Item(1, I).RowIndex) Then
                                If DataGridView2.Item(1, I).Value = DataGridView2.Item(1, DataGridView2.CurrentRow.Index).Value Then

                                    Me.ToolStripStatusLabel1.Text = "Already Selected this LEDGER NAME..! Not able to Select Same Again..!!"
                                    Timer1.Enabled = True
                                    Me.ErrorProvider1.SetError(Me.TextEdit1, "Already Selected this LEDGER NAME..! Not able to Select Same Again..!!")

                                    MessageBox.Show("Already Selected this LEDGER NAME..! Not able to Select Same Again..!!", "WRONG  SELECTION..?!", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                                    DataGridView2.Item(1, DataGridView2.CurrentRow.Index).Value = ""
                                    TextEdit24.Text = ""
                                    TextEdit24.Focus()
                                    Exit Sub
                                End If
                            End If
                        End If


                    Next
                End If
                DataGridView2.Item("LedgerIDCol1", DataGridView2.CurrentRow.Index).Value = .Item("LedgerIDCol2", .CurrentRow.Index).Value
                Dim myConnectionString As String = Configuration.ConfigurationManager.AppSettings("MyConnectionString")

                'Creating and Opening Connection
                Using con As New System.Data.SqlClient.SqlConnection(myConnectionString)
                    con.Open()
                    Dim sqlquery As String
                    sqlquery = "SELECT LedgerMast.IndirectAffect, LedgerMast.IndirectAffPer, LedgerMast.IndirectAffCalcFrom  FROM LedgerMast INNER JOIN ledgermastyear ON ledgermast.ledgerid=ledgermastyear.ledgerid WHERE ledgermastyear.year=@Year and LedgerMast.ledgerid=@LedgerID and LedgerMast.ledgername=@LedgerName and LedgerMast.CompID =@CompID"

                    Dim cmd As New SqlClient.SqlCommand(sqlquery, con)
                    cmd.Parameters.AddWithValue("@Year", CurAcYear & "")
                    cmd.Parameters.AddWithValue("@LedgerID", .Item("LedgerIDCol2", .CurrentRow.Index).Value)
                    cmd.Parameters.AddWithValue("@LedgerName", Trim(TextEdit24.Text))
                    cmd.Parameters.AddWithValue("@CompID", MyCompanyID)
                    Dim dr As SqlClient.SqlDataReader = cmd.ExecuteReader
                    If dr.HasRows Then
                        dr.Read()
                        If dr.Item("indirectaffect") = True Then
                            If dr.Item("indirectaffcalcfrom") = "Sub Total" Then
                                ' Same preset rule: the percentage of Label4's value is applied
                                ' only for IndirectAffect True with "Sub Total".
                                DataGridView2.Item("amountcol1", DataGridView2.CurrentRow.Index).Value = (CDec(Label4.Text) / 100) * dr.Item("indirectaffper")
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
    ''' Enter/Tab applies the currently received amount to the current bill row of DataGridView1.
    ''' Only negative values are rejected; a rejected value is reset to "0.00". Zero is accepted.
    ''' </summary>
    Private Sub TextEdit9_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit9.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If Val(TextEdit9.Text) < 0 Then
                ToolStripStatusLabel1.Text = "Please Type CURRENTLY RECEIVED AMOUNT..!!"
                Timer1.Enabled = True
                DevExpress.XtraEditors.XtraMessageBox.Show("Please Type CURRENTLY RECEIVED AMOUNT..!!", "AMOUNT..?!", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                TextEdit9.Text = "0.00"
                TextEdit9.Focus()
                Exit Sub
            End If
            TextEdit9.Text = FormatNumber(TextEdit9.Text, 2)
            CalcBalRecdAmt()
            With DataGridView1
                .Item("curamountcol", .CurrentRow.Index).Value = FormatNumber(TextEdit9.Text, 2)
                GetTotSelAmount()
                ' The amount is compared with the outstanding balance, billamount minus partamt.
                ' Above it, the amount is capped and the row is marked received: bill 1000, part
                ' 400, typed 700 becomes 600 with the flag True. Exactly equal sets the flag True;
                ' anything less clears it.
                If CDec(.Item("curamountcol", .CurrentRow.Index).Value) > CDec(.Item("billamountcol", .CurrentRow.Index).Value) - CDec(.Item("partamtcol", .CurrentRow.Index).Value) Then
                    TextEdit9.Text = Format((CDec(.Item("billamountcol", .CurrentRow.Index).Value) - CDec(.Item("partamtcol", .CurrentRow.Index).Value)), CSGenDecNos)
                    .Item("curamountcol", .CurrentRow.Index).Value = Format((CDec(.Item("billamountcol", .CurrentRow.Index).Value) - CDec(.Item("partamtcol", .CurrentRow.Index).Value)), CSGenDecNos)
                    .Item("ispaymentrecdcol", .CurrentRow.Index).Value = True
                ElseIf CDec(.Item("curamountcol", .CurrentRow.Index).Value) + CDec(.Item("partamtcol", .CurrentRow.Index).Value) = CDec(.Item("billamountcol", .CurrentRow.Index).Value) Then
                    If CBool(.Item("ispaymentrecdcol", .CurrentRow.Index).Value) = False Then
                        .Item("ispaymentrecdcol", .CurrentRow.Index).Value = True
                    End If
                Else
                    If CBool(.Item("ispaymentrecdcol", .CurrentRow.Index).Value) = True Then
                        .Item("ispaymentrecdcol", .CurrentRow.Index).Value = False
                    End If
                End If
                ' Rows before the last move to the next row's ispaymentrecdcol cell. On the last
                ' row, the mode in ComboBoxEdit2 decides how entry passes to the deduction grid.
                If .CurrentRow.Index < .RowCount - 1 Then
                    .CurrentCell = .Item("ispaymentrecdcol", .CurrentRow.Index + 1)
                    CalcBalRecdAmt()
                Else
                    ' "By Total" moves straight to the first deduction row, creating it when the
                    ' grid is empty.
                    If ComboBoxEdit2.Text = "By Total" Then
                        If DataGridView2.RowCount = 0 Then
                            DataGridView2.Rows.Add()
                        End If
                        DataGridView2.CurrentCell = DataGridView2.Item("LessCol", 0)
                        .CurrentCell = Nothing
                    ElseIf ComboBoxEdit2.Text = "Billwise" Then
                        ' "Billwise" needs at least one row flagged received. At the first flagged
                        ' row, the current row's flag is set from CheckEdit1, CheckEdit1 is
                        ' hidden, and focus moves to the first deduction row (created if needed).
                        Dim I As Integer
                        For I = 0 To DataGridView1.RowCount - 1
                            If .Item("ispaymentrecdcol", I).Value = "True" Then
                                .Item("ispaymentrecdcol", .CurrentRow.Index).Value = CheckEdit1.Checked
                                .CurrentCell = Nothing
                                CheckEdit1.Visible = False
                                If DataGridView2.RowCount = 0 Then
                                    DataGridView2.Rows.Add()
                                End If
                                DataGridView2.CurrentCell = DataGridView2.Item("Lesscol", 0)
                                .CurrentCell = Nothing
                                Exit For
                            End If
                            ' Reaching the last row without a flagged row warns and exits, so the
                            ' final CalcBalRecdAmt is skipped.
                            If I = DataGridView1.RowCount - 1 Then
                                ToolStripStatusLabel1.Text = "NO SINGLE SALES BILL SELECTED FOR THIS PAYMENT..! PLEASE SELECT AT LEAST ONE SALES BILL..!!"
                                Timer1.Enabled = True
                                MsgBox("NO SINGLE SALES BILL SELECTED FOR THIS PAYMENT..! PLEASE SELECT AT LEAST ONE SALES BILL..!!", MsgBoxStyle.Information, "NO SELECTION..!?")
                                Exit Sub
                            End If
                        Next
                    End If
                    CalcBalRecdAmt()
                End If
            End With  ' DataGridView1

        End If
    End Sub

    Private Sub ToolStripMenuItem4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem4.Click

        ' The LedgerMast dialog opens modally only when HaveRight returns True for its Name with
        ' "RView"; otherwise a no-rights message is shown.
        If GeneralSetting.HaveRight(LedgerMast.Name, "RView") = True Then
            LedgerMast.ShowDialog()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
        End If
    End Sub

End Class
