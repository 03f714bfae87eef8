' Saves a cash sales bill from the form into two databases, each under its own transaction: a
' finance connection for ledger, bill and commission rows, and a stock connection that gets item
' movement rows only when GeneralSetting.IsSingleStkSystem is set. The Click handler branches on
' SalesBillID. Zero inserts a new bill with its cash and sales ledger entries, item lines,
' DataGridView2 rows, stock rows and an optional agent commission journal. A non-zero id on an
' unpaid bill updates the header, deletes the old lines, ledger entries, stock rows and journal,
' and inserts them again from the grids. Form text reaches SQL through parameters set by
' SetSqlParameter or directly in the command text, and a runtime error before the commits rolls
' back both transactions.
#Region "Imports"
Imports System.Data.SqlClient
Imports System.Configuration
Imports easyGen.AGeneralFunctions
Imports easyaccount.ReportEngine
#End Region

Partial Public Class CashBill
    Inherits System.Windows.Forms.Form


#Region "Save"
    ''' <summary>
    ''' Works entirely from form state: the grids, text boxes and combo boxes, plus form-level
    ''' values such as SalesBillID, CashLedgerID, SalesLedgerID, CustomerID, AgentLedgerID,
    ''' AgentComLedgerID, IsDummyBill, IsPaid and the Ex values used on edit. SalesBillID equal to
    ''' zero selects the new-bill path, and any other value selects the edit path. transCR carries
    ''' every finance statement and cmd every stock statement, so the parameters set on each command
    ''' are visible to all later statements on that same command.
    ''' </summary>
    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click

        ' Any runtime error jumps to ErrHand, which rolls back both transactions. A non-numeric
        ' amount, price or bill-number cell ends the whole save that way.
        On Error GoTo ErrHand

        ' Both ledger checks run before any connection is opened, so a missing ledger leaves
        ' nothing to roll back.
        If LedgerModule.IsCashLedgerFound = False Then
            MsgBox("Cash Ledger Not Found..! Please Create NEW CASH LEDGER in Accounts>Ledger Master..!!", MsgBoxStyle.Critical, "NOT ABLE TO SAVE..!!")
            Exit Sub
        End If

        If LedgerModule.IsSalesLedgerFound = False Then
            MsgBox("Sales Ledger Not Found..! Please Create NEW SALES LEDGER in Accounts>Ledger Master..!!", MsgBoxStyle.Critical, "NOT ABLE TO SAVE..!!")
            Exit Sub
        End If

        Dim result As MsgBoxResult
        Dim transCR As SqlCommand
        Dim cmd As SqlCommand
        Dim myTrans As SqlTransaction

        ' One counter serves all four grid loops. Each loop resets it from zero, and the slno
        ' values written by every loop are derived from it.
        Dim I As Integer = 0

        ' Entry number shared by every Sales ledger row of a new bill: the cash debit, the sales
        ' credit and each DataGridView2 row. It is also stored as transrefno on the bill header,
        ' which is how an edit finds these rows again through ExTransRefNumber.
        Dim TransRefNo As Integer = 0
        ' The narration is built from the bill number as typed.
        Dim ERefNo As String = "As Per Sales Bill No :" & Trim(TextEdit26.Text)
        ' Shared across the DataGridView2 passes. Each pass assigns all three values before they
        ' are used, so nothing carries over from the previous row.
        Dim DrCr As String = ""
        Dim CrAmount, DrAmount As Decimal

        Dim FinConStr As String
        Dim FinCon As SqlConnection
        Dim StockCon As SqlConnection
        Dim StockTrans As SqlTransaction

        Dim JournalNo As Integer = 0

        ' This decides whether the commission journal is posted at all. Line amounts and other
        ' totals do not affect it.
        Dim IsTransaction As Boolean = IsSalesAgentAccount()

        ' JournalNo is read once and serves two roles. It is the commission journal's entry number
        ' and the journalno stored on the bill.
        JournalNo = LoadJournalNo()

        ' Finance statements use the connection string under the appSettings key
        ' MyConnectionString. Stock statements use GeneralSetting.StockConStr, so the two
        ' transactions are separate even if both strings name the same database.
        FinConStr = ConfigurationManager.AppSettings("MyConnectionString")

        FinCon = New SqlConnection(FinConStr)

        ' The connection has to be open before BeginTransaction is called below. If Open fails,
        ' myTrans is still Nothing and ErrHand skips the finance rollback.
        FinCon.Open()

        transCR = New SqlCommand
        transCR.Connection = FinCon

        ' Ledger, bill and commission writes share this transaction on the finance database. Stock
        ' rows use a separate connection and transaction, and each transaction is committed or
        ' rolled back by itself.
        myTrans = FinCon.BeginTransaction
        ' SqlClient refuses to run a command on a connection that has a pending local transaction
        ' unless the command's Transaction is that transaction. Every transCR statement below
        ' depends on this assignment.
        transCR.Transaction = myTrans

        StockCon = New SqlConnection(GeneralSetting.StockConStr)
        StockCon.Open()

        cmd = New SqlCommand
        cmd.Connection = StockCon

        StockTrans = StockCon.BeginTransaction
        ' Same requirement on the stock side. All cmd statements, including the delete on edit,
        ' run inside StockTrans.
        cmd.Transaction = StockTrans

        ' Only a new bill gets a fresh voucher number. If the typed bill number is already taken,
        ' it is replaced before @RefNo is set below. On edit, TransRefNo stays 0.
        If SalesBillID = 0 Then
            ' CInt raises on an empty or non-numeric bill number, which sends control to ErrHand
            ' with both transactions already open. When the number is taken, NextOrderNo replaces
            ' the text box value and the narration is rebuilt. This has to happen before @ERefNo
            ' and @RefNo are set below, because those parameters take the text as it is at that
            ' moment.
            If IsNextSalesBillNoFound(CInt((TextEdit26.Text))) Then
                TextEdit26.Text = NextOrderNo()
                ERefNo = "As Per Sales Bill No :" & Trim(TextEdit26.Text)
            End If
            ' Called only after the bill number has been settled, so every ledger row of this bill
            ' shares the returned entry number.
            TransRefNo = LoadSalesNo()


        End If

        ' These parameters are set once and reused by every command run on transCR below. Row
        ' loops overwrite their own parameters each pass.
        SetSqlParameter(transCR, "@CashLedgerName", CashLedgerName)
        SetSqlParameter(transCR, "@ERefNo", ERefNo)
        SetSqlParameter(transCR, "@VoucherName", ComboBoxEdit11.Text)
        ' On a new bill this trimmed bill number is written as refno on every ledger row and as
        ' Salesbillrefno on the header and on the Salesbillsub rows. On edit, old rows are matched
        ' through @ExRefNo instead, so a changed bill number takes effect in the re-inserted rows.
        SetSqlParameter(transCR, "@RefNo", Trim(TextEdit26.Text))
        SetSqlParameter(transCR, "@CustomerName", Trim(TextEdit2.Text))
        SetSqlParameter(transCR, "@Street", Trim(TextEdit3.Text))
        SetSqlParameter(transCR, "@Area", Trim(TextEdit4.Text))
        SetSqlParameter(transCR, "@Place", Trim(TextEdit5.Text))
        SetSqlParameter(transCR, "@Pincode", Trim(TextEdit6.Text))
        SetSqlParameter(transCR, "@SalesLedger", ComboBoxEdit8.Text)
        SetSqlParameter(transCR, "@SalesmanName", ComboBoxEdit1.Text)
        SetSqlParameter(transCR, "@AgentName", ComboBoxEdit12.Text)
        SetSqlParameter(transCR, "@AgentComLedger", ComboBoxEdit17.Text)
        SetSqlParameter(transCR, "@PriceListNo", ComboBoxEdit19.Text)
        SetSqlParameter(transCR, "@Remarks", Trim(TextEdit28.Text))
        ' The stock command is a separate SqlCommand, so it needs its own @CompanyName and @RefNo.
        SetSqlParameter(cmd, "@CompanyName", GeneralSetting.MyCompanyName)
        ' In itemtrans this value is stored as billno. The same number goes to billrefno as an
        ' integer.
        SetSqlParameter(cmd, "@RefNo", Trim(TextEdit26.Text))

        ' Set only by the new-bill path from the header insert's OUTPUT value. It stays 0 on edit,
        ' which the print step relies on.
        Dim CashBillNo As Integer = 0
        If SalesBillID = 0 Then
            ' The rights check comes after both connections have been opened and both transactions
            ' begun. The refusal path therefore has to roll back and dispose both itself before
            ' leaving.
            If GeneralSetting.HaveRight(Me.Name, "RSave") = False Then
                MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
                myTrans.Rollback()
                StockTrans.Rollback()
                FinCon.Dispose()
                StockCon.Dispose()
                Exit Sub
            End If
            '1.complete cashbill entry
            Dim CBTId As Integer = 0
            ' A dummy bill posts no ledger entries and flags no ledgers. Only the bill, its lines,
            ' extra rows and stock are written, and isotherbill records the flag.
            If IsDummyBill = False Then
                ' Cash ledger side of the voucher: the bill amount from Label1 is debited with
                ' slno 0, entrydirectly 'False' and vouchertype 'Sales'. These values are what the
                ' edit path's delete matches on. The date is written month first through the
                ' MM/dd/yyyy format.
                transCR.CommandText = "INSERT INTO [dbo].[transdata] ([entryrefno], [date], [DrCr], [ledgername], [debit], [credit], [ledgerid], " & _
