' Drives keyboard entry and lookup on a leave application form. The form has a header (leave type,
' remarks), a grid with one row per leave date, and approval fields. Enter or Tab moves focus
' along a fixed chain: the header opens the grid, the date picker checks the date, and the
' day-portion combo fills dayscol; an empty portion ends grid entry and moves on through
' CheckEdit1, ComboBoxEdit7, DateEdit3 and TextEdit7 to SimpleButton1. LoadEXData fills the whole
' form from the database and sets the shared EmpID, LeaveApplicationID, modkey and
' IsAccountClosed. A search panel narrows by employee, then leave date, then application number,
' carrying TempEmpID between its handlers.
Imports System.ComponentModel
Imports System.Configuration
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors

Partial Public Class LeaveAppL
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Enter or Tab on the day-portion combo. Empty text means the user wants to stop. With more
    ''' than one grid row, answering Yes removes the row being edited, clears the grid selection,
    ''' hides the combo and moves to approval. With one row or none, focus stays, so the only row
    ''' cannot be dropped this way.
    ''' </summary>
    Private Sub ComboBoxEdit1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit1.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If ComboBoxEdit1.Text = "" Then
                If DataGridView1.RowCount > 1 Then
                    Dim MyResult As MsgBoxResult
                    MyResult = MsgBox("Are You Finish LEAVE DAYS ENTRY..??", MsgBoxStyle.YesNo, "FINISH..?!")
                    If MyResult = MsgBoxResult.Yes Then
                        DataGridView1.Rows.RemoveAt(DataGridView1.CurrentRow.Index)
                        DataGridView1.CurrentCell = Nothing
                        ComboBoxEdit1.Visible = False
                        CheckEdit1.Focus()
                    Else
                        ComboBoxEdit1.Focus()
                    End If
                Else
                    ComboBoxEdit1.Focus()
                End If
            Else
                With Me.DataGridView1
                    ' Both half-day choices store 0.5, so two half-day rows add up to one full
                    ' day. Any other non-empty text leaves dayscol as it was here, whereas
                    ' SelectedIndexChanged writes 0 for it.
                    If ComboBoxEdit1.Text = "Full Day" Then
                        .Item("dayscol", .CurrentRow.Index).Value = 1
                    ElseIf ComboBoxEdit1.Text = "First Half" Then
                        .Item("dayscol", .CurrentRow.Index).Value = 0.5
                    ElseIf ComboBoxEdit1.Text = "Second Half" Then
                        .Item("dayscol", .CurrentRow.Index).Value = 0.5
                    End If
                    ' Jumping to reasoncol carries entry on along the same row.
                    .CurrentCell = .Item("reasoncol", .CurrentRow.Index)
                End With
            End If

        End If
    End Sub

    ''' <summary>
    ''' Key codes 13 and 9 are Enter and Tab. A row is added only when the grid is empty, with
    ''' DateEdit2 defaulted to today, and the cursor always goes to the first cell.
    ''' ComboBoxEdit2_KeyDown1 uses the same steps, so either header field can open the grid.
    ''' </summary>
    Private Sub TextEdit9_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit9.KeyDown
        If e.KeyCode = 13 Or e.KeyCode = 9 Then
            With DataGridView1
                If (.RowCount <= 0) Then
                    .Rows.Add()
                    DateEdit2.DateTime = Today
                End If
                .CurrentCell = .Item(0, 0)
            End With
        End If
    End Sub

    Private Sub TextEdit9_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit9.KeyPress
        ' The typed character is replaced by whatever CurBalance.TCase returns for it and the
        ' current text.
        e.KeyChar = CurBalance.TCase(e.KeyChar, Me.TextEdit9.Text)
    End Sub

    Private Sub ComboBoxEdit5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit5.Click
        ' The list is rebuilt on every click, so it shows the current application numbers.
        LoadLeaveNos()
    End Sub

    Private Sub ComboBoxEdit5_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit5.SelectedIndexChanged
        ' The combo text is converted to Integer when passed as LeaveNumber.
        LoadEXData(ComboBoxEdit5.Text)
        DateEdit1.Focus()
    End Sub
    ''' <summary>
    ''' Loads a saved application in three stages: the header, the employee's department and grade,
    ''' then the grid rows together with the paid check. The function always returns Nothing. If no
    ''' header row matches, EmpID and LeaveApplicationID keep their previous values, and the later
    ''' queries use those values.
    ''' </summary>
    Private Function LoadEXData(ByVal LeaveNumber As Integer)
        Dim ConString As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using sqlConn As New SqlConnection(ConString)
            sqlConn.Open()
            'LOAD BASIC INFO
            Dim myReader As SqlDataReader
            Dim strQuery As String
            strQuery = "SELECT * FROM leaveapply WHERE year=@year and leaveappno=@leaveappno"
            Dim sqlCmd As New SqlCommand(strQuery, sqlConn)
            ' A Nothing CurAcYear is sent as an empty string instead of a null parameter.
            sqlCmd.Parameters.AddWithValue("@year", If(CurAcYear, ""))
            sqlCmd.Parameters.AddWithValue("@leaveappno", LeaveNumber)
            myReader = sqlCmd.ExecuteReader(CommandBehavior.CloseConnection)

            With myReader
                If .HasRows Then
                    .Read()
                    ' modkey becomes 2 only when a matching header row exists.
                    modkey = 2
                    LeaveApplicationID = .Item("leaveapplid")
                    Me.LabelControl5.Text = .Item("leaveappno")
                    ' The stored date is formatted to CSDateFormat and converted back to a date on
                    ' assignment.
                    Me.DateEdit1.DateTime = Format(.Item("leavedate"), CSDateFormat)
                    EmpID = .Item("empid")
                    Me.TextEdit1.Text = .Item("empcode")
                    Me.TextEdit2.Text = .Item("emptitle")
                    Me.TextEdit3.Text = .Item("empname")
                    Me.TextEdit9.Text = .Item("remarks")
                    Me.TextEdit5.Text = .Item("Designation")
                    Me.ComboBoxEdit2.Text = .Item("leavetype")

                    Me.CheckEdit1.Checked = .Item("isapproved")
                    Me.ComboBoxEdit7.Text = .Item("approveby")
                    Me.DateEdit3.DateTime = Format(.Item("approveon"), CSDateFormat)
                    Me.TextEdit7.Text = .Item("comments")

                End If
            End With

            ' Department and grade come from the employee master, not from the application row, so
            ' they show the employee's current master values.
            strQuery = "SELECT * FROM empmaster WHERE empid=@empid"
            sqlCmd = New SqlCommand(strQuery, sqlConn)
            sqlCmd.Parameters.AddWithValue("@empid", EmpID)
            myReader = sqlCmd.ExecuteReader(CommandBehavior.CloseConnection)
            With myReader
                If .HasRows Then
                    .Read()
                    Me.TextEdit4.Text = .Item("department")
                    Me.TextEdit6.Text = .Item("grade")
                End If
            End With

            ' DataLoad stays True for the whole grid fill. IsAccountClosed is reset first so that
            ' a lock from an earlier loaded application does not carry over.
            DataLoad = True
            IsAccountClosed = False
            DataGridView1.Rows.Clear()
            Dim DataGridViewRowLoc As Integer = 0
            ' Rows must match both the application id and the number. Ordering by slno keeps the
            ' grid in the stored order.
            strQuery = "SELECT * FROM leaveapplysub WHERE leaveapplid=@leaveapplid and leaveappno=@leaveappno ORDER BY slno"
            sqlCmd = New SqlCommand(strQuery, sqlConn)
            sqlCmd.Parameters.AddWithValue("@leaveapplid", LeaveApplicationID)
            sqlCmd.Parameters.AddWithValue("@leaveappno", LeaveNumber)
            myReader = sqlCmd.ExecuteReader(CommandBehavior.CloseConnection)
            If myReader.HasRows Then
                Do While myReader.Read()
                    With Me.DataGridView1
                        .Rows.Add()
                        .Item("datecol", DataGridViewRowLoc).Value = Format(myReader.Item("date"), CSDateFormat)
                        ' The "0.#" format shows 1 as "1" and 0.5 as "0.5".
                        .Item("dayscol", DataGridViewRowLoc).Value = Format(myReader.Item("days"), "0.#")
                        .Item("assigncol", DataGridViewRowLoc).Value = myReader.Item("assign")
                        .Item("reasoncol", DataGridViewRowLoc).Value = myReader.Item("reason")
                        'check paid for account closed
                        Dim strQuery2 As String = "SELECT ispaid FROM attendance WHERE empid=@empid and date=@date"
                        Dim sqlCmd2 As SqlCommand = New SqlCommand(strQuery2, sqlConn)
                        sqlCmd2.Parameters.AddWithValue("@empid", EmpID)
                        ' The date is sent as an MM/dd/yyyy string, whatever CSDateFormat is used
                        ' for display.
                        sqlCmd2.Parameters.AddWithValue("@date", Format(myReader.Item("date"), "MM/dd/yyyy"))
                        Dim myReader2 As SqlDataReader = sqlCmd2.ExecuteReader(CommandBehavior.CloseConnection)
                        With myReader2
                            If .HasRows Then
                                .Read()
                                If myReader2.Item("ispaid") = True Then
                                    IsAccountClosed = True 'lock edit
                                End If
                            End If
                        End With
                        DataGridViewRowLoc = DataGridViewRowLoc + 1
                    End With
                Loop
                ' No cell is selected after loading, so no row starts in edit.
                DataGridView1.CurrentCell = Nothing
            End If

            DataLoad = False
        End Using
        Return Nothing
    End Function

    ''' <summary>
    ''' Cancelling validation keeps focus on the combo while it is empty.
    ''' </summary>
    Private Sub ComboBoxEdit1_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ComboBoxEdit1.Validating
        If ComboBoxEdit1.Text = "" Then
            e.Cancel = True
            ComboBoxEdit1.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Every selection rewrites dayscol, and unrecognised text writes 0, so the row's days always
    ''' follow the current choice.
    ''' </summary>
    Private Sub ComboBoxEdit1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit1.SelectedIndexChanged
        With Me.DataGridView1
            If ComboBoxEdit1.Text = "Full Day" Then
                .Item("dayscol", .CurrentRow.Index).Value = 1
            ElseIf ComboBoxEdit1.Text = "First Half" Then
                .Item("dayscol", .CurrentRow.Index).Value = 0.5
            ElseIf ComboBoxEdit1.Text = "Second Half" Then
                .Item("dayscol", .CurrentRow.Index).Value = 0.5
            Else
                .Item("dayscol", .CurrentRow.Index).Value = 0
            End If
        End With
    End Sub
    Private Sub ComboBoxEdit2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit2.GotFocus
        ' Opening the popup on focus lets the user pick a leave type straight from the keyboard.
        ComboBoxEdit2.ShowPopup()
    End Sub

    Private Sub ComboBoxEdit2_KeyDown1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit2.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = 9 Then
            If Trim(ComboBoxEdit2.Text) = "" Then
                ' Timer1 is enabled alongside each status-bar message.
                ToolStripStatusLabel1.Text = "Please Select LEAVE TYPE..!!"
                Timer1.Enabled = True
                XtraMessageBox.Show("Please Select LEAVE TYPE..!!", "LEAVE TYPE..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ComboBoxEdit2.Focus()
            Else
                ' Same grid-opening steps as the remarks field: add a first row only if the grid
                ' is empty, then go to cell (0,0).
                With Me.DataGridView1
                    If (.RowCount <= 0) Then
                        .Rows.Add()
                        DateEdit2.DateTime = Today
                    End If
                    .CurrentCell = .Item(0, 0)
                End With
            End If

        End If
    End Sub

    Private Sub ComboBoxEdit2_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ComboBoxEdit2.Validating
        If Trim(ComboBoxEdit2.Text) = "" Then
            e.Cancel = True
            ComboBoxEdit2.Focus()
        End If
    End Sub


    ''' <summary>
    ''' Returns True when leavemaster has at least one row, and fills the combo in name order. Index
    ''' 0 is then selected, so the first name alphabetically is preselected.
    ''' </summary>
    Private Function LoadLeaveTypes() As Boolean
        ComboBoxEdit2.Properties.Items.Clear()
        Dim ConString As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using sqlConn As New SqlConnection(ConString)
            sqlConn.Open()
            Dim strQuery As String
            Dim myReader As SqlDataReader

            strQuery = "SELECT leavename FROM leavemaster ORDER BY leavename"
            Dim sqlCmd As New SqlCommand(strQuery, sqlConn)
            myReader = sqlCmd.ExecuteReader(CommandBehavior.CloseConnection)

            With myReader
                If .HasRows Then
                    LoadLeaveTypes = True
                    Do While myReader.Read()
                        Me.ComboBoxEdit2.Properties.Items.Add(.Item("leavename"))
                    Loop
                Else
                    LoadLeaveTypes = False
                End If
            End With
            ComboBoxEdit2.SelectedIndex = 0
        End Using
    End Function

    ''' <summary>
    ''' The chosen date is compared with every grid row. A match on the current row is allowed, so
    ''' re-confirming a row's own date passes; a match on any other row rejects the date. The date
    ''' is then checked against other applications through FindLeaveFoundOnThisDate. It is written
    ''' to the row only after both checks pass.
    ''' </summary>
    Private Sub DateEdit2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DateEdit2.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            With Me.DataGridView1
                Dim i As Integer
                For i = 0 To .RowCount - 1
                    If DateEdit2.DateTime = CDate(.Item("datecol", i).Value) Then

                        ' Reached only when some row holds this date; the date is refused only if
                        ' the current row does not hold it as well.
                        If DateEdit2.DateTime = CDate(.Item("datecol", .CurrentRow.Index).Value) Then
                            'SAME DATE SELECTION IN SAME ROW
                        Else
                            ToolStripStatusLabel1.Text = "This DATE Already Selected..!! Not Able to Select Again..!!"
                            Timer1.Enabled = True
                            XtraMessageBox.Show("This DATE Already Selected..!! Not Able to Select Again..!!", "WRONG SELECTION..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            DateEdit2.Focus()
                            Exit Sub
                        End If

                    End If
                Next
            End With
            'CHECK IS ALREADY PRESENT LEAVE MASTER
            If FindLeaveFoundOnThisDate(DateEdit2.DateTime) = True Then
                ToolStripStatusLabel1.Text = "ON THIS DATE LEAVE ALREADY APPLIED IN OTHER LEAVE APPLICATION..! PLEASE SELECT ANOTHER DATE..!!"
                Timer1.Enabled = True
                XtraMessageBox.Show("ON THIS DATE LEAVE ALREADY APPLIED IN OTHER LEAVE APPLICATION..! PLEASE SELECT ANOTHER DATE..!!", "WRONG DATE SELECTION..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                DateEdit2.Focus()
                Exit Sub
            End If

            ' Stopping the timer and hiding the label clears any warning left from a rejected
            ' attempt.
            Timer1.Enabled = False
            ToolStripStatusLabel1.Visible = False

            ' The date is stored as CSDateFormat text, and entry moves on to assigncol in the same
            ' row.
            With Me.DataGridView1
                .Item("datecol", .CurrentRow.Index).Value = Format(DateEdit2.DateTime, CSDateFormat)                    'set date
                .CurrentCell = .Item("assigncol", .CurrentRow.Index)
            End With
        End If
    End Sub

    Private Sub ComboBoxEdit3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit3.Click
        ' The employee list is reloaded on each click.
        LoadEmployees()
    End Sub

    Private Sub ComboBoxEdit3_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit3.SelectedIndexChanged
        Dim Li As LedList
        ' A negative index occurs when the list is cleared, for example by SimpleButton4.
        If ComboBoxEdit3.SelectedIndex < 0 Then Exit Sub
        ' The items are LedList entries. ItemData is kept in TempEmpID, which the date and number
        ' lookups below depend on.
        Li = ComboBoxEdit3.Properties.Items(ComboBoxEdit3.SelectedIndex)
        TempEmpID = Li.ItemData
        FindDesignation(TempEmpID)
    End Sub

    ''' <summary>
    ''' Shows the employee's designation from empmaster. If no row is found, the label keeps its
    ''' previous text.
    ''' </summary>
    Private Sub FindDesignation(ByVal empid As Integer)
        Dim ConString As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using sqlConn As New SqlConnection(ConString)
            sqlConn.Open()
            Dim strQuery As String
            Dim myReader As SqlDataReader

            strQuery = "SELECT * FROM empmaster WHERE empid=@empid"
            Dim sqlCmd As New SqlCommand(strQuery, sqlConn)
            sqlCmd.Parameters.AddWithValue("@empid", empid)
            myReader = sqlCmd.ExecuteReader(CommandBehavior.CloseConnection)

            With myReader
                If .HasRows Then
                    .Read()
                    LabelControl13.Text = myReader.Item("designation")
                End If
            End With
        End Using
    End Sub

    Private Sub ComboBoxEdit4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit4.Click
        ' The application-number list depends on the chosen date, so it is cleared whenever the
        ' date list is rebuilt.
        ComboBoxEdit4.Properties.Items.Clear()
        ComboBoxEdit6.Properties.Items.Clear()
        ComboBoxEdit6.Text = ""

        Dim ConString As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using sqlConn As New SqlConnection(ConString)
            sqlConn.Open()
            Dim strQuery As String
            Dim myReader As SqlDataReader

            ' Lists every leave date of TempEmpID in the current year, newest first. A date
            ' appears once for each application that contains it.
            strQuery = "Select LeaveApplySub.Date FROM LeaveApply INNER JOIN LeaveApplySub ON LeaveApply.LeaveAppLID = LeaveApplySub.LeaveAppLID WHERE LeaveApply.Year = @year AND LeaveApply.EmpID =@empid ORDER BY LeaveApplySub.Date DESC"
            Dim sqlCmd As New SqlCommand(strQuery, sqlConn)
            sqlCmd.Parameters.AddWithValue("@year", If(CurAcYear, ""))
            sqlCmd.Parameters.AddWithValue("@empid", TempEmpID)
            myReader = sqlCmd.ExecuteReader(CommandBehavior.CloseConnection)
            With myReader
                If .HasRows Then
                    Do While myReader.Read()
                        Me.ComboBoxEdit4.Properties.Items.Add(Format(.Item("date"), CSDateFormat))
                    Loop
                End If
            End With
        End Using
    End Sub

    Private Sub ComboBoxEdit6_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit6.Click
        ComboBoxEdit6.Properties.Items.Clear()
        ' Without a parseable date in ComboBoxEdit4 the number list stays empty.
        If Not IsDate(Me.ComboBoxEdit4.Text) Then Exit Sub
        Dim ConString As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using sqlConn As New SqlConnection(ConString)
            sqlConn.Open()
            Dim strQuery As String
            Dim myReader As SqlDataReader

            ' Lists application numbers holding that date for the employee, highest first.
            strQuery = "SELECT leaveappno FROM leaveapplysub WHERE empid=@empid and date=@date ORDER BY leaveappno DESC"
            Dim sqlCmd As New SqlCommand(strQuery, sqlConn)
            sqlCmd.Parameters.AddWithValue("@empid", TempEmpID)
            sqlCmd.Parameters.AddWithValue("@date", Format(CDate(Me.ComboBoxEdit4.Text), "MM/dd/yyyy"))
            myReader = sqlCmd.ExecuteReader(CommandBehavior.CloseConnection)
            With myReader
                If .HasRows Then
                    Do While myReader.Read()
                        Me.ComboBoxEdit6.Properties.Items.Add(.Item("leaveappno"))
                    Loop
                End If
            End With
        End Using
    End Sub

    Private Sub SimpleButton3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SimpleButton3.Click
        ' Loads the chosen application with the same loader as ComboBoxEdit5, then moves to the
        ' leave date.
        LoadEXData(ComboBoxEdit6.Text)
        DateEdit1.Focus()
    End Sub

    Private Sub SimpleButton4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SimpleButton4.Click
        ' Resets every search-panel list and label. Setting TempEmpID to 0 means later date
        ' lookups no longer use the previous employee.
        ComboBoxEdit3.Properties.Items.Clear()
        ComboBoxEdit3.Text = ""
        ComboBoxEdit4.Properties.Items.Clear()
        ComboBoxEdit4.Text = ""
        ComboBoxEdit6.Properties.Items.Clear()
        ComboBoxEdit6.Text = ""
        LabelControl13.Text = "-"
        TempEmpID = 0
    End Sub

    Private Sub CheckEdit1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CheckEdit1.KeyDown
        ' Approval entry runs in order: approved flag, approver, approval date, comments.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ComboBoxEdit7.Focus()
        End If
    End Sub

    Private Sub ComboBoxEdit7_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit7.GotFocus
        ' Opens the approver list as soon as the field gets focus.
        ComboBoxEdit7.ShowPopup()
    End Sub

    Private Sub ComboBoxEdit7_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit7.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            DateEdit3.Focus()
        End If
    End Sub

    Private Sub DateEdit3_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles DateEdit3.GotFocus
        ' An empty approval date defaults to the leave date on DateEdit1.
        If Not IsDate(DateEdit3.EditValue) Then
            DateEdit3.DateTime = DateEdit1.DateTime
        End If

    End Sub

    Private Sub DateEdit3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DateEdit3.KeyDown
        ' Moves from the approval date to the comments field.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            TextEdit7.Focus()
        End If
    End Sub

    Private Sub TextEdit7_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit7.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' Finishing the comments reveals GroupControl5 and puts focus on SimpleButton1, ending
            ' the keyboard chain.
            GroupControl5.Visible = True
            SimpleButton1.Focus()
        End If
    End Sub

    Private Sub TextEdit7_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit7.KeyPress
        ' Passes comment keystrokes through CurBalance.TCase, in the same way as the remarks
        ' field.
        e.KeyChar = CurBalance.TCase(e.KeyChar, Me.TextEdit7.Text)
    End Sub

    Private Sub DateEdit3_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DateEdit3.EditValueChanged

    End Sub

    Private Sub TextEdit8_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit8.EditValueChanged

    End Sub

    Private Sub TextEdit3_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit3.EditValueChanged

    End Sub
End Class
