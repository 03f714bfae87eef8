' Reloads a saved sales entry into the SalesQuote form and drives the ledger lookup for the
' add/less charges field. DataReload reads one SalesProMain header row, then its SalesProDetail
' item lines into DataGridView1 and its SalesProSub charge lines into DataGridView2, all over one
' connection. The header must load first, because the detail and charge queries are keyed on the
' SalesBillID and reference number it sets. The DGVLoad and DataLoadDGV2 flags are True only while
' that loading runs. The TextEdit24 handlers read the current row of DataGridView2 to pick debit
' or credit ledgers and refill EasyaccountDataSet.LedMastQuery.
Imports System.Data.SqlClient
Imports System.Configuration
Imports System.Drawing.Printing
Imports DevExpress.XtraEditors

Partial Public Class SalesQuote
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Finds the header either by voucher name plus reference number (CallFrom 0) or by bill id
    ''' (CallFrom 1), always limited to MyCompanyID and CurAcYear. When no header row matches, no
    ''' field or grid changes, and only the focus move at the end runs. It returns no value.
    ''' </summary>
    Private Function DataReload(ByVal SalesNo As Integer, ByVal CallFrom As Byte, ByVal VNAme As String)
        Dim MyConnectionString = ConfigurationManager.AppSettings("MyConnectionString")
        Using TACon As New SqlConnection(MyConnectionString)
            TACon.Open()
            Dim TADr As SqlDataReader
            Dim TACmd As SqlCommand
            Dim TASqlQry As String = ""
            ' Any CallFrom other than 0 or 1 leaves the query text empty.
            If CallFrom = 0 Then
                TASqlQry = "SELECT * FROM SalesProMain WHERE salesvname=@VName and Salesbillrefno=@SalesNo and CompID =@CompID and year=@Year"
            ElseIf CallFrom = 1 Then
                TASqlQry = "SELECT * FROM SalesProMain WHERE Salesbillid=@SalesNo and CompID =@CompID and year=@Year"
            End If
            TACmd = New SqlCommand(TASqlQry, TACon)
            ' @VName is added on both paths, although only the CallFrom 0 query uses it. Nothing
            ' becomes an empty string for the name and the year.
            TACmd.Parameters.AddWithValue("@VName", If(VNAme, ""))
            TACmd.Parameters.AddWithValue("@SalesNo", SalesNo)
            TACmd.Parameters.AddWithValue("@CompID", MyCompanyID)
            TACmd.Parameters.AddWithValue("@Year", If(CurAcYear, ""))
            TADr = TACmd.ExecuteReader()
            ' Only the first matching header row is read.
            If TADr.HasRows = True Then
                TADr.Read()
                ' DGVLoad stays True from here until the grids are filled at the end of this
                ' block.
                DGVLoad = True
                With TADr
                    ' SalesBillID and the reference number in TextEdit26 feed the detail and
                    ' charge queries below, so they must be set before those queries run.
                    SalesBillID = .Item("Salesbillid")
                    TextEdit26.Text = .Item("Salesbillrefno")
                    DateEdit1.DateTime = .Item("Salesdate")
                    ' Shows the figure CurBalance.TotalSalesOfMonth gives for the bill date, so it
                    ' depends on DateEdit1 being set on the line above.
                    LabelControl25.Text = Format(CurBalance.TotalSalesOfMonth(DateEdit1.DateTime), CSGenDecNos)
                    TextEdit2.Text = .Item("Customername")
                    CustomerID = .Item("CustomerID")
                    LedgerID = .Item("ledgerid")
                    'Customer Ledger Pop
                    Dim CustCmd As New SqlCommand("SELECT street, area, place, pincode, pricegroup, distype FROM partymast WHERE partyid=" & CustomerID, TACon)
                    ' CommandBehavior.CloseConnection ties closing this reader to closing TACon.
                    Dim CustDR As SqlDataReader = CustCmd.ExecuteReader(CommandBehavior.CloseConnection)
                    ' When the customer is in partymast, the address comes from the master and
                    ' DisType and PriceGrp are refreshed. Otherwise the address stored on the
                    ' header row is used, and DisType and PriceGrp keep whatever values they had
                    ' before.
                    If CustDR.HasRows = True Then
                        CustDR.Read()
                        TextEdit3.Text = CustDR.Item("street")
                        TextEdit4.Text = CustDR.Item("area")
                        TextEdit5.Text = CustDR.Item("place")
                        TextEdit6.Text = CustDR.Item("pincode")
                        DisType = CustDR.Item("distype")
                        PriceGrp = CustDR.Item("pricegroup")
                    Else
                        TextEdit3.Text = .Item("street")
                        TextEdit4.Text = .Item("area")
                        TextEdit5.Text = .Item("place")
                        TextEdit6.Text = .Item("pincode")
                    End If

                    ' The balance is taken as at the bill date when ShowBalOnEntryDate is set, and
                    ' otherwise as at CSToDate. Each dictionary entry overwrites LabelControl24,
                    ' so the entry enumerated last is the one shown, and an empty result leaves
                    ' the label unchanged.
                    If ShowBalOnEntryDate = True Then
                        Dim MyLedBal As Dictionary(Of Decimal, String)
                        MyLedBal = CurBalance.CurLedBalance(LedgerID, DateEdit1.DateTime, CurAcYear)
                        For Each keyValues As KeyValuePair(Of Decimal, String) In MyLedBal
                            LabelControl24.Text = Format(keyValues.Key, CSGenDecNos) & " " & keyValues.Value
                        Next
                    Else
                        Dim MyLedBal As Dictionary(Of Decimal, String)
                        MyLedBal = CurBalance.CurLedBalance(LedgerID, CSToDate, CurAcYear)
                        For Each keyValues As KeyValuePair(Of Decimal, String) In MyLedBal
                            LabelControl24.Text = Format(keyValues.Key, CSGenDecNos) & " " & keyValues.Value
                        Next
                    End If

                    ComboBoxEdit8.Text = .Item("Salesledger")
                    SalesLedgerID = .Item("Salesledgerid")
                    ComboBoxEdit11.Text = .Item("SalesVName")
                    ComboBoxEdit19.Text = .Item("pricelistno")
                    TextEdit11.Text = .Item("podate")
                    TextEdit13.Text = .Item("dcdate")
                    ' The subtotal and bill amount are aligned within each label's own current
                    ' Left and Width. Label2 is re-aligned later with fixed figures.
                    Label2.Text = GetLabelAlign(Label2, Label2.Left, Label2.Width, .Item("subtotal"))
                    Label1.Text = GetLabelAlign(Label1, Label1.Left, Label1.Width, .Item("billamount"))
                    TextEdit17.Text = Format(.Item("roff"), CSGenDecNos)
                    TextEdit1.Text = .Item("packingdetails")
                    ComboBoxEdit12.Text = .Item("agent")
                    AgentLedgerID = .Item("agentid")
                    TextEdit15.Text = Format(.Item("agentper"), CSGenDecNos)
                    TextEdit16.Text = Format(.Item("agentamt"), CSGenDecNos)
                    BankID = .Item("bankid")
                    ComboBoxEdit18.Text = .Item("bankname")
                    AgentComLedgerID = .Item("agentcomledgerid")
                    ComboBoxEdit17.Text = .Item("agentcomledger")
                    ' Only these four delivery-address fields are checked for DBNull and turned
                    ' into empty text. The other header columns are assigned directly.
                    If IsDBNull(.Item("pcompname")) = False Then
                        ComboBoxEdit13.Text = .Item("pcompname")
                    Else
                        ComboBoxEdit13.Text = ""
                    End If
                    If IsDBNull(.Item("pstreet")) = False Then
                        ComboBoxEdit14.Text = .Item("pstreet")
                    Else
                        ComboBoxEdit14.Text = ""
                    End If
                    If IsDBNull(.Item("parea")) = False Then
                        ComboBoxEdit15.Text = .Item("parea")
                    Else
                        ComboBoxEdit15.Text = ""
                    End If
                    If IsDBNull(.Item("pplace")) = False Then
                        ComboBoxEdit16.Text = .Item("pplace")
                    Else
                        ComboBoxEdit16.Text = ""
                    End If
                    TextEdit10.Text = .Item("manpo")
                    TextEdit27.Text = .Item("mandc")
                    TextEdit28.Text = .Item("remarks")
                    ' The due date is formatted to a string with CSDateFormat and converted back
                    ' to a date on assignment, so that format must parse back under the current
                    ' culture. The rental dates below go through the same round trip.
                    DateEdit6.DateTime = Format(.Item("duedate"), CSDateFormat)
                    ComboBoxEdit20.Text = .Item("billdivision")
                    ' This reads as (Text = "Rental Bill") = True, so the rental panel shows only
                    ' for that exact division text. The rental dates are still loaded for every
                    ' division.
                    If ComboBoxEdit20.Text = "Rental Bill" = True Then
                        PanelControl1.Visible = True
                    Else
                        PanelControl1.Visible = False
                    End If
                    'Rental Month
                    DateEdit2.DateTime = Format(.Item("rentalfromdate"), CSDateFormat)
                    DateEdit3.DateTime = Format(.Item("rentaltodate"), CSDateFormat)


                End With

                With DataGridView1
                    ' Clearing first means each added row lands at index I, which counts from 0 in
                    ' step with the reader.
                    .Rows.Clear()
                    ' Column setup runs before any row is added, so the named columns used below
                    ' are in place.
                    Call LoadSalesGridColsType()
                    Dim I As Integer = 0
                    Dim MySQLQuery As String
                    ' Lines come back ordered by slno, so grid order matches the saved serial
                    ' order. The grid's serial number is renumbered from RowCount just after each
                    ' Add, not copied from slno.
                    MySQLQuery = "SELECT * FROM SalesProDetail WHERE Salesbillid=@BillID and Salesbillrefno=@RefNo and CompID =@CompID and year=@Year order by slno"
                    Dim Mycmd As New SqlCommand(MySQLQuery, TACon)
                    Mycmd.Parameters.AddWithValue("@BillID", SalesBillID)
                    Mycmd.Parameters.AddWithValue("@RefNo", TextEdit26.Text)
                    Mycmd.Parameters.AddWithValue("@CompID", MyCompanyID)
                    Mycmd.Parameters.AddWithValue("@Year", If(CurAcYear, ""))
                    Dim MyDR As SqlDataReader = Mycmd.ExecuteReader
                    If MyDR.HasRows Then
                        While MyDR.Read
                            With DataGridView1
                                .Rows.Add()
                                .Item("slnocol", I).Value = .RowCount
                                .Item("itemcodecol", I).Value = MyDR.Item("itemcode")
                                .Item("itemnamecol", I).Value = MyDR.Item("itemname")
                                ' Quantity and free quantity keep decplace decimals only when
                                ' entered in the main unit, and otherwise show none. For example,
                                ' qty 12 with decplace 2 shows "12.00" in the main unit and "12"
                                ' in an inner unit.
                                If MyDR.Item("qtyunit") = MyDR.Item("mainunit") Then
                                    .Item("qtycol", I).Value = FormatNumber(MyDR.Item("qty"), MyDR.Item("decplace"), TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
                                Else
                                    .Item("qtycol", I).Value = FormatNumber(MyDR.Item("qty"), 0, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
                                End If
                                .Item("qtyunitcol", I).Value = MyDR.Item("qtyunit")
                                If MyDR.Item("qtyunit") = MyDR.Item("mainunit") Then
                                    .Item("freecol", I).Value = FormatNumber(MyDR.Item("free"), MyDR.Item("decplace"), TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
                                Else
                                    .Item("freecol", I).Value = FormatNumber(MyDR.Item("free"), 0, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
                                End If
                                .Item("pricecol", I).Value = Format(MyDR.Item("price"), CSGenDecNos)
                                .Item("priceunitcol", I).Value = MyDR.Item("priceunit")
                                .Item("discol", I).Value = Format(MyDR.Item("dis"), CSGenDecNos)
                                .Item("schemediscol", I).Value = Format(MyDR.Item("sdis"), CSGenDecNos)
                                .Item("amountcol", I).Value = Format(MyDR.Item("amount"), CSGenDecNos)

                                ' The hidden columns carry unit, tax, duty and cost data for each
                                ' line. olditemidcol keeps the item id as loaded, apart from
                                ' itemidcol, which can change later.
                                .Item("itemidcol", I).Value = MyDR.Item("itemid")
                                .Item("mainunitcol", I).Value = MyDR.Item("mainunit")
                                .Item("innerunitcol", I).Value = MyDR.Item("innerunit")
                                .Item("unittypecol", I).Value = MyDR.Item("unittype")
                                .Item("decplacecol", I).Value = MyDR.Item("decplace")
                                .Item("unitnoscol", I).Value = MyDR.Item("unitnos")
                                .Item("Salespercol", I).Value = MyDR.Item("Salesper")
                                .Item("vatpercol", I).Value = MyDR.Item("vatper")
                                .Item("dutytypecol", I).Value = MyDR.Item("dutytype")
                                .Item("descriptioncol", I).Value = MyDR.Item("description")
                                .Item("purpricecol", I).Value = MyDR.Item("purprice")
                                .Item("olditemidcol", I).Value = MyDR.Item("itemid")
                                I = I + 1
                            End With
                        End While
                        ' Clearing the current cell leaves no line selected after the load.
                        .CurrentCell = Nothing
                    End If
                End With
                'Load
                Dim I1 As Integer = 0
                ' DataLoadDGV2 is True only while DataGridView2 is refilled here, and it is reset
                ' right after the loop.
                DataGridView2.Rows.Clear()
                DataLoadDGV2 = True
                Dim MySQLQuery1 As String
                ' The charge (add/less) lines use the same bill id, reference number, company and
                ' year keys as the item lines, ordered by slno.
                MySQLQuery1 = "SELECT * FROM SalesProSub WHERE Salesbillid=@BillID and Salesbillrefno=@RefNo and CompID =@CompID and year=@Year order by slno"
                Dim MyCmd1 As New SqlCommand(MySQLQuery1, TACon)
                MyCmd1.Parameters.AddWithValue("@BillID", SalesBillID)
                MyCmd1.Parameters.AddWithValue("@RefNo", TextEdit26.Text)
                MyCmd1.Parameters.AddWithValue("@CompID", MyCompanyID)
                MyCmd1.Parameters.AddWithValue("@Year", If(CurAcYear, ""))
                Dim MyDR1 As SqlDataReader = MyCmd1.ExecuteReader
                If MyDR1.HasRows Then
                    While MyDR1.Read
                        With DataGridView2
                            .Rows.Add()
                            .Item("addlesscol", I1).Value = MyDR1.Item("addless")
                            .Item("detailscol", I1).Value = MyDR1.Item("ledgername")
                            ' The amount cell gets the display mask from CurBalance.GridMask(2)
                            ' before its value is set.
                            .Item("amountcol1", I1).Style.Format = CurBalance.GridMask(2)
                            .Item("amountcol1", I1).Value = Format(MyDR1.Item("amount"), CSGenDecNos)
                            .Item("ledgeridcol1", I1).Value = MyDR1.Item("ledgerid")
                            .Item("taxtypecol", I1).Value = MyDR1.Item("taxtype")
                            .Item("taxpercol", I1).Value = MyDR1.Item("taxper")
                            ' Each charge row becomes current in turn, and then the current cell
                            ' is cleared. After a load, DataGridView2.CurrentRow is therefore
                            ' Nothing, and the TextEdit24 handlers fall back to both flags being
                            ' False.
                            .CurrentCell = .Item("amountcol1", I1)
                            I1 = I1 + 1
                        End With
                    End While
                    DataGridView2.CurrentCell = Nothing
                End If
                DataLoadDGV2 = False
                ' Label2 is re-aligned with a fixed left of 852 and width 36, using the text set
                ' from the subtotal earlier.
                Label2.Text = GetLabelAlign(Label2, 852, 36, Label2.Text)

                ' Timer1 and the status label are switched off only when a header row was found
                ' and loaded.
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
                DGVLoad = False
            End If
        End Using
        ' The focus moves to the bill date whether or not a record was found.
        DateEdit1.Focus()
    End Function
    ''' <summary>
    ''' Refills the ledger lookup list when the charge ledger field gets focus. The list grid is
    ''' made visible even when no query runs.
    ''' </summary>
    Private Sub TextEdit24_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit24.GotFocus
        LedMastQueryDataGridView.Visible = True
        Dim DebitGrd As Boolean = False
        Dim CreditGrd As Boolean = False
        Dim AddLess As String = ""
        ' CurrentRow is Nothing after loading clears the current cell or when DataGridView2 has no
        ' rows. An Add charge looks up credit-side ledgers and a Less charge debit-side ones. No
        ' current row or any other value leaves both flags False and AddLess empty.
        If DataGridView2.CurrentRow IsNot Nothing AndAlso DataGridView2.Item(0, DataGridView2.CurrentRow.Index).Value = "Add" Then
            DebitGrd = False
            CreditGrd = True
            AddLess = "Credit"
        ElseIf DataGridView2.CurrentRow IsNot Nothing AndAlso DataGridView2.Item(0, DataGridView2.CurrentRow.Index).Value = "Less" Then
            DebitGrd = True
            CreditGrd = False
            AddLess = "Debit"
        End If

        ' Empty or blank text loads the full list through the non-Like queries and then exits. Any
        ' other text filters through the Like variants in the block below.
        If Trim(TextEdit24.Text) = "" Then
            Try
                Dim InTaxSubCheck As Boolean = False
                Dim InTaxCheck As Boolean = False
                ' The list is refilled only when IsInQueryFound reports a query for this voucher
                ' name. The two checks then pick the group plus subgroup, subgroup-only or
                ' group-only query. When both checks are False, nothing is filled and the list
                ' keeps its previous rows.
                If IsInQueryFound("Sales", ComboBoxEdit11.Text) = True Then
                    InTaxSubCheck = GetInTaxSubGrpQuery(AddLess, "Sales", ComboBoxEdit11.Text)
                    InTaxCheck = GetInTaxGrpQuery(AddLess, "Sales", ComboBoxEdit11.Text)
                    If InTaxSubCheck = True And InTaxCheck = True Then
                        TALedMastQuery.InTaxGrpSubGrp(EasyaccountDataSet.LedMastQuery, MyCompanyID, CurAcYear, True, DebitGrd, ComboBoxEdit11.Text, "Sales", CreditGrd)

                    ElseIf InTaxSubCheck = True And InTaxCheck = False Then
                        TALedMastQuery.InTaxSubGrp(EasyaccountDataSet.LedMastQuery, MyCompanyID, CurAcYear, True, DebitGrd, ComboBoxEdit11.Text, "Sales", CreditGrd)

                    ElseIf InTaxSubCheck = False And InTaxCheck = True Then
                        TALedMastQuery.InTaxGrp(EasyaccountDataSet.LedMastQuery, MyCompanyID, CurAcYear, True, DebitGrd, ComboBoxEdit11.Text, "Sales", CreditGrd)

                    End If
                End If
            Catch ex As Exception
                ' Any failure while choosing or running the query is only shown in a message box.
                ' The list is left as it was.
                MessageBox.Show(ex.Message)
            End Try
            Exit Sub
        End If
        ' This is the same selection as above, but each query also receives the typed text to
        ' match ledger names.
        Try
            Dim InTaxSubCheck As Boolean = False
            Dim InTaxCheck As Boolean = False
            If IsInQueryFound("Sales", ComboBoxEdit11.Text) = True Then
                InTaxSubCheck = GetInTaxSubGrpQuery(AddLess, "Sales", ComboBoxEdit11.Text)
                InTaxCheck = GetInTaxGrpQuery(AddLess, "Sales", ComboBoxEdit11.Text)
                If InTaxSubCheck = True And InTaxCheck = True Then
                    TALedMastQuery.InTaxGrpSubGrpLike(EasyaccountDataSet.LedMastQuery, MyCompanyID, CurAcYear, TextEdit24.Text, True, DebitGrd, ComboBoxEdit11.Text, "Sales", CreditGrd)
                ElseIf InTaxSubCheck = True And InTaxCheck = False Then
                    TALedMastQuery.InTaxSubGrpLike(EasyaccountDataSet.LedMastQuery, MyCompanyID, CurAcYear, TextEdit24.Text, True, DebitGrd, ComboBoxEdit11.Text, "Sales", CreditGrd)

                ElseIf InTaxSubCheck = False And InTaxCheck = True Then
                    TALedMastQuery.InTaxGrpLike(EasyaccountDataSet.LedMastQuery, MyCompanyID, CurAcYear, TextEdit24.Text, True, DebitGrd, ComboBoxEdit11.Text, "Sales", CreditGrd)
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub TextEdit24_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit24.KeyPress
        ' Every typed character is replaced by what CurBalance.TCase returns for it, given the
        ' text already in the field.
        e.KeyChar = CurBalance.TCase(e.KeyChar, TextEdit24.Text)
    End Sub
    ''' <summary>
    ''' Repeats the focus logic on every text change, so each keystroke reruns a ledger query
    ''' against EasyaccountDataSet.LedMastQuery.
    ''' </summary>
    Private Sub TextEdit24_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit24.TextChanged
        LedMastQueryDataGridView.Visible = True
        Dim DebitGrd As Boolean = False
        Dim CreditGrd As Boolean = False
        Dim AddLess As String = ""
        ' With no current row in DataGridView2 both flags stay False, just as on focus.
        If DataGridView2.CurrentRow IsNot Nothing AndAlso DataGridView2.Item(0, DataGridView2.CurrentRow.Index).Value = "Add" Then
            DebitGrd = False
            CreditGrd = True
            AddLess = "Credit"
        ElseIf DataGridView2.CurrentRow IsNot Nothing AndAlso DataGridView2.Item(0, DataGridView2.CurrentRow.Index).Value = "Less" Then
            DebitGrd = True
            CreditGrd = False
            AddLess = "Debit"
        End If

        ' Clearing the field back to blank reloads the unfiltered list, the same as the focus
        ' handler does.
        If Trim(TextEdit24.Text) = "" Then
            Try
                Dim InTaxSubCheck As Boolean = False
                Dim InTaxCheck As Boolean = False
                If IsInQueryFound("Sales", ComboBoxEdit11.Text) = True Then
                    InTaxSubCheck = GetInTaxSubGrpQuery(AddLess, "Sales", ComboBoxEdit11.Text)
                    InTaxCheck = GetInTaxGrpQuery(AddLess, "Sales", ComboBoxEdit11.Text)
                    If InTaxSubCheck = True And InTaxCheck = True Then
                        TALedMastQuery.InTaxGrpSubGrp(EasyaccountDataSet.LedMastQuery, MyCompanyID, CurAcYear, True, DebitGrd, ComboBoxEdit11.Text, "Sales", CreditGrd)

                    ElseIf InTaxSubCheck = True And InTaxCheck = False Then
                        TALedMastQuery.InTaxSubGrp(EasyaccountDataSet.LedMastQuery, MyCompanyID, CurAcYear, True, DebitGrd, ComboBoxEdit11.Text, "Sales", CreditGrd)

                    ElseIf InTaxSubCheck = False And InTaxCheck = True Then
                        TALedMastQuery.InTaxGrp(EasyaccountDataSet.LedMastQuery, MyCompanyID, CurAcYear, True, DebitGrd, ComboBoxEdit11.Text, "Sales", CreditGrd)

                    End If
                End If
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
            Exit Sub
        End If
        ' Non-blank text takes the Like queries. The debit and credit flags come from the current
        ' charge row exactly as they do on focus.
        Try
            Dim InTaxSubCheck As Boolean = False
            Dim InTaxCheck As Boolean = False
            If IsInQueryFound("Sales", ComboBoxEdit11.Text) = True Then
                InTaxSubCheck = GetInTaxSubGrpQuery(AddLess, "Sales", ComboBoxEdit11.Text)
                InTaxCheck = GetInTaxGrpQuery(AddLess, "Sales", ComboBoxEdit11.Text)
                If InTaxSubCheck = True And InTaxCheck = True Then
                    TALedMastQuery.InTaxGrpSubGrpLike(EasyaccountDataSet.LedMastQuery, MyCompanyID, CurAcYear, TextEdit24.Text, True, DebitGrd, ComboBoxEdit11.Text, "Sales", CreditGrd)
                ElseIf InTaxSubCheck = True And InTaxCheck = False Then
                    TALedMastQuery.InTaxSubGrpLike(EasyaccountDataSet.LedMastQuery, MyCompanyID, CurAcYear, TextEdit24.Text, True, DebitGrd, ComboBoxEdit11.Text, "Sales", CreditGrd)

                ElseIf InTaxSubCheck = False And InTaxCheck = True Then
                    TALedMastQuery.InTaxGrpLike(EasyaccountDataSet.LedMastQuery, MyCompanyID, CurAcYear, TextEdit24.Text, True, DebitGrd, ComboBoxEdit11.Text, "Sales", CreditGrd)
                End If
            End If
        Catch ex As Exception
            ' Errors here are also only reported in a message box, and the list keeps its last
            ' contents.
            MessageBox.Show(ex.Message)
        End Try
    End Sub




End Class
