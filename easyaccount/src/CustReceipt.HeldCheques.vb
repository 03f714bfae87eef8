' Lists customer receipts by cheque date and lets the user hold or release each cheque, then
' writes the matching ledger changes; it also builds and prints a receipt slip. SimpleButton4
' fills DataGridView4 according to RadioGroup1 and, for the customer option, HCustomerID, which is
' picked from the DataGridView5 list. DateEdit7 and CheckEdit3 are laid over grid columns 3 and 4
' to edit them, and the CellEnter/CellLeave handlers move values between editor and cell. The
' DataLoad flag keeps those handlers quiet while rows are loading. SimpleButton7 saves only rows
' whose hold flag differs from the loaded value, all in one transaction.
Imports System.Data.SqlClient
Imports System.Configuration

Partial Public Class CustReceipt
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' RadioGroup1 options 0 and 1 need no customer, so Enter or Tab goes straight to the search
    ''' button; option 2 goes to the customer box first.
    ''' </summary>
    Private Sub RadioGroup1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles RadioGroup1.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If RadioGroup1.SelectedIndex = 0 Or RadioGroup1.SelectedIndex = 1 Then
                SimpleButton4.Focus()
            Else
                TextEdit10.Focus()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Refills the customer pick list on every keystroke; any load error is shown and the list
    ''' keeps its previous rows.
    ''' </summary>
    Private Sub TextEdit10_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit10.TextChanged
        Me.DataGridView5.Visible = True
        ' UseCustSupList decides whether parties typed "Supplier" are listed along with "Customer"
        ' ones.
        If UseCustSupList = False Then
            ' Blank text lists every party of the company for the current year; otherwise the
            ' typed text is used as a name filter.
            If Trim(TextEdit10.Text) = "" Then
                Try
                    Me.TAPartyMastQuery.FillByPartyName(Me.EasyaccountDataSet.PartyMastQuery, GeneralSetting.MyCompanyID, "Customer", CompSetModule.CurAcYear)
                Catch ex As System.Exception
                    MessageBox.Show(ex.Message)
                End Try
            Else
                Try
                    Me.TAPartyMastQuery.FillByPartyNameLike(Me.EasyaccountDataSet.PartyMastQuery, GeneralSetting.MyCompanyID, TextEdit10.Text, "Customer", CompSetModule.CurAcYear)
                Catch ex As System.Exception
                    MessageBox.Show(ex.Message)
                End Try
            End If
        Else
            If Trim(TextEdit10.Text) = "" Then
                Try
                    Me.TAPartyMastQuery.FillByTwoPartyName(Me.EasyaccountDataSet.PartyMastQuery, GeneralSetting.MyCompanyID, "Customer", CompSetModule.CurAcYear, "Supplier")
                Catch ex As System.Exception
                    MessageBox.Show(ex.Message)
                End Try
            Else
                Try
                    Me.TAPartyMastQuery.FillByTwoPartyNameLike(Me.EasyaccountDataSet.PartyMastQuery, GeneralSetting.MyCompanyID, TextEdit10.Text, "Customer", CompSetModule.CurAcYear, "Supplier")
                Catch ex As System.Exception
                    MessageBox.Show(ex.Message)
                End Try
            End If
        End If
    End Sub

    ''' <summary>
    ''' Takes the highlighted party as the customer for search option 2: the name goes into the box
    ''' and the ID into HCustomerID, which SimpleButton4_Click puts into its query.
    ''' </summary>
    Private Sub DataGridView5_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView5.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            With DataGridView5
                ' Setting the text raises TextEdit10_TextChanged, which refills the list and makes
                ' it visible again, so the grid is hidden only after this assignment.
                TextEdit10.Text = .Item("customernamecol3", .CurrentRow.Index).Value
                HCustomerID = .Item("partyidcol3", .CurrentRow.Index).Value
                DataGridView5.Visible = False
            End With
            SimpleButton4.Focus()
            DataGridView5.Visible = False
            Timer1.Enabled = False
            ToolStripStatusLabel1.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds DataGridView4 from CustReceipt, ordered by cheque date, for the company in
    ''' GeneralSetting.MyCompanyID.
    ''' </summary>
    Private Sub SimpleButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton4.Click
        ' The grid is emptied first, so each Rows.Add appends row i and the counter addresses the
        ' row just added.
        DataGridView4.Rows.Clear()
        Dim i As Integer = 0
        Dim MyConnectionString As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using con As New SqlConnection(MyConnectionString)
            con.Open()
            Dim cmdrowo As SqlDataReader
            Dim cmdso As SqlClient.SqlCommand
            Dim comstr As String = ""
            ' Option 0 lists every cheque now on hold, whatever its date. Option 1 lists all
            ' receipts, held or not, whose cheque date lies between DateEdit5 and DateEdit6
            ' inclusive. Option 2 narrows option 1 to HCustomerID.
            If RadioGroup1.SelectedIndex = 0 Then
                comstr = "SELECT ReceiptID, ReceiptRefNo, CustomerName, CustomerID, CustLedgerID, Date, BankCashLedgerName, " & _
                        "BankCashLedgerID, ChqDDNo, ChqDDDate, Amount, ReceiptAmt, EntryRefNo, Narration, " & _
                        "HoldChq FROM CustReceipt WHERE (HoldChq = 'True') AND (CompID = " & GeneralSetting.MyCompanyID & ") " & _
                        "ORDER BY ChqDDDate"
            ElseIf RadioGroup1.SelectedIndex = 1 Then ''monthwise
                ' The date bounds go into the SQL text as MM/dd/yyyy strings.
                comstr = "SELECT ReceiptID, ReceiptRefNo, CustomerName, CustomerID, CustLedgerID, Date, BankCashLedgerName, " & _
                            "BankCashLedgerID, ChqDDNo, ChqDDDate, Amount, ReceiptAmt, EntryRefNo, Narration, " & _
                            "HoldChq FROM CustReceipt WHERE (CompID = " & GeneralSetting.MyCompanyID & ") AND (ChqDDDate >= '" & Format(DateEdit5.DateTime, "MM/dd/yyyy") & "') AND (ChqDDDate <= '" & Format(DateEdit6.DateTime, "MM/dd/yyyy") & "') " & _
                            "ORDER BY ChqDDDate"
            ElseIf RadioGroup1.SelectedIndex = 2 Then
                comstr = "SELECT ReceiptID, ReceiptRefNo, CustomerName, CustomerID, CustLedgerID, Date, BankCashLedgerName, " & _
                            "BankCashLedgerID, ChqDDNo, ChqDDDate, Amount, ReceiptAmt, EntryRefNo, Narration, " & _
                            "HoldChq FROM CustReceipt WHERE (CompID = " & GeneralSetting.MyCompanyID & ") AND (ChqDDDate >= '" & Format(DateEdit5.DateTime, "MM/dd/yyyy") & "') AND (ChqDDDate <= '" & Format(DateEdit6.DateTime, "MM/dd/yyyy") & "') AND (CustomerID = " & HCustomerID & ") " & _
                            "ORDER BY ChqDDDate"
            End If
            cmdso = New SqlCommand(comstr, con)
            cmdrowo = cmdso.ExecuteReader(CommandBehavior.CloseConnection)
            ' With no matching rows the grid stays empty, and DataLoad and the current cell are
            ' left as they were.
            If cmdrowo.HasRows Then
                ' While DataLoad is True, the CellClick and CellEnter handlers return at once, so
                ' adding rows opens no editor.
                DataLoad = True
                With DataGridView4
                    While cmdrowo.Read
                        .Rows.Add()
                        .Item("customernamecol4", i).Value = cmdrowo("customername")
                        .Item("bankcashledgernamecol4", i).Value = cmdrowo("bankcashledgername")
                        .Item("chqddnocol4", i).Value = cmdrowo("chqddno")
                        ' The cheque date is kept as dd/MM/yyyy text. It is read back with that
                        ' same pattern both when editing and when saving.
                        .Item("chqdddatecol4", i).Value = Format(cmdrowo("chqdddate"), "dd/MM/yyyy")
                        .Item("holdchqcol4", i).Value = cmdrowo("holdchq")
                        ' A second copy of the loaded hold flag; SimpleButton7_Click compares
                        ' against it to find rows the user changed.
                        .Item("exholdchqcol4", i).Value = cmdrowo("holdchq")
                        ' The grid shows ReceiptAmt, not Amount, with two decimals. For example,
                        ' 1500 becomes "1,500.00" under comma grouping, and CDec reads it back
                        ' when the debit is inserted.
                        .Item("amountcol4", i).Value = FormatNumber(cmdrowo("receiptamt"), 2)
                        .Item("entryrefnocol4", i).Value = cmdrowo("entryrefno")
                        .Item("narrationcol4", i).Value = cmdrowo("narration")

                        .Item("custledgeridcol4", i).Value = cmdrowo("custledgerid")
                        .Item("bankcashledgeridcol4", i).Value = cmdrowo("bankcashledgerid")
                        .Item("receiptrefnocol4", i).Value = cmdrowo("receiptrefno")
                        .Item("customeridcol4", i).Value = cmdrowo("customerid")
                        .Item("receiptidcol4", i).Value = cmdrowo("receiptid")
                        i += 1
                    End While
                    ' DataLoad is cleared before the current cell is set, so the CellEnter raised
                    ' here runs normally and opens DateEdit7 on the first row's cheque date.
                    DataLoad = False
                    DataGridView4.CurrentCell = DataGridView4.Item("chqdddatecol4", 0)
                End With
            End If
        End Using
    End Sub

    ''' <summary>
    ''' A mouse click on column 3 or 4 lays the matching editor over that cell. The cell's display
    ''' rectangle is shifted by the grid's Left and Top so the editor lines up in the grid's
    ''' container. Header clicks (row -1) and other columns are ignored.
    ''' </summary>
    Private Sub DataGridView4_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView4.CellClick
        If DataLoad = True Then Exit Sub
        With DataGridView4
            If e.RowIndex < 0 OrElse (e.ColumnIndex < 3 Or e.ColumnIndex > 4) Then Exit Sub
            If e.ColumnIndex = 3 Then
                ' ParseExact needs the cell to hold dd/MM/yyyy text. The loader and CellLeave both
                ' write it in that form.
                DateEdit7.DateTime = DateTime.ParseExact(CStr(.Item(e.ColumnIndex, e.RowIndex).Value), "dd/MM/yyyy", System.Globalization.CultureInfo.CurrentCulture)
                DateEdit7.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                DateEdit7.Visible = True
                DateEdit7.Focus()
            End If
            If e.ColumnIndex = 4 Then
                ' Column 4 holds the hold flag, so CBool reads it for the checkbox.
                CheckEdit3.Checked = CBool(.Item(e.ColumnIndex, e.RowIndex).Value)
                CheckEdit3.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                CheckEdit3.Visible = True
                CheckEdit3.Focus()
            End If
        End With
    End Sub

    ''' <summary>
    ''' Opens the same overlay editors as CellClick when the cell is reached by keyboard or by code,
    ''' such as the CurrentCell moves in the loader and the KeyDown handlers.
    ''' </summary>
    Private Sub DataGridView4_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView4.CellEnter
        If DataLoad = True Then Exit Sub
        With DataGridView4
            If e.RowIndex >= 0 AndAlso (e.ColumnIndex < 3 Or e.ColumnIndex > 4) Then Exit Sub
            If e.ColumnIndex = 3 Then
                DateEdit7.DateTime = DateTime.ParseExact(CStr(.Item(e.ColumnIndex, e.RowIndex).Value), "dd/MM/yyyy", System.Globalization.CultureInfo.CurrentCulture)
                DateEdit7.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                DateEdit7.Visible = True
                DateEdit7.Focus()
            End If
            If e.ColumnIndex = 4 Then
                CheckEdit3.Checked = CBool(.Item(e.ColumnIndex, e.RowIndex).Value)
                CheckEdit3.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                CheckEdit3.Visible = True
                CheckEdit3.Focus()
            End If
        End With
    End Sub

    ''' <summary>
    ''' Writes the overlay editor's value back to the cell being left and hides the editor. A hidden
    ''' editor means nothing was opened for this cell, so nothing is written.
    ''' </summary>
    Private Sub DataGridView4_CellLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView4.CellLeave
        With DataGridView4
            If e.ColumnIndex = 3 Then
                If DateEdit7.Visible = False Then Exit Sub
                ' Formatting back to dd/MM/yyyy keeps the cell readable by ParseExact in the enter
                ' and save handlers.
                .Item(e.ColumnIndex, e.RowIndex).Value = Format(DateEdit7.DateTime, "dd/MM/yyyy")
                DateEdit7.Visible = False
            End If
            If e.ColumnIndex = 4 Then
                If CheckEdit3.Visible = False Then Exit Sub
                .Item(e.ColumnIndex, e.RowIndex).Value = CheckEdit3.Checked
                CheckEdit3.Visible = False
            End If
        End With
    End Sub

    ''' <summary>
    ''' Enter or Tab moves to the same row's hold column. That raises CellLeave, which stores the
    ''' date, and then CellEnter, which opens CheckEdit3.
    ''' </summary>
    Private Sub DateEdit7_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DateEdit7.KeyDown
        ' When the whole date text is selected, the selection is collapsed, so the key acts at the
        ' caret rather than on all the text.
        If DateEdit7.SelectionLength = DateEdit7.Text.Length Then DateEdit7.SelectionLength = 0
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            With DataGridView4
                .CurrentCell = .Item("holdchqcol4", .CurrentRow.Index)
            End With
        End If
    End Sub

    ''' <summary>
    ''' Stores the checkbox in the cell. On the last row it shows the save panel GroupControl9 with
    ''' its save button focused. On any other row it moves to the next row's date cell, so CellLeave
    ''' and CellEnter carry editing down the grid.
    ''' </summary>
    Private Sub CheckEdit3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CheckEdit3.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            With DataGridView4
                .Item("holdchqcol4", .CurrentRow.Index).Value = CheckEdit3.Checked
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

    ''' <summary>
    ''' Writes every changed hold flag to the database. Holding a cheque removes its bank or cash
    ''' debit posting, and releasing one posts the debit again.
    ''' </summary>
    Private Sub SimpleButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton7.Click
        ' Any failure jumps to PROC_ERR, which rolls back everything written in this call.
        On Error GoTo PROC_ERR
        Dim MyConnectionString As String = ConfigurationManager.AppSettings("MyConnectionString")
        Dim con As New SqlClient.SqlConnection(MyConnectionString)
        con.Open()
        Dim cmd As New SqlClient.SqlCommand
        cmd.Connection = con
        ' All statements for all rows share one transaction and one command object, so the rows
        ' are saved together or not at all.
        Dim tran As SqlClient.SqlTransaction = con.BeginTransaction
        cmd.Transaction = tran
        Dim i As Integer
        With DataGridView4
            ' With no rows nothing is written; the empty transaction is still committed and no
            ' message is shown.
            If .RowCount > 0 Then
                For i = 0 To .RowCount - 1
                    ' Rows whose flag is unchanged since loading are skipped.
                    If .Item("holdchqcol4", i).Value <> .Item("exholdchqcol4", i).Value Then
                        If CBool(.Item("holdchqcol4", i).Value) = True Then
                            ' Holding removes the Dr posting on the bank or cash ledger. The match
                            ' is on ledger, receipt ref no, entry ref no, voucher name and type
                            ' 'Receipt', rows not entered directly, company and year.
                            cmd.CommandText = "DELETE from transdata WHERE ledgerid=" & CInt(.Item("bankcashledgeridcol4", i).Value) & _
                                " and refno=" & CInt(.Item("receiptrefnocol4", i).Value) & _
                                " and drcr='Dr' and entrydirectly='False' and entryrefno=" & CInt(.Item("entryrefnocol4", i).Value) & _
                                " and vouchername='Receipt' and vouchertype='Receipt' and compid=" & GeneralSetting.MyCompanyID & " and year='" & CompSetModule.CurAcYear & "'"
                            cmd.ExecuteNonQuery()
                            ' The bank or cash ledger's row for this company and year is marked
                            ' modified after its postings change.
                            cmd.CommandText = "UPDATE ledgermastyear SET ismodified='True' WHERE ledgerid=" & CInt(.Item("bankcashledgeridcol4", i).Value) & " and compid=" & GeneralSetting.MyCompanyID & " and year='" & CompSetModule.CurAcYear & "'"
                            cmd.ExecuteNonQuery()
                            cmd.CommandText = "UPDATE custreceipt SET holdchq='True' WHERE receiptid=" & CInt(.Item("ReceiptIDcol4", i).Value) & _
                                " and receiptrefno=" & CInt(.Item("receiptrefnocol4", i).Value) & _
                                " and compid=" & GeneralSetting.MyCompanyID & " and year='" & CompSetModule.CurAcYear & "'"
                            cmd.ExecuteNonQuery()
                        ElseIf CBool(.Item("holdchqcol4", i).Value) = False Then
                            ' The debit uses the grid's amount and edited cheque date. The
                            ' dd/MM/yyyy text is parsed with that pattern and sent as MM/dd/yyyy. The
                            ' entry is inserted as not entered directly, with slno 1.
                            cmd.CommandText = "INSERT INTO [dbo].[transdata] ([entryrefno], [date], [DrCr], [ledgername], [debit], " & _
                                "[credit], [ledgerid],  [compid], [entrydirectly], [year], [slno], [narration], [taxtype], [taxper], " & _
                                "[vouchertype], [vouchername], [refno], [isselected], [selid], [selvtype], [partamt]) VALUES(" & CInt(.Item("entryrefnocol4", i).Value) & ", '" & Format(DateTime.ParseExact(CStr(.Item("chqdddatecol4", i).Value), "dd/MM/yyyy", System.Globalization.CultureInfo.CurrentCulture), "MM/dd/yyyy") & "', 'Dr', " & _
                                "@ledgername, " & CDec(.Item("amountcol4", i).Value) & ", '0', " & _
                                CInt(.Item("bankcashledgeridcol4", i).Value) & ", " & GeneralSetting.MyCompanyID & ", 'False', '" & CompSetModule.CurAcYear & "', '1', " & _
                                "@narration, '', '0', 'Receipt', 'Receipt', " & CInt(.Item("receiptrefnocol4", i).Value) & ", 'False', '0', '', '0');"
                            ' Parameters are cleared first because the command object is reused
                            ' for every row and statement.
                            cmd.Parameters.Clear()
                            cmd.Parameters.AddWithValue("@ledgername", If(CStr(.Item("bankcashledgernamecol4", i).Value), ""))
                            cmd.Parameters.AddWithValue("@narration", If(CStr(.Item("narrationcol4", i).Value), ""))
                            cmd.ExecuteNonQuery()
                            ' Cleared again so the parameterless UPDATEs that follow, and later
                            ' rows, carry none.
                            cmd.Parameters.Clear()
                            cmd.CommandText = "UPDATE ledgermastyear SET ismodified='True' WHERE ledgerid=" & CInt(.Item("bankcashledgeridcol4", i).Value) & " and compid=" & GeneralSetting.MyCompanyID & " and year='" & CompSetModule.CurAcYear & "'"
                            cmd.ExecuteNonQuery()
                            cmd.CommandText = "UPDATE custreceipt SET holdchq='False' WHERE receiptid=" & CInt(.Item("ReceiptIDcol4", i).Value) & _
                                " and receiptrefno=" & CInt(.Item("receiptrefnocol4", i).Value) & _
                                " and compid=" & GeneralSetting.MyCompanyID & " and year='" & CompSetModule.CurAcYear & "'"
                            cmd.ExecuteNonQuery()
                        End If
                    End If
                Next
            End If
        End With

        tran.Commit()
        ' Reports success only after the commit, and only when the grid had rows.
        If DataGridView4.RowCount > 0 Then MsgBox("Saved Successfully..!!")
        tran = Nothing
        cmd = Nothing
        con.Close()
        con.Dispose()
        ToolStripButton1.PerformClick()
        Exit Sub
