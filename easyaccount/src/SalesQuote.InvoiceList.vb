' Backs the proforma invoice list and its related popups on the sales quote form: loading sales
' staff and voucher names into combo boxes, listing proforma bills for a date range, and posting
' tax charges for the current item line. LoadGroupData fills DataGridView3 with one row per bill
' and always appends a final Total row. The print, reload and keyboard handlers depend on that
' layout: they skip the last row or stop one row before it. Every query opens its own
' SqlConnection from the MyConnectionString app setting and filters by GeneralSetting.MyCompanyID,
' and most also filter by CurAcYear, so both must be set before any of these members run.
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Math
Imports System.Drawing.Printing.PrinterSettings
Imports System.Drawing.Printing
Imports System.Configuration
Imports DevExpress.XtraNavBar
Imports DevExpress.XtraEditors

Partial Public Class SalesQuote
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills ComboBoxEdit1 with LedList entries (name, id) for employees of type 'Sales Executive'
    ''' in the current company, sorted by name. It clears the list first, so calling it again does
    ''' not add duplicates. The function always returns Nothing and is used only for this side
    ''' effect.
    ''' </summary>
    Private Function LoadSalesRepNames()
        ComboBoxEdit1.Properties.Items.Clear()

        Dim cs As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using MyCon As New SqlConnection(cs)

            MyCon.Open()
            Dim SQRCode As Integer
            SQRCode = 0
            Dim strs As String = ""

            strs = "SELECT empname, empid FROM empmaster WHERE emptype='Sales Executive' and CompID = @CompID ORDER BY empname, empid"
            Dim dr As SqlDataReader
            Dim cmd As New SqlCommand(strs, MyCon)
            cmd.Parameters.AddWithValue("@CompID", GeneralSetting.MyCompanyID)
            dr = cmd.ExecuteReader
            If dr.HasRows = True Then
                Do While dr.Read

                    ComboBoxEdit1.Properties.Items.Add(New LedList(dr("empname"), dr("empid")))

                Loop
            End If
        End Using
        Return Nothing
    End Function

    ''' <summary>
    ''' Tab is turned into Keys.None before the base call, so Tab never moves focus between controls
    ''' on this form. Escape asks for confirmation and, on Yes, disposes the form and then calls
    ''' MemoryManagement.FlushMemory.
    ''' </summary>
    Protected Overrides Function ProcessDialogKey(ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If keyData = Keys.Tab Then
            keyData = Keys.None
        ElseIf keyData = Keys.Escape Then
            Dim MsgBoxResult As MsgBoxResult = XtraMessageBox.Show("Are You Sure to EXIT..?", "Exit..?!", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If MsgBoxResult = vbYes Then
                Dispose()
                MemoryManagement.FlushMemory()
            End If
        End If
        Return MyBase.ProcessDialogKey(keyData)
    End Function

    ''' <summary>
    ''' Each typed character is passed to TCase together with the text already in the box, and
    ''' TCase's result replaces the character before it is inserted.
    ''' </summary>
    Private Sub TextEdit1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit1.KeyPress
        e.KeyChar = TCase(e.KeyChar, TextEdit1.Text)
    End Sub

    ''' <summary>
    ''' Opens the voucher-name dropdown as soon as the box gets focus, so the user picks with the
    ''' arrow keys instead of typing.
    ''' </summary>
    Private Sub ComboBoxEdit11_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit11.GotFocus
        ComboBoxEdit11.ShowPopup()
    End Sub

    ''' <summary>
    ''' Enter or Tab with a voucher name chosen fills TextEdit26 from NextOrderNo, moves to it and
    ''' hides GroupControl13. With the name empty, focus stays on the combo until a voucher is
    ''' picked.
    ''' </summary>
    Private Sub ComboBoxEdit11_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit11.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If ComboBoxEdit11.Text <> "" Then
                TextEdit26.Text = NextOrderNo()
                TextEdit26.Focus()
                GroupControl13.Visible = False
            Else
                ComboBoxEdit11.Focus()
            End If
        End If
    End Sub

    Private Sub NewProformaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewProformaToolStripMenuItem.Click
        ToolStripButton1.PerformClick()
    End Sub

    ''' <summary>
    ''' Posts the tax charge for the duty type and rate of DataGridView1's current row into the
    ''' charges grid DataGridView2. Tax on every item row with the same type and rate is summed. For
    ''' example, rows of 1000 and 500 at 5% give 50 + 25 = 75. A rate of zero or less exits without
    ''' changes.
    ''' </summary>
    Private Function FindTaxLedger()
        Dim flag As Boolean = True
        Dim TxType As String
        Dim TxPer As Decimal
        Dim TotTxAmount As Decimal = 0
        TxType = DataGridView1.Item("dutytypecol", DataGridView1.CurrentRow.Index).Value
        TxPer = DataGridView1.Item("vatpercol", DataGridView1.CurrentRow.Index).Value
        If TxPer <= 0 Then
            Exit Function
        End If
        Dim i As Integer = 0
        With DataGridView1
            For i = 0 To .RowCount - 1
                ' Matches on both type and rate, so two rows with the same type but different
                ' rates build separate totals.
                If .Item("dutytypecol", i).Value = TxType AndAlso .Item("vatpercol", i).Value = TxPer Then
                    TotTxAmount = TotTxAmount + ((.Item("amountcol", i).Value / 100) * (.Item("vatpercol", i).Value))
                End If
            Next
        End With
        With DataGridView2
            For i = 0 To .RowCount - 1
                ' An existing charge row with the same type and rate is updated instead of adding
                ' a new one. Any such match clears flag, even when the ledger lookup below returns
                ' nothing, so no second row is inserted for that rate.
                If .Item("taxtypecol", i).Value = TxType AndAlso .Item("taxpercol", i).Value = TxPer Then
                    Dim cs As String = ConfigurationManager.AppSettings("MyConnectionString")
                    Using MyCon As New SqlConnection(cs)

                        MyCon.Open()
                        Dim strs As String
                        ' Reads the ledger's duty settings for the current accounting year,
                        ' matching both the id and the name stored in the charge row.
                        strs = "SELECT LedgerMast.DutyTaxType, LedgerMast.IsDutyTax, LedgerMast.DTTax, LedgerMast.CalcMethod, LedgerMast.IndirectAffect, LedgerMast.IndirectAffPer, LedgerMast.IndirectAffCalcFrom FROM LedgerMast INNER JOIN ledgermastyear ON ledgermast.ledgerid=ledgermastyear.ledgerid WHERE ledgermastyear.year=@Year and LedgerMast.ledgerid=@LedgerID and LedgerMast.ledgername=@LedgerName and LedgerMast.CompID =@CompID"
                        Dim cmd As New SqlCommand(strs, MyCon)
                        cmd.Parameters.AddWithValue("@Year", CurAcYear)
                        cmd.Parameters.AddWithValue("@LedgerID", DataGridView2.Item("LedgerIDCol1", i).Value)
                        cmd.Parameters.AddWithValue("@LedgerName", Convert.ToString(DataGridView2.Item("Detailscol", i).Value))
                        cmd.Parameters.AddWithValue("@CompID", GeneralSetting.MyCompanyID)
                        Dim dr As SqlDataReader
                        dr = cmd.ExecuteReader
                        If dr.HasRows Then
                            dr.Read()
                            ' Only ledgers flagged as duty/tax are recalculated. 'Till Previous
                            ' Row' takes the rate on GetPreRowAmtTotal(i), the total of the rows
                            ' above this charge row. Any other method uses the summed item tax.
                            If dr("isdutytax") = True Then
                                If dr("calcmethod") = "Till Previous Row" Then
                                    DataGridView2.Item("amountcol1", i).Value = (GetPreRowAmtTotal(i) / 100) * DataGridView2.Item("taxpercol", i).Value
                                Else
                                    DataGridView2.Item("amountcol1", i).Value = Format(TotTxAmount, CSGenDecNos)
                                End If
                            End If
                        End If
                    End Using
                    flag = False
                End If
            Next
        End With
        ' No charge row carried this type and rate. An active sales-tax ledger under 'Duties &
        ' Taxes' with the same type and rate is looked up, and the first by name is inserted as an
        ' 'Add' row at the top of DataGridView2. If none exists, the user is told to create one
        ' and the grid is left unchanged.
        If flag = True Then
            Dim cs As String = ConfigurationManager.AppSettings("MyConnectionString")
            Using MyCon1 As New SqlConnection(cs)
                MyCon1.Open()
                Dim strq As String
                strq = "SELECT LedgerMast.LedgerName, GrpMast.SubGroup, LedgerMast.LedgerID FROM LedgerMast INNER JOIN GrpMast ON LedgerMast.GroupID = GrpMast.GroupID WHERE GrpMast.SubGroup IN ('Duties & Taxes') AND LedgerMast.Active ='True' AND LedgerMast.CompID = @CompID AND LedgerMast.DTIsSalesTax ='True' AND LedgerMast.DutyTaxType = @TaxType AND LedgerMast.DTTax = @TaxPer ORDER BY LedgerMast.LedgerName"
                Dim Cmd1 As New SqlCommand(strq, MyCon1)
                Cmd1.Parameters.AddWithValue("@CompID", GeneralSetting.MyCompanyID)
                Cmd1.Parameters.AddWithValue("@TaxType", If(TxType, ""))
                Cmd1.Parameters.AddWithValue("@TaxPer", TxPer)
                Dim Dr1 As SqlDataReader
                Dr1 = Cmd1.ExecuteReader
                If Dr1.HasRows Then
                    Dr1.Read()
                    With DataGridView2
                        .Rows.Insert(0, 1)
                        .Item("addlesscol", 0).Value = "Add"
                        .Item("detailscol", 0).Value = Dr1("LedgerName")
                        .Item("amountcol1", 0).Value = Format(TotTxAmount, CSGenDecNos)
                        .Item("ledgeridcol1", 0).Value = Dr1("ledgerid")
                        .Item("taxpercol", 0).Value = TxPer
                        .Item("taxtypecol", 0).Value = TxType
                        ' Clearing CurrentCell leaves no cell selected in DataGridView2 after the
                        ' insert.
                        .CurrentCell = Nothing
                    End With
                Else
                    MsgBox("Duty Tax Ledger for " & TxType & " " & Format(TxPer, CSGenDecNos) & "% NOT FOUND..! Please Create New Ledger for " & TxType & " " & Format(TxPer, CSGenDecNos) & "%..!!", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "TAX LEDGER NOT FOUND..!!")
                End If
            End Using
        End If
    End Function

    ''' <summary>
    ''' The ledger master dialog opens modally, and only if the user has the RView right on it.
    ''' </summary>
    Private Sub ToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem3.Click
            If HaveRight(LedgerMast.Name, "RView") = True Then
                LedgerMast.ShowDialog()
            Else
                MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.OkOnly + MsgBoxStyle.Information, "NO RIGHTS..!!")
            End If
    End Sub

    ''' <summary>
    ''' Fills ComboBoxEdit11 with the distinct voucher names of the given voucher type and selects
    ''' the first one. The box is enabled only when there is more than one name to choose from. If
    ''' the type has no vouchers, the list is left empty and the selection is not set.
    ''' </summary>
    Private Sub FindVouchers(ByVal VType As String)
        ComboBoxEdit11.Properties.Items.Clear()
        Dim cs As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using MyCon As New SqlConnection(cs)
            MyCon.Open()
            Dim cmd As SqlCommand
            Dim dr As SqlDataReader
            Dim Sqry As String
            Sqry = "SELECT VoucherName, VoucherType FROM VTypeStru WHERE VoucherType = @VType GROUP BY VoucherName, VoucherType"
            cmd = New SqlCommand(Sqry, MyCon)
            cmd.Parameters.AddWithValue("@VType", If(VType, ""))
            ' CloseConnection makes closing the reader also close MyCon; the Using block disposes
            ' it in either case.
            dr = cmd.ExecuteReader(CommandBehavior.CloseConnection)
            With dr
                If .HasRows Then
                    Do While dr.Read
                        ComboBoxEdit11.Properties.Items.Add(dr("Vouchername"))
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
    ''' Toggles the proforma list panel. When showing it, the panel is laid over the whole form at
    ''' 915x602 from the origin and the list is reloaded. When hiding it, focus returns to the bill
    ''' date.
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
    ''' Lists proforma bills dated between DateEdit4 and DateEdit5, both inclusive by date, for the
    ''' current year and company. Each bill becomes one row, and the subtotal and bill amount are
    ''' summed as the rows are added. A yellow-highlighted Total row is always appended, so the grid
    ''' has at least one row even when no bills match. Print and keyboard code treat that last row
    ''' as non-data.
    ''' </summary>
    Private Sub LoadGroupData()
        DataGridView3.Rows.Clear()
        Dim subtotal As Decimal = 0
        Dim billamount As Decimal = 0
        Dim RowIndex As Integer = 0
        Dim cs As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using MyCon As New SqlConnection(cs)
            MyCon.Open()
            Dim cmd As SqlCommand
            Dim strq As String
            Dim dr As SqlDataReader
            ' Sorted by bill reference number, then by date newest first within the same number.
            strq = "SELECT salesdate, salesBillRefNo, customerName, SubTotal, BillAmount, salesBillID FROM SalesProMain WHERE salesdate>=@FromDate and salesdate<=@ToDate and year=@Year and compid=@CompID ORDER BY salesbillrefno, salesdate DESC"
            cmd = New SqlCommand(strq, MyCon)
            cmd.Parameters.AddWithValue("@FromDate", DateEdit4.DateTime.Date)
            cmd.Parameters.AddWithValue("@ToDate", DateEdit5.DateTime.Date)
            cmd.Parameters.AddWithValue("@Year", CurAcYear)
            cmd.Parameters.AddWithValue("@CompID", GeneralSetting.MyCompanyID)
            dr = cmd.ExecuteReader(CommandBehavior.CloseConnection)
            With dr
                If .HasRows Then
                    Do While .Read
                        With DataGridView3
                            ' Rows.Add appends at the end and RowIndex counts the rows added, so
                            ' RowIndex always points at the row just added.
                            .Rows.Add()
                            .Item("datecol", RowIndex).Value = Format(dr("salesdate"), CSDateFormat)
                            .Item("BillNoCol", RowIndex).Value = dr("salesbillrefno")
                            .Item("BillNameCol", RowIndex).Value = dr("customername")
                            .Item("subtotalcol", RowIndex).Value = Format(dr("subtotal"), CSGenDecNos)
                            subtotal = subtotal + dr("subtotal")
                            .Item("billamountcol", RowIndex).Value = Format(dr("billamount"), CSGenDecNos)
                            billamount = billamount + dr("billamount")
                            .Item("billidcol", RowIndex).Value = dr("salesbillid")
                            RowIndex = RowIndex + 1
                        End With
                    Loop
                End If
            End With
            ' RowIndex now equals the number of bills, which is the index of the row added next.
            ' With three bills, the Total row is row 3.
            With DataGridView3
                .Rows.Add()
                .Item("BillNameCol", RowIndex).Value = "Total..."
                .Item("subtotalcol", RowIndex).Style.BackColor = Color.Yellow
                .Item("billamountcol", RowIndex).Style.BackColor = Color.Yellow
                .Item("billnamecol", RowIndex).Style.Alignment = DataGridViewContentAlignment.MiddleRight
                .Item("subtotalcol", RowIndex).Value = Format(subtotal, CSGenDecNos)
                .Item("billamountcol", RowIndex).Value = Format(billamount, CSGenDecNos)
            End With
            DataGridView3.Focus()
        End Using
    End Sub

    ''' <summary>
    ''' Rebuilds the list and closes the text preview panel GroupControl8.
    ''' </summary>
    Private Sub ToolStripButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click
        LoadGroupData()
        GroupControl8.Visible = False
    End Sub

    Private Sub ToolStripButton11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton11.Click
        LoadGroupData()
    End Sub

    ''' <summary>
    ''' Prints the selected proforma bill. This needs the RPrint right, a selection other than the
    ''' final Total row, and the dealer option turned off.
    ''' </summary>
    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        If HaveRight(Me.Name, "RPrint") = False Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.OkOnly + MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If

        If DataGridView3.RowCount > 0 Then
            With DataGridView3
                If .CurrentRow.Index <> .RowCount - 1 Then
                    TextBox1.Text = ""
                    TextBox2.Text = ""
                    If CSInvUseDealerOpt = False Then
                        ' If SalesBill.exe sits beside the application, the text bill is built and
                        ' written to SalesBill.txt in the temp folder. Otherwise the Crystal report is shown.
                        If Dir(My.Application.Info.DirectoryPath & "\" & "SalesBill.exe") <> "" Then
                            GroupControl11.Visible = True
                            GroupControl11.BringToFront()
                            GenerateSalesBill(DataGridView3.Item("billidcol", .CurrentRow.Index).Value)
                            GroupControl11.Size = New Size(915, 602)
                            GroupControl11.Location = New Point(0, 0)
                            ' The text written is PStr, as left by the GenerateSalesBill call
                            ' above for the selected bill id.
                            Dim sw As New System.IO.StreamWriter(System.IO.Path.Combine(System.IO.Path.GetTempPath(), "SalesBill.txt"))
                            sw.WriteLine(PStr)
                            sw.Close()
                        Else
                            ' The Crystal report is loaded from SaleBillCr.rpt beside the
                            ' executable. Saved data is disabled, so the report queries the
                            ' database when it is viewed.
                            Dim drpt As New ReportDocument
                            drpt.FileName = Application.StartupPath & "\SaleBillCr.rpt"
                            drpt.ReportOptions.EnableSaveDataWithReport = False

                            ' Each report table is pointed at the configured server, database and
                            ' SQL login. Without this, the tables would keep the connection stored
                            ' in the .rpt file.
                            For Each tbl As Table In drpt.Database.Tables
                                Dim tblLogonInfo As TableLogOnInfo = tbl.LogOnInfo
                                tblLogonInfo.ConnectionInfo.ServerName = GetServerName()
                                tblLogonInfo.ConnectionInfo.DatabaseName = GetDBPathName()
                                tblLogonInfo.ConnectionInfo.Password = SQLPassword
                                tblLogonInfo.ConnectionInfo.UserID = SQLUserName
                                tbl.ApplyLogOnInfo(tblLogonInfo)
                            Next

                            ' Both report parameters get the same bill id, taken from the hidden
                            ' billidcol of the selected row.
                            drpt.SetParameterValue("SalesBillID", CInt(DataGridView3.Item("billidcol", .CurrentRow.Index).Value))
                            drpt.SetParameterValue("SalesBillID1", CInt(DataGridView3.Item("billidcol", .CurrentRow.Index).Value))
                            ' CInt requires the bill number cell to hold a numeric value; the
                            ' result only forms the viewer window title.
                            RptForm.Text = "PROFORMA INVOICE NO : " & CInt(DataGridView3.Item("billnocol", .CurrentRow.Index).Value) & " PRINT"
                            RptForm.CrystalReportViewer1.ReportSource = drpt
                            RptForm.Show()
                        End If
                    End If
                End If
            End With
        End If
    End Sub

    ''' <summary>
    ''' The Excel export runs only when the user has the RExcel right on this form.
    ''' </summary>
    Private Sub ToolStripButton12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton12.Click
        If HaveRight(Me.Name, "RExcel") = False Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.OkOnly + MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If
        ExportExcel()
    End Sub

    ''' <summary>
    ''' Saves the text in TextBox1 to a user-chosen .txt file. The default name is the form name
    ''' followed by today's date as ddMMyyyy. Any error is shown in a message box instead of being
    ''' thrown.
    ''' </summary>
    Private Sub ToolStripButton9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton9.Click
        Dim fname As String = ""
        ' Finally closes the writer, when one was opened, including after an error.
        Dim sw As System.IO.StreamWriter = Nothing
        Try
            With SaveFileDialog1
                .FileName = Me.Name & Format(Today, "ddMMyyyy")
                .Filter = "Text files (*.txt)|*.txt"
                If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                    fname = .FileName
                    sw = New System.IO.StreamWriter(.FileName)
                    sw.Write(TextBox1.Text)
                End If
            End With
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            If Not sw Is Nothing Then sw.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Hides the proforma list without loading a bill and returns focus to the bill date.
    ''' </summary>
    Private Sub ToolStripButton8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton8.Click
        GroupControl7.Visible = False
        DateEdit1.Focus()
    End Sub

    ''' <summary>
    ''' Enter or Tab on a list row loads that bill into the form through DataReload, using its bill
    ''' id, the value 1 and the current voucher name, and then hides the list. Setting Handled stops
    ''' the grid from moving to the next row first.
    ''' </summary>
    Private Sub DataGridView3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView3.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            e.Handled = True
            DataReload(DataGridView3.Item("billidcol", DataGridView3.CurrentRow.Index).Value, 1, ComboBoxEdit11.Text)
            GroupControl7.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Builds a fixed-width text report of DataGridView3 with 47 rows per page. Each page has a
    ''' header and a footer carrying the running subtotal and bill amount totals. The last grid row
    ''' (the Total row) is left out of the page count and the row loop.
    ''' </summary>
    Private Sub PrintLedgerBook()
        Dim Ch As Integer
        Dim TChar As String = ""
        Dim Rl, Gl, I As Integer
        Ch = 47
        Dim TotalPages As Integer = 0
        Dim RL1, GL1 As Decimal
        RL1 = 0
        GL1 = 0
        ' Page count from the data rows only. For example, 95 grid rows give 94 data rows, which
        ' is exactly 2 pages. 50 grid rows give 49 data rows, so 49 \ 47 + 1 = 2 pages.
        If (DataGridView3.RowCount - 1) Mod Ch = 0 Then
            TotalPages = (DataGridView3.RowCount - 1) / Ch
        Else
            TotalPages = ((DataGridView3.RowCount - 1) \ Ch) + 1
        End If
        I = 0
        For Gl = 1 To TotalPages
            TChar = TChar & DayBookHeader(Gl)
            With DataGridView3
                ' Column widths 11 + 10 + 29 + 15 + 15 add up to 80, the same width as the
                ' header's dashed rules. A blank cell is padded to its full width so the later
                ' columns stay aligned.
                For Rl = 0 To Ch - 1
                    If Trim(.Item(0, I).Value) <> "" Then
                        TChar = TChar & FT(1, Trim(.Item(0, I).Value), 11)
                    Else
                        TChar = TChar & FT(11)
                    End If
                    If Trim(.Item(1, I).Value) <> "" Then
                        TChar = TChar & FT(2, Trim(.Item(1, I).Value), 10)
                    Else
                        TChar = TChar & FT(10)
                    End If
                    If Trim(.Item(2, I).Value) <> "" Then
                        TChar = TChar & FT(1, Trim(.Item(2, I).Value), 29)
                    Else
                        TChar = TChar & FT(29)
                    End If
                    If Trim(.Item(3, I).Value) <> "" Then
                        TChar = TChar & FT(3, Format(.Item(3, I).Value, CSGenDecNos), 15)
                        ' RL1 and GL1 accumulate across pages, so each footer shows the total up
                        ' to and including that page.
                        RL1 = RL1 + CDec(.Item(3, I).Value)
                    Else
                        TChar = TChar & FT(15)
                    End If
                    If Trim(.Item(4, I).Value) <> "" Then
                        TChar = TChar & FT(3, Format(.Item(4, I).Value, CSGenDecNos), 15)
                        GL1 = GL1 + CDec(.Item(4, I).Value)
                    Else
                        TChar = TChar & FT(15)
                    End If
                    TChar = TChar & vbCrLf
                    ' Row RowCount - 2 is the last data row. Stopping there ends the final page
                    ' early and keeps the Total row out of the output.
                    If I = .RowCount - 2 Then Exit For Else I = I + 1
                Next
            End With
            ' Only the final page's footer gets True, marking it as the closing footer.
            If Gl = TotalPages Then
                TChar = TChar + DayBookFooter(True, RL1, GL1)
            Else
                TChar = TChar + DayBookFooter(False, RL1, GL1)
            End If
        Next
        TextBox1.Text = TChar
        ' The first call only shows the text. A call made while the panel is visible writes
        ' LBText.txt in the temp folder and sends it to the printer with the shell print command.
        If GroupControl8.Visible = False Then
            GroupControl8.Visible = True
        Else
            Dim PrintFile As String = System.IO.Path.Combine(System.IO.Path.GetTempPath(), "LBText.txt")
            Dim sw As New System.IO.StreamWriter(PrintFile)
            sw.WriteLine(TextBox1.Text)
            sw.Close()
            Dim p As System.Diagnostics.Process = New System.Diagnostics.Process()
            p.StartInfo.FileName = "cmd.exe"
            p.StartInfo.Arguments = "/c print """ & PrintFile & """"
            p.StartInfo.UseShellExecute = False
            p.StartInfo.ErrorDialog = False
            p.StartInfo.WindowStyle = ProcessWindowStyle.Hidden
            p.Start()

        End If
    End Sub

    ''' <summary>
    ''' Builds the page header: a blank line, then the company name and address, each in an
    ''' 80-column field with control characters around the name. Next comes a line with the date
    ''' range on the left and the page number on the right, padded to 80 columns. For example, a
    ''' 60-character left part and 'Page No : 3' (11 characters) get 9 spaces between them. The
    ''' column titles follow, enclosed by dashed rules.
    ''' </summary>
    Private Function DayBookHeader(ByVal PgNumber As Integer) As String
        Dim Heading As String = ""
        Dim LefString, RightString As String
        LefString = Chr(&HE) & UCase(GeneralSetting.MyCompanyName) & Chr(&H12)
        Heading = Heading & vbCrLf
        Heading = Heading & FT(2, LefString, 80) & vbCrLf
        Heading = Heading & FT(2, GetCompanyAddress(), 80) & vbCrLf
        Heading = Heading & vbCrLf
        LefString = "PROFORMA INVOICE Details From " & Format(DateEdit4.DateTime, CSDateFormat) & " To " & Format(DateEdit5.DateTime, CSDateFormat) & "..."
        RightString = "Page No : " & PgNumber
        LefString = Heading & Chr(27) & "E" & LefString & Replicate(" ", (80 - (LefString.Length + RightString.Length))) & RightString & Chr(27) & "F" & vbCrLf
        Heading = LefString
        Heading = Heading & Replicate("-", 80) & vbCrLf
        Heading = Heading & Replicate(" ", 4) & "DATE" & Replicate(" ", 4) & "BILL NO" & Replicate(" ", 12) & "DETAILS" & Replicate(" ", 16) & "SUB TOTAL" & Replicate(" ", 5) & "BILL AMOUNT" & vbCrLf
        Heading = Heading & Replicate("-", 80) & vbCrLf
        Return Heading
    End Function

End Class
