' Plans sales representatives' tours day by day. The user picks a company and a sales executive,
' enters a from-to date range, and gets one grid row per day to fill with a tour day type and
' places. The rows are saved to salesreptour under one tour number for the current accounting
' year. An existing tour can be reopened by number from ComboBoxEdit3, or from ComboBoxEdit6 after
' filtering by company and rep. Reopening switches modkey to 2, so saving replaces the rows and
' deleting becomes possible. The fields EmpID, CompID, modkey and DataLoad carry the current
' selection and mode between the event handlers. Every database method opens its own connection
' from the MyConnectionString app setting.
Imports DevExpress.XtraEditors

Public Class SalesRepTour

    Dim EmpID As Integer = 0     'for storing current Employee id
    Dim CompID As Integer = 0    'for storing current Company id
    ''' <summary>
    ''' True only while LoadExData fills the grid, so CellClick and CellEnter do not open the
    ''' floating editors for rows as they are added.
    ''' </summary>
    Dim DataLoad As Boolean = False
    ''' <summary>
    ''' Only LoadExData sets this to 2, and only when the tour has rows. LoadSettings puts it back
    ''' to 1. Save and Delete branch on it.
    ''' </summary>
    Dim modkey As Byte = 1       'For Add=1 or Modify=2
    ''' <summary>
    ''' TempCompID and TempEmpID hold the filter chosen in ComboBoxEdit4 and ComboBoxEdit5 for
    ''' listing tour numbers. They are kept apart from CompID and EmpID, so browsing for a tour does
    ''' not change the company and rep of the tour being edited.
    ''' </summary>
    Dim TempCompID As Integer = 0
    Dim TempEmpID As Integer = 0

    '****************************** for COMMON FORM PROPERTIES *****************************
    Protected Overrides Function ProcessDialogKey(ByVal keyData As System.Windows.Forms.Keys) As Boolean
        ' Tab is replaced with Keys.None before the base call, so the base class does no default
        ' Tab navigation. The KeyDown handlers below move focus themselves.
        If keyData = Keys.Tab Then
            keyData = Keys.None
        ElseIf keyData = Keys.Escape Then
            ' Escape asks for confirmation, and only Yes disposes the form.
            Dim answer As MsgBoxResult
            answer = XtraMessageBox.Show("Are You Sure to EXIT..?", "Exit..?!", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If answer = MsgBoxResult.Yes Then
                Me.Dispose()
                MemoryManagement.FlushMemory()
            End If
        End If
        Return MyBase.ProcessDialogKey(keyData)
    End Function
    ''' <summary>
    ''' Every exit path (closing, Escape, the toolbar button and the menu item) disposes the form
    ''' and then calls MemoryManagement.FlushMemory.
    ''' </summary>
    Private Sub SalesRepTour_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Me.Dispose()
        MemoryManagement.FlushMemory()
    End Sub
    Private Sub SalesRepTour_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadSettings()
    End Sub
    ''' <summary>
    ''' Runs on Load and again after ToolStripButton1 rebuilds the controls. It returns the form to
    ''' Add mode with no company or rep chosen, then refills every list.
    ''' </summary>
    Private Sub LoadSettings()
        EmpID = 0     'for storing current Employee id
        CompID = 0    'for storing current Company id
        DataLoad = False
        modkey = 1		'For Add=1 or Modify=2
        TempCompID = 0
        TempEmpID = 0
        DateEdit1.DateTime = CSLastDate
        DateEdit2.DateTime = CSLastDate

        ' LoadCompanies runs before LoadSalesReps because it clears ComboBoxEdit2. With CompID
        ' just reset to 0, LoadSalesReps asks for company 0 here. The list is loaded again for the
        ' chosen company when ComboBoxEdit2 gets focus.
        LoadCompanies()
        LoadTempCompanies()
        LoadSalesReps()
        LoadAllTourNos()
        LoadTourPlaces()
        ' Label1 holds the tour number as text. Save, Delete and GetLastTourDate read it back with
        ' CInt.
        Label1.Text = NextTourNo()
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
    ''' Fills ComboBoxEdit4 with LedList items that pair each company name with its id. It also
    ''' clears the rep and tour-number lists so they cannot show entries from a company chosen
    ''' earlier. Like the other loaders, it returns Nothing.
    ''' </summary>
    Private Function LoadTempCompanies()
        Me.ComboBoxEdit4.Properties.Items.Clear()
        Me.ComboBoxEdit5.Properties.Items.Clear()
        Me.ComboBoxEdit6.Properties.Items.Clear()

        Dim MyConnString As String
        MyConnString = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Using myconnection As New SqlClient.SqlConnection(MyConnString)
            myconnection.Open()

            Dim p As SqlClient.SqlDataReader
            Dim sqlstring As String = "SELECT compname, compid FROM compmast ORDER BY Compname"
            Dim sql2 As New SqlClient.SqlCommand(sqlstring, myconnection)
            ' With CommandBehavior.CloseConnection, closing the reader also closes the connection.
            ' The Using block disposes the connection either way.
            p = sql2.ExecuteReader(CommandBehavior.CloseConnection)
            With p
                If .HasRows Then
                    While .Read
                        Me.ComboBoxEdit4.Properties.Items.Add(New LedList(p("compname"), p("compid")))
                    End While
                End If
            End With
        End Using
        Return Nothing
    End Function
    ''' <summary>
    ''' Lists every employee of TempCompID, with no employee-type filter, unlike LoadSalesReps. It
    ''' clears ComboBoxEdit6 so tour numbers from the previous rep disappear. It runs on each focus
    ''' of ComboBoxEdit5.
    ''' </summary>
    Private Function LoadTempSalesReps()
        Me.ComboBoxEdit5.Properties.Items.Clear()
        Me.ComboBoxEdit6.Properties.Items.Clear()

        Dim MyConnString As String
        MyConnString = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Using myconnection As New SqlClient.SqlConnection(MyConnString)
            myconnection.Open()

            Dim p As SqlClient.SqlDataReader
            Dim sqlstring As String = "SELECT empname, empid FROM empmaster WHERE compid=@compid ORDER BY empname"
            Dim sql2 As New SqlClient.SqlCommand(sqlstring, myconnection)
            sql2.Parameters.AddWithValue("@compid", TempCompID)
            p = sql2.ExecuteReader(CommandBehavior.CloseConnection)
            With p
                If .HasRows Then
                    While .Read
                        Me.ComboBoxEdit5.Properties.Items.Add(New LedList(p("empname"), p("empid")))
                    End While
                End If
            End With
        End Using
        Return Nothing
    End Function
    ''' <summary>
    ''' GROUP BY lists each tour number once. Only the current year's tours are listed, as LoadExData
    ''' loads from that year.
    ''' </summary>
    Private Function LoadTempTourNos()
        Me.ComboBoxEdit6.Properties.Items.Clear()

        Dim MyConnString As String
        MyConnString = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Using myconnection As New SqlClient.SqlConnection(MyConnString)
            myconnection.Open()

            Dim p As SqlClient.SqlDataReader
            Dim sqlstring As String = "SELECT tourno FROM salesreptour WHERE compid=@compid and empid=@empid and year=@year GROUP BY tourno"
            Dim sql2 As New SqlClient.SqlCommand(sqlstring, myconnection)
            sql2.Parameters.AddWithValue("@compid", TempCompID)
            sql2.Parameters.AddWithValue("@empid", TempEmpID)
            ' If substitutes an empty string when CurAcYear is Nothing, so the parameter always
            ' has a value.
            sql2.Parameters.AddWithValue("@year", If(CurAcYear, ""))
            p = sql2.ExecuteReader(CommandBehavior.CloseConnection)
            With p
                If .HasRows Then
                    While .Read
                        Me.ComboBoxEdit6.Properties.Items.Add(p("tourno"))
                    End While
                End If
            End With
        End Using
        Return Nothing
    End Function
    ''' <summary>
    ''' Clears ComboBoxEdit2 as well, because its reps belong to whichever company was chosen
    ''' before.
    ''' </summary>
    Private Function LoadCompanies()
        Me.ComboBoxEdit1.Properties.Items.Clear()
        Me.ComboBoxEdit2.Properties.Items.Clear()

        Dim MyConnString As String
        MyConnString = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Using myconnection As New SqlClient.SqlConnection(MyConnString)
            myconnection.Open()

            Dim p As SqlClient.SqlDataReader
            Dim sqlstring As String = "SELECT compname, compid FROM compmast ORDER BY Compname"
            Dim sql2 As New SqlClient.SqlCommand(sqlstring, myconnection)
            p = sql2.ExecuteReader(CommandBehavior.CloseConnection)
            With p
                If .HasRows Then
                    While .Read
                        Me.ComboBoxEdit1.Properties.Items.Add(New LedList(p("compname"), p("compid")))
                    End While
                End If
            End With
        End Using
        Return Nothing
    End Function
    ''' <summary>
    ''' Lists only employees of type 'Sales Executive' for CompID. ComboBoxEdit2_GotFocus calls this
    ''' every time, so the list follows the latest company choice.
    ''' </summary>
    Private Function LoadSalesReps()
        Me.ComboBoxEdit2.Properties.Items.Clear()

        Dim MyConnString As String
        MyConnString = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Using myconnection As New SqlClient.SqlConnection(MyConnString)
            myconnection.Open()

            Dim p As SqlClient.SqlDataReader
            Dim sqlstring As String = "SELECT empname, empid FROM empmaster WHERE emptype='Sales Executive' and compid=@compid ORDER BY empname"
            Dim sql2 As New SqlClient.SqlCommand(sqlstring, myconnection)
            sql2.Parameters.AddWithValue("@compid", CompID)
            p = sql2.ExecuteReader(CommandBehavior.CloseConnection)
            With p
                If .HasRows Then
                    While .Read
                        Me.ComboBoxEdit2.Properties.Items.Add(New LedList(p("empname"), p("empid")))
                    End While
                End If
            End With
        End Using
        Return Nothing
    End Function
    ''' <summary>
    ''' Reads tour numbers of the current year across all companies and employees, highest first,
    ''' and returns the top one plus 1. For example, if the highest is 7 the result is 8. With no
    ''' tours in the year the result is 1.
    ''' </summary>
    Private Function NextTourNo() As Integer
        Dim MyConnString As String
        MyConnString = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Using myconnection As New SqlClient.SqlConnection(MyConnString)
            myconnection.Open()

            Dim p As SqlClient.SqlDataReader
            Dim sqlstring As String = "SELECT tourno FROM salesreptour WHERE year=@year ORDER BY tourno DESC"
            Dim sql2 As New SqlClient.SqlCommand(sqlstring, myconnection)
            sql2.Parameters.AddWithValue("@year", If(CurAcYear, ""))
            p = sql2.ExecuteReader(CommandBehavior.CloseConnection)
            With p
                If .HasRows Then
                    p.Read()
                    Return p("tourno") + 1
                Else
                    Return 1
                End If
            End With
        End Using
    End Function
    ''' <summary>
    ''' Fills ComboBoxEdit3 with each distinct tour number of the current year. Choosing one loads
    ''' that tour at once through ComboBoxEdit3_SelectedIndexChanged.
    ''' </summary>
    Private Function LoadAllTourNos()
        Me.ComboBoxEdit3.Properties.Items.Clear()

        Dim MyConnString As String
        MyConnString = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Using myconnection As New SqlClient.SqlConnection(MyConnString)
            myconnection.Open()

            Dim p As SqlClient.SqlDataReader
            Dim sqlstring As String = "SELECT tourno FROM salesreptour WHERE year=@year GROUP BY tourno"
            Dim sql2 As New SqlClient.SqlCommand(sqlstring, myconnection)
            sql2.Parameters.AddWithValue("@year", If(CurAcYear, ""))
            p = sql2.ExecuteReader(CommandBehavior.CloseConnection)
            With p
                If .HasRows Then
                    While .Read
                        Me.ComboBoxEdit3.Properties.Items.Add(p("tourno"))
                    End While
                End If
            End With
        End Using
        Return Nothing
    End Function
    ''' <summary>
    ''' Fills the checked combo that edits the places column (column 2). The Text of its checked
    ''' items is what gets written into the cell.
    ''' </summary>
    Private Function LoadTourPlaces()
        Me.CheckedComboBoxEdit1.Properties.Items.Clear()

        Dim MyConnString As String
        MyConnString = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Using myconnection As New SqlClient.SqlConnection(MyConnString)
            myconnection.Open()

            Dim p As SqlClient.SqlDataReader
            Dim sqlstring As String = "SELECT place FROM mastplace ORDER BY place"
            Dim sql2 As New SqlClient.SqlCommand(sqlstring, myconnection)
            p = sql2.ExecuteReader(CommandBehavior.CloseConnection)
            With p
                If .HasRows Then
                    While .Read
                        Me.CheckedComboBoxEdit1.Properties.Items.Add(p("place"))
                    End While
                End If
            End With
        End Using
        Return Nothing
    End Function
    ''' <summary>
    ''' Resets the form to a new tour. It disposes the components and every control, then lets
    ''' InitializeComponent build fresh designer controls before LoadSettings reloads the data. Save
    ''' and Delete also click this button to clear the form afterwards.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Me.components.Dispose()
        ' Disposing a control removes it from its parent's Controls collection, so index 0 is
        ' always the next control and the loop ends when the collection is empty.
        Do While Me.Controls.Count > 0
            Me.Controls(0).Dispose()
        Loop
        Me.Controls.Clear()
        Me.InitializeComponent()

        LoadSettings()
        ComboBoxEdit1.Focus()
    End Sub
    Private Sub ComboBoxEdit2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit2.GotFocus
        ' Reloads the reps on every focus, so a change of company in ComboBoxEdit1 shows up here.
        LoadSalesReps()
        ComboBoxEdit2.ShowPopup()
    End Sub
    Private Sub ComboBoxEdit2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit2.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' Enter or Tab moves on to the From date only when a rep is shown. With empty text,
            ' focus stays here.
            If ComboBoxEdit2.Text <> "" Then  'check if item is selected from combox or not
                DateEdit1.Focus()
            End If
        End If
    End Sub
    Private Sub ComboBoxEdit2_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit2.SelectedIndexChanged
        ' SelectedIndex is below 0 when the list is cleared or has no selection, and casting then
        ' would fail.
        If Me.ComboBoxEdit2.SelectedIndex < 0 Then Exit Sub
        Dim ledgerlist As LedList = CType(Me.ComboBoxEdit2.Properties.Items(Me.ComboBoxEdit2.SelectedIndex), LedList)
        EmpID = ledgerlist.ItemData
        ' Only in Add mode does choosing a rep move the date range past that rep's last tour. A
        ' loaded tour keeps its own dates.
        If modkey = 1 Then
            LoadOldTourData(EmpID)
        End If
    End Sub
    ''' <summary>
    ''' Finds the rep's latest tour date in any company and any year, and takes the day after it
    ''' with CalcNextDate. Both date editors are set to that day, and it becomes their MinValue, so
    ''' a new tour cannot start on or before an existing one. For example, a last tour on day 14
    ''' gives day 15. With no earlier tours, the dates are left as they are.
    ''' </summary>
    Private Function LoadOldTourData(ByVal EmployeeID As Integer)
        Dim MyConnString As String
        MyConnString = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Using myconnection As New SqlClient.SqlConnection(MyConnString)
            myconnection.Open()

            Dim p As SqlClient.SqlDataReader
            Dim sqlstring As String = "SELECT date FROM salesreptour WHERE empid=@empid ORDER BY date DESC"
            Dim sql2 As New SqlClient.SqlCommand(sqlstring, myconnection)
            sql2.Parameters.AddWithValue("@empid", EmployeeID)
            p = sql2.ExecuteReader(CommandBehavior.CloseConnection)
            With p
                If .HasRows Then
                    p.Read()
                    Dim TempDate As Date = CalcNextDate(p("date"))

                    DateEdit1.DateTime = Format(TempDate, CSDateFormat)
                    DateEdit2.DateTime = Format(TempDate, CSDateFormat)

                    DateEdit1.Properties.MinValue = Format(TempDate, CSDateFormat)
                    DateEdit2.Properties.MinValue = Format(TempDate, CSDateFormat)
                End If
            End With
        End Using
        Return Nothing
    End Function
    Private Sub ComboBoxEdit1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit1.GotFocus
        ComboBoxEdit1.ShowPopup()
    End Sub
    Private Sub ComboBoxEdit1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit1.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If ComboBoxEdit1.Text <> "" Then  'check if item is selected from combox or not
                ComboBoxEdit2.Focus()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Stores the chosen company id. LoadSalesReps and the save queries read CompID.
    ''' </summary>
    Private Sub ComboBoxEdit1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit1.SelectedIndexChanged
        If Me.ComboBoxEdit1.SelectedIndex < 0 Then Exit Sub
        Dim ledgerlist As LedList = CType(Me.ComboBoxEdit1.Properties.Items(Me.ComboBoxEdit1.SelectedIndex), LedList)
        CompID = ledgerlist.ItemData
    End Sub
    ''' <summary>
    ''' Opens a floating editor over the clicked cell. Column 1 (tour day) uses ComboBoxEdit7 and
    ''' column 2 (places) uses CheckedComboBoxEdit1. Column 0 has no editor, and columns past 2 are
    ''' ignored. Header clicks have RowIndex -1 and are skipped.
    ''' </summary>
    Private Sub DataGridView1_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        If DataLoad = True Then
            Exit Sub
        End If
        With DataGridView1
            If (e.RowIndex >= 0) Then
                If e.ColumnIndex > 2 Then
                    Exit Sub
                End If
                If e.ColumnIndex = 1 Then
                    Me.ComboBoxEdit7.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    ' The cell rectangle is relative to the grid. Adding the grid's Left and Top
                    ' places the editor over the cell in the grid's parent coordinates, and it
                    ' takes the current cell's size.
                    Me.ComboBoxEdit7.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    Me.ComboBoxEdit7.Visible = True
                    Me.ComboBoxEdit7.Focus()
                    Me.ComboBoxEdit7.ShowPopup()
                End If

                If e.ColumnIndex = 2 Then
                    Me.CheckedComboBoxEdit1.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    Me.CheckedComboBoxEdit1.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    Me.CheckedComboBoxEdit1.Visible = True
                    Me.CheckedComboBoxEdit1.Focus()
                    Me.CheckedComboBoxEdit1.ShowPopup()
                End If
            End If
        End With
    End Sub
    ''' <summary>
    ''' Same as CellClick, so keyboard moves between cells open the editors too, not just mouse
    ''' clicks.
    ''' </summary>
    Private Sub DataGridView1_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEnter
        If DataLoad = True Then
            Exit Sub
        End If
        With Me.DataGridView1
            If (e.RowIndex >= 0) Then
                If e.ColumnIndex > 2 Then
                    Exit Sub
                End If
                If e.ColumnIndex = 1 Then
                    Me.ComboBoxEdit7.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    Me.ComboBoxEdit7.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    Me.ComboBoxEdit7.Visible = True
                    Me.ComboBoxEdit7.Focus()
                    Me.ComboBoxEdit7.ShowPopup()
                End If

                If e.ColumnIndex = 2 Then
                    Me.CheckedComboBoxEdit1.Text = .Item(e.ColumnIndex, e.RowIndex).Value
                    Me.CheckedComboBoxEdit1.SetBounds(.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).X + .Left, .GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Y + .Top, .CurrentCell.Size.Width, .CurrentCell.Size.Height)
                    Me.CheckedComboBoxEdit1.Visible = True
                    Me.CheckedComboBoxEdit1.Focus()
                    Me.CheckedComboBoxEdit1.ShowPopup()
                End If
            End If
        End With
    End Sub
    ''' <summary>
    ''' Copies the visible editor's text back into the cell being left, then hides the editor. A
    ''' hidden editor means the value was already written back or no edit was open, so nothing is
    ''' copied.
    ''' </summary>
    Private Sub DataGridView1_CellLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellLeave
        With Me.DataGridView1

            If e.ColumnIndex = 1 Then

                If Me.ComboBoxEdit7.Visible = True Then
                    .Item(e.ColumnIndex, e.RowIndex).Value = Me.ComboBoxEdit7.Text
                    Me.ComboBoxEdit7.Visible = False
                Else
                    Exit Sub
                End If
            End If

            If e.ColumnIndex = 2 Then

                If Me.CheckedComboBoxEdit1.Visible = True Then
                    .Item(e.ColumnIndex, e.RowIndex).Value = Me.CheckedComboBoxEdit1.Text
                    Me.CheckedComboBoxEdit1.Visible = False
                Else
                    Exit Sub
                End If
            End If

        End With
    End Sub
    ''' <summary>
    ''' Returns the latest attendance date of the current year. When there is no row, LastDate stays
    ''' at the default Date value.
    ''' </summary>
    Private Function GetLastAttendanceDate() As Date
        Me.ComboBoxEdit3.Properties.Items.Clear()

        Dim MyConnString As String
        MyConnString = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Dim LastDate As Date
        Using myconnection As New SqlClient.SqlConnection(MyConnString)
            myconnection.Open()

            Dim p As SqlClient.SqlDataReader
            Dim sqlstring As String = "SELECT TOP 1 date FROM attendance WHERE year=@year ORDER BY date DESC"
            Dim sql2 As New SqlClient.SqlCommand(sqlstring, myconnection)
            sql2.Parameters.AddWithValue("@year", If(CurAcYear, ""))
            p = sql2.ExecuteReader(CommandBehavior.CloseConnection)
            With p
                If .HasRows Then
                    p.Read()
                    LastDate = p("date")
                End If
            End With
        End Using
        Return LastDate
    End Function
    ''' <summary>
    ''' Returns the latest date among this employee's and company's tours in the current year that
    ''' have a lower tour number than the one in Label1. When none exists, it returns the default
    ''' Date value.
    ''' </summary>
    Private Function GetLastTourDate() As Date
        Me.ComboBoxEdit3.Properties.Items.Clear()

        Dim MyConnString As String
        MyConnString = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Dim LastDate As Date
        Using myconnection As New SqlClient.SqlConnection(MyConnString)
            myconnection.Open()

            Dim p As SqlClient.SqlDataReader
            Dim sqlstring As String = "SELECT TOP 1 date FROM salesreptour WHERE tourno < @tourno and empid=@empid and compid=@compid and year=@year ORDER BY date DESC"
            Dim sql2 As New SqlClient.SqlCommand(sqlstring, myconnection)
            sql2.Parameters.AddWithValue("@tourno", CInt(Label1.Text))
            sql2.Parameters.AddWithValue("@empid", EmpID)
            sql2.Parameters.AddWithValue("@compid", CompID)
            sql2.Parameters.AddWithValue("@year", If(CurAcYear, ""))
            p = sql2.ExecuteReader(CommandBehavior.CloseConnection)
            With p
                If .HasRows Then
                    p.Read()
                    LastDate = p("date")
                End If
            End With
        End Using
        Return LastDate
    End Function
    ''' <summary>
    ''' Blinks the status label by toggling its visibility on each tick. DateEdit2_KeyDown enables
    ''' the timer on a bad date range.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        If ToolStripStatusLabel1.Visible = False Then
            ToolStripStatusLabel1.Visible = True
        Else
            ToolStripStatusLabel1.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Enter or Tab in the places editor either finishes the grid or moves down. On the last row
    ''' (for example RowCount 5 and current index 4), the places are written directly and the editor
    ''' is hidden. The current cell is then cleared and the confirm panel appears with focus on the
    ''' save button. On any other row, the tour-day cell of the next row becomes current, and
    ''' CellLeave writes the places back.
    ''' </summary>
    Private Sub CheckedComboBoxEdit1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CheckedComboBoxEdit1.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If CheckedComboBoxEdit1.Text <> "" Then  'check if item is selected from combox or not
                With DataGridView1
                    If .RowCount - 1 = .CurrentRow.Index Then
                        ' Written here because the editor is hidden on the next line, so
                        ' CellLeave's Visible check will not copy it when the current cell is
                        ' cleared.
                        .Item("tourcol", .CurrentRow.Index).Value = CheckedComboBoxEdit1.Text
                        Me.CheckedComboBoxEdit1.Visible = False

                        DataGridView1.CurrentCell = Nothing
                        GroupControl5.Visible = True
                        Me.SimpleButton3.Focus()
                    Else
                        .CurrentCell = .Item("tourforcol", .CurrentRow.Index + 1)
                    End If
                End With
            End If
        End If
    End Sub
    ''' <summary>
    ''' Cancel on the confirm panel: the panel is hidden and editing resumes from the rep combo.
    ''' </summary>
    Private Sub SimpleButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton2.Click
        GroupControl5.Visible = False
        ComboBoxEdit2.Focus()
    End Sub
    ''' <summary>
    ''' Saves the grid in one transaction. Any runtime error jumps to ErrorHandler, which rolls back
    ''' and shows the error number and description. The rights check runs after the transaction
    ''' starts, so a refusal rolls it back before exiting.
    ''' </summary>
    Private Sub SimpleButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton3.Click
        On Error GoTo ErrorHandler
        Dim MyConnString As String
        MyConnString = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Dim myconnection As New SqlClient.SqlConnection(MyConnString)
        myconnection.Open()

        Dim sqltran As SqlClient.SqlTransaction
        Dim sql3 As New SqlClient.SqlCommand
        sql3.Connection = myconnection
        sqltran = myconnection.BeginTransaction

        sql3.Transaction = sqltran

        If modkey = 1 Then       '###################################### for Add ##########################################
            If GeneralSetting.HaveRight(Me.Name, "RSave") = False Then
                MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
                sqltran.Rollback()
                myconnection.Dispose()
                Exit Sub
            End If
            With Me.DataGridView1
                Dim i As Integer          'ROWS

                ' Add mode inserts one row per grid day, all under the tour number in Label1 and
                ' the current EmpID and CompID. Names are taken from the combo texts and
                ' isattendance is 'False'. Dates are sent as MM/dd/yyyy text.
                For i = 0 To .RowCount - 1
                    sql3.CommandText = "INSERT INTO [dbo].[salesreptour] ([tourno], [empid], [compid], [empname], [compname], [date], [tourday], [place], [year], [isattendance])" & _
                                       "VALUES (@tourno, @empid, @compid, @empname, @compname, @date, @tourday, @place, @year, 'False');"
                    sql3.Parameters.Clear()
                    sql3.Parameters.AddWithValue("@tourno", CInt(Label1.Text))
                    sql3.Parameters.AddWithValue("@empid", EmpID)
                    sql3.Parameters.AddWithValue("@compid", CompID)
                    sql3.Parameters.AddWithValue("@empname", Me.ComboBoxEdit2.Text)
                    sql3.Parameters.AddWithValue("@compname", Me.ComboBoxEdit1.Text)
                    sql3.Parameters.AddWithValue("@date", Format(CDate(.Item("datecol", i).Value), "MM/dd/yyyy"))
                    sql3.Parameters.AddWithValue("@tourday", If(CStr(.Item("tourforcol", i).Value), ""))
                    sql3.Parameters.AddWithValue("@place", If(CStr(.Item("tourcol", i).Value), ""))
                    sql3.Parameters.AddWithValue("@year", If(CurAcYear, ""))
                    sql3.ExecuteNonQuery()
                Next
            End With
        ElseIf modkey = 2 Then   '**************************************** for Modify ******************************
            If GeneralSetting.HaveRight(Me.Name, "RModify") = False Then
                MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
                sqltran.Rollback()
                myconnection.Dispose()
                Exit Sub
            End If
            Dim i As Integer          'ROWS

            With Me.DataGridView1
                ' Modify, first pass: deletes this tour's rows for each grid date whose
                ' isattendancecol is false. Days already marked for attendance are kept.
                For i = 0 To .RowCount - 1
                    If CBool(.Item("isattendancecol", i).Value) = False Then
                        sql3.CommandText = "DELETE FROM salesreptour WHERE tourno=@tourno and compid=@compid and empid=@empid and date=@date"
                        sql3.Parameters.Clear()
                        sql3.Parameters.AddWithValue("@tourno", CInt(Label1.Text))
                        sql3.Parameters.AddWithValue("@compid", CompID)
                        sql3.Parameters.AddWithValue("@empid", EmpID)
                        sql3.Parameters.AddWithValue("@date", Format(CDate(.Item("datecol", i).Value), "MM/dd/yyyy"))
                        sql3.ExecuteNonQuery()
                    End If
                Next
            End With

            Dim r As Integer    'ROWS
            With Me.DataGridView1
                ' Second pass: tries to update each day, but the UPDATE only matches rows with
                ' isattendance 'True'. A result of 0 means the row was deleted in the first pass
                ' or is a new day, so it is inserted fresh. For example, with three days where
                ' only the middle one has attendance, days 1 and 3 are deleted and re-inserted,
                ' and day 2 is updated in place.
                For r = 0 To .RowCount - 1
                    sql3.CommandText = "UPDATE salesreptour SET tourday=@tourday, place=@place WHERE tourno=@tourno and compid=@compid and empid=@empid and date=@date and isattendance='True'"
                    sql3.Parameters.Clear()
                    sql3.Parameters.AddWithValue("@tourday", If(CStr(.Item("tourforcol", r).Value), ""))
                    sql3.Parameters.AddWithValue("@place", If(CStr(.Item("tourcol", r).Value), ""))
                    sql3.Parameters.AddWithValue("@tourno", CInt(Label1.Text))
                    sql3.Parameters.AddWithValue("@compid", CompID)
                    sql3.Parameters.AddWithValue("@empid", EmpID)
                    sql3.Parameters.AddWithValue("@date", Format(CDate(.Item("datecol", r).Value), "MM/dd/yyyy"))
                    If sql3.ExecuteNonQuery = 0 Then
                        sql3.CommandText = "INSERT INTO [dbo].[salesreptour] ([tourno], [empid], [compid], [empname], [compname], [date], [tourday], [place], [year], [isattendance])" & _
                                       "VALUES (@tourno, @empid, @compid, @empname, @compname, @date, @tourday, @place, @year, 'False');"
                        sql3.Parameters.Clear()
                        sql3.Parameters.AddWithValue("@tourno", CInt(Label1.Text))
                        sql3.Parameters.AddWithValue("@empid", EmpID)
                        sql3.Parameters.AddWithValue("@compid", CompID)
                        sql3.Parameters.AddWithValue("@empname", Me.ComboBoxEdit2.Text)
                        sql3.Parameters.AddWithValue("@compname", Me.ComboBoxEdit1.Text)
                        sql3.Parameters.AddWithValue("@date", Format(CDate(.Item("datecol", r).Value), "MM/dd/yyyy"))
                        sql3.Parameters.AddWithValue("@tourday", If(CStr(.Item("tourforcol", r).Value), ""))
                        sql3.Parameters.AddWithValue("@place", If(CStr(.Item("tourcol", r).Value), ""))
                        sql3.Parameters.AddWithValue("@year", If(CurAcYear, ""))
                        sql3.ExecuteNonQuery()
                    End If
                Next
            End With
        End If

        ' The confirmation message depends on the mode. After the objects are released, clicking
        ' ToolStripButton1 clears the form for the next tour.
        sqltran.Commit()
        If modkey = 1 Then CurBalance.msg("New TOUR DETAILS SAVED Successfully..!!", "SAVED..!!")
        If modkey = 2 Then CurBalance.msg("TOUR DETAILS MODIFIED Successfully..!!", "MODIFIED..!!")
        sqltran.Dispose()
        sql3.Dispose()
        myconnection.Close()
        myconnection.Dispose()

        Me.ToolStripButton1.PerformClick()
        ' Exit Sub keeps a successful save from falling through into ErrorHandler.
        Exit Sub
ErrorHandler:
        ' sqltran is Nothing when the error came before BeginTransaction, and then there is
        ' nothing to roll back.
        If sqltran IsNot Nothing Then sqltran.Rollback()
        MsgBox(Err.Number & " - " & Err.Description)
    End Sub
    ''' <summary>
    ''' Deletes the loaded tour. Rights are checked before any connection opens.
    ''' </summary>
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        '###################################### For Delete ##################################
        On Error GoTo ErrorHandler

        If GeneralSetting.HaveRight(Me.Name, "RDelete") = False Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If
        Dim MyConnString As String
        MyConnString = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Dim myconnection As New SqlClient.SqlConnection(MyConnString)
        myconnection.Open()

        Dim sqltran As SqlClient.SqlTransaction
        Dim sql3 As New SqlClient.SqlCommand
        sql3.Connection = myconnection
        sqltran = myconnection.BeginTransaction

        sql3.Transaction = sqltran

        ' Rows are deleted only in Modify mode. In Add mode an empty transaction is committed and
        ' the form is reset with no message.
        If modkey = 2 Then
            Dim i As Integer          'ROWS
            With Me.DataGridView1
                For i = 0 To .RowCount - 1
                    ' Only rows with isattendance 'False' are removed, one grid date at a time, so
                    ' attendance-marked days of the tour stay in the table.
                    sql3.CommandText = "DELETE FROM salesreptour WHERE tourno=@tourno and compid=@compid and empid=@empid and date=@date and isattendance='False'"
                    sql3.Parameters.Clear()
                    sql3.Parameters.AddWithValue("@tourno", CInt(Label1.Text))
                    sql3.Parameters.AddWithValue("@compid", CompID)
                    sql3.Parameters.AddWithValue("@empid", EmpID)
                    sql3.Parameters.AddWithValue("@date", Format(CDate(.Item("datecol", i).Value), "MM/dd/yyyy"))
                    sql3.ExecuteNonQuery()
                Next
            End With
        End If
        sqltran.Commit()
        If modkey = 2 Then CurBalance.msg("TOUR DETAILS DELETED Successfully..!!", "DELETED..!!")
        sqltran.Dispose()
        sql3.Dispose()
        myconnection.Close()
        myconnection.Dispose()

        Me.ToolStripButton1.PerformClick()
        Exit Sub
