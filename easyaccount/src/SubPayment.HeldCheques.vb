' Manages held cheques on subcontractor payments, plus the key routing of the billwise or by-total
' choice. The flow runs in this order: pick a filter in RadioGroup1, and for the contractor filter
' pick a contractor through TextEdit10 and DataGridView5, which stores its id in HSupplierID.
' SimpleButton4 then fills DataGridView4 from SubPayment, and the user toggles each row's hold
' flag through the floating DateEdit7 and CheckEdit3 editors. SimpleButton7 saves only the rows
' whose flag differs from the loaded copy in exholdchqcol4, inside one transaction. The shared
' DataLoad flag keeps the cell handlers quiet while rows are being filled.
Imports System.Configuration

Partial Public Class SubPayment
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' On Enter or Tab, routes focus according to the mode in ComboBoxEdit2; any text other than
    ''' "Billwise" or "By Total" does nothing.
    ''' </summary>
    Private Sub CheckEdit2_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CheckEdit2.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            With DataGridView1
                ' Billwise needs at least one bill row in DataGridView1; otherwise it warns in the
                ' status strip and by message box, with Timer1 on, and sends focus back to the
                ' combo.
                If ComboBoxEdit2.Text = "Billwise" Then
                    If .RowCount > 0 Then
                        ' Starting on the first row's received column begins per-bill entry;
                        ' switching Timer1 off and hiding the label clears any earlier warning.
                        .CurrentCell = .Item("ispaymentrecdcol", 0)
                        Timer1.Enabled = False
                        ToolStripStatusLabel1.Visible = False
                    Else
                        ToolStripStatusLabel1.Text = "NO SUB ORDER BILL INFORMATION FOUND..! NOT ABLE TO SELECT BILLWISE OPTION..!!"
                        Timer1.Enabled = True

                        MsgBox("NO SUB ORDER BILL INFORMATION FOUND..! NOT ABLE TO SELECT BILLWISE OPTION..!!", MsgBoxStyle.Information, "WRONG SELECTION..!?")

                        ComboBoxEdit2.Focus()
                        Exit Sub

                    End If
                ElseIf ComboBoxEdit2.Text = "By Total" Then
                    If .RowCount > 0 Then
                        .CurrentCell = .Item("ispaymentrecdcol", 0)
                    Else
                        ' With no bill rows, "By Total" leaves the grid and opens GroupControl5,
                        ' with SimpleButton3 ready.
                        .CurrentCell = Nothing
                        GroupControl5.Visible = True
                        SimpleButton3.Focus()
                    End If
                End If
            End With

        End If

    End Sub

    Private Sub ToolStripButton10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton10.Click
        ' Toggles the held-cheque panel. When opened, it is sized 797 by 562 at the form's
        ' top-left corner, and focus goes to DateEdit5, the start of the filter chain; closing
        ' returns focus to DateEdit1.
        If GroupControl8.Visible = False Then
            GroupControl8.Visible = True
            GroupControl8.Size = New System.Drawing.Size(797, 562)
            GroupControl8.Location = New System.Drawing.Point(0, 0)
            DateEdit5.Focus()
        Else
            GroupControl8.Visible = False
            DateEdit1.Focus()
        End If
    End Sub

    Private Sub SimpleButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton4.Click
        ' Rows are cleared first so a reload replaces rather than appends, which also keeps cnt
        ' equal to the index of each newly added row.
        DataGridView4.Rows.Clear()

        Dim cnt As Integer = 0
        Dim connStr As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using conn As New SqlClient.SqlConnection(connStr)
            conn.Open()
            Dim reader As SqlClient.SqlDataReader
            Dim sqlComm As SqlClient.SqlCommand
            Dim str As String = ""
            'Customer Name()           1
            'Bank-cash LedgerName()    2
            'Cheque/DD No.             3
            'Cheque/DD Date            4
            'HOLD CHQ                  5  
            'Amount                    6
            'Entry Ref. No.            7
            'Narration()               8
            'COLUMNS NOT TO BE VISIBLE
            'Customer LedgerID
            'Bank-Cash LedgerID    
            'Receipt Ref. No.(column)     
            'Customer ID           
            'Receipt ID

            If RadioGroup1.SelectedIndex = 0 Then
                ' Index 0 lists every held cheque for the company with no date limit; index 1
                ' lists all payments whose cheque date falls in the DateEdit5 to DateEdit6 range,
                ' both ends inclusive, held or not; index 2 adds ContractorID = HSupplierID. Any
                ' other SelectedIndex leaves str as an empty string.
                str = "SELECT PaymentID, paymentrefno, contractorname, ContractorID, SubLedgerID, Date, BankCashLedgerName, BankCashLedgerID, ChqDDNo, ChqDDDate, Amount, PaymentAmt, EntryRefNo, Narration, HoldChq FROM SubPayment WHERE (HoldChq = 'True') AND (CompID = " & MyCompanyID & ") ORDER BY ChqDDDate"
            ElseIf RadioGroup1.SelectedIndex = 1 Then
                str = "SELECT PaymentID, paymentrefno, contractorname, ContractorID, SubLedgerID, Date, BankCashLedgerName, BankCashLedgerID, ChqDDNo, ChqDDDate, Amount, PaymentAmt, EntryRefNo, Narration, HoldChq FROM SubPayment WHERE (CompID = " & MyCompanyID & ") AND (ChqDDDate >= '" & Format(DateEdit5.DateTime, "MM/dd/yyyy") & "') AND (ChqDDDate <= '" & Format(DateEdit6.DateTime, "MM/dd/yyyy") & "') ORDER BY ChqDDDate"
            ElseIf RadioGroup1.SelectedIndex = 2 Then
                str = "SELECT PaymentID, paymentrefno, contractorname, ContractorID, SubLedgerID, Date, BankCashLedgerName, BankCashLedgerID, ChqDDNo, ChqDDDate, Amount, PaymentAmt, EntryRefNo, Narration, HoldChq FROM SubPayment WHERE (CompID = " & MyCompanyID & ") AND (ChqDDDate >= '" & Format(DateEdit5.DateTime, "MM/dd/yyyy") & "') AND (ChqDDDate <= '" & Format(DateEdit6.DateTime, "MM/dd/yyyy") & "') AND (ContractorID = " & HSupplierID & ") ORDER BY ChqDDDate"
            End If

            sqlComm = New SqlClient.SqlCommand(str, conn)
            ' CloseConnection closes the connection together with the reader, and the Using block
            ' disposes it either way.
            reader = sqlComm.ExecuteReader(CommandBehavior.CloseConnection)
            If reader.HasRows Then
                ' While DataLoad is True, CellClick and CellEnter return at once, so adding rows
                ' opens no editors and parses no half-filled cells.
                DataLoad = True
                Do While reader.Read()
                    With DataGridView4
                        .Rows.Add()
                        .Item("customernamecol4", cnt).Value = reader.Item("contractorname")
                        .Item("bankcashledgernamecol4", cnt).Value = reader.Item("bankcashledgername")
                        .Item("chqddnocol4", cnt).Value = reader.Item("chqddno")
                        ' The date is shown as dd/MM/yyyy text, and CellClick, CellEnter and the
                        ' save all parse it back with that exact pattern, so the two must stay
                        ' matched.
                        .Item("chqdddatecol4", cnt).Value = Format(reader.Item("chqdddate"), "dd/MM/yyyy")
                        .Item("holdchqcol4", cnt).Value = reader.Item("holdchq")
                        ' exholdchqcol4 keeps the hold flag as loaded; the save compares it with
                        ' holdchqcol4 and writes only rows whose flag changed.
                        .Item("exholdchqcol4", cnt).Value = reader.Item("holdchq")
                        ' Shows the PaymentAmt column, not Amount, rounded to two decimals; the
                        ' save reads this text back with CDec as the credit amount.
                        .Item("amountcol4", cnt).Value = FormatNumber(reader.Item("paymentamt"), 2)
                        .Item("entryrefnocol4", cnt).Value = reader.Item("entryrefno")
                        .Item("narrationcol4", cnt).Value = reader.Item("narration")

                        'COLUMNS NOT TO BE VISIBLE
                        .Item("custledgeridcol4", cnt).Value = reader.Item("subledgerid")
                        ' These hidden ids are the keys the save needs to find the transdata and
                        ' SubPayment rows.
                        .Item("bankcashledgeridcol4", cnt).Value = reader.Item("bankcashledgerid")
                        .Item("receiptrefnocol4", cnt).Value = reader.Item("paymentrefno")
                        .Item("customeridcol4", cnt).Value = reader.Item("ContractorID")
                        .Item("receiptidcol4", cnt).Value = reader.Item("paymentid")
                        cnt = cnt + 1

                    End With

                Loop
                DataLoad = False
                ' Runs after DataLoad is reset, so entering the first row's date cell raises
                ' CellEnter and opens the date editor there.
                DataGridView4.CurrentCell = DataGridView4.Item("chqdddatecol4", 0)
            End If

        End Using

    End Sub

    Private Sub TextEdit10_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit10.GotFocus
        ' Focusing the contractor box switches the filter to index 2 and shows the suggestion
        ' grid.
        RadioGroup1.SelectedIndex = 2
        DataGridView5.Visible = True

        ' A blank box loads every contractor for the company and year; otherwise only names
        ' matching the typed text are loaded. Fill errors are shown and not rethrown.
        If Trim(TextEdit10.Text) = "" Then
            Try
                TAPartyMastQuery.FillByPartyName(EasyaccountDataSet.PartyMastQuery, GeneralSetting.MyCompanyID, "Contractor", CurAcYear)

            Catch ex As Exception
                MessageBox.Show(ex.Message)

            End Try
        Else
            Try
                TAPartyMastQuery.FillByPartyNameLike(EasyaccountDataSet.PartyMastQuery, GeneralSetting.MyCompanyID, TextEdit10.Text, "Contractor", CurAcYear)

            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        End If
    End Sub

    Private Sub TextEdit10_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit10.KeyDown
        ' Up or Down moves into the suggestion list only when it has rows.
        If e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down Then
            If DataGridView5.RowCount > 0 Then
                DataGridView5.Focus()
            Else
                TextEdit10.Focus()
            End If
        End If

        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If DataGridView5.RowCount > 0 Then
                With DataGridView5
                    ' Takes the name and party id from the highlighted suggestion; HSupplierID is
                    ' what the index-2 query filters on.
                    TextEdit10.Text = .Item("customernamecol3", .CurrentRow.Index).Value
                    HSupplierID = .Item("partyidcol3", .CurrentRow.Index).Value
                End With
                ' Must come after the text assignment, because setting TextEdit10.Text raises
                ' TextChanged, which makes the grid visible again.
                DataGridView5.Visible = False
                SimpleButton4.Focus()

                DataGridView5.Visible = False
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False

            Else
                ' With no suggestions there is nothing to pick, so the box keeps focus and a
                ' warning is shown.
                ToolStripStatusLabel1.Text = "Please Select CONTRACTOR NAME..!!"
                Timer1.Enabled = True
                DevExpress.XtraEditors.XtraMessageBox.Show("Please Select CONTRACTOR NAME..!!", "CONTRACTOR NAME..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                TextEdit10.Focus()
                Exit Sub
            End If

        End If
    End Sub

    Private Sub TextEdit10_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit10.KeyPress
        ' Each typed character is replaced by what TCase returns for it, given the current text.
        e.KeyChar = TCase(e.KeyChar, TextEdit10.Text)
    End Sub

    Private Sub TextEdit10_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit10.TextChanged
        ' Refills the suggestions on every edit, with the same rules as on focus, and forces the
        ' contractor filter.
        RadioGroup1.SelectedIndex = 2
        DataGridView5.Visible = True

        If Trim(TextEdit10.Text) = "" Then
            Try
                TAPartyMastQuery.FillByPartyName(EasyaccountDataSet.PartyMastQuery, GeneralSetting.MyCompanyID, "Contractor", CurAcYear)

            Catch ex As Exception
                MessageBox.Show(ex.Message)

            End Try
        Else
            Try
                TAPartyMastQuery.FillByPartyNameLike(EasyaccountDataSet.PartyMastQuery, GeneralSetting.MyCompanyID, TextEdit10.Text, "Contractor", CurAcYear)

            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        End If
    End Sub

    Private Sub DataGridView5_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView5.KeyDown
        ' Enter or Tab in the suggestion grid picks the current row, just as Enter in TextEdit10
        ' does.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            With DataGridView5
                TextEdit10.Text = .Item("customernamecol3", .CurrentRow.Index).Value
                HSupplierID = .Item("partyidcol3", .CurrentRow.Index).Value
            End With
            DataGridView5.Visible = False
            SimpleButton4.Focus()

            DataGridView5.Visible = False
            Timer1.Enabled = False
            ToolStripStatusLabel1.Visible = False
        End If
    End Sub

    Private Sub SimpleButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton6.Click
        ' Closes the save prompt opened after the last row and goes back to the date filter.
        GroupControl9.Visible = False
        DateEdit5.Focus()

    End Sub

    Private Sub SimpleButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton7.Click
        ' Any runtime error jumps to InstErr, which rolls back the whole transaction, so no row's
        ' changes are kept on failure.
        On Error GoTo InstErr

        Dim connStr As String = ConfigurationManager.AppSettings("MyConnectionString")
        Dim conn As New Data.SqlClient.SqlConnection(connStr)
        conn.Open()
        Dim myCommand As New Data.SqlClient.SqlCommand
        myCommand.Connection = conn
        Dim objTrans As SqlClient.SqlTransaction
        objTrans = conn.BeginTransaction()
        myCommand.Transaction = objTrans
        With DataGridView4
            If .RowCount > 0 Then
                For I As Integer = 0 To .RowCount - 1
                    ' Rows whose flag matches the loaded value are skipped, so an unchanged grid
                    ' writes nothing but still commits.
                    If .Item("holdchqcol4", I).Value <> .Item("exholdchqcol4", I).Value Then
                        ' Newly held: removes the credit posting of the bank or cash ledger that
                        ' this payment created in transdata, matched by ledger, ref no, entry ref
                        ' no, voucher name and type, company and year.
                        If CBool(.Item("holdchqcol4", I).Value) Then
                            'HOLD = TRUE
                            myCommand.CommandText = "DELETE from transdata WHERE ledgerid=" & CInt(.Item("bankcashledgeridcol4", I).Value) & " and  refno=" & CInt(.Item("receiptrefnocol4", I).Value) & " and drcr='Cr' and entrydirectly='False' and entryrefno=" & CInt(.Item("entryrefnocol4", I).Value) & " and vouchername='Sub Payment' and vouchertype='Sub Payment' and compid=" & MyCompanyID & " and year='" & CurAcYear & "'"
                            myCommand.ExecuteNonQuery()

                            ' Marks the bank or cash ledger's row for this company and year as
                            ' modified after its postings change.
                            myCommand.CommandText = "UPDATE ledgermastyear SET ismodified='True' WHERE ledgerid=" & CInt(.Item("bankcashledgeridcol4", I).Value) & " and compid=" & MyCompanyID & " and year='" & CurAcYear & "'"
                            myCommand.ExecuteNonQuery()

                            ' Stores the new hold state on the payment, keyed by payment id and
                            ' ref no from the hidden columns.
                            myCommand.CommandText = "UPDATE SubPayment SET holdchq='True' WHERE paymentid=" & CInt(.Item("ReceiptIDcol4", I).Value) & " and paymentrefno=" & CInt(.Item("receiptrefnocol4", I).Value) & " and compid=" & MyCompanyID & " and year='" & CurAcYear & "'"
                            myCommand.ExecuteNonQuery()
                        ElseIf Not CBool(.Item("holdchqcol4", I).Value) Then
                            'HOLD = FALSE
                            myCommand.Parameters.Clear()
                            ' Rebuilds the credit posting with debit 0, credit equal to the grid
                            ' amount and slno 1; the grid's day-first date text is parsed and
                            ' rewritten month-first for the query.
                            myCommand.CommandText = "INSERT INTO [dbo].[transdata] ([entryrefno], [date], [DrCr], [ledgername], [debit], [credit], [ledgerid],  [compid], [entrydirectly], [year], [slno], [narration], [taxtype], [taxper], [vouchertype], [vouchername], [refno], [isselected], [selid], [selvtype], [partamt]) VALUES(" & CInt(.Item("entryrefnocol4", I).Value) & ", '" & Format(DateTime.ParseExact(CStr(.Item("chqdddatecol4", I).Value), "dd/MM/yyyy", System.Globalization.CultureInfo.CurrentCulture), "MM/dd/yyyy") & "', 'Cr', @ledgername, '0', " & CDec(.Item("amountcol4", I).Value) & ", " & CInt(.Item("bankcashledgeridcol4", I).Value) & ", " & MyCompanyID & ", 'False', '" & CurAcYear & "', '1', @narration, '', '0', 'Sub Payment', 'Sub Payment', " & CInt(.Item("receiptrefnocol4", I).Value) & ", 'False', '0', '', '0');"
                            myCommand.Parameters.AddWithValue("@ledgername", CStr(.Item("bankcashledgernamecol4", I).Value))
                            myCommand.Parameters.AddWithValue("@narration", CStr(.Item("narrationcol4", I).Value))
                            myCommand.ExecuteNonQuery()
                            myCommand.Parameters.Clear()

                            ' Same ledger flag as in the hold branch, since this posting was
                            ' re-added.
                            myCommand.CommandText = "UPDATE ledgermastyear SET ismodified='True' WHERE ledgerid=" & CInt(.Item("bankcashledgeridcol4", I).Value) & " and compid=" & MyCompanyID & " and year='" & CurAcYear & "'"
                            myCommand.ExecuteNonQuery()

                            ' Clears the hold flag on the payment row, keyed the same way as in
                            ' the hold branch.
                            myCommand.CommandText = "UPDATE SubPayment SET holdchq='False' WHERE paymentid=" & CInt(.Item("ReceiptIDcol4", I).Value) & " and paymentrefno=" & CInt(.Item("receiptrefnocol4", I).Value) & " and compid=" & MyCompanyID & " and year='" & CurAcYear & "'"
                            myCommand.ExecuteNonQuery()
                        End If
                    End If
                Next
            End If
        End With

        ' All changed rows go through one commit, so either every row's change is kept or none is.
        objTrans.Commit()
        If DataGridView4.RowCount > 0 Then MsgBox("Saved Successfully..!!")
        objTrans = Nothing
        myCommand = Nothing
        conn.Close()
        conn.Dispose()
        ' After a successful save, raises ToolStripButton1's click handler.
        ToolStripButton1.PerformClick()
        Exit Sub
' objTrans is checked because an error before BeginTransaction leaves it Nothing; the error number
' and description are then shown.
InstErr:
        If objTrans IsNot Nothing Then objTrans.Rollback()
        If conn IsNot Nothing Then conn.Dispose()

        MsgBox(Err.Number & " - " & Err.Description)

    End Sub

    Private Sub DataGridView4_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView4.CellClick
        ' Ignores clicks while rows are loading.
        If DataLoad Then Exit Sub

        With DataGridView4
            ' Only data rows in column 3, the cheque date, and column 4, the hold flag, open an
            ' editor; this relies on those columns keeping their positions.
            If e.RowIndex < 0 Or e.ColumnIndex < 3 Or e.ColumnIndex > 4 Then Exit Sub

            If e.ColumnIndex = 3 Then
                'For Cheque/DD Date   col ColumnIndex = 3
                DateEdit7.DateTime = DateTime.ParseExact(CStr(.Item(e.ColumnIndex, e.RowIndex).Value), "dd/MM/yyyy", System.Globalization.CultureInfo.CurrentCulture) ' for date control assignment value must be datetime
                ' Overlays the editor on the cell: the cell's rectangle relative to the grid plus
                ' the grid's own offset, sized to the current cell.
                DateEdit7.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + DataGridView4.Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + DataGridView4.Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                DateEdit7.Visible = True
                DateEdit7.Focus()
            End If
            If e.ColumnIndex = 4 Then
                'For Hold Cheque chk  col ColumnIndex = 4
                CheckEdit3.Checked = .Item(e.ColumnIndex, e.RowIndex).Value
                CheckEdit3.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + DataGridView4.Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + DataGridView4.Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                CheckEdit3.Visible = True
                CheckEdit3.Focus()
            End If
        End With
    End Sub

    Private Sub DataGridView4_CellEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView4.CellEnter
        ' Handles keyboard arrival as well as clicks, for example when CheckEdit3's Enter moves to
        ' the next row's date cell.
        If DataLoad Then Exit Sub

        With DataGridView4
            ' Unlike CellClick, this exits only for data rows outside columns 3 and 4.
            If e.RowIndex >= 0 AndAlso (e.ColumnIndex < 3 Or e.ColumnIndex > 4) Then

                Exit Sub
            End If
            If e.ColumnIndex = 3 Then
                'For Cheque/DD Date   col ColumnIndex = 3
                DateEdit7.DateTime = DateTime.ParseExact(CStr(.Item(e.ColumnIndex, e.RowIndex).Value), "dd/MM/yyyy", System.Globalization.CultureInfo.CurrentCulture) ' for date control assignment value must be datetime
                DateEdit7.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + DataGridView4.Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + DataGridView4.Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                DateEdit7.Visible = True
                DateEdit7.Focus()
            End If
            If e.ColumnIndex = 4 Then
                'For Hold Cheque chk  col ColumnIndex = 4
                CheckEdit3.Checked = .Item(e.ColumnIndex, e.RowIndex).Value
                CheckEdit3.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + DataGridView4.Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + DataGridView4.Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                CheckEdit3.Visible = True
                CheckEdit3.Focus()
            End If
        End With
    End Sub

    Private Sub DataGridView4_CellLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView4.CellLeave
        With DataGridView4
            ' Copies an editor's value back into the cell only when that editor is showing, then
            ' hides it.
            If e.ColumnIndex = 3 Then
                'For Cheque/DD Date  Col ColumnIndex = 3
                If DateEdit7.Visible = False Then Exit Sub
                ' Stored as dd/MM/yyyy text because every reader of this column parses it with
                ' that pattern.
                .Item(e.ColumnIndex, e.RowIndex).Value = Format(DateEdit7.DateTime, "dd/MM/yyyy") 'must be in string only
                DateEdit7.Visible = False

            End If

            If e.ColumnIndex = 4 Then
                'For Hold Cheque chk  col ColumnIndex = 4
                If CheckEdit3.Visible = False Then Exit Sub
                .Item(e.ColumnIndex, e.RowIndex).Value = CheckEdit3.Checked
                CheckEdit3.Visible = False
            End If

        End With
    End Sub

    Private Sub DateEdit7_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DateEdit7.KeyDown
        'If 2 times use key quick one after the another, selectionlength becomes zero resulting first char deletion
        ' for msoffice feel - messes when text deleted and then next 2 chars are deleted
        If DateEdit7.SelectionLength = DateEdit7.Text.Length Then DateEdit7.SelectionLength = 0
        ' Enter or Tab moves to the same row's hold cell; that raises CellLeave, which saves the
        ' date, and then CellEnter, which opens CheckEdit3.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            With DataGridView4
                .CurrentCell = .Item("holdchqcol4", .CurrentRow.Index)
            End With
        End If
    End Sub

    Private Sub CheckEdit3_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CheckEdit3.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            With DataGridView4
                ' Written here so the flag reaches the grid even on the last row, where the
                ' current cell does not move.
                .Item("holdchqcol4", .CurrentRow.Index).Value = CheckEdit3.Checked
                ' On the last row, opens the save prompt with SimpleButton7 focused; otherwise
                ' moves to the next row's date cell.
                If .RowCount - 1 = .CurrentRow.Index Then
                    GroupControl9.Visible = True
                    SimpleButton7.Focus()
                    CheckEdit3.Visible = False
                Else
                    .CurrentCell = .Item("chqdddatecol4", .CurrentRow.Index + 1)
                End If
            End With
        End If
    End Sub

    Private Sub DateEdit5_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DateEdit5.KeyDown
        ' Enter or Tab moves from the start date to the end date.
        If DateEdit5.SelectionLength = DateEdit5.Text.Length Then DateEdit5.SelectionLength = 0
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            DateEdit6.Focus()
        End If
    End Sub

    Private Sub DateEdit6_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DateEdit6.KeyDown
        ' Enter or Tab moves from the end date to the filter choice.
        If DateEdit6.SelectionLength = DateEdit6.Text.Length Then DateEdit6.SelectionLength = 0
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            RadioGroup1.Focus()
        End If
    End Sub

    Private Sub RadioGroup1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles RadioGroup1.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' Indexes 0 and 1 need no contractor, so they go straight to the load button; index 2
            ' goes to the contractor box first.
            If RadioGroup1.SelectedIndex = 0 Or RadioGroup1.SelectedIndex = 1 Then
                SimpleButton4.Focus()
            Else
                TextEdit10.Focus()

            End If
        End If
    End Sub

End Class
