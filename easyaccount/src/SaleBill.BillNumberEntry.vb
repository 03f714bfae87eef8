' Loads an existing sales bill for editing when a bill number is entered, and fills the ledger
' list when the sales-ledger box gets focus. On Enter or Tab the number is checked, then the bill
' header is looked up by number, voucher name, company and year. A match fills the header
' controls, the customer address and the ledger balance. It then fills the item grid from
' Salesbilldetail, the add/less grid from Salesbillsub and the in/out times from Salesbillextra.
' The found header sets form-level fields (TransID, SalesBillID, CustomerID, LedgerID and others)
' that the later queries and other handlers read. DGVLoad and DataLoadDGV2 stay raised while the
' grids are being filled.
Imports EasyAccount.CompSetModule
Imports EasyAccount.GeneralSetting
Imports easyaccount.OrderInvoice
Imports easyaccount.CurBalance
Imports DevExpress.XtraEditors.Controls
Imports System.Data.SqlClient
Imports System.Configuration
Imports EasyAccount.GeneralSaleSettings


Partial Public Class SaleBill
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs the whole load when the user leaves the bill-number box with Enter or Tab. Other keys
    ''' do nothing, so typing digits never starts a query.
    ''' </summary>
    Private Sub TextEdit26_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit26.KeyDown
        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.Tab Then
            ' A blank or whitespace-only entry is rejected before any database work. The message
            ' goes to both the status label and a message box, and focus returns to the box.
            If Trim(TextEdit26.Text) = "" Then
                ToolStripStatusLabel1.Text = "Please Type SALES BILL NUMBER..!!"
                Timer1.Enabled = True
                MsgBox("Please Type SALES BILL NUMBER..!!", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "BILL NUMBER..!?")
                TextEdit26.Focus()
                Exit Sub
            End If
            ' Val reads only the leading number, so "abc" gives 0 and is rejected, while "12x"
            ' gives 12 and is accepted as bill 12. Zero and negative numbers are rejected the same
            ' way as a blank entry.
            If Val(TextEdit26.Text) <= 0 Then
                ToolStripStatusLabel1.Text = "Please Type SALES BILL NUMBER..!!"
                Timer1.Enabled = True
                MsgBox("Please Type SALES BILL NUMBER..!!", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "BILL NUMBER..!?")
                TextEdit26.Focus()
                Exit Sub
            End If


            ' The connection comes from the MyConnectionString app setting and is opened once. It
            ' is reused for every query below and disposed by the Using block when the handler
            ' ends.
            Dim constr As String = ConfigurationManager.AppSettings("MyConnectionString")
            Using ocon As New SqlConnection(constr)
                ocon.Open()
                'selecting the bill ref number from the table
                Dim selectStr As String = ""
                ' When SeparateCashBillNo is True, only rows whose creditcash is 'Credit Bill'
                ' match. A cash bill carrying the same number is then not found here.
                If SeparateCashBillNo = False Then
                    ' Only the voucher name is passed as a parameter. The bill number goes through
                    ' Val, so it is always numeric text, and company and year are joined in from
                    ' MyCompanyID and CurAcYear.
                    selectStr = "SELECT * FROM Salesbillmain WHERE isotherbill='False' and salesvname=@salesvname" & " and Salesbillrefno=" & Val(TextEdit26.Text) & " and CompID =" & MyCompanyID & " and year='" & CurAcYear & "'"
                Else
                    selectStr = "SELECT * FROM Salesbillmain WHERE creditcash='" & "Credit Bill" & "' and isotherbill='False' and salesvname=@salesvname" & " and Salesbillrefno=" & Val(TextEdit26.Text) & " and CompID =" & MyCompanyID & " and year='" & CurAcYear & "'"
                End If

                Dim ocmd As New SqlCommand(selectStr, ocon)
                ' The voucher series is taken from ComboBoxEdit11 as it stands now. After a match
                ' it is overwritten with the stored voucher name.
                ocmd.Parameters.AddWithValue("@salesvname", ComboBoxEdit11.Text)
                Dim odr As SqlDataReader
                odr = ocmd.ExecuteReader
                ' Only the first matching row is read. Any further rows with the same number,
                ' voucher, company and year are ignored.
                If odr.HasRows = True Then
                    odr.Read()
                    DateEdit1.Focus()
                    ' DGVLoad is raised here and lowered only after the item, sub and extra rows
                    ' are all in place. Code that checks it can tell a load apart from user edits.
                    DGVLoad = True
                    With odr
                        TransID = odr.Item("transid")
                        ExTransRefNumber = odr.Item("transrefno")
                        ExRefNo = odr.Item("salesbillrefno")

                        ' Once a bill is found, the number box is locked. The detail, sub and
                        ' extra queries below reuse Val(TextEdit26.Text), so it must keep matching
                        ' the header just read.
                        TextEdit26.Enabled = False
                        SalesBillID = odr.Item("Salesbillid")
                        ' LoadSelDCs is called only after SalesBillID has been set from the row,
                        ' and before the date and customer fields are filled.
                        LoadSelDCs()

                        DateEdit1.DateTime = odr.Item("Salesdate")

                        ' Shows the month's sales total for the bill's date, so it must run after
                        ' DateEdit1 has been set from the row.
                        LabelControl25.Text = Format(TotalSalesOfMonth(DateEdit1.DateTime), CSGenDecNos)

                        CustomerID = odr.Item("CustomerID")

                        'Loading the current Customer details part of Partymaster from ID to display immediately for ex: After edit
                        Dim customercmd As SqlClient.SqlCommand
                        ' The address is read from the party master by CustomerID. If no party row
                        ' exists, the address stored on the bill itself is used instead. DisType
                        ' and PriceGrp are set only when the party is found; otherwise they keep
                        ' whatever value they held before.
                        Dim PartyMstUpdateStr As String = "SELECT street, area, place, pincode, pricegroup, distype FROM partymast WHERE partyid=" & CustomerID
                        customercmd = New SqlClient.SqlCommand(PartyMstUpdateStr, ocon)
                        Dim PartyReader As SqlClient.SqlDataReader = customercmd.ExecuteReader(CommandBehavior.CloseConnection)
                        If PartyReader.HasRows Then
                            PartyReader.Read()
                            TextEdit3.Text = PartyReader("street")
                            TextEdit4.Text = PartyReader("area")
                            TextEdit5.Text = PartyReader("place")
                            TextEdit6.Text = PartyReader("pincode")

                            DisType = PartyReader("distype")
                            PriceGrp = PartyReader("pricegroup")
                        Else
                            TextEdit3.Text = odr.Item("street")
                            TextEdit4.Text = odr.Item("area")
                            TextEdit5.Text = odr.Item("place")
                            TextEdit6.Text = odr.Item("pincode")

                        End If

                        '
                        'Loading the CustomerName TextBox value and Ledger ID value according to the entries of CreditBill and CashBill
                        '
                        If odr.Item("creditcash") = "Cash Bill" Then
                            'The value in both is same, but for further refernce separated into two and stored
                            CashLedgerId = odr.Item("cashledgerid")
                            ' In a cash bill, the cash ledger serves as LedgerID as well, and
                            ' TextEdit2 is not written. The customer name box therefore keeps its
                            ' previous text.
                            CashLedgerName = odr.Item("cashledgername")
                            LedgerID = odr.Item("cashledgerid")
                            ' ShowBalOnEntryDate chooses the date for the balance: the bill's date
                            ' or CSToDate. The label shows each dictionary key, formatted with
                            ' CSGenDecNos and followed by its text value. If the dictionary is
                            ' empty the label is left unchanged; if it holds several entries, only
                            ' the last one remains.
                            If ShowBalOnEntryDate Then
                                Dim CurBal As Dictionary(Of Decimal, String) = CurLedBalance(CashLedgerId, DateEdit1.DateTime, CurAcYear)

                                For Each item As KeyValuePair(Of Decimal, String) In CurBal
                                    LabelControl24.Text = Strings.Format(item.Key, CSGenDecNos) & " " & item.Value
                                Next
                            Else
                                Dim CurBal As Dictionary(Of Decimal, String) = CurLedBalance(CashLedgerId, CSToDate, CurAcYear)

                                For Each item As KeyValuePair(Of Decimal, String) In CurBal
                                    LabelControl24.Text = Strings.Format(item.Key, CSGenDecNos) & " " & item.Value
                                Next
                            End If


                        Else
                            ' In a credit bill, the customer name and ledger come from the bill's
                            ' own customername and ledgerid columns.
                            TextEdit2.Text = odr.Item("Customername")
                            LedgerID = odr.Item("ledgerid")

                            If ShowBalOnEntryDate Then
                                Dim CurBal As Dictionary(Of Decimal, String) = CurLedBalance(LedgerID, DateEdit1.DateTime, CurAcYear)

                                For Each item As KeyValuePair(Of Decimal, String) In CurBal
                                    LabelControl24.Text = Strings.Format(item.Key, CSGenDecNos) & " " & item.Value
                                Next
                            Else
                                Dim CurBal As Dictionary(Of Decimal, String) = CurLedBalance(LedgerID, CSToDate, CurAcYear)

                                For Each item As KeyValuePair(Of Decimal, String) In CurBal
                                    LabelControl24.Text = Strings.Format(item.Key, CSGenDecNos) & " " & item.Value
                                Next
                            End If

                        End If


                        ComboBoxEdit8.Text = odr.Item("Salesledger")
                        SalesLedgerID = odr.Item("Salesledgerid")

                        ' Stored values replace the voucher, cash/credit and bill-type selections.
                        ' This also means the ComboBoxEdit11 text used as the query parameter now
                        ' matches the row.
                        ComboBoxEdit11.Text = odr.Item("Salesvname")
                        ComboBoxEdit9.Text = odr.Item("creditcash")
                        ComboBoxEdit10.Text = odr.Item("billtype")


                        ComboBoxEdit19.Text = odr.Item("pricelistno")

                        ' The checked combos show the PO and DC numbers as text. Their matching
                        ' IDs are kept in Tag.
                        CheckedComboBoxEdit1.Text = odr.Item("ponos")
                        CheckedComboBoxEdit1.Tag = odr.Item("ponosid")
                        TextEdit11.Text = odr.Item("podate")

                        CheckedComboBoxEdit2.Text = odr.Item("dcnos")
                        CheckedComboBoxEdit2.Tag = odr.Item("dcnosid")
                        TextEdit13.Text = odr.Item("dcdate")

                        ' Subtotal and bill amount go through GetLabelAlign with each label's
                        ' current position and width. Label2 is aligned again at the end with
                        ' fixed values.
                        Label2.Text = GetLabelAlign(Label2, Label2.Left, Label2.Width, odr.Item("subtotal"))
                        Label1.Text = GetLabelAlign(Label1, Label1.Left, Label1.Width, odr.Item("billamount"))

                        TextEdit17.Text = Format(odr.Item("roff"), CSGenDecNos)

                        TextEdit8.Text = odr.Item("transportname")
                        TextEdit9.Text = odr.Item("vehicleno")
                        TextEdit7.Text = odr.Item("receiptno")
                        ComboBoxEdit7.Text = odr.Item("freight")
                        TextEdit1.Text = odr.Item("packingdetails")
                        ' IsPaid records whether payment was received on this bill, for use
                        ' outside this handler.
                        IsPaid = odr.Item("ispaymentrecd")

                        ComboBoxEdit12.Text = odr.Item("agent")
                        AgentLedgerID = odr.Item("agentid")
                        TextEdit15.Text = Format(odr.Item("agentper"), CSGenDecNos)
                        TextEdit16.Text = Format(odr.Item("agentamt"), CSGenDecNos)

                        AgentComLedgerID = odr.Item("agentcomledgerid")
                        ComboBoxEdit17.Text = odr.Item("agentcomledger")
                        BankID = odr.Item("bankid")
                        ComboBoxEdit18.Text = odr.Item("bankname")

                        'transaction id for the JOurnal Voucher which is made by this DC
                        ExJournalNumber = odr.Item("journalno")

                        'Partner Company
                        If Not IsDBNull(odr.Item("pcompname")) Then
                            ' Only the partner-company columns are checked for DBNull and turned
                            ' into empty text. The other columns are assigned directly.
                            ComboBoxEdit13.Text = odr.Item("pcompname")
                        Else
                            ComboBoxEdit13.Text = ""
                        End If

                        If Not IsDBNull(odr.Item("pstreet")) Then
                            ComboBoxEdit14.Text = odr.Item("pstreet")
                        Else
                            ComboBoxEdit14.Text = ""
                        End If

                        If Not IsDBNull(odr.Item("parea")) Then
                            ComboBoxEdit15.Text = odr.Item("parea")
                        Else
                            ComboBoxEdit15.Text = ""
                        End If

                        If Not IsDBNull(odr.Item("pplace")) Then
                            ComboBoxEdit16.Text = odr.Item("pplace")
                        Else
                            ComboBoxEdit16.Text = ""
                        End If


                        TextEdit10.Text = odr.Item("manpo")
                        TextEdit27.Text = odr.Item("mandc")

                        ' The manual PO/DC panel is shown for Direct Bill. It is never hidden
                        ' here, so for other bill types it keeps its earlier visibility.
                        If ComboBoxEdit10.Text = "Direct Bill" Then
                            PanelManPODC.Visible = True
                        End If

                        TextEdit28.Text = odr.Item("remarks")

                        ' iscancelled is compared as the text "True". Timer3 runs only while a
                        ' cancelled bill is loaded and is stopped for any other bill.
                        If odr.Item("iscancelled") = "True" Then
                            Timer3.Enabled = True
                        Else
                            Timer3.Enabled = False
                        End If


                        ' The due date is formatted with CSDateFormat and the resulting text is
                        ' assigned back to a DateTime property.
                        DateEdit6.DateTime = Format(odr.Item("duedate"), CSDateFormat)
                        TextEdit12.Text = odr.Item("destination")
                        TextEdit31.Text = odr.Item("lrdate")
                        ' Charge is shown with 2 decimals and weight with 3, fixed rather than
                        ' taken from CSGenDecNos.
                        TextEdit32.Text = FormatNumber(odr.Item("charge"), 2)
                        TextEdit33.Text = FormatNumber(odr.Item("weight"), 3)


                    End With

                    '''''''''''''''''''''''''''''''''''''''''''''''''
                    '    The code for getting detail datas
                    '''''''''''''''''''''''''''''''''''''''''''''''''
                    DataGridView1.Rows.Clear()
                    ' The grid's column types are set up after the rows are cleared and before any
                    ' rows are added.
                    Call LoadSalesGridColsType()

                    Dim i As Integer = 0
                    ' Detail rows are matched by SalesBillID as well as by number, company and
                    ' year. They are sorted by slno, so grid order follows the stored order.
                    Dim selectStrD As String = "SELECT * FROM Salesbilldetail WHERE Salesbillid=" & SalesBillID & " and Salesbillrefno=" & Val(TextEdit26.Text) & " and CompID =" & MyCompanyID & " and year='" & CurAcYear & "' order by slno"
                    Dim odcmd As New SqlCommand(selectStrD, ocon)
                    Dim Rodr As SqlDataReader = odcmd.ExecuteReader()
                    If Rodr.HasRows = True Then

                        Do While Rodr.Read()
                            With DataGridView1
                                .Rows.Add()

                                ' The serial number is the grid's RowCount right after Rows.Add.
                                ' Rows are therefore numbered by position, not copied from the
                                ' stored slno.
                                .Item("slnocol", i).Value = .RowCount
                                .Item("itemcodecol", i).Value = Rodr.Item("itemcode")
                                .Item("itemnamecol", i).Value = Rodr.Item("itemname")
                                ' Quantities in the main unit use the item's decplace. Any other
                                ' unit is shown with no decimals. For example, qty 12 with
                                ' decplace 2 shows "12.00" in the main unit and "12" in another
                                ' unit.
                                If Rodr.Item("qtyunit") = Rodr.Item("mainunit") Then
                                    .Item("qtycol", i).Value = FormatNumber(Rodr.Item("qty"), Rodr.Item("decplace"))
                                Else
                                    .Item("qtycol", i).Value = FormatNumber(Rodr.Item("qty"), 0)
                                End If

                                .Item("qtyunitcol", i).Value = Rodr.Item("qtyunit")

                                ' The free quantity follows the same unit rule as qty.
                                If Rodr.Item("qtyunit") = Rodr.Item("mainunit") Then
                                    .Item("freecol", i).Value = FormatNumber(Rodr.Item("free"), Rodr.Item("decplace"))
                                Else
                                    .Item("freecol", i).Value = FormatNumber(Rodr.Item("free"), 0)
                                End If

                                .Item("pricecol", i).Value = Format(Rodr.Item("price"), CSGenDecNos)
                                .Item("priceunitcol", i).Value = Rodr.Item("priceunit")
                                .Item("discol", i).Value = Format(Rodr.Item("dis"), CSGenDecNos)
                                .Item("schemediscol", i).Value = Format(Rodr.Item("sdis"), CSGenDecNos)
                                .Item("amountcol", i).Value = Format(Rodr.Item("amount"), CSGenDecNos)
                                .Item("itemidcol", i).Value = Rodr.Item("itemid")
                                .Item("mainunitcol", i).Value = Rodr.Item("mainunit")
                                .Item("innerunitcol", i).Value = Rodr.Item("innerunit")
                                .Item("unittypecol", i).Value = Rodr.Item("unittype")
                                .Item("decplacecol", i).Value = Rodr.Item("decplace")
                                .Item("unitnoscol", i).Value = Rodr.Item("unitnos")
                                .Item("Salespercol", i).Value = Rodr.Item("Salesper")
                                .Item("vatpercol", i).Value = Rodr.Item("vatper")
                                .Item("dutytypecol", i).Value = Rodr.Item("dutytype")
                                .Item("descriptioncol", i).Value = Rodr.Item("description")
                                .Item("purpricecol", i).Value = Rodr.Item("purprice")
                                .Item("salesordidcol", i).Value = Rodr.Item("salesordid")
                                .Item("godnamecol", i).Value = Rodr.Item("godname")
                                .Item("godidcol", i).Value = Rodr.Item("godid")
                                ' The same itemid is written into a second column. This gives a
                                ' loaded value kept apart from itemidcol.
                                .Item("olditemidcol", i).Value = Rodr.Item("itemid")
                                .Item("subunitcol", i).Value = Rodr.Item("subunit")
                                ' i tracks the index of the row just added. It matches because the
                                ' grid was cleared before the loop.
                                i = i + 1
                            End With

                        Loop
                        DataGridView1.CurrentCell = Nothing   'Deselects the row, so the focus is not seen
                    End If

                    '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
                    ''''''''LOADING THE SUB DATA PORTION OF SALES BILL
                    '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
                    i = 0
                    ' DataLoadDGV2 stays raised while the add/less grid is filled and is lowered
                    ' after it, even when no rows are found.
                    DataLoadDGV2 = True
                    DataGridView2.Rows.Clear()
                    Dim SubStrD As String = "SELECT * FROM Salesbillsub WHERE Salesbillid=" & SalesBillID & " and Salesbillrefno=" & Val(TextEdit26.Text) & " and CompID =" & MyCompanyID & " and year='" & CurAcYear & "' order by slno"
                    Dim odsubcmd As New SqlCommand(SubStrD, ocon)
                    Dim Rodrsub As SqlDataReader = odsubcmd.ExecuteReader()
                    If Rodrsub.HasRows = True Then
                        Do While Rodrsub.Read()
                            With DataGridView2
                                .Rows.Add()
                                .Item("addlesscol", i).Value = Rodrsub.Item("addless")
                                .Item("detailscol", i).Value = Rodrsub.Item("ledgername")
                                ' The cell's display format is set from CurBalance.GridMask(2)
                                ' before its value is written.
                                .Item("amountcol1", i).Style.Format = CurBalance.GridMask(2)
                                .Item("amountcol1", i).Value = Format(Rodrsub.Item("amount"), CSGenDecNos)
                                .Item("ledgeridcol1", i).Value = Rodrsub.Item("ledgerid")
                                .Item("taxtypecol", i).Value = Rodrsub.Item("taxtype")
                                .Item("taxpercol", i).Value = Rodrsub.Item("taxper")

                                ' The current cell is moved to each new row's amount cell in turn.
                                ' After the loop it is cleared so no cell appears selected.
                                DataGridView2.CurrentCell = .Item("amountcol1", i)
                                i = i + 1
                            End With
                        Loop
                        DataGridView2.CurrentCell = Nothing
                    End If
                    DataLoadDGV2 = False


                    '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
                    ' LOADING THE EXTRA DETAILS OF SALES BILL
                    '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
                    Dim SaleExtraStr As String = "SELECT * FROM Salesbillextra WHERE Salesbillid=" & SalesBillID & " and Salesbillrefno=" & Val(TextEdit26.Text) & " and CompID =" & MyCompanyID & " and year='" & CurAcYear & "'"
                    Dim oexcmd As New SqlCommand(SaleExtraStr, ocon)
                    Dim rodex As SqlDataReader = oexcmd.ExecuteReader()
                    If rodex.HasRows = True Then
                        Do While rodex.Read()
                            ' Only the in and out times come from the extra table. If several rows
                            ' match, the last row read wins.
                            DateEdit2.DateTime = rodex.Item("intime")
                            DateEdit3.DateTime = rodex.Item("outtime")
                        Loop
                        DataGridView2.CurrentCell = Nothing
                    End If

                    ' Label2 is aligned again with a fixed left of 852 and width of 36, using the
                    ' subtotal text already placed in it.
                    Label2.Text = GetLabelAlign(Label2, 852, 36, Label2.Text)

                    ' Clearing DGVLoad here ends the load. Focus then goes to the date, and Timer1
                    ' and the status label are reset from any earlier warning.
                    DGVLoad = False
                    DateEdit1.Focus()
                    Timer1.Enabled = False
                    ToolStripStatusLabel1.Visible = False


                Else
                    ' When no bill matches, only focus, Timer1 and the status label are reset. All
                    ' form fields keep their values and the number box stays enabled for another
                    ' number.
                    DateEdit1.Focus()
                    Timer1.Enabled = False
                    ToolStripStatusLabel1.Visible = False
                End If
            End Using
        End If
    End Sub
    ''' <summary>
    ''' Each time the sales-ledger box gets focus, the ledger list is reloaded. For a bill not yet
    ''' loaded, the first entry is selected, and then the dropdown opens.
    ''' </summary>
    Private Sub ComboBoxEdit8_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit8.GotFocus
        LoadLedgers()
        ' SalesBillID = Nothing holds while no bill has been loaded. If SalesBillID is numeric, a
        ' zero value also matches. A loaded bill keeps the ledger read from the row.
        If SalesBillID = Nothing Then
            ComboBoxEdit8.SelectedIndex = 0
        End If
        ComboBoxEdit8.ShowPopup()
    End Sub

End Class