ErrorHandler:
        If sqltran IsNot Nothing Then sqltran.Rollback()
        MsgBox(Err.Number & " - " & Err.Description)
    End Sub
    ''' <summary>
    ''' Loads every row of a tour number in the current year, sorted by date, into the grid and
    ''' switches to Modify mode. The header controls are filled from each row. DateEdit1 takes the
    ''' first date, and DateEdit2 is overwritten per row, so it ends on the last date. With no rows,
    ''' the grid is left empty and the mode is unchanged.
    ''' </summary>
    Private Function LoadExData(ByVal TourNumber As Integer)
        DataLoad = True   'to prevent for individual cell load with data after cell edit box pop up
        DataGridView1.Rows.Clear()
        ' count is the grid index of the row just added, because Rows.Add appends at the end of a
        ' grid cleared above.
        Dim count As Integer = 0
        Dim MyConnString As String
        MyConnString = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Using myconnection As New SqlClient.SqlConnection(MyConnString)
            myconnection.Open()
            Dim p As SqlClient.SqlDataReader
            Dim sqlstring As String = "SELECT * FROM salesreptour WHERE tourno=@tourno and year=@year ORDER BY date"
            Dim sql2 As New SqlClient.SqlCommand(sqlstring, myconnection)
            sql2.Parameters.AddWithValue("@tourno", TourNumber)
            sql2.Parameters.AddWithValue("@year", If(CurAcYear, ""))
            p = sql2.ExecuteReader(CommandBehavior.CloseConnection)
            With p
                If .HasRows Then
                    modkey = 2  'For Modify
                    While .Read
                        Label1.Text = p("tourno")
                        ComboBoxEdit1.Text = p("compname")
                        CompID = p("compid")
                        ComboBoxEdit2.Text = p("empname")
                        EmpID = p("empid")
                        If count = 0 Then
                            DateEdit1.DateTime = Format(p("date"), CSDateFormat)
                        End If
                        With Me.DataGridView1
                            .Rows.Add()
                            .Item("datecol", count).Value = Format(p("date"), CSDateFormat)
                            .Item("tourforcol", count).Value = p("tourday")
                            .Item("tourcol", count).Value = p("place")
                            .Item("isattendancecol", count).Value = p("isattendance")
                            DateEdit2.DateTime = Format(p("date"), CSDateFormat)
                        End With
                        count += 1
                    End While

                    ' The company and rep of a loaded tour are locked, since Save and Delete match
                    ' rows by CompID and EmpID.
                    ComboBoxEdit1.Properties.ReadOnly = True
                    ComboBoxEdit2.Properties.ReadOnly = True
                End If
            End With
        End Using
        DataLoad = False  'to prevent for individual cell load with data after cell edit box pop up
        ' Clears the current cell so no editor is left open or positioned after loading.
        DataGridView1.CurrentCell = Nothing
        Return Nothing
    End Function
    Private Sub ComboBoxEdit4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit4.KeyDown
        ' Any key opens the company filter popup.
        ComboBoxEdit4.ShowPopup()
    End Sub
    Private Sub ComboBoxEdit4_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit4.SelectedIndexChanged
        If Me.ComboBoxEdit4.SelectedIndex < 0 Then Exit Sub
        Dim ledgerlist As LedList = CType(Me.ComboBoxEdit4.Properties.Items(Me.ComboBoxEdit4.SelectedIndex), LedList)
        TempCompID = ledgerlist.ItemData
    End Sub
    Private Sub ComboBoxEdit5_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit5.GotFocus
        ' Reloads the reps of the filter company on each focus, because ComboBoxEdit4 may have
        ' changed since.
        LoadTempSalesReps()
        ComboBoxEdit5.ShowPopup()
    End Sub
    Private Sub ComboBoxEdit5_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit5.SelectedIndexChanged
        If Me.ComboBoxEdit5.SelectedIndex < 0 Then Exit Sub
        Dim ledgerlist As LedList = CType(Me.ComboBoxEdit5.Properties.Items(Me.ComboBoxEdit5.SelectedIndex), LedList)
        TempEmpID = ledgerlist.ItemData
    End Sub
    ''' <summary>
    ''' Loads the tour typed or chosen in ComboBoxEdit6. Text that does not parse as an integer is
    ''' ignored, and focus still returns to the company combo.
    ''' </summary>
    Private Sub SimpleButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton4.Click
        Dim SelRefno As Integer
        If Integer.TryParse(Me.ComboBoxEdit6.Text, SelRefno) Then LoadExData(SelRefno)
        ComboBoxEdit1.Focus()
    End Sub
    Private Sub ComboBoxEdit3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit3.SelectedIndexChanged
        Dim SelRefno As Integer
        If Integer.TryParse(Me.ComboBoxEdit3.Text, SelRefno) Then LoadExData(SelRefno)
        ComboBoxEdit1.Focus()
    End Sub
    Private Sub ComboBoxEdit7_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit7.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            With DataGridView1
                ' Enter or Tab moves to the places cell of the same row. CellLeave then copies the
                ' tour-day text into the cell it left.
                .CurrentCell = .Item("tourcol", .CurrentRow.Index)
            End With

        End If
    End Sub
    ''' <summary>
    ''' Rebuilds the grid with one row per day from DateEdit1 to DateEdit2, both included. DateDiff
    ''' gives the day count minus one and the loop runs from 0 up to it. For example, days 10 to 12
    ''' give DateDiff 2 and three rows.
    ''' </summary>
    Private Sub LoadDateSerial()
        Dim i As Integer
        Dim TempNextDate As Date
        Dim TempOldDate As Date
        With DataGridView1
            .Rows.Clear()
            For i = 0 To DateDiff(DateInterval.Day, DateEdit1.DateTime, DateEdit2.DateTime)
                .Rows.Add()
                If i = 0 Then
                    TempNextDate = Format(DateEdit1.DateTime, CSDateFormat)
                    TempOldDate = DateEdit1.DateTime
                Else
                    ' Each later date comes from CalcNextDate on the previous one, not from adding
                    ' i to the start date.
                    TempNextDate = Format(CalcNextDate(TempOldDate), CSDateFormat)
                    TempOldDate = Format(TempNextDate, CSDateFormat)
                End If
                ' A day the rep already has a tour on is filled by IsTourFound from that row.
                ' Other days get the defaults: Full Day, no place and no attendance.
                If IsTourFound(TempNextDate, i) = True Then
                    Continue For
                Else
                    .Item("datecol", i).Value = Format(TempNextDate, CSDateFormat)
                    .Item("tourforcol", i).Value = "Full Day"
                    .Item("tourcol", i).Value = ""
                    .Item("isattendancecol", i).Value = "False"
                End If

            Next
        End With
    End Sub
    ''' <summary>
    ''' Looks for a tour row of EmpID on the given date in the current year, with any tour number
    ''' and any company. It copies the first match into the grid row given by Rowno and returns
    ''' True, so LoadDateSerial skips its defaults.
    ''' </summary>
    Private Function IsTourFound(ByVal TempDate As Date, ByVal Rowno As Integer) As Boolean
        Dim MyConnString As String
        MyConnString = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Using myconnection As New SqlClient.SqlConnection(MyConnString)
            myconnection.Open()
            Dim p As SqlClient.SqlDataReader
            Dim sqlstring As String = "SELECT * FROM salesreptour WHERE empid=@empid and date=@date and year=@year"
            Dim sql2 As New SqlClient.SqlCommand(sqlstring, myconnection)
            sql2.Parameters.AddWithValue("@empid", EmpID)
            sql2.Parameters.AddWithValue("@date", Format(TempDate, "MM/dd/yyyy"))
            sql2.Parameters.AddWithValue("@year", If(CurAcYear, ""))
            p = sql2.ExecuteReader(CommandBehavior.CloseConnection)
            With p
                If .HasRows Then
                    p.Read()
                    With Me.DataGridView1
                        .Item("datecol", Rowno).Value = Format(p("date"), CSDateFormat)
                        .Item("tourforcol", Rowno).Value = p("tourday")
                        .Item("tourcol", Rowno).Value = p("place")
                        .Item("isattendancecol", Rowno).Value = p("isattendance")
                    End With
                    Return True
                Else
                    Return False
                End If
            End With
        End Using
    End Function
    ''' <summary>
    ''' Builds a "day+1/month/year" string and converts it to Date by assigning it, so the text is
    ''' read in the current culture's date order. When day+1 does not exist, the conversion throws
    ''' InvalidCastException. December then rolls to 01/01 of the next year, and the end of another
    ''' month rolls to day 1 of the next month. For example, day 30 of a 30-day month becomes day 1
    ''' of the following month. On any other error a message is shown and the default Date value is
    ''' returned.
    ''' </summary>
    Private Function CalcNextDate(ByVal TempDate As Date) As Date
        Dim datevariable As Date
        Try
            datevariable = (TempDate.Day + 1) & "/" & TempDate.Month & "/" & TempDate.Year
        Catch ex As InvalidCastException
            If TempDate.Month + 1 > 12 Then
                datevariable = "01/01/" & TempDate.Year + 1
            ElseIf TempDate.Day + 1 > Date.DaysInMonth(TempDate.Year, TempDate.Month) Then
                datevariable = "01/" & TempDate.Month + 1 & "/" & TempDate.Year
            Else
                MsgBox(ex.Message)
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        Return datevariable
    End Function
    Private Sub DateEdit1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DateEdit1.KeyDown
        ' If the whole date text is selected, the selection is collapsed first, so the key pressed
        ' does not replace the entire date.
        If DateEdit1.SelectionLength = DateEdit1.Text.Length Then
            DateEdit1.SelectionLength = 0
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            DateEdit2.Focus()
        End If
    End Sub
    Private Sub DateEdit2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DateEdit2.KeyDown
        If DateEdit2.SelectionLength = DateEdit2.Text.Length Then
            DateEdit2.SelectionLength = 0
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            ' A From date later than the To date blinks a status message, shows a warning and
            ' sends focus back to the From date.
            If DateEdit1.DateTime > DateEdit2.DateTime Then
                ToolStripStatusLabel1.Text = "Please Type PROPER FROM - TO DATE..!!"
                Me.Timer1.Enabled = True
                XtraMessageBox.Show("Please Type PROPER FROM - TO DATE..!!", "WRONG DATE..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                DateEdit1.Focus()
            Else
                ' A valid range always gives at least one row, so row 0 exists. Making its
                ' tour-day cell current opens ComboBoxEdit7 through CellEnter.
                LoadDateSerial()

                With DataGridView1
                    .CurrentCell = .Item("tourforcol", 0)
                End With
            End If
        End If

    End Sub
    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        ' Places added in MastTourPlace appear in CheckedComboBoxEdit1 only after LoadSettings
        ' runs again, since only LoadSettings calls LoadTourPlaces.
        MastTourPlace.Show()
    End Sub
    Private Sub ComboBoxEdit6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit6.Click
        ' Tour numbers are reloaded on each click, from the current TempCompID and TempEmpID.
        LoadTempTourNos()
    End Sub
    ''' <summary>
    ''' The Delete and New Tour menu items run the same code as their toolbar buttons, through
    ''' PerformClick.
    ''' </summary>
    Private Sub DeleteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteToolStripMenuItem.Click
        Me.ToolStripButton2.PerformClick()
    End Sub
    Private Sub NewTourToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewTourToolStripMenuItem.Click
        Me.ToolStripButton1.PerformClick()
    End Sub
End Class
