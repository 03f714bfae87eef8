' Builds the monthly attendance view. For the month in DateEdit1, DGVFullAttendance gets one row
' per active employee who has attendance that month, one column per day holding half-day codes,
' and totals of present, absent, leave and tour days. The rows come from three nested queries on
' one connection: an outer list of employee IDs, a master lookup per employee, and a lookup per
' day. A progress bar steps once per employee. The form also opens a Crystal report for the
' selected month, and an employee combo box finds that employee's row in whichever grid tab is
' showing.
Imports System.Data
Imports System.Data.SqlClient
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Configuration
Imports Microsoft.Office.Interop
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls


Partial Public Class Attendance
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Switches to the month tab and rebuilds the grid each time, columns included, so the day
    ''' columns always match the length of the month in DateEdit1.
    ''' </summary>
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        XtraTabControl1.SelectedTabPageIndex = 1
        DGVFullAttendance.Rows.Clear()
        ProgressBarControl1.Properties.Step = 1
        ProgressBarControl1.Properties.PercentView = True
        ProgressBarControl1.Visible = True
        FindProBarMax2()
        With DGVFullAttendance
            .Columns.Clear()
            .AutoGenerateColumns = True
            .AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.DisplayedCellsExceptHeaders
            .BorderStyle = BorderStyle.Fixed3D
            ' Columns are later looked up by lower-case names. DataGridView matches column names
            ' regardless of case, so "compcol" finds "CompCol".
            .Columns.Add("CompCol", "Company")
            .Columns("compcol").Width = 100
            .Columns.Add("empnameCol", "Emp.Name")
            .Columns("empnamecol").Width = 100
            .Columns("empnamecol").Frozen = True
            .Columns.Add("designCol", "Designation")
            .Columns("designcol").Width = 100
            .Columns("designcol").Frozen = True
            ' These hidden columns hold the employee ID, which the combo search matches on, and
            ' the slno value, which the final sort orders by.
            .Columns.Add("EmpIDCol1", "EmpID")
            .Columns("empidcol1").Width = 10
            .Columns("empidcol1").Visible = False
            .Columns.Add("EmpNoCol", "EmpNo")
            .Columns("empnocol").Width = 10
            .Columns("empnocol").Visible = False
            Dim j As Integer
            ' Adds one column per calendar day, named "_1" upwards and headed by the day number. A
            ' 29-day February gives "_1" through "_29". The per-day loop below builds the same
            ' names to address cells.
            For j = 1 To Date.DaysInMonth(Year(DateEdit1.DateTime), Month(DateEdit1.DateTime))
                .Columns.Add("_" & j, j)
                .Columns("_" & j).Width = 30
            Next
            ' Format N1 shows one decimal place, so a total made of half days displays as 12.5.
            .Columns.Add("PresentCol", "Pr.Days")
            .Columns("presentcol").Width = 80
            .Columns("presentcol").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns("presentcol").DefaultCellStyle.Format = "N1"
            .Columns.Add("AbsentCol", "Ab.Days")
            .Columns("absentcol").Width = 80
            .Columns("absentcol").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns("absentcol").DefaultCellStyle.Format = "N1"
            .Columns.Add("LeaveCol", "Lv.Days")
            .Columns("Leavecol").Width = 80
            .Columns("Leavecol").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns("Leavecol").DefaultCellStyle.Format = "N1"
            .Columns.Add("TourCol", "Tour.Days")
            .Columns("tourcol").Width = 80
            .Columns("tourcol").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns("tourcol").DefaultCellStyle.Format = "N1"

            Dim AttendanceSl As Integer = 0
            Dim Attnd, Includecol As String
            Dim i As Integer
            ' Running totals for the current employee. They are set back to zero after each
            ' employee's row is written.
            Dim present, absent, leave, tour, totalDay As Decimal
            Dim MyConnection As String = ConfigurationManager.AppSettings("MyConnectionString")
            Using SQLConnection As New SqlConnection(MyConnection)
                SQLConnection.Open()
                ' Returns each active employee with at least one attendance record in the selected
                ' month and year. GROUP BY makes each employee ID appear once.
                Dim str As String = "Select EmpMaster.EmpID FROM Attendance INNER JOIN EmpMaster ON Attendance.EmpID = EmpMaster.EmpID WHERE empmaster.active='True' and (MONTH(Attendance.Date) = MONTH(@SelDate)) and (YEAR(Attendance.Date) = YEAR(@SelDate)) GROUP BY EmpMaster.EmpID"
                Dim SQLReader As SqlDataReader
                Dim SQLCommand As New SqlCommand(str, SQLConnection)
                ' The query compares only month and year, so any day of the selected month gives
                ' the same employee list.
                SQLCommand.Parameters.Add("@SelDate", SqlDbType.DateTime).Value = CDate(Format(DateEdit1.DateTime, CSDateFormat))
                SQLReader = SQLCommand.ExecuteReader(CommandBehavior.CloseConnection)
                If SQLReader.HasRows Then
                    While SQLReader.Read()
                        ' Fetches the name, designation, ID and slno that label the employee's
                        ' row.
                        Dim strEmp As String = "SELECT  empname, empcode, designation, empid, slno FROM empmaster WHERE empid=@EmpID"
                        Dim SQLCommand1 As New SqlCommand(strEmp, SQLConnection)
                        SQLCommand1.Parameters.AddWithValue("@EmpID", SQLReader("empid"))
                        Dim SQLReader1 As SqlDataReader = SQLCommand1.ExecuteReader(CommandBehavior.CloseConnection)
                        If SQLReader1.HasRows Then
                            SQLReader1.Read()
                            .Rows.Add()

                            ' Cells are addressed through AttendanceSl, the employee counter
                            ' advanced at the end of each pass of the outer loop.
                            .Item("compcol", AttendanceSl).Value = MyCompanyName
                            .Item("empnamecol", AttendanceSl).Value = SQLReader1("empname")
                            .Item("designcol", AttendanceSl).Value = SQLReader1("designation")
                            .Item("empidcol1", AttendanceSl).Value = SQLReader1("empid")
                            .Item("empnocol", AttendanceSl).Value = SQLReader1("slno")

                        End If

                        ' Runs one query per day of the month. A day's records come back in slno
                        ' order, so the first-half entry (slno 1) sets the code before the
                        ' second-half entry (slno 2) appends to it.
                        For i = 1 To Date.DaysInMonth(Year(DateEdit1.DateTime), Month(DateEdit1.DateTime))
                            Dim strAttendance As String = "SELECT * FROM attendance WHERE empid=@EmpID and date=@AttDate ORDER BY slno"
                            Dim SQLCommand2 As New SqlCommand(strAttendance, SQLConnection)
                            SQLCommand2.Parameters.AddWithValue("@EmpID", SQLReader("empid"))
                            ' The day is built as day/month/year text from the loop counter and
                            ' the selected month and year. It is passed through CSDateFormat
                            ' before being sent as a DateTime.
                            SQLCommand2.Parameters.Add("@AttDate", SqlDbType.DateTime).Value = CDate(Format(CDate(i & "/" & Month(DateEdit1.DateTime) & "/" & Year(DateEdit1.DateTime)), CSDateFormat))
                            Dim SQLReader2 As SqlDataReader = SQLCommand2.ExecuteReader(CommandBehavior.CloseConnection)
                            If SQLReader2.HasRows Then
                                ' Cleared for each day with records, so one day's code does not
                                ' run into the next.
                                Attnd = ""
                                While SQLReader2.Read()
                                    ' The half-day codes are P present, T tour, L leave and a
                                    ' absent, with "/" after the first half. For example, slno 1
                                    ' "First Half" plus slno 2 "Tour" gives "P/T". Both halves add
                                    ' their days value to present, and the tour half also adds it
                                    ' to tour.
                                    If SQLReader2("slno") = 1 Then
                                        If SQLReader2("present") = "First Half" Then
                                            Attnd = "P/"
                                            present = present + SQLReader2("days")
                                        ElseIf SQLReader2("present") = "Tour" Then
                                            Attnd = "T/"
                                            ' A tour half counts toward both the present total and
                                            ' the tour total.
                                            present = present + SQLReader2("days")
                                            tour = tour + SQLReader2("days")
                                        ElseIf SQLReader2("present") = "Leave" Then
                                            Attnd = "L/"
                                            ' Leave and absent halves add a fixed 0.5 rather than
                                            ' the record's days value.
                                            leave = leave + 0.5
                                        ElseIf SQLReader2("present") = "Absent" Then
                                            Attnd = "a/"
                                            absent = absent + 0.5
                                        End If
                                    ElseIf SQLReader2("slno") = 2 Then
                                        If SQLReader2("present") = "Second Half" Then
                                            Attnd = Attnd & "P"
                                            present = present + SQLReader2("days")
                                        ElseIf SQLReader2("present") = "Tour" Then
                                            Attnd = Attnd & "T"
                                            present = present + SQLReader2("days")
                                            tour = tour + SQLReader2("days")
                                        ElseIf SQLReader2("present") = "Leave" Then
                                            Attnd = Attnd & "L"
                                            leave = leave + 0.5
                                        ElseIf SQLReader2("present") = "Absent" Then
                                            Attnd = Attnd & "a"
                                            absent = absent + 0.5
                                        End If

                                    End If
                                    ' The cell is rewritten after every record, so it ends up
                                    ' holding the combined code of both halves.
                                    Includecol = "_" & i
                                    .Item(Includecol, AttendanceSl).Value = Attnd

                                End While
                            Else
                                ' A Sunday with no records is shaded Bisque. A Sunday that has
                                ' records shows its codes with the normal colour.
                                If CDate(i & "/" & Month(DateEdit1.DateTime) & "/" & Year(DateEdit1.DateTime)).DayOfWeek = System.DayOfWeek.Sunday Then
                                    Includecol = "_" & i
                                    .Item(Includecol, AttendanceSl).Style.BackColor = Color.Bisque
                                End If
                            End If

                        Next
                        ' Totals are written only when above zero, so a zero total leaves the cell
                        ' empty instead of showing 0.0.
                        If present > 0 Then
                            .Item("presentcol", AttendanceSl).Value = present
                        End If
                        If absent > 0 Then
                            .Item("absentcol", AttendanceSl).Value = absent
                        End If
                        If leave > 0 Then
                            .Item("leavecol", AttendanceSl).Value = leave
                        End If
                        If tour > 0 Then
                            .Item("tourcol", AttendanceSl).Value = tour
                        End If
                        ' Resets the totals before the next employee so each row's sums cover only
                        ' that employee.
                        present = 0
                        absent = 0
                        leave = 0
                        tour = 0
                        AttendanceSl = AttendanceSl + 1
                        ' Steps the bar once per employee and processes pending messages so the
                        ' bar repaints during the long loop.
                        ProgressBarControl1.PerformStep()
                        Me.ProgressBarControl1.Update()
                        My.Application.DoEvents()
                    End While
                Else
                    ' When no employee has attendance in the month, only the column headers remain
                    ' in the grid.
                    MsgBox("ATTENDANCE ENTRY NOT FOUND IN THIS MONTH..!!", MsgBoxStyle.Critical, "WRONG SELECTION..!!")
                End If
            End Using

            ' Rows were added in the grouped query's order. Sorting on the hidden slno column puts
            ' them in employee-number order.
            .Sort(.Columns("empnocol"), System.ComponentModel.ListSortDirection.Ascending)
            ProgressBarControl1.Visible = False
        End With
    End Sub


    Private Sub ToolStripButton8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton8.Click
        SalesRepTour.Show()
    End Sub

    ''' <summary>
    ''' Loads the report file and points every table at the server and database from GetServerName
    ''' and GetDBPathName, using the SQL credentials. It then shows the report in RptForm, limited
    ''' to the selected month.
    ''' </summary>
    Private Sub SimpleButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton3.Click

        Dim reporttitle As String = ""
        Dim myReportDoc As New ReportDocument
        myReportDoc.FileName = Application.StartupPath + "\Reports\SalesVAT.rpt"
        For Each myTable As CrystalDecisions.CrystalReports.Engine.Table In myReportDoc.Database.Tables
            Dim myTableLogonInfo As TableLogOnInfo = myTable.LogOnInfo
            myTableLogonInfo.ConnectionInfo.ServerName = GetServerName()
            myTableLogonInfo.ConnectionInfo.DatabaseName = GetDBPathName()
            myTableLogonInfo.ConnectionInfo.Password = SQLPassword
            myTableLogonInfo.ConnectionInfo.UserID = SQLUserName
            myTable.ApplyLogOnInfo(myTableLogonInfo)
        Next

        With RptForm
            .Text = "EMPLOYEES " & DateEdit1.DateTime & " ATTENDANCE REPORT..."
            .CrystalReportViewer1.ReportSource = myReportDoc
            reporttitle = "EMPLOYEES " & DateEdit1.DateTime & " ATTENDANCE REPORT..."
            ' The selection formula keeps only attendance.date values in the month and year of
            ' DateEdit1, the same filter the month grid's outer query applies.
            .CrystalReportViewer1.SelectionFormula = " MONTH({attendance.date}) =" & Month(DateEdit1.DateTime) & " and YEAR({attendance.date}) =" & Year(DateEdit1.DateTime)
            ' The Title parameter gets the same text as the window caption.
            myReportDoc.SetParameterValue("Title", reporttitle)
            .Show()
        End With
    End Sub

    ''' <summary>
    ''' Reloads the employee list every time the combo gains focus and opens its dropdown at once.
    ''' </summary>
    Private Sub ComboBoxEdit3_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit3.GotFocus
        LoadEmployees()
        ComboBoxEdit3.ShowPopup()
    End Sub

    Private Sub ComboBoxEdit3_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit3.SelectedIndexChanged
        If ComboBoxEdit3.SelectedIndex < 0 Then Exit Sub
        ' Items are LedList entries, and ItemData supplies the ID that must match a row's hidden
        ' ID cell.
        Dim myBinding As LedList = CType(ComboBoxEdit3.Properties.Items(ComboBoxEdit3.SelectedIndex), LedList)
        Dim searchID As Integer = myBinding.ItemData

        ' Searches only the grid on the visible tab. A row matches only when both the displayed
        ' name and the hidden ID agree, which keeps apart employees with the same name. The search
        ' stops at the first match.
        If XtraTabControl1.SelectedTabPageIndex = 0 Then
            Dim i As Integer

            With DGVDayAttendance
                For i = 0 To .RowCount - 1
                    If ComboBoxEdit3.Text = CStr(.Item("empcol", i).Value) And searchID = CInt(.Item("empidcol", i).Value) Then
                        ' Moving CurrentCell selects the row and scrolls it into view.
                        .CurrentCell = .Item("attendancecol", i)
                        Exit Sub
                    End If
                Next
            End With
        ElseIf XtraTabControl1.SelectedTabPageIndex = 1 Then
            Dim i As Integer

            With DGVFullAttendance
                For i = 0 To .RowCount - 1
                    If ComboBoxEdit3.Text = CStr(.Item("empnamecol", i).Value) And searchID = CInt(.Item("empidcol1", i).Value) Then
                        .CurrentCell = .Item("empnamecol", i)
                        Exit Sub
                    End If
                Next
            End With
        End If
    End Sub

    Private Sub ToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem3.Click
        ' Focusing the combo fires its GotFocus handler, which reloads the list and opens the
        ' dropdown.
        ComboBoxEdit3.Focus()
    End Sub

    Private Sub ToolStripMenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem4.Click
        ' Reuses ToolStripButton3's click handler, so the menu item and the button share one code
        ' path.
        ToolStripButton3.PerformClick()
    End Sub

    Private Sub DateEdit1_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DateEdit1.EditValueChanged

    End Sub
End Class
