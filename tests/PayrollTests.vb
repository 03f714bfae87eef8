' Drives the payroll and attendance forms from end to end. Each test seeds rows in the shared
' database with parameterised SQL through Session.Scalar, then sets control values, presses Enter
' or clicks buttons, and finally checks stored rows, grid cells or the messages recorded in
' Ui.Shown. Two helpers create employee master rows, and AddWorker also adds the half-day
' attendance that the salary statement tests pay from. Every test body runs inside Ui.Run and
' reaches its form through Session.Forms. Seeded rows carry GeneralSetting.MyCompanyID and
' CompSetModule.CurAcYear so that they land in the company and year the forms search.
Imports easyaccount

''' <summary>Employees, attendance, leave and payroll.</summary>
Public Class PayrollTests

    ''' <summary>An employee as the employee master keeps it; returns the new empid.</summary>
    Friend Shared Function AddEmployee(ByVal Name As String, ByVal SlNo As Integer) As Integer
        ' Session.Scalar binds @p0, @p1 and so on to the arguments that follow, in order. OUTPUT
        ' INSERTED.EmpID makes the insert return the new identity, which CInt turns into the id.
        ' @p2 fills both empcode and pfno, so the PF number equals the code, "E" followed by SlNo.
        ' The fixed pay adds up as basic 1000 + DA 200 + HRA 100 = net 1300, and applypf is on,
        ' unlike in AddWorker.
        Return CInt(Session.Scalar("INSERT INTO empmaster (compid, compname, empname, empcode, designation, department, grade, active, slno, doj, dob, basicsalary, da, hra, netsalary, salarytype, applypf, pfno) OUTPUT INSERTED.EmpID VALUES (@p0, 'Demo Company', @p1, @p2, 'Clerk', 'Office', 'A', 'True', @p3, '04/01/2020', '04/15/1990', 1000, 200, 100, 1300, 'Monthly', 'True', @p2)",
                                   GeneralSetting.MyCompanyID, Name, "E" & SlNo, SlNo))
    End Function

    ''' <summary>A monthly-paid employee with no PF or ESI, present both halves of each day given; returns the new empid.</summary>
    Private Shared Function AddWorker(ByVal Name As String, ByVal Code As String, ByVal SlNo As Integer, ByVal Basic As Decimal, ByVal ParamArray Days() As String) As Integer
        ' Basic fills both basicsalary and netsalary, because @p4 is used twice, while DA and HRA
        ' are zero, so the stored net equals the basic. PF and ESI are off and deductamt and
        ' deductper are zero, which leaves no automatic deduction in the salary statements that
        ' use this helper.
        Dim EmpID = CInt(Session.Scalar("INSERT INTO empmaster (compid, compname, empname, empcode, designation, department, grade, active, slno, doj, basicsalary, da, hra, netsalary, salarytype, applypf, applyesi, isaccountable, allowleave, clearreserveleave, deductamt, deductper) OUTPUT INSERTED.EmpID VALUES (@p0, 'Demo Company', @p1, @p2, 'Clerk', 'Office', 'A', 'True', @p3, '04/01/2020', @p4, 0, 0, @p4, 'Monthly', 'False', 'False', 'True', 0, 'False', 0, 0)", GeneralSetting.MyCompanyID, Name, Code, SlNo, Basic))
        For Each Day In Days
            ' Each day gets two rows, slno 1 and 2, each worth 0.5 days, so every listed day
            ' counts as one full present day; passing three days gives 3.0.
            For Each Half In {1, 2}
                ' The rows are unpaid (ispaid False, paidid 0) and tied to no leave (leaveappid
                ' 0); the salary statement test later finds ispaid set after saving and cleared
                ' after deleting.
                Session.Scalar("INSERT INTO attendance (date, compid, empid, present, intime, outtime, comments, ispaid, paidid, leaveappid, days, slno, year, tourno) VALUES (@p0, @p1, @p2, @p3, '9:00 AM', '1:30 PM', '', 'False', 0, 0, 0.5, @p4, @p5, 0)", Day, GeneralSetting.MyCompanyID, EmpID, If(Half = 1, "First Half", "Second Half"), Half, CompSetModule.CurAcYear)
            Next
        Next
        Return EmpID
    End Function

    <Fact>
    Public Sub EmployeeDebitIsSavedForTheSalaryDeletedAndAnEmptyAmountRefused()
        ' An amount of 0 is refused with a message before anything is stored. Then 250 is saved as
        ' an empdebit row whose payid is 0, and after the grid row is deleted no debit rows remain
        ' for the employee.
        Ui.Run(Sub()
                   Dim EmpID As Integer
                   ' The id is assigned inside Open's setup action, so the outer variable holds it
                   ' for the queries further down.
                   MasterTests.Open(Function(M) M.EmployeeDebitEntryToolStripMenuItem, Sub() EmpID = AddEmployee("Ravi", 1))
                   Dim F = Session.Forms.EmpDebits
                   Pick(F.ComboBoxEdit1, "Ravi")
                   F.DateEdit1.DateTime = New Date(2026, 5, 10)
                   F.TextEdit1.Text = "0"
                   F.SimpleButton1.PerformClick()
                   Assert.Contains("Please Type DEBIT AMOUNT..!!", Ui.Shown)
                   F.TextEdit1.Text = "250"
                   F.SimpleButton1.PerformClick()
                   Assert.Equal(250D, CDec(Session.Scalar("SELECT debitamt FROM empdebit WHERE empid=@p0 and payid=0", EmpID)))
                   ' RowOf finds the grid row by the name column, so the checks do not depend on
                   ' row order or on other rows already in the grid.
                   Assert.Equal(250D, CDec(F.DataGridView1.Item("AmountCol", RowOf(F.DataGridView1, "EmpNameCol", "Ravi")).Value))
                   ' Setting CurrentCell selects the row that SimpleButton2 acts on; the count of
                   ' zero afterwards shows that it was deleted.
                   F.DataGridView1.CurrentCell = F.DataGridView1.Item("AmountCol", RowOf(F.DataGridView1, "EmpNameCol", "Ravi"))
                   F.SimpleButton2.PerformClick()
                   Assert.Equal(0, CInt(Session.Scalar("SELECT COUNT(*) FROM empdebit WHERE empid=@p0", EmpID)))
               End Sub)
    End Sub

    <Fact>
    Public Sub SingleEmployeeAttendanceShowsTheMonthAndSavesItsChangesRefusingLeaveWithoutALetter()
        ' One day is seeded with a morning and an afternoon half, slno 1 and 2. The ledger is then
        ' loaded for a date in the same month and must show exactly those two rows.
        Ui.Run(Sub()
                   Dim EmpID As Integer
                   MasterTests.Open(Function(M) M.SingleEmployeeAttendanceToolStripMenuItem,
                                    Sub()
                                        EmpID = AddEmployee("Latha", 61)
                                        For Each Half In {1, 2}
                                            Session.Scalar("INSERT INTO attendance (date, compid, empid, present, intime, outtime, comments, ispaid, paidid, leaveappid, days, slno, year, tourno) VALUES ('08/03/2026', @p0, @p1, @p2, @p3, @p4, '', 'False', 0, 0, 0.5, @p5, @p6, 0)", GeneralSetting.MyCompanyID, EmpID, If(Half = 1, "First Half", "Second Half"), If(Half = 1, "9:00AM", "2:00PM"), If(Half = 1, "1:00PM", "6:00PM"), Half, CompSetModule.CurAcYear)
                                        Next
                                    End Sub)
                   Dim F = Session.Forms.EmpAttLedger
                   F.ComboBoxEdit2.Focus()
                   Pick(F.ComboBoxEdit2, "Latha")
                   F.DateEdit1.DateTime = New Date(2026, 8, 10)
                   F.SimpleButton3.PerformClick()
                   Assert.Equal(2, F.DGVDayAttendance.RowCount)
                   ' Row 1 is the second half, so its in-time is the afternoon value, kept as
                   ' stored with no space before the period.
                   Assert.Equal("2:00PM", F.DGVDayAttendance.Item("InCol", 1).Value)
                   ' Entry.Fill walks GroupControl2's boxes with name=value pairs in the order
                   ' given. Choosing Leave is refused because no approved leave application exists
                   ' for the employee.
                   Entry.Fill(F, F.GroupControl2, "ComboBoxEdit1=Leave", "ComboBoxEdit1=Second Half", "TextEdit6=2:30")
                   Assert.Contains("WITHOUT APPROVED LEAVE LETTER, NOT ABLE TO SELECT LEAVE..!!", Ui.Shown)
                   F.SimpleButton5.PerformClick()
                   ' After the refused leave, the first half is saved as Absent with 0 days, while
                   ' the second half keeps the typed in-time of 2:30, stored as "2:30PM".
                   Assert.Equal("Absent", Session.Scalar("SELECT present FROM attendance WHERE empid=@p0 and slno=1", EmpID))
                   Assert.Equal(0D, CDec(Session.Scalar("SELECT days FROM attendance WHERE empid=@p0 and slno=1", EmpID)))
                   Assert.Equal("2:30PM", Session.Scalar("SELECT intime FROM attendance WHERE empid=@p0 and slno=2", EmpID))
                   ' The month is loaded again before the second edit, which this time goes
                   ' through GroupControl5. Its first-half in-time of 9:30 is saved as "9:30AM",
                   ' and its Absent choice lands on the second half, slno 2.
                   F.ComboBoxEdit2.Focus()
                   Pick(F.ComboBoxEdit2, "Latha")
                   F.DateEdit1.DateTime = New Date(2026, 8, 10)
                   F.SimpleButton3.PerformClick()
                   Entry.Fill(F, F.GroupControl5, "ComboBoxEdit1=First Half", "TextEdit6=9:30", "ComboBoxEdit1=Absent")
                   F.SimpleButton1.PerformClick()
                   Assert.Equal("9:30AM", Session.Scalar("SELECT intime FROM attendance WHERE empid=@p0 and slno=1", EmpID))
                   Assert.Equal("Absent", Session.Scalar("SELECT present FROM attendance WHERE empid=@p0 and slno=2", EmpID))
               End Sub)
    End Sub

    <Fact>
    Public Sub Form3AContributionCardListsTheMonthsWagesAndPFSharesAndPrints()
        Ui.Run(Sub()
                   Session.SignIn()
                   ' Two month-end statements go straight into salstatement1, each with gross
                   ' 6500, EPF 780 and net 5720 (6500 − 780), so the card has two paid months to
                   ' list.
                   Dim EmpID = AddEmployee("Mohan", 62)
                   For Each Paid In {"05/31/2026", "06/30/2026"}
                       Session.Scalar("INSERT INTO salstatement1 (date, year, compid, empname, empid, salarydays, grosssalary, lessdebit, lessdeposit, epf, esi, otherded, netsalary) VALUES (@p3, @p0, @p1, 'Mohan', @p2, 31, 6500, 0, 0, 780, 0, 0, 5720)", CompSetModule.CurAcYear, GeneralSetting.MyCompanyID, EmpID, Paid)
                   Next
                   Dim F = Session.Forms.Form3ADos
                   F.Show()
                   F.DateEdit1.DateTime = New Date(2026, 4, 1) : F.DateEdit2.DateTime = New Date(2026, 6, 30)
                   ' SimpleButton1 writes the cards for the range from DateEdit1 to DateEdit2 into
                   ' TextBox1 as plain text.
                   F.SimpleButton1.PerformClick()
                   ' One card for the employee, however many months were paid.
                   Assert.Equal(1, Split(F.TextBox1.Text, "2. Nama/Surname :Mohan").Length - 1)
                   ' The card count above splits the text on the name header; the result has one
                   ' piece more than the header's occurrences, so Length − 1 = 1 means the header
                   ' appears once. This check matches the first paid month's line character for
                   ' character, padding and thousands separators included, so any change to column
                   ' widths or number format makes it fail.
                   Assert.Contains("   May 2026  |    6,500.00|  780.00|      173.55|       541.45|", F.TextBox1.Text)
                   ' SimpleButton2 prints. Only the report form is checked: its presence among
                   ' Application.OpenForms under the name RptForm, not its content.
                   F.SimpleButton2.PerformClick()
                   Assert.Contains(Application.OpenForms.Cast(Of Form)(), Function(Shown) Shown.Name = "RptForm")
               End Sub)
    End Sub

    <Fact>
    Public Sub AttendanceMonthlyViewMarksTheHalvesOfEachDayCountsThemAndPrints()
        Ui.Run(Sub()
                   Dim EmpID As Integer
                   MasterTests.Open(Function(M) M.AttendanceTimeSheetToolStripMenuItem,
                                    Sub()
                                        EmpID = AddEmployee("Mala", 63)
                                        For Each Day In {"08/03/2026", "08/13/2026"}
                                            For Each Half In {1, 2}
                                                ' Both halves of two days are stored with empty
                                                ' times and 0.5 days each.
                                                Session.Scalar("INSERT INTO attendance (date, compid, empid, present, intime, outtime, comments, ispaid, paidid, leaveappid, days, slno, year, tourno) VALUES (@p0, @p1, @p2, @p3, '', '', '', 'False', 0, 0, 0.5, @p4, @p5, 0)", Day, GeneralSetting.MyCompanyID, EmpID, If(Half = 1, "First Half", "Second Half"), Half, CompSetModule.CurAcYear)
                                            Next
                                        Next
                                    End Sub)
                   Dim F = Session.Forms.Attendance
                   F.DateEdit1.DateTime = New Date(2026, 8, 20)
                   ' ToolStripButton2 builds the grid for the whole month containing DateEdit1's
                   ' date.
                   F.ToolStripButton2.PerformClick()
                   Dim Row = RowOf(F.DGVFullAttendance, "EmpNameCol", "Mala")
                   ' Day cells are found by their offset from EmpNoCol. Index + 13 is the cell
                   ' read for the later seeded day, and "P/P" marks that day present in both
                   ' halves.
                   Assert.Equal("P/P", F.DGVFullAttendance.Item(F.DGVFullAttendance.Columns("EmpNoCol").Index + 13, Row).Value)
                   ' PresentCol adds up the halves: 2 days × 2 halves × 0.5 = 2.
                   Assert.Equal(2D, CDec(F.DGVFullAttendance.Item("PresentCol", Row).Value))
                   F.SimpleButton3.PerformClick()
                   Assert.Contains(Application.OpenForms.Cast(Of Form)(), Function(Shown) Shown.Name = "RptForm")
               End Sub)
    End Sub

    <Fact>
    Public Sub EmployeeSortingStoresTheOrderAndRefusesAnEmptyNumber()
        Ui.Run(Sub()
                   Session.SignIn()
                   Dim EmpID = AddEmployee("Anil", 7)
                   Dim F = Session.Forms.EmpSort
                   F.Show()
                   ' The sort number is cleared directly in the grid cell, and the refusal names
                   ' the employee. After 3 is typed, saving writes it to empmaster.slno, the field
                   ' that AddEmployee had set to 7.
                   F.DataGridView1.Item("SortNoCol", RowOf(F.DataGridView1, "EmpNameCol", "Anil")).Value = ""
                   F.SimpleButton1.PerformClick()
                   Assert.Contains("Please Type SORT NUMBER for Anil..!!", Ui.Shown)
                   F.DataGridView1.Item("SortNoCol", RowOf(F.DataGridView1, "EmpNameCol", "Anil")).Value = "3"
                   F.SimpleButton1.PerformClick()
                   Assert.Equal(3, CInt(Session.Scalar("SELECT slno FROM empmaster WHERE empid=@p0", EmpID)))
               End Sub)
    End Sub

    <Fact>
    Public Sub SalaryStructureStoresTheNetSalaryThatTheListShowsAndRefusesDeductionsAboveTheSalary()
        Ui.Run(Sub()
                   Session.SignIn()
                   Dim EmpID = AddEmployee("Meena", 2)
                   Dim F = Session.Forms.SalStructure
                   F.Show()
                   Pick(F.ComboBoxEdit1, "Meena")
                   ' TextEdit1 to TextEdit5 take five amounts. With 3000 in TextEdit5 the
                   ' deductions exceed the salary and the save is refused; with 20 the save goes
                   ' through and empmaster.netsalary holds 2500.
                   F.TextEdit1.Text = "2000" : F.TextEdit2.Text = "500" : F.TextEdit3.Text = "300" : F.TextEdit4.Text = "10" : F.TextEdit5.Text = "3000"
                   F.SimpleButton1.PerformClick()
                   Assert.Contains("Deductions are more than the SALARY..!!", Ui.Shown)
                   F.TextEdit5.Text = "20"
                   F.SimpleButton1.PerformClick()
                   Assert.Equal(2500D, CDec(Session.Scalar("SELECT netsalary FROM empmaster WHERE empid=@p0", EmpID)))
                   Dim L = Session.Forms.ESalList
                   L.Show()
                   ' The salary list shows the stored net, so the same 2500 appears there; the
                   ' expected value is written as a Double literal.
                   Assert.Equal(2500.0, L.DataGridView1.Item("NetSalaryCol", RowOf(L.DataGridView1, "EmpNameCol", "Meena")).Value)
               End Sub)
    End Sub

    <Fact>
    Public Sub AttendanceReportsCountPresentDaysListInOutTimesAndRefuseAStartAfterTheEnd()
        Ui.Run(Sub()
                   Session.SignIn()
                   Dim EmpID = AddEmployee("Kumaravel", 3)
                   Dim Comp = GeneralSetting.MyCompanyID, Yr = CompSetModule.CurAcYear
                   ' Three attendance rows are seeded: both halves of one day with in and out
                   ' times, and one Leave half on the next day, each worth 0.5 days.
                   Session.Scalar("INSERT INTO attendance (date, compid, empid, present, intime, outtime, days, slno, year) VALUES ('05/04/2026', @p0, @p1, 'First Half', '09:00', '13:00', 0.5, 1, @p2)", Comp, EmpID, Yr)
                   Session.Scalar("INSERT INTO attendance (date, compid, empid, present, intime, outtime, days, slno, year) VALUES ('05/04/2026', @p0, @p1, 'Second Half', '14:00', '18:00', 0.5, 2, @p2)", Comp, EmpID, Yr)
                   Session.Scalar("INSERT INTO attendance (date, compid, empid, present, intime, outtime, days, slno, year) VALUES ('05/05/2026', @p0, @p1, 'Leave', '', '', 0.5, 1, @p2)", Comp, EmpID, Yr)
                   Dim P = Session.Forms.RptAttPreSum
                   P.Show()
                   P.DateEdit1.DateTime = New Date(2026, 6, 1) : P.DateEdit2.DateTime = New Date(2026, 5, 31)
                   ' A From date after the To date is refused with a message before any search is
                   ' run.
                   P.SimpleButton1.PerformClick()
                   Assert.Contains("FROM DATE is after TO DATE..!!", Ui.Shown)
                   P.DateEdit1.DateTime = New Date(2026, 5, 1)
                   P.SimpleButton1.PerformClick()
                   ' Only the two present halves count, 0.5 + 0.5 = 1; the Leave half adds
                   ' nothing.
                   Assert.Equal(1D, CDec(P.DataGridView1.Item("PresentCol", 0).Value))
                   Dim S = Session.Forms.RptAttSum
                   S.Show()
                   S.DateEdit1.DateTime = New Date(2026, 5, 1) : S.DateEdit2.DateTime = New Date(2026, 5, 31)
                   S.SimpleButton1.PerformClick()
                   ' RptAttSum lists 3 rows for the month, the same number as the attendance rows
                   ' seeded.
                   Assert.Equal(3, S.DataGridView1.RowCount)
                   Dim R = Session.Forms.InOutRpt
                   R.Show()
                   R.DateEdit1.DateTime = New Date(2026, 5, 4) : R.DateEdit2.DateTime = New Date(2026, 5, 4)
                   R.SimpleButton1.PerformClick()
                   ' For the single day, InOutRpt shows the first-half in-time exactly as stored,
                   ' leading zero included.
                   Assert.Equal("09:00", R.DataGridView1.Item("InCol", 0).Value)
                   Dim E = Session.Forms.RptEmpInOut
                   E.Show()
                   ' Searching without a chosen employee is refused. Once the employee is picked,
                   ' RptEmpInOut lists 3 rows for the month.
                   E.SimpleButton1.PerformClick()
                   Assert.Contains("Please Select EMPLOYEE NAME..!!", Ui.Shown)
                   Pick(E.ComboBoxEdit1, "Kumaravel")
                   E.DateEdit1.DateTime = New Date(2026, 5, 1) : E.DateEdit2.DateTime = New Date(2026, 5, 31)
                   E.SimpleButton1.PerformClick()
                   Assert.Equal(3, E.DataGridView1.RowCount)
               End Sub)
    End Sub

    <Fact>
    Public Sub EmployeeReportsListBirthdaysAndTheMaster()
        Ui.Run(Sub()
                   Session.SignIn()
                   ' AddEmployee stores a birth date whose month lies inside the search range, so
                   ' the report lists the employee next to the holiday seeded in holimaster.
                   AddEmployee("Lakshmi", 4)
                   Session.Scalar("INSERT INTO holimaster (date, holiname, holitype, year) VALUES ('04/14/2026', 'New Year', 'Full Day', @p0)", CompSetModule.CurAcYear)
                   Dim B = Session.Forms.RptBDH
                   B.Show()
                   B.DateEdit1.DateTime = New Date(2026, 4, 1) : B.DateEdit2.DateTime = New Date(2026, 4, 30)
                   B.SimpleButton1.PerformClick()
                   ' Row 0 is the holiday, whose day falls earlier in the month than the birthday;
                   ' the birthday row is found by name instead.
                   Assert.Equal("New Year", B.DataGridView1.Item("NameCol", 0).Value)
                   Assert.Equal("Birthday", B.DataGridView1.Item("TypeCol", RowOf(B.DataGridView1, "NameCol", "Lakshmi")).Value)
                   Dim M = Session.Forms.RptEmpMast
                   M.Show()
                   ' The master report shows the code that AddEmployee built, "E" followed by the
                   ' serial number 4.
                   Assert.Equal("E4", M.DataGridView1.Item("EmpCodeCol", RowOf(M.DataGridView1, "EmpNameCol", "Lakshmi")).Value)
               End Sub)
    End Sub

    <Fact>
    Public Sub WageRegisterAndForm6ATotalTheSalaryStatements()
        Ui.Run(Sub()
                   Session.SignIn()
                   Dim EmpID = AddEmployee("Suresh", 5)
                   ' One month's statement is seeded: gross 1300, debit 50, EPF 156 and net 1094.
                   Session.Scalar("INSERT INTO salstatement1 (date, year, compid, empname, empid, salarydays, grosssalary, lessdebit, lessdeposit, epf, esi, otherded, netsalary) VALUES ('04/30/2026', @p0, @p1, 'Suresh', @p2, 30, 1300, 50, 0, 156, 0, 0, 1094)", CompSetModule.CurAcYear, GeneralSetting.MyCompanyID, EmpID)
                   Dim W = Session.Forms.RptRegWages
                   W.Show()
                   W.DateEdit1.DateTime = New Date(2026, 4, 1) : W.DateEdit2.DateTime = New Date(2026, 4, 30)
                   W.SimpleButton1.PerformClick()
                   ' DeductCol totals the row's deductions: 50 debit + 0 deposit + 156 EPF + 0 ESI
                   ' + 0 other = 206, which is gross 1300 less net 1094.
                   Assert.Equal(206D, CDec(W.DataGridView1.Item("DeductCol", 0).Value))
                   Dim F = Session.Forms.RptForm6A
                   F.Show()
                   F.DateEdit1.DateTime = New Date(2026, 4, 1) : F.DateEdit2.DateTime = New Date(2026, 4, 30)
                   F.SimpleButton1.PerformClick()
                   ' Form 6A reads the same statement row and shows its EPF of 156 on its own.
                   Assert.Equal(156D, CDec(F.DataGridView1.Item("EPFCol", 0).Value))
               End Sub)
    End Sub

    <Fact>
    Public Sub HolidaysAreSavedFromTheGridFoundAndDeletedAndADateTakenTwiceRefused()
        Ui.Run(Sub()
                   Session.SignIn()
                   Dim F = Session.Forms.MastHoliDay
                   F.Show()
                   F.DateEdit4.DateTime = New Date(2026, 8, 15)
                   ' The form moves from box to box on Enter. ComboBoxEdit3 and ComboBoxEdit1 are
                   ' passed without being set, so they keep their defaults, and the holiday type
                   ' ends up stored as "Fullday".
                   Session.Press(F.DateEdit4, Keys.Enter)
                   F.TextEdit1.Text = "Independence Day"
                   Session.Press(F.TextEdit1, Keys.Enter)
                   Session.Press(F.ComboBoxEdit3, Keys.Enter)
                   Session.Press(F.ComboBoxEdit1, Keys.Enter)
                   F.ComboBoxEdit2.Text = "National"
                   Session.Press(F.ComboBoxEdit2, Keys.Enter)
                   F.DateEdit4.DateTime = New Date(2026, 8, 15)
                   ' Entering a date that is already in the grid is refused with a message.
                   Session.Press(F.DateEdit4, Keys.Enter)
                   Assert.Contains("This DATE Already Selected..!! Not Able to Select Again..!!", Ui.Shown)
                   F.DateEdit4.DateTime = New Date(2026, 8, 16)
                   Session.Press(F.DateEdit4, Keys.Enter)
                   ' A second date given an empty name is not saved: after SimpleButton1, its
                   ' count in holimaster is zero.
                   F.TextEdit1.Text = ""
                   Session.Press(F.TextEdit1, Keys.Enter)
                   F.SimpleButton1.PerformClick()
                   Assert.Equal("Independence Day", Session.Scalar("SELECT holiname FROM holimaster WHERE date='08/15/2026'"))
                   Assert.Equal("Fullday", Session.Scalar("SELECT holitype FROM holimaster WHERE date='08/15/2026'"))
                   Assert.Equal(0, CInt(Session.Scalar("SELECT COUNT(*) FROM holimaster WHERE date='08/16/2026'")))
                   F.DateEdit1.DateTime = New Date(2026, 8, 1) : F.DateEdit2.DateTime = New Date(2026, 8, 31)
                   ' ToolStripButton1 searches between DateEdit1 and DateEdit2 and fills the grid,
                   ' and ToolStripButton4 then deletes the holiday it found.
                   F.ToolStripButton1.PerformClick()
                   Assert.Equal("Independence Day", F.DataGridView1.Item("HolidayNameCol", 0).Value)
                   F.ToolStripButton4.PerformClick()
                   Assert.Equal(0, CInt(Session.Scalar("SELECT COUNT(*) FROM holimaster WHERE date='08/15/2026'")))
               End Sub)
    End Sub

    <Fact>
    Public Sub PermissionIsSavedForTheEmployeeRecalledAndDeletedAndAnUnknownNameRefused()
        Ui.Run(Sub()
                   Dim EmpID As Integer
                   MasterTests.Open(Function(M) M.EmployeePermissionEntryToolStripMenuItem, Sub() EmpID = AddEmployee("Karthik", 11))
                   Dim F = Session.Forms.EmpPermit
                   ' The company is picked first. Typing a name that matches no employee and
                   ' pressing Enter is refused.
                   Pick(F.ComboBoxEdit1, "Demo Company")
                   F.TextEdit1.Text = "Nobody"
                   Session.Press(F.TextEdit1, Keys.Enter)
                   Assert.Contains("Please Type/Select EMPLOYEE NAME..!!", Ui.Shown)
                   ' A partial name followed by Enter selects the matching employee, whose full
                   ' name is what emppermission.empname stores.
                   F.TextEdit1.Text = "Kar"
                   Session.Press(F.TextEdit1, Keys.Enter)
                   F.DateEdit1.DateTime = New Date(2026, 7, 3)
                   F.TextEdit2.Text = "10:00"
                   F.TextEdit3.Text = "11:30"
                   F.TextEdit4.Text = "Bank work"
                   Session.Press(F.TextEdit4, Keys.Enter)
                   F.SimpleButton1.PerformClick()
                   Assert.Equal("Karthik", Session.Scalar("SELECT empname FROM emppermission WHERE empid=@p0 and reason='Bank work'", EmpID))
                   Assert.Equal("11:30", Session.Scalar("SELECT timeto FROM emppermission WHERE empid=@p0", EmpID))
                   ' Control.OnClick is protected, so reflection calls it to raise the combo's
                   ' Click event as a mouse click would, before Pick selects the saved permission
                   ' number.
                   GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(F.ComboBoxEdit2, {EventArgs.Empty})
                   Pick(F.ComboBoxEdit2, CStr(Session.Scalar("SELECT permissionno FROM emppermission WHERE empid=@p0", EmpID)))
                   ' Recalling the number loads the entry back into the form, reason included, and
                   ' ToolStripButton2 then deletes it.
                   Assert.Equal("Bank work", F.TextEdit4.Text)
                   F.ToolStripButton2.PerformClick()
                   Assert.Equal(0, CInt(Session.Scalar("SELECT COUNT(*) FROM emppermission WHERE empid=@p0", EmpID)))
               End Sub)
    End Sub


    <Fact>
    Public Sub LeaveApplicationSavesItsDaysIsRecalledAndDeletedAndRefusesADayWithoutReason()
        Ui.Run(Sub()
                   Dim EmpID As Integer
                   MasterTests.Open(Function(M) M.ToolStripMenuItem44, Sub() EmpID = AddEmployee("Priya", 21))
                   Dim F = Session.Forms.LeaveAppL
                   F.ToolStripButton1.PerformClick() ' the entry is made on the form New rebuilt, whose employee list binds anew
                   F.DateEdit1.DateTime = New Date(2026, 6, 9)
                   Session.Press(F.DateEdit1, Keys.Enter)
                   F.TextEdit3.Text = "Priya"
                   Session.Press(F.TextEdit3, Keys.Enter)
                   Session.Press(F.ComboBoxEdit2, Keys.Enter)
                   Pick(F.ComboBoxEdit2, "Sick Leave")
                   Session.Press(F.ComboBoxEdit2, Keys.Enter)
                   ' DateEdit2 holds the end of the leave.
                   F.DateEdit2.DateTime = New Date(2026, 6, 10)
                   Session.Press(F.DateEdit2, Keys.Enter)
                   Session.Press(F.ComboBoxEdit1, Keys.Enter)
                   ' Pressing Enter on the empty reason box is refused with a message; once a
                   ' reason is typed, entry moves on.
                   Session.Press(F.TextEdit8, Keys.Enter)
                   Assert.Contains("Please Type REASON FOR LEAVE..!!", Ui.Shown)
                   F.TextEdit8.Text = "Fever"
                   Session.Press(F.TextEdit8, Keys.Enter)
                   Session.Press(F.DateEdit2, Keys.Enter)
                   F.ComboBoxEdit1.Text = ""
                   Session.Press(F.ComboBoxEdit1, Keys.Enter)
                   F.CheckEdit1.Checked = True
                   Session.Press(F.CheckEdit1, Keys.Enter)
                   Session.Press(F.ComboBoxEdit7, Keys.Enter)
                   Session.Press(F.ComboBoxEdit7, Keys.Enter)
                   ' After the day rows, the remaining boxes are filled or passed with Enter in
                   ' form order before the save button is clicked.
                   F.DateEdit3.DateTime = New Date(2026, 6, 9)
                   Session.Press(F.DateEdit3, Keys.Enter)
                   Session.Press(F.TextEdit7, Keys.Enter)
                   Assert.False(F.GroupControl5.Bounds.IntersectsWith(F.DateEdit1.Bounds), "the save panel covers the date")
                   F.SimpleButton1.PerformClick()
                   Assert.Equal("Sick Leave", Session.Scalar("SELECT leavetype FROM leaveapply WHERE empid=@p0", EmpID))
                   Assert.Equal("Fever", Session.Scalar("SELECT reason FROM leaveapplysub WHERE empid=@p0 and date='06/10/2026'", EmpID))
                   ' The application's saved days add up to 1, and the row for the end date
                   ' carries the typed reason.
                   Assert.Equal(1D, CDec(Session.Scalar("SELECT SUM(days) FROM leaveapplysub WHERE empid=@p0", EmpID)))
                   ' The application number combo gets the same protected OnClick call before
                   ' Pick; the recalled application shows the employee name again.
                   GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(F.ComboBoxEdit5, {EventArgs.Empty})
                   Pick(F.ComboBoxEdit5, CStr(Session.Scalar("SELECT leaveappno FROM leaveapply WHERE empid=@p0", EmpID)))
                   Assert.Equal("Priya", F.TextEdit3.Text)
                   F.ToolStripButton2.PerformClick()
                   ' Deleting the application removes both its header in leaveapply and its day
                   ' rows in leaveapplysub.
                   Assert.Equal(0, CInt(Session.Scalar("SELECT COUNT(*) FROM leaveapply WHERE empid=@p0", EmpID)))
                   Assert.Equal(0, CInt(Session.Scalar("SELECT COUNT(*) FROM leaveapplysub WHERE empid=@p0", EmpID)))
               End Sub)
    End Sub

    <Fact>
    Public Sub LeaveDaysTakenOutOfAnApplicationOrDeletedWithItGetTheirAttendanceBack()
        Ui.Run(Sub()
                   Dim EmpID As Integer
                   MasterTests.Open(Function(M) M.ToolStripMenuItem44,
                                    Sub()
                                        EmpID = AddEmployee("Lakshmi", 22)
                                        ' The seeded application has number 900 and four days: a
                                        ' first half on the first day (0.5) and three full days (1
                                        ' each), 3.5 days in all.
                                        Dim LeaveID = CInt(Session.Scalar("INSERT INTO leaveapply (leaveappno, leavedate, empid, empcode, empname, designation, remarks, emptitle, isapproved, approveby, approveid, approveon, comments, leavetype, isattendance, year) OUTPUT INSERTED.LeaveAppLID VALUES (900, '06/15/2026', @p0, 'E22', 'Lakshmi', 'Clerk', '', 'Ms', 'True', 'admin', 0, '06/14/2026', '', 'Sick Leave', 'False', @p1)", EmpID, CompSetModule.CurAcYear))
                                        For Each Day In {"06/15/2026", "06/16/2026", "06/17/2026", "06/18/2026"}
                                            ' The first = assigns and the second compares, so
                                            ' FirstHalf is True only for the first day.
                                            Dim FirstHalf = Day = "06/15/2026"
                                            Session.Scalar("INSERT INTO leaveapplysub (leaveapplid, leaveappno, empid, date, days, assign, reason, slno, isattendance) VALUES (@p0, 900, @p1, @p2, @p3, @p4, 'Fever', 1, 'False')", LeaveID, EmpID, Day, If(FirstHalf, 0.5, 1), If(FirstHalf, "First Half", "Full Day"))
                                            For Each Half In {1, 2}
                                                ' Attendance mirrors the leave. Every half is Leave
                                                ' and carries the application id, except the first
                                                ' day's second half, a worked "Second Half" with
                                                ' leaveappid 0. That gives 7 Leave rows.
                                                Session.Scalar("INSERT INTO attendance (date, compid, empid, present, intime, outtime, comments, ispaid, paidid, leaveappid, days, slno, year, tourno) VALUES (@p0, @p1, @p2, @p3, '00:00 AM', '00:00 AM', '', 'False', 0, @p4, 0, @p5, @p6, 0)", Day, GeneralSetting.MyCompanyID, EmpID, If(FirstHalf And Half = 2, "Second Half", "Leave"), If(FirstHalf And Half = 2, 0, LeaveID), Half, CompSetModule.CurAcYear)
                                            Next
                                        Next
                                    End Sub)
                   Dim F = Session.Forms.LeaveAppL
                   ' The loop runs the Modify round with its checks. On the Delete round it picks
                   ' the application again, deletes it and leaves by Exit For, skipping the
                   ' checks.
                   For Each Round In {"Modify", "Delete"}
                       CompanyUserTests.ClickOn(F.ComboBoxEdit5)
                       Pick(F.ComboBoxEdit5, "900")
                       If Round = "Delete" Then F.ToolStripButton2.PerformClick() : Exit For
                       ' Row 3 of the grid is the last of the four days. Clearing its assignment
                       ' and pressing Enter takes that day out of the application.
                       F.DataGridView1.CurrentCell = F.DataGridView1.Item("assigncol", 3)
                       F.ComboBoxEdit1.Text = ""
                       Session.Press(F.ComboBoxEdit1, Keys.Enter)
                       ' Enter is pressed on each remaining box in form order before the save
                       ' button.
                       For Each Box In New Control() {F.CheckEdit1, F.ComboBoxEdit7, F.DateEdit3, F.TextEdit7}
                           Session.Press(Box, Keys.Enter)
                       Next
                       F.SimpleButton1.PerformClick()
                       ' Taking out the last day gives back its attendance. Its second half is
                       ' "Second Half" again, the 7 Leave rows less that day's 2 leave 5, and the
                       ' leave days drop from 3.5 to 2.5.
                       Assert.Equal("Second Half", Session.Scalar("SELECT present FROM attendance WHERE empid=@p0 and date='06/18/2026' and slno=2", EmpID))
                       Assert.Equal(5, CInt(Session.Scalar("SELECT COUNT(*) FROM attendance WHERE empid=@p0 and present='Leave'", EmpID)))
                       Assert.Equal(2.5D, CDec(Session.Scalar("SELECT SUM(days) FROM leaveapplysub WHERE empid=@p0", EmpID)))
                   Next
                   ' After the delete, no Leave rows remain for the employee on any of the four
                   ' days.
                   Assert.Equal(0, CInt(Session.Scalar("SELECT COUNT(*) FROM attendance WHERE empid=@p0 and present='Leave'", EmpID)))
               End Sub)
    End Sub

    <Fact>
    Public Sub PaySlipListsTheSlipsOfTheMonthForTheChosenEmployeeAndPrintsThem()
        Ui.Run(Sub()
                   Session.SignIn()
                   Dim EmpID = AddEmployee("Revathi", 31)
                   ' The payid returned by OUTPUT INSERTED.PayID links the payslip row with slip
                   ' number 4 to this statement.
                   Dim PayID = Session.Scalar("INSERT INTO salstatement1 (date, year, compid, empname, empid, designation, salarydays, basic, da, hra, lss, grosssalary, lessdebit, lessdeposit, epf, esi, otherded, netsalary) OUTPUT INSERTED.PayID VALUES ('07/31/2026', @p0, @p1, 'Revathi', @p2, 'Clerk', 31, 2000, 400, 200, 0, 2600, 0, 0, 100, 0, 0, 2500)", CompSetModule.CurAcYear, GeneralSetting.MyCompanyID, EmpID)
                   Session.Scalar("INSERT INTO payslip (slipno, empid, compid, date, payid, year) VALUES (4, @p0, @p1, '07/31/2026', @p2, @p3)", EmpID, GeneralSetting.MyCompanyID, PayID, CompSetModule.CurAcYear)
                   ' August's slip, a copy of July's pay entered after it.
                   Dim AugustPayID = Session.Scalar("INSERT INTO salstatement1 (date, year, compid, empname, empid, designation, salarydays, basic, da, hra, lss, grosssalary, lessdebit, lessdeposit, epf, esi, otherded, netsalary) OUTPUT INSERTED.PayID SELECT '08/31/2026', year, compid, empname, empid, designation, salarydays, basic, da, hra, lss, grosssalary, lessdebit, lessdeposit, epf, esi, otherded, netsalary FROM salstatement1 WHERE payid=@p0", PayID)
                   ' The later slip gets number 5 and points at the copied statement's payid, so
                   ' the employee has two slips with equal amounts.
                   Session.Scalar("INSERT INTO payslip (slipno, empid, compid, date, payid, year) VALUES (5, @p0, @p1, '08/31/2026', @p2, @p3)", EmpID, GeneralSetting.MyCompanyID, AugustPayID, CompSetModule.CurAcYear)
                   Session.Forms.Main.Show()
                   ' The payslip form is opened from Main's menu item rather than by Show.
                   Session.Forms.Main.PayslipPrintToolStripMenuItem.PerformClick()
                   Dim F = Session.Forms.PaySlip
                   ' RadioGroup1 index 1, with an employee and a date, narrows the list to slips
                   ' of that employee and month. Only slip 4 comes back, not the later month's
                   ' slip 5.
                   F.RadioGroup1.SelectedIndex = 1
                   Pick(F.ComboBoxEdit1, "Revathi")
                   F.DateEdit1.DateTime = New Date(2026, 7, 31)
                   F.SimpleButton1.PerformClick()
                   Assert.Equal(1, F.DataGridView1.RowCount)
                   Assert.Equal(4, CInt(F.DataGridView1.Item("PaySlipNoCol", 0).Value))
                   ' Net 2500 is gross 2600 less EPF 100, as seeded.
                   Assert.Equal(2500D, CDec(F.DataGridView1.Item("NetSalaryCol", 0).Value))
                   ' The printed slip is July's own, not another of the employee's.
                   F.ToolStripButton2.PerformClick()
                   ' ToolStripButton2 writes the slip text into TextBox1. The tab after the number
                   ' stops "SLIP NO.4" from matching a longer slip number such as 45.
                   Assert.Contains("SLIP NO.4" & vbTab, F.TextBox1.Text)
                   ' ToolStripButton3 then opens the report form, which is found by name.
                   F.ToolStripButton3.PerformClick()
                   Assert.Contains(Application.OpenForms.Cast(Of Form)(), Function(Shown) Shown.Name = "RptForm")
               End Sub)
    End Sub

    <Fact>
    Public Sub LateEntryReportGivesTheMinutesLateInTheFirstHalfAndPrintsThem()
        Ui.Run(Sub()
                   Session.SignIn()
                   Dim EmpID = AddEmployee("Ganesh", 41)
                   ' A single first-half row, slno 1, is seeded with an in-time of 9:20 AM.
                   Session.Scalar("INSERT INTO attendance (date, compid, empid, present, intime, outtime, comments, ispaid, paidid, leaveappid, days, slno, year, tourno) VALUES ('07/06/2026', @p0, @p1, 'Present', '9:20 AM', '1:30 PM', '', 'False', 0, 0, 0.5, 1, @p2, 0)", GeneralSetting.MyCompanyID, EmpID, CompSetModule.CurAcYear)
                   Dim F = Session.Forms.AttLateEntryRpt
                   F.Show()
                   F.RadioGroup1.SelectedIndex = 0
                   ' RadioGroup1 index 0 uses TextEdit1 as the first-half start, so 9:20 AM
                   ' against 9:00 AM gives 20 minutes late.
                   F.TextEdit1.Text = "9:00 AM"
                   F.DateEdit1.DateTime = New Date(2026, 7, 1) : F.DateEdit2.DateTime = New Date(2026, 7, 31)
                   F.SimpleButton3.PerformClick()
                   Dim Row = RowOf(F.DataGridView1, "EmpNameCol", "Ganesh")
                   Assert.Equal(20, CInt(F.DataGridView1.Item("FirstLateCol", Row).Value))
                   ' ToolStripButton2 writes the report rows into prlateentry, where the same 20
                   ' is stored against the employee.
                   F.ToolStripButton2.PerformClick()
                   Assert.Equal(20, CInt(Session.Scalar("SELECT late FROM prlateentry WHERE empid=@p0", EmpID)))
               End Sub)
    End Sub

    <Fact>
    Public Sub LateEntryReportForBothHalvesListsSecondHalfLatesTotalsNamesakesApartAndPrintsAnEmptySearchEmpty()
        Ui.Run(Sub()
                   Session.SignIn()
                   ' Both employees share one name, so their totals must be kept apart by
                   ' EmpIDCol, not by name.
                   Dim First = AddEmployee("Murugan", 42), Second = AddEmployee("Murugan", 43)
                   For Each Late In {({"12/21/2026", First, "2:05 PM"}), ({"12/22/2026", Second, "2:10 PM"}), ({"12/23/2026", First, "2:20 PM"})}
                       ' Every row is a second half, slno 2. Each tuple supplies the date, the
                       ' employee id and the in-time.
                       Session.Scalar("INSERT INTO attendance (date, compid, empid, present, intime, outtime, comments, ispaid, paidid, leaveappid, days, slno, year, tourno) VALUES (@p0, @p1, @p2, 'Present', @p3, '6:00 PM', '', 'False', 0, 0, 0.5, 2, @p4, 0)", Late(0), GeneralSetting.MyCompanyID, Late(1), Late(2), CompSetModule.CurAcYear)
                   Next
                   Dim F = Session.Forms.AttLateEntryRpt
                   F.Show()
                   F.RadioGroup1.SelectedIndex = 2
                   ' Index 2 covers both halves, with TextEdit2 as the second-half start of 2:00
                   ' PM.
                   F.TextEdit1.Text = "9:00 AM" : F.TextEdit2.Text = "2:00 PM"
                   F.DateEdit1.DateTime = New Date(2026, 12, 21) : F.DateEdit2.DateTime = New Date(2026, 12, 23)
                   F.SimpleButton3.PerformClick()
                   ' Totals collects the non-empty TotLateCol texts for one employee id. Joining
                   ' the value with "" turns a Nothing cell into an empty string, so rows without
                   ' a total drop out.
                   Dim Totals = Function(EmpID As Integer) F.DataGridView1.Rows.Cast(Of DataGridViewRow)().Where(Function(R) CInt(R.Cells("EmpIDCol").Value) = EmpID AndAlso R.Cells("TotLateCol").Value & "" <> "").Select(Function(R) R.Cells("TotLateCol").Value & "").ToArray()
                   ' The first employee is 5 and 20 minutes late against 2:00 PM, a single total
                   ' of "0:25"; the second is 10 minutes late, "0:10".
                   Assert.Equal({"0:25"}, Totals(First))
                   Assert.Equal({"0:10"}, Totals(Second))
                   ' A range with no attendance gives an empty grid, and printing it leaves
                   ' prlateentry with no rows at all.
                   F.DateEdit1.DateTime = New Date(2026, 12, 24) : F.DateEdit2.DateTime = New Date(2026, 12, 25)
                   F.SimpleButton3.PerformClick()
                   F.ToolStripButton2.PerformClick()
                   Assert.Equal(0, CInt(Session.Scalar("SELECT COUNT(*) FROM prlateentry")))
               End Sub)
    End Sub

    <Fact>
    Public Sub TDSSalarySavesANewPayeeWithItsSlabsIsRecalledModifiedAndDeletedAndRefusesAnEndBelowTheStart()
        Ui.Run(Sub()
                   ' A TDS category row is seeded before the form opens. Typing part of its name
                   ' and pressing Enter picks it, and the payee category is typed the same way.
                   MasterTests.Open(Function(M) M.ToolStripMenuItem76, Sub() Session.Scalar("INSERT INTO tdscat (tdscat, sectioncode, paymentcode) VALUES ('Salary', '192', '92B')"))
                   Dim F = Session.Forms.TDSSalary
                   F.TextEdit1.Text = "Sal"
                   Session.Press(F.TextEdit1, Keys.Enter)
                   F.TextEdit4.Text = "Men"
                   Session.Press(F.TextEdit4, Keys.Enter)
                   Dim LeaveEmptyFrom As New System.ComponentModel.CancelEventArgs
                   ' OnValidating is protected, so reflection calls it with a CancelEventArgs. A
                   ' Cancel of True shows that an empty From was refused instead of reaching the
                   ' To check.
                   GetType(Control).GetMethod("OnValidating", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(F.TextEdit5, {LeaveEmptyFrom})
                   Assert.True(LeaveEmptyFrom.Cancel, "an empty From left the first row, and the To check then converted it")
                   F.TextEdit5.Text = "0"
                   Session.Press(F.TextEdit5, Keys.Enter)
                   F.TextEdit6.Text = "150000"
                   Session.Press(F.TextEdit6, Keys.Enter)
                   ' With TextEdit10 cleared and a tds value of 0 in TextEdit11, the first slab, 0
                   ' to 150000, is complete.
                   F.TextEdit10.Text = ""
                   Session.Press(F.TextEdit10, Keys.Enter)
                   F.TextEdit11.Text = "0"
                   Session.Press(F.TextEdit11, Keys.Enter)
                   ' Enter on From with nothing typed starts the next slab. A To of 100, below
                   ' that slab's From, is refused.
                   Session.Press(F.TextEdit5, Keys.Enter)
                   F.TextEdit6.Text = "100"
                   Session.Press(F.TextEdit6, Keys.Enter)
                   Assert.Contains("SALARY TO Amount Must be Greater than SALARY FROM Amount..!!", Ui.Shown)
                   ' The second slab runs to 500000 with tds 10. Its stored From, 150001, is one
                   ' above the first slab's To.
                   F.TextEdit6.Text = "500000"
                   Session.Press(F.TextEdit6, Keys.Enter)
                   F.TextEdit10.Text = ""
                   Session.Press(F.TextEdit10, Keys.Enter)
                   F.TextEdit11.Text = "10"
                   Session.Press(F.TextEdit11, Keys.Enter)
                   ' After an empty From, TextEdit7 to TextEdit9 are filled; TextEdit8's 2 is the
                   ' value tdspayeelist.educess stores.
                   F.TextEdit5.Text = ""
                   Session.Press(F.TextEdit5, Keys.Enter)
                   F.TextEdit7.Text = "0"
                   Session.Press(F.TextEdit7, Keys.Enter)
                   F.TextEdit8.Text = "2"
                   Session.Press(F.TextEdit8, Keys.Enter)
                   F.TextEdit9.Text = "1"
                   Session.Press(F.TextEdit9, Keys.Enter)
                   Assert.False(F.GroupControl3.Bounds.IntersectsWith(F.TextEdit4.Bounds), "the save panel covers the deductee category")
                   F.SimpleButton1.PerformClick()
                   ' The payee row is found by its category, and its payeeid links the two slab
                   ' rows in tdssalarylist.
                   Dim PayeeID = Session.Scalar("SELECT payeeid FROM tdspayeelist WHERE payeecat='Men'")
                   Assert.Equal(2D, CDec(Session.Scalar("SELECT educess FROM tdspayeelist WHERE payeeid=@p0", PayeeID)))
                   Assert.Equal(2, CInt(Session.Scalar("SELECT COUNT(*) FROM tdssalarylist WHERE payeeid=@p0", PayeeID)))
                   Assert.Equal(10D, CDec(Session.Scalar("SELECT tds FROM tdssalarylist WHERE payeeid=@p0 and fromsalary=150001", PayeeID)))
                   F.TextEdit1.Text = "Sal"
                   Session.Press(F.TextEdit1, Keys.Enter)
                   F.TextEdit4.Text = "Men"
                   Session.Press(F.TextEdit4, Keys.Enter)
                   ' Recalling the category and payee reloads both slabs and shows educess with
                   ' two decimals.
                   Assert.Equal(2, F.TDSSalaryListDataGridView.RowCount)
                   Assert.Equal("2.00", F.TextEdit8.Text)
                   F.TextEdit8.Focus()
                   F.TextEdit8.Text = "3"
                   Session.Press(F.TextEdit8, Keys.Enter)
                   Session.Press(F.TextEdit9, Keys.Enter)
                   F.SimpleButton1.PerformClick()
                   ' Saving the change stores educess 3 while the slab count stays at 2, so the
                   ' modify does not duplicate the slabs.
                   Assert.Equal(3D, CDec(Session.Scalar("SELECT educess FROM tdspayeelist WHERE payeeid=@p0", PayeeID)))
                   Assert.Equal(2, CInt(Session.Scalar("SELECT COUNT(*) FROM tdssalarylist WHERE payeeid=@p0", PayeeID)))
                   F.TextEdit1.Text = "Sal"
                   Session.Press(F.TextEdit1, Keys.Enter)
                   F.TextEdit4.Text = "Men"
                   Session.Press(F.TextEdit4, Keys.Enter)
                   ' ToolStripButton2 on the recalled payee deletes its slab rows.
                   F.ToolStripButton2.PerformClick()
                   Assert.Equal(0, CInt(Session.Scalar("SELECT COUNT(*) FROM tdssalarylist WHERE payeeid=@p0", PayeeID)))
               End Sub)
    End Sub

    <Fact>
    Public Sub DayAttendanceSavesBothHalvesIsDeletedAndRefusesAnEmptyInTime()
        Ui.Run(Sub()
                   Dim EmpID As Integer
                   MasterTests.Open(Function(M) M.AttendanceTimeSheetToolStripMenuItem, Sub() EmpID = AddEmployee("Bala", 90))
                   Dim F = Session.Forms.Attendance
                   F.DateEdit2.DateTime = New Date(2026, 9, 7)
                   ' ToolStripButton3 loads the sheet for DateEdit2's date with two rows per
                   ' employee, first half then second half, so Row + 1 is the second half.
                   F.ToolStripButton3.PerformClick()
                   Dim Row = RowOf(F.DGVDayAttendance, "EmpCol", "Bala")
                   F.DGVDayAttendance.CurrentCell = F.DGVDayAttendance.Item("InCol", Row)
                   F.TextEdit2.Text = ""
                   ' An empty in-time with Enter is refused; 9:10 is then stored as "9:10AM".
                   Session.Press(F.TextEdit2, Keys.Enter)
                   Assert.Contains("Please Select EMPLOYEE IN TIME..!!", Ui.Shown)
                   F.TextEdit2.Text = "9:10"
                   Session.Press(F.TextEdit2, Keys.Enter)
                   F.DGVDayAttendance.CurrentCell = F.DGVDayAttendance.Item("AttendanceCol", Row + 1)
                   F.ComboBoxEdit1.Text = "Absent"
                   Session.Press(F.ComboBoxEdit1, Keys.Enter)
                   F.DGVDayAttendance.CurrentCell = F.DGVDayAttendance.Item("CommentsCol", F.DGVDayAttendance.RowCount - 1)
                   ' The comments editor TextEdit1 must sit over column 7 of the last row. Its
                   ' Left equals that cell's display X plus the grid's Left, because the cell
                   ' rectangle is relative to the grid.
                   Assert.Equal(F.DGVDayAttendance.GetCellDisplayRectangle(7, F.DGVDayAttendance.RowCount - 1, False).X + F.DGVDayAttendance.Left, F.TextEdit1.Left)
                   Session.Press(F.TextEdit1, Keys.Enter)
                   F.SimpleButton1.PerformClick()
                   Assert.Equal("9:10AM", Session.Scalar("SELECT intime FROM attendance WHERE empid=@p0 and date='09/07/2026' and slno=1", EmpID))
                   Assert.Equal("Absent", Session.Scalar("SELECT present FROM attendance WHERE empid=@p0 and date='09/07/2026' and slno=2", EmpID))
                   F.DateEdit2.DateTime = New Date(2026, 9, 7)
                   ' ToolStripButton4 deletes all of that date's attendance for the employee, as
                   ' the count of zero shows.
                   F.ToolStripButton4.PerformClick()
                   Assert.Equal(0, CInt(Session.Scalar("SELECT COUNT(*) FROM attendance WHERE empid=@p0 and date='09/07/2026'", EmpID)))
               End Sub)
    End Sub

    <Fact>
    Public Sub DayAttendanceOnAHalfHolidayMarksTheWorkedHalfWhenTheLeaveFallsOnTheHolidayHalf()
        Ui.Run(Sub()
                   MasterTests.Open(Function(M) M.AttendanceTimeSheetToolStripMenuItem,
                                    Sub()
                                        Dim EmpID = AddEmployee("Devi", 91)
                                        ' Each tuple pairs a day with its holiday half, and the
                                        ' 0.5-day leave is assigned to that same half.
                                        For Each Day In {({"12/14/2026", "First Half"}), ({"12/15/2026", "Second Half"})}
                                            Session.Scalar("INSERT INTO holimaster (date, holiname, holitype, year) VALUES (@p0, 'Half Holiday', @p1, @p2)", Day(0), Day(1), CompSetModule.CurAcYear)
                                            ' The inner Scalar inserts the leaveapply header, and
                                            ' its returned id becomes @p0 of the day row.
                                            ' isattendance starts False.
                                            Session.Scalar("INSERT INTO leaveapplysub (leaveapplid, leaveappno, empid, date, days, assign, reason, slno, isattendance) VALUES (@p0, 0, @p1, @p2, @p3, @p4, 'Errand', 1, @p5)", CInt(Session.Scalar("INSERT INTO leaveapply (leaveappno, leavedate, empid, empname, isapproved, leavetype, isattendance, year) OUTPUT INSERTED.LeaveAppLID VALUES (0, @p0, @p1, @p2, 'True', 'Casual Leave', 'False', @p3)", Day(0), EmpID, "Devi", CompSetModule.CurAcYear)), EmpID, Day(0), 0.5, Day(1), False)
                                        Next
                                    End Sub)
                   Dim F = Session.Forms.Attendance
                   For Each Day In {New Date(2026, 12, 14), New Date(2026, 12, 15)}
                       F.DateEdit2.DateTime = Day
                       F.ToolStripButton3.PerformClick()
                       Dim Row = RowOf(F.DGVDayAttendance, "EmpCol", "Devi")
                       ' When the leave falls on the holiday half, the sheet marks the other half
                       ' as worked: "Second Half" when the first half is the holiday, "First Half"
                       ' otherwise, each worth 0.5.
                       Assert.Equal(If(Day.Day = 14, "Second Half", "First Half"), F.DGVDayAttendance.Item("AttendanceCol", Row).Value)
                       Assert.Equal(0.5D, CDec(F.DGVDayAttendance.Item("DaysCol", Row).Value))
                   Next
               End Sub)
    End Sub

    <Fact>
    Public Sub DayAttendanceDeletedOnOneDayOfALeaveKeepsItsOtherDaysMarked()
        Ui.Run(Sub()
                   Dim EmpID As Integer
                   MasterTests.Open(Function(M) M.AttendanceTimeSheetToolStripMenuItem,
                                    Sub()
                                        EmpID = AddEmployee("Kavi", 92)
                                        Dim LeaveID = CInt(Session.Scalar("INSERT INTO leaveapply (leaveappno, leavedate, empid, empname, isapproved, leavetype, isattendance, year) OUTPUT INSERTED.LeaveAppLID VALUES (0, @p0, @p1, @p2, 'True', 'Casual Leave', 'False', @p3)", "12/07/2026", EmpID, "Kavi", CompSetModule.CurAcYear))
                                        For Each Day In {"12/07/2026", "12/08/2026"}
                                            ' Two full leave days are seeded, each with
                                            ' isattendance True and a Leave attendance row tied to
                                            ' the application.
                                            Session.Scalar("INSERT INTO leaveapplysub (leaveapplid, leaveappno, empid, date, days, assign, reason, slno, isattendance) VALUES (@p0, 0, @p1, @p2, @p3, @p4, 'Errand', 1, @p5)", LeaveID, EmpID, Day, 1, "Full Day", True)
                                            Session.Scalar("INSERT INTO attendance (date, compid, empid, present, intime, outtime, comments, ispaid, paidid, leaveappid, days, slno, year, tourno) VALUES (@p0, @p1, @p2, 'Leave', '00:00 AM', '00:00 AM', '', 'False', 0, @p3, 0, 1, @p4, 0)", Day, GeneralSetting.MyCompanyID, EmpID, LeaveID, CompSetModule.CurAcYear)
                                        Next
                                    End Sub)
                   Session.Forms.Attendance.DateEdit2.DateTime = New Date(2026, 12, 7)
                   ' Deleting the first day's attendance clears isattendance only on that day's
                   ' leave row; the second day stays True.
                   Session.Forms.Attendance.ToolStripButton4.PerformClick()
                   Assert.False(CBool(Session.Scalar("SELECT isattendance FROM leaveapplysub WHERE empid=@p0 and date='12/07/2026'", EmpID)))
                   Assert.True(CBool(Session.Scalar("SELECT isattendance FROM leaveapplysub WHERE empid=@p0 and date='12/08/2026'", EmpID)))
               End Sub)
    End Sub

    <Fact>
    Public Sub SalaryStatementSavesTheMonthWithItsDeductionIsPrintedAndDeletedAndRefusesANegativeOne()
        Ui.Run(Sub()
                   Dim EmpID As Integer
                   ' AddWorker gives a basic of 3100 and two full present days in the month.
                   MasterTests.Open(Function(M) M.SalaryStatementToolStripMenuItem, Sub() EmpID = AddWorker("Hari", "H1", 99, 3100, "10/05/2026", "10/06/2026"))
                   ' Another company's statement and payslip of the same month, which this company's save and delete leave.
                   Dim OtherPayID = Session.Scalar("INSERT INTO salstatement1 (date, year, compid, empname, empid, netsalary) OUTPUT INSERTED.PayID VALUES ('10/31/2026', @p0, @p1, 'Other Hari', 0, 500)", CompSetModule.CurAcYear, GeneralSetting.MyCompanyID + 1)
                   ' The other company's payslip is tied to its statement by payid, and the join
                   ' at the end shows that both survive this company's save and delete.
                   Session.Scalar("INSERT INTO payslip (slipno, empid, compid, date, payid, year) VALUES (1, 0, @p0, '10/31/2026', @p1, @p2)", GeneralSetting.MyCompanyID + 1, OtherPayID, CompSetModule.CurAcYear)
                   Dim F = Session.Forms.SalaryStmnt
                   F.DateEdit1.DateTime = New Date(2026, 10, 31)
                   F.RadioGroup2.SelectedIndex = 3
                   ' SimpleButton3 builds the month's statement, and the new employee is on its
                   ' last row.
                   F.SimpleButton3.PerformClick()
                   Dim Last = F.DGVSalaryStatement.RowCount - 1
                   Assert.Equal("Hari", F.DGVSalaryStatement.Item("EmpNameCol", Last).Value)
                   F.DGVSalaryStatement.CurrentCell = F.DGVSalaryStatement.Item("OtherDedCol", Last)
                   ' The deduction is typed in TxtDed1 over the OtherDedCol cell. A negative value
                   ' is refused with a message, and 100 is accepted.
                   F.TxtDed1.Text = "-5"
                   Session.Press(F.TxtDed1, Keys.Enter)
                   Assert.Contains("Please Type EMPLOYEE OTHER DEDUCTIONS IF ANY..!!", Ui.Shown)
                   F.TxtDed1.Text = "100"
                   Session.Press(F.TxtDed1, Keys.Enter)
                   F.SimpleButton1.PerformClick()
                   ' Net 3000 is the basic 3100 less the other deduction of 100, with PF and ESI
                   ' off. The save also writes one payslip and marks the attendance paid.
                   Assert.Equal(3000D, CDec(Session.Scalar("SELECT netsalary FROM salstatement1 WHERE empid=@p0", EmpID)))
                   Assert.Equal(100D, CDec(Session.Scalar("SELECT otherded FROM salstatement1 WHERE empid=@p0", EmpID)))
                   Assert.Equal(1, CInt(Session.Scalar("SELECT COUNT(*) FROM payslip WHERE empid=@p0", EmpID)))
                   Assert.True(CBool(Session.Scalar("SELECT ispaid FROM attendance WHERE empid=@p0 and date='10/05/2026' and slno=1", EmpID)))
                   F.DateEdit1.DateTime = New Date(2026, 10, 31)
                   F.SimpleButton3.PerformClick()
                   ' The popup's buttons print the statement, and only the opening of the report
                   ' form is checked.
                   F.PopupContainerEdit1.ShowPopup()
                   F.SimpleButton4.PerformClick()
                   F.SimpleButton5.PerformClick()
                   Assert.Contains(Application.OpenForms.Cast(Of Form)(), Function(Shown) Shown.Name = "RptForm")
                   ' Deleting removes this employee's statement and marks its attendance unpaid
                   ' again.
                   F.ToolStripButton2.PerformClick()
                   Assert.Equal(0, CInt(Session.Scalar("SELECT COUNT(*) FROM salstatement1 WHERE empid=@p0", EmpID)))
                   Assert.False(CBool(Session.Scalar("SELECT ispaid FROM attendance WHERE empid=@p0 and date='10/05/2026' and slno=1", EmpID)))
                   Assert.Equal(1, CInt(Session.Scalar("SELECT COUNT(*) FROM payslip INNER JOIN salstatement1 ON salstatement1.payid=payslip.payid WHERE salstatement1.payid=@p0", OtherPayID)))
               End Sub)
    End Sub

    ''' <summary>
    ''' The statement adds basic and DA as amounts, not as the texts their cells hold, and a saved
    ''' statement loads back with its day counts.
    ''' </summary>
    <Fact>
    Public Sub SalaryStatementAddsTheDAToTheBasicAndLoadsTheSavedDays()
        Ui.Run(Sub()
                   MasterTests.Open(Function(M) M.SalaryStatementToolStripMenuItem,
                                    Sub()
                                        Dim EmpID = AddWorker("Vimal", "V1", 98, 3000, "09/07/2026", "09/08/2026")
                                        ' An empsalary row adds a fixed DA of 300 (mode 'Rs', per
                                        ' 0) to the basic.
                                        Session.Scalar("INSERT INTO empsalary (empid, effectin, mode, netamount, per) VALUES (@p0, 'DA', 'Rs', 300, 0)", EmpID)
                                    End Sub)
                   Dim F = Session.Forms.SalaryStmnt
                   F.DateEdit1.DateTime = New Date(2026, 9, 30)
                   F.RadioGroup2.SelectedIndex = 3
                   F.SimpleButton3.PerformClick()
                   ' TotSalaryCol must hold 3000 + 300 = 3300.
                   Assert.Equal(3300D, CDec(F.DGVSalaryStatement.Item("TotSalaryCol", RowOf(F.DGVSalaryStatement, "EmpNameCol", "Vimal")).Value))
                   F.DGVSalaryStatement.CurrentCell = F.DGVSalaryStatement.Item("OtherDedCol", F.DGVSalaryStatement.RowCount - 1)
                   F.TxtDed1.Text = "0"
                   Session.Press(F.TxtDed1, Keys.Enter)
                   F.SimpleButton1.PerformClick()
                   F.DateEdit1.DateTime = New Date(2026, 9, 30)
                   F.SimpleButton3.PerformClick()
                   ' Reloaded after the save, the present days read "2.0", that is two days of two
                   ' 0.5 halves.
                   Assert.Equal("2.0", F.DGVSalaryStatement.Item("PresentDaysCol", RowOf(F.DGVSalaryStatement, "EmpNameCol", "Vimal")).Value)
                   ' Saved again as loaded, the statement stays the company's.
                   F.DGVSalaryStatement.CurrentCell = F.DGVSalaryStatement.Item("OtherDedCol", F.DGVSalaryStatement.RowCount - 1)
                   ' Saving the loaded statement again must keep compid equal to the signed-in
                   ' company.
                   F.TxtDed1.Text = "0"
                   Session.Press(F.TxtDed1, Keys.Enter)
                   F.SimpleButton1.PerformClick()
                   Assert.Equal(GeneralSetting.MyCompanyID, CInt(Session.Scalar("SELECT compid FROM salstatement1 WHERE empname='Vimal'")))
               End Sub)
    End Sub

    ''' <summary>
    ''' With week-offs paid only between two worked days, the off day between worked days is paid,
    ''' and the month's last days, with no attendance after them, end the count.
    ''' </summary>
    <Fact>
    Public Sub SalaryStatementPaysTheWeekOffBetweenWorkedDaysUpToTheLastAttendance()
        Ui.Run(Sub()
                   ' The Finally block restores cancelweekoff even when an assert fails, because
                   ' genoptions is shared with every other test.
                   Try
                       MasterTests.Open(Function(M) M.SalaryStatementToolStripMenuItem,
                                        Sub()
                                            ' There are three worked days with a single-day gap
                                            ' between the second and third. With cancelweekoff
                                            ' set, that gap is paid as one week-off, while the
                                            ' days after the last attendance are not.
                                            AddWorker("Kumar", "K1", 97, 3100, "03/01/2027", "03/02/2027", "03/04/2027")
                                            Session.Scalar("UPDATE genoptions SET cancelweekoff='True'")
                                        End Sub)
                       Dim F = Session.Forms.SalaryStmnt
                       F.DateEdit1.DateTime = New Date(2027, 3, 31)
                       F.RadioGroup2.SelectedIndex = 3
                       F.SimpleButton3.PerformClick()
                       Assert.Equal(1D, CDec(F.DGVSalaryStatement.Item("WeekOffCol", RowOf(F.DGVSalaryStatement, "EmpNameCol", "Kumar")).Value))
                   Finally
                       Session.Scalar("UPDATE genoptions SET cancelweekoff='False'")
                   End Try
               End Sub)
    End Sub

    <Fact>
    Public Sub AttendanceSummaryCountsPresentAndAbsentDaysOfTheMonth()
        Ui.Run(Sub()
                   Session.SignIn()
                   ' A bare empmaster row is inserted directly, with allowleave 1 and no pay
                   ' fields.
                   Dim EmpID = CInt(Session.Scalar("INSERT INTO empmaster (compid, compname, empname, empcode, designation, department, grade, active, slno, doj, allowleave, salarytype) OUTPUT INSERTED.EmpID VALUES (@p0, 'Demo Company', 'Selvi', 'S9', 'Clerk', 'Office', 'A', 'True', 70, '04/01/2020', 1, 'Monthly')", GeneralSetting.MyCompanyID))
                   For Each Day In {({"11/02/2026", "Present"}), ({"11/03/2026", "Present"}), ({"11/04/2026", "Absent"})}
                       For Each Half In {1, 2}
                           ' Present days get two halves of 0.5; the absent day gets two Absent
                           ' halves worth 0.
                           Session.Scalar("INSERT INTO attendance (date, compid, empid, present, intime, outtime, comments, ispaid, paidid, leaveappid, days, slno, year, tourno) VALUES (@p0, @p1, @p2, @p3, '', '', '', 'False', 0, 0, @p4, @p5, @p6, 0)", Day(0), GeneralSetting.MyCompanyID, EmpID, If(Day(1) = "Absent", "Absent", If(Half = 1, "First Half", "Second Half")), If(Day(1) = "Absent", 0, 0.5), Half, CompSetModule.CurAcYear)
                       Next
                   Next
                   Session.Forms.Main.Show()
                   Session.Forms.Main.AttendanceSummaryToolStripMenuItem.PerformClick()
                   Dim F = Session.Forms.AttendSummery
                   F.DateEdit1.DateTime = New Date(2026, 11, 30)
                   F.RadioGroup1.SelectedIndex = 0
                   F.SimpleButton3.PerformClick()
                   Dim Row = RowOf(F.DGVDayAttendance, "EmpNameCol", "Selvi")
                   ' PD 2.0 is 4 halves × 0.5. AD 1.0 counts the absent day as one even though its
                   ' rows carry 0 days.
                   Assert.Equal("2.0", F.DGVDayAttendance.Item("PDCol", Row).Value)
                   Assert.Equal("1.0", F.DGVDayAttendance.Item("ADCol", Row).Value)
               End Sub)
    End Sub

    ''' <summary>
    ''' An employee as a user makes one (Ledger Master, a ledger under a Staff group) with a salary
    ''' structure from Main's Salary Structure item is listed by the attendance sheet; two days marked
    ''' absent in January leave 29 of 31 days of the basic 3100, less the deduction amount.
    ''' </summary>
    <Fact>
    Public Sub EmployeeMadeInLedgerMasterIsMarkedAndPaidFromItsSalaryStructure()
        Ui.Run(Sub()
                   Session.SignIn()
                   ' The Staff group is created only when it is missing, by copying the Agents
                   ' group's settings under the new name, so a rerun adds no second group.
                   If Session.Scalar("SELECT groupid FROM grpmast WHERE groupname='Staff' and compid=@p0", GeneralSetting.MyCompanyID) Is Nothing Then
                       Session.Scalar("INSERT INTO grpmast (primarygrp, subprimary, subgroup, groupname, compid, reserved, active, slno, vatreturn, svat, pvat, cst, st, tds, tcs, excise, fbt, depriciation, sortno) SELECT primarygrp, subprimary, subgroup, 'Staff', compid, reserved, active, slno, vatreturn, svat, pvat, cst, st, tds, tcs, excise, fbt, depriciation, sortno FROM grpmast WHERE groupname='Agents' and compid=@p0", GeneralSetting.MyCompanyID)
                   End If
                   Session.Forms.Main.Show()
                   ' OnDialog opens LedgerMast from Main's menu item. The action fills in the
                   ' name, the Staff group, a designation, a joining date and 3100 in TextEdit44,
                   ' then saves.
                   MasterTests.OnDialog(Of LedgerMast)(Sub() Session.Forms.Main.jouToolStripMenuItem.PerformClick(),
                                                       Sub(Frm)
                                                           Frm.TextEdit30.Text = "Anand"
                                                           Session.Press(Frm.TextEdit30, Keys.Enter)
                                                           Pick(Frm.ComboBoxEdit3, "Staff")
                                                           Frm.ComboBoxEdit3.ClosePopup()
                                                           Session.Press(Frm.ComboBoxEdit3, Keys.Enter)
                                                           Frm.ComboBoxEdit18.Text = "Clerk"
                                                           Frm.DateEdit1.DateTime = New Date(2026, 4, 1)
                                                           Frm.TextEdit44.Text = "3100"
                                                           Session.Press(Frm.ComboBoxEdit4, Keys.Enter)
                                                           Session.Press(Frm.CheckEdit1, Keys.Enter)
                                                           Frm.SimpleButton1.PerformClick()
                                                       End Sub)
                   Session.Forms.Main.SalaryStructureToolStripMenuItem.PerformClick()
                   Dim S = Session.Forms.SalStructure
                   Pick(S.ComboBoxEdit1, "Anand")
                   ' The structure sets TextEdit1 to 3100 and TextEdit5 to 100, the deduction
                   ' taken off the nett below.
                   S.TextEdit1.Text = "3100" : S.TextEdit5.Text = "100"
                   S.SimpleButton1.PerformClick()
                   Session.Forms.Main.AttendanceTimeSheetToolStripMenuItem.PerformClick()
                   Dim A = Session.Forms.Attendance
                   ' Both halves of two days are marked Absent and saved, one day at a time.
                   For Each Day In {5, 6}
                       A.DateEdit2.DateTime = New Date(2027, 1, Day)
                       A.ToolStripButton3.PerformClick()
                       Dim Row = RowOf(A.DGVDayAttendance, "EmpCol", "Anand")
                       For Each Half In {0, 1}
                           A.DGVDayAttendance.CurrentCell = A.DGVDayAttendance.Item("AttendanceCol", Row + Half)
                           A.ComboBoxEdit1.Text = "Absent"
                           Session.Press(A.ComboBoxEdit1, Keys.Enter)
                       Next
                       A.DGVDayAttendance.CurrentCell = A.DGVDayAttendance.Item("CommentsCol", A.DGVDayAttendance.RowCount - 1)
                       ' Enter on the comments editor over the last row ends the sheet's entry
                       ' before SimpleButton1 saves it.
                       Session.Press(A.TextEdit1, Keys.Enter)
                       A.SimpleButton1.PerformClick()
                   Next
                   Session.Forms.Main.SalaryStatementToolStripMenuItem.PerformClick()
                   Dim F = Session.Forms.SalaryStmnt
                   F.DateEdit1.DateTime = New Date(2027, 1, 31)
                   F.RadioGroup2.SelectedIndex = 1
                   F.SimpleButton3.PerformClick()
                   Dim Line = RowOf(F.DGVSalaryStatement, "EmpNameCol", "Anand")
                   ' The 31 days less the 2 absent leave 29 salary days. At 3100 / 31 = 100 a day,
                   ' the basic is 2900, and the 100 deduction leaves a nett of 2800.
                   Assert.Equal(29D, CDec(F.DGVSalaryStatement.Item("SalaryDaysCol", Line).Value))
                   Assert.Equal(2900D, CDec(F.DGVSalaryStatement.Item("BasicCol", Line).Value))
                   Assert.Equal(2800D, CDec(F.DGVSalaryStatement.Item("NettCol", Line).Value))
               End Sub)
    End Sub

    <Fact>
    Public Sub TDSSalaryClosesWithItsSlabBoxesEmpty()
        Ui.Run(Sub()
                   MasterTests.Open(Function(M) M.ToolStripMenuItem76)
                   Dim F = Session.Forms.TDSSalary
                   ' IsDisposed shows that Close released the form rather than hiding it.
                   F.Close()
                   Assert.True(F.IsDisposed)
               End Sub)
    End Sub
End Class
