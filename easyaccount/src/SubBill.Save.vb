' Posts a job-work bill entered on the form to the database, all on one connection inside one
' SqlTransaction. The header goes to subbillmain, item grid rows to subbilldetail, add/less grid
' rows to subbillsub, and the balancing journal lines to transdata. The form-level flag modkey
' picks the path: 1 inserts a new bill under fresh bill and journal numbers, and 2 rewrites an
' existing bill by deleting its detail and journal rows and inserting them again under the same
' numbers. Every ledger that gets a journal line is flagged in ledgermastyear. All SQL is built as
' literal text, with SqlText quoting each string value.
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports System.Configuration
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Runtime.InteropServices
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors

Partial Public Class SubBill
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Turns a value into text for embedding between single quotes in the SQL built below. Nothing
    ''' and DBNull give an empty string, and every single quote is doubled so the literal does not
    ''' end early, e.g. Men's Wear becomes Men''s Wear.
    ''' </summary>
    Private Function SqlText(ByVal value As Object) As String
        ' This check comes first so CStr never sees DBNull, which it cannot convert. A null grid
        ' cell or reader field is stored as an empty string instead.
        If value Is Nothing OrElse IsDBNull(value) Then Return ""
        Return Replace(CStr(value), "'", "''")
    End Function

    ''' <summary>
    ''' Save handler. It checks the required ledgers, opens a connection and transaction, and runs
    ''' either the insert path (modkey 1) or the modify path (modkey 2). It then commits, shows the
    ''' success message and clicks ToolStripButton1. Any runtime error, including a failed CDec or
    ''' CLng on form or grid text, jumps to L0 and rolls back.
    ''' </summary>
    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        ' Unstructured error handling covers the whole routine. L0 relies on SQLTransaction being
        ' Nothing whenever there is no open transaction.
        On Error GoTo L0

        ' Ledger checks run before any connection is opened, so an early exit has nothing to roll
        ' back. The cash ledger is only required for a Cash Bill. The wages ledger is required for
        ' every bill because its debit line is always posted.
        If ComboBoxEdit9.Text = "Cash Bill" Then
            If Not IsCashLedgerFound() Then
                MsgBox("Cash Ledger Not Found..! Please Create NEW CASH LEDGER in Accounts>Ledger Master..!!", MsgBoxStyle.Critical, "NOT ABLE TO SAVE..!!")
                Exit Sub
            End If
        End If
        If Not IsJobWorkOutwardLedgerFound() Then
            MsgBox("WAGES LEDGER Not Found..! Please Create NEW WAGES LEDGER in Accounts>Ledger Master..!!", MsgBoxStyle.Critical, "NOT ABLE TO SAVE..!!")
            Exit Sub
        End If

        Dim MyConnectionstring As String
        Dim l As Integer
        Dim VchType As String = ""
        Dim f As Integer

        Dim cramt As Decimal
        Dim dbamt As Decimal
        l = 0
        Dim k As Integer = 0
        ' f is the journal number shared by every transdata line written on the insert path. It is
        ' also stored in subbillmain.transrefno, which ties the bill to its voucher. The modify
        ' path uses TransRefNumber instead and never reads f.
        f = LoadJournalNo()
        Dim matter As String
        ' Narration text written on every journal line of this bill, built from the bill number
        ' typed in TextEdit26.
        matter = "As Per Job Work Bill No :" & Trim(TextEdit26.Text)

        MyConnectionstring = ConfigurationManager.AppSettings("MyConnectionString")
        Dim Connection As New SqlConnection(MyConnectionstring)
        Dim Command As New SqlCommand
        Connection.Open()
        Command.Connection = Connection

        Dim SQLTransaction As SqlTransaction
        ' Everything run through Command below joins this transaction, so the header, details,
        ' journal lines and flag updates are kept or dropped together.
        SQLTransaction = Connection.BeginTransaction()
        Command.Transaction = SQLTransaction

        ' A new bill takes its number from NextOrderNo and shows it in Label3. Every later
        ' statement reads the number back with CLng(Label3.Text), so the label must hold a whole
        ' number.
        If modkey = 1 Then
            SubBillNumber = NextOrderNo()
            Label3.Text = SubBillNumber
        End If

        If modkey = 1 Then
            ' The rights check comes after the transaction has started, so a refusal rolls it back
            ' and closes the connection before returning. Nothing has been written through Command
            ' by then.
            If Not HaveRight(Me.Name, "RSave") Then
                SQLTransaction.Rollback()
                Connection.Close()
                Connection.Dispose()
                MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
                Exit Sub
            End If
            ' Credit side of the voucher, slno 0. A Cash Bill credits the cash ledger, and a
            ' Credit Bill credits the contractor's ledger (LedgerID, named from TextEdit2); both
            ' use the bill amount in Label1. For any other ComboBoxEdit9 text no credit line is
            ' written and l stays 0.
            If ComboBoxEdit9.Text = "Cash Bill" Then
                Command.CommandText = "INSERT INTO [dbo].[transdata] ([entryrefno], [date], [DrCr], [ledgername], [debit], [credit], [ledgerid], [compid], [entrydirectly], [year], [slno], [narration], [taxtype], [taxper], [vouchertype], [vouchername], [refno], [isselected], [selid], [selvtype], [partamt]) OUTPUT INSERTED.TransID VALUES(" & f & ", '" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "', 'Cr', '" & SqlText(CashLedgerName) & "', '0', " & CDec(Label1.Text) & ", " & CashLedgerID & ", " & MyCompanyID & ", 'False', '" & CurAcYear & "', '0', '" & SqlText(matter) & "', '', '0', 'Job Work', '" & SqlText(ComboBoxEdit11.Text) & "', '" & SqlText(Trim(TextEdit26.Text)) & "', 'False', '0', '', '0');"
                ' OUTPUT INSERTED.TransID makes ExecuteScalar return the new row's id. It is kept
                ' in l and saved as subbillmain.transid just below, so this line must run before
                ' the header insert.
                l = Command.ExecuteScalar
                ' Marks the ledger's yearly record as modified for this company and year. The same
                ' update follows each journal line posted to a ledger.
                Command.CommandText = "UPDATE ledgermastyear SET ismodified='True' WHERE ledgerid=" & CashLedgerID & " and compid=" & MyCompanyID & " and year='" & CurAcYear & "'"
                Command.ExecuteNonQuery()
            ElseIf ComboBoxEdit9.Text = "Credit Bill" Then
                Command.CommandText = "INSERT INTO [dbo].[transdata] ([entryrefno], [date], [DrCr], [ledgername], [debit], [credit], [ledgerid], [compid], [entrydirectly], [year], [slno], [narration], [taxtype], [taxper], [vouchertype], [vouchername], [refno], [isselected], [selid], [selvtype], [partamt]) OUTPUT INSERTED.TransID VALUES(" & f & ", '" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "', 'Cr', '" & SqlText(Trim(TextEdit2.Text)) & "', '0', " & CDec(Label1.Text) & ", " & LedgerID & ", " & MyCompanyID & ", 'False', '" & CurAcYear & "', '0', '" & SqlText(matter) & "', '', '0', 'Job Work', '" & SqlText(ComboBoxEdit11.Text) & "', '" & SqlText(Trim(TextEdit26.Text)) & "', 'False', '0', '', '0');"
                l = Command.ExecuteScalar
                Command.CommandText = "UPDATE ledgermastyear SET ismodified='True' WHERE ledgerid=" & LedgerID & " and compid=" & MyCompanyID & " and year='" & CurAcYear & "'"
                Command.ExecuteNonQuery()
            End If
            ' Header row. It stores the bill number from Label3, the party and address fields,
            ' subtotal (Label2), bill amount (Label1) and round-off (TextEdit17). It also stores
            ' the chosen challan numbers and ids (CheckedComboBoxEdit2 text and Tag), the credit
            ' line's TransID l and the journal number f. Payment fields start unpaid: ispaid
            ' False, paymentid 0, ispartamt False.
            Command.CommandText = "INSERT INTO [dbo].[subbillmain] ([subbillrefno], [subbillrefdate], [contractorid], [ledgerid], [contractorname], [street], [area], [place], [pincode], [subbillno], [subbilldate], [vouchername], [jobworkledger], [jobworkledgerid], [creditcash], [billtype], [dcnos], [dcnosid], [dcdate], [subtotal], [billamount], [roff],[transportname], [vehicleno], [receiptno], [freight], [packingdetails], [compid], [year],[transid], [transrefno], [ispaid], [paymentrefno], [paymentid], [cashledgerid], [cashledgername], [ispartamt], [partamt]) OUTPUT INSERTED.subbillid VALUES(" & CLng(Label3.Text) & ", '" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "', " & ContractorID & ", " & LedgerID & ", '" & SqlText(Trim(TextEdit2.Text)) & "', '" & SqlText(Trim(TextEdit3.Text)) & "', '" & SqlText(Trim(TextEdit4.Text)) & "', '" & SqlText(Trim(TextEdit5.Text)) & "', '" & SqlText(Trim(TextEdit6.Text)) & "', '" & SqlText(Trim(TextEdit26.Text)) & "', '" & Format(DateEdit2.DateTime, "MM/dd/yyyy") & "', '" & SqlText(ComboBoxEdit11.Text) & "', '" & SqlText(ComboBoxEdit8.Text) & "', " & WagesLedgerID & ", '" & SqlText(ComboBoxEdit9.Text) & "', '" & SqlText(ComboBoxEdit10.Text) & "', '" & SqlText(Trim(CheckedComboBoxEdit2.Text)) & "', '" & SqlText(CheckedComboBoxEdit2.Tag) & "', '" & SqlText(Trim(TextEdit13.Text)) & "', " & CDec(Label2.Text) & ", " & CDec(Label1.Text) & ", " & CDec(TextEdit17.Text) & ", '" & SqlText(Trim(TextEdit8.Text)) & "', '" & SqlText(Trim(TextEdit9.Text)) & "',  '" & SqlText(Trim(TextEdit7.Text)) & "', '" & SqlText(ComboBoxEdit7.Text) & "', '" & SqlText(Trim(TextEdit1.Text)) & "', " & MyCompanyID & ", '" & CurAcYear & "', " & l & ", " & f & ", 'False', '0', '0', " & CashLedgerID & ", '" & SqlText(CashLedgerName) & "', 'False', '0');"
            ' The new subbillid is needed by every subbilldetail, subbillsub and SubinDCMain
            ' statement that follows, so the header insert must precede them.
            SubBillID = Command.ExecuteScalar
            ' Debit side, slno 1: the wages ledger is debited with subtotal plus round-off.
            ' Because + binds tighter than &, the two values are added as numbers before being
            ' concatenated. For example, subtotal 1000.00 and round-off -0.40 give a debit of
            ' 999.60.
            Command.CommandText = "INSERT INTO [dbo].[transdata] ([entryrefno], [date], [DrCr], [ledgername], [debit], [credit], [ledgerid], [compid], [entrydirectly], [year], [slno], [narration], [taxtype], [taxper], [vouchertype], [vouchername], [refno], [isselected], [selid], [selvtype], [partamt]) VALUES(" & f & ", '" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "', 'Dr', '" & SqlText(ComboBoxEdit8.Text) & "', " & CDec(Label2.Text) + CDec(TextEdit17.Text) & ", '0', " & WagesLedgerID & ", " & MyCompanyID & ", 'False', '" & CurAcYear & "', '1', '" & SqlText(matter) & "', '', '0', 'Job Work', '" & SqlText(ComboBoxEdit11.Text) & "', '" & SqlText(Trim(TextEdit26.Text)) & "', 'False', '0', '', '0');"
            Command.ExecuteNonQuery()
            Command.CommandText = "UPDATE ledgermastyear SET ismodified='True' WHERE ledgerid=" & WagesLedgerID & " and compid=" & MyCompanyID & " and year='" & CurAcYear & "'"
            Command.ExecuteNonQuery()


            ' k is an Integer, so every grid row is saved. Detail slno numbers from 1.
            For k = 0 To DataGridView1.RowCount - 1
                With DataGridView1
                    ' One subbilldetail row per item grid row, with slno k+1. Quantity, price,
                    ' amount, unit count and VAT percent go through CDec, item id through CLng,
                    ' decimal places and godown id through CInt, and the description flag through
                    ' CBool. An empty or non-numeric cell therefore raises an error and the whole
                    ' save rolls back.
                    Command.CommandText = "INSERT INTO [dbo].[subbilldetail] ([subbillid], [subbillrefno], [year], [compid], [contractorid], [ledgerid], [slno], [itemcode], [itemname], [qty], [qtyunit], [price], [priceunit], [amount], [itemid], [mainunit], [innerunit], [unittype], [decplace], [unitnos], [purper], [dutytype], [vatper], [subbillno], [description], [isdescselected], [godid], [godname]) VALUES(" & SubBillID & ", " & CLng(Label3.Text) & ", '" & CurAcYear & "', " & MyCompanyID & ", " & ContractorID & ", " & LedgerID & ", " & k + 1 & " , '" & SqlText(Trim(.Item("itemcodecol", k).Value)) & "', '" & SqlText(Trim(.Item("itemnamecol", k).Value)) & "', " & CDec(.Item("qtycol", k).Value) & ", '" & SqlText(Trim(.Item("qtyunitcol", k).Value)) & "', " & CDec(.Item("pricecol", k).Value) _
    & ", '" & SqlText(Trim(.Item("priceunitcol", k).Value)) & "',  " & CDec(.Item("amountcol", k).Value) & ",  " & CLng(.Item("itemidcol", k).Value) & ", '" & SqlText(Trim(.Item("mainunitcol", k).Value)) & "', '" & SqlText(Trim(.Item("innerunitcol", k).Value)) & "', '" & SqlText(Trim(.Item("unittypecol", k).Value)) & "', " & CInt(.Item("decplacecol", k).Value) & ", " & CDec(.Item("unitnoscol", k).Value) & ", '" & SqlText(Trim(.Item("purpercol", k).Value)) & "', '" & SqlText(.Item("dutytypecol", k).Value) & "', " & CDec(.Item("vatpercol", k).Value) & ", '" & SqlText(Trim(TextEdit26.Text)) & "', '" & SqlText(CStr(.Item("descriptioncol", k).Value)) & "', '" & CBool(.Item("isdescselectedcol", k).Value) & "', " & CInt(.Item("godidcol", k).Value) & ", '" & SqlText(CStr(.Item("godnamecol", k).Value)) & "');"
                    Command.ExecuteNonQuery()

                    ' This runs only for a Direct Bill with UseSalesDescFrPurchase on. The row's
                    ' description is marked as used for that item in purbilldetail,
                    ' salesreturndetail, subindcsub and the Direct Bill rows of SubBillDetail. The
                    ' matching itemmastersub row, whose boxno equals the description, is marked as
                    ' sent.
                    If ComboBoxEdit10.Text = "Direct Bill" AndAlso UseSalesDescFrPurchase = True Then
                        Command.CommandText = "UPDATE purbilldetail SET IsDescSelected='True' WHERE compid=" & MyCompanyID & " and itemid=" & CLng(.Item("itemidcol", k).Value) & " and description='" & SqlText(CStr(.Item("descriptioncol", k).Value)) & "'"
                        Command.ExecuteNonQuery()
                        Command.CommandText = "UPDATE itemmastersub SET IsSent='True' WHERE compid=" & MyCompanyID & " and itemid=" & CLng(.Item("itemidcol", k).Value) & " and boxno='" & SqlText(CStr(.Item("descriptioncol", k).Value)) & "'"
                        Command.ExecuteNonQuery()
                        Command.CommandText = "UPDATE salesreturndetail SET IsDescSelected='True' WHERE compid=" & MyCompanyID & " and itemid=" & CLng(.Item("itemidcol", k).Value) & " and description='" & SqlText(CStr(.Item("descriptioncol", k).Value)) & "'"
                        Command.ExecuteNonQuery()
                        '*********************************  Updating Sent ***************************************
                        Command.CommandText = "UPDATE subindcsub SET IsDescSelected='True' WHERE itemid=" & CLng(.Item("itemidcol", k).Value) & " and description='" & SqlText(CStr(.Item("descriptioncol", k).Value)) & "' and compid=" & MyCompanyID
                        Command.ExecuteNonQuery()
                        ' The join limits the flag to detail rows whose bill is a Direct Bill.
                        ' Because it runs in the same transaction, it also reaches the detail row
                        ' just inserted above.
                        Command.CommandText = "UPDATE SubBillDetail SET IsDescSelected = 'True' FROM SubBillMain INNER JOIN SubBillDetail ON SubBillMain.SubBillID = SubBillDetail.SubBillID WHERE SubBillDetail.ItemID =" & CLng(.Item("itemidcol", k).Value) & " AND (SubBillDetail.CompID =" & MyCompanyID & ") AND (SubBillDetail.Description = '" & SqlText(CStr(.Item("descriptioncol", k).Value)) & "') AND (SubBillMain.BillType = 'Direct Bill')"
                        Command.ExecuteNonQuery()
                    End If


                End With
            Next k

            ' Add/less rows become extra journal lines numbered from slno 2 upward. They are also
            ' stored in subbillsub, numbered from 1.
            If DataGridView2.RowCount > 0 Then
                For k = 0 To DataGridView2.RowCount - 1
                    With DataGridView2
                        ' An "Add" row posts a Dr line with its amount in the debit column, since
                        ' cramt is written into debit. Any other value posts a Cr line with the
                        ' amount in the credit column. For example, Add 50 gives debit 50, credit
                        ' 0, and Less 20 gives debit 0, credit 20.
                        If .Item("addlesscol", k).Value = "Add" Then
                            VchType = "Dr"
                            cramt = .Item("amountcol1", k).Value
                            dbamt = 0.0
                        Else
                            VchType = "Cr"
                            dbamt = .Item("amountcol1", k).Value
                            cramt = 0.0
                        End If
                        ' The ledger name comes from the row's details cell and the ledger id from
                        ' ledgeridcol1, and tax type and percent are copied onto the journal line.
                        ' l is overwritten with each row's TransID, but the header already holds
                        ' the credit line's id.
                        Command.CommandText = "INSERT INTO [dbo].[transdata] ([entryrefno], [date], [DrCr], [ledgername], [debit], [credit], [ledgerid], [compid], [entrydirectly], [year], [slno], [narration], [taxtype], [taxper], [vouchertype], [vouchername], [refno], [isselected], [selid], [selvtype], [partamt]) OUTPUT INSERTED.TransID VALUES(" & f & ", '" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "', '" & VchType & "', '" & SqlText(.Item("detailscol", k).Value) & "', " & cramt & ", " & dbamt & ", " & CLng(.Item("ledgeridcol1", k).Value) & ", " & MyCompanyID & ", 'False', '" & CurAcYear & "', " & k + 2 & ", '" & SqlText(matter) & "', '" & SqlText(.Item("taxtypecol", k).Value) & "', " & CDec(.Item("taxpercol", k).Value) & ", 'Job Work', '" & SqlText(ComboBoxEdit11.Text) & "', '" & SqlText(Trim(TextEdit26.Text)) & "', 'False', '0', '', '0');"
                        l = Command.ExecuteScalar
                        Command.CommandText = "UPDATE ledgermastyear SET ismodified='True' WHERE ledgerid=" & CLng(.Item("ledgeridcol1", k).Value) & " and compid=" & MyCompanyID & " and year='" & CurAcYear & "'"
                        Command.ExecuteNonQuery()
                        ' Copy of the add/less row kept with the bill. The amount is stored
                        ' unsigned, and the Add/Less word records the direction.
                        Command.CommandText = "INSERT INTO [dbo].[subbillsub] ([subbillid], [subbillrefno], [contractorid], [ledgerid], [ledgername], [addless], [amount], [taxtype], [taxper], [compid], [year], [slno]) VALUES(" & SubBillID & ", " & CLng(Label3.Text) & ", " & ContractorID & ", " & CLng(.Item("ledgeridcol1", k).Value) & ", '" & SqlText(Trim(.Item("detailscol", k).Value)) & "', '" & SqlText(Trim(.Item("addlesscol", k).Value)) & "', " & CDec(.Item("amountcol1", k).Value) & ", '" & SqlText(.Item("taxtypecol", k).Value) & "', " & CDec(.Item("taxpercol", k).Value) & ", " & MyCompanyID & ",  '" & CurAcYear & "', " & k + 1 & ");"
                        Command.ExecuteNonQuery()
                    End With
                Next k
            End If
            ' For a DC Bill with challans chosen, each checked item in CheckedComboBoxEdit2 marks
            ' its SubinDCMain row as billed and links it to this bill. Only the insert path does
            ' this.
            If ComboBoxEdit10.Text = "DC Bill" AndAlso Not CheckedComboBoxEdit2.Text = "" Then
                For k = 0 To CheckedComboBoxEdit2.Properties.Items.Count - 1
                    If CheckedComboBoxEdit2.Properties.Items.Item(k).CheckState = CheckState.Checked Then
                        ' Each list item wraps a LedList whose ItemData is matched as the
                        ' challan's subdcid and whose Name is matched as its dcrefno. Both, plus
                        ' contractor and company, must match.
                        Dim MyItem As LedList = CType(CheckedComboBoxEdit2.Properties.Items.Item(k), DevExpress.XtraEditors.Controls.ListBoxItem).Value
                        ' isbilled='False' in the filter means a challan already billed to another
                        ' bill is left untouched. Zero rows updated is not treated as an error.
                        Command.CommandText = "Update SubinDCMain SET Isbilled = 'True', BillID=" & SubBillID & " WHERE isbilled='False' and contractorid=" & ContractorID & " and compid=" & MyCompanyID & " and subdcid=" & MyItem.ItemData & " and dcrefno='" & SqlText(MyItem.Name) & "'"
                        Command.ExecuteNonQuery()
                    End If
                Next k
            End If
            ' Passes the entry date to CurBalance.LastDate, after formatting it with CSDateFormat
            ' and converting it back to a Date.
            CurBalance.LastDate(CDate(Format(DateEdit1.DateTime, CSDateFormat)))

        ElseIf modkey = 2 Then
            ' Edit path, with the same rights pattern as the insert path but using RModify. The
            ' bill keeps its subbillid, its number from Label3 and its journal number
            ' TransRefNumber. Old details and journal lines are removed and rewritten from the
            ' form.
            If Not HaveRight(Me.Name, "RModify") Then
                SQLTransaction.Rollback()
                Connection.Close()
                Connection.Dispose()
                MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
                Exit Sub
            End If
            ' Before the old detail rows are deleted, their descriptions are read back so the
            ' flags set when they were saved can be cleared. After the deletion they could no
            ' longer be found.
            If UseSalesDescFrPurchase AndAlso UseSalesDescFrPurchase = True Then
                Dim MyConnectionstring1 As String
                MyConnectionstring1 = ConfigurationManager.AppSettings("MyConnectionString")
                Using conn As New SqlConnection(MyConnectionstring1)
                    conn.Open()

                    Dim reader As SqlDataReader
                    ' The read uses its own connection outside the transaction. The clearing
                    ' updates still go through Command inside the transaction.
                    Dim sqlcmd As New SqlCommand("SELECT description, itemid FROM subbilldetail WHERE subbillid=" & SubBillID & " and subbillrefno=" & CLng(Label3.Text) & " and compid=" & MyCompanyID & " and year='" & CurAcYear & "'", conn)
                    reader = sqlcmd.ExecuteReader(CommandBehavior.CloseConnection)
                    With reader
                        If .HasRows = True Then
                            While .Read
                                ' Reverse of the Direct Bill marking on the insert path. Each old
                                ' description is set back to not selected in the same tables, and
                                ' its itemmastersub row to not sent, so the re-insert below can
                                ' mark the current set.
                                Command.CommandText = "UPDATE purbilldetail SET IsDescSelected='False' WHERE itemid=" & reader.Item("itemid") & " and description='" & SqlText(reader.Item("description")) & "' and compid=" & MyCompanyID
                                Command.ExecuteNonQuery()
                                Command.CommandText = "UPDATE itemmastersub SET IsSent='False' WHERE compid=" & MyCompanyID & " and itemid=" & reader.Item("itemid") & " and boxno='" & SqlText(reader.Item("description")) & "'"
                                Command.ExecuteNonQuery()
                                Command.CommandText = "UPDATE salesreturndetail SET IsDescSelected='False' WHERE itemid=" & reader.Item("itemid") & " and description='" & SqlText(reader.Item("description")) & "' and compid=" & MyCompanyID
                                Command.ExecuteNonQuery()
                                '*********************************  Updating Sent ***************************************
                                Command.CommandText = "UPDATE subindcsub SET IsDescSelected='False' WHERE itemid=" & reader.Item("itemid") & " and description='" & SqlText(reader.Item("description")) & "' and compid=" & MyCompanyID
                                Command.ExecuteNonQuery()
                                Command.CommandText = "UPDATE SubBillDetail SET IsDescSelected = 'False' FROM SubBillMain INNER JOIN SubBillDetail ON SubBillMain.SubBillID = SubBillDetail.SubBillID WHERE SubBillDetail.ItemID =" & reader.Item("itemid") & " AND (SubBillDetail.CompID =" & MyCompanyID & ") AND (SubBillDetail.Description = '" & SqlText(reader.Item("description")) & "') AND (SubBillMain.BillType = 'Direct Bill')"
                                Command.ExecuteNonQuery()
                            End While
                        End If
                    End With
                End Using
            End If
            'Start:-----------------------Delete Details-----------------------
            Command.CommandText = "DELETE from subbilldetail WHERE subbillid=" & SubBillID & " and subbillrefno=" & CLng(Label3.Text) & " and compid=" & MyCompanyID & " and year='" & CurAcYear & "'"
            Command.ExecuteNonQuery()
            Command.CommandText = "DELETE from subbillsub WHERE subbillid=" & SubBillID & " and subbillrefno=" & CLng(Label3.Text) & " and compid=" & MyCompanyID & " and year='" & CurAcYear & "'"
            Command.ExecuteNonQuery()

            'End:-----------------------Delete Details-----------------------
            '-------------------------Updating Ledgers for Entry Updating--------------------
            Command.CommandText = "Update LedgerMastYear SET IsModified = 'True' FROM LedgerMastYear INNER JOIN TransData ON LedgerMastYear.LedgerID = TransData.LedgerID WHERE transdata.ledgerid=ledgermastyear.ledgerid and (TransData.VoucherType = 'Job Work') AND (TransData.EntryRefno = " & TransRefNumber & ") AND (TransData.EntryDirectly = 'False') and TransData.CompID =" & MyCompanyID & " AND (TransData.Year ='" & CurAcYear & "')"
            Command.ExecuteNonQuery()

            ' Removes the bill's earlier journal lines. The entrydirectly='False' and voucher
            ' type/name conditions keep direct entries and other vouchers that share the number
            ' out of the delete.
            Command.CommandText = "DELETE from transdata WHERE entrydirectly='False' and entryrefno=" & TransRefNumber & " and vouchertype='Job Work' and vouchername='" & SqlText(ComboBoxEdit11.Text) & "' and compid=" & MyCompanyID & " and year='" & CurAcYear & "'"
            Command.ExecuteNonQuery()

            ' The credit line is rebuilt as on the insert path but under TransRefNumber, so the
            ' voucher keeps its number. l again receives its TransID for the header update below.
            If ComboBoxEdit9.Text = "Cash Bill" Then
                Command.CommandText = "INSERT INTO [dbo].[transdata] ([entryrefno], [date], [DrCr], [ledgername], [debit], [credit], [ledgerid],  [compid], [entrydirectly], [year], [slno], [narration], [taxtype], [taxper], [vouchertype], [vouchername], [refno], [isselected], [selid], [selvtype], [partamt]) OUTPUT INSERTED.TransID VALUES(" & TransRefNumber & ", '" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "', 'Cr', '" & SqlText(CashLedgerName) & "', '0', " & CDec(Label1.Text) & ", " & CashLedgerID & ", " & MyCompanyID & ", 'False', '" & CurAcYear & "', '0', '" & SqlText(matter) & "', '', '0', 'Job Work', '" & SqlText(ComboBoxEdit11.Text) & "', '" & SqlText(Trim(TextEdit26.Text)) & "', 'False', '0', '', '0');"
                l = Command.ExecuteScalar
                Command.CommandText = "UPDATE ledgermastyear SET ismodified='True' WHERE ledgerid=" & CashLedgerID & " and compid=" & MyCompanyID & " and year='" & CurAcYear & "'"
                Command.ExecuteNonQuery()
            ElseIf ComboBoxEdit9.Text = "Credit Bill" Then
                Command.CommandText = "INSERT INTO [dbo].[transdata] ([entryrefno], [date], [DrCr], [ledgername], [debit], [credit], [ledgerid],  [compid], [entrydirectly], [year], [slno], [narration], [taxtype], [taxper], [vouchertype], [vouchername], [refno], [isselected], [selid], [selvtype], [partamt]) OUTPUT INSERTED.TransID VALUES(" & TransRefNumber & ", '" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "', 'Cr', '" & SqlText(Trim(TextEdit2.Text)) & "', '0', " & CDec(Label1.Text) & ", " & LedgerID & ", " & MyCompanyID & ", 'False', '" & CurAcYear & "', '0', '" & SqlText(matter) & "', '', '0', 'Job Work', '" & SqlText(ComboBoxEdit11.Text) & "', '" & SqlText(Trim(TextEdit26.Text)) & "', 'False', '0', '', '0');"
                l = Command.ExecuteScalar
                Command.CommandText = "UPDATE ledgermastyear SET ismodified='True' WHERE ledgerid=" & LedgerID & " and compid=" & MyCompanyID & " and year='" & CurAcYear & "'"
                Command.ExecuteNonQuery()
            End If

            ' Rewrites the header fields from the form, including the new transid l, while bill
            ' number, company and year stay as keys in the WHERE clause. The dcnos, dcnosid,
            ' payment and cash-ledger columns are not touched here.
            Command.CommandText = "UPDATE subbillmain SET subbillrefdate='" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "', contractorname='" & SqlText(Trim(TextEdit2.Text)) & "', street='" & SqlText(Trim(TextEdit3.Text)) & "', area='" & SqlText(Trim(TextEdit4.Text)) & "', place='" & SqlText(Trim(TextEdit5.Text)) & "', pincode='" & SqlText(Trim(TextEdit6.Text)) & "', ledgerid=" & LedgerID & ", contractorid=" & ContractorID & ", subbillno='" & SqlText(Trim(TextEdit26.Text)) & "', subbilldate='" & Format(DateEdit2.DateTime, "MM/dd/yyyy") & "', jobworkledger='" & SqlText(ComboBoxEdit8.Text) & "', jobworkledgerid=" & WagesLedgerID & ", creditcash='" & SqlText(ComboBoxEdit9.Text) & "', billtype='" & SqlText(ComboBoxEdit10.Text) & "', dcdate='" & SqlText(Trim(TextEdit13.Text)) & "', subtotal=" & CDec(Label2.Text) & ", roff=" & CDec(TextEdit17.Text) & ", billamount=" & CDec(Label1.Text) & ", transportname='" & SqlText(Trim(TextEdit8.Text)) & "', vehicleno='" & SqlText(Trim(TextEdit9.Text)) & "', receiptno='" & SqlText(Trim(TextEdit7.Text)) & "', freight='" & SqlText(ComboBoxEdit7.Text) & "', packingdetails='" & SqlText(Trim(TextEdit1.Text)) & "', transid=" & l & ", transrefno=" & TransRefNumber & " WHERE subbillid=" & SubBillID & " and subbillrefno=" & CLng(Label3.Text) & " and compid=" & MyCompanyID & " and year='" & CurAcYear & "'"
            Command.ExecuteNonQuery()

            'For wages 
            Command.CommandText = "INSERT INTO [dbo].[transdata] ([entryrefno], [date], [DrCr], [ledgername], [debit], [credit], [ledgerid],  [compid], [entrydirectly], [year], [slno], [narration], [taxtype], [taxper], [Vouchertype], [vouchername], [refno], [isselected], [selid], [selvtype], [partamt]) VALUES(" & TransRefNumber & ", '" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "', 'Dr', '" & SqlText(ComboBoxEdit8.Text) & "', " & CDec(Label2.Text) + CDec(TextEdit17.Text) & ", '0', " & WagesLedgerID & ", " & MyCompanyID & ", 'False', '" & CurAcYear & "', '1', '" & SqlText(matter) & "', '', '0', 'Job Work', '" & SqlText(ComboBoxEdit11.Text) & "', '" & SqlText(Trim(TextEdit26.Text)) & "', 'False', '0', '', '0');"
            Command.ExecuteNonQuery()
            Command.CommandText = "UPDATE ledgermastyear SET ismodified='True' WHERE ledgerid=" & WagesLedgerID & " and compid=" & MyCompanyID & " and year='" & CurAcYear & "'"
            Command.ExecuteNonQuery()

            ' Item rows are re-inserted with slno from 1 and the same conversions as on the insert
            ' path. Bad cell text again rolls back the whole edit, including the deletes above.
            For k = 0 To DataGridView1.RowCount - 1
                With DataGridView1
                    Command.CommandText = "INSERT INTO [dbo].[subbilldetail] ([subbillid], [subbillrefno], [year], [compid], [contractorid], [ledgerid], [slno], [itemcode], [itemname], [qty], [qtyunit], [price], [priceunit], [amount], [itemid], [mainunit], [innerunit], [unittype], [decplace], [unitnos], [purper], [dutytype], [vatper], [subbillno], [description], [isdescselected], [godid], [godname]) VALUES(" & SubBillID & ", " & CLng(Label3.Text) & ", '" & CurAcYear & "', " & MyCompanyID & ", " & ContractorID & ", " & LedgerID & ", " & k + 1 & " , '" & SqlText(Trim(.Item("itemcodecol", k).Value)) & "', '" & SqlText(Trim(.Item("itemnamecol", k).Value)) & "', " & CDec(.Item("qtycol", k).Value) & ", '" & SqlText(Trim(.Item("qtyunitcol", k).Value)) & "', " & CDec(.Item("pricecol", k).Value) _
& ", '" & SqlText(Trim(.Item("priceunitcol", k).Value)) & "', " & CDec(.Item("amountcol", k).Value) & ",  " & CLng(.Item("itemidcol", k).Value) & ", '" & SqlText(Trim(.Item("mainunitcol", k).Value)) & "', '" & SqlText(Trim(.Item("innerunitcol", k).Value)) & "', '" & SqlText(Trim(.Item("unittypecol", k).Value)) & "', " & CInt(.Item("decplacecol", k).Value) & ", " & CDec(.Item("unitnoscol", k).Value) & ", '" & SqlText(Trim(.Item("purpercol", k).Value)) & "', '" & SqlText(.Item("dutytypecol", k).Value) & "', " & CDec(.Item("vatpercol", k).Value) & ", '" & SqlText(Trim(TextEdit26.Text)) & "', '" & SqlText(CStr(.Item("descriptioncol", k).Value)) & "', '" & CBool(.Item("isdescselectedcol", k).Value) & "', " & CInt(.Item("godidcol", k).Value) & ", '" & SqlText(CStr(.Item("godnamecol", k).Value)) & "');"
                    Command.ExecuteNonQuery()
                    ' On this path the Direct Bill marking runs for every Direct Bill, whatever
                    ' UseSalesDescFrPurchase holds.
                    If ComboBoxEdit10.Text = "Direct Bill" Then
                        Command.CommandText = "UPDATE purbilldetail SET IsDescSelected='True' WHERE compid=" & MyCompanyID & " and itemid=" & CLng(.Item("itemidcol", k).Value) & " and description='" & SqlText(CStr(.Item("descriptioncol", k).Value)) & "'"
                        Command.ExecuteNonQuery()
                        Command.CommandText = "UPDATE itemmastersub SET IsSent='True' WHERE compid=" & MyCompanyID & " and itemid=" & CLng(.Item("itemidcol", k).Value) & " and boxno='" & SqlText(CStr(.Item("descriptioncol", k).Value)) & "'"
                        Command.ExecuteNonQuery()
                        Command.CommandText = "UPDATE salesreturndetail SET IsDescSelected='True' WHERE compid=" & MyCompanyID & " and itemid=" & CLng(.Item("itemidcol", k).Value) & " and description='" & SqlText(CStr(.Item("descriptioncol", k).Value)) & "'"
                        Command.ExecuteNonQuery()
                        '*********************************  Updating Sent ***************************************
                        Command.CommandText = "UPDATE subindcsub SET IsDescSelected='True' WHERE itemid=" & CLng(.Item("itemidcol", k).Value) & " and description='" & SqlText(CStr(.Item("descriptioncol", k).Value)) & "' and compid=" & MyCompanyID
                        Command.ExecuteNonQuery()
                        Command.CommandText = "UPDATE SubBillDetail SET IsDescSelected = 'True' FROM SubBillMain INNER JOIN SubBillDetail ON SubBillMain.SubBillID = SubBillDetail.SubBillID WHERE SubBillDetail.ItemID =" & CLng(.Item("itemidcol", k).Value) & " AND (SubBillDetail.CompID =" & MyCompanyID & ") AND (SubBillDetail.Description = '" & SqlText(CStr(.Item("descriptioncol", k).Value)) & "') AND (SubBillMain.BillType = 'Direct Bill')"
                        Command.ExecuteNonQuery()
                    End If


                End With
            Next k

            ' Add/less rows are reposted as on the insert path: a Dr debit for Add and a Cr credit
            ' otherwise, with slno k+2 in transdata and k+1 in subbillsub.
            If DataGridView2.RowCount > 0 Then
                For k = 0 To DataGridView2.RowCount - 1
                    With DataGridView2
                        If .Item("addlesscol", k).Value = "Add" Then
                            VchType = "Dr"
                            cramt = .Item("amountcol1", k).Value
                            dbamt = 0.0
                        Else
                            VchType = "Cr"
                            dbamt = .Item("amountcol1", k).Value
                            cramt = 0.0
                        End If
                        Command.CommandText = "INSERT INTO [dbo].[transdata] ([entryrefno], [date], [DrCr], [ledgername], [debit], [credit], [ledgerid], [compid], [entrydirectly], [year], [slno], [narration], [taxtype], [taxper], [vouchertype], [vouchername], [refno], [isselected], [selid], [selvtype], [partamt]) OUTPUT INSERTED.TransID VALUES(" & TransRefNumber & ", '" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "', '" & VchType & "', '" & SqlText(.Item("detailscol", k).Value) & "', " & cramt & ", " & dbamt & ", " & CLng(.Item("ledgeridcol1", k).Value) & ", " & MyCompanyID & ", 'False', '" & CurAcYear & "', " & k + 2 & ", '" & SqlText(matter) & "', '" & SqlText(.Item("taxtypecol", k).Value) & "', " & CDec(.Item("taxpercol", k).Value) & ", 'Job Work', '" & SqlText(ComboBoxEdit11.Text) & "', '" & SqlText(Trim(TextEdit26.Text)) & "', 'False', '0', '', '0');"
                        l = Command.ExecuteScalar
                        Command.CommandText = "UPDATE ledgermastyear SET ismodified='True' WHERE ledgerid=" & CLng(.Item("ledgeridcol1", k).Value) & " and compid=" & MyCompanyID & " and year='" & CurAcYear & "'"
                        Command.ExecuteNonQuery()
                        Command.CommandText = "INSERT INTO [dbo].[subbillsub] ([subbillid], [subbillrefno], [contractorid], [ledgerid], [ledgername], [addless], [amount], [taxtype], [taxper], [compid], [year], [slno]) VALUES(" & SubBillID & ", " & CLng(Label3.Text) & ", " & ContractorID & ", " & CLng(.Item("ledgeridcol1", k).Value) & ", '" & SqlText(Trim(.Item("detailscol", k).Value)) & "', '" & SqlText(Trim(.Item("addlesscol", k).Value)) & "', " & CDec(.Item("amountcol1", k).Value) & ", '" & SqlText(.Item("taxtypecol", k).Value) & "', " & CDec(.Item("taxpercol", k).Value) & ", " & MyCompanyID & ",  '" & CurAcYear & "', " & k + 1 & ");"
                        Command.ExecuteNonQuery()

                    End With
                Next k
            End If
            ' Same CurBalance.LastDate call as after an insert.
            CurBalance.LastDate(CDate(Format(DateEdit1.DateTime, CSDateFormat)))


        End If
        ' Nothing above is kept until this commit. Both the insert and the edit path end here,
        ' and their success message is shown once it is done.
        SQLTransaction.Commit()
        ' Clearing the transaction after commit means a later error reaching L0 skips Rollback on
        ' a finished transaction.
        SQLTransaction = Nothing
        Command = Nothing
        Connection.Close()
        Connection.Dispose()
        ' Any modkey other than 1 or 2 commits an empty transaction and shows no message, yet
        ' still reaches the PerformClick below.
        If modkey = 1 OrElse modkey = 2 Then MsgBox("Saved Successfully..!!", MsgBoxStyle.OkOnly, Nothing)
        ' Raises ToolStripButton1's click only after a successful commit; the error path never
        ' reaches it.
        ToolStripButton1.PerformClick()
        Exit Sub
L0:
        ' SQLTransaction is Nothing if the failure came before BeginTransaction or after commit,
        ' so Rollback only runs on an open transaction. The connection is closed and disposed in
        ' every case.
        If SQLTransaction IsNot Nothing Then SQLTransaction.Rollback()
        If Connection IsNot Nothing Then
            Connection.Close()
            Connection.Dispose()
        End If
        ' Shows the VB error number and text. Statements run through Command have been undone by
        ' the rollback, but Label3 may already show a new bill number.
        MsgBox(Err.Number & " - " & Err.Description)
    End Sub


End Class
