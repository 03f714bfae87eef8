' Reloads a saved job bill into the form by its reference number, and filters the ledger lookup
' grid while an Add/Less ledger name is typed. DataReload reads the JobBillMain header for the
' current company and year, then the party's address from partymast, the item lines from
' JobBillDetail into DataGridView1 and the add/less lines from JobBillSub into DataGridView2. Both
' line queries match on the JobBillID and reference number taken from the header, so they run only
' after it has been read. The TextEdit24 handlers read the Add/Less value of DataGridView2's
' current row to decide the debit/credit side of the ledger search.
Imports System.Data.SqlClient
Imports System.Math
Imports System.Configuration
Imports easyaccount.EasyaccountDataSet
Partial Public Class JobBill
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the form only when a matching header exists; otherwise no control is changed, but
    ''' DataLoad is still reset and the date field still takes focus. PurchaseNo is matched against
    ''' JobBillRefNo, and the result is always Nothing.
    ''' </summary>
    Private Function DataReload(ByVal PurchaseNo As Int32)
        Dim connectionString As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using mainConnection As New SqlConnection(connectionString)
            mainConnection.Open()

            Dim salemastquery = "SELECT * FROM JobBillMain WHERE JobBillRefNo=@JobBillRefNo and CompID =@CompID and year=@Year"
            Dim mastercommand As New SqlCommand(salemastquery, mainConnection)
            mastercommand.Parameters.AddWithValue("@JobBillRefNo", PurchaseNo)
            mastercommand.Parameters.AddWithValue("@CompID", MyCompanyID)
            ' If substitutes an empty string when CurAcYear is Nothing, so the year filter always
            ' receives a string; the two line queries below do the same.
            mastercommand.Parameters.AddWithValue("@Year", If(CurAcYear, ""))
            Dim readermast As SqlDataReader = mastercommand.ExecuteReader
            If readermast.HasRows Then
                ' modkey and DataLoad are set only on a hit. DataLoad stays True for the whole
                ' fill and is set back to False after the connection block ends.
                modkey = 2
                readermast.Read()
                DataLoad = True
                With readermast
                    ' TransID, TransRefNumber and JobBillID are kept on the form; JobBillID is
                    ' needed below to select this bill's item lines and add/less lines.
                    TransID = !transid
                    TransRefNumber = !transrefno
                    JobBillID = !JobBillID

                    TextEdit26.Text = !JobBillRefNo

                    ' The header date is formatted to a string with CSDateFormat and converted
                    ' back to a date on assignment, so that format must parse as a date.
                    DateEdit1.DateTime = Format(!jobbillrefdate, CSDateFormat)
                    ' Must follow the date assignment because the monthly total is computed from
                    ' DateEdit1.DateTime.
                    LabelControl17.Text = Format(TotalPurchaseOfMonth(DateEdit1.DateTime), CSGenDecNos)
                    CustomerID = !CustomerID
                    LedgerID = !ledgerid

                    TextEdit2.Text = !CustomerName
                    ' The customer is locked on a reloaded bill; its address, discount type and
                    ' price group come from the party master rather than from the bill.
                    TextEdit2.Properties.ReadOnly = True

                    ' Looks up the party by CustomerID. If no row matches, the address fields,
                    ' DisType and PriceGrp keep whatever values they held before.
                    Dim ledandcreditcommand As New SqlCommand("SELECT street, area, place, pincode, pricegroup, distype FROM partymast WHERE partyid=@PartyID", mainConnection)
                    ledandcreditcommand.Parameters.AddWithValue("@PartyID", CustomerID)
                    Dim readerledandcredit As SqlDataReader = ledandcreditcommand.ExecuteReader(CommandBehavior.CloseConnection)
                    If readerledandcredit.HasRows Then
                        readerledandcredit.Read()
                        TextEdit3.Text = readerledandcredit!street
                        TextEdit4.Text = readerledandcredit!area
                        TextEdit5.Text = readerledandcredit!place
                        TextEdit6.Text = readerledandcredit!pincode

                        DisType = readerledandcredit!distype
                        PriceGrp = readerledandcredit!pricegroup
                    End If

                    LoadSelDCs()
                    ' The ledger balance is taken either at the bill date or at CSToDate. The loop
                    ' writes the label once per dictionary entry, so the last entry is the one
                    ' shown.
                    If ShowBalOnEntryDate = True Then
                        Dim CurLedBalDict As Dictionary(Of Decimal, String) = CurLedBalance(LedgerID, DateEdit1.DateTime, CurAcYear)
                        For Each kvp As KeyValuePair(Of Decimal, String) In CurLedBalDict
                            LabelControl16.Text = Format(kvp.Key, CSGenDecNos) & " " & kvp.Value
                        Next
                    Else
                        Dim CurLedBalDict As Dictionary(Of Decimal, String) = CurLedBalance(LedgerID, CSToDate, CurAcYear)
                        For Each kvp As KeyValuePair(Of Decimal, String) In CurLedBalDict
                            LabelControl16.Text = Format(kvp.Key, CSGenDecNos) & " " & kvp.Value
                        Next
                    End If

                    ' WagesLedgerID is filled from the jobworkledgerid column, next to the job
                    ' work ledger name shown in ComboBoxEdit8.
                    ComboBoxEdit8.Text = !jobworkledger
                    WagesLedgerID = !jobworkledgerid

                    ComboBoxEdit9.Text = !creditcash

                    ComboBoxEdit10.Text = !billtype
                    CheckedComboBoxEdit2.Text = !dcnos
                    ' The checked combo shows the DC numbers as text and keeps their ids in Tag.
                    CheckedComboBoxEdit2.Tag = !dcnosid

                    TextEdit13.Text = !dcdate
                    ' Both totals go through GetLabelAlign using each label's current position and
                    ' width.
                    Label2.Text = GetLabelAlign(Label2, Label2.Left, Label2.Width, !subtotal)
                    Label1.Text = GetLabelAlign(Label1, Label1.Left, Label1.Width, !billamount)

                    TextEdit17.Text = Format(!roff, CSGenDecNos)

                    TextEdit8.Text = !transportname
                    TextEdit9.Text = !vehicleno
                    TextEdit7.Text = !receiptno
                    ComboBoxEdit7.Text = !freight
                    TextEdit1.Text = !packingdetails

                    CashLedgerID = !cashledgerid
                    CashLedgerName = !cashledgername

                End With

                DataGridView1.Rows.Clear()
                ' The row index is an Integer, so it counts every row.
                Dim j As Integer = 0
                ' Item lines are read in slno order. JobBillRefNo is passed from TextEdit26, which
                ' was filled from this header's JobBillRefNo.
                Dim salesubquery = "SELECT * FROM JobBillDetail WHERE JobBillID=@JobBillID and JobBillRefNo=@JobBillRefNo and CompID =@CompID and year=@Year order by slno"
                Dim salesubcommand As New SqlCommand(salesubquery, mainConnection)
                salesubcommand.Parameters.AddWithValue("@JobBillID", JobBillID)
                salesubcommand.Parameters.AddWithValue("@JobBillRefNo", TextEdit26.Text)
                salesubcommand.Parameters.AddWithValue("@CompID", MyCompanyID)
                salesubcommand.Parameters.AddWithValue("@Year", If(CurAcYear, ""))
                Dim readersale As SqlDataReader = salesubcommand.ExecuteReader
                If readersale.HasRows Then
                    While readersale.Read
                        With DataGridView1
                            .Rows.Add()
                            ' The serial shown comes from the grid's RowCount right after Add, not
                            ' from the stored slno, so it follows the order in which lines are
                            ' reloaded.
                            .Item("slnocol", j).Value = .RowCount
                            .Item("itemcodecol", j).Value = readersale!itemcode
                            .Item("itemnamecol", j).Value = readersale!itemname
                            ' The quantity keeps the item's decimal places only when it is in the
                            ' main unit. For example, qty 12 with decplace 2 shows "12.00" in the
                            ' main unit but "12" in any other unit.
                            If readersale!qtyunit = readersale!mainunit Then
                                .Item("qtycol", j).Value = FormatNumber(readersale!qty, readersale!decplace)
                            Else
                                .Item("qtycol", j).Value = FormatNumber(readersale!qty, 0)
                            End If
                            .Item("qtyunitcol", j).Value = readersale!qtyunit
                            .Item("pricecol", j).Value = Format(readersale!price, CSGenDecNos)
                            .Item("priceunitcol", j).Value = readersale!priceunit
                            .Item("amountcol", j).Value = Format(readersale!amount, CSGenDecNos)
                            .Item("itemidcol", j).Value = readersale!itemid
                            .Item("mainunitcol", j).Value = readersale!mainunit
                            .Item("innerunitcol", j).Value = readersale!innerunit
                            .Item("unittypecol", j).Value = readersale!unittype
                            .Item("decplacecol", j).Value = readersale!decplace
                            .Item("unitnoscol", j).Value = readersale!unitnos
                            .Item("purpercol", j).Value = readersale!purper
                            .Item("vatpercol", j).Value = readersale!vatper
                            .Item("dutytypecol", j).Value = readersale!dutytype
                            .Item("descriptioncol", j).Value = readersale!description
                            .Item("isdescselectedcol", j).Value = readersale!isdescselected
                            .Item("godnamecol", j).Value = readersale!godname
                            .Item("godidcol", j).Value = readersale!godid
                            ' A second copy of the loaded item id, held apart from itemidcol.
                            .Item("olditemidcol", j).Value = readersale!itemid
                            j += 1
                        End With
                    End While
                    ' Clears the selection so no item line is current once loading ends.
                    DataGridView1.CurrentCell = Nothing
                End If

                ' j is reused as the row index for the second grid, so it must restart at 0.
                j = 0
                DataGridView2.Rows.Clear()
                Dim purchasedetailquery = "SELECT * FROM JobBillSub WHERE JobBillID=@JobBillID and JobBillRefNo=@JobBillRefNo and CompID =@CompID and year=@Year order by slno"
                Dim purchasedetailcommand As New SqlCommand(purchasedetailquery, mainConnection)
                purchasedetailcommand.Parameters.AddWithValue("@JobBillID", JobBillID)
                purchasedetailcommand.Parameters.AddWithValue("@JobBillRefNo", TextEdit26.Text)
                purchasedetailcommand.Parameters.AddWithValue("@CompID", MyCompanyID)
                purchasedetailcommand.Parameters.AddWithValue("@Year", If(CurAcYear, ""))
                Dim purchasedetailreader As SqlDataReader = purchasedetailcommand.ExecuteReader
                If purchasedetailreader.HasRows Then
                    While purchasedetailreader.Read
                        With DataGridView2
                            .Rows.Add()
                            .Item("addlesscol", j).Value = purchasedetailreader!addless
                            .Item("detailscol", j).Value = purchasedetailreader!ledgername
                            .Item("amountcol1", j).Value = Format(purchasedetailreader!amount, CSGenDecNos)
                            .Item("ledgeridcol1", j).Value = purchasedetailreader!ledgerid
                            .Item("taxtypecol", j).Value = purchasedetailreader!taxtype
                            .Item("taxpercol", j).Value = purchasedetailreader!taxper
                            ' Each new add/less row's amount cell becomes current in turn; the
                            ' selection is cleared again once all rows are in.
                            DataGridView2.CurrentCell = .Item("amountcol1", j)
                            j += 1
                        End With
                    End While
                    DataGridView2.CurrentCell = Nothing
                End If

                ' Realigns the subtotal label at the fixed position 852 with width 36, using the
                ' text already set from the header.
                Label2.Text = GetLabelAlign(Label2, 852, 36, Label2.Text)

                ' The timer and status label are turned off only when a bill was found and loaded.
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
            End If

        End Using
        DataLoad = False
        DateEdit1.Focus()
        Return Nothing
    End Function

    ''' <summary>
    ''' On focus, shows the ledger lookup grid and fills it. An "Add" row searches debit ledgers
    ''' with debitCredit "Credit", and a "Less" row searches credit ledgers with "Debit". Any other
    ''' value leaves both flags False and debitCredit empty. DataGridView2 must have a current row
    ''' when this runs.
    ''' </summary>
    Private Sub TextEdit24_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit24.GotFocus
        LedMastQueryDataGridView.Visible = True
        Dim searchIsCredit As Boolean = False
        Dim searchIsDebit As Boolean = False
        Dim debitCredit As String = ""
        If DataGridView2.Item(0, DataGridView2.CurrentRow.Index).Value = "Add" Then
            searchIsCredit = False
            searchIsDebit = True
            debitCredit = "Credit"
        ElseIf DataGridView2.Item(0, DataGridView2.CurrentRow.Index).Value = "Less" Then
            searchIsCredit = True
            searchIsDebit = False
            debitCredit = "Debit"
        End If
        ' Blank or all-space text loads the ledger list without a name filter; otherwise the Like
        ' variants below filter by TextEdit24.Text.
        If Trim(TextEdit24.Text) = "" Then
            Try
                Dim subgrpChk As Boolean = False
                Dim grpChk As Boolean = False
                ' The list is filled only when a Job Work Inward query exists for the selected
                ' ComboBoxEdit11 value. If neither the subgroup check nor the group check passes,
                ' no fill runs and the grid keeps its earlier rows.
                If isInQueryFound("Job Work Inward", ComboBoxEdit11.Text) Then
                    subgrpChk = getInTaxSubGrpQuery(debitCredit, "Job Work Inward", ComboBoxEdit11.Text)
                    grpChk = getInTaxGrpQuery(debitCredit, "Job Work Inward", ComboBoxEdit11.Text)

                    ' The fill method is chosen from the two checks: both passing uses the
                    ' group-and-subgroup query, and only one passing uses the query for that one.
                    If subgrpChk And grpChk Then
                        TALedMastQuery.InTaxGrpSubGrp(EasyaccountDataSet.LedMastQuery, MyCompanyID, CurAcYear, True, searchIsCredit, ComboBoxEdit11.Text, "Job Work Inward", searchIsDebit)
                    ElseIf subgrpChk And Not grpChk Then
                        TALedMastQuery.InTaxSubGrp(EasyaccountDataSet.LedMastQuery, MyCompanyID, CurAcYear, True, searchIsCredit, ComboBoxEdit11.Text, "Job Work Inward", searchIsDebit)
                    ElseIf (Not subgrpChk) And grpChk Then
                        TALedMastQuery.InTaxGrp(EasyaccountDataSet.LedMastQuery, MyCompanyID, CurAcYear, True, searchIsCredit, ComboBoxEdit11.Text, "Job Work Inward", searchIsDebit)
                    End If
                End If
            Catch ex As Exception
                ' Any failure while checking or filling is shown to the user, and the handler ends
                ' without further action.
                MessageBox.Show(ex.Message)
            End Try
            Exit Sub
        End If
        Try
            Dim subgrpChk As Boolean = False
            Dim grpChk As Boolean = False

            If isInQueryFound("Job Work Inward", ComboBoxEdit11.Text) Then
                subgrpChk = getInTaxSubGrpQuery(debitCredit, "Job Work Inward", ComboBoxEdit11.Text)
                grpChk = getInTaxGrpQuery(debitCredit, "Job Work Inward", ComboBoxEdit11.Text)

                If subgrpChk And grpChk Then
                    Me.TALedMastQuery.InTaxGrpSubGrpLike(Me.EasyaccountDataSet.LedMastQuery, MyCompanyID, CurAcYear, TextEdit24.Text, True, searchIsCredit, ComboBoxEdit11.Text, "Job Work Inward", searchIsDebit)
                ElseIf subgrpChk And Not grpChk Then
                    Me.TALedMastQuery.InTaxSubGrpLike(Me.EasyaccountDataSet.LedMastQuery, MyCompanyID, CurAcYear, TextEdit24.Text, True, searchIsCredit, ComboBoxEdit11.Text, "Job Work Inward", searchIsDebit)
                ElseIf (Not subgrpChk) And grpChk Then
                    Me.TALedMastQuery.InTaxGrpLike(Me.EasyaccountDataSet.LedMastQuery, MyCompanyID, CurAcYear, TextEdit24.Text, True, searchIsCredit, ComboBoxEdit11.Text, "Job Work Inward", searchIsDebit)
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub TextEdit24_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit24.KeyPress
        ' Replaces each typed character with TCase's result for that character and the text
        ' already entered.
        e.KeyChar = TCase(e.KeyChar, TextEdit24.Text)
    End Sub


    ''' <summary>
    ''' Repeats the GotFocus search on every text change, so the lookup grid follows the text as it
    ''' is typed. It has the same dependence on DataGridView2's current row and the same rule of no
    ''' fill when neither check passes.
    ''' </summary>
    Private Sub TextEdit24_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit24.TextChanged

        LedMastQueryDataGridView.Visible = True
        Dim searchIsCredit As Boolean = False
        Dim searchIsDebit As Boolean = False
        Dim debitCredit As String = ""
        If DataGridView2.Item(0, DataGridView2.CurrentRow.Index).Value = "Add" Then
            searchIsCredit = False
            searchIsDebit = True
            debitCredit = "Credit"
        ElseIf DataGridView2.Item(0, DataGridView2.CurrentRow.Index).Value = "Less" Then
            searchIsCredit = True
            searchIsDebit = False
            debitCredit = "Debit"
        End If
        ' Clearing the box back to blank switches to the unfiltered ledger list instead of a Like
        ' search on an empty pattern.
        If Trim(TextEdit24.Text) = "" Then
            Try
                Dim subgrpChk As Boolean = False
                Dim grpChk As Boolean = False
                If isInQueryFound("Job Work Inward", ComboBoxEdit11.Text) Then
                    subgrpChk = getInTaxSubGrpQuery(debitCredit, "Job Work Inward", ComboBoxEdit11.Text)
                    grpChk = getInTaxGrpQuery(debitCredit, "Job Work Inward", ComboBoxEdit11.Text)

                    If subgrpChk And grpChk Then
                        TALedMastQuery.InTaxGrpSubGrp(EasyaccountDataSet.LedMastQuery, MyCompanyID, CurAcYear, True, searchIsCredit, ComboBoxEdit11.Text, "Job Work Inward", searchIsDebit)
                    ElseIf subgrpChk And Not grpChk Then
                        TALedMastQuery.InTaxSubGrp(EasyaccountDataSet.LedMastQuery, MyCompanyID, CurAcYear, True, searchIsCredit, ComboBoxEdit11.Text, "Job Work Inward", searchIsDebit)
                    ElseIf (Not subgrpChk) And grpChk Then
                        TALedMastQuery.InTaxGrp(EasyaccountDataSet.LedMastQuery, MyCompanyID, CurAcYear, True, searchIsCredit, ComboBoxEdit11.Text, "Job Work Inward", searchIsDebit)
                    End If
                End If
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
            Exit Sub
        End If
        Try
            Dim subgrpChk As Boolean = False
            Dim grpChk As Boolean = False

            ' The same query-existence, subgroup and group checks as the blank case choose which
            ' Like fill runs with the typed text.
            If isInQueryFound("Job Work Inward", ComboBoxEdit11.Text) Then
                subgrpChk = getInTaxSubGrpQuery(debitCredit, "Job Work Inward", ComboBoxEdit11.Text)
                grpChk = getInTaxGrpQuery(debitCredit, "Job Work Inward", ComboBoxEdit11.Text)

                If subgrpChk And grpChk Then
                    Me.TALedMastQuery.InTaxGrpSubGrpLike(Me.EasyaccountDataSet.LedMastQuery, MyCompanyID, CurAcYear, TextEdit24.Text, True, searchIsCredit, ComboBoxEdit11.Text, "Job Work Inward", searchIsDebit)
                ElseIf subgrpChk And Not grpChk Then
                    Me.TALedMastQuery.InTaxSubGrpLike(Me.EasyaccountDataSet.LedMastQuery, MyCompanyID, CurAcYear, TextEdit24.Text, True, searchIsCredit, ComboBoxEdit11.Text, "Job Work Inward", searchIsDebit)
                ElseIf (Not subgrpChk) And grpChk Then
                    Me.TALedMastQuery.InTaxGrpLike(Me.EasyaccountDataSet.LedMastQuery, MyCompanyID, CurAcYear, TextEdit24.Text, True, searchIsCredit, ComboBoxEdit11.Text, "Job Work Inward", searchIsDebit)
                End If
            End If
        Catch ex As Exception
            ' Errors are reported in a message box and typing continues; the grid keeps the rows
            ' from the last fill that succeeded.
            MessageBox.Show(ex.Message)
        End Try
    End Sub


End Class
