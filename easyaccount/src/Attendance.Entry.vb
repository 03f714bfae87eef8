' Drives day-wise attendance entry in the DGVDayAttendance grid through editors that hang over its
' cells, and reads counts and leave details from SQL Server. Enter or Tab moves the user across
' each row: ComboBoxEdit1 picks the attendance type, TextEdit2 the in time, TextEdit3 the out time
' and TextEdit1 the comments, then the next row's attendance cell. After the last row,
' GroupControl5 and SimpleButton1 appear, and SimpleButton2 starts again at the first row.
' Changing the type sets the row's days value, and hovering a grid column loads leave details.
' Each database method opens its own connection from the MyConnectionString app setting.
Imports System.Data.SqlClient
Imports System.Configuration
Imports DevExpress.XtraEditors

Partial Public Class Attendance
    Inherits DevExpress.XtraEditors.XtraForm

#Region "FindProBarMax1"
    ''' <summary>
    ''' Sets the progress bar range to the number of active employees who joined on or before the
    ''' DateEdit2 date. The date goes in as an MM/dd/yyyy string, not a DateTime.
    ''' </summary>
    Private Sub FindProBarMax1()
        ProgressBarControl1.Properties.Minimum = 0
        Dim connStr As String = ConfigurationManager.AppSettings("MyConnectionString")
        ' The Using block disposes the connection when the method ends, and CloseConnection on the
        ' reader ties the reader to that same connection.
        Using conn As New SqlConnection(connStr)
            conn.Open()
            'FIND THE RECORD COUNT FOR PROGRESSBAR.MAXIMUM
            Dim reccountcmd As String = "SELECT COUNT(*)as reccount FROM empmaster WHERE active='True' and doj <=@doj and active='True'"
            Dim sqlcmd As New SqlCommand(reccountcmd, conn)
            sqlcmd.Parameters.AddWithValue("@doj", Format(DateEdit2.DateTime, "MM/dd/yyyy"))
            Dim reccountdr As SqlDataReader = sqlcmd.ExecuteReader(CommandBehavior.CloseConnection)
            With reccountdr
                ' COUNT(*) with no GROUP BY always returns one row, so HasRows is true here. When
                ' no employee matches, Maximum becomes 0.
                If reccountdr.HasRows Then
                    .Read()
                    ProgressBarControl1.Properties.Maximum = reccountdr("reccount")
                End If
            End With
        End Using
    End Sub
#End Region

