' A form that adds, edits and deletes rows of the calendarmast table for the current accounting
' year. Typing in ComboBoxEdit1 refilters the calendar list through the table adapter into
' DataGridView1. Pressing Enter or Tab copies the grid's current row into the edit fields and sets
' CalendarID, which then decides whether saving inserts or updates and whether deleting does
' anything. Enter or Tab also walks focus from name to description to share option to active box,
' and only then shows the group with the save button. After a successful save or delete, the New
' button's handler rebuilds the form and sets CalendarID back to 0.
Imports System.Configuration
Imports DevExpress.XtraEditors

Public Class CalendarNew
    ''' <summary>
    ''' Zero means a new, unsaved entry. A positive value is the calendarid of the row picked from
    ''' the grid, and it is used with CurAcYear as the key for UPDATE and DELETE.
    ''' </summary>
    Dim CalendarID As Integer = 0
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        ' Resets the form by disposing the designer components and every child control, then
        ' running InitializeComponent again. The loop always takes Controls(0) because disposing a
        ' control removes it from the collection, which shifts the rest down.
        components.Dispose()
        Do While Me.Controls.Count > 0
            Me.Controls(0).Dispose()
        Loop
        Me.Controls.Clear()

        InitializeComponent()
        CalendarID = 0
        Me.Text = FText("New Calendar")
        ' The adapter is created again by InitializeComponent, so its connection string has to be
        ' set again here, as in the Load handler.
        TACalendarMast.Connection.ConnectionString = ConfigurationManager.AppSettings("MyConnectionString")
        ComboBoxEdit1.Focus()

    End Sub

    Private Sub CalendarNew_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
        FlushMemory()
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        If HaveRight(Me.Name, "RDelete") = False Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If
        Dim result As MsgBoxResult = MsgBox("Are You Sure to DELETE this Entry..??", MsgBoxStyle.YesNo, "DELETE,,?!")
        If result = MsgBoxResult.No Then Exit Sub

        Dim MyConnectionString As String
        ' From here on, any failure, including opening the connection, jumps to Merr.
        On Error GoTo Merr
        MyConnectionString = ConfigurationManager.AppSettings("MyConnectionString")
        Dim Sqlcmd As SqlClient.SqlCommand
        Dim Sqlconn As New SqlClient.SqlConnection(MyConnectionString)
        Sqlconn.Open()
        Sqlcmd = New SqlClient.SqlCommand()

        'Set The Connection To The Command
        Sqlcmd.Connection = Sqlconn
        Dim sqltran As SqlClient.SqlTransaction
        sqltran = Sqlconn.BeginTransaction
        Sqlcmd.Transaction = sqltran
        ' When CalendarID is 0, no command runs, but the empty transaction is still committed and
        ' the form is still reset; only the success message is skipped.
        If CalendarID > 0 Then
            ' The year condition limits the delete to the current accounting year's row with this
            ' id.
            Sqlcmd.CommandText = "DELETE Calendarmast WHERE calendarid=@calendarid and year=@year"
            Sqlcmd.Parameters.AddWithValue("@calendarid", CalendarID)
            Sqlcmd.Parameters.AddWithValue("@year", CurAcYear)
            Sqlcmd.ExecuteNonQuery()
        End If

        sqltran.Commit()
        If CalendarID > 0 Then MsgBox("Deleted Successfully...!", , "DELETED..!!")
        sqltran = Nothing
        Sqlcmd = Nothing
        Sqlconn.Close()
        Sqlconn.Dispose()
        ' Runs the New button's handler, which rebuilds the controls and clears CalendarID.
        ToolStripButton1.PerformClick()
        Exit Sub
