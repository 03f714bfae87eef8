' Reloads a saved rental bill into the form for viewing or editing, and fills a ledger lookup list
' for the add/less rows. DataReload opens one connection and reads three tables in turn: the
' RentalMain header fills the form's fields, then RentalDetail fills the item grid DataGridView1,
' then RentalSub fills the add/less grid DataGridView2. The two child queries are keyed by the
' RentalBillID and bill reference number that the header read stores in RentalBillID and
' TextEdit26, so the header must be read first. The flags DGVLoad and DataLoadDGV2 are raised
' while the grids are filled. The TextEdit24 handlers fill the LedMastQuery table for the current
' DataGridView2 row.
Partial Public Class Rental
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' These four fields are set only from the header row in DataReload; IsPaid comes from the
    ''' ispaymentrecd column.
    ''' </summary>
    Private IsPaid As Boolean
    Private RentalLedgerID As Integer
    Private TransID As Integer
    Private TransRefNumber As Integer

    ''' <summary>
    ''' WithEvents lets Handles clauses on this class attach to these controls; DateEdit7 and
    ''' DateEdit8 receive the rental from and to dates.
    ''' </summary>
    Friend WithEvents DataGridView2 As System.Windows.Forms.DataGridView
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TextEdit17 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents DateEdit7 As DevExpress.XtraEditors.DateEdit
    Friend WithEvents DateEdit8 As DevExpress.XtraEditors.DateEdit
    Friend WithEvents ListBoxControl1 As DevExpress.XtraEditors.ListBoxControl

    ''' <summary>
    ''' Finds the header row by SalesNo, the vendor name VName, the company and the current
    ''' accounting year. CallFrom chooses which column SalesNo is matched against: 0 for
    ''' RentalBillRefNo, 1 for RentalBillID, 2 for transrefno. Any other value leaves QueryString
    ''' empty. Only the first matching row is read. If no row matches, no control is changed, but
    ''' DateEdit1 still gets focus at the end.
    ''' </summary>
    Private Function DataReload(ByVal SalesNo As Integer, ByVal CallFrom As Byte, ByVal VName As String)
        Dim ConString As String = Configuration.ConfigurationManager.AppSettings("MyConnectionString")

        Using MyConnection As New SqlClient.SqlConnection(ConString)
            MyConnection.Open()
            Dim QueryString As String = ""
            If CallFrom = 0 Then
                QueryString = "SELECT * FROM RentalMain WHERE RentalVName=@VName and RentalBillRefNo=@SalesNo and CompID =@CompID and year=@Year"
            ElseIf CallFrom = 1 Then
                QueryString = "SELECT * FROM RentalMain WHERE RentalVName=@VName and RentalBillID=@SalesNo and CompID =@CompID and year=@Year"
            ElseIf CallFrom = 2 Then
                QueryString = "SELECT * FROM RentalMain WHERE RentalVName=@VName and transrefno=@SalesNo and CompID =@CompID and year=@Year"
            End If
            Dim SelectCommand As New SqlClient.SqlCommand(QueryString, MyConnection)
            ' Null VName and CurAcYear are sent as empty strings, so they match only rows that
            ' store an empty value.
            SelectCommand.Parameters.AddWithValue("@VName", If(VName, ""))
            SelectCommand.Parameters.AddWithValue("@SalesNo", SalesNo)
            SelectCommand.Parameters.AddWithValue("@CompID", GeneralSetting.MyCompanyID)
            SelectCommand.Parameters.AddWithValue("@Year", If(CurAcYear, ""))
            Dim DR As SqlClient.SqlDataReader = SelectCommand.ExecuteReader
            If DR.HasRows = True Then
                DR.Read()
                ' DGVLoad stays True until the end of this branch, where it is set back to False.
                ' It is not touched when no header row is found.
                DGVLoad = True
                With DR
                    TransID = .Item("transid")
                    TransRefNumber = .Item("transrefno")
                    RentalBillID = .Item("RentalBillID")
                    TextEdit26.Text = .Item("RentalBillRefNo")
                    DateEdit1.DateTime = .Item("Rentaldate")
                    ' Shows the rental total for the month of the bill date just loaded. It must
                    ' come after DateEdit1 is set.
                    LabelControl25.Text = Format(CurBalance.TotalRentalOfMonth(DateEdit1.DateTime), CSGenDecNos)

                    TextEdit2.Text = .Item("Customername")
                    TextEdit3.Text = .Item("street")
                    TextEdit4.Text = .Item("area")
                    TextEdit5.Text = .Item("place")
                    TextEdit6.Text = .Item("pincode")

                    CustomerID = .Item("CustomerID")
                    ' A cash bill takes its balance from the cash ledger and replaces the customer
                    ' name in TextEdit2 with "Cash Bill". A credit bill uses the party ledger
                    ' stored in ledgerid.
                    If .Item("creditcash") = "Cash Bill" Then
                        CashLedgerId = .Item("cashledgerid")
                        CashLedgerName = .Item("cashledgername")
                        TextEdit2.Text = "Cash Bill"
                        ' ShowBalOnEntryDate chooses the balance date: the bill's own date, or
                        ' CSToDate. The loop writes the label once per dictionary entry, so the
                        ' last entry wins. With the single entry 1500 and a text value, the label
                        ' reads the formatted 1500 followed by that text.
                        If ShowBalOnEntryDate Then
                            Dim CAmtP As Dictionary(Of Decimal, String) = CurBalance.CurLedBalance(CashLedgerId, DateEdit1.DateTime, CurAcYear)
                            For Each k As KeyValuePair(Of Decimal, String) In CAmtP
                                LabelControl24.Text = Format(k.Key, CSGenDecNos) & " " & k.Value
                            Next
                        Else
                            Dim CAmtP As Dictionary(Of Decimal, String) = CurBalance.CurLedBalance(CashLedgerId, CSToDate, CurAcYear)
                            For Each k As KeyValuePair(Of Decimal, String) In CAmtP
                                LabelControl24.Text = Format(k.Key, CSGenDecNos) & " " & k.Value
                            Next
                        End If

                    Else
                        TextEdit2.Text = .Item("Customername")
                        LedgerID = .Item("ledgerid")
                        If ShowBalOnEntryDate Then
                            Dim CAmtP As Dictionary(Of Decimal, String) = CurBalance.CurLedBalance(LedgerID, DateEdit1.DateTime, CurAcYear)
                            For Each k As KeyValuePair(Of Decimal, String) In CAmtP
                                LabelControl24.Text = Format(k.Key, CSGenDecNos) & " " & k.Value
                            Next
                        Else
                            Dim CAmtP As Dictionary(Of Decimal, String) = CurBalance.CurLedBalance(LedgerID, CSToDate, CurAcYear)
                            For Each k As KeyValuePair(Of Decimal, String) In CAmtP
                                LabelControl24.Text = Format(k.Key, CSGenDecNos) & " " & k.Value
                            Next
                        End If

                    End If

                    ComboBoxEdit8.Text = .Item("Rentalledger")
                    RentalLedgerID = .Item("Rentalledgerid")

                    ComboBoxEdit11.Text = .Item("RentalVName")

                    ComboBoxEdit9.Text = .Item("creditcash")
                    ComboBoxEdit10.Text = .Item("billtype")

                    CheckedComboBoxEdit1.Text = .Item("ponos")
                    CheckedComboBoxEdit1.Tag = .Item("ponosid")
                    TextEdit11.Text = .Item("podate")

                    ' GetLabelAlign receives the label, its position and width, and the stored
                    ' amount, and returns the text to display. The subtotal label is aligned again
                    ' with fixed values once the grids are filled.
                    Label2.Text = GeneralSetting.GetLabelAlign(Label2, Label2.Left, Label2.Width, .Item("subtotal"))
                    Label1.Text = GeneralSetting.GetLabelAlign(Label1, Label1.Left, Label1.Width, .Item("billamount"))

                    TextEdit17.Text = Format(.Item("roff"), CSGenDecNos)

                    TextEdit8.Text = .Item("transportname")
                    TextEdit9.Text = .Item("vehicleno")
                    TextEdit7.Text = .Item("receiptno")

                    ComboBoxEdit7.Text = .Item("freight")
                    TextEdit1.Text = .Item("packingdetails")
                    IsPaid = .Item("ispaymentrecd")

                    ComboBoxEdit12.Text = .Item("agent")
                    AgentLedgerID = .Item("agentid")
                    TextEdit15.Text = Format(.Item("agentper"), CSGenDecNos)
                    TextEdit16.Text = Format(.Item("agentamt"), CSGenDecNos)

                    AgentComLedgerID = .Item("agentcomledgerid")
                    ComboBoxEdit17.Text = .Item("agentcomledger")

                    BankID = .Item("bankid")
                    ComboBoxEdit18.Text = .Item("bankname")
                    ExJournalNumber = .Item("journalno")

                    ' The manual PO panel is only ever made visible here. It is not hidden for
                    ' other bill types, so it keeps whatever visibility it already had.
                    If ComboBoxEdit10.Text = "Direct Bill" Then
                        PanelManPODC.Visible = True
                    End If
                    TextEdit10.Text = .Item("manpo")

                    TextEdit28.Text = .Item("remarks")

                    ' The cancelled flag is compared with the text "True". Timer3 runs only for
                    ' cancelled bills and is stopped for all others.
                    If .Item("iscancelled") = "True" Then
                        Timer3.Enabled = True
                    Else
                        Timer3.Enabled = False
                    End If
                    ' Each date is formatted to a string with CSDateFormat and then converted back
                    ' to a DateTime on assignment. The result depends on that format being one the
                    ' current culture can parse.
                    DateEdit6.DateTime = Format(.Item("duedate"), CSDateFormat)
                    DateEdit7.DateTime = Format(.Item("rentalfromdate"), CSDateFormat)
                    DateEdit8.DateTime = Format(.Item("rentaltodate"), CSDateFormat)

                    ' Up to two attachment names are appended, and empty ones are skipped. The
                    ' list is not cleared here, so items already in it stay ahead of these.
                    If .Item("attdoc1") <> "" Then
                        ListBoxControl1.Items.Add(.Item("attdoc1"))
                    End If
                    If .Item("attdoc2") <> "" Then
                        ListBoxControl1.Items.Add(.Item("attdoc2"))
                    End If
                End With

                ' Old rows are removed before LoadSalesGridColsType runs, so the grid is empty
                ' before any detail line is added.
                DataGridView1.Rows.Clear()
                LoadSalesGridColsType()

                ' DgvRow is an Integer, so it counts every line.
                Dim DgvRow As Integer = 0

                Dim QueryString2 As String = ""
                ' Detail lines are matched on both the bill ID and the reference number read into
                ' TextEdit26 above. They are sorted by slno, but the grid renumbers them itself.
                QueryString2 = "SELECT * FROM RentalDetail WHERE RentalBillID=@RentalBillID and RentalBillRefNo=@RefNo and CompID =@CompID and year=@Year order by slno"
                Dim SelectCommand2 As New SqlClient.SqlCommand(QueryString2, MyConnection)
                SelectCommand2.Parameters.AddWithValue("@RentalBillID", RentalBillID)
                SelectCommand2.Parameters.AddWithValue("@RefNo", If(TextEdit26.Text, ""))
                SelectCommand2.Parameters.AddWithValue("@CompID", GeneralSetting.MyCompanyID)
                SelectCommand2.Parameters.AddWithValue("@Year", If(CurAcYear, ""))
                Dim DR2 As SqlClient.SqlDataReader = SelectCommand2.ExecuteReader
                If DR2.HasRows = True Then
                    While (DR2.Read())
                        With DataGridView1

                            .Rows.Add()
                            ' The serial number is the grid's row count taken right after the row
                            ' is added, not the stored slno.
                            .Item("slnocol", DgvRow).Value = .RowCount
                            .Item("itemcodecol", DgvRow).Value = DR2.Item("itemcode")
                            .Item("itemnamecol", DgvRow).Value = DR2.Item("itemname")
                            ' Quantities in the main unit keep the item's own decimal places. Any
                            ' other unit is shown with none; for example, 12.345 in an inner unit
                            ' is shown as "12".
                            If DR2.Item("qtyunit") = DR2.Item("mainunit") Then
                                .Item("qtycol", DgvRow).Value = FormatNumber(DR2.Item("qty"), DR2.Item("decplace"))
                            Else
                                .Item("qtycol", DgvRow).Value = FormatNumber(DR2.Item("qty"), 0)
                            End If
                            .Item("qtyunitcol", DgvRow).Value = DR2.Item("qtyunit")
                            ' The free quantity follows the same unit rule as the quantity.
                            If DR2.Item("qtyunit") = DR2.Item("mainunit") Then
                                .Item("freecol", DgvRow).Value = FormatNumber(DR2.Item("free"), DR2.Item("decplace"))
                            Else
                                .Item("freecol", DgvRow).Value = FormatNumber(DR2.Item("free"), 0)
                            End If
                            .Item("pricecol", DgvRow).Value = Format(DR2.Item("price"), CSGenDecNos)
                            .Item("priceunitcol", DgvRow).Value = DR2.Item("priceunit")
                            .Item("discol", DgvRow).Value = Format(DR2.Item("dis"), CSGenDecNos)
                            .Item("schemediscol", DgvRow).Value = Format(DR2.Item("sdis"), CSGenDecNos)
                            .Item("amountcol", DgvRow).Value = Format(DR2.Item("amount"), CSGenDecNos)
                            .Item("itemidcol", DgvRow).Value = DR2.Item("itemid")
                            .Item("mainunitcol", DgvRow).Value = DR2.Item("mainunit")
                            .Item("innerunitcol", DgvRow).Value = DR2.Item("innerunit")
                            .Item("unittypecol", DgvRow).Value = DR2.Item("unittype")
                            .Item("decplacecol", DgvRow).Value = DR2.Item("decplace")
                            .Item("unitnoscol", DgvRow).Value = DR2.Item("unitnos")
                            .Item("Salespercol", DgvRow).Value = DR2.Item("Salesper")
                            .Item("vatpercol", DgvRow).Value = DR2.Item("vatper")
                            .Item("dutytypecol", DgvRow).Value = DR2.Item("dutytype")
                            .Item("descriptioncol", DgvRow).Value = DR2.Item("description")
                            .Item("purpricecol", DgvRow).Value = DR2.Item("purprice")
                            ' The rental order id goes into the column named salesordidcol.
                            .Item("salesordidcol", DgvRow).Value = DR2.Item("rentalordid")
                            .Item("godnamecol", DgvRow).Value = DR2.Item("godname")
                            .Item("godidcol", DgvRow).Value = DR2.Item("godid")
                            ' A second copy of itemid is kept in olditemidcol, next to itemidcol.
                            .Item("olditemidcol", DgvRow).Value = DR2.Item("itemid")
                            DgvRow = DgvRow + 1
                        End With
                    End While
                    ' Clearing the current cell leaves no row selected after the load.
                    DataGridView1.CurrentCell = Nothing
                End If

                ' The row counter is reused for the second grid, so it must be reset to 0 here.
                DgvRow = 0
                DataGridView2.Rows.Clear()
                ' DataLoadDGV2 is True only while DataGridView2 is filled. It is set back to False
                ' even when RentalSub has no rows.
                DataLoadDGV2 = True
                ' Add/less rows use the same bill ID and reference number keys as the detail
                ' query.
                Dim str2 As String = "SELECT * FROM RentalSub WHERE RentalBillID=@RentalBillID and RentalBillRefNo=@RefNo and CompID =@CompID and year=@Year order by slno"
                Dim cmd2 As New SqlClient.SqlCommand(str2, MyConnection)
                cmd2.Parameters.AddWithValue("@RentalBillID", RentalBillID)
                cmd2.Parameters.AddWithValue("@RefNo", If(TextEdit26.Text, ""))
                cmd2.Parameters.AddWithValue("@CompID", GeneralSetting.MyCompanyID)
                cmd2.Parameters.AddWithValue("@Year", If(CurAcYear, ""))
                Dim dr3 As SqlClient.SqlDataReader = cmd2.ExecuteReader
                If dr3.HasRows = True Then
                    While (dr3.Read())
                        With DataGridView2

                            .Rows.Add()
                            .Item("addlesscol", DgvRow).Value = dr3.Item("addless")
                            .Item("detailscol", DgvRow).Value = dr3.Item("ledgername")
                            ' The cell's display mask from GridMask(2) is set before the value is
                            ' written.
                            .Item("amountcol1", DgvRow).Style.Format = CurBalance.GridMask(2)
                            .Item("amountcol1", DgvRow).Value = Format(dr3.Item("amount"), CSGenDecNos)
                            .Item("ledgeridcol1", DgvRow).Value = dr3.Item("ledgerid")
                            .Item("taxtypecol", DgvRow).Value = dr3.Item("taxtype")
                            .Item("taxpercol", DgvRow).Value = dr3.Item("taxper")
                            ' The current cell moves to each new amount cell as it is written, and
                            ' it is cleared once all rows are in.
                            DataGridView2.CurrentCell = .Item("amountcol1", DgvRow)

                            DgvRow = DgvRow + 1
                        End With
                    End While
                    DataGridView2.CurrentCell = Nothing
                End If
                DataLoadDGV2 = False

                ' The subtotal label is re-aligned with a fixed left of 852 and width of 36, using
                ' the text it already holds.
                Label2.Text = GeneralSetting.GetLabelAlign(Label2, 852, 36, Label2.Text)

                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
                DGVLoad = False
            End If
        End Using
        ' Focus goes to the bill date whether or not a bill was found.
        DateEdit1.Focus()
    End Function

    ''' <summary>
    ''' Shows the ledger lookup grid and fills EasyaccountDataSet.LedMastQuery for the current
    ''' add/less row. The search side comes from column 0 of that row. When TextEdit24 is empty
    ''' every ledger that fits is loaded. Otherwise the Like variants also filter by the typed text.
    ''' </summary>
    Private Sub TextEdit24_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit24.GotFocus
        LedMastQueryDataGridView.Visible = True
        Dim iscr As Boolean = False
        Dim IsDR As Boolean = False
        Dim CrDr As String = ""
        ' "Add" searches on the credit side with IsDR True, and "Less" searches on the debit side
        ' with iscr True. Any other value leaves both flags False and CrDr empty. The row is read
        ' outside the Try block.
        If DataGridView2(0, DataGridView2.CurrentRow.Index).Value = "Add" Then
            iscr = False
            IsDR = True
            CrDr = "Credit"
        ElseIf DataGridView2(0, DataGridView2.CurrentRow.Index).Value = "Less" Then
            iscr = True
            IsDR = False
            CrDr = "Debit"
        End If
        If Trim(TextEdit24.Text) = "" Then
            Try
                Dim IsSundryCrTradeQuery As Boolean = False
                Dim IsInterStateQuery As Boolean = False
                ' Nothing is queried unless GeneralSetting reports a query for "Rental" and the
                ' vendor name in ComboBoxEdit11.
                If GeneralSetting.IsInQueryFound("Rental", ComboBoxEdit11.Text) Then
                    IsInterStateQuery = GeneralSetting.GetInTaxSubGrpQuery(CrDr, "Rental", ComboBoxEdit11.Text)
                    IsSundryCrTradeQuery = GeneralSetting.GetInTaxGrpQuery(CrDr, "Rental", ComboBoxEdit11.Text)
                    ' The two flags choose one of three adapter methods. When both are False none
                    ' is called, so LedMastQuery keeps whatever rows it already held.
                    If IsInterStateQuery = True And IsSundryCrTradeQuery = True Then
                        TALedMastQuery.InTaxGrpSubGrp(EasyaccountDataSet.LedMastQuery, GeneralSetting.MyCompanyID, CurAcYear, True, iscr, ComboBoxEdit11.Text, "Rental", IsDR)
                    ElseIf IsInterStateQuery = True And IsSundryCrTradeQuery = False Then
                        TALedMastQuery.InTaxSubGrp(EasyaccountDataSet.LedMastQuery, GeneralSetting.MyCompanyID, CurAcYear, True, iscr, ComboBoxEdit11.Text, "Rental", IsDR)
                    ElseIf IsInterStateQuery = False And IsSundryCrTradeQuery = True Then
                        TALedMastQuery.InTaxGrp(EasyaccountDataSet.LedMastQuery, GeneralSetting.MyCompanyID, CurAcYear, True, iscr, ComboBoxEdit11.Text, "Rental", IsDR)
                    End If
                End If
            Catch ex As Exception
                ' Any error from the lookup is shown as a message, and the handler ends without
                ' rethrowing it.
                MessageBox.Show(ex.Message)
            End Try
        Else
            Try
                Dim IsSundryCrTradeQuery As Boolean = False
                Dim IsInterStateQuery As Boolean = False
                If GeneralSetting.IsInQueryFound("Rental", ComboBoxEdit11.Text) Then
                    IsInterStateQuery = GeneralSetting.GetInTaxSubGrpQuery(CrDr, "Rental", ComboBoxEdit11.Text)
                    IsSundryCrTradeQuery = GeneralSetting.GetInTaxGrpQuery(CrDr, "Rental", ComboBoxEdit11.Text)
                    If IsInterStateQuery = True And IsSundryCrTradeQuery = True Then
                        ' Each Like variant takes the same arguments as its unfiltered match in
                        ' the other branch, with TextEdit24.Text inserted after CurAcYear.
                        TALedMastQuery.InTaxGrpSubGrpLike(EasyaccountDataSet.LedMastQuery, GeneralSetting.MyCompanyID, CurAcYear, TextEdit24.Text, True, iscr, ComboBoxEdit11.Text, "Rental", IsDR)
                    ElseIf IsInterStateQuery = True And IsSundryCrTradeQuery = False Then
                        TALedMastQuery.InTaxSubGrpLike(EasyaccountDataSet.LedMastQuery, GeneralSetting.MyCompanyID, CurAcYear, TextEdit24.Text, True, iscr, ComboBoxEdit11.Text, "Rental", IsDR)
                    ElseIf IsInterStateQuery = False And IsSundryCrTradeQuery = True Then
                        TALedMastQuery.InTaxGrpLike(EasyaccountDataSet.LedMastQuery, GeneralSetting.MyCompanyID, CurAcYear, TextEdit24.Text, True, iscr, ComboBoxEdit11.Text, "Rental", IsDR)
                    End If
                End If
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        End If
    End Sub

    Private Sub TextEdit24_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit24.KeyPress
        ' Each typed character is replaced by what CurBalance.TCase returns for that character and
        ' the text already in the box.
        e.KeyChar = CurBalance.TCase(e.KeyChar, TextEdit24.Text)
    End Sub

End Class