#Region "FindProBarMax2"
    ''' <summary>
    ''' Sets the progress bar range from attendance rows for active employees in the month and year
    ''' of the DateEdit1 date. Only the day is dropped from the date; MONTH and YEAR are applied on
    ''' the server.
    ''' </summary>
    Private Sub FindProBarMax2()
        ProgressBarControl1.Properties.Minimum = 0
        Dim connStr As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using conn As New SqlConnection(connStr)
            conn.Open()
            'FIND THE RECORD COUNT FOR PROGRESSBAR.MAXIMUM
            Dim reccountcmd As String = "Select COUNT(*)as reccount" + _
                                          " FROM Attendance" + _
                                          " INNER JOIN EmpMaster ON Attendance.EmpID = EmpMaster.EmpID" + _
                                          " WHERE empmaster.active='True' and (MONTH(Attendance.Date) = MONTH(@date))" + _
                                          " and (YEAR(Attendance.Date) = YEAR(@date))" + _
                                          " GROUP BY attendance.Empid"
            Dim sqlcmd As New SqlCommand(reccountcmd, conn)
            sqlcmd.Parameters.AddWithValue("@date", DateEdit1.DateTime.Date)
            ' GROUP BY gives one row per employee, holding that employee's row count for the
            ' month. If the month has no attendance rows, the reader is empty and Maximum keeps
            ' its earlier value.
            Dim reccountdr As SqlDataReader = sqlcmd.ExecuteReader(CommandBehavior.CloseConnection)
            With reccountdr
                If reccountdr.HasRows Then
                    .Read()
                    ' Only the first group's count is read, and it is doubled. For example, if the
                    ' first employee returned has 26 rows for the month, Maximum becomes 52.
                    ProgressBarControl1.Properties.Maximum = reccountdr("reccount") * 2
                End If
            End With
        End Using
    End Sub
#End Region

#Region "DGV COMBO BOX CELLS OPERATIONS"
    ''' <summary>
    ''' Commits or advances from the attendance-type editor. A blank text stops the move, matching
    ''' the Validating handler below.
    ''' </summary>
    Private Sub ComboBoxEdit1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit1.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If Trim(ComboBoxEdit1.Text) = "" Then
                Exit Sub
            End If
            With DGVDayAttendance
                If ComboBoxEdit1.Text = "Leave" Or ComboBoxEdit1.Text = "Absent" Then
                    ' On the last row the text is written into the cell, the editor is hidden and
                    ' the grid loses its current cell, so focus passes to SimpleButton1. On
                    ' earlier rows Leave and Absent skip the time and comment cells and jump to
                    ' the next row's attendance cell.
                    If (.RowCount - 1) = .CurrentRow.Index Then
                        .Item("attendancecol", .CurrentRow.Index).Value = ComboBoxEdit1.Text
                        ComboBoxEdit1.Visible = False
                        .CurrentCell = Nothing
                        GroupControl5.Visible = True
                        SimpleButton1.Focus()
                    Else
                        .CurrentCell = .Item("attendancecol", .CurrentRow.Index + 1)
                    End If
                ElseIf ComboBoxEdit1.Text = "First Half" Or ComboBoxEdit1.Text = "Tour" Then
                    Try
                        ' An existing in or out time is kept, and only blank cells get the
                        ' company's first-shift times, looked up by the row's compidcol value. A
                        ' lookup error is shown but still leads on to the in-time cell.
                        If .Item("incol", .CurrentRow.Index).Value = "" Then
                            '------GET EMPLOYEE IN TIME----------
                            .Item("incol", .CurrentRow.Index).Value = GeneralSetting.GetFirstIn(.Item("compidcol", .CurrentRow.Index).Value)
                        End If
                        If .Item("outcol", .CurrentRow.Index).Value = "" Then
                            '------GET EMPLOYEE OUT TIME----------
                            .Item("outcol", .CurrentRow.Index).Value = GeneralSetting.GetFirstOut(.Item("compidcol", .CurrentRow.Index).Value)
                        End If

                    Catch ex As Exception
                        MsgBox(ex.Message)
                    End Try
                    .CurrentCell = .Item("incol", .CurrentRow.Index)
                ElseIf ComboBoxEdit1.Text = "Second Half" Or ComboBoxEdit1.Text = "Tour" Then
                    Try
                        If .Item("incol", .CurrentRow.Index).Value = "" Then
                            '------GET EMPLOYEE IN TIME----------
                            .Item("incol", .CurrentRow.Index).Value = GeneralSetting.GetSecondIn(.Item("compidcol", .CurrentRow.Index).Value)
                        End If
                        If .Item("outcol", .CurrentRow.Index).Value = "" Then
                            '------GET EMPLOYEE OUT TIME----------
                            .Item("outcol", .CurrentRow.Index).Value = GeneralSetting.GetSecondOut(.Item("compidcol", .CurrentRow.Index).Value)
                        End If

                    Catch ex As Exception
                        MsgBox(ex.Message)
                    End Try
                    .CurrentCell = .Item("incol", .CurrentRow.Index)
                End If
            End With
        End If
    End Sub
#End Region

#Region "DGV TEXT BOX COMMENTS CELL OPERATIONS"
    ''' <summary>
    ''' Enter or Tab in the comments editor stores the trimmed text on the last row and ends entry
    ''' like the attendance editor does. On other rows it only moves to the next row's attendance
    ''' cell.
    ''' </summary>
    Private Sub TextEdit1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit1.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            With DGVDayAttendance
                If (.RowCount - 1) = .CurrentRow.Index Then
                    .Item("commentscol", .CurrentRow.Index).Value = Trim(TextEdit1.Text)
                    TextEdit1.Visible = False
                    .CurrentCell = Nothing
                    GroupControl5.Visible = True
                    SimpleButton1.Focus()
                Else
                    .CurrentCell = .Item("attendancecol", .CurrentRow.Index + 1)
                End If
            End With
        End If
    End Sub
