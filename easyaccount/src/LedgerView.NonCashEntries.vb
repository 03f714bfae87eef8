' Fills the ledger grid with this ledger's transactions in a date range, pairs each one with the
' opposite-side entries of the same voucher, and then totals the debit and credit columns into the
' summary labels. An outer query reads the ledger's TransData rows. For each of those rows, a
' second query on the same connection fetches the counter ledgers, which are written into the grid
' with each followed by a voucher-number and narration row. Row positions are tracked by hand in
' Rno, which has to stay in step with every Rows.Add. Once loading ends, totals are taken over the
' whole grid, and the label layout depends on UseCrDrInEntries.
Imports System.Data
Imports System.Data.SqlClient
Imports System.Configuration

Partial Public Class LedgerView
    Inherits System.Windows.Forms.Form

    Private Sub LoadExceptCashDBContent(ByVal ExFrDate As Date, ByVal ExToDate As Date)
        Dim TotDebit As Decimal, TotCredit As Decimal, Rno As Integer, MyRd34 As SqlDataReader
        Dim FrDate As Date = ExFrDate, ToDate As Date = ExToDate
        Dim CounterAcnode As String, MyRd9 As DataTableReader, TmpStr As String
        ' Rno starts at the current row count, so new rows are appended and any rows already in
        ' the grid stay in place; with an empty grid the first added row is index 0.
        Rno = TransDataDataGridView.RowCount
        CounterAcnode = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Using Conn2 As SqlConnection = New SqlConnection(CounterAcnode)
            Conn2.Open()
            ' Both date bounds are inclusive and are sent as MM/dd/yyyy text. The ledger name is
            ' passed as a parameter, while the other filters are written into the query. Ordering
            ' by Date and then vslno fixes the order in which entries appear in the grid.
            Dim QryStr34 As String = "SELECT * FROM TransData WHERE CompID =" & MyCompanyID & " and year='" & CurAcYear & _
             "' and date >= '" & Format(FrDate, "MM/dd/yyyy") & "' and date <= '" & Format(ToDate, "MM/dd/yyyy") & _
             "' and ledgerid=" & LedgerID & " and ledgername=@LedgerName ORDER BY Date, vslno"

            Dim MyCmd34 As SqlCommand = New SqlCommand(QryStr34, Conn2)
            MyCmd34.Parameters.AddWithValue("@LedgerName", TextEdit1.Text)
            MyRd34 = MyCmd34.ExecuteReader
            Dim MyCmd9 As SqlCommand
            If MyRd34.HasRows = True Then
                While MyRd34.Read
                    With TransDataDataGridView
                        .Rows.Add()
                        ' Only the first row of an entry gets the date; the narration rows added
                        ' under it leave DateCol blank.
                        .Item("DateCol", Rno).Value = Format(MyRd34!date, CSDateFormat)

                        ' Counter entries are the rows of the same voucher (entryrefno,
                        ' vouchertype, company, year) whose drcr differs from this row's. Both Dr
                        ' and To count as the debit side, so their counter rows are sorted by
                        ' credit, largest first; any other drcr sorts by debit. Columns are read
                        ' by name later, so their order in the select list does not matter.
                        If MyRd34.Item("drcr") = "Dr" Or MyRd34.Item("drcr") = "To" Then
                            TmpStr = "SELECT ledgername, credit, debit, ledgerid FROM TransData WHERE drcr <> @DrCr and entryrefno=@EntryRefNo and vouchertype =@VoucherType and VoucherType=@VoucherType and CompID =@CompID and year=@Year ORDER BY credit DESC"
                        Else
                            TmpStr = "SELECT ledgername, debit, credit, ledgerid FROM TransData WHERE drcr <> @DrCr and entryrefno=@EntryRefNo and vouchertype =@VoucherType and VoucherType=@VoucherType and CompID =@CompID and year=@Year ORDER BY debit DESC"
                        End If

                        MyCmd9 = New SqlCommand(TmpStr, Conn2)
                        MyCmd9.Parameters.AddWithValue("@DrCr", MyRd34.Item("drcr"))
                        MyCmd9.Parameters.AddWithValue("@EntryRefNo", MyRd34.Item("entryrefno"))
                        MyCmd9.Parameters.AddWithValue("@VoucherType", MyRd34.Item("vouchertype"))
                        MyCmd9.Parameters.AddWithValue("@CompID", MyCompanyID)
                        MyCmd9.Parameters.AddWithValue("@Year", CStr(CurAcYear))
                        ' All counter rows are loaded into a DataTable and Rd9 is closed before
                        ' any grid writes, so Rows.Count is available for the one-versus-many
                        ' choice below.
                        Dim Tbl9 As New DataTable()
                        Using Rd9 As SqlDataReader = MyCmd9.ExecuteReader
                            Tbl9.Load(Rd9)
                        End Using
                        MyRd9 = Tbl9.CreateDataReader()
                        If MyRd9.HasRows = True Then
                            ' With exactly one counter ledger, the line shows that ledger's name
                            ' but this ledger's own amounts. For example, a 1,000 debit here
                            ' against a single bank credit shows the bank's name with 1,000 in
                            ' debitcol.
                            If Tbl9.Rows.Count = 1 Then
                                MyRd9.Read()
                                .Item("DetailsCol", Rno).Value = MyRd9!ledgername
                                ' Zero amounts are left blank rather than written as 0.
                                If MyRd34.Item("debit") > 0 Then
                                    .Item("debitcol", Rno).Value = MyRd34!debit
                                End If
                                If MyRd34.Item("credit") > 0 Then
                                    .Item("creditcol", Rno).Value = MyRd34!credit
                                End If
                                ' The balance is set after the amount cells, so FindBalance(Rno)
                                ' is called with this row's debit and credit already filled in.
                                .Item("balanceCol", Rno).Value = FindBalance(Rno)
                                .Item("TransIDCol", Rno).Value = MyRd34("transid")
                                .Item("Vouchertypecol", Rno).Value = MyRd34!VoucherType
                                .Item("entryrefnocol", Rno).Value = MyRd34!entryrefno
                                .Item("entrydirectlycol", Rno).Value = MyRd34!entrydirectly
                                .Item("LedgerIDCol", Rno).Value = MyRd9("LedgerID")
                                .Item("Detailscol1", Rno).Value = MyRd34!Narration
                                .Item("vouchernamecol", Rno).Value = MyRd34("vouchername")
                                ' Rno moves to the narration row added next; it must match the
                                ' index that Rows.Add creates, or later values land on the wrong
                                ' row.
                                Rno = Rno + 1
                                .Rows.Add()
                                ' The narration row joins voucher number and narration, so
                                ' entryrefno 45 with narration Rent gives "V.No:45/ Rent".
                                .Item("DetailsCol", Rno).Value = "V.No:" & MyRd34!entryrefno & "/ " & MyRd34!Narration
                                .Item("Detailscol1", Rno).Value = MyRd34!Narration

                                .Item("Vouchertypecol", Rno).Value = MyRd34!VoucherType
                                .Item("entryrefnocol", Rno).Value = MyRd34!entryrefno
                                .Item("entrydirectlycol", Rno).Value = MyRd34!entrydirectly
                                .Item("LedgerIDCol", Rno).Value = MyRd9("LedgerID")
                                .Item("vouchernamecol", Rno).Value = MyRd34("vouchername")
                                ' DoEvents lets the form repaint while a long ledger is loading.
                                My.Application.DoEvents()

                            Else
                                ' With several counter ledgers, the amounts come from each counter
                                ' row and are mirrored: its debit goes into creditcol and its
                                ' credit into debitcol, because the counter side is the opposite
                                ' of this ledger's. Each pass writes at the current Rno, then
                                ' advances and adds a narration row.
                                While MyRd9.Read
                                    .Item("DetailsCol", Rno).Value = MyRd9!ledgername
                                    If MyRd9.Item("debit") > 0 Then
                                        .Item("creditcol", Rno).Value = MyRd9!debit
                                    End If
                                    If MyRd9.Item("credit") > 0 Then
                                        .Item("debitcol", Rno).Value = MyRd9!credit
                                    End If
                                    .Item("balanceCol", Rno).Value = FindBalance(Rno)
                                    .Item("TransIDCol", Rno).Value = MyRd34("transid")
                                    .Item("Vouchertypecol", Rno).Value = MyRd34!VoucherType
                                    .Item("entryrefnocol", Rno).Value = MyRd34!entryrefno
                                    .Item("entrydirectlycol", Rno).Value = MyRd34!entrydirectly
                                    .Item("LedgerIDCol", Rno).Value = MyRd9("LedgerID")
                                    .Item("Detailscol1", Rno).Value = MyRd34!Narration
                                    .Item("vouchernamecol", Rno).Value = MyRd34("vouchername")
                                    Rno = Rno + 1
                                    .Rows.Add()
                                    .Item("DetailsCol", Rno).Value = "V.No:" & MyRd34!entryrefno & "/ " & MyRd34!Narration
                                    .Item("Detailscol1", Rno).Value = MyRd34!Narration

                                    .Item("Vouchertypecol", Rno).Value = MyRd34!VoucherType
                                    .Item("entryrefnocol", Rno).Value = MyRd34!entryrefno
                                    .Item("entrydirectlycol", Rno).Value = MyRd34!entrydirectly
                                    .Item("LedgerIDCol", Rno).Value = MyRd9("LedgerID")
                                    .Item("vouchernamecol", Rno).Value = MyRd34("vouchername")
                                    My.Application.DoEvents()
                                End While
                            End If
                        End If
                        ' Steps past the last row written for this entry so the next Rows.Add
                        ' index lines up; when no counter rows were found, this moves past the
                        ' date-only row.
                        Rno = Rno + 1
                    End With
                End While
            End If
        End Using

        ' Totals cover every grid row, including rows that were present before this load. Blank
        ' cells hold Nothing, which CDec turns into 0.
        For Rno = 0 To TransDataDataGridView.RowCount - 1
            TotDebit = TotDebit + CDec(TransDataDataGridView.Item("DebitCol", Rno).Value())
            TotCredit = TotCredit + CDec(TransDataDataGridView.Item("CreditCol", Rno).Value())
        Next

        ' Without the Cr/Dr entry style, Label1 shows debits and Label2 credits, and the
        ' difference goes to Label3 when debits are larger or to Label4 when credits are. For
        ' example, debit 500 and credit 200 show 300 in Label3.
        If UseCrDrInEntries = False Then
            Label1.Text = GetLabelAlign(Label1, Label1.Left, Label1.Width, TotDebit, True)
            Label2.Text = GetLabelAlign(Label2, Label2.Left, Label2.Width, TotCredit, True)
            If TotDebit > TotCredit Then
                Label3.Visible = True
                Label4.Visible = False
                Label3.Text = GetLabelAlign(Label3, Label3.Left, Label3.Width, TotDebit - TotCredit, True)
            ElseIf TotCredit > TotDebit Then
                Label4.Visible = True
                Label3.Visible = False
                Label4.Text = GetLabelAlign(Label4, Label4.Left, Label4.Width, TotCredit - TotDebit, True)
            Else
                ' Equal totals reset both difference labels to 0.00 and hide them.
                Label4.Text = GetLabelAlign(Label4, Label4.Left, Label4.Width, "0.00", True)
                Label3.Text = GetLabelAlign(Label3, Label3.Left, Label3.Width, "0.00", True)
                Label4.Visible = False
                Label3.Visible = False
            End If
        Else
            ' With UseCrDrInEntries the roles swap: Label2 gets debits, Label1 gets credits, and a
            ' debit excess goes to Label4, so the same 500/200 case shows 300 in Label4.
            Label2.Text = GetLabelAlign(Label2, Label2.Left, Label2.Width, TotDebit, True)
            Label1.Text = GetLabelAlign(Label1, Label1.Left, Label1.Width, TotCredit, True)
            If TotDebit > TotCredit Then
                Label4.Visible = True
                Label3.Visible = False
                Label4.Text = GetLabelAlign(Label4, Label4.Left, Label4.Width, TotDebit - TotCredit, True)
            ElseIf TotCredit > TotDebit Then
                Label3.Visible = True
                Label4.Visible = False
                ' A credit excess here goes to Label3; for example, debit 200 and credit 500 show
                ' 300 in Label3.
                Label3.Text = GetLabelAlign(Label3, Label3.Left, Label3.Width, TotCredit - TotDebit, True)
            Else
                Label3.Text = GetLabelAlign(Label3, Label3.Left, Label3.Width, "0.00", True)
                Label4.Text = GetLabelAlign(Label4, Label4.Left, Label4.Width, "0.00", True)
                Label3.Visible = False
                Label4.Visible = False
            End If
        End If
    End Sub

End Class