PROC_ERR:
        ' Rolls back the open transaction so no row is left half-saved, then releases the
        ' connection and shows the error number and text.
        If tran IsNot Nothing Then tran.Rollback()
        If con IsNot Nothing Then con.Dispose()
        MsgBox(Err.Number & " - " & Err.Description)
    End Sub

    ''' <summary>
    ''' Closes the save panel without saving and returns to the first date box; the grid keeps its
    ''' edits.
    ''' </summary>
    Private Sub SimpleButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton6.Click
        GroupControl9.Visible = False
        DateEdit5.Focus()
    End Sub

    Private Sub ToolStripButton13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton13.Click

    End Sub

    Private Sub TextEdit24_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit24.EditValueChanged

    End Sub

    ''' <summary>
    ''' Sends the CustReceipt.txt slip to the PRN device through cmd's type command, in a minimised
    ''' window. The file exists only after ToolStripButton2_Click has written it.
    ''' </summary>
    Private Sub SimpleButton9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton9.Click
        Dim p As New Process()
        p.StartInfo.FileName = "cmd.exe"
        p.StartInfo.Arguments = "/c type """ & System.IO.Path.Combine(System.IO.Path.GetTempPath(), "CustReceipt.txt") & """ > prn"
        p.StartInfo.UseShellExecute = False
        p.StartInfo.ErrorDialog = False
        p.StartInfo.WindowStyle = ProcessWindowStyle.Minimized
        p.Start()
    End Sub

    ''' <summary>
    ''' Builds the receipt slip of ReceiptID into PStr, shows it in the Receipt Print panel and
    ''' writes it to CustReceipt.txt in the temp folder, which SimpleButton9 sends to the printer.
    ''' </summary>
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        ' Without the "RPrint" right for this form, nothing is built, shown or written.
        If HaveRight(Me.Name, "RPrint") = False Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If
        PStr = ""
        Using MyConn As New SqlConnection(ConfigurationManager.AppSettings("MyConnectionString"))
            MyConn.Open()
            Dim MyCmd As New SqlCommand("SELECT * FROM custreceipt WHERE receiptid=@receiptid", MyConn)
            MyCmd.Parameters.AddWithValue("@receiptid", ReceiptID)
            Dim MyReader As SqlDataReader = MyCmd.ExecuteReader(CommandBehavior.CloseConnection)
            ' With no receipt for ReceiptID, the method leaves inside the Using block, which still
            ' closes the connection; the panel and file are not touched.
            If MyReader.HasRows = False Then Exit Sub
            MyReader.Read()
            ' Amounts and the receipt date use the CSGenDecNos and CSDateFormat format strings,
            ' and the customer name is upper-cased.
            PStr = PStr & GeneralSetting.FT(2, UCase(GeneralSetting.MyCompanyName), 60) & vbCrLf
            PStr = PStr & GeneralSetting.FT(2, "RECEIPT", 60) & vbCrLf & CurBalance.Replicate("-", 60) & vbCrLf
            PStr = PStr & "RECEIPT NO : " & GeneralSetting.FT(1, MyReader("receiptrefno"), 30) & "DATE : " & Format(MyReader("date"), CSDateFormat) & vbCrLf
            PStr = PStr & "RECEIVED FROM : " & UCase(MyReader("customername")) & vbCrLf
            PStr = PStr & "THE SUM OF : " & Format(MyReader("amount"), CSGenDecNos) & " BY " & MyReader("bankcashledgername") & " " & MyReader("chqddno") & vbCrLf
            PStr = PStr & "NARRATION : " & MyReader("narration") & vbCrLf & CurBalance.Replicate("-", 60) & vbCrLf
        End Using
        TextBox2.Text = PStr
        GroupControl11.Visible = True
        GroupControl11.BringToFront()
        ' The StreamWriter replaces any earlier slip in the temp file, so SimpleButton9 always
        ' prints the latest one.
        Dim OutFile As New System.IO.StreamWriter(System.IO.Path.Combine(System.IO.Path.GetTempPath(), "CustReceipt.txt"))
        OutFile.WriteLine(PStr)
        OutFile.Close()
    End Sub

    ''' <summary>
    ''' Closes the print panel and clears the slip text before running ToolStripButton1's click.
    ''' </summary>
    Private Sub SimpleButton8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton8.Click
        GroupControl11.Visible = False
        TextBox2.Text = ""
        PStr = ""
        ToolStripButton1.PerformClick()
    End Sub

    ''' <summary>
    ''' Enter or Tab moves on according to DataGridView1: to the first bill's payment cell when
    ''' bills exist, or else by the rules below.
    ''' </summary>
    Private Sub CheckEdit2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CheckEdit2.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            With DataGridView1
                ' Billwise needs at least one bill row to start on. By Total with no bills goes
                ' straight to the save question.
                If .RowCount > 0 Then
                    .CurrentCell = .Item("ispaymentrecdcol", 0)
                ElseIf ComboBoxEdit2.Text = "Billwise" Then
                    ToolStripStatusLabel1.Text = "NO SALES BILL INFORMATION FOUND..! NOT ABLE TO SELECT BILLWISE OPTION..!!"
                    Timer1.Enabled = True
                    MsgBox("NO SALES BILL INFORMATION FOUND..! NOT ABLE TO SELECT BILLWISE OPTION..!!", MsgBoxStyle.Information, "WRONG SELECTION..!?")
                    ComboBoxEdit2.Focus()
                Else
                    ' With no bills to tick the whole amount is received.
                    Label4.Text = GetLabelAlign(Label4, Label4.Left, Label4.Width, CDec(TextEdit7.Text))
                    GroupControl5.Visible = True
                    SimpleButton3.Focus()
                End If
            End With
        End If
    End Sub

    ''' <summary>
    ''' Opens the drop-down as soon as the box gets focus.
    ''' </summary>
    Private Sub ComboBoxEdit5_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit5.GotFocus
        ComboBoxEdit5.ShowPopup()
    End Sub

    ''' <summary>
    ''' Enter or Tab moves on to ComboBoxEdit8.
    ''' </summary>
    Private Sub ComboBoxEdit5_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit5.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then ComboBoxEdit8.Focus()
    End Sub

    ''' <summary>
    ''' Each typed character is replaced by TCase's result for it and the current text.
    ''' </summary>
    Private Sub ComboBoxEdit5_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBoxEdit5.KeyPress
        e.KeyChar = TCase(e.KeyChar, ComboBoxEdit5.Text)
    End Sub

    ''' <summary>
    ''' Enter or Tab moves on from the from-date to the to-date box, and from there to RadioGroup1.
    ''' </summary>
    Private Sub DateEdit5_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DateEdit5.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then DateEdit6.Focus()
    End Sub

    Private Sub DateEdit6_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DateEdit6.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then RadioGroup1.Focus()
    End Sub

    ''' <summary>
    ''' Entering the customer box switches the held-cheque search to the customer option and
    ''' shows the customer list, filled as TextChanged fills it.
    ''' </summary>
    Private Sub TextEdit10_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit10.GotFocus
        RadioGroup1.SelectedIndex = 2
        ' Calling the TextChanged handler directly fills the list even though the text has not
        ' changed.
        TextEdit10_TextChanged(sender, e)
    End Sub

    ''' <summary>
    ''' Up or Down moves focus into the list when it has rows. Enter or Tab picks the list's current
    ''' row by passing the same key to DataGridView5_KeyDown. With an empty list it asks for a
    ''' customer and keeps focus in the box.
    ''' </summary>
    Private Sub TextEdit10_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit10.KeyDown
        If (e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down) And DataGridView5.RowCount > 0 Then DataGridView5.Focus()
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If DataGridView5.RowCount > 0 Then
                DataGridView5_KeyDown(DataGridView5, e)
            Else
                ToolStripStatusLabel1.Text = "Please Select CUSTOMER NAME..!!"
                Timer1.Enabled = True
                MsgBox("Please Select CUSTOMER NAME..!!", MsgBoxStyle.Information, "CUSTOMER NAME..?!")
                TextEdit10.Focus()
            End If
        End If
    End Sub

    Private Sub TextEdit10_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit10.KeyPress
        e.KeyChar = TCase(e.KeyChar, TextEdit10.Text)
    End Sub

    ''' <summary>
    ''' Opens the held-cheque panel over the form, or closes it again.
    ''' </summary>
    Private Sub ToolStripButton10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton10.Click
        ' When shown, the panel is set to 797 by 562 at the form's top-left corner and focus goes
        ' to the from-date. When hidden, focus goes back to DateEdit1.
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
    ''' Toolbar shortcut for the search button; ToolStripButton18 likewise toggles the held-cheque
    ''' panel.
    ''' </summary>
    Private Sub ToolStripButton14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton14.Click
        SimpleButton4.PerformClick()
    End Sub

    Private Sub ToolStripButton18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton18.Click
        ToolStripButton10.PerformClick()
    End Sub
End Class
