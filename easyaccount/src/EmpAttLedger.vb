' Lets the user pick an employee and a month, lists every attendance record stored for each day of
' that month in a grid, and writes edited status, times, comments and day fractions back in one
' transaction. Picking an employee in ComboBoxEdit2 sets EmpID, which the grid load, the leave
' lookups and the save all read, so the pick must come before SimpleButton3 loads the grid. Grid
' columns 1 to 4 are edited through floating editors that CellEnter and CellClick place over a
' cell and CellLeave copies back, while DataLoad keeps them closed as rows are filled. Odd grid
' rows take the date of the row above them.
Imports System.Windows.Forms
Imports System.Drawing.Color
Imports Microsoft.Win32
Imports System
Imports System.ComponentModel
Imports System.Data.SqlClient
Imports System.Security.Cryptography
Imports DevExpress.XtraEditors
Imports System.Configuration
Public Class EmpAttLedger
    ''' <summary>
    ''' Holds the empid of the employee picked in ComboBoxEdit2. It stays 0 until a pick is made and
    ''' is set back to 0 by refresh. The grid query, the hover leave lookup and every UPDATE in the
    ''' save filter on its value at the moment they run.
    ''' </summary>
    Dim EmpID As Integer = 0
    ''' <summary>
    ''' True only while SimpleButton3 adds rows, so CellEnter and CellClick return at once and no
    ''' editor opens over rows that are still being filled.
    ''' </summary>
    Dim DataLoad As Boolean = False
#Region " Key Press Events Start"
    ''' <summary>
    ''' Tab is replaced by Keys.None before the base call, so the form does not move focus on Tab;
    ''' the editor KeyDown handlers below check for Tab alongside Enter. Escape asks for
    ''' confirmation and disposes the form on Yes, and the key still goes to the base handler
    ''' afterwards.
    ''' </summary>
    Protected Overrides Function ProcessDialogKey(ByVal keyData As Keys) As Boolean
        If keyData = Keys.Tab Then
            keyData = Keys.None
        ElseIf keyData = Keys.Escape Then
            Dim dlgExitEvent As MsgBoxResult
            dlgExitEvent = XtraMessageBox.Show("Are You Sure to EXIT..?", "Exit..?!", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If dlgExitEvent = MsgBoxResult.Yes Then
                Me.Dispose()
                MemoryManagement.FlushMemory()
            End If
        End If
        Return MyBase.ProcessDialogKey(keyData)
    End Function

#End Region
#Region "Form Related Events"
    Private Sub EmpAttLedger_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
        MemoryManagement.FlushMemory()

    End Sub
    ''' <summary>
    ''' Limits the date picker to the range from CSFromDate to CSToDate and starts it on CSLastDate.
    ''' Refresh repeats these three settings because it rebuilds the picker.
    ''' </summary>
    Private Sub EmpAttLedger_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        DateEdit1.Properties.MaxValue = CSToDate
        DateEdit1.Properties.MinValue = CSFromDate
        DateEdit1.DateTime = CSLastDate
    End Sub
#End Region

#Region "ComboBox2 Events"
    Private Sub ComboBoxEdit2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit2.Click

    End Sub
    ''' <summary>
    ''' Each time the employee box gets focus, the list is reloaded from the table and the dropdown
    ''' is opened, so rows added to empmaster since the last load appear.
    ''' </summary>
    Private Sub ComboBoxEdit2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit2.GotFocus
        LoadEmployee()
        ComboBoxEdit2.ShowPopup()
    End Sub
    Private Sub ComboBoxEdit2_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit2.SelectedIndexChanged
        Dim DD As LedList
        ' An index of -1 means nothing is selected, for example after LoadEmployee clears the
        ' list, and indexing Items with it would fail.
        If ComboBoxEdit2.SelectedIndex < 0 Then Exit Sub
        ' Items are LedList objects built in LoadEmployee from empname and empid. The chosen
        ' item's ItemData becomes EmpID, and FindDesignation fills the employee details for it.
        DD = CType(ComboBoxEdit2.Properties.Items(ComboBoxEdit2.SelectedIndex), LedList)
        EmpID = DD.ItemData
        FindDesignation(EmpID)
    End Sub
    ''' <summary>
    ''' Lists every empmaster row, ordered by name, as a name and empid pair. The list is cleared
    ''' first so that repeated focus does not duplicate entries. The result is always Nothing, and
    ''' callers ignore it.
    ''' </summary>
    Private Function LoadEmployee()
        ComboBoxEdit2.Properties.Items.Clear()
        Dim ConStr As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using Con As New SqlConnection(ConStr)
            Con.Open()
            Dim SqlStr As String
            SqlStr = "SELECT empname, empid FROM empmaster ORDER BY empname"
            Dim Com As New SqlCommand(SqlStr, Con)
            Dim DR As SqlDataReader = Com.ExecuteReader(CommandBehavior.CloseConnection)
            With DR
                If DR.HasRows Then
                    Do While DR.Read
                        ComboBoxEdit2.Properties.Items.Add(New LedList(DR.Item("empname"), DR.Item("empid")))
                    Loop
                End If
            End With
        End Using
        Return Nothing
    End Function
    ''' <summary>
    ''' Fills the designation label and the code, department and grade boxes from the empmaster row
    ''' that matches both MyCompanyID and the given empid. When no row matches, the fields keep what
    ''' they showed before. The result is always Nothing.
    ''' </summary>
    Private Function FindDesignation(ByVal empid As Integer) As String
        Dim ConStr As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using Con As New SqlConnection(ConStr)
            Con.Open()
            Dim SqlStr As String
            SqlStr = "SELECT designation, empcode, department, grade FROM empmaster WHERE compid=" & MyCompanyID & " and empid=" & empid
            Dim Com As New SqlCommand(SqlStr, Con)
            Dim DR As SqlDataReader = Com.ExecuteReader(CommandBehavior.CloseConnection)
            With DR
                If DR.HasRows Then
                    DR.Read()
                    LabelControl13.Text = DR.Item("designation")
                    TextEdit1.Text = DR.Item("empcode")
                    TextEdit2.Text = DR.Item("department")
                    TextEdit3.Text = DR.Item("grade")
                End If
            End With
        End Using
        Return Nothing
    End Function
#End Region
#Region "Create Grid"
    Private Sub SimpleButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton3.Click

        GroupControl3.Text = "Attendance Details For " & DateEdit1.Text
        DataLoad = True
        Dim ConStr As String
        Dim I As Integer = 0
        DGVDayAttendance.Rows.Clear()
        ConStr = ConfigurationManager.AppSettings("MyConnectionString")
        Using Con As New SqlConnection(ConStr)
            Con.Open()
            For K As Integer = 1 To DateTime.DaysInMonth(Year(DateEdit1.DateTime), Month(DateEdit1.DateTime))
                Dim SqlStr As String
                ' The stored date is always matched in MM/dd/yyyy form, whatever display format
                ' CSDateFormat gives the grid.
                SqlStr = "SELECT * FROM attendance WHERE empid=" & EmpID & " and date='" & Format(New Date(Year(DateEdit1.DateTime), Month(DateEdit1.DateTime), K), "MM/dd/yyyy") & "' ORDER BY slno"
                Dim Com1 As New SqlCommand(SqlStr, Con)
                Dim AttendanceReader As SqlDataReader = Com1.ExecuteReader(CommandBehavior.CloseConnection)
                If AttendanceReader.HasRows Then
                    Do While AttendanceReader.Read
                        With DGVDayAttendance
                            .Rows.Add()
                            ' LoadLeaveDetails and the save turn this shown date back into a Date
                            ' with CDate, so CSDateFormat must produce text that CDate can read
                            ' under the current culture.
                            .Item("datecol", I).Value = Format(AttendanceReader.Item("date"), CSDateFormat)
                            .Item("attendancecol", I).Value = AttendanceReader.Item("present")
                            .Item("incol", I).Value = AttendanceReader.Item("intime")
                            .Item("outcol", I).Value = AttendanceReader.Item("outtime")
                            .Item("commentscol", I).Value = AttendanceReader.Item("comments")
                            .Item("ispaidcol", I).Value = AttendanceReader.Item("ispaid")
                            .Item("leaveappidcol", I).Value = AttendanceReader.Item("leaveappid")
                            .Item("paididcol", I).Value = AttendanceReader.Item("paidid")
                            .Item("slnocol", I).Value = AttendanceReader.Item("slno")
                            .Item("dayscol", I).Value = AttendanceReader.Item("days")
                            .Item("tournocol", I).Value = AttendanceReader.Item("tourno")

                            Dim LeaveReader As SqlDataReader
                            Dim LeaveCommand As SqlCommand
                            Dim Sql3 As String
                            ' For each record, looks for a leave application by the same employee
                            ' on that date assigned First Half, Second Half or Full Day. Only the
                            ' first matching row is used.
                            Sql3 = "SELECT LeaveApply.IsApproved FROM LeaveApply INNER JOIN LeaveApplySub ON LeaveApply.LeaveAppLID = LeaveApplySub.LeaveAppLID WHERE LeaveApply.EmpID =" & EmpID & " AND LeaveApplySub.Date = '" & Format(AttendanceReader.Item("date"), "MM/dd/yyyy") & "' AND (LeaveApplySub.Assign = 'First Half' OR LeaveApplySub.Assign = 'Second Half' OR LeaveApplySub.Assign = 'Full Day')"
                            LeaveCommand = New SqlCommand(Sql3, Con)
                            LeaveReader = LeaveCommand.ExecuteReader(CommandBehavior.CloseConnection)
                            If LeaveReader.HasRows Then
                                LeaveReader.Read()
                                ' IsApproved is compared as text. "True" fills the approval column
                                ' and colours the comment green, "False" fills it and colours it
                                ' red, and any other value leaves both untouched.
                                If LeaveReader.Item("isapproved") = "True" Then
                                    .Item("isapprovedcol", I).Value = LeaveReader.Item("isapproved")
                                    .Item("commentscol", I).Style.ForeColor = Color.Green
                                ElseIf LeaveReader.Item("isapproved") = "False" Then
                                    .Item("isapprovedcol", I).Value = LeaveReader.Item("isapproved")
                                    .Item("commentscol", I).Style.ForeColor = Color.Red
                                End If
                            End If

                        End With
                        I = I + 1
                    Loop
                End If
            Next
            ' DataLoad is cleared before the current cell is set, so the CellEnter this raises
            ' opens the status editor on the first row. With no rows, focus goes back to the
            ' employee box.
            DataLoad = False
            If DGVDayAttendance.RowCount > 0 Then
                DGVDayAttendance.CurrentCell = DGVDayAttendance.Item("attendancecol", 0)
            Else
                ComboBoxEdit2.Focus()
            End If
        End Using
    End Sub
#End Region
#Region " Exit"
    ''' <summary>
    ''' The toolbar and menu exits dispose the form without the confirmation that Escape asks for.
    ''' </summary>
    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        Me.Dispose()
        MemoryManagement.FlushMemory()
    End Sub
    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Dispose()
        MemoryManagement.FlushMemory()
    End Sub
