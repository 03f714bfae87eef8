' Loads one month of attendance into three grids (days worked, holiday days from holimaster, and
' unexplained absences) and adds to the shared totals TotPresentDays, TotAttendDays and
' TotNonPayDays along the way. LoadAttendance only adds to those totals and never resets them, so
' they must be cleared before each call or they carry earlier values. DataLoad is True while the
' grids are being filled. Picking a date snaps it to the month's last day, and the print button
' opens the bank-slip Crystal report filtered to that month and the current company.
Imports System.Data.SqlClient
Imports System.Configuration
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Partial Public Class SalaryStmnt
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub LoadAttendance()
        DataLoad = True
        Dim constr As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using conn As New SqlConnection(constr)
            conn.Open()
            GroupControl3.Text = "Salary Statement Summery For " & DateEdit1.Text
            GroupControl2.Text = "Working Days Summery For " & DateEdit1.Text
            GroupControl4.Text = "Non-Working Days Summery For " & DateEdit1.Text
            Dim SlNo As Integer = 0
            DGVWorkDays.Rows.Clear()
            DGVNonWorkDays.Rows.Clear()
            DGVNonAttendace.Rows.Clear()

            Dim R As SqlDataReader
            Dim H As Integer
            Dim Cmd As SqlCommand
            Dim Sql As String
            Dim DayType As Decimal
            Dim PresentFlag As Boolean
            Dim x As Integer = 0
            Dim y As Integer = 0
            Dim z As Integer = 0
            Dim R1 As SqlDataReader
            Dim Cmd1 As SqlCommand
            Dim Sql1 As String
            ' Walks every calendar day of the chosen month, for example H = 1 to 29 for February
            ' 2024. Each date is rebuilt as a day/month/year string and parsed with CDate under
            ' the current culture.
            For H = 1 To Date.DaysInMonth(Year(DateEdit1.DateTime), Month(DateEdit1.DateTime))
                DayType = 0
                ' DISTINCT SlNo rows are counted, so each distinct attendance entry for the date
                ' is worth half a day.
                Sql = "SELECT DISTINCT SlNo, Date FROM Attendance WHERE date=@date ORDER BY SlNo"
                Cmd = New SqlCommand(Sql, conn)
                ' The date is sent as an MM/dd/yyyy string rather than a Date value, so the server
                ' converts it when comparing.
                Cmd.Parameters.AddWithValue("@date", Format(CDate(H & "/" & Month(DateEdit1.DateTime) & "/" & Year(DateEdit1.DateTime)), "MM/dd/yyyy"))
                R = Cmd.ExecuteReader()
                If R.HasRows Then
                    Do While R.Read
                        ' One row gives 0.5 (Half Day) and two rows give 1.0 (Full Day). Three
                        ' rows give 1.5, which matches neither branch below, so the row is added
                        ' with a blank fulldaycol and no totals change.
                        DayType = DayType + 0.5
                    Loop
                    R.Close()
                    With DGVWorkDays
                        .Rows.Add()
                        ' x, y and z track the index of the row just added to each grid. This
                        ' holds only because the grids were cleared at the start.
                        .Item("datecol1", x).Value = Format(CDate(H & "/" & Month(DateEdit1.DateTime) & "/" & Year(DateEdit1.DateTime)), CSDateFormat)
                        .Item("daycol1", x).Value = CDate(H & "/" & Month(DateEdit1.DateTime) & "/" & Year(DateEdit1.DateTime)).DayOfWeek()
                        If DayType = 0.5 Then
                            .Item("fulldaycol", x).Value = "Half Day"
                            TotPresentDays = TotPresentDays + 0.5
                            TotAttendDays = TotAttendDays + 0.5
                        ElseIf DayType = 1.0 Then
                            .Item("fulldaycol", x).Value = "Full Day"
                            TotAttendDays = TotAttendDays + 1
                            TotPresentDays = TotPresentDays + 1
                        End If
                        x = x + 1
                    End With
                Else
                    R.Close()
                    ' Reached only when a date has no attendance rows. The reader must be closed
                    ' first, because a connection allows one open reader unless multiple active
                    ' result sets are enabled.
                    Sql1 = "SELECT * FROM holimaster WHERE date=@date"
                    Cmd1 = New SqlCommand(Sql1, conn)
                    Cmd1.Parameters.AddWithValue("@date", Format(CDate(H & "/" & Month(DateEdit1.DateTime) & "/" & Year(DateEdit1.DateTime)), "MM/dd/yyyy"))
                    R1 = Cmd1.ExecuteReader()
                    If R1.HasRows Then
                        ' Only the first holimaster row for the date is used.
                        R1.Read()
                        With DGVNonWorkDays
                            .Rows.Add()
                            .Item("datecol", y).Value = Format(R1.Item("date"), CSDateFormat)
                            .Item("daycol", y).Value = CDate(R1.Item("date")).DayOfWeek()
                            .Item("holidaynamecol", y).Value = R1.Item("holiname")
                            ' Paid holidays count toward attended days and unpaid ones toward
                            ' non-pay days. "FullDay" adds 1, "First Half" or "Second Half" adds
                            ' 0.5, and any other holitype adds nothing.
                            If R1.Item("ispaid") = True Then
                                .Item("ispaidcol", y).Value = "Paid Holiday"
                                If R1.Item("holitype") = "FullDay" Then
                                    TotAttendDays = TotAttendDays + 1
                                ElseIf R1.Item("holitype") = "First Half" Or R1.Item("holitype") = "Second Half" Then
                                    TotAttendDays = TotAttendDays + 0.5
                                End If
                            ElseIf R1.Item("ispaid") = False Then
                                .Item("ispaidcol", y).Value = "Non Paid Holiday"
                                If R1.Item("holitype") = "FullDay" Then
                                    TotNonPayDays = TotNonPayDays + 1
                                ElseIf R1.Item("holitype") = "First Half" Or R1.Item("holitype") = "Second Half" Then
                                    TotNonPayDays = TotNonPayDays + 0.5
                                End If
                            End If
                            .Item("holitypecol", y).Value = R1.Item("holitype")
                            .Item("reasoncol", y).Value = R1.Item("reason")
                            y = y + 1
                        End With

                    Else
                        ' A Sunday with no attendance and no holiday record is skipped entirely.
                        ' Any other such day is listed as a non-attendance day and counts as one
                        ' full non-pay day.
                        If CDate(H & "/" & Month(DateEdit1.DateTime) & "/" & Year(DateEdit1.DateTime)).DayOfWeek = DayOfWeek.Sunday Then
                        Else
                            With DGVNonAttendace
                                .Rows.Add()
                                .Item("datecol2", z).Value = Format(CDate(H & "/" & Month(DateEdit1.DateTime) & "/" & Year(DateEdit1.DateTime)), CSDateFormat)
                                .Item("daycol2", z).Value = CDate(H & "/" & Month(DateEdit1.DateTime) & "/" & Year(DateEdit1.DateTime)).DayOfWeek()
                                TotNonPayDays = TotNonPayDays + 1
                                z = z + 1
                            End With
                        End If
                    End If
                    ' Closes the holiday reader in both of the branches above before the next
                    ' day's query runs on the same connection.
                    R1.Close()
                End If
            Next
            DataLoad = False
            ' Clearing CurrentCell leaves all three grids with no selected cell after loading.
            DGVNonAttendace.CurrentCell = Nothing
            DGVNonWorkDays.CurrentCell = Nothing
            DGVWorkDays.CurrentCell = Nothing
        End Using
    End Sub

    Private Sub DateEdit1_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DateEdit1.EditValueChanged
        ' Moves the date to the last day of its month, for example 10/3/2024 becomes 31/3/2024. If
        ' this assignment raises the event again, the month-end date maps to itself.
        DateEdit1.DateTime = CDate(Date.DaysInMonth(Year(DateEdit1.DateTime), Month(DateEdit1.DateTime)) & "/" & Month(DateEdit1.DateTime) & "/" & Year(DateEdit1.DateTime))
        FindMonthDays()
    End Sub

    Private Sub DGVSalaryStatement_RowPostPaint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs) Handles DGVSalaryStatement.RowPostPaint
        ' Draws a 1-based row number in the row header of DGVSalaryStatement, borrowing
        ' DGVWorkDays' font and header colour.
        Using myFont As New Font(DGVWorkDays.Font, FontStyle.Bold)
        Using strBrsh As New SolidBrush(DGVWorkDays.RowHeadersDefaultCellStyle.ForeColor)
            ' 1.ToString gives "1", and VB then adds it numerically to RowIndex, so row index 4
            ' draws "5". The number is placed 12 pixels in and 4 pixels below the row top.
            e.Graphics.DrawString(e.RowIndex + 1.ToString(Globalization.CultureInfo.CurrentUICulture), myFont, strBrsh, 12, e.RowBounds.Location.Y + 4)
        End Using
        End Using
    End Sub

    Private Sub SimpleButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton5.Click
        Dim i As Integer
        Dim CrTable As CrystalDecisions.CrystalReports.Engine.Table
        Dim CrTableLogOnInfo As CrystalDecisions.Shared.TableLogOnInfo

        ' Printing needs the "RPrint" right for this form's name; without it the handler stops
        ' here.
        If GeneralSetting.HaveRight(Me.Name, "RPrint") = False Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If

        Dim report As String
        report = ""
        Dim oRD As New ReportDocument

        oRD.FileName = Application.StartupPath & "\Reports\PrBankSlip.rpt"

        ' Every table in the report is pointed at the current server and database. Changes to
        ' LogOnInfo take effect only once ApplyLogOnInfo is called.
        For Each CrTable In oRD.Database.Tables
            CrTableLogOnInfo = CrTable.LogOnInfo
            CrTableLogOnInfo.ConnectionInfo.ServerName = GetServerName()
            CrTableLogOnInfo.ConnectionInfo.DatabaseName = GetDBPathName()
            ' The local .\SQLEXPRESS instance uses Windows integrated security with blank
            ' credentials. Any other server logs in with SQLUserName and SQLPassword.
            If CrTableLogOnInfo.ConnectionInfo.ServerName = ".\SQLEXPRESS" Then
                CrTableLogOnInfo.ConnectionInfo.Password = ""
                CrTableLogOnInfo.ConnectionInfo.UserID = ""
                CrTableLogOnInfo.ConnectionInfo.IntegratedSecurity = True
            Else
                CrTableLogOnInfo.ConnectionInfo.Password = SQLPassword
                CrTableLogOnInfo.ConnectionInfo.UserID = SQLUserName
                CrTableLogOnInfo.ConnectionInfo.IntegratedSecurity = False
            End If
            CrTable.ApplyLogOnInfo(CrTableLogOnInfo)
        Next

        With RptForm
            oRD.Refresh()
            .Text = "SALARY STATEMENT FOR THE MONTH OF " & DateEdit1.Text

            .CrystalReportViewer1.ReportSource = oRD
            ' Limits records to the chosen year, month and company. For example, 31/03/2024 gives
            ' YEAR = 2024, MONTH = 3 and compid = MyCompanyID.
            .CrystalReportViewer1.SelectionFormula = " YEAR({salstatement1.date}) =" & Year(DateEdit1.DateTime) & " and MONTH({salstatement1.date}) =" & Month(DateEdit1.DateTime) & " and {salstatement1.compid} =" & MyCompanyID
            .Show()
        End With
    End Sub

    Private Sub DGVSalaryStatement_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVSalaryStatement.CellContentClick

    End Sub

    Private Sub TextEdit5_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtAll2.EditValueChanged

    End Sub

    Private Sub TxtDebit_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtDebit.EditValueChanged

    End Sub

    Private Sub TxtDed4_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtDed4.EditValueChanged

    End Sub

    Private Sub ToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem3.Click
        ' Runs whatever Click handlers ToolStripButton4 has, so this menu item and that button
        ' behave the same.
        ToolStripButton4.PerformClick()
    End Sub
End Class
