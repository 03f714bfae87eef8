' Works out monthly figures for one employee from the attendance and empdebit tables, and drives
' in-place editing of the salary grid. Both week-off functions walk the month chosen in DateEdit1
' day by day. They use NextAttendDate to jump over runs of days with no attendance rows, and
' credit each run's length according to the employee's half-day or tour records on the days around
' it. Cell events overlay TxtDebit, TxtDeposit or TxtDed1 on columns 16, 17 and 20. The editors'
' key handlers write values back, recompute nett pay through CalcSalary and move the current cell
' on. Timer1 blinks the status label after a rejected entry.
Imports System.Windows.Forms
Imports DevExpress.XtraEditors
Imports System.Data.SqlClient

Partial Public Class SalaryStmnt
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Returns the number of days in gaps (days with no attendance row for anyone) that border a
    ''' day where this employee has a First Half, Second Half or Tour record with positive days.
    ''' AttendDate acts as a cursor: a day is examined only when i reaches it, so days inside a gap
    ''' are skipped. Example: in a 30-day month, day 10 has no rows and the next attendance date is
    ''' day 13. DayShift is then 3, days 11 and 12 are skipped, and 3 is added if day 9 or day 13
    ''' has such a record for this employee.
    ''' </summary>
    Private Function GetWeekOffDaysFlex(ByVal EmpID As Integer) As Decimal
        Dim ConnStr As String, WeekOffDays As Decimal, DayShift As Byte, blnShift As Boolean = False
        Dim AttendDate, WorkDate, PrevDate As Date
        Dim HalfDay As Byte = 0
        DayShift = 1
        ' The date is built from its parts, so it is the first of the month under any date
        ' culture. The same holds for every date built from i below.
        AttendDate = New Date(Year(DateEdit1.DateTime), Month(DateEdit1.DateTime), 1)
        ConnStr = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Using ConnPurBak As New SqlConnection(ConnStr)
            ConnPurBak.Open()
            Dim i As Integer
            For i = 1 To Date.DaysInMonth(Year(DateEdit1.DateTime), Month(DateEdit1.DateTime))
                If AttendDate = New Date(Year(DateEdit1.DateTime), Month(DateEdit1.DateTime), i) Then
                    ' Checks the whole attendance table, not this employee alone: a day counts as
                    ' attended if anyone has a row for it.
                    Dim SQLStr = "SELECT date FROM attendance WHERE date='" & Format(New Date(Year(DateEdit1.DateTime), Month(DateEdit1.DateTime), i), "MM/dd/yyyy") & "'"
                    Dim SQLCmd As New SqlCommand(SQLStr, ConnPurBak)
                    Dim SQLdr As SqlDataReader = SQLCmd.ExecuteReader()
                    Dim DayAttended As Boolean = SQLdr.HasRows
                    SQLdr.Close()
                    If Not DayAttended Then
                        WorkDate = New Date(Year(DateEdit1.DateTime), Month(DateEdit1.DateTime), i)
                        ' PrevDate is the day before the gap; for day 1 it falls in the previous
                        ' month.
                        PrevDate = DateAdd(DateInterval.Day, -1, WorkDate)
                        AttendDate = NextAttendDate(WorkDate)
                        ' With no later attendance date, the gap runs to the month end inclusive:
                        ' day 29 of a 30-day month gives 30 - 29 + 1 = 2. AttendDate then stays at
                        ' the default date, so no later i matches and the rest of the month is not
                        ' examined. Otherwise the gap is the day count up to the next attendance
                        ' date, which may lie past the month. A count above 255 makes CByte throw.
                        If AttendDate = Nothing Then DayShift = CByte(Date.DaysInMonth(Year(DateEdit1.DateTime), Month(DateEdit1.DateTime)) - i + 1) Else DayShift = CByte(DateDiff(DateInterval.Day, WorkDate, AttendDate))
                        Dim sqlstring As String
                        ' SUM grouped by date returns no row when nothing matches and one row
                        ' otherwise, hence the HasRows check. The sum is NULL only when every
                        ' matching days value is NULL, which the IsDBNull test skips.
                        sqlstring = "SELECT SUM(days) as RecNo FROM Attendance WHERE Date ='" & Format(PrevDate, "MM/dd/yyyy") & "' AND (Present = 'First Half' OR Present = 'Second Half' OR  Present = 'Tour') AND EmpID = " & EmpID & " GROUP BY date"
                        Dim sqlCommand As New SqlCommand(sqlstring, ConnPurBak)
                        Dim sqlDatareader As SqlDataReader = sqlCommand.ExecuteReader()
                        If sqlDatareader.HasRows Then
                            sqlDatareader.Read()
                            ' HalfDay counts the qualifying neighbours of the gap, meaning the day
                            ' before it and the next attendance date.
                            If Not IsDBNull(sqlDatareader("RecNo")) Then If sqlDatareader("RecNo") > 0 Then HalfDay = HalfDay + 1
                        End If
                        sqlDatareader.Close()
                        If AttendDate <> Nothing Then
                            sqlstring = "SELECT SUM(days) as RecNo FROM Attendance WHERE Date ='" & Format(AttendDate, "MM/dd/yyyy") & "' AND (Present = 'First Half' OR Present = 'Second Half' OR  Present = 'Tour') AND EmpID = " & EmpID & " GROUP BY date"
                            sqlCommand = New SqlCommand(sqlstring, ConnPurBak)
                            sqlDatareader = sqlCommand.ExecuteReader()
                            If sqlDatareader.HasRows Then
                                sqlDatareader.Read()
                                If Not IsDBNull(sqlDatareader("RecNo")) Then If sqlDatareader("RecNo") > 0 Then HalfDay = HalfDay + 1
                            End If
                            sqlDatareader.Close()
                        End If
                        ' One qualifying neighbour is enough to add the whole gap length. HalfDay
                        ' is reset so that each gap is judged on its own.
                        If HalfDay > 0 Then WeekOffDays = WeekOffDays + DayShift
                        HalfDay = 0
                    Else
                        ' An attended day only moves the cursor to the following day, so the next
                        ' i is examined too.
                        AttendDate = DateAdd(DateInterval.Day, 1, New Date(Year(DateEdit1.DateTime), Month(DateEdit1.DateTime), i))
                    End If
                End If
            Next
        End Using
        Return WeekOffDays
    End Function
    ''' <summary>
    ''' Walks the month the same way as GetWeekOffDaysFlex, but credits a gap unless both bordering
    ''' days qualify. A day qualifies here only when the employee has at least two matching rows on
    ''' it. Dates are built by parsing a day/month/year string with CDate, and every day-i date
    ''' below is made the same way, so the cursor comparison compares like with like.
    ''' </summary>
    Private Function GetWeekOffExcessLeaveDays(ByVal EmpID As Integer) As Decimal
        Dim ConnStr As String, WeekOffDays As Decimal, DayShift As Byte, blnShift As Boolean = False
        Dim AttendDate, WorkDate, PrevDate As Date
        Dim HalfDay As Byte = 0
        DayShift = 1
        AttendDate = CDate(1 & "/" & Month(DateEdit1.DateTime) & "/" & Year(DateEdit1.DateTime))
        ConnStr = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Using ConnPurBak As New SqlConnection(ConnStr)
            ConnPurBak.Open()
            Dim i As Integer
            For i = 1 To Date.DaysInMonth(Year(DateEdit1.DateTime), Month(DateEdit1.DateTime))
                If AttendDate = CDate(i & "/" & Month(DateEdit1.DateTime) & "/" & Year(DateEdit1.DateTime)) Then
                    Dim SQLStr = "SELECT date FROM attendance WHERE date='" & Format(CDate(i & "/" & Month(DateEdit1.DateTime) & "/" & Year(DateEdit1.DateTime)), "MM/dd/yyyy") & "'"
                    Dim SQLCmd As New SqlCommand(SQLStr, ConnPurBak)
                    Dim SQLdr As SqlDataReader = SQLCmd.ExecuteReader()
                    Dim DayAttended As Boolean = SQLdr.HasRows
                    SQLdr.Close()
                    If Not DayAttended Then
                        WorkDate = CDate(i & "/" & Month(DateEdit1.DateTime) & "/" & Year(DateEdit1.DateTime))
                        PrevDate = DateAdd(DateInterval.Day, -1, WorkDate)
                        AttendDate = NextAttendDate(WorkDate)
                        If AttendDate = Nothing Then DayShift = CByte(Date.DaysInMonth(Year(DateEdit1.DateTime), Month(DateEdit1.DateTime)) - i + 1) Else DayShift = CByte(DateDiff(DateInterval.Day, WorkDate, AttendDate))

                        ' COUNT(*) with no GROUP BY always returns one row, so HasRows always
                        ' holds. The integer count divided by 2 truncates: 0 or 1 rows give 0,
                        ' while 2 or 3 rows give 1.
                        Dim sqlCommand As New SqlCommand("SELECT COUNT(*) / 2 as ReCo FROM Attendance WHERE Date ='" & Format(PrevDate, "MM/dd/yyyy") & "' AND (Present = 'First Half' OR Present = 'Second Half' OR  Present = 'Tour') AND EmpID = " & EmpID, ConnPurBak)
                        Dim sqlDataReader As SqlDataReader = sqlCommand.ExecuteReader()
                        If sqlDataReader.HasRows Then
                            sqlDataReader.Read()
                            If CInt(sqlDataReader("ReCo")) > 0 Then HalfDay = HalfDay + 1
                        End If
                        sqlDataReader.Close()

                        If AttendDate <> Nothing Then
                            Dim sqlCommand1 As New SqlCommand("SELECT COUNT(*) / 2 as ReCo FROM Attendance WHERE Date ='" & Format(AttendDate, "MM/dd/yyyy") & "' AND (Present = 'First Half' OR Present = 'Second Half' OR  Present = 'Tour') AND EmpID = " & EmpID, ConnPurBak)
                            Dim sqlDataReader1 As SqlDataReader = sqlCommand1.ExecuteReader()
                            If sqlDataReader1.HasRows Then
                                sqlDataReader1.Read()
                                If CInt(sqlDataReader1("ReCo")) > 0 Then HalfDay = HalfDay + 1
                            End If
                            sqlDataReader1.Close()
                        End If

                        ' The gap is added unless both neighbours qualified. Example: the previous
                        ' day has two half-day rows (ReCo 1) and the next attendance date has one
                        ' (ReCo 0). HalfDay is then 1 and DayShift is added. With no next
                        ' attendance date the second check is skipped, HalfDay cannot reach 2, and
                        ' the gap to month end is always added.
                        If HalfDay <> 2 Then WeekOffDays = WeekOffDays + DayShift
                        HalfDay = 0
                    Else
                        AttendDate = DateAdd(DateInterval.Day, 1, CDate(i & "/" & Month(DateEdit1.DateTime) & "/" & Year(DateEdit1.DateTime)))
                    End If
                End If
            Next
        End Using
        Return WeekOffDays
    End Function
    ''' <summary>
    ''' Returns the earliest attendance date strictly after ExDate, across all employees and months,
    ''' or the default Date value when none exists. Callers compare the result with Nothing to
    ''' detect that case.
    ''' </summary>
    Private Function NextAttendDate(ByVal ExDate As Date) As Date
        Dim ConnStr As String
        Dim NxtDate As Date
        ConnStr = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Using ConnPurBak As New SqlConnection(ConnStr)
            ConnPurBak.Open()
            Dim SQLStr = "SELECT TOP 1 date FROM attendance WHERE date >'" & Format(ExDate, "MM/dd/yyyy") & "' ORDER BY date"
            Dim SQLCmd As New SqlCommand(SQLStr, ConnPurBak)
            ' CloseConnection closes the connection along with the reader, and the Using block
            ' disposes it on exit either way.
            Dim SQLdr As SqlDataReader = SQLCmd.ExecuteReader(CommandBehavior.CloseConnection)
            With SQLdr
                If .HasRows Then
                    .Read()
                    NxtDate = CDate(.Item("date"))
                End If
            End With
        End Using
        Return NxtDate
    End Function
    ''' <summary>
    ''' Totals this employee's empdebit amounts dated in the same month and year as DateEdit1, and
    ''' returns 0 when there are none.
    ''' </summary>
    Private Function GetEmployeeDebitAmt(ByVal EmpID As Integer) As Decimal
        Dim ConnStr As String, DebitAmt As Decimal
        ConnStr = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Using ConnPurBak As New SqlConnection(ConnStr)
            ConnPurBak.Open()
            ' SUM without GROUP BY always yields one row. It is NULL when no debits match, and the
            ' IsDBNull branch below maps that to 0.
            Dim SQLStr = "SELECT SUM(debitamt) as DbAmt FROM empdebit WHERE (MONTH(empdebit.Date) = MONTH('" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "')) and (YEAR(empdebit.Date) = YEAR('" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "')) and empid=" & EmpID
            Dim SQLCmd As New SqlCommand(SQLStr, ConnPurBak)
            Dim SQLdr As SqlDataReader = SQLCmd.ExecuteReader(CommandBehavior.CloseConnection)
            With SQLdr
                If .HasRows Then
                    .Read()
                    ' The alias is DbAmt but the lookup uses dbamt. SqlDataReader falls back to a
                    ' case-insensitive name match, so both resolve to the same column.
                    If Not IsDBNull(SQLdr.Item("dbamt")) Then DebitAmt = CDec(SQLdr.Item("dbamt")) Else DebitAmt = 0
                End If
            End With
        End Using
        Return DebitAmt
    End Function
    ''' <summary>
    ''' Rebuilds the form in place. The designer components and every child control are disposed,
    ''' InitializeComponent creates fresh ones, and LoadSettings runs again on them.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        components.Dispose()
        ' Disposing a control removes it from its parent's Controls collection. Index 0 therefore
        ' always holds the next one, and the loop ends once the collection is empty.
        Do While Me.Controls.Count > 0
            Me.Controls(0).Dispose()
        Loop
        Me.Controls.Clear()
        InitializeComponent()
        MemoryManagement.FlushMemory()
        LoadSettings()
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        ' The form is disposed first, and MemoryManagement.FlushMemory runs after it is gone.
        Dispose()
        MemoryManagement.FlushMemory()
    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Dispose()
        MemoryManagement.FlushMemory()
    End Sub

    Private Sub RefreshToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RefreshToolStripMenuItem.Click
        ' Reuses the toolbar button's handler through PerformClick, so the menu item and the
        ' button behave identically.
        ToolStripButton1.PerformClick()
    End Sub

    Private Sub DeleteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteToolStripMenuItem.Click
        ' Routes to ToolStripButton2's click handler in the same way.
        ToolStripButton2.PerformClick()
    End Sub
    ''' <summary>
    ''' Opens an editor over the clicked cell for columns 16, 17 and 20 only, mapped to TxtDebit,
    ''' TxtDeposit and TxtDed1. The cell rectangle is relative to the grid, so the grid's Left and
    ''' Top are added to place the editor in the parent's coordinates. Nothing happens while
    ''' DataLoad is True or for the header row (RowIndex -1).
    ''' </summary>
    Private Sub DGVSalaryStatement_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVSalaryStatement.CellClick
        If DataLoad = True Then Exit Sub
        With Me.DGVSalaryStatement
            If e.RowIndex >= 0 Then
                If Not (e.ColumnIndex = 16) And Not (e.ColumnIndex = 17) And Not (e.ColumnIndex = 20) Then Exit Sub
                If e.ColumnIndex = 16 Then
                    TxtDebit.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TxtDebit.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TxtDebit.Visible = True
                    TxtDebit.Focus()
                End If
                If e.ColumnIndex = 17 Then
                    TxtDeposit.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TxtDeposit.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TxtDeposit.Visible = True
                    TxtDeposit.Focus()
                End If
                If e.ColumnIndex = 20 Then
                    TxtDed1.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TxtDed1.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TxtDed1.Visible = True
                    TxtDed1.Focus()
                End If
            End If
        End With
    End Sub
    ''' <summary>
    ''' Repeats the CellClick overlay, so keyboard navigation and code that sets CurrentCell also
    ''' open an editor, not only mouse clicks.
    ''' </summary>
    Private Sub DGVSalaryStatement_CellEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVSalaryStatement.CellEnter
        If DataLoad = True Then Exit Sub
        With Me.DGVSalaryStatement
            If e.RowIndex >= 0 Then
                If Not (e.ColumnIndex = 16) And Not (e.ColumnIndex = 17) And Not (e.ColumnIndex = 20) Then Exit Sub
                If e.ColumnIndex = 16 Then
                    TxtDebit.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TxtDebit.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TxtDebit.Visible = True
                    TxtDebit.Focus()
                End If
                If e.ColumnIndex = 17 Then
                    TxtDeposit.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TxtDeposit.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TxtDeposit.Visible = True
                    TxtDeposit.Focus()
                End If
                If e.ColumnIndex = 20 Then
                    TxtDed1.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TxtDed1.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TxtDed1.Visible = True
                    TxtDed1.Focus()
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Commits an open editor. For column 16, 17 or 20 with its editor visible, blank text becomes
    ''' 0, the text is stored in the cell, and the editor is hidden. A hidden editor means nothing
    ''' is pending, so the handler returns. Unlike the enter handlers, this one runs even while
    ''' DataLoad is True.
    ''' </summary>
    Private Sub DGVSalaryStatement_CellLeave(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVSalaryStatement.CellLeave
        With Me.DGVSalaryStatement
            If e.ColumnIndex = 16 Then
                If TxtDebit.Visible = False Then Exit Sub
                If Trim(TxtDebit.Text) = "" Then TxtDebit.Text = 0
                .Item(e.ColumnIndex, e.RowIndex).Value = TxtDebit.Text
                TxtDebit.Visible = False
            End If
            If e.ColumnIndex = 17 Then
                If TxtDeposit.Visible = False Then Exit Sub
                If Trim(TxtDeposit.Text) = "" Then TxtDeposit.Text = 0
                .Item(e.ColumnIndex, e.RowIndex).Value = TxtDeposit.Text
                TxtDeposit.Visible = False
            End If
            If e.ColumnIndex = 20 Then
                If TxtDed1.Visible = False Then Exit Sub
                If Trim(TxtDed1.Text) = "" Then TxtDed1.Text = 0
                .Item(e.ColumnIndex, e.RowIndex).Value = TxtDed1.Text
                TxtDed1.Visible = False
            End If
        End With
    End Sub
    Private Sub TextEdit1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtDebit.KeyDown
        ' On Error Resume Next sends any runtime error on to the next statement, so a failing CDec
        ' or CalcSalary does not stop the handler.
        On Error Resume Next
        ' Only Enter or Tab commits. A negative amount starts the status-label blink, shows a
        ' message, and resets the editor to 0.00 with focus kept in it.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If Val(TxtDebit.Text) < 0 Then
                ToolStripStatusLabel1.Text = "Please Type EMPLOYEE DEBIT AMOUNT..!!"
                Timer1.Enabled = True
                XtraMessageBox.Show("Please Type EMPLOYEE DEBIT AMOUNT..!!", "DEBIT AMOUNT..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                TxtDebit.Text = "0.00"
                TxtDebit.Focus()
            Else
                If (Val(TxtDebit.Text) < 0) Or Trim(TxtDebit.Text) = "" Then TxtDebit.Text = 0
                ' Example: 1234.6 shows in the editor as 1,235 under a culture with comma
                ' grouping, while the cell gets 1235 from Format with the "0" pattern.
                TxtDebit.Text = FormatNumber(CDec(TxtDebit.Text), 0)
                With Me.DGVSalaryStatement
                    .Item("lessdebitcol", .CurrentRow.Index).Value = Format(CDec(TxtDebit.Text), 0)
                    .Item("nettcol", .CurrentRow.Index).Value = Format(CalcSalary(), 0)
                    ' Moving CurrentCell raises CellLeave for the debit cell, which writes the
                    ' editor text back and hides TxtDebit. It then raises CellEnter, which opens
                    ' the matching editor if the new column is 16, 17 or 20.
                    .CurrentCell = .Item("lessdepositcol", .CurrentRow.Index)
                End With
                ' A successful entry stops the blinking and hides any message left by an earlier
                ' rejected entry.
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
            End If
        End If
    End Sub
    ''' <summary>
    ''' Holds focus in TxtDebit while its text reads as negative. Val reads only the leading number,
    ''' so text such as abc counts as 0 and passes.
    ''' </summary>
    Private Sub TextEdit1_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtDebit.Validating
        If Val(TxtDebit.Text) < 0 Then
            e.Cancel = True
            TxtDebit.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Flips the label on each tick, so it blinks while Timer1 is enabled. The key handlers enable
    ''' the timer on rejection and disable it on success.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        If ToolStripStatusLabel1.Visible = False Then ToolStripStatusLabel1.Visible = True Else ToolStripStatusLabel1.Visible = False
    End Sub
    ''' <summary>
    ''' Follows the debit editor's flow for TxtDeposit: it writes lessdepositcol, recomputes nettcol
    ''' and moves on to otherdedcol.
    ''' </summary>
    Private Sub TextEdit2_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtDeposit.KeyDown
        On Error Resume Next
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If Val(TxtDeposit.Text) < 0 Then
                ToolStripStatusLabel1.Text = "Please Type EMPLOYEE DEPOSIT AMOUNT..!!"
                Timer1.Enabled = True
                XtraMessageBox.Show("Please Type EMPLOYEE DEPOSIT AMOUNT..!!", "DEPOSIT AMOUNT..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                TxtDeposit.Text = "0.00"
                TxtDeposit.Focus()
            Else
                If (Val(TxtDeposit.Text) < 0) Or Trim(TxtDeposit.Text) = "" Then TxtDeposit.Text = 0
                TxtDeposit.Text = FormatNumber(CDec(TxtDeposit.Text), 0)
                With Me.DGVSalaryStatement
                    .Item("lessdepositcol", .CurrentRow.Index).Value = Format(CDec(TxtDeposit.Text), 0)
                    .Item("nettcol", .CurrentRow.Index).Value = Format(CalcSalary(), 0)
                    .CurrentCell = .Item("otherdedcol", .CurrentRow.Index)
                End With
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
            End If
        End If
    End Sub
    ''' <summary>
    ''' Holds focus in TxtDeposit while its text is negative, as the debit editor does.
    ''' </summary>
    Private Sub TextEdit2_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TxtDeposit.Validating
        If Val(TxtDeposit.Text) < 0 Then
            e.Cancel = True
            TxtDeposit.Focus()
        End If
    End Sub
End Class
