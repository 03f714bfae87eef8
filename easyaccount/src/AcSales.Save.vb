' Saves a sales voucher from the AcSales form into SQL Server inside a single transaction. The
' click handler opens a connection from the app settings string. It then either inserts a new
' voucher or, when Modkey is set, flags the affected ledgers, deletes the stored transdata and
' transdatasub rows and writes them again. Each even-indexed grid row becomes one transdata row
' whose new TransID is captured, and one transdatasub row with Service Tax or Excise figures is
' linked to the last captured TransID. Vouchers with DirectEntry false are not written, and any
' runtime error rolls the transaction back through the handler at label 10.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Configuration
Partial Public Class AcSales
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs when SimpleButton1 is clicked. Every early exit must roll back the transaction begun
    ''' below before closing the connection. The normal path commits, reports, closes the connection
    ''' and then clicks ToolStripSplitButton1.
    ''' </summary>
    Private Sub ButtonSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click

        ' Any runtime error from here on jumps to label 10, where the transaction is rolled back.
        ' This includes a failed CDec on an empty or non-numeric text box or grid cell.
        On Error GoTo 10

        ' Holds the TransID returned by each transdata insert, so after the loop it is the ID of
        ' the last saved row, which transdatasub stores as its transid. If the grid has no rows it
        ' stays 0.
        Dim vslno As Integer = 0

        ' The connection string is read from the MyConnectionString key in the application
        ' settings.
        Dim my_connection As String = ConfigurationManager.AppSettings("MyConnectionString")
        Dim objcon As SqlConnection = New SqlConnection(my_connection)
        ' If Open throws, objTrans is still Nothing, so the error handler only disposes the
        ' connection.
        objcon.Open()

        Dim objcmd As SqlCommand = New SqlCommand()
        objcmd.Connection = objcon

        Dim objTrans As SqlClient.SqlTransaction

        ' Every command below reuses objcmd on this transaction, so the ledger flags, deletions
        ' and inserts commit or roll back as one unit.
        objTrans = objcon.BeginTransaction
        objcmd.Transaction = objTrans

        ' A blank ComboBoxEdit5 is filled with "Sales" before saving.
        If ComboBoxEdit5.Text = "" Then
            ComboBoxEdit5.Text = "Sales"
        End If

        ' A new entry takes its number from LoadSalesNo and shows it in Label3. Label3 is then the
        ' @entryrefno for every statement. When modifying, Label3 keeps the loaded entry's number
        ' so the deletes below find the stored rows.
        If Not (Modkey) Then
            SalesEntryRefNo = LoadSalesNo()
            Label3.Text = SalesEntryRefNo
        End If

        ' DirectEntry false sends control to the inventory message below. The transaction is still
        ' committed, but nothing has been written.
        If DirectEntry = True Then
            If Not (Modkey) Then
                ' A new voucher needs the RSave right and an edit needs RModify. Both checks run
                ' after BeginTransaction, so each refusal rolls back before closing.
                If GeneralSetting.HaveRight(Me.Name, "RSave") = False Then
                    MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
                    objTrans.Rollback()
                    objcon.Close()
                    objcon.Dispose()
                    Exit Sub
                End If

                Dim i1 As Integer
                ' Only even grid indexes are saved, and slno is set to the index itself. For
                ' example, a grid of 5 rows writes rows 0, 2 and 4 with slno 0, 2 and 4.
                For i1 = 0 To DataGridView1.RowCount - 1
                    If i1 Mod 2 = 0 Then


                        With DataGridView1
                            objcmd.Parameters.Clear()
                            ' Cell values are trimmed before being passed as parameters. Appending
                            ' "" to the tax type turns an empty (Nothing) cell into an empty
                            ' string.
                            objcmd.Parameters.AddWithValue("@drcr", Trim(.Item("DrCrcol", i1).Value))
                            objcmd.Parameters.AddWithValue("@ledgername", Trim(.Item("detailscol", i1).Value))
                            objcmd.Parameters.AddWithValue("@narration", Trim(TextEdit4.Text))
                            objcmd.Parameters.AddWithValue("@taxtype", .Item("taxtypecol", i1).Value & "")
                            objcmd.Parameters.AddWithValue("@vouchername", ComboBoxEdit7.Text)
                            objcmd.Parameters.AddWithValue("@refno", Trim(TextEdit14.Text))
                            objcmd.Parameters.AddWithValue("@entryrefno", Label3.Text)
                            objcmd.Parameters.AddWithValue("@ledgerid", .Item("ledgeridcol", i1).Value)
                            ' Text values go in as parameters, while the date, amounts, company,
                            ' year, slno and tax percentage are joined into the SQL text. Amounts
                            ' pass through CDec and then InvariantCulture, so a value parsed as
                            ' 1250.5 is written with a dot as "1250.5" whatever the user's decimal
                            ' separator. The date is written as MM/dd/yyyy. OUTPUT
                            ' INSERTED.TransID makes the insert return the new row's ID.
                            objcmd.CommandText = ("INSERT INTO [dbo].[transdata] ([entryrefno], [date], [DrCr], [ledgername], [debit], [credit], [ledgerid],   [compid], [entrydirectly], [year], [slno], [narration], [taxtype], [taxper], [vouchertype], [vouchername], [refno], [isselected], [selid], [selvtype], [partamt]) OUTPUT INSERTED.TransID VALUES(@entryrefno, '" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "', @drcr, @ledgername, " & CDec(.Item("debitcol", i1).Value).ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " & CDec(.Item("creditcol", i1).Value).ToString(System.Globalization.CultureInfo.InvariantCulture) & ", @ledgerid, " & GeneralSetting.MyCompanyID & ", 'True', '" & CompSetModule.CurAcYear & "', " & i1 & ", @narration, @taxtype, " & CDec(.Item("taxpercol", i1).Value).ToString(System.Globalization.CultureInfo.InvariantCulture) & ", 'Sales', @vouchername, @refno, 'False', '0', '', '0');")
                            ' ExecuteScalar returns the TransID as an Object, which is converted
                            ' to Integer on assignment. Each iteration overwrites the previous
                            ' value.
                            vslno = objcmd.ExecuteScalar

                            ' objcmd is reused, so its parameters are cleared before each
                            ' statement; otherwise the previous statement's parameters would be
                            ' sent again.
                            objcmd.Parameters.Clear()
                            objcmd.Parameters.AddWithValue("@ledgerid", .Item("ledgeridcol", i1).Value)
                            ' Marks this row's ledger as modified in its yearly record for the
                            ' current company and accounting year.
                            objcmd.CommandText = "UPDATE ledgermastyear SET ismodified='True' WHERE ledgerid=@ledgerid and compid=" & GeneralSetting.MyCompanyID & " and year='" & CompSetModule.CurAcYear & "'"
                            objcmd.ExecuteNonQuery()
                        End With
                    End If
                Next
                ' SalesTax decides which tax detail is stored. Any value other than "Service Tax"
                ' or "Excise" writes no transdatasub row.
                If SalesTax = "Service Tax" Then

                    objcmd.Parameters.Clear()
                    objcmd.Parameters.AddWithValue("@vouchername", ComboBoxEdit7.Text)
                    objcmd.Parameters.AddWithValue("@entryrefno", Label3.Text)
                    ' Service Tax row. Abatement %/amount, expense, assessable value, tax %/amount
                    ' and the total come from TextEdit5–7, Label5–7 and Label10. The two cess
                    ' percentages and amounts come from TextEdit8–9 and Label8–9. The bed/aed
                    ' fields are empty and their percentages and amounts are zero.
                    objcmd.CommandText = ("INSERT INTO [dbo].[transdatasub] ([transid], [entryrefno],  [compid], [year], [abateper], [abateamt], [expense], [assessvalue], [stper], [stamt], [tottaxamt], [bed], [aed], [bedper], [aedper], [bedamt], [aedamt], [educessper], [shecessper], [educessamt], [shecessamt], [vouchertype], [vouchername]) VALUES(" & vslno & ", @entryrefno, " & GeneralSetting.MyCompanyID & ", '" & CompSetModule.CurAcYear & "', " & CDec(TextEdit5.Text).ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " & CDec(Label5.Text).ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " & CDec(TextEdit6.Text).ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " & CDec(Label6.Text).ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " & CDec(TextEdit7.Text).ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " & CDec(Label7.Text).ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " & CDec(Label10.Text).ToString(System.Globalization.CultureInfo.InvariantCulture) & ", '', '', '0.00', '0.00', '0.00', '0.00', " & CDec(TextEdit8.Text).ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " & CDec(TextEdit9.Text).ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " & CDec(Label8.Text).ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " & CDec(Label9.Text).ToString(System.Globalization.CultureInfo.InvariantCulture) & ", 'Sales', @vouchername);")
                    objcmd.ExecuteNonQuery()
                ElseIf SalesTax = "Excise" Then

                    ' bed and aed are the texts chosen in ComboBoxEdit2 and ComboBoxEdit3, passed
                    ' as parameters.
                    objcmd.Parameters.Clear()
                    objcmd.Parameters.AddWithValue("@bed", ComboBoxEdit2.Text)
                    objcmd.Parameters.AddWithValue("@aed", ComboBoxEdit3.Text)
                    objcmd.Parameters.AddWithValue("@vouchername", ComboBoxEdit7.Text)
                    objcmd.Parameters.AddWithValue("@entryrefno", Label3.Text)
                    ' Excise row. Abatement, expense and service tax fields are zero, assessable
                    ' value is Label14 and the total is Label13. The bed/aed percentages and
                    ' amounts come from TextEdit13, TextEdit12, Label15 and Label16. The cess
                    ' percentages and amounts come from TextEdit11, TextEdit10, Label17 and
                    ' Label18.
                    objcmd.CommandText = ("INSERT INTO [dbo].[transdatasub] ([transid], [entryrefno],  [compid], [year], [abateper], [abateamt], [expense], [assessvalue], [stper], [stamt], [tottaxamt], [bed], [aed], [bedper], [aedper], [bedamt], [aedamt], [educessper], [shecessper], [educessamt], [shecessamt], [vouchertype], [vouchername]) VALUES(" & vslno & ", @entryrefno, " & GeneralSetting.MyCompanyID & ", '" & CompSetModule.CurAcYear & "', '0.00', '0.00', '0.00', " & CDec(Label14.Text).ToString(System.Globalization.CultureInfo.InvariantCulture) & ", '0.00', '0.00', " & CDec(Label13.Text).ToString(System.Globalization.CultureInfo.InvariantCulture) & ", @bed, @aed, " & CDec(TextEdit13.Text).ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " & CDec(TextEdit12.Text).ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " & CDec(Label15.Text).ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " & CDec(Label16.Text).ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " & CDec(TextEdit11.Text).ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " & CDec(TextEdit10.Text).ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " & CDec(Label17.Text).ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " & CDec(Label18.Text).ToString(System.Globalization.CultureInfo.InvariantCulture) & ", 'Sales', @vouchername);")
                    objcmd.ExecuteNonQuery()

                End If

                ' LastDate receives the voucher date while the transaction is still open, before
                ' the commit.
                LastDate(DateEdit1.DateTime)
            Else

                If GeneralSetting.HaveRight(Me.Name, "RModify") = False Then
                    MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
                    objTrans.Rollback()
                    objcon.Close()
                    objcon.Dispose()
                    Exit Sub
                End If

                ' Flags the ledgers of the stored direct sales rows before they are deleted. This
                ' must run before the transdata delete, because the join needs those rows to still
                ' exist.
                objcmd.Parameters.Clear()
                objcmd.Parameters.AddWithValue("@entryrefno", Label3.Text)
                objcmd.CommandText = ("Update LedgerMastYear SET IsModified = 'True' FROM LedgerMastYear INNER JOIN TransData ON LedgerMastYear.LedgerID = TransData.LedgerID WHERE transdata.ledgerid=ledgermastyear.ledgerid and (TransData.VoucherType = 'Sales') AND (TransData.EntryRefno = @entryrefno) AND (TransData.EntryDirectly = 'True') and TransData.CompID =" & GeneralSetting.MyCompanyID & " AND (TransData.Year ='" & CompSetModule.CurAcYear & "')")
                objcmd.ExecuteNonQuery()

                objcmd.Parameters.Clear()
                objcmd.Parameters.AddWithValue("@vouchername", ComboBoxEdit7.Text)
                objcmd.Parameters.AddWithValue("@entryrefno", Label3.Text)
                ' Detail rows are deleted before their transdata rows. Matching uses the current
                ' ComboBoxEdit7 text, so rows stored under a different voucher name are left in
                ' place.
                objcmd.CommandText = ("DELETE from transdatasub WHERE entryrefno=@entryrefno and vouchertype='Sales' and vouchername=@vouchername and compid=" & GeneralSetting.MyCompanyID & " and year='" & CompSetModule.CurAcYear & "'")
                objcmd.ExecuteNonQuery()

                objcmd.Parameters.Clear()
                objcmd.Parameters.AddWithValue("@vouchername", ComboBoxEdit7.Text)
                objcmd.Parameters.AddWithValue("@entryrefno", Label3.Text)
                ' Only rows with entrydirectly 'True' for this entry, company and year are
                ' removed; the grid rows are then inserted afresh.
                objcmd.CommandText = ("DELETE from transdata WHERE vouchername=@vouchername and entrydirectly='True' and entryrefno=@entryrefno and vouchertype='Sales' and compid=" & GeneralSetting.MyCompanyID & " and year='" & CompSetModule.CurAcYear & "'")
                objcmd.ExecuteNonQuery()

                Dim i1 As Integer
                ' Rewrites the grid exactly as for a new voucher, with the same even-index rule
                ' and slno taken from the index.
                For i1 = 0 To DataGridView1.RowCount - 1
                    If i1 Mod 2 = 0 Then


                        With DataGridView1
                            objcmd.Parameters.Clear()
                            objcmd.Parameters.AddWithValue("@drcr", Trim(.Item("DrCrcol", i1).Value))
                            objcmd.Parameters.AddWithValue("@ledgername", Trim(.Item("detailscol", i1).Value))
                            objcmd.Parameters.AddWithValue("@narration", Trim(TextEdit4.Text))
                            objcmd.Parameters.AddWithValue("@taxtype", .Item("taxtypecol", i1).Value & "")
                            objcmd.Parameters.AddWithValue("@vouchername", ComboBoxEdit7.Text)
                            objcmd.Parameters.AddWithValue("@refno", Trim(TextEdit14.Text))
                            objcmd.Parameters.AddWithValue("@entryrefno", Label3.Text)
                            objcmd.Parameters.AddWithValue("@ledgerid", .Item("ledgeridcol", i1).Value)
                            objcmd.CommandText = ("INSERT INTO [dbo].[transdata] ([entryrefno], [date], [DrCr], [ledgername], [debit], [credit], [ledgerid],   [compid], [entrydirectly], [year], [slno], [narration], [taxtype], [taxper], [vouchertype], [vouchername], [refno], [isselected], [selid], [selvtype], [partamt]) OUTPUT INSERTED.TransID VALUES(@entryrefno, '" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "', @drcr, @ledgername, " & CDec(.Item("debitcol", i1).Value).ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " & CDec(.Item("creditcol", i1).Value).ToString(System.Globalization.CultureInfo.InvariantCulture) & ", @ledgerid, " & GeneralSetting.MyCompanyID & ", 'True', '" & CompSetModule.CurAcYear & "', " & i1 & ", @narration, @taxtype, " & CDec(.Item("taxpercol", i1).Value).ToString(System.Globalization.CultureInfo.InvariantCulture) & ", 'Sales', @vouchername, @refno, 'False', '0', '', '0');")
                            ' New TransIDs are issued here, so the detail row written next links
                            ' to the freshly inserted last row, not a deleted one.
                            vslno = objcmd.ExecuteScalar

                            objcmd.Parameters.Clear()
                            objcmd.Parameters.AddWithValue("@ledgerid", .Item("ledgeridcol", i1).Value)
                            objcmd.CommandText = "UPDATE ledgermastyear SET ismodified='True' WHERE ledgerid=@ledgerid and compid=" & GeneralSetting.MyCompanyID & " and year='" & CompSetModule.CurAcYear & "'"
                            objcmd.ExecuteNonQuery()

                        End With
                    End If
                Next
                ' The same tax branch as for a new voucher, now writing the detail row that
                ' replaces the one deleted above.
                If SalesTax = "Service Tax" Then

                    objcmd.Parameters.Clear()
                    objcmd.Parameters.AddWithValue("@vouchername", ComboBoxEdit7.Text)
                    objcmd.Parameters.AddWithValue("@entryrefno", Label3.Text)
                    objcmd.CommandText = ("INSERT INTO [dbo].[transdatasub] ([transid], [entryrefno],  [compid], [year], [abateper], [abateamt], [expense], [assessvalue], [stper], [stamt], [tottaxamt], [bed], [aed], [bedper], [aedper], [bedamt], [aedamt], [educessper], [shecessper], [educessamt], [shecessamt], [vouchertype], [vouchername]) VALUES(" & vslno & ", @entryrefno, " & GeneralSetting.MyCompanyID & ", '" & CompSetModule.CurAcYear & "', " & CDec(TextEdit5.Text).ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " & CDec(Label5.Text).ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " & CDec(TextEdit6.Text).ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " & CDec(Label6.Text).ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " & CDec(TextEdit7.Text).ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " & CDec(Label7.Text).ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " & CDec(Label10.Text).ToString(System.Globalization.CultureInfo.InvariantCulture) & ", '', '', '0.00', '0.00', '0.00', '0.00', " & CDec(TextEdit8.Text).ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " & CDec(TextEdit9.Text).ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " & CDec(Label8.Text).ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " & CDec(Label9.Text).ToString(System.Globalization.CultureInfo.InvariantCulture) & ", 'Sales', @vouchername);")
                    objcmd.ExecuteNonQuery()
                ElseIf SalesTax = "Excise" Then

                    objcmd.Parameters.Clear()
                    objcmd.Parameters.AddWithValue("@bed", ComboBoxEdit2.Text)
                    objcmd.Parameters.AddWithValue("@aed", ComboBoxEdit3.Text)
                    objcmd.Parameters.AddWithValue("@vouchername", ComboBoxEdit7.Text)
                    objcmd.Parameters.AddWithValue("@entryrefno", Label3.Text)
                    objcmd.CommandText = ("INSERT INTO [dbo].[transdatasub] ([transid], [entryrefno],  [compid], [year], [abateper], [abateamt], [expense], [assessvalue], [stper], [stamt], [tottaxamt], [bed], [aed], [bedper], [aedper], [bedamt], [aedamt], [educessper], [shecessper], [educessamt], [shecessamt], [vouchertype], [vouchername]) VALUES(" & vslno & ", @entryrefno, " & GeneralSetting.MyCompanyID & ", '" & CompSetModule.CurAcYear & "', '0.00', '0.00', '0.00', " & CDec(Label14.Text).ToString(System.Globalization.CultureInfo.InvariantCulture) & ", '0.00', '0.00', " & CDec(Label13.Text).ToString(System.Globalization.CultureInfo.InvariantCulture) & ", @bed, @aed, " & CDec(TextEdit13.Text).ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " & CDec(TextEdit12.Text).ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " & CDec(Label15.Text).ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " & CDec(Label16.Text).ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " & CDec(TextEdit11.Text).ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " & CDec(TextEdit10.Text).ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " & CDec(Label17.Text).ToString(System.Globalization.CultureInfo.InvariantCulture) & ", " & CDec(Label18.Text).ToString(System.Globalization.CultureInfo.InvariantCulture) & ", 'Sales', @vouchername);")
                    objcmd.ExecuteNonQuery()

                End If

                ' The voucher date is again passed to LastDate inside the transaction.
                LastDate(DateEdit1.DateTime)
            End If
        Else

            ' Inventory-made entries are only reported, in the status bar and a message box, and
            ' Timer1 is started.
            ToolStripStatusLabel1.Text = "THIS SALES ENTRY MADE BY INVENTORY SECTION..! NOT ABLE TO MODIFY DIRECTLY FROM HERE...!!"
            Timer1.Enabled = True
            MessageBox.Show("THIS SALES ENTRY MADE BY INVENTORY SECTION..! NOT ABLE TO MODIFY DIRECTLY FROM HERE...!!", "NOT ABLE TO DELETE..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

        ' All three branches reach this commit. For an inventory entry it commits an empty
        ' transaction.
        objTrans.Commit()
        ' The success message is shown only when rows were actually written.
        If DirectEntry = True Then MsgBox("Saved Successfully..!!")
        objTrans = Nothing

        objcmd = Nothing

        objcon.Close()
        objcon.Dispose()
        ' Runs ToolStripSplitButton1's click handler only after a successful commit and after the
        ' connection is closed.
        ToolStripSplitButton1.PerformClick()
        ' Leaves before the error label so a successful save never falls into the rollback code.
        Exit Sub
10:     If objTrans IsNot Nothing Then objTrans.Rollback()
        If objcon IsNot Nothing Then objcon.Dispose()
        ' Shows the VB error number and description. The error is not raised again, so the form
        ' stays open for another try.
        MsgBox(Err.Number & " - " & Err.Description)
    End Sub
End Class
