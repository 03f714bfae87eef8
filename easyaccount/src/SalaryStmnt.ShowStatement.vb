' Builds one month's salary statement for the date in DateEdit1, either by reloading a stored one
' or by computing it again from the database. The click handler first walks every day of the month
' and sorts each day into one of three grids: worked days from Attendance, holidays from
' holimaster, or non-Sunday days with neither. Along the way it adds to the shared totals
' TotPresentDays, TotAttendDays and TotNonPayDays. It then selects employees through the
' RadioGroup2 filter and fills one DGVSalaryStatement row for each from empmaster and empsalary.
' Later columns are computed from earlier cells of the same row, so the order of steps matters:
' salary days, then basic, DA/HRA, total, leave pay, gross, deductions and nett.
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors

Partial Public Class SalaryStmnt
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Runs the whole generation on one connection, in two passes: a day-by-day calendar pass, then
    ''' a per-employee salary pass. The progress bar steps once per day and once per employee.
    ''' </summary>
    Private Sub SimpleButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton3.Click
        ' The button is disabled at the start, so a second click cannot start a parallel run while
        ' DoEvents is pumping messages below.
        SimpleButton3.Enabled = False
        ' When a statement for this month already exists, Yes reloads it and Cancel aborts. No
        ' falls through the empty branch and recomputes everything below.
        If IsSalStatementFound() Then
            Dim SalStmntFound As MsgBoxResult = XtraMessageBox.Show("SALARY STATEMENT FOR " + DateEdit1.Text + " ALREADY FOUND..! DO YOU WANT TO LOAD IT (YES)..?? IS GENERATE NEW ONE (NO)..!?", "ALREADY FOUND..!?", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
            If SalStmntFound = MsgBoxResult.Yes Then
                LoadExData()
                LoadAttendance()
                Exit Sub
            ElseIf SalStmntFound = MsgBoxResult.Cancel Then
                Exit Sub
            ElseIf SalStmntFound = MsgBoxResult.No Then

            End If
        End If
        ' Days in the selected month, for example 30 for a 30-day month. Every pro-rata figure
        ' below divides by this value, so it must be set before the employee pass.
        MonthDays = DateTime.DaysInMonth(DateAndTime.Year(DateEdit1.DateTime), DateAndTime.Month(DateEdit1.DateTime))
        ProgressBarControl1.Properties.Step = 1
        ProgressBarControl1.Properties.PercentView = True
        ProgressBarControl1.Visible = True
        ' Called before the progress bar is used, so both passes step against whatever maximum it
        ' sets.
        FindProBarMaximum()
        ' DataLoad stays True for the whole generation and is set back to False only after both
        ' passes finish.
        DataLoad = True
        Dim ZSqlCon As String = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Using conWrite As New SqlClient.SqlConnection(ZSqlCon)
            conWrite.Open()
            GroupControl3.Text = "Salary Statement Summery For " + DateEdit1.Text
            GroupControl2.Text = "Working Days Summery For " + DateEdit1.Text
            GroupControl4.Text = "Non-Working Days Summery For " + DateEdit1.Text
            Dim CbPf As Boolean
            Dim CbEsi As Boolean
            Dim LoadEmpReader As SqlDataReader
            Dim i As Integer = 0
            ' The grids are cleared first because WCnt, LoopJ and LoopK start at 0 and are used as
            ' row indexes. Leftover rows would make those indexes point at old data.
            DGVWorkDays.Rows.Clear()
            DGVNonWorkDays.Rows.Clear()
            DGVNonAttendace.Rows.Clear()
            Dim LoopJ As Integer
            Dim LoopK As Integer
            Dim EmpCmd As SqlCommand
            Dim SelEmpCmd As String
            Dim WCnt As Integer = 0
            LoopK = 0
            LoopJ = 0
            Dim StartDay As Integer = 1
            ' Visits each calendar day from 1 to the last day of the month. Each day lands in at
            ' most one grid: worked, holiday or unattended.
            For x As Integer = StartDay To DateTime.DaysInMonth(DateAndTime.Year(DateEdit1.DateTime), DateAndTime.Month(DateEdit1.DateTime))
                Dim PreDays As Decimal = 0
                ' Distinct SlNo values recorded on this date. Each distinct row counts as half a
                ' day, so two rows make a full day.
                Dim SelWorkExpr As String = "SELECT DISTINCT SlNo, Date FROM Attendance " & _
                                            "WHERE date=@date" & _
                                            " ORDER BY SlNo"
                Dim WCmd As New SqlCommand(SelWorkExpr, conWrite)
                ' The day is built as a "day/month/year" string, so CDate reads it by the current
                ' culture's date order. It is then sent to SQL as an "MM/dd/yyyy" string.
                WCmd.Parameters.AddWithValue("@date", Format(CDate(x & "/" & DateAndTime.Month(DateEdit1.DateTime) & "/" & DateAndTime.Year(DateEdit1.DateTime)), "MM/dd/yyyy"))
                Dim WReaDer As SqlDataReader = WCmd.ExecuteReader(CommandBehavior.CloseConnection)
                If WReaDer.HasRows Then
                    Do While WReaDer.Read
                        ' With one row PreDays is 0.5 and with two it is 1.0. With three or more
                        ' it exceeds 1, so neither branch below matches, the type cell stays empty
                        ' and no total is increased.
                        PreDays = PreDays + 0.5
                    Loop
                    With DGVWorkDays
                        .Rows.Add()
                        ' The date and weekday go into row WCnt, the row just added, because WCnt
                        ' counts only the days that had attendance.
                        .Item("datecol1", WCnt).Value = Format(CDate(x & "/" & DateAndTime.Month(DateEdit1.DateTime) & "/" & DateAndTime.Year(DateEdit1.DateTime)), CSDateFormat)
                        .Item("daycol1", WCnt).Value = CDate(x & "/" & DateAndTime.Month(DateEdit1.DateTime) & "/" & DateAndTime.Year(DateEdit1.DateTime)).DayOfWeek

                        ' Half days add 0.5 and full days add 1 to both TotPresentDays and
                        ' TotAttendDays. Within this handler these totals are only added to, never
                        ' reset.
                        If CDec(PreDays) = 0.5 Then
                            .Item("fulldaycol", WCnt).Value = "Half Day"
                            TotPresentDays = TotPresentDays + 0.5
                            TotAttendDays = TotAttendDays + 0.5
                        ElseIf CDec(PreDays) = 1 Then
                            .Item("fulldaycol", WCnt).Value = "Full Day"
                            TotAttendDays = TotAttendDays + 1
                            TotPresentDays = TotPresentDays + 1
                        End If
                    End With
                    WCnt = WCnt + 1
                Else
                    ' Only days without attendance are checked against the holiday master. A
                    ' holiday that also has attendance rows is therefore counted as a worked day.
                    Dim SelExpr As String = "SELECT * FROM holimaster " & _
                                            "WHERE date=@date"
                    Dim Cmd As New SqlCommand(SelExpr, conWrite)
                    Cmd.Parameters.AddWithValue("@date", Format(CDate(x & "/" & DateAndTime.Month(DateEdit1.DateTime) & "/" & DateAndTime.Year(DateEdit1.DateTime)), "MM/dd/yyyy"))
                    Dim Reader As SqlDataReader = Cmd.ExecuteReader(CommandBehavior.CloseConnection)
                    If Reader.HasRows Then
                        Reader.Read()
                        With DGVNonWorkDays
                            .Rows.Add()
                            .Item("datecol", LoopJ).Value = Format(Reader.Item("date"), CSDateFormat)
                            .Item("daycol", LoopJ).Value = CDate(Reader.Item("date")).DayOfWeek
                            .Item("holidaynamecol", LoopJ).Value = Reader.Item("holiname")
                            ' Paid holidays count toward attended days and unpaid ones toward
                            ' non-pay days. "FullDay" adds 1, "First Half" or "Second Half" adds
                            ' 0.5, and any other holitype adds nothing.
                            If Reader.Item("ispaid") = True Then
                                .Item("ispaidcol", LoopJ).Value = "Paid Holiday"
                                If Reader.Item("holitype") = "FullDay" Then
                                    TotAttendDays = TotAttendDays + 1
                                ElseIf Reader.Item("holitype") = "First Half" Or Reader.Item("holitype") = "Second Half" Then
                                    TotAttendDays = TotAttendDays + 0.5
                                End If
                            ElseIf Reader.Item("ispaid") = False Then
                                .Item("ispaidcol", LoopJ).Value = "Non Paid Holiday"
                                If Reader.Item("holitype") = "FullDay" Then
                                    TotNonPayDays = TotNonPayDays + 1
                                ElseIf Reader.Item("holitype") = "First Half" Or Reader.Item("holitype") = "Second Half" Then
                                    TotNonPayDays = TotNonPayDays + 0.5
                                End If
                            End If
                            .Item("holitypecol", LoopJ).Value = Reader.Item("holitype")
                            .Item("reasoncol", LoopJ).Value = Reader.Item("reason")
                        End With
                        LoopJ = LoopJ + 1
                    Else
                        ' A Sunday with no attendance and no holiday entry is skipped: it adds no
                        ' row and no non-pay day.
                        If CDate(x & "/" & DateAndTime.Month(DateEdit1.DateTime) & "/" & DateAndTime.Year(DateEdit1.DateTime)).DayOfWeek = DayOfWeek.Sunday Then

                        Else
                            ' Any other day with neither attendance nor a holiday is listed as
                            ' unattended and counted as one full non-pay day.
                            With DGVNonAttendace
                                .Rows.Add()
                                .Item("datecol2", LoopK).Value = Format(CDate(x & "/" & DateAndTime.Month(DateEdit1.DateTime) & "/" & DateAndTime.Year(DateEdit1.DateTime)), CSDateFormat)
                                .Item("daycol2", LoopK).Value = CDate(x & "/" & DateAndTime.Month(DateEdit1.DateTime) & "/" & DateAndTime.Year(DateEdit1.DateTime)).DayOfWeek
                            End With
                            TotNonPayDays = TotNonPayDays + 1
                            LoopK = LoopK + 1
                        End If
                    End If
                End If
                ' Advances the bar once per day, and DoEvents lets the form repaint while the loop
                ' still runs on the UI thread.
                ProgressBarControl1.PerformStep()
                ProgressBarControl1.Update()
                My.Application.DoEvents()
            Next
            ' Clearing CurrentCell removes the default selection highlight from the freshly filled
            ' grids.
            DGVNonAttendace.CurrentCell = Nothing
            DGVNonWorkDays.CurrentCell = Nothing
            DGVWorkDays.CurrentCell = Nothing
            CbEsi = False
            CbPf = False
            SelEmpCmd = ""
            ' RadioGroup2 picks the employee set. Index 0 is accountable staff with PF or ESI, 1
            ' is accountable staff with neither, 2 is non-accountable staff and 3 is everyone.
            ' Every choice requires an active employee of MyCompanyID with attendance in the
            ' selected month. For any other index the query text stays empty.
            If RadioGroup2.SelectedIndex = 0 Then
                SelEmpCmd = "Select EmpMaster.EmpID FROM Attendance " & _
                                    "INNER JOIN EmpMaster ON Attendance.EmpID = EmpMaster.EmpID " & _
                                    "WHERE empmaster.active='True' and empmaster.compid=@compid and (MONTH(Attendance.Date) = MONTH(@date)) and (YEAR(Attendance.Date) = YEAR(@date)) and (empmaster.applypf='True' OR empmaster.applyesi='True') and empmaster.isaccountable='True' GROUP BY EmpMaster.EmpID"
            ElseIf RadioGroup2.SelectedIndex = 1 Then
                SelEmpCmd = "Select EmpMaster.EmpID FROM Attendance " & _
                                    "INNER JOIN EmpMaster ON Attendance.EmpID = EmpMaster.EmpID " & _
                                    "WHERE empmaster.active='True' and empmaster.compid=@compid and (MONTH(Attendance.Date) = MONTH(@date)) and (YEAR(Attendance.Date) = YEAR(@date)) and empmaster.applypf='False' AND empmaster.applyesi='False' and empmaster.isaccountable='True' GROUP BY EmpMaster.EmpID"
            ElseIf RadioGroup2.SelectedIndex = 2 Then
                SelEmpCmd = "Select EmpMaster.EmpID FROM Attendance " & _
                                    "INNER JOIN EmpMaster ON Attendance.EmpID = EmpMaster.EmpID " & _
                                    "WHERE empmaster.active='True' and empmaster.compid=@compid and (MONTH(Attendance.Date) = MONTH(@date)) and (YEAR(Attendance.Date) = YEAR(@date)) and empmaster.isaccountable='False' GROUP BY EmpMaster.EmpID"
            ElseIf RadioGroup2.SelectedIndex = 3 Then
                SelEmpCmd = "Select EmpMaster.EmpID FROM Attendance " & _
                                    "INNER JOIN EmpMaster ON Attendance.EmpID = EmpMaster.EmpID " & _
                                    "WHERE empmaster.active='True' and empmaster.compid=@compid and (MONTH(Attendance.Date) = MONTH(@date)) and (YEAR(Attendance.Date) = YEAR(@date)) GROUP BY EmpMaster.EmpID"
            End If
            ' SalStmntCount is the index of the row just added for the current employee. It
            ' matches that row only because the grid is cleared and rows are appended in reader
            ' order.
            Dim SalStmntCount As Integer = 0
            DGVSalaryStatement.Rows.Clear()
            EmpCmd = New SqlCommand(SelEmpCmd, conWrite)
            EmpCmd.Parameters.AddWithValue("@compid", MyCompanyID)
            EmpCmd.Parameters.AddWithValue("@date", Format(CDate(DateEdit1.DateTime), "MM/dd/yyyy"))
            ' GROUP BY EmpID yields one row per employee, however many attendance rows each has.
            LoadEmpReader = EmpCmd.ExecuteReader(CommandBehavior.CloseConnection)
            If LoadEmpReader.HasRows Then
                With Me.DGVSalaryStatement

                    Do While LoadEmpReader.Read()
                        .Rows.Add()
                        ' These locals carry master values from the empmaster read down to the
                        ' PF/ESI and deposit steps of the same employee.
                        Dim DefNetSalary, TotSalary, LssSalaryAmt, LssSalaryPer, BasicSalary As Decimal
                        BasicSalary = 0
                        DefNetSalary = 0
                        TotSalary = 0
                        LssSalaryPer = 0
                        LssSalaryAmt = 0
                        Dim SelDefInfoExpr As String = "SELECT empcode, clearreserveleave, slno, empid, compname, compid, empname, designation, basicsalary, netsalary, allowleave, deductamt, deductper, doj, applypf, applyesi, da, hra  FROM empmaster " & _
                                                     "WHERE empid=@empid"
                        Dim DefInfoCmd As New SqlCommand(SelDefInfoExpr, conWrite)
                        DefInfoCmd.Parameters.AddWithValue("@empid", LoadEmpReader!empid)
                        Dim DefInfoReader As SqlDataReader = DefInfoCmd.ExecuteReader(CommandBehavior.CloseConnection)
                        ' If the employee has no empmaster row, the grid row is still added and
                        ' the later steps run on blank cells and zeroed locals.
                        If DefInfoReader.HasRows Then
                            DefInfoReader.Read()
                            .Item("compcol", SalStmntCount).Value = DefInfoReader.Item("compname")
                            .Item("compidcol", SalStmntCount).Value = DefInfoReader.Item("compid")
                            .Item("empnamecol", SalStmntCount).Value = DefInfoReader.Item("empname")
                            .Item("empcodecol", SalStmntCount).Value = DefInfoReader.Item("empcode")
                            .Item("empidcol", SalStmntCount).Value = DefInfoReader.Item("empid")
                            .Item("slnocol", SalStmntCount).Value = DefInfoReader.Item("slno")
                            .Item("designcol", SalStmntCount).Value = DefInfoReader.Item("designation")

                            ' DefNetSalary is loaded from allowleave, not from a salary column.
                            DefNetSalary = DefInfoReader.Item("allowleave")
                            .Item("presentdayscol", SalStmntCount).Value = Format(GetCurrentPresentDays(DefInfoReader.Item("empid")), "0")
                            ' If both flags are set, the GetWeekOffDaysForce value written next
                            ' overwrites the GetWeekOffDaysFlex value.
                            If PaidEmpWeekOff Then
                                .Item("weekoffcol", SalStmntCount).Value = Format(GetWeekOffDaysFlex(DefInfoReader.Item("empid")), "0")
                            End If
                            If CancelEmpWeekHoliOff Then
                                .Item("weekoffcol", SalStmntCount).Value = Format(GetWeekOffDaysForce(DefInfoReader.Item("empid")), "0")
                            End If
                            ' CByte requires allowleave to be between 0 and 255; any other value
                            ' makes the conversion throw.
                            .Item("lverescol", SalStmntCount).Value = Format(GetReservedLeaveDays(LoadEmpReader.Item("empid"), CByte(DefInfoReader.Item("allowleave")), DefInfoReader.Item("clearreserveleave")), "0")
                            .Item("lvedayscol", SalStmntCount).Value = Format(GetCurrentLeaveDays(DefInfoReader.Item("empid")), "0")
                            Dim reservleav As Decimal
                            reservleav = 0
                            ' Without week-offs, loss of pay is only the leave taken beyond the
                            ' reserved leave. For example, reserved 2 and taken 5 gives 3 LOP
                            ' days, and a 30-day month then gives 27 salary days. Cell values are
                            ' the formatted strings written above, so this arithmetic relies on
                            ' late-bound conversion to numbers.
                            If IncludeWeekOff = False Then
                                If CDec(.Item("lverescol", SalStmntCount).Value - .Item("lvedayscol", SalStmntCount).Value) < 0 Then
                                    reservleav = CDec(Math.Abs((.Item("lverescol", SalStmntCount).Value - .Item("lvedayscol", SalStmntCount).Value)))
                                Else

                                End If
                                .Item("lopcol", SalStmntCount).Value = Format(reservleav, "0")
                                .Item("salarydayscol", SalStmntCount).Value = Format(MonthDays - reservleav, "0")
                            ElseIf IncludeWeekOff = True Then
                                ' reservleav is computed in this branch too, but the LOP below
                                ' does not use it.
                                If CDec(.Item("lverescol", SalStmntCount).Value - .Item("lvedayscol", SalStmntCount).Value) < 0 Then
                                    reservleav = CDec(Math.Abs((.Item("lverescol", SalStmntCount).Value - .Item("lvedayscol", SalStmntCount).Value)))
                                Else

                                End If
                                ' With week-offs, LOP is the month's days not covered by present
                                ' days, week-offs and reserved leave, floored at zero. For
                                ' example, 31 days less 22 present, 4 week-offs and 2 reserved
                                ' gives 3 LOP, so salary days are 28.
                                If CDec(MonthDays - (CDec(.Item("presentdayscol", SalStmntCount).Value) + CDec(.Item("weekoffcol", SalStmntCount).Value) + CDec(.Item("lverescol", SalStmntCount).Value))) <= 0 Then
                                    .Item("lopcol", SalStmntCount).Value = "0.0"
                                Else
                                    .Item("lopcol", SalStmntCount).Value = CDec(MonthDays - (CDec(.Item("presentdayscol", SalStmntCount).Value) + CDec(.Item("weekoffcol", SalStmntCount).Value) + CDec(.Item("lverescol", SalStmntCount).Value)))
                                End If
                                .Item("salarydayscol", SalStmntCount).Value = Format(CDec(MonthDays - .Item("lopcol", SalStmntCount).Value), "0")
                            End If
                            ' Basic is prorated by salary days and rounded to a whole number. For
                            ' example, 15000 / 30 × 27 = 13500.
                            .Item("basiccol", SalStmntCount).Value = Format(CDec(DefInfoReader.Item("basicsalary") / MonthDays * .Item("salarydayscol", SalStmntCount).Value), "0")
                            BasicSalary = DefInfoReader!basicsalary
                            ' TotSalary holds the full-month master basic + DA + HRA, not the
                            ' prorated cells. Only the "Nett Salary" deposit rule below uses it.
                            TotSalary = DefInfoReader!basicsalary + DefInfoReader!da + DefInfoReader!hra
                            LssSalaryAmt = DefInfoReader.Item("deductamt")
                            LssSalaryPer = DefInfoReader.Item("deductper")
                            .Item("isclearreservecol", SalStmntCount).Value = DefInfoReader.Item("clearreserveleave")
                            CbPf = DefInfoReader.Item("applypf")
                            CbEsi = DefInfoReader.Item("applyesi")
                        End If

                        ' Reads the employee's salary components ordered by effectin. If several
                        ' rows share an effectin, the last one read overwrites the cell.
                        Dim SelLoadSalExpr As String = "SELECT per, mode, effectin, netamount FROM empsalary " & _
                                                        "WHERE empid=@empid ORDER BY effectin"
                        Dim LoadSalCmd As New SqlCommand(SelLoadSalExpr, conWrite)
                        LoadSalCmd.Parameters.AddWithValue("@empid", LoadEmpReader.Item("empid"))
                        Dim LoadSalReader As SqlDataReader = LoadSalCmd.ExecuteReader(CommandBehavior.CloseConnection)
                        If LoadSalReader.HasRows Then
                            Do While LoadSalReader.Read
                                ' A percentage DA or HRA is taken from the prorated basic cell,
                                ' for example 10% of 13500 = 1350. A fixed "Rs" amount is prorated
                                ' by salary days, for example 3000 / 30 × 27 = 2700.
                                If LoadSalReader.Item("effectin") = "DA" Then
                                    If LoadSalReader.Item("mode") = "%" Then
                                        .Item("dacol", SalStmntCount).Value = Format(((.Item("basiccol", SalStmntCount).Value / 100) * LoadSalReader.Item("per")), "0")
                                    ElseIf LoadSalReader.Item("mode") = "Rs" Then
                                        .Item("dacol", SalStmntCount).Value = Format(CDec(LoadSalReader.Item("netamount") / MonthDays) * .Item("salarydayscol", SalStmntCount).Value, "0")
                                    End If
                                ElseIf LoadSalReader.Item("effectin") = "HRA" Then
                                    If LoadSalReader.Item("mode") = "%" Then
                                        .Item("hracol", SalStmntCount).Value = Format(((.Item("basiccol", SalStmntCount).Value / 100) * LoadSalReader.Item("per")), "0")
                                    ElseIf LoadSalReader.Item("mode") = "Rs" Then
                                        .Item("hracol", SalStmntCount).Value = Format(CDec(LoadSalReader.Item("netamount") / MonthDays) * .Item("salarydayscol", SalStmntCount).Value, "0")
                                    End If
                                End If
                            Loop
                        End If
                        ' FormatNumber with 0 decimals may insert the culture's digit-group
                        ' separator. The later steps convert the string back with CDec or late
                        ' binding.
                        .Item("totsalarycol", SalStmntCount).Value = FormatNumber(CDec(.Item("basiccol", SalStmntCount).Value) + CDec(.Item("dacol", SalStmntCount).Value) + CDec(.Item("hracol", SalStmntCount).Value), 0)
                        ' Unused reserved leave is paid out only when the employee has reserved
                        ' leave, clearreserveleave is set and reserved days exceed leave taken.
                        ' For example, total 16000 / 30 × (3 − 1) ≈ 1067.
                        If .Item("lverescol", SalStmntCount).Value > 0 Then
                            If .Item("isclearreservecol", SalStmntCount).Value = True Then
                                If CDec(.Item("lverescol", SalStmntCount).Value - .Item("lvedayscol", SalStmntCount).Value) > 0 Then
                                    .Item("lsscol", SalStmntCount).Value = Format(((.Item("totsalarycol", SalStmntCount).Value / MonthDays) * CDec(.Item("lverescol", SalStmntCount).Value - .Item("lvedayscol", SalStmntCount).Value)), "0")
                                ElseIf CDec(.Item("lverescol", SalStmntCount).Value - .Item("lvedayscol", SalStmntCount).Value) < 0 Then

                                End If
                            Else

                            End If
                        End If
                        ' Gross is the prorated total plus any leave pay written just above, so
                        ' that step must run first.
                        .Item("grosssalarycol", SalStmntCount).Value = FormatNumber(CDec(.Item("totsalarycol", SalStmntCount).Value) + CDec(.Item("lsscol", SalStmntCount).Value), 0)
                        ' The same empsalary rows are read a second time, now for the PF and ESIC
                        ' components.
                        Dim SelLoadSalExprPFESIC As String = "SELECT per, mode, effectin, netamount FROM empsalary " & _
                                                        "WHERE empid=@empid ORDER BY effectin"
                        Dim LoadSalCmdPFESIC As New SqlCommand(SelLoadSalExprPFESIC, conWrite)
                        LoadSalCmdPFESIC.Parameters.AddWithValue("@empid", LoadEmpReader.Item("empid"))
                        Dim LoadSalReaderPFESIC As SqlDataReader = LoadSalCmdPFESIC.ExecuteReader(CommandBehavior.CloseConnection)
                        If LoadSalReaderPFESIC.HasRows Then
                            Do While LoadSalReaderPFESIC.Read
                                ' PF and ESIC apply only when the employee's applypf or applyesi
                                ' flag is set; otherwise the cell is 0. A "%" rate applies to
                                ' basic + DA cells, for example 12% of (13500 + 1350) = 1782. An
                                ' "Rs" amount is used as-is, without proration.
                                If LoadSalReaderPFESIC.Item("effectin") = "PF" Then
                                    If CbPf = True Then
                                        If LoadSalReaderPFESIC.Item("mode") = "%" Then
                                            .Item("epfcol", SalStmntCount).Value = Format((((CDec(.Item("basiccol", SalStmntCount).Value) + CDec(.Item("dacol", SalStmntCount).Value)) / 100) * LoadSalReaderPFESIC.Item("per")), "0")
                                        ElseIf LoadSalReaderPFESIC.Item("mode") = "Rs" Then
                                            .Item("epfcol", SalStmntCount).Value = Format(LoadSalReaderPFESIC.Item("netamount"), "0")
                                        End If
                                    Else
                                        .Item("epfcol", SalStmntCount).Value = 0
                                    End If
                                ElseIf LoadSalReaderPFESIC.Item("effectin") = "ESIC" Then
                                    If CbEsi = True Then
                                        If LoadSalReaderPFESIC.Item("mode") = "%" Then
                                            .Item("esicol", SalStmntCount).Value = Format((((CDec(.Item("basiccol", SalStmntCount).Value) + CDec(.Item("dacol", SalStmntCount).Value)) / 100) * LoadSalReaderPFESIC.Item("per")), "0")
                                        ElseIf LoadSalReaderPFESIC.Item("mode") = "Rs" Then
                                            .Item("esicol", SalStmntCount).Value = Format(LoadSalReaderPFESIC.Item("netamount"), "0")
                                        End If
                                    Else
                                        .Item("esicol", SalStmntCount).Value = 0
                                    End If
                                End If
                            Loop
                        End If
                        ' The debit amount comes from GetEmployeeDebitAmt and is rounded to whole
                        ' units.
                        .Item("lessdebitcol", SalStmntCount).Value = Format(GetEmployeeDebitAmt(LoadEmpReader.Item("empid")), "0")
                        Dim EmpCompID As Integer
                        ' A deduction percentage takes precedence over a fixed deduction amount.
                        ' GetLessDepositType, looked up for the employee's company, chooses the
                        ' base: "Nett Salary" means the full-month master total and "Gross Salary"
                        ' means this row's gross. Any other type leaves the cell unset.
                        If LssSalaryPer > 0 Then
                            EmpCompID = .Item("compidcol", SalStmntCount).Value
                            If GetLessDepositType(EmpCompID) = "Nett Salary" Then
                                .Item("lessdepositcol", SalStmntCount).Value = Format(((TotSalary / 100) * LssSalaryPer), "0")
                            ElseIf GetLessDepositType(EmpCompID) = "Gross Salary" Then
                                .Item("lessdepositcol", SalStmntCount).Value = FormatNumber(((.Item("grosssalarycol", SalStmntCount).Value / 100) * LssSalaryPer), 0)
                            End If
                        ElseIf LssSalaryAmt > 0 Then
                            .Item("lessdepositcol", SalStmntCount).Value = Format(LssSalaryAmt, "0")
                        End If
                        ' Nett is gross minus PF, ESI, debit, other deduction and deposit.
                        ' otherdedcol is not written anywhere in this handler.
                        .Item("nettcol", SalStmntCount).Value = FormatNumber(.Item("grosssalarycol", SalStmntCount).Value - .Item("epfcol", SalStmntCount).Value - .Item("esicol", SalStmntCount).Value - .Item("lessdebitcol", SalStmntCount).Value - .Item("otherdedcol", SalStmntCount).Value - .Item("lessdepositcol", SalStmntCount).Value, 0)
                        ' Setting these to Nothing resets them to 0 or False, so an employee
                        ' without an empmaster row does not inherit the previous employee's PF/ESI
                        ' flags or deduction rates.
                        LssSalaryAmt = Nothing
                        DefNetSalary = Nothing
                        TotSalary = Nothing
                        LssSalaryPer = Nothing
                        BasicSalary = Nothing
                        CbPf = Nothing
                        CbEsi = Nothing
                        SalStmntCount = SalStmntCount + 1
                        ProgressBarControl1.PerformStep()
                        ProgressBarControl1.Update()
                        My.Application.DoEvents()
                    Loop
                    ' Sorting by slno happens only after the loop, because sorting earlier would
                    ' move rows and break the SalStmntCount indexes used for every write.
                    DGVSalaryStatement.Sort(.Columns!slnocol, System.ComponentModel.ListSortDirection.Ascending)
                End With
            End If
            ' DataLoad and the progress bar are reset only when the run reaches this point.
            DataLoad = False
            ProgressBarControl1.Visible = False

        End Using
    End Sub

End Class
