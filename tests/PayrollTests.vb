Imports easyaccount

''' <summary>Employees, attendance, leave and payroll (issue 16).</summary>
Public Class PayrollTests

    ''' <summary>An employee as the employee master keeps it; returns the new empid.</summary>
    Private Shared Function AddEmployee(ByVal Name As String, ByVal SlNo As Integer) As Integer
        Return CInt(Session.Scalar("INSERT INTO empmaster (compid, empname, empcode, designation, active, slno, doj, dob, basicsalary, da, hra, netsalary, salarytype, applypf, pfno) OUTPUT INSERTED.EmpID VALUES (@p0, @p1, @p2, 'Clerk', 'True', @p3, '04/01/2020', '04/15/1990', 1000, 200, 100, 1300, 'Monthly', 'True', @p2)",
                                   GeneralSetting.MyCompanyID, Name, "E" & SlNo, SlNo))
    End Function

    <Fact>
    Public Sub EmployeeDebitIsSavedForTheSalaryAndAnEmptyAmountRefused()
        Ui.Run(Sub()
                   Session.SignIn()
                   Dim EmpID = AddEmployee("Ravi", 1)
                   Dim F = Session.Forms.EmpDebits
                   F.Show()
                   F.ComboBoxEdit1.SelectedIndex = 0
                   F.DateEdit1.DateTime = New Date(2026, 5, 10)
                   F.TextEdit1.Text = "0"
                   F.SimpleButton1.PerformClick()
                   Assert.Contains("Please Type DEBIT AMOUNT..!!", Ui.Shown)
                   F.TextEdit1.Text = "250"
                   F.SimpleButton1.PerformClick()
                   Assert.Equal(250D, CDec(Session.Scalar("SELECT debitamt FROM empdebit WHERE empid=@p0 and payid=0", EmpID)))
                   Assert.Equal(1, F.DataGridView1.RowCount)
               End Sub)
    End Sub

    <Fact>
    Public Sub EmployeeSortingStoresTheOrder()
        Ui.Run(Sub()
                   Session.SignIn()
                   Dim EmpID = AddEmployee("Anil", 7)
                   Dim F = Session.Forms.EmpSort
                   F.Show()
                   F.DataGridView1.Item("SortNoCol", 0).Value = "3"
                   F.SimpleButton1.PerformClick()
                   Assert.Equal(3, CInt(Session.Scalar("SELECT slno FROM empmaster WHERE empid=@p0", EmpID)))
               End Sub)
    End Sub

    <Fact>
    Public Sub SalaryStructureStoresTheNetSalaryThatTheListShows()
        Ui.Run(Sub()
                   Session.SignIn()
                   Dim EmpID = AddEmployee("Meena", 2)
                   Dim F = Session.Forms.SalStructure
                   F.Show()
                   F.ComboBoxEdit1.SelectedIndex = 0
                   F.TextEdit1.Text = "2000" : F.TextEdit2.Text = "500" : F.TextEdit3.Text = "300" : F.TextEdit4.Text = "10" : F.TextEdit5.Text = "20"
                   F.SimpleButton1.PerformClick()
                   Assert.Equal(2500D, CDec(Session.Scalar("SELECT netsalary FROM empmaster WHERE empid=@p0", EmpID)))
                   Dim L = Session.Forms.ESalList
                   L.Show()
                   Assert.Equal("Total : 2500", L.LabelControl1.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub AttendanceReportsCountPresentDaysAndListInOutTimes()
        Ui.Run(Sub()
                   Session.SignIn()
                   Dim EmpID = AddEmployee("Kumar", 3)
                   Dim Comp = GeneralSetting.MyCompanyID, Yr = CompSetModule.CurAcYear
                   Session.Scalar("INSERT INTO attendance (date, compid, empid, present, intime, outtime, days, slno, year) VALUES ('05/04/2026', @p0, @p1, 'First Half', '09:00', '13:00', 0.5, 1, @p2)", Comp, EmpID, Yr)
                   Session.Scalar("INSERT INTO attendance (date, compid, empid, present, intime, outtime, days, slno, year) VALUES ('05/04/2026', @p0, @p1, 'Second Half', '14:00', '18:00', 0.5, 2, @p2)", Comp, EmpID, Yr)
                   Session.Scalar("INSERT INTO attendance (date, compid, empid, present, intime, outtime, days, slno, year) VALUES ('05/05/2026', @p0, @p1, 'Leave', '', '', 0.5, 1, @p2)", Comp, EmpID, Yr)
                   Dim P = Session.Forms.RptAttPreSum
                   P.Show()
                   P.DateEdit1.DateTime = New Date(2026, 5, 1) : P.DateEdit2.DateTime = New Date(2026, 5, 31)
                   P.SimpleButton1.PerformClick()
                   Assert.Equal(1D, CDec(P.DataGridView1.Item("PresentCol", 0).Value))
                   Dim S = Session.Forms.RptAttSum
                   S.Show()
                   S.DateEdit1.DateTime = New Date(2026, 5, 1) : S.DateEdit2.DateTime = New Date(2026, 5, 31)
                   S.SimpleButton1.PerformClick()
                   Assert.Equal(3, S.DataGridView1.RowCount)
                   Dim R = Session.Forms.InOutRpt
                   R.Show()
                   R.DateEdit1.DateTime = New Date(2026, 5, 4) : R.DateEdit2.DateTime = New Date(2026, 5, 4)
                   R.SimpleButton1.PerformClick()
                   Assert.Equal("09:00", R.DataGridView1.Item("InCol", 0).Value)
                   Dim E = Session.Forms.RptEmpInOut
                   E.Show()
                   E.SimpleButton1.PerformClick()
                   Assert.Contains("Please Select EMPLOYEE NAME..!!", Ui.Shown)
                   E.ComboBoxEdit1.SelectedIndex = 0
                   E.DateEdit1.DateTime = New Date(2026, 5, 1) : E.DateEdit2.DateTime = New Date(2026, 5, 31)
                   E.SimpleButton1.PerformClick()
                   Assert.Equal(3, E.DataGridView1.RowCount)
               End Sub)
    End Sub

    <Fact>
    Public Sub EmployeeReportsListBirthdaysAndTheMaster()
        Ui.Run(Sub()
                   Session.SignIn()
                   AddEmployee("Lakshmi", 4)
                   Session.Scalar("INSERT INTO holimaster (date, holiname, holitype, year) VALUES ('04/14/2026', 'New Year', 'Full Day', @p0)", CompSetModule.CurAcYear)
                   Dim B = Session.Forms.RptBDH
                   B.Show()
                   B.DateEdit1.DateTime = New Date(2026, 4, 1) : B.DateEdit2.DateTime = New Date(2026, 4, 30)
                   B.SimpleButton1.PerformClick()
                   Assert.Equal("New Year", B.DataGridView1.Item("NameCol", 0).Value)
                   Assert.Equal("Lakshmi", B.DataGridView1.Item("NameCol", 1).Value)
                   Dim M = Session.Forms.RptEmpMast
                   M.Show()
                   Assert.Equal("Lakshmi", M.DataGridView1.Item("EmpNameCol", 0).Value)
               End Sub)
    End Sub

    <Fact>
    Public Sub WageRegisterAndForm6ATotalTheSalaryStatements()
        Ui.Run(Sub()
                   Session.SignIn()
                   Dim EmpID = AddEmployee("Suresh", 5)
                   Session.Scalar("INSERT INTO salstatement1 (date, year, compid, empname, empid, salarydays, grosssalary, lessdebit, lessdeposit, epf, esi, otherded, netsalary) VALUES ('04/30/2026', @p0, @p1, 'Suresh', @p2, 30, 1300, 50, 0, 156, 0, 0, 1094)", CompSetModule.CurAcYear, GeneralSetting.MyCompanyID, EmpID)
                   Dim W = Session.Forms.RptRegWages
                   W.Show()
                   W.DateEdit1.DateTime = New Date(2026, 4, 1) : W.DateEdit2.DateTime = New Date(2026, 4, 30)
                   W.SimpleButton1.PerformClick()
                   Assert.Equal(206D, CDec(W.DataGridView1.Item("DeductCol", 0).Value))
                   Dim F = Session.Forms.RptForm6A
                   F.Show()
                   F.DateEdit1.DateTime = New Date(2026, 4, 1) : F.DateEdit2.DateTime = New Date(2026, 4, 30)
                   F.SimpleButton1.PerformClick()
                   Assert.Equal(156D, CDec(F.DataGridView1.Item("EPFCol", 0).Value))
               End Sub)
    End Sub

End Class
