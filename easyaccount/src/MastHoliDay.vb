''' <summary>
''' Maintains holiday records in a grid with one row per date: the date, its day, the holiday name,
''' the paid status, the type and the reason. Cells are edited through separate editors laid over
''' the current cell. CellEnter and CellClick move, fill and focus an editor, and CellLeave copies
''' its content back and hides it. Enter or Tab in each editor moves the current cell along a fixed
''' chain: date, name, paid status, type, reason, then the next row's date, adding a row at the end.
''' ToolStripButton1 loads holimaster rows for the DateEdit1–DateEdit2 range. SimpleButton1 upserts
''' and ToolStripButton4 deletes every grid row inside one transaction, and both then rebuild the
''' form through ToolStripButton3.
''' </summary>
Public Class MastHoliDay
    ''' <summary>
    ''' True only while ToolStripButton1 fills rows from the database, so CellClick and CellEnter
    ''' return early and no editor is moved or focused for each cell the fill touches; LoadSettings
    ''' and ToolStripButton3 set it back to False.
    ''' </summary>
    Dim DataLoad As Boolean = False
    ''' <summary>
    ''' Tab is replaced by Nothing (Keys.None) before the base call, so the form's own dialog-key
    ''' handling never moves focus on Tab; the editors' KeyDown handlers treat Tab like Enter and
    ''' pick the next cell themselves.
    ''' </summary>
    Protected Overrides Function ProcessDialogKey(ByVal keyData As Keys) As Boolean
        If keyData = Keys.Tab Then
            keyData = Nothing
        ElseIf keyData = Keys.Escape Then
            ' Escape asks for confirmation; on Yes the form is disposed and FlushMemory runs, on
            ' No nothing changes and the key still goes on to the base handler.
            Dim dr As MsgBoxResult = (DevExpress.XtraEditors.XtraMessageBox.Show("Are You Sure to EXIT..?", "Exit..?!", MessageBoxButtons.YesNo, MessageBoxIcon.Question))
            If dr = MsgBoxResult.Yes Then
                Me.Dispose()
                MemoryManagement.FlushMemory()
            End If
        End If
        Return MyBase.ProcessDialogKey(keyData)
    End Function
    ''' <summary>
    ''' Each tick flips the status label's visibility, so the label blinks for as long as Timer1 is
    ''' enabled; the not-found and rejected-date paths enable it after setting the label text.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        If ToolStripStatusLabel1.Visible = False Then
            ToolStripStatusLabel1.Visible = True
        Else
            ToolStripStatusLabel1.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Closing disposes the form explicitly and then calls FlushMemory, the same pair used by the
    ''' exit button, the exit menu item and Escape.
    ''' </summary>
    Private Sub MastHoliDay_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
        MemoryManagement.FlushMemory()
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Me.Dispose()
        MemoryManagement.FlushMemory()
    End Sub
    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Dispose()
        MemoryManagement.FlushMemory()
    End Sub
    ''' <summary>
    ''' Resets the form by destroying and rebuilding every control rather than clearing values one
    ''' by one. The components container is disposed first, then controls are disposed always taking
    ''' index 0, because disposing a WinForms control removes it from its parent's Controls
    ''' collection and the count shrinks until the loop ends. InitializeComponent then recreates the
    ''' designer state, and LoadSettings restores date bounds and the first grid row. Save, Delete
    ''' and the Refresh menu all reach this through PerformClick.
    ''' </summary>
    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        Me.components.Dispose()
        Do While Me.Controls.Count > 0
            Me.Controls(0).Dispose()
        Loop
        Me.Controls.Clear()
        Me.InitializeComponent()
        MemoryManagement.FlushMemory()
        LoadSettings()
        DataLoad = False
    End Sub
    Private Sub TextEdit1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit1.KeyDown
        ' Key code 13 is Enter; both Enter and Tab are handled here since ProcessDialogKey stops
        ' Tab from moving focus.
        If e.KeyCode = 13 Or e.KeyCode = Keys.Tab Then
            If Trim(TextEdit1.Text) = "" Then
                ' A blank name on a grid with more than one row is taken as the end of entry; with
                ' a single row the editor just keeps focus.
                If DataGridView1.RowCount > 1 Then
                    Dim bResult As MsgBoxResult = MsgBox("Are You Finish HOLIDAY ENTRY..??", MsgBoxStyle.YesNo, "FINISH..?!")
                    If bResult = MsgBoxResult.Yes Then
                        ' The save panel is shown before focus moves to SimpleButton1, because
                        ' TextEdit1_Validating cancels on a blank name while GroupControl5 is
                        ' hidden and would otherwise keep focus in the editor.
                        GroupControl5.Visible = True
                        ' The current row, the one with the blank name, is dropped so that it
                        ' never reaches the save loop.
                        DataGridView1.Rows.RemoveAt(DataGridView1.CurrentRow.Index)
                        DataGridView1.CurrentCell = Nothing
                        SimpleButton1.Focus()
                        TextEdit1.Visible = False
                    Else
                        TextEdit1.Focus()
                    End If
                Else
                    TextEdit1.Focus()
                End If
            Else
                With DataGridView1
                    ' Moving the current cell raises CellLeave, which copies the typed name into
                    ' the cell, and CellEnter, which overlays the paid-status editor.
                    .CurrentCell = .Item(IsPaidCol.Index, .CurrentRow.Index)
                End With
            End If
        End If
    End Sub
    Private Sub TextEdit1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit1.KeyPress
        ' The typed character is replaced by TCase's result for that character and the editor's
        ' current text.
        e.KeyChar = TCase(e.KeyChar, TextEdit1.Text)
    End Sub
    Private Sub MastHoliDay_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadSettings()
    End Sub
    Private Sub ComboBoxEdit2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit2.GotFocus
        ' Opening the drop-down on focus shows the list as soon as CellEnter places this editor
        ' over the cell.
        ComboBoxEdit2.ShowPopup()
    End Sub
    Private Sub ComboBoxEdit2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit2.KeyDown
        If e.KeyCode = 13 Or e.KeyCode = Keys.Tab Then
            With DataGridView1
                ' Only the last row grows the grid. For example, with five rows and the current
                ' row at index 4, a sixth row is added at index 5 and seeded from row 4's date; on
                ' an earlier row the existing next row keeps its own date.
                If .CurrentRow.Index = .RowCount - 1 Then
                    .Rows.Add()
                    Dim l_Date As Date = .Item(DateCol.Index, .CurrentRow.Index).Value
                    Try
                        ' Builds the next row's date by adding one day, which rolls over month
                        ' and year ends under any short date format.
                        .Item(DateCol.Index, .CurrentRow.Index + 1).Value = l_Date.AddDays(1)
                    Catch ex As Exception
                        MsgBox(ex.Message)
                    End Try
                End If
                ' Moving to the next row's date cell raises CellLeave, which writes this editor's
                ' text back, and CellEnter, which opens DateEdit4 on the new row.
                .CurrentCell = .Item(DateCol.Index, .CurrentRow.Index + 1)
            End With
        End If
    End Sub
    Private Sub ComboBoxEdit2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBoxEdit2.KeyPress
        e.KeyChar = TCase(e.KeyChar, ComboBoxEdit2.Text)
    End Sub
    ''' <summary>
    ''' DataLoad is cleared first so that the CellEnter raised by selecting cell (0,0) is not
    ''' ignored and can open the date editor. All three date editors are limited to the
    ''' CSFromDate–CSToDate range and start at CSLastDate. The grid is given one row when empty so
    ''' that cell (0,0) exists. The result is always Nothing and callers ignore it.
    ''' </summary>
    Private Function LoadSettings()
        DataLoad = False
        DateEdit2.Properties.MaxValue = CSToDate
        DateEdit2.Properties.MinValue = CSFromDate
        DateEdit1.Properties.MaxValue = CSToDate
        DateEdit1.Properties.MinValue = CSFromDate
        DateEdit4.Properties.MaxValue = CSToDate
        DateEdit4.Properties.MinValue = CSFromDate
        DateEdit1.DateTime = CSLastDate
        DateEdit2.DateTime = CSLastDate
        DateEdit4.DateTime = CSLastDate
        With DataGridView1
            If .RowCount <= 0 Then
                .Rows.Add()
            End If
            .CurrentCell = .Item(0, 0)
        End With
        Return Nothing
    End Function
    ''' <summary>
    ''' Repeats the CellEnter logic, because clicking the cell that is already current raises no
    ''' CellEnter and the editor would stay hidden.
    ''' </summary>
    Private Sub DataGridView1_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        If DataLoad = True Then Exit Sub
        With DataGridView1
            If e.RowIndex >= 0 Then
                ' Column 1 gets no editor; its value is written only by code, from the chosen
                ' date's DayOfWeek.
                If e.ColumnIndex = 1 Then
                    Exit Sub
                End If
                If e.ColumnIndex = 0 Then
                    DateEdit4.DateTime = .Item(e.ColumnIndex, e.RowIndex).Value
                    ' GetCellDisplayRectangle is relative to the grid, so adding the grid's Left
                    ' and Top gives the position in the container that holds both the grid and the
                    ' editor. The size is taken from CurrentCell, which the click has already made
                    ' the clicked cell.
                    DateEdit4.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    DateEdit4.Visible = True
                    DateEdit4.Focus()
                    ' An editor left without text after the cell's value is copied in falls back
                    ' to CSLastDate.
                    If DateEdit4.Text = "" Then
                        DateEdit4.DateTime = CSLastDate
                    End If
                End If
                If e.ColumnIndex = 2 Then
                    TextEdit1.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit1.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit1.Visible = True
                    TextEdit1.Focus()
                End If
                If e.ColumnIndex = 3 Then
                    ComboBoxEdit3.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    ComboBoxEdit3.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    ComboBoxEdit3.Visible = True
                    ' An empty cell preselects the first list item, so leaving the cell always
                    ' writes a value from the list; ComboBoxEdit1 below does the same, while
                    ' ComboBoxEdit2 has no such default.
                    If ComboBoxEdit3.Text = "" Then
                        ComboBoxEdit3.SelectedIndex = 0
                    End If
                    ComboBoxEdit3.Focus()
                End If
                If e.ColumnIndex = 4 Then
                    ComboBoxEdit1.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    ComboBoxEdit1.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    ComboBoxEdit1.Visible = True
                    If ComboBoxEdit1.Text = "" Then
                        ComboBoxEdit1.SelectedIndex = 0
                    End If
                    ComboBoxEdit1.Focus()
                End If
                If e.ColumnIndex = 5 Then
                    ComboBoxEdit2.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    ComboBoxEdit2.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    ComboBoxEdit2.Visible = True
                    ComboBoxEdit2.Focus()
                End If
            End If
        End With
    End Sub
    ''' <summary>
    ''' Runs for every change of current cell, including those made by the editors' KeyDown
    ''' handlers, so this is where the next editor in the entry chain is opened and focused.
    ''' </summary>
    Private Sub DataGridView1_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEnter
        If DataLoad = True Then Exit Sub
        With DataGridView1
            If e.RowIndex >= 0 Then
                If e.ColumnIndex = 1 Then
                    Exit Sub
                End If
                If e.ColumnIndex = 0 Then
                    DateEdit4.DateTime = .Item(e.ColumnIndex, e.RowIndex).Value
                    DateEdit4.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    DateEdit4.Visible = True
                    DateEdit4.Focus()
                    If DateEdit4.Text = "" Then
                        DateEdit4.DateTime = CSLastDate
                    End If
                End If
                If e.ColumnIndex = 2 Then
                    TextEdit1.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    TextEdit1.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    TextEdit1.Visible = True
                    TextEdit1.Focus()
                End If
                If e.ColumnIndex = 3 Then
                    ComboBoxEdit3.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    ComboBoxEdit3.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    ComboBoxEdit3.Visible = True
                    If ComboBoxEdit3.Text = "" Then
                        ComboBoxEdit3.SelectedIndex = 0
                    End If
                    ComboBoxEdit3.Focus()
                End If
                If e.ColumnIndex = 4 Then
                    ComboBoxEdit1.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    ComboBoxEdit1.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    ComboBoxEdit1.Visible = True
                    If ComboBoxEdit1.Text = "" Then
                        ComboBoxEdit1.SelectedIndex = 0
                    End If
                    ComboBoxEdit1.Focus()
                End If
                If e.ColumnIndex = 5 Then
                    ComboBoxEdit2.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    ComboBoxEdit2.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    ComboBoxEdit2.Visible = True
                    ComboBoxEdit2.Focus()
                End If
            End If
        End With
    End Sub
    ''' <summary>
    ''' Runs before CellEnter of the new cell. Each column's value is written back only if its
    ''' editor is visible, so cells left while no editor was shown, such as during a DataLoad fill,
    ''' keep their values. The date column receives a Date here but a CSDateFormat string from
    ''' ToolStripButton1; both forms later pass through CDate in save and delete.
    ''' </summary>
    Private Sub DataGridView1_CellLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellLeave
        With DataGridView1
            If e.ColumnIndex = 0 Then
                If DateEdit4.Visible = True Then
                    .Item(e.ColumnIndex, e.RowIndex).Value = CDate(DateEdit4.DateTime)
                    DateEdit4.Visible = False
                End If
            End If
            If e.ColumnIndex = 2 Then
                If TextEdit1.Visible = True Then
                    .Item(e.ColumnIndex, e.RowIndex).Value = TextEdit1.Text
                    TextEdit1.Visible = False
                End If
            End If
            If e.ColumnIndex = 3 Then
                If ComboBoxEdit3.Visible = True Then
                    .Item(e.ColumnIndex, e.RowIndex).Value = ComboBoxEdit3.Text
                    ComboBoxEdit3.Visible = False
                End If
            End If
            If e.ColumnIndex = 4 Then
                If ComboBoxEdit1.Visible = True Then
                    .Item(e.ColumnIndex, e.RowIndex).Value = ComboBoxEdit1.Text
                    ComboBoxEdit1.Visible = False
                End If
            End If
            If e.ColumnIndex = 5 Then
                If ComboBoxEdit2.Visible = True Then
                    .Item(e.ColumnIndex, e.RowIndex).Value = ComboBoxEdit2.Text
                    ComboBoxEdit2.Visible = False
                End If
            End If
        End With
    End Sub
    ''' <summary>
    ''' Looks up the holimaster row for this date and CurAcYear and copies its name, paid text, type
    ''' and reason into the current grid row. On no match nothing is written, so whatever the row
    ''' already holds stays. The result is always Nothing; the method is called only for its effect
    ''' on the grid.
    ''' </summary>
    Private Function IsHolidayFound(ByVal HoliDate As Date)
        Dim ConnStr As String = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Using l_cn As New SqlClient.SqlConnection(ConnStr)
            l_cn.Open()
            Dim sSQL As String
            Dim l_cmd As SqlClient.SqlCommand
            Dim l_dr As SqlClient.SqlDataReader
            sSQL = "SELECT * FROM holimaster WHERE date=@date and year=@year"
            l_cmd = New SqlClient.SqlCommand(sSQL, l_cn)
            ' The date is sent as an MM/dd/yyyy string, the same format the load, save and delete
            ' queries use, so rows match only through this shared format.
            l_cmd.Parameters.AddWithValue("@date", Format(HoliDate, "MM/dd/yyyy"))
            ' When CurAcYear is Nothing the year parameter becomes an empty string, because the
            ' one-argument If returns its second operand for Nothing.
            l_cmd.Parameters.AddWithValue("@year", If(CurAcYear, ""))
            l_dr = l_cmd.ExecuteReader
            If l_dr.HasRows Then
                l_dr.Read()
                With DataGridView1
                    .Item(HolidayNameCol.Index, .CurrentRow.Index).Value = l_dr.Item("holiname")
                    ' These two strings are the exact values SimpleButton1_Click compares when
                    ' turning the column back into a Boolean, so they must stay identical in both
                    ' places.
                    If l_dr.Item("ispaid") = True Then
                        .Item(IsPaidCol.Index, .CurrentRow.Index).Value = "Paid Holiday"
                    Else
                        .Item(IsPaidCol.Index, .CurrentRow.Index).Value = "Non Paid Holiday"
                    End If
                    .Item(HolyTypeCol.Index, .CurrentRow.Index).Value = l_dr.Item("holitype")
                    .Item(ReasonCol.Index, .CurrentRow.Index).Value = l_dr.Item("reason")
                End With
            End If
        End Using
        Return Nothing
    End Function
    ''' <summary>
    ''' Returns True when any attendance row exists on the date, regardless of year, unlike the
    ''' holimaster queries. Returning from inside Using still disposes the connection.
    ''' </summary>
    Private Function IsAttendanceFound(ByVal AttDate As Date) As Boolean
        Dim ConnStr As String = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Using l_cn As New SqlClient.SqlConnection(ConnStr)
            l_cn.Open()
            Dim sSQL As String
            Dim l_cmd As SqlClient.SqlCommand
            Dim l_dr As SqlClient.SqlDataReader
            sSQL = "SELECT date FROM attendance WHERE date=@date"
            l_cmd = New SqlClient.SqlCommand(sSQL, l_cn)
            l_cmd.Parameters.AddWithValue("@date", Format(AttDate, "MM/dd/yyyy"))
            l_dr = l_cmd.ExecuteReader
            If l_dr.HasRows Then
                l_dr.Read()
                Return True
            Else
                Return False
            End If
        End Using
    End Function
    Private Sub TextEdit1_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextEdit1.Validating
        ' While the save panel is hidden, a blank name cancels validation, so focus cannot leave the name editor.
        If Trim(TextEdit1.Text) = "" And GroupControl5.Visible = False Then
            e.Cancel = True
            TextEdit1.Focus()
        End If
    End Sub
    Private Sub ComboBoxEdit1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit1.GotFocus
        ComboBoxEdit1.ShowPopup()
    End Sub
    Private Sub ComboBoxEdit1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit1.KeyDown
        If e.KeyCode = 13 Or e.KeyCode = Keys.Tab Then
            With DataGridView1
                ' Leaving the type editor goes to the reason column, the last editable cell before
                ' ComboBoxEdit2 wraps to the next row.
                .CurrentCell = .Item(ReasonCol.Index, .CurrentRow.Index)
            End With
        End If
    End Sub
    ''' <summary>
    ''' Backs out of the finish step: selecting cell (0,0) reopens the date editor through
    ''' CellEnter, and hiding GroupControl5 turns the blank-name check in TextEdit1_Validating back
    ''' on. The row removed when entry was finished is not restored.
    ''' </summary>
    Private Sub SimpleButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton2.Click
        With DataGridView1
            .CurrentCell = .Item(0, 0)
        End With
        GroupControl5.Visible = False
    End Sub
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        ' The grid is emptied first, so each Rows.Add appends at index l_f and l_f always points
        ' at the row just added.
        DataGridView1.Rows.Clear()
        Dim l_f As Integer = 0
        Dim ConnStr As String = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Using l_cn As New SqlClient.SqlConnection(ConnStr)
            l_cn.Open()
            Dim sSQL As String
            Dim l_cmd As SqlClient.SqlCommand
            Dim l_dr As SqlClient.SqlDataReader
            Dim l_Date As Date
            ' Both bounds are inclusive and results come sorted by date, so grid order follows
            ' date order.
            sSQL = "SELECT * FROM holimaster WHERE date >=@fromdate and date <=@todate and year=@year ORDER BY date"
            l_cmd = New SqlClient.SqlCommand(sSQL, l_cn)
            l_cmd.Parameters.AddWithValue("@fromdate", Format(DateEdit1.DateTime, "MM/dd/yyyy"))
            l_cmd.Parameters.AddWithValue("@todate", Format(DateEdit2.DateTime, "MM/dd/yyyy"))
            l_cmd.Parameters.AddWithValue("@year", If(CurAcYear, ""))
            l_dr = l_cmd.ExecuteReader
            If l_dr.HasRows Then
                ' DataLoad is raised only while rows are filled, and cleared before cell (0,0) is
                ' selected, so that last selection does open the date editor.
                Me.DataLoad = True
                While l_dr.Read
                    With DataGridView1
                        .Rows.Add()
                        ' The date cell holds a CSDateFormat string here, while CellLeave stores a
                        ' Date; the day column receives the DayOfWeek value of the parsed date.
                        .Item(DateCol.Index, l_f).Value = Format(l_dr.Item("date"), CSDateFormat)
                        l_Date = CDate(l_dr.Item("date"))
                        .Item(DayCol.Index, l_f).Value = l_Date.DayOfWeek
                        If l_dr.Item("ispaid") = True Then
                            .Item(IsPaidCol.Index, l_f).Value = "Paid Holiday"
                        Else
                            .Item(IsPaidCol.Index, l_f).Value = "Non Paid Holiday"
                        End If
                        .Item(HolidayNameCol.Index, l_f).Value = l_dr.Item("holiname")
                        .Item(HolyTypeCol.Index, l_f).Value = l_dr.Item("holitype")
                        .Item(ReasonCol.Index, l_f).Value = l_dr.Item("reason")
                        l_f = l_f + 1
                    End With
                End While
                Me.DataLoad = False
                DataGridView1.CurrentCell = DataGridView1(0, 0)
            Else
                ' With no match the grid stays empty, the status label starts blinking with the
                ' same message shown in the box, and focus returns to the from-date editor.
                ToolStripStatusLabel1.Text = "NO HOLIDAY Details FOUND..!!"
                Timer1.Enabled = True
                DevExpress.XtraEditors.XtraMessageBox.Show("NO HOLIDAY Details FOUND..!!", "NO HOLIDAY Details FOUND..!?", MessageBoxButtons.OK, MessageBoxIcon.Information)
                DateEdit1.Focus()
            End If
        End Using
    End Sub
    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        ' Any runtime error from here on jumps to L0, which reports it, rolls back the transaction
        ' and disposes the connection.
        On Error GoTo L0
        Dim l_E As Integer = 0
        Dim isPaid As Boolean = False
        Dim n_Value As Integer
        Dim ConnStr As String = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Dim l_cn As New SqlClient.SqlConnection(ConnStr)
        l_cn.Open()
        Dim l_Cmd As New SqlClient.SqlCommand
        l_Cmd.Connection = l_cn
        Dim trans As SqlClient.SqlTransaction
        trans = l_cn.BeginTransaction
        l_Cmd.Transaction = trans
        ' Saving is refused only when the user has neither RSave nor RModify. The transaction is
        ' already open at this point, so it is rolled back before leaving.
        If HaveRight(Me.Name, "RSave") = False And HaveRight(Me.Name, "RModify") = False Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            trans.Rollback()
            l_cn.Dispose()
            Exit Sub
        End If
        With DataGridView1
            For l_E = 0 To .RowCount - 1
                ' A paid-status text matching neither string leaves isPaid at the value from the
                ' previous row, or False on the first row.
                If .Item(IsPaidCol.Index, l_E).Value = "Paid Holiday" Then
                    isPaid = True
                ElseIf .Item(IsPaidCol.Index, l_E).Value = "Non Paid Holiday" Then
                    isPaid = False
                End If
                ' Update-then-insert: the row for this date and year is updated first, and only
                ' when no row was affected is it inserted. For example, a new date with no record
                ' gives n_Value = 0 and the INSERT runs with the same parameters, which stay on
                ' the command because they are cleared only at the start of each row.
                l_Cmd.CommandText = "UPDATE holimaster SET holiname=@holiname, holitype=@holitype, reason=@reason, ispaid=@ispaid WHERE date=@date and year=@year"
                l_Cmd.Parameters.Clear()
                l_Cmd.Parameters.AddWithValue("@holiname", Convert.ToString(.Item(HolidayNameCol.Index, l_E).Value))
                l_Cmd.Parameters.AddWithValue("@holitype", Convert.ToString(.Item(HolyTypeCol.Index, l_E).Value))
                l_Cmd.Parameters.AddWithValue("@reason", Convert.ToString(.Item(ReasonCol.Index, l_E).Value))
                l_Cmd.Parameters.AddWithValue("@ispaid", isPaid.ToString)
                ' A row whose date cell is empty or cannot be converted makes CDate raise an
                ' error, which jumps to L0 and rolls back every row written so far.
                l_Cmd.Parameters.AddWithValue("@date", Format(CDate(.Item(DateCol.Index, l_E).Value), "MM/dd/yyyy"))
                l_Cmd.Parameters.AddWithValue("@year", If(CurAcYear, ""))
                n_Value = l_Cmd.ExecuteNonQuery
                If n_Value = 0 Then
                    l_Cmd.CommandText = "INSERT INTO [dbo].[holimaster] ([date], [holiname], [holitype], [reason], [year], [ispaid])" _
                    & "VALUES (@date, @holiname, @holitype, @reason, @year, @ispaid);"
                    l_Cmd.ExecuteNonQuery()
                End If
            Next
        End With
        ' The commit happens only after every row, so either all rows are saved or, on an error,
        ' none are.
        trans.Commit()
        msg("HOLIDAY Details SAVED Successfully..!!", "SAVED..!!")
        trans.Dispose()
        l_Cmd.Dispose()
        l_cn.Close()
        l_cn.Dispose()
        ' After saving, the form is rebuilt to its starting state through the reset button.
        ToolStripButton3.PerformClick()
        Exit Sub
