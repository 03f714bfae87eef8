' Loads a saved service contract bill into the form and keeps the ledger lookup list for the
' add/less grid filled. DataReload reads one header row from SerContractMain and fills the
' customer, balance, totals, dates and attachments. It then refills DataGridView1 from
' SerContractDetail and DataGridView2 from SerContractSub, matching both on the header's bill ID
' and the reference number it has just shown in TextEdit26. The DGVLoad and DataLoadDGV2 flags are
' raised while the grids are filled and lowered afterwards. The two TextEdit24 handlers share one
' routine: the current DataGridView2 row's Add or Less value picks a credit or debit side, and the
' typed text picks a full or a "Like" fill of the LedMastQuery table.
Imports DevExpress.XtraEditors
Imports System.Data.SqlClient
Imports System.Configuration

Partial Public Class ServiceContract
    Inherits System.Windows.Forms.Form

#Region " Data Reload"
    ''' <summary>
    ''' SalesNo is matched against a column chosen by CallFrom: 0 uses ServiceBillRefno, 1 uses
    ''' ServiceBillID and 2 uses transrefno. Any other CallFrom leaves sqlstr empty. The function
    ''' returns Nothing on every path, so callers only get its effects on the form. When no header
    ''' row matches, nothing on the form is cleared and only the focus moves to DateEdit1.
    ''' </summary>
    Private Function DataReload(ByVal SalesNo As Integer, ByVal CallFrom As Byte, ByVal VName As String)
        Dim constring As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using conn As New SqlConnection(constring)
            conn.Open()
            Dim dr1 As SqlClient.SqlDataReader
            Dim sqlstr As String = ""
            If CallFrom = 0 Then
                ' Each of the three queries is also limited to the current company and to the
                ' accounting year. The voucher name and the year go in as parameters, while
                ' SalesNo and the company ID are appended to the text as numbers.
                sqlstr = "SELECT * FROM SerContractMain WHERE ServiceVName=@VName and ServiceBillRefno=" & SalesNo & " and CompID =" & CInt(GeneralSetting.MyCompanyID) & " and year=@Year"
            ElseIf CallFrom = 1 Then
                sqlstr = "SELECT * FROM SerContractMain WHERE ServiceVName=@VName and ServiceBillID=" & SalesNo & " and CompID =" & CInt(GeneralSetting.MyCompanyID) & " and year=@Year"
            ElseIf CallFrom = 2 Then
                sqlstr = "SELECT * FROM SerContractMain WHERE ServiceVName=@VName and transrefno=" & SalesNo & " and CompID =" & CInt(GeneralSetting.MyCompanyID) & " and year=@Year"
            End If

            Dim cmd As New SqlCommand(sqlstr, conn)
            ' If(VName, "") sends an empty string rather than a null value when VName is Nothing.
            ' The year parameter is handled the same way.
            cmd.Parameters.AddWithValue("@VName", If(VName, ""))
            cmd.Parameters.AddWithValue("@Year", If(CompSetModule.CurAcYear, ""))
            dr1 = cmd.ExecuteReader

            ' Only the first matching header row is read. Any further matches are ignored.
            If dr1.HasRows Then
                dr1.Read()
                ' DGVLoad stays True until the end of this block, covering the header fill and
                ' both grid refills.
                DGVLoad = True
                With dr1
                    TransID = .Item("transid")
                    TransRefNumber = .Item("transrefno")
                    ServiceBillID = .Item("ServiceBillID")
                    TextEdit26.Text = .Item("ServiceBillRefno")
                    DateEdit1.DateTime = .Item("date")
                    ' The monthly service total is worked out from DateEdit1, so it must come
                    ' after the bill date is set on the line above.
                    LabelControl25.Text = Format(CurBalance.TotalServiceOfMonth(DateEdit1.DateTime), CompSetModule.CSGenDecNos)
                    TextEdit2.Text = .Item("Customername")
                    CustomerID = .Item("CustomerID")

                    ' The address prefers the current party master record. If no party row is
                    ' found, the address stored on the bill is shown instead, and DisType and
                    ' PriceGrp keep whatever values they already had.
                    Dim cmdP2 As New SqlCommand("SELECT street, area, place, pincode, pricegroup, distype FROM partymast WHERE partyid=" & CustomerID, conn)
                    ' With CommandBehavior.CloseConnection, closing drP2 also closes conn.
                    Dim drP2 As SqlDataReader = cmdP2.ExecuteReader(CommandBehavior.CloseConnection)
                    If drP2.HasRows Then
                        drP2.Read()
                        TextEdit3.Text = drP2.Item("street")
                        TextEdit4.Text = drP2.Item("area")
                        TextEdit5.Text = drP2.Item("place")
                        TextEdit6.Text = drP2.Item("pincode")
                        DisType = drP2.Item("distype")
                        PriceGrp = drP2.Item("pricegroup")
                    Else
                        TextEdit3.Text = .Item("street")
                        TextEdit4.Text = .Item("area")
                        TextEdit5.Text = .Item("place")
                        TextEdit6.Text = .Item("pincode")
                    End If

                    ' For a cash bill the balance shown is the cash ledger's, and the customer box
                    ' reads "Cash Bill" instead of the stored name. Any other creditcash value
                    ' uses the customer's ledger and shows its balance.
                    If .Item("creditcash") = "Cash Bill" Then
                        CashLedgerId = .Item("cashledgerid")
                        CashLedgerName = .Item("cashledgername")
                        TextEdit2.Text = "Cash Bill"
                        ' ShowBalOnEntryDate chooses whether the balance is taken as of the bill
                        ' date or as of CompSetModule.CSToDate.
                        If CompSetModule.ShowBalOnEntryDate Then
                            Dim CLBalance As Dictionary(Of Decimal, String) = CurBalance.CurLedBalance(CashLedgerId, DateEdit1.DateTime, CompSetModule.CurAcYear)
                            ' Each pair overwrites the label, so the last pair enumerated is the
                            ' one shown. For example, a single entry with key 1500 under a format
                            ' of "0.00" shows "1500.00" followed by a space and the entry's text.
                            For Each value As KeyValuePair(Of Decimal, String) In CLBalance
                                LabelControl24.Text = Format(value.Key, CompSetModule.CSGenDecNos) + " " + value.Value
                            Next
                        Else
                            Dim CLBalance As Dictionary(Of Decimal, String) = CurBalance.CurLedBalance(CashLedgerId, CompSetModule.CSToDate, CompSetModule.CurAcYear)
                            For Each value As KeyValuePair(Of Decimal, String) In CLBalance
                                LabelControl24.Text = Format(value.Key, CompSetModule.CSGenDecNos) + " " + value.Value
                            Next
                        End If
                    Else
                        TextEdit2.Text = .Item("Customername")
                        LedgerID = .Item("ledgerid")
                        ' This is the same date choice as the cash branch, applied to the customer
                        ' ledger in LedgerID.
                        If CompSetModule.ShowBalOnEntryDate Then
                            Dim CLBalance As Dictionary(Of Decimal, String) = CurBalance.CurLedBalance(LedgerID, DateEdit1.DateTime, CompSetModule.CurAcYear)
                            For Each value As KeyValuePair(Of Decimal, String) In CLBalance
                                LabelControl24.Text = Format(value.Key, CompSetModule.CSGenDecNos) + " " + value.Value
                            Next
                        Else
                            Dim CLBalance As Dictionary(Of Decimal, String) = CurBalance.CurLedBalance(LedgerID, CompSetModule.CSToDate, CompSetModule.CurAcYear)
                            For Each value As KeyValuePair(Of Decimal, String) In CLBalance
                                LabelControl24.Text = Format(value.Key, CompSetModule.CSGenDecNos) + " " + value.Value
                            Next
                        End If
                    End If
                    ComboBoxEdit8.Text = .Item("Serviceledger")
                    ServiceLedgerID = .Item("ServiceLedgerID")
                    ComboBoxEdit11.Text = .Item("ServiceVName")
                    ComboBoxEdit9.Text = .Item("creditcash")
                    ' Subtotal and bill amount are placed through GetLabelAlign. Label2 is
                    ' realigned again after the grids load, using a fixed left of 852 and a width
                    ' of 36.
                    Label2.Text = GeneralSetting.GetLabelAlign(Label2, Label2.Left, Label2.Width, .Item("subtotal"))
                    Label1.Text = GeneralSetting.GetLabelAlign(Label1, Label1.Left, Label1.Width, .Item("billamount"))
                    TextEdit17.Text = Format(.Item("roff"), CompSetModule.CSGenDecNos)
                    IsPaid = .Item("ispaymentrecd")
                    BankID = .Item("bankid")
                    ComboBoxEdit18.Text = .Item("bankname")
                    TextEdit28.Text = .Item("remarks")
                    ' The cancelled flag is compared as the text "True". A cancelled bill starts
                    ' Timer3 and any other bill stops it.
                    If .Item("iscancelled") = "True" Then
                        Timer3.Enabled = True
                    Else
                        Timer3.Enabled = False
                    End If
                    ' Each date is formatted with CSDateFormat and parsed back with CDate. This
                    ' drops any part the format leaves out, such as the time of day.
                    DateEdit6.DateTime = CDate(Format(.Item("duedate"), CompSetModule.CSDateFormat))
                    DateEdit7.DateTime = CDate(Format(.Item("servicefromdate"), CompSetModule.CSDateFormat))
                    DateEdit8.DateTime = CDate(Format(.Item("servicetodate"), CompSetModule.CSDateFormat))
                    ' The attachment list is emptied first, so a reload never stacks names. Up to
                    ' two names are then added, and empty ones are skipped.
                    ListBoxControl1.Items.Clear()
                    If .Item("attdoc1") <> "" Then
                        ListBoxControl1.Items.Add(.Item("attdoc1"))
                    End If
                    If .Item("attdoc2") <> "" Then
                        ListBoxControl1.Items.Add(.Item("attdoc2"))
                    End If
                End With

                ' The grid is emptied before LoadSalesGridColsType runs, so the new rows are added
                ' under the column setup it prepares.
                DataGridView1.Rows.Clear()

                LoadSalesGridColsType()

                ' rowCou is an Integer, so a bill loads every line.
                Dim rowCou As Integer = 0
                Dim dr As SqlClient.SqlDataReader
                ' The key comes from ServiceBillID and TextEdit26, both set from the header above,
                ' so this query must run after the header fill. Sorting by slno keeps the stored
                ' line order.
                Dim sqlstr2 As String = "SELECT * FROM SerContractDetail WHERE ServiceBillID=" & ServiceBillID & " and ServiceBillRefno=@RefNo and CompID =" & CInt(GeneralSetting.MyCompanyID) & " and year=@Year order by slno"
                Dim cmd2 As New SqlCommand(sqlstr2, conn)
                cmd2.Parameters.AddWithValue("@RefNo", If(TextEdit26.Text, ""))
                cmd2.Parameters.AddWithValue("@Year", If(CompSetModule.CurAcYear, ""))
                dr = cmd2.ExecuteReader
                If (dr.HasRows) Then
                    While dr.Read()
                        With Me.DataGridView1
                            .Rows.Add()
                            ' The serial number is the grid's row count just after the add, not
                            ' the stored slno.
                            .Item("slnocol", rowCou).Value = .RowCount
                            .Item("itemcodecol", rowCou).Value = dr.Item("itemcode")
                            .Item("itemnamecol", rowCou).Value = dr.Item("itemname")
                            ' A quantity in the main unit shows decplace decimals, while any other
                            ' unit shows a whole number. For example, qty 2.5 with decplace 2
                            ' shows "2.50", and qty 3 in an inner unit shows "3".
                            If dr.Item("qtyunit") = dr.Item("mainunit") Then
                                .Item("qtycol", rowCou).Value = FormatNumber(dr.Item("qty"), dr.Item("decplace"))
                            Else
                                .Item("qtycol", rowCou).Value = FormatNumber(dr.Item("qty"), 0)
                            End If
                            .Item("qtyunitcol", rowCou).Value = dr.Item("qtyunit")
                            ' Free quantity follows the same unit rule as qty.
                            If dr.Item("qtyunit") = dr.Item("mainunit") Then
                                .Item("freecol", rowCou).Value = FormatNumber(dr.Item("free"), dr.Item("decplace"))
                            Else
                                .Item("freecol", rowCou).Value = FormatNumber(dr.Item("free"), 0)
                            End If
                            .Item("pricecol", rowCou).Value = Format(dr.Item("price"), CompSetModule.CSGenDecNos)
                            .Item("priceunitcol", rowCou).Value = dr.Item("priceunit")

                            .Item("discol", rowCou).Value = Format(dr.Item("dis"), CompSetModule.CSGenDecNos)

                            .Item("schemediscol", rowCou).Value = Format(dr.Item("sdis"), CompSetModule.CSGenDecNos)
                            .Item("amountcol", rowCou).Value = Format(dr.Item("amount"), CompSetModule.CSGenDecNos)
                            .Item("itemidcol", rowCou).Value = dr.Item("itemid")
                            .Item("mainunitcol", rowCou).Value = dr.Item("mainunit")
                            .Item("innerunitcol", rowCou).Value = dr.Item("innerunit")
                            .Item("unittypecol", rowCou).Value = dr.Item("unittype")
                            .Item("decplacecol", rowCou).Value = dr.Item("decplace")
                            .Item("unitnoscol", rowCou).Value = dr.Item("unitnos")
                            .Item("Salespercol", rowCou).Value = dr.Item("Salesper")
                            .Item("vatpercol", rowCou).Value = dr.Item("vatper")
                            .Item("dutytypecol", rowCou).Value = dr.Item("dutytype")
                            .Item("descriptioncol", rowCou).Value = dr.Item("description")
                            .Item("purpricecol", rowCou).Value = dr.Item("purprice")
                            .Item("salesordidcol", rowCou).Value = dr.Item("salesordid")
                            ' olditemidcol keeps the item id as loaded, next to itemidcol, so the
                            ' loaded item stays on record if the line's item is later changed.
                            .Item("olditemidcol", rowCou).Value = dr.Item("itemid")
                            rowCou = rowCou + 1
                        End With
                    End While
                    ' Clearing CurrentCell leaves no cell selected once loading ends.
                    DataGridView1.CurrentCell = Nothing
                End If

                ' rowCou is reused as the row index for the second grid, so it restarts at 0.
                rowCou = 0
                DataGridView2.Rows.Clear()
                ' DataLoadDGV2 stays True only while DataGridView2 is being filled and is lowered
                ' again after the loop.
                DataLoadDGV2 = True

                Dim dr2 As SqlClient.SqlDataReader
                Dim sqlstr3 As String = "SELECT * FROM SerContractSub WHERE ServiceBillID=" & ServiceBillID & " and ServiceBillRefno=@RefNo and CompID =" & CInt(GeneralSetting.MyCompanyID) & " and year=@Year order by slno"
                Dim cmd3 As New SqlCommand(sqlstr3, conn)
                cmd3.Parameters.AddWithValue("@RefNo", If(TextEdit26.Text, ""))
                cmd3.Parameters.AddWithValue("@Year", If(CompSetModule.CurAcYear, ""))
                dr2 = cmd3.ExecuteReader
                If (dr2.HasRows) Then
                    While dr2.Read()
                        With Me.DataGridView2
                            .Rows.Add()
                            .Item("addlesscol", rowCou).Value = dr2.Item("addless")
                            .Item("detailscol", rowCou).Value = dr2.Item("ledgername")
                            ' The amount cell's display format comes from CurBalance.GridMask(2),
                            ' and the value is also formatted with CSGenDecNos.
                            .Item("amountcol1", rowCou).Style.Format = CurBalance.GridMask(2)
                            .Item("amountcol1", rowCou).Value = Format(dr2.Item("amount"), CompSetModule.CSGenDecNos)
                            .Item("ledgeridcol1", rowCou).Value = dr2.Item("ledgerid")
                            .Item("taxtypecol", rowCou).Value = dr2.Item("taxtype")
                            .Item("taxpercol", rowCou).Value = dr2.Item("taxper")
                            ' Each loaded amount cell becomes current in turn during the fill.
                            ' CurrentCell is cleared again once all rows are in.
                            Me.DataGridView2.CurrentCell = .Item("amountcol1", rowCou)
                            rowCou = rowCou + 1
                        End With
                    End While
                    DataGridView2.CurrentCell = Nothing
                End If
                DataLoadDGV2 = False
                ' This realignment uses fixed position values rather than the label's own Left and
                ' Width used in the header fill.
                Label2.Text = GeneralSetting.GetLabelAlign(Label2, 852, 36, Label2.Text)

                ' Timer1 is stopped and the status label hidden only when a bill was found and
                ' loaded.
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
                DGVLoad = False
            End If
        End Using
        ' Focus moves to the bill date whether or not a bill was found.
        DateEdit1.Focus()

        Return Nothing
    End Function