#End Region

#Region "TOOLSTRIP BUTTON'S"
    ''' <summary>
    ''' The toolbar button and the Exit menu item both dispose the form and then call
    ''' MemoryManagement.FlushMemory.
    ''' </summary>
    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        Me.Dispose()
        MemoryManagement.FlushMemory()
    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Dispose()
        MemoryManagement.FlushMemory()
    End Sub
#End Region

#Region "VALIDATE DGV'S ATTENDANCE ENTRY"
    ''' <summary>
    ''' Cancelling validation on a blank or whitespace-only type keeps focus in ComboBoxEdit1, so
    ''' the user cannot leave the cell empty.
    ''' </summary>
    Private Sub ComboBoxEdit1_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ComboBoxEdit1.Validating
        'CHECK THE ATTENDANCE IS EMPTY OR NOT
        If Trim(ComboBoxEdit1.Text) = "" Then
            e.Cancel = True
            ComboBoxEdit1.Focus()
            Exit Sub
        End If
    End Sub
#End Region

#Region "SELECT OPERATION WINDOW BUTTON"
    ''' <summary>
    ''' Puts the grid back at the first row's attendance cell and hides GroupControl5, which the
    ''' last-row handlers had shown.
    ''' </summary>
    Private Sub SimpleButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton2.Click
        With DGVDayAttendance
            .CurrentCell = .Item("attendancecol", 0)
            GroupControl5.Visible = False
        End With
    End Sub
#End Region

