' Fills the purchase bill item grid from the supplier's selected, unused DC entries, totalling
' each item's quantity and choosing its price. It also builds tax ledger rows in the second grid,
' fills the voucher name list, and shows a panel listing past purchase bills. Each method opens
' its own connection from the MyConnectionString app setting and filters by
' GeneralSetting.MyCompanyID and, where it queries a year, by CompSetModule.CurAcYear. The methods
' share form state such as SupplierID, PriceGrp and the DGVLoad and DataLoadDGV2 flags.
' LoadSelDCData calls GetQty once per grid row, and FindTaxLedger reads the amounts and tax
' columns that the item grid must already hold, along with its current row.
Imports System.Data.SqlClient
Imports System.Configuration
Imports Microsoft.Office.Interop

Partial Public Class PurchaseBill
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Replaces the item grid with one row per item and purchase order found in the supplier's
    ''' selected, unused DC entries. Item details come from Itemmaster, the quantity from GetQty,
    ''' and the price from either the price group or the supplier's price type.
    ''' </summary>
    Private Sub LoadSelDCData()
        Dim I As Integer = 0
        Dim ConStr As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using MyHead As New SqlConnection(ConStr)
            MyHead.Open()

            ' Grouping by item and purchase order collapses repeated DC lines, so an item that
            ' appears twice under one order gives a single row, while the same item under two
            ' orders gives two rows.
            Dim MyStrLine As String = "SELECT purdcsub.itemid, purdcsub.purordid FROM purDCSub " _
            & "INNER JOIN purDcMain ON purdcsub.purdcid = purdcmain.purdcid " _
            & "WHERE purdcmain.isselected='True' and purdcmain.isdcused='False' and purdcsub.supplierid=" & SupplierID & " " _
            & "and purdcsub.year=@Year and purdcsub.compid=" & GeneralSetting.MyCompanyID & " GROUP BY purdcsub.Itemid, purdcsub.purordid"
            Dim MyCommandLine As New SqlCommand(MyStrLine, MyHead)
            MyCommandLine.Parameters.AddWithValue("@Year", CompSetModule.CurAcYear & "")

            Dim MyReaderLine As SqlDataReader = MyCommandLine.ExecuteReader
            ' The grid is cleared only when matching DC lines exist, so a supplier with none keeps
            ' whatever rows the grid already held.
            If MyReaderLine.HasRows = True Then
                DataGridView1.Rows.Clear()
                ' DGVLoad stays True while the rows are filled and is set back to False once the
                ' loop ends.
                DGVLoad = True
                Do While MyReaderLine.Read
                    Dim NewDataRowVar = DataGridView1
                    With NewDataRowVar
                        .Rows.Add()
                        .Item("itemidcol", I).Value = MyReaderLine("itemid")

                        Dim MyStr As String = "SELECT * FROM Itemmaster WHERE itemid=" & MyReaderLine("itemid") & " and  CompID =" & GeneralSetting.MyCompanyID
                        Dim MyCmd As New SqlCommand(MyStr, MyHead)
                        Dim MyReader As SqlDataReader = MyCmd.ExecuteReader
                        If MyReader.HasRows = True Then
                            MyReader.Read()
                            .Item("slnocol", I).Value = I + 1
                            .Item("itemnamecol", I).Value = MyReader("itemname")
                            .Item("itemcodecol", I).Value = MyReader("itemcode")
                            .Item("priceunitcol", I).Value = MyReader("purper")
                            .Item("mainunitcol", I).Value = MyReader("mainunit")
                            .Item("innerunitcol", I).Value = MyReader("innerunit")
                            .Item("unitnoscol", I).Value = MyReader("unitnos")
                            .Item("decplacecol", I).Value = MyReader("decimal")
                            .Item("unittypecol", I).Value = MyReader("unittype")


                            .Item("purpercol", I).Value = MyReader("purper")
                            .Item("vatpercol", I).Value = MyReader("vatper")
                            .Item("dutytypecol", I).Value = MyReader("dutytype")
                            ' Multiple-unit items take their quantity in the main unit. Other
                            ' items use their single unit column.
                            If MyReader("unittype") = "Multiple" Then
                                .Item("qtyunitcol", I).Value = MyReader("mainunit")
                            Else
                                .Item("qtyunitcol", I).Value = MyReader("unit")
                            End If

                            ' GetQty filters by item only and not by purordid, so when an item
                            ' appears under two orders, both rows show the item's full DC total.
                            .Item("qtycol", I).Value = FormatNumber(GetQty(MyReader("ItemID")), MyReader("decimal"))

                            .Item("purordidcol", I).Value = MyReaderLine("purordid")


                            ' With a price group set, the group's price for this item id, code and
                            ' name is used. If the group has no such row, the item's purchase rate
                            ' is used instead.
                            If PriceGrp <> "None" Then
                                Dim MyStrPriceGrp As String = "SELECT price FROM purpricegroup WHERE groupname=@GroupName and itemid=" & .Item("itemidcol", I).Value & " and itemcode=@ItemCode and itemname=@ItemName and  CompID =" & GeneralSetting.MyCompanyID
                                Dim MyCmdPriceGrp As New SqlCommand(MyStrPriceGrp, MyHead)
                                MyCmdPriceGrp.Parameters.AddWithValue("@GroupName", PriceGrp & "")
                                MyCmdPriceGrp.Parameters.AddWithValue("@ItemCode", CStr(.Item("itemcodecol", I).Value & ""))
                                MyCmdPriceGrp.Parameters.AddWithValue("@ItemName", CStr(.Item("itemnamecol", I).Value & ""))
                                Dim MyReaderPriceGrp As SqlDataReader = MyCmdPriceGrp.ExecuteReader
                                If MyReaderPriceGrp.HasRows = True Then
                                    MyReaderPriceGrp.Read()
                                    .Item("pricecol", I).Value = Format(MyReaderPriceGrp("price"), CSGenDecNos)
                                Else
                                    .Item("pricecol", I).Value = Format(MyReader("purchaserate"), CSGenDecNos)
                                End If
                            Else
                                ' With no price group, the supplier's pricetype picks the purchase
                                ' rate, the sales rate or the MRP. A pricetype other than these
                                ' three leaves pricecol empty.
                                Dim MyPriceType As New SqlCommand("SELECT pricetype FROM partymast WHERE partyid=" & SupplierID, MyHead)
                                Dim MyPriceTypeReader As SqlDataReader = MyPriceType.ExecuteReader(CommandBehavior.CloseConnection)
                                If MyPriceTypeReader.HasRows Then
                                    MyPriceTypeReader.Read()
                                    If MyPriceTypeReader("pricetype") = "Purchase Price" Then
                                        .Item("pricecol", I).Value = Format(MyReader("purchaserate"), CSGenDecNos)
                                    ElseIf MyPriceTypeReader("pricetype") = "Sales Price" Then
                                        .Item("pricecol", I).Value = Format(MyReader("salesrate"), CSGenDecNos)
                                    ElseIf MyPriceTypeReader("pricetype") = "MRP Price" Then
                                        .Item("pricecol", I).Value = Format(MyReader("mrp"), CSGenDecNos)
                                    End If
                                Else
                                    ' A supplier with no partymast row falls back to the sales
                                    ' rate, not the purchase rate.
                                    .Item("pricecol", I).Value = Format(MyReader("salesrate"), CSGenDecNos)
                                End If
                            End If

                            ' Free quantity starts at zero, shown with the item's own decimal
                            ' places, and discount starts at 0.00.
                            .Item("freecol", I).Value = FormatNumber(0, MyReader("decimal"))
                            .Item("discol", I).Value = "0.00"
                            I += 1
                        End If
                    End With
                Loop
                DGVLoad = False
            End If
        End Using
    End Sub

    ''' <summary>
    ''' Totals qty plus free for one item over all of the supplier's selected, unused DC lines in
    ''' the current year and company. It returns 0 when there are no such lines. Multiple-unit items
    ''' come back as "main.inner" and other items as a whole number.
    ''' </summary>
    Private Function GetQty(ByVal ItemID As Integer) As Decimal
        GetQty = 0
        Dim TSQty, TSInnerQty As Decimal
        TSQty = 0
        TSInnerQty = 0
        Dim unitnos As Integer = 0
        Dim decimalplaces As Byte = 0
        Dim AltUnitType As String = ""

        Dim ConStr As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using MyHead As New SqlConnection(ConStr)
            MyHead.Open()
            Dim MyStrLine As String = "SELECT purdcsub.mainunit, purdcsub.unitnos, purdcsub.innerunit, purdcsub.decimal, purdcsub.unittype, purdcsub.qty, purdcsub.qtyunit, purdcsub.free FROM purDCSub " _
            & "INNER JOIN purDcMain ON purdcsub.purdcid = purdcmain.purdcid " _
            & "WHERE purdcsub.itemid=" & ItemID & " and purdcmain.isselected='True' and purdcmain.isdcused='False' and purdcsub.supplierid=" & SupplierID & " " _
            & "and purdcsub.year=@Year and purdcsub.compid=" & GeneralSetting.MyCompanyID & ""
            Dim MyCommandLine As New SqlCommand(MyStrLine, MyHead)
            MyCommandLine.Parameters.AddWithValue("@Year", CompSetModule.CurAcYear & "")
            Dim MyReaderLine As SqlDataReader = MyCommandLine.ExecuteReader
            If MyReaderLine.HasRows = True Then
                Do While MyReaderLine.Read
                    ' unitnos, decimal and unittype are overwritten on every row, so the final
                    ' conversion uses the values from the last row read.
                    unitnos = MyReaderLine("unitnos")
                    decimalplaces = MyReaderLine("decimal")
                    AltUnitType = MyReaderLine("unittype")


                    If MyReaderLine("unittype") = "Multiple" Then
                        ' A quantity in the main unit adds its whole part to the main count. The
                        ' value DecExtract returns for the qty and free figures, at the item's
                        ' decimal places, goes to the inner count.
                        If MyReaderLine("qtyunit") = MyReaderLine("mainunit") Then
                            TSQty = TSQty + Int(MyReaderLine("qty")) + Int(MyReaderLine("free"))
                            TSInnerQty += DecExtract(MyReaderLine("qty"), MyReaderLine("decimal"))
                            TSInnerQty += DecExtract(MyReaderLine("free"), MyReaderLine("decimal"))
                        ElseIf MyReaderLine("qtyunit") = MyReaderLine("innerunit") Then
                            ' A quantity in the inner unit adds only its whole part to the inner
                            ' count. Lines whose qtyunit matches neither unit add nothing.
                            TSInnerQty = TSInnerQty + Int(MyReaderLine("qty")) + Int(MyReaderLine("free"))
                        End If
                    Else
                        ' Single-unit items add qty and free as they are, and the fractional part
                        ' is only dropped at the end.
                        TSQty = TSQty + MyReaderLine("qty") + MyReaderLine("free")
                    End If
                Loop
                ' The total is rebuilt as "main.inner", so the whole part counts main units and
                ' the digits after the point count inner units. With unitnos 12, TSQty 3 and
                ' TSInnerQty 27, this gives 3 + 2 = 5 main units and 27 Mod 12 = 3 inner, so the
                ' result is 5.03 at two places. unitnos must be nonzero for Multiple items,
                ' because it is a divisor here.
                If AltUnitType = "Multiple" Then
                    TSQty += Math.Truncate(TSInnerQty / unitnos)
                    TSInnerQty = TSInnerQty Mod unitnos
                    ' VB Mod gives the sign of the dividend, so a negative inner count borrows one
                    ' main unit. For example, TSQty 2 and TSInnerQty -5 with unitnos 12 become 1
                    ' main and 7 inner, which is 1.07.
                    If TSInnerQty < 0 Then
                        TSQty -= 1
                        TSInnerQty += unitnos
                    End If
                    ' The inner count is padded to the item's decimal places before it is joined
                    ' after the point. With decimal 3, TSQty 1 and inner 7, the string is "1.007",
                    ' which reads as 1.007.
                    GetQty = FormatNumber(CDec(Int(TSQty) & "." & Int(TSInnerQty).ToString().PadLeft(decimalplaces, "0"c)), decimalplaces)
                Else
                    ' Int floors the total, so 2.5 qty plus 1 free gives 3.
                    GetQty = FormatNumber(Int(TSQty), 0)
                End If

            End If
        End Using
    End Function

    ''' <summary>
    ''' For the current item row's duty type and VAT percent, the tax is totalled across all item
    ''' rows with that same type and percent. Matching rows in the second grid are then updated, or,
    ''' if none match, a new row is added for the ledger found for that type and rate.
    ''' </summary>
    Private Function FindTaxLedger()
        Dim FoundLedger As Boolean = True
        Dim TotTax As Decimal = 0
        Dim TaxType As String, TaxPer As Decimal
        Dim I As Integer = 0
        TaxType = DataGridView1.Item("dutytypecol", DataGridView1.CurrentRow.Index).Value
        TaxPer = DataGridView1.Item("vatpercol", DataGridView1.CurrentRow.Index).Value
        ' A zero or negative percent leaves the second grid untouched.
        If TaxPer <= 0 Then
            Exit Function
        End If

        With DataGridView1
            ' Each matching row adds amount / 100 × percent. Rows of 1000 and 400 at 5% give a
            ' total of 70.
            For I = 0 To .RowCount - 1
                If .Item("dutytypecol", I).Value = TaxType AndAlso .Item("vatpercol", I).Value = TaxPer Then
                    TotTax += (.Item("amountcol", I).Value / 100) * .Item("vatpercol", I).Value
                End If
            Next
        End With

        With DataGridView2
            For I = 0 To .RowCount - 1
                ' A row in the second grid matches when its tax type and percent equal the current
                ' item's. Its ledger is then looked up by id and name for the current year.
                If .Item("taxtypecol", I).Value = TaxType AndAlso .Item("taxpercol", I).Value = TaxPer Then
                    Dim ConStr As String = ConfigurationManager.AppSettings("MyConnectionString")
                    Using MyCon As New SqlConnection(ConStr)
                        MyCon.Open()

                        Dim DTStr As String = "SELECT LedgerMast.DutyTaxType, LedgerMast.IsDutyTax, LedgerMast.DTTax, LedgerMast.CalcMethod, LedgerMast.IndirectAffect, LedgerMast.IndirectAffPer, LedgerMast.IndirectAffCalcFrom FROM LedgerMast INNER JOIN ledgermastyear ON ledgermast.ledgerid=ledgermastyear.ledgerid WHERE ledgermastyear.year=@Year and LedgerMast.ledgerid=" & .Item("LedgerIDCol1", I).Value & " and LedgerMast.ledgername=@LedgerName and LedgerMast.CompID =" & GeneralSetting.MyCompanyID
                        Dim DTCmd As New SqlCommand(DTStr, MyCon)
                        DTCmd.Parameters.AddWithValue("@Year", CompSetModule.CurAcYear & "")
                        DTCmd.Parameters.AddWithValue("@LedgerName", CStr(.Item("Detailscol", I).Value & ""))
                        Dim DTReader As SqlDataReader = DTCmd.ExecuteReader
                        If DTReader.HasRows Then
                            DTReader.Read()
                            If DTReader("isdutytax") = True Then
                                ' For "Till Previous Row" ledgers, the percent is applied to
                                ' GetPreRowAmtTotal for this row, and the result is not formatted.
                                ' Other duty-tax ledgers get the formatted total computed above.
                                If DTReader("calcmethod") = "Till Previous Row" Then
                                    .Item("amountcol1", I).Value = (GetPreRowAmtTotal(I) / 100) * DataGridView2.Item("taxpercol", I).Value
                                Else
                                    .Item("amountcol1", I).Value = Format(TotTax, CSGenDecNos)
                                End If
                            End If
                        End If
                    End Using
                    ' Any match clears FoundLedger, even when the ledger lookup returns nothing or
                    ' the ledger is not a duty tax, so no second row is added.
                    FoundLedger = False
                End If
            Next
        End With

        ' DataLoadDGV2 is set True before the insert and is still True when the method returns.
        If FoundLedger = True Then
            DataLoadDGV2 = True
            Dim ConStr As String = ConfigurationManager.AppSettings("MyConnectionString")
            Using MyCon As New SqlConnection(ConStr)
                MyCon.Open()
                ' Only active Duties & Taxes ledgers that are not sales-tax ledgers are
                ' considered. The first by name with the same duty type and rate is taken.
                Dim SelStr As String = "SELECT LedgerMast.LedgerName, GrpMast.SubGroup, LedgerMast.LedgerID FROM LedgerMast INNER JOIN GrpMast ON LedgerMast.GroupID = GrpMast.GroupID WHERE GrpMast.SubGroup IN ('Duties & Taxes') AND LedgerMast.Active ='True' AND LedgerMast.CompID = " & GeneralSetting.MyCompanyID & " AND LedgerMast.DTIsSalesTax ='False' AND LedgerMast.DutyTaxType = @TaxType AND LedgerMast.DTTax = " & TaxPer & " ORDER BY LedgerMast.LedgerName"
                Dim MyCommand As New SqlCommand(SelStr, MyCon)
                MyCommand.Parameters.AddWithValue("@TaxType", TaxType & "")
                Dim MyReader As SqlDataReader = MyCommand.ExecuteReader()
                If MyReader.HasRows = True Then
                    MyReader.Read()
                    With DataGridView2
                        ' The new tax row goes at the top of the second grid as an "Add" line.
                        ' Clearing CurrentCell leaves no cell selected afterward.
                        .Rows.Insert(0, 1)
                        .Item("addlesscol", 0).Value = "Add"
                        .Item("detailscol", 0).Value = MyReader("LedgerName")
                        .Item("amountcol1", 0).Value = Format(TotTax, CSGenDecNos)
                        .Item("ledgeridcol1", 0).Value = MyReader("ledgerid")
                        .Item("taxpercol", 0).Value = TaxPer
                        .Item("taxtypecol", 0).Value = TaxType
                        .CurrentCell = Nothing
                    End With
                Else
                    MsgBox("Duty Tax Ledger for " & TaxType & " " & Format(TaxPer, CSGenDecNos) & "% NOT FOUND..! Please Create New Ledger for " & TaxType & " " & Format(TaxPer, CSGenDecNos) & "%..!!", MsgBoxStyle.Critical, "TAX LEDGER NOT FOUND..!!")
                End If
            End Using
        End If
        ' The result is always Nothing, so callers only rely on the method's effect on the grids.
        Return Nothing
    End Function

    ''' <summary>
    ''' Opens the ledger master form as a dialog, but only for users who have RView rights on that
    ''' form.
    ''' </summary>
    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        If HaveRight(LedgerMast.Name, "RView") = True Then
            LedgerMast.ShowDialog()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
        End If
    End Sub

    ''' <summary>
    ''' Fills the voucher list with the distinct voucher names of the given type and selects the
    ''' first. With exactly one name the list is disabled, which fixes that choice. With none, the
    ''' list stays empty and its enabled state is left as it was.
    ''' </summary>
    Private Sub FindVouchers(ByVal VType As String)
        ComboBoxEdit11.Properties.Items.Clear()
        Dim ConStr As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using MyHead As New SqlConnection(ConStr)
            MyHead.Open()
            Dim SelStr As String = "SELECT VoucherName FROM VTypeStru WHERE VoucherType = @VType GROUP BY VoucherName"
            Dim MyCommand As New SqlCommand(SelStr, MyHead)
            MyCommand.Parameters.AddWithValue("@VType", VType & "")
            Dim MyReader As SqlDataReader = MyCommand.ExecuteReader(CommandBehavior.CloseConnection)
            With MyReader
                If .HasRows Then
                    Do While .Read
                        ComboBoxEdit11.Properties.Items.Add(MyReader("Vouchername"))
                    Loop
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

    ''' <summary>
    ''' Toggles the past bills panel. Showing it resizes the panel to 915 × 604 at the form's corner
    ''' and reloads the list. Hiding it returns focus to DateEdit1.
    ''' </summary>
    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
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
    ''' Lists purchase bills from DateEdit3 to DateEdit4 inclusive for the current year and company,
    ''' newest first, and ends with a totals row.
    ''' </summary>
    Private Sub LoadGroupData()
        DataGridView3.Rows.Clear()
        Dim TSSubTot As Decimal = 0, TSBillAmt As Decimal = 0
        Dim I As Integer = 0
        Dim ConStr As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using MyHead As New SqlConnection(ConStr)
            MyHead.Open()
            Dim SelStr As String = ""

            ' When SeparateCashBillNo is set, only credit bills are listed.
            If SeparateCashBillNo = False Then
                SelStr = "SELECT purchasedate, purBillno, supplierName, SubTotal, BillAmount, purBillID FROM purBillMain WHERE purchasedate>='" & Format(DateEdit3.DateTime, "MM/dd/yyyy") & "' and purchasedate<='" & Format(DateEdit4.DateTime, "MM/dd/yyyy") & "' and year=@Year and compid=" & GeneralSetting.MyCompanyID & " ORDER BY purchasedate DESC"
            Else
                SelStr = "SELECT purchasedate, purBillno, supplierName, SubTotal, BillAmount, purBillID FROM purBillMain WHERE creditcash='Credit Bill' and purchasedate>='" & Format(DateEdit3.DateTime, "MM/dd/yyyy") & "' and purchasedate<='" & Format(DateEdit4.DateTime, "MM/dd/yyyy") & "' and year=@Year and compid=" & GeneralSetting.MyCompanyID & " ORDER BY purchasedate DESC"
            End If
            Dim MyCommand As New SqlCommand(SelStr, MyHead)
            MyCommand.Parameters.AddWithValue("@Year", CompSetModule.CurAcYear & "")
            Dim MyReader As SqlDataReader = MyCommand.ExecuteReader(CommandBehavior.CloseConnection)
            If MyReader.HasRows = True Then
                Do While MyReader.Read
                    With DataGridView3
                        .Rows.Add()
                        .Item("datecol", I).Value = Format(MyReader("purchasedate"), CSDateFormat)
                        .Item("BillNoCol", I).Value = MyReader("purbillno")
                        .Item("BillNameCol", I).Value = MyReader("suppliername")
                        .Item("subtotalcol", I).Value = Format(MyReader("subtotal"), CSGenDecNos)
                        ' The totals are summed from the raw column values, not from the formatted
                        ' text in the grid.
                        TSSubTot += CDec(MyReader("subtotal"))
                        .Item("billamountcol", I).Value = Format(MyReader("billamount"), CSGenDecNos)
                        TSBillAmt += CDec(MyReader("billamount"))
                        .Item("billidcol", I).Value = MyReader("purbillid")
                        I += 1
                    End With
                Loop
            End If
            With DataGridView3
                .Rows.Add()
                .Item("BillNameCol", I).Value = "Total..."
                .Item("subtotalcol", I).Style.BackColor = Color.Yellow
                .Item("billamountcol", I).Style.BackColor = Color.Yellow
                .Item("billnamecol", I).Style.Alignment = DataGridViewContentAlignment.MiddleRight
                .Item("subtotalcol", I).Value = Format(TSSubTot, CSGenDecNos)
                .Item("billamountcol", I).Value = Format(TSBillAmt, CSGenDecNos)
            End With
            DataGridView3.Focus()
        End Using
    End Sub

    ''' <summary>
    ''' Reloads the bill list and hides GroupControl6.
    ''' </summary>
    Private Sub ToolStripButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click
        LoadGroupData()
        GroupControl6.Visible = False
    End Sub

    ''' <summary>
    ''' Reloads the bill list for the current date range.
    ''' </summary>
    Private Sub ToolStripButton11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton11.Click
        LoadGroupData()
    End Sub

    ''' <summary>
    ''' Prints only for users who have RPrint rights on this form.
    ''' </summary>
    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        If HaveRight(Me.Name, "RPrint") = True Then
            PrintLedgerBook()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
        End If
    End Sub


End Class