Merr:
        ' If the error came before BeginTransaction, for example at Open, sqltran is still Nothing
        ' and no rollback is tried.
        If sqltran IsNot Nothing Then sqltran.Rollback()
        If Sqlconn IsNot Nothing Then Sqlconn.Dispose()
        MsgBox(Err.Number & " - " & Err.Description)
    End Sub
    Protected Overrides Function ProcessDialogKey(ByVal keyData As System.Windows.Forms.Keys) As Boolean
        ' Tab becomes Keys.None before the base call, so the base class gets no Tab to move focus
        ' with. The KeyDown handlers below do the field-to-field moves instead.
        If keyData = Keys.Tab Then
            keyData = Keys.None
        ElseIf keyData = Keys.Escape Then
            ' Escape asks for confirmation, and Yes disposes the form. Either way, the original
            ' Escape key still goes to the base class.
            Dim result As MsgBoxResult = XtraMessageBox.Show("Are You Sure to EXIT..?", "Exit..?!", _
                    MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If result = MsgBoxResult.Yes Then
                Me.Dispose()
                FlushMemory()
            End If
        End If
        Return MyBase.ProcessDialogKey(keyData)
    End Function
    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        Me.Dispose()
        FlushMemory()
    End Sub
    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Dispose()
        FlushMemory()
    End Sub
    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        If HaveRight(Me.Name, "RSave") = False Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If


        Dim MyConnectionString As String
        On Error GoTo Merr
        MyConnectionString = ConfigurationManager.AppSettings("MyConnectionString")
        Dim Sqlcmd As SqlClient.SqlCommand
        Dim Sqlconn As New SqlClient.SqlConnection(MyConnectionString)
        Sqlconn.Open()
        Sqlcmd = New SqlClient.SqlCommand()

        'Set The Connection To The Command
        Sqlcmd.Connection = Sqlconn
        Dim sqltran As SqlClient.SqlTransaction
        sqltran = Sqlconn.BeginTransaction
        Sqlcmd.Transaction = sqltran

        Dim [shared] As Boolean = False
        ' Index 0 of RadioGroup1 means not shared, and any other index means shared. The
        ' grid-loading code uses the same mapping in reverse.
        If RadioGroup1.SelectedIndex = 0 Then
            [shared] = False
        Else
            [shared] = True
        End If
        ' CalendarID chooses the statement: 0 inserts a new row stamped with the current user and
        ' year, and anything else updates the existing row.
        If CalendarID = 0 Then
            Sqlcmd.CommandText = "INSERT INTO [dbo].[calendarmast] ([calendar], [description], [shared], [active], " & _
                "[username], [userid], [year])VALUES (@calendar, @description, @shared, @active, @username, @userid, @year);"
            Sqlcmd.Parameters.AddWithValue("@calendar", ComboBoxEdit1.Text)
            Sqlcmd.Parameters.AddWithValue("@description", TextBox1.Text)
            ' CStr turns the Boolean into the text "True" or "False" before it is sent.
            Sqlcmd.Parameters.AddWithValue("@shared", CStr([shared]))
            Sqlcmd.Parameters.AddWithValue("@active", CStr(CheckEdit1.Checked))
            Sqlcmd.Parameters.AddWithValue("@username", MyUserName)
            Sqlcmd.Parameters.AddWithValue("@userid", MyUserID)
            Sqlcmd.Parameters.AddWithValue("@year", CurAcYear)

            Sqlcmd.ExecuteNonQuery()
        Else
            ' The UPDATE does not set the calendar column, so a name edited in ComboBoxEdit1 is
            ' not written for an existing row.
            Sqlcmd.CommandText = "UPDATE Calendarmast SET description=@description, shared=@shared, active=@active, " & _
                "username=@username, userid=@userid WHERE calendarid=@calendarid and year=@year"
            Sqlcmd.Parameters.AddWithValue("@description", TextBox1.Text)
            Sqlcmd.Parameters.AddWithValue("@shared", CStr([shared]))
            Sqlcmd.Parameters.AddWithValue("@active", CStr(CheckEdit1.Checked))
            Sqlcmd.Parameters.AddWithValue("@username", MyUserName)
            Sqlcmd.Parameters.AddWithValue("@userid", MyUserID)
            Sqlcmd.Parameters.AddWithValue("@calendarid", CalendarID)
            Sqlcmd.Parameters.AddWithValue("@year", CurAcYear)
            Sqlcmd.ExecuteNonQuery()
        End If
        sqltran.Commit()
        ' CalendarID is still its pre-save value here, so it picks the right message before the
        ' reset clears it.
        If CalendarID = 0 Then MsgBox("Saved Successfully...!", , "SAVED..!!") Else MsgBox("Modified Successfully...!", , "MODIFIED..!!")
        sqltran = Nothing
        Sqlcmd = Nothing
        Sqlconn.Close()
        Sqlconn.Dispose()
        ToolStripButton1.PerformClick()
        Exit Sub
Merr:
        If sqltran IsNot Nothing Then sqltran.Rollback()
        If Sqlconn IsNot Nothing Then Sqlconn.Dispose()
        MsgBox(Err.Number & " - " & Err.Description)
    End Sub

    Private Sub CalendarNew_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TACalendarMast.Connection.ConnectionString = ConfigurationManager.AppSettings("MyConnectionString")
        ' Loads the full, unfiltered list when the form opens.
        TACalendarMast.FillByCalender(EasyaccountDataSet1.CalendarMast)
        Me.Text = FText("New Calendar")
        ComboBoxEdit1.Focus()
    End Sub

    ''' <summary>
    ''' Hides GroupControl2, which was revealed at the end of the Enter/Tab chain, and sends the
    ''' user back to the name field.
    ''' </summary>
    Private Sub SimpleButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton2.Click
        ComboBoxEdit1.Focus()
        GroupControl2.Visible = False
    End Sub

    Private Sub ComboBoxEdit1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit1.GotFocus
        ' An empty or blank name reloads the whole list. Any other text filters it through
        ' FillByCalenderLike. Errors are shown, not thrown, so focus handling goes on.
        If Trim(ComboBoxEdit1.Text) = "" Then
            Try
                TACalendarMast.FillByCalender(EasyaccountDataSet1.CalendarMast)
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        Else
            Try
                TACalendarMast.FillByCalenderLike(EasyaccountDataSet1.CalendarMast, ComboBoxEdit1.Text)
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End If
    End Sub

    Private Sub ComboBoxEdit1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit1.KeyDown
        ' Up or Down moves into the grid only when it has rows to pick from.
        If e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down Then
            If DataGridView1.RowCount > 0 Then
                DataGridView1.Focus()
            Else
                ComboBoxEdit1.Focus()
            End If
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' A blank name starts Timer1 to blink the status label and shows a message, keeping
            ' focus in the name field.
            If Trim(ComboBoxEdit1.Text) = "" Then
                ToolStripStatusLabel1.Text = "Please Type/Select CALENDER NAME..!!"
                Timer1.Enabled = True
                XtraMessageBox.Show("Please Type/Select CALENDER NAME..!!", "CALENDER NAME..?!", _
                    MessageBoxButtons.OK, MessageBoxIcon.Information)
                ComboBoxEdit1.Focus()
            Else
                With DataGridView1
                    ' When the grid has rows, the current row overwrites the typed name, even if
                    ' it is not an exact match. For example, typing "Ho" leaves only matching
                    ' rows, and Enter loads the current one. With no rows, the entry stays new
                    ' with CalendarID 0, and the typed name is kept for the insert.
                    If DataGridView1.RowCount > 0 Then
                        ComboBoxEdit1.Text = .Item("calendarcol", .CurrentRow.Index).Value
                        TextBox1.Text = .Item("descriptioncol", .CurrentRow.Index).Value
                        ' A true shared value selects index 1, which matches the mapping the save
                        ' uses.
                        If .Item("sharedcol", .CurrentRow.Index).Value = True Then
                            RadioGroup1.SelectedIndex = 1
                        Else
                            RadioGroup1.SelectedIndex = 0
                        End If
                        CheckEdit1.Checked = .Item("activecol", .CurrentRow.Index).Value
                        CalendarID = .Item("calendaridcol", .CurrentRow.Index).Value
                    Else
                        CalendarID = 0
                    End If
                End With
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False

                TextBox1.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Each tick flips the label's visibility, so it blinks until a row is picked and the timer is
    ''' turned off.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        If Not ToolStripStatusLabel1.Visible Then
            ToolStripStatusLabel1.Visible = True
        Else
            ToolStripStatusLabel1.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Despite its name, this handler serves TextBox1, the description field, and moves on to the
    ''' share option.
    ''' </summary>
    Private Sub MemoEdit1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then RadioGroup1.Focus()
    End Sub

    Private Sub RadioGroup1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles RadioGroup1.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then CheckEdit1.Focus()
    End Sub

    Private Sub CheckEdit1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CheckEdit1.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' The group holding the save button is shown only after the user has passed through
            ' every field.
            GroupControl2.Visible = True
            SimpleButton1.Focus()
        End If
    End Sub

    Private Sub ComboBoxEdit1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit1.TextChanged
        If Trim(ComboBoxEdit1.Text) = "" Then
            Try
                TACalendarMast.FillByCalender(EasyaccountDataSet1.CalendarMast)
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        Else
            Try
                TACalendarMast.FillByCalenderLike(EasyaccountDataSet1.CalendarMast, ComboBoxEdit1.Text)
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End If
    End Sub

    Private Sub ComboBoxEdit1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBoxEdit1.KeyPress
        ' Each typed character is replaced with what TCase returns for it, given the text typed so
        ' far.
        e.KeyChar = TCase(e.KeyChar, ComboBoxEdit1.Text)
    End Sub

    Private Sub DataGridView1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyDown
        ' Loads the grid's current row just as the name field's Enter branch does, but without
        ' checking the row count first.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            With DataGridView1
                ComboBoxEdit1.Text = .Item("calendarcol", .CurrentRow.Index).Value
                TextBox1.Text = .Item("descriptioncol", .CurrentRow.Index).Value
                If .Item("sharedcol", .CurrentRow.Index).Value = True Then
                    RadioGroup1.SelectedIndex = 1
                Else
                    RadioGroup1.SelectedIndex = 0
                End If
                CheckEdit1.Checked = .Item("activecol", .CurrentRow.Index).Value
                CalendarID = .Item("calendaridcol", .CurrentRow.Index).Value
            End With
            Timer1.Enabled = False
            ToolStripStatusLabel1.Visible = False

            TextBox1.Focus()
        End If
    End Sub

    Private Sub TextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress
        e.KeyChar = TCase(e.KeyChar, TextBox1.Text)
    End Sub

    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged

    End Sub
End Class