#Region "SET DGV'S FIRST HALF - LOG IN TIME"
    ''' <summary>
    ''' Completes the in time with an AM or PM suffix when the typed text ends in neither. A blank
    ''' entry raises a status message, starts Timer1 and a message box, and keeps focus here.
    ''' </summary>
    Private Sub TextEdit2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit2.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If Trim(TextEdit2.Text) = "" Then
                ToolStripStatusLabel1.Text = "Please Select EMPLOYEE IN TIME..!!"
                Timer1.Enabled = True
                XtraMessageBox.Show("Please Select EMPLOYEE IN TIME..!!", "EMPLOYEE IN TIME..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                TextEdit2.Focus()
                Exit Sub
            End If
            With DGVDayAttendance
                ' First Half takes AM and Second Half takes PM. Tour takes AM only when slnocol is
                ' 1, so "9:30" becomes "9:30AM" on sl no 1 and "9:30PM" on sl no 2. Any other type
                ' leaves the text as typed.
                If Not Strings.Right(TextEdit2.Text, 2) = "AM" And Not Strings.Right(TextEdit2.Text, 2) = "PM" Then
                    If .Item("attendancecol", .CurrentRow.Index).Value = "First Half" Then
                        TextEdit2.Text += "AM"
                    ElseIf .Item("attendancecol", .CurrentRow.Index).Value = "Second Half" Then
                        TextEdit2.Text += "PM"
                    ElseIf .Item("attendancecol", .CurrentRow.Index).Value = "Tour" Then
                        If CInt(.Item("slnocol", .CurrentRow.Index).Value) = 1 Then
                            TextEdit2.Text += "AM"
                        Else
                            TextEdit2.Text += "PM"
                        End If
                    End If
                End If
                .CurrentCell = .Item("outcol", .CurrentRow.Index)
            End With
            ' After a valid entry the blank-entry warning is cleared by stopping Timer1 and hiding
            ' the status label.
            Timer1.Enabled = False
            ToolStripStatusLabel1.Visible = False
        End If
    End Sub
#End Region

#Region "SET DGV'S SECOND HALF - LOG OUT TIME"
    ''' <summary>
    ''' Handles the out time in the same way as the in time, then moves to the comments cell.
    ''' </summary>
    Private Sub TextEdit3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit3.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If Trim(TextEdit3.Text) = "" Then
                ToolStripStatusLabel1.Text = "Please Select EMPLOYEE OUT TIME..!!"
                Timer1.Enabled = True
                XtraMessageBox.Show("Please Select EMPLOYEE OUT TIME..!!", "EMPLOYEE OUT TIME..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                TextEdit3.Focus()
                Exit Sub
            End If

            With DGVDayAttendance
                ' All three types add PM, so "5:30" becomes "5:30PM". Text already ending in AM or
                ' PM is left unchanged.
                If Not Strings.Right(TextEdit3.Text, 2) = "AM" And Not Strings.Right(TextEdit3.Text, 2) = "PM" Then
                    If .Item("attendancecol", .CurrentRow.Index).Value = "First Half" Then
                        TextEdit3.Text += "PM"
                    ElseIf .Item("attendancecol", .CurrentRow.Index).Value = "Second Half" Then
                        TextEdit3.Text += "PM"
                    ElseIf .Item("attendancecol", .CurrentRow.Index).Value = "Tour" Then
                        TextEdit3.Text += "PM"
                    End If
                End If
                .CurrentCell = .Item("commentscol", .CurrentRow.Index)

            End With
            Timer1.Enabled = False
            ToolStripStatusLabel1.Visible = False
        End If
    End Sub
#End Region

#Region "REFRESH OPERATION WINDOW BUTTON"
    ''' <summary>
    ''' Rebuilds the form in place instead of reopening it. The old components and child controls
    ''' are disposed, the designer layout is recreated, then settings are reloaded and focus goes to
    ''' DateEdit2.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        components.Dispose()
        ' Disposing a control removes it from its parent's Controls collection, so index 0 always
        ' refers to the next remaining control and the loop ends once the collection is empty.
        Do While Controls.Count > 0
            Controls(0).Dispose()
        Loop
        Controls.Clear() ' Remove the existing controls
        InitializeComponent()
        MemoryManagement.FlushMemory()
        LoadSetting()
        DateEdit2.Focus()
    End Sub
#End Region

#Region "LEAVE APPLICATION WINDOW BUTTON"
    Private Sub ToolStripButton6_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click
        LeaveAppL.Show()
    End Sub
#End Region

#Region "VALIDATE DGV'S ATTENDANCE CHANGE"
    ''' <summary>
    ''' Keeps the row's days value in step with the chosen type, and blocks Leave for rows with no
    ''' leave application.
    ''' </summary>
    Private Sub ComboBoxEdit1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit1.SelectedIndexChanged
        With DGVDayAttendance
            If ComboBoxEdit1.Text = "Leave" Then
                ' A leaveappidcol of 0 means no approved leave letter for the row. The user is
                ' warned and the choice is changed to Absent, and that counts as 0 days below.
                If CInt(.Item("leaveappidcol", .CurrentRow.Index).Value) = 0 Then
                    ToolStripStatusLabel1.Text = "WITHOUT APPROVED LEAVE LETTER, NOT ABLE TO SELECT LEAVE..!!"
                    Timer1.Enabled = True
                    XtraMessageBox.Show("WITHOUT APPROVED LEAVE LETTER, NOT ABLE TO SELECT LEAVE..!!", "WRONG SELECTION..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    ComboBoxEdit1.Text = "Absent"
                End If
            End If
            ' Leave and Absent count as 0 days, while First Half, Second Half and Tour count as
            ' 0.5. The values are stored as strings.
            If ComboBoxEdit1.Text = "Leave" Or ComboBoxEdit1.Text = "Absent" Then
                .Item("dayscol", .CurrentRow.Index).Value = "0"
            ElseIf ComboBoxEdit1.Text = "First Half" Or ComboBoxEdit1.Text = "Tour" Then
                .Item("dayscol", .CurrentRow.Index).Value = "0.5"
            ElseIf ComboBoxEdit1.Text = "Second Half" Or ComboBoxEdit1.Text = "Tour" Then
                .Item("dayscol", .CurrentRow.Index).Value = "0.5"
            End If
        End With
    End Sub
#End Region

#Region "MOUSE OVER LEAVE APPLY DETAILS"
    ''' <summary>
    ''' Shows or hides the leave-details panel while the mouse moves over grid column index 7. On
    ''' Error Resume Next drops any error from the cell values or the lookup, so hovering never
    ''' interrupts entry.
    ''' </summary>
    Private Sub DGVDayAttendance_CellMouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DGVDayAttendance.CellMouseMove
        On Error Resume Next
        ' A RowIndex below 0 is the column header row, which has no data cells.
        If e.RowIndex < 0 Then Exit Sub
        If e.ColumnIndex = 7 Then ' You may change the column index to another one.
            With DGVDayAttendance
                ' Only rows with a leave application id above 0 show the panel and fill it from
                ' the database. All others hide it.
                If .Item("leaveappidcol", e.RowIndex).Value > 0 Then
                    GroupControl4.Visible = True
                    LoadLeaveDetails(.Item("leaveappidcol", e.RowIndex).Value, .Item("empidcol", e.RowIndex).Value)
                Else
                    GroupControl4.Visible = False
                End If
            End With
        End If
    End Sub
#Region "LOAD LEAVE DETAILS"
    ''' <summary>
    ''' Fills GroupControl4's labels and check box from the leave application that covers this
    ''' employee on the DateEdit2 date. It has no declared return type and returns Nothing on every
    ''' path, so callers use it only for its effect on the panel.
    ''' </summary>
    Private Function LoadLeaveDetails(ByVal LAppID As Integer, ByVal EmpID As Integer)
        Dim connStr As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using conn As New SqlConnection(connStr)
            conn.Open()
            ' Joining LeaveApplySub limits the result to day rows assigned First Half, Full Day or
            ' Second Half on the given date. Only the first matching row is shown.
            Dim selcmd As String = "SELECT LeaveApply.EmpName, LeaveApply.leaveappno, LeaveApply.IsApproved, LeaveApply.LeaveType, LeaveApplySub.Reason, LeaveApply.ApproveBy " + _
                                   "FROM LeaveApply INNER JOIN LeaveApplySub ON LeaveApply.LeaveAppLID = LeaveApplySub.LeaveAppLID " + _
                                   "WHERE LeaveApply.LeaveAppLID=@LAppID and LeaveApply.EmpID =@EmpID AND LeaveApplySub.Date = @Date AND (LeaveApplySub.Assign = 'First Half' OR LeaveApplySub.Assign = 'Full Day' OR LeaveApplySub.Assign = 'Second Half')"
            Dim sqlcmd As New SqlCommand(selcmd, conn)
            sqlcmd.Parameters.AddWithValue("@LAppID", LAppID)
            sqlcmd.Parameters.AddWithValue("@EmpID", EmpID)
            sqlcmd.Parameters.AddWithValue("@Date", Format(DateEdit2.DateTime, "MM/dd/yyyy"))
            Dim myreader As SqlDataReader = sqlcmd.ExecuteReader(CommandBehavior.CloseConnection)
            With myreader
                ' If no LeaveApplySub row matches this date and one of the three Assign values,
                ' Read returns False and the panel is hidden.
                If Not .Read() Then
                    GroupControl4.Visible = False
                    Exit Function
                End If
                Label1.Text = .Item("empname")    '' EmployeeName
                Label2.Text = .Item("leaveappno")
                Label3.Text = .Item("leavetype")
                Label4.Text = .Item("reason")
                ' IsApproved sets the check box directly, and ApproveBy is shown as text next to
                ' it.
                CheckEdit1.Checked = .Item("isapproved")
                Label5.Text = .Item("approveby")
            End With
        End Using
        Return Nothing
    End Function
#End Region
#End Region
End Class
