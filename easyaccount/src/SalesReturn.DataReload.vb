' Reloads a saved sales return into this form and drives the ledger search box used with the
' add/less grid. DataReload reads one header row from Salesreturnmain, fills the header controls
' and the ledger balance label, then fills DataGridView1, DataGridView2 and DGVBills in turn from
' Salesreturndetail, Salesreturnsub and the bills linked through SalesReturnBills. All of these
' reads use one open connection and filter on MyCompanyID and CurAcYear. The header must be read
' first, because its SalesReturnID, and the reference number it puts in Label3, key the later
' queries. The TextEdit24 handlers read the Add/Less value of DataGridView2's current row and
' refill EasyaccountDataSet.LedMastQuery through TALedMastQuery for LedMastQueryDataGridView to
' show.
Imports System
Imports System.Configuration
Imports System.Data.SqlClient
Imports System.Collections.Generic
Imports System.Windows.Forms.DataGridView

Partial Public Class SalesReturn
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Loads the return whose key equals SalesNo into the form. CallFrom picks the column that
    ''' SalesNo is matched against. The function returns Nothing whether or not a row is found. When
    ''' no header row matches, no control or grid is touched, so the form keeps whatever it showed
    ''' before.
    ''' </summary>
    Private Function DataReload(ByVal SalesNo As Integer, ByVal CallFrom As Byte)
        Dim ConnectionString As String
        ConnectionString = ConfigurationManager.AppSettings("MyConnectionString")
        Using Con As New SqlConnection(ConnectionString)
            Con.Open()
            Dim Sql As String = ""
            ' CallFrom 0 matches the return reference number, 1 matches the internal
            ' Salesreturnid, and 2 matches the transaction reference number. Only these three
            ' values build a query.
            If CallFrom = 0 Then
                Sql = "SELECT * FROM Salesreturnmain WHERE Salesreturnrefno=@SalesNo and CompID =@CompID and  year=@Year"
            ElseIf CallFrom = 1 Then
                Sql = "SELECT * FROM Salesreturnmain WHERE Salesreturnid=@SalesNo and CompID =@CompID and  year=@Year"
            ElseIf CallFrom = 2 Then
                Sql = "SELECT * FROM Salesreturnmain WHERE transrefno=@SalesNo and CompID =@CompID and  year=@Year"
            End If


            Dim dtr As SqlDataReader
            Dim cmd As New SqlCommand(Sql, Con)
            cmd.Parameters.AddWithValue("@SalesNo", SalesNo)
            cmd.Parameters.AddWithValue("@CompID", MyCompanyID)
            ' CurAcYear is coalesced so that Nothing is never passed as a parameter value. The
            ' same expression is repeated for every query below, so that all four reads see the
            ' same year filter.
            cmd.Parameters.AddWithValue("@Year", If(CurAcYear, ""))
            dtr = cmd.ExecuteReader
            If dtr.HasRows = True Then
                ' modkey and DataLoad are set before any control is filled. DataLoad stays True
                ' until the end of a load that finds a header row, where it is set back to False.
                modkey = 2
                ' Only the first matching header row is read. If several rows match the key, the
                ' rest are ignored.
                dtr.Read()
                DataLoad = True
                With dtr
                    TransID = dtr.Item("transid")
                    TransRefNumber = dtr.Item("transrefno")
                    SalesReturnID = dtr.Item("SalesReturnID")
                    Label3.Text = dtr.Item("Salesreturnrefno")
                    ' The return date is formatted with CSDateFormat before it is assigned. It is
                    ' then used both for the month's sales total and, when ShowBalOnEntryDate is
                    ' set, for the balance date.
                    DateEdit1.DateTime = Format(dtr.Item("returndate"), CSDateFormat)
                    LabelControl25.Text = Format(CurBalance.TotalSalesOfMonth(DateEdit1.DateTime), CSGenDecNos)
                    TextEdit2.Text = dtr.Item("Customername")
                    CustomerID = dtr.Item("CustomerID")
                    LedgerID = dtr.Item("ledgerid")
                    ' The party master is preferred for the address. DisType and PriceGrp are set
                    ' only when the party row exists, so they keep their earlier values when it
                    ' does not.
                    Dim cmdParty As New SqlCommand("SELECT street, area, place, pincode, pricegroup, distype FROM partymast WHERE partyid=@PartyID", Con)
                    cmdParty.Parameters.AddWithValue("@PartyID", CustomerID)
                    Dim dtrParty As SqlDataReader = cmdParty.ExecuteReader(CommandBehavior.CloseConnection)
                    If dtrParty.HasRows = True Then
                        dtrParty.Read()
                        TextEdit3.Text = dtrParty.Item("street")
                        TextEdit4.Text = dtrParty.Item("area")
                        TextEdit5.Text = dtrParty.Item("place")
                        TextEdit6.Text = dtrParty.Item("pincode")
                        DisType = dtrParty.Item("distype")
                        PriceGrp = dtrParty.Item("pricegroup")
                    Else
                        TextEdit3.Text = dtr.Item("street")
                        TextEdit4.Text = dtr.Item("area")
                        TextEdit5.Text = dtr.Item("place")
                        TextEdit6.Text = dtr.Item("pincode")
                    End If
                    ' ShowBalOnEntryDate picks the date the balance is taken at: the return's own
                    ' date or CSToDate. In each branch the label is overwritten on every pass
                    ' through the dictionary, so if it held several pairs the last one enumerated
                    ' would be shown.
                    If ShowBalOnEntryDate = True Then
                        Dim CurBal As Dictionary(Of Decimal, String) = CurBalance.CurLedBalance(LedgerID, DateEdit1.DateTime, CurAcYear)
                        For Each kvp As KeyValuePair(Of Decimal, String) In CurBal
                            LabelControl24.Text = Format(kvp.Key, CSGenDecNos) & " " & kvp.Value
                        Next
                    Else
                        Dim CurBal As Dictionary(Of Decimal, String) = CurBalance.CurLedBalance(LedgerID, CSToDate, CurAcYear)
                        For Each kvp As KeyValuePair(Of Decimal, String) In CurBal
                            LabelControl24.Text = Format(kvp.Key, CSGenDecNos) & " " & kvp.Value
                        Next
                    End If

                    ComboBoxEdit8.Text = dtr.Item("Salesledger")
                    SalesREturnLedgerID = dtr.Item("Salesledgerid")
                    ComboBoxEdit11.Text = dtr.Item("SalesType")
                    ComboBoxEdit9.Text = dtr.Item("creditcash")
                    ComboBoxEdit10.Text = dtr.Item("returntype")
                    ' Both totals are passed through GetLabelAlign with the label's current
                    ' position and width. Label2 is aligned again at the end of the load with
                    ' fixed values.
                    Label2.Text = GetLabelAlign(Label2, Label2.Left, Label2.Width, dtr.Item("subtotal"))
                    Label1.Text = GetLabelAlign(Label1, Label1.Left, Label1.Width, dtr.Item("billamount"))
                    TextEdit17.Text = Format(dtr.Item("roff"), CSGenDecNos)
                    TextEdit8.Text = dtr.Item("transportname")
                    TextEdit9.Text = dtr.Item("vehicleno")
                    TextEdit7.Text = dtr.Item("receiptno")
                    ComboBoxEdit7.Text = dtr.Item("freight")
                    TextEdit1.Text = dtr.Item("packingdetails")
                    CashLedgerID = dtr.Item("cashledgerid")
                    CashLedgerName = dtr.Item("cashledgername")
                End With

                ' The grid is cleared before LoadSalesGridColsType runs and before any rows are
                ' added. incr serves as the row index, so it is only correct while the grid starts
                ' empty and each Rows.Add appends at the end.
                DataGridView1.Rows.Clear()
                LoadSalesGridColsType()
                ' incr is an Integer, so it counts every line.
                Dim incr As Integer = 0
                Sql = "SELECT * FROM Salesreturndetail WHERE SalesReturnID=@SalesReturnID and CompID =@CompID and  year=@Year order by slno"
                Dim cmd1 As New SqlCommand(Sql, Con)
                cmd1.Parameters.AddWithValue("@SalesReturnID", SalesReturnID)
                cmd1.Parameters.AddWithValue("@CompID", MyCompanyID)
                cmd1.Parameters.AddWithValue("@Year", If(CurAcYear, ""))
                Dim dtReader As SqlDataReader = cmd1.ExecuteReader()
                If dtReader.HasRows = True Then
                    While dtReader.Read
                        With Me.DataGridView1
                            .Rows.Add()
                            ' The serial number is the grid's row count just after the add.
                            ' Because the query orders by slno, serials follow the stored line
                            ' order rather than the stored slno values.
                            .Item("slnocol", incr).Value = .RowCount
                            .Item("itemcodecol", incr).Value = dtReader.Item("itemcode")
                            .Item("itemnamecol", incr).Value = dtReader.Item("itemname")
                            ' Quantities in the item's main unit keep the item's decimal places,
                            ' while any other unit is shown with none. For example, qty 2.5 with
                            ' decplace 3 in the main unit shows as 2.500. Free quantity below
                            ' follows the same rule.
                            If dtReader.Item("qtyunit") = dtReader.Item("mainunit") Then
                                .Item("qtycol", incr).Value = FormatNumber(dtReader.Item("qty"), dtReader.Item("decplace"))
                            Else
                                .Item("qtycol", incr).Value = FormatNumber(dtReader.Item("qty"), 0)
                            End If
                            .Item("qtyunitcol", incr).Value = dtReader.Item("qtyunit")
                            If dtReader.Item("qtyunit") = dtReader.Item("mainunit") Then
                                .Item("freecol", incr).Value = FormatNumber(dtReader.Item("free"), dtReader.Item("decplace"))
                            Else
                                .Item("freecol", incr).Value = FormatNumber(dtReader.Item("free"), 0)
                            End If
                            .Item("pricecol", incr).Value = Format(dtReader.Item("price"), CSGenDecNos)
                            .Item("priceunitcol", incr).Value = dtReader.Item("priceunit")
                            .Item("discol", incr).Value = Format(dtReader.Item("dis"), CSGenDecNos)
                            .Item("schemediscol", incr).Value = Format(dtReader.Item("sdis"), CSGenDecNos)
                            .Item("amountcol", incr).Value = Format(dtReader.Item("amount"), CSGenDecNos)
                            ' Unit, tax, godown and description columns are copied without
                            ' formatting, so the values stored on the line are carried back into
                            ' the grid.
                            .Item("itemidcol", incr).Value = dtReader.Item("itemid")
                            .Item("mainunitcol", incr).Value = dtReader.Item("mainunit")
                            .Item("innerunitcol", incr).Value = dtReader.Item("innerunit")
                            .Item("unittypecol", incr).Value = dtReader.Item("unittype")
                            .Item("decplacecol", incr).Value = dtReader.Item("decplace")
                            .Item("unitnoscol", incr).Value = dtReader.Item("unitnos")
                            .Item("Salespercol", incr).Value = dtReader.Item("Salesper")
                            .Item("vatpercol", incr).Value = dtReader.Item("vatper")
                            .Item("dutytypecol", incr).Value = dtReader.Item("dutytype")
                            .Item("descriptioncol", incr).Value = dtReader.Item("description")
                            .Item("isdescselectedcol", incr).Value = dtReader.Item("isdescselected")
                            .Item("godidcol", incr).Value = dtReader.Item("godid")
                            .Item("godnamecol", incr).Value = dtReader.Item("godname")
                            ' itemid is written a second time into olditemidcol, so the loaded
                            ' item is held apart from itemidcol.
                            .Item("olditemidcol", incr).Value = dtReader.Item("itemid")
                            incr = incr + 1
                        End With
                    End While
                    ' Clearing CurrentCell leaves no cell selected after the fill. This happens
                    ' only when rows were read.
                    DataGridView1.CurrentCell = Nothing
                End If

                ' The row index is reset before each grid, because each grid is cleared and
                ' refilled from row 0.
                incr = 0
                DataGridView2.Rows.Clear()
                Sql = "SELECT * FROM Salesreturnsub WHERE SalesReturnID=@SalesReturnID and CompID =@CompID and  year=@Year order by slno"
                Dim cmd2 As New SqlCommand(Sql, Con)
                cmd2.Parameters.AddWithValue("@SalesReturnID", SalesReturnID)
                cmd2.Parameters.AddWithValue("@CompID", MyCompanyID)
                cmd2.Parameters.AddWithValue("@Year", If(CurAcYear, ""))
                Dim sdtrSub As SqlDataReader = cmd2.ExecuteReader()
                If sdtrSub.HasRows = True Then
                    While sdtrSub.Read
                        With Me.DataGridView2
                            .Rows.Add()
                            .Item("addlesscol", incr).Value = sdtrSub.Item("addless")
                            .Item("detailscol", incr).Value = sdtrSub.Item("ledgername")
                            ' The amount cell's display format comes from CurBalance.GridMask(2),
                            ' and its value is already formatted text with CSGenDecNos.
                            .Item("amountcol1", incr).Style.Format = CurBalance.GridMask(2)
                            .Item("amountcol1", incr).Value = Format(sdtrSub.Item("amount"), CSGenDecNos)
                            .Item("ledgeridcol1", incr).Value = sdtrSub.Item("ledgerid")
                            .Item("taxpercol", incr).Value = sdtrSub.Item("taxper")
                            .Item("taxtypecol", incr).Value = sdtrSub.Item("taxtype")
                            ' Each new row's amount cell is made current while the fill runs, and
                            ' the selection is cleared once all rows are in.
                            DataGridView2.CurrentCell = .Item("amountcol1", incr)
                            incr = incr + 1
                        End With
                    End While
                    DataGridView2.CurrentCell = Nothing
                End If
                incr = 0
                DGVBills.Rows.Clear()
                ' DGVBillLoad is raised before the bill grid is cleared and filled. It is reset to
                ' False only inside the has-rows branch, so when no bills are linked it remains
                ' True after this load.
                DGVBillLoad = True
                ' Linked bills are matched on both the return ID and the reference number, and
                ' they are listed by bill date. The reference number is taken from Label3, which
                ' the header read filled earlier.
                Sql = "SELECT SalesBillMain.SalesBillID, SalesBillMain.SalesBillrefNo, SalesBillMain.SalesDate, " _
                & "SalesBillMain.BillAmount, salesReturnBills.ReturnAmount " _
                & "FROM SalesReturnBills INNER JOIN " _
                & "SalesBillMain ON SalesReturnBills.SalesBillID = SalesBillMain.SalesBillID " _
                & "WHERE (SalesReturnBills.SalesReturnID = @SalesReturnID) AND (SalesReturnBills.SalesReturnRefNo = @SalesReturnRefNo) " _
                & "AND (SalesReturnBills.CompID = @CompID) AND " _
                & "(SalesReturnBills.Year = @Year) ORDER BY SalesBillMain.SalesDate"

                Dim cmdBill As New SqlCommand(Sql, Con)
                cmdBill.Parameters.AddWithValue("@SalesReturnID", SalesReturnID)
                ' This parameter reads Label3.Text, so it depends on the header having been loaded
                ' first in this same call.
                cmdBill.Parameters.AddWithValue("@SalesReturnRefNo", Label3.Text)
                cmdBill.Parameters.AddWithValue("@CompID", MyCompanyID)
                cmdBill.Parameters.AddWithValue("@Year", If(CurAcYear, ""))
                Dim BillReader As SqlDataReader = cmdBill.ExecuteReader()
                If BillReader.HasRows = True Then

                    While BillReader.Read
                        With Me.DGVBills
                            .Rows.Add()
                            .Item("billnocol1", incr).Value = BillReader.Item("salesbillrefno")
                            .Item("billdatecol1", incr).Value = Format(BillReader.Item("salesdate"), CSDateFormat)
                            .Item("billamtcol1", incr).Value = Format(BillReader.Item("billamount"), CSGenDecNos)
                            .Item("returnamtcol1", incr).Value = Format(BillReader.Item("returnamount"), CSGenDecNos)
                            .Item("billidcol1", incr).Value = BillReader.Item("salesbillid")
                            incr = incr + 1
                        End With
                    End While
                    DGVBills.CurrentCell = Nothing
                    DGVBillLoad = False
                End If

                ' Label2 is aligned again with fixed left and width values, using the subtotal
                ' text it already holds.
                Label2.Text = GetLabelAlign(Label2, 852, 36, Label2.Text)
                ' After a successful load, the timer is stopped, the status label is hidden,
                ' DataLoad is cleared and focus moves to the return date.
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
                DataLoad = False
                DateEdit1.Focus()
            End If
            Return Nothing
        End Using
    End Function

    ''' <summary>
    ''' Each text change shows the ledger lookup grid and refills its table. The filter depends on
    ''' whether the current add/less row is Less (credit, with certainbln True) or Add (debit). Any
    ''' other value in column 0 leaves DebCre and certainbln False and stringDebCre empty. The
    ''' handler reads DataGridView2.CurrentRow, so it expects that grid to have a current row.
    ''' </summary>
    Private Sub TextEdit24_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit24.TextChanged
        LedMastQueryDataGridView.Visible = True
        Dim DebCre As Boolean = False
        Dim certainbln As Boolean = False
        Dim stringDebCre As String = ""
        If DataGridView2(0, DataGridView2.CurrentRow.Index).Value = "Less" Then
            DebCre = False
            certainbln = True : stringDebCre = "Credit"
        ElseIf DataGridView2(0, DataGridView2.CurrentRow.Index).Value = "Add" Then
            DebCre = True
            certainbln = False : stringDebCre = "Debit"
        End If
        ' Blank or whitespace-only text uses the unfiltered fill methods, while any other text
        ' uses the Like variants that also take TextEdit24.Text.
        If Trim(TextEdit24.Text) = "" Then
            Try
                Dim InTaxSubGroup As Boolean = False
                Dim InTaxGroup As Boolean = False

                ' Nothing is refilled unless IsInQueryFound finds a setup for this sales type. The
                ' two flags then choose among three fill methods. When both flags are False, no
                ' method runs and the grid keeps its previous rows.
                If IsInQueryFound("Sales Return", ComboBoxEdit11.Text) Then
                    InTaxSubGroup = GetInTaxSubGrpQuery(stringDebCre, "Sales Return", ComboBoxEdit11.Text)
                    InTaxGroup = GetInTaxGrpQuery(stringDebCre, "Sales Return", ComboBoxEdit11.Text)

                    If InTaxSubGroup = True And InTaxGroup = True Then
                        TALedMastQuery.InTaxGrpSubGrp(EasyaccountDataSet.LedMastQuery, MyCompanyID, CurAcYear, True, DebCre, ComboBoxEdit11.Text, "Sales Return", certainbln)
                    ElseIf InTaxSubGroup = True And InTaxGroup = False Then
                        TALedMastQuery.InTaxSubGrp(EasyaccountDataSet.LedMastQuery, MyCompanyID, CurAcYear, True, DebCre, ComboBoxEdit11.Text, "Sales Return", certainbln)
                    ElseIf InTaxSubGroup = False And InTaxGroup = True Then
                        TALedMastQuery.InTaxGrp(EasyaccountDataSet.LedMastQuery, MyCompanyID, CurAcYear, True, DebCre, ComboBoxEdit11.Text, "Sales Return", certainbln)
                    End If
                End If

            Catch ex As Exception
                ' Any failure in the lookup or the fill is shown in a message box rather than
                ' passed on to the caller.
                MessageBox.Show(ex.Message)
            End Try
        Else
            Try
                Dim InTaxSubGroup As Boolean = False
                Dim InTaxGroup As Boolean = False

                If IsInQueryFound("Sales Return", ComboBoxEdit11.Text) Then
                    InTaxSubGroup = GetInTaxSubGrpQuery(stringDebCre, "Sales Return", ComboBoxEdit11.Text)
                    InTaxGroup = GetInTaxGrpQuery(stringDebCre, "Sales Return", ComboBoxEdit11.Text)

                    If InTaxSubGroup = True And InTaxGroup = True Then
                        TALedMastQuery.InTaxGrpSubGrpLike(EasyaccountDataSet.LedMastQuery, MyCompanyID, CurAcYear, TextEdit24.Text, True, DebCre, ComboBoxEdit11.Text, "Sales Return", certainbln)
                    ElseIf InTaxSubGroup = True And InTaxGroup = False Then
                        TALedMastQuery.InTaxSubGrpLike(EasyaccountDataSet.LedMastQuery, MyCompanyID, CurAcYear, TextEdit24.Text, True, DebCre, ComboBoxEdit11.Text, "Sales Return", certainbln)
                    ElseIf InTaxSubGroup = False And InTaxGroup = True Then
                        TALedMastQuery.InTaxGrpLike(EasyaccountDataSet.LedMastQuery, MyCompanyID, CurAcYear, TextEdit24.Text, True, DebCre, ComboBoxEdit11.Text, "Sales Return", certainbln)
                    End If
                End If

            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Repeats the TextChanged logic, so that the lookup list is shown and filled as soon as the
    ''' box takes focus, even before anything is typed. Any change to the filter rules has to be
    ''' made in both handlers to keep them the same.
    ''' </summary>
    Private Sub TextEdit24_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit24.GotFocus
        LedMastQueryDataGridView.Visible = True
        Dim DebCre As Boolean = False
        Dim certainbln As Boolean = False
        Dim stringDebCre As String = ""
        If DataGridView2(0, DataGridView2.CurrentRow.Index).Value = "Less" Then
            DebCre = False
            certainbln = True : stringDebCre = "Credit"
        ElseIf DataGridView2(0, DataGridView2.CurrentRow.Index).Value = "Add" Then
            DebCre = True
            certainbln = False : stringDebCre = "Debit"
        End If
        ' Entering an empty box lists every ledger that matches the tax group rules. Entering a
        ' box that already has text narrows the list to that text straight away.
        If Trim(TextEdit24.Text) = "" Then
            Try
                Dim InTaxSubGroup As Boolean = False
                Dim InTaxGroup As Boolean = False

                ' The same sales type setup check and the same three-way choice of fill method
                ' apply here as in TextChanged.
                If IsInQueryFound("Sales Return", ComboBoxEdit11.Text) Then
                    InTaxSubGroup = GetInTaxSubGrpQuery(stringDebCre, "Sales Return", ComboBoxEdit11.Text)
                    InTaxGroup = GetInTaxGrpQuery(stringDebCre, "Sales Return", ComboBoxEdit11.Text)

                    If InTaxSubGroup = True And InTaxGroup = True Then
                        TALedMastQuery.InTaxGrpSubGrp(EasyaccountDataSet.LedMastQuery, MyCompanyID, CurAcYear, True, DebCre, ComboBoxEdit11.Text, "Sales Return", certainbln)
                    ElseIf InTaxSubGroup = True And InTaxGroup = False Then
                        TALedMastQuery.InTaxSubGrp(EasyaccountDataSet.LedMastQuery, MyCompanyID, CurAcYear, True, DebCre, ComboBoxEdit11.Text, "Sales Return", certainbln)
                    ElseIf InTaxSubGroup = False And InTaxGroup = True Then
                        TALedMastQuery.InTaxGrp(EasyaccountDataSet.LedMastQuery, MyCompanyID, CurAcYear, True, DebCre, ComboBoxEdit11.Text, "Sales Return", certainbln)
                    End If
                End If

            Catch ex As Exception
                ' Errors are reported the same way as in TextChanged.
                MessageBox.Show(ex.Message)
            End Try
        Else
            Try
                Dim InTaxSubGroup As Boolean = False
                Dim InTaxGroup As Boolean = False

                If IsInQueryFound("Sales Return", ComboBoxEdit11.Text) Then
                    InTaxSubGroup = GetInTaxSubGrpQuery(stringDebCre, "Sales Return", ComboBoxEdit11.Text)
                    InTaxGroup = GetInTaxGrpQuery(stringDebCre, "Sales Return", ComboBoxEdit11.Text)

                    If InTaxSubGroup = True And InTaxGroup = True Then
                        TALedMastQuery.InTaxGrpSubGrpLike(EasyaccountDataSet.LedMastQuery, MyCompanyID, CurAcYear, TextEdit24.Text, True, DebCre, ComboBoxEdit11.Text, "Sales Return", certainbln)
                    ElseIf InTaxSubGroup = True And InTaxGroup = False Then
                        TALedMastQuery.InTaxSubGrpLike(EasyaccountDataSet.LedMastQuery, MyCompanyID, CurAcYear, TextEdit24.Text, True, DebCre, ComboBoxEdit11.Text, "Sales Return", certainbln)
                    ElseIf InTaxSubGroup = False And InTaxGroup = True Then
                        TALedMastQuery.InTaxGrpLike(EasyaccountDataSet.LedMastQuery, MyCompanyID, CurAcYear, TextEdit24.Text, True, DebCre, ComboBoxEdit11.Text, "Sales Return", certainbln)
                    End If
                End If

            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Each typed character is replaced by the result of CurBalance.TCase, which is given the
    ''' character and the box's current text. TextChanged then sees the replaced character.
    ''' </summary>
    Private Sub TextEdit24_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit24.KeyPress
        e.KeyChar = CurBalance.TCase(e.KeyChar, TextEdit24.Text)
    End Sub

End Class
