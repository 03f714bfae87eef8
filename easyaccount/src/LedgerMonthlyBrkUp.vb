' Shows one chosen ledger (sales bills, purchase bills, customer receipts, sales returns, purchase
' returns or supplier payments) as twelve monthly totals with a running balance, from April to
' March of the current accounting year. SimpleButton1_Click fills DataGridView1 with one row per
' month, then starts BackgroundWorker1, which hands LoadExcelChart to the UI thread.
' LoadExcelChart copies those rows into a hidden Excel sheet and exports the chart as an image
' that RunWorkerCompleted shows in PictureBox1. Enter or Tab on a month swaps in DataGridView2
' with that month's entries, Enter on an entry opens its own form, and Escape steps back or
' closes. The toolbar exports whichever grid is visible to a new Excel workbook.
#Region "Imports..."
Imports System.Data.SqlClient
Imports System.Configuration
#End Region

''' <summary>
''' DataGridView1 rows 0 to 11 always hold April to March in that order after SimpleButton1_Click,
''' and LoadExcelChart and FindBalance read them by those row indexes.
''' </summary>
Public Class LedgerMonthlyBrkUp
    ' A View while the chart worker is still busy has its chart drawn once the worker is done.
    Dim ChartPending As Boolean = False

#Region "ToolStrip..."
    'Refresh Form On Refresh Button Click Down Code..
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        ' Rebuilds the form from scratch: the components container and every control are disposed,
        ' then InitializeComponent creates them again, so both grids come back empty and the
        ' ledger selection returns to its designer state.
        Me.components.Dispose()
        ' Disposing a control also removes it from Me.Controls, so index 0 always holds the next
        ' control and the loop ends when the collection is empty.
        Do While Me.Controls.Count > 0
            Me.Controls(0).Dispose()
        Loop
        Me.Controls.Clear()
        ' InitializeComponent re-creates the controls and re-wires their Handles events, so the
        ' caption and focus have to be set again just as in the Load handler.
        Me.InitializeComponent()
        Me.Text = FText("Ledger Monthly Break Up View") 'Set Form Caption with Year
        Me.RadioGroup2.Focus()
    End Sub
