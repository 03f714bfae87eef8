' Deletes a service contract bill, loads a bill into the form by its number, closes the form and
' fills the service ledger dropdown. Entering a bill number and pressing Enter or Tab reads the
' SerContractMain row and fills the header fields, the party address, the ledger balance label and
' both grids. That load sets ServiceBillID, TransID, TransRefNumber and IsPaid, and the delete
' button builds its statements from these, so a bill must be loaded before it can be deleted. The
' delete runs every statement inside one SqlTransaction. The DGVLoad and DataLoadDGV2 flags are
' set to True while the grids are filled and back to False afterwards.
Imports DevExpress.Data
Imports DevExpress.XtraEditors.Controls
Imports System.Data.SqlClient
Imports System.Configuration
Imports easyaccount.CompSetModule
Imports easyaccount.TransactionModule
Imports easyaccount.StockViewModule
Imports easyaccount.CurBalance
Imports easyaccount.StockMonthValue
Imports easyaccount.SalesInvoice

Partial Public Class ServiceContract
    Inherits Form

    ''' <summary>
    ''' Deletes the loaded bill after a rights check and a Yes/No prompt. Rows are deleted only when
    ''' IsPaid is False. For a paid bill the transaction commits with no statements and no message,
    ''' and the ToolStripButton1 click handler still runs.
    ''' </summary>
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        ' Any runtime error from here on jumps to L0, which rolls back whatever this transaction
        ' has already done, so the bill is never left half deleted.
        On Error GoTo L0
        ' The rights check uses the form's Name with "RDelete". Without that right the method
        ' exits before any connection is opened.
        If Not HaveRight(Me.Name, "RDelete") = True Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!") : Exit Sub
        End If

        Dim Response As MsgBoxResult
        Response = MsgBox("Are You Sure to DELETE this Entry..??", MsgBoxStyle.YesNo, "DELETE,,?!")
        If Response = MsgBoxResult.No Then Exit Sub

        Dim conStr As String = ConfigurationManager.AppSettings("MyConnectionString")
        Dim sqlConn As New SqlConnection(conStr)
        Dim sqlComm As SqlCommand

        sqlConn.Open()

        sqlComm = New SqlCommand
        sqlComm.Connection = sqlConn
        Dim sqlTrans As SqlTransaction
        sqlTrans = sqlConn.BeginTransaction
        sqlComm.Transaction = sqlTrans

        ' IsPaid comes from the ispaymentrecd column that the load wrote into the form.
        If IsPaid = False Then
            sqlComm.Parameters.AddWithValue("@refno", TextEdit26.Text)
            sqlComm.Parameters.AddWithValue("@vname", ComboBoxEdit11.Text)
            sqlComm.Parameters.AddWithValue("@transid", TransID)

            ' The four contract tables are cleared in the order months, detail, sub, main. Each
            ' statement filters on the loaded bill ID, the reference number in @refno, the company
            ' and the accounting year.
            sqlComm.CommandText = "DELETE from SerContractMonths WHERE ServiceBillID=" & ServiceBillID & " and ServiceBillRefno=@refno and compid=" & MyCompanyID & " and year='" & CurAcYear & "'"
            sqlComm.ExecuteNonQuery()

            sqlComm.CommandText = "DELETE from SerContractDetail WHERE ServiceBillID=" & ServiceBillID & " and ServiceBillRefno=@refno and compid=" & MyCompanyID & " and year='" & CurAcYear & "'"
            sqlComm.ExecuteNonQuery()

            sqlComm.CommandText = "DELETE from SerContractSub WHERE ServiceBillID=" & ServiceBillID & " and ServiceBillRefno=@refno and compid=" & MyCompanyID & " and year='" & CurAcYear & "'"
            sqlComm.ExecuteNonQuery()

            sqlComm.CommandText = "DELETE from SerContractMain WHERE ServiceBillID=" & ServiceBillID & " and ServiceBillRefno=@refno and compid=" & MyCompanyID & " and year='" & CurAcYear & "'"
            sqlComm.ExecuteNonQuery()

            ' Every ledger that has a non-direct 'Service' posting for this entry is flagged
            ' IsModified. This must run before the transdata delete below, because once those rows
            ' are gone the join finds nothing to flag.
            sqlComm.CommandText = "Update LedgerMastYear SET IsModified = 'True' " & _
            "FROM LedgerMastYear INNER JOIN TransData ON LedgerMastYear.LedgerID = TransData.LedgerID " & _
            "WHERE transdata.ledgerid=ledgermastyear.ledgerid and " & _
            "(TransData.VoucherType = 'Service') AND (TransData.EntryRefno = " & TransRefNumber & ") " & _
            "AND (TransData.EntryDirectly = 'False') and TransData.CompID =" & MyCompanyID & " AND " & _
            "(TransData.Year ='" & CurAcYear & "')"
            sqlComm.ExecuteNonQuery()

            ' A posting matches if its voucher name equals the combo text or the voucher name
            ' stored on the TransID row. Postings are therefore still found if the voucher combo
            ' was changed after the bill was loaded.
            sqlComm.CommandText = "DELETE from transdata WHERE entrydirectly='False' and entryrefno=" & TransRefNumber & " and (vouchername=@vname or vouchername=(SELECT vouchername FROM transdata WHERE TransID=@transid)) and vouchertype='Service' and compid=" & MyCompanyID & " and year='" & CurAcYear & "'"
            sqlComm.ExecuteNonQuery()

        End If

        sqlTrans.Commit()
        ' The success message is shown only when the delete branch actually ran.
        If IsPaid = False Then MsgBox("Deleted Successfully..!!")
        sqlTrans = Nothing
        sqlComm = Nothing
        sqlConn.Close()
        sqlConn.Dispose()

        ' Triggers the ToolStripButton1 click handler once the connection has been released.
        ToolStripButton1.PerformClick()

        Exit Sub

' Error handler. sqlTrans is Nothing if the failure happened before BeginTransaction, for example
' when Open fails, so the rollback is skipped in that case.
L0:
        If sqlTrans IsNot Nothing Then sqlTrans.Rollback()
        If sqlConn IsNot Nothing Then sqlConn.Dispose()
        MsgBox(Err.Number & " - " & Err.Description)
    End Sub
    ''' <summary>
    ''' Closes the form by disposing it, then calls MemoryManagement.FlushMemory.
    ''' </summary>
    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        Me.Dispose()
        MemoryManagement.FlushMemory()
    End Sub
    ''' <summary>
    ''' Loads an existing bill when Enter or Tab is pressed in the bill-number box. Other keys are
    ''' ignored.
    ''' </summary>
    Private Sub TextEdit26_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles TextEdit26.KeyDown

        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' Blank or all-space text is rejected with a status line and a message box, and focus
            ' returns to the box.
            If Trim(TextEdit26.Text) = "" Then
                ToolStripStatusLabel1.Text = "Please Type SERVICE CONTRACT BILL NUMBER..!!"
                Timer1.Enabled = True
                MsgBox("Please Type SALES BILL NUMBER..!!", MsgBoxStyle.Information, "SERVICE CONTRACT BILL NUMBER..!?")
                TextEdit26.Focus()
                Exit Sub
            End If
            ' Val reads only the leading number, so non-numeric text such as "abc" gives 0 and is
            ' rejected here, while "12abc" is treated as bill 12.
            If Val(TextEdit26.Text) <= 0 Then
                ToolStripStatusLabel1.Text = "Please Type SALES BILL NUMBER..!!"
                Timer1.Enabled = True
                MsgBox("Please Type SERVICE CONTRACT BILL NUMBER..!!", MsgBoxStyle.Information, "SERVICE CONTRACT BILL NUMBER..!?")
                TextEdit26.Focus()
                Exit Sub
            End If
            Dim conStr As String = ConfigurationManager.AppSettings("MyConnectionString")
            Using sqlConn As New SqlConnection(conStr)
                sqlConn.Open()
                Dim sqlRd As SqlDataReader
                Dim sqlComm As SqlCommand
                ' The bill is matched by voucher name, reference number, company and year, and
                ' only the first returned row is read.
                Dim ssql As String = "SELECT * FROM SerContractMain WHERE ServiceVName=@vname and ServiceBillRefno=" & Val(TextEdit26.Text) & " and CompID =" & MyCompanyID & " and year='" & CurAcYear & "'"
                sqlComm = New SqlCommand(ssql, sqlConn)
                sqlComm.Parameters.AddWithValue("@vname", ComboBoxEdit11.Text)
                sqlRd = sqlComm.ExecuteReader
                If sqlRd.HasRows Then
                    sqlRd.Read()
                    DateEdit1.Focus()

                    ' DGVLoad stays True until both grids have been filled.
                    DGVLoad = True
                    With sqlRd
                        TransID = !transid
                        TransRefNumber = !transrefno
                        TextEdit26.Enabled = False ' to avoide replace
                        ServiceBillID = !ServiceBillID

                        DateEdit1.DateTime = !date

                        ' LabelControl25 shows TotalSalesOfMonth for the bill's date, formatted
                        ' with CSGenDecNos.
                        LabelControl25.Text = Format(TotalSalesOfMonth(DateEdit1.DateTime), CSGenDecNos)

                        CustomerID = !CustomerID
                        Dim sqlComm1 As SqlCommand
                        ' The address is read from the party master row for the bill's CustomerID,
                        ' along with the price group and discount type.
                        sqlComm1 = New SqlCommand("SELECT street, area, place, pincode, pricegroup, distype FROM partymast " & _
                                                  "WHERE partyid=" & CustomerID, sqlConn)
                        Dim sqlRd1 As SqlDataReader
                        sqlRd1 = sqlComm1.ExecuteReader(CommandBehavior.CloseConnection)
                        ' If the party row exists, its address, DisType and PriceGrp are used.
                        ' Otherwise the address stored on the bill is shown, and DisType and
                        ' PriceGrp keep their earlier values.
                        If sqlRd1.HasRows = True Then
                            sqlRd1.Read()
                            TextEdit3.Text = sqlRd1!street
                            TextEdit4.Text = sqlRd1!area
                            TextEdit5.Text = sqlRd1!place
                            TextEdit6.Text = sqlRd1!pincode
                            DisType = sqlRd1!distype
                            PriceGrp = sqlRd1!pricegroup
                        Else
                            TextEdit3.Text = !street
                            TextEdit4.Text = !area
                            TextEdit5.Text = !place
                            TextEdit6.Text = !pincode
                        End If

                        ' A "Cash Bill" shows the balance of the cash ledger; any other bill shows
                        ' the customer ledger's balance. ShowBalOnEntryDate selects the bill date
                        ' or CSToDate. The label is rewritten for each dictionary pair, so the
                        ' last pair returned by CurLedBalance is the one displayed.
                        If !creditcash = "Cash Bill" Then
                            CashLedgerId = !cashledgerid
                            CashLedgerName = !cashledgername
                            TextEdit2.Text = "Cash Bill"
                            LedgerID = !cashledgerid
                            If ShowBalOnEntryDate = True Then
                                Dim BalDic1 As Dictionary(Of Decimal, String)
                                BalDic1 = CurBalance.CurLedBalance(CashLedgerId, DateEdit1.DateTime, CurAcYear)
                                For Each KeyValuePair1 As KeyValuePair(Of Decimal, String) In BalDic1
                                    LabelControl24.Text = Format(KeyValuePair1.Key, CSGenDecNos) & " " & KeyValuePair1.Value
                                Next
                            Else
                                Dim BalDic1 As Dictionary(Of Decimal, String)
                                BalDic1 = CurBalance.CurLedBalance(CashLedgerId, CSToDate, CurAcYear)
                                For Each KeyValuePair1 As KeyValuePair(Of Decimal, String) In BalDic1
                                    LabelControl24.Text = Format(KeyValuePair1.Key, CSGenDecNos) & " " & KeyValuePair1.Value
                                Next
                            End If
                        Else
                            TextEdit2.Text = !Customername
                            LedgerID = !ledgerid
                            If ShowBalOnEntryDate = True Then
                                Dim BalDic1 As Dictionary(Of Decimal, String)
                                BalDic1 = CurBalance.CurLedBalance(LedgerID, DateEdit1.DateTime, CurAcYear)
                                For Each KeyValuePair1 As KeyValuePair(Of Decimal, String) In BalDic1
                                    LabelControl24.Text = Format(KeyValuePair1.Key, CSGenDecNos) & " " & KeyValuePair1.Value
                                Next
                            Else
                                Dim BalDic1 As Dictionary(Of Decimal, String)
                                BalDic1 = CurBalance.CurLedBalance(LedgerID, CSToDate, CurAcYear)
                                For Each KeyValuePair1 As KeyValuePair(Of Decimal, String) In BalDic1
                                    LabelControl24.Text = Format(KeyValuePair1.Key, CSGenDecNos) & " " & KeyValuePair1.Value
                                Next
                            End If
                        End If

                        ComboBoxEdit8.Text = !Serviceledger
                        ServiceLedgerID = !ServiceLedgerID
                        ComboBoxEdit11.Text = !ServiceVName
                        ComboBoxEdit9.Text = !creditcash
                        ' The subtotal and bill amount labels are aligned with GetLabelAlign using
                        ' each label's own left and width.
                        Label2.Text = GetLabelAlign(Label2, Label2.Left, Label2.Width, !subtotal)
                        Label1.Text = GetLabelAlign(Label1, Label1.Left, Label1.Width, !billamount)
                        TextEdit17.Text = Format(!roff, CSGenDecNos)
                        IsPaid = !ispaymentrecd
                        BankID = !bankid
                        ComboBoxEdit18.Text = !bankname
                        TextEdit28.Text = !remarks

                        ' iscancelled is compared as the text "True". Only then is Timer3 enabled;
                        ' otherwise it is disabled.
                        If !iscancelled = "True" Then
                            Timer3.Enabled = True
                        Else
                            Timer3.Enabled = False
                        End If
                        ' Each date is formatted to CSDateFormat text and then converted back when
                        ' assigned to DateTime.
                        DateEdit6.DateTime = Format(!duedate, CSDateFormat)
                        DateEdit7.DateTime = Format(!servicefromdate, CSDateFormat)
                        DateEdit8.DateTime = Format(!servicetodate, CSDateFormat)


                        ' Up to two attachment names are listed, and empty names are skipped.
                        ListBoxControl1.Items.Clear()
                        If !attdoc1 <> "" Then ListBoxControl1.Items.Add(!attdoc1)
                        If !attdoc2 <> "" Then ListBoxControl1.Items.Add(!attdoc2)

                    End With
                    ' The detail grid is cleared and its column types are reloaded before rows are
                    ' added.
                    DataGridView1.Rows.Clear()
                    LoadSalesGridColsType()
                    ' k is an Integer, so it holds every row index.
                    Dim k As Integer = 0

                    Dim sqlComm2 As SqlCommand
                    Dim sqlRd2 As SqlDataReader
                    Dim ssql2 As String = "SELECT * FROM SerContractDetail WHERE ServiceBillID=" & ServiceBillID & " and ServiceBillRefno=@refno and CompID =" & MyCompanyID & " and year='" & CurAcYear & "' order by slno"
                    sqlComm2 = New SqlCommand(ssql2, sqlConn)
                    sqlComm2.Parameters.AddWithValue("@refno", TextEdit26.Text)
                    sqlRd2 = sqlComm2.ExecuteReader
                    If sqlRd2.HasRows Then
                        While sqlRd2.Read = True
                            With DataGridView1
                                .Rows.Add()
                                ' Serial numbers are renumbered from RowCount just after each Add,
                                ' giving 1, 2, 3 in slno order rather than the stored values.
                                .Item("slnocol", k).Value = .RowCount
                                .Item("itemcodecol", k).Value = sqlRd2!itemcode
                                .Item("itemnamecol", k).Value = sqlRd2!itemname
                                ' Quantity and free quantity keep decplace digits only when the
                                ' quantity unit is the main unit; otherwise they show no decimals.
                                ' For example, qty 2.5 with decplace 2 shows "2.50" in the main
                                ' unit.
                                If sqlRd2!qtyunit = sqlRd2!mainunit Then
                                    .Item("qtycol", k).Value = FormatNumber(sqlRd2!qty, sqlRd2!decplace, , , )
                                Else
                                    .Item("qtycol", k).Value = FormatNumber(sqlRd2!qty, 0, , , )
                                End If

                                .Item("qtyunitcol", k).Value = sqlRd2!qtyunit
                                If sqlRd2!qtyunit = sqlRd2!mainunit Then
                                    .Item("freecol", k).Value = FormatNumber(sqlRd2!free, sqlRd2!decplace, , , )
                                Else
                                    .Item("freecol", k).Value = FormatNumber(sqlRd2!free, 0, , , )
                                End If
                                .Item("pricecol", k).Value = Format(sqlRd2!price, CSGenDecNos)
                                .Item("priceunitcol", k).Value = sqlRd2!priceunit
                                .Item("discol", k).Value = Format(sqlRd2!dis, CSGenDecNos)
                                .Item("schemediscol", k).Value = Format(sqlRd2!sdis, CSGenDecNos)
                                .Item("amountcol", k).Value = Format(sqlRd2!amount, CSGenDecNos)
                                .Item("itemidcol", k).Value = sqlRd2!itemid
                                .Item("mainunitcol", k).Value = sqlRd2!mainunit
                                .Item("innerunitcol", k).Value = sqlRd2!innerunit
                                .Item("unittypecol", k).Value = sqlRd2!unittype
                                .Item("decplacecol", k).Value = sqlRd2!decplace
                                .Item("unitnoscol", k).Value = sqlRd2!unitnos
                                .Item("Salespercol", k).Value = sqlRd2!Salesper
                                .Item("vatpercol", k).Value = sqlRd2!vatper
                                .Item("dutytypecol", k).Value = sqlRd2!dutytype
                                .Item("descriptioncol", k).Value = sqlRd2!description
                                .Item("purpricecol", k).Value = sqlRd2!purprice

                                .Item("salesordidcol", k).Value = sqlRd2!salesordid
                                ' olditemidcol keeps the item id as it was loaded, alongside
                                ' itemidcol.
                                .Item("olditemidcol", k).Value = sqlRd2!itemid

                                k = k + 1
                            End With
                        End While
                        DataGridView1.CurrentCell = Nothing
                    End If

                    k = 0

                    ' DataLoadDGV2 is True while the add/less grid is filled and is reset once the
                    ' rows are in.
                    DataLoadDGV2 = True
                    DataGridView2.Rows.Clear()
                    Dim sqlComm4 As SqlCommand
                    Dim sqlRd4 As SqlDataReader
                    ' This query matches the reference number by its Val value, while the detail
                    ' query above passes the box text as @refno.
                    Dim ssql4 As String = "SELECT * FROM SerContractSub WHERE ServiceBillID=" & ServiceBillID & " and ServiceBillRefno=" & Val(TextEdit26.Text) & " and CompID =" & MyCompanyID & " and year='" & CurAcYear & "' order by slno"
                    sqlComm4 = New SqlCommand(ssql4, sqlConn)
                    sqlRd4 = sqlComm4.ExecuteReader
                    If sqlRd4.HasRows Then
                        While sqlRd4.Read = True
                            With DataGridView2
                                .Rows.Add()
                                .Item("addlesscol", k).Value = sqlRd4!addless
                                .Item("detailscol", k).Value = sqlRd4!ledgername
                                ' Each amount cell gets the GridMask(2) format before its value is
                                ' set.
                                .Item("amountcol1", k).Style.Format = CurBalance.GridMask(2)
                                .Item("amountcol1", k).Value = Format(sqlRd4!amount, CSGenDecNos)
                                .Item("ledgeridcol1", k).Value = sqlRd4!ledgerid
                                .Item("taxtypecol", k).Value = sqlRd4!taxtype
                                .Item("taxpercol", k).Value = sqlRd4!taxper

                                ' Each amount cell is made current in turn, and the selection is
                                ' cleared after the last row.
                                DataGridView2.CurrentCell = .Item("amountcol1", k)
                                k = k + 1
                            End With
                        End While
                        DataGridView2.CurrentCell = Nothing
                    End If
                    DataLoadDGV2 = False
                    ' Label2 is realigned with the fixed position 852 and width 36 after both
                    ' grids are filled.
                    Label2.Text = GetLabelAlign(Label2, 852, 36, Label2.Text)

                    DGVLoad = False
                    DateEdit1.Focus()
                    Timer1.Enabled = False
                    ToolStripStatusLabel1.Visible = False
                Else
                    DateEdit1.Focus()
                    Timer1.Enabled = False
                    ToolStripStatusLabel1.Visible = False
                End If
            End Using
        End If
    End Sub
    ''' <summary>
    ''' The ledger list is rebuilt each time the combo gains focus. For a new bill (ServiceBillID =
    ''' 0) the first entry is preselected, and then the popup opens.
    ''' </summary>
    Private Sub ComboBoxEdit8_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit8.GotFocus

        LoadLedgers()
        If ServiceBillID = 0 Then ComboBoxEdit8.SelectedIndex = 0
        ComboBoxEdit8.ShowPopup()
    End Sub

    ''' <summary>
    ''' Fills ComboBoxEdit8 with active ledgers under the 'Service Income' group for this company
    ''' and year. A ledger is listed only if VTypeStru allows its group or subgroup, as a
    ''' non-subgroup entry, for the voucher named in ComboBoxEdit11. Results are ordered by ledger
    ''' name, and each item is a LedList holding the name and ledger ID.
    ''' </summary>
    Private Sub LoadLedgers()
        ComboBoxEdit8.Properties.Items.Clear()
        Dim conStr As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using sqlConn As New SqlConnection(conStr)
            sqlConn.Open()
            Dim sqlComm As SqlCommand
            Dim sqlRd As SqlDataReader
            Dim ssql As String = "SELECT LedgerMast.LedgerName, GrpMast.SubGroup, LedgerMast.LedgerID " & _
            "FROM LedgerMast INNER JOIN GrpMast ON LedgerMast.GroupID = GrpMast.GroupID INNER JOIN " & _
            "LedgerMastYear ON LedgerMast.LedgerID = LedgerMastYear.LedgerID INNER JOIN " & _
            "VTypeStru ON VTypeStru.GroupName = GrpMast.SubGroup OR " & _
            "VTypeStru.GroupName = GrpMast.GroupName WHERE (GrpMast.GroupName IN ('Service Income')) AND " & _
            "(LedgerMast.Active = 'True') AND (LedgerMast.CompID = " & MyCompanyID & ") AND " & _
            "(VTypeStru.IsSubGroup = 'False') AND " & _
            "(VTypeStru.VoucherName = @vname) " & _
            "AND (LedgerMastYear.Year = '" & CurAcYear & "') ORDER BY " & _
            "LedgerMast.LedgerName"

            sqlComm = New SqlCommand(ssql, sqlConn)
            sqlComm.Parameters.AddWithValue("@vname", ComboBoxEdit11.Text)
            sqlRd = sqlComm.ExecuteReader
            ComboBoxEdit8.Properties.Items.Clear()
            If sqlRd.HasRows Then
                While sqlRd.Read
                    ComboBoxEdit8.Properties.Items.Add(New LedList(sqlRd("ledgername"), sqlRd("ledgerid")))
                End While
            End If
        End Using
    End Sub

End Class
