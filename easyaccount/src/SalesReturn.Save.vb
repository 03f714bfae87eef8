' Saves the sales return shown on the form, either as a new record when modkey is 1 or by
' rewriting an existing one when modkey is 2. Accounting rows go through one SqlTransaction on the
' MyConnectionString connection. Stock rows go through a second transaction on
' GeneralSetting.StockConStr, and both are committed together at the end; the On Error handler
' rolls back whichever is still open. Each mode posts a credit to the cash or customer ledger and
' a debit to the sales-return ledger into transdata, then writes item lines, add/less charges and
' linked sales bills, and flags each touched ledger's year row as modified. Modify mode first
' undoes the earlier bill adjustments and deletes the old rows, then writes them again under the
' same voucher number.
Imports System.Data.SqlClient
Imports System.Configuration
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors

Partial Public Class SalesReturn
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs the whole save in a single pass. Modify mode relies on SalesReturnID and TransRefNumber
    ''' already holding the loaded return's keys, and on Label3 holding its reference number. Every
    ''' grid cell it reads must convert with CDec, CInt or CBool, or the error path takes over.
    ''' </summary>
    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        ' Any runtime error raised from here on jumps to L0, including a failed SQL statement or a
        ' blank numeric grid cell given to CDec. L0 rolls back both transactions if they are still
        ' open.
        On Error GoTo L0

        ' Checked before any connection is opened, so leaving here needs no rollback or disposal.
        If IsSalesReturnLedgerFound() = False Then
            MsgBox("SALES ACCOUNT Ledger Not Found..! Please Create NEW SALES ACCOUNT LEDGER in Accounts>Ledger Master..!!", MsgBoxStyle.Critical, "NOT ABLE TO SAVE..!!")
            Exit Sub
        End If

        ' Only a cash return needs the cash ledger, because a credit return credits the customer's
        ' ledger (LedgerID) instead.
        If ComboBoxEdit9.Text = "Cash Return" Then
            If IsSalesLedgerFound() = False Then
                MsgBox("CASH Ledger Not Found..! Please Create NEW CASH LEDGER in Accounts>Ledger Master..!!", MsgBoxStyle.Critical, "NOT ABLE TO SAVE..!!")
                Exit Sub
            End If
        End If

        ' Receives the TransID returned by the OUTPUT clause of the party credit row. When the
        ' header is written in either mode, it still holds that row's id. Later reassignments in
        ' the add/less loops come after the header is written and are never stored. It stays 0 if
        ' ComboBoxEdit9 holds neither return type.
        Dim SalesReturnMainID As Integer = 0

        ' In add mode, this value is the entryrefno shared by every transdata row of this voucher
        ' and is stored as transrefno on the header. Modify mode uses TransRefNumber instead.
        Dim iEntryRefNo As Integer = LoadSalesNo()
        ' Built before Label3 can be renumbered at the next step in add mode. The narration
        ' therefore uses the number shown when the button was pressed, while the @refno parameters
        ' read Label3 afterwards.
        Dim DefaultNarration As String = "As Per Sales Return No :" & Trim(Label3.Text)
        ' NewDrCr, newdr and newcr are refilled for each add/less row to pick the side and amount
        ' of its transdata posting.
        Dim NewDrCr As String = ""
        Dim Newtotnarr As String
        Dim newcr As Decimal
        Dim newdr As Decimal

        Dim ConStr2 As String = ConfigurationManager.AppSettings("MyConnectionString")
        Dim MyConnection2 As SqlConnection = New SqlConnection(ConStr2)
        ' The connection is opened before BeginTransaction, because a transaction can only start
        ' on an open connection.
        MyConnection2.Open()
        Dim MyCommand2 As SqlCommand = New SqlCommand
        MyCommand2.Connection = MyConnection2

        Dim MyTrans2 As SqlTransaction = MyConnection2.BeginTransaction
        ' SqlClient rejects commands on a connection that has a pending local transaction unless
        ' they carry it. Every statement on MyCommand2 therefore runs inside MyTrans2.
        MyCommand2.Transaction = MyTrans2

        ' Stock movements (itemtrans) use a separate connection and transaction. They are
        ' committed only after the accounting transaction has committed.
        Dim MyConnection3 As SqlConnection = New SqlConnection(GeneralSetting.StockConStr)
        MyConnection3.Open()
        Dim MyCommand3 As SqlCommand = New SqlCommand
        MyCommand3.Connection = MyConnection3
        Dim MyTrans3 As SqlTransaction = MyConnection3.BeginTransaction
        MyCommand3.Transaction = MyTrans3

        ' A new return takes a fresh number into Label3, which is then written as the reference on
        ' the header, detail, sub, bill and stock rows.
        If modkey = 1 Then
            Label3.Text = NextOrderNo()
        End If

        If modkey = 1 Then
            ' The rights check comes after both transactions are open, so refusing must roll back
            ' both and dispose both connections before leaving.
            If GeneralSetting.HaveRight(Me.Name, "RSave") = False Then
                MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
                MyTrans2.Rollback()
                MyTrans3.Rollback()
                MyConnection2.Dispose()
                MyConnection3.Dispose()
                Exit Sub
            End If

            ' A cash return credits the cash ledger with the bill total in Label1. A credit return
            ' credits the customer ledger. Any other text in ComboBoxEdit9 posts no party row.
            If ComboBoxEdit9.Text = "Cash Return" Then
                ' The party row takes slno 0. The date goes in as an MM/dd/yyyy literal, and
                ' ExecuteScalar returns the new TransID through OUTPUT INSERTED.
                MyCommand2.CommandText = "INSERT INTO [dbo].[transdata] ([entryrefno], [date], [DrCr], [ledgername], [debit], [credit], [ledgerid],  [compid], [entrydirectly], [year], [slno], [narration], [taxtype], [taxper], [vouchertype], [vouchername], [refno], [isselected], [selid], [selvtype], [partamt]) OUTPUT INSERTED.TransID VALUES(" & iEntryRefNo & ", '" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "', 'Cr', @ledgername, '0', " & CDec(Label1.Text) & ", " & CashLedgerID & ", " & MyCompanyID & ", 'False', '" & CurAcYear & "', '0', @narration, '', '0', 'Sales Return', @vouchername, @refno, 'False', '0', '', '0');"
                MyCommand2.Parameters.AddWithValue("@narration", DefaultNarration)
                MyCommand2.Parameters.AddWithValue("@refno", Label3.Text)
                MyCommand2.Parameters.AddWithValue("@ledgername", If(CashLedgerName, ""))
                MyCommand2.Parameters.AddWithValue("@vouchername", ComboBoxEdit11.Text)
                SalesReturnMainID = MyCommand2.ExecuteScalar
                ' The same command object is reused for every statement, so parameters are cleared
                ' after each one. This lets the next statement add its own @-names without
                ' clashing with the last.
                MyCommand2.Parameters.Clear()
                ' Marks the credited ledger's row for this company and year as modified, inside
                ' the same transaction as the posting.
                MyCommand2.CommandText = "UPDATE ledgermastyear SET ismodified='True' WHERE ledgerid=" & CashLedgerID & " and compid=" & GeneralSetting.MyCompanyID & " and year='" & CurAcYear & "'"
                MyCommand2.ExecuteNonQuery()
                ' From here on LedgerID is the cash ledger. The header and detail rows therefore
                ' record the cash ledger as their ledgerid for cash returns.
                LedgerID = CashLedgerID
            ElseIf ComboBoxEdit9.Text = "Credit Return" Then
                ' Credits the customer ledger already held in LedgerID, using the customer name
                ' from TextEdit2 as the ledger name.
                MyCommand2.CommandText = "INSERT INTO [dbo].[transdata] ([entryrefno], [date], [DrCr], [ledgername], [debit], [credit], [ledgerid],  [compid], [entrydirectly], [year], [slno], [narration], [taxtype], [taxper], [vouchertype], [vouchername], [refno], [isselected], [selid], [selvtype], [partamt]) OUTPUT INSERTED.TransID VALUES(" & iEntryRefNo & ", '" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "', 'Cr', @ledgername, '0', " & CDec(Label1.Text) & ", " & LedgerID & ", " & MyCompanyID & ", 'False', '" & CurAcYear & "', '0', @narration, '', '0', 'Sales Return', @vouchername, @refno, 'False', '0', '', '0');"
                MyCommand2.Parameters.AddWithValue("@narration", DefaultNarration)
                MyCommand2.Parameters.AddWithValue("@refno", Label3.Text)
                MyCommand2.Parameters.AddWithValue("@ledgername", Trim(TextEdit2.Text))
                MyCommand2.Parameters.AddWithValue("@vouchername", ComboBoxEdit11.Text)
                SalesReturnMainID = MyCommand2.ExecuteScalar
                MyCommand2.Parameters.Clear()
                MyCommand2.CommandText = "UPDATE ledgermastyear SET ismodified='True' WHERE ledgerid=" & LedgerID & " and compid=" & MyCompanyID & " and year='" & CurAcYear & "'"
                MyCommand2.ExecuteNonQuery()
            End If

            ' Writes the header with links back to the accounting posting: transid is the party
            ' row's TransID and transrefno is the voucher's entryrefno. CustomerID, LedgerID and
            ' SalesREturnLedgerID are concatenated as numbers, and the amounts come from CDec on
            ' the labels and round-off box.
            MyCommand2.CommandText = "INSERT INTO [dbo].[Salesreturnmain] ([Salesreturnrefno], [returndate], [CustomerID], [ledgerid], [Customername], [street], [area], [place], [pincode], [Salesledger], [Salesledgerid], [SalesType], [creditcash], [returntype], [subtotal], [billamount], [roff],[transportname], [vehicleno], [receiptno], [freight], [packingdetails], [compid], [year],[transid], [transrefno], [cashledgerid], [cashledgername] ) OUTPUT INSERTED.SalesReturnID VALUES(@salesreturnrefno, '" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "', " & CustomerID & ", " & LedgerID & ", @customername, @street, @area, @place, @pincode, @salesledger, " & SalesREturnLedgerID & ", @salestype, @creditcash, @returntype, " & CDec(Label2.Text) & ", " & CDec(Label1.Text) & ", " & CDec(TextEdit17.Text) & ", @transportname, @vehicleno,  @receiptno, @freight, @packingdetails, " & GeneralSetting.MyCompanyID & ", '" & CurAcYear & "', " & SalesReturnMainID & ", " & iEntryRefNo & ", " & CashLedgerID & ", @cashledgername);"
            MyCommand2.Parameters.AddWithValue("@salesreturnrefno", Me.Label3.Text)
            MyCommand2.Parameters.AddWithValue("@customername", Trim(TextEdit2.Text))
            MyCommand2.Parameters.AddWithValue("@street", Trim(TextEdit3.Text))
            MyCommand2.Parameters.AddWithValue("@area", Trim(TextEdit4.Text))
            MyCommand2.Parameters.AddWithValue("@place", Trim(TextEdit5.Text))
            MyCommand2.Parameters.AddWithValue("@pincode", Trim(TextEdit6.Text))
            MyCommand2.Parameters.AddWithValue("@salesledger", ComboBoxEdit8.Text)
            MyCommand2.Parameters.AddWithValue("@salestype", ComboBoxEdit11.Text)
            MyCommand2.Parameters.AddWithValue("@creditcash", ComboBoxEdit9.Text)
            MyCommand2.Parameters.AddWithValue("@returntype", ComboBoxEdit10.Text)
            MyCommand2.Parameters.AddWithValue("@transportname", Trim(TextEdit8.Text))
            MyCommand2.Parameters.AddWithValue("@vehicleno", Trim(TextEdit9.Text))
            MyCommand2.Parameters.AddWithValue("@receiptno", Trim(TextEdit7.Text))
            MyCommand2.Parameters.AddWithValue("@freight", ComboBoxEdit7.Text)
            MyCommand2.Parameters.AddWithValue("@packingdetails", Trim(TextEdit1.Text))
            MyCommand2.Parameters.AddWithValue("@cashledgername", If(CashLedgerName, ""))
            ' The form's SalesReturnID now holds the new header id. The detail, sub, bill and
            ' stock rows below all use it, as does a later modify of this return.
            SalesReturnID = MyCommand2.ExecuteScalar
            MyCommand2.Parameters.Clear()

            ' Debits the sales-return ledger with subtotal plus round-off at slno 1. For example,
            ' a subtotal of 1000.00 and a round-off of -0.40 give a debit of 999.60. The + here is
            ' numeric addition of two Decimals before the result is concatenated into the SQL.
            MyCommand2.CommandText = "INSERT INTO [dbo].[transdata] ([entryrefno], [date], [DrCr], [ledgername], [debit], [credit], [ledgerid], [compid], [entrydirectly], [year], [slno], [narration], [taxtype], [taxper], [vouchertype], [vouchername], [refno], [isselected], [selid], [selvtype], [partamt]) VALUES(" & iEntryRefNo & ", '" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "', 'Dr', @ledgername, " & CDec(Label2.Text) + CDec(TextEdit17.Text) & ", '0', " & SalesREturnLedgerID & ", " & GeneralSetting.MyCompanyID & ", 'False', '" & CurAcYear & "', '1', @narration, '', '0', 'Sales Return', @vouchername, @refno, 'False', '0', '', '0');"
            MyCommand2.Parameters.AddWithValue("@narration", DefaultNarration)
            MyCommand2.Parameters.AddWithValue("@refno", Label3.Text)
            MyCommand2.Parameters.AddWithValue("@ledgername", ComboBoxEdit8.Text)
            MyCommand2.Parameters.AddWithValue("@vouchername", ComboBoxEdit11.Text)
            MyCommand2.ExecuteNonQuery()
            MyCommand2.Parameters.Clear()
            MyCommand2.CommandText = "UPDATE ledgermastyear SET ismodified='True' WHERE ledgerid=" & SalesREturnLedgerID & " and compid=" & MyCompanyID & " and year='" & CurAcYear & "'"
            MyCommand2.ExecuteNonQuery()

            ' Writes one Salesreturndetail row per item grid row, numbered from 1. Here the
            ' reference number is stored through Val(Label3.Text) as a number, and the flag goes
            ' in as the text of CBool.
            For i = 0 To DataGridView1.RowCount - 1
                With DataGridView1
                    MyCommand2.CommandText = "INSERT INTO [dbo].[Salesreturndetail] ([SalesReturnID], [Salesreturnrefno], [year], [compid], [CustomerID], [ledgerid], [slno], [itemcode], [itemname], [qty], [qtyunit], [free], [price], [priceunit], [dis], [sdis], [amount], [itemid], [mainunit], [innerunit], [unittype], [decplace], [unitnos], [Salesper], [dutytype], [vatper], [description], [isdescselected], [godid], [godname]) VALUES(" & SalesReturnID & ", " & Val(Label3.Text) & ", '" & CurAcYear & "', " & MyCompanyID & ", " & CustomerID & ", " & LedgerID & ", " & i + 1 & " , @itemcode, @itemname, " & CDec(.Item("qtycol", i).Value) & ", @qtyunit, " & CDec(.Item("freecol", i).Value) & ", " & CDec(.Item("pricecol", i).Value) & ", @priceunit,  " & CDec(.Item("discol", i).Value) & ", " & CDec(.Item("schemediscol", i).Value) & ", " & CDec(.Item("amountcol", i).Value) & ",  @itemid, @mainunit, @innerunit, @unittype, @decplace, @unitnos, @salesper, @dutytype, " & CDec(.Item("vatpercol", i).Value) & ", @description, '" & CBool(.Item("isdescselectedcol", i).Value) & "', " & CInt(.Item("godidcol", i).Value) & ", @godname);"
                    MyCommand2.Parameters.AddWithValue("@itemid", .Item("itemidcol", i).Value)
                    MyCommand2.Parameters.AddWithValue("@decplace", .Item("decplacecol", i).Value)
                    MyCommand2.Parameters.AddWithValue("@unitnos", .Item("unitnoscol", i).Value)
                    MyCommand2.Parameters.AddWithValue("@itemcode", Trim(.Item("itemcodecol", i).Value))
                    MyCommand2.Parameters.AddWithValue("@itemname", Trim(.Item("itemnamecol", i).Value))
                    MyCommand2.Parameters.AddWithValue("@qtyunit", Trim(.Item("qtyunitcol", i).Value))
                    MyCommand2.Parameters.AddWithValue("@priceunit", Trim(.Item("priceunitcol", i).Value))
                    MyCommand2.Parameters.AddWithValue("@mainunit", Trim(.Item("mainunitcol", i).Value))
                    MyCommand2.Parameters.AddWithValue("@innerunit", Trim(.Item("innerunitcol", i).Value))
                    MyCommand2.Parameters.AddWithValue("@unittype", Trim(.Item("unittypecol", i).Value))
                    MyCommand2.Parameters.AddWithValue("@salesper", Trim(.Item("Salespercol", i).Value))
                    MyCommand2.Parameters.AddWithValue("@dutytype", Convert.ToString(.Item("dutytypecol", i).Value))
                    MyCommand2.Parameters.AddWithValue("@description", CStr(.Item("descriptioncol", i).Value))
                    MyCommand2.Parameters.AddWithValue("@godname", CStr(.Item("godnamecol", i).Value))
                    MyCommand2.ExecuteNonQuery()
                    MyCommand2.Parameters.Clear()
                End With
            Next

            ' Each add/less row becomes both a transdata posting and a Salesreturnsub row.
            If DataGridView2.RowCount > 0 Then
                For i = 0 To DataGridView2.RowCount - 1
                    With DataGridView2
                        ' Only the exact text "Add" posts a debit. Any other value, "Less" or
                        ' blank included, posts a credit. Assigning Nothing to a Decimal gives 0,
                        ' so an Add row of 50 is written as debit 50 and credit 0.
                        If .Item("addlesscol", i).Value = "Add" Then
                            NewDrCr = "Dr"
                            newdr = .Item("amountcol1", i).Value
                            newcr = Nothing
                        Else
                            NewDrCr = "Cr"
                            newcr = .Item("amountcol1", i).Value
                            newdr = Nothing
                        End If
                        ' The slno is i + 2, so charge postings follow the party row (0) and the
                        ' sales-return row (1). For example, the first charge gets 2 and the third
                        ' gets 4.
                        MyCommand2.CommandText = "INSERT INTO [dbo].[transdata] ([entryrefno], [date], [DrCr], [ledgername], [debit], [credit], [ledgerid], [compid], [entrydirectly], [year], [slno], [narration], [taxtype], [taxper], [vouchertype], [vouchername], [refno], [isselected], [selid], [selvtype], [partamt]) OUTPUT INSERTED.TransID VALUES(" & iEntryRefNo & ", '" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "', '" & NewDrCr & "', @ledgername, " & (newdr) & ", " & (newcr) & ", @ledgerid, " & GeneralSetting.MyCompanyID & ", 'False', '" & CurAcYear & "', " & i + 2 & ", @narration, @taxtype, " & CDec(.Item("taxpercol", i).Value) & ", 'Sales Return', @vouchername, @refno, 'False', '0', '', '0');"
                        MyCommand2.Parameters.AddWithValue("@ledgername", Convert.ToString(.Item("detailscol", i).Value))
                        MyCommand2.Parameters.AddWithValue("@taxtype", Convert.ToString(.Item("taxtypecol", i).Value))
                        MyCommand2.Parameters.AddWithValue("@vouchername", ComboBoxEdit11.Text)
                        MyCommand2.Parameters.AddWithValue("@ledgerid", .Item("ledgeridcol1", i).Value)
                        MyCommand2.Parameters.AddWithValue("@narration", DefaultNarration)
                        MyCommand2.Parameters.AddWithValue("@refno", Label3.Text)
                        ' This overwrites SalesReturnMainID, but the header already holds the
                        ' party row's TransID, so nothing reads this value afterwards.
                        SalesReturnMainID = MyCommand2.ExecuteScalar
                        MyCommand2.Parameters.Clear()

                        ' The ledger id is passed as a parameter here because it comes straight
                        ' from the grid cell without conversion.
                        MyCommand2.CommandText = "UPDATE ledgermastyear SET ismodified='True' WHERE ledgerid=@ledgerid and compid=" & GeneralSetting.MyCompanyID & " and year='" & CurAcYear & "'"
                        MyCommand2.Parameters.AddWithValue("@ledgerid", .Item("ledgeridcol1", i).Value)
                        MyCommand2.ExecuteNonQuery()
                        MyCommand2.Parameters.Clear()

                        ' Salesreturnsub numbers its rows from 1 (i + 1), unlike the transdata
                        ' postings for the same rows, which start at 2.
                        MyCommand2.CommandText = "INSERT INTO [dbo].[Salesreturnsub] ([SalesReturnID], [Salesreturnrefno], [CustomerID], [ledgerid], [ledgername], [addless], [amount], [taxtype], [taxper], [compid], [year], [slno]) VALUES(" & Me.SalesReturnID & ", @salesreturnrefno, " & CustomerID & ", @ledgerid, @ledgername, @addless, " & CDec(.Item("amountcol1", i).Value) & ", @taxtype, @taxper, " & GeneralSetting.MyCompanyID & ",  '" & CurAcYear & "', " & i + 1 & ");"
                        MyCommand2.Parameters.AddWithValue("@ledgername", Trim(.Item("detailscol", i).Value))
                        MyCommand2.Parameters.AddWithValue("@addless", Trim(.Item("addlesscol", i).Value))
                        MyCommand2.Parameters.AddWithValue("@taxtype", Convert.ToString(.Item("taxtypecol", i).Value))
                        MyCommand2.Parameters.AddWithValue("@salesreturnrefno", Me.Label3.Text)
                        MyCommand2.Parameters.AddWithValue("@ledgerid", .Item("ledgeridcol1", i).Value)
                        MyCommand2.Parameters.AddWithValue("@taxper", .Item("taxpercol", i).Value)
                        MyCommand2.ExecuteNonQuery()
                        MyCommand2.Parameters.Clear()

                    End With
                Next
            End If

            ' Each linked sales bill gets a salesreturnbills row, and its billreturnamt and
            ' partamt are both raised by the returned amount.
            With DGVBills
                If DGVBills.RowCount > 0 Then
                    For i As Integer = 0 To DGVBills.RowCount - 1
                        MyCommand2.CommandText = "INSERT INTO [dbo].[salesreturnbills] ([salesreturnid], [salesreturnrefno], [billno], [returnamount], [salesbillid], [compid], [year])VALUES (" & SalesReturnID & ", @salesreturnrefno, @billno, " & CDec(.Item("returnamtcol1", i).Value) & ", " & CInt(.Item("billidcol1", i).Value) & ", " & GeneralSetting.MyCompanyID & ", '" & CurAcYear & "');"
                        MyCommand2.Parameters.AddWithValue("@billno", Trim(.Item("billnocol1", i).Value))
                        MyCommand2.Parameters.AddWithValue("@salesreturnrefno", Label3.Text)
                        MyCommand2.ExecuteNonQuery()
                        MyCommand2.Parameters.Clear()

                        MyCommand2.CommandText = "UPDATE salesbillmain SET billreturnamt= (billreturnamt+ " & CDec(.Item("returnamtcol1", i).Value) & "), partamt=(partamt + " & CDec(.Item("returnamtcol1", i).Value) & ") WHERE salesbillid=" & CInt(.Item("billidcol1", i).Value)
                        MyCommand2.ExecuteNonQuery()

                        ' A bill is marked paid once partamt equals billamount exactly. For
                        ' example, a bill of 5000 with partamt 4200 and a return of 800 reaches
                        ' 5000 and is flagged True. A return of 700 leaves the flag as it was.
                        MyCommand2.CommandText = "UPDATE salesbillmain SET ispaymentrecd='True' WHERE billamount=partamt and salesbillid=" & CInt(.Item("billidcol1", i).Value)
                        MyCommand2.ExecuteNonQuery()

                    Next
                End If
            End With

            ' Stock rows are written only when IsSingleStkSystem is set. They go through the stock
            ' transaction, tagged 'Sales Return' with isinput 'True' and transid equal to the
            ' header id.
            If IsSingleStkSystem = True Then
                For i = 0 To DataGridView1.RowCount - 1
                    With DataGridView1
                        ' Here slno is the zero-based index i. The billrefno uses
                        ' CInt(Label3.Text), which raises and sends control to L0 if the reference
                        ' is not a whole number.
                        MyCommand3.CommandText = "INSERT INTO [dbo].[itemtrans] ([year], [compid], [transid], [transdate], [transtype], [isinput], [slno], [itemname], [itemcode], [qty], [qtyunit], [free], [price], [priceunit], [amount], [mainunit], [innerunit], [unittype], [decimal], [unitnos], [compname], [billno], [partyname], [billrefno]) VALUES ('" & CurAcYear & "', " & GeneralSetting.MyCompanyID & ", " & Me.SalesReturnID & ", '" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "', 'Sales Return', 'True', " & i & ", @itemname, @itemcode, " & CDec(.Item("qtycol", i).Value) & ", @qtyunit, " & CDec(.Item("freecol", i).Value) & ", " & CDec(.Item("pricecol", i).Value) & ", @priceunit, " & CDec(.Item("amountcol", i).Value) & ",  @mainunit, @innerunit, @unittype, @decplace, @unitnos, @compname, @billno, @partyname, " & CInt(Me.Label3.Text) & ");"
                        MyCommand3.Parameters.AddWithValue("@itemname", Trim(.Item("itemnamecol", i).Value))
                        MyCommand3.Parameters.AddWithValue("@itemcode", Trim(.Item("itemcodecol", i).Value))
                        MyCommand3.Parameters.AddWithValue("@qtyunit", Trim(.Item("qtyunitcol", i).Value))
                        MyCommand3.Parameters.AddWithValue("@priceunit", Trim(.Item("priceunitcol", i).Value))
                        MyCommand3.Parameters.AddWithValue("@mainunit", Trim(.Item("mainunitcol", i).Value))
                        MyCommand3.Parameters.AddWithValue("@innerunit", Trim(.Item("innerunitcol", i).Value))
                        MyCommand3.Parameters.AddWithValue("@unittype", Trim(.Item("unittypecol", i).Value))
                        MyCommand3.Parameters.AddWithValue("@compname", If(GeneralSetting.MyCompanyName, ""))
                        MyCommand3.Parameters.AddWithValue("@partyname", Trim(TextEdit2.Text))
                        MyCommand3.Parameters.AddWithValue("@decplace", .Item("decplacecol", i).Value)
                        MyCommand3.Parameters.AddWithValue("@unitnos", .Item("unitnoscol", i).Value)
                        MyCommand3.Parameters.AddWithValue("@billno", Me.Label3.Text)
                        MyCommand3.ExecuteNonQuery()
                        MyCommand3.Parameters.Clear()
                    End With
                Next
            End If

            ' Called with the return date formatted by CSDateFormat while both transactions are
            ' still uncommitted.
            CurBalance.LastDate(Format(DateEdit1.DateTime, CSDateFormat))

        ElseIf modkey = 2 Then

            ' Modify mode needs the RModify right, and refusal cleans up both open transactions
            ' exactly as the add path does.
            If GeneralSetting.HaveRight(Me.Name, "RModify") = False Then
                MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
                MyTrans2.Rollback()
                MyTrans3.Rollback()
                MyConnection2.Dispose()
                MyConnection3.Dispose()
                Exit Sub
            End If

            ' The existing bill links are read over a separate connection outside MyTrans2.
            ' CommandBehavior.CloseConnection and the Using block close it once the loop ends.
            Dim ConnStr1 As String = ConfigurationManager.AppSettings("MyConnectionString")
            Dim MyDataReader1 As SqlDataReader
            Using MyConnection1 As SqlConnection = New SqlConnection(ConnStr1)
                MyConnection1.Open()
                Dim MyCommand1 As SqlCommand
                MyCommand1 = New SqlCommand("SELECT * FROM Salesreturnbills WHERE SalesReturnID=" & SalesReturnID & " and Salesreturnrefno=@salesreturnrefno and compid=" & GeneralSetting.MyCompanyID & " and year='" & CurAcYear & "' ORDER BY salesbillid", MyConnection1)
                MyCommand1.Parameters.AddWithValue("@salesreturnrefno", Label3.Text)
                MyDataReader1 = MyCommand1.ExecuteReader(CommandBehavior.CloseConnection)
                With MyDataReader1
                    If .HasRows = True Then
                        Do While .Read = True
                            ' Undoes each earlier adjustment by subtracting the stored return
                            ' amount from billreturnamt and partamt. For example, partamt 5000
                            ' with a stored return of 800 drops to 4200, and the next statement
                            ' clears ispaymentrecd if billamount is 5000. The new bill rows re-add
                            ' their amounts later.
                            MyCommand2.CommandText = "UPDATE salesbillmain SET billreturnamt= (billreturnamt- " & MyDataReader1("returnamount") & "), partamt=(partamt - " & MyDataReader1("returnamount") & ") WHERE salesbillid=" & MyDataReader1("salesbillid")
                            MyCommand2.ExecuteNonQuery()
                            MyCommand2.CommandText = "UPDATE salesbillmain SET ispaymentrecd='False' WHERE billamount<>partamt and salesbillid=" & MyDataReader1("salesbillid")
                            MyCommand2.ExecuteNonQuery()
                        Loop
                    End If
                End With
            End Using

            ' The old bill links are deleted only after the loop above has read them, because the
            ' reversal depends on their stored amounts.
            MyCommand2.CommandText = "DELETE from Salesreturnbills WHERE SalesReturnID=" & SalesReturnID & " and Salesreturnrefno=@salesreturnrefno and compid=" & GeneralSetting.MyCompanyID & " and year='" & CurAcYear & "'"
            MyCommand2.Parameters.AddWithValue("@salesreturnrefno", Label3.Text)
            MyCommand2.ExecuteNonQuery()
            MyCommand2.Parameters.Clear()

            ' Detail and sub rows are deleted and rewritten in full rather than updated row by
            ' row, so the grids fully define the saved lines.
            MyCommand2.CommandText = "DELETE from Salesreturndetail WHERE SalesReturnID=" & SalesReturnID & " and Salesreturnrefno=@salesreturnrefno and compid=" & GeneralSetting.MyCompanyID & " and year='" & CurAcYear & "'"
            MyCommand2.Parameters.AddWithValue("@salesreturnrefno", Label3.Text)
            MyCommand2.ExecuteNonQuery()
            MyCommand2.Parameters.Clear()

            MyCommand2.CommandText = "DELETE from Salesreturnsub WHERE SalesReturnID=" & SalesReturnID & " and Salesreturnrefno=@salesreturnrefno and compid=" & GeneralSetting.MyCompanyID & " and year='" & CurAcYear & "'"
            MyCommand2.Parameters.AddWithValue("@salesreturnrefno", Label3.Text)
            MyCommand2.ExecuteNonQuery()
            MyCommand2.Parameters.Clear()

            ' Flags every ledger that appears in this voucher's existing postings before those
            ' postings are deleted. Ledgers dropped from the new posting are therefore marked too.
            MyCommand2.CommandText = "Update LedgerMastYear SET IsModified = 'True' FROM LedgerMastYear INNER JOIN TransData ON LedgerMastYear.LedgerID = TransData.LedgerID WHERE transdata.ledgerid=ledgermastyear.ledgerid and (TransData.VoucherType = 'Sales Return') AND (TransData.EntryRefno = " & TransRefNumber & ") AND (TransData.EntryDirectly = 'False') and TransData.CompID =" & GeneralSetting.MyCompanyID & " AND (TransData.Year ='" & CurAcYear & "')"
            MyCommand2.ExecuteNonQuery()


            ' This removes only rows posted by this screen (entrydirectly 'False') under
            ' TransRefNumber whose vouchername equals the current ComboBoxEdit11 text or the sales
            ' type saved on this return.
            MyCommand2.CommandText = "DELETE from transdata WHERE entrydirectly='False' and entryrefno=" & TransRefNumber & " and vouchertype='Sales Return' and (vouchername=@vouchername or vouchername=(SELECT SalesType FROM Salesreturnmain WHERE SalesReturnID=@salesreturnid)) and compid=" & GeneralSetting.MyCompanyID & " and year='" & CurAcYear & "'"
            ' The subquery reads SalesType from Salesreturnmain before the header UPDATE below
            ' changes it. Rows posted under an earlier sales type still match.
            MyCommand2.Parameters.AddWithValue("@vouchername", ComboBoxEdit11.Text)
            MyCommand2.Parameters.AddWithValue("@salesreturnid", SalesReturnID)
            MyCommand2.ExecuteNonQuery()
            MyCommand2.Parameters.Clear()

            If IsSingleStkSystem = True Then
                ' Removes this return's stock rows, matched on company name, company id, year,
                ' transtype and the header id.
                MyCommand3.CommandText = "DELETE FROM itemtrans WHERE compname=@compname and compid=" & GeneralSetting.MyCompanyID & " and year='" & CurAcYear & "' and transtype='Sales Return' and transid=" & SalesReturnID
                MyCommand3.Parameters.AddWithValue("@compname", If(GeneralSetting.MyCompanyName, ""))
                MyCommand3.ExecuteNonQuery()
                MyCommand3.Parameters.Clear()
            End If

            ' The postings are rewritten under TransRefNumber, so the voucher keeps its original
            ' entryrefno.
            If ComboBoxEdit9.Text = "Cash Return" Then
                MyCommand2.CommandText = "INSERT INTO [dbo].[transdata] ([entryrefno], [date], [DrCr], [ledgername], [debit], [credit], [ledgerid],  [compid], [entrydirectly], [year], [slno], [narration], [taxtype], [taxper], [vouchertype], [vouchername], [refno], [isselected], [selid], [selvtype], [partamt]) OUTPUT INSERTED.TransID VALUES(" & TransRefNumber & ", '" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "', 'Cr', @ledgername, '0', " & CDec(Label1.Text) & ", " & CashLedgerID & ",  " & GeneralSetting.MyCompanyID & ", 'False', '" & CurAcYear & "', '0', @narration, '', '0', 'Sales Return', @vouchername, @refno, 'False', '0', '', '0');"
                MyCommand2.Parameters.AddWithValue("@narration", DefaultNarration)
                MyCommand2.Parameters.AddWithValue("@refno", Label3.Text)
                MyCommand2.Parameters.AddWithValue("@ledgername", If(CashLedgerName, ""))
                MyCommand2.Parameters.AddWithValue("@vouchername", ComboBoxEdit11.Text)
                SalesReturnMainID = MyCommand2.ExecuteScalar
                MyCommand2.Parameters.Clear()

                MyCommand2.CommandText = "UPDATE ledgermastyear SET ismodified='True' WHERE ledgerid=" & CashLedgerID & " and compid=" & GeneralSetting.MyCompanyID & " and year='" & CurAcYear & "'"
                MyCommand2.ExecuteNonQuery()

                ' As in add mode, a cash return records the cash ledger as the header's and
                ' details' ledgerid.
                LedgerID = CashLedgerID

            ElseIf ComboBoxEdit9.Text = "Credit Return" Then

                MyCommand2.CommandText = "INSERT INTO [dbo].[transdata] ([entryrefno], [date], [DrCr], [ledgername], [debit], [credit], [ledgerid], [compid], [entrydirectly], [year], [slno], [narration], [taxtype], [taxper], [vouchertype], [vouchername], [refno], [isselected], [selid], [selvtype], [partamt]) OUTPUT INSERTED.TransID VALUES(" & TransRefNumber & ", '" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "', 'Cr', @ledgername, '0', " & CDec(Label1.Text) & ", " & LedgerID & ", " & GeneralSetting.MyCompanyID & ", 'False', '" & CurAcYear & "', '0', @narration, '', '0', 'Sales Return', @vouchername, @refno, 'False', '0', '', '0');"
                MyCommand2.Parameters.AddWithValue("@narration", DefaultNarration)
                MyCommand2.Parameters.AddWithValue("@refno", Label3.Text)
                MyCommand2.Parameters.AddWithValue("@ledgername", Trim(TextEdit2.Text))
                MyCommand2.Parameters.AddWithValue("@vouchername", ComboBoxEdit11.Text)
                SalesReturnMainID = MyCommand2.ExecuteScalar
                MyCommand2.Parameters.Clear()

                MyCommand2.CommandText = "UPDATE ledgermastyear SET ismodified='True' WHERE ledgerid=" & LedgerID & " and compid=" & GeneralSetting.MyCompanyID & " and year='" & CurAcYear & "'"
                MyCommand2.ExecuteNonQuery()
            End If

            ' Updates the header in place, keyed on SalesReturnID and reference number. transid is
            ' repointed to the party row just inserted, since the old one was deleted.
            MyCommand2.CommandText = "UPDATE Salesreturnmain SET returndate='" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "', Customername=@customername, street=@street, area=@area, place=@place, pincode=@pincode, ledgerid=" & LedgerID & ", CustomerID=" & CustomerID & ", Salesledger=@salesledger, Salesledgerid=" & SalesREturnLedgerID & ", SalesType=@salestype, creditcash=@creditcash, returntype=@returntype, subtotal=" & CDec(Label2.Text) & ", roff=" & CDec(TextEdit17.Text) & ", billamount=" & CDec(Label1.Text) & ", transportname=@transportname, vehicleno=@vehicleno, receiptno=@receiptno, freight=@freight, packingdetails=@packingdetails, transid=" & SalesReturnMainID & ", transrefno=" & TransRefNumber & " WHERE SalesReturnID=" & SalesReturnID & " and Salesreturnrefno=@salesreturnrefno and compid=" & GeneralSetting.MyCompanyID & " and year='" & CurAcYear & "'"
            MyCommand2.Parameters.AddWithValue("@salesreturnrefno", Label3.Text)
            MyCommand2.Parameters.AddWithValue("@customername", Trim(TextEdit2.Text))
            MyCommand2.Parameters.AddWithValue("@street", Trim(TextEdit3.Text))
            MyCommand2.Parameters.AddWithValue("@area", Trim(TextEdit4.Text))
            MyCommand2.Parameters.AddWithValue("@place", Trim(TextEdit5.Text))
            MyCommand2.Parameters.AddWithValue("@pincode", Trim(TextEdit6.Text))
            MyCommand2.Parameters.AddWithValue("@salesledger", ComboBoxEdit8.Text)
            MyCommand2.Parameters.AddWithValue("@salestype", ComboBoxEdit11.Text)
            MyCommand2.Parameters.AddWithValue("@creditcash", ComboBoxEdit9.Text)
            MyCommand2.Parameters.AddWithValue("@returntype", ComboBoxEdit10.Text)
            MyCommand2.Parameters.AddWithValue("@transportname", Trim(TextEdit8.Text))
            MyCommand2.Parameters.AddWithValue("@vehicleno", Trim(TextEdit9.Text))
            MyCommand2.Parameters.AddWithValue("@receiptno", Trim(TextEdit7.Text))
            MyCommand2.Parameters.AddWithValue("@freight", ComboBoxEdit7.Text)
            MyCommand2.Parameters.AddWithValue("@packingdetails", Trim(TextEdit1.Text))
            MyCommand2.ExecuteNonQuery()
            MyCommand2.Parameters.Clear()

            ' Same sales-return debit as in add mode (subtotal plus round-off, slno 1), now under
            ' TransRefNumber.
            MyCommand2.CommandText = "INSERT INTO [dbo].[transdata] ([entryrefno], [date], [DrCr], [ledgername], [debit], [credit], [ledgerid], [compid], [entrydirectly], [year], [slno], [narration], [taxtype], [taxper], [vouchertype], [vouchername], [refno], [isselected], [selid], [selvtype], [partamt]) VALUES(" & TransRefNumber & ", '" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "', 'Dr', @ledgername, " & CDec(Label2.Text) + CDec(TextEdit17.Text) & ", '0', " & SalesREturnLedgerID & ", " & GeneralSetting.MyCompanyID & ", 'False', '" & CurAcYear & "', '1', @narration, '', '0', 'Sales Return', @vouchername, @refno, 'False', '0', '', '0');"
            MyCommand2.Parameters.AddWithValue("@narration", DefaultNarration)
            MyCommand2.Parameters.AddWithValue("@refno", Label3.Text)
            MyCommand2.Parameters.AddWithValue("@ledgername", ComboBoxEdit8.Text)
            MyCommand2.Parameters.AddWithValue("@vouchername", ComboBoxEdit11.Text)
            MyCommand2.ExecuteNonQuery()
            MyCommand2.Parameters.Clear()
            MyCommand2.CommandText = "UPDATE ledgermastyear SET ismodified='True' WHERE ledgerid=" & SalesREturnLedgerID & " and compid=" & GeneralSetting.MyCompanyID & " and year='" & CurAcYear & "'"
            MyCommand2.ExecuteNonQuery()

            ' Rewrites the item lines exactly as add mode does, numbered again from 1.
            For i = 0 To DataGridView1.RowCount - 1
                With DataGridView1
                    MyCommand2.CommandText = "INSERT INTO [dbo].[Salesreturndetail] ([SalesReturnID], [Salesreturnrefno], [year], [compid], [CustomerID], [ledgerid], [slno], [itemcode], [itemname], [qty], [qtyunit], [free], [price], [priceunit], [dis], [sdis], [amount], [itemid], [mainunit], [innerunit], [unittype], [decplace], [unitnos], [Salesper], [dutytype], [vatper], [description], [isdescselected], [godid], [godname]) VALUES(" & SalesReturnID & ", " & Val(Label3.Text) & ", '" & CurAcYear & "', " & GeneralSetting.MyCompanyID & ", " & CustomerID & ", " & LedgerID & ", " & i + 1 & " , @itemcode, @itemname, " & CDec(.Item("qtycol", i).Value) & ", @qtyunit, " & CDec(.Item("freecol", i).Value) & ", " & CDec(.Item("pricecol", i).Value) & ", @priceunit,  " & CDec(.Item("discol", i).Value) & ", " & CDec(.Item("schemediscol", i).Value) & ", " & CDec(.Item("amountcol", i).Value) & ",  @itemid, @mainunit, @innerunit, @unittype, @decplace, @unitnos, @salesper, @dutytype, " & CDec(.Item("vatpercol", i).Value) & ", @description, '" & CBool(.Item("isdescselectedcol", i).Value) & "', " & CInt(.Item("godidcol", i).Value) & ", @godname);"
                    MyCommand2.Parameters.AddWithValue("@itemid", .Item("itemidcol", i).Value)
                    MyCommand2.Parameters.AddWithValue("@decplace", .Item("decplacecol", i).Value)
                    MyCommand2.Parameters.AddWithValue("@unitnos", .Item("unitnoscol", i).Value)
                    MyCommand2.Parameters.AddWithValue("@itemcode", Trim(.Item("itemcodecol", i).Value))
                    MyCommand2.Parameters.AddWithValue("@itemname", Trim(.Item("itemnamecol", i).Value))
                    MyCommand2.Parameters.AddWithValue("@qtyunit", Trim(.Item("qtyunitcol", i).Value))
                    MyCommand2.Parameters.AddWithValue("@priceunit", Trim(.Item("priceunitcol", i).Value))
                    MyCommand2.Parameters.AddWithValue("@mainunit", Trim(.Item("mainunitcol", i).Value))
                    MyCommand2.Parameters.AddWithValue("@innerunit", Trim(.Item("innerunitcol", i).Value))
                    MyCommand2.Parameters.AddWithValue("@unittype", Trim(.Item("unittypecol", i).Value))
                    MyCommand2.Parameters.AddWithValue("@salesper", Trim(.Item("Salespercol", i).Value))
                    MyCommand2.Parameters.AddWithValue("@dutytype", Convert.ToString(.Item("dutytypecol", i).Value))
                    MyCommand2.Parameters.AddWithValue("@description", CStr(.Item("descriptioncol", i).Value))
                    MyCommand2.Parameters.AddWithValue("@godname", CStr(.Item("godnamecol", i).Value))
                    MyCommand2.ExecuteNonQuery()
                    MyCommand2.Parameters.Clear()
                End With
            Next

            If DataGridView2.RowCount > 0 Then
                For i = 0 To DataGridView2.RowCount - 1
                    With DataGridView2
                        ' Same side selection as in add mode: exactly "Add" means debit, and
                        ' anything else means credit with the debit written as 0.
                        If .Item("addlesscol", i).Value = "Add" Then
                            NewDrCr = "Dr"
                            newdr = .Item("amountcol1", i).Value
                            newcr = Nothing
                        Else
                            NewDrCr = "Cr"
                            newcr = .Item("amountcol1", i).Value
                            newdr = Nothing
                        End If

                        ' Charge postings again start at slno 2 and share TransRefNumber with the
                        ' rest of the voucher.
                        MyCommand2.CommandText = "INSERT INTO [dbo].[transdata] ([entryrefno], [date], [DrCr], [ledgername], [debit], [credit], [ledgerid],  [compid], [entrydirectly], [year], [slno], [narration], [taxtype], [taxper], [vouchertype], [vouchername], [refno], [isselected], [selid], [selvtype], [partamt]) OUTPUT INSERTED.TransID VALUES(" & TransRefNumber & ", '" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "', '" & NewDrCr & "', @ledgername, " & (newdr) & ", " & (newcr) & ", @ledgerid, " & GeneralSetting.MyCompanyID & ", 'False', '" & CurAcYear & "', " & i + 2 & ", @narration, @taxtype, " & CDec(.Item("taxpercol", i).Value) & ", 'Sales Return', @vouchername, @refno, 'False', '0', '', '0');"
                        MyCommand2.Parameters.AddWithValue("@ledgername", Convert.ToString(.Item("detailscol", i).Value))
                        MyCommand2.Parameters.AddWithValue("@taxtype", Convert.ToString(.Item("taxtypecol", i).Value))
                        MyCommand2.Parameters.AddWithValue("@vouchername", ComboBoxEdit11.Text)
                        MyCommand2.Parameters.AddWithValue("@ledgerid", .Item("ledgeridcol1", i).Value)
                        MyCommand2.Parameters.AddWithValue("@narration", DefaultNarration)
                        MyCommand2.Parameters.AddWithValue("@refno", Label3.Text)
                        SalesReturnMainID = MyCommand2.ExecuteScalar
                        MyCommand2.Parameters.Clear()

                        MyCommand2.CommandText = "UPDATE ledgermastyear SET ismodified='True' WHERE ledgerid=@ledgerid and compid=" & GeneralSetting.MyCompanyID & " and year='" & CurAcYear & "'"
                        MyCommand2.Parameters.AddWithValue("@ledgerid", .Item("ledgeridcol1", i).Value)
                        MyCommand2.ExecuteNonQuery()
                        MyCommand2.Parameters.Clear()

                        ' Sub rows are numbered from 1 and store the amount through CDec of the
                        ' grid cell.
                        MyCommand2.CommandText = "INSERT INTO [dbo].[Salesreturnsub] ([SalesReturnID], [Salesreturnrefno], [CustomerID], [ledgerid], [ledgername], [addless], [amount], [taxtype], [taxper], [compid], [year], [slno]) VALUES(" & Me.SalesReturnID & ", @salesreturnrefno, " & CustomerID & ", @ledgerid, @ledgername, @addless, " & CDec(.Item("amountcol1", i).Value) & ", @taxtype, @taxper, " & GeneralSetting.MyCompanyID & ",  '" & CurAcYear & "', " & i + 1 & ");"
                        MyCommand2.Parameters.AddWithValue("@ledgername", Trim(.Item("detailscol", i).Value))
                        MyCommand2.Parameters.AddWithValue("@addless", Trim(.Item("addlesscol", i).Value))
                        MyCommand2.Parameters.AddWithValue("@taxtype", Convert.ToString(.Item("taxtypecol", i).Value))
                        MyCommand2.Parameters.AddWithValue("@salesreturnrefno", Me.Label3.Text)
                        MyCommand2.Parameters.AddWithValue("@ledgerid", .Item("ledgeridcol1", i).Value)
                        MyCommand2.Parameters.AddWithValue("@taxper", .Item("taxpercol", i).Value)
                        MyCommand2.ExecuteNonQuery()
                        MyCommand2.Parameters.Clear()

                    End With

                Next

            End If

            ' Re-applies the current bill links after the reversal above. A bill that keeps the
            ' same return amount ends with the same partamt as before the modify.
            With DGVBills
                If DGVBills.RowCount > 0 Then
                    For i As Integer = 0 To DGVBills.RowCount - 1
                        MyCommand2.CommandText = "INSERT INTO [dbo].[salesreturnbills] ([salesreturnid], [salesreturnrefno], [billno], [returnamount], [salesbillid], [compid], [year])VALUES (" & SalesReturnID & ", @salesreturnrefno, @billno, " & CDec(.Item("returnamtcol1", i).Value) & ", " & CInt(.Item("billidcol1", i).Value) & ", " & GeneralSetting.MyCompanyID & ", '" & CurAcYear & "');"
                        MyCommand2.Parameters.AddWithValue("@billno", Trim(.Item("billnocol1", i).Value))
                        MyCommand2.Parameters.AddWithValue("@salesreturnrefno", Label3.Text)
                        MyCommand2.ExecuteNonQuery()
                        MyCommand2.Parameters.Clear()

                        MyCommand2.CommandText = "UPDATE salesbillmain SET billreturnamt= (billreturnamt+ " & CDec(.Item("returnamtcol1", i).Value) & "), partamt=(partamt + " & CDec(.Item("returnamtcol1", i).Value) & ") WHERE salesbillid=" & CInt(.Item("billidcol1", i).Value)
                        MyCommand2.ExecuteNonQuery()

                        MyCommand2.CommandText = "UPDATE salesbillmain SET ispaymentrecd='True' WHERE billamount=partamt and salesbillid=" & CInt(.Item("billidcol1", i).Value)
                        MyCommand2.ExecuteNonQuery()

                    Next
                End If
            End With

            ' Stock rows are rebuilt from the item grid with the same layout as in add mode,
            ' replacing those deleted earlier.
            If IsSingleStkSystem = True Then
                For i = 0 To DataGridView1.RowCount - 1
                    With DataGridView1
                        MyCommand3.CommandText = "INSERT INTO [dbo].[itemtrans] ([year], [compid], [transid], [transdate], [transtype], [isinput], [slno], [itemname], [itemcode], [qty], [qtyunit], [free], [price], [priceunit], [amount], [mainunit], [innerunit], [unittype], [decimal], [unitnos], [compname], [billno], [partyname], [billrefno]) VALUES ('" & CurAcYear & "', " & GeneralSetting.MyCompanyID & ", " & Me.SalesReturnID & ", '" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "', 'Sales Return', 'True', " & i & ", @itemname, @itemcode, " & CDec(.Item("qtycol", i).Value) & ", @qtyunit, " & CDec(.Item("freecol", i).Value) & ", " & CDec(.Item("pricecol", i).Value) & ", @priceunit, " & CDec(.Item("amountcol", i).Value) & ",  @mainunit, @innerunit, @unittype, @decplace, @unitnos, @compname, @billno, @partyname, " & CInt(Me.Label3.Text) & ");"
                        MyCommand3.Parameters.AddWithValue("@itemname", Trim(.Item("itemnamecol", i).Value))
                        MyCommand3.Parameters.AddWithValue("@itemcode", Trim(.Item("itemcodecol", i).Value))
                        MyCommand3.Parameters.AddWithValue("@qtyunit", Trim(.Item("qtyunitcol", i).Value))
                        MyCommand3.Parameters.AddWithValue("@priceunit", Trim(.Item("priceunitcol", i).Value))
                        MyCommand3.Parameters.AddWithValue("@mainunit", Trim(.Item("mainunitcol", i).Value))
                        MyCommand3.Parameters.AddWithValue("@innerunit", Trim(.Item("innerunitcol", i).Value))
                        MyCommand3.Parameters.AddWithValue("@unittype", Trim(.Item("unittypecol", i).Value))
                        MyCommand3.Parameters.AddWithValue("@compname", If(GeneralSetting.MyCompanyName, ""))
                        MyCommand3.Parameters.AddWithValue("@partyname", Trim(TextEdit2.Text))
                        MyCommand3.Parameters.AddWithValue("@decplace", .Item("decplacecol", i).Value)
                        MyCommand3.Parameters.AddWithValue("@unitnos", .Item("unitnoscol", i).Value)
                        MyCommand3.Parameters.AddWithValue("@billno", Me.Label3.Text)
                        MyCommand3.ExecuteNonQuery()
                        MyCommand3.Parameters.Clear()
                    End With
                Next
            End If

            CurBalance.LastDate(Format(DateEdit1.DateTime, CSDateFormat))

        End If

        ' The accounting transaction commits first and is then set to Nothing, so L0 does not try
        ' to roll back an already committed transaction if a later step raises.
        MyTrans2.Commit()
        MyTrans2 = Nothing
        ' The stock transaction commits only after the accounting one. If this commit raises, L0
        ' can roll back only the stock side.
        MyTrans3.Commit()
        If modkey = 1 OrElse modkey = 2 Then MsgBox("Saved Successfully..!!")
        MyCommand2 = Nothing
        MyConnection2.Close()
        MyConnection2.Dispose()
        MyTrans3 = Nothing
        MyCommand3 = Nothing
        MyConnection3.Close()
        MyConnection3.Dispose()

        ' Yes hides GroupControl5 and clicks ToolStripButton10, and No clicks ToolStripButton1.
        ' Both clicks run after the data has been committed.
        Dim result As MsgBoxResult = MsgBox("Are You Want to PRINT..?", MsgBoxStyle.YesNo, "Print..?")
        If result = MsgBoxResult.Yes Then
            GroupControl5.Visible = False
            ToolStripButton10.PerformClick()
        Else
            ToolStripButton1.PerformClick()
        End If

        ' For any print format other than "Dos Print", ToolStripButton1 is clicked once more after
        ' the print choice.
        If SalesPrintFormat <> "Dos Print" Then
            ToolStripButton1.PerformClick()
        End If

        ' Keeps the success path from falling through into the error handler below.
        Exit Sub
L0:
        ' Local variables start as Nothing, so an error raised before the connections are opened
        ' skips these steps. A transaction already set to Nothing after its commit is left alone.
        If MyTrans2 IsNot Nothing Then MyTrans2.Rollback()
        If MyTrans3 IsNot Nothing Then MyTrans3.Rollback()
        If MyConnection2 IsNot Nothing Then MyConnection2.Dispose()
        If MyConnection3 IsNot Nothing Then MyConnection3.Dispose()
        ' Shows the VB error number and description after cleanup. Nothing has been saved unless
        ' the accounting commit had already gone through.
        MsgBox(Err.Number & " - " & Err.Description)

    End Sub
End Class
