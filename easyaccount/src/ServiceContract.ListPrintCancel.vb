' Builds a paged text ledger and an Excel export from the service-contract bill list grid, cancels
' a saved service-contract bill in the database, and handles the bill form's keyboard flow.
' PrintLedgerBook splits the rows of DataGridView3 into pages of 47, putting DayBookHeader above
' each page and DayBookFooter below it. The debit and credit totals keep running across pages. The
' first call only shows the text in a preview panel, and a later call while the panel is open
' prints it. ToolStripButton10 runs its database statements inside one transaction and commits a
' second transaction on the stock connection alongside it. Every KeyDown handler here acts on
' Enter or Tab, which sets the order in which fields are filled.
Imports System.Data.SqlClient
Imports System.Configuration
Imports System.IO
Imports Excel = Microsoft.Office.Interop.Excel
Partial Public Class ServiceContract
    Inherits System.Windows.Forms.Form

    Private Sub PrintLedgerBook()
        Dim TotNoPg As Integer
        Dim RwCt As Integer
        Dim ST As String
        Dim DrTot As Decimal = 0
        Dim CrTot As Decimal = 0

        TotNoPg = 0
        ST = ""
        ' Rows per page. The page-count formula and the inner loop both depend on it, so change it
        ' in this one place only.
        Dim MaxRecords As Integer = 47
        'Calculating Total No of Pages
        If (DataGridView3.RowCount - 1) Mod MaxRecords = 0 Then
            TotNoPg = (DataGridView3.RowCount - 1) \ MaxRecords
        Else
            TotNoPg = (DataGridView3.RowCount - 1) \ MaxRecords + 1
        End If

        ' RwCt is not reset per page, so each page continues from the row after the one the
        ' previous page ended on.
        RwCt = 0

        For I As Integer = 1 To TotNoPg
            ST = ST + DayBookHeader(I)
            With DataGridView3
                For J As Integer = 0 To MaxRecords - 1
                    If Trim(.Item(0, RwCt).Value) <> "" Then
                        ST = ST + FT(1, Trim(.Item(0, RwCt).Value), 11)
                    Else
                        ST = ST + FT(11)
                    End If

                    If Trim(.Item(1, RwCt).Value) <> "" Then
                        ST = ST + FT(2, Trim(.Item(1, RwCt).Value), 10)
                    Else
                        ST = ST + FT(10)
                    End If

                    If Trim(.Item(2, RwCt).Value) <> "" Then
                        ST = ST + FT(1, Trim(.Item(2, RwCt).Value), 29)
                    Else
                        ST = ST + FT(29)
                    End If

                    ' Columns 3 and 4 are the amount columns. Each filled cell is added to DrTot
                    ' or CrTot, so the totals reach every footer as running sums.
                    If Trim(CStr(.Item(3, RwCt).Value)) <> "" Then
                        ST = ST + FT(3, Format(.Item(3, RwCt).Value, CSGenDecNos), 15)
                        DrTot = DrTot + CDec(.Item(3, RwCt).Value)
                    Else
                        ST = ST + FT(15)
                    End If

                    If Trim(CStr(.Item(4, RwCt).Value)) <> "" Then
                        ST = ST + FT(3, Format(.Item(4, RwCt).Value, CSGenDecNos), 15)
                        CrTot = CrTot + CDec(.Item(4, RwCt).Value)
                    Else
                        ST = ST + FT(15)
                    End If

                    ST = ST + vbCrLf

                    'Coming To LAst Page
                    If RwCt = .RowCount - 2 Then
                        Exit For
                    End If
                    RwCt = RwCt + 1
                Next
            End With
            'End Of Details

            If I = TotNoPg Then
                ST = ST + DayBookFooter(True, DrTot, CrTot) 'Writing Day Book Footer
            Else
                ST = ST + DayBookFooter(False, DrTot, CrTot) 'Writing Day Book Footer
            End If
        Next
        TextBox1.Text = ST
        ' The first call only shows the preview panel. A call while it is already visible writes
        ' the text to LBText.txt in the temp folder, replacing any earlier file, and hands it to the print
        ' command.
        If GroupControl8.Visible = False Then
            GroupControl8.Visible = True
        Else
            Dim PrintFile As String = System.IO.Path.Combine(System.IO.Path.GetTempPath(), "LBText.txt")
            Dim sw As New StreamWriter(PrintFile)
            sw.WriteLine(TextBox1.Text)
            sw.Close()

            ' The print command runs through cmd.exe with no shell execute and a hidden window.
            ' Process.Start returns without waiting for printing to finish.
            Dim psi As New System.Diagnostics.ProcessStartInfo("cmd.exe", "/c print """ & PrintFile & """")
            psi.UseShellExecute = False
            psi.ErrorDialog = False
            psi.WindowStyle = ProcessWindowStyle.Hidden
            Dim p As System.Diagnostics.Process
            p = New Process
            p.StartInfo = psi
            p.Start()
        End If
    End Sub

    Private Sub ExportExcel()
        Dim RowCt As Integer = 0
        Dim ColCt As Integer = 0
        Dim Rng As Excel.Range
        Dim oWS As Excel.Worksheet
        Dim oWB As Excel.Workbook
        Dim oXL As Excel.Application
        ' Excel is started through COM and made visible at once, so the user watches the sheet
        ' fill.
        oXL = CType(CreateObject("Excel.Application"), Excel.Application)
        oXL.Visible = True
        oWB = oXL.Workbooks.Add
        oWS = oWB.ActiveSheet
        Dim RowCount As Integer = 1
        With oWS
            ' The title is merged across ColumnCount - 2 columns. With a 12-column grid that is
            ' columns A to J, in row 1.
            Rng = .Range("A" & RowCount, "A" & RowCount).Resize(, DataGridView3.ColumnCount - 2)
            Rng.Font.Bold = True
            Rng.Font.Size = 16
            Rng.HorizontalAlignment = Excel.XlVAlign.xlVAlignCenter
            Rng.VerticalAlignment = Excel.XlVAlign.xlVAlignCenter
            Rng.Merge()
            Rng.Value = MyCompanyName
            Rng = Nothing

            ' Rows are kept in steps of two: the title is in row 1, the date-range line in row 3,
            ' and the shaded header in row 5.
            RowCount += 2
            Rng = .Range("A" & RowCount, "A" & RowCount).Resize(, DataGridView3.ColumnCount - 2)
            Rng.Font.Bold = True
            Rng.Font.Size = 12
            Rng.VerticalAlignment = Excel.XlVAlign.xlVAlignCenter
            Rng.Merge()
            Rng.Value = "SERVICE CONTRACT BILL Details From " & Format(DateEdit4.DateTime, CSDateFormat) & " To " & Format(DateEdit5.DateTime, CSDateFormat) & "..."
            Rng = Nothing

            RowCount += 2
            Rng = .Range("A" & RowCount, "A" & RowCount).Resize(, DataGridView3.ColumnCount - 2)
            Rng.Font.Bold = True
            Rng.Interior.ColorIndex = 36
            Rng = Nothing
        End With

        With oWB.ActiveSheet
            ' Headers and cells are copied for grid columns 0 to ColumnCount - 3, so the grid's
            ' last two columns never reach the sheet.
            For RowCt = 0 To DataGridView3.ColumnCount - 3
                .Cells(RowCount, RowCt + 1).value = DataGridView3.Columns(RowCt).HeaderText
            Next
            RowCount = RowCount + 1
            ' Data starts in the row below the header. Every grid row from 0 to RowCount - 1 is
            ' written, with trimmed text.
            For RowCt = 0 To DataGridView3.RowCount - 1
                For ColCt = 0 To DataGridView3.ColumnCount - 3
                    .Cells(RowCt + RowCount, ColCt + 1).value = Trim(DataGridView3.Item(ColCt, RowCt).Value)
                Next
            Next
        End With

        ' After the row loop RowCt equals the grid's row count, so this range starts on the header
        ' row and spans RowCt + 1 rows (the number format RowCt + 2). Borders and the number format use the fixed columns A to J
        ' and G to J whatever the grid width.
        Rng = oWS.Range("A" & RowCount - 1, "J" & RowCount - 1).Resize(RowCt + 1)
        Rng.Borders.Weight = 2

        Rng = oWS.Range("G" & RowCount - 1, "J" & RowCount - 1).Resize(RowCt + 2)
        Rng.NumberFormat = "0.00"

        ' AutoFit runs on the whole columns from A across ColumnCount - 1 columns, one more than
        ' the data width.
        Rng = oWS.Range("A1", "A1").Resize(, DataGridView3.ColumnCount - 1)
        Rng.EntireColumn.AutoFit()

        ' UserControl hands the Excel instance to the user so it stays open. The references are
        ' then cleared and a collection is forced, so that the COM objects can be let go from this
        ' process.
        oXL.UserControl = True
        oXL.WindowState = Excel.XlWindowState.xlMaximized

        Rng = Nothing
        oWS = Nothing
        oWB = Nothing
        oXL = Nothing
        GC.Collect()
    End Sub

    Private Function DayBookHeader(ByVal PgNumber As Integer) As String
        Dim str As String = ""
        Dim CompanyNameCrt As String
        ' The upper-cased company name is wrapped in two control characters and centred in the
        ' 80-column line.
        CompanyNameCrt = ChrW(14) & UCase(MyCompanyName) & ChrW(18)

        str = str & vbCrLf 'Blank Line --1
        str = str & FT(2, CompanyNameCrt, 80) & vbCrLf '2nd Line --2
        str = str & FT(2, GetCompanyAddress, 80) & vbCrLf 'Third Line
        str = str & vbCrLf


        Dim ReportString As String
        Dim PgNo As String

        ReportString = "SALES BILL Details From " & Format(DateEdit4.DateTime, CSDateFormat) & " To " & Format(DateEdit5.DateTime, CSDateFormat) & "..."
        PgNo = "Page No : " & PgNumber
        ' The report title goes on the left and the page number on the right, padded to 80
        ' columns. For example, a 50-character title and "Page No : 3" (11 characters) get 19
        ' spaces between them. The two escape sequences wrap the whole line.
        str = str & Chr(27) & "E" & ReportString & Replicate(" ", 80 - (ReportString.Length + PgNo.Length)) & PgNo & Chr(27) & "F" & vbCrLf
        str = str & Replicate("-", 80) & vbCrLf
        ' The column captions are spaced by hand to sit over the widths used for the detail rows
        ' in PrintLedgerBook.
        str = str & Replicate(" ", 4) & "DATE" & Replicate(" ", 4) & "BILL NO" & Replicate(" ", 12) & "DETAILS" & Replicate(" ", 16) & "SUB TOTAL" & Replicate(" ", 5) & "BILL AMOUNT" & vbCrLf
        str = str & Replicate("-", 80) & vbCrLf
        Return str
    End Function

    Private Function DayBookFooter(ByVal IsLastPage As Boolean, ByVal DrTot As Decimal, ByVal CrTot As Decimal) As String
        Dim str As String = ""

        ' Both labels end at column 46: 31 spaces plus "Carried down..." (15 characters), or 38
        ' spaces plus "Total..." (8 characters). That keeps the two totals in the same place on
        ' every page.
        If IsLastPage = False Then
            str = str & Replicate("-", 80) & vbCrLf
            str = str & Replicate(" ", 31) & "Carried down..." & FT(3, Format(DrTot, CSGenDecNos), 18) & FT(3, Format(CrTot, CSGenDecNos), 15) & vbCrLf
            str = str & Replicate("-", 80) & vbCrLf
        Else
            str = str & Replicate("=", 80) & vbCrLf
            str = str & Replicate(" ", 38) & "Total..." & FT(3, Format(DrTot, CSGenDecNos), 18) & FT(3, Format(CrTot, CSGenDecNos), 15) & vbCrLf
            str = str & Replicate("=", 80) & vbCrLf
        End If
        Return str
    End Function

    Private Sub SimpleButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton3.Click
        GroupControl8.Visible = False
    End Sub

    ''' <summary>
    ''' Fills ComboBoxEdit18 with the active ledgers in the 'Bank Accounts' subgroup for the current
    ''' company and accounting year, sorted by name. The list is cleared before reading, so calling
    ''' this again does not add duplicates. The Using block closes the connection even when the
    ''' query fails.
    ''' </summary>
    Private Sub LoadBankNames()
        Dim ConStr As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using MyConn As New SqlConnection(ConStr)
            Dim SqlString As String
            Dim ObjComm As SqlCommand
            Dim ReadData As SqlDataReader
            MyConn.Open()
            SqlString = "SELECT LedgerMast.LedgerName, GrpMast.SubGroup, LedgerMast.LedgerID FROM LedgerMast INNER JOIN GrpMast ON LedgerMast.GroupID = GrpMast.GroupID INNER JOIN LedgerMastYear ON LedgerMast.LedgerID = LedgerMastYear.LedgerID WHERE (GrpMast.SubGroup IN ('Bank Accounts')) AND (LedgerMast.Active = 'True') AND (LedgerMast.CompID = @CompID) AND (LedgerMastYear.Year = @Year) ORDER BY LedgerMast.LedgerName"
            ObjComm = New SqlCommand(SqlString, MyConn)
            ObjComm.Parameters.AddWithValue("@CompID", MyCompanyID)
            ObjComm.Parameters.AddWithValue("@Year", CurAcYear)
            ReadData = ObjComm.ExecuteReader
            ComboBoxEdit18.Properties.Items.Clear()
            If ReadData.HasRows Then
                While ReadData.Read
                    With ComboBoxEdit18
                        ' Each item holds the ledger name and its ID.
                        ' ComboBoxEdit18_SelectedIndexChanged reads the item back to set BankID.
                        .Properties.Items.Add(New LedList(ReadData("ledgername"), ReadData("ledgerid")))
                    End With
                End While
            End If
        End Using
    End Sub

    Private Sub ToolStripMenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem4.Click
        ' Any error jumps to AfterShow. With no error, control falls through to the label with
        ' Err.Number at 0, so no message is shown.
        On Error GoTo AfterShow
        With DataGridView1
            ' A row is removed only when the grid has more than one row. Totals are then
            ' recalculated and the serial numbers are closed up.
            If .RowCount > 1 Then
                If .CurrentRow.Index >= 0 Then
                    .Rows.RemoveAt(.CurrentRow.Index)
                    TotalCalc()
                    ArrangeGridSlNo()
                End If
            End If
        End With

AfterShow:
        If Err.Number <> 0 Then MsgBox(CStr(Err.Number) & " - " & Err.Description)
    End Sub

    ''' <summary>
    ''' Renumbers the slnocol column from 1 in grid order. For example, after the middle row of
    ''' three is deleted, the remaining rows read 1 and 2.
    ''' </summary>
    Private Sub ArrangeGridSlNo()
        With DataGridView1
            For I As Integer = 0 To .RowCount - 1
                .Item("slnocol", I).Value = I + 1
            Next
        End With
    End Sub

    Private Sub SimpleButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton6.Click
        GroupControl11.Visible = False
        TextBox2.Text = ""
        PStr = ""
        ' PerformClick runs ToolStripButton1's Click handler after the panel and the buffered text
        ' are cleared.
        ToolStripButton1.PerformClick()
    End Sub
    Private Sub SimpleButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton4.Click
        ' Prints whatever SalesBill.txt in the temp folder currently holds. Nothing is written to the file here.
        Dim psi As New System.Diagnostics.ProcessStartInfo("cmd.exe", "/c print """ & System.IO.Path.Combine(System.IO.Path.GetTempPath(), "SalesBill.txt") & """")
        psi.UseShellExecute = False
        psi.ErrorDialog = False
        psi.WindowStyle = ProcessWindowStyle.Minimized
        Dim p As System.Diagnostics.Process
        p = New Process
        p.StartInfo = psi
        p.Start()
    End Sub

    Private Sub TextEdit28_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit28.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ListBoxControl1.Focus()
        End If
    End Sub

    Private Sub TextEdit28_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit28.KeyPress
        e.KeyChar = TCase(e.KeyChar, TextEdit28.Text)
    End Sub

    Private Sub ToolStripMenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem5.Click
        ' The dialog opens only when HaveRight allows "RView" for ItemMaster's form name.
        ' Otherwise a no-rights message is shown.
        If HaveRight(ItemMaster.Name, "RView") Then
            ItemMaster.ShowDialog()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "NO RIGHTS..!!")
        End If
    End Sub
    Private Sub TextEdit29_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit29.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' The typed description is stored on the current row, and the cursor jumps to that
            ' row's quantity cell. The entry panel is closed.
            DataGridView1.Item("descriptioncol", DataGridView1.CurrentRow.Index).Value = TextEdit29.Text
            DataGridView1.CurrentCell = DataGridView1.Item("qtyCol", DataGridView1.CurrentRow.Index)
            GroupControl10.Visible = False
            Timer1.Enabled = False
            ToolStripStatusLabel1.Visible = False
        End If
    End Sub

    Private Sub TextEdit29_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit29.KeyPress
        e.KeyChar = TCase(e.KeyChar, TextEdit29.Text)
    End Sub

    Private Sub TextEdit30_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit30.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' Val is checked first, and non-numeric text is still rejected by IsNumeric. For
            ' example, "12abc" gives Val 12 but fails IsNumeric. On rejection the field is reset
            ' to "0.00" and keeps the focus.
            If Val(TextEdit30.Text) <= 0 OrElse Not IsNumeric(TextEdit30.Text) Then
                ToolStripStatusLabel1.Text = "Please Type PRICE INCLUDE TAX..!!"
                Timer1.Enabled = True
                DevExpress.XtraEditors.XtraMessageBox.Show("Please Type PRICE INCLUDE TAX..!!", "PRICE..?!", _
                                                   MessageBoxButtons.OK, MessageBoxIcon.Information)
                TextEdit30.Text = "0.00"
                TextEdit30.Focus()
                Exit Sub
            Else
                With DataGridView1
                    ' Converts a tax-inclusive price to the price before tax using the current
                    ' row's VAT percent: price / (100 + VAT) * 100. For example, 118 with 18
                    ' percent VAT gives 118 / 118 * 100 = 100. The -1 digit count leaves the
                    ' number of decimals to the regional settings.
                    TextEdit22.Text = FormatNumber(((CDec(TextEdit30.Text) / (100 + CDec(.Item("vatpercol", .CurrentRow.Index).Value))) * 100), -1)
                End With
            End If
            Timer1.Enabled = True
            ToolStripStatusLabel1.Visible = False
            GroupControl12.Visible = False
            TextEdit22.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Flipping visibility on each tick makes LabelControl48 blink while Timer3 runs.
    ''' </summary>
    Private Sub Timer3_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer3.Tick
        If LabelControl48.Visible = False Then
            LabelControl48.Visible = True
        Else
            LabelControl48.Visible = False
        End If
    End Sub

    Private Sub ToolStripMenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem6.Click
        ' Both the menu item and the toolbar button run the same cancel routine.
        ToolStripButton10.PerformClick()
    End Sub

    Private Sub ToolStripButton10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton10.Click
        ' On any error, control jumps to AfterCheck. That code rolls back each transaction
        ' variable that was set, disposes the connections, and shows the error number and text.
        On Error GoTo AfterCheck
        Dim CnfVal As MsgBoxResult
        Dim SqlTra As SqlTransaction
        Dim SqlStockTrans As SqlTransaction
        Dim MyConnection As SqlConnection
        Dim StockConnection As SqlConnection
        CnfVal = MsgBox("Are You Sure to CANCEL this Entry..??", MsgBoxStyle.YesNo, "CANCEL,,?!")
        If CnfVal = MsgBoxResult.Yes Then
            Dim ConStr As String = ConfigurationManager.AppSettings("MyConnectionString")
            Dim MyCommand As SqlCommand
            MyConnection = New SqlConnection(ConStr)
            MyConnection.Open()
            MyCommand = New SqlCommand
            MyCommand.Connection = MyConnection
            SqlTra = MyConnection.BeginTransaction
            MyCommand.Transaction = SqlTra

            'Transaction for STOCK
            StockConnection = New SqlConnection(StockConStr)
            StockConnection.Open()
            Dim StockCommand As SqlCommand
            StockCommand = New SqlCommand
            StockCommand.Connection = StockConnection
            SqlStockTrans = StockConnection.BeginTransaction
            StockCommand.Transaction = SqlStockTrans


            ' The database is changed only while IsPaid is False. Otherwise both transactions are
            ' committed with nothing done and no message is shown.
            If IsPaid = False Then
                MyCommand.Parameters.AddWithValue("@RefNo", TransRefNumber)
                MyCommand.Parameters.AddWithValue("@CompID", MyCompanyID)
                MyCommand.Parameters.AddWithValue("@Year", CurAcYear)
                MyCommand.Parameters.AddWithValue("@VoucherName", ComboBoxEdit11.Text)
                MyCommand.Parameters.AddWithValue("@ServiceBillID", ServiceBillID)
                MyCommand.Parameters.AddWithValue("@TransID", TransID)
                MyCommand.Parameters.AddWithValue("@BillRefNo", TextEdit26.Text)

                ' This must run before the delete below, because it finds the ledgers to flag by
                ' joining the TransData rows that the delete removes.
                MyCommand.CommandText = "Update LedgerMastYear SET IsModified = 'True' FROM LedgerMastYear INNER JOIN TransData ON LedgerMastYear.LedgerID = TransData.LedgerID WHERE transdata.ledgerid=ledgermastyear.ledgerid and (TransData.VoucherType = 'Service') AND (TransData.EntryRefno = @RefNo) AND (TransData.EntryDirectly = 'False') and TransData.CompID = @CompID AND (TransData.Year = @Year)"
                MyCommand.ExecuteNonQuery()

                ' Deletes the service entries for this reference that were not entered directly. A
                ' row is deleted when its voucher name matches either the current ComboBoxEdit11
                ' text or the voucher name stored on the TransID row.
                MyCommand.CommandText = "DELETE from transdata WHERE entrydirectly='False' and entryrefno=@RefNo and (vouchername=@VoucherName or vouchername=(SELECT vouchername FROM transdata WHERE TransID=@TransID)) and vouchertype='Service' and compid=@CompID and year=@Year"
                MyCommand.ExecuteNonQuery()

                ' The bill header and its detail rows are kept and only flagged as cancelled,
                ' using the bill ID, bill reference, company and year.
                MyCommand.CommandText = "UPDATE SerContractMain SET iscancelled='True' WHERE  ServiceBillID=@ServiceBillID and ServiceBillRefno=@BillRefNo and compid=@CompID and year=@Year"
                MyCommand.ExecuteNonQuery()

                MyCommand.CommandText = "UPDATE SerContractDetail SET iscancelled='True' WHERE  ServiceBillID=@ServiceBillID and ServiceBillRefno=@BillRefNo and compid=@CompID and year=@Year"
                MyCommand.ExecuteNonQuery()

            End If

            ' The main transaction is committed first and the stock transaction second.
            SqlTra.Commit()
            SqlStockTrans.Commit()
            If IsPaid = False Then MsgBox("SERVICE CONTRACT BILL CANCELLED SUCCESSFULLY..!!", MsgBoxStyle.OkOnly, "")

            SqlTra = Nothing
            MyCommand = Nothing
            MyConnection.Close()
            MyConnection.Dispose()
            SqlStockTrans = Nothing
            StockCommand = Nothing
            StockConnection.Close()
            StockConnection.Dispose()
            Exit Sub
        Else
            Exit Sub
        End If

AfterCheck:
        If SqlTra IsNot Nothing Then SqlTra.Rollback()
        If SqlStockTrans IsNot Nothing Then SqlStockTrans.Rollback()
        If MyConnection IsNot Nothing Then MyConnection.Dispose()
        If StockConnection IsNot Nothing Then StockConnection.Dispose()
        If Err.Number <> 0 Then MsgBox(CStr(Err.Number) & " - " & Err.Description)
    End Sub

    Private Sub ComboBoxEdit18_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit18.GotFocus
        ComboBoxEdit18.ShowPopup()
    End Sub
    Private Sub ComboBoxEdit18_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit18.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ComboBoxEdit1.Focus()
            Exit Sub
        End If
    End Sub

    Private Sub ComboBoxEdit18_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit18.SelectedIndexChanged
        Dim Li As LedList
        ' The index is negative when nothing is selected, for example after LoadBankNames clears
        ' the list. Exiting avoids reading a missing item.
        If ComboBoxEdit18.SelectedIndex < 0 Then Exit Sub
        Li = CType(ComboBoxEdit18.Properties.Items.Item(ComboBoxEdit18.SelectedIndex), LedList)
        BankID = Li.ItemData
    End Sub

    Private Sub DateEdit6_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DateEdit6.KeyDown
        ' When the whole text is selected, the selection is cleared, so a keystroke does not
        ' replace the entire date.
        If DateEdit6.SelectionLength = DateEdit6.Text.Length Then
            DateEdit6.SelectionLength = 0
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' An empty grid gets a first row with olditemidcol set to 0 and the first column
            ' numbered from the current row index plus one. Focus then moves to column 1 of row 0.
            If DataGridView1.RowCount = 0 Then
                DataGridView1.Rows.Add()
                DataGridView1.Item("olditemidcol", 0).Value = 0
                DataGridView1.Item(0, 0).Value = DataGridView1.CurrentRow.Index + 1
            End If
            DataGridView1.CurrentCell = DataGridView1.Item(1, 0)
        End If
    End Sub
    Private Sub ComboBoxEdit11_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ComboBoxEdit11.Validating
        ' A blank voucher name keeps the focus here. This text is used as @VoucherName when a bill
        ' is cancelled.
        If Trim(ComboBoxEdit11.Text) = "" Then
            e.Cancel = True
            ComboBoxEdit11.Focus()
        End If
    End Sub
    Private Sub DateEdit7_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DateEdit7.KeyDown
        If DateEdit7.SelectionLength = DateEdit7.Text.Length Then
            DateEdit7.SelectionLength = 0
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' The end date defaults to the same day one year after the start date, and the user
            ' can still edit it.
            DateEdit8.DateTime = DateAdd(DateInterval.Year, 1, DateEdit7.DateTime)
            DateEdit8.Focus()
        End If
    End Sub
    Private Sub DateEdit8_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DateEdit8.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ComboBoxEdit23.Focus()
        End If
    End Sub

    Private Sub ListBoxControl1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ListBoxControl1.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' Confirming the list selection opens GroupControl5 and puts the focus on its
            ' SimpleButton1.
            GroupControl5.Visible = True
            SimpleButton1.Focus()
        End If
    End Sub
End Class