#End Region

    'This is selectedindexchanged event on radio it clear grid data.
    Private Sub RadioGroup2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioGroup2.SelectedIndexChanged
        ' Both grids are emptied when the ledger type changes, so rows from one ledger never stay
        ' on screen under the heading of another.
        DataGridView1.Rows.Clear()
        DataGridView2.Rows.Clear()
    End Sub
    'This function if used to fill entries in Daybook Ledgerwise monthly break up view 

    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click

        ' Each run starts from the summary view, with the chart showing and the detail grid hidden
        ' and emptied.
        DataGridView1.Visible = True
        PictureBox1.Visible = True
        DataGridView2.Visible = False
        DataGridView1.Rows.Clear()
        DataGridView2.Rows.Clear()

        ' i is the index of the next DataGridView1 row, and it also tells FindBalance how many
        ' rows to add up.
        Dim i As Integer = 0
        Dim mn As Byte = 0
        Dim yr As Integer = 0
        ' j runs from 4 to 15, so 4 to 12 are April to December of the first year and 13 to 15
        ' wrap to January to March of the second year. For example, j = 14 gives mn = 2 with yr
        ' taken from the last four characters of CurAcYear.
        For j As Integer = 4 To 15
            If j <= 12 Then
                mn = j              'if value is 12 or less then month is april to dec
                ' The four-character substring is converted to Integer implicitly, so CurAcYear
                ' must start and end with a four-digit year.
                yr = Strings.Left(CurAcYear, 4)
            Else
                mn = j - 12
                yr = Strings.Right(CurAcYear, 4)
            End If
            ' A new connection is opened for each month, which makes twelve round trips per run.
            ' The Using block closes it before the next month starts.
            Dim connectionString As String = ConfigurationManager.AppSettings("MyConnectionString")
            Using dt1Connection As New SqlConnection(connectionString)

                dt1Connection.Open()
                Dim dt1Command As SqlCommand         'Query to find group Amount for given month.
                Dim dt1Reader As SqlDataReader
                Dim mysql As String = ""
                ' Indexes 0 to 5 pick the table and its date column. Each query sums one company's
                ' amounts for one calendar month and returns a single value named MonthAmount.
                If Me.RadioGroup2.SelectedIndex = 0 Then
                    mysql = "SELECT SUM(BillAmount) AS MonthAmount FROM SalesBillMain WHERE CompID = @CompID AND MONTH(SalesDate) = " _
                        & "@Month AND YEAR(SalesDate) = @Year"
                ElseIf Me.RadioGroup2.SelectedIndex = 1 Then
                    mysql = "SELECT SUM(BillAmount) AS MonthAmount FROM PurBillMain WHERE CompID = @CompID AND MONTH(PurchaseDate) = " _
                        & "@Month AND YEAR(PurchaseDate) = @Year"
                ElseIf Me.RadioGroup2.SelectedIndex = 2 Then
                    mysql = "SELECT SUM(Amount) AS MonthAmount FROM CustReceipt WHERE CompID = @CompID AND MONTH(Date) = " _
                        & "@Month AND YEAR(Date) = @Year"
                ElseIf Me.RadioGroup2.SelectedIndex = 3 Then
                    mysql = "SELECT SUM(BillAmount) AS MonthAmount FROM SalesReturnMain WHERE CompID = @CompID AND MONTH(ReturnDate) = " _
                        & "@Month AND YEAR(ReturnDate) = @Year"
                ElseIf Me.RadioGroup2.SelectedIndex = 4 Then
                    mysql = "SELECT SUM(BillAmount) AS MonthAmount FROM PurReturnMain WHERE CompID = @CompID AND YEAR(ReturnDate) = " _
                        & "@Year AND MONTH(ReturnDate) = @Month"
                ElseIf Me.RadioGroup2.SelectedIndex = 5 Then
                    mysql = "SELECT SUM(Amount) AS MonthAmount FROM SupplierPayment WHERE CompID = @CompID AND YEAR(Date) = " _
                        & "@Year AND MONTH(Date) = @Month"

                End If
                dt1Command = New SqlCommand(mysql, dt1Connection)
                dt1Command.Parameters.AddWithValue("@CompID", MyCompanyID)
                dt1Command.Parameters.AddWithValue("@Month", mn)
                dt1Command.Parameters.AddWithValue("@Year", yr)
                ' With CloseConnection, closing the reader also closes the connection, and End
                ' Using disposes the connection in any case.
                dt1Reader = dt1Command.ExecuteReader(CommandBehavior.CloseConnection)
                ' A SUM with no GROUP BY returns exactly one row even when no entries match. So
                ' this branch runs for all twelve months, and i stays equal to the grid row index.
                If dt1Reader.HasRows Then
                    dt1Reader.Read()
                    With DataGridView1
                        .Rows.Add()                                 'Add New row Into Grid
                        ' The date is built from the month and year numbers. Only the month name
                        ' is kept.
                        .Item("monthcol", i).Value = Format(New Date(yr, mn, 1), "MMMM")
                        ' SUM gives NULL for a month with no entries, which is shown as 0.00 so
                        ' that CDec in FindBalance can still parse the cell.
                        If Not IsDBNull(dt1Reader("monthamount")) Then
                            .Item("amountcol", i).Value = FormatNumber(dt1Reader("monthamount"), 2)
                        Else
                            .Item("amountcol", i).Value = "0.00"
                        End If
                        ' The running balance is read back from the amount cells already written,
                        ' including this row's. If April shows 100.00 and May shows 50.00, May's
                        ' cumulative cell is 150.00.
                        .Item("camountcol", i).Value = FormatNumber(FindBalance(i), 2)
                        ' The plain month and year numbers are kept in the row because
                        ' DataGridView1_KeyDown reads them to query that month's entries.
                        .Item("monthNoCol", i).Value = mn
                        .Item("YearNoCol", i).Value = yr
                        i += 1
                    End With
                End If
            End Using
        Next
        ' The chart starts only after all twelve rows exist, and argument 1 selects the area chart
        ' in LoadExcelChart. RunWorkerAsync throws InvalidOperationException if the worker is
        ' still busy from an earlier View, so the chart then waits for it.
        If BackgroundWorker1.IsBusy Then ChartPending = True Else BackgroundWorker1.RunWorkerAsync(Convert.ToInt32(1)) 'this is for load excel chart
    End Sub


    'this function is used to return closing balance
    Private Function FindBalance(ByVal i As Integer) As Decimal
        ' The balance adds the formatted amountcol strings of rows 0 to i, each parsed back with
        ' CDec. It starts again from row 0 on every call, so twelve rows cost 1 + 2 + ... + 12 =
        ' 78 additions.
        Dim bal As Decimal
        For j As Integer = 0 To i
            bal = bal + CDec(DataGridView1.Item("amountcol", j).Value)
        Next
        Return bal
    End Function

    Private Sub DataGridView1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick

    End Sub

    ''' <summary>
    ''' Drills down from the selected month in DataGridView1 to the individual entries of the same
    ''' ledger for that month, shown in DataGridView2.
    ''' </summary>
    Private Sub DataGridView1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If DataGridView1.CurrentRow Is Nothing Then Exit Sub

            DataGridView2.Visible = True
            DataGridView1.Visible = False
            PictureBox1.Visible = False
            With DataGridView2
                ' The detail grid is moved to a fixed spot, so it takes the place of the summary
                ' grid and chart, which are hidden above.
                .Left = 6
                .Top = 85
                .Rows.Clear()
            End With

            ' Marking the key as handled stops DataGridView1 from acting on Enter or Tab itself
            ' once the drill-down has taken over.
            e.Handled = True

            Dim i As Integer = 0
            Dim mn As Byte = 0
            Dim yr As Integer = 0
            Dim amount As Decimal
            With DataGridView1
                ' These month and year numbers are the ones SimpleButton1_Click stored in the row,
                ' so the detail query covers exactly the month that row summed.
                mn = .Item("monthnocol", .CurrentRow.Index).Value
                yr = .Item("yearnocol", .CurrentRow.Index).Value
            End With

            Dim connectionString As String = ConfigurationManager.AppSettings("MyConnectionString")
            Using dt1Connection As New SqlConnection(connectionString)

                dt1Connection.Open()
                Dim dt1Command As SqlCommand
                Dim dt1Reader As SqlDataReader
                Dim mysql As String = ""
                ' The index-to-table mapping matches the summary queries, and so do the WHERE
                ' conditions. Every query returns seven columns in one fixed order: date, entry
                ' number, party, narration, amount, record ID and reference number. The loop below
                ' reads them by position.
                If Me.RadioGroup2.SelectedIndex = 0 Then
                    mysql = "SELECT SalesDate, SalesBillRefNo, CustomerName, 'As Per Sales Bill No:' + CONVERT(varchar(10), SalesBillRefNo) AS Narrate," _
                    & " BillAmount, SalesBillID, salesbillrefno FROM SalesBillMain WHERE CompID = @CompID AND MONTH(SalesDate) = @Month" _
                    & " AND YEAR(SalesDate) = @Year ORDER BY SalesDate"
                ElseIf Me.RadioGroup2.SelectedIndex = 1 Then
                    mysql = "SELECT PurchaseDate, PurBillNo, SupplierName, 'As Per Purchase Bill No:' + CONVERT(varchar(10), PurBillNo) AS Narrate," _
                    & " BillAmount, PurBillID, PurBillRefNo FROM PurBillMain WHERE CompID = @CompID AND MONTH(PurchaseDate) =" _
                    & " @Month AND YEAR(PurchaseDate) = @Year ORDER BY PurchaseDate"
                ElseIf Me.RadioGroup2.SelectedIndex = 2 Then
                    mysql = "SELECT Date, ReceiptRefNo, CustomerName, Narration, Amount, ReceiptID, ReceiptRefNo FROM CustReceipt WHERE CompID =" _
                    & " @CompID AND MONTH(Date) = @Month AND YEAR(Date) = @Year ORDER BY date"
                ElseIf Me.RadioGroup2.SelectedIndex = 3 Then
                    mysql = "SELECT ReturnDate, SalesReturnRefNo, CustomerName, 'As Per Sales Return No:' + CONVERT(varchar(10), SalesReturnRefNo) AS Narrate," _
                    & " BillAmount, SalesReturnID, SalesReturnRefNo FROM SalesReturnMain WHERE CompID = @CompID AND MONTH(ReturnDate) = " _
                    & "@Month AND YEAR(ReturnDate) = @Year ORDER BY ReturnDate"
                ElseIf Me.RadioGroup2.SelectedIndex = 4 Then
                    mysql = "SELECT ReturnDate, PurReturnRefNo, SupplierName, 'As Per Purchase Return No:' + CONVERT(varchar(10), PurReturnRefNo) AS Narrate," _
                    & " BillAmount, PurReturnID, PurReturnRefNo FROM PurReturnMain WHERE CompID = @CompID AND YEAR(ReturnDate) =" _
                    & " @Year AND MONTH(ReturnDate) = @Month ORDER BY ReturnDate"
                ElseIf Me.RadioGroup2.SelectedIndex = 5 Then
                    mysql = "SELECT Date, PaymentRefNo, SupplierName, 'As Per Payment No:' + CONVERT(varchar(10), PaymentRefNo) AS Narrate," _
                    & " Amount, PaymentID, PaymentRefNo FROM SupplierPayment WHERE CompID = @CompID AND YEAR(Date) =" _
                    & " @Year AND MONTH(Date) = @Month ORDER BY Date"

                End If

                dt1Command = New SqlCommand(mysql, dt1Connection)
                dt1Command.Parameters.AddWithValue("@CompID", MyCompanyID)
                dt1Command.Parameters.AddWithValue("@Month", mn)
                dt1Command.Parameters.AddWithValue("@Year", yr)
                dt1Reader = dt1Command.ExecuteReader(CommandBehavior.CloseConnection)
                ' A month with no entries leaves DataGridView2 empty, with no total row.
                If dt1Reader.HasRows Then
                    While dt1Reader.Read()
                        With DataGridView2
                            .Rows.Add()
                            ' The date is shown with the application-wide CSDateFormat rather than
                            ' the culture default.
                            .Item("datecol", i).Value = Format(dt1Reader(0), CSDateFormat)
                            .Item("entrynocol", i).Value = dt1Reader(1)
                            .Item("partynamecol", i).Value = dt1Reader(2)
                            .Item("narrationcol", i).Value = dt1Reader(3)
                            .Item("billamountcol", i).Value = FormatNumber(dt1Reader(4), 2)
                            ' The total is built from the formatted cell text, so it adds up
                            ' exactly the two-decimal figures shown in the grid.
                            amount += CDec(.Item("billamountcol", i).Value)
                            .Item("entryidcol", i).Value = dt1Reader(5)
                            .Item("entryrefnocol", i).Value = dt1Reader(6)
                            i += 1
                        End With
                    End While
                    ' An extra row with only the amount cell filled carries the month total. It is
                    ' highlighted in yellow and is also exported by ExportLedgerExcel, because it
                    ' is an ordinary grid row.
                    With DataGridView2
                        .Rows.Add()
                        .Item("billamountcol", i).Value = FormatNumber(amount, 2)
                        .Item("billamountcol", i).Style.BackColor = Color.Yellow
                    End With
                End If
            End Using
        End If
    End Sub

    ''' <summary>
    ''' Intercepts dialog keys for the whole form before the base class handles them.
    ''' </summary>
    Protected Overrides Function ProcessDialogKey(ByVal keyData As Keys) As Boolean
        ' Tab is turned into Keys.None before it reaches the base class, so the form does not move
        ' focus between controls on Tab.
        If keyData = Keys.Tab Then
            keyData = Keys.None
        ElseIf keyData = Keys.Escape Then 'This command is give to selind e.key=key.escape event.
            If Me.DataGridView2.Visible = True Then
                DataGridView1.Visible = True
                PictureBox1.Visible = True
                DataGridView2.Visible = False
                DataGridView1.Focus()
            Else
                ' The form is disposed directly and the shared FlushMemory helper is then called,
                ' the same close sequence used by the FormClosing handler, ToolStripButton3 and
                ' the Exit menu item.
                Me.Dispose()
                FlushMemory()
            End If
        End If
        Return MyBase.ProcessDialogKey(keyData)
    End Function

    ''' <summary>
    ''' The delegate matches LoadExcelChart's signature, so Me.Invoke can call it with the argument,
    ''' the worker and the DoWorkEventArgs.
    ''' </summary>
    Private Delegate Sub ChartLoader(ByVal n As Byte, ByVal worker As System.ComponentModel.BackgroundWorker, ByVal e As System.ComponentModel.DoWorkEventArgs)

    Private Sub BackgroundWorker1_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        Dim worker As System.ComponentModel.BackgroundWorker
        worker = sender
        ' Invoke runs LoadExcelChart on the UI thread and blocks this worker thread until it
        ' returns. The grid and PictureBox1 are read there, and e.Result set inside it reaches
        ' RunWorkerCompleted.
        Me.Invoke(New ChartLoader(AddressOf LoadExcelChart), Convert.ToByte(e.Argument), worker, e)
        ' Releases the chart's Excel objects once LoadExcelChart has returned, so the hidden Excel ends.
        MemoryManagement.FlushMemory()
    End Sub

    ''' <summary>
    ''' Builds the chart by driving a hidden Excel instance: it creates a workbook, writes the
    ''' twelve month rows into A1:B12, charts that range, exports the chart as a PNG and then quits
    ''' Excel.
    ''' </summary>
    Private Sub LoadExcelChart(ByVal n As Byte, ByVal worker As System.ComponentModel.BackgroundWorker, ByVal e As System.ComponentModel.DoWorkEventArgs)
        ' Under On Error Resume Next, a statement that raises an error is skipped and the next one
        ' runs, so the method still reaches Export, Quit and the e.Result assignment.
        On Error Resume Next
        Dim excelapp As New Microsoft.Office.Interop.Excel.ApplicationClass
        excelapp.Visible = False
        Dim objectWorkBook As Microsoft.Office.Interop.Excel.Workbook
        Dim objectWorkSheet As Microsoft.Office.Interop.Excel.Worksheet
        objectWorkBook = excelapp.Workbooks.Add()
        objectWorkSheet = CType(objectWorkBook.ActiveSheet, Microsoft.Office.Interop.Excel.Worksheet)

        Dim objectCharts As Microsoft.Office.Interop.Excel.ChartObjects = objectWorkSheet.ChartObjects()
        ' The chart size is taken from PictureBox1 scaled by 100/132. A box 660 pixels wide gives
        ' a chart 500 units wide.
        Dim objectChart As Microsoft.Office.Interop.Excel.ChartObject = objectCharts.Add(0, 0, PictureBox1.Width / 132 * 100, PictureBox1.Height / 132 * 100)

        Dim objectMSChart As Microsoft.Office.Interop.Excel.Chart = objectChart.Chart
        Dim colOff As Integer = 12
        Dim rowOff As Integer = 2
        Dim cellName As String = "A1"
        ' With cellName "A1", endRow is 1 + 12 - 1 = 12 and endCol is the character one after 'A',
        ' which is 'B'. So region is "B1" and region2 is "B12".
        Dim endRow As Integer = Integer.Parse(cellName.Substring(1)) + colOff - 1
        Dim endCol As Char = Convert.ToChar(Convert.ToInt32(cellName.Chars(0)) + rowOff - 1)

        Dim region As String = [String].Format("{0}{1}", endCol, Integer.Parse(cellName.Substring(1)))
        Dim region2 As String = [String].Format("{0}{1}", endCol, endRow)
        Dim objRng As Microsoft.Office.Interop.Excel.Range

        ' A1:B12 becomes the chart source: month names in column A and amounts in column B, one
        ' worksheet row per DataGridView1 row 0 to 11.
        objRng = objectWorkSheet.Range("A1", "B12")
        With DataGridView1
            ' The month names go in first, then the amounts. Worksheet row r holds grid row r - 1.
            objectWorkSheet.Cells(1, 1) = .Item("monthcol", 0).Value
            objectWorkSheet.Cells(2, 1) = .Item("monthcol", 1).Value
            objectWorkSheet.Cells(3, 1) = .Item("monthcol", 2).Value
            objectWorkSheet.Cells(4, 1) = .Item("monthcol", 3).Value
            objectWorkSheet.Cells(5, 1) = .Item("monthcol", 4).Value
            objectWorkSheet.Cells(6, 1) = .Item("monthcol", 5).Value
            objectWorkSheet.Cells(7, 1) = .Item("monthcol", 6).Value
            objectWorkSheet.Cells(8, 1) = .Item("monthcol", 7).Value
            objectWorkSheet.Cells(9, 1) = .Item("monthcol", 8).Value
            objectWorkSheet.Cells(10, 1) = .Item("monthcol", 9).Value
            objectWorkSheet.Cells(11, 1) = .Item("monthcol", 10).Value
            objectWorkSheet.Cells(12, 1) = .Item("monthcol", 11).Value
            objectWorkSheet.Cells(1, 2) = FormatNumber(.Item("amountcol", 0).Value, 2)
            objectWorkSheet.Cells(2, 2) = FormatNumber(.Item("amountcol", 1).Value, 2)
            objectWorkSheet.Cells(3, 2) = FormatNumber(.Item("amountcol", 2).Value, 2)
            objectWorkSheet.Cells(4, 2) = FormatNumber(.Item("amountcol", 3).Value, 2)
            objectWorkSheet.Cells(5, 2) = FormatNumber(.Item("amountcol", 4).Value, 2)
            objectWorkSheet.Cells(6, 2) = FormatNumber(.Item("amountcol", 5).Value, 2)
            objectWorkSheet.Cells(7, 2) = FormatNumber(.Item("amountcol", 6).Value, 2)
            objectWorkSheet.Cells(8, 2) = FormatNumber(.Item("amountcol", 7).Value, 2)
            objectWorkSheet.Cells(9, 2) = FormatNumber(.Item("amountcol", 8).Value, 2)
            objectWorkSheet.Cells(10, 2) = FormatNumber(.Item("amountcol", 9).Value, 2)
            objectWorkSheet.Cells(11, 2) = FormatNumber(.Item("amountcol", 10).Value, 2)
            objectWorkSheet.Cells(12, 2) = FormatNumber(.Item("amountcol", 11).Value, 2)
        End With
        Dim aRnd As Random = New Random
        ' Random.Next(1, 48) returns 1 to 47, because the upper bound is exclusive, so each run
        ' can get a different chart style.
        Dim iRnd As Integer = aRnd.Next(1, 48)
        ' n picks the chart type: 1 is area, 2 and any value other than 1 to 3 are stacked column,
        ' and 3 is stacked area. Both RunWorkerAsync calls in this form pass 1.
        If n = 1 Then
            objectMSChart.ChartType = Microsoft.Office.Interop.Excel.XlChartType.xlArea
            objectMSChart.ChartStyle = iRnd  'Set Random Chart Style
        ElseIf n = 2 Then
            objectMSChart.ChartType = Microsoft.Office.Interop.Excel.XlChartType.xlColumnStacked
            objectMSChart.ChartStyle = iRnd  'Set Random Chart Style
        ElseIf n = 3 Then
            objectMSChart.ChartType = Microsoft.Office.Interop.Excel.XlChartType.xlAreaStacked
            objectMSChart.ChartStyle = iRnd  'Set Random Chart Style
        Else
            objectMSChart.ChartType = Microsoft.Office.Interop.Excel.XlChartType.xlColumnStacked
            objectMSChart.ChartStyle = iRnd  'Set Random Chart Style
        End If
        'Set Chart's Source data range.
        objectMSChart.SetSourceData(source:=objRng)
        Dim xAxis As Microsoft.Office.Interop.Excel.Axis
        xAxis = objectMSChart.Axes(Microsoft.Office.Interop.Excel.XlAxisType.xlCategory, Microsoft.Office.Interop.Excel.XlAxisGroup.xlPrimary)
        xAxis.HasMajorGridlines = True
        xAxis.HasTitle = False
        xAxis.AxisTitle.Text = "Month"
        Dim yAxis As Microsoft.Office.Interop.Excel.Axis
        yAxis = objectMSChart.Axes(Microsoft.Office.Interop.Excel.XlAxisType.xlValue, Microsoft.Office.Interop.Excel.XlAxisGroup.xlPrimary)
        yAxis.HasMajorGridlines = True
        yAxis.CrossesAt = -1.5
        yAxis.HasTitle = True
        ' The value axis is titled with the selected ledger's description, the same text the
        ' export headings use.
        yAxis.AxisTitle.Text = Me.RadioGroup2.Properties.Items(Me.RadioGroup2.SelectedIndex).Description
        objectMSChart.HasTitle = False
        objectMSChart.ChartTitle.Text = "Ledger Monthly Chart"
        objectMSChart.HasLegend = False
        ' Alerts are switched off, so the Export and the Quit below run without Excel prompting,
        ' for example to save the unsaved workbook.
        excelapp.DisplayAlerts = False
        Dim appPath As String = My.Application.Info.DirectoryPath
        ' The image goes to a fixed file in the application folder, so each chart overwrites the
        ' previous one.
        Dim Imagepath As String = appPath & "\LedMonthView.png"
        objectMSChart.Export(Imagepath)

        ' The workbook is never saved. Excel is quit straight after the image is written.
        excelapp.UserControl = True
        excelapp.Quit()
        ' Handed back only after Export has written the file, so the PictureBox loads the new image.
        e.Result = Imagepath
    End Sub

    ''' <summary>
    ''' Runs on the UI thread after DoWork returns. It either shows the error message or loads the
    ''' exported image.
    ''' </summary>
    Private Sub BackgroundWorker1_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted
        If Not (e.Error Is Nothing) Then
            MessageBox.Show(e.Error.Message)
        Else
            ' ImageLocation loads the picture from the path LoadExcelChart returned. Normal size
            ' mode draws it unscaled from the top-left corner.
            PictureBox1.ImageLocation = CStr(e.Result)
            PictureBox1.SizeMode = PictureBoxSizeMode.Normal
        End If
        ' A run of SimpleButton1_Click that arrived while the worker was busy is honoured here.
        ' The new run reads DataGridView1 as it stands now, so the chart matches the latest
        ' summary.
        If ChartPending Then ChartPending = False : BackgroundWorker1.RunWorkerAsync(Convert.ToInt32(1))
    End Sub

    ''' <summary>
    ''' Opens the form for the selected entry, passing its reference number and the ledger
    ''' description to that form's LoadFromDaybook.
    ''' </summary>
    Private Sub DataGridView2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView2.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            e.Handled = True
            If DataGridView2.CurrentRow Is Nothing Then Exit Sub
            With DataGridView2
                ' The form type follows the same ledger index as the queries. The receipt and
                ' payment forms take two arguments, and the others take a third argument of 0.
                If Me.RadioGroup2.SelectedIndex = 0 Then
                    MsgBox(.Item("entryrefnocol", .CurrentRow.Index).Value)
                    Dim fm As New SaleBill()
                    fm.LoadFromDaybook(.Item("entryrefnocol", .CurrentRow.Index).Value, Me.RadioGroup2.Properties.Items(Me.RadioGroup2.SelectedIndex).Description, 0)
                    fm.Show()
                ElseIf Me.RadioGroup2.SelectedIndex = 1 Then
                    Dim fm As New PurchaseBillCash()
                    fm.LoadFromDaybook(.Item("entryrefnocol", .CurrentRow.Index).Value, Me.RadioGroup2.Properties.Items(Me.RadioGroup2.SelectedIndex).Description, 0)
                    fm.Show()
                ElseIf Me.RadioGroup2.SelectedIndex = 2 Then
                    Dim fm As New CustReceipt
                    fm.LoadFromDaybook(.Item("entryrefnocol", .CurrentRow.Index).Value, Me.RadioGroup2.Properties.Items(Me.RadioGroup2.SelectedIndex).Description)
                    fm.Show()
                ElseIf Me.RadioGroup2.SelectedIndex = 3 Then
                    Dim fm As New SalesReturn()
                    fm.LoadFromDaybook(.Item("entryrefnocol", .CurrentRow.Index).Value, Me.RadioGroup2.Properties.Items(Me.RadioGroup2.SelectedIndex).Description, 0)
                    fm.Show()
                ElseIf Me.RadioGroup2.SelectedIndex = 4 Then
                    Dim fm As New PurchaseReturn()
                    fm.LoadFromDaybook(.Item("entryrefnocol", .CurrentRow.Index).Value, Me.RadioGroup2.Properties.Items(Me.RadioGroup2.SelectedIndex).Description, 0)
                    fm.Show()
                ElseIf Me.RadioGroup2.SelectedIndex = 5 Then
                    Dim fm As New PurPayment
                    fm.LoadFromDaybook(.Item("entryrefnocol", .CurrentRow.Index).Value, Me.RadioGroup2.Properties.Items(Me.RadioGroup2.SelectedIndex).Description)
                    fm.Show()
                End If
            End With
        End If
    End Sub

    ''' <summary>
    ''' Closing by any route disposes the form and calls FlushMemory, as Escape does.
    ''' </summary>
    Private Sub LedgerMonthlyBrkUp_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
        FlushMemory()
    End Sub

    ''' <summary>
    ''' The caption is built by FText from the base title, and focus starts on the ledger selector
    ''' so a type can be chosen first.
    ''' </summary>
    Private Sub LedgerMonthlyBrkUp_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = FText("Ledger Monthly Break Up View") 'Set Form Caption with Year
        Me.RadioGroup2.Focus()
    End Sub

    ''' <summary>
    ''' Closes the form with the same Dispose and FlushMemory sequence as Escape.
    ''' </summary>
    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        Me.Dispose()
        FlushMemory()
    End Sub


