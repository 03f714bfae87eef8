' Draws a debit/credit chart for the chosen date range and shows it above the transaction grid.
' Two chart buttons start BackgroundWorker1 with a chart type number. DoWork passes it to
' LoadExcelChart, which sums TransData into 24 date buckets, fills a hidden Excel sheet, exports
' the chart as a PNG and returns the file name through e.Result. RunWorkerCompleted shows that
' image or the error, then starts a type 1 run if ChartPending is set. Show/Hide Chart shifts the
' panel and grid by 204 pixels, and menu items forward to existing buttons.
Imports System.Data.SqlClient
Imports Microsoft.Office.Interop
Imports System.Configuration
Imports DevExpress.Utils


Partial Public Class DayBookView
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds a 24-bucket debit/credit chart in a hidden Excel workbook, exports it as a PNG and
    ''' passes the file name back in e.Result for PictureBox1. n picks the chart type: 1 stacked area, 2 area, 3 stacked
    ''' column, any other value area.
    ''' </summary>
    Private Sub LoadExcelChart(ByVal n As Byte, ByVal worker As System.ComponentModel.BackgroundWorker, ByVal e As System.ComponentModel.DoWorkEventArgs)

        ' A failure quits Excel and is passed on to RunWorkerCompleted through e.Error.
        On Error GoTo ChartFailed
        Dim MyExcel As New Excel.Application
        Dim ks As Excel.Workbook
        Dim ts As Excel.Worksheet
        ks = MyExcel.Workbooks.Add
        ts = ks.ActiveSheet
        Dim myco As Excel.ChartObjects = CType(ts.ChartObjects(Type.Missing), Excel.ChartObjects)
        ' The chart is sized from PictureBox1, 220 narrower and 50 shorter, so the exported PNG
        ' fits the box it is shown in with SizeMode Normal.
        Dim chobj As Excel.ChartObject = myco.Add(0, 0, PictureBox1.Width - 220, PictureBox1.Height - 50)
        Dim ch As Excel.Chart = chobj.Chart
        Dim r1 As Excel.Range
        Dim i1 As Int16 = 3
        Dim i2 As Int16 = 25
        Dim srt1 As String = "A1"
        ' With A1 as origin, 3 columns and 25 rows give col1 'C' (A plus 2) and row1 25, the same
        ' C25 corner used for r1 below.
        Dim row1 As Integer = Integer.Parse(srt1.Substring(1)) + i2 - 1
        Dim col1 As Char = Convert.ToChar(Convert.ToInt32(srt1(0)) + i1 - 1)
        Dim srtg1 As String = String.Format("{0}{1}", col1, Integer.Parse(srt1.Substring(1)))
        Dim endrg1 As String = String.Format("{0}{1}", col1, row1)
        ' One header row plus a row for each of the 24 buckets, in three columns: bucket end date,
        ' debit sum, credit sum.
        r1 = ts.Range("A1", "C25")
        ' Counts the days in the range, both ends included, so it can be split into 24 buckets.
        Dim davg As Int32 = DateDiff(DateInterval.Day, DateEdit1.DateTime.Date, DateEdit2.DateTime.Date) + 1
        Dim adt, tdt As Date
        adt = DateEdit1.DateTime
        ' Bucket k ends on day davg * k \ 24 - 1 and each bucket starts the day after the previous
        ' end, so the last one ends on DateEdit2. A range under 24 days leaves some buckets empty.
        tdt = DateAdd(DateInterval.Day, davg \ 24 - 1, DateEdit1.DateTime)
        ts.Cells(1, 1) = "Date"
        ts.Cells(1, 2) = "Dr"
        ts.Cells(1, 3) = "Cr"
        Dim strcon As String = ConfigurationManager.AppSettings.Item("MyConnectionString")
        Using con1 As New SqlConnection(strcon)
            con1.Open()
            ' i is the worksheet row, so row i holds bucket i-1. For a 60-day range the first
            ' bucket covers days 0 to 1, the next days 2 to 4 (60*2\24-1), and row 25 ends on day
            ' 59 (60*24\24-1), the last day.
            For i As Integer = 2 To 25
                ' Totals cover one company and accounting year and leave out the cash ledger. A
                ' SUM with no GROUP BY returns one row even when nothing matches, so every row
                ' gets its date and an empty bucket gets NULL sums.
                With New SqlCommand("SELECT SUM(TransData.Debit) DbSum, SUM(TransData.Credit) CrSum FROM LedgerMast INNER JOIN GrpMast ON LedgerMast.GroupID = GrpMast.GroupID INNER JOIN TransData ON LedgerMast.LedgerID = TransData.LedgerID WHERE (TransData.Date >= @FromDate) AND (TransData.Date <= @ToDate) AND (TransData.Year = @AcYear) AND (LedgerMast.CompID = @CompID) AND (LedgerMast.LedgerID <> @CashLedgerID)", con1)
                    .Parameters.AddWithValue("@FromDate", adt.Date)
                    .Parameters.AddWithValue("@ToDate", tdt.Date)
                    .Parameters.AddWithValue("@AcYear", CurAcYear)
                    .Parameters.AddWithValue("@CompID", MyCompanyID)
                    .Parameters.AddWithValue("@CashLedgerID", CashLedgerID)
                    Dim rdr As SqlDataReader = .ExecuteReader()
                    With rdr
                        If .HasRows = True Then
                            .Read()
                            ts.Cells(i, 1) = Format(tdt, CSDateFormat)
                            ts.Cells(i, 2) = .Item("dbsum")
                            ts.Cells(i, 3) = .Item("crsum")
                        End If
                        ' Closing the reader here matters because con1 serves all 24 queries and a
                        ' connection can have only one open reader at a time.
                        .Close()
                    End With
                End With
                adt = DateAdd(DateInterval.Day, 1, tdt)
                tdt = DateAdd(DateInterval.Day, davg * i \ 24 - 1, DateEdit1.DateTime)
            Next
        End Using
        Dim rnd As New Random
        Dim styleNo As Int16
        Dim dia As String
        ' Next excludes its upper bound, so the style is drawn from 1 to 47 and changes on each
        ' run.
        styleNo = rnd.Next(1, 48)

        If n = 1 Then
            ch.ChartType = Excel.XlChartType.xlAreaStacked
            ch.ChartStyle = styleNo
        ElseIf n = 2 Then
            ch.ChartType = Excel.XlChartType.xlArea
            ch.ChartStyle = styleNo
        ElseIf n = 3 Then
            ch.ChartType = Excel.XlChartType.xlColumnStacked
            ch.ChartStyle = styleNo
        Else
            ch.ChartType = Excel.XlChartType.xlArea
            ch.ChartStyle = styleNo
        End If

        ch.SetSourceData(r1)
        Dim xa As Excel.Axis = ch.Axes(Excel.XlAxisType.xlCategory, Excel.XlAxisGroup.xlPrimary)
        xa.HasMajorGridlines = True
        ' Title properties raise an error while HasTitle is False; those errors are skipped.
        On Error Resume Next
        xa.HasTitle = False
        xa.AxisTitle.Text = "Date"
        Dim ya As Excel.Axis = ch.Axes(Excel.XlAxisType.xlValue, Excel.XlAxisGroup.xlPrimary)
        ya.HasMajorGridlines = True
        ' This runs under Resume Next, so if it fails the axis keeps its default crossing point.
        ya.CrossesAt = -1.5
        ya.HasTitle = False
        ya.AxisTitle.Text = "Cr/Dr Amount"
        ch.HasTitle = False
        ch.ChartTitle.Text = "Cash Flow Chart"
        On Error GoTo ChartFailed
        ch.HasLegend = True
        ch.Legend.Position = Excel.XlLegendPosition.xlLegendPositionBottom
        ch.Legend.Shadow = True
        ' Stops Excel from asking to save the unsaved workbook when Quit runs below.
        MyExcel.DisplayAlerts = False
        dia = My.Application.Info.DirectoryPath
        ' The file name is fixed in the program folder, so each chart overwrites the previous PNG.
        Dim FName As String = dia & "\CashOnHand.png"
        ch.Export(FName)
        MyExcel.UserControl = False
        MyExcel.Quit()
        e.Result = FName
        Exit Sub
ChartFailed:
        ' Err.GetException turns the VB error into an exception; rethrowing it from DoWork makes
        ' the BackgroundWorker put it in e.Error.
        Dim failure As Exception = Err.GetException()
        If MyExcel IsNot Nothing Then
            MyExcel.DisplayAlerts = False
            MyExcel.Quit()
        End If
        Throw failure
    End Sub

    Private Sub SimpleButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton7.Click
        ' A BackgroundWorker runs one job at a time, so a click while a previous chart is still
        ' being built is ignored.
        If Not BackgroundWorker1.IsBusy Then
            BackgroundWorker1.RunWorkerAsync(3)
        End If
    End Sub

    Private Sub BackgroundWorker1_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        Dim worker As System.ComponentModel.BackgroundWorker = CType(sender, System.ComponentModel.BackgroundWorker)
        ' e.Argument arrives as an Object holding the button's number and is converted to the Byte
        ' parameter n.
        LoadExcelChart(e.Argument, worker, e)
        ' Releases the chart's Excel objects once LoadExcelChart has returned, so the hidden Excel ends.
        MemoryManagement.FlushMemory()
    End Sub

    Private Sub BackgroundWorker1_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted

        ' Errors raised inside LoadExcelChart arrive here through e.Error.
        If e.Error IsNot Nothing Then
            MessageBox.Show(e.Error.Message)
        Else
            ' ImageLocation makes PictureBox1 load the PNG the worker just wrote.
            PictureBox1.ImageLocation = CStr(e.Result)
            PictureBox1.SizeMode = PictureBoxSizeMode.Normal
        End If
        ' IsBusy is already False when this handler runs, so a run requested through ChartPending
        ' can start here, always as chart type 1.
        If ChartPending Then ChartPending = False : BackgroundWorker1.RunWorkerAsync(1)
    End Sub

    Private Sub SimpleButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton6.Click
        ' The button's text records the layout state. Showing moves Panel1 up and shortens the
        ' grid by 204 pixels and hiding adds them back, so the two branches must stay paired; any
        ' other text does nothing.
        If SimpleButton6.Text = "Show Chart" Then
            PictureBox1.Visible = True
            SimpleButton6.Top = 413
            SimpleButton6.Text = "Hide Chart"
            Panel1.Top = Panel1.Top - 204
            TransDataQueryDataGridView.Height = TransDataQueryDataGridView.Height - 204
            ' The chart-type buttons can be clicked only while the chart is shown.
            SimpleButton7.Visible = True
            SimpleButton8.Visible = True
        ElseIf SimpleButton6.Text = "Hide Chart" Then
            PictureBox1.Visible = False
            SimpleButton6.Top = 617
            Panel1.Top = Panel1.Top + 204
            SimpleButton6.Text = "Show Chart"
            TransDataQueryDataGridView.Height = TransDataQueryDataGridView.Height + 204
            SimpleButton7.Visible = False
            SimpleButton8.Visible = False
        End If
    End Sub

    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        ' PerformClick reuses the button's handler, so the menu item toggles the chart in the same
        ' way.
        SimpleButton6.PerformClick()
    End Sub

    Private Sub SimpleButton8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton8.Click
        If Not BackgroundWorker1.IsBusy Then
            ' Passes 2, which draws a plain area chart.
            BackgroundWorker1.RunWorkerAsync(2)
        End If
    End Sub

    Private Sub ToolStripMenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem4.Click
        ToolStripButton4.PerformClick()
    End Sub

    Private Sub ToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem3.Click
        ToolStripButton5.PerformClick()
    End Sub

    Private Sub TransDataQueryDataGridView_RowEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles TransDataQueryDataGridView.RowEnter

    End Sub

    Private Sub TransDataQueryDataGridView_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles TransDataQueryDataGridView.CellContentClick

    End Sub
End Class
