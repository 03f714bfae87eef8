' Builds two outputs from the TransDataDataGridView ledger grid. The first is an Excel sheet
' filled cell by cell through COM Interop and left open for the user. The second is an 80-column
' plain-text listing split into pages, which is written to TextBox1 and to a temp file. Both
' outputs run behind HaveRight checks on their toolbar buttons, and the menu items only forward to
' those buttons with PerformClick. The print handler calls SalesTaxHeader at each page start and
' SalesTaxFooter at each break and at the end, passing the running total CrTot to both. The
' TextEdit1 handlers drive the ledger lookup that sets LedgerID, which the header later uses for
' the place name.
Imports DevExpress.XtraEditors
Imports System.configuration
Imports System.Data.OleDb
Imports System.Math
Imports Excel = Microsoft.Office.Interop.Excel
Partial Public Class LedgerView
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes the grid into a new Excel sheet: three title rows, a header row, the data, then TOTAL
    ''' and CLOSING BALANCE rows taken from Label1 to Label4. Only the first ColumnCount - 7 grid
    ''' columns are exported, so a grid with 12 columns fills sheet columns A to E.
    ''' </summary>
    Private Sub ExportExcel(ByVal DGV As DataGridView)
        Dim i As Integer = 0
        Dim k As Integer = 0
        Dim xlApp As Excel.Application
        Dim xlWorkBook As Excel.Workbook
        Dim xlWorkSheet As Excel.Worksheet

        ' Excel is late-bound and shown at once, so the user sees the sheet being filled.
        xlApp = CreateObject("Excel.Application")
        xlApp.Visible = True

        xlWorkBook = xlApp.Workbooks.Add
        xlWorkSheet = xlWorkBook.Activesheet
        Dim colrng As Excel.Range
        Dim rowIndex As Integer
        Dim coLIndex As Integer

        rowIndex = 1
        ' Row 1 holds the company name, merged across the same width as the exported columns.
        colrng = xlWorkSheet.Range("A" & rowIndex, "A" & rowIndex).Resize(, DGV.ColumnCount - 7)
        With colrng
            .Font.Bold = True
            .Font.Size = 16
            .HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter
            .VerticalAlignment = Excel.XlVAlign.xlVAlignCenter
            .Merge()
            .Value = MyCompanyName
        End With
        colrng = Nothing

        ' Stepping by 2 leaves row 2 blank, so the party line goes on row 3 and the date range on
        ' row 4.
        rowIndex = rowIndex + 2
        colrng = xlWorkSheet.Range("A" & rowIndex, "A" & rowIndex).Resize(, DGV.ColumnCount - 7)
        With colrng
            .Font.Bold = True
            .Font.Size = 12
            .VerticalAlignment = Excel.XlVAlign.xlVAlignCenter
            .Merge()
            .Value = "PARTY NAME :" & TextEdit1.Text & " LEDGER DETAILS..."
        End With
        colrng = Nothing

        rowIndex = rowIndex + 1
        colrng = xlWorkSheet.Range("A" & rowIndex, "A" & rowIndex).Resize(, DGV.ColumnCount - 7)
        With colrng
            .Font.Bold = True
            .Font.Size = 12
            .VerticalAlignment = Excel.XlVAlign.xlVAlignCenter
            .Merge()
            .Value = "LEDGER DETAILS FROM " & Format(DateEdit1.DateTime, CSDateFormat) & " TO " & Format(DateEdit2.DateTime, CSDateFormat) & "..."
        End With
        colrng = Nothing

        ' The header row lands on row 6, and the loop bound ColumnCount - 8 matches the
        ' ColumnCount - 7 merge width above.
        rowIndex = rowIndex + 2
        For coLIndex = 0 To DGV.ColumnCount - 8 Step 1
            xlWorkSheet.Cells(rowIndex, coLIndex + 1).value = DGV.Columns(coLIndex).HeaderText
            xlWorkSheet.Cells(rowIndex, coLIndex + 1).font.bold = True
            xlWorkSheet.Cells(rowIndex, coLIndex + 1).Interior.ColorIndex = 36
        Next

        ' Data starts on row 7, and grid row i goes to sheet row 7 + i. After the loop, i equals
        ' RowCount, and the code below uses it as the data height.
        rowIndex = rowIndex + 1
        With DGV
            For i = 0 To .RowCount - 1 Step 1
                For k = 0 To .ColumnCount - 8 Step 1
                    xlWorkSheet.Cells(i + rowIndex, k + 1).value = Trim(.Item(k, i).Value)
                Next
            Next
        End With
        ' The border box starts at the header row and spans i + 4 rows. With 10 grid rows that is
        ' rows 6 to 19, covering the header, the data, one blank row and both total rows.
        colrng = xlWorkSheet.Range("A" & rowIndex - 1, "F" & rowIndex - 1).Resize(i + 4)
        colrng.Borders.Weight = 2  'Excel.XlBorderWeight.xlThin
        ' rowIndex becomes 8, so the TOTAL row at i + 8 sits one blank row below the data. With 10
        ' rows, the data ends on row 16 and TOTAL is on row 18.
        rowIndex = rowIndex + 1

        With xlWorkSheet.Cells(i + rowIndex, 2)
            .value = "TOTAL..."
            .HorizontalAlignment = Excel.XlHAlign.xlHAlignRight
            .Font.Bold = True
        End With
        ' The debit and credit totals are written into columns C and D only when they are
        ' positive.
        If Label1.Text > 0 Then
            With xlWorkSheet.Cells(i + rowIndex, 3)
                .value = FormatNumber(Label1.Text, 2)
                .font.bold = True
            End With
        End If

        If Label2.Text > 0 Then
            With xlWorkSheet.Cells(i + rowIndex, 4)
                .value = FormatNumber(Label2.Text, 2)
                .font.bold = True
            End With
        End If

        ' CLOSING BALANCE goes on the row after TOTAL, which is row 19 in the 10-row example.
        rowIndex = rowIndex + 1
        With xlWorkSheet.Cells(i + rowIndex, 2)
            .value = "CLOSING BALANCE..."
            .HorizontalAlignment = Excel.XlHAlign.xlHAlignRight
            .Font.Bold = True
        End With

        If Label3.Text > 0 Then
            With xlWorkSheet.Cells(i + rowIndex, 3)
                .value = FormatNumber(Label3.Text, 2)
                .font.bold = True
            End With
        End If

        If Label4.Text > 0 Then
            With xlWorkSheet.Cells(i + rowIndex, 4)
                .value = FormatNumber(Label4.Text, 2)
                .font.bold = True
            End With
        End If

        ' rowIndex is 9 here, so this range starts at C7:D7 and spans i + 3 rows, from the first
        ' data row down to the closing balance row.
        colrng = xlWorkSheet.Range("C" & rowIndex - 2, "D" & rowIndex - 2).Resize(i + 3)
        colrng.NumberFormat = "0.00"

        ' Autofits ColumnCount - 1 columns, which is wider than the exported block.
        colrng = xlWorkSheet.Range("A1", "A1").Resize(, DGV.ColumnCount - 1)
        colrng.EntireColumn.AutoFit()

        ' UserControl hands the instance to the user, so Excel stays open after the references
        ' below are dropped. The workbook is never saved or closed here.
        xlApp.UserControl = True
        xlApp.WindowState = Excel.XlWindowState.xlMaximized

        colrng = Nothing
        xlWorkSheet = Nothing
        xlWorkBook = Nothing
        xlApp = Nothing
    End Sub

    ''' <summary>
    ''' Export requires the RExcel right for this form.
    ''' </summary>
    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        If HaveRight(Me.Name, "RExcel") = False Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Return
        End If
        ExportExcel(TransDataDataGridView)
    End Sub

    ''' <summary>
    ''' The menu items forward to the toolbar buttons, so each button handler, with its rights
    ''' check, stays the single entry point.
    ''' </summary>
    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        ToolStripButton4.PerformClick()
    End Sub

    Private Sub PrintToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintToolStripMenuItem.Click
        ToolStripButton2.PerformClick()
    End Sub

    Private Sub ReloadToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReloadToolStripMenuItem.Click
        ToolStripButton1.PerformClick()
    End Sub

    ''' <summary>
    ''' Builds the paged text report. Each page starts with SalesTaxHeader, which counts as 10
    ''' lines, and breaks once RowCnt reaches 55, giving 45 data lines per page. A page ends with a
    ''' Carried down footer and a form feed, and the next header repeats the running total as
    ''' Brought Forward.
    ''' </summary>
    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        If HaveRight(Me.Name, "RPrint") = False Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Return
        End If
        Dim CrTot As Decimal = 0
        Dim RowCnt As Integer
        Dim StrPrint As String
        Dim PgNumber As Integer = 0
        GroupControl2.Visible = True

        StrPrint = ""
        RowCnt = 0
        Dim i As Integer
        Dim StrTIN As String
        With TransDataDataGridView
            For i = 0 To .RowCount - 1 Step 1
                If RowCnt = 0 Then
                    PgNumber = PgNumber + 1
                    ' CrTot is passed in so that pages after the first can show the total so far.
                    StrPrint = StrPrint & SalesTaxHeader(PgNumber, CrTot)
                    RowCnt = RowCnt + 10
                End If
                ' Rows with a blank first column print nothing, but the end-of-report check in the
                ' ElseIf below still applies to them.
                If Trim(.Item(0, i).Value) <> "" Then
                    ' The field widths 11 + 7 + 35 + 13 + 14 add up to the 80-character line used
                    ' by the header.
                    StrPrint = StrPrint & FT(1, Trim(.Item(0, i).Value), 11)  'DATE
                    If Trim(.Item("detailscol1", i).Value) <> "" Then
                        ' Keeps the text after the first colon. For "Bill No:123" the length is 11
                        ' and InStr gives 8, so Right takes 3 characters, "123". With no colon,
                        ' InStr returns 0 and the whole value is kept.
                        StrPrint = StrPrint & FT(1, Microsoft.VisualBasic.Right(Trim(.Item("detailscol1", i).Value), CStr(.Item("detailscol1", i).Value).Length - InStr(.Item("detailscol1", i).Value, ":", CompareMethod.Text)), 7)
                    Else
                        StrPrint = StrPrint & FT(7)  'B.NO
                    End If
                    If Trim(.Item(1, i).Value) <> "" Then
                        StrPrint = StrPrint & FT(1, Trim(.Item(1, i).Value), 35)  'NAME
                    Else
                        StrPrint = StrPrint & FT(35)  'NAME
                    End If
                    ' The TIN is looked up for each row from the ledger id column rather than read
                    ' from the grid.
                    StrTIN = GetPartyTIN(.Item("ledgeridcol", i).Value)
                    If StrTIN <> "" Then
                        StrPrint = StrPrint & FT(3, StrTIN, 13)  'TIN NO
                    Else
                        StrPrint = StrPrint & FT(13)  'TIN NO
                    End If
                    ' Column 2 is used when it is filled, otherwise column 3. Either amount goes
                    ' into the single total CrTot, so the report shows one combined amount column.
                    If Trim(.Item(2, i).Value) <> "" Then
                        StrPrint = StrPrint & FT(3, FormatNumber(.Item(2, i).Value, 2), 14)  'AMOUNT
                        CrTot = CrTot + CDec(.Item(2, i).Value)
                    ElseIf Trim(.Item(3, i).Value) <> "" Then
                        StrPrint = StrPrint & FT(3, FormatNumber(.Item(3, i).Value, 2), 14)  'AMOUNT
                        CrTot = CrTot + CDec(.Item(3, i).Value)
                    End If
                    StrPrint = StrPrint & Chr(13) & Chr(10)
                    RowCnt = RowCnt + 1
                    ' The loop stops on the second-to-last grid row and writes the Total footer
                    ' there, so the last grid row is never printed.
                    If i = (.RowCount - 2) Then
                        StrPrint = StrPrint & SalesTaxFooter(True, CrTot)
                        Exit For
                    End If
                    ' RowCnt includes the 10 header lines, so 10 + 45 data rows reaches 55.
                    If RowCnt >= 55 Then
                        StrPrint = StrPrint & SalesTaxFooter(False, CrTot)
                        RowCnt = 0
                        StrPrint = StrPrint & Chr(12)
                    End If
                ElseIf i = (.RowCount - 2) Then
                    StrPrint = StrPrint & SalesTaxFooter(True, CrTot)
                    Exit For
                End If
            Next
        End With

        ' The report goes to TextBox1 and to LBText.txt in the temp folder, replacing any earlier
        ' file. Nothing is sent to a printer here.
        TextBox1.Text = StrPrint
        Dim d As New System.IO.StreamWriter(System.IO.Path.Combine(System.IO.Path.GetTempPath(), "LBText.txt"))
        d.WriteLine(TextBox1.Text)
        d.Close()

    End Sub


    ''' <summary>
    ''' Returns one page's heading block. It holds the company name, address and TIN in 80-column
    ''' fields, then the ledger name with an optional place name, then the date range with the page
    ''' number, then column headings between dashed rules. The control characters around the company
    ''' name and the ESC sequences around the two info lines are emitted as is.
    ''' </summary>
    Private Function SalesTaxHeader(ByVal PgNumber As Integer, ByVal CrTot As Decimal) As String
        Dim StrCompName As String
        Dim AccName As String
        Dim ChequeDate As String
        Dim PgNoFmt As String
        Dim TranFormFromFmt As String
        SalesTaxHeader = ""
        StrCompName = Chr(14) & UCase(MyCompanyName) & Chr(18)         'Company Name
        SalesTaxHeader = SalesTaxHeader & Chr(13) & Chr(10)
        SalesTaxHeader = SalesTaxHeader & FT(2, StrCompName, 80) & Chr(13) & Chr(10)
        SalesTaxHeader = SalesTaxHeader & FT(2, CurBalance.GetCompanyAddress(), 80) & Chr(13) & Chr(10)
        SalesTaxHeader = SalesTaxHeader & FT(2, CurBalance.GetCompanyTIN(), 80) & Chr(13) & Chr(10)

        '------ACCOUNT NAME & DATE PRINT-----------
        SalesTaxHeader = SalesTaxHeader & Chr(13) & Chr(10)
        AccName = ""
        Dim PlaceName As String
        ' The place name comes from the LedgerID chosen in TextEdit1_KeyDown.
        PlaceName = GetLedgerPlaceName(LedgerID)
        If PlaceName = "" Then
            AccName = "Ledger Name : " & TextEdit1.Text
        Else
            AccName = "Ledger Name : " & TextEdit1.Text & " - " & PlaceName
        End If

        ChequeDate = "DATE :          "
        ' The padding pushes the DATE label to end at column 80. With a 17-character ledger text
        ' and the 16-character label, 47 spaces go between them.
        SalesTaxHeader = SalesTaxHeader & Chr(27) & Chr(69) & AccName & Replicate(" ", 80 - (AccName.Length + ChequeDate.Length)) & ChequeDate & Chr(27) & Chr(70) & Chr(13) & Chr(10)
        '------------------------
        TranFormFromFmt = "LEDGER DETAILS FROM " & Format(DateEdit1.DateTime, CSDateFormat) & " TO " & Format(DateEdit2.DateTime, CSDateFormat)
        PgNoFmt = "Page No : " & PgNumber

        SalesTaxHeader = SalesTaxHeader & Chr(27) & Chr(69) & TranFormFromFmt & Replicate(" ", 80 - (TranFormFromFmt.Length + PgNoFmt.Length)) & PgNoFmt & Chr(27) & Chr(70) & Chr(13) & Chr(10)
        '-----LINE PRINT-----------
        SalesTaxHeader = SalesTaxHeader & Replicate("-", 80) & Chr(13) & Chr(10)
        SalesTaxHeader = SalesTaxHeader & Replicate(" ", 3) & "DATE" & Replicate(" ", 4) & "B.NO" & Replicate(" ", 3) & "PARTY NAME" & Replicate(" ", 28) & "TIN NO" & Replicate(" ", 9) & "BILL AMT" & Chr(13) & Chr(10)
        SalesTaxHeader = SalesTaxHeader & Replicate("-", 80) & Chr(13) & Chr(10)
        ' Brought Forward is 28 spaces plus 18 characters, then a 34-wide field, so the figure
        ' ends at column 80 like the row amounts.
        If PgNumber <> 1 Then
            SalesTaxHeader = SalesTaxHeader & Replicate(Chr(32), 28) & "Brought Forward..." & FT(3, FormatNumber(CrTot, 2), 34) & Chr(13) & Chr(10)
        End If

    End Function

    ''' <summary>
    ''' At a page break the footer shows the running total as Carried down between dashed rules; on
    ''' the last page it shows Total between double rules. Both labels end at column 46 (31 + 15 and
    ''' 38 + 8), ahead of the 34-wide amount field.
    ''' </summary>
    Private Function SalesTaxFooter(ByVal IsLastPage As Boolean, ByVal CrTot As Decimal) As String
        SalesTaxFooter = ""
        If Not IsLastPage Then
            SalesTaxFooter = SalesTaxFooter & Replicate("-", 80) & Chr(13) & Chr(10)
            SalesTaxFooter = SalesTaxFooter & Replicate(Chr(32), 31) & "Carried down..." & FT(3, FormatNumber(CrTot, 2), 34) & Chr(13) & Chr(10)
            SalesTaxFooter = SalesTaxFooter & Replicate("-", 80) & Chr(13) & Chr(10)
        Else
            SalesTaxFooter = SalesTaxFooter & Replicate("=", 80) & Chr(13) & Chr(10)
            SalesTaxFooter = SalesTaxFooter & Replicate(Chr(32), 38) & "Total..." & FT(3, FormatNumber(CrTot, 2), 34) & Chr(13) & Chr(10)
            SalesTaxFooter = SalesTaxFooter & Replicate("=", 80) & Chr(13) & Chr(10)
        End If
    End Function

    ''' <summary>
    ''' Shows the lookup grid on focus and refills it: with all ledgers when the box is empty,
    ''' otherwise with those matching the typed text. Any fill error is shown in a message box.
    ''' </summary>
    Private Sub TextEdit1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit1.GotFocus
        LedMastQueryDataGridView.Visible = True
        If Trim(TextEdit1.Text) = "" Then

            Try
                Me.TALedMastQuery.FillByAllLedger(Me.EasyaccountDataSet1.LedMastQuery, MyCompanyID, True, CurAcYear)
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try

        Else
            Try
                Me.TALedMastQuery.FillByAllLedgerLike(Me.EasyaccountDataSet1.LedMastQuery, GeneralSetting.MyCompanyID, True, TextEdit1.Text, CurAcYear)
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Up and Down move focus into the lookup list when it has rows. Enter or Tab commits the
    ''' current lookup row: it sets LedgerID and the name, hides the list, and refreshes the cash
    ''' and profit-loss flags and the opening balance. It then focuses the first cell of the monthly
    ''' or the transaction grid, depending on ShowLedgerMonthlyView.
    ''' </summary>
    Private Sub TextEdit1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit1.KeyDown
        If e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down Then
            If LedMastQueryDataGridView.RowCount > 0 Then
                LedMastQueryDataGridView.Focus()
            Else
                TextEdit1.Focus()
            End If
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If LedMastQueryDataGridView.RowCount > 0 Then
                With LedMastQueryDataGridView
                    LedgerID = .Item("qledgerid", .CurrentRow.Index).Value
                    TextEdit1.Text = .Item("qledgername", .CurrentRow.Index).Value
                End With
                LedMastQueryDataGridView.Visible = False
                IsCashGroup = CurBalance.IsCashGrp(LedgerID)
                IsPLGroup = IsProfitLossGroup()
                LedgerOpBalance(LedgerID)
                ' The place name returned here is discarded; the print header looks it up again.
                GetLedgerPlaceName(LedgerID)
                Timer1.Enabled = False

                If ShowLedgerMonthlyView Then
                    With DataGridView1
                        .CurrentCell = .Item(0, 0)
                        .Focus()
                    End With
                Else
                    With TransDataDataGridView
                        .CurrentCell = .Item(0, 0)
                        .Focus()
                    End With
                End If
            Else
                ' With an empty list the entry is rejected: Timer1 is re-enabled, and the box is
                ' cleared and refocused.
                ToolStripStatusLabel1.Text = "Please Select LEDGER NAME..!!"
                Timer1.Enabled = True
                XtraMessageBox.Show("Please Select LEDGER NAME..!!", "LEDGER NAME..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)

                TextEdit1.Text = ""
                TextEdit1.Focus()
            End If
        End If
    End Sub

    Private Sub TextEdit1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit1.KeyPress
        ' Each typed character is replaced by what CurBalance.TCase returns for that character and
        ' the current text.
        e.KeyChar = CurBalance.TCase(e.KeyChar, TextEdit1.Text)
    End Sub


End Class
