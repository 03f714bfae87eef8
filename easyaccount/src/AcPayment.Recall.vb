' Recalls a saved payment voucher from the transdata table into the entry grid, and drives the
' form's side selector and ledger lookup. Two loaders, the ComboBoxEdit4 handler and ExDataLoad,
' run the same parameterized query and fill DataGridView1 with two rows per saved line: the entry
' row and a coloured current-balance row. While loading, they record the Dr/To and Cr/By labels in
' DrTo and CrBy. The ComboBoxEdit1 handlers later compare their text against these labels to move
' an amount between grid columns 2 and 3. TextEdit1's focus handler fills a ledger lookup grid
' through TALedMastQuery, choosing the query method from include or exclude rules for the voucher
' name.
Imports System.Threading
Imports System.Data.SqlClient
Imports System.Configuration

Partial Public Class AcPayment
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Loads the payment whose number is typed in ComboBoxEdit4. Val reads only the leading number,
    ''' so "12abc" looks up entry 12 and non-numeric text looks up 0. Any exception shows the raw
    ''' error and then the not-found message. The Finally block closes the reader and disposes the
    ''' connection on every path, including the early Exit Sub.
    ''' </summary>
    Private Sub ComboBoxEdit4_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit4.SelectedIndexChanged

        ' Declared outside the Try so the Finally block can release them even when Open or
        ' ExecuteReader throws.
        Dim MyConn As SqlConnection = Nothing
        Dim sdr As SqlDataReader = Nothing
        Try
            ' i is an Integer that advances by two for each saved line: one index for the entry
            ' row and one for its balance row.
            Dim i As Integer = 0
            ' CurBal and CurDrCr live outside the row loop. If CurLedBalance returns an empty
            ' dictionary for a ledger, that balance row repeats the previous line's values, or 0
            ' and an empty string on the first line.
            Dim CurBal As Decimal = 0
            Dim CurDrCr As String = ""
            Dim conStr As String = ConfigurationManager.AppSettings("MyConnectionString")

            'open connection
            MyConn = New SqlConnection(conStr)

            MyConn.Open()

            ' Ordering by slno keeps the grid in saved order, which the i-based row placement
            ' depends on. The two-argument If sends an empty string when CurAcYear is Nothing.
            Dim cmd As SqlCommand = New SqlCommand("SELECT * FROM transdata WHERE entryrefno=@entryrefno and vouchertype='Payment' and year=@year and compid=@compid order by slno", MyConn)
            cmd.Parameters.AddWithValue("@entryrefno", Val(ComboBoxEdit4.Text))
            cmd.Parameters.AddWithValue("@year", If(CurAcYear, ""))
            cmd.Parameters.AddWithValue("@compid", MyCompanyID)

            sdr = cmd.ExecuteReader

            ' The grid is cleared only when rows exist, so a missing number leaves the previously
            ' shown entry untouched.
            If sdr.HasRows = True Then
                DataGridView1.Rows.Clear()

                Do While sdr.Read()

                    ' These header fields are rewritten on every row, so the values from the last
                    ' row read are the ones left on screen.
                    Label3.Text = sdr("entryrefno")
                    ' Format turns the date into a CSDateFormat string, which is implicitly
                    ' converted back to DateTime. The pattern must therefore be parseable under
                    ' the current culture.
                    DateEdit1.DateTime = Format(sdr("date"), CSDateFormat)
                    DirectEntry = sdr("entrydirectly")
                    ComboBoxEdit5.Text = sdr("vouchername")
                    ' DataLoad stays True for the whole fill and is set back to False only after
                    ' the loop. The Catch path does not reset it.
                    DataLoad = True

                    With DataGridView1

                        ' Saved line n (counting from 0) lands at row 2n and its balance at row
                        ' 2n+1. For example, the third saved line fills row 4 and its balance row
                        ' 5.
                        .Rows.Add()

                        'Retrive the From Value of Columns

                        If Trim(sdr("DrCr")) = "Dr" Or Trim(sdr("DrCr")) = "To" Then
                            ' Trim is used only for the comparison. DrTo and CrBy receive the raw
                            ' column value, and ComboBoxEdit1 text is later compared with that raw
                            ' value.
                            DrTo = sdr("DrCr")
                        ElseIf Trim(sdr("DrCr")) = "Cr" Or Trim(sdr("DrCr")) = "By" Then
                            CrBy = sdr("DrCr")
                        End If

                        .Item("DrCrcol", i).Value = sdr("DrCr")
                        .Item("detailscol", i).Value = sdr("ledgername")
                        .Item("taxtypecol", i).Value = sdr("taxtype")
                        .Item("taxpercol", i).Value = sdr("taxper")

                        ' Only one amount column is filled. A line with both amounts zero shows
                        ' neither, and a line with both positive shows only the debit.
                        If sdr("debit") > 0 Then
                            .Item("debitcol", i).Value = Format(sdr("debit"), CSGenDecNos)
                        ElseIf sdr("credit") > 0 Then
                            .Item("creditcol", i).Value = Format(sdr("credit"), CSGenDecNos)
                        End If

                        .Item("ledgeridcol", i).Value = sdr("ledgerid")

                        ' Narration and reference number are overwritten per row, so the last
                        ' saved line's values remain.
                        TextEdit4.Text = sdr("narration")
                        TextEdit5.Text = sdr("refno")
                        i += 1

                        .Rows.Add()

                        'Calculating Balances from Opening to Till Date
                        If ShowBalOnEntryDate Then
                            ' ShowBalOnEntryDate picks the balance cut-off: the entry date just
                            ' loaded, or CSToDate. The loop keeps the last pair in the dictionary.
                            ' Formatting and implicitly converting back to Decimal rounds the
                            ' amount; with a pattern such as "0.00", 1234.567 becomes 1234.57.
                            Dim CurLedBalance As Dictionary(Of Decimal, String) = CurBalance.CurLedBalance(CInt(sdr("ledgerid")), DateEdit1.DateTime, CurAcYear)
                            For Each kvp As KeyValuePair(Of Decimal, String) In CurLedBalance
                                CurBal = Format(kvp.Key, CSGenDecNos)
                                CurDrCr = kvp.Value
                            Next
                        Else
                            Dim CurLedBalance As Dictionary(Of Decimal, String) = CurBalance.CurLedBalance(CInt(sdr("ledgerid")), CSToDate, CurAcYear)
                            For Each kvp As KeyValuePair(Of Decimal, String) In CurLedBalance
                                CurBal = Format(kvp.Key, CSGenDecNos)
                                CurDrCr = kvp.Value
                            Next
                        End If

                        ' The balance row shows "Cur Bal : " followed by the amount and the side
                        ' string, while curamt and curDrCr hold the two parts separately for other
                        ' code to read.
                        .Item("detailscol", i).Value = "Cur Bal : " & Format(CurBal, CSGenDecNos) & " " & CurDrCr
                        .Item("curamt", i).Value = Format(CurBal, CSGenDecNos)
                        .Item("curDrCr", i).Value = CurDrCr
                        .Item("detailscol", i).Style.ForeColor = Color.DarkMagenta

                        i += 1

                    End With

                Loop

                DataLoad = False

            Else
                ' Exit Sub here still runs the Finally block, so the reader and connection are
                ' released.
                MessageBox.Show("Payment Entry Not Found in this Number...!!", "ERROR", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                ComboBoxEdit4.Text = ""
                ComboBoxEdit4.Focus()
                Exit Sub
            End If


            DateEdit1.Focus()

            cmd = Nothing

            'close connection
            MyConn.Close()
            ' The Finally block repeats these releases; closing or disposing an already closed
            ' reader or connection again is permitted.
            MyConn.Dispose()
            sdr.Close()

            GroupControl1.Visible = True

        Catch ex As Exception
            ' Err.Description and Err.Number reflect the exception just caught, so the user sees
            ' the raw error before the generic message.
            MsgBox(Err.Description & " - " & Err.Number)
            MessageBox.Show("Payment Entry Not Found in this Number...!!", "ERROR", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Try
        Finally
            If sdr IsNot Nothing Then sdr.Close()
            If MyConn IsNot Nothing Then MyConn.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Only combo text that holds a whole number is passed to ExDataLoad.
    ''' </summary>
    Private Sub ComboBoxEdit2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit2.SelectedIndexChanged

        Dim SelRefno As Integer
        If Integer.TryParse(ComboBoxEdit2.Text, SelRefno) Then ExDataLoad(SelRefno)

    End Sub

    ''' <summary>
    ''' Same load as the ComboBoxEdit4 handler, but it takes an already parsed number. It also sets
    ''' modkey, clears the current cell after filling, clears ComboBoxEdit2 on a miss, and picks its
    ''' focus target from ComboBoxEdit5's item count.
    ''' </summary>
    Private Sub ExDataLoad(ByVal ExEntryRefNo As Integer)

        Dim MyConn As SqlConnection = Nothing
        Dim sdr As SqlDataReader = Nothing
        Try
            Dim i As Integer = 0
            Dim CurBal As Decimal = 0
            Dim CurDrCr As String = ""
            Dim conStr As String = ConfigurationManager.AppSettings("MyConnectionString")

            'open connection
            MyConn = New SqlConnection(conStr)

            MyConn.Open()
            Dim cmd As SqlCommand = New SqlCommand("SELECT * FROM transdata WHERE entryrefno=@entryrefno and vouchertype='Payment' and year=@year and compid=@compid order by slno", MyConn)
            cmd.Parameters.AddWithValue("@entryrefno", ExEntryRefNo)
            cmd.Parameters.AddWithValue("@year", If(CurAcYear, ""))
            cmd.Parameters.AddWithValue("@compid", MyCompanyID)
            sdr = cmd.ExecuteReader

            If sdr.HasRows = True Then
                DataGridView1.Rows.Clear()
                Do While sdr.Read()

                    Label3.Text = sdr("entryrefno")
                    DateEdit1.DateTime = Format(sdr("date"), CSDateFormat)
                    DirectEntry = sdr("entrydirectly")
                    ComboBoxEdit5.Text = sdr("vouchername")
                    DataLoad = True
                    ' modkey is set True with DataLoad but, unlike DataLoad, is not reset after
                    ' the loop.
                    modkey = True

                    With DataGridView1

                        .Rows.Add()

                        'Retrive the From Value of Columns

                        If Trim(sdr("DrCr")) = "Dr" Or Trim(sdr("DrCr")) = "To" Then
                            DrTo = sdr("DrCr")
                        ElseIf Trim(sdr("DrCr")) = "Cr" Or Trim(sdr("DrCr")) = "By" Then
                            CrBy = sdr("DrCr")
                        End If

                        .Item("DrCrcol", i).Value = sdr("DrCr")
                        .Item("detailscol", i).Value = sdr("ledgername")
                        .Item("taxtypecol", i).Value = sdr("taxtype")
                        .Item("taxpercol", i).Value = sdr("taxper")

                        If sdr("debit") > 0 Then
                            .Item("debitcol", i).Value = Format(sdr("debit"), CSGenDecNos)
                        ElseIf sdr("credit") > 0 Then
                            .Item("creditcol", i).Value = Format(sdr("credit"), CSGenDecNos)
                        End If

                        .Item("ledgeridcol", i).Value = sdr("ledgerid")

                        TextEdit4.Text = sdr("narration")
                        TextEdit5.Text = sdr("refno")
                        i += 1

                        ' Balance row for the line just written, at index i after the increment
                        ' above, following the same two-rows-per-line layout.
                        .Rows.Add()

                        'Calculating Balances from Opening to Till Date
                        If ShowBalOnEntryDate Then
                            Dim CurLedBalance As Dictionary(Of Decimal, String) = CurBalance.CurLedBalance(CInt(sdr("ledgerid")), DateEdit1.DateTime, CurAcYear)
                            For Each kvp As KeyValuePair(Of Decimal, String) In CurLedBalance
                                CurBal = Format(kvp.Key, CSGenDecNos)
                                CurDrCr = kvp.Value
                            Next
                        Else
                            Dim CurLedBalance As Dictionary(Of Decimal, String) = CurBalance.CurLedBalance(CInt(sdr("ledgerid")), CSToDate, CurAcYear)
                            For Each kvp As KeyValuePair(Of Decimal, String) In CurLedBalance
                                CurBal = Format(kvp.Key, CSGenDecNos)
                                CurDrCr = kvp.Value
                            Next
                        End If

                        .Item("detailscol", i).Value = "Cur Bal : " & Format(CurBal, CSGenDecNos) & " " & CurDrCr
                        .Item("curamt", i).Value = Format(CurBal, CSGenDecNos)
                        .Item("curDrCr", i).Value = CurDrCr
                        .Item("detailscol", i).Style.ForeColor = Color.DarkMagenta

                        i += 1

                    End With

                Loop

                DataLoad = False

                ' Clearing the current cell leaves no cell selected after the programmatic fill.
                DataGridView1.CurrentCell = Nothing

            Else
                MessageBox.Show("Payment Entry Not Found in this Number...!!", "ERROR", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                ComboBoxEdit2.Text = ""
                ComboBoxEdit2.Focus()
                Exit Sub
            End If

            ' With more than one voucher name to choose from, focus goes to ComboBoxEdit5 so the
            ' name can be changed. Otherwise it skips to TextEdit5.
            If ComboBoxEdit5.Properties.Items.Count > 1 Then ComboBoxEdit5.Focus() Else TextEdit5.Focus()

            cmd = Nothing

            'close connection
            MyConn.Close()
            MyConn.Dispose()
            sdr.Close()

            GroupControl1.Visible = True

        Catch ex As Exception
            MsgBox(Err.Description & " - " & Err.Number)
            MessageBox.Show("Payment Entry Not Found in this Number...!!", "ERROR", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Try
        Finally
            If sdr IsNot Nothing Then sdr.Close()
            If MyConn IsNot Nothing Then MyConn.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Closing disposes the form first and then calls FlushMemory, the same sequence as the Exit
    ''' menu item.
    ''' </summary>
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click

        Me.Dispose()

        FlushMemory()

    End Sub

    Private Sub DeleteEntryToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteEntryToolStripMenuItem.Click

        ' Reuses ToolStripButton1's Click handler, so the menu item and the button run identical
        ' code.
        ToolStripButton1.PerformClick()

    End Sub


    Private Sub ToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem3.Click

        ComboBoxEdit3.Focus()

    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click

        Me.Dispose()

        FlushMemory()

    End Sub

    ''' <summary>
    ''' Presets the side when the selector gains focus. The items are always DrTo then CrBy. If
    ''' credits exceed debits (for example 500 against 300), it proposes DrTo. If debits exceed
    ''' credits, it proposes CrBy. Equal totals hide the selector and move focus to TextEdit4, the
    ''' narration box.
    ''' </summary>
    Private Sub ComboBoxEdit1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit1.GotFocus

        If TotCrAmt > TotDbAmt Then
            With ComboBoxEdit1
                .Properties.Items.Clear()
                .Properties.Items.Add(DrTo)
                .Properties.Items.Add(CrBy)
                .Text = DrTo
            End With
        ElseIf TotCrAmt < TotDbAmt Then
            With ComboBoxEdit1
                .Properties.Items.Clear()
                .Properties.Items.Add(DrTo)
                .Properties.Items.Add(CrBy)
                .Text = CrBy
            End With
        Else
            GroupControl1.Visible = True
            TextEdit4.Focus()
            ComboBoxEdit1.Visible = False

        End If

    End Sub

    ''' <summary>
    ''' Enter or Tab moves the current cell to column 1 of the same row, then moves the amount so it
    ''' sits in the column for the chosen side. With DrTo chosen and "250.00" in column 3, column 2
    ''' becomes "250.00" and column 3 is blanked. Val of a blank cell is 0, so empty columns are
    ''' never moved.
    ''' </summary>
    Private Sub ComboBoxEdit1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit1.KeyDown

        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            With DataGridView1
                .CurrentCell = DataGridView1.Item(1, .CurrentRow.Index)
                If ComboBoxEdit1.Text = DrTo Then
                    If Val(.Item(3, .CurrentRow.Index).Value) > 0 Then
                        .Item(2, .CurrentRow.Index).Value = .Item(3, .CurrentRow.Index).Value
                        .Item(3, .CurrentRow.Index).Value = ""
                    End If
                ElseIf ComboBoxEdit1.Text = CrBy Then
                    If Val(.Item(2, .CurrentRow.Index).Value) > 0 Then
                        .Item(3, .CurrentRow.Index).Value = .Item(2, .CurrentRow.Index).Value
                        .Item(2, .CurrentRow.Index).Value = ""
                    End If
                End If
            End With
        End If

    End Sub

    ''' <summary>
    ''' Same amount swap as on Enter, but without moving the current cell. It reads CurrentRow, so
    ''' the grid must have a current row when the selection changes.
    ''' </summary>
    Private Sub ComboBoxEdit1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit1.SelectedIndexChanged

        With DataGridView1
            If ComboBoxEdit1.Text = DrTo Then
                If Val(.Item(3, .CurrentRow.Index).Value) > 0 Then
                    .Item(2, .CurrentRow.Index).Value = .Item(3, .CurrentRow.Index).Value
                    .Item(3, .CurrentRow.Index).Value = ""
                End If
            ElseIf ComboBoxEdit1.Text = CrBy Then
                If Val(.Item(2, .CurrentRow.Index).Value) > 0 Then
                    .Item(3, .CurrentRow.Index).Value = .Item(2, .CurrentRow.Index).Value
                    .Item(2, .CurrentRow.Index).Value = ""
                End If
            End If
        End With

    End Sub

    ''' <summary>
    ''' Shows the ledger lookup grid and derives the query side from column 0 of the current row. Cr
    ''' or By gives InGroup False, IsInGroupFound True and "Credit". Dr or To gives the reverse with
    ''' "Debit". Any other value leaves both flags False and GrpOrLed empty.
    ''' </summary>
    Private Sub TextEdit1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit1.GotFocus

        Dim InGroup As Boolean = False
        Dim IsInGroupFound As Boolean
        Dim GrpOrLed As String = ""

        LedMastQueryDataGridView.Visible = True

        If DataGridView1.Item(0, DataGridView1.CurrentRow.Index).Value = "Cr" Or DataGridView1.Item(0, DataGridView1.CurrentRow.Index).Value = "By" Then
            InGroup = False
            IsInGroupFound = True
            GrpOrLed = "Credit"
        ElseIf DataGridView1.Item(0, DataGridView1.CurrentRow.Index).Value = "Dr" Or DataGridView1.Item(0, DataGridView1.CurrentRow.Index).Value = "To" Then
            InGroup = True
            IsInGroupFound = False
            GrpOrLed = "Debit"
        End If

        ' Empty text loads the full filtered list. Typed text uses the Like variants of the same
        ' methods, passing TextEdit1.Text as the search term.
        If Trim(TextEdit1.Text) = "" Then

            Try
                'Loading General Query
                Dim GetSubGroupQuery As Boolean = False
                Dim GetGroupQuery As Boolean = False

                ' Include rules for this voucher name take precedence over exclude rules. The
                ' subgroup and group flags pick one of three In methods. If neither flag is set,
                ' the handler returns without refreshing the lookup data.
                If IsInQueryFound("Payment", ComboBoxEdit5.Text) Then
                    GetSubGroupQuery = GetInSubGrpQuery(GrpOrLed, "Payment", ComboBoxEdit5.Text)
                    GetGroupQuery = GetInGrpQuery(GrpOrLed, "Payment", ComboBoxEdit5.Text)

                    If GetSubGroupQuery And GetGroupQuery Then
                        Me.TALedMastQuery.InGrpSubGrp(Me.EasyaccountDataSet1.LedMastQuery, MyCompanyID, CurAcYear, False, InGroup, ComboBoxEdit5.Text, "Payment", IsInGroupFound)
                    ElseIf GetSubGroupQuery And GetGroupQuery = False Then
                        Me.TALedMastQuery.InSubGrp(Me.EasyaccountDataSet1.LedMastQuery, MyCompanyID, CurAcYear, False, InGroup, ComboBoxEdit5.Text, "Payment", IsInGroupFound)
                    ElseIf GetSubGroupQuery = False And GetGroupQuery Then
                        Me.TALedMastQuery.InGrp(Me.EasyaccountDataSet1.LedMastQuery, MyCompanyID, CurAcYear, False, InGroup, ComboBoxEdit5.Text, "Payment", IsInGroupFound)
                    Else
                        Exit Sub
                    End If
                Else
                    ' Exclude lookups do not pass the voucher name to the Ex flag functions. If no
                    ' exclude rule exists, or neither flag is set, nothing is reloaded and the
                    ' lookup grid keeps its previous contents.
                    If IsExQueryFound("Payment", ComboBoxEdit5.Text) Then
                        GetSubGroupQuery = GetExSubGrpQuery(GrpOrLed, "Payment")
                        GetGroupQuery = GetExGrpQuery(GrpOrLed, "Payment")

                        If GetSubGroupQuery And GetGroupQuery Then
                            Me.TALedMastQuery.NotGrpSubGrp(Me.EasyaccountDataSet1.LedMastQuery, MyCompanyID, CurAcYear, InGroup, ComboBoxEdit5.Text, "Payment", IsInGroupFound)
                        ElseIf GetSubGroupQuery And GetGroupQuery = False Then
                            Me.TALedMastQuery.NotSubGrp(Me.EasyaccountDataSet1.LedMastQuery, MyCompanyID, CurAcYear, InGroup, ComboBoxEdit5.Text, "Payment", IsInGroupFound)
                        ElseIf GetSubGroupQuery = False And GetGroupQuery Then
                            Me.TALedMastQuery.NotGrp(Me.EasyaccountDataSet1.LedMastQuery, MyCompanyID, CurAcYear, InGroup, ComboBoxEdit5.Text, "Payment", IsInGroupFound)
                        End If
                    End If
                End If
                Exit Sub

            Catch ex As Exception
                ' Query errors show only the exception message. The lookup grid stays visible with
                ' whatever data it already held.
                MessageBox.Show(ex.Message)
                Exit Try
            End Try

        Else


            Try
                'Loading General Query

                Dim GetSubGroupQuery As Boolean = False
                Dim GetGroupQuery As Boolean = False

                ' Same include-then-exclude selection as the empty-text branch, differing only in
                ' the search term passed to each method.
                If IsInQueryFound("Payment", ComboBoxEdit5.Text) Then
                    GetSubGroupQuery = GetInSubGrpQuery(GrpOrLed, "Payment", ComboBoxEdit5.Text)
                    GetGroupQuery = GetInGrpQuery(GrpOrLed, "Payment", ComboBoxEdit5.Text)

                    If GetSubGroupQuery And GetGroupQuery Then
                        Me.TALedMastQuery.InGrpSubGrpLike(Me.EasyaccountDataSet1.LedMastQuery, MyCompanyID, CurAcYear, TextEdit1.Text, False, InGroup, ComboBoxEdit5.Text, "Payment", IsInGroupFound)
                    ElseIf GetSubGroupQuery And GetGroupQuery = False Then
                        Me.TALedMastQuery.InSubGrpLike(Me.EasyaccountDataSet1.LedMastQuery, MyCompanyID, CurAcYear, TextEdit1.Text, False, InGroup, ComboBoxEdit5.Text, "Payment", IsInGroupFound)
                    ElseIf GetSubGroupQuery = False And GetGroupQuery Then
                        Me.TALedMastQuery.InGrpLike(Me.EasyaccountDataSet1.LedMastQuery, MyCompanyID, CurAcYear, TextEdit1.Text, False, InGroup, ComboBoxEdit5.Text, "Payment", IsInGroupFound)
                    Else
                        Exit Sub
                    End If
                Else
                    If IsExQueryFound("Payment", ComboBoxEdit5.Text) Then
                        GetSubGroupQuery = GetExSubGrpQuery(GrpOrLed, "Payment")
                        GetGroupQuery = GetExGrpQuery(GrpOrLed, "Payment")

                        If GetSubGroupQuery And GetGroupQuery Then
                            Me.TALedMastQuery.NotGrpSubGrpLike(Me.EasyaccountDataSet1.LedMastQuery, MyCompanyID, CurAcYear, TextEdit1.Text, InGroup, ComboBoxEdit5.Text, "Payment", IsInGroupFound)
                        ElseIf GetSubGroupQuery And GetGroupQuery = False Then
                            Me.TALedMastQuery.NotSubGrpLike(Me.EasyaccountDataSet1.LedMastQuery, MyCompanyID, CurAcYear, TextEdit1.Text, InGroup, ComboBoxEdit5.Text, "Payment", IsInGroupFound)
                        ElseIf GetSubGroupQuery = False And GetGroupQuery Then
                            Me.TALedMastQuery.NotGrpLike(Me.EasyaccountDataSet1.LedMastQuery, MyCompanyID, CurAcYear, TextEdit1.Text, InGroup, ComboBoxEdit5.Text, "Payment", IsInGroupFound)
                        End If
                    End If
                End If

                Exit Sub

            Catch ex As Exception
                MessageBox.Show(ex.Message)
                Exit Try
            End Try
        End If

    End Sub

End Class
