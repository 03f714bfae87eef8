' Lists rental bills for a date range in a pop-up grid, lets the user open, print or save them,
' and keeps duty-tax rows in step with the items being billed. FindTaxLedger totals tax for one
' duty type and rate from the item grid DataGridView1 into the tax grid DataGridView2. It either
' updates matching tax rows or inserts a row for a ledger found in the database. LoadGroupData
' fills DataGridView3 and adds a final Total row, which the print button and PrintLedgerBook leave
' out. PrintLedgerBook builds paged text into TextBox1 with DayBookHeader and DayBookFooter, and
' ToolStripButton9 saves that text. Each query opens its own connection from the
' MyConnectionString setting.
Imports System.IO
Imports System.Data.SqlClient
Imports System.Configuration
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Partial Public Class Rental
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Grid columns of DataGridView3; LoadGroupData puts the bill reference number and customer
    ''' name in them, and BillNameCol also holds the "Total..." label of the last row.
    ''' </summary>
    Friend WithEvents BillNoCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BillNameCol As System.Windows.Forms.DataGridViewTextBoxColumn

    ''' <summary>
    ''' Works on the duty type and VAT percent of the current DataGridView1 row; a percent of zero
    ''' or less leaves DataGridView2 untouched.
    ''' </summary>
    Private Function FindTaxLedger()
        Dim DutyType As String
        Dim TaxPer As Decimal
        Dim I As Integer
        Dim IsNewTax As Boolean = True
        Dim TaxAmt As Decimal
        TaxAmt = 0
        I = 0
        DutyType = CStr(DataGridView1.Item("dutytypecol", DataGridView1.CurrentRow.Index).Value)
        TaxPer = CDec(DataGridView1.Item("vatpercol", DataGridView1.CurrentRow.Index).Value)
        If TaxPer <= 0 Then
            Exit Function
        End If
        With DataGridView1
            ' Sums tax over every item row with the same duty type and rate, not just the current
            ' one. For example, amounts 1000 and 500 at 5% give 1000/100*5 + 500/100*5 = 50 + 25 =
            ' 75.
            For I = 0 To .RowCount - 1
                If .Item("dutytypecol", I).Value = DutyType AndAlso .Item("vatpercol", I).Value = TaxPer Then
                    TaxAmt = TaxAmt + .Item("amountcol", I).Value / 100 * .Item("vatpercol", I).Value
                End If
            Next
        End With
        ' Each DataGridView2 row whose tax type and percent match is refreshed from its ledger's
        ' settings for the current year and company.
        With DataGridView2
            For I = 0 To .RowCount - 1
                If .Item("taxtypecol", I).Value = DutyType AndAlso .Item("taxpercol", I).Value = TaxPer Then
                    Dim connstring As String = ConfigurationManager.AppSettings("MyConnectionString")
                    Using conn As New SqlConnection(connstring)
                        conn.Open()
                        Dim sqlstring As String = "SELECT LedgerMast.DutyTaxType, LedgerMast.IsDutyTax, LedgerMast.DTTax, LedgerMast.CalcMethod, LedgerMast.IndirectAffect, LedgerMast.IndirectAffPer, LedgerMast.IndirectAffCalcFrom FROM LedgerMast " _
                            & "INNER JOIN ledgermastyear ON ledgermast.ledgerid=ledgermastyear.ledgerid " _
                            & "WHERE ledgermastyear.year=@Year and LedgerMast.ledgerid=@LedgerID and LedgerMast.ledgername=@LedgerName and LedgerMast.CompID =@CompID"
                        Dim cmd As New SqlCommand(sqlstring, conn)
                        cmd.Parameters.AddWithValue("@Year", CurAcYear & "")
                        cmd.Parameters.AddWithValue("@LedgerID", .Item("LedgerIDCol1", I).Value)
                        cmd.Parameters.AddWithValue("@LedgerName", .Item("Detailscol", I).Value & "")
                        cmd.Parameters.AddWithValue("@CompID", MyCompanyID)
                        Dim reader As SqlDataReader
                        reader = cmd.ExecuteReader()
                        If reader.HasRows Then
                            reader.Read()
                            If reader("isdutytax") = True Then
                                ' A ledger computed "Till Previous Row" takes its percent of
                                ' GetPreRowAmtTotal(I) instead of the item-based TaxAmt. Any other
                                ' method gets the formatted TaxAmt.
                                If reader("calcmethod") = "Till Previous Row" Then
                                    .Item("amountcol1", I).Value = GetPreRowAmtTotal(I) / 100 * DataGridView2.Item("taxpercol", I).Value
                                Else
                                    .Item("amountcol1", I).Value = Format(TaxAmt, CSGenDecNos)
                                End If
                            End If
                        End If
                    End Using
                    ' Set on any match, even when the ledger query returned no row or the ledger
                    ' is not a duty tax. This stops the insert below from adding a second row for
                    ' the same type and rate.
                    IsNewTax = False
                End If
            Next
        End With
        ' Only reached when no tax row matched. It looks up an active sales-tax ledger in the
        ' 'Duties & Taxes' subgroup with the same duty type and rate, taking the first by ledger
        ' name.
        If IsNewTax Then
            Dim connstring As String = ConfigurationManager.AppSettings("MyConnectionString")
            Using conn As New SqlConnection(connstring)
                conn.Open()
                Dim sqlstring As String = "SELECT LedgerMast.LedgerName, GrpMast.SubGroup, LedgerMast.LedgerID FROM LedgerMast " _
                    & "INNER JOIN GrpMast ON LedgerMast.GroupID = GrpMast.GroupID " _
                    & "WHERE GrpMast.SubGroup IN ('Duties & Taxes') AND LedgerMast.Active ='True' AND LedgerMast.CompID = @CompID" _
                    & " AND LedgerMast.DTIsSalesTax ='True' AND LedgerMast.DutyTaxType = @DutyType AND LedgerMast.DTTax = @DTTax" _
                    & " ORDER BY LedgerMast.LedgerName"
                Dim cmd As New SqlCommand(sqlstring, conn)
                cmd.Parameters.AddWithValue("@CompID", MyCompanyID)
                cmd.Parameters.AddWithValue("@DutyType", DutyType & "")
                cmd.Parameters.AddWithValue("@DTTax", TaxPer)
                Dim reader As SqlDataReader
                reader = cmd.ExecuteReader()
                If reader.HasRows Then
                    reader.Read()
                    With DataGridView2
                        ' The new tax row goes in at index 0, so every write below targets row 0.
                        ' CurrentCell is then cleared so no cell of the new row is left selected.
                        .Rows.Insert(0, 1)
                        .Item("addlesscol", 0).Value = "Add"
                        .Item("detailscol", 0).Value = reader("LedgerName")
                        .Item("amountcol1", 0).Value = Format(TaxAmt, CSGenDecNos)
                        .Item("ledgeridcol1", 0).Value = reader("ledgerid")
                        .Item("taxpercol", 0).Value = TaxPer
                        .Item("taxtypecol", 0).Value = DutyType
                        .CurrentCell = Nothing
                    End With
                    Exit Function
                End If
                ' Reached only when no ledger exists for this type and rate; DataGridView2 is left
                ' unchanged.
                MsgBox("Duty Tax Ledger for " & DutyType & " " & Format(TaxPer, CSGenDecNos) & "% NOT FOUND..! Please Create New Ledger for " & DutyType & " " & Format(TaxPer, CSGenDecNos) & "%..!!", MsgBoxStyle.Critical, "TAX LEDGER NOT FOUND..!!")
            End Using
        End If
    End Function

    ''' <summary>
    ''' Opens LedgerMast modally, but only when the user holds the RView right on it.
    ''' </summary>
    Private Sub ToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem3.Click
        If HaveRight(LedgerMast.Name, "RView") Then
            LedgerMast.ShowDialog()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' GROUP BY on both columns yields each voucher name once for the given type.
    ''' </summary>
    Private Sub FindVouchers(ByVal VType As String)
        ComboBoxEdit11.Properties.Items.Clear()
        Dim connstring As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using conn As New SqlConnection(connstring)
            conn.Open()
            Dim sqlstring As String = "SELECT VoucherName, VoucherType FROM VTypeStru WHERE VoucherType = @VType GROUP BY VoucherName, VoucherType"
            Dim cmd As New SqlCommand(sqlstring, conn)
            cmd.Parameters.AddWithValue("@VType", VType & "")
            Dim reader As SqlDataReader
            reader = cmd.ExecuteReader(CommandBehavior.CloseConnection)
            With reader
                If .HasRows Then
                    While reader.Read
                        ComboBoxEdit11.Properties.Items.Add(reader("Vouchername"))
                    End While
                    ' The combo is enabled only when there is a choice to make. With a single name
                    ' it stays disabled but still selected. When no rows come back, the list stays
                    ' empty and neither Enabled nor SelectedIndex is touched.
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
    ''' Toggles the bill list panel. Opening it stretches it over the form and reloads the list, and
    ''' closing it returns focus to DateEdit1.
    ''' </summary>
    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        If GroupControl7.Visible = False Then
            GroupControl7.Visible = True
            GroupControl7.Size = New Size(915, 602)
            GroupControl7.Location = New Point(0, 0)
            LoadGroupData()
        Else
            GroupControl7.Visible = False
            DateEdit1.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Builds one grid row per RentalDetail line, so a bill with several items appears on several
    ''' rows that repeat its subtotal and bill amount. The range runs from DateEdit4 to DateEdit5
    ''' inclusive, limited to the current year and company.
    ''' </summary>
    Private Sub LoadGroupData()
        ' Clearing first keeps row indexes equal to I, which the .Item(..., I) writes below rely
        ' on.
        DataGridView3.Rows.Clear()
        Dim I As Integer = 0
        Dim TSubTot As Decimal = 0
        Dim TBillAmt As Decimal = 0

        Dim connstring As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using conn As New SqlConnection(connstring)
            conn.Open()
            Dim sqlstring As String = "SELECT RentalDetail.ItemName, RentalDetail.Qty, RentalDetail.IsReturn, RentalMain.Rentaldate, RentalMain.RentalBillRefNo, " _
                & "RentalMain.customerName, RentalMain.SubTotal, RentalMain.BillAmount, RentalMain.RentalBillID, RentalMain.RentalVName FROM RentalMain " _
                & "INNER JOIN RentalDetail ON RentalMain.rentalbillid=RentalDetail.RentalBillID " _
                & "WHERE RentalMain.rentaldate>=@FromDate and RentalMain.rentaldate<=@ToDate " _
                & "and RentalMain.year=@Year and RentalMain.compid=@CompID ORDER BY RentalMain.RentalBillRefNo, RentalMain.rentaldate DESC"
            Dim cmd As New SqlCommand(sqlstring, conn)
            ' Dates are sent as MM/dd/yyyy strings, leaving the conversion to the server.
            cmd.Parameters.AddWithValue("@FromDate", Format(DateEdit4.DateTime, "MM/dd/yyyy"))
            cmd.Parameters.AddWithValue("@ToDate", Format(DateEdit5.DateTime, "MM/dd/yyyy"))
            cmd.Parameters.AddWithValue("@Year", CurAcYear & "")
            cmd.Parameters.AddWithValue("@CompID", MyCompanyID)
            Dim reader As SqlDataReader
            reader = cmd.ExecuteReader(CommandBehavior.CloseConnection)
            With reader
                If .HasRows Then
                    Do While reader.Read
                        With DataGridView3
                            .Rows.Add()
                            .Item("datecol", I).Value = Format(reader("rentaldate"), CSDateFormat)
                            .Item("BillNoCol", I).Value = reader("RentalBillRefNo")
                            .Item("BillNameCol", I).Value = reader("customername")
                            .Item("itemnamecol11", I).Value = reader("itemname")
                            .Item("qtycol11", I).Value = reader("qty")
                            .Item("isReturnCol", I).Value = reader("isreturn")
                            .Item("subtotalcol", I).Value = Format(reader("subtotal"), CSGenDecNos)
                            ' The running totals add the subtotal and bill amount once for each
                            ' row read. They feed the Total row appended after the loop.
                            TSubTot = TSubTot + CDec(reader("subtotal"))
                            .Item("billamountcol", I).Value = Format(reader("billamount"), CSGenDecNos)
                            TBillAmt = TBillAmt + CDec(reader("billamount"))
                            .Item("billidcol", I).Value = reader("RentalBillID")
                            .Item("SalesVNamecol", I).Value = reader("RentalVName")
                            I = I + 1
                        End With
                    Loop
                End If
            End With
            ' The Total row is always added, even when no bills were found, so the grid never has
            ' fewer than one row. Other handlers treat the last row as this total.
            With DataGridView3
                .Rows.Add()
                .Item("BillNameCol", I).Value = "Total..."
                .Item("subtotalcol", I).Style.BackColor = Color.Yellow
                .Item("billamountcol", I).Style.BackColor = Color.Yellow
                .Item("billnamecol", I).Style.Alignment = DataGridViewContentAlignment.MiddleRight
                .Item("subtotalcol", I).Value = Format(TSubTot, CSGenDecNos)
                .Item("billamountcol", I).Value = Format(TBillAmt, CSGenDecNos)
            End With
            DataGridView3.Focus()
        End Using
    End Sub
    ''' <summary>
    ''' Reloads the list and hides the GroupControl8 print preview, so the preview is rebuilt from
    ''' fresh data next time.
    ''' </summary>
    Private Sub ToolStripButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click
        LoadGroupData()
        GroupControl8.Visible = False
    End Sub
    Private Sub ToolStripButton11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton11.Click
        LoadGroupData()

    End Sub
    ''' <summary>
    ''' Needs the RPrint right. It does nothing when the grid is empty or the Total row is selected,
    ''' and nothing after these checks when CSInvUseDealerOpt is True.
    ''' </summary>
    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        If HaveRight(Me.Name, "RPrint") = False Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If
        If DataGridView3.RowCount <= 0 Then Exit Sub
        With DataGridView3
            If .CurrentRow.Index = .RowCount - 1 Then Exit Sub
        End With
        TextBox1.Text = ""
        TextBox2.Text = ""
        If CSInvUseDealerOpt = False Then
            ' When SalesBill.exe sits beside the application, the bill is produced by
            ' GenerateSalesBill and the PStr text is then written to SalesBill.txt in the temp
            ' folder, replacing any earlier file.
            If Dir(My.Application.Info.DirectoryPath & "\SalesBill.exe") <> "" Then
                GroupControl11.Visible = True
                GroupControl11.BringToFront()
                GenerateSalesBill(CInt(DataGridView3.Item("billidcol", DataGridView3.CurrentRow.Index).Value))
                GroupControl11.Size = New Size(915, 602)
                GroupControl11.Location = New Point(0, 0)
                Dim FILE_NAME As String = System.IO.Path.Combine(System.IO.Path.GetTempPath(), "SalesBill.txt")
                Dim objWriter As New System.IO.StreamWriter(FILE_NAME)
                objWriter.WriteLine(PStr)
                objWriter.Close()
            Else
                'Generate Report from SQL Server Report
                Dim rptDoc As New ReportDocument
                rptDoc.FileName = Application.StartupPath & "\SaleBillCr.rpt"
                ' The report keeps no saved data, so it reads the bill from the database when
                ' viewed.
                rptDoc.ReportOptions.EnableSaveDataWithReport = False

                Dim crtableLogoninfo As TableLogOnInfo
                Dim CrTables As Tables
                Dim CrTable As Table

                ' The report file carries its own connection details. Each table is pointed at the
                ' current server, database and SQL login before the parameters are set.
                CrTables = rptDoc.Database.Tables
                For Each CrTable In CrTables
                    crtableLogoninfo = CrTable.LogOnInfo
                    crtableLogoninfo.ConnectionInfo.ServerName = GetServerName()
                    crtableLogoninfo.ConnectionInfo.DatabaseName = GetDBPathName()
                    crtableLogoninfo.ConnectionInfo.Password = SQLPassword
                    crtableLogoninfo.ConnectionInfo.UserID = SQLUserName
                    CrTable.ApplyLogOnInfo(crtableLogoninfo)
                Next
                ' Both report parameters receive the same bill id.
                rptDoc.SetParameterValue("RentalBillID", CInt(DataGridView3.Item("billidcol", DataGridView3.CurrentRow.Index).Value))
                rptDoc.SetParameterValue("RentalBillID1", CInt(DataGridView3.Item("billidcol", DataGridView3.CurrentRow.Index).Value))

                ' The window title converts the bill reference number with CInt, so it expects a
                ' numeric reference.
                RptForm.Text = "RENTAL BILL NO : " & CStr(CInt(DataGridView3.Item("billnocol", DataGridView3.CurrentRow.Index).Value)) & " PRINT"
                RptForm.CrystalReportViewer1.ReportSource = rptDoc
                RptForm.Show()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Needs the RExcel right before ExportExcel runs.
    ''' </summary>
    Private Sub ToolStripButton12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton12.Click
        If HaveRight(Me.Name, "RExcel") = False Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If
        ExportExcel()
    End Sub
    ''' <summary>
    ''' Saves TextBox1, normally the text built by PrintLedgerBook, to a file the user picks. The
    ''' default name is the form name plus today's date as ddMMyyyy. Errors are shown as a message
    ''' box, and Finally closes the writer whether or not the write failed.
    ''' </summary>
    Private Sub ToolStripButton9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton9.Click
        Dim MyStreamWriter As System.IO.StreamWriter = Nothing
        Dim strFile As String = ""
        Try
            With SaveFileDialog1
                .FileName = Me.Name & Format(Today(), "ddMMyyyy")
                .Filter = "Text files (*.txt)|*.txt"
                If .ShowDialog() = DialogResult.OK Then
                    strFile = .FileName
                    MyStreamWriter = New StreamWriter(.FileName)
                    MyStreamWriter.Write(TextBox1.Text)
                End If
            End With
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            If Not (MyStreamWriter Is Nothing) Then
                MyStreamWriter.Close() ''THIS IS WHAT REALLY WRITES TO THE FILE/SAVES IT>
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Hides the bill list panel and returns focus to the entry form.
    ''' </summary>
    Private Sub ToolStripButton8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton8.Click
        GroupControl7.Visible = False
        DateEdit1.Focus()
    End Sub

    ''' <summary>
    ''' Enter opens the selected bill through DataReload with its bill id, 1 and its voucher name,
    ''' then hides the list. e.Handled keeps the grid from also acting on the key.
    ''' </summary>
    Private Sub DataGridView3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView3.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab = True Then
            e.Handled = True
            With DataGridView3
                DataReload(CInt(.Item("billidcol", .CurrentRow.Index).Value), 1, CStr(.Item("SalesVNamecol", .CurrentRow.Index).Value))
            End With
            GroupControl7.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Builds a text report of DataGridView3 in pages of 47 lines. The last grid row, the Total
    ''' row, is never printed as a line.
    ''' </summary>
    Private Sub PrintLedgerBook()
        Dim LineSkip As Integer = 47
        Dim I, K As Integer
        Dim PageCount As Integer = 0
        Dim TTL As String = ""
        Dim DrTot, CrTot As Decimal
        DrTot = 0
        CrTot = 0
        ' The page count is taken over RowCount - 1 rows. For example, 95 rows give 94 lines,
        ' exactly 2 pages, while 100 rows give 99 lines, 99 \ 47 + 1 = 3 pages. A grid holding
        ' only the Total row gives 0 pages and an empty report.
        If (DataGridView3.RowCount - 1) Mod LineSkip = 0 Then
            PageCount = (DataGridView3.RowCount - 1) / LineSkip
        Else
            PageCount = ((DataGridView3.RowCount - 1) \ LineSkip) + 1
        End If
        ' K is the grid row index carried across pages, so each page resumes where the previous
        ' one stopped.
        K = 0
        For J As Integer = 1 To PageCount
            TTL = TTL & DayBookHeader(J)
            With DataGridView3
                For I = 0 To LineSkip - 1
                    ' The first five grid columns are read by position. Blank cells use the other
                    ' FT form.
                    If Trim(CStr(.Item(0, K).Value)) <> "" Then
                        TTL = TTL & FT(1, Trim(CStr(.Item(0, K).Value)), 11)
                    Else
                        TTL = TTL & FT(11)
                    End If
                    If Trim(CStr(.Item(1, K).Value)) <> "" Then
                        TTL = TTL & FT(2, Trim(CStr(.Item(1, K).Value)), 10)
                    Else
                        TTL = TTL & FT(10)
                    End If
                    If Trim(CStr(.Item(2, K).Value)) <> "" Then
                        TTL = TTL & FT(1, Trim(CStr(.Item(2, K).Value)), 29)
                    Else
                        TTL = TTL & FT(29)
                    End If
                    If Trim(CStr(.Item(3, K).Value)) <> "" Then
                        TTL = TTL & FT(3, Format(.Item(3, K).Value, CSGenDecNos), 15)
                        ' DrTot and CrTot are never reset between pages, so each page footer shows
                        ' the running totals up to that page.
                        DrTot = DrTot + CDec(.Item(3, K).Value)
                    Else
                        TTL = TTL & FT(15)
                    End If
                    If Trim(CStr(.Item(4, K).Value)) <> "" Then
                        TTL = TTL & FT(3, Format(.Item(4, K).Value, CSGenDecNos), 15)
                        CrTot = CrTot + CDec(.Item(4, K).Value)
                    Else
                        TTL = TTL & FT(15)
                    End If
                    TTL = TTL & vbCrLf
                    ' The loop leaves the page early once row RowCount - 2, the last bill row, has
                    ' been written.
                    If K = .RowCount - 2 Then
                        Exit For
                    Else
                        K = K + 1
                    End If
                Next
            End With
            ' Only the last page receives the "Total..." footer; earlier pages get "Carried
            ' down...".
            If J = PageCount Then
                TTL = TTL & DayBookFooter(True, DrTot, CrTot)
            Else
                TTL = TTL & DayBookFooter(False, DrTot, CrTot)
            End If
        Next

        TextBox1.Text = TTL
        ' The first call only shows the preview panel. A call while it is visible writes
        ' LBText.txt in the temp folder, overwriting it, and sends it to the printer through the cmd "print"
        ' command.
        If GroupControl8.Visible = False Then
            GroupControl8.Visible = True
        Else
            Dim FILE_NAME As String = System.IO.Path.Combine(System.IO.Path.GetTempPath(), "LBText.txt")
            Dim objWriter As New System.IO.StreamWriter(FILE_NAME)
            objWriter.WriteLine(TextBox1.Text)
            objWriter.Close()

            Dim objProcess As System.Diagnostics.Process
            objProcess = New System.Diagnostics.Process()
            objProcess.StartInfo.FileName = "cmd.exe"

            objProcess.StartInfo.Arguments = "/c print """ & FILE_NAME & """"
            objProcess.StartInfo.UseShellExecute = False
            objProcess.StartInfo.ErrorDialog = False
            objProcess.StartInfo.WindowStyle = ProcessWindowStyle.Hidden
            objProcess.Start()
        End If
    End Sub
    ''' <summary>
    ''' Returns the heading for one page: company name and address, the DateEdit4 to DateEdit5 range
    ''' with the page number, and the column titles between dashed rules.
    ''' </summary>
    Private Function DayBookHeader(PgNumber As Integer) As String
        Dim CompHead As String = ""
        ' Control characters around the company name are sent to the printer as part of the text.
        Dim TitleStr As String = Chr(14) & UCase(MyCompanyName) & Chr(18)
        CompHead = CompHead & vbCrLf
        CompHead = CompHead & FT(2, TitleStr, 80) & vbCrLf
        CompHead = CompHead & FT(2, GetCompanyAddress, 80) & vbCrLf
        CompHead = CompHead & vbCrLf
        Dim DRMidStr, DRPgStr As String
        DRMidStr = "RENTAL BILL Details From " & Format(DateEdit4.DateTime, CSDateFormat) & " To " & Format(DateEdit5.DateTime, CSDateFormat) & "..."
        DRPgStr = "Page No : " & PgNumber
        ' The range text and page label are padded apart to fill 80 columns. For example, a
        ' 50-character range and "Page No : 3" (11 characters) get 80 - 61 = 19 spaces between
        ' them. Chr(27) sequences wrap this line for the printer.
        CompHead = CompHead + Chr(27) & "E" + DRMidStr + Replicate(" ", 80 - (DRMidStr.Length + DRPgStr.Length)) + DRPgStr + Chr(27) & "F" & vbCrLf
        CompHead = CompHead & Replicate("-", 80) & vbCrLf
        CompHead = CompHead & Replicate(" ", 4) & "DATE" & Replicate(" ", 4) & "BILL NO" & Replicate(" ", 12) & "DETAILS" & Replicate(" ", 16) & "SUB TOTAL" & Replicate(" ", 5) & "BILL AMOUNT" & vbCrLf
        CompHead = CompHead & Replicate("-", 80) & vbCrLf
        Return CompHead
    End Function
    ''' <summary>
    ''' Returns the page footer with the running DrTot and CrTot. Dashed rules and "Carried down..."
    ''' are used between pages, and double rules with "Total..." on the last page.
    ''' </summary>
    Private Function DayBookFooter(ByVal IsLastPage As Boolean, ByVal DrTot As Decimal, ByVal CrTot As Decimal) As String
        Dim Mn As String = ""
        If IsLastPage = False Then
            Mn = Mn & Replicate("-", 80) & vbCrLf
            Mn = Mn & Replicate(" ", 31) & "Carried down..." & FT(3, Format(DrTot, CSGenDecNos), 18) & FT(3, Format(CrTot, CSGenDecNos), 15) & vbCrLf
            Mn = Mn & Replicate("-", 80) & vbCrLf
        Else
            Mn = Mn & Replicate("=", 80) & vbCrLf
            Mn = Mn & Replicate(" ", 38) & "Total..." & FT(3, Format(DrTot, CSGenDecNos), 18) & FT(3, Format(CrTot, CSGenDecNos), 15) & vbCrLf
            Mn = Mn & Replicate("=", 80) & vbCrLf
        End If
        Return Mn
    End Function
End Class
