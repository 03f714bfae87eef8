' Saves a rental bill from the form in one click handler, either inserting a new bill or rewriting
' the existing one selected by RentalBillID. Accounting writes run through one SqlTransaction on
' the MyConnectionString connection: the RentalMain header, RentalDetail lines, RentalSub add/less
' rows, transdata postings and ledgermastyear flags. Stock rows in itemtrans run through a second
' transaction on GeneralSetting.StockConStr. Values come from form controls and from form-level
' fields such as LedgerID, CashLedgerId, RentalLedgerID, TransRefNumber, ExJournalNumber and
' IsPaid, so those fields must be set before the click. Any runtime error jumps to one handler
' that rolls back whatever is still open; after committing, the user is asked whether to print and
' one of two toolbar buttons is clicked.
Partial Public Class Rental
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Checks the required ledgers, opens both transactions, then runs either the add path
    ''' (RentalBillID = 0) or the modify path, and finally commits and offers printing. cmd and cmd2
    ''' are reused for every statement, so statements that bind values clear the parameter list
    ''' first and never send parameters left over from the statement before.
    ''' </summary>
    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        ' From here on, any runtime error jumps to the ex label instead of propagating. That
        ' covers SQL errors and failed CDec or CInt conversions of label and cell text.
        On Error GoTo ex

        ' A cash bill debits the cash ledger, so saving stops when IsCashLedgerFound reports none.
        ' This happens before any connection is opened, so there is nothing to roll back on this
        ' return.
        If ComboBoxEdit9.Text = "Cash Bill" Then
            If Not IsCashLedgerFound() Then
                MsgBox("CASH Ledger Not Found..! Please Create New CASH IN HAND Ledger in Accounts>Ledger Master..!!", MsgBoxStyle.Critical, "NOT ABLE TO SAVE..!!")
                Return
            End If
        End If

        ' Every bill credits the rental ledger, so a missing rental ledger blocks saving for both
        ' cash and credit bills.
        If Not IsRentalLedgerFound() Then
            MsgBox("RENTAL ACCOUNT Ledger Not Found..! Please Create New RENTAL ACCOUNT LEDGER in Accounts>Ledger Master..!!", MsgBoxStyle.Critical, "NOT ABLE TO SAVE..!!")
            Return
        End If

        ' Read once here and tested later to decide whether the agent-commission journal is
        ' posted.
        Dim isag As Boolean = IsSalesAgentAccount()

        ' Fetched before the transactions start. It becomes the entryrefno of the commission
        ' journal rows for a new bill, and for an edited bill that has no earlier journal
        ' (ExJournalNumber not above 0).
        Dim journalno As Integer = LoadJournalNo()
        ' j is an Integer and drives the grid-row loops below, so they cover every row.
        Dim j As Integer = 0

        Dim i As Integer = 0
        ' For a new bill, i becomes the entryrefno of every Rental transdata row and
        ' RentalMain.transrefno. An edited bill reuses TransRefNumber instead, so i stays 0 in
        ' modify mode and is not used there.
        If RentalBillID = 0 Then
            i = LoadRentalNo()
        End If

        ' Captured from the number on screen. A new bill builds it again after the add-mode
        ' renumbering below.
        Dim reforder As String = "As Per Rental Bill No :" & Trim(TextEdit26.Text)
        ' Set for each add/less row to 'Cr' or 'Dr' and spliced into that row's transdata insert.
        Dim drcr As String = ""

        ' The accounting database. Its connection and transaction carry every RentalMain,
        ' RentalDetail, RentalSub, transdata and ledgermastyear statement in this save.
        Dim connstr As String = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")

        Dim conn As New SqlClient.SqlConnection(connstr)
        conn.Open()
        Dim cmd As New SqlClient.SqlCommand
        cmd.Connection = conn
        Dim tran As SqlClient.SqlTransaction
        ' The transaction is bound to cmd once, so every later command text run through cmd joins
        ' it. A rollback therefore undoes all accounting writes of this save together.
        tran = conn.BeginTransaction
        cmd.Transaction = tran

        ' Stock rows live behind a separate connection string, so they need their own connection
        ' and transaction. cmd2 is used only for itemtrans statements.
        Dim conn2 As New SqlClient.SqlConnection(GeneralSetting.StockConStr)
        conn2.Open()
        Dim cmd2 As New SqlClient.SqlCommand
        cmd2.Connection = conn2
        Dim tran2 As SqlClient.SqlTransaction
        tran2 = conn2.BeginTransaction
        cmd2.Transaction = tran2

        Dim atta1 As String = ""
        Dim atta2 As String = ""

        ' Only the first two attachment entries are stored, as attdoc1 and attdoc2. Three items
        ' give items 0 and 1. One item fills atta1 and leaves atta2 empty, because the Count > 1
        ' test blocks index 1.
        With ListBoxControl1
            If .Items.Count > 0 Then
                For j = 0 To 1
                    If j = 0 Then
                        atta1 = .Items(j).ToString
                    ElseIf j = 1 AndAlso .Items.Count > 1 Then
                        atta2 = .Items(j).ToString
                    End If
                Next
            End If
        End With


        ' The customer name stored in RentalMain: the cash ledger name for a cash bill, the typed
        ' party name for a credit bill, and empty for any other ComboBoxEdit9 text.
        Dim ledgername As String = ""
        If ComboBoxEdit9.Text = "Cash Bill" Then
            ledgername = CashLedgerName
        ElseIf ComboBoxEdit9.Text = "Credit Bill" Then
            ledgername = Trim(TextEdit2.Text)
        End If

        ' A new bill is renumbered on screen from NextOrderNo. Every later read of TextEdit26
        ' (refno, RentalBillRefNo, itemtrans billno) uses this value. The number is written even
        ' if the rights check just below then cancels the save.
        If RentalBillID = 0 Then
            TextEdit26.Text = NextOrderNo()
            reforder = "As Per Rental Bill No :" & Trim(TextEdit26.Text)
            TextEdit26.Focus()
        End If


        ' Add mode. The RSave right is checked only after both transactions are open, so the
        ' denied path rolls both back and disposes both connections itself before leaving.
        If RentalBillID = 0 Then
            'ADD MODE
            If GeneralSetting.HaveRight(Me.Name, "RSave") = False Then
                MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
                tran.Rollback()
                tran2.Rollback()
                conn.Dispose()
                conn2.Dispose()
                Exit Sub
            End If


            ' TransID of the party or cash debit row, read through OUTPUT INSERTED.TransID and
            ' stored as RentalMain.transid. It stays 0 when ComboBoxEdit9 is neither Cash Bill nor
            ' Credit Bill, since then no debit row is written.
            Dim crtransno As Integer = 0

            ' Credit bill: the customer ledger (LedgerID) is debited with the bill amount in
            ' Label1.
            If ComboBoxEdit9.Text = "Credit Bill" Then
                cmd.Parameters.Clear()
                cmd.Parameters.AddWithValue("@ledgername", Trim(TextEdit2.Text))
                cmd.Parameters.AddWithValue("@narration", reforder)
                cmd.Parameters.AddWithValue("@vname", ComboBoxEdit11.Text)
                cmd.Parameters.AddWithValue("@refno", Trim(TextEdit26.Text))
                ' slno 0 marks the debit line, the rental credit row uses 1 and add/less rows
                ' start at 2, which gives each Rental voucher a fixed line order.
                cmd.CommandText = "INSERT INTO [dbo].[transdata] ([entryrefno], [date], [DrCr], [ledgername], [debit], [credit], [ledgerid], " & _
                    " [compid], [entrydirectly], [year], [slno], [narration], [taxtype], [taxper], [vouchertype], [vouchername], [refno], [isselected], [selid], [selvtype], [partamt]) OUTPUT INSERTED.TransID VALUES(" & i & ", '" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & _
                    "', 'Dr', @ledgername, " & CDec(Label1.Text) & ", '" & "0" & "', " & _
                        LedgerID & ", " & MyCompanyID & ", 'False', '" & CurAcYear & "', '0', @narration, '', '0', 'Rental', @vname, @refno, 'False', '0', '', '0');"

                crtransno = cmd.ExecuteScalar
                ' Flags this ledger's yearly row for the company and year; the same flag is set
                ' for every ledger this save posts to. The insert's parameters are still attached
                ' but are not referenced by this text.
                cmd.CommandText = "UPDATE ledgermastyear SET ismodified='True' WHERE ledgerid=" & LedgerID & " and compid=" & MyCompanyID & " and year='" & CurAcYear & "'"
                cmd.ExecuteNonQuery()

            ElseIf ComboBoxEdit9.Text = "Cash Bill" Then

                ' Cash bill: the same debit row, but against CashLedgerId and CashLedgerName,
                ' whose presence was checked at the start.
                cmd.Parameters.Clear()
                cmd.Parameters.AddWithValue("@ledgername", "" & CashLedgerName)
                cmd.Parameters.AddWithValue("@narration", reforder)
                cmd.Parameters.AddWithValue("@vname", ComboBoxEdit11.Text)
                cmd.Parameters.AddWithValue("@refno", Trim(TextEdit26.Text))
                cmd.CommandText = "INSERT INTO [dbo].[transdata] ([entryrefno], [date], [DrCr], [ledgername], [debit], [credit], [ledgerid], " & _
                    " [compid], [entrydirectly], [year], [slno], [narration], [taxtype], [taxper], [vouchertype], [vouchername], [refno], [isselected], [selid], [selvtype], [partamt]) OUTPUT INSERTED.TransID VALUES(" & i & ", '" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & _
                    "', 'Dr', @ledgername, " & CDec(Label1.Text) & ", '" & _
                    "0" & "', " & CashLedgerId & ", " & MyCompanyID & ", 'False', '" & CurAcYear & "', '0', @narration, '', '0', 'Rental', @vname, @refno, 'False', '0', '', '0');"

                crtransno = cmd.ExecuteScalar
                cmd.CommandText = "UPDATE ledgermastyear SET ismodified='True' WHERE ledgerid=" & CashLedgerId & " and compid=" & MyCompanyID & " and year='" & CurAcYear & "'"
                cmd.ExecuteNonQuery()
            End If

            ' RentalMain header. Typed text goes in as parameters, while ids, amounts and dates
            ' are spliced into the SQL text as literals.
            cmd.Parameters.Clear()
            cmd.Parameters.AddWithValue("@billrefno", Val(TextEdit26.Text))
            cmd.Parameters.AddWithValue("@custname", "" & ledgername)
            cmd.Parameters.AddWithValue("@street", Trim(TextEdit3.Text))
            cmd.Parameters.AddWithValue("@area", Trim(TextEdit4.Text))
            cmd.Parameters.AddWithValue("@place", Trim(TextEdit5.Text))
            cmd.Parameters.AddWithValue("@pincode", Trim(TextEdit6.Text))
            cmd.Parameters.AddWithValue("@rentalledger", ComboBoxEdit8.Text)
            cmd.Parameters.AddWithValue("@vname", ComboBoxEdit11.Text)
            cmd.Parameters.AddWithValue("@creditcash", ComboBoxEdit9.Text)
            cmd.Parameters.AddWithValue("@billtype", ComboBoxEdit10.Text)
            cmd.Parameters.AddWithValue("@ponos", Trim(CheckedComboBoxEdit1.Text))
            ' Concatenating with an empty string stores a Nothing Tag as empty text.
            cmd.Parameters.AddWithValue("@ponosid", "" & CheckedComboBoxEdit1.Tag)
            cmd.Parameters.AddWithValue("@podate", Trim(TextEdit11.Text))
            cmd.Parameters.AddWithValue("@transportname", Trim(TextEdit8.Text))
            cmd.Parameters.AddWithValue("@vehicleno", Trim(TextEdit9.Text))
            cmd.Parameters.AddWithValue("@receiptno", Trim(TextEdit7.Text))
            cmd.Parameters.AddWithValue("@freight", ComboBoxEdit7.Text)
            cmd.Parameters.AddWithValue("@packingdetails", Trim(TextEdit1.Text))
            cmd.Parameters.AddWithValue("@salesmanname", ComboBoxEdit1.Text)
            cmd.Parameters.AddWithValue("@cashledgername", "" & CashLedgerName)
            cmd.Parameters.AddWithValue("@destination", TextEdit12.Text)
            cmd.Parameters.AddWithValue("@payterms", TextEdit13.Text)
            cmd.Parameters.AddWithValue("@agent", ComboBoxEdit12.Text)
            cmd.Parameters.AddWithValue("@agentcomledger", ComboBoxEdit17.Text)
            cmd.Parameters.AddWithValue("@pricelistno", ComboBoxEdit19.Text)
            cmd.Parameters.AddWithValue("@manpo", Trim(TextEdit10.Text))
            cmd.Parameters.AddWithValue("@remarks", Trim(TextEdit28.Text))
            cmd.Parameters.AddWithValue("@bankname", ComboBoxEdit18.Text)
            cmd.Parameters.AddWithValue("@attdoc1", atta1)
            cmd.Parameters.AddWithValue("@attdoc2", atta2)
            ' Payment, incentive, return and cancel fields start as 'False' or 0 for a new bill.
            ' DateEdit6 goes to duedate, DateEdit7 to rentalfromdate and DateEdit8 to
            ' rentaltodate, each as an MM/dd/yyyy literal.
            cmd.CommandText = "INSERT INTO [dbo].[RentalMain] ([RentalBillRefNo], [rentaldate], [CustomerID], [ledgerid], [Customername], [street], [area], [place], [pincode], [rentalledger], [rentalledgerid], [RentalVName], [creditcash], [billtype], [ponos], [ponosid], [podate], [subtotal], [billamount], [roff],[transportname], [vehicleno], [receiptno], [freight], [packingdetails], [compid], [year],[transid], [transrefno], " & _
                "[salesmanname], [salesmanempid], [ispaymentrecd]," & _
                    "[receiptrefno], [receiptid], [isincentivepaid], [incentiveacrefno], [cashledgerid], [cashledgername], [destination], [payterms], [billreturnamt], [isselected], [ispartamt], [partamt], [Agent], [AgentID], [AgentPer], [agentamt], [journalno], " & _
                        "[agentcomledger], [agentcomledgerid], [pricelistno], [manpo], [remarks], [iscancelled], [bankid], [bankname], [duedate], [rentalfromdate], [rentaltodate], [attdoc1], [attdoc2]) OUTPUT INSERTED.RentalBillID VALUES(@billrefno" & _
                   ", '" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "', " & CustomerID & ", " & LedgerID & ", @custname, " & _
                       "@street, @area, @place, @pincode, @rentalledger, " & RentalLedgerID & ", @vname, @creditcash, @billtype, @ponos, @ponosid, @podate, " & CDec(Label2.Text) & ", " & CDec(Label1.Text) & ", " & CDec(TextEdit17.Text) & ", @transportname, @vehicleno,  @receiptno, @freight, @packingdetails, " & MyCompanyID & ", '" & CurAcYear & "', " & crtransno & ", " & i & ", @salesmanname, " & RentalExID & ", 'False', '0', '0', 'False', '0', " & CashLedgerId & ", @cashledgername, @destination, @payterms, '0', 'False', " & _
                                  "'False', '0', @agent, " & _
                                    AgentLedgerID & ", " & CDec(TextEdit15.Text) & ", " & CDec(TextEdit16.Text) & ", " & journalno & ", " & _
                                  "@agentcomledger, " & AgentComLedgerID & ", @pricelistno, @manpo, @remarks, " & _
                               "'False', " & BankID & ", @bankname, '" & Format(DateEdit6.DateTime, "MM/dd/yyyy") & "', '" & Format(DateEdit7.DateTime, "MM/dd/yyyy") & "', '" & Format(DateEdit8.DateTime, "MM/dd/yyyy") & "', @attdoc1, @attdoc2);"

            ' RentalBillID of the new header. It is the key that RentalDetail and RentalSub rows
            ' point to, and the itemtrans transid.
            Dim insertedmainno As Integer = cmd.ExecuteScalar

            cmd.Parameters.Clear()
            cmd.Parameters.AddWithValue("@ledgername", ComboBoxEdit8.Text)
            cmd.Parameters.AddWithValue("@narration", reforder)
            cmd.Parameters.AddWithValue("@vname", ComboBoxEdit11.Text)
            cmd.Parameters.AddWithValue("@refno", Trim(TextEdit26.Text))
            ' The rental ledger is credited with subtotal Label2 plus round-off TextEdit17; for
            ' example, 1000.00 and -0.40 give 999.60. The voucher's debits equal its credits only
            ' when Label1 equals that sum plus the Add rows minus the Less rows.
            cmd.CommandText = "INSERT INTO [dbo].[transdata] ([entryrefno], [date], [DrCr], [ledgername], [debit], [credit], [ledgerid], " & _
                "[compid], [entrydirectly], [year], [slno], [narration], [taxtype], [taxper], [vouchertype], [vouchername], [refno], [isselected], [selid], [selvtype], [partamt]) VALUES(" & i & ", '" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & _
                "', 'Cr', @ledgername, '0', " & _
                    CDec(Label2.Text) + CDec(TextEdit17.Text) & ", " & _
                    RentalLedgerID & ", " & MyCompanyID & ", 'False', '" & CurAcYear & "', '1', @narration, '', '0', 'Rental', @vname, @refno, 'False', '0', '', '0');"
            cmd.ExecuteNonQuery()
            cmd.CommandText = "UPDATE ledgermastyear SET ismodified='True' WHERE ledgerid=" & RentalLedgerID & " and compid=" & MyCompanyID & " and year='" & CurAcYear & "'"
            cmd.ExecuteNonQuery()


            ' Writes one RentalDetail row for each grid row, with slno j + 1 (1, 2, 3…). A cell
            ' that CDec or CInt cannot convert raises an error and the whole save is rolled back.
            For j = 0 To DataGridView1.RowCount - 1
                With DataGridView1
                    'insert query no. 2 with detail

                    cmd.Parameters.Clear()
                    ' Text cells pass through Trim, which turns a Nothing value into an empty
                    ' string. Numeric cells are converted with CDec or CInt and spliced into the
                    ' SQL.
                    cmd.Parameters.AddWithValue("@itemcode", Trim(.Item("itemcodecol", j).Value))
                    cmd.Parameters.AddWithValue("@itemname", Trim(.Item("itemnamecol", j).Value))
                    cmd.Parameters.AddWithValue("@qtyunit", Trim(.Item("qtyunitcol", j).Value))
                    cmd.Parameters.AddWithValue("@priceunit", Trim(.Item("priceunitcol", j).Value))
                    cmd.Parameters.AddWithValue("@itemid", .Item("itemidcol", j).Value)
                    cmd.Parameters.AddWithValue("@mainunit", Trim(.Item("mainunitcol", j).Value))
                    cmd.Parameters.AddWithValue("@innerunit", Trim(.Item("innerunitcol", j).Value))
                    cmd.Parameters.AddWithValue("@unittype", Trim(.Item("unittypecol", j).Value))
                    cmd.Parameters.AddWithValue("@decplace", .Item("decplacecol", j).Value)
                    cmd.Parameters.AddWithValue("@unitnos", .Item("unitnoscol", j).Value)
                    cmd.Parameters.AddWithValue("@salesper", Trim(.Item("Salespercol", j).Value))
                    cmd.Parameters.AddWithValue("@dutytype", "" & .Item("dutytypecol", j).Value)
                    cmd.Parameters.AddWithValue("@description", "" & CStr(.Item("descriptioncol", j).Value))
                    cmd.Parameters.AddWithValue("@godname", "" & CStr(.Item("godnamecol", j).Value))
                    ' RentalBillRefNo comes from Val, so bill text such as "12A" is stored as 12;
                    ' salesordidcol is stored as rentalordid.
                    cmd.CommandText = "INSERT INTO [dbo].[RentalDetail] ([RentalBillID], [RentalBillRefNo], [year], [compid], [CustomerID], [ledgerid], [slno], [itemcode], [itemname], [qty], [qtyunit], [free], [price], [priceunit], [dis], [sdis], [amount], [itemid], [mainunit], [innerunit], [unittype], [decplace], [unitnos], [Salesper], [dutytype], [vatper], [description], [purprice], [iscancelled], [rentalordid], [isreturn], [returnid], [godid], [godname]) VALUES(" & _
                        insertedmainno & ", " & Val(TextEdit26.Text) & ", '" & CurAcYear & "', " & MyCompanyID & ", " & CustomerID & ", " & LedgerID & ", " & j + 1 & " , @itemcode, @itemname, " & CDec(.Item("qtycol", j).Value) & ", @qtyunit, " & CDec(.Item("freecol", j).Value) & ", " & CDec(.Item("pricecol", j).Value) & ", @priceunit,  " & CDec(.Item("discol", j).Value) & ", " & CDec(.Item("schemediscol", j).Value) & ", " & CDec(.Item("amountcol", j).Value) & ",  " & _
                            "@itemid, @mainunit, @innerunit, @unittype, " & _
                            "@decplace, @unitnos, @salesper, @dutytype, " & _
                            CDec(.Item("vatpercol", j).Value) & ", @description, " & CDec(.Item("purpricecol", j).Value) & ", 'False', " & CInt(.Item("salesordidcol", j).Value) & ", 'False', '0', " & CInt(.Item("godidcol", j).Value) & ", @godname);"

                    cmd.ExecuteNonQuery()
                End With
            Next
            ' Each add/less row becomes a transdata posting plus a RentalSub row. With no rows the
            ' loop would not run anyway, so the RowCount test only skips it explicitly.
            If DataGridView2.RowCount > 0 Then
                For j = 0 To DataGridView2.RowCount - 1
                    With DataGridView2
                        Dim debit As Decimal
                        Dim credit As Decimal
                        ' A row marked 'Add' credits its ledger; any other value debits it. An
                        ' 'Add' row of 50 posts credit 50 and debit 0, while a 'Less' row of 20
                        ' posts debit 20 and credit 0.
                        If .Item("addlesscol", j).Value = "Add" Then
                            drcr = "Cr"
                            credit = CDec(.Item("amountcol1", j).Value)
                            debit = 0
                        Else
                            drcr = "Dr"
                            debit = CDec(.Item("amountcol1", j).Value)
                            credit = 0
                        End If

                        cmd.Parameters.Clear()
                        cmd.Parameters.AddWithValue("@ledgername", "" & .Item("detailscol", j).Value)
                        cmd.Parameters.AddWithValue("@ledgerid", .Item("ledgeridcol1", j).Value)
                        cmd.Parameters.AddWithValue("@narration", reforder)
                        cmd.Parameters.AddWithValue("@taxtype", "" & .Item("taxtypecol", j).Value)
                        cmd.Parameters.AddWithValue("@vname", ComboBoxEdit11.Text)
                        cmd.Parameters.AddWithValue("@refno", Trim(TextEdit26.Text))
                        ' slno is j + 2, so the first add/less row follows the debit line (0) and
                        ' the rental credit line (1). taxtype and taxper come from the row itself.
                        cmd.CommandText = "INSERT INTO [dbo].[transdata] ([entryrefno], [date], [DrCr], [ledgername], [debit], [credit], [ledgerid], " & _
                            "[compid], [entrydirectly], [year], [slno], [narration], [taxtype], [taxper], [vouchertype], [vouchername], [refno], [isselected], [selid], [selvtype], [partamt]) OUTPUT INSERTED.TransID VALUES(" & i & ", '" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & _
                            "', '" & drcr & "', @ledgername, " & debit & ", " & credit & ", " & _
                                "@ledgerid,  " & MyCompanyID & ", 'False', '" & CurAcYear & "', " & j + 2 & ", @narration, @taxtype, " & _
                                CDec(.Item("taxpercol", j).Value) & ", 'Rental', @vname, @refno, 'False', '0', '', '0');"
                        ' crtransno only holds the result here. RentalMain.transid already has the
                        ' debit row's id, so overwriting the variable changes nothing stored.
                        crtransno = cmd.ExecuteScalar

                        ' The ledger id comes from a grid cell, so it is bound as a parameter
                        ' rather than spliced into the text.
                        cmd.Parameters.Clear()
                        cmd.Parameters.AddWithValue("@ledgerid", .Item("ledgeridcol1", j).Value)
                        cmd.CommandText = "UPDATE ledgermastyear SET ismodified='True' WHERE ledgerid=@ledgerid and compid=" & MyCompanyID & " and year='" & CurAcYear & "'"
                        cmd.ExecuteNonQuery()


                        ' RentalSub keeps the row as entered, with its Add/Less label and unsigned
                        ' amount; the Dr/Cr choice exists only in transdata.
                        cmd.Parameters.Clear()
                        cmd.Parameters.AddWithValue("@billrefno", Val(TextEdit26.Text))
                        cmd.Parameters.AddWithValue("@ledgerid", .Item("ledgeridcol1", j).Value)
                        cmd.Parameters.AddWithValue("@ledgername", Trim(.Item("detailscol", j).Value))
                        cmd.Parameters.AddWithValue("@addless", Trim(.Item("addlesscol", j).Value))
                        cmd.Parameters.AddWithValue("@taxtype", "" & .Item("taxtypecol", j).Value)
                        cmd.Parameters.AddWithValue("@taxper", .Item("taxpercol", j).Value)
                        cmd.CommandText = "INSERT INTO [dbo].[RentalSub] ([RentalBillID], [RentalBillRefNo], [CustomerID], [ledgerid], [ledgername], [addless], [amount], [taxtype], [taxper], [compid], [year], [slno]) VALUES(" & _
                            insertedmainno & ", @billrefno, " & CustomerID & ", @ledgerid, @ledgername, @addless, " & _
                                CDec(.Item("amountcol1", j).Value) & ", " & _
                                "@taxtype, @taxper, " & MyCompanyID & ",  '" & CurAcYear & "', " & j + 1 & ");"
                        cmd.ExecuteNonQuery()

                    End With
                Next
            End If


            ' Stock rows are written for every bill type except 'DC Bill', and only when
            ' IsSingleStkSystem is set.
            If ComboBoxEdit10.Text <> "DC Bill" Then
                If IsSingleStkSystem Then
                    For j = 0 To DataGridView1.RowCount - 1
                        With DataGridView1
                            'insert item trans query...
                            cmd2.Parameters.Clear()
                            cmd2.Parameters.AddWithValue("@itemname", Trim(.Item("itemnamecol", j).Value))
                            cmd2.Parameters.AddWithValue("@itemcode", Trim(.Item("itemcodecol", j).Value))
                            cmd2.Parameters.AddWithValue("@qtyunit", Trim(.Item("qtyunitcol", j).Value))
                            cmd2.Parameters.AddWithValue("@priceunit", Trim(.Item("priceunitcol", j).Value))
                            cmd2.Parameters.AddWithValue("@mainunit", Trim(.Item("mainunitcol", j).Value))
                            cmd2.Parameters.AddWithValue("@innerunit", Trim(.Item("innerunitcol", j).Value))
                            cmd2.Parameters.AddWithValue("@unittype", Trim(.Item("unittypecol", j).Value))
                            cmd2.Parameters.AddWithValue("@decplace", .Item("decplacecol", j).Value)
                            cmd2.Parameters.AddWithValue("@unitnos", .Item("unitnoscol", j).Value)
                            cmd2.Parameters.AddWithValue("@compname", "" & GeneralSetting.MyCompanyName)
                            cmd2.Parameters.AddWithValue("@billno", Trim(TextEdit26.Text))
                            cmd2.Parameters.AddWithValue("@partyname", Trim(TextEdit2.Text))
                            ' itemtrans rows are outward (isinput 'False') with transtype 'Rental
                            ' Bill' and transid = the new RentalBillID. slno here is j (0, 1, 2…),
                            ' not j + 1 as in RentalDetail. billrefno uses CInt, which raises an
                            ' error for non-numeric bill text where Val would not, and both
                            ' transactions then roll back.
                            cmd2.CommandText = "INSERT INTO [dbo].[itemtrans] ([year], [compid], [transid], [transdate], [transtype], [isinput], [slno], [itemname], [itemcode], [qty], [qtyunit], [free], [price], [priceunit], [amount], [mainunit], [innerunit], [unittype], [decimal], [unitnos], [compname], [billno], [partyname], [billrefno]) VALUES ('" & CurAcYear & "', " & MyCompanyID & ", " & insertedmainno & ", '" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "', 'Rental Bill', 'False', " & j & ", @itemname, @itemcode, " & CDec(.Item("qtycol", j).Value) & ", @qtyunit, " & CDec(.Item("freecol", j).Value) & ", " & CDec(.Item("pricecol", j).Value) & ", @priceunit, " & CDec(.Item("amountcol", j).Value) & ",  @mainunit, @innerunit, @unittype, @decplace, @unitnos, @compname, @billno, @partyname, " & CInt(TextEdit26.Text) & ");"

                            ' Runs on cmd2 inside tran2, so it commits or rolls back with the
                            ' stock transaction, not the accounting one.
                            cmd2.ExecuteNonQuery()
                        End With
                    Next
                End If
            End If

            'INSERT ROW TO TRANSDATA FOR AGENT COMISSION ..

            If isag = True Then
                ' Commission is posted only when the agent ledger, the commission ledger and a
                ' positive amount are all present. VB's And evaluates every operand, so
                ' CDec(TextEdit16.Text) runs even when a ledger id is 0, and non-numeric text
                ' jumps to the handler.
                If AgentLedgerID > 0 And CDec(TextEdit16.Text) > 0 And AgentComLedgerID > 0 Then
                    cmd.Parameters.Clear()
                    cmd.Parameters.AddWithValue("@ledgername", ComboBoxEdit12.Text)
                    cmd.Parameters.AddWithValue("@narration", reforder)
                    cmd.Parameters.AddWithValue("@refno", Trim(TextEdit26.Text))
                    ' Journal voucher under journalno: the agent ledger is credited with the
                    ' commission in TextEdit16, at slno 1.
                    cmd.CommandText = "INSERT INTO [dbo].[transdata] ([entryrefno], [date], [DrCr], [ledgername], [debit], [credit], [ledgerid], " & _
                       "[compid], [entrydirectly], [year], [slno], [narration], [taxtype], [taxper], [vouchertype], [vouchername], [refno], [isselected], [selid], [selvtype], [partamt]) VALUES(" & journalno & ", '" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & _
                       "', 'Cr', @ledgername, '0', " & _
                       CDec(TextEdit16.Text) & ", " & _
                        AgentLedgerID & ", " & MyCompanyID & ", 'False', '" & CurAcYear & "', '1', @narration, '', '0', 'Journal', 'Journal', @refno, 'False', '0', '', '0');"

                    ' No OUTPUT clause here, so ExecuteScalar has no value to return and the call
                    ' acts as a plain execute.
                    cmd.ExecuteScalar()
                    cmd.CommandText = "UPDATE ledgermastyear SET ismodified='True' WHERE ledgerid=" & AgentLedgerID & " and compid=" & MyCompanyID & " and year='" & CurAcYear & "'"
                    cmd.ExecuteNonQuery()

                    cmd.Parameters.Clear()
                    cmd.Parameters.AddWithValue("@ledgername", ComboBoxEdit17.Text)
                    cmd.Parameters.AddWithValue("@narration", reforder)
                    cmd.Parameters.AddWithValue("@refno", Trim(TextEdit26.Text))
                    ' The balancing debit of the same amount goes to the commission ledger
                    ' (AgentComLedgerID), at slno 0 under the same journalno.
                    cmd.CommandText = "INSERT INTO [dbo].[transdata] ([entryrefno], [date], [DrCr], [ledgername], [debit], [credit], [ledgerid], " & _
                       "[compid], [entrydirectly], [year], [slno], [narration], [taxtype], [taxper], [vouchertype], [vouchername], [refno], [isselected], [selid], [selvtype], [partamt]) VALUES(" & journalno & ", '" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & _
                       "', 'Dr', @ledgername, " & _
                                                    CDec(TextEdit16.Text) & _
                       ", '" & "0" & "', " & AgentComLedgerID & ", " & MyCompanyID & ", 'False', '" & CurAcYear & "', '0', @narration, '', '0', 'Journal', 'Journal', @refno, 'False', '0', '', '0');"

                    cmd.ExecuteNonQuery()
                    cmd.CommandText = "UPDATE ledgermastyear SET ismodified='True' WHERE ledgerid=" & AgentComLedgerID & " and compid=" & MyCompanyID & " and year='" & CurAcYear & "'"
                    cmd.ExecuteNonQuery()

                    ' Sets RentalMain.journalno to journalno, the same value the header insert
                    ' already wrote.
                    cmd.CommandText = "UPDATE RentalMain SET journalno=" & journalno & " WHERE RentalBillID=" & insertedmainno
                    cmd.ExecuteNonQuery()

                End If
            End If

            ' CurBalance.LastDate receives the bill date, formatted with CSDateFormat and parsed
            ' back by CDate. It is called after all add-mode writes but before the commit.
            CurBalance.LastDate(CDate(Format(DateEdit1.DateTime, CSDateFormat)))
        Else
            'MODIFY MODE

            If GeneralSetting.HaveRight(Me.Name, "RModify") = False Then
                ' Modify mode needs the RModify right. A denial rolls back both open transactions
                ' and disposes both connections, as the add path does.
                MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
                tran.Rollback()
                tran2.Rollback()
                conn.Dispose()
                conn2.Dispose()
                Exit Sub
            End If

            ' An unpaid bill is rebuilt: the header is updated in place, then its detail,
            ' add/less, Rental posting, journal and stock rows are deleted and inserted again from
            ' the form. A paid bill skips every write (see the Else branch).
            If Not IsPaid Then
                cmd.Parameters.Clear()
                cmd.Parameters.AddWithValue("@bankname", ComboBoxEdit18.Text)
                cmd.Parameters.AddWithValue("@remarks", Trim(TextEdit28.Text))
                cmd.Parameters.AddWithValue("@manpo", Trim(TextEdit10.Text))
                cmd.Parameters.AddWithValue("@agentcomledger", ComboBoxEdit17.Text)
                cmd.Parameters.AddWithValue("@agent", ComboBoxEdit12.Text)
                cmd.Parameters.AddWithValue("@custname", "" & ledgername)
                cmd.Parameters.AddWithValue("@street", Trim(TextEdit3.Text))
                cmd.Parameters.AddWithValue("@area", Trim(TextEdit4.Text))
                cmd.Parameters.AddWithValue("@place", Trim(TextEdit5.Text))
                cmd.Parameters.AddWithValue("@pincode", Trim(TextEdit6.Text))
                cmd.Parameters.AddWithValue("@rentalledger", ComboBoxEdit8.Text)
                cmd.Parameters.AddWithValue("@vname", ComboBoxEdit11.Text)
                cmd.Parameters.AddWithValue("@creditcash", ComboBoxEdit9.Text)
                cmd.Parameters.AddWithValue("@billtype", ComboBoxEdit10.Text)
                cmd.Parameters.AddWithValue("@ponos", Trim(CheckedComboBoxEdit1.Text))
                cmd.Parameters.AddWithValue("@ponosid", "" & CheckedComboBoxEdit1.Tag)
                cmd.Parameters.AddWithValue("@podate", Trim(TextEdit11.Text))
                cmd.Parameters.AddWithValue("@transportname", Trim(TextEdit8.Text))
                cmd.Parameters.AddWithValue("@vehicleno", Trim(TextEdit9.Text))
                cmd.Parameters.AddWithValue("@receiptno", Trim(TextEdit7.Text))
                cmd.Parameters.AddWithValue("@freight", ComboBoxEdit7.Text)
                cmd.Parameters.AddWithValue("@packingdetails", Trim(TextEdit1.Text))
                cmd.Parameters.AddWithValue("@salesmanname", ComboBoxEdit1.Text)
                cmd.Parameters.AddWithValue("@cashledgername", "" & CashLedgerName)
                cmd.Parameters.AddWithValue("@destination", TextEdit12.Text)
                cmd.Parameters.AddWithValue("@payterms", Trim(TextEdit13.Text))
                cmd.Parameters.AddWithValue("@attdoc1", atta1)
                cmd.Parameters.AddWithValue("@attdoc2", atta2)
                cmd.Parameters.AddWithValue("@billrefno", Val(TextEdit26.Text))
                ' Updates the header matched on RentalBillID, RentalBillRefNo, company and year.
                ' journalno is reset to ExJournalNumber, transrefno to TransRefNumber and
                ' iscancelled back to 'False'. transid is set later, once the new debit row
                ' exists.
                cmd.CommandText = "UPDATE RentalMain SET rentalfromdate='" & Format(DateEdit7.DateTime, "MM/dd/yyyy") & "', rentaltodate='" & Format(DateEdit8.DateTime, "MM/dd/yyyy") & "', duedate='" & Format(DateEdit6.DateTime, "MM/dd/yyyy") & "', bankid=" & BankID & ", bankname=@bankname, iscancelled='False', remarks=@remarks, manpo=@manpo, AgentAmt=" & CDec(TextEdit16.Text) & ", journalno=" & ExJournalNumber & ", agentcomledger=@agentcomledger, agentcomledgerid=" & AgentComLedgerID & ",  agent=@agent, agentid=" & AgentLedgerID & ", agentper=" & CDec(TextEdit15.Text) & ", rentaldate='" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "', Customername=@custname, street=@street, area=@area, place=@place, pincode=@pincode, ledgerid=" & LedgerID & ", CustomerID=" & CustomerID & ", Rentalledger=@rentalledger, Rentalledgerid=" & RentalLedgerID & ", RentalVName=@vname, creditcash=@creditcash, billtype=@billtype, ponos=@ponos, ponosid=@ponosid, podate=@podate, subtotal=" & CDec(Label2.Text) & ", roff=" & CDec(TextEdit17.Text) & ", billamount=" & CDec(Label1.Text) & ", transportname=@transportname, vehicleno=@vehicleno, receiptno=@receiptno, freight=@freight, packingdetails=@packingdetails, transrefno=" & TransRefNumber & ", salesmanname=@salesmanname, salesmanempid=" & RentalExID & ", cashledgerid=" & CashLedgerId & ", cashledgername=@cashledgername, destination=@destination, payterms=@payterms, attdoc1=@attdoc1, attdoc2=@attdoc2 WHERE RentalBillID=" & RentalBillID & " and RentalBillRefNo=@billrefno and compid=" & MyCompanyID & " and year='" & CurAcYear & "'"
                cmd.ExecuteNonQuery()

                cmd.Parameters.Clear()
                cmd.Parameters.AddWithValue("@billrefno", Val(TextEdit26.Text))
                ' Old lines are deleted rather than matched, so the grid's current rows fully
                ' replace them.
                cmd.CommandText = "DELETE from RentalDetail WHERE RentalBillID=" & RentalBillID & " and RentalBillRefNo=@billrefno and compid=" & MyCompanyID & " and year='" & CurAcYear & "'"
                cmd.ExecuteNonQuery()
                cmd.Parameters.Clear()
                cmd.Parameters.AddWithValue("@billrefno", Val(TextEdit26.Text))
                cmd.CommandText = "DELETE from RentalSub WHERE RentalBillID=" & RentalBillID & " and RentalBillRefNo=@billrefno and compid=" & MyCompanyID & " and year='" & CurAcYear & "'"
                cmd.ExecuteNonQuery()

                cmd.Parameters.Clear()
                ' This must run before the transdata delete below. It finds the ledgers through
                ' the join on the bill's existing Rental postings, and once those rows are deleted
                ' the join would find nothing. This also flags ledgers that have been dropped from
                ' the bill.
                cmd.CommandText = "Update LedgerMastYear SET IsModified = 'True' FROM LedgerMastYear " & _
                    "INNER JOIN TransData ON LedgerMastYear.LedgerID = TransData.LedgerID " & _
                    "WHERE transdata.ledgerid=ledgermastyear.ledgerid and (TransData.VoucherType = 'Rental') AND (TransData.EntryRefno = " & TransRefNumber & ") AND " & _
                    "(TransData.EntryDirectly = 'False') and TransData.CompID =" & MyCompanyID & " AND (TransData.Year ='" & CurAcYear & "')"
                cmd.ExecuteNonQuery()

                cmd.Parameters.Clear()
                ' Removes only this bill's generated Rental postings (entrydirectly 'False',
                ' entryrefno = TransRefNumber) for this company and year.
                cmd.CommandText = "DELETE from transdata WHERE entrydirectly='False' and entryrefno=" & TransRefNumber & " and vouchertype='Rental' and compid=" & MyCompanyID & " and year='" & CurAcYear & "'"
                cmd.ExecuteNonQuery()


                ' Any earlier commission journal is removed by its number. Whether it is posted
                ' again depends on the agent checks further down.
                If ExJournalNumber > 0 Then
                    cmd.CommandText = "DELETE from transdata WHERE entrydirectly='False' and entryrefno=" & ExJournalNumber & " and vouchername='Journal' and vouchertype='Journal' and compid=" & MyCompanyID & " and year='" & CurAcYear & "'"
                    cmd.ExecuteNonQuery()
                End If


                ' Deletes the bill's stock rows on the stock connection, matched on company name,
                ' id, year, transtype 'Rental Bill' and transid = RentalBillID. With
                ' IsSingleStkSystem off, existing itemtrans rows are not touched.
                If IsSingleStkSystem Then
                    cmd2.Parameters.Clear()
                    cmd2.Parameters.AddWithValue("@compname", "" & GeneralSetting.MyCompanyName)
                    cmd2.CommandText = "DELETE FROM itemtrans WHERE compname=@compname and compid=" & MyCompanyID & " and year='" & CurAcYear & "' and transtype='Rental Bill' and transid=" & RentalBillID
                    cmd2.ExecuteNonQuery()
                End If

                ' TransID of the new debit row, written back to RentalMain.transid. It stays 0
                ' when the bill is neither cash nor credit.
                Dim lastTRANNO As Integer = 0

                If ComboBoxEdit9.Text = "Credit Bill" Then
                    cmd.Parameters.Clear()
                    cmd.Parameters.AddWithValue("@ledgername", Trim(TextEdit2.Text))
                    cmd.Parameters.AddWithValue("@narration", reforder)
                    cmd.Parameters.AddWithValue("@vname", ComboBoxEdit11.Text)
                    cmd.Parameters.AddWithValue("@refno", Trim(TextEdit26.Text))
                    ' Posted again under the bill's existing TransRefNumber, so the Rental entries
                    ' keep the same entryrefno as before the edit.
                    cmd.CommandText = "INSERT INTO [dbo].[transdata] ([entryrefno], [date], [DrCr], [ledgername], [debit], [credit], [ledgerid], " & _
                        "[compid], [entrydirectly], [year], [slno], [narration], [taxtype], [taxper], [vouchertype], [vouchername], [refno], [isselected], [selid], [selvtype], [partamt]) OUTPUT INSERTED.TransID VALUES(" & TransRefNumber & ", '" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & _
                        "', 'Dr', @ledgername, " & CDec(Label1.Text) & ", '" & "0" & "', " & _
                            LedgerID & ",  " & MyCompanyID & ", 'False', '" & CurAcYear & "', '0', @narration, '', '0', 'Rental', @vname, @refno, 'False', '0', '', '0');"

                    lastTRANNO = cmd.ExecuteScalar
                    cmd.CommandText = "UPDATE ledgermastyear SET ismodified='True' WHERE ledgerid=" & LedgerID & " and compid=" & MyCompanyID & " and year='" & CurAcYear & "'"
                    cmd.ExecuteNonQuery()

                ElseIf ComboBoxEdit9.Text = "Cash Bill" Then

                    cmd.Parameters.Clear()
                    cmd.Parameters.AddWithValue("@ledgername", "" & CashLedgerName)
                    cmd.Parameters.AddWithValue("@narration", reforder)
                    cmd.Parameters.AddWithValue("@vname", ComboBoxEdit11.Text)
                    cmd.Parameters.AddWithValue("@refno", Trim(TextEdit26.Text))
                    cmd.CommandText = "INSERT INTO [dbo].[transdata] ([entryrefno], [date], [DrCr], [ledgername], [debit], [credit], [ledgerid], " & _
                        "[compid], [entrydirectly], [year], [slno], [narration], [taxtype], [taxper], [vouchertype], [vouchername], [refno], [isselected], [selid], [selvtype], [partamt]) OUTPUT INSERTED.TransID VALUES(" & TransRefNumber & ", '" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & _
                        "', 'Dr', @ledgername, " & CDec(Label1.Text) & ", '" & _
                        "0" & "', " & CashLedgerId & ",  " & MyCompanyID & ", 'False', '" & CurAcYear & "', '0', @narration, '', '0', 'Rental', @vname, @refno, 'False', '0', '', '0');"

                    lastTRANNO = cmd.ExecuteScalar
                    cmd.CommandText = "UPDATE ledgermastyear SET ismodified='True' WHERE ledgerid=" & CashLedgerId & " and compid=" & MyCompanyID & " and year='" & CurAcYear & "'"
                    cmd.ExecuteNonQuery()
                End If

                cmd.Parameters.Clear()
                cmd.Parameters.AddWithValue("@billrefno", Val(TextEdit26.Text))
                ' Runs before the add/less loop reuses lastTRANNO, so the stored transid is the
                ' debit row's id.
                cmd.CommandText = "UPDATE RentalMain SET transid=" & lastTRANNO & " WHERE RentalBillID=" & RentalBillID & " and RentalBillRefNo=@billrefno and compid=" & MyCompanyID & " and year='" & CurAcYear & "'"
                cmd.ExecuteNonQuery()

                cmd.Parameters.Clear()
                cmd.Parameters.AddWithValue("@ledgername", ComboBoxEdit8.Text)
                cmd.Parameters.AddWithValue("@narration", reforder)
                cmd.Parameters.AddWithValue("@vname", ComboBoxEdit11.Text)
                cmd.Parameters.AddWithValue("@refno", Trim(TextEdit26.Text))
                ' The same rental credit as in add mode: Label2 + TextEdit17 is credited to
                ' RentalLedgerID at slno 1.
                cmd.CommandText = "INSERT INTO [dbo].[transdata] ([entryrefno], [date], [DrCr], [ledgername], [debit], [credit], [ledgerid], " & _
                    "[compid], [entrydirectly], [year], [slno], [narration], [taxtype], [taxper], [vouchertype], [vouchername], [refno], [isselected], [selid], [selvtype], [partamt]) VALUES(" & TransRefNumber & ", '" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & _
                    "', 'Cr', @ledgername, '0', " & _
                    CDec(Label2.Text) + CDec(TextEdit17.Text) & ", " & _
                    RentalLedgerID & ",  " & MyCompanyID & ", 'False', '" & CurAcYear & "', '1', @narration, '', '0', 'Rental', @vname, @refno, 'False', '0', '', '0');"
                cmd.ExecuteNonQuery()
                cmd.CommandText = "UPDATE ledgermastyear SET ismodified='True' WHERE ledgerid=" & RentalLedgerID & " and compid=" & MyCompanyID & " and year='" & CurAcYear & "'"
                cmd.ExecuteNonQuery()


                ' Detail rows are inserted again against the existing RentalBillID, numbered j + 1
                ' as in add mode.
                For j = 0 To DataGridView1.RowCount - 1
                    With DataGridView1
                        'insert query no. 2 with detail

                        cmd.Parameters.Clear()
                        cmd.Parameters.AddWithValue("@itemcode", Trim(.Item("itemcodecol", j).Value))
                        cmd.Parameters.AddWithValue("@itemname", Trim(.Item("itemnamecol", j).Value))
                        cmd.Parameters.AddWithValue("@qtyunit", Trim(.Item("qtyunitcol", j).Value))
                        cmd.Parameters.AddWithValue("@priceunit", Trim(.Item("priceunitcol", j).Value))
                        cmd.Parameters.AddWithValue("@itemid", .Item("itemidcol", j).Value)
                        cmd.Parameters.AddWithValue("@mainunit", Trim(.Item("mainunitcol", j).Value))
                        cmd.Parameters.AddWithValue("@innerunit", Trim(.Item("innerunitcol", j).Value))
                        cmd.Parameters.AddWithValue("@unittype", Trim(.Item("unittypecol", j).Value))
                        cmd.Parameters.AddWithValue("@decplace", .Item("decplacecol", j).Value)
                        cmd.Parameters.AddWithValue("@unitnos", .Item("unitnoscol", j).Value)
                        cmd.Parameters.AddWithValue("@salesper", Trim(.Item("Salespercol", j).Value))
                        cmd.Parameters.AddWithValue("@dutytype", "" & .Item("dutytypecol", j).Value)
                        cmd.Parameters.AddWithValue("@description", "" & CStr(.Item("descriptioncol", j).Value))
                        cmd.Parameters.AddWithValue("@godname", "" & CStr(.Item("godnamecol", j).Value))
                        cmd.CommandText = "INSERT INTO [dbo].[RentalDetail] ([RentalBillID], [RentalBillRefNo], [year], [compid], [CustomerID], [ledgerid], [slno], [itemcode], [itemname], [qty], [qtyunit], [free], [price], [priceunit], [dis], [sdis], [amount], [itemid], [mainunit], [innerunit], [unittype], [decplace], [unitnos], [Salesper], [dutytype], [vatper], [description], [purprice], [iscancelled], [rentalordid], [isreturn], [returnid], [godid], [godname]) VALUES(" & _
                            RentalBillID & ", " & Val(TextEdit26.Text) & ", '" & CurAcYear & "', " & MyCompanyID & ", " & CustomerID & ", " & LedgerID & ", " & j + 1 & " , @itemcode, @itemname, " & CDec(.Item("qtycol", j).Value) & ", @qtyunit, " & CDec(.Item("freecol", j).Value) & ", " & CDec(.Item("pricecol", j).Value) & ", @priceunit,  " & CDec(.Item("discol", j).Value) & ", " & CDec(.Item("schemediscol", j).Value) & ", " & CDec(.Item("amountcol", j).Value) & ",  " & _
                            "@itemid, @mainunit, @innerunit, @unittype, " & _
                            "@decplace, @unitnos, @salesper, @dutytype, " & _
                            CDec(.Item("vatpercol", j).Value) & ", @description, " & CDec(.Item("purpricecol", j).Value) & ", 'False', " & CInt(.Item("salesordidcol", j).Value) & ", 'False', '0', " & CInt(.Item("godidcol", j).Value) & ", @godname);"

                        cmd.ExecuteNonQuery()
                    End With
                Next
                ' Add/less rows are posted again exactly as for a new bill, but under
                ' TransRefNumber and RentalBillID.
                If DataGridView2.RowCount > 0 Then
                    For j = 0 To DataGridView2.RowCount - 1
                        With DataGridView2
                            Dim debit As Decimal
                            Dim credit As Decimal
                            If .Item("addlesscol", j).Value = "Add" Then
                                drcr = "Cr"
                                credit = CDec(.Item("amountcol1", j).Value)
                                debit = 0
                            Else
                                drcr = "Dr"
                                debit = CDec(.Item("amountcol1", j).Value)
                                credit = 0
                            End If

                            cmd.Parameters.Clear()
                            cmd.Parameters.AddWithValue("@ledgername", "" & .Item("detailscol", j).Value)
                            cmd.Parameters.AddWithValue("@ledgerid", .Item("ledgeridcol1", j).Value)
                            cmd.Parameters.AddWithValue("@narration", reforder)
                            cmd.Parameters.AddWithValue("@taxtype", "" & .Item("taxtypecol", j).Value)
                            cmd.Parameters.AddWithValue("@vname", ComboBoxEdit11.Text)
                            cmd.Parameters.AddWithValue("@refno", Trim(TextEdit26.Text))
                            cmd.CommandText = "INSERT INTO [dbo].[transdata] ([entryrefno], [date], [DrCr], [ledgername], [debit], [credit], [ledgerid], " & _
                                "[compid], [entrydirectly], [year], [slno], [narration], [taxtype], [taxper], [vouchertype], [vouchername], [refno], [isselected], [selid], [selvtype], [partamt]) OUTPUT INSERTED.TransID VALUES(" & TransRefNumber & ", '" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & _
                                "', '" & drcr & "', @ledgername, " & debit & ", " & credit & ", " & _
                                    "@ledgerid, " & MyCompanyID & ", 'False', '" & CurAcYear & "', " & j + 2 & ", @narration, @taxtype, " & _
                                    CDec(.Item("taxpercol", j).Value) & ", 'Rental', @vname, @refno, 'False', '0', '', '0');"
                            ' lastTRANNO has already been saved to RentalMain, so overwriting it
                            ' here does not change the stored transid.
                            lastTRANNO = cmd.ExecuteScalar

                            cmd.Parameters.Clear()
                            cmd.Parameters.AddWithValue("@ledgerid", .Item("ledgeridcol1", j).Value)
                            cmd.CommandText = "UPDATE ledgermastyear SET ismodified='True' WHERE ledgerid=@ledgerid and compid=" & MyCompanyID & " and year='" & CurAcYear & "'"
                            cmd.ExecuteNonQuery()

                            cmd.Parameters.Clear()
                            cmd.Parameters.AddWithValue("@billrefno", Val(TextEdit26.Text))
                            cmd.Parameters.AddWithValue("@ledgerid", .Item("ledgeridcol1", j).Value)
                            cmd.Parameters.AddWithValue("@ledgername", Trim(.Item("detailscol", j).Value))
                            cmd.Parameters.AddWithValue("@addless", Trim(.Item("addlesscol", j).Value))
                            cmd.Parameters.AddWithValue("@taxtype", "" & .Item("taxtypecol", j).Value)
                            cmd.Parameters.AddWithValue("@taxper", .Item("taxpercol", j).Value)
                            cmd.CommandText = "INSERT INTO [dbo].[RentalSub] ([RentalBillID], [RentalBillRefNo], [CustomerID], [ledgerid], [ledgername], [addless], [amount], [taxtype], [taxper], [compid], [year], [slno]) VALUES(" & _
                                RentalBillID & ", @billrefno, " & CustomerID & ", @ledgerid, @ledgername, @addless, " & _
                                    CDec(.Item("amountcol1", j).Value) & ", " & _
                                    "@taxtype, @taxper, " & MyCompanyID & ",  '" & CurAcYear & "', " & j + 1 & ");"
                            cmd.ExecuteNonQuery()

                        End With
                    Next
                End If

                ' Stock rows are written again with transid = RentalBillID. As in add mode, a 'DC
                ' Bill' or IsSingleStkSystem being off skips them.
                If ComboBoxEdit10.Text <> "DC Bill" Then
                    If IsSingleStkSystem Then
                        For j = 0 To DataGridView1.RowCount - 1
                            With DataGridView1
                                'insert item trans query...
                                cmd2.Parameters.Clear()
                                cmd2.Parameters.AddWithValue("@itemname", Trim(.Item("itemnamecol", j).Value))
                                cmd2.Parameters.AddWithValue("@itemcode", Trim(.Item("itemcodecol", j).Value))
                                cmd2.Parameters.AddWithValue("@qtyunit", Trim(.Item("qtyunitcol", j).Value))
                                cmd2.Parameters.AddWithValue("@priceunit", Trim(.Item("priceunitcol", j).Value))
                                cmd2.Parameters.AddWithValue("@mainunit", Trim(.Item("mainunitcol", j).Value))
                                cmd2.Parameters.AddWithValue("@innerunit", Trim(.Item("innerunitcol", j).Value))
                                cmd2.Parameters.AddWithValue("@unittype", Trim(.Item("unittypecol", j).Value))
                                cmd2.Parameters.AddWithValue("@decplace", .Item("decplacecol", j).Value)
                                cmd2.Parameters.AddWithValue("@unitnos", .Item("unitnoscol", j).Value)
                                cmd2.Parameters.AddWithValue("@compname", "" & GeneralSetting.MyCompanyName)
                                cmd2.Parameters.AddWithValue("@billno", Trim(TextEdit26.Text))
                                cmd2.Parameters.AddWithValue("@partyname", Trim(TextEdit2.Text))
                                cmd2.CommandText = "INSERT INTO [dbo].[itemtrans] ([year], [compid], [transid], [transdate], [transtype], [isinput], [slno], [itemname], [itemcode], [qty], [qtyunit], [free], [price], [priceunit], [amount], [mainunit], [innerunit], [unittype], [decimal], [unitnos], [compname], [billno], [partyname], [billrefno]) VALUES ('" & CurAcYear & "', " & MyCompanyID & ", " & RentalBillID & ", '" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "', 'Rental Bill', 'False', " & j & ", @itemname, @itemcode, " & CDec(.Item("qtycol", j).Value) & ", @qtyunit, " & CDec(.Item("freecol", j).Value) & ", " & CDec(.Item("pricecol", j).Value) & ", @priceunit, " & CDec(.Item("amountcol", j).Value) & ",  @mainunit, @innerunit, @unittype, @decplace, @unitnos, @compname, @billno, @partyname, " & CInt(TextEdit26.Text) & ");"

                                ' Runs inside tran2 after the delete above on the same
                                ' transaction, so once tran2 commits only the new stock rows
                                ' remain.
                                cmd2.ExecuteNonQuery()
                            End With
                        Next
                    End If
                End If

                'INSERT ROW TO TRANSDATA FOR AGENT COMISSION ..
                If isag = True Then
                    ' The same commission test as in add mode. When it fails, any old journal
                    ' deleted above is not posted again, and RentalMain.journalno keeps the
                    ' ExJournalNumber value from the header update.
                    If AgentLedgerID > 0 And CDec(TextEdit16.Text) > 0 And AgentComLedgerID > 0 Then

                        ' An edited bill that already had a commission journal reuses
                        ' ExJournalNumber as the entryrefno, so its journal number does not change
                        ' across edits.
                        If ExJournalNumber > 0 Then

                            cmd.Parameters.Clear()
                            cmd.Parameters.AddWithValue("@ledgername", ComboBoxEdit12.Text)
                            cmd.Parameters.AddWithValue("@narration", reforder)
                            cmd.Parameters.AddWithValue("@refno", Trim(TextEdit26.Text))
                            cmd.CommandText = "INSERT INTO [dbo].[transdata] ([entryrefno], [date], [DrCr], [ledgername], [debit], [credit], [ledgerid], " & _
                                "[compid], [entrydirectly], [year], [slno], [narration], [taxtype], [taxper], [vouchertype], [vouchername], [refno], [isselected], [selid], [selvtype], [partamt]) VALUES(" & ExJournalNumber & ", '" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & _
                                "', 'Cr', @ledgername, '0', " & _
                                CDec(TextEdit16.Text) & ", " & _
                                 AgentLedgerID & ", " & MyCompanyID & ", 'False', '" & CurAcYear & "', '1', @narration, '', '0', 'Journal', 'Journal', @refno, 'False', '0', '', '0');"

                            cmd.ExecuteScalar()
                            cmd.CommandText = "UPDATE ledgermastyear SET ismodified='True' WHERE ledgerid=" & AgentLedgerID & " and compid=" & MyCompanyID & " and year='" & CurAcYear & "'"
                            cmd.ExecuteNonQuery()

                            cmd.Parameters.Clear()
                            cmd.Parameters.AddWithValue("@ledgername", ComboBoxEdit17.Text)
                            cmd.Parameters.AddWithValue("@narration", reforder)
                            cmd.Parameters.AddWithValue("@refno", Trim(TextEdit26.Text))
                            cmd.CommandText = "INSERT INTO [dbo].[transdata] ([entryrefno], [date], [DrCr], [ledgername], [debit], [credit], [ledgerid], " & _
                               "[compid], [entrydirectly], [year], [slno], [narration], [taxtype], [taxper], [vouchertype], [vouchername], [refno], [isselected], [selid], [selvtype], [partamt]) VALUES(" & ExJournalNumber & ", '" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & _
                               "', 'Dr', @ledgername, " & _
                                                            CDec(TextEdit16.Text) & _
                               ", '" & "0" & "', " & AgentComLedgerID & ", " & MyCompanyID & ", 'False', '" & CurAcYear & "', '0', @narration, '', '0', 'Journal', 'Journal', @refno, 'False', '0', '', '0');"

                            cmd.ExecuteNonQuery()
                            cmd.CommandText = "UPDATE ledgermastyear SET ismodified='True' WHERE ledgerid=" & AgentComLedgerID & " and compid=" & MyCompanyID & " and year='" & CurAcYear & "'"
                            cmd.ExecuteNonQuery()

                            ' Writes the reused number; the header update already set the same
                            ' value.
                            cmd.CommandText = "UPDATE RentalMain SET journalno=" & ExJournalNumber & " WHERE RentalBillID=" & RentalBillID
                            cmd.ExecuteNonQuery()

                        Else
                            ' No earlier journal: a new one is posted under the journalno fetched
                            ' at the start, with the same Cr agent and Dr commission pair.
                            cmd.Parameters.Clear()
                            cmd.Parameters.AddWithValue("@ledgername", ComboBoxEdit12.Text)
                            cmd.Parameters.AddWithValue("@narration", reforder)
                            cmd.Parameters.AddWithValue("@refno", Trim(TextEdit26.Text))
                            cmd.CommandText = "INSERT INTO [dbo].[transdata] ([entryrefno], [date], [DrCr], [ledgername], [debit], [credit], [ledgerid], " & _
                          "[compid], [entrydirectly], [year], [slno], [narration], [taxtype], [taxper], [vouchertype], [vouchername], [refno], [isselected], [selid], [selvtype], [partamt]) VALUES(" & journalno & ", '" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & _
                          "', 'Cr', @ledgername, '0', " & _
                          CDec(TextEdit16.Text) & ", " & _
                           AgentLedgerID & ", " & MyCompanyID & ", 'False', '" & CurAcYear & "', '1', @narration, '', '0', 'Journal', 'Journal', @refno, 'False', '0', '', '0');"

                            cmd.ExecuteScalar()
                            cmd.CommandText = "UPDATE ledgermastyear SET ismodified='True' WHERE ledgerid=" & AgentLedgerID & " and compid=" & MyCompanyID & " and year='" & CurAcYear & "'"
                            cmd.ExecuteNonQuery()

                            cmd.Parameters.Clear()
                            cmd.Parameters.AddWithValue("@ledgername", ComboBoxEdit17.Text)
                            cmd.Parameters.AddWithValue("@narration", reforder)
                            cmd.Parameters.AddWithValue("@refno", Trim(TextEdit26.Text))
                            cmd.CommandText = "INSERT INTO [dbo].[transdata] ([entryrefno], [date], [DrCr], [ledgername], [debit], [credit], [ledgerid], " & _
                               "[compid], [entrydirectly], [year], [slno], [narration], [taxtype], [taxper], [vouchertype], [vouchername], [refno], [isselected], [selid], [selvtype], [partamt]) VALUES(" & journalno & ", '" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & _
                               "', 'Dr', @ledgername, " & _
                                                            CDec(TextEdit16.Text) & _
                               ", '" & "0" & "', " & AgentComLedgerID & ", " & MyCompanyID & ", 'False', '" & CurAcYear & "', '0', @narration, '', '0', 'Journal', 'Journal', @refno, 'False', '0', '', '0');"

                            cmd.ExecuteNonQuery()
                            cmd.CommandText = "UPDATE ledgermastyear SET ismodified='True' WHERE ledgerid=" & AgentComLedgerID & " and compid=" & MyCompanyID & " and year='" & CurAcYear & "'"
                            cmd.ExecuteNonQuery()

                            ' Records the newly used journalno on the edited bill, replacing the
                            ' ExJournalNumber value written by the header update.
                            cmd.CommandText = "UPDATE RentalMain SET journalno=" & journalno & " WHERE RentalBillID=" & RentalBillID
                            cmd.ExecuteNonQuery()

                        End If

                    End If
                End If
                ' The same CurBalance.LastDate call as on the add path, made only when the bill
                ' was rebuilt.
                CurBalance.LastDate(CDate(Format(DateEdit1.DateTime, CSDateFormat)))
            Else

                ' A paid bill is left as it is. The message goes to the status bar, Timer1 is
                ' enabled, and the same text appears in a dialog. The transactions, which hold no
                ' writes, are still committed below.
                If IsPaid = True Then
                    ToolStripStatusLabel1.Text = "PAYMENT RECEIVED for this BILL..! First Remove Payment Received Entry for this Bill..! After You Can Delete this bill..!!"
                    Timer1.Enabled = True
                    MsgBox("PAYMENT RECEIVED for this BILL..! First Remove Payment Received Entry for this Bill..! After You Can Delete this bill..!!", MsgBoxStyle.Critical, "PAYMENT RECEIVED..!!")
                End If

            End If

        End If


        ' Reached by every path that did not return early: add, unpaid modify, and the paid case
        ' that wrote nothing. The accounting transaction commits first, then the stock
        ' transaction.
        tran.Commit()
        tran2.Commit()
        ' No success message for a paid bill, which was not saved; new bills and unpaid edits show
        ' it.
        If RentalBillID = 0 Or Not IsPaid Then MsgBox("Saved Successfully..!!")

        ' After the commit, tran and tran2 are cleared, so an error during the print step below
        ' skips the rollback in the handler. Both connections are closed and disposed here.
        tran = Nothing
        cmd = Nothing
        conn.Close()
        conn.Dispose()

        tran2 = Nothing
        cmd2 = Nothing
        conn2.Close()
        conn2.Dispose()

        ' Asked after every committed save, including the paid-bill case.
        Dim Ans As MsgBoxResult = MsgBox("Are You Want to PRINT..?", MsgBoxStyle.YesNo, "Print..?")

        ' Yes hides GroupControl5 and clicks ToolStripButton5; No clicks ToolStripButton1. Those
        ' handlers run after the data is already committed.
        If Ans = MsgBoxResult.Yes Then
            GroupControl5.Visible = False
            ToolStripButton5.PerformClick()
        Else
            ToolStripButton1.PerformClick()
        End If


        ' Ends the method before the handler. Without it, a successful save would fall into the ex
        ' block and show an error box.
        Exit Sub
' Reached on any runtime error in this method. Any transaction still open is rolled back and the
' connections are released, then the error number and description are shown.
ex:
        'rollback and exit..
        If tran IsNot Nothing AndAlso tran.Connection IsNot Nothing Then tran.Rollback()
        ' The Connection test skips a transaction that has already been committed or rolled back,
        ' because SqlTransaction.Connection returns Nothing after either. The same test guards
        ' tran on the line above. If the error came before the transactions were begun, both
        ' variables are still Nothing.
        If tran2 IsNot Nothing AndAlso tran2.Connection IsNot Nothing Then tran2.Rollback()
        ' If the error came before the connections were created, conn and conn2 are still Nothing
        ' and are skipped. Otherwise they are disposed whether or not they were opened.
        If conn IsNot Nothing Then conn.Dispose()
        If conn2 IsNot Nothing Then conn2.Dispose()
        ' Err.Number and Err.Description describe the error that caused the jump. The method then
        ' ends without the print prompt.
        MsgBox(Err.Number & " - " & Err.Description)

    End Sub

End Class