#End Region
    ''' <summary>
    ''' The refresh and print menu items only click the matching toolbar buttons, so their logic
    ''' lives in ToolStripButton1_Click and ToolStripButton2_Click.
    ''' </summary>
    Private Sub RefreshToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RefreshToolStripMenuItem.Click
        ToolStripButton1.PerformClick()
    End Sub
    Private Sub PrintToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintToolStripMenuItem.Click
        ToolStripButton2.PerformClick()
    End Sub
#Region "Grid Select"
    ''' <summary>
    ''' Opens an editor for the clicked cell under the same rules as CellEnter. Only columns 1 to 4
    ''' are editable, and rows whose leaveappidcol or tournocol is above 0 are read-only. Each
    ''' editor is placed at the cell's display rectangle shifted by the grid's Left and Top, which
    ''' lines up with the cell only while the editor shares the grid's parent.
    ''' </summary>
    Private Sub DGVDayAttendance_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVDayAttendance.CellClick
        If DataLoad Then Exit Sub
        With DGVDayAttendance
            If e.RowIndex >= 0 Then
                If e.ColumnIndex = 0 Or e.ColumnIndex > 4 Then Exit Sub
                If CInt(.Item("leaveappidcol", e.RowIndex).Value) > 0 Then Exit Sub
                If CInt(.Item("tournocol", e.RowIndex).Value) > 0 Then Exit Sub

                If e.ColumnIndex = 1 Then
                    If .Item(e.ColumnIndex, e.RowIndex).Value <> "" Then
                        ComboBoxEdit1.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    Else
                        ' A blank status gets a default by row parity. VB Mod keeps the sign, so
                        ' row 0 gives (0-1) Mod 2 = -1 and item 0, row 1 gives 0 and item 1, and
                        ' row 2 gives item 0. Setting SelectedIndex also fires
                        ' ComboBoxEdit1_SelectedIndexChanged, which sets dayscol for the row.
                        If (DGVDayAttendance.CurrentRow.Index - 1) Mod 2 = 0 Then
                            ComboBoxEdit1.SelectedIndex = 1
                        Else
                            ComboBoxEdit1.SelectedIndex = 0
                        End If

                    End If

                    ComboBoxEdit1.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    ComboBoxEdit1.Visible = True
                    ComboBoxEdit1.Focus()
                End If
                If e.ColumnIndex = 2 Then
                    TextEdit6.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit6.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit6.Visible = True
                    TextEdit6.Focus()
                End If
                If e.ColumnIndex = 3 Then
                    TextEdit5.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit5.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit5.Visible = True
                    TextEdit5.Focus()
                End If
                If e.ColumnIndex = 4 Then
                    TextEdit7.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit7.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit7.Visible = True
                    TextEdit7.Focus()
                End If
            End If
        End With
    End Sub
    Private Sub DGVDayAttendance_CellMouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DGVDayAttendance.CellMouseMove
        ' Resume Next lets any failing statement here be skipped. Err.Clear just before the lookup
        ' makes Err.Number reflect only errors raised by that call. The lookup runs a query on
        ' every mouse move over a comment cell of a leave row.
        On Error Resume Next
        With DGVDayAttendance
            If e.RowIndex >= 0 Then
                If e.ColumnIndex = 4 Then
                    ' Hovering over Comments shows the leave panel only for rows with a leave
                    ' application number. If the lookup fails or finds no row, the panel is
                    ' hidden.
                    If .Item("leaveappidcol", e.RowIndex).Value > 0 Then
                        Err.Clear()
                        LoadLeaveDetails(.Item("leaveappidcol", e.RowIndex).Value, EmpID, e.RowIndex)
                        GroupControl4.Visible = (Err.Number = 0)
                    Else
                        GroupControl4.Visible = False
                    End If
                End If
            End If
        End With
    End Sub
    ''' <summary>
    ''' Loads the leave application shown in GroupControl4 for one grid row. An odd row index is
    ''' lowered by one, so row 5 uses the date in row 4, the same pairing the save uses. Read is
    ''' called without checking for a row, so when nothing matches, the first Item access raises an
    ''' error, and the mouse-move handler sees it in Err.Number. The EmpID parameter hides the field
    ''' of the same name.
    ''' </summary>
    Private Function LoadLeaveDetails(ByVal LAppID As Integer, ByVal EmpID As Integer, ByVal CurRow As Integer)
        If CurRow Mod 2 <> 0 Then
            CurRow = CurRow - 1
        End If
        Dim ConStr As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using Con As New SqlConnection(ConStr)
            Con.Open()
            Dim Sql3 As String
            Sql3 = "SELECT LeaveApply.EmpName, LeaveApply.leaveappno, LeaveApply.IsApproved, LeaveApply.LeaveType, LeaveApplySub.Reason, LeaveApply.ApproveBy FROM LeaveApply INNER JOIN LeaveApplySub ON LeaveApply.LeaveAppLID = LeaveApplySub.LeaveAppLID WHERE LeaveApply.LeaveAppLID=" & LAppID & " and LeaveApply.EmpID =" & EmpID & " AND LeaveApplySub.Date = '" & Format(CDate(DGVDayAttendance.Item("datecol", CurRow).Value), "MM/dd/yyyy") & "' AND (LeaveApplySub.Assign = 'First Half' OR LeaveApplySub.Assign = 'Full Day' OR LeaveApplySub.Assign = 'Second Half')"
            Dim LeaveCommand As New SqlCommand(Sql3, Con)
            Dim LeaveReader As SqlDataReader = LeaveCommand.ExecuteReader(CommandBehavior.CloseConnection)
            With LeaveReader
                LeaveReader.Read()
                Label1.Text = LeaveReader.Item("empname")
                Label2.Text = LeaveReader.Item("leaveappno")
                Label3.Text = LeaveReader.Item("leavetype")
                Label4.Text = LeaveReader.Item("reason")
                ' The isapproved value is converted implicitly to Boolean for the check box.
                CheckEdit1.Checked = LeaveReader.Item("isapproved")
                Label5.Text = LeaveReader.Item("approveby")
            End With
        End Using
        Return Nothing
    End Function
#End Region
#Region "Refresh"

    ''' <summary>
    ''' Resets the form by disposing the components container and every control, then calling
    ''' InitializeComponent to build them again, so the grid, editors, panels and labels return to
    ''' their designer state. Each pass disposes Controls(0), which also removes it from the
    ''' collection, so the count drops until the loop ends. EmpID, DataLoad and the date range are
    ''' then reset by hand, as in Load.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        components.Dispose()
        Do While Me.Controls.Count > 0
            Me.Controls(0).Dispose()
        Loop
        Me.Controls.Clear()
        InitializeComponent()
        DataLoad = False
        MemoryManagement.FlushMemory()
        EmpID = 0
        DateEdit1.Properties.MaxValue = CSToDate
        DateEdit1.Properties.MinValue = CSFromDate
        DateEdit1.DateTime = CSLastDate
        ComboBoxEdit2.Focus()
    End Sub
#End Region
    ''' <summary>
    ''' Mirrors CellClick, so an editor also opens when the current cell moves by keyboard or by
    ''' code, as happens when the KeyDown handlers set CurrentCell.
    ''' </summary>
    Private Sub DGVDayAttendance_CellEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVDayAttendance.CellEnter
        If DataLoad Then Exit Sub
        With DGVDayAttendance
            If e.RowIndex >= 0 Then
                If e.ColumnIndex = 0 Or e.ColumnIndex > 4 Then Exit Sub
                If CInt(.Item("leaveappidcol", e.RowIndex).Value) > 0 Then Exit Sub
                If CInt(.Item("tournocol", e.RowIndex).Value) > 0 Then Exit Sub

                If e.ColumnIndex = 1 Then
                    If .Item(e.ColumnIndex, e.RowIndex).Value <> "" Then
                        ComboBoxEdit1.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    Else
                        If (DGVDayAttendance.CurrentRow.Index - 1) Mod 2 = 0 Then
                            ComboBoxEdit1.SelectedIndex = 1
                        Else
                            ComboBoxEdit1.SelectedIndex = 0
                        End If

                    End If

                    ComboBoxEdit1.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    ComboBoxEdit1.Visible = True
                    ComboBoxEdit1.Focus()
                End If
                If e.ColumnIndex = 2 Then
                    TextEdit6.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit6.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit6.Visible = True
                    TextEdit6.Focus()
                End If
                If e.ColumnIndex = 3 Then
                    TextEdit5.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit5.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit5.Visible = True
                    TextEdit5.Focus()
                End If
                If e.ColumnIndex = 4 Then
                    TextEdit7.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit7.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit7.Visible = True
                    TextEdit7.Focus()
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Copies the text of the editor covering the cell being left into that cell and hides the
    ''' editor, which is how editor text reaches the grid as the cursor moves. When that column's
    ''' editor is hidden, the cell stays unchanged.
    ''' </summary>
    Private Sub DGVDayAttendance_CellLeave(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVDayAttendance.CellLeave
        With DGVDayAttendance
            If e.ColumnIndex = 1 Then
                If ComboBoxEdit1.Visible = True Then
                    .Item(e.ColumnIndex, e.RowIndex).Value = ComboBoxEdit1.Text
                    ComboBoxEdit1.Visible = False
                Else
                    Exit Sub
                End If
            End If
            If e.ColumnIndex = 2 Then
                If TextEdit6.Visible = True Then
                    .Item(e.ColumnIndex, e.RowIndex).Value = TextEdit6.Text
                    TextEdit6.Visible = False
                Else
                    Exit Sub
                End If
            End If
            If e.ColumnIndex = 3 Then
                If TextEdit5.Visible = True Then
                    .Item(e.ColumnIndex, e.RowIndex).Value = TextEdit5.Text
                    TextEdit5.Visible = False
                Else
                    Exit Sub
                End If
            End If
            If e.ColumnIndex = 4 Then
                If TextEdit7.Visible = True Then
                    .Item(e.ColumnIndex, e.RowIndex).Value = TextEdit7.Text
                    TextEdit7.Visible = False
                Else
                    Exit Sub
                End If
            End If
        End With
    End Sub
    ''' <summary>
    ''' Enter or Tab in the status editor moves on, and blank text does nothing. Leave or Absent
    ''' jumps to the next row's status cell. First Half and Tour fill empty in and out times from
    ''' GetFirstIn and GetFirstOut, Second Half fills them from GetSecondIn and GetSecondOut, and
    ''' the cursor then goes to the in-time cell. Because Tour matches the first of these branches,
    ''' it gets the First Half times.
    ''' </summary>
    Private Sub ComboBoxEdit1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit1.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If Trim(ComboBoxEdit1.Text) = "" Then
                Exit Sub
            End If
            With DGVDayAttendance

                If ComboBoxEdit1.Text = "Leave" Or ComboBoxEdit1.Text = "Absent" Then
                    ' On the last row the value is written here, because the editor is hidden
                    ' before CurrentCell is cleared, and the CellLeave this raises then finds it
                    ' hidden and writes nothing. GroupControl5 then offers SimpleButton1, which
                    ' runs the save.
                    If .RowCount - 1 = .CurrentRow.Index Then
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
                        If .Item("incol", .CurrentRow.Index).Value = "" Then
                            .Item("incol", .CurrentRow.Index).Value = GetFirstIn(.Item("compidcol", .CurrentRow.Index).Value)
                        End If
                        If .Item("outcol", .CurrentRow.Index).Value = "" Then
                            .Item("outcol", .CurrentRow.Index).Value = GetFirstOut(.Item("compidcol", .CurrentRow.Index).Value)
                        End If
                    Catch ex As Exception
                        MsgBox(ex.Message)
                    End Try
                    .CurrentCell = .Item("incol", .CurrentRow.Index)

                ElseIf ComboBoxEdit1.Text = "Second Half" Or ComboBoxEdit1.Text = "Tour" Then
                    Try
                        If .Item("incol", .CurrentRow.Index).Value = "" Then
                            .Item("incol", .CurrentRow.Index).Value = GetSecondIn(.Item("compidcol", .CurrentRow.Index).Value)
                        End If
                        If .Item("outcol", .CurrentRow.Index).Value = "" Then
                            .Item("outcol", .CurrentRow.Index).Value = GetSecondOut(.Item("compidcol", .CurrentRow.Index).Value)
                        End If
                    Catch ex As Exception
                        MsgBox(ex.Message)
                    End Try
                    .CurrentCell = .Item("incol", .CurrentRow.Index)
                End If
            End With
        End If
    End Sub
    ''' <summary>
    ''' Choosing Leave on a row whose leaveappidcol is 0 is refused: a status message starts Timer1,
    ''' a message box appears and the text becomes Absent. Then dayscol is set from the status:
    ''' Leave or Absent give "0", and First Half, Second Half or Tour give "0.5". Any other text
    ''' leaves dayscol unchanged. The save later converts dayscol with CDec.
    ''' </summary>
    Private Sub ComboBoxEdit1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit1.SelectedIndexChanged
        With DGVDayAttendance
            If ComboBoxEdit1.Text = "Leave" AndAlso CInt(.Item("leaveappidcol", .CurrentRow.Index).Value) = 0 Then
                ToolStripStatusLabel1.Text = "WITHOUT APPROVED LEAVE LETTER, NOT ABLE TO SELECT LEAVE..!!"
                Timer1.Enabled = True
                XtraMessageBox.Show("WITHOUT APPROVED LEAVE LETTER, NOT ABLE TO SELECT LEAVE..!!", "WRONG SELECTION..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ComboBoxEdit1.Text = "Absent"
            End If
            If ComboBoxEdit1.Text = "Leave" Or ComboBoxEdit1.Text = "Absent" Then
                .Item("dayscol", .CurrentRow.Index).Value = "0"
            ElseIf ComboBoxEdit1.Text = "First Half" Or ComboBoxEdit1.Text = "Tour" Then
                .Item("dayscol", .CurrentRow.Index).Value = "0.5"
            ElseIf ComboBoxEdit1.Text = "Second Half" Or ComboBoxEdit1.Text = "Tour" Then
                .Item("dayscol", .CurrentRow.Index).Value = "0.5"
            End If
        End With
    End Sub

    ''' <summary>
    ''' Accepts the in time on Enter or Tab, and blank input keeps the focus with a warning.
    ''' Otherwise a missing AM or PM suffix is added from the row's status: First Half gets AM,
    ''' Second Half gets PM, and Tour gets AM when slno is 1 and PM otherwise. For example, "9:30"
    ''' on a First Half row becomes "9:30AM". Moving to the out cell makes CellLeave store the text.
    ''' </summary>
    Private Sub TextEdit6_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit6.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If Trim(TextEdit6.Text) = "" Then
                ToolStripStatusLabel1.Text = "Please Select EMPLOYEE IN TIME..!!"
                Timer1.Enabled = True
                XtraMessageBox.Show("Please Select EMPLOYEE IN TIME..!!", "EMPLOYEE IN TIME..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                TextEdit6.Focus()
            Else
                With DGVDayAttendance
                    If Strings.Right(TextEdit6.Text, 2) <> "AM" And Strings.Right(TextEdit6.Text, 2) <> "PM" Then
                        If .Item("attendancecol", .CurrentRow.Index).Value = "First Half" Then
                            TextEdit6.Text &= "AM"
                        ElseIf .Item("attendancecol", .CurrentRow.Index).Value = "Second Half" Then
                            TextEdit6.Text &= "PM"
                        ElseIf .Item("attendancecol", .CurrentRow.Index).Value = "Tour" Then
                            If CInt(.Item("slnocol", .CurrentRow.Index).Value) = 1 Then
                                TextEdit6.Text &= "AM"
                            Else
                                TextEdit6.Text &= "PM"
                            End If
                        End If
                    End If
                    .CurrentCell = .Item("outcol", .CurrentRow.Index)
                End With
                ' Stops Timer1 and hides the status label that the warnings switched on.
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
            End If
        End If
    End Sub
    ''' <summary>
    ''' Takes the same steps for the out time, except that First Half, Second Half and Tour all add
    ''' PM, so "6:00" becomes "6:00PM". The cursor then goes to the comment cell.
    ''' </summary>
    Private Sub TextEdit5_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit5.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If Trim(TextEdit5.Text) = "" Then
                ToolStripStatusLabel1.Text = "Please Select EMPLOYEE OUT TIME..!!"
                Timer1.Enabled = True
                XtraMessageBox.Show("Please Select EMPLOYEE OUT TIME..!!", "EMPLOYEE OUT TIME..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                TextEdit5.Focus()
            Else
                With DGVDayAttendance
                    If Strings.Right(TextEdit5.Text, 2) <> "AM" And Strings.Right(TextEdit5.Text, 2) <> "PM" Then
                        If .Item("attendancecol", .CurrentRow.Index).Value = "First Half" Then
                            TextEdit5.Text &= "PM"
                        ElseIf .Item("attendancecol", .CurrentRow.Index).Value = "Second Half" Then
                            TextEdit5.Text &= "PM"
                        ElseIf .Item("attendancecol", .CurrentRow.Index).Value = "Tour" Then
                            TextEdit5.Text &= "PM"
                        End If
                    End If
                    .CurrentCell = .Item("commentscol", .CurrentRow.Index)
                End With
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Enter or Tab in the comment editor moves to the next row's status cell. On the last row, the
    ''' trimmed text is written directly, for the same reason as in ComboBoxEdit1_KeyDown, and
    ''' GroupControl2 is shown with SimpleButton5, which runs the save.
    ''' </summary>
    Private Sub TextEdit7_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit7.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            With DGVDayAttendance
                If .RowCount - 1 = .CurrentRow.Index Then
                    .Item("commentscol", .CurrentRow.Index).Value = Trim(TextEdit7.Text)
                    TextEdit7.Visible = False
                    .CurrentCell = Nothing
                    GroupControl2.Visible = True
                    SimpleButton5.Focus()
                Else
                    .CurrentCell = .Item("attendancecol", .CurrentRow.Index + 1)
                End If
            End With
        End If
    End Sub

    ''' <summary>
    ''' Hides GroupControl2 and puts the cursor back on the first row's status cell so editing can
    ''' go on.
    ''' </summary>
    Private Sub SimpleButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton4.Click
        GroupControl2.Visible = False
        With DGVDayAttendance
            .CurrentCell = .Item("attendancecol", 0)
        End With
    End Sub

    ''' <summary>
    ''' Saves every grid row inside one transaction after checking the RModify right; both
    ''' SimpleButton5 and SimpleButton1 are wired to it. Each row updates present, intime, outtime,
    ''' comments and days of the attendance record with the same date, EmpID and slno. The refresh
    ''' after the commit clears the grid and EmpID.
    ''' </summary>
    Private Sub SimpleButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton5.Click, SimpleButton1.Click
        ' Any error from here on jumps to label 10, which rolls back a transaction that has begun,
        ' closes the connection and shows the error number and text, so no row of a failed save is
        ' kept.
        On Error GoTo 10
        Dim ConStr As String = ConfigurationManager.AppSettings("MyConnectionString")
        Dim Con As New SqlConnection(ConStr)
        Con.Open()
        Dim Trans As SqlTransaction
        Dim Com As New SqlCommand
        Com.Connection = Con
        Trans = Con.BeginTransaction
        Com.Transaction = Trans
        ' The right is checked after the transaction has begun, so a refusal rolls back the
        ' still-empty transaction before returning.
        If HaveRight(Me.Name, "RModify") = False Then
            MsgBox("You Have No Rights for this Command..!!", vbInformation, "NO RIGHTS..!!")
            Trans.Rollback()
            Con.Close()
            Exit Sub
        End If
        With DGVDayAttendance
            Dim udate As New Date
            For K As Integer = 0 To .RowCount - 1
                ' Odd rows take the date of the row above: rows 0 and 1 both use the date in row
                ' 0, and rows 2 and 3 use the date in row 2. Only slno tells the two records of a
                ' pair apart.
                If K Mod 2 <> 0 Then
                    udate = CDate(.Item("datecol", K - 1).Value)
                Else
                    udate = CDate(.Item("datecol", K).Value)
                End If
                Com.CommandText = "UPDATE attendance SET present=@present, intime=@intime, outtime=@outtime, comments=@comments, days=@days WHERE date='" & Format(udate, "MM/dd/yyyy") & "' and empid=" & EmpID & " and slno=" & CInt(.Item("slnocol", K).Value) & ""
                ' The same command serves every row, so its parameters are cleared each time.
                ' Appending "" turns an empty cell into an empty string, while a blank dayscol
                ' fails CDec and rolls the whole save back.
                Com.Parameters.Clear()
                Com.Parameters.AddWithValue("@present", .Item("attendancecol", K).Value & "")
                Com.Parameters.AddWithValue("@intime", .Item("incol", K).Value & "")
                Com.Parameters.AddWithValue("@outtime", .Item("outcol", K).Value & "")
                Com.Parameters.AddWithValue("@comments", .Item("commentscol", K).Value & "")
                Com.Parameters.AddWithValue("@days", CDec(.Item("dayscol", K).Value))
                Com.ExecuteNonQuery()
            Next
        End With
        ' The success message is shown once Commit has succeeded.
        Trans.Commit()
        msg(ComboBoxEdit2.Text & " ATTENDANCE MODIFIED FOR " & DateEdit1.Text & " SUCCESSFULLY..!!", "MODIFIED..!!")
        Trans.Dispose()
        Com.Dispose()
        Con.Close()
        Con.Dispose()
        ToolStripButton1.PerformClick()
        Exit Sub

10:     If Trans IsNot Nothing Then Trans.Rollback()
        If Con IsNot Nothing Then Con.Close()
        MsgBox(CStr(Err.Number) & " - " & Err.Description)
    End Sub

    ''' <summary>
    ''' Only checks the RPrint right, showing a message when the user lacks it.
    ''' </summary>
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        If HaveRight(Me.Name, "RPrint") = False Then
            MsgBox("You Have No Rights for this Command..!!", vbInformation, "NO RIGHTS..!!")
            Exit Sub
        End If
    End Sub
End Class