#End Region

    ''' <summary>
    ''' Shows the ledger lookup grid and refills LedMastQuery for the add/less line being edited. An
    ''' "Add" row uses the credit side (sub1 False, stype1 True), and a "Less" row uses the debit
    ''' side (sub1 True, stype1 False). Any other value leaves stypestr1 empty and both flags False.
    ''' </summary>
    Private Sub TextEdit24_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit24.GotFocus
        LedMastQueryDataGridView.Visible = True

        Dim sub1 As Boolean = False
        Dim stype1 As Boolean = False
        Dim stypestr1 As String = ""
        ' This lookup sits outside the Try, so it needs DataGridView2 to have a current row.
        If DataGridView2(0, DataGridView2.CurrentRow.Index).Value = "Add" Then
            sub1 = False
            stype1 = True
            stypestr1 = "Credit"
        ElseIf DataGridView2(0, DataGridView2.CurrentRow.Index).Value = "Less" Then
            sub1 = True
            stype1 = False
            stypestr1 = "Debit"
        End If
        ' Blank text, after trimming, loads the full list. Otherwise the "Like" fills filter by
        ' TextEdit24.Text as typed, untrimmed.
        If Trim(TextEdit24.Text) = "" Then
            Try
                Dim isinq1 As Boolean = False
                Dim isingrp1 As Boolean = False
                ' The fill runs only when IsInQueryFound holds for "Service" and the voucher name
                ' in ComboBoxEdit11. The two checks then choose group plus subgroup, subgroup
                ' only, or group only. If both checks are False, no fill runs and the grid keeps
                ' its previous rows.
                If IsInQueryFound("Service", ComboBoxEdit11.Text) Then
                    isinq1 = GetInTaxSubGrpQuery(stypestr1, "Service", ComboBoxEdit11.Text)
                    isingrp1 = GetInTaxGrpQuery(stypestr1, "Service", ComboBoxEdit11.Text)
                    If (isinq1 And isingrp1) Then
                        TALedMastQuery.InTaxGrpSubGrp(EasyaccountDataSet.LedMastQuery, CInt(MyCompanyID), CompSetModule.CurAcYear, True, sub1, ComboBoxEdit11.Text, "Service", stype1)
                    ElseIf (isinq1 And Not isingrp1) Then
                        TALedMastQuery.InTaxSubGrp(EasyaccountDataSet.LedMastQuery, CInt(MyCompanyID), CompSetModule.CurAcYear, True, sub1, ComboBoxEdit11.Text, "Service", stype1)
                    ElseIf (Not isinq1 And isingrp1) Then
                        TALedMastQuery.InTaxGrp(EasyaccountDataSet.LedMastQuery, CInt(MyCompanyID), CompSetModule.CurAcYear, True, sub1, ComboBoxEdit11.Text, "Service", stype1)
                    End If
                End If
            Catch ex As Exception
                ' Any error from the checks or the fill is shown in a message box, and the lookup
                ' grid stays visible.
                MessageBox.Show(ex.Message)
            End Try
        Else
            Try
                Dim isinq As Boolean = False
                Dim isingrp As Boolean = False
                ' The checks and the three-way choice are the same as in the blank-text branch,
                ' but each fill also takes the typed text.
                If IsInQueryFound("Service", ComboBoxEdit11.Text) Then
                    isinq = GetInTaxSubGrpQuery(stypestr1, "Service", ComboBoxEdit11.Text)
                    isingrp = GetInTaxGrpQuery(stypestr1, "Service", ComboBoxEdit11.Text)
                    If (isinq And isingrp) Then
                        TALedMastQuery.InTaxGrpSubGrpLike(EasyaccountDataSet.LedMastQuery, CInt(MyCompanyID), CompSetModule.CurAcYear, TextEdit24.Text, True, sub1, ComboBoxEdit11.Text, "Service", stype1)
                    ElseIf (isinq And Not isingrp) Then
                        TALedMastQuery.InTaxSubGrpLike(EasyaccountDataSet.LedMastQuery, CInt(MyCompanyID), CompSetModule.CurAcYear, TextEdit24.Text, True, sub1, ComboBoxEdit11.Text, "Service", stype1)
                    ElseIf (Not isinq And isingrp) Then
                        TALedMastQuery.InTaxGrpLike(EasyaccountDataSet.LedMastQuery, CInt(MyCompanyID), CompSetModule.CurAcYear, TextEdit24.Text, True, sub1, ComboBoxEdit11.Text, "Service", stype1)
                    End If
                End If
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Every typed character is passed through CurBalance.TCase along with the current text, and
    ''' whatever it returns replaces the key.
    ''' </summary>
    Private Sub TextEdit24_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit24.KeyPress
        e.KeyChar = CurBalance.TCase(e.KeyChar, TextEdit24.Text)
    End Sub

    ''' <summary>
    ''' Repeats the GotFocus logic so the ledger list refreshes on every edit. A change to one of
    ''' these two handlers must be mirrored in the other.
    ''' </summary>
    Private Sub TextEdit24_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit24.TextChanged
        LedMastQueryDataGridView.Visible = True

        Dim sub1 As Boolean = False
        Dim stype1 As Boolean = False
        Dim stypestr1 As String = ""
        ' As in GotFocus, this needs a current row in DataGridView2 and sits outside the Try.
        If DataGridView2(0, DataGridView2.CurrentRow.Index).Value = "Add" Then
            sub1 = False
            stype1 = True
            stypestr1 = "Credit"
        ElseIf DataGridView2(0, DataGridView2.CurrentRow.Index).Value = "Less" Then
            sub1 = True
            stype1 = False
            stypestr1 = "Debit"
        End If
        ' Clearing the text back to blank brings back the full, unfiltered list for the same side.
        If Trim(TextEdit24.Text) = "" Then
            Try
                Dim isinq1 As Boolean = False
                Dim isingrp1 As Boolean = False
                If IsInQueryFound("Service", ComboBoxEdit11.Text) Then
                    isinq1 = GetInTaxSubGrpQuery(stypestr1, "Service", ComboBoxEdit11.Text)
                    isingrp1 = GetInTaxGrpQuery(stypestr1, "Service", ComboBoxEdit11.Text)
                    If (isinq1 And isingrp1) Then
                        TALedMastQuery.InTaxGrpSubGrp(EasyaccountDataSet.LedMastQuery, CInt(MyCompanyID), CompSetModule.CurAcYear, True, sub1, ComboBoxEdit11.Text, "Service", stype1)
                    ElseIf (isinq1 And Not isingrp1) Then
                        TALedMastQuery.InTaxSubGrp(EasyaccountDataSet.LedMastQuery, CInt(MyCompanyID), CompSetModule.CurAcYear, True, sub1, ComboBoxEdit11.Text, "Service", stype1)
                    ElseIf (Not isinq1 And isingrp1) Then
                        TALedMastQuery.InTaxGrp(EasyaccountDataSet.LedMastQuery, CInt(MyCompanyID), CompSetModule.CurAcYear, True, sub1, ComboBoxEdit11.Text, "Service", stype1)
                    End If
                End If
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        Else
            Try
                Dim isinq As Boolean = False
                Dim isingrp As Boolean = False
                ' Typed text only takes effect when IsInQueryFound holds. Otherwise LedMastQuery
                ' keeps its last rows.
                If IsInQueryFound("Service", ComboBoxEdit11.Text) Then
                    isinq = GetInTaxSubGrpQuery(stypestr1, "Service", ComboBoxEdit11.Text)
                    isingrp = GetInTaxGrpQuery(stypestr1, "Service", ComboBoxEdit11.Text)
                    If (isinq And isingrp) Then
                        TALedMastQuery.InTaxGrpSubGrpLike(EasyaccountDataSet.LedMastQuery, CInt(MyCompanyID), CompSetModule.CurAcYear, TextEdit24.Text, True, sub1, ComboBoxEdit11.Text, "Service", stype1)
                    ElseIf (isinq And Not isingrp) Then
                        TALedMastQuery.InTaxSubGrpLike(EasyaccountDataSet.LedMastQuery, CInt(MyCompanyID), CompSetModule.CurAcYear, TextEdit24.Text, True, sub1, ComboBoxEdit11.Text, "Service", stype1)
                    ElseIf (Not isinq And isingrp) Then
                        TALedMastQuery.InTaxGrpLike(EasyaccountDataSet.LedMastQuery, CInt(MyCompanyID), CompSetModule.CurAcYear, TextEdit24.Text, True, sub1, ComboBoxEdit11.Text, "Service", stype1)
                    End If
                End If
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        End If
    End Sub

End Class
