' Lets the user print a covering letter for a supplier payment, move from the payment-mode
' checkbox into the bill grid, and manage held supplier cheques. SimpleButton4 loads
' SupplierPayment rows into DataGridView4 using the filter chosen in RadioGroup1. TextEdit10 and
' the DataGridView5 lookup set HSupplierID, which the supplier filter needs, so a supplier must be
' picked before that filter is loaded. The DataLoad flag keeps cell clicks from opening editors
' while the grid fills. SimpleButton7 compares each row's hold flag with its loaded copy and
' writes only the changed rows, all in one transaction.
Imports System.Data.SqlClient
Imports System.Configuration
Imports DevExpress.XtraEditors

Partial Public Class PurPayment
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Needs the "RPrint" right for this form, then points every table in the covering-letter
    ''' report at the current server and database before showing it for one payment.
    ''' </summary>
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        If HaveRight(Me.Name, "RPrint") = False Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If

        Dim crtableLogoninfo As CrystalDecisions.Shared.TableLogOnInfo
        Dim crtable As CrystalDecisions.CrystalReports.Engine.Table
        Dim cReportDocument As New CrystalDecisions.CrystalReports.Engine.ReportDocument
        ' The report file is looked up in a Reports folder under the application's startup folder.
        cReportDocument.FileName = Application.StartupPath & "\Reports\ReportPayLetter.rpt"
        For Each crtable In cReportDocument.Database.Tables
            crtableLogoninfo = crtable.LogOnInfo
            With crtableLogoninfo
                .ConnectionInfo.ServerName = GetServerName()
                .ConnectionInfo.DatabaseName = GetDBPathName()
                ' This is an exact string match, so only a server named exactly .\SQLEXPRESS uses
                ' Windows authentication; any other name logs on with the stored SQL user name and
                ' password.
                If .ConnectionInfo.ServerName = ".\SQLEXPRESS" Then
                    .ConnectionInfo.Password = ""
                    .ConnectionInfo.UserID = ""
                    .ConnectionInfo.IntegratedSecurity = True
                Else
                    .ConnectionInfo.Password = SQLPassword
                    .ConnectionInfo.UserID = SQLUserName
                    .ConnectionInfo.IntegratedSecurity = False
                End If
                ' The edited logon info only reaches the report table once it is applied here;
                ' each table in the loop gets the same settings.
                crtable.ApplyLogOnInfo(crtableLogoninfo)
            End With
        Next

        With RptForm
            .Text = "PURCHASE PAYMENT COVERING LETTER..."
            .CrystalReportViewer1.ReportSource = cReportDocument
            ' The payment id is appended as a bare number, so PaymentID must hold a saved
            ' payment's id; for example 57 gives the formula {SupplierPayment.PaymentId}=57.
            .CrystalReportViewer1.SelectionFormula = " {SupplierPayment.PaymentId}=" & PaymentID
            .ShowDialog()
        End With
    End Sub

    ''' <summary>
    ''' Enter or Tab moves focus into the bill grid in a way that depends on the mode chosen in
    ''' ComboBoxEdit2. Any other mode text does nothing.
    ''' </summary>
    Private Sub CheckEdit2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CheckEdit2.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            With DataGridView1
                If ComboBoxEdit2.Text = "Billwise" Then
                    ' Billwise needs at least one bill row. With none, the status label shows the
                    ' warning, Timer1 is enabled, and focus goes back to the mode box so another
                    ' mode can be chosen.
                    If .RowCount > 0 Then
                        .CurrentCell = .Item("ispaymentrecdcol", 0)
                        Timer1.Enabled = False
                        ToolStripStatusLabel1.Visible = False
                    Else
                        ToolStripStatusLabel1.Text = "NO PURCHASE BILL INFORMATION FOUND..! NOT ABLE TO SELECT BILLWISE OPTION..!!"
                        Timer1.Enabled = True
                        MsgBox("NO PURCHASE BILL INFORMATION FOUND..! NOT ABLE TO SELECT BILLWISE OPTION..!!", MsgBoxStyle.Information, "WRONG SELECTION..!?")
                        ComboBoxEdit2.Focus()
                        Exit Sub
                    End If
                ElseIf ComboBoxEdit2.Text = "By Total" Then
                    ' By Total can go ahead with no bill rows: the grid loses its current cell and
                    ' GroupControl5 is shown, with focus on SimpleButton3.
                    If .RowCount > 0 Then
                        .CurrentCell = .Item("ispaymentrecdcol", 0)
                    Else
                        .CurrentCell = Nothing
                        GroupControl5.Visible = True
                        SimpleButton3.Focus()
                    End If
                End If
            End With
        End If
    End Sub

    ''' <summary>
    ''' Toggles the held-cheque panel. When shown, it is resized to 797 by 562 at the form's origin
    ''' so it covers the form, and focus goes to the start date; when hidden, focus goes back to
    ''' DateEdit1.
    ''' </summary>
    Private Sub ToolStripButton10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton10.Click
        If GroupControl8.Visible = False Then
            GroupControl8.Visible = True
            GroupControl8.Size = New Size(797, 562)
            GroupControl8.Location = New Point(0, 0)
            DateEdit5.Focus()
        Else
            GroupControl8.Visible = False
            DateEdit1.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Clears DataGridView4 and refills it from SupplierPayment for the current company, ordered by
    ''' cheque date. Index 0 lists every held cheque with no date limit. Index 1 lists all cheques
    ''' dated from DateEdit5 to DateEdit6, both ends included. Index 2 adds HSupplierID to that date
    ''' range.
    ''' </summary>
    Private Sub SimpleButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton4.Click
        DataGridView4.Rows.Clear()
        Dim connectionString As String
        ' Rows are added one by one to a grid that was just cleared, so i is always the index of
        ' the row just added.
        Dim i As Integer = 0
        connectionString = ConfigurationManager.AppSettings("MyConnectionString")
        Using Conn As New SqlClient.SqlConnection(connectionString)
            Conn.Open()

            Dim strQuery As String = ""
            If RadioGroup1.SelectedIndex = 0 Then
                strQuery = "SELECT PaymentID, paymentrefno, suppliername, supplierid, SupLedgerID, Date, BankCashLedgerName, BankCashLedgerID, ChqDDNo, ChqDDDate, Amount, PaymentAmt, EntryRefNo, Narration, HoldChq FROM SupplierPayment WHERE (HoldChq = 'True') AND (CompID = " & MyCompanyID & ") ORDER BY ChqDDDate"
            ElseIf RadioGroup1.SelectedIndex = 1 Then
                ' The range dates are sent as month-first text literals inside the SQL, so the
                ' server reads them as MM/dd/yyyy.
                strQuery = "SELECT PaymentID, paymentrefno, suppliername, supplierid, SupLedgerID, Date, BankCashLedgerName, BankCashLedgerID, ChqDDNo, ChqDDDate, Amount, PaymentAmt, EntryRefNo, Narration, HoldChq FROM SupplierPayment WHERE (CompID = " & MyCompanyID & ") AND (ChqDDDate >= '" & Format(DateEdit5.DateTime, "MM/dd/yyyy") & "') AND (ChqDDDate <= '" & Format(DateEdit6.DateTime, "MM/dd/yyyy") & "') ORDER BY ChqDDDate"
            ElseIf RadioGroup1.SelectedIndex = 2 Then
                strQuery = "SELECT PaymentID, paymentrefno, suppliername, supplierid, SupLedgerID, Date, BankCashLedgerName, BankCashLedgerID, ChqDDNo, ChqDDDate, Amount, PaymentAmt, EntryRefNo, Narration, HoldChq FROM SupplierPayment WHERE (CompID = " & MyCompanyID & ") AND (ChqDDDate >= '" & Format(DateEdit5.DateTime, "MM/dd/yyyy") & "') AND (ChqDDDate <= '" & Format(DateEdit6.DateTime, "MM/dd/yyyy") & "') AND (SupplierID = " & HSupplierID & ") ORDER BY ChqDDDate"
            End If

            Dim cmd As New System.Data.SqlClient.SqlCommand(strQuery, Conn)
            ' With CloseConnection, closing the reader also closes the connection; the Using block
            ' disposes the connection in either case.
            Dim myreader As SqlClient.SqlDataReader = cmd.ExecuteReader(CommandBehavior.CloseConnection)
            If myreader.HasRows Then
                ' DataLoad stays True while rows are added so that DataGridView4_CellClick exits
                ' at once during the fill.
                DataLoad = True
                Do While myreader.Read()
                    With DataGridView4
                        .Rows.Add()

                        .Item("customernamecol4", i).Value = myreader("suppliername")
                        .Item("bankcashledgernamecol4", i).Value = myreader("bankcashledgername")
                        .Item("chqddnocol4", i).Value = myreader("chqddno")
                        ' The cheque date is stored as dd/MM/yyyy text. Both the cell-click editor
                        ' and the save parse it back with that exact pattern, so changing this
                        ' format breaks both of them.
                        .Item("chqdddatecol4", i).Value = Format(myreader("chqdddate"), "dd/MM/yyyy")
                        ' The hold flag goes into two columns; exholdchqcol4 keeps the loaded
                        ' value, so the save can find the rows the user changed.
                        .Item("holdchqcol4", i).Value = myreader("holdchq")
                        .Item("exholdchqcol4", i).Value = myreader("holdchq")
                        ' The amount is shown as text with two decimals, and the save turns it
                        ' back into a number with CDec for the credit column.
                        .Item("amountcol4", i).Value = FormatNumber(myreader("paymentamt"), 2)
                        .Item("entryrefnocol4", i).Value = myreader("entryrefno")
                        .Item("narrationcol4", i).Value = myreader("narration")
                        .Item("custledgeridcol4", i).Value = myreader("supledgerid")
                        .Item("bankcashledgeridcol4", i).Value = myreader("bankcashledgerid")
                        ' Despite their names, receiptrefnocol4 and receiptidcol4 hold the payment
                        ' reference number and payment id, which the save uses to find the
                        ' transdata and supplierpayment rows.
                        .Item("receiptrefnocol4", i).Value = myreader("paymentrefno")
                        .Item("customeridcol4", i).Value = myreader("supplierid")
                        .Item("receiptidcol4", i).Value = myreader("paymentid")
                        i = i + 1
                    End With
                Loop
                DataLoad = False
                ' This line is reached only when at least one row was read, so row 0 exists; it
                ' puts focus on the first cheque date.
                DataGridView4.CurrentCell = DataGridView4.Item("chqdddatecol4", 0)
            End If
        End Using
    End Sub

    ''' <summary>
    ''' Entering the supplier box switches the filter to supplier-wise and fills the lookup list. If
    ''' UseCustSupList is False, only Supplier parties are listed; otherwise both Customer and
    ''' Supplier parties are. Blank text lists all of them, and any other text uses the Like fill
    ''' with the typed text. Fill errors are shown and not rethrown.
    ''' </summary>
    Private Sub TextEdit10_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit10.GotFocus
        RadioGroup1.SelectedIndex = 2
        DataGridView5.Visible = True
        If UseCustSupList = False Then
            If Trim(TextEdit10.Text) = "" Then
                Try
                    TAPartyMastQuery.FillByPartyName(EasyaccountDataSet.PartyMastQuery, MyCompanyID, "Supplier", CurAcYear)
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            Else
                Try
                    TAPartyMastQuery.FillByPartyNameLike(EasyaccountDataSet.PartyMastQuery, MyCompanyID, TextEdit10.Text, "Supplier", CurAcYear)
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            End If
        Else
            If Trim(TextEdit10.Text) = "" Then
                Try
                    TAPartyMastQuery.FillByTwoPartyName(EasyaccountDataSet.PartyMastQuery, MyCompanyID, "Customer", CurAcYear, "Supplier")
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            Else
                Try
                    TAPartyMastQuery.FillByTwoPartyNameLike(EasyaccountDataSet.PartyMastQuery, MyCompanyID, TextEdit10.Text, "Customer", CurAcYear, "Supplier")
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            End If
        End If
    End Sub

    Private Sub TextEdit10_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit10.KeyDown
        ' Up or Down moves focus into the lookup list only when it has rows.
        If e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down Then
            If DataGridView5.RowCount > 0 Then
                DataGridView5.Focus()
            Else
                TextEdit10.Focus()
            End If
        End If
        ' Enter or Tab takes the highlighted lookup row as the supplier and moves on to the Load
        ' button. With an empty list, the user is warned and stays in the box.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If DataGridView5.RowCount > 0 Then
                With DataGridView5
                    ' Setting the text fires TextChanged, which refills the lookup and makes
                    ' DataGridView5 visible again, so the list must be hidden after this
                    ' assignment.
                    TextEdit10.Text = .Item("customernamecol3", .CurrentRow.Index).Value
                    HSupplierID = .Item("partyidcol3", .CurrentRow.Index).Value
                    DataGridView5.Visible = False
                End With
                SimpleButton4.Focus()
                DataGridView5.Visible = False
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
            Else
                ToolStripStatusLabel1.Text = "Please Select SUPPLIER NAME..!!"
                Timer1.Enabled = True
                XtraMessageBox.Show("Please Select SUPPLIER NAME..!!", "SUPPLIER NAME..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                TextEdit10.Focus()
            End If
        End If
    End Sub

    Private Sub TextEdit10_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit10.KeyPress
        ' Each typed character is replaced by whatever TCase returns for it, given the text
        ' already in the box.
        e.KeyChar = TCase(e.KeyChar, TextEdit10.Text)
    End Sub

    ''' <summary>
    ''' Repeats the GotFocus lookup on every change, so the list narrows as the user types, and it
    ''' switches the filter to supplier-wise.
    ''' </summary>
    Private Sub TextEdit10_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit10.TextChanged
        RadioGroup1.SelectedIndex = 2
        DataGridView5.Visible = True
        If UseCustSupList = False Then
            If Trim(TextEdit10.Text) = "" Then
                Try
                    TAPartyMastQuery.FillByPartyName(EasyaccountDataSet.PartyMastQuery, MyCompanyID, "Supplier", CurAcYear)
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            Else
                Try
                    TAPartyMastQuery.FillByPartyNameLike(EasyaccountDataSet.PartyMastQuery, MyCompanyID, TextEdit10.Text, "Supplier", CurAcYear)
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            End If
        Else
            If Trim(TextEdit10.Text) = "" Then
                Try
                    TAPartyMastQuery.FillByTwoPartyName(EasyaccountDataSet.PartyMastQuery, MyCompanyID, "Customer", CurAcYear, "Supplier")
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            Else
                Try
                    TAPartyMastQuery.FillByTwoPartyNameLike(EasyaccountDataSet.PartyMastQuery, MyCompanyID, TextEdit10.Text, "Customer", CurAcYear, "Supplier")
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            End If
        End If
    End Sub

    ''' <summary>
    ''' Enter or Tab inside the lookup list makes the same supplier choice as pressing Enter in
    ''' TextEdit10, taking the name and party id from the current row.
    ''' </summary>
    Private Sub DataGridView5_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView5.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            With DataGridView5
                TextEdit10.Text = .Item("customernamecol3", .CurrentRow.Index).Value
                HSupplierID = .Item("partyidcol3", .CurrentRow.Index).Value
                DataGridView5.Visible = False
            End With
            SimpleButton4.Focus()
            DataGridView5.Visible = False
            Timer1.Enabled = False
            ToolStripStatusLabel1.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Hides GroupControl9 and returns focus to the start date of the held-cheque range.
    ''' </summary>
    Private Sub SimpleButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton6.Click
        GroupControl9.Visible = False
        DateEdit5.Focus()
    End Sub

    ''' <summary>
    ''' Saves hold-flag changes from DataGridView4. Any runtime error jumps to L0, which rolls back
    ''' whatever this save has written.
    ''' </summary>
    Private Sub SimpleButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton7.Click
        On Error GoTo L0

        Dim connectionString As String
        connectionString = ConfigurationManager.AppSettings("MyConnectionString")
        Dim tmpCommand As SqlClient.SqlCommand
        Dim sqlConn As New SqlClient.SqlConnection(connectionString)
        sqlConn.Open()
        tmpCommand = New SqlClient.SqlCommand
        tmpCommand.Connection = sqlConn

        Dim tmpTrans As SqlClient.SqlTransaction
        ' All rows share one transaction, so an error on a later row also undoes the rows before
        ' it.
        tmpTrans = sqlConn.BeginTransaction
        tmpCommand.Transaction = tmpTrans

        Dim j As Integer
        With DataGridView4
            If .RowCount > 0 Then
                For j = 0 To .RowCount - 1
                    ' Only rows whose flag differs from the loaded copy are written. For example,
                    ' a row loaded as False and now ticked True takes the hold branch, and an
                    ' untouched row is skipped.
                    If .Item("holdchqcol4", j).Value <> .Item("exholdchqcol4", j).Value Then
                        If CBool(.Item("holdchqcol4", j).Value) Then
                            ' Holding a cheque removes its Cr posting to the bank or cash ledger.
                            ' The row is matched by ledger, payment reference, entry reference,
                            ' Payment voucher, company and current year.
                            tmpCommand.CommandText = "DELETE from transdata WHERE ledgerid=" & CInt(.Item("bankcashledgeridcol4", j).Value) & " and  refno=" & CInt(.Item("receiptrefnocol4", j).Value) & " and drcr='Cr' and entrydirectly='False' and entryrefno=" & CInt(.Item("entryrefnocol4", j).Value) & " and vouchername='Payment' and vouchertype='Payment' and compid=" & MyCompanyID & " and year='" & CurAcYear & "'"
                            tmpCommand.ExecuteNonQuery()

                            ' The bank or cash ledger's row for this year is flagged as modified
                            ' after its postings change.
                            tmpCommand.CommandText = "UPDATE ledgermastyear SET ismodified='True' WHERE ledgerid=" & CInt(.Item("bankcashledgeridcol4", j).Value) & " and compid=" & MyCompanyID & " and year='" & CurAcYear & "'"
                            tmpCommand.ExecuteNonQuery()

                            tmpCommand.CommandText = "UPDATE supplierpayment SET holdchq='True' WHERE paymentid=" & CInt(.Item("ReceiptIDcol4", j).Value) & " and paymentrefno=" & CInt(.Item("receiptrefnocol4", j).Value) & " and compid=" & MyCompanyID & " and year='" & CurAcYear & "'"
                            tmpCommand.ExecuteNonQuery()
                        ElseIf Not CBool(.Item("holdchqcol4", j).Value) Then
                            ' Releasing a cheque inserts one Cr posting to the bank or cash ledger
                            ' for the row's amount. The dd/MM/yyyy cell text is parsed and
                            ' rewritten month-first for SQL. Ledger name and narration go in as
                            ' parameters, and the other values are concatenated.
                            tmpCommand.CommandText = "INSERT INTO [dbo].[transdata] ([entryrefno], [date], [DrCr], [ledgername], [debit], [credit], [ledgerid], " & _
                                  " [compid], [entrydirectly], [year], [slno], [narration], [taxtype], [taxper], [vouchertype], [vouchername], [refno], [isselected], [selid], [selvtype], [partamt]) VALUES(" & CInt(.Item("entryrefnocol4", j).Value) & ", '" & Format(DateTime.ParseExact(CStr(.Item("chqdddatecol4", j).Value), "dd/MM/yyyy", System.Globalization.CultureInfo.CurrentCulture), "MM/dd/yyyy") & "', 'Cr', @ledgername, '0', " & CDec(.Item("amountcol4", j).Value) & ", " & CInt(.Item("bankcashledgeridcol4", j).Value) & ", " & MyCompanyID & ", 'False', '" & CurAcYear & "', '1', @narration, '', '0', 'Payment', 'Payment', " & CInt(.Item("receiptrefnocol4", j).Value) & ", 'False', '0', '', '0');"
                            ' The shared command object is reused for every statement, so
                            ' parameters are cleared before and after this insert; otherwise they
                            ' would carry over to the later plain statements.
                            tmpCommand.Parameters.Clear()
                            tmpCommand.Parameters.AddWithValue("@ledgername", CStr(.Item("bankcashledgernamecol4", j).Value))
                            tmpCommand.Parameters.AddWithValue("@narration", CStr(.Item("narrationcol4", j).Value))
                            tmpCommand.ExecuteNonQuery()
                            tmpCommand.Parameters.Clear()

                            tmpCommand.CommandText = "UPDATE ledgermastyear SET ismodified='True' WHERE ledgerid=" & CInt(.Item("bankcashledgeridcol4", j).Value) & " and compid=" & MyCompanyID & " and year='" & CurAcYear & "'"
                            tmpCommand.ExecuteNonQuery()

                            tmpCommand.CommandText = "UPDATE supplierpayment SET holdchq='False' WHERE paymentid=" & CInt(.Item("ReceiptIDcol4", j).Value) & " and paymentrefno=" & CInt(.Item("receiptrefnocol4", j).Value) & " and compid=" & MyCompanyID & " and year='" & CurAcYear & "'"
                            tmpCommand.ExecuteNonQuery()
                        End If
                    End If
                Next
            End If
        End With
        ' The commit happens only after every row is written. The success message appears only
        ' when the grid had rows.
        tmpTrans.Commit()
        If DataGridView4.RowCount > 0 Then MsgBox("Saved Successfully..!!")
        ' The transaction reference is cleared after the commit, so the error handler never tries
        ' to roll back a committed transaction.
        tmpTrans = Nothing
        tmpCommand = Nothing
        sqlConn.Close()
        sqlConn.Dispose()
        ToolStripButton1.PerformClick()
        Exit Sub