#Region "ToolStripMenu..."
    'Form Close On Exit Click Down Code ..
    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Dispose()
        FlushMemory()
    End Sub
    'Refresh Form On Refresh Click Down Code ..
    Private Sub RefreshToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RefreshToolStripMenuItem.Click
        ' The menu item reuses the toolbar button through PerformClick, so both run the same
        ' rebuild code.
        ToolStripButton1.PerformClick() 'Refresh Form
    End Sub

    'Export Excel On Export Click Down Code ..
    Private Sub ExportExcelToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExportExcelToolStripMenuItem.Click
        ' Going through ToolStripButton2 means the menu export also passes the HaveRight check.
        ToolStripButton2.PerformClick()
    End Sub
#End Region

    'this function is used to export grid data in excel
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        ' HaveRight is asked about this form's name and the "RExcel" right. Without that right,
        ' nothing is exported.
        If HaveRight(Me.Name, "RExcel") = False Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If
        ' Only the grid currently shown is exported: the monthly summary goes through
        ' ExportGroupExcel and the entry detail through ExportLedgerExcel.
        If DataGridView1.Visible = True Then
            ExportGroupExcel(DataGridView1)
        ElseIf DataGridView2.Visible = True Then
            ExportLedgerExcel(DataGridView2)
        End If
    End Sub

    'this function is used to export grid data in excel
    Private Sub ExportLedgerExcel(ByVal DGV As DataGridView)
        Dim rowcount As Integer = 0, colcount As Integer = 0
        Dim excelapp As New Microsoft.Office.Interop.Excel.Application    'This is For Coonecting with Excel Your System Must Contain Excel. 
        excelapp.Visible = True 'Excel is Visible True or False
        Dim objectWorkBook As Microsoft.Office.Interop.Excel.Workbook    'Workbook Defines Whole Excel Workbook May Have Many WorkSheets.
        Dim objectWorkSheet As Microsoft.Office.Interop.Excel.Worksheet  'Worksheet One Sheet in an Excel WorkBook.
        Dim obj1 As Microsoft.Office.Interop.Excel.Range               'Range Define Intersection of a Column and a Row ,Which can include one cell Or Collection of cell.
        objectWorkBook = excelapp.Workbooks.Add         'To Add A WorkBook in Excel Application.
        objectWorkSheet = CType(objectWorkBook.ActiveSheet, Microsoft.Office.Interop.Excel.Worksheet)   'Making Reference WorkSheet to Sheet1 of Excel

        Dim rowInt As Integer = 1
        ' The company name is merged across DGV.ColumnCount - 2 columns, matching the number of
        ' grid columns exported below. The last two grid columns are left out.
        With objectWorkSheet.Range("A" & CStr(rowInt), "A" & CStr(rowInt)).Resize(, DGV.ColumnCount - 2)
            .Font.Bold = True
            .Font.Size = 16
            .HorizontalAlignment = Microsoft.Office.Interop.Excel.XlHAlign.xlHAlignCenter
            .VerticalAlignment = Microsoft.Office.Interop.Excel.XlVAlign.xlVAlignCenter
            .Merge()
            .Value = MyCompanyName
        End With
        ' The sheet layout is: row 1 company name, row 3 heading, row 5 column headers, data from
        ' row 6 onward.
        rowInt = rowInt + 2
        With objectWorkSheet.Range("A" & CStr(rowInt), "A" & CStr(rowInt)).Resize(, DGV.ColumnCount - 2)
            .Font.Bold = True
            .Font.Size = 12
            .VerticalAlignment = Microsoft.Office.Interop.Excel.XlVAlign.xlVAlignCenter
            .Merge()
            .Value = Me.RadioGroup2.Properties.Items(Me.RadioGroup2.SelectedIndex).Description & " LEDGER DETAILS..."
        End With
        rowInt = rowInt + 2
        ' Header cells take the grid's header texts, bold, on fill colour index 36.
        For colcount = 0 To DGV.ColumnCount - 3
            objectWorkSheet.Cells(rowInt, colcount + 1).value = DGV.Columns(colcount).HeaderText
            objectWorkSheet.Cells(rowInt, colcount + 1).font.bold = True
            objectWorkSheet.Cells(rowInt, colcount + 1).Interior.ColorIndex = 36
        Next
        rowInt = rowInt + 1
        With DGV
            ' Grid row r is written to sheet row r + 6. Trim turns each cell value into text.
            For rowcount = 0 To .RowCount - 1
                For colcount = 0 To .ColumnCount - 3
                    objectWorkSheet.Cells(rowcount + rowInt, colcount + 1).value = Trim(.Item(colcount, rowcount).Value)
                Next
            Next
        End With
        ' After the loop, rowcount equals DGV.RowCount. With 10 grid rows the border block is
        ' A5:E15.
        obj1 = objectWorkSheet.Range("A" & rowInt - 1, "E" & rowInt - 1).Resize(rowcount + 1) 'table border outline
        obj1.Borders.Weight = Microsoft.Office.Interop.Excel.XlBorderWeight.xlThin
        ' The two-decimal number format covers column E from the header row down, one row more
        ' than the border block. With 10 grid rows that is E5:E16.
        obj1 = objectWorkSheet.Range("e" & rowInt - 1, "e" & rowInt - 1).Resize(rowcount + 2)
        obj1.NumberFormat = "0.00"
        ' Auto-fit is applied to every column from A across DGV.ColumnCount - 1 columns.
        obj1 = objectWorkSheet.Range("A1", "A1").Resize(, DGV.ColumnCount - 1)
        obj1.EntireColumn.AutoFit()
        ' UserControl is set to True so Excel stays open and maximized for the user after the
        ' method returns. The workbook is left unsaved.
        excelapp.UserControl = True
        excelapp.WindowState = Microsoft.Office.Interop.Excel.XlWindowState.xlMaximized
        obj1 = Nothing
        objectWorkSheet = Nothing
        objectWorkBook = Nothing
        excelapp = Nothing
    End Sub
    'this function is used to export grid data in excel
    Private Sub ExportGroupExcel(ByVal DGV As DataGridView)
        Dim rowcount As Integer = 0, colcount As Integer = 0
        Dim excelapp As New Microsoft.Office.Interop.Excel.Application    'This is For Coonecting with Excel Your System Must Contain Excel. 
        excelapp.Visible = True 'Excel is Visible True or False
        Dim objectWorkBook As Microsoft.Office.Interop.Excel.Workbook    'Workbook Defines Whole Excel Workbook May Have Many WorkSheets.
        Dim objectWorkSheet As Microsoft.Office.Interop.Excel.Worksheet  'Worksheet One Sheet in an Excel WorkBook.
        Dim obj1 As Microsoft.Office.Interop.Excel.Range               'Range Define Intersection of a Column and a Row ,Which can include one cell Or Collection of cell.
        objectWorkBook = excelapp.Workbooks.Add         'To Add A WorkBook in Excel Application.
        objectWorkSheet = CType(objectWorkBook.ActiveSheet, Microsoft.Office.Interop.Excel.Worksheet)   'Making Reference WorkSheet to Sheet1 of Excel

        Dim rowInt As Integer = 1
        ' The layout is the same as ExportLedgerExcel: company name in row 1, heading in row 3,
        ' headers in row 5 and month rows from row 6.
        With objectWorkSheet.Range("A" & CStr(rowInt), "A" & CStr(rowInt)).Resize(, DGV.ColumnCount - 2)
            .Font.Bold = True
            .Font.Size = 16
            .HorizontalAlignment = Microsoft.Office.Interop.Excel.XlHAlign.xlHAlignCenter
            .VerticalAlignment = Microsoft.Office.Interop.Excel.XlVAlign.xlVAlignCenter
            .Merge()
            .Value = MyCompanyName
        End With
        rowInt = rowInt + 2
        With objectWorkSheet.Range("A" & CStr(rowInt), "A" & CStr(rowInt)).Resize(, DGV.ColumnCount - 2)
            .Font.Bold = True
            .Font.Size = 12
            .VerticalAlignment = Microsoft.Office.Interop.Excel.XlVAlign.xlVAlignCenter
            .Merge()
            .Value = Me.RadioGroup2.Properties.Items(Me.RadioGroup2.SelectedIndex).Description & " LEDGER MONTHLY DETAILS..."
        End With
        ' The same header and data loops write the monthly summary, again leaving out the last two
        ' grid columns.
        rowInt = rowInt + 2
        For colcount = 0 To DGV.ColumnCount - 3
            objectWorkSheet.Cells(rowInt, colcount + 1).value = DGV.Columns(colcount).HeaderText
            objectWorkSheet.Cells(rowInt, colcount + 1).font.bold = True
            objectWorkSheet.Cells(rowInt, colcount + 1).Interior.ColorIndex = 36
        Next
        rowInt = rowInt + 1
        With DGV
            For rowcount = 0 To .RowCount - 1
                For colcount = 0 To .ColumnCount - 3
                    objectWorkSheet.Cells(rowcount + rowInt, colcount + 1).value = Trim(.Item(colcount, rowcount).Value)
                Next
            Next
        End With
        ' With the twelve month rows, rowcount ends at 12, so the border block is A5:D17.
        obj1 = objectWorkSheet.Range("A" & rowInt - 1, "D" & rowInt - 1).Resize(rowcount + 1) 'table border outline
        obj1.Borders.Weight = Microsoft.Office.Interop.Excel.XlBorderWeight.xlThin
        ' Columns C and D get the two-decimal format. For twelve rows that is C5:D18.
        obj1 = objectWorkSheet.Range("C" & rowInt - 1, "D" & rowInt - 1).Resize(rowcount + 2)
        obj1.NumberFormat = "0.00"
        obj1 = objectWorkSheet.Range("A1", "A1").Resize(, DGV.ColumnCount - 1)
        obj1.EntireColumn.AutoFit()
        ' Excel is left open and maximized for the user, and the references are then dropped.
        excelapp.UserControl = True
        excelapp.WindowState = Microsoft.Office.Interop.Excel.XlWindowState.xlMaximized
        obj1 = Nothing
        objectWorkSheet = Nothing
        objectWorkBook = Nothing
        excelapp = Nothing
    End Sub

End Class
