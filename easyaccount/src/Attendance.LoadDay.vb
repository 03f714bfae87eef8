' Fills the day attendance grid for the date in DateEdit2 from the holiday master, the active
' employee list, saved attendance rows, leave applications and sales rep tours. Control runs from
' a full-day holiday check, through a half-day holiday check that picks one or two grid rows per
' employee, into a loop over employees. That loop first looks for saved attendance and otherwise
' builds each half from a leave, a tour or a default present mark. A leave for a half takes
' precedence over whatever is saved or built for it. The columns written here, such as
' leaveappidcol, slnocol and dayscol, are the ones the entry handlers and hover panel read back,
' and all queries share one connection and pass the date as month-first text.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Math
Imports excel = Microsoft.Office.Interop.Excel
Imports DevExpress.XtraEditors
Imports System.Configuration

Partial Public Class Attendance
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Rebuilds the grid for the date in DateEdit2. A full-day holiday stops with a message and
    ''' leaves the grid empty. A half-day holiday gives one row per employee, for the half that is
    ''' still worked. Any other day gives two rows per employee: the first half, then the second
    ''' half.
    ''' </summary>
    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        ' The date picker is switched off before any query reads its value, so every query in this
        ' load sees the same date. No exit path of this method switches it back on.
        Me.DateEdit2.Enabled = False
        ' SQLstring is reused for both holiday queries, for the employee query in either branch,
        ' and for the stored attendance query in the half-day branch.
        Dim SQLstring As String
        Dim firstpart As Integer
        Dim secondpart As Integer
        ' holitype keeps its initial value unless a First Half or Second Half holiday is found for
        ' the date. The later choice between two rows and one row per employee tests exactly that.
        Dim holitype As String = ""
        ' atthalf holds the worked half's number for the date. The per-employee loop in the
        ' half-day branch works out the same number again into atthagk from holitype.
        Dim atthalf As Byte = 0


        ' The title shows the date in the display format CSDateFormat, which is separate from the
        ' MM/dd/yyyy text used in the queries.
        Me.GroupControl3.Text = "Attendance Details on " & Format(Me.DateEdit2.DateTime, CSDateFormat)

        ''clear old data
        Me.DGVDayAttendance.Rows.Clear()

        ' firstpart always points at the current employee's first grid row.
        firstpart = 0
        secondpart = 0
        Me.XtraTabControl1.SelectedTabPageIndex = 0

        ' This is the same app setting that FindProBarMax1 and LoadLeaveDetails read, so the
        ' progress count, the hover panel and this load all query the same database.
        Dim ConnectionString As String = ConfigurationManager.AppSettings("MyConnectionString")

        ' Every command in this method shares this connection. It is disposed when the Using block
        ' ends, including on the early exit for a full-day holiday.
        Using myconnection As New SqlConnection(ConnectionString)
            ' Readers on this connection are not closed before the next command runs; the employee
            ' reader, for example, stays open while each employee's attendance, leave and tour
            ' queries run. SqlClient allows several open readers on one connection only when
            ' Multiple Active Result Sets is enabled in the connection string.
            myconnection.Open()


            ' mycommand and myreader serve the full-day holiday check first. They are then
            ' reassigned to the employee query, whichever layout branch runs.
            Dim mycommand As SqlCommand
            Dim myreader As SqlDataReader
            ' Only a Full Day entry in holimaster stops the load. Half-day entries are looked up
            ' by a separate query further down.
            SQLstring = "SELECT date, holiname, holitype, reason FROM holimaster WHERE holitype='Full Day' and date=@date"
            mycommand = New SqlCommand(SQLstring, myconnection)
            ' Formatting as MM/dd/yyyy drops the time of day, so the match is on the calendar date
            ' only. The value is sent as month-first text.
            mycommand.Parameters.AddWithValue("@date", Format(Me.DateEdit2.DateTime, "MM/dd/yyyy"))
            ' CloseConnection ties the shared connection to this reader's lifetime. None of the
            ' readers in this method is closed in code, so the connection stays open until the
            ' Using block disposes it.
            myreader = mycommand.ExecuteReader(CommandBehavior.CloseConnection)
            ' The grid was already cleared above, so a full-day holiday leaves it empty.
            If myreader.HasRows = True Then
                ' Only the first matching holiday row is read, and its name, type and reason build
                ' the message text.
                myreader.Read()
                ' The same text goes to the status bar and to the message box.
                ToolStripStatusLabel1.Text = "IN HOLIDAY MASTER " & CStr(DateEdit2.DateTime) & " Selected As " & myreader.Item("holiname") & " - " & myreader.Item("holitype") & " - " & myreader.Item("reason")
                ' Timer1 is started together with the status text, as the entry handlers also do
                ' when they post a message. Those handlers turn it off again after a valid entry.
                Timer1.Enabled = True
                XtraMessageBox.Show("IN HOLIDAY MASTER " & CStr(DateEdit2.DateTime) & " Selected As " & myreader.Item("holiname") & " - " & myreader.Item("holitype") & " - " & myreader.Item("reason"), "HOLYDAY..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Me.DateEdit2.Focus()
                ' This exit comes before the progress bar is shown and before ToolStripButton3 is
                ' disabled, so neither needs restoring. The Using block still disposes the
                ' connection on the way out.
                Exit Sub
            Else
                Dim rdr As SqlDataReader
                Dim mmd As SqlCommand

                ' This is checked only when no Full Day entry exists. If several half-day entries
                ' match, only the first one read is used.
                SQLstring = "SELECT holitype FROM holimaster WHERE (holitype='First Half' OR holitype='Second Half') and date=@date"
                ' This command opens its reader while the full-day holiday reader is still open on
                ' the same connection.
                mmd = New SqlCommand(SQLstring, myconnection)
                mmd.Parameters.AddWithValue("@date", Format(Me.DateEdit2.DateTime, "MM/dd/yyyy"))
                rdr = mmd.ExecuteReader(CommandBehavior.CloseConnection)
                If rdr.HasRows = True Then
                    rdr.Read()
                    ' The query matches only First Half or Second Half, so holitype holds one of
                    ' those two texts when a row exists.
                    holitype = rdr.Item("holitype")

                    ' The number names the half that is still worked. A First Half holiday leaves
                    ' slot 2, and a Second Half holiday leaves slot 1.
                    If holitype = "First Half" Then
                        atthalf = 2
                    ElseIf holitype = "Second Half" Then
                        atthalf = 1
                    End If
                End If


                ' With Step 1 and one PerformStep per employee, the bar counts employees read. Its
                ' maximum comes from FindProBarMax1.
                Me.ProgressBarControl1.Properties.Step = 1
                ' PercentView makes the bar show progress as a percentage of its maximum rather
                ' than as a raw position.
                Me.ProgressBarControl1.Properties.PercentView = True
                Me.ProgressBarControl1.Visible = True
                ' The load button stays disabled while rows are built, because DoEvents in the
                ' loop lets clicks through and a second click would start another load into the
                ' same grid. It is turned back on at the end of the method.
                Me.ToolStripButton3.Enabled = False

                ' FindProBarMax1 counts active employees whose joining date is on or before the
                ' same date, the same filter as the employee query below. The bar therefore
                ' reaches its maximum on the last employee. It opens its own connection.
                FindProBarMax1()

                ' An empty holitype means no half-day holiday was found, which gives the two-row
                ' layout. Otherwise the Else branch builds one row per employee.
                If holitype = "" Then
                    ' Only active staff who joined on or before the selected date are loaded.
                    ' ORDER BY slno fixes the order of rows in the grid.
                    SQLstring = "SELECT empname, empid, compid, empcode FROM empmaster WHERE active='True' and doj <=@date and active='True' ORDER BY slno"
                    ' The doj comparison uses the same month-first date text, so an employee whose
                    ' joining date equals the selected date is included.
                    mycommand = New SqlCommand(SQLstring, myconnection)
                    mycommand.Parameters.AddWithValue("@date", Format(Me.DateEdit2.DateTime, "MM/dd/yyyy"))
                    myreader = mycommand.ExecuteReader(CommandBehavior.CloseConnection)
                    If myreader.HasRows = True Then
                        ' Each pass handles one employee while myreader stays on that employee's
                        ' row. Every per-employee query below takes empid and compid from it.
                        While myreader.Read()
                            With Me.DGVDayAttendance
                                ' Each employee gets two rows. Row firstpart is the first half
                                ' (slno 1) and firstpart + 1 is the second half (slno 2). For
                                ' example, the third employee read fills rows 4 and 5.
                                .Rows.Add(2)
                                ' Company name, employee name and code go on the first-half row
                                ' only. The second row of the pair gets just the ids, written
                                ' later by whichever branch fills it.
                                .Item("companycol", firstpart).Value = GeneralSetting.MyCompanyName
                                .Item("empcol", firstpart).Value = myreader.Item("empname")
                                .Item("empcodecol", firstpart).Value = myreader.Item("empcode")
                                ' empidcol is what LoadLeaveDetails receives when the mouse is
                                ' over the leave column. compidcol is the key passed to
                                ' GeneralSetting for default shift times, here and in the
                                ' attendance editor.
                                .Item("empidcol", firstpart).Value = myreader.Item("empid")
                                .Item("compidcol", firstpart).Value = myreader.Item("compid")

                                ' secondpart starts on this employee's first-half row and moves
                                ' down one row per stored attendance row.
                                secondpart = firstpart
                                ' myreader2, mycommand2 and strsql2 serve the stored attendance
                                ' query. The no-attendance path further down reuses them for the
                                ' sales tour lookup.
                                Dim myreader2 As SqlDataReader
                                Dim mycommand2 As SqlCommand
                                Dim strsql2 As String
                                Dim srno As Byte
                                ' In Visual Basic a local declared inside a loop without an
                                ' initializer keeps its value from the previous pass. This reset
                                ' is what makes srno start from 0 for every employee.
                                srno = 0
                                ' Stored rows come back in slno order and are written from
                                ' firstpart onward. The layout therefore expects no more than the
                                ' two rows added for this employee.
                                strsql2 = "SELECT * FROM attendance WHERE date=@date" & " and empid=@empid" & " ORDER BY slno"
                                ' The date filter is an equality on the month-first text, so only
                                ' rows saved for exactly this calendar date are returned.
                                mycommand2 = New SqlCommand(strsql2, myconnection)
                                mycommand2.Parameters.AddWithValue("@date", Format(Me.DateEdit2.DateTime, "MM/dd/yyyy"))
                                mycommand2.Parameters.AddWithValue("@empid", myreader.Item("empid"))
                                ' This reader opens while the employee reader is still partway
                                ' through its rows on the same connection.
                                myreader2 = mycommand2.ExecuteReader(CommandBehavior.CloseConnection)
                                If myreader2.HasRows = True Then
                                    ' Each stored row fills the grid row at secondpart, so the
                                    ' rows arrive in the order of the pair added above: first-half
                                    ' row first, then the second-half row.
                                    While myreader2.Read()
                                        ' This is set whenever stored attendance exists for an
                                        ' employee on this date. Nothing in this method clears it.
                                        modkey = True
                                        ' srno counts the stored rows read so far. That count, not
                                        ' the stored slno column, picks which half's leave query
                                        ' runs and what goes into slnocol.
                                        srno = CByte(srno + 1)

                                        ' The ids are set on every row that is filled, because
                                        ' only the first row got them above.
                                        .Item("empidcol", secondpart).Value = myreader.Item("empid")
                                        .Item("compidcol", secondpart).Value = myreader.Item("compid")


                                        Dim strsql As String
                                        strsql = ""
                                        Dim myreader1 As SqlDataReader
                                        Dim mycommand1 As SqlCommand

                                        ' The first stored row is treated as the first half and
                                        ' the second stored row as the second half. A Full Day
                                        ' leave matches both.
                                        If srno = 1 Then
                                            strsql = "SELECT LeaveApply.IsApproved, LeaveApply.LeaveAppLID, LeaveApply.LeaveType, LeaveApplySub.Reason FROM LeaveApply INNER JOIN LeaveApplySub ON LeaveApply.LeaveAppLID = LeaveApplySub.LeaveAppLID" & " WHERE LeaveApply.EmpID =@empid AND LeaveApplySub.Date = @date AND (LeaveApplySub.Assign = 'First Half' OR LeaveApplySub.Assign = 'Full Day')"
                                        ElseIf srno = 2 Then
                                            strsql = "SELECT LeaveApply.IsApproved, LeaveApply.LeaveAppLID, LeaveApply.LeaveType, LeaveApplySub.Reason FROM LeaveApply INNER JOIN LeaveApplySub ON LeaveApply.LeaveAppLID = LeaveApplySub.LeaveAppLID" & " WHERE LeaveApply.EmpID =@empid AND LeaveApplySub.Date = @date AND (LeaveApplySub.Assign = 'Second Half' OR LeaveApplySub.Assign = 'Full Day')"
                                        End If
                                        ' If a third stored row is read, srno is 3, neither query
                                        ' text above is chosen, and the command is built with the
                                        ' empty strsql.
                                        mycommand1 = New SqlCommand(strsql, myconnection)
                                        mycommand1.Parameters.AddWithValue("@empid", myreader.Item("empid"))
                                        mycommand1.Parameters.AddWithValue("@date", Format(Me.DateEdit2.DateTime, "MM/dd/yyyy"))
                                        myreader1 = mycommand1.ExecuteReader(CommandBehavior.CloseConnection)
                                        ' A leave application for this half overrides the stored
                                        ' attendance. The half gets zero days, 00:00 AM times and
                                        ' the leave id, and the stored values are not shown.
                                        If myreader1.HasRows = True Then
                                            ' Only the first leave row is used. If more than one
                                            ' application covers this half, the one the server
                                            ' returns first fills the row.
                                            myreader1.Read()
                                            'Attendance 
                                            .Item("incol", secondpart).Value = "00:00 AM"
                                            .Item("outcol", secondpart).Value = "00:00 AM"
                                            ' IsApproved is compared as text. A value other than
                                            ' "True" or "False" leaves the attendance and comment
                                            ' cells of this row unset.
                                            If myreader1.Item("isapproved") = "True" Then
                                                .Item("commentscol", secondpart).Value = "Approved " & myreader1.Item("leavetype") & " For " & myreader1.Item("reason")
                                                .Item("commentscol", secondpart).Style.ForeColor = Color.Green
                                                .Item("attendancecol", secondpart).Value = "Leave"
                                            ElseIf myreader1.Item("isapproved") = "False" Then
                                                ' A rejected application shows the half as Absent
                                                ' with a red comment, and an approved one shows it
                                                ' as Leave in green. Both still count 0 days below.
                                                .Item("commentscol", secondpart).Value = "NOT Approved " & myreader1.Item("leavetype") & " For " & myreader1.Item("reason")
                                                .Item("commentscol", secondpart).Style.ForeColor = Color.Red
                                                .Item("attendancecol", secondpart).Value = "Absent"
                                            End If
                                            ' A non-zero leave id here lets the attendance editor
                                            ' keep a Leave selection on this row. It also makes
                                            ' hovering over column 7 show the application's
                                            ' details.
                                            .Item("leaveappidcol", secondpart).Value = myreader1.Item("leaveapplid")
                                            ' A leave half is written as unpaid with paid id 0,
                                            ' whatever the stored row it replaces held.
                                            .Item("ispaidcol", secondpart).Value = "False"
                                            .Item("paididcol", secondpart).Value = 0
                                            ' slnocol gets the read count, 1 or 2.
                                            ' TextEdit2_KeyDown reads it to give a Tour row
                                            ' numbered 1 an AM in time.
                                            .Item("slnocol", secondpart).Value = srno
                                            ' Days are written as the number 0 here, while the
                                            ' attendance editor writes the text "0" or "0.5" into
                                            ' the same column.
                                            .Item("dayscol", secondpart).Value = 0
                                            .Item("tournocol", secondpart).Value = 0
                                        Else
                                            ' No leave covers this half, so the stored row is
                                            ' shown as saved, except that slnocol takes the read
                                            ' count. For example, a single stored row with slno 2
                                            ' still lands on the first-half row with slnocol 1,
                                            ' and the first-half leave query is the one run for
                                            ' it.
                                            .Item("attendancecol", secondpart).Value = myreader2.Item("present")
                                            .Item("incol", secondpart).Value = myreader2.Item("intime")
                                            .Item("outcol", secondpart).Value = myreader2.Item("outtime")
                                            .Item("commentscol", secondpart).Value = myreader2.Item("comments")
                                            .Item("ispaidcol", secondpart).Value = myreader2.Item("ispaid")
                                            .Item("paididcol", secondpart).Value = myreader2.Item("paidid")
                                            .Item("leaveappidcol", secondpart).Value = myreader2.Item("leaveappid")
                                            .Item("slnocol", secondpart).Value = srno
                                            .Item("dayscol", secondpart).Value = myreader2.Item("days")
                                            .Item("tournocol", secondpart).Value = myreader2.Item("tourno")
                                        End If
                                        ' secondpart moves down one row, so a second stored row
                                        ' fills firstpart + 1.
                                        secondpart = secondpart + 1
                                    End While
                                Else
                                    ' With no stored attendance, each half is built in this order:
                                    ' leave first, then a sales tour, and otherwise present for
                                    ' that half.
                                    For thirdpart As Integer = firstpart To firstpart + 1
                                        ' The loop makes exactly two passes, for row firstpart and
                                        ' then firstpart + 1. This test sends the first pass to
                                        ' the first-half lookups and the second pass to the
                                        ' second-half lookups.
                                        If thirdpart = firstpart Then


                                            Dim strsql1 As String
                                            Dim mycommand1 As SqlCommand
                                            Dim myreader1 As SqlDataReader

                                            ' This is the same first-half leave query as the
                                            ' stored-row path, so a leave shows the same way
                                            ' whether or not attendance was saved.
                                            strsql1 = "SELECT LeaveApply.IsApproved, LeaveApply.LeaveAppLID, LeaveApply.LeaveType, LeaveApplySub.Reason FROM LeaveApply INNER JOIN LeaveApplySub ON LeaveApply.LeaveAppLID = LeaveApplySub.LeaveAppLID" & " WHERE LeaveApply.EmpID =@empid AND LeaveApplySub.Date = @date AND (LeaveApplySub.Assign = 'First Half' OR LeaveApplySub.Assign = 'Full Day')"
                                            mycommand1 = New SqlCommand(strsql1, myconnection)
                                            mycommand1.Parameters.AddWithValue("@empid", myreader.Item("empid"))
                                            mycommand1.Parameters.AddWithValue("@date", Format(Me.DateEdit2.DateTime, "MM/dd/yyyy"))
                                            myreader1 = mycommand1.ExecuteReader(CommandBehavior.CloseConnection)
                                            If myreader1.HasRows = True Then
                                                myreader1.Read()
                                                ' The ids are written inside each branch because
                                                ' nothing earlier set them on the second row. On the
                                                ' first row they repeat the values already set.
                                                .Item("empidcol", thirdpart).Value = myreader.Item("empid")
                                                .Item("compidcol", thirdpart).Value = myreader.Item("compid")

                                                'Attendance 
                                                .Item("incol", thirdpart).Value = "00:00 AM"
                                                .Item("outcol", thirdpart).Value = "00:00 AM"
                                                ' If IsApproved is neither "True" nor "False", this
                                                ' first-half row keeps empty attendance and comment
                                                ' cells. The second-half branch below presets Leave
                                                ' instead.
                                                If myreader1.Item("isapproved") = "True" Then
                                                    .Item("commentscol", thirdpart).Value = "Approved " & myreader1.Item("leavetype") & " For " & myreader1.Item("reason")
                                                    .Item("commentscol", thirdpart).Style.ForeColor = Color.Green
                                                    .Item("attendancecol", thirdpart).Value = "Leave"
                                                ElseIf myreader1.Item("isapproved") = "False" Then
                                                    .Item("commentscol", thirdpart).Value = "NOT Approved " & myreader1.Item("leavetype") & " For " & myreader1.Item("reason")
                                                    .Item("commentscol", thirdpart).Style.ForeColor = Color.Red
                                                    .Item("attendancecol", thirdpart).Value = "Absent"
                                                End If
                                                .Item("leaveappidcol", thirdpart).Value = myreader1.Item("leaveapplid")
                                                .Item("ispaidcol", thirdpart).Value = "False"
                                                .Item("paididcol", thirdpart).Value = 0
                                                ' The first-half row always gets slno 1 in this
                                                ' path, whichever source fills it.
                                                .Item("slnocol", thirdpart).Value = 1
                                                .Item("dayscol", thirdpart).Value = 0
                                                .Item("tournocol", thirdpart).Value = 0

                                            Else

                                                ' This is reached only when no leave covers the
                                                ' first half. A tour takes priority over the default
                                                ' present mark.
                                                strsql2 = "SELECT tourno FROM salesreptour WHERE empid =@empid AND date = @date AND (tourday = 'First Half' OR tourday = 'Full Day')"
                                                mycommand2 = New SqlCommand(strsql2, myconnection)
                                                mycommand2.Parameters.AddWithValue("@empid", myreader.Item("empid"))
                                                mycommand2.Parameters.AddWithValue("@date", Format(Me.DateEdit2.DateTime, "MM/dd/yyyy"))
                                                myreader2 = mycommand2.ExecuteReader(CommandBehavior.CloseConnection)
                                                If myreader2.HasRows = True Then
                                                    ' Only the first tour row is read. If several tours
                                                    ' cover this half, the tour number is the one
                                                    ' returned first.
                                                    myreader2.Read()
                                                    .Item("empidcol", thirdpart).Value = myreader.Item("empid")
                                                    .Item("compidcol", thirdpart).Value = myreader.Item("compid")

                                                    ' A Tour row counts the same half day as a present
                                                    ' mark but carries the tour number from
                                                    ' salesreptour.
                                                    .Item("attendancecol", thirdpart).Value = "Tour"
                                                    ' Default times come from company settings keyed by
                                                    ' compid. This row takes the first-half in and out
                                                    ' times, and the second row takes the second-half
                                                    ' times.
                                                    .Item("incol", thirdpart).Value = GeneralSetting.GetFirstIn(myreader.Item("compid"))
                                                    .Item("outcol", thirdpart).Value = GeneralSetting.GetFirstOut(myreader.Item("compid"))
                                                    .Item("commentscol", thirdpart).Value = ""
                                                    ' A leave id of 0 means that picking Leave for this
                                                    ' row in the attendance editor is turned back to
                                                    ' Absent.
                                                    .Item("leaveappidcol", thirdpart).Value = 0
                                                    .Item("ispaidcol", thirdpart).Value = "False"
                                                    .Item("paididcol", thirdpart).Value = 0
                                                    .Item("slnocol", thirdpart).Value = 1
                                                    ' A worked or toured half counts 0.5 days and a
                                                    ' leave half counts 0. For example, a day present in
                                                    ' both halves totals 1.0.
                                                    .Item("dayscol", thirdpart).Value = 0.5
                                                    .Item("tournocol", thirdpart).Value = myreader2.Item("tourno")
                                                Else
                                                    .Item("empidcol", thirdpart).Value = myreader.Item("empid")
                                                    .Item("compidcol", thirdpart).Value = myreader.Item("compid")
                                                    ' With no leave and no tour for the first half, the
                                                    ' row defaults to present for that half, using the
                                                    ' company's shift times.
                                                    .Item("attendancecol", thirdpart).Value = "First Half"
                                                    .Item("incol", thirdpart).Value = GeneralSetting.GetFirstIn(myreader.Item("compid"))
                                                    .Item("outcol", thirdpart).Value = GeneralSetting.GetFirstOut(myreader.Item("compid"))
                                                    .Item("commentscol", thirdpart).Value = ""
                                                    .Item("leaveappidcol", thirdpart).Value = 0
                                                    .Item("ispaidcol", thirdpart).Value = "False"
                                                    .Item("paididcol", thirdpart).Value = 0
                                                    .Item("slnocol", thirdpart).Value = 1
                                                    ' 0.5 is the same day value the attendance editor
                                                    ' assigns when First Half is chosen.
                                                    .Item("dayscol", thirdpart).Value = 0.5
                                                    .Item("tournocol", thirdpart).Value = 0
                                                End If
                                            End If
                                        Else

                                            Dim strsql1 As String
                                            Dim mycommand1 As SqlCommand
                                            Dim myreader1 As SqlDataReader

                                            ' The second pass repeats the lookup order for the
                                            ' second half. A Full Day leave found by the first
                                            ' pass also matches here, so both rows of the pair
                                            ' show it.
                                            strsql1 = "SELECT LeaveApply.IsApproved, LeaveApply.LeaveAppLID, LeaveApply.LeaveType, LeaveApplySub.Reason FROM LeaveApply INNER JOIN LeaveApplySub ON LeaveApply.LeaveAppLID = LeaveApplySub.LeaveAppLID" & " WHERE LeaveApply.EmpID =@empid AND LeaveApplySub.Date = @date AND (LeaveApplySub.Assign = 'Second Half' OR LeaveApplySub.Assign = 'Full Day')"
                                            mycommand1 = New SqlCommand(strsql1, myconnection)
                                            mycommand1.Parameters.AddWithValue("@empid", myreader.Item("empid"))
                                            mycommand1.Parameters.AddWithValue("@date", Format(Me.DateEdit2.DateTime, "MM/dd/yyyy"))
                                            myreader1 = mycommand1.ExecuteReader(CommandBehavior.CloseConnection)
                                            If myreader1.HasRows = True Then
                                                myreader1.Read()
                                                .Item("empidcol", thirdpart).Value = myreader.Item("empid")
                                                .Item("compidcol", thirdpart).Value = myreader.Item("compid")

                                                ' This is preset to Leave, so an IsApproved value
                                                ' other than "True" or "False" still shows Leave on
                                                ' this row.
                                                .Item("attendancecol", thirdpart).Value = "Leave"
                                                .Item("incol", thirdpart).Value = "00:00 AM"
                                                .Item("outcol", thirdpart).Value = "00:00 AM"
                                                If myreader1.Item("isapproved") = "True" Then
                                                    .Item("commentscol", thirdpart).Value = "Approved " & myreader1.Item("leavetype") & " For " & myreader1.Item("reason")
                                                    .Item("commentscol", thirdpart).Style.ForeColor = Color.Green
                                                    .Item("attendancecol", thirdpart).Value = "Leave"
                                                ElseIf myreader1.Item("isapproved") = "False" Then
                                                    .Item("commentscol", thirdpart).Value = "NOT Approved " & myreader1.Item("leavetype") & " For " & myreader1.Item("reason")
                                                    .Item("commentscol", thirdpart).Style.ForeColor = Color.Red
                                                    .Item("attendancecol", thirdpart).Value = "Absent"
                                                End If
                                                .Item("leaveappidcol", thirdpart).Value = myreader1.Item("leaveapplid")
                                                .Item("ispaidcol", thirdpart).Value = "False"
                                                .Item("paididcol", thirdpart).Value = 0
                                                ' slno 2 marks the second-half row.
                                                ' TextEdit2_KeyDown gives a Tour row with any number
                                                ' other than 1 a PM in time.
                                                .Item("slnocol", thirdpart).Value = 2
                                                .Item("dayscol", thirdpart).Value = 0
                                                .Item("tournocol", thirdpart).Value = 0
                                            Else


                                                ' A Full Day tour matches both this query and the
                                                ' first-half one, so both rows become Tour at 0.5
                                                ' days each and the pair totals 1.0 day.
                                                strsql2 = "SELECT tourno FROM salesreptour WHERE empid =@empid AND date = @date AND (tourday = 'Second Half' OR tourday = 'Full Day')"
                                                mycommand2 = New SqlCommand(strsql2, myconnection)
                                                mycommand2.Parameters.AddWithValue("@empid", myreader.Item("empid"))
                                                mycommand2.Parameters.AddWithValue("@date", Format(Me.DateEdit2.DateTime, "MM/dd/yyyy"))
                                                myreader2 = mycommand2.ExecuteReader(CommandBehavior.CloseConnection)
                                                If myreader2.HasRows = True Then
                                                    myreader2.Read()
                                                    .Item("empidcol", thirdpart).Value = myreader.Item("empid")
                                                    .Item("compidcol", thirdpart).Value = myreader.Item("compid")

                                                    .Item("attendancecol", thirdpart).Value = "Tour"
                                                    ' Second-half rows take their in and out times from
                                                    ' the second-half settings for the employee's
                                                    ' compid.
                                                    .Item("incol", thirdpart).Value = GeneralSetting.GetSecondIn(myreader.Item("compid"))
                                                    .Item("outcol", thirdpart).Value = GeneralSetting.GetSecondOut(myreader.Item("compid"))
                                                    .Item("commentscol", thirdpart).Value = ""
                                                    .Item("leaveappidcol", thirdpart).Value = 0
                                                    .Item("ispaidcol", thirdpart).Value = "False"
                                                    .Item("paididcol", thirdpart).Value = 0
                                                    .Item("slnocol", thirdpart).Value = 2
                                                    .Item("dayscol", thirdpart).Value = 0.5
                                                    .Item("tournocol", thirdpart).Value = myreader2.Item("tourno")
                                                Else
                                                    .Item("empidcol", thirdpart).Value = myreader.Item("empid")
                                                    .Item("compidcol", thirdpart).Value = myreader.Item("compid")
                                                    ' The default second-half mark mirrors the
                                                    ' first-half default, with slno 2 and the
                                                    ' second-half shift times.
                                                    .Item("attendancecol", thirdpart).Value = "Second Half"
                                                    .Item("incol", thirdpart).Value = GeneralSetting.GetSecondIn(myreader.Item("compid"))
                                                    .Item("outcol", thirdpart).Value = GeneralSetting.GetSecondOut(myreader.Item("compid"))
                                                    .Item("commentscol", thirdpart).Value = ""
                                                    .Item("leaveappidcol", thirdpart).Value = 0
                                                    .Item("ispaidcol", thirdpart).Value = "False"
                                                    .Item("paididcol", thirdpart).Value = 0
                                                    .Item("slnocol", thirdpart).Value = 2
                                                    .Item("dayscol", thirdpart).Value = 0.5
                                                    .Item("tournocol", thirdpart).Value = 0
                                                End If
                                            End If
                                        End If
                                    Next
                                End If

                                ' This keeps firstpart on the next employee's first-half row, so
                                ' it must match the two rows added above.
                                firstpart = firstpart + 2
                            End With

                            ' The bar moves one step per employee, whichever path filled that
                            ' employee's rows.
                            Me.ProgressBarControl1.PerformStep()
                            ' Update repaints the bar at once instead of waiting for the next
                            ' paint message.
                            Me.ProgressBarControl1.Update()


                            ' This lets the form repaint and handle input between employees, so
                            ' the progress bar moves during a long load.
                            My.Application.DoEvents()

                        End While
                        With Me.DGVDayAttendance
                            ' This is reached only after at least one employee was read, so row 0
                            ' exists.
                            .CurrentCell = .Item("attendancecol", 0)
                        End With
                        Me.ProgressBarControl1.Visible = False

                    End If
                Else

                    ' The half-day branch reads the same active employees in the same slno order
                    ' as the two-row branch.
                    SQLstring = "SELECT empname,  empid, compid, empcode FROM empmaster WHERE active='True' and doj <=@date and active='True' ORDER BY slno"
                    mycommand = New SqlCommand(SQLstring, myconnection)
                    mycommand.Parameters.AddWithValue("@date", Format(Me.DateEdit2.DateTime, "MM/dd/yyyy"))
                    myreader = mycommand.ExecuteReader(CommandBehavior.CloseConnection)
                    If myreader.HasRows = True Then
                        While myreader.Read()
                            With Me.DGVDayAttendance
                                ' A half-day holiday adds only one row per employee, so firstpart
                                ' advances by 1 below. For example, the third employee lands on
                                ' row 2.
                                .Rows.Add()
                                ' Name, code and ids all go on this one row, since it is the
                                ' employee's only row for the date.
                                .Item("companycol", firstpart).Value = GeneralSetting.MyCompanyName
                                .Item("empcol", firstpart).Value = myreader.Item("empname")
                                .Item("empcodecol", firstpart).Value = myreader.Item("empcode")
                                .Item("empidcol", firstpart).Value = myreader.Item("empid")
                                .Item("compidcol", firstpart).Value = myreader.Item("compid")

                                ' secondpart starts equal to firstpart. The stored-row loop below
                                ' runs only while the two are still equal.
                                secondpart = firstpart
                                ' This uses the same mapping as atthalf: 2 when the first half is
                                ' the holiday, 1 when the second half is. It selects the leave
                                ' query and is written to slnocol in place of any stored slno.
                                Dim atthagk As Byte
                                ' atthagk is worked out again for each employee from holitype,
                                ' which does not change during the load.
                                atthagk = 0
                                If holitype = "First Half" Then
                                    atthagk = 2
                                ElseIf holitype = "Second Half" Then
                                    atthagk = 1
                                End If
                                Dim rdr1 As SqlDataReader
                                Dim cmd1 As SqlCommand

                                ' On a First Half holiday the rows are read in descending slno, so
                                ' a stored second-half row comes first. For example, stored slno 1
                                ' and 2 are read as 2 then 1, and only the slno 2 row is used.
                                SQLstring = "SELECT * FROM attendance WHERE date=@date" & " and empid=@empid" & " ORDER BY slno" & If(atthagk = 2, " DESC", "")
                                cmd1 = New SqlCommand(SQLstring, myconnection)
                                cmd1.Parameters.AddWithValue("@date", Format(Me.DateEdit2.DateTime, "MM/dd/yyyy"))
                                cmd1.Parameters.AddWithValue("@empid", myreader.Item("empid"))
                                rdr1 = cmd1.ExecuteReader(CommandBehavior.CloseConnection)
                                If rdr1.HasRows = True Then
                                    ' AndAlso skips the Read call once secondpart has moved past
                                    ' firstpart, so at most one stored row fills the single grid
                                    ' row. Any further stored rows for the date are not read.
                                    While secondpart = firstpart AndAlso rdr1.Read()
                                        .Item("empidcol", secondpart).Value = myreader.Item("empid")
                                        .Item("compidcol", secondpart).Value = myreader.Item("compid")

                                        Dim strsql1 As String
                                        strsql1 = ""
                                        ' Only a leave for the worked half, or a Full Day leave,
                                        ' replaces the stored row.
                                        If atthagk = 1 Then
                                            ' atthagk 1 means the second half is the holiday, so
                                            ' the first-half leave query applies. atthagk 2
                                            ' selects the second-half query.
                                            strsql1 = "SELECT LeaveApply.IsApproved, LeaveApply.LeaveAppLID, LeaveApply.LeaveType, LeaveApplySub.Reason FROM LeaveApply INNER JOIN LeaveApplySub ON LeaveApply.LeaveAppLID = LeaveApplySub.LeaveAppLID" & " WHERE LeaveApply.EmpID =@empid AND LeaveApplySub.Date = @date AND (LeaveApplySub.Assign = 'First Half' OR LeaveApplySub.Assign = 'Full Day')"
                                        ElseIf atthagk = 2 Then
                                            strsql1 = "SELECT LeaveApply.IsApproved, LeaveApply.LeaveAppLID, LeaveApply.LeaveType, LeaveApplySub.Reason FROM LeaveApply INNER JOIN LeaveApplySub ON LeaveApply.LeaveAppLID = LeaveApplySub.LeaveAppLID" & " WHERE LeaveApply.EmpID =@empid AND LeaveApplySub.Date = @date AND (LeaveApplySub.Assign = 'Second Half' OR LeaveApplySub.Assign = 'Full Day')"
                                        End If
                                        Dim rdr111 As SqlDataReader
                                        Dim cmd111 As SqlCommand


                                        cmd111 = New SqlCommand(strsql1, myconnection)
                                        cmd111.Parameters.AddWithValue("@empid", myreader.Item("empid"))
                                        cmd111.Parameters.AddWithValue("@date", Format(Me.DateEdit2.DateTime, "MM/dd/yyyy"))
                                        rdr111 = cmd111.ExecuteReader(CommandBehavior.CloseConnection)
                                        If rdr111.HasRows = True Then
                                            ' Only the first leave row returned is used for the
                                            ' single row.
                                            rdr111.Read()
                                            'Attendance 
                                            .Item("incol", secondpart).Value = "00:00 AM"
                                            .Item("outcol", secondpart).Value = "00:00 AM"
                                            If rdr111.Item("isapproved") = "True" Then
                                                .Item("commentscol", secondpart).Value = "Approved " & rdr111.Item("leavetype") & " For " & rdr111.Item("reason")
                                                .Item("commentscol", secondpart).Style.ForeColor = Color.Green
                                                .Item("attendancecol", secondpart).Value = "Leave"
                                            ElseIf rdr111.Item("isapproved") = "False" Then
                                                .Item("commentscol", secondpart).Value = "NOT Approved " & rdr111.Item("leavetype") & " For " & rdr111.Item("reason")
                                                .Item("commentscol", secondpart).Style.ForeColor = Color.Red
                                                .Item("attendancecol", secondpart).Value = "Absent"
                                            End If
                                            .Item("leaveappidcol", secondpart).Value = rdr111.Item("leaveapplid")
                                            .Item("ispaidcol", secondpart).Value = "False"
                                            .Item("paididcol", secondpart).Value = 0
                                            ' slno is atthagk here, not the stored slno, so the
                                            ' single row always carries the worked half's number.
                                            .Item("slnocol", secondpart).Value = atthagk
                                            ' A leave half counts 0 days and is written unpaid,
                                            ' the same as in the two-row layout.
                                            .Item("dayscol", secondpart).Value = 0
                                            .Item("tournocol", secondpart).Value = 0
                                        Else
                                            ' Without a leave for the worked half, the stored
                                            ' row's values are shown as saved, except for slnocol.
                                            .Item("attendancecol", secondpart).Value = rdr1.Item("present")
                                            .Item("incol", secondpart).Value = rdr1.Item("intime")
                                            .Item("outcol", secondpart).Value = rdr1.Item("outtime")
                                            .Item("commentscol", secondpart).Value = rdr1.Item("comments")
                                            .Item("ispaidcol", secondpart).Value = rdr1.Item("ispaid")
                                            .Item("paididcol", secondpart).Value = rdr1.Item("paidid")
                                            .Item("leaveappidcol", secondpart).Value = rdr1.Item("leaveappid")
                                            .Item("slnocol", secondpart).Value = atthagk
                                            .Item("dayscol", secondpart).Value = rdr1.Item("days")
                                            .Item("tournocol", secondpart).Value = rdr1.Item("tourno")

                                        End If
                                        ' Moving secondpart past firstpart ends the While at its
                                        ' next check.
                                        secondpart = secondpart + 1
                                    End While
                                Else
                                    Dim thirdpart As Integer
                                    ' The single row at firstpart is filled by the first lookup
                                    ' that matches: leave, then tour, then the default mark.
                                    thirdpart = firstpart
                                    Dim strsql1 As String
                                    Dim mycommand1 As SqlCommand
                                    Dim myreader1 As SqlDataReader

                                    ' With no stored attendance, a leave for the worked half or a
                                    ' Full Day leave fills the single row. The lookup below asks
                                    ' for the worked half only; the holiday half is not worked.
                                    strsql1 = "SELECT LeaveApply.IsApproved, LeaveApply.LeaveAppLID, LeaveApply.LeaveType, LeaveApplySub.Reason FROM LeaveApply INNER JOIN LeaveApplySub ON LeaveApply.LeaveAppLID = LeaveApplySub.LeaveAppLID" & " WHERE LeaveApply.EmpID =@empid AND LeaveApplySub.Date = @date AND (LeaveApplySub.Assign = '" & If(atthagk = 2, "Second Half", "First Half") & "' OR LeaveApplySub.Assign = 'Full Day')"
                                    mycommand1 = New SqlCommand(strsql1, myconnection)
                                    mycommand1.Parameters.AddWithValue("@empid", myreader.Item("empid"))
                                    mycommand1.Parameters.AddWithValue("@date", Format(Me.DateEdit2.DateTime, "MM/dd/yyyy"))
                                    myreader1 = mycommand1.ExecuteReader(CommandBehavior.CloseConnection)
                                    If myreader1.HasRows = True Then
                                        ' Only the first matching leave row fills the single row.
                                        myreader1.Read()
                                        .Item("empidcol", thirdpart).Value = myreader.Item("empid")
                                        .Item("compidcol", thirdpart).Value = myreader.Item("compid")

                                        'Attendance 
                                        .Item("incol", thirdpart).Value = "00:00 AM"
                                        .Item("outcol", thirdpart).Value = "00:00 AM"
                                        If myreader1.Item("isapproved") = "True" Then
                                            .Item("commentscol", thirdpart).Value = "Approved " & myreader1.Item("leavetype") & " For " & myreader1.Item("reason")
                                            .Item("commentscol", thirdpart).Style.ForeColor = Color.Green
                                            .Item("attendancecol", thirdpart).Value = "Leave"
                                        ElseIf myreader1.Item("isapproved") = "False" Then
                                            .Item("commentscol", thirdpart).Value = "NOT Approved " & myreader1.Item("leavetype") & " For " & myreader1.Item("reason")
                                            .Item("commentscol", thirdpart).Style.ForeColor = Color.Red
                                            .Item("attendancecol", thirdpart).Value = "Absent"
                                        End If
                                        .Item("leaveappidcol", thirdpart).Value = myreader1.Item("leaveapplid")
                                        .Item("ispaidcol", thirdpart).Value = "False"
                                        .Item("paididcol", thirdpart).Value = 0
                                        ' slnocol takes atthagk, the worked half's number, in
                                        ' every branch of this no-attendance path.
                                        .Item("slnocol", thirdpart).Value = atthagk
                                        .Item("dayscol", thirdpart).Value = 0
                                        .Item("tournocol", thirdpart).Value = 0

                                    Else

                                            Dim strsql3 As String
                                            Dim mycommand3 As SqlCommand
                                            Dim myreader3 As SqlDataReader

                                            ' Only a tour covering the second half or the whole
                                            ' day is looked for here. A tour booked for the first
                                            ' half only falls through to the default mark.
                                            strsql3 = "SELECT tourno FROM salesreptour WHERE empid =@empid AND date = @date AND (tourday = 'Second Half' OR tourday = 'Full Day')"
                                            mycommand3 = New SqlCommand(strsql3, myconnection)
                                            mycommand3.Parameters.AddWithValue("@empid", myreader.Item("empid"))
                                            mycommand3.Parameters.AddWithValue("@date", Format(Me.DateEdit2.DateTime, "MM/dd/yyyy"))
                                            myreader3 = mycommand3.ExecuteReader(CommandBehavior.CloseConnection)
                                            If myreader3.HasRows = True Then
                                                myreader3.Read()
                                                .Item("empidcol", thirdpart).Value = myreader.Item("empid")
                                                .Item("compidcol", thirdpart).Value = myreader.Item("compid")

                                                ' A matching tour marks the single row Tour at 0.5
                                                ' days, carrying the tour number from salesreptour.
                                                .Item("attendancecol", thirdpart).Value = "Tour"
                                                .Item("incol", thirdpart).Value = GeneralSetting.GetSecondIn(myreader.Item("compid"))
                                                .Item("outcol", thirdpart).Value = GeneralSetting.GetSecondOut(myreader.Item("compid"))
                                                .Item("commentscol", thirdpart).Value = ""
                                                .Item("leaveappidcol", thirdpart).Value = 0
                                                .Item("ispaidcol", thirdpart).Value = "False"
                                                .Item("paididcol", thirdpart).Value = 0
                                                .Item("slnocol", thirdpart).Value = atthagk
                                                .Item("dayscol", thirdpart).Value = 0.5
                                                .Item("tournocol", thirdpart).Value = myreader3.Item("tourno")

                                            Else

                                                .Item("empidcol", thirdpart).Value = myreader.Item("empid")
                                                .Item("compidcol", thirdpart).Value = myreader.Item("compid")
                                                ' The default mark is the half opposite the holiday,
                                                ' with that half's shift times taken from company
                                                ' settings.
                                                If holitype = "First Half" Then
                                                    .Item("attendancecol", thirdpart).Value = "Second Half"
                                                    .Item("incol", thirdpart).Value = GeneralSetting.GetSecondIn(myreader.Item("compid"))
                                                    .Item("outcol", thirdpart).Value = GeneralSetting.GetSecondOut(myreader.Item("compid"))
                                                ElseIf holitype = "Second Half" Then
                                                    .Item("attendancecol", thirdpart).Value = "First Half"
                                                    .Item("incol", thirdpart).Value = GeneralSetting.GetFirstIn(myreader.Item("compid"))
                                                    .Item("outcol", thirdpart).Value = GeneralSetting.GetFirstOut(myreader.Item("compid"))
                                                End If
                                                .Item("commentscol", thirdpart).Value = ""
                                                .Item("leaveappidcol", thirdpart).Value = 0
                                                .Item("ispaidcol", thirdpart).Value = "False"
                                                .Item("paididcol", thirdpart).Value = 0
                                                .Item("slnocol", thirdpart).Value = atthagk
                                                ' The worked half counts 0.5 days. For example, an
                                                ' employee marked present on a half-day holiday
                                                ' totals 0.5 for the date.
                                                .Item("dayscol", thirdpart).Value = 0.5
                                                .Item("tournocol", thirdpart).Value = 0

                                            End If
                                    End If

                                End If
                                ' There is one row per employee here, so firstpart advances by one
                                ' and lands on the next employee's row.
                                firstpart = firstpart + 1

                            End With
                            ' One progress step per employee, as in the two-row branch, keeps the
                            ' bar in line with the FindProBarMax1 count.
                            Me.ProgressBarControl1.PerformStep()
                            Me.ProgressBarControl1.Update()
                            My.Application.DoEvents()
                        End While
                        With Me.DGVDayAttendance
                            ' This is reached only after at least one employee was read, so row 0
                            ' exists.
                            .CurrentCell = .Item("attendancecol", 0)
                        End With
                        Me.ProgressBarControl1.Visible = False
                    End If

                End If
                ' This final hide covers every path past the holiday checks, including an empty
                ' employee list where neither loop ran and the inner hide was skipped.
                Me.ProgressBarControl1.Visible = False
                ' The load button is turned back on after either layout. The full-day holiday exit
                ' returns before the button was ever disabled.
                Me.ToolStripButton3.Enabled = True

            End If
        End Using

    End Sub

End Class