L0:
        ' If the error came before BeginTransaction, tmpTrans is still Nothing and only the
        ' connection is disposed; the message shows the error number and text.
        If tmpTrans IsNot Nothing Then tmpTrans.Rollback()
        If sqlConn IsNot Nothing Then sqlConn.Dispose()
        MsgBox(Err.Number & " - " & Err.Description)
    End Sub

    ''' <summary>
    ''' Places an editor over a clicked cell of DataGridView4, but only for columns 3 and 4. Clicks
    ''' during loading and clicks on the header row are ignored.
    ''' </summary>
    Private Sub DataGridView4_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView4.CellClick
        If DataLoad = True Then Exit Sub
        If e.RowIndex < 0 Then Exit Sub
        With DataGridView4
            If e.RowIndex >= 0 AndAlso (e.ColumnIndex < 3 Or e.ColumnIndex > 4) Then
                Exit Sub
            ElseIf e.ColumnIndex = 3 Then
                ' The dd/MM/yyyy cell text is parsed into DateEdit7. The editor is then placed at
                ' the cell's display rectangle, offset by the grid's Left and Top so both controls
                ' share the parent's coordinates.
                DateEdit7.DateTime = DateTime.ParseExact(CStr(.Item(e.ColumnIndex, e.RowIndex).Value), "dd/MM/yyyy", System.Globalization.CultureInfo.CurrentCulture)
                DateEdit7.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, _
            .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                DateEdit7.Visible = True
                DateEdit7.Focus()
            End If
            If e.ColumnIndex = 4 Then
                ' The hold flag cell is read as a boolean into CheckEdit3, which is laid over the
                ' cell the same way and then focused.
                CheckEdit3.Checked = CBool(.Item(e.ColumnIndex, e.RowIndex).Value)
                CheckEdit3.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, _
            .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                CheckEdit3.Visible = True
                CheckEdit3.Focus()
            End If

        End With

    End Sub

End Class
