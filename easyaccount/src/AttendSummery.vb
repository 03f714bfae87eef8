' Builds a one-month attendance summary on a form and shows it in four grids. Loading sets the
' allowed date range and fills the designation list. The summary button first sorts every day of
' the chosen month into worked days, holidays, or days with no attendance, and keeps running day
' totals. It then writes one row per employee, reusing those month-wide totals in every row. All
' queries run on short-lived connections opened from the "MyConnectionString" app setting. The
' refresh button rebuilds the whole form and repeats the load setup.
Imports System.Data.SqlClient
Imports System.Configuration
Imports System.ComponentModel
Imports DevExpress.XtraEditors

''' <summary>
''' Shares one set of month totals across every employee row, so the day walk in SimpleButton3_Click
''' must finish before any employee row is filled.
''' </summary>
Public Class AttendSummery

    ''' <summary>
    ''' Disposing here releases the form's grids and controls as soon as it closes, and FlushMemory
    ''' then runs on the same path as the other exit handlers.
    ''' </summary>
    Private Sub AttendSummery_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
        FlushMemory()
    End Sub

    ''' <summary>
    ''' Tab is turned into Keys.None before the base class sees it, so Tab never moves focus on this
    ''' form. Escape disposes the form in the same way as the exit buttons.
    ''' </summary>
    Protected Overrides Function ProcessDialogKey(ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If keyData = Keys.Tab Then
            keyData = Keys.None
        ElseIf keyData = Keys.Escape Then
            Me.Dispose()
            FlushMemory()
        End If
        Return MyBase.ProcessDialogKey(keyData)
    End Function

    ''' <summary>
    ''' The DateEdit can only pick dates between CSFromDate and CSToDate and starts at CSLastDate.
    ''' Designations are loaded so ComboBoxEdit2 has a choice when the designation filter is used.
    ''' </summary>
    Private Sub AttendSummery_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        DateEdit1.Properties.MaxValue = CSToDate
        DateEdit1.Properties.MinValue = CSFromDate
        DateEdit1.DateTime = CSLastDate

        LoadDesignations()
    End Sub

    ''' <summary>
    ''' Makes two passes. The first pass goes day by day through the month and fills the
    ''' worked-days, holiday and no-attendance grids while it sums the day counts. The second pass
    ''' goes employee by employee and fills DGVDayAttendance from those sums plus per-employee
    ''' queries.
    ''' </summary>
    Private Sub SimpleButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton3.Click
        GroupControl3.Text = "Attendance Summery For " & DateEdit1.Text
        GroupControl2.Text = "Working Days Summery For " & DateEdit1.Text
        GroupControl4.Text = "Non-Working Days Summery For " & DateEdit1.Text

        ' LvsAllowed is reset to 0 after each employee. All other totals belong to the month and
        ' are shared by every employee row.
        Dim LvsAllowed, TotalLeaves, TotalPresent, TotalAbsent, SundayPresent As Decimal
        Dim HolidayPaid, HolidayNonPaid, TotalSalDays As Decimal
        ' WorkingDays counts only days that have attendance. TotPresentHoliday also adds paid
        ' holidays and Sundays that have neither attendance nor a holiday entry.
        Dim WorkingDays, WorkingHldays, NonWorkingDays As Decimal  '17/08/2009
        Dim TotPresentHoliday, TotPresentSunday As Decimal  '17/08/2009
        Dim StrConnection As String = ConfigurationManager.AppSettings("MyConnectionString")
        ProgressBarControl1.Properties.Step = 1
        ProgressBarControl1.Properties.PercentView = True
        ProgressBarControl1.Visible = True
        ' Runs on its own connection before the main one opens, so the bar's Maximum is in place
        ' before the first PerformStep.
        FindProgressBarMax()
        Dim Inc1 As Integer = 0
        LvsAllowed = 0 : TotalLeaves = 0 : HolidayPaid = 0
        HolidayNonPaid = 0 : TotalSalDays = 0 : SundayPresent = 0
        TotalPresent = 0 : TotalAbsent = 0
        TotalSalDays = 0 : WorkingDays = 0 : WorkingHldays = 0
        NonWorkingDays = 0 : TotPresentHoliday = 0  '17-08-09
        TotPresentSunday = 0 '17-08-09

        Dim cmd As SqlCommand
        Dim dr As SqlDataReader
        Dim StrSql As String

        ' The button stays disabled until the Finally block, so a second click can't start another
        ' run while DoEvents is pumping messages.
        SimpleButton3.Enabled = False
        Try
        Using cn As New SqlConnection(StrConnection)
            cn.Open()
            Dim Inc2, Inc3, Inc4 As Integer
            Dim Inc As Integer = 0 'super
            ' Clearing the grids resets them for a new run. Row indexes Inc, Inc3 and Inc4 start
            ' at 0, so each one matches the row just added.
            DGVWorkDays.Rows.Clear()
            DGVNonWorkDays.Rows.Clear()
            DGVNonAttendace.Rows.Clear()

            ' One pass per calendar day, for example 1 to 28 in February 2023 or 1 to 29 in
            ' February 2024.
            For Inc2 = 1 To DateTime.DaysInMonth(Year(DateEdit1.DateTime), Month(DateEdit1.DateTime))
                Dim CurrentDatePresent As Decimal = 0
                Dim CurrentDate As New Date(Year(DateEdit1.DateTime), Month(DateEdit1.DateTime), Inc2)
                ' The date is built from its year, month and day parts. The value is
                ' then sent to SQL Server as MM/dd/yyyy.
                StrSql = "SELECT DISTINCT SlNo, Date FROM Attendance WHERE date='" & _
                    Format(CurrentDate, "MM/dd/yyyy") & "' ORDER BY SlNo"
                cmd = New SqlCommand(StrSql, cn)
                dr = cmd.ExecuteReader(CommandBehavior.CloseConnection)
                ' A day with any attendance row counts as worked. Only days with none are checked
                ' against holimaster, then against Sunday.
                If dr.HasRows Then
                    While dr.Read
                        ' Each distinct SlNo row found for the date adds half a day. One row gives
                        ' 0.5 and two rows give 1.0.
                        CurrentDatePresent += 0.5 'for Half-Day 20/10/2010
                    End While
                    With DGVWorkDays
                        .Rows.Add()
                        .Item("datecol1", Inc).Value = Format(CurrentDate, CSDateFormat)
                        .Item("daycol1", Inc).Value = CurrentDate.DayOfWeek
                        ' Only totals of exactly 0.5 or 1 are labelled and counted. A day with
                        ' three or more distinct rows still gets a grid row, but it has no label
                        ' and adds nothing to WorkingDays or TotPresentHoliday.
                        If CurrentDatePresent = 0.5 Then
                            .Item("fulldaycol", Inc).Value = "Half Day"
                            TotPresentHoliday += 0.5
                            WorkingDays += 0.5
                        ElseIf CurrentDatePresent = 1 Then
                            .Item("fulldaycol", Inc).Value = "Full Day"
                            TotPresentHoliday += 1
                            WorkingDays += 1
                        End If
                        ' Inc advances once per worked day, so the worked-days grid has one row
                        ' per attended date.
                        Inc += 1
                    End With
                Else 'Check for Holidays.
                    ' Reached only when no attendance exists for the date. Only the first
                    ' holimaster row for that date is used.
                    StrSql = "SELECT * FROM holimaster WHERE date='" & _
                      Format(CurrentDate, "MM/dd/yyyy") & "'"
                    cmd = New SqlCommand(StrSql, cn)
                    dr = cmd.ExecuteReader(CommandBehavior.CloseConnection)
                    If dr.HasRows Then
                        dr.Read()
                        With DGVNonWorkDays
                            .Rows.Add()
                            .Item("datecol", Inc3).Value = Format(dr("date"), CSDateFormat)
                            .Item("daycol", Inc3).Value = CDate(dr("date")).DayOfWeek
                            .Item("holidaynamecol", Inc3).Value = dr("holiname")
                            ' A paid holiday counts toward TotPresentHoliday and HolidayPaid. An
                            ' unpaid holiday counts only toward HolidayNonPaid.
                            If dr("ispaid") = True Then
                                .Item("ispaidcol", Inc3).Value = "Paid Holiday"
                                TotPresentHoliday += 1  '17/08/2009
                                HolidayPaid += 1
                            ElseIf dr("ispaid") = False Then
                                .Item("ispaidcol", Inc3).Value = "Non Paid Holiday"
                                HolidayNonPaid += 1
                            End If
                            .Item("holitypecol", Inc3).Value = dr("holitype")
                            .Item("reasoncol", Inc3).Value = dr("reason")
                        End With
                        Inc3 += 1
                    Else
                        ' A non-Sunday day with no attendance and no holiday is listed as a
                        ' non-attendance day. A Sunday like that is not listed but is counted in
                        ' the Sunday totals.
                        If CurrentDate.DayOfWeek _
                            <> DayOfWeek.Sunday Then
                            With DGVNonAttendace
                                .Rows.Add()
                                .Item("datecol2", Inc4).Value = Format(CurrentDate, CSDateFormat)
                                .Item("daycol2", Inc4).Value = CurrentDate.DayOfWeek
                                NonWorkingDays += 1
                                Inc4 += 1
                            End With
                        Else  '17/08/2009
                            ' For example, a month with four such Sundays gives TotPresentSunday =
                            ' 4, and TotPresentHoliday also goes up by 4.
                            TotPresentHoliday += 1 '17/08/2009
                            TotPresentSunday += 1
                        End If
                    End If
                End If
                ' The bar steps once per day here and once per employee further down. DoEvents
                ' repaints the form during the long run.
                ProgressBarControl1.PerformStep()
                ProgressBarControl1.Update()
                My.Application.DoEvents()

            Next

            DGVDayAttendance.Rows.Clear()
            Dim StrSql2 As String = ""
            ' Index 0 picks all active employees with attendance in the month. Index 1 also
            ' filters on the designation in ComboBoxEdit2, passed as the @designation parameter.
            ' GROUP BY EmpID gives each employee once.
            If RadioGroup1.SelectedIndex = 0 Then
                StrSql2 = "Select EmpMaster.EmpID FROM Attendance " & _
                  "INNER JOIN EmpMaster ON Attendance.EmpID = EmpMaster.EmpID " & _
                  "WHERE empmaster.active='True' and (MONTH(Attendance.Date) = MONTH('" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & _
                  "')) and (YEAR(Attendance.Date) = YEAR('" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & _
                  "')) GROUP BY EmpMaster.EmpID"
            ElseIf RadioGroup1.SelectedIndex = 1 Then
                StrSql2 = "Select EmpMaster.EmpID FROM Attendance " & _
                  "INNER JOIN EmpMaster ON Attendance.EmpID = EmpMaster.EmpID " & _
                  "WHERE empmaster.active='True' and empmaster.designation=@designation" & _
                  " and (MONTH(Attendance.Date) = MONTH('" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & _
                  "')) and (YEAR(Attendance.Date) = YEAR('" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & _
                  "')) GROUP BY EmpMaster.EmpID"
            End If
            Dim cmd2 As New SqlCommand(StrSql2, cn)
            If RadioGroup1.SelectedIndex = 1 Then
                cmd2.Parameters.AddWithValue("@designation", ComboBoxEdit2.Text)
            End If
            Dim dr2 As SqlDataReader = cmd2.ExecuteReader(CommandBehavior.CloseConnection)
            ' Each employee read here gets one grid row, indexed by Inc1. The same Inc1 is used
            ' for every column of that row.
            If dr2.HasRows Then
                With DGVDayAttendance
                    While dr2.Read

                        ' Reads the employee's master data. Allowleave decides whether the
                        ' leave-allowed column is filled further down.
                        Dim str2 As String = "SELECT empcode, slno, compname, empname, designation, allowleave FROM empmaster WHERE empid=" & _
                        dr2.Item("empid")
                        Dim cmd1 As New SqlCommand(str2, cn)
                        Dim dr1 As SqlDataReader = cmd1.ExecuteReader(CommandBehavior.CloseConnection)
                        If dr1.HasRows Then
                            dr1.Read()
                            .Rows.Add()
                            .Item("compcol", Inc1).Value = dr1("compname")
                            .Item("empnamecol", Inc1).Value = dr1("empname")
                            .Item("slnocol", Inc1).Value = dr1("slno")
                            .Item("designcol", Inc1).Value = dr1("designation")
                            .Item("empcodecol", Inc1).Value = dr1("empcode")

                            ' The same Sunday count, worked days and holiday totals from the day
                            ' walk are written into every employee's row.
                            .Item("paidsundaycol", Inc1).Value = Format(TotPresentSunday, "0.0")
                            ' LvsAllowed only becomes non-zero when allowleave is positive. That
                            ' value decides whether alcol is set.
                            If dr1.Item("allowleave") > 0 Then
                                LvsAllowed = dr1.Item("allowleave")
                            End If
                            ' Zero totals leave their cells empty. The total below then reads an
                            ' empty cell as 0 through CDec.
                            If TotPresentHoliday > 0 Then .Item("wdcol", Inc1).Value = Format(TotPresentHoliday, "0.0")
                            If HolidayPaid > 0 Then .Item("whcol", Inc1).Value = Format(HolidayPaid, "0.0")
                            If HolidayNonPaid > 0 Then .Item("hocol", Inc1).Value = Format(HolidayNonPaid, "0.0")
                        End If

                        ' Present days are the sum of the Days column over the employee's
                        ' attendance rows for the selected month and year.
                        Dim str As String = "Select SUM(Days) AS PrDays FROM Attendance " & _
                           "INNER JOIN EmpMaster ON Attendance.EmpID = EmpMaster.EmpID " & _
                          "WHERE attendance.empid=" & dr2.Item("empid") & " and (YEAR(Attendance.Date) = YEAR('" & _
                          Format(DateEdit1.DateTime, "MM/dd/yyyy") & "')) and (MONTH(Attendance.Date) = MONTH('" & _
                          Format(DateEdit1.DateTime, "MM/dd/yyyy") & "'))"

                        Dim cmd11 As New SqlCommand(str, cn)
                        Dim dr11 As SqlDataReader = cmd11.ExecuteReader(CommandBehavior.CloseConnection)
                        If dr11.HasRows Then
                            dr11.Read()
                            ' SUM returns NULL when no row matches, so pdcol is left empty in that
                            ' case.
                            If Not IsDBNull(dr11.Item("prdays")) Then
                                .Item("pdcol", Inc1).Value = Format(dr11.Item("prdays"), "0.0")
                            End If
                        End If
                        ' When LvsAllowed is 0, alcol stays empty and adds nothing to the total.
                        If LvsAllowed > 0 Then
                            ' An employee counted as new gets leave by attendance. If present days
                            ' equal WorkingDays, they get 2.0. If present days are above 15, they
                            ' get 1.0. Otherwise they get 0.0. For example, 18 present days out of
                            ' 24 working days gives 1.0.
                            If IsNewEmployee(dr2.Item("empid")) Then ' Employee joined in the Same Month So Find Salary.
                                If CDec(.Item("pdcol", Inc1).Value) = WorkingDays Then
                                    .Item("alcol", Inc1).Value = Format(2, "0.0")
                                ElseIf CDec(.Item("pdcol", Inc1).Value) > 15 Then
                                    .Item("alcol", Inc1).Value = Format(1, "0.0")
                                Else
                                    .Item("alcol", Inc1).Value = "0.0"
                                End If
                            Else
                                ' Employees who are not new get their full allowleave value from
                                ' the master record.
                                .Item("alcol", Inc1).Value = Format(dr1("allowleave"), "0.0")
                            End If
                        End If
                        'Find Leave Day
                        Dim str3 As String = "SELECT COUNT(*)as RecCount FROM Attendance WHERE present='Leave' and leaveappid>0 and " & _
                          "EmpID = " & dr2.Item("empid") & _
                          " AND (YEAR(Date) = YEAR('" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & _
                          "')) AND (MONTH(Date) = MONTH('" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "'))"
                        ' Only leave rows that carry a leave application id are counted. The count
                        ' is halved, so 3 rows give 1.5 leave days.
                        Dim cmd3 As New SqlCommand(str3, cn)
                        Dim dr3 As SqlDataReader = cmd3.ExecuteReader(CommandBehavior.CloseConnection)
                        If dr3.HasRows Then
                            dr3.Read()
                            If Not IsDBNull(dr3.Item("reccount")) Then
                                .Item("ldcol", Inc1).Value = Format(dr3.Item("reccount") / 2, "0.0")
                            End If
                        Else
                            .Item("ldcol", Inc1).Value = ""
                        End If
                        'Find Absent Day
                        Dim str4 As String = "SELECT COUNT(*)as RecCount FROM Attendance WHERE present='Absent' and " & _
                          "EmpID = " & dr2.Item("empid") & _
                          " AND (YEAR(Date) = YEAR('" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & _
                          "')) AND (MONTH(Date) = MONTH('" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "'))"
                        ' Absent rows are also halved, so 4 absent rows show as 2.0 absent days.
                        Dim cmd4 As New SqlCommand(str4, cn)
                        Dim dr4 As SqlDataReader = cmd4.ExecuteReader(CommandBehavior.CloseConnection)
                        If dr4.HasRows Then
                            dr4.Read()
                            If Not IsDBNull(dr4.Item("RecCount")) Then
                                .Item("adcol", Inc1).Value = Format(dr4.Item("RecCount") / 2, "0.0")
                            End If
                        Else
                            .Item("adcol", Inc1).Value = ""
                        End If
                        ' Total salary days = present + allowed leave + paid holidays + Sundays,
                        ' rounded to one decimal. For example, 20.5 + 1.0 + 1.0 + 4 = 26.5. Empty
                        ' cells count as 0.
                        .Item("totsaldayscol", Inc1).Value = FormatNumber(CDec(.Item("pdcol", Inc1).Value) + _
                      CDec(.Item("alcol", Inc1).Value) + CDec(.Item("whcol", Inc1).Value) + TotPresentSunday, 1)
                        ' Resetting here stops one employee's leave allowance from carrying over
                        ' to the next employee, whose allowleave may be 0.
                        LvsAllowed = 0
                        '20/10/2010
                        Inc1 += 1
                        ProgressBarControl1.PerformStep()
                        ProgressBarControl1.Update()
                        My.Application.DoEvents()
                    End While
                    ' Rows are added in EmpID order and then sorted once by serial number after
                    ' all of them are filled.
                    .Sort(.Columns("slnocol"), System.ComponentModel.ListSortDirection.Ascending)
                End With
            End If
            ' Clearing CurrentCell leaves the grids with no selected cell when the summary first
            ' shows.
            DGVDayAttendance.CurrentCell = Nothing
            DGVNonAttendace.CurrentCell = Nothing
            DGVNonWorkDays.CurrentCell = Nothing
            DGVWorkDays.CurrentCell = Nothing
            ProgressBarControl1.Visible = False
        End Using
        Finally
            ' Runs even when a query throws, so the summary button is always enabled again.
            SimpleButton3.Enabled = True
        End Try
    End Sub

    ''' <summary>
    ''' Sets the bar's Maximum from the same employee filter the summary uses.
    ''' </summary>
    Private Sub FindProgressBarMax()
        ProgressBarControl1.Properties.Minimum = 0
        Dim StrConnection As String = ConfigurationManager.AppSettings("MyConnectionString")
        Dim cmd As SqlCommand
        Dim dr As SqlDataReader
        Dim StrSql As String = ""
        Using cn As New SqlConnection(StrConnection)
            cn.Open()
            ' GROUP BY gives one count per employee, but only the first row read here is used.
            If RadioGroup1.SelectedIndex = 0 Then
                StrSql = "Select COUNT(*) as reccount FROM Attendance " & _
                  "INNER JOIN EmpMaster ON Attendance.EmpID = EmpMaster.EmpID " & _
                  "WHERE empmaster.active='True' and (MONTH(Attendance.Date) = MONTH('" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & _
                  "')) and (YEAR(Attendance.Date) = YEAR('" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & _
                  "')) GROUP BY EmpMaster.EmpID"
            ElseIf RadioGroup1.SelectedIndex = 1 Then
                StrSql = "Select COUNT(*) as reccount FROM Attendance " & _
                  "INNER JOIN EmpMaster ON Attendance.EmpID = EmpMaster.EmpID " & _
                  "WHERE empmaster.active='True' and empmaster.designation=@designation" & _
                  " and (MONTH(Attendance.Date) = MONTH('" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & _
                  "')) and (YEAR(Attendance.Date) = YEAR('" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & _
                  "')) GROUP BY EmpMaster.EmpID"
            End If
            cmd = New SqlCommand(StrSql, cn)
            If RadioGroup1.SelectedIndex = 1 Then
                cmd.Parameters.AddWithValue("@designation", ComboBoxEdit2.Text)
            End If
            dr = cmd.ExecuteReader(CommandBehavior.CloseConnection)
            With dr
                If dr.HasRows Then
                    .Read()
                    ' Maximum is that first employee's attendance row count times 2 plus 30. When
                    ' no row matches, Maximum keeps its earlier value.
                    ProgressBarControl1.Properties.Maximum = dr.Item("reccount") * 2 + 30
                End If
            End With
        End Using
    End Sub

    ''' <summary>
    ''' Closes the form the same way as FormClosing and Escape do.
    ''' </summary>
    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        Me.Dispose()
        FlushMemory()
    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Dispose()
        FlushMemory()
    End Sub

    ''' <summary>
    ''' Refresh and Print reuse the toolbar buttons' handlers through PerformClick, so both paths
    ''' run the same code.
    ''' </summary>
    Private Sub RefreshToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RefreshToolStripMenuItem.Click
        ToolStripButton1.PerformClick()
    End Sub

    Private Sub PrintToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintToolStripMenuItem.Click
        ToolStripButton2.PerformClick()
    End Sub

    ''' <summary>
    ''' Fills ComboBoxEdit2 with the designations from empmaster, each listed once through GROUP BY.
    ''' It always returns Nothing, and callers ignore the result.
    ''' </summary>
    Private Function LoadDesignations() As Object
        ComboBoxEdit2.Properties.Items.Clear()
        Dim StrConnection As String = ConfigurationManager.AppSettings("MyConnectionString")
        Dim cmd As SqlCommand
        Dim dr As SqlDataReader
        Dim StrSql As String = "SELECT designation FROM empmaster GROUP BY designation"

        Using cn As New SqlConnection(StrConnection)
            cn.Open()
            cmd = New SqlCommand(StrSql, cn)
            dr = cmd.ExecuteReader(CommandBehavior.CloseConnection)
            With dr
                If dr.HasRows Then
                    While dr.Read
                        ComboBoxEdit2.Properties.Items.Add(dr.Item("designation"))
                    End While
                End If
                ' The first designation is preselected, so the designation filter has a value as
                ' soon as it is chosen.
                ComboBoxEdit2.SelectedIndex = 0
            End With
        End Using
        Return Nothing
    End Function

    ''' <summary>
    ''' Rebuilds the form in place by disposing its components and every control, then calling
    ''' InitializeComponent again. The Load handler does not run again, so its setup is repeated
    ''' here.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Me.components.Dispose()
        ' Disposing a child control removes it from Me.Controls, so index 0 moves to the next
        ' control until the collection is empty.
        Do While Me.Controls.Count > 0
            Me.Controls(0).Dispose()
        Loop
        Me.Controls.Clear()
        Me.InitializeComponent()
        FlushMemory()

        LoadDesignations()
        DateEdit1.Properties.MaxValue = CSToDate
        DateEdit1.Properties.MinValue = CSFromDate
        DateEdit1.DateTime = CSLastDate
        DateEdit1.Focus()
    End Sub

    ''' <summary>
    ''' Paints the 1-based row number in bold in the row header. The same code is repeated for the
    ''' other two day grids.
    ''' </summary>
    Private Sub DGVWorkDays_RowPostPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs) Handles DGVWorkDays.RowPostPaint
        Using rowNumberFont As New Font(DGVWorkDays.Font, FontStyle.Bold)
        ' The X position is half of the header width minus the digit count, so each extra digit
        ' shifts the number slightly.
        Dim RowNumberX As Single = (DGVWorkDays.RowHeadersWidth - Len(CStr(e.RowIndex + 1))) / 2
        Using RowNumberBrush As New SolidBrush( _
         DGVWorkDays.RowHeadersDefaultCellStyle.ForeColor)
            ' 1.ToString gives "1", and VB's + adds it to RowIndex as a number. Row index 0 is
            ' therefore drawn as 1, 4 pixels below the row's top.
            e.Graphics.DrawString((e.RowIndex + 1.ToString(System.Globalization.CultureInfo.CurrentUICulture)), _
            rowNumberFont, RowNumberBrush, RowNumberX, e.RowBounds.Location.Y + 4)
        End Using
        End Using
    End Sub

    Private Sub DGVNonAttendace_RowPostPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs) Handles DGVNonAttendace.RowPostPaint
        Using rowNumberFont As New Font(DGVNonAttendace.Font, FontStyle.Bold)
        Dim RowNumberX As Single = (DGVNonAttendace.RowHeadersWidth - Len(CStr(e.RowIndex + 1))) / 2
        Using RowNumberBrush As New SolidBrush( _
         DGVNonAttendace.RowHeadersDefaultCellStyle.ForeColor)
            e.Graphics.DrawString((e.RowIndex + 1.ToString(System.Globalization.CultureInfo.CurrentUICulture)), _
            rowNumberFont, RowNumberBrush, RowNumberX, e.RowBounds.Location.Y + 4)
        End Using
        End Using
    End Sub

    Private Sub DGVNonWorkDays_RowPostPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs) Handles DGVNonWorkDays.RowPostPaint
        Using rowNumberFont As New Font(DGVNonWorkDays.Font, FontStyle.Bold)
        Dim RowNumberX As Single = (DGVNonWorkDays.RowHeadersWidth - Len(CStr(e.RowIndex + 1))) / 2
        Using RowNumberBrush As New SolidBrush( _
         DGVNonWorkDays.RowHeadersDefaultCellStyle.ForeColor)
            e.Graphics.DrawString((e.RowIndex + 1.ToString(System.Globalization.CultureInfo.CurrentUICulture)), _
            rowNumberFont, RowNumberBrush, RowNumberX, e.RowBounds.Location.Y + 4)
        End Using
        End Using
    End Sub

    ''' <summary>
    ''' Checks whether the employee is missing from the first date in the month that has any
    ''' attendance. A missing employee is treated as joining that month.
    ''' </summary>
    Private Function IsNewEmployee(ByVal EmpID As Integer) As Boolean
        ' Each day opens its own connection and checks whether anyone has attendance. The loop
        ' stops at the first such date.
        For inc As Integer = 1 To DateTime.DaysInMonth(Year(DateEdit1.DateTime), Month(DateEdit1.DateTime))
            Dim StrConnection As String = ConfigurationManager.AppSettings("MyConnectionString")
            Using cn As New SqlConnection(StrConnection)
                cn.Open()
                Dim StrSql As String = "SELECT date FROM Attendance WHERE date='" & _
                    Format(New Date(Year(DateEdit1.DateTime), Month(DateEdit1.DateTime), inc), "MM/dd/yyyy") & "'"

                Dim cmd As New SqlCommand(StrSql, cn)
                Dim dr As SqlDataReader = cmd.ExecuteReader(CommandBehavior.CloseConnection)
                ' At the first attended date, the result is True when the employee has no row
                ' there and False when they do. For example, attendance starts on the 1st but this
                ' employee starts on the 10th, so the result is True.
                If dr.HasRows Then 'In this block, InActive Employee Rest Watch
                    Dim str As String = "SELECT date FROM Attendance WHERE " & _
                    "empid=" & EmpID & " and date='" & _
                    Format(New Date(Year(DateEdit1.DateTime), Month(DateEdit1.DateTime), inc), "MM/dd/yyyy") & "'"
                    Dim cmd1 As New SqlCommand(str, cn)
                    Dim dr1 As SqlDataReader = cmd1.ExecuteReader(CommandBehavior.CloseConnection)
                    With dr1
                        If dr1.HasRows Then
                            Return False
                        Else
                            Return True
                        End If
                    End With
                End If
            End Using
        Next
    End Function

    ''' <summary>
    ''' Only users with the "RPrint" right for this form pass. Others see a message, and the handler
    ''' ends after this check either way.
    ''' </summary>
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        If HaveRight(Me.Name, "RPrint") = False Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "NO RIGHTS..!!")
            Exit Sub
        End If
    End Sub

    Private Sub DGVWorkDays_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVWorkDays.CellContentClick

    End Sub
End Class