" [compid], [entrydirectly], [year], [slno], [narration], [taxtype], [taxper], [vouchertype], [vouchername], [refno], [isselected], [selid], [selvtype], [partamt]) OUTPUT INSERTED.TransID VALUES(" & TransRefNo & ", '" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "', 'Dr', @CashLedgerName, " & CDec(Label1.Text) & ", '0', " & CashLedgerID & ", " & GeneralSetting.MyCompanyID & ", " & "'False', '" & CurAcYear & "', '0', @ERefNo, '', '0', 'Sales', @VoucherName, @RefNo, 'False', '0', '', '0');"

                ' The returned TransID is stored as Salesbillmain.transid at the insert below. It
                ' must be read before the extra-charge loop overwrites CBTId. For a dummy bill it
                ' stays 0.
                CBTId = CInt(transCR.ExecuteScalar())

                ' Flags the cash ledger's row for the current company and year. The same flag is
                ' set on every ledger that receives an entry below.
                transCR.CommandText = "UPDATE ledgermastyear SET ismodified='True' WHERE ledgerid=" & CashLedgerID & " and compid=" & GeneralSetting.MyCompanyID & " and year='" & CurAcYear & "'"
                transCR.ExecuteNonQuery()

            End If
            '2.Complete sales entry
            transCR.CommandText = "INSERT INTO [dbo].[Salesbillmain] ([Salesbillrefno], [Salesdate], [CustomerID], [ledgerid], " & _
"[Customername], [street], [area], [place], [pincode], [Salesledger], [Salesledgerid], " & _
"[SalesVName], [creditcash], [billtype], [ponos], [podate], [dcnos], [dcdate], [subtotal], " & _
"[billamount], [roff],[transportname], [vehicleno], [receiptno], [freight], [packingdetails], " & _
" [compid], [year],[transid], [transrefno], [salesmanname], [salesmanempid], [ispaymentrecd]," & _
"[receiptrefno], [receiptid], [isincentivepaid], " & _
"[incentiveacrefno], [cashledgerid], [cashledgername], [destination], [payterms], " & _
"[billreturnamt], [isselected], [ispartamt], [partamt], [ponosid], [dcnosid], [pcompname], " & _
"[pstreet], [parea], [pplace], [agent], [agentid], [agentper], [agentamt], [journalno], " & _
"[agentcomledger], [agentcomledgerid], [pricelistno], [manpo], [mandc], [remarks], [iscancelled], " & _
"[bankid], [bankname], [duedate], [isotherbill], [LRDate], [Weight], [Charge], [Screen]) OUTPUT INSERTED.Salesbillid VALUES(" & _
"@RefNo, '" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "', " & CustomerID & ", " & _
CashLedgerID & ", @CustomerName, @Street, " & _
    "@Area, @Place, @Pincode, @SalesLedger, " & SalesLedgerID & _
    ", @VoucherName, 'Cash Bill', 'Direct Bill', '', '', '', '', " & CDec(Label2.Text) & ", " & CDec(Label1.Text) & _
