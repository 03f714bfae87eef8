' Handles the sales order form's delete command, keyboard movement between its edit fields,
' tax-line upkeep for the order's tax grid, and a report panel that lists orders for a date range.
' The report can be printed as fixed-width text or exported to Excel. Deletion removes rows from
' three tables inside one SQL transaction, then clicks the refresh button to reset the form.
' FindTaxLedger reads the current item row of DataGridView1 and either recalculates matching rows
' of DataGridView2 or inserts a new tax row at its top. For the report, ToolStripButton4 opens the
' panel and loads DataGridView3, and ToolStripButton7 builds the text through DayBookHeader and
' DayBookFooter, showing it first and printing it on a second press while the preview is visible.
Imports System.IO
Imports System.Data.SqlClient
Imports System.Configuration
Imports CrystalDecisions.CrystalReports.Engine
Imports Microsoft.Office.Interop
Partial Public Class SalesOrder
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Needs the RDelete right. It deletes from salesorderdetail, then salesordersub, then
    ''' salesordermain, all in one transaction, so any failing statement leaves none of the three
    ''' tables changed.
    ''' </summary>
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click  'delete 
        ' Any runtime error from here on jumps to ErrHand, which rolls back and releases the
        ' connection.
        On Error GoTo ErrHand
        If HaveRight(Me.Name, "RDelete") = False Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If
        ' It shows the two button yes and no to user become sure about deletion.
        Dim ans As MsgBoxResult = MsgBox("Are You Sure to DELETE this Entry..??", MsgBoxStyle.YesNo, "DELETE,,?!")
        ' Answering No returns before any connection is opened.
        If ans = vbNo Then Exit Sub : Exit Sub
        Dim strConn As String = ConfigurationManager.AppSettings("MyConnectionString")
        Dim dbCmd As SqlCommand
        Dim dbCon As New SqlConnection(strConn)
        dbCon.Open()
        dbCmd = New SqlCommand
        dbCmd.Connection = dbCon
        Dim trn As SqlTransaction
        trn = dbCon.BeginTransaction()
        dbCmd.Transaction = trn

        ' The two later deletes reuse this command, so the @salesorderno and @year parameters
        ' added once below serve all three statements. Only the detail delete also filters by
        ' customer.
        dbCmd.CommandText = ("DELETE from salesorderdetail WHERE salesordid=" & Me.SalesOrderID & _
                             " and salesorderno=@salesorderno and Customerid=" & Me.CustomerID &
                             " and compid=" & MyCompanyID & " and year=@year")
        dbCmd.Parameters.AddWithValue("@salesorderno", Label3.Text)
        ' Passes an empty string when no accounting year is set, rather than Nothing.
        dbCmd.Parameters.AddWithValue("@year", If(CurAcYear, ""))
        dbCmd.ExecuteNonQuery()
        dbCmd.CommandText = ("DELETE from salesordersub WHERE salesordid=" & Me.SalesOrderID & _
                             " and salesorderno=@salesorderno and compid=" & MyCompanyID & " and year=@year")
        dbCmd.ExecuteNonQuery()
        dbCmd.CommandText = ("DELETE from salesordermain WHERE salesordid=" & Me.SalesOrderID & " and salesorderno=@salesorderno and compid=" & MyCompanyID & " and year=@year")
        dbCmd.ExecuteNonQuery()
        ' Commit runs only after all three deletes have succeeded.
        trn.Commit()
        MsgBox("Deleted Successfully..!!")
        trn = Nothing
        dbCmd = Nothing

        dbCon.Close()
        dbCon.Dispose()

        ' Runs after the connection is closed, so the reload works against the committed state.
        ToolStripButton1.PerformClick()           'refresh datagrid
        Exit Sub
ErrHand:
        ' trn is still Nothing if the failure came before BeginTransaction. It is also Nothing
        ' after the commit, because it is cleared once committed, so a later error cannot try to
        ' roll back a finished transaction.
        If trn IsNot Nothing Then trn.Rollback()
        If dbCon IsNot Nothing Then dbCon.Dispose()
        MsgBox(Err.Number & " - " & Err.Description)
    End Sub
    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click 'Back
        Me.Dispose()
    End Sub
    ''' <summary>
    ''' Enter and Tab move focus along a fixed chain: TextEdit7, then TextEdit8, then TextEdit9.
    ''' </summary>
    Private Sub TextEdit7_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit7.KeyDown
        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.Tab Then
            TextEdit8.Focus()
        End If
    End Sub
    Private Sub TextEdit7_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit7.KeyPress
        ' Each typed character is replaced by whatever TCase returns for it, given the text
        ' already in the box.
        e.KeyChar = TCase(e.KeyChar, TextEdit7.Text)
    End Sub
    Private Sub TextEdit8_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit8.KeyDown
        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.Tab Then
            TextEdit9.Focus()
        End If
    End Sub
    Private Sub TextEdit8_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit8.KeyPress
        e.KeyChar = TCase(e.KeyChar, TextEdit8.Text)
    End Sub
    Private Sub TextEdit9_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit9.KeyPress
        e.KeyChar = TCase(e.KeyChar, TextEdit9.Text)
    End Sub
    ''' <summary>
    ''' Tab is turned into Keys.None before the base class sees it, so the form's own Tab traversal
    ''' never moves focus. Escape asks for confirmation and, on Yes, disposes the form.
    ''' </summary>
    Protected Overrides Function ProcessDialogKey(ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If keyData = Keys.Tab Then       'disable tab key and cursor will not move
            keyData = Keys.None
        ElseIf keyData = Keys.Escape Then                'escape key detect
            Dim yesno As MsgBoxResult = DevExpress.XtraEditors.XtraMessageBox.Show("Are You Sure to EXIT..?", "Exit..?!", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If yesno = MsgBoxResult.Yes Then
                Me.Dispose()
                FlushMemory()
            End If
        End If
        Return MyBase.ProcessDialogKey(keyData)
    End Function
    ''' <summary>
    ''' Opening the dropdown on focus shows the list as soon as the user reaches the combo by
    ''' keyboard.
    ''' </summary>
    Private Sub ComboBoxEdit2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit2.GotFocus
        ComboBoxEdit2.ShowPopup()
    End Sub
    Private Sub ComboBoxEdit3_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit3.GotFocus
        ComboBoxEdit3.ShowPopup()
    End Sub
    Private Sub NewSalesOrderToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewSalesOrderToolStripMenuItem.Click
        ToolStripButton1.PerformClick()
    End Sub
    ''' <summary>
    ''' The function works from the current item row's duty type and VAT percent and does nothing
    ''' when that percent is zero. It sums amount / 100 * percent over every item row with the same
    ''' type and percent; for example, rows of 1000 and 500 at 5% give 50 + 25 = 75. Tax rows
    ''' already present for that type and rate are recalculated. If none exist, a ledger is looked
    ''' up and a new row is inserted. The function always returns Nothing.
    ''' </summary>
    Private Function FindTaxLedger()
        Dim IsTaxLedgerFound As Boolean = True
        Dim TaxableAmount As Decimal = 0
        Dim i As Integer = 0
        ' DataGridView1 must have a current row, or CurrentRow.Index fails.
        Dim Duttype As String = DataGridView1.Item("dutytypecol", DataGridView1.CurrentRow.Index).Value
        Dim taxper As Decimal = DataGridView1.Item("vatpercol", DataGridView1.CurrentRow.Index).Value
        If taxper > 0 Then
            For i = 0 To DataGridView1.RowCount - 1
                If DataGridView1.Item("dutytypecol", i).Value = Duttype AndAlso DataGridView1.Item("vatpercol", i).Value = taxper Then
                    TaxableAmount = TaxableAmount + (DataGridView1.Item("amountcol", i).Value / 100 * DataGridView1.Item("vatpercol", i).Value)
                End If
            Next
            ' Each matching tax row opens its own connection and reads that ledger's settings for
            ' the current year and company.
            For i = 0 To DataGridView2.RowCount - 1
                If DataGridView2.Item("taxtypecol", i).Value = Duttype AndAlso DataGridView2.Item("taxpercol", i).Value = taxper Then
                    Dim strConn As String = ConfigurationManager.AppSettings("MyConnectionString")
                    Using oConn1 As New SqlConnection(strConn)
                        oConn1.Open()
                        Dim cmdText As String = "SELECT LedgerMast.DutyTaxType, LedgerMast.IsDutyTax, LedgerMast.DTTax, LedgerMast.CalcMethod, LedgerMast.IndirectAffect, LedgerMast.IndirectAffPer, LedgerMast.IndirectAffCalcFrom FROM LedgerMast INNER JOIN ledgermastyear ON ledgermast.ledgerid=ledgermastyear.ledgerid WHERE ledgermastyear.year=@year and LedgerMast.ledgerid=@ledgerid and LedgerMast.ledgername=@ledgername and LedgerMast.CompID =" & MyCompanyID
                        Dim cmd As New SqlCommand(cmdText, oConn1)
                        cmd.Parameters.AddWithValue("@year", If(CurAcYear, ""))
                        cmd.Parameters.AddWithValue("@ledgerid", DataGridView2.Item("LedgerIDCol1", i).Value)
                        cmd.Parameters.AddWithValue("@ledgername", If(DataGridView2.Item("Detailscol", i).Value, ""))
                        Dim r As SqlDataReader = cmd.ExecuteReader()
                        If r.HasRows Then
                            r.Read()
                            If r.Item("isdutytax") = True Then
                                ' With "Till Previous Row" the tax is taken on the total of the
                                ' rows above it, so a preceding total of 2000 at 5% gives 100. Any
                                ' other method uses the summed TaxableAmount.
                                If r.Item("calcmethod") = "Till Previous Row" Then
                                    DataGridView2.Item("amountcol1", i).Value = (GetPreRowAmtTotal(i) / 100) * DataGridView2.Item("taxpercol", i).Value
                                Else
                                    DataGridView2.Item("amountcol1", i).Value = Format((TaxableAmount), CSGenDecNos)
                                End If
                            End If
                        End If
                    End Using
                    ' Set for every matching tax row, even when no ledger record is read or it is
                    ' not a duty tax, so no second row is inserted for this rate.
                    IsTaxLedgerFound = False
                End If
            Next
            'if sales tax not use in this voucher, load from database.
            If IsTaxLedgerFound = True Then
                Dim strConn As String = ConfigurationManager.AppSettings("MyConnectionString")
                Using oConn As New SqlConnection(strConn)
                    'FIND TAX LEDGER                     
                    oConn.Open()
                    ' Only active sales-tax ledgers in the Duties & Taxes subgroup are considered,
                    ' with the same duty type and rate for the current year. The results are
                    ' ordered by name and only the first is used.
                    Dim CmdText As String = "SELECT LedgerMast.LedgerName, GrpMast.SubGroup, LedgerMast.LedgerID FROM LedgerMast INNER JOIN GrpMast ON LedgerMast.GroupID = GrpMast.GroupID INNER JOIN ledgermastyear ON ledgermastyear.ledgerid=ledgermast.ledgerid WHERE GrpMast.SubGroup IN ('Duties & Taxes') AND LedgerMastyear.Year = @year AND LedgerMast.Active ='True' AND LedgerMast.CompID = " & MyCompanyID & " AND LedgerMast.DTIsSalesTax ='True' AND LedgerMast.DutyTaxType = @dutytype AND LedgerMast.DTTax = " & taxper & " ORDER BY LedgerMast.LedgerName"
                    Dim Cmd As New SqlCommand(CmdText, oConn)
                    Cmd.Parameters.AddWithValue("@year", If(CurAcYear, ""))
                    Cmd.Parameters.AddWithValue("@dutytype", If(Duttype, ""))
                    Dim Red As SqlDataReader = Cmd.ExecuteReader()
                    If Red.HasRows Then
                        Red.Read()
                        With DataGridView2
                            ' The new row goes to index 0, above any existing tax lines. It
                            ' carries the ledger id, rate and type so later calls can match it.
                            .Rows.Insert(0, 1)
                            .Item("addlesscol", 0).Value = "Add"
                            .Item("detailscol", 0).Value = Red("LedgerName")
                            .Item("amountcol1", 0).Value = Format((TaxableAmount), CSGenDecNos)
                            .Item("ledgeridcol1", 0).Value = Red("ledgerid")
                            .Item("taxpercol", 0).Value = taxper
                            .Item("taxtypecol", 0).Value = Duttype
                            .CurrentCell = Nothing
                        End With
                    Else
                        ' When no ledger exists the tax grid is left unchanged and only this
                        ' message is shown.
                        MsgBox("Duty Tax Ledger for " & Duttype & " " & Format((taxper), CSGenDecNos) & "% NOT FOUND..! Please Create New Ledger for " & Duttype & " " & Format((taxper), CSGenDecNos) & "%..!!", MsgBoxStyle.Critical, "TAX LEDGER NOT FOUND..!!")
                    End If
                End Using
            End If
        End If
        Return Nothing
    End Function
    ''' <summary>
    ''' Toggles the report panel. When opening, the panel is sized and placed at the top-left corner
    ''' and its data is reloaded.
    ''' </summary>
    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        If GroupControl7.Visible = False Then
            GroupControl7.Visible = True
            GroupControl7.Size = New Size(914, 582)
            GroupControl7.Location = New Drawing.Point(0, 0)
            LoadGroupData()
        Else
            GroupControl7.Visible = False
            DateEdit1.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Hiding GroupControl8 discards the shown preview, so the next print press rebuilds it rather
    ''' than printing it.
    ''' </summary>
    Private Sub ToolStripButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click
        'ref data
        LoadGroupData()
        GroupControl8.Visible = False
    End Sub
    Private Sub ToolStripButton11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton11.Click
        Call LoadGroupData()
    End Sub
    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        If HaveRight(Me.Name, "RPrint") = False Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If
        Call PrintLedgerBook()
    End Sub
    Private Sub ToolStripButton9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton9.Click
        Call ExportExcel()
    End Sub
    Private Sub ToolStripButton8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton8.Click
        GroupControl7.Visible = False
        DateEdit1.Focus()
    End Sub
    ''' <summary>
    ''' Builds a fixed-width text report from DataGridView3, one header, up to 47 lines and one
    ''' footer per page. DrTot and CrTot keep accumulating across pages, so each "Carried down"
    ''' figure is a running total. The first call only shows the text; a call made while
    ''' GroupControl8 is visible sends it to the printer.
    ''' </summary>
    Private Sub PrintLedgerBook()
        Dim PgRows As Integer
        Dim ro As Integer
        Dim retStr As String = ""
        Dim DrTot As Decimal = 0
        Dim CrTot As Decimal = 0
        Dim k As Integer = 0
        Dim TotalPages As Integer = 0
        Dim CurrentPgNo As Integer
        retStr = ""
        ' Each page takes up to 47 grid rows, because k runs from 0 to PgRows - 1.
        PgRows = 47
        If (DataGridView3.RowCount - 1) Mod PgRows = 0 Then
            ' "/" divides evenly here. With 100 rows the Else branch gives 99 \ 47 + 1 = 3.
            TotalPages = (DataGridView3.RowCount - 1) / PgRows
        Else
            TotalPages = (DataGridView3.RowCount - 1) \ PgRows + 1
        End If
        ro = 0
        ' An empty grid gives 0 pages here, so at least one page is always produced.
        If TotalPages = 0 Then TotalPages = 1
        ' ro is not reset per page, so each page continues from the grid row where the previous
        ' one stopped.
        For CurrentPgNo = 1 To TotalPages
            retStr = retStr & DayBookHeader(CurrentPgNo)
            With DataGridView3
                For k = 0 To PgRows - 1
                    ' The five column widths are 11 + 10 + 29 + 15 + 15 = 80, matching the
                    ' 80-character rules. Empty cells still emit their width so later columns stay
                    ' aligned.
                    If Trim(.Item(0, ro).Value) <> "" Then retStr = retStr & FT(1, Trim(.Item(0, ro).Value), 11) Else retStr = retStr & FT(11)
                    If Trim(.Item(1, ro).Value) <> "" Then retStr = retStr & FT(2, Trim(.Item(1, ro).Value), 10) Else retStr = retStr & FT(10)
                    If Trim(.Item(2, ro).Value) <> "" Then retStr = retStr & FT(1, Trim(.Item(2, ro).Value), 29) Else retStr = retStr & FT(29)
                    If Trim(.Item(3, ro).Value) <> "" Then
                        retStr = retStr & FT(3, Format((.Item(3, ro).Value), CSGenDecNos), 15)
                        ' Column 3 feeds DrTot and column 4 feeds CrTot. CDec fails on non-numeric
                        ' text in these cells.
                        DrTot = DrTot + CDec(.Item(3, ro).Value)
                    Else
                        retStr = retStr & FT(15)
                    End If
                    If Trim(.Item(4, ro).Value) <> "" Then
                        retStr = retStr & FT(3, Format((.Item(4, ro).Value), CSGenDecNos), 15)
                        CrTot = CrTot + CDec(.Item(4, ro).Value)
                    Else
                        retStr = retStr & FT(15)
                    End If
                    retStr = retStr & vbCrLf
                    ' Stops at the grid's last row, so the final page may be short and ro never
                    ' passes the end.
                    If ro = .RowCount - 1 Then Exit For
                    ro = ro + 1
                Next
            End With
            ' Only the last page gets the "Total..." footer; earlier pages carry the running
            ' totals down.
            If CurrentPgNo = TotalPages Then
                retStr = retStr & DayBookFooter(True, DrTot, CrTot)
            Else
                retStr = retStr & DayBookFooter(False, DrTot, CrTot)
            End If
        Next
        TextBox1.Text = retStr
        If GroupControl8.Visible = False Then
            GroupControl8.Visible = True
        Else
            ' A fixed temp file name is used, so each print overwrites the previous one.
            Dim PrintFile As String = System.IO.Path.Combine(System.IO.Path.GetTempPath(), "LBText.txt")
            Using SW As New StreamWriter(PrintFile)
                SW.WriteLine(TextBox1.Text)
            End Using
            Dim p As New Process
            p.StartInfo.FileName = "cmd.exe"
            ' Sends the file through the Windows print command in a hidden window; the process is
            ' started without waiting for it to finish.
            p.StartInfo.Arguments = "/c print """ & PrintFile & """"
            p.StartInfo.UseShellExecute = False
            p.StartInfo.ErrorDialog = False
            p.StartInfo.WindowStyle = ProcessWindowStyle.Hidden
            p.Start()
        End If
    End Sub
    ''' <summary>
    ''' Printer control characters wrap the company name and the title line. They are not counted in
    ''' the padding arithmetic.
    ''' </summary>
    Private Function DayBookHeader(ByVal PgNumber As Integer) As String
        Dim retStr, AccStr, Str As String
        retStr = ""
        AccStr = Chr(14) & UCase(MyCompanyName) & Chr(18)
        retStr = retStr & vbCrLf
        retStr = retStr & FT(2, AccStr, 80) & vbCrLf
        retStr = retStr & FT(2, GetCompanyAddress(), 80) & vbCrLf
        retStr = retStr & vbCrLf
        Str = "SALES ORDER Details From " & Format(DateEdit4.DateTime, CSDateFormat) & " To " & Format(DateEdit5.DateTime, CSDateFormat) & "..."
        AccStr = "Page No : " & PgNumber
        ' The gap is sized so the page number ends at column 80. For example, a 60-character title
        ' plus "Page No : 3" (11 characters) gets 9 spaces.
        retStr = retStr & Chr(27) & "E" & Str & Replicate(" ", 80 - (Str.Length + AccStr.Length)) & AccStr & Chr(27) & "F" & vbCrLf
        retStr = retStr & Replicate("-", 80) & vbCrLf
        retStr = retStr & Replicate(" ", 4) & "DATE" & Replicate(" ", 4) & "BILL NO" & Replicate(" ", 12) & "DETAILS" & Replicate(" ", 16) & "SUB TOTAL" & Replicate(" ", 5) & "BILL AMOUNT" & vbCrLf
        retStr = retStr & Replicate("-", 80) & vbCrLf
        Return retStr
    End Function
    ''' <summary>
    ''' Both label prefixes total 46 characters (31 + 15 and 38 + 8), so the totals line up under
    ''' the same columns on every page: 46 + 18 + 15 = 79.
    ''' </summary>
    Private Function DayBookFooter(ByVal IsLastPage As Boolean, ByVal DrTot As Decimal, ByVal CrTot As Decimal) As String
        Dim retStr As String = ""
        If IsLastPage = False Then
            retStr = retStr & Replicate("-", 80) & vbCrLf
            retStr = retStr & Replicate(" ", 31) & "Carried down..." & FT(3, Format(DrTot, CSGenDecNos), 18) & FT(3, Format(CrTot, CSGenDecNos), 15) & vbCrLf
            retStr = retStr & Replicate("-", 80) & vbCrLf
        Else
            retStr = retStr & Replicate("=", 80) & vbCrLf
            retStr = retStr & Replicate(" ", 38) & "Total..." & FT(3, Format(DrTot, CSGenDecNos), 18) & FT(3, Format(CrTot, CSGenDecNos), 15) & vbCrLf
            retStr = retStr & Replicate("=", 80) & vbCrLf
        End If
        Return retStr
    End Function
    ''' <summary>
    ''' Starts a visible Excel instance and fills a new workbook. The company name goes in row 1,
    ''' the title in row 3, shaded headers in row 5 and grid data from row 6. The last grid column
    ''' is left out. Excel is then left to the user, minimized.
    ''' </summary>
    Private Sub ExportExcel()
        Dim i As Integer = 0
        Dim j As Integer = 0
        Dim k As Integer = 0
        Dim oXls As Microsoft.Office.Interop.Excel.Application
        Dim oWB As Microsoft.Office.Interop.Excel.Workbook
        Dim oSheet As Microsoft.Office.Interop.Excel.Worksheet
        Dim oRng As Excel.Range
        oXls = CType(CreateObject("Excel.Application"), Microsoft.Office.Interop.Excel.Application)
        oXls.Visible = True
        oWB = oXls.Workbooks.Add()
        oSheet = CType(oWB.ActiveSheet(), Microsoft.Office.Interop.Excel.Worksheet)

        'Company Name
        i = 1
        ' The range spans ColumnCount - 1 columns, one per exported grid column; with 6 grid
        ' columns the merge covers A to E.
        oRng = oSheet.Range("A" & i, "A" & i).Resize(, DataGridView3.ColumnCount - 1)
        oRng.Font.Bold = True
        oRng.Font.Size = 16
        oRng.HorizontalAlignment = Excel.Constants.xlCenter
        oRng.VerticalAlignment = Excel.Constants.xlCenter
        oRng.Merge()
        oRng.Value = MyCompanyName
        oRng = Nothing

        'dates
        i = i + 2
        oRng = oSheet.Range("A" & i, "A" & i).Resize(, DataGridView3.ColumnCount - 1)
        oRng.Font.Bold = True
        oRng.Font.Size = 12
        oRng.VerticalAlignment = Excel.Constants.xlCenter
        oRng.Merge()
        oRng.Value = "SALES ORDER Details From " & Format(DateEdit4.DateTime, CSDateFormat) & " To " & Format(DateEdit5.DateTime, CSDateFormat) & "..."
        oRng = Nothing
        i = i + 2
        oRng = oSheet.Range("A" & i, "A" & i).Resize(, DataGridView3.ColumnCount - 1)
        oRng.Font.Bold = True
        oRng.Interior.ColorIndex = 36
        oRng = Nothing
        ' Stopping at ColumnCount - 2 drops the last grid column, both here and in the data loop
        ' below.
        For j = 0 To DataGridView3.ColumnCount - 2
            oSheet.Cells(i, j + 1).value = DataGridView3.Columns.Item(j).HeaderText
        Next
        i = i + 1
        With DataGridView3
            ' Grid row j lands on sheet row i + j, so the first data row sits directly under the
            ' header row.
            For j = 0 To .RowCount - 1
                For k = 0 To .ColumnCount - 2
                    oSheet.Cells(j + i, k + 1).value = Trim(.Item(k, j).Value)
                Next
            Next
        End With
        ' After the loop j equals RowCount. The border therefore covers the header row, every data
        ' row, across columns A to E only.
        oRng = oSheet.Range("A" & i - 1, "E" & i - 1).Resize(j + 1)
        oRng.Borders.Weight = Excel.XlBorderWeight.xlThin
        ' Formats columns D and E from the first to the last data row; with i = 6 and 10 grid rows
        ' that is D6:E15.
        oRng = oSheet.Range("D" & i, "E" & i + j - 1)
        oRng.NumberFormat = "0.00"
        oRng = oSheet.Range("A1", "A1").Resize(, DataGridView3.ColumnCount - 1)
        oRng.EntireColumn.AutoFit()
        ' UserControl keeps Excel open under the user's control after the references below are
        ' released.
        oXls.UserControl = True
        oXls.WindowState = Microsoft.Office.Interop.Excel.XlWindowState.xlMinimized
        oRng = Nothing : oSheet = Nothing : oWB = Nothing : oXls = Nothing
    End Sub
End Class
