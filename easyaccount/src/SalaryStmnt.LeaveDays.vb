' Supports the salary statement form's leave and attendance work for the month picked in
' DateEdit1. It sizes the progress bar from attendance counts, numbers the rows of three grids,
' and loads the setting values and date range when the form loads. It also computes per-employee
' day figures from the Attendance, salstatement1, lveopening and genoptions tables. Each query
' helper opens its own connection from the MyConnectionString app setting and takes its month and
' year from DateEdit1, so its result follows whatever date is selected when it is called. Most
' helpers return a Decimal, while FindMonthDays writes a shared field instead.
Imports DevExpress.XtraEditors
Imports System.Drawing.Font
Imports DevExpress.Utils
Imports System.Configuration

Partial Public Class SalaryStmnt
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Sets the progress bar range from attendance data for the selected month and company, with
    ''' the employee group chosen by RadioGroup2.
    ''' </summary>
    Private Sub FindProBarMaximum()
        ProgressBarControl1.Properties.Minimum = 0
        Dim MyConnectionString As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using Conn As SqlClient.SqlConnection = New SqlClient.SqlConnection(MyConnectionString)

            Conn.Open()

            Dim rdr As SqlClient.SqlDataReader
            Dim cmd As SqlClient.SqlCommand
            Dim strSQL As String = ""
            ' Index 0 keeps accountable employees under PF or ESI, 1 those under neither, 2
            ' non-accountable ones and 3 every active employee. All four filter on the company,
            ' the active flag, and the month and year of DateEdit1.
            If RadioGroup2.SelectedIndex = 0 Then
                ' GROUP BY gives one count of attendance rows per employee, not a count of
                ' employees.
                strSQL = "Select COUNT(*)as RecCount FROM Attendance INNER JOIN EmpMaster ON Attendance.EmpID = EmpMaster.EmpID WHERE empmaster.active='True' and empmaster.compid=@CompID and (MONTH(Attendance.Date) = MONTH(@Date)) and (YEAR(Attendance.Date) = YEAR(@Date)) and (empmaster.applypf='True' OR empmaster.applyesi='True') and empmaster.isaccountable='True' GROUP BY EmpMaster.EmpID"
            ElseIf RadioGroup2.SelectedIndex = 1 Then
                strSQL = "Select COUNT(*)as RecCount FROM Attendance INNER JOIN EmpMaster ON Attendance.EmpID = EmpMaster.EmpID WHERE empmaster.active='True' and empmaster.compid=@CompID and (MONTH(Attendance.Date) = MONTH(@Date)) and (YEAR(Attendance.Date) = YEAR(@Date)) and empmaster.applypf='False' AND empmaster.applyesi='False' and empmaster.isaccountable='True' GROUP BY EmpMaster.EmpID"
            ElseIf RadioGroup2.SelectedIndex = 2 Then
                strSQL = "Select COUNT(*)as RecCount FROM Attendance INNER JOIN EmpMaster ON Attendance.EmpID = EmpMaster.EmpID WHERE empmaster.active='True' and empmaster.compid=@CompID and (MONTH(Attendance.Date) = MONTH(@Date)) and (YEAR(Attendance.Date) = YEAR(@Date)) and empmaster.isaccountable='False' GROUP BY EmpMaster.EmpID"
            ElseIf RadioGroup2.SelectedIndex = 3 Then
                strSQL = "Select COUNT(*)as RecCount FROM Attendance INNER JOIN EmpMaster ON Attendance.EmpID = EmpMaster.EmpID WHERE empmaster.active='True' and empmaster.compid=@CompID and (MONTH(Attendance.Date) = MONTH(@Date)) and (YEAR(Attendance.Date) = YEAR(@Date)) GROUP BY EmpMaster.EmpID"
            End If

            cmd = New SqlClient.SqlCommand(strSQL, Conn)
            cmd.Parameters.AddWithValue("@CompID", GeneralSetting.MyCompanyID)
            cmd.Parameters.AddWithValue("@Date", DateEdit1.DateTime)
            ' CloseConnection ties the connection's closing to the reader, and the Using block
            ' still disposes the connection on exit.
            rdr = cmd.ExecuteReader(CommandBehavior.CloseConnection)
            With rdr
                ' Only the first group's count is read, so a count of 22 makes the maximum 22 * 2
                ' + 30 = 74. With no rows the maximum keeps its earlier value.
                If .HasRows Then
                    .Read()
                    ProgressBarControl1.Properties.Maximum = (rdr("reccount") * 2) + 30
                End If
            End With
        End Using
    End Sub

    ''' <summary>
    ''' Draws the 1-based row number in bold in each row header after the row is painted. The two
    ''' handlers below repeat this for their own grids.
    ''' </summary>
    Private Sub DGVWorkDays_RowPostPaint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs) Handles DGVWorkDays.RowPostPaint
        Using f As New Font(DGVWorkDays.Font, FontStyle.Bold)
        ' X subtracts the number of digits, not their pixel width, from the header width: a width
        ' of 41 and row number 10 give (41 - 2) / 2 = 19.5.
        Dim X As Single = ((DGVWorkDays.RowHeadersWidth - Len(CStr(e.RowIndex + 1)))) / 2
        Using b As New SolidBrush(DGVWorkDays.RowHeadersDefaultCellStyle.ForeColor)
            ' 1.ToString binds first, and adding that string to the integer still performs a
            ' numeric addition, so the drawn text is the row index plus one. The text is placed 4
            ' pixels below the row's top.
            e.Graphics.DrawString(e.RowIndex + 1.ToString(System.Globalization.CultureInfo.CurrentUICulture), f, b, X, _
            e.RowBounds.Location.Y + 4)
        End Using
        End Using
    End Sub

    ''' <summary>
    ''' Same row-number drawing as the DGVWorkDays handler, applied to DGVNonAttendace.
    ''' </summary>
    Private Sub DGVNonAttendace_RowPostPaint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs) Handles DGVNonAttendace.RowPostPaint
        Using f As New Font(DGVNonAttendace.Font, FontStyle.Bold)
        Dim X As Single = ((DGVNonAttendace.RowHeadersWidth - Len(CStr(e.RowIndex + 1)))) / 2
        Using b As New SolidBrush(DGVNonAttendace.RowHeadersDefaultCellStyle.ForeColor)
            e.Graphics.DrawString(e.RowIndex + 1.ToString(System.Globalization.CultureInfo.CurrentUICulture), f, b, X, _
            e.RowBounds.Location.Y + 4)
        End Using
        End Using
    End Sub
    ''' <summary>
    ''' Same row-number drawing, applied to DGVNonWorkDays.
    ''' </summary>
    Private Sub DGVNonWorkDays_RowPostPaint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs) Handles DGVNonWorkDays.RowPostPaint
        Using f As New Font(DGVNonWorkDays.Font, FontStyle.Bold)
        Dim X As Single = ((DGVNonWorkDays.RowHeadersWidth - Len(CStr(e.RowIndex + 1)))) / 2
        Using b As New SolidBrush(DGVNonWorkDays.RowHeadersDefaultCellStyle.ForeColor)
            e.Graphics.DrawString(e.RowIndex + 1.ToString(System.Globalization.CultureInfo.CurrentUICulture), f, b, X, _
            e.RowBounds.Location.Y + 4)
        End Using
        End Using
    End Sub

    ''' <summary>
    ''' The form is disposed before MemoryManagement.FlushMemory is called.
    ''' </summary>
    Private Sub SalaryStmnt_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
        MemoryManagement.FlushMemory()
    End Sub

    Private Sub SalaryStmnt_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadSettings()
    End Sub

    ''' <summary>
    ''' Resets the DataLoad flag and the running day totals, then sets the date range and starting
    ''' date of DateEdit1.
    ''' </summary>
    Private Sub LoadSettings()

        DataLoad = False

        TotAttendDays = 0

        TotPayDays = 0
        TotNonPayDays = 0

        TotPresentDays = 0

        ' The CS date values used below are read only after LoadSalaryGenSetting has run.
        LoadSalaryGenSetting()

        ' MaxValue is set before MinValue and the date comes last, so CSLastDate is assigned once
        ' the CSFromDate to CSToDate range is in place.
        DateEdit1.Properties.MaxValue = CSToDate
        DateEdit1.Properties.MinValue = CSFromDate
        DateEdit1.DateTime = CSLastDate
    End Sub

    ''' <summary>
    ''' Sets the MonthDays field rather than returning a value, and the function itself always
    ''' returns Nothing. With is30dayssalary true, MonthDays is 30; otherwise it is the real length
    ''' of the selected month, for example 29 for February 2024. If genoptions has no rows,
    ''' MonthDays keeps its earlier value.
    ''' </summary>
    Private Function FindMonthDays()
        Dim MyConnectionString As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using Conn As SqlClient.SqlConnection = New SqlClient.SqlConnection(MyConnectionString)

            Conn.Open()

            Dim rdr As SqlClient.SqlDataReader
            Dim cmd As SqlClient.SqlCommand
            Dim strSQL As String = "SELECT is30dayssalary FROM genoptions"
            cmd = New SqlClient.SqlCommand(strSQL, Conn)
            rdr = cmd.ExecuteReader(CommandBehavior.CloseConnection)

            With rdr
                If .HasRows Then
                    .Read()
                    If rdr("is30dayssalary") = True Then
                        MonthDays = 30
                    Else
                        MonthDays = System.DateTime.DaysInMonth(Year(DateEdit1.DateTime), Month(DateEdit1.DateTime))
                    End If
                End If
            End With
        End Using
        Return Nothing
    End Function

    ''' <summary>
    ''' Returns LeaveDays plus the leave balance carried over from last month's uncleared
    ''' salstatement1 rows for the employee. When those rows are absent, the year's opening leave is
    ''' used as the balance instead.
    ''' </summary>
    Private Function GetReservedLeaveDays(ByVal EmpID As Integer, ByVal LeaveDays As Byte, ByVal ClrLve As Boolean) As Decimal
        Dim LastMonth As Date
        Dim Year_Renamed As Integer
        Dim LvRes As Decimal

        ' For January the month goes back to 12 and the year drops by one, so a January 2024 date
        ' reads December 2023.
        LastMonth = DateAdd(DateInterval.Month, -1, DateEdit1.DateTime)
        Year_Renamed = Year(DateEdit1.DateTime)
        If Month(DateEdit1.DateTime) = 1 Then
            Year_Renamed -= 1
        End If

        Dim MyConnectionString As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using Conn As SqlClient.SqlConnection = New SqlClient.SqlConnection(MyConnectionString)

            Conn.Open()

            Dim rdr As SqlClient.SqlDataReader
            Dim cmd As SqlClient.SqlCommand
            ' SUM without GROUP BY returns one row even when nothing matches, with NULL in that
            ' case, which leads to the opening-balance branch.
            Dim strSQL As String = "SELECT SUM(lvereserve-lvedays)as LvRes FROM salstatement1 WHERE reservecleared='False' and empid=@EmpID and month(date)=@Month and year(date)=@Year"
            cmd = New SqlClient.SqlCommand(strSQL, Conn)
            cmd.Parameters.AddWithValue("@EmpID", EmpID)
            cmd.Parameters.AddWithValue("@Month", Month(LastMonth))
            cmd.Parameters.AddWithValue("@Year", Year_Renamed)
            rdr = cmd.ExecuteReader(CommandBehavior.CloseConnection)

            With rdr
                If .HasRows Then
                    .Read()
                    ' When ClrLve is True the past balance is ignored and only LeaveDays is
                    ' returned.
                    If ClrLve = False Then
                        If IsDBNull(rdr("lvres")) = False Then
                            ' A negative carried balance is dropped rather than deducted. A
                            ' reserve of 3 with 1 used gives 2 + LeaveDays, while a reserve of 1
                            ' with 3 used gives LeaveDays alone.
                            If rdr("lvres") < 0 Then
                                LvRes = LeaveDays
                            Else
                                LvRes = rdr("lvres") + LeaveDays
                            End If
                        Else
                            ' With no last-month rows, the opening leave for CurAcYear from
                            ' lveopening is added instead, and a missing opening row counts as 0.
                            Dim lveopeningdays As Decimal
                            lveopeningdays = 0
                            strSQL = "SELECT lveopen FROM lveopening WHERE EmpID = @EmpID AND Year = @Year"
                            cmd = New SqlClient.SqlCommand(strSQL, Conn)
                            cmd.Parameters.AddWithValue("@EmpID", EmpID)
                            cmd.Parameters.AddWithValue("@Year", CurAcYear)
                            rdr = cmd.ExecuteReader(CommandBehavior.CloseConnection)

                            With rdr
                                If .HasRows Then
                                    .Read()
                                    lveopeningdays = rdr("lveopen")
                                End If
                            End With

                            LvRes = LeaveDays + lveopeningdays
                        End If
                    Else
                        LvRes = LeaveDays
                    End If
                End If
            End With
        End Using
        ' If the first reader has no rows, LvRes stays at its default of 0.
        Return LvRes
    End Function

    ''' <summary>
    ''' Counts the selected month's Leave and Absent attendance rows for the employee and halves the
    ''' count, so 5 rows return 2.5.
    ''' </summary>
    Private Function GetCurrentLeaveDays(ByVal EmpID As Integer) As Decimal
        Dim LvRes As Decimal
        Dim MyConnectionString As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using Conn As SqlClient.SqlConnection = New SqlClient.SqlConnection(MyConnectionString)

            Conn.Open()

            Dim rdr As SqlClient.SqlDataReader
            Dim cmd As SqlClient.SqlCommand
            Dim strSQL As String = "SELECT COUNT(*) as reccount FROM attendance WHERE (MONTH(Attendance.Date) = MONTH(@Date)) and (YEAR(Attendance.Date) = YEAR(@Date)) and empid=@EmpID and (present='Leave' OR present='Absent')"
            cmd = New SqlClient.SqlCommand(strSQL, Conn)
            cmd.Parameters.AddWithValue("@Date", DateEdit1.DateTime)
            cmd.Parameters.AddWithValue("@EmpID", EmpID)
            rdr = cmd.ExecuteReader(CommandBehavior.CloseConnection)
            With rdr
                If .HasRows Then
                    .Read()
                    LvRes = rdr("reccount") / 2
                Else
                    LvRes = 0
                End If
            End With
        End Using
        Return LvRes
    End Function

    ''' <summary>
    ''' Sums the days column over the employee's First Half, Second Half and Tour rows in the
    ''' selected month. When no rows match the sum is NULL, which is returned as 0.
    ''' </summary>
    Private Function GetCurrentPresentDays(ByVal EmpID As Integer) As Decimal
        Dim LvRes As Decimal
        Dim MyConnectionString As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using Conn As SqlClient.SqlConnection = New SqlClient.SqlConnection(MyConnectionString)

            Conn.Open()

            Dim rdr As SqlClient.SqlDataReader
            Dim cmd As SqlClient.SqlCommand
            Dim strSQL As String = "SELECT SUM(DAYS) as reccount FROM attendance WHERE (MONTH(Attendance.Date) = MONTH(@Date)) and (YEAR(Attendance.Date) = YEAR(@Date)) and empid=@EmpID and (present='First Half' OR present='Second Half' OR present='Tour')"
            cmd = New SqlClient.SqlCommand(strSQL, Conn)
            cmd.Parameters.AddWithValue("@Date", DateEdit1.DateTime)
            cmd.Parameters.AddWithValue("@EmpID", EmpID)
            rdr = cmd.ExecuteReader(CommandBehavior.CloseConnection)
            With rdr
                If .HasRows Then
                    .Read()
                    If IsDBNull(rdr("reccount")) = False Then
                        LvRes = rdr("reccount")
                    Else
                        LvRes = 0
                    End If
                Else
                    LvRes = 0
                End If
            End With
        End Using
        Return LvRes
    End Function

    ''' <summary>
    ''' Counts the selected month's off days that are paid to the employee. A day with no attendance
    ''' row for anyone starts a run of off days, and the run ends at the date returned by
    ''' NextAttendDate. A run is added only when the employee has First Half, Second Half or Tour
    ''' days both on the day before the run and on that returned date.
    ''' </summary>
    Private Function GetWeekOffDaysForce(ByVal EmpID As Integer) As Decimal
        Dim StartDate As Date
        Dim EndDate As Date
        Dim WeekOffDays As Decimal = 0
        Dim WeekOffDate As Date

        ' WorkedDaysBefore counts how many of the two neighbouring days were worked, from 0 to 2,
        ' and is reset after each run.
        Dim WorkedDaysBefore As Byte = 0
        Dim OffDays As Byte = 1

        ' Dates are built from the year, month and day numbers, so they do not depend on the
        ' culture.
        StartDate = DateSerial(Year(DateEdit1.DateTime), Month(DateEdit1.DateTime), 1)
        Dim MyConnectionString As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using Conn As New SqlClient.SqlConnection(MyConnectionString)

            Conn.Open()

            Dim rdr As SqlClient.SqlDataReader
            Dim cmd As SqlClient.SqlCommand

            For I As Integer = 1 To DateTime.DaysInMonth(Year(DateEdit1.DateTime), Month(DateEdit1.DateTime))
                Dim CheckDate As Date = StartDate
                ' StartDate acts as a cursor: a day is checked only when it equals StartDate. Days
                ' inside a run that has already been counted are therefore skipped until the loop
                ' reaches the date after the run.
                If CheckDate = DateSerial(Year(DateEdit1.DateTime), Month(DateEdit1.DateTime), I) Then
                    ' The query has no EmpID filter, so a day counts as off only when no employee
                    ' has attendance on it.
                    Dim strSQL As String = "SELECT date FROM attendance WHERE date=@Date"
                    cmd = New SqlClient.SqlCommand(strSQL, Conn)
                    cmd.Parameters.AddWithValue("@Date", DateSerial(Year(DateEdit1.DateTime), Month(DateEdit1.DateTime), I).Date)
                    rdr = cmd.ExecuteReader(CommandBehavior.CloseConnection)
                    If Not rdr.HasRows Then

                        'Find Week Off Date
                        WeekOffDate = DateSerial(Year(DateEdit1.DateTime), Month(DateEdit1.DateTime), I)
                        ' For a run starting on the 1st, EndDate falls on the last day of the
                        ' previous month.
                        EndDate = DateAdd(DateInterval.Day, -1, WeekOffDate)

                        StartDate = NextAttendDate(WeekOffDate)
                        ' With no later attendance date the run has no next day to check, so it is
                        ' not paid, and no later day of the month is checked.
                        If StartDate = Nothing Then Exit For

                        'Find the WeekOff Days
                        OffDays = DateDiff(DateInterval.Day, WeekOffDate, StartDate, Microsoft.VisualBasic.FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1)

                        ' OffDays is the number of days from the run's first day to StartDate, so
                        ' off days on the 7th and 8th with StartDate on the 9th give 2.
                        Dim Sqlstatement As String
                        Dim rs As SqlClient.SqlDataReader
                        Dim cm As SqlClient.SqlCommand

                        'Check for the PrevDate and NextDate Attendance
                        Sqlstatement = "SELECT SUM(days) as RecNo FROM Attendance WHERE Date =@Date AND (Present = 'First Half' OR Present = 'Second Half' OR  Present = 'Tour') AND EmpID = @EmpID GROUP BY date"

                        cm = New SqlClient.SqlCommand(Sqlstatement, Conn)
                        ' Checks whether the employee worked on the day before the run.
                        cm.Parameters.AddWithValue("@Date", EndDate.Date)
                        cm.Parameters.AddWithValue("@EmpID", EmpID)
                        rs = cm.ExecuteReader(CommandBehavior.CloseConnection)
                        With rs
                            If .HasRows Then
                                .Read()
                                If Not IsDBNull(rs("RecNo")) Then
                                    If rs("RecNo") > 0 Then
                                        WorkedDaysBefore += 1
                                    End If
                                End If
                            End If
                        End With

                        Sqlstatement = "SELECT SUM(days) as RecNo FROM Attendance WHERE Date =@Date AND (Present = 'First Half' OR Present = 'Second Half' OR  Present = 'Tour') AND EmpID = @EmpID GROUP BY date"

                        cm = New SqlClient.SqlCommand(Sqlstatement, Conn)
                        ' Checks whether the employee worked on the date that follows the run.
                        cm.Parameters.AddWithValue("@Date", StartDate.Date)
                        cm.Parameters.AddWithValue("@EmpID", EmpID)
                        rs = cm.ExecuteReader(CommandBehavior.CloseConnection)
                        With rs
                            If .HasRows Then
                                .Read()
                                If Not IsDBNull(rs("RecNo")) Then
                                    If rs("RecNo") > 0 Then
                                        WorkedDaysBefore += 1
                                    End If
                                End If
                            End If
                        End With

                        ' With work on both the 6th and the 9th, the 2 off days are added; missing
                        ' either day adds nothing.
                        If WorkedDaysBefore = 2 Then
                            WeekOffDays += OffDays
                        End If

                        WorkedDaysBefore = 0
                    Else
                        ' A day with attendance moves the cursor to the next day, so the loop
                        ' checks that day too.
                        StartDate = DateAdd(DateInterval.Day, 1, DateSerial(Year(DateEdit1.DateTime), Month(DateEdit1.DateTime), I))
                    End If
                End If
            Next
        End Using
        Return WeekOffDays
    End Function

End Class
