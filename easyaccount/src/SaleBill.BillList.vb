' Part of the sales bill form that handles delivery challans, tax ledger rows and the list of
' saved bills. GetQty and LoadSelDCs read challan data for the current customer, company and
' accounting year. FindTaxLedger totals tax from the item grid (DataGridView1) into matching rows
' of the tax grid (DataGridView2), or adds a new tax row. LoadGroupData fills the bill list panel
' (DataGridView3) with a totals row at the end. The print handler skips that totals row, and the
' save handler writes TextBox1 to a text file.
Imports System.Configuration
Imports System.Data.SqlClient
Imports System.IO
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports DevExpress.XtraEditors
Partial Public Class SaleBill
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns the quantity still pending on challans for this item: challans that are selected but
    ''' not yet used, for the current customer, year and company. It returns 0 when no challan rows
    ''' match.
    ''' </summary>
    Private Function GetQty(ByVal ItemID As Integer, ByVal BoxNo As String) As Decimal
        Dim ConStr As String
        Dim UnitNos As Integer = 0
        Dim UnitPrecision As Byte = 0
        Dim UnitType As String = ""
        ' For "Multiple" unit items, MainQty counts whole packs and MainUnit counts loose inner
        ' units. Both are summed across every matching row and then normalised together.
        Dim MainUnit, MainQty As Decimal
        MainQty = 0
        GetQty = 0

        ConStr = ConfigurationManager.AppSettings("MyConnectionString")
        Using mycn = New SqlConnection(ConStr)
            mycn.Open()
            Dim strsql As String = ""
            ' When IsSalesDescFromPurchase is true, the query also matches the challan line
            ' description to BoxNo. @BoxNo is added in both cases but is only referenced by the
            ' second query.
            If IsSalesDescFromPurchase() = False Then
                strsql = "SELECT salesdcsub.mainunit, salesdcsub.unitnos, salesdcsub.innerunit, salesdcsub.decimal, Salesdcsub.unittype, Salesdcsub.qty, Salesdcsub.qtyunit, salesdcsub.free FROM SalesDCSub INNER JOIN SalesDcMain ON Salesdcsub.salesdcid = salesdcmain.salesdcid WHERE salesdcsub.itemid=" & ItemID & " and salesdcmain.isselected='True' and salesdcmain.isdcused='False' and salesdcsub.customerid=" & CustomerID & " and salesdcsub.year=@Year and salesdcsub.compid=" & MyCompanyID & ""
            Else
                strsql = "SELECT salesdcsub.mainunit, salesdcsub.unitnos, salesdcsub.innerunit, salesdcsub.decimal, Salesdcsub.unittype, Salesdcsub.qty, Salesdcsub.qtyunit, salesdcsub.free FROM SalesDCSub INNER JOIN SalesDcMain ON Salesdcsub.salesdcid = salesdcmain.salesdcid WHERE salesdcsub.itemid=" & ItemID & " and salesdcsub.description=@BoxNo and salesdcmain.isselected='True' and salesdcmain.isdcused='False' and salesdcsub.customerid=" & CustomerID & " and salesdcsub.year=@Year and salesdcsub.compid=" & MyCompanyID & ""
            End If
            Dim cmd = New SqlCommand(strsql, mycn)
            cmd.Parameters.AddWithValue("@BoxNo", If(BoxNo, ""))
            cmd.Parameters.AddWithValue("@Year", If(CurAcYear, ""))
            Dim dr As SqlDataReader = cmd.ExecuteReader()
            If dr.HasRows Then
                While dr.Read
                    ' UnitNos, UnitPrecision and UnitType are overwritten on each row, so the
                    ' values from the last row read are the ones used after the loop.
                    UnitNos = dr("unitnos")
                    UnitPrecision = dr("decimal")
                    UnitType = dr("unittype")
                    If dr("unittype") = "Multiple" Then
                        ' If the quantity was entered in the main unit, its integer part counts as
                        ' packs. The part DecExtract returns for the row's decimal places is added
                        ' to loose units, and free quantity is split the same way.
                        If dr("qtyunit") = dr("mainunit") Then
                            MainQty = MainQty + Int(dr("qty")) + Int(dr("free"))
                            MainUnit = MainUnit + DecExtract(dr("qty"), dr("decimal"))
                            MainUnit = MainUnit + DecExtract(dr("free"), dr("decimal"))
                        ElseIf dr("qtyunit") = dr("innerunit") Then
                            ' If the quantity was entered in the inner unit, the whole integer
                            ' value counts as loose units. Rows whose qtyunit matches neither unit
                            ' add nothing.
                            MainUnit = MainUnit + Int(dr("qty")) + Int(dr("free"))
                        End If
                    Else
                        ' Single-unit items simply add quantity and free quantity together.
                        MainQty = MainQty + dr("qty") + dr("free")
                    End If
                End While
                If UnitType = "Multiple" Then
                    ' Carries whole packs out of the loose-unit total. For example, with UnitNos
                    ' 12 and MainUnit 27, two packs are added and 3 units remain.
                    MainQty = MainQty + Math.Truncate(MainUnit / UnitNos)
                    MainUnit = MainUnit Mod UnitNos
                    ' VB Mod keeps the sign of the dividend, so a negative remainder borrows one
                    ' pack. For example, with UnitNos 12, MainUnit -5 becomes 7 and MainQty drops
                    ' by 1.
                    If MainUnit < 0 Then
                        MainQty = MainQty - 1
                        MainUnit = MainUnit + UnitNos
                    End If
                    ' Joins packs and loose units as text around a decimal point, the units padded to
                    ' UnitPrecision digits, so 4 packs and 3 units give 4.03 at two places.
                    GetQty = FormatNumber(CDec(Int(MainQty) & "." & Int(MainUnit).ToString().PadLeft(UnitPrecision, "0"c)), UnitPrecision)
                Else
                    ' Non-multiple totals are truncated to a whole number, so 7.6 gives 7.
                    GetQty = FormatNumber(Int(MainQty), 0)
                End If
            End If
        End Using
    End Function

    ''' <summary>
    ''' Reuses ToolStripButton1's Click handler so that the menu and the toolbar start a new bill in
    ''' the same way.
    ''' </summary>
    Private Sub NewSalesBillToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewSalesBillToolStripMenuItem.Click
        ToolStripButton1.PerformClick()
    End Sub

    ''' <summary>
    ''' Lists in CheckedComboBoxEdit2, already checked, the challans that are marked used and linked
    ''' to the current SalesBillID, ordered by challan number. Each item pairs the challan number
    ''' text with its SalesDCID. Items are added without clearing the list first. The function
    ''' always returns Nothing.
    ''' </summary>
    Private Function LoadSelDCs()
        Dim ConStr As String
        ConStr = ConfigurationManager.AppSettings("MyConnectionString")
        Using mycn = New SqlConnection(ConStr)
            mycn.Open()
            Dim strsql As String = "SELECT SalesDCID, DCNo FROM SalesDCMain WHERE isdcused='True' and salesbillid=" & SalesBillID & " and customerid=" & CustomerID & " and year=@Year and compid=" & MyCompanyID & " order by dcno"
            Dim cmd = New SqlCommand(strsql, mycn)
            cmd.Parameters.AddWithValue("@Year", If(CurAcYear, ""))
            Dim dr As SqlDataReader = cmd.ExecuteReader()
            If dr.HasRows Then
                While dr.Read
                    CheckedComboBoxEdit2.Properties.Items.Add(New LedList(dr("dcno"), dr("salesdcid")), CheckState.Checked, False)
                End While
            End If
        End Using
        Return Nothing
    End Function

    ''' <summary>
    ''' Takes the duty type and tax percent of the current item row and sums that tax over every
    ''' item row with the same type and percent. It then writes the total into matching tax grid
    ''' rows, or inserts a new tax ledger row when none match. A percent of zero or less exits with
    ''' no change.
    ''' </summary>
    Private Function FindTaxLedger()
        Dim DutyTaxType As String
        Dim DTTax As Decimal
        Dim AddLedger As Boolean = True
        Dim RowCtr As Integer = 0
        Dim AmountTotal As Decimal = 0

        DutyTaxType = DataGridView1.Item("dutytypecol", DataGridView1.CurrentRow.Index).Value
        DTTax = DataGridView1.Item("vatpercol", DataGridView1.CurrentRow.Index).Value
        If DTTax <= 0 Then
            Exit Function
        End If
        With DataGridView1
            For RowCtr = 0 To .RowCount - 1
                If .Item("dutytypecol", RowCtr).Value = DutyTaxType AndAlso .Item("vatpercol", RowCtr).Value = DTTax Then
                    ' Tax for each matching item row is amount / 100 * percent. For example, rows
                    ' of 1000 and 500 at 5% give 50 + 25 = 75.
                    AmountTotal = AmountTotal + (.Item("amountcol", RowCtr).Value / 100 * .Item("vatpercol", RowCtr).Value)
                End If
            Next
        End With

        With DataGridView2
            For RowCtr = 0 To .RowCount - 1
                If .Item("taxtypecol", RowCtr).Value = DutyTaxType AndAlso .Item("taxpercol", RowCtr).Value = DTTax Then
                    ' Each matching tax row opens its own connection to read that ledger's
                    ' settings. The ledger is matched by ID, name, year and company.
                    Dim ConStr As String = ConfigurationManager.AppSettings("MyConnectionString")
                    Using mycn = New SqlConnection(ConStr)
                        mycn.Open()
                        Dim strsql As String = "SELECT LedgerMast.DutyTaxType, LedgerMast.IsDutyTax, LedgerMast.DTTax, LedgerMast.CalcMethod, LedgerMast.IndirectAffect, LedgerMast.IndirectAffPer, LedgerMast.IndirectAffCalcFrom FROM LedgerMast INNER JOIN ledgermastyear ON ledgermast.ledgerid=ledgermastyear.ledgerid WHERE ledgermastyear.year=@Year and LedgerMast.ledgerid=@LedgerID and LedgerMast.ledgername=@LedgerName and LedgerMast.CompID =" & MyCompanyID
                        Dim cmd = New SqlCommand(strsql, mycn)
                        cmd.Parameters.AddWithValue("@Year", If(CurAcYear, ""))
                        cmd.Parameters.AddWithValue("@LedgerID", If(.Item("LedgerIDCol1", RowCtr).Value, DBNull.Value))
                        cmd.Parameters.AddWithValue("@LedgerName", If(.Item("Detailscol", RowCtr).Value, ""))
                        Dim dr As SqlDataReader = cmd.ExecuteReader()
                        If dr.HasRows Then
                            dr.Read()
                            ' Only ledgers flagged as duty/tax are recalculated; other matching
                            ' rows keep their amount.
                            If dr("isdutytax") = True Then
                                If dr("calcmethod") = "Till Previous Row" Then
                                    ' "Till Previous Row" ledgers are charged on GetPreRowAmtTotal
                                    ' for the rows above this one rather than on the item total.
                                    ' Note that this result is not passed through Format.
                                    .Item("amountcol1", RowCtr).Value = GetPreRowAmtTotal(RowCtr, 0) / 100 * DataGridView2.Item("taxpercol", RowCtr).Value
                                Else
                                    .Item("amountcol1", RowCtr).Value = Format(AmountTotal, CSGenDecNos)
                                End If
                            End If
                        End If
                    End Using
                    ' Any matching row, recalculated or not, stops a new ledger row from being
                    ' inserted below.
                    AddLedger = False
                End If
            Next
        End With
        If AddLedger = True Then
            Dim ConStr As String = ConfigurationManager.AppSettings("MyConnectionString")
            Using mycn = New SqlConnection(ConStr)
                mycn.Open()
                ' Picks an active sales-tax ledger under "Duties & Taxes" with the same duty type
                ' and rate. When several qualify, the first by ledger name is used.
                Dim strsql As String = "SELECT LedgerMast.LedgerName, GrpMast.SubGroup, LedgerMast.LedgerID FROM LedgerMast INNER JOIN GrpMast ON LedgerMast.GroupID = GrpMast.GroupID WHERE GrpMast.SubGroup IN ('Duties & Taxes') AND LedgerMast.Active ='True' AND LedgerMast.CompID = " & GeneralSetting.MyCompanyID & " AND LedgerMast.DTIsSalesTax ='True' AND LedgerMast.DutyTaxType = @DutyTaxType AND LedgerMast.DTTax = @DTTax ORDER BY LedgerMast.LedgerName"
                Dim cmd = New SqlCommand(strsql, mycn)
                cmd.Parameters.AddWithValue("@DutyTaxType", If(DutyTaxType, ""))
                cmd.Parameters.AddWithValue("@DTTax", DTTax)
                Dim dr As SqlDataReader = cmd.ExecuteReader()
                If dr.HasRows Then
                    dr.Read()
                    With DataGridView2
                        ' The new tax row is inserted at index 0, so it appears above existing
                        ' charges and is set as an addition.
                        .Rows.Insert(0, 1)
                        .Item("addlesscol", 0).Value = "Add"
                        .Item("detailscol", 0).Value = dr("LedgerName")
                        .Item("amountcol1", 0).Value = Format(AmountTotal, CSGenDecNos)
                        .Item("ledgeridcol1", 0).Value = dr("ledgerid")
                        .Item("taxpercol", 0).Value = DTTax
                        .Item("taxtypecol", 0).Value = DutyTaxType
                        ' Clearing CurrentCell leaves no cell selected or in edit after the grid
                        ' is changed in code.
                        .CurrentCell = Nothing
                    End With
                Else
                    MsgBox("Duty Tax Ledger for " & DutyTaxType & " " & Format(DTTax, CSGenDecNos) & "% NOT FOUND..! Please Create New Ledger for " & DutyTaxType & " " & Format(DTTax, CSGenDecNos) & "%..!!", MsgBoxStyle.Critical, "TAX LEDGER NOT FOUND..!!")
                End If
            End Using
        End If
        Return Nothing
    End Function

    ''' <summary>
    ''' Opens the ledger master form modally, but only when the user has view rights on that form.
    ''' </summary>
    Private Sub ToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem3.Click
        If HaveRight(My.Forms.LedgerMast.Name, "RView") Then
            My.Forms.LedgerMast.ShowDialog()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
        End If
    End Sub

    ''' <summary>
    ''' Fills ComboBoxEdit11 with the distinct voucher names for VType. If no names are found, the
    ''' list stays empty and its enabled state and selection are left unchanged.
    ''' </summary>
    Private Sub FindVouchers(ByVal VType As String)
        ComboBoxEdit11.Properties.Items.Clear()
        Dim ConStr As String
        ConStr = ConfigurationManager.AppSettings("MyConnectionString")
        Using mycn = New SqlConnection(ConStr)
            mycn.Open()
            Dim strsql As String = "SELECT VoucherName, VoucherType FROM VTypeStru WHERE VoucherType = @VType GROUP BY VoucherName, VoucherType"
            Dim cmd = New SqlCommand(strsql, mycn)
            cmd.Parameters.AddWithValue("@VType", If(VType, ""))
            Dim dr As SqlDataReader = cmd.ExecuteReader(CommandBehavior.CloseConnection)
            With dr
                If .HasRows Then
                    While .Read
                        ComboBoxEdit11.Properties.Items.Add(dr("Vouchername"))
                    End While
                    ' The choice is enabled only when there is more than one voucher name to pick
                    ' from, and the first name is always selected.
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
    ''' Toggles the bill list panel. When shown, it covers GroupControl1 at the top-left and reloads
    ''' the list; when hidden, focus returns to the bill date.
    ''' </summary>
    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        If GroupControl7.Visible = False Then
            GroupControl7.Visible = True
            GroupControl7.Size = GroupControl1.Size
            GroupControl7.Location = New Point(0, 0)
            LoadGroupData()
        Else
            GroupControl7.Visible = False
            DateEdit1.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds DataGridView3 with bills dated between DateEdit4 and DateEdit5 for the current year
    ''' and company. Bills are ordered by reference number, then by newest date. A "Total..." row is
    ''' always added last, even when no bill matches, in which case it shows zeros.
    ''' </summary>
    Private Sub LoadGroupData()
        DataGridView3.Rows.Clear()
        Dim ConStr As String
        Dim RowCtr As Integer = 0
        Dim SubTotal, BillAmount As Decimal
        SubTotal = 0
        BillAmount = 0
        ConStr = ConfigurationManager.AppSettings("MyConnectionString")
        Using mycn = New SqlConnection(ConStr)
            mycn.Open()
            Dim strsql As String = ""
            ' With SeparateCashBillNo set, only credit bills are listed.
            If SeparateCashBillNo = False Then
                ' The dates are put into the SQL text as MM/dd/yyyy literals rather than as
                ' parameters.
                strsql = "SELECT salesdate, salesBillRefNo, customerName, SubTotal, BillAmount, salesBillID, Salesvname, Remarks FROM salesBillMain WHERE salesdate>='" & Format(DateEdit4.DateTime, "MM/dd/yyyy") & "' and salesdate<='" & Format(DateEdit5.DateTime, "MM/dd/yyyy") & "' and year=@Year and compid=" & MyCompanyID & " ORDER BY salesbillrefno, salesdate DESC"
            Else
                strsql = "SELECT salesdate, salesBillRefNo, customerName, SubTotal, BillAmount, salesBillID, Salesvname, Remarks FROM salesBillMain WHERE creditcash='Credit Bill' and salesdate>='" & Format(DateEdit4.DateTime, "MM/dd/yyyy") & "' and salesdate<='" & Format(DateEdit5.DateTime, "MM/dd/yyyy") & "' and year=@Year and compid=" & MyCompanyID & " ORDER BY salesbillrefno, salesdate DESC"
            End If
            Dim cmd = New SqlCommand(strsql, mycn)
            cmd.Parameters.AddWithValue("@Year", If(CurAcYear, ""))
            Dim dr As SqlDataReader = cmd.ExecuteReader(CommandBehavior.CloseConnection)
            With dr
                If .HasRows Then
                    While dr.Read
                        With DataGridView3
                            ' RowCtr tracks the index of the row just added, which matches the new
                            ' row because the grid was cleared first.
                            .Rows.Add()
                            .Item("datecol", RowCtr).Value = Format(dr("salesdate"), CSDateFormat)
                            .Item("BillNoCol", RowCtr).Value = dr("salesbillrefno")
                            .Item("BillNameCol", RowCtr).Value = dr("customername")
                            .Item("subtotalcol", RowCtr).Value = Format(dr("subtotal"), CSGenDecNos)
                            ' Running totals use the raw column values; only the displayed cells
                            ' are formatted.
                            SubTotal = SubTotal + dr("subtotal")
                            .Item("billamountcol", RowCtr).Value = Format(dr("billamount"), CSGenDecNos)
                            BillAmount = BillAmount + dr("billamount")
                            .Item("billidcol", RowCtr).Value = dr("salesbillid")
                            .Item("salesvnamecol", RowCtr).Value = dr("salesvname")
                            .Item("remarkscol", RowCtr).Value = dr("remarks")
                            RowCtr = RowCtr + 1
                        End With
                    End While
                End If
                With DataGridView3
                    .Rows.Add()
                    .Item("BillNameCol", RowCtr).Value = "Total..."
                    .Item("subtotalcol", RowCtr).Style.BackColor = Color.Yellow
                    .Item("billamountcol", RowCtr).Style.BackColor = Color.Yellow
                    .Item("billnamecol", RowCtr).Style.Alignment = DataGridViewContentAlignment.MiddleRight
                    .Item("subtotalcol", RowCtr).Value = Format(SubTotal, CSGenDecNos)
                    .Item("billamountcol", RowCtr).Value = Format(BillAmount, CSGenDecNos)
                End With
                DataGridView3.Focus()
            End With
        End Using
    End Sub

    ''' <summary>
    ''' Reloads the bill list and hides GroupControl8.
    ''' </summary>
    Private Sub ToolStripButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click
        LoadGroupData()
        GroupControl8.Visible = False
    End Sub

    Private Sub ToolStripButton11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton11.Click
        LoadGroupData()
    End Sub

    ''' <summary>
    ''' Prints the selected bill in the list after a print rights check. The last row is the totals
    ''' row, so selecting it does nothing.
    ''' </summary>
    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        If HaveRight(Name, "RPrint") = False Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If
        Dim SWriter As StreamWriter
        If DataGridView3.RowCount > 0 Then
            With DataGridView3
                If .CurrentRow.Index <> .RowCount - 1 Then
                    TextBox1.Text = ""
                    TextBox2.Text = ""
                    ' When the dealer option is off and SalesBill.exe sits in the application
                    ' folder, a text bill is generated into a preview panel. Otherwise the Crystal
                    ' report is used.
                    If CSInvUseDealerOpt = False Then
                        If Dir(My.Application.Info.DirectoryPath & "\SalesBill.exe") <> "" Then
                            GroupControl11.Visible = True
                            GroupControl11.BringToFront()
                            GenerateCalmenixSalesBill(.Item("billidcol", .CurrentRow.Index).Value)
                            GroupControl11.Size = New Size(915, 602)
                            GroupControl11.Location = New Point(0, 0)

                            ' PStr is written to SalesBill.txt in the temp folder, replacing any
                            ' earlier copy.
                            SWriter = New StreamWriter(System.IO.Path.Combine(System.IO.Path.GetTempPath(), "SalesBill.txt"))
                            SWriter.WriteLine(PStr)
                            SWriter.Close()
                        Else
                            Dim crReportDocument As ReportDocument
                            Dim crTable As Table
                            Dim crtableLogoninfo As TableLogOnInfo

                            crReportDocument = New ReportDocument()
                            crReportDocument.FileName = Application.StartupPath & "\SaleBillCr.rpt"
                            crReportDocument.ReportOptions.EnableSaveDataWithReport = False
                            ' Each report table gets the application's server, database and SQL
                            ' login, so the .rpt file is not tied to the connection it was
                            ' designed against.
                            For Each crTable In crReportDocument.Database.Tables
                                crtableLogoninfo = crTable.LogOnInfo
                                crtableLogoninfo.ConnectionInfo.ServerName = GetServerName()
                                crtableLogoninfo.ConnectionInfo.DatabaseName = GetDBPathName()
                                crtableLogoninfo.ConnectionInfo.Password = SQLPassword
                                crtableLogoninfo.ConnectionInfo.UserID = SQLUserName
                                crTable.ApplyLogOnInfo(crtableLogoninfo)
                            Next
                            ' The report takes the bill ID in two parameters, and both are given
                            ' the same value.
                            crReportDocument.SetParameterValue("SalesBillID", CInt(.Item("billidcol", .CurrentRow.Index).Value))
                            crReportDocument.SetParameterValue("SalesBillID1", CInt(.Item("billidcol", .CurrentRow.Index).Value))
                            ' The bill number cell is converted with CInt for the window title, so
                            ' a non-numeric bill number would throw here.
                            My.Forms.RptForm.Text = "SALES BILL NO : " & CInt(.Item("billnocol", .CurrentRow.Index).Value) & " PRINT"
                            My.Forms.RptForm.CrystalReportViewer1.ReportSource = crReportDocument
                            My.Forms.RptForm.Show()
                        End If
                    End If
                End If
            End With
        End If
    End Sub

    ''' <summary>
    ''' Runs ExportExcel only for users with Excel export rights.
    ''' </summary>
    Private Sub ToolStripButton12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton12.Click
        If HaveRight(Name, "RExcel") = False Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If
        ExportExcel()
    End Sub

    ''' <summary>
    ''' Saves TextBox1's text to a .txt file chosen by the user. The default name is the form name
    ''' plus today's date in ddMMyyyy format.
    ''' </summary>
    Private Sub ToolStripButton9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton9.Click
        Dim StreamWriter As StreamWriter = Nothing
        Dim path As String = ""
        Try
            With SaveFileDialog1
                .FileName = Name & Format(Today, "ddMMyyyy")
                .Filter = "Text files (*.txt)|*.txt"
                If .ShowDialog() = DialogResult.OK Then
                    path = .FileName
                    StreamWriter = New StreamWriter(.FileName)
                    StreamWriter.Write(TextBox1.Text)
                End If
            End With
        Catch ex As Exception
            ' Write and dialog errors are shown to the user rather than thrown.
            MessageBox.Show(ex.Message)
        Finally
            ' The writer is closed in Finally so that the file handle is released even when
            ' writing fails. It stays Nothing if the dialog was cancelled.
            If StreamWriter IsNot Nothing Then
                StreamWriter.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Hides the bill list panel and returns focus to the bill date, the same as the close branch
    ''' of ToolStripButton4.
    ''' </summary>
    Private Sub ToolStripButton8_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton8.Click
        GroupControl7.Visible = False
        DateEdit1.Focus()
    End Sub
End Class
