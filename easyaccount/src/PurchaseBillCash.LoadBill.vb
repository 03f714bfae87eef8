' Loads a saved purchase bill into the form, recomputes duty and tax rows, fills the voucher-name
' list and lists bills for a date range with totals. LoadBill finds the bill header in purbillmain
' by the number typed in TextEdit26, copies it into the form fields, then fills DataGridView1 from
' purbilldetail and DataGridView2 from purbillsub. FindTaxLedger reads the current row of
' DataGridView1, totals the tax for every item row with the same duty type and rate, and writes
' that total into DataGridView2. Each method opens its own connection from the MyConnectionString
' application setting. Every query is limited to the current company and to the year in CurAcYear.
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraNavBar
Imports System.Data.SqlClient
Imports System.Text.RegularExpressions
Imports System.Math
Imports System.Drawing.Printing
Imports CrystalDecisions.CrystalReports
Imports CrystalDecisions.Shared
Partial Public Class PurchaseBillCash
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Works in two stages. It first reads the header row, then reads the grid rows, and the grid
    ''' stage runs only when a header row is found. The grid queries reuse the bill's purbillid from
    ''' the header.
    ''' </summary>
    Private Function LoadBill()
        Dim constr As String = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Using conn As New SqlConnection(constr)
            conn.Open()

            Dim StrSql As String = ""
            ' The query depends on two flags. IsDummyBill decides whether isotherbill must be
            ' 'True' or 'False', and the dummy query always adds creditcash='Cash Bill'. For a
            ' normal bill, SeparateCashBillNo decides whether to add that cash filter. For
            ' example, IsDummyBill False with SeparateCashBillNo True gives isotherbill='False'
            ' and creditcash='Cash Bill'.
            If IsDummyBill = False Then
                If SeparateCashBillNo = False Then
                    StrSql = "SELECT * " & _
                             "FROM purbillmain " & _
                             "WHERE isotherbill='False' and purbillno=@purbillno and ledgerid=" & LedgerID & " and CompID =" & GeneralSetting.MyCompanyID & " and year='" & CurAcYear & "'"
                Else
                    StrSql = "SELECT * " & _
                             "FROM purbillmain " & _
                             "WHERE isotherbill='False' and creditcash='Cash Bill' and purbillno=@purbillno and ledgerid=" & LedgerID & " and CompID =" & GeneralSetting.MyCompanyID & " and year='" & CurAcYear & "'"
                End If
            Else
                StrSql = "SELECT * " & _
                         "FROM purbillmain " & _
                         "WHERE isotherbill='True' and creditcash='Cash Bill' and purbillno=@purbillno and ledgerid=" & LedgerID & " and CompID =" & GeneralSetting.MyCompanyID & " and year='" & CurAcYear & "'"
            End If

            Dim StrSqlCmd As New SqlCommand(StrSql, conn)
            ' Only the bill number is sent as a parameter, trimmed of spaces. The ledger, company
            ' and year values are joined into the SQL text.
            StrSqlCmd.Parameters.AddWithValue("@purbillno", Trim(TextEdit26.Text))
            Dim DbRead As SqlDataReader = StrSqlCmd.ExecuteReader
            If DbRead.HasRows = True Then
                ' Only the first matching header row is read. If the filters match more than one
                ' bill, the others are ignored.
                DbRead.Read()
                DGVLoad = True
                TransID = DbRead.Item("transid")
                TransRefNumber = DbRead.Item("transrefno")
                TextEdit2.Enabled = False
                PurchaseBillID = DbRead.Item("purbillid")
                Label3.Text = DbRead.Item("purbillrefno")
                DateEdit1.DateTime = DbRead.Item("purchasedate")
                DateEdit2.DateTime = DbRead.Item("purbilldate")
                ComboBoxEdit8.Text = DbRead.Item("purledger")
                PurChaseLedgerID = DbRead.Item("purledgerid")
                ComboBoxEdit11.Text = DbRead.Item("purchasetype")
                ' Subtotal and bill amount are passed through GeneralSetting.GetLabelAlign
                ' together with each label's own left position and width. Label1 and TextEdit10
                ' both get the bill amount.
                Label2.Text = GeneralSetting.GetLabelAlign(Label2, Label2.Left, Label2.Width, DbRead.Item("subtotal"))
                Label1.Text = GeneralSetting.GetLabelAlign(Label1, Label1.Left, Label1.Width, DbRead.Item("billamount"))
                TextEdit10.Text = DbRead.Item("billamount")
                TextEdit17.Text = Format(DbRead.Item("roff"), CSGenDecNos)
                TextEdit8.Text = DbRead.Item("transportname")
                TextEdit9.Text = DbRead.Item("vehicleno")
                TextEdit7.Text = DbRead.Item("receiptno")
                ComboBoxEdit7.Text = DbRead.Item("freight")
                TextEdit1.Text = DbRead.Item("packingdetails")
                TDSJournalNo = DbRead.Item("tdsjournalno")
                ' The row matched the isotherbill filter built from IsDummyBill, so this
                ' assignment gives the flag the same truth value again.
                IsDummyBill = DbRead.Item("isotherbill")
                TextEdit12.Text = DbRead.Item("remarks")

                'Load Grid 1
                DataGridView1.Rows.Clear()
                Dim k As Integer = 0
                ' Detail rows are filtered by both the bill id from the header and the typed bill
                ' number, and are sorted by slno. The grid is rebuilt from scratch each time, and
                ' k tracks the index of the row being filled.
                Dim StrSql1 As String = "SELECT * " & _
                         "FROM purbilldetail " & _
                         "WHERE purbillid=" & PurchaseBillID & " and purbillno=@purbillno and CompID =" & GeneralSetting.MyCompanyID & " and year='" & CurAcYear & "' order by slno"
                Dim StrSqlCmd1 As New SqlCommand(StrSql1, conn)
                StrSqlCmd1.Parameters.AddWithValue("@purbillno", Trim(TextEdit26.Text))
                Dim DbRead1 As SqlDataReader = StrSqlCmd1.ExecuteReader
                If DbRead1.HasRows = True Then
                    DGVLoad = True
                    Do While DbRead1.Read
                        With DataGridView1
                            .Rows.Add()
                            ' The serial column takes the grid's row count right after the add,
                            ' not the stored slno value.
                            .Item("slnocol", k).Value = DataGridView1.RowCount
                            .Item("itemcodecol", k).Value = DbRead1.Item("itemcode")
                            .Item("itemnamecol", k).Value = DbRead1.Item("itemname")
                            ' Decimals depend on the unit. When the quantity is in the main unit,
                            ' it keeps the item's decplace digits. Any other unit is shown with no
                            ' decimals. For example, qty 12 with decplace 2 shows "12.00" in the
                            ' main unit but "12" in an inner unit. The free quantity below uses
                            ' the same rule.
                            If DbRead1.Item("qtyunit") = DbRead1.Item("mainunit") Then
                                .Item("qtycol", k).Value = FormatNumber(DbRead1.Item("qty"), DbRead1.Item("decplace"))
                            Else
                                .Item("qtycol", k).Value = FormatNumber(DbRead1.Item("qty"), 0)
                            End If
                            .Item("qtyunitcol", k).Value = DbRead1.Item("qtyunit")
                            If DbRead1.Item("qtyunit") = DbRead1.Item("mainunit") Then
                                .Item("freecol", k).Value = FormatNumber(DbRead1.Item("free"), DbRead1.Item("decplace"))
                            Else
                                .Item("freecol", k).Value = FormatNumber(DbRead1.Item("free"), 0)
                            End If
                            .Item("pricecol", k).Value = Format(DbRead1.Item("price"), CSGenDecNos)
                            .Item("priceunitcol", k).Value = DbRead1.Item("priceunit")
                            .Item("discol", k).Value = Format(DbRead1.Item("dis"), CSGenDecNos)
                            .Item("amountcol", k).Value = Format(DbRead1.Item("amount"), CSGenDecNos)
                            .Item("itemidcol", k).Value = DbRead1.Item("itemid")
                            .Item("mainunitcol", k).Value = DbRead1.Item("mainunit")
                            .Item("innerunitcol", k).Value = DbRead1.Item("innerunit")
                            .Item("unittypecol", k).Value = DbRead1.Item("unittype")
                            .Item("decplacecol", k).Value = DbRead1.Item("decplace")
                            .Item("unitnoscol", k).Value = DbRead1.Item("unitnos")
                            .Item("purpercol", k).Value = DbRead1.Item("purper")
                            .Item("vatpercol", k).Value = DbRead1.Item("vatper")
                            .Item("dutytypecol", k).Value = DbRead1.Item("dutytype")
                            .Item("descriptioncol", k).Value = DbRead1.Item("description")
                            .Item("isdescselectedcol", k).Value = DbRead1.Item("isdescselected")
                            .Item("purordidcol", k).Value = DbRead1.Item("purordid")
                            .Item("godnamecol", k).Value = DbRead1.Item("godname")
                            .Item("godidcol", k).Value = DbRead1.Item("godid")
                            ' Keeps a second copy of the loaded item id next to itemidcol, so the
                            ' item the row was saved with stays on the row.
                            .Item("olditemidcol", k).Value = DbRead1.Item("itemid")
                        End With
                        k = k + 1
                    Loop
                    DGVLoad = False
                    ' Clearing the current cell leaves no cell selected in grid 1 after loading.
                    DataGridView1.CurrentCell = Nothing
                End If

                'Load Grid 2
                k = 0
                DataGridView2.Rows.Clear()
                ' DataLoadDGV2 is True only while grid 2's rows are being written, and is cleared
                ' after the loop whether or not rows came back.
                DataLoadDGV2 = True
                Dim StrSql2 As String = "SELECT * " & _
                         "FROM purbillsub " & _
                         "WHERE purbillid=" & PurchaseBillID & " and CompID =" & GeneralSetting.MyCompanyID & " and year='" & CurAcYear & "' order by slno"
                Dim StrSqlCmd2 As New SqlCommand(StrSql2, conn)
                Dim DbRead2 As SqlDataReader = StrSqlCmd2.ExecuteReader
                If DbRead2.HasRows = True Then
                    Do While DbRead2.Read
                        With DataGridView2
                            .Rows.Add()
                            .Item("addlesscol", k).Value = DbRead2.Item("addless")
                            .Item("detailscol", k).Value = DbRead2.Item("ledgername")
                            ' The amount cell gets its format from CurBalance.GridMask(2) before
                            ' its value is set.
                            .Item("amountcol1", k).Style.Format = CurBalance.GridMask(2)
                            .Item("amountcol1", k).Value = DbRead2.Item("amount")
                            .Item("ledgeridcol1", k).Value = DbRead2.Item("ledgerid")
                            .Item("taxtypecol", k).Value = DbRead2.Item("taxtype")
                            .Item("taxpercol", k).Value = DbRead2.Item("taxper")
                            ' Each new row's amount cell becomes the current cell in turn, and the
                            ' selection is cleared once all rows are in.
                            DataGridView2.CurrentCell = .Item("amountcol1", k)
                        End With
                        k = k + 1
                    Loop
                    DataGridView2.CurrentCell = Nothing
                End If
                DataLoadDGV2 = False


                ' Label2 is passed through GetLabelAlign a second time. This call uses a fixed
                ' left of 852 and width of 36, and uses the label's current text in place of the
                ' database value.
                Label2.Text = GeneralSetting.GetLabelAlign(Label2, 852, 36, Label2.Text)
                DGVLoad = False
                ' Both branches end the same way: focus moves to the bill date, Timer1 stops and
                ' the status label is hidden. When no bill is found, the form fields are left as
                ' they were.
                DateEdit2.Focus()
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
            Else
                DateEdit2.Focus()
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
                Exit Function
            End If
        End Using
    End Function

    Private Sub NewPurchaseBillToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewPurchaseBillToolStripMenuItem.Click
        ' Runs the same handler as ToolStripButton1, so the menu item and the button behave alike.
        ToolStripButton1.PerformClick()
    End Sub

    ''' <summary>
    ''' Brings DataGridView2 in line with the tax of the item in the current row of DataGridView1. A
    ''' row must be current when this is called, because its duty type and VAT rate are the key for
    ''' everything that follows.
    ''' </summary>
    Private Function FindTaxLedger()
        Dim boolDataNotFound As Boolean = True
        Dim TaxType As String
        Dim TaxPercent As Decimal
        Dim TaxtotalAmount As Decimal = 0
        Dim i As Integer = 0
        TaxType = DataGridView1.Item("dutytypecol", DataGridView1.CurrentRow.Index).Value
        TaxPercent = DataGridView1.Item("vatpercol", DataGridView1.CurrentRow.Index).Value
        ' A rate of zero or below leaves grid 2 untouched.
        If TaxPercent <= 0 Then
            Exit Function
        End If
        With DataGridView1
            For i = 0 To .RowCount - 1
                If .Item("dutytypecol", i).Value = TaxType Then
                    If .Item("vatpercol", i).Value = TaxPercent Then
                        ' Tax is summed for each item row that has the same duty type and rate, as
                        ' amount / 100 × rate. For example, rows of 1000 and 500 at 5% give 50 +
                        ' 25 = 75.
                        TaxtotalAmount = TaxtotalAmount + ((.Item("amountcol", i).Value / 100) * .Item("vatpercol", i).Value)
                    End If
                End If
            Next
        End With
        With DataGridView2
            For i = 0 To .RowCount - 1
                ' Every grid 2 row with the same tax type and rate is recalculated, not just the
                ' first one.
                If .Item("taxtypecol", i).Value = TaxType Then
                    If .Item("taxpercol", i).Value = TaxPercent Then
                        Dim constr As String = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
                        Using conn As New SqlConnection(constr)
                            conn.Open()
                            Dim StrSql As String = "SELECT LedgerMast.DutyTaxType, LedgerMast.IsDutyTax, LedgerMast.DTTax, LedgerMast.CalcMethod, LedgerMast.IndirectAffect, LedgerMast.IndirectAffPer, LedgerMast.IndirectAffCalcFrom FROM LedgerMast INNER JOIN ledgermastyear ON ledgermast.ledgerid=ledgermastyear.ledgerid WHERE ledgermastyear.year='" & CurAcYear & "' and LedgerMast.ledgerid=" & DataGridView2.Item("LedgerIDCol1", i).Value & " and LedgerMast.ledgername=@ledgername and LedgerMast.CompID =" & GeneralSetting.MyCompanyID
                            Dim StrSqlCmd As New SqlCommand(StrSql, conn)
                            StrSqlCmd.Parameters.AddWithValue("@ledgername", Convert.ToString(DataGridView2.Item("Detailscol", i).Value))
                            Dim DbRead As SqlDataReader = StrSqlCmd.ExecuteReader
                            If DbRead.HasRows Then
                                DbRead.Read()
                                ' Only ledgers marked as duty tax are recalculated. With "Till
                                ' Previous Row", the rate is applied to GetPreRowAmtTotal(i), read
                                ' at this row. With any other method, the row gets the item-based
                                ' total from above.
                                If DbRead.Item("isdutytax") = True Then
                                    If DbRead.Item("calcmethod") = "Till Previous Row" Then
                                        DataGridView2.Item("amountcol1", i).Value = (GetPreRowAmtTotal(i) / 100) * (DataGridView2.Item("taxpercol", i).Value)
                                    Else
                                        DataGridView2.Item("amountcol1", i).Value = Format(TaxtotalAmount, CSGenDecNos)
                                    End If
                                End If
                            End If
                        End Using
                        ' A matching grid row counts as found even if its ledger lookup returns
                        ' nothing, so no new row is added in that case.
                        boolDataNotFound = False
                    End If
                End If
            Next
        End With
        ' When no grid 2 row matches, a new tax row is added. It uses the first ledger, by name,
        ' that is active, sits in the 'Duties & Taxes' subgroup, is not a sales-tax ledger, and
        ' has this duty type and rate.
        If boolDataNotFound Then
            DataLoadDGV2 = True
            Dim constr As String = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
            Using conn As New SqlConnection(constr)
                conn.Open()
                Dim StrSql As String = "SELECT LedgerMast.LedgerName, GrpMast.SubGroup, LedgerMast.LedgerID FROM LedgerMast INNER JOIN GrpMast ON LedgerMast.GroupID = GrpMast.GroupID WHERE GrpMast.SubGroup IN ('Duties & Taxes') AND LedgerMast.Active ='True' AND LedgerMast.CompID = " & GeneralSetting.MyCompanyID & " AND LedgerMast.DTIsSalesTax ='False' AND LedgerMast.DutyTaxType = @dutytaxtype AND LedgerMast.DTTax = " & TaxPercent & " ORDER BY LedgerMast.LedgerName"
                Dim StrSqlCmd As New SqlCommand(StrSql, conn)
                ' A missing duty type is sent as an empty string.
                StrSqlCmd.Parameters.AddWithValue("@dutytaxtype", If(TaxType, ""))
                Dim DbRead As SqlDataReader = StrSqlCmd.ExecuteReader
                With DataGridView2
                    If DbRead.HasRows = True Then
                        DbRead.Read()
                        ' Inserts one row at index 0, so the new tax row sits above any existing
                        ' add/less rows.
                        .Rows.Insert(0, 1)
                        .Item("addlesscol", 0).Value = "Add"
                        .Item("detailscol", 0).Value = DbRead.Item("LedgerName")
                        .Item("amountcol1", 0).Value = Format(TaxtotalAmount, CSGenDecNos)
                        .Item("ledgeridcol1", 0).Value = DbRead.Item("ledgerid")
                        .Item("taxpercol", 0).Value = TaxPercent
                        .Item("taxtypecol", 0).Value = TaxType
                        .CurrentCell = Nothing
                    Else
                        ' When no ledger exists, the user is only told to create one, and grid 2
                        ' is left unchanged.
                        MsgBox("Duty Tax Ledger for " & TaxType & " " & Format(TaxPercent, CSGenDecNos) & "% NOT FOUND..! Please Create New Ledger for " & TaxType & " " & Format(TaxPercent, CSGenDecNos) & "%..!!", MsgBoxStyle.Critical, "TAX LEDGER NOT FOUND..!!")
                    End If
                End With
            End Using
        End If
    End Function

    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        ' The ledger master form opens as a modal dialog, and only when the user holds the "RView"
        ' right on it.
        If GeneralSetting.HaveRight(My.Forms.LedgerMast.Name, "RView") = True Then
            My.Forms.LedgerMast.ShowDialog()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
        End If
    End Sub

    ''' <summary>
    ''' Fills ComboBoxEdit11 with each distinct voucher name for the given voucher type. A null type
    ''' is sent as an empty string.
    ''' </summary>
    Private Sub FindVouchers(ByVal VType As String)
        ComboBoxEdit11.Properties.Items.Clear()
        Dim constr As String = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Using conn As New SqlConnection(constr)
            conn.Open()
            Dim StrSql As String = "SELECT VoucherName FROM VTypeStru WHERE VoucherType = @vouchertype GROUP BY VoucherName"
            Dim StrSqlCmd As New SqlCommand(StrSql, conn)
            StrSqlCmd.Parameters.AddWithValue("@vouchertype", If(VType, ""))
            ' CloseConnection closes the connection as soon as the reader is closed, and the Using
            ' block also disposes it.
            Dim DbRead As SqlDataReader = StrSqlCmd.ExecuteReader(CommandBehavior.CloseConnection)
            With DbRead
                If .HasRows = True Then
                    Do While .Read = True
                        ComboBoxEdit11.Properties.Items.Add(DbRead.Item("Vouchername"))
                    Loop
                    ' The list can only be changed when it offers a choice. With one name, the
                    ' combo is disabled but still shows that name. With no rows, the list stays
                    ' empty and the enabled state is not touched.
                    If ComboBoxEdit11.Properties.Items.Count > 1 Then
                        ComboBoxEdit11.Enabled = True
                    Else
                        ComboBoxEdit11.Enabled = False
                    End If
                    ComboBoxEdit11.SelectedIndex = 0
                End If
            End With
        End Using
    End Sub

    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        ' Toggles the bill list panel. Showing it sizes it to 915 × 604 at the top-left corner and
        ' reloads the list. Hiding it returns focus to the purchase date.
        If GroupControl7.Visible = False Then
            GroupControl7.Visible = True
            GroupControl7.Size = New Size(915, 604)
            GroupControl7.Location = New Point(0, 0)
            LoadGroupData()
        Else
            GroupControl7.Visible = False
            DateEdit1.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Lists bills dated from DateEdit3 to DateEdit4, both dates included, newest first. It then
    ''' adds a totals row. The totals row is added even when no bills match, and then shows zeros.
    ''' </summary>
    Private Sub LoadGroupData()
        DataGridView3.Rows.Clear()
        Dim TotalGrpSub As Decimal = 0
        Dim TotalGrpBill As Decimal = 0
        Dim i As Integer = 0
        Dim constr As String = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Using conn As New SqlConnection(constr)
            conn.Open()
            Dim StrSql As String = ""
            If SeparateCashBillNo = False Then
                ' IsDummyBill is joined into the SQL as its text "True" or "False". The dates are
                ' written as MM/dd/yyyy. When SeparateCashBillNo is True, the next query also
                ' limits the list to cash bills.
                StrSql = "SELECT purchasedate, purBillno, supplierName, SubTotal, BillAmount, purBillID FROM purBillMain WHERE isotherbill='" & IsDummyBill & "' and purchasedate>='" & Format(DateEdit3.DateTime, "MM/dd/yyyy") & "' and purchasedate<='" & Format(DateEdit4.DateTime, "MM/dd/yyyy") & "' and year='" & CurAcYear & "' and compid=" & GeneralSetting.MyCompanyID & " ORDER BY purchasedate DESC"
            Else
                StrSql = "SELECT purchasedate, purBillno, supplierName, SubTotal, BillAmount, purBillID FROM purBillMain WHERE isotherbill='" & IsDummyBill & "' and creditcash='Cash Bill' and purchasedate>='" & Format(DateEdit3.DateTime, "MM/dd/yyyy") & "' and purchasedate<='" & Format(DateEdit4.DateTime, "MM/dd/yyyy") & "' and year='" & CurAcYear & "' and compid=" & GeneralSetting.MyCompanyID & " ORDER BY purchasedate DESC"
            End If
            Dim StrSqlCmd As New SqlCommand(StrSql, conn)
            Dim DbRead As SqlDataReader = StrSqlCmd.ExecuteReader(CommandBehavior.CloseConnection)
            If DbRead.HasRows = True Then
                Do While DbRead.Read
                    With DataGridView3
                        .Rows.Add()
                        ' The list shows dates in CSDateFormat, which is separate from the
                        ' MM/dd/yyyy format used in the query.
                        .Item("datecol", i).Value = Format(DbRead.Item("purchasedate"), CSDateFormat)
                        .Item("BillNoCol", i).Value = DbRead.Item("purbillno")
                        .Item("BillNameCol", i).Value = DbRead.Item("suppliername")
                        .Item("subtotalcol", i).Value = Format(DbRead.Item("subtotal"), CSGenDecNos)
                        ' The totals add up the raw database values, not the formatted cell text.
                        ' For example, subtotals of 100 and 250.5 give 350.5, which is then
                        ' formatted with CSGenDecNos.
                        TotalGrpSub = TotalGrpSub + DbRead.Item("subtotal")
                        .Item("billamountcol", i).Value = Format(DbRead.Item("billamount"), CSGenDecNos)
                        TotalGrpBill = TotalGrpBill + DbRead.Item("billamount")
                        .Item("billidcol", i).Value = DbRead.Item("purbillid")
                    End With
                    i = i + 1
                Loop
            End If
            With DataGridView3
                .Rows.Add()
                ' After the loop, i equals the number of bill rows, so it points to the row just
                ' added for the totals.
                .Item("BillNameCol", i).Value = "Total..."
                .Item("subtotalcol", i).Style.BackColor = Color.Yellow
                .Item("billamountcol", i).Style.BackColor = Color.Yellow
                .Item("billnamecol", i).Style.Alignment = DataGridViewContentAlignment.MiddleRight
                .Item("subtotalcol", i).Value = Format(TotalGrpSub, CSGenDecNos)
                .Item("billamountcol", i).Value = Format(TotalGrpBill, CSGenDecNos)
            End With
            DataGridView3.Focus()
        End Using
    End Sub

    Private Sub ToolStripButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click
        ' Reloads the list with the current date range and hides GroupControl6.
        LoadGroupData()
        GroupControl6.Visible = False
    End Sub

    Private Sub ToolStripButton11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton11.Click
        ' Reloads the bill list with the current date range.
        LoadGroupData()
    End Sub

    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        ' Printing needs the "RPrint" right on this form. Without it, the user gets a message and
        ' nothing is printed.
        If GeneralSetting.HaveRight(Me.Name, "RPrint") = False Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If
        PrintLedgerBook()
    End Sub
End Class
