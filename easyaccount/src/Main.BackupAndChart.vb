' Handles the main window's menu, toolbar, label and timer events. Most menu items ask HaveRight
' with the target form's name and "RView", and show that form only when the answer is True. Two
' toolbar buttons start BackgroundWorker1, which runs LoadExcelAreaChart off the UI thread: it
' builds a month-wise sales chart in a hidden Excel workbook, exports it as a PNG and returns the
' file path for PictureBox38. The worker reads only ChartFromDate, ChartToDate and ChartSize,
' which the date editors fill on the UI thread, and ChartPending asks RunWorkerCompleted for one
' more run. Other handlers back the database up to a folder stored in genoptions, open a Crystal
' report of pending items and point the embedded browser at a page named after the company.
Imports easyaccount
Imports System.IO
Imports DevExpress
Imports DevExpress.XtraNavBar
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports Microsoft.Office.Interop
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Data.SqlClient
Imports CrystalDecisions.Shared
Imports AppAutoUpdater
Imports System.Configuration
Imports System.Resources
Imports System.ComponentModel
Imports System.Security.Cryptography
Imports easyGen
Namespace Global.easyaccount
Partial Public Class Main
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The menu handlers below share one pattern: the form's Name and the right "RView" go to
    ''' HaveRight. A True answer shows the form's default instance, so repeated clicks reuse one
    ''' instance rather than creating new ones.
    ''' </summary>
    Private Sub EmployeeDebitEntryToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EmployeeDebitEntryToolStripMenuItem.Click
        If HaveRight(EmpDebits.Name, "RView") = True Then
            EmpDebits.Show()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "NO RIGHTS..!!")
        End If
    End Sub

    Private Sub PayslipPrintToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PayslipPrintToolStripMenuItem.Click
        If HaveRight(PaySlip.Name, "RView") = True Then
            PaySlip.Show()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "NO RIGHTS..!!")
        End If
    End Sub

    Private Sub SalesRepTourInfoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalesRepTourInfoToolStripMenuItem.Click
        If HaveRight(SalesRepTour.Name, "RView") = True Then
            SalesRepTour.Show()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "NO RIGHTS..!!")
        End If
    End Sub

    ''' <summary>
    ''' Each tick flips Label4's visibility, so the label blinks: shown for one timer interval,
    ''' hidden for the next.
    ''' </summary>
    Private Sub Timer3_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer3.Tick
        If Label4.Visible = True Then
            Label4.Visible = False
        Else
            Label4.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' A new Browser form is created on every click, so several can be open at once.
    ''' </summary>
    Private Sub ToolStripButton15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton15.Click
        Dim myform As Browser
        myform = New Browser
        myform.Show()
    End Sub

    Private Sub PurchaseReturnToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PurchaseReturnToolStripMenuItem1.Click
        If HaveRight(RptPurRtn.Name, "RView") = True Then
            RptPurRtn.Show()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "NO RIGHTS..!!")
        End If
    End Sub

    Private Sub LastPurchasePriceListToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LastPurchasePriceListToolStripMenuItem.Click
        If HaveRight(PurSalesPrePrice.Name, "RView") = True Then
            PurSalesPrePrice.Show()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "NO RIGHTS..!!")
        End If
    End Sub

    ''' <summary>
    ''' This item opens PurSalesPrePrice under the same right check, the same form that
    ''' LastPurchasePriceListToolStripMenuItem opens above.
    ''' </summary>
    Private Sub LastSalesReportToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LastSalesReportToolStripMenuItem.Click
        If HaveRight(PurSalesPrePrice.Name, "RView") = True Then
            PurSalesPrePrice.Show()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "NO RIGHTS..!!")
        End If
    End Sub

    Private Sub ToolStripButton16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton16.Click
        ' RunWorkerAsync throws InvalidOperationException if BackgroundWorker1 is still busy, so a
        ' second click before the earlier run completes is ignored.
        If Not Me.BackgroundWorker1.IsBusy Then Me.BackgroundWorker1.RunWorkerAsync(3)
    End Sub

    Private Sub ToolStripButton30_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton30.Click
        ' Argument 2 asks LoadExcelAreaChart for stacked columns. The IsBusy guard works as it
        ' does for ToolStripButton16.
        If Not Me.BackgroundWorker1.IsBusy Then Me.BackgroundWorker1.RunWorkerAsync(2)
    End Sub

    Private Sub ToolStripMenuItem24_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem24.Click
        If HaveRight(SQLWindow.Name, "RView") = True Then
            SQLWindow.Show()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "NO RIGHTS..!!")
        End If
    End Sub

    ''' <summary>
    ''' Runs on a thread-pool thread. The Byte argument picks the chart type, and e is passed on so
    ''' that the method can set e.Result for RunWorkerCompleted to read.
    ''' </summary>
    Private Sub BackgroundWorker1_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        Dim worker As BackgroundWorker = CType(sender, BackgroundWorker)
        LoadExcelAreaChart(CByte(e.Argument), worker, e)
    End Sub

    ''' <summary>
    ''' Raised on the UI thread once DoWork has returned, so controls can be touched here.
    ''' </summary>
    Private Sub BackgroundWorker1_RunWorkerCompleted(ByVal sender As System.Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted
        ' e.Result is empty when LoadExcelAreaChart left before its last step, for example when no
        ' sales fall in the range. In that case PictureBox38 keeps whatever image it had.
        If e.Error IsNot Nothing Then
            MessageBox.Show(e.Error.Message)
        ElseIf e.Result IsNot Nothing Then
            ' The chart's picture is set here, on the UI thread, which also loads and draws it.
            PictureBox38.ImageLocation = e.Result
        End If
        ' By the time this event is raised, IsBusy is already false, so starting the worker again
        ' here does not throw. The flag is cleared first so the rerun does not repeat itself. A
        ' pending run always draws the plain area chart (argument 1), whichever type was asked for
        ' last.
        If ChartPending Then ChartPending = False : Me.BackgroundWorker1.RunWorkerAsync(1)
    End Sub

    ' A company opened while the chart worker is still busy has its chart drawn once the worker is done.
    Friend ChartPending As Boolean

    ' The chart's dates and size, taken on the UI thread as CompSel or the user sets a date, so
    ' that BackgroundWorker1 reads no control.
    Private ChartFromDate, ChartToDate As Date
    Private ChartSize As Size

    ''' <summary>
    ''' One handler serves both date editors, so a change to either one refreshes both dates and the
    ''' size together. Runs started later use these values.
    ''' </summary>
    Private Sub DateEdit1_DateTimeChanged(ByVal sender As Object, ByVal e As EventArgs) Handles DateEdit1.DateTimeChanged, DateEdit2.DateTimeChanged
        ChartFromDate = DateEdit1.DateTime
        ChartToDate = DateEdit2.DateTime
        ' The size is taken only here, so the chart follows PictureBox38's size as it was at the
        ' last date change.
        ChartSize = PictureBox38.Size
    End Sub

    ''' <summary>
    ''' Charts the month-wise sales between DateEdit1 and DateEdit2 through Excel, as
    ''' LedgerMonthlyBrkUp charts a ledger: 1 an area chart, 2 stacked columns, 3 a stacked area.
    ''' The chart's picture is handed back in e.Result, for PictureBox38.
    ''' </summary>
    Private Sub LoadExcelAreaChart(ByVal n As Byte, ByVal worker As BackgroundWorker, ByVal e As DoWorkEventArgs)
        ' Errors raised in this method never reach e.Error. A failing statement is passed over and
        ' the next one runs, so RunWorkerCompleted can still receive the image path.
        On Error Resume Next
        ' Each call starts its own hidden Excel instance with a fresh workbook, and the data goes
        ' onto that workbook's active sheet.
        Dim excelapp As New Microsoft.Office.Interop.Excel.ApplicationClass
        excelapp.Visible = False
        Dim objectWorkBook As Microsoft.Office.Interop.Excel.Workbook = excelapp.Workbooks.Add()
        Dim objectWorkSheet As Microsoft.Office.Interop.Excel.Worksheet = CType(objectWorkBook.ActiveSheet, Microsoft.Office.Interop.Excel.Worksheet)
        Dim Row As Integer = 0
        Dim con As New SqlConnection(ConfigurationManager.AppSettings("MyConnectionString"))
        con.Open()
        ' Bill amounts are summed per calendar month, oldest month first, and BETWEEN keeps both
        ' end dates. Example: bills of 100 and 50 in one January and 30 in the following February
        ' give two rows, January with 150 and February with 30.
        Dim cmd As New SqlCommand("SELECT YEAR(SalesDate) AS yr, MONTH(SalesDate) AS mn, SUM(BillAmount) AS amt FROM SalesBillMain WHERE CompID=@CompID AND SalesDate BETWEEN @FromDate AND @ToDate GROUP BY YEAR(SalesDate), MONTH(SalesDate) ORDER BY YEAR(SalesDate), MONTH(SalesDate)", con)
        ' MyCompanyID limits the chart to the company currently open.
        cmd.Parameters.AddWithValue("@CompID", MyCompanyID)
        cmd.Parameters.AddWithValue("@FromDate", ChartFromDate)
        cmd.Parameters.AddWithValue("@ToDate", ChartToDate)
        Dim dr As SqlDataReader = cmd.ExecuteReader(CommandBehavior.CloseConnection)
        If dr Is Nothing Then Exit Sub
        While dr.Read()
            Row += 1
            ' Each month fills one row of columns A and B, starting at row 1, so the sheet has no
            ' header row. Column A holds the abbreviated month name, a space and the year.
            objectWorkSheet.Cells(Row, 1) = MonthName(dr("mn"), True) & " " & dr("yr")
            ' Column B receives the total as text from FormatNumber, with two decimals in the
            ' current number format.
            objectWorkSheet.Cells(Row, 2) = FormatNumber(dr("amt"), 2)
        End While
        ' Closing the reader closes the connection (CloseConnection).
        dr.Close()
        ' If no month falls in the range, the method leaves before any chart is made and e.Result
        ' stays empty.
        If Row = 0 Then Exit Sub
        ' ChartObjects().Add takes left, top, width and height. The width and height are ChartSize
        ' scaled by 100/132, so a 660 by 330 picture box gives a 500 by 250 chart object.
        Dim objectChart As Microsoft.Office.Interop.Excel.ChartObject = objectWorkSheet.ChartObjects().Add(0, 0, ChartSize.Width / 132 * 100, ChartSize.Height / 132 * 100)
        Dim objectMSChart As Microsoft.Office.Interop.Excel.Chart = objectChart.Chart
        ' Any value other than 1 or 2 gives the stacked area, which is what ToolStripButton16's 3
        ' asks for.
        If n = 1 Then
            objectMSChart.ChartType = Microsoft.Office.Interop.Excel.XlChartType.xlArea
        ElseIf n = 2 Then
            objectMSChart.ChartType = Microsoft.Office.Interop.Excel.XlChartType.xlColumnStacked
        Else
            objectMSChart.ChartType = Microsoft.Office.Interop.Excel.XlChartType.xlAreaStacked
        End If
        ' The source is exactly the filled block, for example A1 to B12 after twelve months.
        objectMSChart.SetSourceData(source:=objectWorkSheet.Range("A1", "B" & Row))
        objectMSChart.HasLegend = False
        ' Turned off before Quit, so that Excel does not ask whether to save the new, unsaved
        ' workbook.
        excelapp.DisplayAlerts = False
        ' Every run writes the same file next to the program, replacing the previous chart.
        Dim Imagepath As String = My.Application.Info.DirectoryPath & "\MainChart.png"
        objectMSChart.Export(Imagepath)
        excelapp.Quit()
        ' Only the path crosses back to the UI thread. The picture itself is loaded there, when
        ' RunWorkerCompleted sets ImageLocation.
        e.Result = Imagepath
    End Sub

    ''' <summary>
    ''' Clicking the blinking Label4 opens BillPrintSetting without any rights check.
    ''' </summary>
    Private Sub Label4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label4.Click
        BillPrintSetting.Show()
    End Sub

    Private Sub DatewiseProfitReportToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DatewiseProfitReportToolStripMenuItem.Click
        If HaveRight(RptProfit.Name, "RView") = True Then
            RptProfit.Show()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "NO RIGHTS..!!")
        End If
    End Sub

    Private Sub AllLedgerPrintToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AllLedgerPrintToolStripMenuItem.Click
        If HaveRight(AllLedgerPrint.Name, "RView") = True Then
            AllLedgerPrint.Show()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "NO RIGHTS..!!")
        End If
    End Sub

    Private Sub ToolStripMenuItem21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem21.Click
        If HaveRight(ChqPrint.Name, "RView") = True Then
            ChqPrint.Show()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "NO RIGHTS..!!")
        End If
    End Sub

    Private Sub DailyUsageReportToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DailyUsageReportToolStripMenuItem.Click
        If HaveRight(RptUsage.Name, "RView") = True Then
            RptUsage.Show()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "NO RIGHTS..!!")
        End If
    End Sub

    Private Sub ToolStripMenuItem101_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem101.Click
        If HaveRight(RptPro.Name, "RView") = True Then
            RptPro.Show()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "NO RIGHTS..!!")
        End If
    End Sub

    Private Sub IssueReceiveListToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IssueReceiveListToolStripMenuItem.Click
        If HaveRight(SubProFullList.Name, "RView") = True Then
            SubProFullList.Show()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "NO RIGHTS..!!")
        End If
    End Sub

    Private Sub ToolStripMenuItem39_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem39.Click
        If HaveRight(PriceList.Name, "RView") = True Then
            PriceList.Show()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "NO RIGHTS..!!")
        End If
    End Sub

    Private Sub ItemOpeningChangeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ItemOpeningChangeToolStripMenuItem.Click
        If HaveRight(ItemOpChange.Name, "RView") = True Then
            ItemOpChange.Show()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "NO RIGHTS..!!")
        End If
    End Sub

    Private Sub ToolStripMenuItem42_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem42.Click
        If HaveRight(StockLedgerSingle.Name, "RView") = True Then
            StockLedgerSingle.Show()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "NO RIGHTS..!!")
        End If
    End Sub

    Private Sub LedgerMonthlyBreakUpToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LedgerMonthlyBreakUpToolStripMenuItem.Click
        If HaveRight(LedgerMonthlyBrkUp.Name, "RView") = True Then
            LedgerMonthlyBrkUp.Show()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "NO RIGHTS..!!")
        End If
    End Sub

    ''' <summary>
    ''' Holds the report that PendingBoxInfo showed last, so that it can be closed and disposed when
    ''' the next one replaces it.
    ''' </summary>
    Private PendingItemRpt As ReportDocument

    ''' <summary>
    ''' Opens the pending item report in RptForm's viewer, after pointing the report's table logons
    ''' at the configured server and database.
    ''' </summary>
    Private Sub PendingBoxInfoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PendingBoxInfoToolStripMenuItem.Click
        Dim con As TableLogOnInfo
        Dim tab As Table
        Dim header As String = ""
        Dim MyRpt As ReportDocument
        MyRpt = New ReportDocument
        ' A new ReportDocument is loaded on each click from the Reports folder under the program's
        ' startup path.
        MyRpt.FileName = Application.StartupPath & "\Reports\ReportPendingItemDesc.rpt"
        ' Every table in the report gets the server, database, user and password from
        ' CompSetModule, so the report reads the database the program is set to use.
        For Each tab In MyRpt.Database.Tables
            con = tab.LogOnInfo
            con.ConnectionInfo.ServerName = CompSetModule.GetServerName
            con.ConnectionInfo.DatabaseName = CompSetModule.GetDBPathName
            con.ConnectionInfo.Password = CompSetModule.SQLPassword
            con.ConnectionInfo.UserID = CompSetModule.SQLUserName
            tab.ApplyLogOnInfo(con)
        Next
        With RptForm
            .Text = "PENDING ITEM DETAILS..."
            .CrystalReportViewer1.ReportSource = MyRpt
            ' The previous report is released only after the viewer has been given the new one at
            ' the ReportSource line above.
            If PendingItemRpt IsNot Nothing Then
                PendingItemRpt.Close()
                PendingItemRpt.Dispose()
            End If
            PendingItemRpt = MyRpt
            header = "PENDING INWARD ITEM Details..."
            ' The report's Title parameter receives the heading text before the form is shown.
            MyRpt.SetParameterValue("Title", header)
            .Show()
        End With
    End Sub

    ''' <summary>
    ''' This menu item, LinkLabel7 and NavBarItem2 all open the same ChDate form.
    ''' </summary>
    Private Sub ToolStripMenuItem64_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem64.Click
        ChDate.Show()
    End Sub

    Private Sub LinkLabel7_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel7.LinkClicked
        ChDate.Show()
    End Sub

    Private Sub NavBarItem2_LinkClicked(ByVal sender As System.Object, ByVal e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles NavBarItem2.LinkClicked
        ChDate.Show()
    End Sub

    ''' <summary>
    ''' Opens a web page in the system's default browser through the shell.
    ''' </summary>
    Private Sub Label5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label5.Click
        System.Diagnostics.Process.Start("http://www.vendorhome.example/")
    End Sub

    ''' <summary>
    ''' Makes a full SQL Server backup of the connected database and copies the file into the backup
    ''' folder stored in genoptions. All of this runs on the UI thread.
    ''' </summary>
    Private Sub BackUpToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BackUpToolStripMenuItem.Click
        Dim constr As String
        Dim BackUpPath As String = GetBackUpPath()
        ' An empty path from GetBackUpPath also fails this check, so nothing is backed up until a
        ' folder is stored.
        If Not My.Computer.FileSystem.DirectoryExists(BackUpPath) Then
            DevExpress.XtraEditors.XtraMessageBox.Show("SELECTED BACK-UP DIRECTORY DOES NOT EXIST..!!", "WRONG PATH..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        constr = ConfigurationManager.AppSettings("MyConnectionString")
        Using objConnection As New SqlClient.SqlConnection(constr)
            objConnection.Open()

            ' The database name comes from the open connection and is bracketed with any ]
            ' doubled, so a name like a]b becomes [a]]b]. The file name is "easy", then the day,
            ' month and four-digit year as eight digits, then ".MDF.bak", which gives one file per
            ' day. INIT overwrites the backup sets in that file, so a second backup on the same
            ' day replaces the first.
            Dim cmd As New SqlClient.SqlCommand("BACKUP DATABASE [" & Replace(objConnection.Database, "]", "]]") & "] TO DISK = 'C:\Program Files\Microsoft SQL Server\MSSQL.1\MSSQL\Backup\easy" & Format(Today, "ddMMyyyy") & ".MDF.bak' WITH NOFORMAT, INIT,  NAME = 'E:\EVTALIX\EVTALIX\BIN\RELEASE\EVTALIX.MDF-Full Database Backup', SKIP, NOREWIND, NOUNLOAD,  STATS = 10", objConnection)
            ' This blocks the UI thread until the backup finishes. It is not bound by a command
            ' timeout, because CommandTimeout is set to 0.
            cmd.CommandTimeout = 0
            cmd.ExecuteNonQuery()
            objConnection.Close()
            ' The server writes the .bak under its own folder. CopyFile then reads that same path
            ' on the machine running this program and copies the file into BackUpPath, overwriting
            ' that day's earlier copy. The success message appears only when both steps finish
            ' without an exception.
            My.Computer.FileSystem.CopyFile("C:\Program Files\Microsoft SQL Server\MSSQL.1\MSSQL\Backup\easy" & Format(Today, "ddMMyyyy") & ".MDF.bak", BackUpPath & "\easy" & Format(Today, "ddMMyyyy") & ".MDF.bak", True)
            DevExpress.XtraEditors.XtraMessageBox.Show("SUCCESSFULLY DATABASE BACK-UP COMPLETED..!!", "SUCCESSFULLY..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Using
    End Sub
    ''' <summary>
    ''' Returns backuppath from the first genoptions row, or an empty string when the table has no
    ''' rows or the value is NULL.
    ''' </summary>
    Private Function GetBackUpPath() As String
        Dim result As String = ""
        Dim constr As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using objConnection As New SqlClient.SqlConnection(constr)
            objConnection.Open()
            Dim comm As New SqlClient.SqlCommand("SELECT backuppath FROM genoptions", objConnection)
            Dim dr As SqlClient.SqlDataReader = comm.ExecuteReader(CommandBehavior.CloseConnection)
            With dr
                If .HasRows Then
                    .Read()
                    If Not IsDBNull(dr("backuppath")) Then result = CStr(dr("backuppath"))
                End If
            End With
        End Using
        Return result
    End Function

    Private Sub CreateInventoryVoucherTypeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CreateInventoryVoucherTypeToolStripMenuItem.Click
        If HaveRight(VTypeItems.Name, "RView") = True Then
            VTypeItems.Show()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "NO RIGHTS..!!")
        End If
    End Sub

    Private Sub ToolStripMenuItem61_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem61.Click
        If HaveRight(CostCentreMast.Name, "RView") = True Then
            CostCentreMast.Show()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "NO RIGHTS..!!")
        End If
    End Sub

    Private Sub RawMaterialInwardToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RawMaterialInwardToolStripMenuItem.Click
        If HaveRight(JobInDC.Name, "RView") = True Then
            JobInDC.Show()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "NO RIGHTS..!!")
        End If
    End Sub

    Private Sub JobCardToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles JobCardToolStripMenuItem.Click
        If HaveRight(JobCard.Name, "RView") = True Then
            JobCard.Show()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "NO RIGHTS..!!")
        End If
    End Sub

    Private Sub ToolStripMenuItem112_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem112.Click
        If HaveRight(DailyUsage.Name, "RView") = True Then
            DailyUsage.Show()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "NO RIGHTS..!!")
        End If
    End Sub

    Private Sub ProductionEntryToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProductionEntryToolStripMenuItem.Click
        If HaveRight(DailyPro.Name, "RView") = True Then
            DailyPro.Show()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "NO RIGHTS..!!")
        End If
    End Sub

    ''' <summary>
    ''' Opens another page of the same site as Label5 in the default browser.
    ''' </summary>
    Private Sub ToolStripMenuItem38_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem38.Click
        System.Diagnostics.Process.Start("http://www.vendorhome.example/Download.html")
    End Sub

    Private Sub OutwardDCToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OutwardDCToolStripMenuItem.Click
        If HaveRight(JobOutDC.Name, "RView") = True Then
            JobOutDC.Show()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "NO RIGHTS..!!")
        End If
    End Sub

    Private Sub JobWorkBillToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles JobWorkBillToolStripMenuItem.Click
        If HaveRight(JobBill.Name, "RView") = True Then
            JobBill.Show()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "NO RIGHTS..!!")
        End If
    End Sub

    Private Sub ToolStripMenuItem113_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem113.Click
        ' Opens Login modally, so this handler waits until the login window closes.
        Login.ShowDialog()
    End Sub

    Private Sub GodownStockTransferToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GodownStockTransferToolStripMenuItem.Click
        If HaveRight(GodownTransfer.Name, "RView") = True Then
            GodownTransfer.Show()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "NO RIGHTS..!!")
        End If
    End Sub

    Private Sub ToolStripMenuItem118_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem118.Click
        If HaveRight(CalendarSchedule.Name, "RView") = True Then
            CalendarSchedule.Show()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "NO RIGHTS..!!")
        End If
    End Sub

    Private Sub ToolStripMenuItem117_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem117.Click
        If HaveRight(CalendarNew.Name, "RView") = True Then
            CalendarNew.Show()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "NO RIGHTS..!!")
        End If
    End Sub

    Private Sub GodownItemStockTrackingToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GodownItemStockTrackingToolStripMenuItem.Click
        If HaveRight(GodItemTracking.Name, "RView") = True Then
            GodItemTracking.Show()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "NO RIGHTS..!!")
        End If
    End Sub

    ''' <summary>
    ''' On each tick, points WebBrowser1 at a web page and passes a company name as a query value.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' On a machine with this name, the tick does nothing.
        If My.Computer.Name = "DEVSTATION" Then
            Exit Sub
        End If
        Dim Tname As String = ""
        Dim Tplace As String = ""
        ' In demo mode the panel is passed the company name and place from genoptions, joined by
        ' "-". Otherwise MyCompanyName is passed. Either way the value is escaped for the query
        ' string.
        If IsDemo Then
            Dim constr As String = ConfigurationManager.AppSettings("MyConnectionString")
            Using objConnection As New SqlClient.SqlConnection(constr)
                objConnection.Open()
                Dim comm As New SqlClient.SqlCommand("SELECT tempcompname, tempcompplace FROM genoptions", objConnection)
                Dim dr As SqlClient.SqlDataReader = comm.ExecuteReader(CommandBehavior.CloseConnection)
                With dr
                    ' Only the first genoptions row is read. With no rows, both parts stay empty
                    ' and the query value becomes just "-".
                    If .HasRows Then
                        .Read()
                        Tname = CStr(dr("tempcompname"))
                        Tplace = CStr(dr("tempcompplace"))
                    End If
                End With
            End Using
            ' The name and place are joined before escaping, so "ABC Co" and "North" are sent as
            ' ABC%20Co-North.
            Me.WebBrowser1.Navigate("http://www.vendorhome.example/softview.html?compname=" & Uri.EscapeDataString(Tname & "-" & Tplace))
            Exit Sub
        End If
        ' If() turns a Nothing company name into an empty string, because Uri.EscapeDataString
        ' throws on Nothing.
        Me.WebBrowser1.Navigate("http://www.vendorhome.example/softview.html?compname=" & Uri.EscapeDataString(If(MyCompanyName, "")))
    End Sub

    Private Sub ToolStripMenuItem25_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem25.Click
        If HaveRight(ItemPrice.Name, "RView") = True Then
            ItemPrice.Show()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "NO RIGHTS..!!")
        End If
    End Sub

    Private Sub ToolStripMenuItem26_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem26.Click
        If HaveRight(PurchaseBillCash.Name, "RView") = True Then
            ' Unlike the default instances shown elsewhere, a new PurchaseBillCash is built on
            ' each click, so several cash purchase bills can be open at once. The rights check
            ' still uses the form's Name.
            Dim temp As New PurchaseBillCash
            temp.Show()

        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "NO RIGHTS..!!")
        End If
    End Sub

    ''' <summary>
    ''' RptPurDC here and RptSalesDC below are checked separately, each under its own form name.
    ''' </summary>
    Private Sub DCReportsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DCReportsToolStripMenuItem.Click
        If HaveRight(RptPurDC.Name, "RView") = True Then
            RptPurDC.Show()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "NO RIGHTS..!!")
        End If
    End Sub

    Private Sub ToolStripMenuItem35_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem35.Click
        If HaveRight(RptSalesDC.Name, "RView") = True Then
            RptSalesDC.Show()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "NO RIGHTS..!!")
        End If
    End Sub

    ''' <summary>
    ''' CallRegister, CallAllot and CallReport each pass their own form name to HaveRight, so the
    ''' three call forms are checked independently.
    ''' </summary>
    Private Sub CallRegisterToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CallRegisterToolStripMenuItem.Click
        If HaveRight(CallRegister.Name, "RView") = True Then
            CallRegister.Show()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "NO RIGHTS..!!")
        End If
    End Sub

    Private Sub CallAllotmentToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CallAllotmentToolStripMenuItem.Click
        If HaveRight(CallAllot.Name, "RView") = True Then
            CallAllot.Show()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "NO RIGHTS..!!")
        End If
    End Sub

    Private Sub CallReportToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CallReportToolStripMenuItem.Click
        If HaveRight(CallReport.Name, "RView") = True Then
            CallReport.Show()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "NO RIGHTS..!!")
        End If
    End Sub

    Private Sub MaterialRentalToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MaterialRentalToolStripMenuItem.Click
        If HaveRight(Rental.Name, "RView") = True Then
            Rental.Show()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "NO RIGHTS..!!")
        End If
    End Sub

    Private Sub AnnualMaintenanceContractToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AnnualMaintenanceContractToolStripMenuItem.Click
        If HaveRight(ServiceContract.Name, "RView") = True Then
            ServiceContract.Show()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "NO RIGHTS..!!")
        End If
    End Sub

    ''' <summary>
    ''' SerContList is checked under its own name, separately from ServiceContract above.
    ''' </summary>
    Private Sub ToolStripMenuItem102_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem102.Click
        If HaveRight(SerContList.Name, "RView") = True Then
            SerContList.Show()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "NO RIGHTS..!!")
        End If
    End Sub
End Class
End Namespace
