' Saves a service-contract bill from this form, together with its accounting postings, as one SQL
' transaction. A single SqlCommand is reused for every statement, and SetSqlParameter keeps its
' parameter collection current so the same names can be reassigned for each grid row. When
' ServiceBillID is 0 the handler inserts a new bill, with the ledger debit, main row, service
' credit, detail, sub and month rows in that order. Otherwise it rewrites an unpaid bill by
' updating the main row, deleting its child rows and old postings, and inserting them again. Any
' runtime error jumps to L0, which rolls back the whole save.
Imports System.Data.SqlClient
Imports System.Math
Imports System.Configuration
Imports DevExpress.XtraEditors
Imports System.Globalization.CultureInfo


Partial Public Class ServiceContract
    Inherits System.Windows.Forms.Form

    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click

        ' Every failure from here on, including a failed CDec or CDate on a grid cell, jumps to
        ' L0. Once the transaction exists, L0 rolls it back so no partial bill is left.
        On Error GoTo L0

        ' The ledger checks run before any connection is opened, so leaving early here needs no
        ' rollback. A cash bill needs the cash ledger, and every bill needs the service ledger.
        If ComboBoxEdit9.Text = "Cash Bill" Then
            If IsCashLedgerFound() = False Then
                MsgBox("CASH Ledger Not Found..! Please Create New CASH IN HAND Ledger in Accounts>Ledger Master..!!", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "NOT ABLE TO SAVE..!!")
                Exit Sub
            End If
        End If
        If IsServiceLedgerFound() = False Then
            MsgBox("SERVICE ACCOUNT Ledger Not Found..! Please Create New SERVICE ACCOUNT LEDGER in Accounts>Ledger Master..!!", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "NOT ABLE TO SAVE..!!")
            Exit Sub
        End If

        Dim I, A As Integer

        Dim RetDrCr As String

        Dim RetDebit As Decimal, RetCredit As Decimal

        Dim CustomerLed As String

        Dim TransRetID As Integer

        Dim att1, att2 As String

        Dim j As Integer = 0
        A = 0

        ' A is loaded only for a new bill, where it becomes entryrefno in transdata and transrefno
        ' in the main row. In modify mode it stays 0 and TransRefNumber is used instead.
        If ServiceBillID = 0 Then
            A = LoadSalesNo()
        End If

        'attachments part
        att1 = ""
        att2 = ""

        ' Only the first two list entries are kept. With one entry att2 stays empty, and entries
        ' beyond the second are ignored.
        With ListBoxControl1
            If .Items.Count > 0 Then
                j = 0
                ' The loop runs exactly twice, for j = 0 and j = 1. The second pass assigns att2
                ' only when a second item exists.
                Do Until j > 1
                    If j = 0 Then
                        att1 = CType(.Items(j), String).ToString
                    ElseIf j = 1 AndAlso .Items.Count > 1 Then
                        att2 = CType(.Items(j), String).ToString
                    End If
                    j += 1
                Loop
            End If
        End With

        Dim EntryRefNo As String
        ' The narration is built here from the current bill number and rebuilt below for a new
        ' bill, after NextOrderNo replaces that number.
        EntryRefNo = "As Per Sales Bill No :" & Trim(TextEdit26.Text)

        RetDrCr = ""


        Dim MasterConnection As String
        ' The connection string comes from the MyConnectionString key in the application settings.
        MasterConnection = ConfigurationManager.AppSettings("MyConnectionString")

        'This is where the connection is actually defined
        Dim cn As New SqlConnection(MasterConnection)

        'Open the connection
        cn.Open()

        Dim cmd As New SqlCommand
        cmd.Connection = cn

        Dim tran As SqlTransaction

        ' The transaction starts before the rights check. A denied save therefore has to roll back
        ' and dispose the connection itself.
        tran = cn.BeginTransaction()
        ' Every statement below runs through this one command, so all of them share this
        ' transaction and the parameters added to it.
        cmd.Transaction = tran

        'get ledger name for getting in edit mode
        CustomerLed = ""
        ' The name stored as the bill's customer name depends on the bill type. A cash bill stores
        ' the cash ledger name, and a credit bill stores TextEdit2. Any other text leaves it
        ' empty.
        If ComboBoxEdit9.Text = "Cash Bill" Then
            CustomerLed = CashLedgerName
        ElseIf ComboBoxEdit9.Text = "Credit Bill" Then
            CustomerLed = Trim(TextEdit2.Text)
        End If


        If ServiceBillID = 0 Then
            ' A new bill takes its number from NextOrderNo before any parameter is set, so @refno,
            ' @billrefno and the narration all carry the new number.
            TextEdit26.Text = NextOrderNo()
            EntryRefNo = "As Per Sales Bill No :" & Trim(TextEdit26.Text)
            TextEdit26.Focus()
        End If

        'values passed to the commands as parameters
        SetSqlParameter(cmd, "@year", CurAcYear)
        SetSqlParameter(cmd, "@narration", EntryRefNo)
        ' @refno is the trimmed bill number, while @billrefno keeps the text as typed; the main,
        ' sub and month rows and the modify-mode filters all use @billrefno.
        SetSqlParameter(cmd, "@refno", Trim(TextEdit26.Text))
        SetSqlParameter(cmd, "@billrefno", TextEdit26.Text)
        SetSqlParameter(cmd, "@vouchername", ComboBoxEdit11.Text)
        SetSqlParameter(cmd, "@customerledger", Trim(TextEdit2.Text))
        SetSqlParameter(cmd, "@cashledgername", CashLedgerName)
        SetSqlParameter(cmd, "@serviceledger", ComboBoxEdit8.Text)
        SetSqlParameter(cmd, "@customername", CustomerLed)
        SetSqlParameter(cmd, "@street", Trim(TextEdit3.Text))
        SetSqlParameter(cmd, "@area", Trim(TextEdit4.Text))
        SetSqlParameter(cmd, "@place", Trim(TextEdit5.Text))
        SetSqlParameter(cmd, "@pincode", Trim(TextEdit6.Text))
        SetSqlParameter(cmd, "@creditcash", ComboBoxEdit9.Text)
        SetSqlParameter(cmd, "@salesmanname", ComboBoxEdit1.Text)
        SetSqlParameter(cmd, "@payterms", Trim(TextEdit1.Text))
        SetSqlParameter(cmd, "@remarks", Trim(TextEdit28.Text))
        SetSqlParameter(cmd, "@bankname", ComboBoxEdit18.Text)
        SetSqlParameter(cmd, "@attdoc1", att1)
        SetSqlParameter(cmd, "@attdoc2", att2)

        ' A ServiceBillID of 0 marks a bill that has not been stored yet. Any other value means
        ' the loaded bill is being modified.
        If ServiceBillID = 0 Then

            'save mode
            If GeneralSetting.HaveRight(Me.Name, "RSave") = False Then
                MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.OkOnly + MsgBoxStyle.Information, "NO RIGHTS..!!")
                tran.Rollback()
                cn.Dispose()
                Exit Sub
            End If

            TransRetID = 0

            ' The bill amount (Label1) is debited to the customer ledger for a credit bill, or to
            ' the cash ledger for a cash bill. For any other bill type no debit row is written and
            ' TransRetID stays 0, which is then stored as the main row's transid.
            If ComboBoxEdit9.Text = "Credit Bill" Then

                'customer DEBIT
                cmd.CommandText = "INSERT INTO [dbo].[transdata] ([entryrefno], [date], [DrCr], [ledgername], [debit], [credit], [ledgerid],  [compid], [entrydirectly], [year], [slno], [narration], [taxtype], [taxper], [vouchertype], [vouchername], [refno], [isselected], [selid], [selvtype], [partamt]) OUTPUT INSERTED.TransID VALUES(" & A & ", '" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "', 'Dr', @customerledger, " & CDec(Label1.Text) & ", '0', " & LedgerID & ", " & GeneralSetting.MyCompanyID & ", 'False', @year, '0', @narration, '', '0', '" & "Service" & "', @vouchername, @refno, 'False', '0', '', '0');"

                'insert the transaction detail.
                TransRetID = cmd.ExecuteScalar

                'set LedgerMastYear table's field IsModified
                cmd.CommandText = "UPDATE ledgermastyear SET ismodified='True' WHERE ledgerid=" & LedgerID & " and compid=" & GeneralSetting.MyCompanyID & " and year=@year"
                ' Each ledger touched by the bill has its year row flagged as modified, and the
                ' same is done after every later posting.
                cmd.ExecuteNonQuery()

            ElseIf ComboBoxEdit9.Text = "Cash Bill" Then

                'customer DEBIT
                cmd.CommandText = "INSERT INTO [dbo].[transdata] ([entryrefno], [date], [DrCr], [ledgername], [debit], [credit], [ledgerid],  [compid], [entrydirectly], [year], [slno], [narration], [taxtype], [taxper], [vouchertype], [vouchername], [refno], [isselected], [selid], [selvtype], [partamt]) OUTPUT INSERTED.TransID VALUES(" & A & ", '" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "', 'Dr', @cashledgername, " & CDec(Label1.Text) & ", '0', " & CashLedgerId & ", " & GeneralSetting.MyCompanyID & ", 'False', @year, '0', @narration, '', '0', '" & "Service" & "', @vouchername, @refno, 'False', '0', '', '0');"

                'insert the transaction detail.
                TransRetID = cmd.ExecuteScalar

                'set LedgerMastYear table's field IsModified
                cmd.CommandText = "UPDATE ledgermastyear SET ismodified='True' WHERE ledgerid=" & CashLedgerId & " and compid=" & GeneralSetting.MyCompanyID & " and year=@year"
                cmd.ExecuteNonQuery()

            End If

            'main
            cmd.CommandText = "INSERT INTO [dbo].[SerContractMain] ([ServiceBillRefno], [date], [CustomerID], [ledgerid], [Customername], [street], [area], [place], [pincode], [Serviceledger], [ServiceLedgerID], [ServiceVName], [creditcash], [subtotal], [billamount], [roff], [compid], [year],[transid], [transrefno], [salesmanname], [salesmanempid], [ispaymentrecd],[receiptrefno], [receiptid], [isincentivepaid], [incentiveacrefno], [cashledgerid], [cashledgername], [payterms], [billreturnamt], [isselected], [ispartamt], [partamt], [remarks], [iscancelled], [bankid], [bankname], [duedate], [servicefromdate], [servicetodate], [attdoc1], [attdoc2]) OUTPUT INSERTED.ServiceBillID VALUES(@billrefno, '" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "', " & CustomerID & ", " & LedgerID & ", @customername, @street, @area, @place, @pincode, @serviceledger, " & ServiceLedgerID & ", @vouchername, @creditcash, " & CDec(Label2.Text) & ", " & CDec(Label1.Text) & ", " & CDec(TextEdit17.Text) & ", " & GeneralSetting.MyCompanyID & ", @year, " & TransRetID & ", " & A & ", @salesmanname, " & SalesExID & ", 'False', '0', '0', 'False', '0', " & CashLedgerId & ", @cashledgername, @payterms, '0', 'False', 'False', '0', @remarks, 'False', " & BankID & ", @bankname, '" & Format(DateEdit6.DateTime, "MM/dd/yyyy") & "', '" & Format(DateEdit7.DateTime, "MM/dd/yyyy") & "', '" & Format(DateEdit8.DateTime, "MM/dd/yyyy") & "', @attdoc1, @attdoc2);"

            'insert the SerContract and return the ServiceBillID for details insertion
            ServiceBillID = cmd.ExecuteScalar


            'Service credit
            cmd.CommandText = "INSERT INTO [dbo].[transdata] ([entryrefno], [date], [DrCr], [ledgername], [debit], [credit], [ledgerid], [compid], [entrydirectly], [year], [slno], [narration], [taxtype], [taxper], [vouchertype], [vouchername], [refno], [isselected], [selid], [selvtype], [partamt]) VALUES(" & A & ", '" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "', 'Cr', @serviceledger, '0', " & (CDec(Label2.Text) + CDec(TextEdit17.Text)) & ", " & ServiceLedgerID & ", " & GeneralSetting.MyCompanyID & ", 'False', @year, '1', @narration, '', '0', '" & "Service" & "', @vouchername, @refno, 'False', '0', '', '0');"
            cmd.ExecuteNonQuery()

            'set LedgerMastYear table's field IsModified
            cmd.CommandText = "UPDATE ledgermastyear SET ismodified='True' WHERE ledgerid=" & ServiceLedgerID & " and compid=" & GeneralSetting.MyCompanyID & " and year=@year"
            cmd.ExecuteNonQuery()

            'Details
            Dim DR1 As DataGridViewRow
            ' ServiceBillID now holds the id returned by the main insert. Detail, charge and month
            ' rows all key on it, so they must follow that insert. j is an Integer, so every row
            ' of the grids is saved.
            For j = 0 To DataGridView1.RowCount - 1
                DR1 = DataGridView1.Rows(j)

                SetSqlParameter(cmd, "@itemcode", Trim(DR1.Cells("itemcodecol").Value))
                SetSqlParameter(cmd, "@itemname", Trim(DR1.Cells("itemnamecol").Value))
                SetSqlParameter(cmd, "@qtyunit", Trim(DR1.Cells("qtyunitcol").Value))
                SetSqlParameter(cmd, "@priceunit", Trim(DR1.Cells("priceunitcol").Value))
                SetSqlParameter(cmd, "@itemid", DR1.Cells("itemidcol").Value)
                SetSqlParameter(cmd, "@mainunit", Trim(DR1.Cells("mainunitcol").Value))
                SetSqlParameter(cmd, "@innerunit", Trim(DR1.Cells("innerunitcol").Value))
                SetSqlParameter(cmd, "@unittype", Trim(DR1.Cells("unittypecol").Value))
                SetSqlParameter(cmd, "@decplace", DR1.Cells("decplacecol").Value)
                SetSqlParameter(cmd, "@unitnos", DR1.Cells("unitnoscol").Value)
                SetSqlParameter(cmd, "@salesper", Trim(DR1.Cells("Salespercol").Value))
                SetSqlParameter(cmd, "@dutytype", Convert.ToString(DR1.Cells("dutytypecol").Value))
                SetSqlParameter(cmd, "@description", CStr(DR1.Cells("descriptioncol").Value))

                ' The detail row stores the bill number as Val of the text, so a non-numeric
                ' number becomes 0, and its slno counts from 1. A quantity, price or other cell
                ' that CDec or CInt cannot convert raises an error and rolls back the whole save.
                cmd.CommandText = "INSERT INTO [dbo].[SerContractDetail] ([ServiceBillID], [ServiceBillRefno], [year], [compid], [CustomerID], [ledgerid], [slno], [itemcode], [itemname], [qty], [qtyunit], [free], [price], [priceunit], [dis], [sdis], [amount], [itemid], [mainunit], [innerunit], [unittype], [decplace], [unitnos], [Salesper], [dutytype], [vatper], [description], [purprice], [iscancelled], [salesordid]) VALUES(" & ServiceBillID & ", " & Val(TextEdit26.Text) & ", @year, " & GeneralSetting.MyCompanyID & ", " & CustomerID & ", " & LedgerID & ", " & j + 1 & " , @itemcode, @itemname, " & CDec(DR1.Cells("qtycol").Value) & ", @qtyunit, " & CDec(DR1.Cells("freecol").Value) & ", " & CDec(DR1.Cells("pricecol").Value) & ", @priceunit,  " & CDec(DR1.Cells("discol").Value) & ", " & CDec(DR1.Cells("schemediscol").Value) & ", " & CDec(DR1.Cells("amountcol").Value) & ",  @itemid, @mainunit, @innerunit, @unittype, @decplace, @unitnos, @salesper, @dutytype, " & CDec(DR1.Cells("vatpercol").Value) & ", @description, " & CDec(DR1.Cells("purpricecol").Value) & ", 'False', " & CInt(DR1.Cells("salesordidcol").Value) & ");"

                cmd.ExecuteNonQuery()

            Next

            'Sub
            If DataGridView2.RowCount > 0 Then
                Dim DR As DataGridViewRow

                For j = 0 To DataGridView2.RowCount - 1

                    DR = DataGridView2.Rows(j)
                    ' An Add row is credited to its own ledger and any other row is debited. For
                    ' example, an Add row of 180 posts debit 0 and credit 180. The postings
                    ' balance only when Label1 equals subtotal + round-off + Add amounts − other
                    ' amounts.
                    If (DR.Cells("addlesscol").Value = "Add") Then
                        RetDrCr = "Cr"
                        RetCredit = DR.Cells("amountcol1").Value
                        RetDebit = 0
                    Else
                        RetDrCr = "Dr"
                        RetDebit = DR.Cells("amountcol1").Value
                        RetCredit = 0
                    End If

                    ' @subledger, @subledgerid and @taxtype are reassigned on every row. Because
                    ' SetSqlParameter replaces existing values, each row's insert sees only that
                    ' row's values.
                    SetSqlParameter(cmd, "@subledger", Convert.ToString(DR.Cells("detailscol").Value))
                    SetSqlParameter(cmd, "@subledgerid", DR.Cells("ledgeridcol1").Value)
                    SetSqlParameter(cmd, "@taxtype", Convert.ToString(DR.Cells("taxtypecol").Value))

                    'Debit the Sub 
                    cmd.CommandText = "INSERT INTO [dbo].[transdata] ([entryrefno], [date], [DrCr], [ledgername], [debit], [credit], [ledgerid], [compid], [entrydirectly], [year], [slno], [narration], [taxtype], [taxper], [vouchertype], [vouchername], [refno], [isselected], [selid], [selvtype], [partamt]) OUTPUT INSERTED.TransID VALUES(" & A & ", '" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "', '" & RetDrCr & "', @subledger, " & RetDebit & ", " & RetCredit & ", @subledgerid,  " & GeneralSetting.MyCompanyID & ", 'False', @year, " & j + 2 & ", @narration, @taxtype, " & CDec(DR.Cells("taxpercol").Value) & ", '" & "Service" & "', @vouchername, @refno, 'False', '0', '', '0');"

                    'insert the sub transaction details
                    'get the transid of sub transaction details id for billsun table
                    TransRetID = cmd.ExecuteScalar

                    'set LedgerMastYear table's field IsModified
                    cmd.CommandText = "UPDATE ledgermastyear SET ismodified='True' WHERE ledgerid=@subledgerid and compid=" & GeneralSetting.MyCompanyID & " and year=@year"
                    cmd.ExecuteNonQuery()

                    SetSqlParameter(cmd, "@subname", Trim(DR.Cells("detailscol").Value))
                    SetSqlParameter(cmd, "@addless", Trim(DR.Cells("addlesscol").Value))
                    SetSqlParameter(cmd, "@taxper", DR.Cells("taxpercol").Value)

                    'insert into sersub table
                    cmd.CommandText = "INSERT INTO [dbo].[SerContractSub] ([ServiceBillID], [ServiceBillRefno], [CustomerID], [ledgerid], [ledgername], [addless], [amount], [taxtype], [taxper], [compid], [year], [slno]) VALUES(" & ServiceBillID & ", @billrefno, " & CustomerID & ", @subledgerid, @subname, @addless, " & CDec(DR.Cells("amountcol1").Value) & ", @taxtype, @taxper, " & GeneralSetting.MyCompanyID & ",  @year, " & j + 1 & ");"

                    cmd.ExecuteNonQuery()

                Next
            End If

            'save months
            With DataGridView4
                If .RowCount > 0 Then
                    For j = 0 To .RowCount - 1
                        ' Month cells start at column index 3. Each row and column pair becomes
                        ' one sercontractmonths row, and the column index is stored as colno.
                        For I = 3 To .ColumnCount - 1
                            SetSqlParameter(cmd, "@monthitem", CStr(.Rows(j).Cells("itemnamecol11").Value))
                            SetSqlParameter(cmd, "@sertype", CStr(.Item(I, j).Value))
                            ' The column header, prefixed with a day of 01, is parsed by CDate to
                            ' get the stored month date and the month number. A header CDate
                            ' cannot parse raises an error and cancels the save. Unlike the detail
                            ' rows, slno here is the zero-based row index.
                            cmd.CommandText = "INSERT INTO [dbo].[sercontractmonths] ([servicebillid], [servicebillrefno], [itemname], [slno], [month], [monthint], [sertype], [compid], [year], [itemid], [colno])VALUES (" & ServiceBillID & ", @billrefno, @monthitem, " & j & ", '" & Format(CDate("01/" & .Columns(I).HeaderText), "MM/dd/yyyy") & "', " & Month(CDate("01/" & .Columns(I).HeaderText)) & ", @sertype, " & GeneralSetting.MyCompanyID & ", @year, " & CInt(.Rows(j).Cells("itemidcol11").Value) & ", " & I & ");"
                            cmd.ExecuteNonQuery()
                        Next I
                    Next j
                End If
            End With

            'curbal last date and balance
            LastDate(Format(DateEdit1.DateTime, CSDateFormat))

        Else

            'modify mode
            If GeneralSetting.HaveRight(Me.Name, "RModify") = False Then
                MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.OkOnly + MsgBoxStyle.Information, "NO RIGHTS..!!")
                tran.Rollback()
                cn.Dispose()
                Exit Sub
            End If

            ' An unpaid bill is rewritten in full: the main row is updated in place, child rows
            ' and old postings are deleted, and everything else is inserted again. A paid bill
            ' gets no database writes at all.
            If IsPaid = False Then

                'main
                cmd.CommandText = "UPDATE SerContractMain SET servicefromdate='" & Format(DateEdit7.DateTime, "MM/dd/yyyy") & "', servicetodate='" & Format(DateEdit8.DateTime, "MM/dd/yyyy") & "', duedate='" & Format(DateEdit6.DateTime, "MM/dd/yyyy") & "', bankid=" & BankID & ", bankname=@bankname, iscancelled='False', remarks=@remarks, date='" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "', Customername=@customername, street=@street, area=@area, place=@place, pincode=@pincode, ledgerid=" & LedgerID & ", CustomerID=" & CustomerID & ", Serviceledger=@serviceledger, ServiceLedgerID=" & ServiceLedgerID & ", ServiceVName=@vouchername, creditcash=@creditcash, subtotal=" & CDec(Label2.Text) & ", roff=" & CDec(TextEdit17.Text) & ", billamount=" & CDec(Label1.Text) & ", transrefno=" & TransRefNumber & ", salesmanname=@salesmanname, salesmanempid=" & SalesExID & ", cashledgerid=" & CashLedgerId & ", cashledgername=@cashledgername, payterms=@payterms, attdoc1=@attdoc1, attdoc2=@attdoc2 WHERE ServiceBillID=" & ServiceBillID & " and ServiceBillRefno=@billrefno and compid=" & GeneralSetting.MyCompanyID & " and year=@year"
                cmd.ExecuteNonQuery()

                'delete months
                cmd.CommandText = "DELETE from SerContractMonths WHERE ServiceBillID=" & ServiceBillID & " and ServiceBillRefno=@billrefno and compid=" & GeneralSetting.MyCompanyID & " and year=@year"
                ' The month, detail and sub rows are removed by bill id, bill number, company and
                ' year, then rebuilt from the grids. Grid rows the user deleted therefore
                ' disappear from the database.
                cmd.ExecuteNonQuery()

                'delete details
                cmd.CommandText = "DELETE from SerContractDetail WHERE ServiceBillID=" & ServiceBillID & " and ServiceBillRefno=@billrefno and compid=" & GeneralSetting.MyCompanyID & " and year=@year"
                cmd.ExecuteNonQuery()

                'Sub
                cmd.CommandText = "DELETE from SerContractSub WHERE ServiceBillID=" & ServiceBillID & " and ServiceBillRefno=@billrefno and compid=" & GeneralSetting.MyCompanyID & " and year=@year"
                cmd.ExecuteNonQuery()

                'remove items with its ledgermastyear table's field IsModified with its 
                cmd.CommandText = "Update LedgerMastYear SET IsModified = 'True' FROM LedgerMastYear INNER JOIN TransData ON LedgerMastYear.LedgerID = TransData.LedgerID WHERE transdata.ledgerid=ledgermastyear.ledgerid and (TransData.VoucherType = 'Service') AND (TransData.EntryRefno = " & TransRefNumber & ") AND (TransData.EntryDirectly = 'False') and TransData.CompID =" & GeneralSetting.MyCompanyID & " AND (TransData.Year =@year)"
                ' The old postings must be flagged before they are deleted, because this join
                ' finds their ledgers through the transdata rows being removed.
                cmd.ExecuteNonQuery()

                ' Only entries posted by this form for this bill are removed: not entered
                ' directly, voucher type Service, the same ref number and either the current voucher
                ' name or the one on the bill's earlier debit entry.
                cmd.CommandText = "DELETE from transdata WHERE entrydirectly='False' and entryrefno=" & TransRefNumber & " and vouchertype='Service' and (vouchername=@vouchername or vouchername=(SELECT vouchername FROM transdata WHERE TransID=(SELECT transid FROM SerContractMain WHERE ServiceBillID=@servicebillid and compid=@compid))) and compid=" & GeneralSetting.MyCompanyID & " and year=@year"
                ' These two parameters are bound after CommandText is set but before the command
                ' runs, which is when their values are read.
                SetSqlParameter(cmd, "@servicebillid", ServiceBillID)
                SetSqlParameter(cmd, "@compid", GeneralSetting.MyCompanyID)
                cmd.ExecuteNonQuery()

                ' The debit is reposted under the existing TransRefNumber. The same Credit/Cash
                ' choice is made as for a new bill, so a changed bill type moves the debit to the
                ' other ledger.
                TransRetID = 0

                If ComboBoxEdit9.Text = "Credit Bill" Then

                    'customer DEBIT
                    cmd.CommandText = "INSERT INTO [dbo].[transdata] ([entryrefno], [date], [DrCr], [ledgername], [debit], [credit], [ledgerid], [compid], [entrydirectly], [year], [slno], [narration], [taxtype], [taxper], [vouchertype], [vouchername], [refno], [isselected], [selid], [selvtype], [partamt]) OUTPUT INSERTED.TransID VALUES(" & TransRefNumber & ", '" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "', 'Dr', @customerledger, " & CDec(Label1.Text) & ", '0', " & LedgerID & ",  " & GeneralSetting.MyCompanyID & ", 'False', @year, '0', @narration, '', '0', '" & "Service" & "', @vouchername, @refno, 'False', '0', '', '0');"

                    'insert the transaction detail.
                    TransRetID = cmd.ExecuteScalar

                    'set LedgerMastYear table's field IsModified
                    cmd.CommandText = "UPDATE ledgermastyear SET ismodified='True' WHERE ledgerid=" & LedgerID & " and compid=" & GeneralSetting.MyCompanyID & " and year=@year"
                    cmd.ExecuteNonQuery()

                ElseIf ComboBoxEdit9.Text = "Cash Bill" Then

                    'customer DEBIT
                    cmd.CommandText = "INSERT INTO [dbo].[transdata] ([entryrefno], [date], [DrCr], [ledgername], [debit], [credit], [ledgerid], [compid], [entrydirectly], [year], [slno], [narration], [taxtype], [taxper], [vouchertype], [vouchername], [refno], [isselected], [selid], [selvtype], [partamt]) OUTPUT INSERTED.TransID VALUES(" & TransRefNumber & ", '" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "', 'Dr', @cashledgername, " & CDec(Label1.Text) & ", '0', " & CashLedgerId & ",  " & GeneralSetting.MyCompanyID & ", 'False', @year, '0', @narration, '', '0', '" & "Service" & "', @vouchername, @refno, 'False', '0', '', '0');"

                    'insert the transaction detail.
                    TransRetID = cmd.ExecuteScalar

                    'set LedgerMastYear table's field IsModified
                    cmd.CommandText = "UPDATE ledgermastyear SET ismodified='True' WHERE ledgerid=" & CashLedgerId & " and compid=" & GeneralSetting.MyCompanyID & " and year=@year"
                    cmd.ExecuteNonQuery()

                End If

                'updating main with transid
                cmd.CommandText = "UPDATE SerContractMain SET transid=" & TransRetID & " WHERE ServiceBillID=" & ServiceBillID & " and ServiceBillRefno=@billrefno and compid=" & GeneralSetting.MyCompanyID & " and year=@year"
                cmd.ExecuteNonQuery()

                'Service credit
                cmd.CommandText = "INSERT INTO [dbo].[transdata] ([entryrefno], [date], [DrCr], [ledgername], [debit], [credit], [ledgerid], [compid], [entrydirectly], [year], [slno], [narration], [taxtype], [taxper], [vouchertype], [vouchername], [refno], [isselected], [selid], [selvtype], [partamt]) VALUES(" & TransRefNumber & ", '" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "', 'Cr', @serviceledger, '0', " & (CDec(Label2.Text) + CDec(TextEdit17.Text)) & ", " & ServiceLedgerID & ",  " & GeneralSetting.MyCompanyID & ", 'False', @year, '1', @narration, '', '0', '" & "Service" & "', @vouchername, @refno, 'False', '0', '', '0');"
                cmd.ExecuteNonQuery()

                'set LedgerMastYear table's field IsModified
                cmd.CommandText = "UPDATE ledgermastyear SET ismodified='True' WHERE ledgerid=" & ServiceLedgerID & " and compid=" & GeneralSetting.MyCompanyID & " and year=@year"
                cmd.ExecuteNonQuery()

                'details
                Dim DR1 As DataGridViewRow
                ' The detail rows are inserted exactly as for a new bill, under the existing
                ' ServiceBillID.
                For j = 0 To DataGridView1.RowCount - 1
                    DR1 = DataGridView1.Rows(j)

                    SetSqlParameter(cmd, "@itemcode", Trim(DR1.Cells("itemcodecol").Value))
                    SetSqlParameter(cmd, "@itemname", Trim(DR1.Cells("itemnamecol").Value))
                    SetSqlParameter(cmd, "@qtyunit", Trim(DR1.Cells("qtyunitcol").Value))
                    SetSqlParameter(cmd, "@priceunit", Trim(DR1.Cells("priceunitcol").Value))
                    SetSqlParameter(cmd, "@itemid", DR1.Cells("itemidcol").Value)
                    SetSqlParameter(cmd, "@mainunit", Trim(DR1.Cells("mainunitcol").Value))
                    SetSqlParameter(cmd, "@innerunit", Trim(DR1.Cells("innerunitcol").Value))
                    SetSqlParameter(cmd, "@unittype", Trim(DR1.Cells("unittypecol").Value))
                    SetSqlParameter(cmd, "@decplace", DR1.Cells("decplacecol").Value)
                    SetSqlParameter(cmd, "@unitnos", DR1.Cells("unitnoscol").Value)
                    SetSqlParameter(cmd, "@salesper", Trim(DR1.Cells("Salespercol").Value))
                    SetSqlParameter(cmd, "@dutytype", Convert.ToString(DR1.Cells("dutytypecol").Value))
                    SetSqlParameter(cmd, "@description", CStr(DR1.Cells("descriptioncol").Value))

                    cmd.CommandText = "INSERT INTO [dbo].[SerContractDetail] ([ServiceBillID], [ServiceBillRefno], [year], [compid], [CustomerID], [ledgerid], [slno], [itemcode], [itemname], [qty], [qtyunit], [free], [price], [priceunit], [dis], [sdis], [amount], [itemid], [mainunit], [innerunit], [unittype], [decplace], [unitnos], [Salesper], [dutytype], [vatper], [description], [purprice], [iscancelled], [salesordid]) VALUES(" & ServiceBillID & ", " & Val(TextEdit26.Text) & ", @year, " & GeneralSetting.MyCompanyID & ", " & CustomerID & ", " & LedgerID & ", " & j + 1 & " , @itemcode, @itemname, " & CDec(DR1.Cells("qtycol").Value) & ", @qtyunit, " & CDec(DR1.Cells("freecol").Value) & ", " & CDec(DR1.Cells("pricecol").Value) & ", @priceunit,  " & CDec(DR1.Cells("discol").Value) & ", " & CDec(DR1.Cells("schemediscol").Value) & ", " & CDec(DR1.Cells("amountcol").Value) & ",  @itemid, @mainunit, @innerunit, @unittype, @decplace, @unitnos, @salesper, @dutytype, " & CDec(DR1.Cells("vatpercol").Value) & ", @description, " & CDec(DR1.Cells("purpricecol").Value) & ", 'False', " & CInt(DR1.Cells("salesordidcol").Value) & ");"

                    cmd.ExecuteNonQuery()

                Next

                'Sub
                If DataGridView2.RowCount > 0 Then
                    Dim DR As DataGridViewRow

                    For j = 0 To DataGridView2.RowCount - 1

                        DR = DataGridView2.Rows(j)
                        ' As in save mode, an Add row posts a credit and any other row posts a
                        ' debit, under the existing TransRefNumber.
                        If (DR.Cells("addlesscol").Value = "Add") Then
                            RetDrCr = "Cr"
                            RetCredit = DR.Cells("amountcol1").Value
                            RetDebit = 0
                        Else
                            RetDrCr = "Dr"
                            RetDebit = DR.Cells("amountcol1").Value
                            RetCredit = 0
                        End If

                        SetSqlParameter(cmd, "@subledger", Convert.ToString(DR.Cells("detailscol").Value))
                        SetSqlParameter(cmd, "@subledgerid", DR.Cells("ledgeridcol1").Value)
                        SetSqlParameter(cmd, "@taxtype", Convert.ToString(DR.Cells("taxtypecol").Value))

                        'Debit the Sub 
                        cmd.CommandText = "INSERT INTO [dbo].[transdata] ([entryrefno], [date], [DrCr], [ledgername], [debit], [credit], [ledgerid], [compid], [entrydirectly], [year], [slno], [narration], [taxtype], [taxper], [vouchertype], [vouchername], [refno], [isselected], [selid], [selvtype], [partamt]) OUTPUT INSERTED.TransID VALUES(" & TransRefNumber & ", '" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "', '" & RetDrCr & "', @subledger, " & RetDebit & ", " & RetCredit & ", @subledgerid, " & GeneralSetting.MyCompanyID & ", 'False', @year, " & j + 2 & ", @narration, @taxtype, " & CDec(DR.Cells("taxpercol").Value) & ", '" & "Service" & "', @vouchername, @refno, 'False', '0', '', '0');"

                        'insert the sub transaction details
                        'get the transid of sub transaction details id for billsun table
                        TransRetID = cmd.ExecuteScalar

                        'set LedgerMastYear table's field IsModified
                        cmd.CommandText = "UPDATE ledgermastyear SET ismodified='True' WHERE ledgerid=@subledgerid and compid=" & GeneralSetting.MyCompanyID & " and year=@year"
                        cmd.ExecuteNonQuery()

                        SetSqlParameter(cmd, "@subname", Trim(DR.Cells("detailscol").Value))
                        SetSqlParameter(cmd, "@addless", Trim(DR.Cells("addlesscol").Value))
                        SetSqlParameter(cmd, "@taxper", DR.Cells("taxpercol").Value)

                        'insert into sersub table
                        cmd.CommandText = "INSERT INTO [dbo].[SerContractSub] ([ServiceBillID], [ServiceBillRefno], [CustomerID], [ledgerid], [ledgername], [addless], [amount], [taxtype], [taxper], [compid], [year], [slno]) VALUES(" & ServiceBillID & ", @billrefno, " & CustomerID & ", @subledgerid, @subname, @addless, " & CDec(DR.Cells("amountcol1").Value) & ", @taxtype, @taxper, " & GeneralSetting.MyCompanyID & ",  @year, " & j + 1 & ");"

                        cmd.ExecuteNonQuery()

                    Next
                End If

                'save months
                With DataGridView4
                    If .RowCount > 0 Then
                        For j = 0 To .RowCount - 1
                            ' The month grid is saved as for a new bill: columns from index 3,
                            ' with headers parsed as month dates.
                            For I = 3 To .ColumnCount - 1
                                SetSqlParameter(cmd, "@monthitem", CStr(.Rows(j).Cells("itemnamecol11").Value))
                                SetSqlParameter(cmd, "@sertype", CStr(.Item(I, j).Value))
                                cmd.CommandText = "INSERT INTO [dbo].[sercontractmonths] ([servicebillid], [servicebillrefno], [itemname], [slno], [month], [monthint], [sertype], [compid], [year], [itemid], [colno])VALUES (" & ServiceBillID & ", @billrefno, @monthitem, " & j & ", '" & Format(CDate("01/" & .Columns(I).HeaderText), "MM/dd/yyyy") & "', " & Month(CDate("01/" & .Columns(I).HeaderText)) & ", @sertype, " & GeneralSetting.MyCompanyID & ", @year, " & CInt(.Rows(j).Cells("itemidcol11").Value) & ", " & I & ");"
                                cmd.ExecuteNonQuery()
                            Next I
                        Next j
                    End If
                End With

                'curbal last date and balance
                LastDate(Format(DateEdit1.DateTime, CSDateFormat))

            Else
                ' For a paid bill nothing is written, and the user is told to remove the payment
                ' entry first. The status bar shows the same text and Timer1 is started.
                If IsPaid = True Then
                    ToolStripStatusLabel1.Text = "PAYMENT RECEIVED for this BILL..! First Remove Payment Received Entry for this Bill..! After You Can Delete this bill..!!"
                    Timer1.Enabled = True
                    MsgBox("PAYMENT RECEIVED for this BILL..! First Remove Payment Received Entry for this Bill..! After You Can Delete this bill..!!", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "PAYMENT RECEIVED..!!")
                End If
            End If
        End If

        ' The commit also runs for a paid bill, where the transaction holds no writes. In that
        ' case the success message is skipped.
        tran.Commit()
        If IsPaid = False Then MsgBox("Saved Successfully..!!")
        ' Once the commit is done, tran is cleared, so an error raised later, for example from a
        ' print button's click handler, reaches L0 without calling Rollback on a finished
        ' transaction.
        tran = Nothing
        cmd = Nothing
        cn.Close()
        cn.Dispose()

        Dim result As MsgBoxResult

        ' MsgBoxStyle.OkOnly is zero, so the dialog shows only the Yes and No buttons.
        result = MsgBox("Are You Want to PRINT..?", MsgBoxStyle.OkOnly + MsgBoxStyle.YesNo, "Print..?")

        If result = MsgBoxResult.Yes Then
            GroupControl5.Visible = False
            ' Yes hides GroupControl5 and raises ToolStripButton5's click; No raises
            ' ToolStripButton1's click. Both run synchronously inside this handler, so their
            ' errors also reach L0.
            ToolStripButton5.PerformClick()

        Else
            ToolStripButton1.PerformClick()
        End If


        Exit Sub
L0:
        ' Before the transaction exists, and after the commit, tran is Nothing and no rollback is
        ' attempted. The connection is disposed if it was created, and the error number and text
        ' are shown.
        If tran IsNot Nothing Then tran.Rollback()
        If cn IsNot Nothing Then cn.Dispose()
        MsgBox(Err.Number & " - " & Err.Description)


    End Sub

    ''' <summary>
    ''' Sets a named parameter on the command, adding it on first use and replacing its value after
    ''' that. This lets loops reuse one name per column without duplicate-parameter errors.
    ''' </summary>
    Private Shared Sub SetSqlParameter(ByVal command As SqlCommand, ByVal name As String, ByVal value As Object)
        ' A Nothing value, such as an empty grid cell read as Nothing, is sent as an empty string.
        ' DBNull.Value is not Nothing and passes through unchanged.
        If value Is Nothing Then value = ""
        If command.Parameters.Contains(name) Then
            command.Parameters(name).Value = value
        Else
            ' AddWithValue infers the parameter's SQL type from the first value given for that
            ' name.
            command.Parameters.AddWithValue(name, value)
        End If
    End Sub

End Class
