''' <summary>
''' Records and edits employee time permissions (permit number, date, employee, company, from and to
''' times, and a reason), stored in the emppermission table per accounting year. The fields modkey,
''' PermitID, EmpID and CompID hold the form's state. LoadSettings sets modkey to 1 for a new
''' permit, and LoadExData sets it to 2 after loading one; the save button then chooses INSERT or
''' UPDATE, and the delete button acts only in mode 2. A permit is found either from the plain
''' number list or from a search panel that narrows company, then employee, then a permit number for
''' the DateEdit2 date. Employees are picked by typing a name that refilters a grid and pressing
''' Enter or Tab. A successful save or delete ends by clicking ToolStripButton1, which rebuilds the
''' form in the new-permit state.
''' </summary>
Public Class EmpPermit

    ''' <summary>
    ''' Company of the permit being edited, set from the company list or from a loaded permit; it
    ''' filters the employee grid and is written on insert.
    ''' </summary>
    Private CompID As Integer = 0
    ''' <summary>
    ''' Employee of the permit, set from the grid row on Enter or Tab or from a loaded permit; save
    ''' writes it, and update and delete match on it.
    ''' </summary>
    Private EmpID As Integer = 0
    ''' <summary>
    ''' 1 while entering a new permit, 2 after LoadExData has loaded an existing one; save and
    ''' delete branch on it.
    ''' </summary>
    Private modkey As Byte = 1
    ''' <summary>
    ''' Key of the loaded emppermission row, read from permitid; update and delete match on it
    ''' together with EmpID.
    ''' </summary>
    Private PermitID As Integer = 0

    ''' <summary>
    ''' Company and employee chosen in the search panel, kept apart from CompID and EmpID so that
    ''' searching does not change the permit being edited.
    ''' </summary>
    Private TempCompID As Integer = 0
    Private TempEmpID As Integer = 0

    ''' <summary>
    ''' Closing disposes the form and then calls MemoryManagement.FlushMemory, the same pair the
    ''' exit buttons and Escape use.
    ''' </summary>
    Private Sub EmpPermit_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
        MemoryManagement.FlushMemory()
    End Sub

    Protected Overrides Function ProcessDialogKey(ByVal keyData As System.Windows.Forms.Keys) As Boolean
        ' Tab is passed on as Keys.None, so the base class gets no Tab to act on; the KeyDown
        ' handlers below move between fields themselves when they see code 9 or 13.
        If keyData = Keys.Tab Then
            keyData = Keys.None
        ElseIf keyData = Keys.Escape Then
            ' Escape asks for confirmation. Only Yes disposes the form; No leaves it open with
            ' nothing changed.
            Dim DResult As MsgBoxResult
            DResult = DevExpress.XtraEditors.XtraMessageBox.Show("Are You Sure to EXIT..?", "Exit..?!", MessageBoxButtons.YesNo, MessageBoxIcon.Question)

            If DResult = MsgBoxResult.Yes Then
                Me.Dispose()
                MemoryManagement.FlushMemory()
            End If
        End If

        Return MyBase.ProcessDialogKey(keyData)

    End Function

    Private Sub EmpPermit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Call LoadSettings()

    End Sub

    ''' <summary>
    ''' Puts the form into the new-permit state: clears the ids, sets modkey to 1, fills the
    ''' employee list, loads companies, shows the next free number, and sets both dates and times
    ''' from CSLastDate. It runs on load and again after ToolStripButton1 rebuilds the controls.
    ''' </summary>
    Private Sub LoadSettings()

        CompID = 0
        EmpID = 0
        modkey = 1
        PermitID = 0

        TempCompID = 0
        TempEmpID = 0

        ' The adapter's connection string is set on every call, so whatever adapter
        ' InitializeComponent leaves in place after a rebuild also uses MyConnectionString.
        TAEmpMaster.Connection.ConnectionString = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        TAEmpMaster.FillEmpName(Me.easyaccountDataSet.EmpMaster)

        Call LoadAllCompanies()

        LabelControl11.Text = NextPermitNo()

        ' Both date pickers are bounded to CSFromDate through CSToDate, so no date outside that
        ' span can be picked.
        DateEdit1.Properties.MaxValue = CSToDate
        DateEdit1.Properties.MinValue = CSFromDate

        DateEdit2.Properties.MaxValue = CSToDate
        DateEdit2.Properties.MinValue = CSFromDate

        DateEdit1.DateTime = CSLastDate
        DateEdit2.DateTime = CSLastDate

        ' Format with "t" gives the current culture's short time pattern, the same form LoadExData
        ' uses to show stored times.
        TextEdit2.Text = Format(CSLastDate, "t")
        TextEdit3.Text = Format(CSLastDate, "t")

        DateEdit1.Focus()

    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        Me.Dispose()
        MemoryManagement.FlushMemory()
    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Dispose()
        MemoryManagement.FlushMemory()
    End Sub

    ''' <summary>
    ''' Returns one more than the highest permissionno saved for CurAcYear, reading only the first
    ''' row of the descending list. If the year holds 3, 7 and 17 it returns 18; with no rows for
    ''' the year it returns 1, so numbering starts over each year.
    ''' </summary>
    Private Function NextPermitNo() As Integer

        Dim MyConnectionString As String = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")

        Using MyConnection As New SqlClient.SqlConnection(MyConnectionString)
            MyConnection.Open()

            Dim MySqlDataReader As SqlClient.SqlDataReader
            Dim MySqlCommand As SqlClient.SqlCommand

            Dim MySql As String = "SELECT permissionno FROM emppermission WHERE year=@year ORDER BY permissionno DESC"
            MySqlCommand = New SqlClient.SqlCommand(MySql, MyConnection)
            MySqlCommand.Parameters.AddWithValue("@year", CurAcYear)

            MySqlDataReader = MySqlCommand.ExecuteReader(CommandBehavior.CloseConnection)

            With MySqlDataReader
                If .HasRows Then
                    .Read()
                    NextPermitNo = MySqlDataReader("permissionno") + 1
                Else
                    NextPermitNo = 1
                End If
            End With
        End Using

    End Function

    ''' <summary>
    ''' Rebuilds the permit number dropdown with every number of CurAcYear, highest first. Clearing
    ''' first keeps repeated clicks from adding duplicates.
    ''' </summary>
    Private Function LoadAllPermitNos() As Integer

        Me.ComboBoxEdit2.Properties.Items.Clear()

        Dim MyConnectionString As String = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")

        Using MyConnection As New SqlClient.SqlConnection(MyConnectionString)
            MyConnection.Open()

            Dim MySqlDataReader As SqlClient.SqlDataReader
            Dim MySqlCommand As SqlClient.SqlCommand

            Dim MySql As String = "SELECT permissionno FROM emppermission WHERE year=@year ORDER BY permissionno DESC"
            MySqlCommand = New SqlClient.SqlCommand(MySql, MyConnection)
            MySqlCommand.Parameters.AddWithValue("@year", CurAcYear)

            MySqlDataReader = MySqlCommand.ExecuteReader(CommandBehavior.CloseConnection)

            If MySqlDataReader.HasRows Then
                Do While MySqlDataReader.Read()
                    Me.ComboBoxEdit2.Properties.Items.Add(MySqlDataReader("permissionno"))
                Loop
            End If
        End Using

    End Function

    ''' <summary>
    ''' Fills the company dropdown with LedList items sorted by name; each item holds the name and
    ''' compid, and ComboBoxEdit1_SelectedIndexChanged reads the id back through ItemData.
    ''' </summary>
    Private Function LoadAllCompanies()

        Me.ComboBoxEdit1.Properties.Items.Clear()

        Dim MyConnectionString As String = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")

        Using MyConnection As New SqlClient.SqlConnection(MyConnectionString)
            MyConnection.Open()

            Dim MySqlDataReader As SqlClient.SqlDataReader
            Dim MySqlCommand As SqlClient.SqlCommand

            Dim MySql As String = "SELECT compname, compid FROM compmast ORDER BY compname"
            MySqlCommand = New SqlClient.SqlCommand(MySql, MyConnection)

            MySqlDataReader = MySqlCommand.ExecuteReader(CommandBehavior.CloseConnection)

            If MySqlDataReader.HasRows Then
                Do While MySqlDataReader.Read()
                    Me.ComboBoxEdit1.Properties.Items.Add(New LedList(MySqlDataReader("compname"), MySqlDataReader("compid")))
                Loop
            End If
        End Using

        Return Nothing

    End Function

    ''' <summary>
    ''' The list is reloaded on every click, so permits saved since the form opened appear.
    ''' </summary>
    Private Sub ComboBoxEdit2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit2.Click
        Call LoadAllPermitNos()

    End Sub

    ''' <summary>
    ''' Getting focus opens the dropdown at once, so a number can be chosen from the keyboard.
    ''' </summary>
    Private Sub ComboBoxEdit2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit2.GotFocus

        Me.ComboBoxEdit2.ShowPopup()

    End Sub

    Private Sub ComboBoxEdit2_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit2.SelectedIndexChanged

        ' Only text that holds a whole number loads anything.
        Dim SelRefno As Integer
        If Integer.TryParse(Me.ComboBoxEdit2.Text, SelRefno) Then Call LoadExData(SelRefno)

    End Sub

    ''' <summary>
    ''' Loads the permit with this number in CurAcYear and switches modkey to 2, so the next save
    ''' updates it and delete can remove it. If no row matches, nothing changes and the form keeps
    ''' its current mode.
    ''' </summary>
    Private Sub LoadExData(ByVal PermitNumber As Integer)

        Dim MyConnectionString As String = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")

        Using MyConnection As New SqlClient.SqlConnection(MyConnectionString)
            MyConnection.Open()

            Dim MySqlDataReader As SqlClient.SqlDataReader
            Dim MySqlCommand As SqlClient.SqlCommand

            Dim MySql As String = "SELECT * FROM emppermission WHERE permissionno=@permissionno and year=@year"
            MySqlCommand = New SqlClient.SqlCommand(MySql, MyConnection)
            MySqlCommand.Parameters.AddWithValue("@permissionno", PermitNumber)
            MySqlCommand.Parameters.AddWithValue("@year", CurAcYear)

            MySqlDataReader = MySqlCommand.ExecuteReader(CommandBehavior.CloseConnection)

            With MySqlDataReader
                If .HasRows Then

                    .Read()

                    PermitID = MySqlDataReader("permitid")
                    modkey = 2
                    LabelControl11.Text = MySqlDataReader("permissionno")
                    DateEdit1.DateTime = MySqlDataReader("date")
                    EmpID = MySqlDataReader("empid")
                    ' CompID is set before TextEdit1.Text below. Setting that text raises
                    ' TextChanged, which refills the employee grid for CompID, so with this order
                    ' the grid shows the loaded company's employees.
                    CompID = MySqlDataReader("compid")
                    ' LoadEmpDetails fills code, company name, department, grade and designation
                    ' from empmaster, while the name comes from the permit row as it was saved.
                    Call LoadEmpDetails(EmpID)
                    TextEdit1.Text = MySqlDataReader("empname")
                    ' Stored times are shown in the short time pattern, the same one LoadSettings
                    ' uses.
                    TextEdit2.Text = Format(MySqlDataReader("timefrom"), "t")
                    TextEdit3.Text = Format(MySqlDataReader("timeto"), "t")
                    TextEdit4.Text = MySqlDataReader("reason")

                End If
            End With
        End Using

    End Sub

    ''' <summary>
    ''' Copies one employee's empcode, compname, department, grade and designation into the form;
    ''' with no matching employee, the fields keep what they held.
    ''' </summary>
    Private Sub LoadEmpDetails(ByVal EmployeeID As Integer)

        Dim MyConnectionString As String = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")

        Using MyConnection As New SqlClient.SqlConnection(MyConnectionString)
            MyConnection.Open()

            Dim MySqlDataReader As SqlClient.SqlDataReader
            Dim MySqlCommand As SqlClient.SqlCommand

            Dim MySql As String = "SELECT empcode, compname, department, grade, designation FROM empmaster WHERE empid=@empid"
            MySqlCommand = New SqlClient.SqlCommand(MySql, MyConnection)
            MySqlCommand.Parameters.AddWithValue("@empid", EmployeeID)

            MySqlDataReader = MySqlCommand.ExecuteReader(CommandBehavior.CloseConnection)

            With MySqlDataReader
                If .HasRows Then

                    .Read()

                    TextEdit8.Text = MySqlDataReader("empcode")
                    ' Only the company text is set here; LoadExData, the only caller, has already
                    ' set CompID from the permit row.
                    Me.ComboBoxEdit1.Text = MySqlDataReader("compname")
                    TextEdit7.Text = MySqlDataReader("department")
                    TextEdit5.Text = MySqlDataReader("grade")
                    TextEdit6.Text = MySqlDataReader("designation")

                End If
            End With
        End Using

    End Sub

    Private Sub ComboBoxEdit1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit1.GotFocus

        Me.ComboBoxEdit1.ShowPopup()

    End Sub

    ''' <summary>
    ''' The employee list depends on TempCompID, so it is reloaded on each click from the company
    ''' chosen in ComboBoxEdit4.
    ''' </summary>
    Private Sub ComboBoxEdit3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit3.Click

        Call LoadTempEmployees()

    End Sub

    Private Sub ComboBoxEdit3_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit3.GotFocus

        Me.ComboBoxEdit3.ShowPopup()

    End Sub

    ''' <summary>
    ''' Reloads the search companies, which also empties the employee and permit lists.
    ''' </summary>
    Private Sub ComboBoxEdit4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit4.Click

        Call LoadTempCompanies()

    End Sub

    Private Sub ComboBoxEdit4_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit4.GotFocus

        Me.ComboBoxEdit4.ShowPopup()

    End Sub

    ''' <summary>
    ''' Reloads the permit numbers matching the DateEdit2 date, TempEmpID and TempCompID on each
    ''' click.
    ''' </summary>
    Private Sub ComboBoxEdit5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit5.Click

        Call LoadTempPermitNos()

    End Sub

    Private Sub ComboBoxEdit5_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit5.GotFocus

        Me.ComboBoxEdit5.ShowPopup()

    End Sub

    ''' <summary>
    ''' Enter (13) or Tab (9) moves on to the employee name only once company text is present; with
    ''' empty text, focus stays here.
    ''' </summary>
    Private Sub ComboBoxEdit1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit1.KeyDown

        If e.KeyCode = 13 Or e.KeyCode = 9 Then
            If Me.ComboBoxEdit1.Text = "" Then
            Else
                Me.TextEdit1.Focus()
            End If
        End If

    End Sub

    ''' <summary>
    ''' A negative index means nothing is selected, as after the list is cleared; reading Items at
    ''' -1 would throw, so the event is skipped.
    ''' </summary>
    Private Sub ComboBoxEdit1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit1.SelectedIndexChanged

        If Me.ComboBoxEdit1.SelectedIndex < 0 Then Exit Sub
        Dim Data As LedList = Me.ComboBoxEdit1.Properties.Items.Item(Me.ComboBoxEdit1.SelectedIndex)

        ' CompID drives the employee grid filter in TextEdit1_GotFocus and TextEdit1_TextChanged.
        CompID = Data.ItemData

    End Sub

    ''' <summary>
    ''' Entering the name box refills the employee grid for CompID: the whole company when the box
    ''' is empty, otherwise through the adapter's query that also takes the typed text. An adapter
    ''' error is shown in a message box instead of being raised.
    ''' </summary>
    Private Sub TextEdit1_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit1.GotFocus

        If Me.TextEdit1.Text = "" Then
            Try
                TAEmpMaster.FillByCompEmpName(Me.easyaccountDataSet.EmpMaster, CompID)
            Catch ex As Exception
                MsgBox(ex.Message())
            End Try
        Else
            Try
                TAEmpMaster.FillByCompEmpNameLike(Me.easyaccountDataSet.EmpMaster, CompID, Me.TextEdit1.Text)
            Catch ex As Exception
                MsgBox(ex.Message())
            End Try
        End If

    End Sub

    ''' <summary>
    ''' Up (38) or Down (40) moves into the grid when it has rows, so a match can be chosen with the
    ''' arrows; otherwise focus stays in the box.
    ''' </summary>
    Private Sub TextEdit1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit1.KeyDown

        If e.KeyCode = 40 Or e.KeyCode = 38 Then
            If Me.EmpMasterDataGridView.RowCount > 0 Then
                Me.EmpMasterDataGridView.Focus()
            Else
                Me.TextEdit1.Focus()
            End If
        End If

        ' Enter or Tab takes the grid's current row, not the typed text, copies its name, code,
        ' department, grade, designation and id into the form, then moves to the from-time box.
        If e.KeyCode = 13 Or e.KeyCode = 9 Then
            If Me.EmpMasterDataGridView.RowCount > 0 Then
                With Me.EmpMasterDataGridView
                    Me.TextEdit1.Text = .Item("empnamecol", .CurrentRow.Index).Value
                    Me.TextEdit8.Text = .Item("empcodecol", .CurrentRow.Index).Value
                    Me.TextEdit7.Text = .Item("departmentcol", .CurrentRow.Index).Value
                    Me.TextEdit5.Text = .Item("gradecol", .CurrentRow.Index).Value
                    Me.TextEdit6.Text = .Item("designationcol", .CurrentRow.Index).Value
                    EmpID = .Item("empidcol", .CurrentRow.Index).Value
                    Me.TextEdit2.Focus()

                    ' A successful pick stops the blinking warning started in the branch below.
                    Me.Timer1.Enabled = False
                    Me.ToolStripStatusLabel1.Visible = False

                End With
            Else
                ' With no matching employee, the status label gets the warning and Timer1 starts
                ' blinking it until a row is picked.
                Me.ToolStripStatusLabel1.Text = "Please Type/Select EMPLOYEE NAME..!!"
                Me.Timer1.Enabled = True
                DevExpress.XtraEditors.XtraMessageBox.Show("Please Type/Select EMPLOYEE NAME..!!", "EMPLOYEE NAME..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Me.TextEdit1.Focus()
            End If
        End If

    End Sub

    Private Sub TextEdit1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit1.KeyPress

        ' Each typed character goes through TCase together with the current text, and the
        ' character it returns is the one entered.
        e.KeyChar = TCase(e.KeyChar, Me.TextEdit1.Text)

    End Sub

    ''' <summary>
    ''' Runs on every change, including text set by code in LoadExData and the grid pick, so the
    ''' grid follows the current name and CompID.
    ''' </summary>
    Private Sub TextEdit1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit1.TextChanged

        If Me.TextEdit1.Text = "" Then
            Try
                TAEmpMaster.FillByCompEmpName(Me.easyaccountDataSet.EmpMaster, CompID)
            Catch ex As Exception
                MsgBox(ex.Message())
            End Try
        Else
            Try
                TAEmpMaster.FillByCompEmpNameLike(Me.easyaccountDataSet.EmpMaster, CompID, Me.TextEdit1.Text)
            Catch ex As Exception
                MsgBox(ex.Message())
            End Try
        End If

    End Sub

    ''' <summary>
    ''' Enter or Tab after the reason shows GroupControl5 and focuses SimpleButton1, so saving takes
    ''' one more press; SimpleButton2 hides the panel again.
    ''' </summary>
    Private Sub TextEdit4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit4.KeyDown

        If e.KeyCode = 13 Or e.KeyCode = 9 Then

            Me.GroupControl5.Visible = True
            Me.SimpleButton1.Focus()

        End If

    End Sub

    Private Sub TextEdit4_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit4.KeyPress

        e.KeyChar = TCase(e.KeyChar, Me.TextEdit4.Text)

    End Sub

    ''' <summary>
    ''' When the whole date text is selected, the selection is dropped before the key is handled, so
    ''' the key does not act on the full text at once.
    ''' </summary>
    Private Sub DateEdit1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DateEdit1.KeyDown

        If Me.DateEdit1.SelectionLength = Me.DateEdit1.Text.Length Then
            Me.DateEdit1.SelectionLength = 0
        End If

        If e.KeyCode = 13 Or e.KeyCode = 9 Then
            Me.ComboBoxEdit1.Focus()
        End If

    End Sub

    ''' <summary>
    ''' Leaving the name box is refused while it is blank or the grid has no rows, so focus cannot
    ''' move on without at least one matching employee.
    ''' </summary>
    Private Sub TextEdit1_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextEdit1.Validating

        If Trim(Me.TextEdit1.Text) = "" Or Me.EmpMasterDataGridView.RowCount <= 0 Then
            e.Cancel = True
            Me.TextEdit1.Focus()
        End If


    End Sub

    ''' <summary>
    ''' Flips the status label's visibility on each tick, which blinks the warning set in
    ''' TextEdit1_KeyDown; it runs only while Timer1 is enabled.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        If Me.ToolStripStatusLabel1.Visible = False Then
            Me.ToolStripStatusLabel1.Visible = True
        Else
            Me.ToolStripStatusLabel1.Visible = False
        End If

    End Sub

    Private Sub TextEdit2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit2.KeyDown

        If e.KeyCode = 13 Or e.KeyCode = 9 Then
            Me.TextEdit3.Focus()
        End If

    End Sub

    ''' <summary>
    ''' Same pick as Enter or Tab in TextEdit1_KeyDown, for when the user has moved into the grid
    ''' with the arrow keys.
    ''' </summary>
    Private Sub EmpMasterDataGridView_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles EmpMasterDataGridView.KeyDown

        If e.KeyCode = 13 Or e.KeyCode = 9 Then
            With Me.EmpMasterDataGridView
                Me.TextEdit1.Text = .Item("empnamecol", .CurrentRow.Index).Value
                Me.TextEdit8.Text = .Item("empcodecol", .CurrentRow.Index).Value
                Me.TextEdit7.Text = .Item("departmentcol", .CurrentRow.Index).Value
                Me.TextEdit5.Text = .Item("gradecol", .CurrentRow.Index).Value
                Me.TextEdit6.Text = .Item("designationcol", .CurrentRow.Index).Value
                EmpID = .Item("empidcol", .CurrentRow.Index).Value
                Me.TextEdit2.Focus()

                Me.Timer1.Enabled = False
                Me.ToolStripStatusLabel1.Visible = False

            End With
        End If
    End Sub

    Private Sub TextEdit3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit3.KeyDown

        If e.KeyCode = 13 Or e.KeyCode = 9 Then
            Me.TextEdit4.Focus()
        End If

    End Sub

    ''' <summary>
    ''' Cancels the save prompt: focus returns to the from-time box and the panel is hidden.
    ''' </summary>
    Private Sub SimpleButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton2.Click

        Me.TextEdit2.Focus()
        Me.GroupControl5.Visible = False

    End Sub

    ''' <summary>
    ''' Resets the form by rebuilding it: every child control is disposed, InitializeComponent
    ''' creates them again, and LoadSettings returns the state to a new permit.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click

        Me.components.Dispose()
        ' Disposing a control removes it from Controls, so disposing index 0 each time empties the
        ' collection and the loop ends.
        Do While Me.Controls.Count > 0
            Me.Controls(0).Dispose()
        Loop
        Me.Controls.Clear()
        ' The controls are WithEvents fields bound by Handles clauses, so assigning new instances
        ' here rebinds this class's handlers to them.
        Me.InitializeComponent()
        Call LoadSettings()

    End Sub


    ''' <summary>
    ''' Saves the permit in one transaction. With modkey 1 it inserts a new row after checking the
    ''' RSave right; with modkey 2 it updates the loaded row after checking RModify. It then
    ''' commits, reports and resets the form.
    ''' </summary>
    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        On Error GoTo err_Renamed

        Dim MyConnectionString As String = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Dim MyConnection As New SqlClient.SqlConnection(MyConnectionString)
        MyConnection.Open()

        Dim MySqlCommand As New SqlClient.SqlCommand
        MySqlCommand.Connection = MyConnection

        Dim MySqlTransaction As SqlClient.SqlTransaction = MyConnection.BeginTransaction

        MySqlCommand.Transaction = MySqlTransaction

        ' The number is fetched again at save time so that rows added since the label was filled
        ' are counted. If the label showed 18 but 18 has since been saved, the label becomes 19
        ' and 19 is inserted.
        If modkey = 1 Then
            Me.LabelControl11.Text = NextPermitNo()
        End If

        If modkey = 1 Then

            ' When HaveRight returns False, the objects are disposed and nothing is written; the
            ' transaction is never committed.
            If HaveRight(Me.Name, "RSave") = False Then
                MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
                MySqlTransaction.Dispose()
                MySqlCommand.Dispose()
                MyConnection.Dispose()
                Exit Sub
            End If

            MySqlCommand.CommandText = "INSERT INTO [dbo].[emppermission] ([permissionno], [date], [empid], [compid], [empname], [timefrom], [timeto], [reason], [year])" & _
            "VALUES (@permissionno, @date, @empid, @compid, @empname, @timefrom, @timeto, @reason, @year);"
            MySqlCommand.Parameters.AddWithValue("@permissionno", CInt(Me.LabelControl11.Text))
            ' The date is sent as MM/dd/yyyy text, the same form LoadTempPermitNos matches
            ' against, and the times are sent as the text of the time boxes.
            MySqlCommand.Parameters.AddWithValue("@date", Format(Me.DateEdit1.DateTime, "MM/dd/yyyy"))
            MySqlCommand.Parameters.AddWithValue("@empid", EmpID)
            MySqlCommand.Parameters.AddWithValue("@compid", CompID)
            MySqlCommand.Parameters.AddWithValue("@empname", Trim(Me.TextEdit1.Text))
            MySqlCommand.Parameters.AddWithValue("@timefrom", Trim(Me.TextEdit2.Text))
            MySqlCommand.Parameters.AddWithValue("@timeto", Trim(Me.TextEdit3.Text))
            MySqlCommand.Parameters.AddWithValue("@reason", Trim(Me.TextEdit4.Text))
            MySqlCommand.Parameters.AddWithValue("@year", CurAcYear)
            MySqlCommand.ExecuteNonQuery()

        ElseIf modkey = 2 Then
            If HaveRight(Me.Name, "RModify") = False Then
                MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
                MySqlTransaction.Dispose()
                MySqlCommand.Dispose()
                MyConnection.Dispose()
                Exit Sub
            End If
            ' The update writes only the from time, to time and reason, so a changed date, company
            ' or employee on a loaded permit is not stored. The row must match both EmpID and
            ' PermitID.
            MySqlCommand.CommandText = "UPDATE emppermission SET " & _
            "timefrom=@timefrom, " & _
            "timeto=@timeto, " & _
            "reason=@reason " & _
            "WHERE empid=@empid and permitid=@permitid"
            MySqlCommand.Parameters.AddWithValue("@timefrom", Trim(Me.TextEdit2.Text))
            MySqlCommand.Parameters.AddWithValue("@timeto", Trim(Me.TextEdit3.Text))
            MySqlCommand.Parameters.AddWithValue("@reason", Trim(Me.TextEdit4.Text))
            MySqlCommand.Parameters.AddWithValue("@empid", EmpID)
            MySqlCommand.Parameters.AddWithValue("@permitid", PermitID)
            MySqlCommand.ExecuteNonQuery()

        End If

        MySqlTransaction.Commit()
        ' The message follows the commit, so it appears only after the write has gone through, and
        ' only for modkey 1 or 2.
        If modkey = 1 Then msg("New EMPLOYEE PERMISSION SAVED Successfully..!!", "SAVED..!!") Else If modkey = 2 Then msg("EMPLOYEE PERMISSION MODIFIED Successfully..!!", "MODIFIED..!!")
        MySqlTransaction.Dispose()
        MySqlCommand.Dispose()
        MyConnection.Close()
        MyConnection.Dispose()
        ' Clicking ToolStripButton1 rebuilds the form, which returns modkey to 1 and shows the
        ' next free number.
        Me.ToolStripButton1.PerformClick()

        Exit Sub
err_Renamed:

        ' The transaction is Nothing when the error came before BeginTransaction, such as a
        ' connection that would not open, so a rollback runs only when one was started.
        If MySqlTransaction IsNot Nothing Then MySqlTransaction.Rollback()

        MsgBox(Err.Number() & " - " & Err.Description())

        If MySqlCommand IsNot Nothing Then MySqlCommand.Dispose()
        If MyConnection IsNot Nothing Then MyConnection.Dispose()

    End Sub

    ''' <summary>
    ''' Deletes the loaded permit matching EmpID and PermitID after checking the RDelete right. With
    ''' modkey 1 no command runs: the empty transaction commits, no message shows and the form is
    ''' reset.
    ''' </summary>
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        On Error GoTo err_Renamed

        If HaveRight(Me.Name, "RDelete") = False Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If

        Dim MyConnectionString As String = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Dim MyConnection As New SqlClient.SqlConnection(MyConnectionString)
        MyConnection.Open()

        Dim MySqlCommand As New SqlClient.SqlCommand
        MySqlCommand.Connection = MyConnection

        Dim MySqlTransaction As SqlClient.SqlTransaction = MyConnection.BeginTransaction

        MySqlCommand.Transaction = MySqlTransaction

        If modkey = 2 Then
            MySqlCommand.CommandText = "DELETE FROM emppermission WHERE empid=@empid and permitid=@permitid"
            MySqlCommand.Parameters.AddWithValue("@empid", EmpID)
            MySqlCommand.Parameters.AddWithValue("@permitid", PermitID)
            MySqlCommand.ExecuteNonQuery()

        End If

        MySqlTransaction.Commit()
        If modkey = 2 Then msg("EMPLOYEE PERMISSION DELETED Successfully..!!", "DELETED..!!")
        MySqlTransaction.Dispose()
        MySqlCommand.Dispose()
        MyConnection.Close()
        MyConnection.Dispose()
        Me.ToolStripButton1.PerformClick()

        Exit Sub
err_Renamed:

        ' Same recovery as the save handler: roll back if a transaction was started, show the
        ' error number and text, then dispose.
        If MySqlTransaction IsNot Nothing Then MySqlTransaction.Rollback()

        MsgBox(Err.Number() & " - " & Err.Description())

        If MySqlCommand IsNot Nothing Then MySqlCommand.Dispose()
        If MyConnection IsNot Nothing Then MyConnection.Dispose()

    End Sub

    ''' <summary>
    ''' Fills the search panel's company list and clears the employee and permit lists that depend
    ''' on it; TempCompID keeps its old value until a company is chosen again.
    ''' </summary>
    Private Function LoadTempCompanies()

        Me.ComboBoxEdit4.Properties.Items.Clear()
        Me.ComboBoxEdit3.Properties.Items.Clear()
        Me.ComboBoxEdit5.Properties.Items.Clear()

        Dim MyConnectionString As String = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")

        Using MyConnection As New SqlClient.SqlConnection(MyConnectionString)
            MyConnection.Open()

            Dim MySqlDataReader As SqlClient.SqlDataReader
            Dim MySqlCommand As SqlClient.SqlCommand

            Dim MySql As String = "SELECT compname, compid FROM compmast ORDER BY compname"
            MySqlCommand = New SqlClient.SqlCommand(MySql, MyConnection)

            MySqlDataReader = MySqlCommand.ExecuteReader(CommandBehavior.CloseConnection)

            If MySqlDataReader.HasRows Then
                Do While MySqlDataReader.Read()
                    Me.ComboBoxEdit4.Properties.Items.Add(New LedList(MySqlDataReader("compname"), MySqlDataReader("compid")))
                Loop
            End If
        End Using

        Return Nothing

    End Function

    ''' <summary>
    ''' Lists employees of TempCompID sorted by name and clears the permit list. Before any company
    ''' is chosen, TempCompID is 0 and the query uses that value.
    ''' </summary>
    Private Function LoadTempEmployees()

        Me.ComboBoxEdit3.Properties.Items.Clear()
        Me.ComboBoxEdit5.Properties.Items.Clear()

        Dim MyConnectionString As String = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")

        Using MyConnection As New SqlClient.SqlConnection(MyConnectionString)
            MyConnection.Open()

            Dim MySqlDataReader As SqlClient.SqlDataReader
            Dim MySqlCommand As SqlClient.SqlCommand

            Dim MySql As String = "SELECT empname, empid FROM empmaster WHERE compid=@compid ORDER BY empname"
            MySqlCommand = New SqlClient.SqlCommand(MySql, MyConnection)
            MySqlCommand.Parameters.AddWithValue("@compid", TempCompID)

            MySqlDataReader = MySqlCommand.ExecuteReader(CommandBehavior.CloseConnection)

            If MySqlDataReader.HasRows Then
                Do While MySqlDataReader.Read()
                    Me.ComboBoxEdit3.Properties.Items.Add(New LedList(MySqlDataReader("empname"), MySqlDataReader("empid")))
                Loop
            End If
        End Using

        Return Nothing

    End Function

    ''' <summary>
    ''' Records the chosen search company, which the employee and permit queries then filter on.
    ''' </summary>
    Private Sub ComboBoxEdit4_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit4.SelectedIndexChanged

        If Me.ComboBoxEdit4.SelectedIndex < 0 Then Exit Sub
        Dim Data As LedList = Me.ComboBoxEdit4.Properties.Items.Item(Me.ComboBoxEdit4.SelectedIndex)

        TempCompID = Data.ItemData

    End Sub

    ''' <summary>
    ''' Records the chosen search employee for the permit number query.
    ''' </summary>
    Private Sub ComboBoxEdit3_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit3.SelectedIndexChanged

        If Me.ComboBoxEdit3.SelectedIndex < 0 Then Exit Sub
        Dim Data As LedList = Me.ComboBoxEdit3.Properties.Items.Item(Me.ComboBoxEdit3.SelectedIndex)

        TempEmpID = Data.ItemData

    End Sub

    ''' <summary>
    ''' Lists permit numbers in ascending order for the DateEdit2 date, TempEmpID and TempCompID,
    ''' comparing the date as MM/dd/yyyy text as it was saved. The year is not part of this query.
    ''' </summary>
    Private Function LoadTempPermitNos()

        Me.ComboBoxEdit5.Properties.Items.Clear()

        Dim MyConnectionString As String = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")

        Using MyConnection As New SqlClient.SqlConnection(MyConnectionString)
            MyConnection.Open()

            Dim MySqlDataReader As SqlClient.SqlDataReader
            Dim MySqlCommand As SqlClient.SqlCommand

            Dim MySql As String = "SELECT permissionno FROM emppermission WHERE date=@date and empid=@empid and compid=@compid ORDER BY permissionno"
            MySqlCommand = New SqlClient.SqlCommand(MySql, MyConnection)
            MySqlCommand.Parameters.AddWithValue("@date", Format(Me.DateEdit2.DateTime, "MM/dd/yyyy"))
            MySqlCommand.Parameters.AddWithValue("@empid", TempEmpID)
            MySqlCommand.Parameters.AddWithValue("@compid", TempCompID)

            MySqlDataReader = MySqlCommand.ExecuteReader(CommandBehavior.CloseConnection)

            If MySqlDataReader.HasRows Then
                Do While MySqlDataReader.Read()
                    Me.ComboBoxEdit5.Properties.Items.Add(MySqlDataReader("permissionno"))
                Loop
            End If
        End Using

        Return Nothing

    End Function

    ''' <summary>
    ''' Loads the chosen search result through LoadExData, which also matches CurAcYear; text that
    ''' is not a whole number loads nothing.
    ''' </summary>
    Private Sub SimpleButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton3.Click

        Dim SelRefno As Integer
        If Integer.TryParse(Me.ComboBoxEdit5.Text, SelRefno) Then Call LoadExData(SelRefno)

    End Sub

End Class
