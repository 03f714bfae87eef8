' Saves a job work bill from the form to SQL Server inside one SqlTransaction, so the bill header,
' its item and charge lines, the journal rows in transdata and the ledger modified flags are
' committed or rolled back together. A new bill (modkey 1) first inserts the debit row, then the
' header that records that row's TransID, then the wages credit, the items from DataGridView1, the
' add/less charges from DataGridView2, and finally links any checked delivery challans. An edit
' (modkey 2) deletes the old lines and journal rows, reposts them under the stored TransRefNumber
' and JobBillID, and updates the header in place. Both paths share one SqlCommand whose parameters
' are cleared before each statement, and both end with the same commit, cleanup and form refresh.
' An error after the opening checks goes to a single handler that rolls back and shows the error
' number.
Imports System.Data.SqlClient
Imports System.Data.SqlDataReader
Imports System.Configuration
Imports DevExpress.XtraEditors.Controls

Partial Public Class JobBill
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Saves the bill on the form in one transaction. A new bill (modkey 1) inserts the journal,
    ''' header, lines and charges. An edit (modkey 2) deletes the lines, charges and journal rows,
    ''' then writes them again from the form.
    ''' </summary>
    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        ' Any runtime error from here on jumps to ErrHandler. Only errors after BeginTransaction
        ' leave something to roll back.
        On Error GoTo ErrHandler
        '-----------Checking Cash Ledger----------

        If ComboBoxEdit9.Text = "Cash Bill" AndAlso IsCashLedgerFound() = False Then
            ' The cash ledger check applies only to Cash Bill. A Credit Bill posts its debit to
            ' the customer's LedgerID instead, so it skips this check.
            MsgBox("Cash Ledger Not Found..! Please Create NEW CASH LEDGER in Accounts>Ledger Master..!!", MsgBoxStyle.Critical, "NOT ABLE TO SAVE..!!")
            ' Exit Sub here returns before any connection or transaction exists, so there is
            ' nothing to close or roll back.
            Exit Sub
        End If
        ' The wages check runs for every bill type because both save paths post a credit to
        ' WagesLedgerID.
        If IsJobWorkInwardLedgerFound() = False Then
            MsgBox("WAGES LEDGER Not Found..! Please Create NEW WAGES LEDGER in Accounts>Ledger Master..!!", MsgBoxStyle.Critical, "NOT ABLE TO SAVE..!!")
            Exit Sub
        End If


        ' The connection, command and transaction are declared without values. ErrHandler tests
        ' the connection and transaction against Nothing, so an error before they are created
        ' skips the close and rollback.
        Dim myConnectionString As String
        Dim mySqlConnection As SqlConnection
        Dim mySqlCommand As SqlCommand
        Dim mySqlTransaction As SqlTransaction

        ' TransID holds the ID returned by the latest transdata insert that has OUTPUT
        ' INSERTED.TransID. The header insert and the edit's header update read it right after the
        ' debit row, so they store that row's ID.
        Dim TransID As Integer = 0


        ' narr is the narration shared by every journal row of this save. addedstring, catdebit
        ' and catcredit are set for each charge row to Dr or Cr and the matching amount, with the
        ' other side zero.
        Dim narr, addedstring As String
        Dim catdebit, catcredit As Decimal
        ' slnum is the loop index of the item loop, the charge loop and the challan loop. Each For
        ' resets it from 0.
        Dim slnum As Integer = 0


        ' LoadJournalNo is called before the connection opens, so the number is taken before this
        ' method's transaction exists.
        Dim EntNo As Integer
        ' One journal number is shared by every transdata row of a new bill and is saved as
        ' transrefno in the header. The edit branch posts and deletes its rows under
        ' TransRefNumber instead.
        EntNo = LoadJournalNo()

        ' narr is built here from whatever TextEdit26 already shows, which is the bill number the
        ' edit path keeps. The new-bill path rebuilds it after a fresh number is written into the
        ' box.
        narr = "As Per Job Work Bill No :" & Trim(TextEdit26.Text)
        ' addedstring starts empty and is assigned only inside the charge loops.
        addedstring = ""
        ''Open the Connection
        myConnectionString = ConfigurationManager.AppSettings("MyConnectionString")
        ' The connection string is read from the MyConnectionString app setting. The connection is
        ' assigned before Open runs, so if Open fails, ErrHandler still finds a non-Nothing
        ' connection and closes it.
        mySqlConnection = New SqlConnection(myConnectionString)
        mySqlConnection.Open()
        ''Create the Command Object
        mySqlCommand = New SqlCommand
        ' One SqlCommand is reused for every statement of the save, so each statement clears
        ' Parameters before adding its own.
        mySqlCommand.Connection = mySqlConnection
        ''Begin Transaction
        mySqlTransaction = mySqlConnection.BeginTransaction()
        ' SqlClient requires a command on a connection with a pending local transaction to carry
        ' that transaction. Attaching it once here covers every later statement, because the
        ' command object never changes.
        mySqlCommand.Transaction = mySqlTransaction


        ' modkey 1 is the new-bill path and 2 the edit path. Any other value runs neither branch
        ' and commits an empty transaction.
        If modkey = 1 Then
            ' The bill number is taken and written back into TextEdit26 before any insert, because
            ' every refno and JobBillRefNo value below is read from that box.
            JobBillNumber = NextOrderNo()
            TextEdit26.Text = JobBillNumber
            ' narr is rebuilt because the version built earlier still holds the box's text from
            ' before the new number was assigned.
            narr = "As Per Job Work Bill No :" & Trim(TextEdit26.Text)
        End If


        If modkey = 1 Then
            ' The rights check runs after BeginTransaction, so a refusal must roll back and close
            ' the connection itself. No statement has run yet, so the rollback undoes nothing.
            If GeneralSetting.HaveRight(Me.Name, "RSave") = False Then
                ' Exit Sub bypasses ErrHandler, which is why the rollback and disposal are written
                ' out here.
                mySqlTransaction.Rollback()
                mySqlConnection.Close()
                mySqlConnection.Dispose()
                MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
                Exit Sub
            End If

            ' If ComboBoxEdit9 holds neither "Cash Bill" nor "Credit Bill", no debit row is posted
            ' and the header gets TransID 0.
            If ComboBoxEdit9.Text = "Cash Bill" Then

                ' Clearing first keeps parameter names such as @ledgername and @refno from the
                ' previous statement from being sent again with this one.
                mySqlCommand.Parameters.Clear()
                ' The debit row uses Label1, the bill amount, as debit, with credit 0 and slno 0
                ' on the cash ledger. The date goes in as an MM/dd/yyyy literal. entrydirectly
                ' 'False' is the value that the edit path's delete and ledger-flag join filter on.
                mySqlCommand.CommandText = "INSERT INTO [dbo].[transdata] ([entryrefno], [date], [DrCr], [ledgername], [debit], [credit], [ledgerid], [compid], [entrydirectly], [year], [slno], [narration], [taxtype], [taxper], [vouchertype], [vouchername], [refno], [isselected], [selid], [selvtype], [partamt]) OUTPUT INSERTED.TransID VALUES(" & EntNo & ", '" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "', 'Dr', @ledgername, " & CDec(Label1.Text) & ", '0', " & CashLedgerID & ", " & GeneralSetting.MyCompanyID & ", 'False', '" & CurAcYear & "', " & "'0', @narration, '', '0', 'Job Work Inward', @vouchername, @refno, 'False', '0', '', '0');"
                ' & "" turns Nothing into an empty string, so the parameter is sent with a value.
                mySqlCommand.Parameters.AddWithValue("@ledgername", CashLedgerName & "")
                mySqlCommand.Parameters.AddWithValue("@narration", narr)
                mySqlCommand.Parameters.AddWithValue("@vouchername", ComboBoxEdit11.Text)
                mySqlCommand.Parameters.AddWithValue("@refno", Trim(TextEdit26.Text))
                ' ExecuteScalar returns the single OUTPUT INSERTED.TransID value as an Object,
                ' which is converted to Integer on assignment.
                TransID = mySqlCommand.ExecuteScalar

                ' Parameters are not cleared here. The insert's four parameters stay attached, but
                ' this UPDATE references none of them. It flags the cash ledger's row for this
                ' company and CurAcYear as modified.
                mySqlCommand.CommandText = "UPDATE ledgermastyear SET ismodified='True' WHERE ledgerid=" & CashLedgerID & " and compid=" & GeneralSetting.MyCompanyID & " and year='" & CurAcYear & "'"
                mySqlCommand.ExecuteNonQuery()
            ElseIf ComboBoxEdit9.Text = "Credit Bill" Then


                mySqlCommand.Parameters.Clear()
                ' Credit Bill debits the customer's ledger, LedgerID, with the same bill amount,
                ' and uses TextEdit2's customer name as ledgername.
                mySqlCommand.CommandText = "INSERT INTO [dbo].[transdata] ([entryrefno], [date], [DrCr], [ledgername], [debit], [credit], [ledgerid], [compid], [entrydirectly], [year], [slno], [narration], [taxtype], [taxper], [vouchertype], [vouchername], [refno], [isselected], [selid], [selvtype], [partamt]) OUTPUT INSERTED.TransID VALUES(" & EntNo & ", '" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "', 'Dr', @ledgername, " & CDec(Label1.Text) & ", '0', " & LedgerID & ", " & GeneralSetting.MyCompanyID & ", 'False', '" & CurAcYear & "', " & "'0', @narration, '', '0', 'Job Work Inward', @vouchername, @refno, 'False', '0', '', '0');"
                mySqlCommand.Parameters.AddWithValue("@ledgername", Trim(TextEdit2.Text))
                mySqlCommand.Parameters.AddWithValue("@narration", narr)
                mySqlCommand.Parameters.AddWithValue("@vouchername", ComboBoxEdit11.Text)
                mySqlCommand.Parameters.AddWithValue("@refno", Trim(TextEdit26.Text))
                TransID = mySqlCommand.ExecuteScalar

                ' The customer ledger's year row is flagged the same way as the cash ledger in the
                ' other branch.
                mySqlCommand.CommandText = "UPDATE ledgermastyear SET ismodified='True' WHERE ledgerid=" & LedgerID & " and compid=" & GeneralSetting.MyCompanyID & " and year='" & CurAcYear & "'"
                mySqlCommand.ExecuteNonQuery()


            End If

            mySqlCommand.Parameters.Clear()
            ' The header stores the debit row's TransID and stores EntNo as transrefno. Subtotal
            ' comes from Label2, bill amount from Label1 and round-off from TextEdit17.
            ' CashLedgerID and CashLedgerName are stored whatever the bill type. IsPaymentRecd
            ' starts False, and the receipt, return and part-amount columns start at 0.
            mySqlCommand.CommandText = "INSERT INTO [dbo].[JobBillMain] ([JobBillRefNo], [Jobbillrefdate], [CustomerID], [ledgerid], [CustomerName], [street], [area], [place], [pincode], [vouchername], [jobworkledger], [jobworkledgerid], [creditcash], [billtype], [dcnos], [dcnosid], [dcdate], [subtotal], [billamount], [roff],[transportname], [vehicleno], [receiptno], [freight], [packingdetails], [compid], [year],[transid], [transrefno], [cashledgerid], [cashledgername], [IsPaymentRecd], [ReceiptRefno], [ReceiptID], [BillReturnAmt], [IsPartAmt], [PartAmt]) OUTPUT INSERTED.JobBillID VALUES(@jobbillrefno, '" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "', " & CustomerID & ", " & LedgerID & ", @customername, @street, @area, @place, @pincode, @vouchername, @jobworkledger, " & WagesLedgerID & ", @creditcash, @billtype, @dcnos, @dcnosid, @dcdate, " & CDec(Label2.Text) & ", " & CDec(Label1.Text) & ", " & CDec(TextEdit17.Text) & ", @transportname, @vehicleno,  @receiptno, @freight, @packingdetails, " & GeneralSetting.MyCompanyID & ", '" & CurAcYear & "', " & TransID & ", " & EntNo & ", " & CashLedgerID & ", @cashledgername, 'False', '0', '0', '0', 'False', '0' );"
            ' The untrimmed TextEdit26 text goes to JobBillRefNo here, in the detail and sub rows,
            ' and in the edit path's WHERE clauses. The transdata refno uses the trimmed text
            ' instead.
            mySqlCommand.Parameters.AddWithValue("@jobbillrefno", TextEdit26.Text)
            mySqlCommand.Parameters.AddWithValue("@customername", Trim(TextEdit2.Text))
            mySqlCommand.Parameters.AddWithValue("@street", Trim(TextEdit3.Text))
            mySqlCommand.Parameters.AddWithValue("@area", Trim(TextEdit4.Text))
            mySqlCommand.Parameters.AddWithValue("@place", Trim(TextEdit5.Text))
            mySqlCommand.Parameters.AddWithValue("@pincode", Trim(TextEdit6.Text))
            mySqlCommand.Parameters.AddWithValue("@vouchername", ComboBoxEdit11.Text)
            mySqlCommand.Parameters.AddWithValue("@jobworkledger", ComboBoxEdit8.Text)
            mySqlCommand.Parameters.AddWithValue("@creditcash", ComboBoxEdit9.Text)
            mySqlCommand.Parameters.AddWithValue("@billtype", ComboBoxEdit10.Text)
            ' dcnos holds the checked challan text as the combo shows it, and dcnosid holds the
            ' string kept in the combo's Tag.
            mySqlCommand.Parameters.AddWithValue("@dcnos", Trim(CheckedComboBoxEdit2.Text))
            ' Convert.ToString gives an empty string when Tag is Nothing.
            mySqlCommand.Parameters.AddWithValue("@dcnosid", Convert.ToString(CheckedComboBoxEdit2.Tag))
            mySqlCommand.Parameters.AddWithValue("@dcdate", Trim(TextEdit13.Text))
            mySqlCommand.Parameters.AddWithValue("@transportname", Trim(TextEdit8.Text))
            mySqlCommand.Parameters.AddWithValue("@vehicleno", Trim(TextEdit9.Text))
            mySqlCommand.Parameters.AddWithValue("@receiptno", Trim(TextEdit7.Text))
            mySqlCommand.Parameters.AddWithValue("@freight", ComboBoxEdit7.Text)
            mySqlCommand.Parameters.AddWithValue("@packingdetails", Trim(TextEdit1.Text))
            mySqlCommand.Parameters.AddWithValue("@cashledgername", CashLedgerName & "")
            ' TransID still holds the debit row's ID here. The add/less loop below overwrites
            ' TransID with each charge row's ID, so the header has to be inserted before that
            ' loop.
            JobBillID = mySqlCommand.ExecuteScalar

            mySqlCommand.Parameters.Clear()
            ' The wages credit is subtotal plus round-off: Label2 1000.00 and TextEdit17 0.50 give
            ' 1000.50. With the charge rows below, the entry balances only when Label1 equals
            ' subtotal + round-off + adds − lesses. For example, 1000.50 + 50 freight added − 20
            ' discount = 1030.50.
            mySqlCommand.CommandText = "INSERT INTO [dbo].[transdata] ([entryrefno], [date], [DrCr], [ledgername], [debit], [credit], [ledgerid], [compid], [entrydirectly], [year], [slno], [narration], [taxtype], [taxper], [vouchertype], [vouchername], [refno], [isselected], [selid], [selvtype], [partamt]) VALUES(" & EntNo & ", '" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "', 'Cr', @ledgername, '0', " & CDec(CDec(Label2.Text) + CDec(TextEdit17.Text)) & ", " & WagesLedgerID & ", " & GeneralSetting.MyCompanyID & ", 'False', '" & CurAcYear & "', '1', @narration, '', '0', 'Job Work Inward', @vouchername, @refno, 'False', '0', '', '0');"
            ' ledgername comes from ComboBoxEdit8's text and ledgerid from WagesLedgerID. This row
            ' has slno 1 and no OUTPUT clause, so TransID still holds the debit row's ID.
            mySqlCommand.Parameters.AddWithValue("@ledgername", ComboBoxEdit8.Text)
            mySqlCommand.Parameters.AddWithValue("@narration", narr)
            mySqlCommand.Parameters.AddWithValue("@vouchername", ComboBoxEdit11.Text)
            mySqlCommand.Parameters.AddWithValue("@refno", Trim(TextEdit26.Text))
            mySqlCommand.ExecuteNonQuery()

            ' This UPDATE flags the wages ledger's year row. The parameters left over from the
            ' insert are ignored by this statement.
            mySqlCommand.CommandText = "UPDATE ledgermastyear SET ismodified='True' WHERE ledgerid=" & WagesLedgerID & " and compid=" & GeneralSetting.MyCompanyID & " and year='" & CurAcYear & "'"
            mySqlCommand.ExecuteNonQuery()

            With DataGridView1
                ' slnum is an Integer, so this loop writes every item row.
                For slnum = 0 To DataGridView1.RowCount - 1 Step 1

                    ' Each item row goes to JobBillDetail with slno slnum + 1, so grid row 0
                    ' becomes slno 1. qty, price, amount and vatper go through CDec, and godid
                    ' through CInt. A Nothing cell converts to 0, while a DBNull or non-numeric
                    ' cell raises an error that rolls back the whole save.
                    mySqlCommand.Parameters.Clear()
                    ' JobBillID comes from the header insert in the new-bill path. isdescselected
                    ' is written as the text True or False.
                    mySqlCommand.CommandText = "INSERT INTO [dbo].[JobBillDetail] ([JobBillID], [JobBillRefNo], [year], [compid], [CustomerID], [ledgerid], [slno], [itemcode], [itemname], [qty], [qtyunit], [price], [priceunit], [amount], [itemid], [mainunit], [innerunit], [unittype], [decplace], [unitnos], [purper], [dutytype], [vatper], [description], [isdescselected], [godid], [godname]) VALUES(" & JobBillID & ", @jobbillrefno, '" & CurAcYear & "', " & GeneralSetting.MyCompanyID & ", " & CustomerID & ", " & LedgerID & ", " & slnum + 1 & " , @itemcode, @itemname, " & CDec(.Item("qtycol", slnum).Value) & ", @qtyunit, " & CDec(.Item("pricecol", slnum).Value) & ", @priceunit,  " & CDec(.Item("amountcol", slnum).Value) & ",  @itemid, @mainunit, @innerunit, @unittype, @decplace, @unitnos, @purper, @dutytype, " & CDec(.Item("vatpercol", slnum).Value) & ", @description, '" & CBool(.Item("isdescselectedcol", slnum).Value) & "', " & CInt(.Item("godidcol", slnum).Value) & ", @godname);"
                    mySqlCommand.Parameters.AddWithValue("@jobbillrefno", TextEdit26.Text)
                    ' Trim of a Nothing cell gives an empty string, so itemcode, itemname, the
                    ' unit columns and purper are never sent as Nothing.
                    mySqlCommand.Parameters.AddWithValue("@itemcode", Trim(.Item("itemcodecol", slnum).Value))
                    mySqlCommand.Parameters.AddWithValue("@itemname", Trim(.Item("itemnamecol", slnum).Value))
                    mySqlCommand.Parameters.AddWithValue("@qtyunit", Trim(.Item("qtyunitcol", slnum).Value))
                    mySqlCommand.Parameters.AddWithValue("@priceunit", Trim(.Item("priceunitcol", slnum).Value))
                    ' itemid, decplace and unitnos pass the raw cell value, so AddWithValue infers
                    ' their SQL types from whatever the grid holds.
                    mySqlCommand.Parameters.AddWithValue("@itemid", .Item("itemidcol", slnum).Value)
                    mySqlCommand.Parameters.AddWithValue("@mainunit", Trim(.Item("mainunitcol", slnum).Value))
                    mySqlCommand.Parameters.AddWithValue("@innerunit", Trim(.Item("innerunitcol", slnum).Value))
                    mySqlCommand.Parameters.AddWithValue("@unittype", Trim(.Item("unittypecol", slnum).Value))
                    mySqlCommand.Parameters.AddWithValue("@decplace", .Item("decplacecol", slnum).Value)
                    mySqlCommand.Parameters.AddWithValue("@unitnos", .Item("unitnoscol", slnum).Value)
                    mySqlCommand.Parameters.AddWithValue("@purper", Trim(.Item("purpercol", slnum).Value))
                    mySqlCommand.Parameters.AddWithValue("@dutytype", Convert.ToString(.Item("dutytypecol", slnum).Value))
                    ' CStr leaves a Nothing cell as Nothing, unlike the Trim and Convert.ToString
                    ' calls above, which give an empty string. description and godname are also
                    ' sent untrimmed.
                    mySqlCommand.Parameters.AddWithValue("@description", CStr(.Item("descriptioncol", slnum).Value))
                    mySqlCommand.Parameters.AddWithValue("@godname", CStr(.Item("godnamecol", slnum).Value))
                    mySqlCommand.ExecuteNonQuery()

                Next
            End With

            ' With zero rows this guard skips the loop.
            If DataGridView2.RowCount > 0 Then
                With DataGridView2
                    For slnum = 0 To DataGridView2.RowCount - 1 Step 1

                        ' Rows marked Less are posted as debits. Every other value, not only
                        ' "Add", is posted as a credit.
                        If .Item("addlesscol", slnum).Value = "Less" Then
                            ' For a Less row of 20.00, DrCr becomes Dr with debit 20.00 and credit
                            ' 0.
                            addedstring = "Dr"
                            catdebit = CDec(.Item("amountcol1", slnum).Value)
                            catcredit = 0
                        Else
                            ' For an Add row of 50.00, DrCr becomes Cr with credit 50.00 and debit
                            ' 0.
                            addedstring = "Cr"
                            catcredit = CDec(.Item("amountcol1", slnum).Value)
                            catdebit = 0
                        End If

                        mySqlCommand.Parameters.Clear()
                        ' Journal serial numbers run as follows: 0 is the cash or customer debit,
                        ' 1 the wages credit, and charge rows follow from 2, so grid row 0 gets
                        ' slno 2. JobBillSub below numbers the same rows from 1.
                        mySqlCommand.CommandText = "INSERT INTO [dbo].[transdata] ([entryrefno], [date], [DrCr], [ledgername], [debit], [credit], [ledgerid], [compid], [entrydirectly], [year], [slno], [narration], [taxtype], [taxper], [vouchertype], [vouchername], [refno], [isselected], [selid], [selvtype], [partamt]) OUTPUT INSERTED.TransID VALUES(" & EntNo & ", '" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "', '" & addedstring & "', @ledgername, " & catdebit & ", " & catcredit & ", @ledgerid, " & GeneralSetting.MyCompanyID & ", 'False', '" & CurAcYear & "', " & slnum + 2 & ", @narration, @taxtype, " & CDec(.Item("taxpercol", slnum).Value) & ", 'Job Work Inward', @vouchername, @refno, 'False', '0', '', '0');"
                        ' The journal row takes the charge name untrimmed through
                        ' Convert.ToString, while JobBillSub gets the trimmed name. The ledger id
                        ' is the raw cell value, and taxper is converted with CDec in the SQL
                        ' text.
                        mySqlCommand.Parameters.AddWithValue("@ledgername", Convert.ToString(.Item("detailscol", slnum).Value))
                        mySqlCommand.Parameters.AddWithValue("@ledgerid", .Item("ledgeridcol1", slnum).Value)
                        mySqlCommand.Parameters.AddWithValue("@narration", narr)
                        mySqlCommand.Parameters.AddWithValue("@taxtype", Convert.ToString(.Item("taxtypecol", slnum).Value))
                        mySqlCommand.Parameters.AddWithValue("@vouchername", ComboBoxEdit11.Text)
                        mySqlCommand.Parameters.AddWithValue("@refno", Trim(TextEdit26.Text))
                        TransID = mySqlCommand.ExecuteScalar

                        mySqlCommand.Parameters.Clear()
                        ' Unlike the other ledger flags, this one binds the grid row's ledger id
                        ' as a parameter instead of building it into the text.
                        mySqlCommand.CommandText = "UPDATE ledgermastyear SET ismodified='True' WHERE ledgerid=@ledgerid and compid=" & GeneralSetting.MyCompanyID & " and year='" & CurAcYear & "'"
                        mySqlCommand.Parameters.AddWithValue("@ledgerid", .Item("ledgeridcol1", slnum).Value)
                        mySqlCommand.ExecuteNonQuery()

                        mySqlCommand.Parameters.Clear()
                        ' JobBillSub keeps the amount unsigned for both Add and Less rows, so the
                        ' direction is held only in the addless column.
                        mySqlCommand.CommandText = "INSERT INTO [dbo].[JobBillSub] ([JobBillID], [JobBillRefNo], [CustomerID], [ledgerid], [ledgername], [addless], [amount], [taxtype], [taxper], [compid], [year], [slno]) VALUES(" & JobBillID & ", @jobbillrefno, " & CustomerID & ", @ledgerid, @ledgername, @addless, " & CDec(.Item("amountcol1", slnum).Value) & ", @taxtype, @taxper, " & GeneralSetting.MyCompanyID & ",  '" & CurAcYear & "', " & slnum + 1 & ");"
                        mySqlCommand.Parameters.AddWithValue("@jobbillrefno", TextEdit26.Text)
                        mySqlCommand.Parameters.AddWithValue("@ledgerid", .Item("ledgeridcol1", slnum).Value)
                        mySqlCommand.Parameters.AddWithValue("@ledgername", Trim(.Item("detailscol", slnum).Value))
                        mySqlCommand.Parameters.AddWithValue("@addless", Trim(.Item("addlesscol", slnum).Value))
                        mySqlCommand.Parameters.AddWithValue("@taxtype", Convert.ToString(.Item("taxtypecol", slnum).Value))
                        ' taxper is bound as the raw cell value here, whereas the journal row
                        ' above used CDec of the same cell.
                        mySqlCommand.Parameters.AddWithValue("@taxper", .Item("taxpercol", slnum).Value)
                        mySqlCommand.ExecuteNonQuery()

                    Next
                End With
            End If

            ' Challans are marked billed only when a new bill is saved. The edit branch leaves
            ' challan status as it is.
            If ComboBoxEdit10.Text = "DC Bill" Then
                ' Empty text means no challan is checked, so the loop is skipped.
                If CheckedComboBoxEdit2.Text <> "" Then
                    ' Every item of CheckedComboBoxEdit2 is visited, but only items whose state is
                    ' Checked are used. Unchecked and indeterminate items are skipped.
                    For slnum = 0 To CheckedComboBoxEdit2.Properties.Items.Count - 1 Step 1
                        If CheckedComboBoxEdit2.Properties.Items.Item(slnum).CheckState = CheckState.Checked Then
                            ' Each checked item's Value is cast to LedList. ItemData supplies the
                            ' challan ID and Name the challan reference. A Value of any other type
                            ' raises an error and rolls back the save.
                            Dim ls As LedList = CheckedComboBoxEdit2.Properties.Items.Item(slnum).Value
                            mySqlCommand.Parameters.Clear()
                            ' isbilled='False' keeps a challan that is already billed from being
                            ' taken over by this bill. Customer, company, challan ID and reference
                            ' must all match; otherwise no row changes and no error is raised.
                            mySqlCommand.CommandText = "Update joboutDCMain SET Isbilled = 'True', BillID=" & JobBillID & " WHERE isbilled='False' and CustomerID=" & CustomerID & " and compid=" & GeneralSetting.MyCompanyID & " and jobdcid=" & ls.ItemData & " and dcrefno=@dcrefno"
                            mySqlCommand.Parameters.AddWithValue("@dcrefno", ls.Name & "")
                            mySqlCommand.ExecuteNonQuery()
                        End If
                    Next
                End If
            End If

            ' LastDate receives the bill date formatted with CSDateFormat rather than the
            ' MM/dd/yyyy used in the SQL. It is called before the commit.
            Call CurBalance.LastDate(Format(DateEdit1.DateTime, CSDateFormat))

        ElseIf modkey = 2 Then
            ' The edit path checks the RModify right instead of RSave, with the same rollback and
            ' close before leaving.
            If GeneralSetting.HaveRight(Me.Name, "RModify") = False Then
                mySqlTransaction.Rollback()
                mySqlConnection.Close()
                mySqlConnection.Dispose()
                MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
                Exit Sub
            End If

            mySqlCommand.Parameters.Clear()
            ' Item and charge lines are deleted here and reinserted in full below, so their slno
            ' values are renumbered from the grids on every edit.
            mySqlCommand.CommandText = "DELETE from JobBillDetail WHERE JobBillID=" & JobBillID & " and JobBillRefNo=@jobbillrefno and compid=" & GeneralSetting.MyCompanyID & " and year='" & CurAcYear & "'"
            ' Both deletes match on JobBillID, the untrimmed TextEdit26 text, company and year.
            ' Lines are removed only when all four agree with the stored rows.
            mySqlCommand.Parameters.AddWithValue("@jobbillrefno", TextEdit26.Text)
            mySqlCommand.ExecuteNonQuery()

            mySqlCommand.Parameters.Clear()
            mySqlCommand.CommandText = "DELETE from JobBillSub WHERE JobBillID=" & JobBillID & " and JobBillRefNo=@jobbillrefno and compid=" & GeneralSetting.MyCompanyID & " and year='" & CurAcYear & "'"
            mySqlCommand.Parameters.AddWithValue("@jobbillrefno", TextEdit26.Text)
            mySqlCommand.ExecuteNonQuery()

            mySqlCommand.Parameters.Clear()
            ' The old journal rows still exist at this point, so this join flags every ledger the
            ' bill used to touch, including any the edit drops. It must run before the transdata
            ' delete below, or those ledgers would never be marked modified.
            mySqlCommand.CommandText = "Update LedgerMastYear SET IsModified = 'True' FROM LedgerMastYear INNER JOIN TransData ON LedgerMastYear.LedgerID = TransData.LedgerID WHERE transdata.ledgerid=ledgermastyear.ledgerid and (TransData.VoucherType = 'Job Work Inward') AND (TransData.EntryRefno = " & TransRefNumber & ") AND (TransData.EntryDirectly = 'False') and TransData.CompID =" & GeneralSetting.MyCompanyID & " AND (TransData.Year ='" & CurAcYear & "')"
            mySqlCommand.ExecuteNonQuery()

            mySqlCommand.Parameters.Clear()
            ' Only rows posted from this form are removed: entrydirectly False, voucher type Job
            ' Work Inward, and the voucher name currently chosen in ComboBoxEdit11.
            mySqlCommand.CommandText = "DELETE from transdata WHERE entrydirectly='False' and entryrefno=" & TransRefNumber & " and vouchertype='Job Work Inward' and vouchername=@vouchername and compid=" & GeneralSetting.MyCompanyID & " and year='" & CurAcYear & "'"
            mySqlCommand.Parameters.AddWithValue("@vouchername", ComboBoxEdit11.Text)
            mySqlCommand.ExecuteNonQuery()


            If ComboBoxEdit9.Text = "Cash Bill" Then

                mySqlCommand.Parameters.Clear()
                ' The edit reposts under the existing TransRefNumber rather than a new journal
                ' number, so the bill keeps its journal reference.
                mySqlCommand.CommandText = "INSERT INTO [dbo].[transdata] ([entryrefno], [date], [DrCr], [ledgername], [debit], [credit], [ledgerid],  [compid], [entrydirectly], [year], [slno], [narration], [taxtype], [taxper], [vouchertype], [vouchername], [refno], [isselected], [selid], [selvtype], [partamt]) OUTPUT INSERTED.TransID VALUES(" & TransRefNumber & ", '" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "', 'Dr', @ledgername,  " & CDec(Label1.Text) & ", '0'," & CashLedgerID & ", " & GeneralSetting.MyCompanyID & ", 'False', '" & CurAcYear & "', '0', @narration, '', '0', 'Job Work Inward', @vouchername, @refno, 'False', '0', '', '0');"
                mySqlCommand.Parameters.AddWithValue("@ledgername", CashLedgerName & "")
                mySqlCommand.Parameters.AddWithValue("@narration", narr)
                mySqlCommand.Parameters.AddWithValue("@vouchername", ComboBoxEdit11.Text)
                mySqlCommand.Parameters.AddWithValue("@refno", Trim(TextEdit26.Text))
                ' TransID now holds the ID of the reposted debit row, and the header update below
                ' stores it.
                TransID = mySqlCommand.ExecuteScalar

                ' As in the new-bill path, the cash ledger's year row is flagged after its debit
                ' is posted.
                mySqlCommand.CommandText = "UPDATE ledgermastyear SET ismodified='True' WHERE ledgerid=" & CashLedgerID & " and compid=" & GeneralSetting.MyCompanyID & " and year='" & CurAcYear & "'"
                mySqlCommand.ExecuteNonQuery()

            ElseIf ComboBoxEdit9.Text = "Credit Bill" Then


                mySqlCommand.Parameters.Clear()
                ' Credit Bill reposts the debit against the customer's LedgerID under the existing
                ' TransRefNumber.
                mySqlCommand.CommandText = "INSERT INTO [dbo].[transdata] ([entryrefno], [date], [DrCr], [ledgername], [debit], [credit], [ledgerid],  [compid], [entrydirectly], [year], [slno], [narration], [taxtype], [taxper], [vouchertype], [vouchername], [refno], [isselected], [selid], [selvtype], [partamt]) OUTPUT INSERTED.TransID VALUES(" & TransRefNumber & ", '" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "', 'Dr', @ledgername, " & CDec(Label1.Text) & ", '0', " & LedgerID & ", " & GeneralSetting.MyCompanyID & ", 'False', '" & CurAcYear & "', '0', @narration, '', '0', 'Job Work Inward', @vouchername, @refno, 'False', '0', '', '0');"
                mySqlCommand.Parameters.AddWithValue("@ledgername", Trim(TextEdit2.Text))
                mySqlCommand.Parameters.AddWithValue("@narration", narr)
                mySqlCommand.Parameters.AddWithValue("@vouchername", ComboBoxEdit11.Text)
                mySqlCommand.Parameters.AddWithValue("@refno", Trim(TextEdit26.Text))
                TransID = mySqlCommand.ExecuteScalar

                mySqlCommand.CommandText = "UPDATE ledgermastyear SET ismodified='True' WHERE ledgerid=" & LedgerID & " and compid=" & GeneralSetting.MyCompanyID & " and year='" & CurAcYear & "'"
                mySqlCommand.ExecuteNonQuery()
            End If

            mySqlCommand.Parameters.Clear()
            ' As in the new-bill path, TransID is the ID of the debit row just reposted, and the
            ' add/less loop would replace it, so this update comes first. Challan numbers, voucher
            ' name and cash ledger columns are not in this SET, so they keep their stored values.
            mySqlCommand.CommandText = "UPDATE JobBillMain SET jobbillrefdate='" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "', CustomerName=@customername, street=@street, area=@area, place=@place, pincode=@pincode, ledgerid=" & LedgerID & ", CustomerID=" & CustomerID & ", jobworkledger=@jobworkledger, jobworkledgerid=" & WagesLedgerID & ", creditcash=@creditcash, billtype=@billtype, dcdate=@dcdate, subtotal=" & CDec(Label2.Text) & ", roff=" & CDec(TextEdit17.Text) & ", billamount=" & CDec(Label1.Text) & ", transportname=@transportname, vehicleno=@vehicleno, receiptno=@receiptno, freight=@freight, packingdetails=@packingdetails, transid=" & TransID & ", transrefno=" & TransRefNumber & " WHERE JobBillID=" & JobBillID & " and JobBillRefNo=@jobbillrefno and compid=" & GeneralSetting.MyCompanyID & " and year='" & CurAcYear & "'"
            mySqlCommand.Parameters.AddWithValue("@customername", Trim(TextEdit2.Text))
            mySqlCommand.Parameters.AddWithValue("@street", Trim(TextEdit3.Text))
            mySqlCommand.Parameters.AddWithValue("@area", Trim(TextEdit4.Text))
            mySqlCommand.Parameters.AddWithValue("@place", Trim(TextEdit5.Text))
            mySqlCommand.Parameters.AddWithValue("@pincode", Trim(TextEdit6.Text))
            mySqlCommand.Parameters.AddWithValue("@jobworkledger", ComboBoxEdit8.Text)
            mySqlCommand.Parameters.AddWithValue("@creditcash", ComboBoxEdit9.Text)
            mySqlCommand.Parameters.AddWithValue("@billtype", ComboBoxEdit10.Text)
            mySqlCommand.Parameters.AddWithValue("@dcdate", Trim(TextEdit13.Text))
            mySqlCommand.Parameters.AddWithValue("@transportname", Trim(TextEdit8.Text))
            mySqlCommand.Parameters.AddWithValue("@vehicleno", Trim(TextEdit9.Text))
            mySqlCommand.Parameters.AddWithValue("@receiptno", Trim(TextEdit7.Text))
            mySqlCommand.Parameters.AddWithValue("@freight", ComboBoxEdit7.Text)
            mySqlCommand.Parameters.AddWithValue("@packingdetails", Trim(TextEdit1.Text))
            ' SqlClient binds parameters by name, so adding @jobbillrefno last, after the SET
            ' values, does not matter.
            mySqlCommand.Parameters.AddWithValue("@jobbillrefno", TextEdit26.Text)
            ' If the WHERE clause finds no header, no row is updated and no error is raised. The
            ' journal and line inserts that follow still run.
            mySqlCommand.ExecuteNonQuery()


            mySqlCommand.Parameters.Clear()
            ' This is the same wages credit as in the new-bill path, subtotal plus round-off with
            ' slno 1, but posted under TransRefNumber.
            mySqlCommand.CommandText = "INSERT INTO [dbo].[transdata] ([entryrefno], [date], [DrCr], [ledgername], [debit], [credit], [ledgerid],  [compid], [entrydirectly], [year], [slno], [narration], [taxtype], [taxper], [Vouchertype], [vouchername], [refno], [isselected], [selid], [selvtype], [partamt]) VALUES(" & TransRefNumber & ", '" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "', 'Cr', @ledgername, '0', " & CDec(CDec(Label2.Text) + CDec(TextEdit17.Text)) & ", " & WagesLedgerID & ", " & GeneralSetting.MyCompanyID & ", 'False', '" & CurAcYear & "', '1', @narration, '', '0', 'Job Work Inward', @vouchername, @refno, 'False', '0', '', '0');"
            mySqlCommand.Parameters.AddWithValue("@ledgername", ComboBoxEdit8.Text)
            mySqlCommand.Parameters.AddWithValue("@narration", narr)
            mySqlCommand.Parameters.AddWithValue("@vouchername", ComboBoxEdit11.Text)
            mySqlCommand.Parameters.AddWithValue("@refno", Trim(TextEdit26.Text))
            mySqlCommand.ExecuteNonQuery()

            mySqlCommand.CommandText = "UPDATE ledgermastyear SET ismodified='True' WHERE ledgerid=" & WagesLedgerID & " and compid=" & GeneralSetting.MyCompanyID & " and year='" & CurAcYear & "'"
            mySqlCommand.ExecuteNonQuery()

            With DataGridView1
                For slnum = 0 To DataGridView1.RowCount - 1 Step 1


                    mySqlCommand.Parameters.Clear()
                    ' Items are reinserted against the existing JobBillID with the same
                    ' conversions as in the new-bill path. A bad cell here also rolls back the
                    ' deletes made earlier in this edit.
                    mySqlCommand.CommandText = "INSERT INTO [dbo].[JobBillDetail] ([JobBillID], [JobBillRefNo], [year], [compid], [CustomerID], [ledgerid], [slno], [itemcode], [itemname], [qty], [qtyunit], [price], [priceunit], [amount], [itemid], [mainunit], [innerunit], [unittype], [decplace], [unitnos], [purper], [dutytype], [vatper], [description], [isdescselected], [godid], [godname]) VALUES(" & JobBillID & ", @jobbillrefno, '" & CurAcYear & "', " & GeneralSetting.MyCompanyID & ", " & CustomerID & ", " & LedgerID & ", " & slnum + 1 & " , @itemcode, @itemname, " & CDec(.Item("qtycol", slnum).Value) & ", @qtyunit, " & CDec(.Item("pricecol", slnum).Value) & ", @priceunit, " & CDec(.Item("amountcol", slnum).Value) & ",  @itemid, @mainunit, @innerunit, @unittype, @decplace, @unitnos, @purper, @dutytype, " & CDec(.Item("vatpercol", slnum).Value) & ", @description, '" & CBool(.Item("isdescselectedcol", slnum).Value) & "', " & CInt(.Item("godidcol", slnum).Value) & ", @godname);"
                    mySqlCommand.Parameters.AddWithValue("@jobbillrefno", TextEdit26.Text)
                    mySqlCommand.Parameters.AddWithValue("@itemcode", Trim(.Item("itemcodecol", slnum).Value))
                    mySqlCommand.Parameters.AddWithValue("@itemname", Trim(.Item("itemnamecol", slnum).Value))
                    mySqlCommand.Parameters.AddWithValue("@qtyunit", Trim(.Item("qtyunitcol", slnum).Value))
                    mySqlCommand.Parameters.AddWithValue("@priceunit", Trim(.Item("priceunitcol", slnum).Value))
                    mySqlCommand.Parameters.AddWithValue("@itemid", .Item("itemidcol", slnum).Value)
                    mySqlCommand.Parameters.AddWithValue("@mainunit", Trim(.Item("mainunitcol", slnum).Value))
                    mySqlCommand.Parameters.AddWithValue("@innerunit", Trim(.Item("innerunitcol", slnum).Value))
                    mySqlCommand.Parameters.AddWithValue("@unittype", Trim(.Item("unittypecol", slnum).Value))
                    mySqlCommand.Parameters.AddWithValue("@decplace", .Item("decplacecol", slnum).Value)
                    mySqlCommand.Parameters.AddWithValue("@unitnos", .Item("unitnoscol", slnum).Value)
                    mySqlCommand.Parameters.AddWithValue("@purper", Trim(.Item("purpercol", slnum).Value))
                    mySqlCommand.Parameters.AddWithValue("@dutytype", Convert.ToString(.Item("dutytypecol", slnum).Value))
                    mySqlCommand.Parameters.AddWithValue("@description", CStr(.Item("descriptioncol", slnum).Value))
                    mySqlCommand.Parameters.AddWithValue("@godname", CStr(.Item("godnamecol", slnum).Value))
                    mySqlCommand.ExecuteNonQuery()

                Next
            End With

            If DataGridView2.RowCount > 0 Then
                With DataGridView2
                    For slnum = 0 To DataGridView2.RowCount - 1 Step 1

                        ' Charge rows are reposted exactly as in the new-bill path, with journal
                        ' slno from 2 and JobBillSub slno from 1, but under TransRefNumber.
                        If .Item("addlesscol", slnum).Value = "Less" Then
                            addedstring = "Dr"
                            catdebit = CDec(.Item("amountcol1", slnum).Value)
                            catcredit = 0
                        Else
                            addedstring = "Cr"
                            catcredit = CDec(.Item("amountcol1", slnum).Value)
                            catdebit = 0
                        End If


                        mySqlCommand.Parameters.Clear()
                        mySqlCommand.CommandText = "INSERT INTO [dbo].[transdata] ([entryrefno], [date], [DrCr], [ledgername], [debit], [credit], [ledgerid], [compid], [entrydirectly], [year], [slno], [narration], [taxtype], [taxper], [vouchertype], [vouchername], [refno], [isselected], [selid], [selvtype], [partamt]) OUTPUT INSERTED.TransID VALUES(" & TransRefNumber & ", '" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "', '" & addedstring & "', @ledgername, " & catdebit & ", " & catcredit & ", @ledgerid, " & GeneralSetting.MyCompanyID & ", 'False', '" & CurAcYear & "', " & slnum + 2 & ", @narration, @taxtype, " & CDec(.Item("taxpercol", slnum).Value) & ", 'Job Work Inward', @vouchername, @refno, 'False', '0', '', '0');"
                        mySqlCommand.Parameters.AddWithValue("@ledgername", Convert.ToString(.Item("detailscol", slnum).Value))
                        mySqlCommand.Parameters.AddWithValue("@ledgerid", .Item("ledgeridcol1", slnum).Value)
                        mySqlCommand.Parameters.AddWithValue("@narration", narr)
                        mySqlCommand.Parameters.AddWithValue("@taxtype", Convert.ToString(.Item("taxtypecol", slnum).Value))
                        mySqlCommand.Parameters.AddWithValue("@vouchername", ComboBoxEdit11.Text)
                        mySqlCommand.Parameters.AddWithValue("@refno", Trim(TextEdit26.Text))
                        TransID = mySqlCommand.ExecuteScalar


                        mySqlCommand.Parameters.Clear()
                        mySqlCommand.CommandText = "UPDATE ledgermastyear SET ismodified='True' WHERE ledgerid=@ledgerid and compid=" & GeneralSetting.MyCompanyID & " and year='" & CurAcYear & "'"
                        mySqlCommand.Parameters.AddWithValue("@ledgerid", .Item("ledgeridcol1", slnum).Value)
                        mySqlCommand.ExecuteNonQuery()


                        mySqlCommand.Parameters.Clear()
                        ' The rebuilt JobBillSub rows reuse the existing JobBillID, so the header
                        ' row keeps its ID across edits.
                        mySqlCommand.CommandText = "INSERT INTO [dbo].[JobBillSub] ([JobBillID], [JobBillRefNo], [CustomerID], [ledgerid], [ledgername], [addless], [amount], [taxtype], [taxper], [compid], [year], [slno]) VALUES(" & JobBillID & ", @jobbillrefno, " & CustomerID & ", @ledgerid, @ledgername, @addless, " & CDec(.Item("amountcol1", slnum).Value) & ", @taxtype, @taxper, " & GeneralSetting.MyCompanyID & ",  '" & CurAcYear & "', " & slnum + 1 & ");"
                        mySqlCommand.Parameters.AddWithValue("@jobbillrefno", TextEdit26.Text)
                        mySqlCommand.Parameters.AddWithValue("@ledgerid", .Item("ledgeridcol1", slnum).Value)
                        mySqlCommand.Parameters.AddWithValue("@ledgername", Trim(.Item("detailscol", slnum).Value))
                        mySqlCommand.Parameters.AddWithValue("@addless", Trim(.Item("addlesscol", slnum).Value))
                        mySqlCommand.Parameters.AddWithValue("@taxtype", Convert.ToString(.Item("taxtypecol", slnum).Value))
                        mySqlCommand.Parameters.AddWithValue("@taxper", .Item("taxpercol", slnum).Value)
                        mySqlCommand.ExecuteNonQuery()
                    Next
                End With
            End If

            ' As in the new-bill path, LastDate gets the bill date in CSDateFormat before the
            ' commit.
            Call CurBalance.LastDate(Format(DateEdit1.DateTime, CSDateFormat))

        End If
        ' The commit runs only after the chosen branch has finished every statement. Any earlier
        ' error skips it through ErrHandler.
        mySqlTransaction.Commit()
        ' Clearing the transaction reference matters here. An error raised in the remaining steps,
        ' including the handler run by PerformClick, still reaches ErrHandler, which then skips
        ' Rollback on the already committed transaction.
        mySqlTransaction = Nothing
        mySqlCommand = Nothing
        ' Close and then Dispose release the connection. ErrHandler may call both again after a
        ' later error, and SqlConnection allows that.
        mySqlConnection.Close()
        mySqlConnection.Dispose()
        ' For any other modkey the empty commit still runs, but no message is shown.
        If modkey = 1 OrElse modkey = 2 Then MsgBox("Saved Successfully..!!")
        ' PerformClick raises ToolStripButton1's Click event, so its handler runs after every
        ' completed save.
        ToolStripButton1.PerformClick()
        ' Exit Sub keeps a successful save from falling through into ErrHandler.
        Exit Sub
' An error raised while this handler is running, for example by Rollback, is not caught here and
' passes to the caller.
ErrHandler:
        ' A failure mid-save undoes every insert, update and delete of this click together,
        ' including challan marking. Before BeginTransaction there is nothing to undo, so only the
        ' message shows.
        If mySqlTransaction IsNot Nothing Then mySqlTransaction.Rollback()
        ' The connection is closed and disposed even when the error came from Open, because it was
        ' assigned before Open ran. Closing a connection that never opened raises no error.
        If mySqlConnection IsNot Nothing Then
            mySqlConnection.Close()
            mySqlConnection.Dispose()
        End If
        ' The message shows the VB error number and description. ToolStripButton1 is not clicked
        ' on this path, so the form keeps its current entries, including any bill number already
        ' written into TextEdit26.
        MsgBox(Err.Number & " - " & Err.Description)
    End Sub

End Class