", " & CDec(TextEdit17.Text) & ", '', '',  '', 'None', '', " & GeneralSetting.MyCompanyID & ", '" & CurAcYear & _
"', " & CBTId & ", " & TransRefNo & ", @SalesmanName, " & SalesExID & ", 'False', '0', '0'," & _
" 'False', '0', " & CashLedgerID & ", @CashLedgerName, '', '', '0', 'False', 'False', '0', '', '', '', '', '', '', @AgentName, " & AgentLedgerID & ", " & CDec(TextEdit15.Text) & ", " & CDec(TextEdit16.Text) & _
          ", " & JournalNo & ", @AgentComLedger, " & AgentComLedgerID & ", @PriceListNo" & _
          ", '', '', @Remarks, 'False', '0', '', '" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "', '" & IsDummyBill & _
          "', '', '0', '0', 'Cash Sales');"
            ' The header stores subtotal from Label2, billamount from Label1, roff from
            ' TextEdit17, transid from CBTId and transrefno from TransRefNo. It also stores
            ' isotherbill as the text True or False produced by concatenating the Boolean, and the
            ' bill date as duedate. The Salesbillid returned by OUTPUT becomes CashBillNo, which
            ' links the detail, Salesbillsub, itemtrans and journal rows to this header.
            CashBillNo = CInt(transCR.ExecuteScalar())
            If IsDummyBill = False Then
                '3.complete corresponding sales ac entry
                transCR.CommandText = "INSERT INTO [dbo].[transdata] ([entryrefno], [date], [DrCr], [ledgername], [debit], [credit], [ledgerid], " & _
       " [compid], [entrydirectly], [year], [slno], [narration], [taxtype], [taxper], [vouchertype], [vouchername], [refno], [isselected], [selid], [selvtype], [partamt]) VALUES(" & _
       TransRefNo & ", '" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "', 'Cr', @SalesLedger, '0', " & CDec(Label2.Text) + CDec(TextEdit17.Text) & _
       ", " & SalesLedgerID & ", " & GeneralSetting.MyCompanyID & ", " & "'False', '" & CurAcYear & "', '1', @ERefNo, '', '0', 'Sales', @VoucherName, @RefNo, 'False', '0', '', '0');"
                ' The sales ledger is credited with subtotal plus round-off. Because + binds
                ' tighter than &, the sum is computed before it is joined into the text. For
                ' example, a subtotal of 999.60 and a round-off of 0.40 give a credit of 1000.00
                ' at slno 1, after the cash debit at slno 0.
                transCR.ExecuteNonQuery()

                transCR.CommandText = "UPDATE ledgermastyear SET ismodified='True' WHERE ledgerid=" & SalesLedgerID & _
                " and compid=" & GeneralSetting.MyCompanyID & " and year='" & CurAcYear & "'"
                transCR.ExecuteNonQuery()

            End If

            ''3.complete item details of CB
            For I = 0 To DataGridView1.RowCount - 1
                With DataGridView1
                    ' Rows with a zero or negative amount are skipped. Slno still comes from the
                    ' grid index, so skipped rows leave gaps in the numbering.
                    If CDec(.Item("amountcol", I).Value) > 0 Then

                        ' These item parameters stay on transCR after the loop and keep the values
                        ' of the last row written. @ItemID is also read by the salesrate update
                        ' below for the same row.
                        SetSqlParameter(transCR, "@ItemCode", Trim(.Item("itemcodecol", I).Value))
                        SetSqlParameter(transCR, "@ItemName", Trim(.Item("itemnamecol", I).Value))
                        SetSqlParameter(transCR, "@QtyUnit", Trim(.Item("qtyunitcol", I).Value))
                        SetSqlParameter(transCR, "@PriceUnit", Trim(.Item("priceunitcol", I).Value))
                        SetSqlParameter(transCR, "@ItemID", .Item("itemidcol", I).Value)
                        SetSqlParameter(transCR, "@MainUnit", Trim(.Item("mainunitcol", I).Value))
                        SetSqlParameter(transCR, "@InnerUnit", Trim(.Item("innerunitcol", I).Value))
                        SetSqlParameter(transCR, "@UnitType", Trim(.Item("unittypecol", I).Value))
                        SetSqlParameter(transCR, "@DecPlace", .Item("decplacecol", I).Value)
                        SetSqlParameter(transCR, "@UnitNos", .Item("unitnoscol", I).Value)
                        SetSqlParameter(transCR, "@SalesPer", Trim(.Item("Salespercol", I).Value))
                        ' Concatenating "" turns an empty cell into an empty string instead of a
                        ' null parameter.
                        SetSqlParameter(transCR, "@DutyType", .Item("dutytypecol", I).Value & "")
                        ' CStr passes a Nothing cell value through unchanged, and SetSqlParameter
                        ' then sends it as SQL NULL. The edit path appends an empty string
                        ' instead, so there a missing description is stored as empty text.
                        SetSqlParameter(transCR, "@Description", CStr(.Item("descriptioncol", I).Value))
                        SetSqlParameter(transCR, "@GodName", .Item("godnamecol", I).Value & "")
                        SetSqlParameter(transCR, "@GodID", .Item("godidcol", I).Value)

                        ' Salesbillrefno is taken with Val, which reads only leading digits: "125"
                        ' gives 125, "12A" gives 12 and an empty box gives 0. qty, free, price,
                        ' dis, sdis, amount, vatper and purprice go through CDec, so a blank or
                        ' non-numeric cell in any of them raises and rolls back the whole save.
                        transCR.CommandText = "INSERT INTO [dbo].[Salesbilldetail] ([Salesbillid], [Salesbillrefno], [year], [compid], " & _
    " [CustomerID], [ledgerid], [slno], [itemcode], [itemname], [qty], [qtyunit], [free], [price], [priceunit], " & _
    "[dis], [sdis], [amount], [itemid], [mainunit], [innerunit], [unittype], [decplace], [unitnos], " & _
    "[Salesper], [dutytype], [vatper], [description], [purprice], [iscancelled], [salesordid], [GodName], [GodID], [SubUnit]) VALUES(" & _
    CashBillNo & ", " & Val(TextEdit26.Text) & ", '" & CurAcYear & "', " & GeneralSetting.MyCompanyID & ", " & CustomerID & ", " & _
    CashLedgerID & ", " & (I + 1) & " , @ItemCode, @ItemName, " & CDec(.Item("qtycol", I).Value) & _
          ", @QtyUnit, " & CDec(.Item("freecol", I).Value) & ", " & CDec(.Item("pricecol", I).Value) & _
          ", @PriceUnit,  " & CDec(.Item("discol", I).Value) & ", " & _
    CDec(.Item("schemediscol", I).Value) & ", " & CDec(.Item("amountcol", I).Value) & ",  @ItemID, @MainUnit" & _
          ", @InnerUnit, @UnitType" & _
          ", @DecPlace, @UnitNos, @SalesPer" & _
          ", @DutyType, " & CDec(.Item("vatpercol", I).Value) & _
          ", @Description, " & CDec(.Item("purpricecol", I).Value) & ", 'False', '0', @GodName, @GodID, '0');"
                        transCR.ExecuteNonQuery()
                        ' The line price becomes the item's sales rate. If an item appears on
                        ' several rows, the last row's price is kept.
                        If UpdatePrice = True Then
                            ' Runs on the finance transaction, so a later failure also undoes the
                            ' price change together with the bill.
                            transCR.CommandText = "UPDATE itemmaster set salesrate=" & CDec((.Item("pricecol", I).Value)) & _
                   " WHERE itemid=@ItemID and compid=" & GeneralSetting.MyCompanyID
                            transCR.ExecuteNonQuery()
                        End If
                    End If
                End With
            Next

            ''4.Save DataGridView2 rows
            If DataGridView2.RowCount > 0 Then
                For I = 0 To DataGridView2.RowCount - 1
                    With DataGridView2
                        If CDec(.Item("amountcol1", I).Value) > 0 Then

                            ' The comparison is exact and case-sensitive. 'Add' credits the row's
                            ' ledger as an extra charge. Any other value, blank included, debits
                            ' it as a deduction.
                            If .Item("addlesscol", I).Value = "Add" Then
                                DrCr = "Cr"
                                CrAmount = CDec(.Item("amountcol1", I).Value)
                                DrAmount = 0
                            Else
                                DrCr = "Dr"
                                DrAmount = CDec(.Item("amountcol1", I).Value)
                                CrAmount = 0
                            End If

                            ' detailscol feeds two parameters: @Details, untrimmed, for the
                            ' transdata ledger name, and @LedgerName, trimmed, for Salesbillsub.
                            SetSqlParameter(transCR, "@Details", .Item("detailscol", I).Value & "")
                            SetSqlParameter(transCR, "@RowLedgerID", .Item("ledgeridcol1", I).Value)
                            SetSqlParameter(transCR, "@TaxType", .Item("taxtypecol", I).Value & "")
                            SetSqlParameter(transCR, "@TaxPer", .Item("taxpercol", I).Value)
                            SetSqlParameter(transCR, "@LedgerName", Trim(.Item("detailscol", I).Value))
                            SetSqlParameter(transCR, "@AddLess", Trim(.Item("addlesscol", I).Value))

                            If IsDummyBill = False Then
                                ' slno is I + 2 so these rows follow the cash debit (0) and the
                                ' sales credit (1). For example, an Add row of 50 at grid index 0
                                ' is written as Cr 50 with slno 2. A Less row of 20 at index 1
                                ' becomes Dr 20 with slno 3. taxper goes through CDec here but
                                ' reaches Salesbillsub as the raw cell value through @TaxPer.
                                transCR.CommandText = "INSERT INTO [dbo].[transdata] ([entryrefno], [date], [DrCr], [ledgername], [debit], [credit], [ledgerid], " & _
                                    " [compid], [entrydirectly], [year], [slno], [narration], [taxtype], [taxper], [vouchertype], [vouchername], [refno], [isselected], [selid], [selvtype], [partamt]) OUTPUT INSERTED.TransID VALUES(" & _
                                    TransRefNo & ", '" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "', '" & DrCr & "', @Details, " & _
                                    DrAmount & ", " & _
                                    CrAmount & ", " & _
                                    "@RowLedgerID, " & _
                                    GeneralSetting.MyCompanyID & ", " & "'False', '" & CurAcYear & "', " & (I + 2) & ", @ERefNo, @TaxType" & _
                                    ", " & CDec(.Item("taxpercol", I).Value) & ", 'Sales', @VoucherName, @RefNo, 'False', '0', '', '0');"

                                CBTId = CInt(transCR.ExecuteScalar())
                                ' The ledger id comes from the row's own parameter, so each extra
                                ' row flags its own ledger.
                                transCR.CommandText = "UPDATE ledgermastyear SET ismodified='True' WHERE ledgerid=@RowLedgerID and compid=" & GeneralSetting.MyCompanyID & " and year='" & CurAcYear & "'"
                                transCR.ExecuteNonQuery()
                            End If

                            ' Written for dummy bills as well, because only the ledger posting
                            ' above is skipped for them. slno here is I + 1, one less than the
                            ' slno used for the same row in transdata.
                            transCR.CommandText = "INSERT INTO [dbo].[Salesbillsub] ([Salesbillid], [Salesbillrefno], [CustomerID], [ledgerid], [ledgername]," & _
                          " [addless], [amount], [taxtype], [taxper],  [compid], [year], [slno]) VALUES(" & _
                          CashBillNo & ", @RefNo, " & CustomerID & ", @RowLedgerID, " & _
                          "@LedgerName, @AddLess, " & CDec(.Item("amountcol1", I).Value) & ", @TaxType, " & _
                          "@TaxPer, " & _
                          GeneralSetting.MyCompanyID & ",  '" & CurAcYear & "', " & (I + 1) & ");"
                            transCR.ExecuteNonQuery()

                        End If
                    End With
                Next

            End If


            '5.update stock
            If (GeneralSetting.IsSingleStkSystem) Then
                ' Unlike the bill lines, every grid row is written to stock here, including rows
                ' with a zero amount. Slno is zero-based here, while Salesbilldetail uses I + 1.
                For I = 0 To DataGridView1.RowCount - 1
                    With DataGridView1
                        SetSqlParameter(cmd, "@ItemName", Trim(.Item("itemnamecol", I).Value))
                        SetSqlParameter(cmd, "@ItemCode", Trim(.Item("itemcodecol", I).Value))
                        SetSqlParameter(cmd, "@QtyUnit", Trim(.Item("qtyunitcol", I).Value))
                        SetSqlParameter(cmd, "@PriceUnit", Trim(.Item("priceunitcol", I).Value))
                        SetSqlParameter(cmd, "@MainUnit", Trim(.Item("mainunitcol", I).Value))
                        SetSqlParameter(cmd, "@InnerUnit", Trim(.Item("innerunitcol", I).Value))
                        SetSqlParameter(cmd, "@UnitType", Trim(.Item("unittypecol", I).Value))
                        SetSqlParameter(cmd, "@DecPlace", .Item("decplacecol", I).Value)
                        SetSqlParameter(cmd, "@UnitNos", .Item("unitnoscol", I).Value)
                        ' isinput 'False' records an outward movement. billrefno uses CInt, so a
                        ' non-numeric bill number raises an error here.
                        cmd.CommandText = "INSERT INTO [dbo].[itemtrans] ([year], [compid], [transid], [transdate], [transtype], [isinput], [slno], [itemname], [itemcode], [qty], [qtyunit], [free], [price], [priceunit], " & _
           "[amount], [mainunit], [innerunit], [unittype], [decimal], [unitnos],[compname], [billno], [partyname], [billrefno]) VALUES ('" & CurAcYear & "', " & GeneralSetting.MyCompanyID & ", " & _
           CashBillNo & ", '" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "', '" & "Sales Bill" & "', '" & "False" & "', " & _
           I & ", @ItemName, @ItemCode, " & CDec(.Item("qtycol", I).Value) & ", @QtyUnit, " & _
           CDec(.Item("freecol", I).Value) & ", " & CDec(.Item("pricecol", I).Value) & ", @PriceUnit, " & CDec(.Item("amountcol", I).Value) & ",  " & _
           "@MainUnit, @InnerUnit, @UnitType, @DecPlace, " & _
           "@UnitNos, @CompanyName, @RefNo, " & "'Cash Bill'" & ", " & CInt(TextEdit26.Text) & ");"
                        ' transid is the new bill's Salesbillid, and transtype 'Sales Bill' is the
                        ' second key the edit path uses to delete these rows.
                        cmd.ExecuteNonQuery()
                    End With
                Next

            End If

            ' IsTransaction was computed before any connection was opened, so the decision does
            ' not depend on anything written during this save.
            If IsTransaction = True Then
                ' The journal is posted only when the agent ledger, the commission ledger and a
                ' positive commission amount are all present. Otherwise the bill is saved without
                ' one.
                If AgentLedgerID > 0 And CDec(TextEdit16.Text) > 0 And AgentComLedgerID > 0 Then
                    '6.Add commission transaction entry against expense ledger under P&L type
                    transCR.CommandText = "INSERT INTO [dbo].[transdata] ([entryrefno], [date], [DrCr], [ledgername], [debit], [credit], [ledgerid], " & _
                        "[compid], [entrydirectly], [year], [slno], [narration], [taxtype], [taxper], [vouchertype], [vouchername], [refno], [isselected], [selid], [selvtype], [partamt]) VALUES(" & _
                        JournalNo & ", '" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "', 'Cr', @AgentName, '0', " & CDec(TextEdit16.Text) & _
                        ", " & AgentLedgerID & ", " & GeneralSetting.MyCompanyID & ", " & "'False', '" & CurAcYear & "', '1', @ERefNo, '', '0', 'Journal', 'Journal', @RefNo, 'False', '0', '', '0');"
                    ' The returned value is discarded. The insert has no OUTPUT clause, so there
                    ' is nothing to read.
                    transCR.ExecuteScalar()

                    transCR.CommandText = "UPDATE ledgermastyear SET ismodified='True' WHERE ledgerid=" & AgentLedgerID & " and compid=" & GeneralSetting.MyCompanyID & " and year='" & CurAcYear & "'"
                    transCR.ExecuteNonQuery()

                    transCR.CommandText = "INSERT INTO [dbo].[transdata] ([entryrefno], [date], [DrCr], [ledgername], [debit], [credit], [ledgerid], " & _
                        "[compid], [entrydirectly], [year], [slno], [narration], [taxtype], [taxper], [vouchertype], [vouchername], [refno], [isselected], [selid], [selvtype], [partamt]) VALUES(" & _
                        JournalNo & ", '" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "', 'Dr', @AgentComLedger, " & CDec(TextEdit16.Text) & ", " & "'0', " & AgentComLedgerID & _
                        ", " & GeneralSetting.MyCompanyID & ", " & "'False', '" & CurAcYear & "', '0', @ERefNo, '', '0', 'Journal', 'Journal', @RefNo, 'False', '0', '', '0');"
                    ' Expense side of the same journal: the commission ledger is debited the same
                    ' amount at slno 0, so the two entries carry equal amounts.
                    transCR.ExecuteNonQuery()

                    transCR.CommandText = "UPDATE ledgermastyear SET ismodified='True' WHERE ledgerid=" & AgentComLedgerID & " and compid=" & GeneralSetting.MyCompanyID & " and year='" & CurAcYear & "'"
                    transCR.ExecuteNonQuery()

                    ' This runs only after both journal entries are posted.
                    transCR.CommandText = "UPDATE salesbillmain SET journalno=" & JournalNo & " WHERE salesbillid=" & CashBillNo
                    transCR.ExecuteNonQuery()
                End If

            End If

            ''5. calculate bill entry monthly cash (+ve)
            CurBalance.LastDate(CDate(Format(DateEdit1.DateTime, CSDateFormat)))

        Else

            ''Modify Cash Bill

            If GeneralSetting.HaveRight(Me.Name, "RModify") = False Then
                ' The same refusal path as for a new bill: both transactions are rolled back and
                ' both connections disposed before leaving.
                MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
                myTrans.Rollback()
                StockTrans.Rollback()
                FinCon.Dispose()
                StockCon.Dispose()
                Exit Sub
            End If

            ' An edit needs the bill's existing entry number and reference. Without them, the old
            ' entries could not be found to replace.
            If (ExTransRefNumber <= 0 Or ExRefNo = "") Then
                MsgBox("Wrong")
                Exit Sub
            End If

            ' Holds the bill number as it was before this edit. Every delete below matches old
            ' rows through it, while the rows written again carry the current @RefNo.
            SetSqlParameter(transCR, "@ExRefNo", ExRefNo)

            'Check Payment already received
            If IsPaid = False Then

                '1.Update main table SalesBillMain   ''1.1.update agent commision detail

                transCR.CommandText = "UPDATE Salesbillmain SET AgentAmt=" & CDec(TextEdit16.Text) & ", journalno=" & ExJournalNumber & _
            ", agentcomledger=@AgentComLedger, agentcomledgerid=" & AgentComLedgerID & ", " & _
            " agent=@AgentName, agentid=" & AgentLedgerID & ", agentper=" & CDec(TextEdit15.Text) & ", remarks=@Remarks, " & _
            "pricelistno=@PriceListNo, Salesdate='" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "', Customername=@CustomerName" & _
            ", street=@Street, area=@Area, place=@Place" & _
            ", pincode=@Pincode, ledgerid=" & CashLedgerID & ", CustomerID=" & CustomerID & _
            ", Salesledger=@SalesLedger, Salesledgerid=" & SalesLedgerID & ", SalesVName=@VoucherName, subtotal=" & CDec(Label2.Text) & _
            ", roff=" & CDec(TextEdit17.Text) & ", " & _
            "billamount=" & CDec(Label1.Text) & ", transid=" & TransID & ", transrefno=" & ExTransRefNumber & ", salesmanname=@SalesmanName, salesmanempid=" & SalesExID & _
                 " WHERE isotherbill='" & IsDummyBill & "' and Salesbillid=" & SalesBillID & " and compid=" & GeneralSetting.MyCompanyID & " and year='" & CurAcYear & "'"
                ' The WHERE clause also requires isotherbill to equal the form's IsDummyBill, so
                ' the header is changed only when the stored dummy flag matches the form. transid
                ' is set from TransID here and then replaced by the new cash entry's id further
                ' down. journalno keeps ExJournalNumber unless a commission journal is posted
                ' later in this path.
                transCR.ExecuteNonQuery()

                ' Lines and extra rows are deleted and re-inserted from the grids rather than
                ' matched row by row.
                transCR.CommandText = "DELETE from Salesbilldetail WHERE Salesbillid=" & SalesBillID & " and compid=" & GeneralSetting.MyCompanyID & " and year='" & CurAcYear & "'"
                transCR.ExecuteNonQuery()

                transCR.CommandText = "DELETE from Salesbillsub WHERE Salesbillid=" & SalesBillID & " and compid=" & GeneralSetting.MyCompanyID & " and year='" & CurAcYear & "'"
                transCR.ExecuteNonQuery()


                '2.update ledger master
                transCR.CommandText = "Update LedgerMastYear SET IsModified = 'True' FROM LedgerMastYear INNER JOIN TransData ON " & _
                "LedgerMastYear.LedgerID = TransData.LedgerID WHERE transdata.ledgerid=ledgermastyear.ledgerid and (TransData.VoucherType = 'Sales') AND (TransData.EntryRefno = " & ExTransRefNumber & ") AND (TransData.Refno = @ExRefNo) AND (TransData.EntryDirectly = 'False') and " & _
                "TransData.CompID =" & GeneralSetting.MyCompanyID & " AND (TransData.Year ='" & CurAcYear & "')"
                ' Flags every ledger that appears in the bill's old Sales voucher. This has to run
                ' before the old transdata rows are deleted, because the join finds the ledgers
                ' through those rows. A bill with no old entries flags nothing.
                transCR.ExecuteNonQuery()

                If ExJournalNumber > 0 Then
                    ' This removes the bill's earlier commission journal. It matches on the
                    ' 'Journal' voucher name and type that the commission inserts write.
                    transCR.CommandText = "DELETE from transdata WHERE entrydirectly='False' and entryrefno=" & ExJournalNumber & " AND (TransData.Refno = @ExRefNo) and vouchername='Journal' and vouchertype='Journal' and compid=" & GeneralSetting.MyCompanyID & " and year='" & CurAcYear & "'"

                    ' The journal rows are removed whether or not a commission is posted again
                    ' below, so clearing the commission on edit leaves the bill with no journal
                    ' entries.
                    transCR.ExecuteNonQuery()
                End If

                'Delete transaction if not a dummy bill
                If IsDummyBill = False Then
                    ' This matches exactly what the inserts write: entrydirectly 'False',
                    ' vouchertype 'Sales', the bill's RefNo and its entry number. Change the
                    ' inserted values and this delete must change with them. The new entries below
                    ' reuse ExTransRefNumber, so the bill keeps its voucher number.
                    transCR.CommandText = "DELETE from transdata WHERE entrydirectly='False' AND (TransData.Refno = @ExRefNo) and entryrefno=" & ExTransRefNumber & " and vouchertype='Sales' and compid=" & GeneralSetting.MyCompanyID & " and year='" & CurAcYear & "'"

                    transCR.ExecuteNonQuery()
                End If

                ''3.update ItemTrans table by delete
                If GeneralSetting.IsSingleStkSystem = True Then
                    ' Stock rows are found by transtype 'Sales Bill' and transid equal to the bill
                    ' id. This must stay in step with both itemtrans inserts. This runs on the
                    ' stock connection and its own transaction.
                    cmd.CommandText = "DELETE FROM itemtrans WHERE compname=@CompanyName and compid=" & GeneralSetting.MyCompanyID & " and year='" & CurAcYear & "' and transtype='Sales Bill' and transid=" & SalesBillID
                    cmd.ExecuteNonQuery()
                End If

                ''4.save CB
                Dim CBtransId As Integer = 0
                If IsDummyBill = False Then
                    transCR.CommandText = "INSERT INTO [dbo].[transdata] ([entryrefno], [date], [DrCr], [ledgername], [debit], [credit], [ledgerid], " & _
    " [compid], [entrydirectly], [year], [slno], [narration], [taxtype], [taxper], [vouchertype], [vouchername], [refno], [isselected], [selid], [selvtype], [partamt]) OUTPUT INSERTED.TransID VALUES(" & _
    ExTransRefNumber & ", '" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "', 'Dr', @CashLedgerName, " & CDec(Label1.Text) & ", '0', " & CashLedgerID & ", " & GeneralSetting.MyCompanyID & ", " & _
    "'False', '" & CurAcYear & "', '0', @ERefNo, '', '0', 'Sales', @VoucherName, @RefNo, 'False', '0', '', '0');"
                    ' The new cash debit reuses ExTransRefNumber, so the rebuilt voucher keeps the
                    ' entry number the header already stores in transrefno.
                    CBtransId = CInt(transCR.ExecuteScalar())
                    transCR.CommandText = "UPDATE ledgermastyear SET ismodified='True' WHERE ledgerid=" & CashLedgerID & " and compid=" & GeneralSetting.MyCompanyID & " and year='" & CurAcYear & "'"
                    transCR.ExecuteNonQuery()
                End If

                '3.update main with corresponding cashbill trans id
                transCR.CommandText = "UPDATE Salesbillmain SET transid=" & CBtransId & " WHERE Salesbillid=" & SalesBillID & " and compid=" & GeneralSetting.MyCompanyID & " and year='" & CurAcYear & "'"
                ' For a dummy bill CBtransId is still 0, so the header's transid becomes 0. The
                ' update has to come before the DataGridView2 loop, because that loop overwrites
                ' CBtransId with each extra row's id.
                transCR.ExecuteNonQuery()

                If IsDummyBill = False Then
                    transCR.CommandText = "INSERT INTO [dbo].[transdata] ([entryrefno], [date], [DrCr], [ledgername], [debit], [credit], [ledgerid], " & _
                        " [compid], [entrydirectly], [year], [slno], [narration], [taxtype], [taxper], [vouchertype], [vouchername], [refno], [isselected], [selid], [selvtype], [partamt]) VALUES(" & _
                        ExTransRefNumber & ", '" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "', 'Cr', @SalesLedger, " & "'0', " & CDec(Label2.Text) + CDec(TextEdit17.Text) & _
                        ", " & SalesLedgerID & ", " & GeneralSetting.MyCompanyID & ", " & "'False', '" & CurAcYear & "', '1', @ERefNo" & _
                        ", '', '0', 'Sales', @VoucherName, @RefNo, 'False', '0', '', '0');"

                    ' Same credit as on a new bill: subtotal plus round-off, at slno 1.
                    transCR.ExecuteNonQuery()

                    transCR.CommandText = "UPDATE ledgermastyear SET ismodified='True' WHERE ledgerid=" & SalesLedgerID & " and compid=" & GeneralSetting.MyCompanyID & " and year='" & CurAcYear & "'"
                    transCR.ExecuteNonQuery()
                End If

                '5.save sales detail
                For I = 0 To DataGridView1.RowCount - 1
                    With DataGridView1
                        If CDec(.Item("amountcol", I).Value) > 0 Then
                            SetSqlParameter(transCR, "@ItemCode", Trim(.Item("itemcodecol", I).Value))
                            SetSqlParameter(transCR, "@ItemName", Trim(.Item("itemnamecol", I).Value))
                            SetSqlParameter(transCR, "@QtyUnit", Trim(.Item("qtyunitcol", I).Value))
                            SetSqlParameter(transCR, "@PriceUnit", Trim(.Item("priceunitcol", I).Value))
                            SetSqlParameter(transCR, "@ItemID", .Item("itemidcol", I).Value)
                            SetSqlParameter(transCR, "@MainUnit", Trim(.Item("mainunitcol", I).Value))
                            SetSqlParameter(transCR, "@InnerUnit", Trim(.Item("innerunitcol", I).Value))
                            SetSqlParameter(transCR, "@UnitType", Trim(.Item("unittypecol", I).Value))
                            SetSqlParameter(transCR, "@DecPlace", .Item("decplacecol", I).Value)
                            SetSqlParameter(transCR, "@UnitNos", .Item("unitnoscol", I).Value)
                            SetSqlParameter(transCR, "@SalesPer", Trim(.Item("Salespercol", I).Value))
                            SetSqlParameter(transCR, "@DutyType", .Item("dutytypecol", I).Value & "")
                            ' Appending an empty string turns a missing description into empty
                            ' text rather than NULL.
                            SetSqlParameter(transCR, "@Description", .Item("descriptioncol", I).Value & "")
                            SetSqlParameter(transCR, "@GodName", .Item("godnamecol", I).Value & "")
                            SetSqlParameter(transCR, "@GodID", .Item("godidcol", I).Value)

                            transCR.CommandText = "INSERT INTO [dbo].[Salesbilldetail] ([Salesbillid], [Salesbillrefno], [year], [compid], " & _
                                " [CustomerID], [ledgerid], [slno], [itemcode], [itemname], [qty], [qtyunit], [free], [price], [priceunit], " & _
                                "[dis], [sdis], [amount], [itemid], [mainunit], [innerunit], [unittype], [decplace], [unitnos], " & _
                                "[Salesper], [dutytype], [vatper], [description], [purprice], [iscancelled], [salesordid], [GodName], [GodID], [subunit]) VALUES(" & _
                                SalesBillID & ", " & Val(TextEdit26.Text) & ", '" & CurAcYear & "', " & GeneralSetting.MyCompanyID & ", " & CustomerID & ", " & _
                                CashLedgerID & ", " & (I + 1) & " , @ItemCode, @ItemName, " & CDec(.Item("qtycol", I).Value) & _
                                      ", @QtyUnit, " & CDec(.Item("freecol", I).Value) & ", " & CDec(.Item("pricecol", I).Value) & _
                                      ", @PriceUnit,  " & CDec(.Item("discol", I).Value) & ", " & _
                                CDec(.Item("schemediscol", I).Value) & ", " & CDec(.Item("amountcol", I).Value) & ",  @ItemID, @MainUnit" & _
                                      ", @InnerUnit, @UnitType" & _
                                      ", @DecPlace, @UnitNos, @SalesPer" & _
                                      ", @DutyType, " & CDec(.Item("vatpercol", I).Value) & _
                                      ", @Description, " & CDec(.Item("purpricecol", I).Value) & ", 'False', '0', @GodName, @GodID, '0');"

                            ' The old Salesbilldetail rows were deleted earlier in this same
                            ' transaction, so after the rows are written again the table holds
                            ' only the grid's current positive-amount lines.
                            transCR.ExecuteNonQuery()
                            If UpdatePrice = True Then
                                transCR.CommandText = "UPDATE itemmaster set salesrate=" & CDec((.Item("pricecol", I).Value)) & _
                       " WHERE itemid=@ItemID and compid=" & GeneralSetting.MyCompanyID
                                transCR.ExecuteNonQuery()
                            End If

                        End If
                    End With
                Next

                '6.Save DataGridView2 rows
                If DataGridView2.RowCount > 0 Then
                    ' Same Add rule, amounts and slno numbering as on a new bill. The ledger
                    ' entries use ExTransRefNumber in place of TransRefNo.
                    For I = 0 To DataGridView2.RowCount - 1
                        With DataGridView2

                            If CDec(.Item("amountcol1", I).Value) > 0 Then

                                If .Item("addlesscol", I).Value = "Add" Then
                                    DrCr = "Cr"
                                    CrAmount = CDec(.Item("amountcol1", I).Value)
                                    DrAmount = 0
                                Else
                                    DrCr = "Dr"
                                    DrAmount = CDec(.Item("amountcol1", I).Value)
                                    CrAmount = 0
                                End If

                                SetSqlParameter(transCR, "@Details", .Item("detailscol", I).Value & "")
                                SetSqlParameter(transCR, "@RowLedgerID", .Item("ledgeridcol1", I).Value)
                                SetSqlParameter(transCR, "@TaxType", .Item("taxtypecol", I).Value & "")
                                SetSqlParameter(transCR, "@TaxPer", .Item("taxpercol", I).Value)
                                SetSqlParameter(transCR, "@LedgerName", Trim(.Item("detailscol", I).Value))
                                SetSqlParameter(transCR, "@AddLess", Trim(.Item("addlesscol", I).Value))

                                'Update Data into TransData
                                If IsDummyBill = False Then
                                    transCR.CommandText = "INSERT INTO [dbo].[transdata] ([entryrefno], [date], [DrCr], [ledgername], [debit], [credit], [ledgerid], " & _
                                        " [compid], [entrydirectly], [year], [slno], [narration], [taxtype], [taxper], [vouchertype], [vouchername], [refno], [isselected], [selid], [selvtype], [partamt]) OUTPUT INSERTED.TransID VALUES(" & _
                                        ExTransRefNumber & ", '" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "', '" & DrCr & "', @Details, " & _
                                        DrAmount & ", " & _
                                        CrAmount & ", " & _
                                        "@RowLedgerID, " & _
                                        GeneralSetting.MyCompanyID & ", " & "'False', '" & CurAcYear & "', " & (I + 2) & ", @ERefNo, @TaxType" & _
                                        ", " & CDec(.Item("taxpercol", I).Value) & ", 'Sales', @VoucherName, @RefNo, 'False', '0', '', '0');"

                                    ' The header's transid was already written above, so the ids
                                    ' returned here do not reach the bill.
                                    CBtransId = CInt(transCR.ExecuteScalar())
                                    transCR.CommandText = "UPDATE ledgermastyear SET ismodified='True' WHERE ledgerid=@RowLedgerID and compid=" & GeneralSetting.MyCompanyID & " and year='" & CurAcYear & "'"
                                    transCR.ExecuteNonQuery()
                                End If

                                ' Linked by SalesBillID. For a dummy bill only these rows are
                                ' written, with no ledger entries.
                                transCR.CommandText = "INSERT INTO [dbo].[Salesbillsub] ([Salesbillid], [Salesbillrefno], [CustomerID], [ledgerid], [ledgername]," & _
                                   " [addless], [amount], [taxtype], [taxper],  [compid], [year], [slno]) VALUES(" & _
                                   SalesBillID & ", @RefNo, " & CustomerID & ", @RowLedgerID, " & _
                                   "@LedgerName, @AddLess, " & CDec(.Item("amountcol1", I).Value) & ", @TaxType, " & _
                                   "@TaxPer, " & _
                                   GeneralSetting.MyCompanyID & ",  '" & CurAcYear & "', " & (I + 1) & ");"
                                transCR.ExecuteNonQuery()

                            End If
                        End With
                    Next

                End If
                '6.Update Stock ledger
                If GeneralSetting.IsSingleStkSystem = True Then
                    ' Rows are written with transid equal to SalesBillID and transtype 'Sales
                    ' Bill', so the delete above finds them on the next edit. As on a new bill,
                    ' every grid row is written, including rows with a zero amount.
                    For I = 0 To DataGridView1.RowCount - 1
                        With DataGridView1
                            SetSqlParameter(cmd, "@ItemName", Trim(.Item("itemnamecol", I).Value))
                            SetSqlParameter(cmd, "@ItemCode", Trim(.Item("itemcodecol", I).Value))
                            SetSqlParameter(cmd, "@QtyUnit", Trim(.Item("qtyunitcol", I).Value))
                            SetSqlParameter(cmd, "@PriceUnit", Trim(.Item("priceunitcol", I).Value))
                            SetSqlParameter(cmd, "@MainUnit", Trim(.Item("mainunitcol", I).Value))
                            SetSqlParameter(cmd, "@InnerUnit", Trim(.Item("innerunitcol", I).Value))
                            SetSqlParameter(cmd, "@UnitType", Trim(.Item("unittypecol", I).Value))
                            SetSqlParameter(cmd, "@DecPlace", .Item("decplacecol", I).Value)
                            SetSqlParameter(cmd, "@UnitNos", .Item("unitnoscol", I).Value)
                            cmd.CommandText = "INSERT INTO [dbo].[itemtrans] ([year], [compid], [transid], [transdate], [transtype], [isinput], [slno], [itemname], [itemcode], [qty], [qtyunit], [free], [price], [priceunit], " & _
                            "[amount], [mainunit], [innerunit], [unittype], [decimal], [unitnos], [compname], [billno], [partyname], [billrefno]) VALUES ('" & CurAcYear & "', " & GeneralSetting.MyCompanyID & ", " & _
                            SalesBillID & ", '" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "', '" & "Sales Bill" & "', '" & "False" & "', " & _
                            I & ", @ItemName, @ItemCode, " & CDec(.Item("qtycol", I).Value) & ", @QtyUnit, " & _
                            CDec(.Item("freecol", I).Value) & ", " & CDec(.Item("pricecol", I).Value) & ", @PriceUnit, " & CDec(.Item("amountcol", I).Value) & ",  " & _
                            "@MainUnit, @InnerUnit, @UnitType, @DecPlace, " & _
                            "@UnitNos, @CompanyName, @RefNo, '" & "Cash Bill" & "', " & CInt(TextEdit26.Text) & ");"
                            cmd.ExecuteNonQuery()
                        End With
                    Next

                End If

                If IsTransaction = True Then
                    ' If the commission was removed or either ledger id is missing, nothing is
                    ' posted here. The journal deleted above is then simply gone, and the header
                    ' keeps journalno from the earlier update.
                    If AgentLedgerID > 0 And CDec(TextEdit16.Text) > 0 And AgentComLedgerID > 0 Then
                        ' The commission journal deleted above is posted again under the bill's
                        ' journal number. A bill that had none takes the number read at the start.
                        If ExJournalNumber > 0 Then JournalNo = ExJournalNumber
                        transCR.CommandText = "INSERT INTO [dbo].[transdata] ([entryrefno], [date], [DrCr], [ledgername], [debit], [credit], [ledgerid], " & _
                            "[compid], [entrydirectly], [year], [slno], [narration], [taxtype], [taxper], [vouchertype], [vouchername], [refno], [isselected], [selid], [selvtype], [partamt]) VALUES(" & _
                            JournalNo & ", '" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "', 'Cr', @AgentName, '0', " & CDec(TextEdit16.Text) & _
                            ", " & AgentLedgerID & ", " & GeneralSetting.MyCompanyID & ", " & "'False', '" & CurAcYear & "', '1', @ERefNo, '', '0', 'Journal', 'Journal', @RefNo, 'False', '0', '', '0');"
                        ' Credits the agent ledger at slno 1, as on a new bill, but under the
                        ' bill's earlier journal number when it had one.
                        transCR.ExecuteNonQuery()

                        transCR.CommandText = "UPDATE ledgermastyear SET ismodified='True' WHERE ledgerid=" & AgentLedgerID & " and compid=" & GeneralSetting.MyCompanyID & " and year='" & CurAcYear & "'"
                        transCR.ExecuteNonQuery()

                        transCR.CommandText = "INSERT INTO [dbo].[transdata] ([entryrefno], [date], [DrCr], [ledgername], [debit], [credit], [ledgerid], " & _
                            "[compid], [entrydirectly], [year], [slno], [narration], [taxtype], [taxper], [vouchertype], [vouchername], [refno], [isselected], [selid], [selvtype], [partamt]) VALUES(" & _
                            JournalNo & ", '" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "', 'Dr', @AgentComLedger, " & CDec(TextEdit16.Text) & ", " & "'0', " & AgentComLedgerID & _
                            ", " & GeneralSetting.MyCompanyID & ", " & "'False', '" & CurAcYear & "', '0', @ERefNo, '', '0', 'Journal', 'Journal', @RefNo, 'False', '0', '', '0');"
                        ' Debits the commission ledger with the same amount at slno 0, which
                        ' balances the credit above.
                        transCR.ExecuteNonQuery()

                        transCR.CommandText = "UPDATE ledgermastyear SET ismodified='True' WHERE ledgerid=" & AgentComLedgerID & " and compid=" & GeneralSetting.MyCompanyID & " and year='" & CurAcYear & "'"
                        transCR.ExecuteNonQuery()

                        ' Records the journal number used above. When the bill had no earlier
                        ' journal, this is the number read at the start of the save.
                        transCR.CommandText = "UPDATE salesbillmain SET journalno=" & JournalNo & " WHERE salesbillid=" & SalesBillID
                        transCR.ExecuteNonQuery()
                    End If
                End If
                ''5. calculate bill entry monthly cash (+ve)
                CurBalance.LastDate(CDate(Format(DateEdit1.DateTime, CSDateFormat)))

            ElseIf (IsPaid = True) Then
                ' A paid bill writes nothing. Control still falls through to both commits, which
                ' then commit empty transactions. The saved message is skipped for this case, but
                ' the print prompt still appears.
                ToolStripStatusLabel1.Text = "PAYMENT RECEIVED for this BILL..! First Remove Payment Received Entry for this Bill..! After You Can Delete this bill..!!"
                Timer1.Enabled = True
                MsgBox("PAYMENT RECEIVED for this BILL..! First Remove Payment Received Entry for this Bill..! After You Can Delete this bill..!!", MsgBoxStyle.Critical, "PAYMENT RECEIVED..!!")
            End If

        End If

        ' The finance transaction commits first, then stock.
        myTrans.Commit()
        StockTrans.Commit()
        ' On a new bill SalesBillID is 0, so the message always shows. On edit it shows only when
        ' the bill was unpaid and therefore rewritten.
        If SalesBillID = 0 Or IsPaid = False Then MsgBox("Saved Successfully..!!", MsgBoxStyle.OkOnly)

        ' Connections are closed only after both commits.
        myTrans = Nothing
        transCR = Nothing

        FinCon.Close()
        ' Close and then Dispose on each connection. Both happen only after both transactions have
        ' committed.
        FinCon.Dispose()

        StockTrans = Nothing
        cmd = Nothing

        StockCon.Close()
        StockCon.Dispose()

        ' Asked after both connections are closed, so whatever the print buttons do runs outside
        ' this save's transactions.
        result = MsgBox("Are You Want to PRINT..?", MsgBoxStyle.YesNo, "Print..?")

        If result = MsgBoxResult.Yes Then
            GroupControl5.Visible = False
            ' Only a new save sets CashBillNo. On edit, SalesBillID already points at the bill, so
            ' the print button loads the saved bill either way.
            If CashBillNo > 0 Then
                SalesBillID = CashBillNo
            End If
            ' PerformClick raises the button's Click handler synchronously before this method goes
            ' on. The handler sees SalesBillID already pointing at the saved bill.
            ToolStripButton5.PerformClick()
        Else
            ToolStripButton1.PerformClick()
        End If

        ' For any format other than "Dos Print", ToolStripButton1 is also clicked after the print
        ' click. When the user declined printing, it runs a second time.
        If SalesPrintFormat <> "Dos Print" Then
            ToolStripButton1.PerformClick()
        End If
        ' Keeps the normal path from running into the error handler below.
        Exit Sub
