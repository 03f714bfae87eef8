' Loads the current company's salary statement for the month picked in DateEdit1 into the grid,
' and lets the user delete it, print it through a report, or export the grid to Excel. Every step
' reads the connection string from the app settings and filters on the month and year of
' DateEdit1.DateTime plus MyCompanyID, so the grid, the delete, the report selection and the
' export all cover the same month. LoadExData fills the grid and then enables PopupContainerEdit1
' and the export button. The delete handler runs its statements in one transaction and then raises
' ToolStripButton1's click. Delete, print and export each first check a right through
' GeneralSetting.HaveRight and stop with a message when it is missing.
Imports System.Data.SqlClient
Imports System.Configuration

Partial Public Class SalaryStmnt
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub LoadExData()
        ' The grid is cleared before reading, so a reload replaces the earlier month instead of
        ' appending to it; DataLoad stays True for the whole fill.
        DGVSalaryStatement.Rows.Clear()
        Dim ConnectionString As String
        ' Count is the grid row index of the record being copied; because the grid starts empty,
        ' the nth record lands in row n-1, so the third record is written to row 2.
        Dim Count As Integer = 0
        DataLoad = True
        ConnectionString = ConfigurationManager.AppSettings("MyConnectionString")
        Using my_connection As New SqlConnection(ConnectionString)
            my_connection.Open()
            Dim my_reader As SqlDataReader
            Dim my_command As SqlCommand
            ' Only the month and year of @StmtDate are compared, so any day picked in the editor
            ' selects every statement row of the current company for that month. Rows come back in
            ' payid order.
            Dim QueryRet As String = "SELECT salstatement1.*, empmaster.empcode FROM salstatement1 INNER JOIN empmaster ON salstatement1.empid=empmaster.empid WHERE (MONTH(salstatement1.Date) = MONTH(@StmtDate)) and (YEAR(salstatement1.Date) = YEAR(@StmtDate)) and salstatement1.compid=@CompID ORDER BY salstatement1.payid"
            my_command = New SqlCommand(QueryRet, my_connection)
            my_command.Parameters.AddWithValue("@StmtDate", DateEdit1.DateTime)
            my_command.Parameters.AddWithValue("@CompID", MyCompanyID)
            ' CloseConnection closes the connection when the reader closes, and the Using block
            ' disposes it in any case.
            my_reader = my_command.ExecuteReader(CommandBehavior.CloseConnection)
            If my_reader.HasRows Then
                Do While my_reader.Read()
                    With DGVSalaryStatement
                        .Rows.Add()
                        .Item("empnamecol", Count).Value = my_reader.Item("empname")
                        .Item("empcodecol", Count).Value = my_reader.Item("empcode")
                        .Item("empidcol", Count).Value = my_reader.Item("empid")
                        .Item("compidcol", Count).Value = my_reader.Item("compid")
                        .Item("designcol", Count).Value = my_reader.Item("designation")
                        ' Day counts are shown with one decimal and the cell is left blank when
                        ' the value is zero or less, so 25.5 shows as "25.5" and 0 leaves the cell
                        ' empty.
                        If my_reader.Item("presentdays") > 0 Then .Item("presentdayscol", Count).Value = FormatNumber(my_reader.Item("presentdays"), 1)

                        If my_reader.Item("weekoffs") > 0 Then .Item("weekoffcol", Count).Value = FormatNumber(my_reader.Item("weekoffs"), 1)
                        ' Leave fields test for <> 0 rather than > 0, so a negative value such as
                        ' -2 is still shown.
                        If my_reader.Item("lvereserve") <> 0 Then .Item("lverescol", Count).Value = FormatNumber(my_reader.Item("lvereserve"), 1)
                        If my_reader.Item("lvedays") <> 0 Then .Item("lvedayscol", Count).Value = FormatNumber(my_reader.Item("lvedays"), 1)
                        If my_reader.Item("lop") > 0 Then .Item("lopcol", Count).Value = FormatNumber(my_reader.Item("lop"), 1)
                        If my_reader.Item("salarydays") > 0 Then .Item("salarydayscol", Count).Value = FormatNumber(my_reader.Item("salarydays"), 1)

                        ' Money fields are rounded to whole numbers by the "0" format, so 1234.6
                        ' shows as "1235", and a zero amount leaves the cell blank.
                        If my_reader.Item("basic") <> 0 Then .Item("basiccol", Count).Value = Format(my_reader.Item("basic"), "0")
                        If my_reader.Item("da") <> 0 Then .Item("dacol", Count).Value = Format(my_reader.Item("da"), "0")
                        If my_reader.Item("hra") <> 0 Then .Item("hracol", Count).Value = Format(my_reader.Item("hra"), "0")
                        If my_reader.Item("totsalary") <> 0 Then .Item("totsalarycol", Count).Value = Format(my_reader.Item("totsalary"), "0")
                        If my_reader.Item("lss") <> 0 Then .Item("lsscol", Count).Value = Format(my_reader.Item("lss"), "0")
                        If my_reader.Item("grosssalary") <> 0 Then .Item("grosssalarycol", Count).Value = Format(my_reader.Item("grosssalary"), "0")
                        If my_reader.Item("lessdebit") <> 0 Then .Item("lessdebitcol", Count).Value = Format(my_reader.Item("lessdebit"), "0")
                        If my_reader.Item("lessdeposit") <> 0 Then .Item("lessdepositcol", Count).Value = Format(my_reader.Item("lessdeposit"), "0")
                        If my_reader.Item("epf") <> 0 Then .Item("epfcol", Count).Value = Format(my_reader.Item("epf"), "0")
                        If my_reader.Item("esi") <> 0 Then .Item("esicol", Count).Value = Format(my_reader.Item("esi"), "0")
                        If my_reader.Item("otherded") <> 0 Then .Item("otherdedcol", Count).Value = Format(my_reader.Item("otherded"), "0")

                        If my_reader.Item("netsalary") <> 0 Then .Item("nettcol", Count).Value = Format(my_reader.Item("netsalary"), "0")
                        ' The reserve-cleared flag is copied without a zero test, so every row
                        ' gets a value.
                        .Item("isclearreservecol", Count).Value = my_reader.Item("reservecleared")
                        Count += 1
                    End With
                Loop
            End If

            ' The popup editor and export button are enabled after every load, even when the month
            ' has no rows.
            PopupContainerEdit1.Enabled = True
            ToolStripButton4.Enabled = True
            DataLoad = False
        End Using
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        ' Any runtime error jumps to the Err label, which rolls back the transaction if one was
        ' started.
        On Error GoTo Err

        If GeneralSetting.HaveRight(Name, "RDelete") = False Then
            MsgBox("You Have No Rights for this Command..!!", vbInformation, "NO RIGHTS..!!")
            Exit Sub
        End If


        Dim ConnectionString As String = ConfigurationManager.AppSettings("MyConnectionString")
        Dim my_connection As SqlConnection
        my_connection = New SqlConnection(ConnectionString)
        my_connection.Open()
        Dim SQLT As SqlTransaction
        Dim commd As New SqlCommand
        commd.Connection = my_connection
        SQLT = my_connection.BeginTransaction
        With commd
            .Transaction = SQLT
        End With


        ' The check uses the grid's row count, not the database. With an empty grid the
        ' transaction is begun and committed with no statements run and no message shown.
        If DGVSalaryStatement.RowCount > 0 Then
            ' The two parameters are shared by all four statements on this command, which touch only
            ' the current company's rows of the month.
            commd.Parameters.AddWithValue("@StmtDate", DateEdit1.DateTime)
            commd.Parameters.AddWithValue("@CompID", MyCompanyID)

            ' Debit and attendance rows of the month first lose their pay markers, so they no
            ' longer show as paid. Then the payslip and statement rows are deleted. All four
            ' statements share the transaction, so they either all apply or are all rolled back.
            commd.CommandText = "UPDATE empdebit SET payid='0' WHERE (MONTH(empdebit.Date) = MONTH(@StmtDate)) and (YEAR(empdebit.Date) = YEAR(@StmtDate)) and empdebit.compid=@CompID"
            commd.ExecuteNonQuery()

            commd.CommandText = "UPDATE attendance SET ispaid='False', paidid='0' WHERE (MONTH(attendance.Date) = MONTH(@StmtDate)) and (YEAR(attendance.Date) = YEAR(@StmtDate)) and attendance.compid=@CompID"
            commd.ExecuteNonQuery()

            commd.CommandText = "DELETE FROM payslip WHERE (MONTH(payslip.Date) = MONTH(@StmtDate)) and (YEAR(payslip.Date) = YEAR(@StmtDate)) and payslip.compid=@CompID"
            commd.ExecuteNonQuery()


            commd.CommandText = "DELETE FROM salstatement1 WHERE (MONTH(salstatement1.Date) = MONTH(@StmtDate)) and (YEAR(salstatement1.Date) = YEAR(@StmtDate)) and salstatement1.compid=@CompID"
            commd.ExecuteNonQuery()
        End If

        SQLT.Commit()
        ' The message names the month by DateEdit1's display text.
        If DGVSalaryStatement.RowCount > 0 Then msg("SALARY STATEMENT FOR " & Me.DateEdit1.Text & " DELETED SUCCESFULLY..!!", "DELETED..!!")
        SQLT.Dispose()
        ' SQLT is set to Nothing once committed and disposed, so an error in the closing steps
        ' after that point skips the rollback.
        SQLT = Nothing
        commd.Dispose()
        my_connection.Close()
        my_connection.Dispose()
        ' PerformClick raises ToolStripButton1's Click handler after the connection is closed.
        ToolStripButton1.PerformClick()
        Exit Sub
