' Supports the purchase return form: it finds the company's cash ledger, fills the voucher-name
' choices, keeps a duty/tax line in DataGridView2 in step with the item rows of DataGridView1, and
' lists saved returns for a date range in DataGridView3. That list is then either turned into
' paged 80-column printer text, with DayBookHeader and DayBookFooter framing each page, or copied
' into a new Excel workbook. LoadGroupData must fill DataGridView3 before PrintLedgerBook or
' ExportExcel runs, because both read only that grid and never query the database. Shared state
' includes CashLedgerID/CashLedgerName, the DGVLoad flag, MyCompanyID and CurAcYear.
Imports System.Data.SqlClient
Imports System.Configuration
Imports DevExpress.XtraEditors
Imports System.IO
Imports Excel = Microsoft.Office.Interop.Excel
Partial Public Class PurchaseReturn
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Takes the first active ledger, by name order, in the 'Cash on Hand' subgroup of the current
    ''' company and stores its ID and name in the form fields; if no such ledger exists, both fields
    ''' keep their earlier values.
    ''' </summary>
    Private Function FindCashLedgerID() As Integer
        Dim constring As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using constatement1 As New SqlConnection(constring)
            constatement1.Open()
            Dim cashreader As SqlDataReader
            Dim k As String = "SELECT TOP 1 LedgerMast.LedgerName, GrpMast.SubGroup, LedgerMast.LedgerID FROM LedgerMast INNER JOIN GrpMast ON LedgerMast.GroupID = GrpMast.GroupID WHERE (GrpMast.SubGroup IN ('Cash on Hand')) AND LedgerMast.Active ='True' AND LedgerMast.CompID = " & MyCompanyID & " ORDER BY LedgerMast.LedgerName"
            Dim cmd3 As New SqlCommand(k, constatement1)
            cashreader = cmd3.ExecuteReader
            If cashreader.HasRows = True Then
                cashreader.Read()
                With cashreader
                    CashLedgerID = !ledgerid
                    CashLedgerName = !ledgername
                End With
            End If
        End Using
        ' The return value is always 0, so callers must read CashLedgerID and CashLedgerName
        ' instead.
        Return 0
    End Function
    Private Sub NewPurchaseReturnToolStripMenuItem_Click(ByVal sender As Object, _
                        ByVal e As System.EventArgs) Handles NewPurchaseReturnToolStripMenuItem.Click
        ' Runs the same handler as ToolStripButton1, so the menu item and the button start a new
        ' return in the same way.
        ToolStripButton1.PerformClick()
    End Sub
    Private Sub ComboBoxEdit12_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit12.KeyDown
        ' Enter or Tab moves focus on to ComboBoxEdit8, so the keyboard order of the header fields
        ' is kept.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ComboBoxEdit8.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Rebuilds the voucher-name list for one voucher type; GROUP BY gives each name once.
    ''' </summary>
    Private Sub FindVouchers(ByVal VType As String)
        ComboBoxEdit12.Properties.Items.Clear()
        Dim constring As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using maincon As New SqlConnection(constring)
            maincon.Open()
            Dim rd As SqlDataReader
            Dim cmd As SqlCommand
            Dim sectionsstring As String = "SELECT VoucherName FROM VTypeStru WHERE VoucherType = @VType GROUP BY VoucherName"
            cmd = New SqlCommand(sectionsstring, maincon)
            ' A Nothing type is sent as an empty string, which then matches no rows unless such a
            ' type is stored.
            cmd.Parameters.AddWithValue("@VType", If(VType, ""))
            rd = cmd.ExecuteReader(CommandBehavior.CloseConnection)
            With rd
                If .HasRows = True Then
                    While .Read = True
                        ComboBoxEdit12.Properties.Items.Add(!Vouchername)
                    End While
                    ' The box is enabled only when there is a real choice; with one name it is
                    ' locked on that name. With no rows at all, the list stays empty and the
                    ' enabled state is left as it was.
                    If ComboBoxEdit12.Properties.Items.Count > 1 Then
                        ComboBoxEdit12.Enabled = True
                    Else
                        ComboBoxEdit12.Enabled = False
                    End If
                    ComboBoxEdit12.SelectedIndex = 0
                End If
            End With
        End Using
    End Sub
    ''' <summary>
    ''' Works only by side effect on DataGridView2 and always returns Nothing. It either refreshes
    ''' the existing tax lines for the current row's duty type and rate, or inserts a new one when
    ''' none exists.
    ''' </summary>
    Private Function FindTaxLedger()
        Dim DtType, SecDtType As String
        Dim VatPers As Decimal
        Dim LedgerFound As Boolean = True
        Dim CalcValue As Decimal = 0D
        Dim LedgerFoundNo As Integer = 0

        DtType = DataGridView1.Item("dutytypecol", DataGridView1.CurrentRow.Index).Value
        VatPers = DataGridView1.Item("vatpercol", DataGridView1.CurrentRow.Index).Value
        ' A zero or negative rate needs no tax line, so nothing in DataGridView2 is touched.
        If VatPers <= 0 Then Return Nothing

        With DataGridView1
            ' Sums the tax over every item row with the same duty type and rate, not just the
            ' current row. For example, rows of 1000 and 500 at 5% give 50 + 25 = 75.
            For LedgerFoundNo = 0 To .RowCount - 1
                If .Item("dutytypecol", LedgerFoundNo).Value = DtType AndAlso _
                        .Item("vatpercol", LedgerFoundNo).Value = VatPers Then
                    CalcValue += ((.Item("amountcol", LedgerFoundNo).Value / 100) * .Item("vatpercol", LedgerFoundNo).Value)
                End If
            Next
        End With

        With DataGridView2
            For LedgerFoundNo = 0 To .RowCount - 1
                ' Each tax row with the same type and rate is refreshed from its ledger's settings
                ' for the current year and company.
                If .Item("taxtypecol", LedgerFoundNo).Value = DtType AndAlso _
                        .Item("taxpercol", LedgerFoundNo).Value = VatPers Then
                    Dim constring As String = ConfigurationManager.AppSettings("MyConnectionString")
                    Using constatement As New SqlConnection(constring)
                        Dim cmd As SqlCommand
                        Dim rd As SqlDataReader
                        constatement.Open()

                        SecDtType = "SELECT LedgerMast.DutyTaxType, LedgerMast.IsDutyTax, " & _
                                        "LedgerMast.DTTax, LedgerMast.CalcMethod, LedgerMast.IndirectAffect," & _
                                        " LedgerMast.IndirectAffPer, LedgerMast.IndirectAffCalcFrom" & _
                                        " FROM LedgerMast INNER JOIN ledgermastyear ON ledgermast.ledgerid=ledgermastyear.ledgerid" & _
                                        " WHERE ledgermastyear.year=@Year and LedgerMast.ledgerid=@LedgerID and LedgerMast.ledgername=@LedgerName and LedgerMast.CompID =" & MyCompanyID

                        cmd = New SqlCommand(SecDtType, constatement)
                        cmd.Parameters.AddWithValue("@Year", If(CurAcYear, ""))
                        cmd.Parameters.AddWithValue("@LedgerID", If(.Item("LedgerIDCol1", LedgerFoundNo).Value, DBNull.Value))
                        cmd.Parameters.AddWithValue("@LedgerName", Convert.ToString(.Item("Detailscol", LedgerFoundNo).Value))
                        rd = cmd.ExecuteReader
                        If rd.HasRows Then
                            rd.Read()
                            If rd!isdutytax = True Then
                                ' "Till Previous Row" ledgers are charged on the running total
                                ' from GetPreRowAmtTotal instead of on the item sum. For example,
                                ' a total of 2000 at 5% gives 100.
                                If rd!calcmethod = "Till Previous Row" Then
                                    .Item("amountcol1", LedgerFoundNo).Value = _
                                    GetPreRowAmtTotal(LedgerFoundNo) / 100 * DataGridView2.Item("taxpercol", LedgerFoundNo).Value
                                Else
                                    .Item("amountcol1", LedgerFoundNo).Value = Format(CalcValue, CSGenDecNos)
                                End If
                            End If
                        End If
                    End Using
                    ' Any matching row counts as found, even when the ledger lookup returns
                    ' nothing or the ledger is not a duty tax. That row is then left unchanged,
                    ' and no new row is added.
                    LedgerFound = False
                End If
            Next
        End With

        ' No tax row matched, so a 'Duties & Taxes' ledger that is not a sales-tax ledger is
        ' looked up, with the same duty type and DTTax equal to the rate.
        If LedgerFound = True Then
            ' DGVLoad stays True while the new row is inserted and filled, and is reset after the
            ' lookup.
            DGVLoad = True
            Dim constring As String = ConfigurationManager.AppSettings("MyConnectionString")
            Using constatement As New SqlConnection(constring)
                Dim cmd As SqlCommand
                Dim rd As SqlDataReader
                constatement.Open()

                Dim LedgerStr = "SELECT LedgerMast.LedgerName, GrpMast.SubGroup," & _
                                " LedgerMast.LedgerID FROM LedgerMast INNER JOIN GrpMast" & _
                                " ON LedgerMast.GroupID = GrpMast.GroupID" & _
                                " WHERE GrpMast.SubGroup IN ('Duties & Taxes')" & _
                                " AND LedgerMast.Active ='True' AND LedgerMast.CompID = " & _
                                MyCompanyID & " AND LedgerMast.DTIsSalesTax ='False'" & _
                                " AND LedgerMast.DutyTaxType = @DtType AND LedgerMast.DTTax = " & _
                                VatPers & " ORDER BY LedgerMast.LedgerName"
                cmd = New SqlCommand(LedgerStr, constatement)
                cmd.Parameters.AddWithValue("@DtType", If(DtType, ""))
                rd = cmd.ExecuteReader
                If rd.HasRows Then
                    rd.Read()
                    With DataGridView2
                        ' Inserts one row at index 0, so the new tax line becomes the first row of
                        ' DataGridView2.
                        .Rows.Insert(0, 1)
                        .Item("addlesscol", 0).Value = "Add"
                        .Item("detailscol", 0).Value = rd!LedgerName
                        .Item("amountcol1", 0).Value = Format(CalcValue, CSGenDecNos)
                        .Item("ledgeridcol1", 0).Value = rd!ledgerid
                        .Item("taxpercol", 0).Value = VatPers
                        .Item("taxtypecol", 0).Value = DtType
                        ' Clearing the current cell leaves no cell of the grid selected after the
                        ' insert.
                        .CurrentCell = Nothing
                    End With
                Else
                    ' No ledger fits the type and rate, so the user is told to create one and no
                    ' row is added.
                    MsgBox("Duty Tax Ledger for " & DtType & " " & Format(VatPers, CSGenDecNos) & "% NOT FOUND..! Please Create New Ledger for " & DtType & " " & Format(VatPers, CSGenDecNos) & "%..!!", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "TAX LEDGER NOT FOUND..!!")
                End If
                DGVLoad = False
            End Using
        End If
        Return Nothing
    End Function
    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        ' Toggles the saved-returns panel. When it opens, it is placed at the top-left at 915 x
        ' 586 and its list is reloaded; when it closes, focus goes back to DateEdit1.
        If Me.GroupControl7.Visible = False Then
            Me.GroupControl7.Visible = True
            Me.GroupControl7.Size = New System.Drawing.Size(915, 586)
            Me.GroupControl7.Location = New System.Drawing.Point(0, 0)
            LoadGroupData()
        Else
            Me.GroupControl7.Visible = False
            DateEdit1.Focus()
        End If
    End Sub
    Private Sub SimpleButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton3.Click
        ' Hides the panel that holds the print text in TextBox1.
        Me.GroupControl6.Visible = False
    End Sub
    ''' <summary>
    ''' Refills DataGridView3 with the returns dated between DateEdit3 and DateEdit4, both dates
    ''' included, newest first, for the current year and company. A totals row always follows the
    ''' data.
    ''' </summary>
    Private Sub LoadGroupData()
        DataGridView3.Rows.Clear()
        Dim SumTot As Decimal = 0D
        Dim BillTot As Decimal = 0D
        Dim RwCnt As Integer = 0
        Dim constring As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using constatement As New SqlConnection(constring)
            constatement.Open()
            ' The dates are written into the SQL as MM/dd/yyyy text literals; only the year goes
            ' in as a parameter.
            Dim sectionsstring As String = "SELECT returndate, purreturnRefNo," & _
                                " supplierName, SubTotal, BillAmount, purreturnID FROM purreturnMain" & _
                                " WHERE returndate >='" & Format(Me.DateEdit3.DateTime, "MM/dd/yyyy") & "'" & _
                                " and returndate<='" & Format(Me.DateEdit4.DateTime, "MM/dd/yyyy") & "'" & _
                                " and year=@Year and compid=" & MyCompanyID & _
                                " ORDER BY returndate DESC"
            Dim cmd As New SqlCommand(sectionsstring, constatement)
            cmd.Parameters.AddWithValue("@Year", If(CurAcYear, ""))
            Dim rd As SqlDataReader = cmd.ExecuteReader(CommandBehavior.CloseConnection)
            With rd
                If .HasRows = True Then
                    While rd.Read = True
                        With DataGridView3
                            ' After Rows.Clear, each new row lands at index RwCnt, which is why
                            ' the counter is used to address its cells.
                            .Rows.Add()
                            .Item("datecol", RwCnt).Value = Format(rd!returndate, CSDateFormat)
                            .Item("BillNoCol", RwCnt).Value = rd!purreturnrefno
                            .Item("BillNameCol", RwCnt).Value = rd!suppliername
                            .Item("subtotalcol", RwCnt).Value = Format(rd!subtotal, CSGenDecNos)
                            ' The running sums use the raw database values, not the formatted text
                            ' shown in the grid.
                            SumTot += CDec(rd!subtotal)
                            .Item("billamountcol", RwCnt).Value = Format(rd!billamount, CSGenDecNos)
                            BillTot += CDec(rd!billamount)
                            .Item("billidcol", RwCnt).Value = rd!purreturnID
                            RwCnt += 1
                        End With
                    End While
                End If
            End With
            ' The totals row is added even when no returns were found. In that case it is row 0
            ' and shows two zero totals.
            With DataGridView3
                .Rows.Add()
                .Item("BillNameCol", RwCnt).Value = "Total..."
                .Item("subtotalcol", RwCnt).Style.BackColor = Color.Yellow
                .Item("billamountcol", RwCnt).Style.BackColor = Color.Yellow
                .Item("billnamecol", RwCnt).Style.Alignment = DataGridViewContentAlignment.MiddleRight
                .Item("subtotalcol", RwCnt).Value = Format(SumTot, CSGenDecNos)
                .Item("billamountcol", RwCnt).Value = Format(BillTot, CSGenDecNos)
            End With
            rd = Nothing
            DataGridView3.Focus()
        End Using
    End Sub
    ''' <summary>
    ''' Builds the printable text from DataGridView3, in pages of 47 rows. On Error Resume Next
    ''' makes any failing statement be skipped instead of stopping the method.
    ''' </summary>
    Private Sub PrintLedgerBook()
        On Error Resume Next
        Dim RwCounts, PrintFrom As Integer
        Dim Totaltext As String = ""
        Dim DrTot As Decimal = 0D
        Dim CrTot As Decimal = 0D
        Dim DCH As Integer = 0

        Totaltext = ""
        RwCounts = 47
        ' The page count is the rows minus one, divided by 47 and rounded up. For example,
        ' RowCount 95 gives 94 / 47 = 2 pages, while RowCount 96 gives 95 rows and 3 pages.
        If (DataGridView3.RowCount - 1) Mod RwCounts = 0 Then
            DCH = (DataGridView3.RowCount - 1) \ RwCounts
        Else
            DCH = (DataGridView3.RowCount - 1) \ RwCounts + 1
        End If
        PrintFrom = 0

        For H1 As Integer = 1 To DCH
            Totaltext = Totaltext + DayBookHeader(H1)

            With DataGridView3
                For I1 As Integer = 0 To RwCounts - 1
                    If Trim(.Item(0, PrintFrom).Value) <> "" Then
                        ' The width arguments 11, 10, 29, 15 and 15 add up to 80, the width of the
                        ' header and footer rules.
                        Totaltext = Totaltext & GeneralSetting.FT(1, Trim(.Item(0, PrintFrom).Value), 11)
                    Else
                        Totaltext = Totaltext & GeneralSetting.FT(11)
                    End If

                    If Trim(.Item(1, PrintFrom).Value) <> "" Then
                        Totaltext = Totaltext + GeneralSetting.FT(2, Trim(.Item(1, PrintFrom).Value), 10)
                    Else
                        Totaltext = Totaltext & GeneralSetting.FT(10)
                    End If

                    If Trim(.Item(2, PrintFrom).Value) <> "" Then
                        Totaltext = Totaltext & GeneralSetting.FT(1, Trim(.Item(2, PrintFrom).Value), 29)
                    Else
                        Totaltext = Totaltext & GeneralSetting.FT(29)
                    End If

                    If Trim(.Item(3, PrintFrom).Value) <> "" Then
                        Totaltext = Totaltext & GeneralSetting.FT(3, Format(.Item(3, PrintFrom).Value, CSGenDecNos), 15)
                        ' DrTot and CrTot are never reset between pages. Each footer therefore
                        ' shows the running total up to that page, not the page's own sum.
                        DrTot = DrTot + .Item(3, PrintFrom).Value
                    Else
                        Totaltext = Totaltext & GeneralSetting.FT(15)
                    End If

                    If Trim(.Item(4, PrintFrom).Value) <> "" Then
                        Totaltext = Totaltext & GeneralSetting.FT(3, Format(.Item(4, PrintFrom).Value, CSGenDecNos), 15)
                        CrTot = CrTot + .Item(4, PrintFrom).Value
                    Else
                        Totaltext = Totaltext & GeneralSetting.FT(15)
                    End If

                    Totaltext = Totaltext & vbCrLf

                    ' Output stops at index RowCount - 2, so the grid's last row is never printed.
                    ' The footer's running totals stand in for the totals row.
                    If PrintFrom = .RowCount - 2 Then
                        Exit For
                    Else
                        PrintFrom = PrintFrom + 1
                    End If
                Next
            End With

            If H1 = DCH Then
                Totaltext = Totaltext + DayBookFooter(True, DrTot, CrTot)
            Else
                Totaltext = Totaltext + DayBookFooter(False, DrTot, CrTot)
            End If
        Next
        TextBox1.Text = Totaltext
        ' The first call only shows the text in the panel and returns. The file is written and
        ' printed on a call made while the panel is already visible.
        If GroupControl6.Visible = False Then
            Me.GroupControl6.Visible = True
            Exit Sub
        End If

        ' Only an error in writing the file below stops the print.
        Err.Clear()
        ' The same temp file is overwritten on every print.
        Dim writer As New StreamWriter(System.IO.Path.Combine(System.IO.Path.GetTempPath(), "LBText.txt"))
        writer.WriteLine(TextBox1.Text)
        writer.Close()
        If Err.Number <> 0 Then
            MsgBox("Unable to prepare the print file..! " & Err.Description, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "PRINT FAILED..!!")
            Exit Sub
        End If
        Dim MyProcess As New Process()
        ' The file is handed to the Windows print command through a hidden command shell. The
        ' process is started without waiting for it to finish.
        MyProcess.StartInfo.FileName = "cmd.exe"
        MyProcess.StartInfo.Arguments = "/c print """ & System.IO.Path.Combine(System.IO.Path.GetTempPath(), "LBText.txt") & """"
        MyProcess.StartInfo.UseShellExecute = False
        MyProcess.StartInfo.ErrorDialog = False
        MyProcess.StartInfo.WindowStyle = ProcessWindowStyle.Hidden
        MyProcess.Start()
    End Sub
    ''' <summary>
    ''' Builds one page header: the company name and address, a title line with the date range and
    ''' page number, and the column captions between two dashed rules.
    ''' </summary>
    Private Function DayBookHeader(ByVal PgNumber As Integer) As String
        Dim RetStr As String
        Dim Str1, Str2 As String
        Dim Ch As String
        RetStr = ""

        ' The control characters around the company name and the title line are sent to the
        ' printer unchanged, as part of the text.
        Ch = "" & Chr(14) & UCase(MyCompanyName) & Chr(18) & ""
        RetStr = RetStr & vbCrLf
        RetStr = RetStr & GeneralSetting.FT(2, Ch, 80) & vbCrLf
        RetStr = RetStr & GeneralSetting.FT(2, GetCompanyAddress(), 80) & vbCrLf
        RetStr = RetStr & vbCrLf

        Str2 = "PURCHASE RETURN Details From " & Format(DateEdit3.DateTime, CSDateFormat) & " To " & Format(DateEdit4.DateTime, CSDateFormat) & "..."
        Str1 = "Page No : " & PgNumber

        ' The gap between title and page number is 80 minus both lengths, which pushes the page
        ' number to column 80. For example, a 50-character title and "Page No : 3" (11 characters)
        ' get 19 spaces.
        RetStr = RetStr & "" & Chr(27) & "E" & Str2 & Replicate(" ", 80 - (Str2.Length + Str1.Length)) & Str1 & "" & Chr(27) & "F" & vbCrLf

        RetStr = RetStr & Replicate("-", 80) & vbCrLf
        RetStr = RetStr & Replicate(" ", 4) & "DATE" & Replicate(" ", 4) & "BILL NO" & Replicate(" ", 12) & "DETAILS" & Replicate(" ", 16) & "SUB TOTAL" & Replicate(" ", 5) & "BILL AMOUNT" & vbCrLf
        RetStr = RetStr & Replicate("-", 80) & vbCrLf
        Return RetStr
    End Function
    ''' <summary>
    ''' Closes a page. Every page except the last gets single rules and "Carried down..."; the last
    ''' page gets double rules and "Total...". Both show the running totals passed in.
    ''' </summary>
    Private Function DayBookFooter(ByVal IsLastPage As Boolean, ByVal DrTot As Decimal, ByVal CrTot As Decimal) As String
        Dim RetStr As String
        RetStr = ""
        If IsLastPage = False Then
            RetStr = RetStr & Replicate("-", 80) & vbCrLf
            ' 31 spaces plus the 15-character label, and 38 spaces plus the 8-character label,
            ' both end at column 46. The two amount fields of 18 and 15 then end at column 79 on
            ' every page.
            RetStr = RetStr & Replicate(" ", 31) & "Carried down..." & GeneralSetting.FT(3, Format(DrTot, CSGenDecNos), 18) & GeneralSetting.FT(3, Format(CrTot, CSGenDecNos), 15) & vbCrLf
            RetStr = RetStr & Replicate("-", 80) & vbCrLf
        Else
            RetStr = RetStr & Replicate("=", 80) & vbCrLf
            RetStr = RetStr & Replicate(" ", 38) & "Total..." & GeneralSetting.FT(3, Format(DrTot, CSGenDecNos), 18) & GeneralSetting.FT(3, Format(CrTot, CSGenDecNos), 15) & vbCrLf
            RetStr = RetStr & Replicate("=", 80) & vbCrLf
        End If

        Return RetStr
    End Function
    ''' <summary>
    ''' Opens a visible Excel instance through late binding and writes DataGridView3 into a new
    ''' workbook. Row 1 holds the company, row 3 the title, row 5 the headers, and the data starts
    ''' at row 6.
    ''' </summary>
    Private Sub ExportExcel()
        Dim Rindex As Integer = 0
        Dim Cindex As Integer = 0
        Dim xlApp As Excel.Application
        Dim xlWorkSheet As Excel.Worksheet
        Dim xlWkRange As Excel.Range
        Dim xlWorkBook As Excel.Workbook

        xlApp = CType(CreateObject("Excel.Application"), Excel.Application)
        xlApp.Visible = True
        xlWorkBook = xlApp.Workbooks.Add
        xlWorkSheet = xlWorkBook.ActiveSheet

        Dim CRow As Integer = 1
        With xlWorkSheet
            ' The title ranges span ColumnCount - 1 columns, which matches the columns exported
            ' below, since the grid's last column is left out.
            xlWkRange = .Range("A" & CRow, "A" & CRow).Resize(, DataGridView3.ColumnCount - 1)
            xlWkRange.Font.Bold = True
            xlWkRange.Font.Size = 16
            xlWkRange.HorizontalAlignment = Excel.XlVAlign.xlVAlignCenter
            xlWkRange.VerticalAlignment = Excel.XlVAlign.xlVAlignCenter
            xlWkRange.Merge()
            xlWkRange.Value = MyCompanyName

            CRow += 2
            xlWkRange = .Range("A" & CRow, "A" & CRow).Resize(, DataGridView3.ColumnCount - 1)
            xlWkRange.Font.Bold = True
            xlWkRange.Font.Size = 12
            xlWkRange.VerticalAlignment = Excel.XlVAlign.xlVAlignCenter
            xlWkRange.Merge()
            xlWkRange.Value = "PURCHASE RETURN Details From " & Format(DateEdit3.DateTime, CSDateFormat) & " To " & Format(DateEdit4.DateTime, CSDateFormat) & "..."

            CRow += 2
            xlWkRange = .Range("A" & CRow, "A" & CRow).Resize(, DataGridView3.ColumnCount - 1)
            xlWkRange.Font.Bold = True
            xlWkRange.Interior.ColorIndex = 36

            ' Headers and data both skip the grid's last column. Unlike the printout, every row is
            ' exported, including the totals row.
            For Rindex = 0 To DataGridView3.ColumnCount - 2
                .Cells(CRow, Rindex + 1).value = DataGridView3.Columns(Rindex).HeaderText
            Next

            CRow += 1
            With DataGridView3
                For Rindex = 0 To .RowCount - 1
                    For Cindex = 0 To .ColumnCount - 2
                        xlWorkSheet.Cells(Rindex + CRow, Cindex + 1).value = Trim(.Item(Cindex, Rindex).Value)
                    Next
                Next
            End With

            ' After the loop, Rindex equals RowCount, so the borders cover the header row plus
            ' every data row. For example, RowCount 10 gives A5:E15. The columns A to E are fixed
            ' here, whatever the grid's column count is.
            xlWkRange = .Range("A" & CRow - 1, "E" & CRow - 1).Resize(Rindex + 1)
            xlWkRange.Borders.Weight = 2

            ' Only columns D and E, the two amounts, get two decimal places over the data rows.
            ' With RowCount 10 that is D6:E15.
            xlWkRange = .Range("D" & CRow, "E" & CRow + Rindex - 1)
            xlWkRange.NumberFormat = "0.00"

            xlWkRange = .Range("A1", "A1").Resize(, DataGridView3.ColumnCount - 1)
            xlWkRange.EntireColumn.AutoFit()
        End With
        ' UserControl hands Excel to the user, so it stays open after the references below are
        ' released; it is then minimized.
        xlApp.UserControl = True
        xlApp.WindowState = Excel.XlWindowState.xlMinimized

        xlWkRange = Nothing
        xlWorkSheet = Nothing
        xlWorkBook = Nothing
        xlApp = Nothing

    End Sub
End Class