L0:
        MsgBox(Err.Number & " - " & Err.Description)
        If trans IsNot Nothing Then trans.Rollback()
        If l_cn IsNot Nothing Then l_cn.Dispose()
    End Sub
    ''' <summary>
    ''' Deletes the holimaster record for the date of each row currently in the grid, for CurAcYear,
    ''' inside one transaction. The DateEdit1–DateEdit2 range is not used, and rows with no matching
    ''' record simply affect nothing. The RDelete right is checked before any connection is opened.
    ''' </summary>
    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        On Error GoTo L0
        Dim l_E As Integer = 0
        If HaveRight(Me.Name, "RDelete") = False Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If
        Dim ConnStr As String = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Dim l_cn As New SqlClient.SqlConnection(ConnStr)
        l_cn.Open()
        Dim l_Cmd As New SqlClient.SqlCommand
        Dim trans As SqlClient.SqlTransaction
        l_Cmd.Connection = l_cn
        trans = l_cn.BeginTransaction
        l_Cmd.Transaction = trans
        With DataGridView1
            For l_E = 0 To .RowCount - 1
                l_Cmd.CommandText = "DELETE FROM holimaster WHERE date=@date and year=@year"
                l_Cmd.Parameters.Clear()
                l_Cmd.Parameters.AddWithValue("@date", Format(CDate(.Item(DateCol.Index, l_E).Value), "MM/dd/yyyy"))
                l_Cmd.Parameters.AddWithValue("@year", If(CurAcYear, ""))
                l_Cmd.ExecuteNonQuery()
            Next
        End With
        trans.Commit()
        msg("HOLIDAY Details DELETED Successfully..!!", "DELETED..!!")
        trans.Dispose()
        l_Cmd.Dispose()
        l_cn.Close()
        l_cn.Dispose()
        ToolStripButton3.PerformClick()
        Exit Sub
L0:
        MsgBox(Err.Number & " - " & Err.Description)
        If trans IsNot Nothing Then trans.Rollback()
        If l_cn IsNot Nothing Then l_cn.Dispose()
    End Sub
    Private Sub RefreshToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RefreshToolStripMenuItem.Click
        ' Refresh shares the full form rebuild of ToolStripButton3.
        ToolStripButton3.PerformClick()
    End Sub
    Private Sub ComboBoxEdit3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit3.KeyDown
        If e.KeyCode = 13 Or e.KeyCode = Keys.Tab Then
            With DataGridView1
                ' Leaving the paid-status editor goes to the holiday-type column.
                .CurrentCell = .Item(HolyTypeCol.Index, .CurrentRow.Index)
            End With
        End If
    End Sub
    ''' <summary>
    ''' Validates the date picked in DateEdit4 before entry moves on. A date with attendance entries
    ''' is rejected and focus stays in the editor. A date already used by another row is also
    ''' rejected. Otherwise any stored holiday for that date is copied into the row, and the day
    ''' column is filled before moving to the name column.
    ''' </summary>
    Private Sub DateEdit4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DateEdit4.KeyDown
        If e.KeyCode = 13 Or e.KeyCode = Keys.Tab Then
            If IsAttendanceFound(DateEdit4.DateTime) = True Then
                ToolStripStatusLabel1.Text = "ATTENDANCE ENTRY Already Found in this DATE..! NOT ABLT TO CHANGE AS HOLIDAY..!!"
                Timer1.Enabled = True
                DevExpress.XtraEditors.XtraMessageBox.Show("ATTENDANCE ENTRY Already Found in this DATE..! NOT ABLT TO CHANGE AS HOLIDAY..!!", "WRONG DATE..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                DateEdit4.Focus()
                Exit Sub
            Else
                Dim l_e As Integer = 0
                With DataGridView1
                    For l_e = 0 To .RowCount - 1
                        ' The current row's cell still holds its earlier value, because CellLeave
                        ' has not yet copied the editor back. When that value already equals the
                        ' picked date, every match is skipped, so re-confirming a row's own date
                        ' passes; otherwise a match in any row rejects the date.
                        If DateEdit4.DateTime = .Item(DateCol.Index, l_e).Value Then
                            If DateEdit4.DateTime = .Item(DateCol.Index, .CurrentRow.Index).Value Then
                                Continue For
                            End If
                            ToolStripStatusLabel1.Text = "This DATE Already Selected..!! Not Able to Select Again..!!"
                            Timer1.Enabled = True
                            DevExpress.XtraEditors.XtraMessageBox.Show("This DATE Already Selected..!! Not Able to Select Again..!!", "WRONG SELECTION..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            DateEdit4.Focus()
                            Exit Sub
                        End If
                    Next
                End With
                IsHolidayFound(DateEdit4.DateTime)
                With DataGridView1
                    ' Moving to the name column raises CellLeave on the date column, which is the
                    ' step that finally writes DateEdit4's date into the cell.
                    .Item(DayCol.Index, .CurrentRow.Index).Value = DateEdit4.DateTime.DayOfWeek
                    .CurrentCell = .Item(HolidayNameCol.Index, .CurrentRow.Index)
                End With
            End If
        End If
    End Sub
    Private Sub DataGridView1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick
    End Sub
  
    ''' <summary>
    ''' Edits in DateEdit4 take effect only through Enter or Tab in DateEdit4_KeyDown and through
    ''' CellLeave, not here.
    ''' </summary>
    Private Sub DateEdit4_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DateEdit4.EditValueChanged
    End Sub
End Class