' Reached from any runtime error while On Error GoTo ErrHand is active. That includes CDec and
' CInt conversion failures on grid or text values and SQL errors from any statement.
ErrHand:
        ' Both transactions are undone, so neither database keeps part of the save.
        If myTrans IsNot Nothing Then myTrans.Rollback()
        If StockTrans IsNot Nothing Then StockTrans.Rollback()
        ' Err.Number and Err.Description describe the error that caused the jump. After the
        ' message the method ends, with no saved message and no print prompt.
        MsgBox(Err.Number & " - " & Err.Description)

    End Sub
#End Region

    ''' <summary>
    ''' This sets or adds a named parameter on the given command. A Nothing value becomes DBNull.
    ''' </summary>
    Private Shared Sub SetSqlParameter(ByVal command As SqlCommand, ByVal name As String, ByVal value As Object)
        ' A parameter whose Value is Nothing is not sent by ADO.NET. DBNull sends SQL NULL
        ' instead.
        If value Is Nothing Then value = DBNull.Value
        ' An existing parameter is updated in place, so repeated calls in a loop keep one entry
        ' per name on the command.
        If command.Parameters.Contains(name) Then
            ' Only Value changes, so the parameter object and its position in the collection stay
            ' the same across loop passes.
            command.Parameters(name).Value = value
        Else
            ' AddWithValue infers the SQL type from the .NET type of value. A DBNull value is sent
            ' as NULL.
            command.Parameters.AddWithValue(name, value)
        End If
    End Sub


End Class