Err:
        If SQLT IsNot Nothing Then SQLT.Rollback()
        MsgBox(Err.Number & " - " & Err.Description)
        If commd IsNot Nothing Then commd.Dispose()
        If my_connection IsNot Nothing Then my_connection.Dispose()
    End Sub

    ''' <summary>
    ''' Sums the Days column of the employee's attendance rows in the statement month, filtering
    ''' only by employee and month. For rows of 1, 1 and 0.5 it returns 2.5.
    ''' </summary>
    Private Function GetTotalPresentDays(ByVal EmpID As Integer) As Decimal
        Dim ConnectionString As String = ConfigurationManager.AppSettings("MyConnectionString")
        GetTotalPresentDays = 0
        Using my_connection As New SqlConnection(ConnectionString)
            my_connection.Open()
            Dim my_reader As SqlDataReader
            Dim MyQuery As String = "Select SUM(Days) AS PrDays FROM Attendance INNER JOIN EmpMaster ON Attendance.EmpID = EmpMaster.EmpID WHERE attendance.empid=@EmpID and (YEAR(Attendance.Date) = YEAR(@StmtDate)) and (MONTH(Attendance.Date) = MONTH(@StmtDate))"
            Dim my_command As New SqlCommand(MyQuery, my_connection)
            my_command.Parameters.AddWithValue("@EmpID", EmpID)
            my_command.Parameters.AddWithValue("@StmtDate", DateEdit1.DateTime)
            my_reader = my_command.ExecuteReader(CommandBehavior.CloseConnection)
            ' SUM over no matching rows still returns one row holding NULL, so the IsDBNull test
            ' is what keeps the result at 0 in that case.
            If my_reader.HasRows Then
                my_reader.Read()
                ' The alias is read as "prdays"; SqlDataReader falls back to a case-insensitive
                ' match for "PrDays".
                If Not IsDBNull(my_reader.Item("prdays")) Then GetTotalPresentDays = my_reader.Item("prdays")
            End If
        End Using
    End Function

    Private Sub SimpleButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton4.Click
        If GeneralSetting.HaveRight(Name, "RPrint") = False Then
            MsgBox("You Have No Rights for this Command..!!", vbInformation, "NO RIGHTS..!!")
            Exit Sub
        End If


        Dim Mysel As String = ""


        Dim tb As CrystalDecisions.CrystalReports.Engine.Table
        Dim li As CrystalDecisions.Shared.TableLogOnInfo
        Dim RPT As New CrystalDecisions.CrystalReports.Engine.ReportDocument
        ' The report file is loaded from the Reports folder under the application's startup path.
        RPT.FileName = Application.StartupPath & "\" & "Reports\ReportSalState.rpt"
        ' Every table in the report is pointed at the server and database returned by
        ' GetServerName and GetDBPathName before the report is shown.
        For Each tb In RPT.Database.Tables
            li = tb.LogOnInfo
            li.ConnectionInfo.ServerName = GetServerName()
            li.ConnectionInfo.DatabaseName = GetDBPathName()
            ' A server name of ".\SQLEXPRESS" uses Windows authentication with blank credentials;
            ' any other server logs on with SQLUserName and SQLPassword.
            If li.ConnectionInfo.ServerName = ".\SQLEXPRESS" Then
                li.ConnectionInfo.Password = ""
                li.ConnectionInfo.UserID = ""
                li.ConnectionInfo.IntegratedSecurity = True

            Else
                li.ConnectionInfo.Password = SQLPassword
                li.ConnectionInfo.UserID = SQLUserName
                li.ConnectionInfo.IntegratedSecurity = False
            End If
            tb.ApplyLogOnInfo(li)
        Next

        With RptForm
            RPT.Refresh()
            .Text = "SALARY STATEMENT FOR THE MONTH OF " & Me.DateEdit1.Text
            .CrystalReportViewer1.ReportSource = RPT
            ' The record selection formula is built by concatenation. Month 3 with company 7 gives
            ' "... and MONTH({salstatement1.date}) =3 and {salstatement1.compid} =7", matching the
            ' filter used when loading the grid.
            .CrystalReportViewer1.SelectionFormula = " YEAR({salstatement1.date}) =" & Year(DateEdit1.DateTime) & " and MONTH({salstatement1.date}) =" & Month(DateEdit1.DateTime) & " and {salstatement1.compid} =" & MyCompanyID

            .Show()
        End With
    End Sub

    Private Sub ToolStripButton4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        If GeneralSetting.HaveRight(Name, "RExcel") = False Then
            MsgBox("You Have No Rights for this Command..!!", vbInformation, "NO RIGHTS..!!")
            Exit Sub
        End If


        ExportExcel()
    End Sub
    ''' <summary>
    ''' Copies the statement grid with its headers to a new Excel sheet, under the company name and
    ''' the month, as the other lists export theirs.
    ''' </summary>
    Private Sub ExportExcel()
        ' Excel is started late-bound through CreateObject and then cast to the interop type, and
        ' it is made visible before the sheet is filled.
        Dim xlapp As Microsoft.Office.Interop.Excel.Application = CType(CreateObject("Excel.Application"), Microsoft.Office.Interop.Excel.Application)
        xlapp.Visible = True
        Dim xlwb As Microsoft.Office.Interop.Excel.Workbook = xlapp.Workbooks.Add
        Dim xlSheet As Microsoft.Office.Interop.Excel.Worksheet = xlwb.ActiveSheet
        ' Rows 1 and 2 hold the titles and row 3 stays empty. Headers go in row 4 and grid row i
        ' goes to sheet row i+5, because Excel cells are 1-based, so grid cell (row 0, column 0)
        ' lands in cell (5,1).
        xlSheet.Cells(1, 1).value = MyCompanyName
        ' "MMMM yyyy" writes the full month name and the four-digit year.
        xlSheet.Cells(2, 1).value = "SALARY STATEMENT FOR " & Format(DateEdit1.DateTime, "MMMM yyyy")
        With DGVSalaryStatement
            For j As Integer = 0 To .ColumnCount - 1
                xlSheet.Cells(4, j + 1).value = .Columns(j).HeaderText
            Next
            For i As Integer = 0 To .RowCount - 1
                For j As Integer = 0 To .ColumnCount - 1
                    ' The grid indexer takes the column first, then the row; cells left blank
                    ' during loading arrive empty in the sheet.
                    xlSheet.Cells(i + 5, j + 1).value = .Item(j, i).Value
                Next
            Next
        End With
        ' UserControl = True leaves Excel running under the user's control after the method ends.
        xlapp.UserControl = True
    End Sub
End Class
