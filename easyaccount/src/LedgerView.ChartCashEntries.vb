' Part of the LedgerView form that draws the ledger's monthly balances as a chart and loads one
' ledger's cash entries into a grid with totals. LoadExcelChart runs on BackgroundWorker1. It
' reads DataGridView1, has a hidden Excel instance export the chart as a PNG, and returns that
' PNG's path through e.Result. BackgroundWorker1_RunWorkerCompleted shows the image, then starts
' the worker again with argument 1 if ChartPending was set meanwhile. LoadCashDBContent queries
' TransData for the chosen company, year, ledger and date range. It appends each entry with its
' contra ledgers to TransDataDataGridView, then totals the debit and credit columns into Label1 to
' Label4.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports Easydl.FileOrFolder
Partial Public Class LedgerView
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Draws the 13 values in DataGridView1 as an Excel chart, saves it as a PNG and hands its name
    ''' back in e.Result for PictureBox1. On Error Resume Next swallows every failure, so this never raises and a failed
    ''' step leaves the previous picture in place.
    ''' </summary>
    Private Sub LoadExcelChart(ByVal n As Byte, ByVal worker As System.ComponentModel.BackgroundWorker, ByVal e As System.ComponentModel.DoWorkEventArgs)
        On Error Resume Next
        Dim xlApp As Microsoft.Office.Interop.Excel.Application
        xlApp = New Microsoft.Office.Interop.Excel.Application
        xlApp.Visible = False

        Dim workbook As Microsoft.Office.Interop.Excel.Workbook
        Dim worksheet As Microsoft.Office.Interop.Excel.Worksheet
        Dim charts As Microsoft.Office.Interop.Excel.ChartObjects
        Dim chartobj As Microsoft.Office.Interop.Excel.ChartObject
        workbook = xlApp.Workbooks.Add()
        worksheet = workbook.ActiveSheet
        charts = worksheet.ChartObjects(Type.Missing)
        ' The chart object sits at the sheet's top-left and is sized from PictureBox1, 250 pixels
        ' narrower and 50 shorter, so the exported image fits inside the picture box.
        chartobj = charts.Add(0, 0, Me.PictureBox1.Width - 250, Me.PictureBox1.Height - 50)
        Dim xlchart As Microsoft.Office.Interop.Excel.Chart
        xlchart = chartobj.Chart

        Dim frm As Microsoft.Office.Interop.Excel.Range
        ' A1:B13 is the block filled below: thirteen rows of label plus value, which SetSourceData
        ' later turns into the chart's data.
        frm = worksheet.Range("A1", "B13")

        Dim xaxis As Microsoft.Office.Interop.Excel.Axis
        With DataGridView1
            ' Row 1 holds the opening balance taken from grid row 0. Sheet rows 2 to 13 take their
            ' month label from grid rows 1 to 12, so sheet row r pairs with grid row r - 1.
            worksheet.Cells(1, 1) = "Opening"
            worksheet.Cells(2, 1) = .Item("monthcol", 1).Value
            worksheet.Cells(3, 1) = .Item("monthcol", 2).Value

            worksheet.Cells(4, 1) = .Item("monthcol", 3).Value
            worksheet.Cells(5, 1) = .Item("monthcol", 4).Value

            worksheet.Cells(6, 1) = .Item("monthcol", 5).Value
            worksheet.Cells(7, 1) = .Item("monthcol", 6).Value

            worksheet.Cells(8, 1) = .Item("monthcol", 7).Value
            worksheet.Cells(9, 1) = .Item("monthcol", 8).Value

            worksheet.Cells(10, 1) = .Item("monthcol", 9).Value
            worksheet.Cells(11, 1) = .Item("monthcol", 10).Value

            worksheet.Cells(12, 1) = .Item("monthcol", 11).Value
            worksheet.Cells(13, 1) = .Item("monthcol", 12).Value

            ' FormatNumber with 2 decimals writes each balance as text, e.g. 1234.5 becomes
            ' "1,234.50".
            worksheet.Cells(1, 2) = FormatNumber(.Item("mbalancecol", 0).Value, 2)
            worksheet.Cells(2, 2) = FormatNumber(.Item("mbalancecol", 1).Value, 2)
            worksheet.Cells(3, 2) = FormatNumber(.Item("mbalancecol", 2).Value, 2)
            worksheet.Cells(4, 2) = FormatNumber(.Item("mbalancecol", 3).Value, 2)
            worksheet.Cells(5, 2) = FormatNumber(.Item("mbalancecol", 4).Value, 2)
            worksheet.Cells(6, 2) = FormatNumber(.Item("mbalancecol", 5).Value, 2)
            worksheet.Cells(7, 2) = FormatNumber(.Item("mbalancecol", 6).Value, 2)
            worksheet.Cells(8, 2) = FormatNumber(.Item("mbalancecol", 7).Value, 2)
            worksheet.Cells(9, 2) = FormatNumber(.Item("mbalancecol", 8).Value, 2)
            worksheet.Cells(10, 2) = FormatNumber(.Item("mbalancecol", 9).Value, 2)
            worksheet.Cells(11, 2) = FormatNumber(.Item("mbalancecol", 10).Value, 2)
            worksheet.Cells(12, 2) = FormatNumber(.Item("mbalancecol", 11).Value, 2)
            worksheet.Cells(13, 2) = FormatNumber(.Item("mbalancecol", 12).Value, 2)
        End With
        Dim Autoscale As Double
        Dim myr As Random
        myr = New Random
        ' Random.Next excludes its upper bound, so the style is a whole number from 1 to 47 and
        ' changes on each run.
        Autoscale = myr.Next(1, 48)
        ' n picks the chart type: 1 sets the raw type code 1, 2 a line chart, 3 a pie chart, and
        ' any other value falls back to a line chart. Every branch applies the same random style.
        If n = 1 Then
            xlchart.ChartType = 1
            xlchart.ChartStyle = Autoscale
        ElseIf n = 2 Then
            xlchart.ChartType = Microsoft.Office.Interop.Excel.XlChartType.xlLine
            xlchart.ChartStyle = Autoscale
        ElseIf n = 3 Then
            xlchart.ChartType = Microsoft.Office.Interop.Excel.XlChartType.xlPie
            xlchart.ChartStyle = Autoscale

        Else
            xlchart.ChartType = Microsoft.Office.Interop.Excel.XlChartType.xlLine
            xlchart.ChartStyle = Autoscale
        End If
        With xlchart

            ' With xlColumns, each sheet column is read as one series over the 13 rows.
            .SetSourceData(frm, Microsoft.Office.Interop.Excel.XlRowCol.xlColumns)
            xaxis = .Axes(Microsoft.Office.Interop.Excel.XlAxisType.xlCategory, Microsoft.Office.Interop.Excel.XlAxisGroup.xlPrimary)
            xaxis.HasMajorGridlines = True
            xaxis.HasTitle = False
            xaxis.AxisTitle.Text = "Date"

            Dim yAxis As Microsoft.Office.Interop.Excel.Axis
            yAxis = .Axes(Microsoft.Office.Interop.Excel.XlAxisType.xlValue, Microsoft.Office.Interop.Excel.XlAxisGroup.xlPrimary)
            yAxis.HasMajorGridlines = True


            ' On the value axis, CrossesAt sets where the category axis crosses it, here at -1.5
            ' on the balance scale.
            yAxis.CrossesAt = -1.5
            yAxis.HasTitle = True
            yAxis.AxisTitle.Text = "Balance"

            .HasTitle = False
            .ChartTitle.Text = "Ledger Monthly Chart"
            .HasLegend = False

            ' Turning alerts off keeps the hidden Excel instance from stopping on a prompt during
            ' Export and Close, where no one could answer it.
            xlApp.DisplayAlerts = False
            Dim patch As String
            patch = My.Application.Info.DirectoryPath

            Dim filepatch As String
            ' The PNG always goes to the same name in the application folder, so each run
            ' overwrites the previous chart.
            filepatch = patch + "\" + "LedMonthView.png"
            .Export(filepatch, Type.Missing, Type.Missing)
            xlApp.UserControl = True
            ' Passing False closes the workbook without saving it, so nothing remains on disk but
            ' the exported PNG.
            workbook.Close(False)
            xlApp.Quit()
            ' Each interop object is released in the reverse order it was obtained, ending with
            ' the application, so the COM references the Excel process holds are let go.
            System.Runtime.InteropServices.Marshal.ReleaseComObject(yAxis)
            System.Runtime.InteropServices.Marshal.ReleaseComObject(xaxis)
            System.Runtime.InteropServices.Marshal.ReleaseComObject(frm)
            System.Runtime.InteropServices.Marshal.ReleaseComObject(xlchart)
            System.Runtime.InteropServices.Marshal.ReleaseComObject(chartobj)
            System.Runtime.InteropServices.Marshal.ReleaseComObject(charts)
            System.Runtime.InteropServices.Marshal.ReleaseComObject(worksheet)
            System.Runtime.InteropServices.Marshal.ReleaseComObject(workbook)
            System.Runtime.InteropServices.Marshal.ReleaseComObject(xlApp)
            MemoryManagement.FlushMemory()
            ' RunWorkerCompleted reads this path back as e.Result and loads it into PictureBox1.
            e.Result = filepatch
        End With
    End Sub

    ' A load while the chart worker is still busy has its chart drawn once the worker is done.
    Private ChartPending As Boolean

    ''' <summary>
    ''' Runs once the chart worker has finished, so the PictureBox can be updated here without a
    ''' cross-thread call.
    ''' </summary>
    Private Sub BackgroundWorker1_RunWorkerCompleted(ByVal sender As System.Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted
        If Not (e.Error Is Nothing) Then
            MessageBox.Show(e.Error.Message)
        Else
            ' Setting ImageLocation makes the PictureBox load the image from the exported file
            ' path.
            Me.PictureBox1.ImageLocation = CStr(e.Result)
            Me.PictureBox1.SizeMode = PictureBoxSizeMode.Normal
        End If
        ' The flag is cleared before the restart, so one pending request causes exactly one more
        ' chart run. The worker is no longer busy at this point, so RunWorkerAsync is allowed.
        If ChartPending Then ChartPending = False : BackgroundWorker1.RunWorkerAsync(1)
    End Sub



    ''' <summary>
    ''' Rows are appended after any already in the grid, and the totals below cover every grid row,
    ''' old and new.
    ''' </summary>
    Private Sub LoadCashDBContent(ByVal ExFrDate As Date, ByVal ExToDate As Date)
        Dim MyConnectionstr As String
        Dim CreditTotal, DebitTotal As Decimal
        Dim FrDate, ToDate As Date
        Dim RowNo As Integer
        FrDate = ExFrDate
        ToDate = ExToDate

        Dim OtherDbcmd As SqlCommand
        Dim OtherDBREADER As SqlDataReader
        Dim OtherSQLstr As String
        ' RowNo starts at the current row count, so the first Rows.Add below creates exactly the
        ' row RowNo points to.
        RowNo = TransDataDataGridView.RowCount
        MyConnectionstr = System.Configuration.ConfigurationManager.AppSettings.Item("MyConnectionString")
        Using TransDataConn As SqlConnection = New SqlConnection(MyConnectionstr)
            TransDataConn.Open()

            Dim MySqlstr As String
            ' Entries come back by date and then by vslno, and the grid keeps that order.
            MySqlstr = "SELECT * FROM TransData WHERE CompID =@CompID and year=@Year and date >= @FrDate and date <= @ToDate and ledgerid=@LedgerID and ledgername=@LedgerName ORDER BY Date, vslno"
            Dim MyCommand1 As SqlCommand
            Dim DBREADER As SqlDataReader
            MyCommand1 = New SqlCommand(MySqlstr, TransDataConn)
            MyCommand1.Parameters.AddWithValue("@CompID", MyCompanyID)
            MyCommand1.Parameters.AddWithValue("@Year", CurAcYear)
            ' Both dates are sent as MM/dd/yyyy strings, so the server converts the text back to
            ' dates for the range test.
            MyCommand1.Parameters.AddWithValue("@FrDate", Format(FrDate, "MM/dd/yyyy"))
            MyCommand1.Parameters.AddWithValue("@ToDate", Format(ToDate, "MM/dd/yyyy"))
            MyCommand1.Parameters.AddWithValue("@LedgerID", LedgerID)
            MyCommand1.Parameters.AddWithValue("@LedgerName", TextEdit1.Text)
            DBREADER = MyCommand1.ExecuteReader

            If DBREADER.HasRows Then
                Do While DBREADER.Read
                    With TransDataDataGridView
                        .Rows.Add()

                        .Item("DateCol", RowNo).Value = Format(DBREADER.Item("date"), CSDateFormat)
                        ' For a "Dr" or "To" entry, the contra rows are sorted by credit, largest
                        ' first. For any other entry they are sorted by debit. Columns are read by
                        ' name, so the order in the SELECT list does not matter.
                        If DBREADER.Item("drcr") = "Dr" Or DBREADER.Item("drcr") = "To" Then
                            OtherSQLstr = "SELECT ledgername, credit, debit, ledgerid FROM TransData WHERE drcr <> @DrCr and entryrefno=@EntryRefNo and vouchertype =@VoucherType1 and VoucherType=@VoucherType2 and CompID =@CompID and year=@Year ORDER BY credit DESC"

                        Else
                            OtherSQLstr = "SELECT ledgername, debit, credit, ledgerid FROM TransData WHERE drcr <> @DrCr and entryrefno=@EntryRefNo and vouchertype =@VoucherType1 and VoucherType=@VoucherType2 and CompID =@CompID and year=@Year ORDER BY debit DESC"
                        End If
                        ' This second reader opens on TransDataConn while DBREADER is still open.
                        ' SqlClient permits that only when the connection string enables
                        ' MultipleActiveResultSets.
                        OtherDbcmd = New SqlCommand(OtherSQLstr, TransDataConn)
                        ' Contra rows share the entry's entryrefno and voucher type but have a
                        ' different drcr value from the ledger's own row.
                        OtherDbcmd.Parameters.AddWithValue("@DrCr", DBREADER.Item("drcr"))
                        OtherDbcmd.Parameters.AddWithValue("@EntryRefNo", DBREADER.Item("entryrefno"))
                        OtherDbcmd.Parameters.AddWithValue("@VoucherType1", DBREADER.Item("vouchertype"))
                        OtherDbcmd.Parameters.AddWithValue("@VoucherType2", DBREADER.Item("VoucherType"))
                        OtherDbcmd.Parameters.AddWithValue("@CompID", MyCompanyID)
                        OtherDbcmd.Parameters.AddWithValue("@Year", CurAcYear)
                        OtherDBREADER = OtherDbcmd.ExecuteReader
                        If OtherDBREADER.HasRows Then
                            Do While OtherDBREADER.Read
                                .Item("DetailsCol", RowNo).Value = OtherDBREADER.Item("ledgername")
                                ' Only positive amounts are written, so a contra line shows either
                                ' its debit or its credit, and the other cell stays empty.
                                If OtherDBREADER.Item("debit") > 0 Then
                                    .Item("debitcol", RowNo).Value = OtherDBREADER.Item("debit")
                                End If
                                If OtherDBREADER.Item("credit") > 0 Then
                                    .Item("creditcol", RowNo).Value = OtherDBREADER.Item("credit")
                                End If

                                .Item("balanceCol", RowNo).Value = FindBalance(RowNo)
                                .Item("TransIDCol", RowNo).Value = DBREADER.Item("transid")
                                .Item("Vouchertypecol", RowNo).Value = DBREADER.Item("VoucherType")
                                .Item("entryrefnocol", RowNo).Value = DBREADER.Item("entryrefno")
                                .Item("entrydirectlycol", RowNo).Value = DBREADER.Item("entrydirectly")
                                .Item("LedgerIDCol", RowNo).Value = OtherDBREADER.Item("LedgerID")
                                .Item("Detailscol1", RowNo).Value = DBREADER.Item("Narration")
                                .Item("vouchernamecol", RowNo).Value = DBREADER.Item("vouchername")
                                ' Each contra line is followed by a narration row. It holds no
                                ' amounts, so it adds nothing to the totals.
                                RowNo += 1
                                .Rows.Add()
                                ' The label joins the voucher number and narration; for example,
                                ' entryrefno 15 with narration "Rent" gives "V.No:15/ Rent".
                                .Item("DetailsCol", RowNo).Value = "V.No:" & DBREADER.Item("entryrefno") & "/ " & DBREADER.Item("Narration")
                                .Item("Detailscol1", RowNo).Value = DBREADER.Item("Narration")
                                .Item("Vouchertypecol", RowNo).Value = DBREADER.Item("VoucherType")
                                .Item("entryrefnocol", RowNo).Value = DBREADER.Item("entryrefno")
                                .Item("entrydirectlycol", RowNo).Value = DBREADER.Item("entrydirectly")
                                .Item("LedgerIDCol", RowNo).Value = OtherDBREADER.Item("LedgerID")
                                .Item("vouchernamecol", RowNo).Value = DBREADER.Item("vouchername")
                                ' DoEvents lets the form repaint and handle input while rows are
                                ' loading, which can be slow, so other form events may run in the
                                ' middle of this loop.
                                My.Application.DoEvents()
                            Loop
                        End If
                        OtherDBREADER.Close()
                        OtherDbcmd.Dispose()

                        ' Moves past the last row written for this entry, so the next entry's
                        ' Rows.Add lines up with RowNo again. An entry with no contra rows keeps
                        ' just its date row.
                        RowNo += 1
                    End With
                Loop
            End If
        End Using
        ' Cells never set hold Nothing, and CDec turns that into 0, so narration rows and
        ' date-only rows do not change the sums.
        For RowNo = 0 To TransDataDataGridView.RowCount - 1
            DebitTotal = DebitTotal + CDec(TransDataDataGridView.Item("DebitCol", RowNo).Value)
            CreditTotal = CreditTotal + CDec(TransDataDataGridView.Item("CreditCol", RowNo).Value)
        Next

        ' With UseCrDrInEntries off, Label1 shows total debit and Label2 total credit. The excess
        ' appears in Label3 when debit is larger and in Label4 when credit is larger. For example,
        ' debit 1500 and credit 1000 show 500 in Label3.
        If UseCrDrInEntries = False Then
            Label1.Text = GetLabelAlign(Label1, Label1.Left, Label1.Width, DebitTotal, True)
            Label2.Text = GetLabelAlign(Label2, Label2.Left, Label2.Width, CreditTotal, True)
            If DebitTotal > CreditTotal Then
                Label3.Visible = True
                Label4.Visible = False
                Label3.Text = GetLabelAlign(Label3, Label3.Left, Label3.Width, DebitTotal - CreditTotal, True)
            ElseIf CreditTotal > DebitTotal Then
                Label4.Visible = True
                Label3.Visible = False
                Label4.Text = GetLabelAlign(Label4, Label4.Left, Label4.Width, CreditTotal - DebitTotal, True)
            Else
                ' When the totals are equal, both difference labels are reset to 0.00 and hidden,
                ' so no stale value reappears later.
                Label4.Text = GetLabelAlign(Label4, Label4.Left, Label4.Width, "0.00", True)
                Label3.Text = GetLabelAlign(Label3, Label3.Left, Label3.Width, "0.00", True)
                Label4.Visible = False
                Label3.Visible = False

            End If
        Else
            ' With UseCrDrInEntries on, the roles swap: Label1 shows credit and Label2 debit, a
            ' debit excess goes to Label4 and a credit excess to Label3. For example, debit 1500
            ' and credit 1000 show 500 in Label4.
            Label2.Text = GetLabelAlign(Label2, Label2.Left, Label2.Width, DebitTotal, True)
            Label1.Text = GetLabelAlign(Label1, Label1.Left, Label1.Width, CreditTotal, True)
            If DebitTotal > CreditTotal Then
                Label4.Visible = True
                Label3.Visible = False
                Label4.Text = GetLabelAlign(Label4, Label4.Left, Label4.Width, DebitTotal - CreditTotal, True)
            ElseIf CreditTotal > DebitTotal Then
                Label3.Visible = True
                Label4.Visible = False
                Label3.Text = GetLabelAlign(Label3, Label3.Left, Label3.Width, CreditTotal - DebitTotal, True)
            Else
                Label4.Text = GetLabelAlign(Label4, Label4.Left, Label4.Width, "0.00", True)
                Label3.Text = GetLabelAlign(Label3, Label3.Left, Label3.Width, "0.00", True)
                Label4.Visible = False
                Label3.Visible = False
            End If
        End If

    End Sub


End Class
