' Saves a purchase voucher from the form's grid into the transdata and transdatasub tables, all
' inside one SQL transaction. In modify mode, the existing direct-entry rows for the reference
' number are deleted and then re-inserted from the grid; otherwise a fresh reference number is
' taken first. Each saved grid line also sets ismodified on its ledger's yearly record. One tax
' detail row is attached to the TransID returned by the last line insert. Any runtime error jumps
' to label 10, which rolls back and reports the error.
Imports System.Data.SqlClient

Partial Public Class AcPurchase
    Inherits System.Windows.Forms.Form

    Private Sub ButtonSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        ' Failures such as CDec on a blank or non-numeric box, or a failed SQL statement, go to
        ' the rollback block at label 10, so partial deletes and inserts are not committed.
        On Error GoTo 10
        Dim x As String
        ' Holds the TransID returned by the most recent transdata insert, so the tax detail row
        ' links to the last saved grid line; with an empty grid it stays 0.
        Dim y As Integer = 0
        x = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Dim conn As New SqlConnection(x)
        conn.Open()
        Dim comm As New SqlCommand
        comm.Connection = conn
        Dim tran As SqlTransaction = conn.BeginTransaction
        comm.Transaction = tran

        ' A default is needed because @vouchername is written to every row and also filters the
        ' transdatasub delete in modify mode.
        If ComboBoxEdit7.Text = "" Then ComboBoxEdit7.Text = "Purchase"

        ' Parameters are added once and reused by every statement on this command; the four
        ' row-level ones are placeholders that are overwritten for each grid row before its
        ' insert.
        comm.Parameters.AddWithValue("@narration", Trim(TextEdit4.Text))
        comm.Parameters.AddWithValue("@vouchername", ComboBoxEdit7.Text)
        comm.Parameters.AddWithValue("@refno", Trim(TextEdit14.Text))
        comm.Parameters.AddWithValue("@bed", ComboBoxEdit2.Text)
        comm.Parameters.AddWithValue("@aed", ComboBoxEdit3.Text)
        comm.Parameters.AddWithValue("@drcr", "")
        comm.Parameters.AddWithValue("@ledgername", "")
        comm.Parameters.AddWithValue("@taxtype", "")
        comm.Parameters.AddWithValue("@ledgerid", DBNull.Value)

        ' In modify mode Label3 already holds the reference number being edited, and that value
        ' becomes @entryrefno for all the deletes and inserts below.
        If modkey = False Then
            PurchaseEntryRefNo = LoadPurchaseNo()
            Label3.Text = PurchaseEntryRefNo
        End If

        comm.Parameters.AddWithValue("@entryrefno", Label3.Text)

        If DirectEntry Then
            If modkey = False Then
                ' The rights check runs after the transaction has started, so a refusal must roll
                ' back and release the connection itself, because Exit Sub skips both the commit
                ' and the error block.
                If GeneralSetting.HaveRight(Me.Name, "RSave") = False Then
                    MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
                    tran.Rollback() : conn.Close() : conn.Dispose()
                    Exit Sub
                End If
                Dim i As Integer
                ' Only even-indexed rows are saved and slno stores the grid index; with 5 rows,
                ' rows 0, 2 and 4 are written with slno 0, 2 and 4.
                For i = 0 To DataGridView1.RowCount - 1
                    If i Mod 2 = 0 Then
                        With DataGridView1

                            comm.Parameters("@drcr").Value = Trim(.Item("DrCrcol", i).Value)
                            comm.Parameters("@ledgername").Value = Trim(.Item("detailscol", i).Value)
                            comm.Parameters("@taxtype").Value = "" & .Item("taxtypecol", i).Value
                            comm.Parameters("@ledgerid").Value = .Item("ledgeridcol", i).Value
                            ' OUTPUT INSERTED.TransID makes the insert return the new identity,
                            ' which ExecuteScalar reads into y. Debit, credit and tax percent go
                            ' through CDec, so an empty cell raises an error and the whole save
                            ' rolls back.
                            comm.CommandText = "INSERT INTO [dbo].[transdata] ([entryrefno], [date], [DrCr], [ledgername], [debit], [credit], [ledgerid],   [compid], [entrydirectly], [year], [slno], [narration], [taxtype], [taxper], [vouchertype], [vouchername], [refno], [isselected], [selid], [selvtype], [partamt]) OUTPUT INSERTED.TransID VALUES(@entryrefno, '" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "', @drcr, @ledgername, " & CDec(.Item("debitcol", i).Value) & ", " & CDec(.Item("creditcol", i).Value) & ", @ledgerid, " & MyCompanyID & ", 'True', '" & CurAcYear & "', " & i & ", @narration, @taxtype, " & CDec(.Item("taxpercol", i).Value) & ", 'Purchase', @vouchername, @refno, 'False','0','', '0');"
                            y = comm.ExecuteScalar
                            ' Runs once per inserted line and reuses the @ledgerid just bound, so
                            ' the same ledger may be flagged several times.
                            comm.CommandText = "UPDATE ledgermastyear SET ismodified='True' WHERE ledgerid=@ledgerid and compid=" & MyCompanyID & " and year='" & CurAcYear & "'"
                            comm.ExecuteNonQuery()
                        End With
                    End If
                Next

                ' At most one detail row is written per voucher. Service Tax and Excise fill
                ' different column sets, and any other PurchaseTax value writes no detail row.
                If PurchaseTax = "Service Tax" Then
                    comm.CommandText = "INSERT INTO [dbo].[transdatasub] ([transid], [entryrefno],   [compid], [year], [abateper], [abateamt], [expense], [assessvalue], [stper], [stamt], [tottaxamt], [bed], [aed], [bedper], [aedper], [bedamt], [aedamt], [educessper], [shecessper], [educessamt], [shecessamt], [vouchertype], [vouchername], [refno], [isselected], [selid], [selvtype], [partamt]) VALUES(" & y & ", @entryrefno, " & MyCompanyID & ", '" & CurAcYear & "', " & CDec(TextEdit5.Text) & ", " & CDec(Label5.Text) & ", " & CDec(TextEdit6.Text) & ", " & CDec(Label6.Text) & ", " & CDec(TextEdit7.Text) & ", " & CDec(Label7.Text) & ", " & CDec(Label10.Text) & ", '', '', '0.00', '0.00', '0.00', '0.00', " & CDec(TextEdit8.Text) & ", " & CDec(TextEdit9.Text) & ", " & CDec(Label8.Text) & ", " & CDec(Label9.Text) & ", 'Purchase', @vouchername, @refno, 'False', '0', '', '0');"
                    comm.ExecuteNonQuery()
                ElseIf PurchaseTax = "Excise" Then
                    ' The excise row takes the BED and AED names from parameters and writes zeros
                    ' into the abatement and service-tax columns.
                    comm.CommandText = "INSERT INTO [dbo].[transdatasub] ([transid], [entryrefno],   [compid], [year], [abateper], [abateamt], [expense], [assessvalue], [stper], [stamt], [tottaxamt], [bed], [aed], [bedper], [aedper], [bedamt], [aedamt], [educessper], [shecessper], [educessamt], [shecessamt], [vouchertype], [vouchername]) VALUES(" & y & ", @entryrefno, " & MyCompanyID & ", '" & CurAcYear & "', '0.00', '0.00', '0.00', " & CDec(Label14.Text) & ", '0.00', '0.00', " & CDec(Label13.Text) & ", @bed, @aed, " & CDec(TextEdit13.Text) & ", " & CDec(TextEdit12.Text) & ", " & CDec(Label15.Text) & ", " & CDec(Label16.Text) & ", " & CDec(TextEdit11.Text) & ", " & CDec(TextEdit10.Text) & ", " & CDec(Label17.Text) & ", " & CDec(Label18.Text) & ", 'Purchase', @vouchername);"
                    comm.ExecuteNonQuery()
                End If
                ' Receives the voucher date in CSDateFormat, and only after every insert for a new
                ' entry has succeeded.
                LastDate(Format(DateEdit1.DateTime, CSDateFormat))
            Else
                If GeneralSetting.HaveRight(Me.Name, "RModify") = False Then
                    MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
                    tran.Rollback() : conn.Close() : conn.Dispose()
                    Exit Sub
                End If
                ' This has to run before the deletes because the join needs the old transdata
                ' rows; run afterwards, it would match nothing and the ledgers of removed lines
                ' would not be flagged.
                comm.CommandText = "Update LedgerMastYear SET IsModified = 'True' FROM LedgerMastYear INNER JOIN TransData ON LedgerMastYear.LedgerID = TransData.LedgerID WHERE transdata.ledgerid=ledgermastyear.ledgerid and (TransData.VoucherType = 'Purchase') AND (TransData.EntryRefno = @entryrefno) AND (TransData.EntryDirectly = 'True') and TransData.CompID =" & MyCompanyID & " AND (TransData.Year ='" & CurAcYear & "')"
                comm.ExecuteNonQuery()
                ' Sub rows are removed before their parent transdata rows, inside the same
                ' transaction, so a later failure restores both.
                comm.CommandText = "DELETE from transdatasub WHERE entryrefno=@entryrefno and vouchername=@vouchername and vouchertype='Purchase' and compid=" & MyCompanyID & " and year='" & CurAcYear & "'"
                comm.ExecuteNonQuery()
                ' Only rows with entrydirectly='True' are removed, so a modification rewrites just
                ' the directly entered lines for this reference number.
                comm.CommandText = "DELETE from transdata WHERE entrydirectly='True' and entryrefno=@entryrefno and vouchertype='Purchase' and compid=" & MyCompanyID & " and year='" & CurAcYear & "'"
                comm.ExecuteNonQuery()
                Dim i As Integer
                ' Same insert loop as the new-entry branch; a change to one must be copied to the
                ' other, or new and modified vouchers will be stored differently.
                For i = 0 To DataGridView1.RowCount - 1
                    If i Mod 2 = 0 Then
                        With DataGridView1

                            comm.Parameters("@drcr").Value = Trim(.Item("DrCrcol", i).Value)
                            comm.Parameters("@ledgername").Value = Trim(.Item("detailscol", i).Value)
                            comm.Parameters("@taxtype").Value = "" & .Item("taxtypecol", i).Value
                            comm.Parameters("@ledgerid").Value = .Item("ledgeridcol", i).Value
                            comm.CommandText = "INSERT INTO [dbo].[transdata] ([entryrefno], [date], [DrCr], [ledgername], [debit], [credit], [ledgerid],   [compid], [entrydirectly], [year], [slno], [narration], [taxtype], [taxper], [vouchertype], [vouchername], [refno], [isselected], [selid], [selvtype], [partamt]) OUTPUT INSERTED.TransID VALUES(@entryrefno, '" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "', @drcr, @ledgername, " & CDec(.Item("debitcol", i).Value) & ", " & CDec(.Item("creditcol", i).Value) & ", @ledgerid, " & MyCompanyID & ", 'True', '" & CurAcYear & "', " & i & ", @narration, @taxtype, " & CDec(.Item("taxpercol", i).Value) & ", 'Purchase', @vouchername, @refno, 'False','0','', '0');"
                            y = comm.ExecuteScalar
                            comm.CommandText = "UPDATE ledgermastyear SET ismodified='True' WHERE ledgerid=@ledgerid and compid=" & MyCompanyID & " and year='" & CurAcYear & "'"
                            comm.ExecuteNonQuery()
                        End With
                    End If
                Next

                If PurchaseTax = "Service Tax" Then
                    comm.CommandText = "INSERT INTO [dbo].[transdatasub] ([transid], [entryrefno],   [compid], [year], [abateper], [abateamt], [expense], [assessvalue], [stper], [stamt], [tottaxamt], [bed], [aed], [bedper], [aedper], [bedamt], [aedamt], [educessper], [shecessper], [educessamt], [shecessamt], [vouchertype], [vouchername], [refno], [isselected], [selid], [selvtype], [partamt]) VALUES(" & y & ", @entryrefno, " & MyCompanyID & ", '" & CurAcYear & "', " & CDec(TextEdit5.Text) & ", " & CDec(Label5.Text) & ", " & CDec(TextEdit6.Text) & ", " & CDec(Label6.Text) & ", " & CDec(TextEdit7.Text) & ", " & CDec(Label7.Text) & ", " & CDec(Label10.Text) & ", '', '', '0.00', '0.00', '0.00', '0.00', " & CDec(TextEdit8.Text) & ", " & CDec(TextEdit9.Text) & ", " & CDec(Label8.Text) & ", " & CDec(Label9.Text) & ", 'Purchase', @vouchername, @refno, 'False', '0', '', '0');"
                    comm.ExecuteNonQuery()
                ElseIf PurchaseTax = "Excise" Then
                    comm.CommandText = "INSERT INTO [dbo].[transdatasub] ([transid], [entryrefno],   [compid], [year], [abateper], [abateamt], [expense], [assessvalue], [stper], [stamt], [tottaxamt], [bed], [aed], [bedper], [aedper], [bedamt], [aedamt], [educessper], [shecessper], [educessamt], [shecessamt], [vouchertype], [vouchername]) VALUES(" & y & ", @entryrefno, " & MyCompanyID & ", '" & CurAcYear & "', '0.00', '0.00', '0.00', " & CDec(Label14.Text) & ", '0.00', '0.00', " & CDec(Label13.Text) & ", @bed, @aed, " & CDec(TextEdit13.Text) & ", " & CDec(TextEdit12.Text) & ", " & CDec(Label15.Text) & ", " & CDec(Label16.Text) & ", " & CDec(TextEdit11.Text) & ", " & CDec(TextEdit10.Text) & ", " & CDec(Label17.Text) & ", " & CDec(Label18.Text) & ", 'Purchase', @vouchername);"
                    comm.ExecuteNonQuery()
                End If
                LastDate(Format(DateEdit1.DateTime, CSDateFormat))
            End If
        Else
            ' When DirectEntry is false nothing is written, and the message appears both in the
            ' status strip and in a dialog.
            ToolStripStatusLabel1.Text = "THIS PURCHASE ENTRY MADE BY INVENTORY SECTION..! NOT ABLE TO MODIFY DIRECTLY FROM HERE...!!"
            Timer1.Enabled = True
            Windows.Forms.MessageBox.Show("THIS PURCHASE ENTRY MADE BY INVENTORY SECTION..! NOT ABLE TO MODIFY DIRECTLY FROM HERE...!!", "NOT ABLE TO DELETE..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

        ' Reached on both the save path and the refused-entry path; in the latter case the
        ' transaction is empty, so committing has no effect on the data.
        tran.Commit()
        ' Setting tran to Nothing after the commit keeps the error block from calling Rollback on
        ' a committed transaction if a later line fails.
        tran = Nothing
        comm = Nothing
        conn.Close()
        conn.Dispose()
        ' The success message is shown only when rows were written, while ToolStripSplitButton1 is
        ' clicked on both paths.
        If DirectEntry Then MsgBox("Saved Successfully..!!")
        ToolStripSplitButton1.PerformClick()

        Exit Sub
10:
        ' Rolls back every delete and insert made so far, leaving the voucher as it was before the
        ' click.
        If tran IsNot Nothing Then tran.Rollback()
        MsgBox(Err.Number & " - " & Err.Description)
        ' Close and Dispose run only in the error path here; the normal path releases the
        ' connection before the success message.
        If conn IsNot Nothing Then conn.Close() : conn.Dispose()
    End Sub
End Class
