' Saves the purchase return on this form as one voucher. Ledger postings, the return header, item
' lines, add/less charges and bill settlements go to the accounts database, and item movements go
' to a separate stock database when the single stock system is on. Each database gets its own
' connection and transaction, and every write goes through one of those two commands, so nothing
' is committed until both transactions commit at the end. With modkey 1 the return is inserted
' under a fresh number; with modkey 2 its earlier rows and postings are reversed or deleted and
' then written again from the form. Any runtime error jumps to the handler at the end, which rolls
' both transactions back.
Imports System.Configuration
Imports System.Data.SqlClient

Partial Public Class PurchaseReturn
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Prepares a value for embedding inside a single-quoted SQL literal. Nothing and DBNull become
    ''' an empty string, and every apostrophe is doubled, so a text such as 5' pipe becomes 5'' pipe
    ''' and the quote no longer ends the literal. Other values pass through CStr, so numbers and
    ''' dates arrive as their text form.
    ''' </summary>
    Private Shared Function SqlText(ByVal value As Object) As String
        If value Is Nothing OrElse IsDBNull(value) Then Return ""
        Return Replace(CStr(value), "'", "''")
    End Function

    ''' <summary>
    ''' Handles the save button. The SQL is built by concatenation, with SqlText for text values and
    ''' CDec, CLng or CInt for numeric cells and labels. A value that cannot convert raises an error
    ''' that lands in the handler at L0, which abandons the whole save.
    ''' </summary>
    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        ' Unstructured handler: from here on, any error from a conversion or an SQL command jumps
        ' to L0 instead of propagating to the caller.
        On Error GoTo L0
        ' Both ledger checks run before any connection is opened, so a missing ledger exits with
        ' nothing to roll back. A cash ledger is only required for a cash return, while the
        ' purchase return ledger is required in every case.
        If ComboBoxEdit9.Text = "Cash Return" AndAlso IsCashLedgerFound() = False Then
            MsgBox("Cash Ledger Not Found..! Please Create NEW CASH LEDGER in Accounts>Ledger Master..!!", MsgBoxStyle.Critical, "NOT ABLE TO SAVE..!!")
            Exit Sub
        End If
        If IsPurchaseReturnLedgerFound() = False Then
            MsgBox("Purchase Ledger Not Found..! Please Create NEW PURCHASE RETURN LEDGER in Accounts>Ledger Master..!!", MsgBoxStyle.Critical, "NOT ABLE TO SAVE..!!")
            Exit Sub
        End If
        Dim str1 As String
        Dim DebitTotal, CreditTotal As Decimal
        Dim Vtype As String
        ' BillNumber is the entry reference written on every transdata row in insert mode, and it
        ' is stored as transrefno on the header; modify mode uses TransRefNumber in its place.
        Dim BillNumber As Integer = LoadPurchaseNo()
        Dim TransactionRetNo2 As Integer
        Dim Naration As String
        Dim conn As SqlConnection
        Dim comm As SqlCommand
        Dim tran As SqlTransaction
        Dim sqlcomm As SqlCommand
        Dim sqltran As SqlTransaction
        Dim sqlconn As SqlConnection
        TransactionRetNo2 = 0
        ' The narration is built once and shared by every transdata row this save writes.
        Naration = "As Per Purchase Return No :" & Me.Label3.Text
        Vtype = ""
        'Opening Connection for Ledger
        str1 = ConfigurationManager.AppSettings("MyConnectionString")
        ' Accounts connection and transaction: every ledger, header, detail and bill statement
        ' below runs through comm inside tran, so they commit or roll back together.
        conn = New SqlConnection(str1)
        conn.Open()
        comm = New SqlCommand
        comm.Connection = conn
        tran = conn.BeginTransaction
        comm.Transaction = tran
        'Opening Connection for Stock Area
        sqlconn = New SqlConnection(GeneralSetting.StockConStr)
        sqlconn.Open()
        sqlcomm = New SqlCommand
        sqlcomm.Connection = sqlconn
        sqltran = sqlconn.BeginTransaction
        sqlcomm.Transaction = sqltran
        ' In insert mode a new return number is taken before anything is written and shown in
        ' Label3. Label3.Text is the purreturnrefno and refno written into every row of this save,
        ' so it must be set first.
        If modkey = 1 Then
            PurReturnNumber = NextOrderNo()
            Me.Label3.Text = PurReturnNumber
        End If
        'Inserting Datas
        If modkey = 1 Then
            ' The rights check runs after both transactions have begun, so a refusal rolls back
            ' and disposes both connections itself before leaving; no rows have been written yet
            ' at that point.
            If HaveRight(Me.Name, "RSave") = False Then
                MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
                tran.Rollback()
                sqltran.Rollback()
                conn.Dispose()
                sqlconn.Dispose()
                Exit Sub
            End If

            ' The party side of the voucher is one Dr line for the bill amount in Label1, with
            ' slno 0. It goes against the cash ledger for a cash return, or against the supplier
            ' ledger (LedgerID, with the name from TextEdit2) for a credit return. If the combo
            ' holds neither text, no party line is written and TransactionRetNo2 stays 0.
            If ComboBoxEdit9.Text = "Cash Return" Then
                comm.CommandText = "INSERT INTO [dbo].[transdata] ([entryrefno], [date], [DrCr], [ledgername], [debit], [credit], [ledgerid],  [compid], [entrydirectly], [year], [slno], [narration], [taxtype], [taxper], [vouchertype], [vouchername], [refno], [isselected], [selid], [selvtype], [partamt]) OUTPUT INSERTED.TransID VALUES(" & _
                    BillNumber & ", '" & Format(Me.DateEdit1.DateTime, "MM/dd/yyyy") & "', 'Dr', '" & SqlText(CashLedgerName) & "', " & CDec(Label1.Text) & ", '0', " & CashLedgerID & ", " & MyCompanyID & ", 'False', '" & CurAcYear & "', '0', '" & SqlText(Naration) & "', '', '0', 'Purchase Return', '" & SqlText(Me.ComboBoxEdit12.Text) & "', '" & Me.Label3.Text & "', 'False', '0', '', '0');"
                ' OUTPUT INSERTED.TransID makes ExecuteScalar return the new row's TransID, which
                ' is later stored as the header's transid. Each ledger that gets a line is then
                ' flagged ismodified for this company and year.
                TransactionRetNo2 = comm.ExecuteScalar
                comm.CommandText = "UPDATE ledgermastyear SET ismodified='True' WHERE ledgerid=" & CashLedgerID & " and compid=" & MyCompanyID & " and year='" & CurAcYear & "'"
                comm.ExecuteNonQuery()
            ElseIf ComboBoxEdit9.Text = "Credit Return" Then
                comm.CommandText = "INSERT INTO [dbo].[transdata] ([entryrefno], [date], [DrCr], [ledgername], [debit], [credit], [ledgerid],  [compid], [entrydirectly], [year], [slno], [narration], [taxtype], [taxper], [vouchertype], [vouchername], [refno], [isselected], [selid], [selvtype], [partamt]) OUTPUT INSERTED.TransID VALUES(" & _
                    BillNumber & ", '" & Format(Me.DateEdit1.DateTime, "MM/dd/yyyy") & "', 'Dr', '" & SqlText(Trim$(Me.TextEdit2.Text)) & "', " & CDec(Label1.Text) & ", '0', " & LedgerID & ", " & MyCompanyID & ", 'False', '" & CurAcYear & "', '0', '" & SqlText(Naration) & "', '', '0', 'Purchase Return', '" & SqlText(Me.ComboBoxEdit12.Text) & "', '" & Me.Label3.Text & "', 'False', '0', '', '0');"
                TransactionRetNo2 = comm.ExecuteScalar
                comm.CommandText = "UPDATE ledgermastyear SET ismodified='True' WHERE ledgerid=" & LedgerID & " and compid=" & MyCompanyID & " and year='" & CurAcYear & "'"
                comm.ExecuteNonQuery()
            End If

            ' The header is inserted after the party line, so TransactionRetNo2 already holds that
            ' line's TransID. It stores BillNumber as transrefno and also writes the cash ledger
            ' fields, whatever the return type.
            comm.CommandText = "INSERT INTO [dbo].[purreturnmain] ([purreturnrefno], [returndate], [supplierid], [ledgerid], [suppliername], [street], [area], [place], [pincode], [purledger], [purledgerid], [purchasetype], [creditcash], [returntype], [subtotal], [billamount], [roff],[transportname], [vehicleno], [receiptno], [freight], [packingdetails], [compid], [year],[transid], [transrefno], [cashledgerid], [cashledgername] ) OUTPUT INSERTED.purreturnid VALUES(" & _
                Me.Label3.Text & ", '" & Format(Me.DateEdit1.DateTime, "MM/dd/yyyy") & "', " & SupplierID & ", " & LedgerID & ", '" & SqlText(Trim$(Me.TextEdit2.Text)) & "', '" & SqlText(Trim$(Me.TextEdit3.Text)) & "', '" & SqlText(Trim$(Me.TextEdit4.Text)) & "', '" & SqlText(Trim$(Me.TextEdit5.Text)) & "', '" & SqlText(Trim$(Me.TextEdit6.Text)) & "', '" & SqlText(Me.ComboBoxEdit8.Text) & "', " & PurChaseLedgerID & ", '" & SqlText(Me.ComboBoxEdit12.Text) & "', '" & SqlText(Me.ComboBoxEdit9.Text) & "', '" & SqlText(Me.ComboBoxEdit10.Text) & "', " & CDec(Label2.Text) & ", " & CDec(Label1.Text) & ", " & CDec(TextEdit17.Text) & ", '" & SqlText(Trim$(Me.TextEdit8.Text)) & "', '" & SqlText(Trim$(Me.TextEdit9.Text)) & "',  '" & SqlText(Trim$(Me.TextEdit7.Text)) & "', '" & SqlText(Me.ComboBoxEdit7.Text) & "', '" & SqlText(Trim$(Me.TextEdit1.Text)) & "', " & MyCompanyID & ", '" & CurAcYear & "', " & TransactionRetNo2 & ", " & BillNumber & ", " & CashLedgerID & ", '" & SqlText(CashLedgerName) & "');"
            ' PurchaseReturnID, returned through OUTPUT INSERTED.purreturnid, links the detail,
            ' sub and bill rows below and becomes the stock transid. Those inserts must therefore
            ' follow this one.
            PurchaseReturnID = comm.ExecuteScalar

            ' This is the credit side for the purchase ledger chosen in ComboBoxEdit8, with slno
            ' 1. The amount is subtotal plus round-off, because VB evaluates + before &. For
            ' example, Label2 at 1000 and TextEdit17 at -0.40 put 999.60 in the credit column.
            comm.CommandText = "INSERT INTO [dbo].[transdata] ([entryrefno], [date], [DrCr], [ledgername], [debit], [credit], [ledgerid],  [compid], [entrydirectly], [year], [slno], [narration], [taxtype], [taxper], [vouchertype], [vouchername], [refno], [isselected], [selid], [selvtype], [partamt]) VALUES(" & BillNumber & ", '" & Format(Me.DateEdit1.DateTime, "MM/dd/yyyy") & "', 'Cr', '" & SqlText(Me.ComboBoxEdit8.Text) & "', '0', " & CDec(Label2.Text) + CDec(TextEdit17.Text) & ", " & PurChaseLedgerID & ", " & MyCompanyID & ", 'False', '" & CurAcYear & "', '1', '" & SqlText(Naration) & "', '', '0', 'Purchase Return', '" & SqlText(Me.ComboBoxEdit12.Text) & "', '" & Me.Label3.Text & "', 'False', '0', '', '0');"
            comm.ExecuteNonQuery()

            comm.CommandText = "UPDATE ledgermastyear SET ismodified='True' WHERE ledgerid=" & PurChaseLedgerID & " and compid=" & MyCompanyID & " and year='" & CurAcYear & "'"
            comm.ExecuteNonQuery()

            ' One purreturndetail row is written per grid row, with slno numbered from 1. Text
            ' cells are trimmed and quoted and numeric cells converted, so a numeric cell holding
            ' text that cannot convert fails the save.
            For i = 0 To Me.DataGridView1.RowCount - 1
                With Me.DataGridView1
                    comm.CommandText = "INSERT INTO [dbo].[purreturndetail] ([purreturnid], [purreturnrefno], [year], [compid], [supplierid], [ledgerid], [slno], [itemcode], [itemname], [qty], [qtyunit], [free], [price], [priceunit], [dis], [amount], [itemid], [mainunit], [innerunit], [unittype], [decplace], [unitnos], [purper], [dutytype], [vatper], [description], [godname], [godid]) VALUES(" & PurchaseReturnID & ", " & Label3.Text & ", '" & CurAcYear & "', " & MyCompanyID & ", " & SupplierID & ", " & LedgerID & ", " & i + 1 & " , '" & SqlText(Trim$(.Item("itemcodecol", i).Value)) & "', '" & SqlText(Trim$(.Item("itemnamecol", i).Value)) & "', " & CDec(.Item("qtycol", i).Value) & ", '" & SqlText(Trim$(.Item("qtyunitcol", i).Value)) & "', " & CDec(.Item("freecol", i).Value) & ", " & CDec(.Item("pricecol", i).Value) & ", '" & SqlText(Trim$(.Item("priceunitcol", i).Value)) & "',  " & CDec(.Item("discol", i).Value) & ", " & CDec(.Item("amountcol", i).Value) & ",  " & CLng(.Item("itemidcol", i).Value) & ", '" & SqlText(Trim$(.Item("mainunitcol", i).Value)) & "', '" & SqlText(Trim$(.Item("innerunitcol", i).Value)) & "', '" & SqlText(Trim$(.Item("unittypecol", i).Value)) & "', " & CInt(.Item("decplacecol", i).Value) & ", " & CDec(.Item("unitnoscol", i).Value) & ", '" & SqlText(Trim$(.Item("purpercol", i).Value)) & "', '" & SqlText(.Item("dutytypecol", i).Value) & "', " & CDec(.Item("vatpercol", i).Value) & ", '" & SqlText(CStr(.Item("descriptioncol", i).Value)) & "', '" & SqlText(CStr(.Item("godnamecol", i).Value)) & "', " & CInt(.Item("godidcol", i).Value) & ");"
                    comm.ExecuteNonQuery()

                    ' When purchase descriptions are reused in selling, the description on this
                    ' line is marked as taken in each table that offers it. Matching rows in
                    ' purbilldetail, salesreturndetail, subindcsub and the SubBillDetail rows of
                    ' Direct Bill sub bills get IsDescSelected True. All matches use company, item
                    ' id and the description text.
                    If UseSalesDescFrPurchase = True Then
                        comm.CommandText = "UPDATE purbilldetail SET IsDescSelected='True' WHERE compid=" & MyCompanyID & " and itemid=" & CLng(.Item("itemidcol", i).Value) & " and description='" & SqlText(CStr(.Item("descriptioncol", i).Value)) & "'"
                        comm.ExecuteNonQuery()
                        ' itemmastersub is matched on boxno rather than description, and its
                        ' IsSent flag is set instead of IsDescSelected.
                        comm.CommandText = "UPDATE itemmastersub SET IsSent='True' WHERE compid=" & MyCompanyID & " and itemid=" & CLng(.Item("itemidcol", i).Value) & " and boxno='" & SqlText(CStr(.Item("descriptioncol", i).Value)) & "'"
                        comm.ExecuteNonQuery()
                        comm.CommandText = "UPDATE salesreturndetail SET IsDescSelected='True' WHERE compid=" & MyCompanyID & " and itemid=" & CLng(.Item("itemidcol", i).Value) & " and description='" & SqlText(CStr(.Item("descriptioncol", i).Value)) & "'"
                        comm.ExecuteNonQuery()
                        comm.CommandText = "UPDATE subindcsub SET IsDescSelected='True' WHERE itemid=" & CLng(.Item("itemidcol", i).Value) & " and description='" & SqlText(CStr(.Item("descriptioncol", i).Value)) & "' and compid=" & MyCompanyID
                        comm.ExecuteNonQuery()
                        comm.CommandText = "UPDATE SubBillDetail SET IsDescSelected = 'True' FROM SubBillMain INNER JOIN SubBillDetail ON SubBillMain.SubBillID = SubBillDetail.SubBillID WHERE SubBillDetail.ItemID =" & CLng(.Item("itemidcol", i).Value) & " AND (SubBillDetail.CompID =" & MyCompanyID & ") AND (SubBillDetail.Description = '" & SqlText(CStr(.Item("descriptioncol", i).Value)) & "') AND (SubBillMain.BillType = 'Direct Bill')"
                        comm.ExecuteNonQuery()
                    End If
                End With
            Next

            ' Each add/less row posts its own transdata line for the ledger in ledgeridcol1 and is
            ' kept in purreturnsub. The slno starts at 2, so these lines follow the party line (0)
            ' and the purchase ledger line (1).
            If Me.DataGridView2.RowCount > 0 Then
                For i = 0 To Me.DataGridView2.RowCount - 1
                    With Me.DataGridView2
                        ' Any value other than Add, such as Less, takes the Dr branch. The totals
                        ' cross over in the insert below, where CreditTotal fills debit and
                        ' DebitTotal fills credit. An Add row of 50 ends as Cr with debit 0 and
                        ' credit 50; a Less row of 50 ends as Dr with debit 50 and credit 0.
                        If .Item("addlesscol", i).Value = "Add" Then
                            Vtype = "Cr"
                            CreditTotal = 0
                            DebitTotal = .Item("amountcol1", i).Value
                        Else
                            Vtype = "Dr"
                            DebitTotal = 0
                            CreditTotal = .Item("amountcol1", i).Value
                        End If
                        comm.CommandText = "INSERT INTO [dbo].[transdata] ([entryrefno], [date], [DrCr], [ledgername], [debit], [credit], [ledgerid], [compid], [entrydirectly], [year], [slno], [narration], [taxtype], [taxper], [vouchertype], [vouchername], [refno], [isselected], [selid], [selvtype], [partamt]) OUTPUT INSERTED.TransID VALUES(" & BillNumber & ", '" & Format(Me.DateEdit1.DateTime, "MM/dd/yyyy") & "', '" & Vtype & "', '" & SqlText(.Item("detailscol", i).Value) & "', " & CreditTotal & ", " & DebitTotal & ", " & CLng(.Item("ledgeridcol1", i).Value) & ", " & MyCompanyID & ", 'False', '" & CurAcYear & "', " & i + 2 & ", '" & SqlText(Naration) & "', '" & SqlText(.Item("taxtypecol", i).Value) & "', " & CDec(.Item("taxpercol", i).Value) & ", 'Purchase Return', '" & SqlText(Me.ComboBoxEdit12.Text) & "', '" & Me.Label3.Text & "', 'False', '0', '', '0');"

                        ' This overwrites TransactionRetNo2, but the header has already been
                        ' written, so its transid keeps the party line's TransID.
                        TransactionRetNo2 = comm.ExecuteScalar

                        comm.CommandText = "UPDATE ledgermastyear SET ismodified='True' WHERE ledgerid=" & CLng(.Item("ledgeridcol1", i).Value) & " and compid=" & MyCompanyID & " and year='" & CurAcYear & "'"
                        comm.ExecuteNonQuery()

                        ' purreturnsub keeps the raw amount and the Add or Less text rather than
                        ' the Dr/Cr split, with slno numbered from 1.
                        comm.CommandText = "INSERT INTO [dbo].[purreturnsub] ([purreturnid], [purreturnrefno], [supplierid], [ledgerid], [ledgername], [addless], [amount], [taxtype], [taxper], [compid], [year], [slno]) VALUES(" & PurchaseReturnID & ", " & Label3.Text & ", " & SupplierID & ", " & CLng(.Item("ledgeridcol1", i).Value) & ", '" & SqlText(Trim$(.Item("detailscol", i).Value)) & "', '" & SqlText(Trim$(.Item("addlesscol", i).Value)) & "', " & CDec(.Item("amountcol1", i).Value) & ", '" & SqlText(.Item("taxtypecol", i).Value) & "', " & CDec(.Item("taxpercol", i).Value) & ", " & MyCompanyID & ",  '" & CurAcYear & "', " & i + 1 & ");"
                        comm.ExecuteNonQuery()
                    End With
                Next
            End If

            ' Settles the return against purchase bills. Each row is recorded in purreturnbills,
            ' and its return amount is added to both billreturnamt and partamt of that purchase
            ' bill.
            With DGVBills
                If DGVBills.RowCount > 0 Then
                    For i = 0 To DGVBills.RowCount - 1
                        comm.CommandText = "INSERT INTO [dbo].[purreturnbills] ([purreturnid], [purreturnrefno], [billno], [returnamount], [purbillid], [compid], [year])VALUES (" & PurchaseReturnID & ", " & Label3.Text & ", '" & SqlText(Trim$(.Item("billnocol1", i).Value)) & "', " & CDec(.Item("returnamtcol1", i).Value) & ", " & CInt(.Item("billidcol1", i).Value) & ", " & MyCompanyID & ", '" & CurAcYear & "');"
                        comm.ExecuteNonQuery()
                        comm.CommandText = "UPDATE purbillmain SET billreturnamt= (billreturnamt+ " & CDec(.Item("returnamtcol1", i).Value) & "), partamt=(partamt + " & CDec(.Item("returnamtcol1", i).Value) & ") WHERE purbillid=" & CInt(.Item("billidcol1", i).Value) & ""
                        comm.ExecuteNonQuery()
                        ' A bill is marked paid only when its billamount then equals partamt. With
                        ' billamount 5000 and partamt 4200, a return of 800 reaches 5000 and sets
                        ' ispaid, while a return of 500 leaves 4700 and changes nothing. A paid
                        ' flag already set is not cleared here.
                        comm.CommandText = "UPDATE purbillmain SET ispaid='True' WHERE billamount=partamt and purbillid=" & CInt(.Item("billidcol1", i).Value) & ""
                        comm.ExecuteNonQuery()
                    Next
                End If
            End With

            'Due to Insert Data in Single Stock System
            If IsSingleStkSystem = True Then
                ' Stock movements go through sqlcomm on the stock transaction, one itemtrans row
                ' per item line. Each row has transtype Purchase Return, isinput False and transid
                ' PurchaseReturnID, which is how modify mode finds them again to delete. The slno
                ' here starts at 0, unlike the detail rows.
                For i = 0 To Me.DataGridView1.RowCount - 1
                    With Me.DataGridView1
                        sqlcomm.CommandText = "INSERT INTO [dbo].[itemtrans] ([year], [compid], [transid], [transdate], [transtype], [isinput], [slno], [itemname], [itemcode], [qty], [qtyunit], [free], [price], [priceunit], [amount], [mainunit], [innerunit], [unittype], [decimal], [unitnos], [compname], [billno], [partyname], [billrefno]) VALUES ('" & CurAcYear & "', " & MyCompanyID & ", " & PurchaseReturnID & ", '" & Format(Me.DateEdit1.DateTime, "MM/dd/yyyy") & "', 'Purchase Return', 'False', " & i & ", '" & SqlText(Trim$(.Item("itemnamecol", i).Value)) & "', '" & SqlText(Trim$(.Item("itemcodecol", i).Value)) & "', " & CDec(.Item("qtycol", i).Value) & ", '" & SqlText(Trim$(.Item("qtyunitcol", i).Value)) & "', " & CDec(.Item("freecol", i).Value) & ", " & CDec(.Item("pricecol", i).Value) & ", '" & SqlText(Trim$(.Item("priceunitcol", i).Value)) & "', " & CDec(.Item("amountcol", i).Value) & ",  '" & SqlText(Trim$(.Item("mainunitcol", i).Value)) & "', '" & SqlText(Trim$(.Item("innerunitcol", i).Value)) & "', '" & SqlText(Trim$(.Item("unittypecol", i).Value)) & "', " & CInt(.Item("decplacecol", i).Value) & ", " & CDec(.Item("unitnoscol", i).Value) & ", '" & SqlText(GeneralSetting.MyCompanyName) & "', '" & Label3.Text & "', '" & SqlText(Trim$(Me.TextEdit2.Text)) & "', " & Label3.Text & ");"
                        sqlcomm.ExecuteNonQuery()
                    End With
                Next
            End If

            ' CurBalance.LastDate receives the return date after it is formatted with CSDateFormat
            ' and parsed back with CDate. That parse has to succeed for the save to reach the
            ' commit.
            CurBalance.LastDate(CDate(Format(DateEdit1.DateTime, CSDateFormat)))
        ElseIf modkey = 2 Then
            ' Modify mode rebuilds the return. The effects of the stored rows are reversed first,
            ' then the old rows and postings are deleted, and finally everything is written again
            ' from the form under the existing PurchaseReturnID and TransRefNumber.
            If HaveRight(Me.Name, "RModify") = False Then
                MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
                tran.Rollback()
                sqltran.Rollback()
                conn.Dispose()
                sqlconn.Dispose()
                Exit Sub
            End If

            Dim bstr As String
            Dim bconn As SqlConnection
            Dim bcomm As SqlCommand
            Dim breader As SqlDataReader
            ' The stored bill settlements are read on a separate accounts connection outside tran,
            ' while the reversing updates run through comm inside the transaction. This runs
            ' before the purreturnbills delete, so the old rows still exist to be read.
            bstr = ConfigurationManager.AppSettings("MyConnectionString")
            bconn = New SqlConnection(bstr)
            Using bconn
                bconn.Open()
                bcomm = New SqlCommand("SELECT * FROM purreturnbills WHERE purReturnID=" & PurchaseReturnID & " and purreturnrefno=" & Me.Label3.Text & " and compid=" & MyCompanyID & " and year='" & CurAcYear & "' ORDER BY purbillid", bconn)
                ' CommandBehavior.CloseConnection ties closing the connection to the reader; the
                ' Using block disposes the connection in any case.
                breader = bcomm.ExecuteReader(CommandBehavior.CloseConnection)
                With breader
                    If .HasRows Then
                        While .Read
                            ' Subtracts each stored return amount from billreturnamt and partamt,
                            ' undoing the earlier save. For example, partamt 5000 less a stored
                            ' 800 goes back to 4200, and the next statement clears ispaid because
                            ' 5000 no longer equals 4200.
                            comm.CommandText = "UPDATE purbillmain SET billreturnamt= (billreturnamt- " & breader("returnamount") & "), partamt=(partamt - " & breader("returnamount") & ") WHERE purbillid=" & breader("purbillid") & ""
                            comm.ExecuteNonQuery()
                            comm.CommandText = "UPDATE purbillmain SET ispaid='False' WHERE billamount<>partamt and purbillid=" & breader("purbillid") & ""
                            comm.ExecuteNonQuery()
                        End While
                    End If
                End With
            End Using

            'Updating Bill Description in Selling in accordance with Purchase Return
            If UseSalesDescFrPurchase = True Then

                Dim str As String
                Dim cnn As SqlConnection
                Dim cmd As SqlCommand
                Dim reader1 As SqlDataReader
                str = ConfigurationManager.AppSettings("MyConnectionString")
                cnn = New SqlConnection(str)
                Using cnn
                    cnn.Open()
                    ' With description reuse on, the stored detail lines are read the same way.
                    ' Each description is released in the same tables the insert path marked,
                    ' setting IsDescSelected and IsSent back to False. The new lines re-mark
                    ' theirs further down, so a description still on the return ends up marked
                    ' again.
                    cmd = New SqlCommand("SELECT description, itemid FROM purreturndetail WHERE purreturnid=" & PurchaseReturnID & " and purreturnrefno=" & CInt(Label3.Text) & " and compid=" & MyCompanyID & " and year='" & CurAcYear & "'", cnn)
                    reader1 = cmd.ExecuteReader(CommandBehavior.CloseConnection)
                    With reader1
                        If .HasRows Then
                            While .Read
                                comm.CommandText = "UPDATE purbilldetail SET IsDescSelected='False' WHERE itemid=" & reader1("itemid") & " and description='" & SqlText(reader1("description")) & "' and compid=" & MyCompanyID
                                comm.ExecuteNonQuery()

                                comm.CommandText = "UPDATE itemmastersub SET IsSent='False' WHERE compid=" & MyCompanyID & " and itemid=" & reader1("itemid") & " and boxno='" & SqlText(reader1("description")) & "'"
                                comm.ExecuteNonQuery()

                                comm.CommandText = "UPDATE salesreturndetail SET IsDescSelected='False' WHERE itemid=" & reader1("itemid") & " and description='" & SqlText(reader1("description")) & "' and compid=" & MyCompanyID
                                comm.ExecuteNonQuery()
                                comm.CommandText = "UPDATE subindcsub SET IsDescSelected='False' WHERE itemid=" & reader1("itemid") & " and description='" & SqlText(reader1("description")) & "' and compid=" & MyCompanyID
                                comm.ExecuteNonQuery()
                                comm.CommandText = "UPDATE SubBillDetail SET IsDescSelected = 'False' FROM SubBillMain INNER JOIN SubBillDetail ON SubBillMain.SubBillID = SubBillDetail.SubBillID WHERE SubBillDetail.ItemID =" & reader1("itemid") & " AND (SubBillDetail.CompID =" & MyCompanyID & ") AND (SubBillDetail.Description = '" & SqlText(reader1("description")) & "') AND (SubBillMain.BillType = 'Direct Bill')"
                                comm.ExecuteNonQuery()
                            End While
                        End If
                    End With
                End Using
            End If

            ' The old bill links, detail lines and add/less rows are deleted by return id,
            ' reference number, company and year. All of them are written afresh below from the
            ' grids.
            comm.CommandText = "DELETE FROM purreturnbills WHERE purreturnid=" & PurchaseReturnID & " and purreturnrefno=" & CInt(Label3.Text) & " and compid=" & MyCompanyID & " and year='" & CurAcYear & "'"
            comm.ExecuteNonQuery()

            comm.CommandText = "DELETE from purreturndetail WHERE purreturnid=" & PurchaseReturnID & " and purreturnrefno=" & Label3.Text & " and compid=" & MyCompanyID & " and year='" & CurAcYear & "'"
            comm.ExecuteNonQuery()

            comm.CommandText = "DELETE from purreturnsub WHERE purreturnid=" & PurchaseReturnID & " and purreturnrefno=" & Label3.Text & " and compid=" & MyCompanyID & " and year='" & CurAcYear & "'"
            comm.ExecuteNonQuery()

            ' Before the posted lines are deleted, every ledger that had a line under this
            ' reference number is flagged ismodified. The join needs those transdata rows, so this
            ' must run before the delete, and it also reaches ledgers the edited return no longer
            ' uses.
            comm.CommandText = "Update LedgerMastYear SET IsModified = 'True' FROM LedgerMastYear INNER JOIN TransData ON LedgerMastYear.LedgerID = TransData.LedgerID WHERE transdata.ledgerid=ledgermastyear.ledgerid and (TransData.VoucherType = 'Purchase Return') AND (TransData.EntryRefno = " & TransRefNumber & ") AND (TransData.EntryDirectly = 'False') and TransData.CompID =" & MyCompanyID & " AND (TransData.Year ='" & CurAcYear & "')"
            comm.ExecuteNonQuery()

            ' Only lines this form posted (entrydirectly False) are removed, matched on the stored
            ' reference, the current voucher name or the one saved on this return, company and year.
            comm.CommandText = "DELETE from transdata WHERE entrydirectly='False' and entryrefno=" & TransRefNumber & " and (vouchername='" & SqlText(Me.ComboBoxEdit12.Text) & "' or vouchername=(SELECT purchasetype FROM purreturnmain WHERE purreturnid=@purreturnid)) and vouchertype='Purchase Return' and compid=" & MyCompanyID & " and year='" & CurAcYear & "'"
            ' The subquery reads purchasetype from the header, which is overwritten further down
            ' with the current combo text. The delete must therefore run before that update to
            ' still catch lines posted under the old voucher name. The parameter is cleared right
            ' after, so later statements on the shared comm carry no leftover parameter.
            comm.Parameters.AddWithValue("@purreturnid", PurchaseReturnID)
            comm.ExecuteNonQuery()
            comm.Parameters.Clear()

            If IsSingleStkSystem = True Then
                ' Stock rows for this return are found by company name, company id, year,
                ' transtype and transid, which are the values the insert path writes.
                sqlcomm.CommandText = "DELETE FROM itemtrans WHERE compname='" & SqlText(GeneralSetting.MyCompanyName) & "' and compid=" & MyCompanyID & " and year='" & CurAcYear & "' and transtype='Purchase Return' and transid=" & PurchaseReturnID
                sqlcomm.ExecuteNonQuery()
            End If

            ' From here the insert path repeats with TransRefNumber in place of BillNumber as
            ' entryrefno, so the voucher keeps its earlier reference.
            If ComboBoxEdit9.Text = "Cash Return" Then
                comm.CommandText = "INSERT INTO [dbo].[transdata] ([entryrefno], [date], [DrCr], [ledgername], [debit], [credit], [ledgerid], [compid], [entrydirectly], [year], [slno], [narration], [taxtype], [taxper], [vouchertype], [vouchername], [refno], [isselected], [selid], [selvtype], [partamt]) OUTPUT INSERTED.TransID VALUES(" & TransRefNumber & ", '" & Format(Me.DateEdit1.DateTime, "MM/dd/yyyy") & "', 'Dr', '" & SqlText(CashLedgerName) & "', " & CDec(Label1.Text) & ", '0', " & CashLedgerID & ", " & MyCompanyID & ", 'False', '" & CurAcYear & "', '0', '" & SqlText(Naration) & "', '', '0', 'Purchase Return', '" & SqlText(Me.ComboBoxEdit12.Text) & "', '" & Me.Label3.Text & "', 'False', '0', '', '0');"
                TransactionRetNo2 = comm.ExecuteScalar
                comm.CommandText = "UPDATE ledgermastyear SET ismodified='True' WHERE ledgerid=" & CashLedgerID & " and compid=" & MyCompanyID & " and year='" & CurAcYear & "'"
                comm.ExecuteNonQuery()
            ElseIf ComboBoxEdit9.Text = "Credit Return" Then
                comm.CommandText = "INSERT INTO [dbo].[transdata] ([entryrefno], [date], [DrCr], [ledgername], [debit], [credit], [ledgerid], [compid], [entrydirectly], [year], [slno], [narration], [taxtype], [taxper], [vouchertype], [vouchername], [refno], [isselected], [selid], [selvtype], [partamt]) OUTPUT INSERTED.TransID VALUES(" & TransRefNumber & ", '" & Format(Me.DateEdit1.DateTime, "MM/dd/yyyy") & "', 'Dr', '" & SqlText(Trim$(Me.TextEdit2.Text)) & "', " & CDec(Label1.Text) & ", '0', " & LedgerID & ", " & MyCompanyID & ", 'False', '" & CurAcYear & "', '0', '" & SqlText(Naration) & "', '', '0', 'Purchase Return', '" & SqlText(Me.ComboBoxEdit12.Text) & "', '" & Me.Label3.Text & "', 'False', '0', '', '0');"
                TransactionRetNo2 = comm.ExecuteScalar
                comm.CommandText = "UPDATE ledgermastyear SET ismodified='True' WHERE ledgerid=" & LedgerID & " and compid=" & MyCompanyID & " and year='" & CurAcYear & "'"
                comm.ExecuteNonQuery()
            End If

            ' The header is updated rather than reinserted, so PurchaseReturnID stays valid for
            ' the child rows. Its transid takes the party line's TransID just written, or 0 when
            ' the return is neither cash nor credit.
            comm.CommandText = "UPDATE purreturnmain SET returndate='" & Format(Me.DateEdit1.DateTime, "MM/dd/yyyy") & "', suppliername='" & SqlText(Trim$(Me.TextEdit2.Text)) & "', street='" & SqlText(Trim$(Me.TextEdit3.Text)) & "', area='" & SqlText(Trim$(Me.TextEdit4.Text)) & "', place='" & SqlText(Trim$(Me.TextEdit5.Text)) & "', pincode='" & SqlText(Trim$(Me.TextEdit6.Text)) & "', ledgerid=" & LedgerID & ", supplierid=" & SupplierID & ", purledger='" & SqlText(Me.ComboBoxEdit8.Text) & "', purledgerid=" & PurChaseLedgerID & ", purchasetype='" & SqlText(Me.ComboBoxEdit12.Text) & "', creditcash='" & SqlText(Me.ComboBoxEdit9.Text) & "', returntype='" & SqlText(Me.ComboBoxEdit10.Text) & "', subtotal=" & CDec(Label2.Text) & ", roff=" & CDec(TextEdit17.Text) & ", billamount=" & CDec(Label1.Text) & ", transportname='" & SqlText(Trim$(Me.TextEdit8.Text)) & "', vehicleno='" & SqlText(Trim$(Me.TextEdit9.Text)) & "', receiptno='" & SqlText(Trim$(Me.TextEdit7.Text)) & "', freight='" & SqlText(Me.ComboBoxEdit7.Text) & "', packingdetails='" & SqlText(Trim$(Me.TextEdit1.Text)) & "', transid=" & TransactionRetNo2 & ", transrefno=" & TransRefNumber & " WHERE purreturnid=" & PurchaseReturnID & " and purreturnrefno=" & Label3.Text & " and compid=" & MyCompanyID & " and year='" & CurAcYear & "'"
            comm.ExecuteNonQuery()

            ' Purchase ledger credit line, with subtotal plus round-off and slno 1, as in insert
            ' mode.
            comm.CommandText = "INSERT INTO [dbo].[transdata] ([entryrefno], [date], [DrCr], [ledgername], [debit], [credit], [ledgerid], [compid], [entrydirectly], [year], [slno], [narration], [taxtype], [taxper], [vouchertype], [vouchername], [refno], [isselected], [selid], [selvtype], [partamt]) VALUES(" & TransRefNumber & ", '" & Format(Me.DateEdit1.DateTime, "MM/dd/yyyy") & "', 'Cr', '" & SqlText(Me.ComboBoxEdit8.Text) & "', '0', " & CDec(Label2.Text) + CDec(TextEdit17.Text) & ", " & PurChaseLedgerID & ", " & MyCompanyID & ", 'False', '" & CurAcYear & "', '1', '" & SqlText(Naration) & "', '', '0', 'Purchase Return', '" & SqlText(Me.ComboBoxEdit12.Text) & "', '" & Me.Label3.Text & "', 'False', '0', '', '0');"
            comm.ExecuteNonQuery()

            comm.CommandText = "UPDATE ledgermastyear SET ismodified='True' WHERE ledgerid=" & PurChaseLedgerID & " and compid=" & MyCompanyID & " and year='" & CurAcYear & "'"
            comm.ExecuteNonQuery()

            ' Detail lines and description marks are rewritten exactly as on insert, after the old
            ' ones were deleted and released above.
            For i = 0 To Me.DataGridView1.RowCount - 1
                With Me.DataGridView1
                    comm.CommandText = "INSERT INTO [dbo].[purreturndetail] ([purreturnid], [purreturnrefno], [year], [compid], [supplierid], [ledgerid], [slno], [itemcode], [itemname], [qty], [qtyunit], [free], [price], [priceunit], [dis], [amount], [itemid], [mainunit], [innerunit], [unittype], [decplace], [unitnos], [purper], [dutytype], [vatper], [description], [godname], [godid]) VALUES(" & PurchaseReturnID & ", " & Label3.Text & ", '" & CurAcYear & "', " & MyCompanyID & ", " & SupplierID & ", " & LedgerID & ", " & i + 1 & " , '" & SqlText(Trim$(.Item("itemcodecol", i).Value)) & "', '" & SqlText(Trim$(.Item("itemnamecol", i).Value)) & "', " & CDec(.Item("qtycol", i).Value) & ", '" & SqlText(Trim$(.Item("qtyunitcol", i).Value)) & "', " & CDec(.Item("freecol", i).Value) & ", " & CDec(.Item("pricecol", i).Value) & ", '" & SqlText(Trim$(.Item("priceunitcol", i).Value)) & "',  " & CDec(.Item("discol", i).Value) & ", " & CDec(.Item("amountcol", i).Value) & ",  " & CLng(.Item("itemidcol", i).Value) & ", '" & SqlText(Trim$(.Item("mainunitcol", i).Value)) & "', '" & SqlText(Trim$(.Item("innerunitcol", i).Value)) & "', '" & SqlText(Trim$(.Item("unittypecol", i).Value)) & "', " & CInt(.Item("decplacecol", i).Value) & ", " & CDec(.Item("unitnoscol", i).Value) & ", '" & SqlText(Trim$(.Item("purpercol", i).Value)) & "', '" & SqlText(.Item("dutytypecol", i).Value) & "', " & CDec(.Item("vatpercol", i).Value) & ", '" & SqlText(CStr(.Item("descriptioncol", i).Value)) & "', '" & SqlText(CStr(.Item("godnamecol", i).Value)) & "', " & CInt(.Item("godidcol", i).Value) & ");"
                    comm.ExecuteNonQuery()

                    If UseSalesDescFrPurchase = True Then
                        comm.CommandText = "UPDATE purbilldetail SET IsDescSelected='True' WHERE compid=" & MyCompanyID & " and itemid=" & CLng(.Item("itemidcol", i).Value) & " and description='" & SqlText(CStr(.Item("descriptioncol", i).Value)) & "'"
                        comm.ExecuteNonQuery()
                        comm.CommandText = "UPDATE itemmastersub SET IsSent='True' WHERE compid=" & MyCompanyID & " and itemid=" & CLng(.Item("itemidcol", i).Value) & " and boxno='" & SqlText(CStr(.Item("descriptioncol", i).Value)) & "'"
                        comm.ExecuteNonQuery()
                        comm.CommandText = "UPDATE salesreturndetail SET IsDescSelected='True' WHERE compid=" & MyCompanyID & " and itemid=" & CLng(.Item("itemidcol", i).Value) & " and description='" & SqlText(CStr(.Item("descriptioncol", i).Value)) & "'"
                        comm.ExecuteNonQuery()
                        comm.CommandText = "UPDATE subindcsub SET IsDescSelected='True' WHERE itemid=" & CLng(.Item("itemidcol", i).Value) & " and description='" & SqlText(CStr(.Item("descriptioncol", i).Value)) & "' and compid=" & MyCompanyID
                        comm.ExecuteNonQuery()
                        comm.CommandText = "UPDATE SubBillDetail SET IsDescSelected = 'True' FROM SubBillMain INNER JOIN SubBillDetail ON SubBillMain.SubBillID = SubBillDetail.SubBillID WHERE SubBillDetail.ItemID =" & CLng(.Item("itemidcol", i).Value) & " AND (SubBillDetail.CompID =" & MyCompanyID & ") AND (SubBillDetail.Description = '" & SqlText(CStr(.Item("descriptioncol", i).Value)) & "') AND (SubBillMain.BillType = 'Direct Bill')"
                        comm.ExecuteNonQuery()
                    End If
                End With
            Next

            ' Add/less lines are reposted under TransRefNumber with the same Cr/Dr mapping and
            ' slno offset of 2 as on insert.
            If Me.DataGridView2.RowCount > 0 Then
                For i = 0 To Me.DataGridView2.RowCount - 1
                    With Me.DataGridView2
                        If .Item("addlesscol", i).Value = "Add" Then
                            Vtype = "Cr"
                            CreditTotal = 0
                            DebitTotal = .Item("amountcol1", i).Value
                        Else
                            Vtype = "Dr"
                            DebitTotal = 0
                            CreditTotal = .Item("amountcol1", i).Value
                        End If
                        comm.CommandText = "INSERT INTO [dbo].[transdata] ([entryrefno], [date], [DrCr], [ledgername], [debit], [credit], [ledgerid],  [compid], [entrydirectly], [year], [slno], [narration], [taxtype], [taxper], [vouchertype], [vouchername], [refno], [isselected], [selid], [selvtype], [partamt]) OUTPUT INSERTED.TransID VALUES(" & TransRefNumber & ", '" & Format(Me.DateEdit1.DateTime, "MM/dd/yyyy") & "', '" & Vtype & "', '" & SqlText(.Item("detailscol", i).Value) & "', " & CreditTotal & ", " & DebitTotal & ", " & CLng(.Item("ledgeridcol1", i).Value) & ", " & MyCompanyID & ", 'False', '" & CurAcYear & "', " & i + 2 & ", '" & SqlText(Naration) & "', '" & SqlText(.Item("taxtypecol", i).Value) & "', " & CDec(.Item("taxpercol", i).Value) & ", 'Purchase Return', '" & SqlText(Me.ComboBoxEdit12.Text) & "', '" & Me.Label3.Text & "', 'False', '0', '', '0');"
                        TransactionRetNo2 = comm.ExecuteScalar

                        comm.CommandText = "UPDATE ledgermastyear SET ismodified='True' WHERE ledgerid=" & CLng(.Item("ledgeridcol1", i).Value) & " and compid=" & MyCompanyID & " and year='" & CurAcYear & "'"
                        comm.ExecuteNonQuery()

                        comm.CommandText = "INSERT INTO [dbo].[purreturnsub] ([purreturnid], [purreturnrefno], [supplierid], [ledgerid], [ledgername], [addless], [amount], [taxtype], [taxper], [compid], [year], [slno]) VALUES(" & PurchaseReturnID & ", " & Label3.Text & ", " & SupplierID & ", " & CLng(.Item("ledgeridcol1", i).Value) & ", '" & SqlText(Trim$(.Item("detailscol", i).Value)) & "', '" & SqlText(Trim$(.Item("addlesscol", i).Value)) & "', " & CDec(.Item("amountcol1", i).Value) & ", '" & SqlText(.Item("taxtypecol", i).Value) & "', " & CDec(.Item("taxpercol", i).Value) & ", " & MyCompanyID & ",  '" & CurAcYear & "', " & i + 1 & ");"
                        comm.ExecuteNonQuery()
                    End With
                Next
            End If

            ' Bill settlements are reapplied after the reversal above. A bill whose return amount
            ' stays at 800 therefore ends with the same partamt and billreturnamt it had before
            ' the edit.
            With DGVBills
                If DGVBills.RowCount > 0 Then
                    For i = 0 To DGVBills.RowCount - 1
                        comm.CommandText = "INSERT INTO [dbo].[purreturnbills] ([purreturnid], [purreturnrefno], [billno], [returnamount], [purbillid], [compid], [year])VALUES (" & PurchaseReturnID & ", " & Label3.Text & ", '" & SqlText(Trim$(.Item("billnocol1", i).Value)) & "', " & CDec(.Item("returnamtcol1", i).Value) & ", " & CInt(.Item("billidcol1", i).Value) & ", " & MyCompanyID & ", '" & CurAcYear & "');"
                        comm.ExecuteNonQuery()
                        comm.CommandText = "UPDATE purbillmain SET billreturnamt= (billreturnamt+ " & CDec(.Item("returnamtcol1", i).Value) & "), partamt=(partamt + " & CDec(.Item("returnamtcol1", i).Value) & ") WHERE purbillid=" & CInt(.Item("billidcol1", i).Value) & ""
                        comm.ExecuteNonQuery()
                        comm.CommandText = "UPDATE purbillmain SET ispaid='True' WHERE billamount=partamt and purbillid=" & CInt(.Item("billidcol1", i).Value) & ""
                        comm.ExecuteNonQuery()
                    Next
                End If
            End With

            'Due to Insert Data in Single Stock System
            If IsSingleStkSystem = True Then
                ' Stock rows are rewritten after the delete above, in the same form as on insert.
                For i = 0 To Me.DataGridView1.RowCount - 1
                    With Me.DataGridView1
                        sqlcomm.CommandText = "INSERT INTO [dbo].[itemtrans] ([year], [compid], [transid], [transdate], [transtype], [isinput], [slno], [itemname], [itemcode], [qty], [qtyunit], [free], [price], [priceunit], [amount], [mainunit], [innerunit], [unittype], [decimal], [unitnos], [compname], [billno], [partyname], [billrefno]) VALUES ('" & CurAcYear & "', " & MyCompanyID & ", " & PurchaseReturnID & ", '" & Format(Me.DateEdit1.DateTime, "MM/dd/yyyy") & "', 'Purchase Return', 'False', " & i & ", '" & SqlText(Trim$(.Item("itemnamecol", i).Value)) & "', '" & SqlText(Trim$(.Item("itemcodecol", i).Value)) & "', " & CDec(.Item("qtycol", i).Value) & ", '" & SqlText(Trim$(.Item("qtyunitcol", i).Value)) & "', " & CDec(.Item("freecol", i).Value) & ", " & CDec(.Item("pricecol", i).Value) & ", '" & SqlText(Trim$(.Item("priceunitcol", i).Value)) & "', " & CDec(.Item("amountcol", i).Value) & ",  '" & SqlText(Trim$(.Item("mainunitcol", i).Value)) & "', '" & SqlText(Trim$(.Item("innerunitcol", i).Value)) & "', '" & SqlText(Trim$(.Item("unittypecol", i).Value)) & "', " & CInt(.Item("decplacecol", i).Value) & ", " & CDec(.Item("unitnoscol", i).Value) & ", '" & SqlText(GeneralSetting.MyCompanyName) & "', '" & Label3.Text & "', '" & SqlText(Trim$(Me.TextEdit2.Text)) & "', " & Label3.Text & ");"
                        sqlcomm.ExecuteNonQuery()
                    End With
                Next
            End If

            CurBalance.LastDate(CDate(Format(DateEdit1.DateTime, CSDateFormat)))

        End If


        ' The accounts transaction commits first and the stock transaction second; they are
        ' separate transactions on separate connections.
        tran.Commit()
        sqltran.Commit()
        MsgBox("Saved Successfully..!!", MsgBoxStyle.OkOnly)

        ' Only the success path closes and disposes the two main connections; the reader
        ' connections were closed by their Using blocks.
        tran = Nothing : comm = Nothing : conn.Close() : conn.Dispose() : sqltran = Nothing : sqlcomm = Nothing : sqlconn.Close() : sqlconn.Dispose()
        ' PerformClick raises the Click of ToolStripButton1 once the save has committed.
        Me.ToolStripButton1.PerformClick()
        Exit Sub

' An error can occur before BeginTransaction has run, so each transaction is rolled back only when
' it was assigned. The Exit Sub above keeps the success path from falling into this handler.
L0:     If tran IsNot Nothing Then tran.Rollback()
        If sqltran IsNot Nothing Then sqltran.Rollback()
        ' The message shows the VB error number and its description.
        MsgBox(Err.Number & " - " & Err.Description)
    End Sub

End Class
